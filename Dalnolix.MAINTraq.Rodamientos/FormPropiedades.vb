' Holds a dialog for a bearing's data: its mechanical measures and the BPFO, BPFI, BSP and FTF
' frequencies. One constructor starts a new bearing from a name, and the other edits an existing
' one. Both run the private constructor first, which builds the controls and sets the label
' tooltips from MsgService. The Nuevo flag records which path built the form, and R holds the
' bearing being edited.
Imports Dalnolix.MAINTraq.Rodamientos.Service
Imports Rodamientos
Partial Public Class FormPropiedades
    Inherits System.Windows.Forms.Form

    Private WithEvents NB_RPM As System.Windows.Forms.NumericUpDown
    Friend WithEvents RB_Hz As System.Windows.Forms.RadioButton
    Friend WithEvents RB_CPM As System.Windows.Forms.RadioButton
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents L_TextoCantidad As System.Windows.Forms.Label
    Private WithEvents TC_Caracteristicas As System.Windows.Forms.TabControl
    Private WithEvents TP_Frecuencias As System.Windows.Forms.TabPage
    Private WithEvents TP_Mecanica As System.Windows.Forms.TabPage
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents L_TextoFabricante As System.Windows.Forms.Label
    Private WithEvents L_TextoAnguloContacto As System.Windows.Forms.Label
    Private WithEvents L_TextoDiámetroExterior As System.Windows.Forms.Label
    Private WithEvents L_TextoDiametroInterior As System.Windows.Forms.Label
    Private WithEvents GB_Frecuencias As System.Windows.Forms.GroupBox
    Private WithEvents L_TextoRPM As System.Windows.Forms.Label
    Friend WithEvents GB_Unidad As System.Windows.Forms.GroupBox
    Private WithEvents NB_Cantidad As Controles.NumericUpDownWithNull
    Private WithEvents L_TextoBPFO As System.Windows.Forms.Label
    Private WithEvents ToolBar2 As System.Windows.Forms.ToolBar
    Private WithEvents L_TextoBPFI As System.Windows.Forms.Label
    Private WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Private WithEvents L_TextoBSP As System.Windows.Forms.Label
    Private WithEvents L_Fabricante As System.Windows.Forms.Label
    Private WithEvents L_TextoModelo As System.Windows.Forms.Label
    Private WithEvents TB_Modelo As System.Windows.Forms.TextBox
    Private WithEvents L_TextoFTF As System.Windows.Forms.Label
    Private WithEvents Panel As System.Windows.Forms.Panel
    Private WithEvents L_UnidadBSP As System.Windows.Forms.Label
    Private WithEvents NB_BPFO As System.Windows.Forms.NumericUpDown
    Private WithEvents L_UnidadBPFO As System.Windows.Forms.Label
    Private WithEvents NB_BPFI As System.Windows.Forms.NumericUpDown
    Private WithEvents L_UnidadBPFI As System.Windows.Forms.Label
    Private WithEvents NB_BSP As System.Windows.Forms.NumericUpDown
    Private WithEvents L_UnidadAnguloContacto As System.Windows.Forms.Label
    Private WithEvents NB_FTF As System.Windows.Forms.NumericUpDown
    Private WithEvents L_UnidadDiametroExterior As System.Windows.Forms.Label
    Private WithEvents B_CalcularFrecCarac As System.Windows.Forms.Button
    Private WithEvents L_UnidadDiametroInterior As System.Windows.Forms.Label
    Private WithEvents NB_DiametroInterior As Controles.NumericUpDownWithNull
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents L_UnidadFTF As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Datos mecánicos del rodamiento
    Private R As Rodamiento
    Private F As Fabricante
    Private Nuevo As Boolean
    Dim BPFO As Single
    Dim BPFI As Single
    Dim BSP As Single
    Dim FTF As Single

    ''' <summary>
    ''' Private so the form is only made through the two Friend constructors; each calls this first,
    ''' so the controls exist before they are configured.
    ''' </summary>
    Private Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Agrego código de inicialización después de la llamada a InitializeComponent
        ToolTip1.SetToolTip(L_TextoBPFI, MsgService.GetMsg("TextoBPFI"))
        ToolTip1.SetToolTip(L_TextoBPFO, MsgService.GetMsg("TextoBPFO"))
        ToolTip1.SetToolTip(L_TextoBSP, MsgService.GetMsg("TextoBSP"))
        ToolTip1.SetToolTip(L_TextoFTF, MsgService.GetMsg("TextoFTF"))
    End Sub
    Friend Sub New(ByVal NombreRodamiento As String)
        Me.New()

        ' Marks the dialog as creating a bearing instead of editing one; the other constructor
        ' sets it to False.
        Nuevo = True 'Rodamiento nuevo

        R = New Rodamiento
        With R
            ' -1 marks each mechanical measure as not yet entered, while the four frequency
            ' factors start at 1.
            .AnguloContacto = -1
            .DiametroExterior = -1
            .DiametroInterior = -1
            .FactorBpfi = 1
            .FactorBpfo = 1
            .FactorBsf = 1
            .FactorFtf = 1
            .Nombre = NombreRodamiento
            .NumeroBolas = -1
            ' -1 means no manufacturer has been chosen yet; the combo box below is where the user
            ' picks one.
            .Fabricante = -1
        End With

        ' For a new bearing the fixed manufacturer label is hidden and the selectable list is
        ' shown in its place.
        L_Fabricante.Visible = False

        CB_Fabricantes.Visible = True
        CB_Fabricantes.Items.Clear()

        Dim Fabricantes As System.Collections.ArrayList = FabricanteService.GetFabricantes
        ' The bound is Count - 1, so the array has exactly Count slots, e.g. 3 manufacturers give
        ' indices 0 to 2; an empty list gives a bound of -1, a zero-length array, and AddRange
        ' adds nothing.
        Dim FabricantesArray(Fabricantes.Count - 1) As Object
        Fabricantes.CopyTo(FabricantesArray)
        CB_Fabricantes.Items.AddRange(FabricantesArray)
    End Sub
    Friend Sub New(ByVal Rodamiento As Rodamiento, ByVal Fabricante As String)
        Me.New()

        Nuevo = False

        ' The form stores what Clone returns in R, so its edits go to that object and not to the
        ' argument.
        R = Rodamiento.Clone

        ' When editing, the manufacturer is shown as plain text and the combo box is hidden, so it
        ' cannot be changed here.
        L_Fabricante.Text = Fabricante

        CB_Fabricantes.Visible = False
        L_Fabricante.Visible = True
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose (disposing True), not from
        ' finalization; the base form is disposed in both cases.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
