' Lets a user pick a permission level: the combo box index doubles as a
' ModuloDeUsuario.EnumPermisos value and chooses which IL_Accesos image the panel paints. Clicking
' the panel cycles through the combo items, and user changes raise OnChanges. The Cargando flag
' keeps changes made by the constructor and the Acceso setter from raising it.
Imports Dalnolix.MAINTraq.Seguridad.Entity

Public Class AccesoConfig

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Cargando = True
        ' Cargando wraps this so the initial selection raises no OnChanges.
        Me.ComboBox.SelectedIndex = 0
        Me.Cargando = False
    End Sub

    Private FormCargado As Boolean = False
    Private Cargando As Boolean

    Public Delegate Sub OnChangesEventHandler()
    Public Event OnChanges As OnChangesEventHandler

    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property Texto() As String
        Get
            Return Me.Label.Text
        End Get
        Set(ByVal Value As String)
            Me.Label.Text = Value
        End Set
    End Property

    Public Property Acceso() As ModuloDeUsuario.EnumPermisos
        Get
            ' This is a direct cast, so the combo items must follow enum order: index 2 reads as
            ' the enum member whose value is 2.
            Return CType(Me.ComboBox.SelectedIndex, ModuloDeUsuario.EnumPermisos)
        End Get
        Set(ByVal Value As ModuloDeUsuario.EnumPermisos)
            Me.Cargando = True

            Me.ComboBox.SelectedIndex = Value

            ' The panel must be refreshed here because the SelectedIndexChanged handler returns
            ' early while Cargando is True.
            Me.Panel.Refresh()

            Me.Cargando = False
        End Set
    End Property

#Region "Eventos"

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox.SelectedIndexChanged

        If Me.Cargando = True Then Exit Sub
        Me.Panel.Refresh()
        RaiseEvent OnChanges()

    End Sub

    Private Sub Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel.Paint

        e.Graphics.DrawImage(Me.IL_Accesos.Images(Me.ComboBox.SelectedIndex), 0, 0)

    End Sub

    Private Sub Panel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel.Click

        Dim newIndex As Integer = Me.ComboBox.SelectedIndex + 1

        ' The selection wraps around: with three items, index 2 gives 3, which equals Count, so
        ' the selection goes back to 0. The change then runs the handler above, which raises
        ' OnChanges.
        If newIndex = Me.ComboBox.Items.Count Then

            Me.ComboBox.SelectedIndex = 0
        Else
            Me.ComboBox.SelectedIndex = newIndex
        End If

    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        'Creo que es un bug, pero al cambiar el tamaño, el combobox se queda sin refrescar y se amontona sobre el panel tapandolo

        If FormCargado = False Then
            FormCargado = True
        Else
            ' Only the first resize keeps the size it was given; every later resize snaps the
            ' control back to 352 by 21.
            Me.Size = New System.Drawing.Size(352, 21)
        End If

        MyBase.OnResize(e)

    End Sub

#End Region


End Class
