' Bearing configuration form: the constructor builds the designer controls, gives the four
' frequency caption labels their tooltip texts, and then applies a read-only flag. That flag hides
' the two top-level menu entries and is also kept in a field. The remaining members are the form's
' WinForms controls and menu items, all declared WithEvents so handlers can attach with Handles
' clauses. Dispose releases the designer component container before handing off to the base form.
Imports Dalnolix.MAINTraq.Rodamientos.Service

Partial Public Class FormConfigurarRodamientos
    Inherits System.Windows.Forms.Form

    Private WithEvents MI_Fabricantes As System.Windows.Forms.MenuItem

    Private WithEvents MI_Rodamientos As System.Windows.Forms.MenuItem

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds a Rodamiento object at form level.
    ''' </summary>
    Private _RodamientoVisible As Rodamiento


    ' ##
    ' ## Constructor
    ' ##
    Public Sub New(Optional ByVal SoloLectura As Boolean = False)
        ' The base Form must be constructed before InitializeComponent creates and places the
        ' child controls.
        MyBase.New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

         ' ##
          '## Creacion de las tooltip asociadas a cada uno de los botones
          '##
        ToolTip1.SetToolTip(L_TextoBPFI, MsgService.GetMsg("TextoBPFI"))
        ToolTip1.SetToolTip(L_TextoBPFO, MsgService.GetMsg("TextoBPFO"))
        ToolTip1.SetToolTip(L_TextoBSP, MsgService.GetMsg("TextoBSP"))
        ToolTip1.SetToolTip(L_TextoFTF, MsgService.GetMsg("TextoFTF"))

        ' This runs after InitializeComponent because the menu item fields refer to no object
        ' until that call has filled them. In read-only mode, hiding these menu entries removes
        ' those menu commands from the user.
        MI_Rodamientos.Visible = Not SoloLectura
        MI_Fabricantes.Visible = Not SoloLectura
        ' Me is required here because the parameter has the same name as the field and would
        ' otherwise shadow it.
        Me.SoloLectura = SoloLectura
    End Sub 'New

    ' ##
    ' ## Destructor
    ' ##
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed components are released
        ' only then and never from the finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, whatever the value of disposing, so the form's own resources
        ' are released too.
        MyBase.Dispose(disposing)
    End Sub 'Dispose

    Private WithEvents L_TextoCantidad As System.Windows.Forms.Label
    Private WithEvents TC_Caracteristicas As System.Windows.Forms.TabControl
    Private WithEvents TP_Frecuencias As System.Windows.Forms.TabPage
    Private WithEvents TP_Mecanica As System.Windows.Forms.TabPage
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents L_AnguloContacto As System.Windows.Forms.Label
    Private WithEvents L_DiametroExterior As System.Windows.Forms.Label
    Private WithEvents L_DiametroInterior As System.Windows.Forms.Label
    Private WithEvents L_Cantidad As System.Windows.Forms.Label
    Private WithEvents L_TextoAnguloContacto As System.Windows.Forms.Label
    Private WithEvents L_TextoDiámetroExterior As System.Windows.Forms.Label
    Private WithEvents L_TextoDiametroInterior As System.Windows.Forms.Label
    Private WithEvents L_TextoBPFI As System.Windows.Forms.Label
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents GB_Frecuencias As System.Windows.Forms.GroupBox
    Private WithEvents L_TextoRPM As System.Windows.Forms.Label
    Private WithEvents NB_RPM As System.Windows.Forms.NumericUpDown
    Private WithEvents L_TextoBPFO As System.Windows.Forms.Label
    ''' <summary>
    ''' Keeps the constructor's read-only choice for the lifetime of the form.
    ''' </summary>
    Private SoloLectura As Boolean
    Private WithEvents L_TextoBSP As System.Windows.Forms.Label
    Private WithEvents L_BSP As System.Windows.Forms.Label
    Private WithEvents L_BPFO As System.Windows.Forms.Label
    Private WithEvents L_BPFI As System.Windows.Forms.Label
    Private WithEvents L_UnidadBSP As System.Windows.Forms.Label
    Private WithEvents L_UnidadBPFO As System.Windows.Forms.Label
    Private WithEvents L_UnidadBPFI As System.Windows.Forms.Label
    Private WithEvents L_UnidadAnguloContacto As System.Windows.Forms.Label
    Private WithEvents L_UnidadDiametroExterior As System.Windows.Forms.Label
    Private WithEvents L_UnidadDiametroInterior As System.Windows.Forms.Label
    Private WithEvents CM_Rodamiento As System.Windows.Forms.ContextMenu
    Private WithEvents MI_RodamientoNuevo As System.Windows.Forms.MenuItem
    Private WithEvents MI_RodamientoEliminar As System.Windows.Forms.MenuItem
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents MI_Ayuda As System.Windows.Forms.MenuItem
    Private WithEvents L_UnidadFTF As System.Windows.Forms.Label
    Private WithEvents L_FTF As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the other controls, these column headers are Friend, so other code in the same
    ''' assembly can reach them.
    ''' </summary>
    Friend WithEvents C_Fabricante As System.Windows.Forms.ColumnHeader
    Private WithEvents L_TextoFTF As System.Windows.Forms.Label
    Friend WithEvents C_Rodamiento As System.Windows.Forms.ColumnHeader
    Private WithEvents L_UnidadDiametroBola As System.Windows.Forms.Label
    Private WithEvents L_TextoDiametroBola As System.Windows.Forms.Label
    Private WithEvents TB_Rodamiento As System.Windows.Forms.TextBox
    Private WithEvents L_DiametroBola As System.Windows.Forms.Label
    Private WithEvents GB_Unidad As System.Windows.Forms.GroupBox
    Private WithEvents RB_Hz As System.Windows.Forms.RadioButton
    Private WithEvents RB_CPM As System.Windows.Forms.RadioButton

End Class
