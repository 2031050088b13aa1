Imports System.ComponentModel
Imports Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq.Seguridad.Business
Imports Dalnolix.MAINTraq.Seguridad.Presentacion

''' <summary>
''' Lets the user list, add, edit, copy, paste and delete security users held in a store that
''' SeguridadPresentacion opens and closes. The overloaded ShowDialog opens that store before the
''' form is shown and closes it after the dialog returns, so every other member works inside that
''' window. On Load the grid LV_Usuarios is filled from GetUsuarios, and each row's Tag holds its
''' Usuario object, which the other methods read back. The data from ChequearIntegridad is kept in
''' DByCarpetasInfo and handed to each FormPropUsuario editor. Closing is cancelled by
''' CorroborarUsuarios unless the list still has an administrator, or the user accepts having no
''' users at all.
''' </summary>
Public Class FormUsuariosConfig

    ''' <summary>
    ''' Marked Serializable so that a Usuario can go on the clipboard inside a DataObject, and Pegar
    ''' can read it back by this exact nested type.
    ''' </summary>
    <Serializable()> _
    Private Class UsuarioPack
        Private _usuario As Usuario
        Public Property Usuario() As Usuario
            Get
                Return _usuario
            End Get
            Set(ByVal Value As Usuario)
                _usuario = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Set by Copiar and never cleared; SelectedIndexChanged uses it to show Pegar. It tracks only
    ''' copies made in this form instance, not what the clipboard holds now.
    ''' </summary>
    Private DatosClipBoard As Boolean = False

    ''' <summary>
    ''' Filled once on Load from ChequearIntegridad, then passed unchanged to each FormPropUsuario
    ''' opened by Nuevo or Propiedades.
    ''' </summary>
    Private DByCarpetasInfo As ArrayList

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub FormUsuariosConfig_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The Delete key goes to the same Eliminar path as the menu and toolbar, so the same
        ' confirmation prompts apply.
        If e.KeyCode = Keys.Delete Then
            Eliminar()
        End If
    End Sub
    Private Sub FormUsuariosConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DByCarpetasInfo = SeguridadPresentacion.ChequearIntegridad
        LV_Usuarios.Items.Clear()
        Dim U As Usuario
        Dim Lvi As ListViewItem
        For Each U In SeguridadPresentacion.GetUsuarios
            Lvi = New ListViewItem(U.Nombre)
            Lvi.Tag = U
            ' The user type's enum value is used directly as the image index, so each TipoUsuario
            ' needs a matching image in the lists.
            Lvi.ImageIndex = U.Tipo
            Lvi.SubItems.Add(U.NombreCompleto)
            ' The password column always shows eight asterisks, whatever the real password length.
            Lvi.SubItems.Add(New String("*"c, 8))
            Lvi.SubItems.Add(U.Tipo.ToString)
            LV_Usuarios.Items.Add(Lvi)
        Next
    End Sub
    ''' <summary>
    ''' Overloads hides the base ShowDialog only when it is called through this type. A call made
    ''' through a Form reference would skip SelectDataBase and CloseDataBase.
    ''' </summary>
    Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult
        If SeguridadPresentacion.SelectDataBase Then
            ShowDialog = MyBase.ShowDialog
            SeguridadPresentacion.CloseDataBase()
        Else
            MsgService.ShowMsg("ErrorArchivoSeguridad", 16)
            ' When the store cannot be opened, the form is never shown and the caller gets
            ' DialogResult.None.
            ShowDialog = DialogResult.None
        End If
    End Function

    ''' <summary>
    ''' Returns True to cancel closing. With no rows, a Yes answer sets DialogResult to OK and lets
    ''' the form close. A No answer cancels. With rows but no administrator, closing is always
    ''' cancelled after the warning.
    ''' </summary>
    Private Function CorroborarUsuarios() As Boolean
        If LV_Usuarios.Items.Count > 0 Then
            Dim Administrador As Boolean = False
            Dim Lvi As ListViewItem
            For Each Lvi In LV_Usuarios.Items
                If CType(Lvi.Tag, Usuario).Tipo = Usuario.TipoUsuario.Administrador Then
                    Administrador = True
                    Exit For
                End If
            Next
            If Not Administrador Then
                MsgService.ShowMsg("ErrorSinAdministrador", ControlChars.CrLf & ControlChars.CrLf, 48)
                Return True
            End If
        Else
            If MsgService.ShowMsg("ErrorSinUsuarios", ControlChars.CrLf & ControlChars.CrLf, 68) = MsgBoxResult.Yes Then
                Me.DialogResult = DialogResult.OK
            Else
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub FormUsuariosConfig_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = CorroborarUsuarios()
    End Sub

    ''' <summary>
    ''' Picks the first number i from 1 to 256 for which the localized prefix plus i matches no
    ''' row's Nombre or NombreCompleto. For example, if "Usuario 1" and "Usuario 2" exist, the draft
    ''' gets "Usuario 3" as its name, full name and password.
    ''' </summary>
    Private Sub Nuevo()
        Dim Cadena As String = MsgService.GetMsg("Usuario") & " "
        Dim i As Short
        Dim Lvi As ListViewItem
        Dim Original As Boolean
        For i = 1 To 256
            Original = True
            For Each Lvi In LV_Usuarios.Items
                If Lvi.Text = Cadena & i.ToString Or CType(Lvi.Tag, Usuario).NombreCompleto = Cadena & i.ToString Then
                    Original = False
                    Exit For
                End If
            Next
            If Original Then
                Exit For
            End If
        Next

        Dim U As New Usuario
        U.Nombre = Cadena & i.ToString
        U.NombreCompleto = Cadena & i.ToString
        U.Password = Cadena & i.ToString
        ' New users start as Inspector; the editor dialog may change this before OK.
        U.Tipo = Usuario.TipoUsuario.Inspector

        Dim F As New FormPropUsuario
        F.UsuarioNuevo = True
        F.Usuario = U
        F.DByCarpetasInfo = DByCarpetasInfo

        ' This method makes no store call itself. It only adds a grid row built from the edited
        ' Usuario, and only when the editor returns OK.
        If F.ShowDialog = DialogResult.OK Then
            Lvi = New ListViewItem(F.Usuario.Nombre)
            Lvi.SubItems.Add(F.Usuario.NombreCompleto)
            Lvi.SubItems.Add(New String("*"c, 8))
            Lvi.SubItems.Add(F.Usuario.Tipo.ToString)
            Lvi.Tag = F.Usuario
            Lvi.ImageIndex = F.Usuario.Tipo
            LV_Usuarios.Items.Add(Lvi)
        End If
    End Sub

    Private Sub Eliminar()
        ' Asks once for the whole selection: with the count when several rows are selected, with
        ' the name when there is one. With no selection there is no prompt and the loop below does
        ' nothing.
        If LV_Usuarios.SelectedItems.Count > 1 Then
            If MsgService.ShowMsg("PregBorrarVariosUsuarios", LV_Usuarios.SelectedItems.Count.ToString, 36) = MsgBoxResult.No Then
                Exit Sub
            End If
        ElseIf LV_Usuarios.SelectedItems.Count = 1 Then
            If MsgService.ShowMsg("PregBorrarUsuario", CType(LV_Usuarios.SelectedItems.Item(0).Tag, Usuario).Nombre, 36) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        For Each Lvi As ListViewItem In LV_Usuarios.SelectedItems
            Try
                ' The store delete comes first, and the row is removed only if it succeeds. A
                ' failure shows an error for that user and the loop moves on to the next one.
                SeguridadPresentacion.DeleteUsuario(CType(Lvi.Tag, Usuario).IdUsuario)
                Lvi.Remove()
            Catch Err As Exception
                MsgService.ShowMsg("ErrorBorrarUsuario", 16)
            End Try
        Next
    End Sub

    Private Sub Copiar()
        Dim UP As New UsuarioPack
        ' Only the first selected user is copied.
        UP.Usuario = CType(LV_Usuarios.SelectedItems.Item(0).Tag, Usuario)
        Clipboard.SetDataObject(New DataObject(UP))
        DatosClipBoard = True
    End Sub

    Private Sub Pegar()
        If Clipboard.GetDataObject.GetDataPresent(GetType(FormUsuariosConfig.UsuarioPack)) Then
            Dim UP As UsuarioPack = Clipboard.GetDataObject.GetData(GetType(FormUsuariosConfig.UsuarioPack))
            Try
                ' Nothing comes back when all 99 suffixes are taken; the paste then stops without
                ' a message.
                Dim U As Usuario = CopiarUsuario(UP.Usuario)
                If U Is Nothing Then Exit Sub
                ' Keeps the source user's id, which CopiarUsuario copies over, before
                ' InsertUsuario runs. CopiarDatosDeUsuario then gets that id and U.IdUsuario as
                ' read after the insert.
                Dim Original As Integer = U.IdUsuario
                SeguridadPresentacion.InsertUsuario(U)
                SeguridadPresentacion.CopiarDatosDeUsuario(Original, U.IdUsuario)
                Dim Lvi As New ListViewItem(U.Nombre)
                Lvi.Tag = U
                Lvi.ImageIndex = U.Tipo
                Lvi.SubItems.Add(U.NombreCompleto)
                Lvi.SubItems.Add(New String("*"c, 8))
                Lvi.SubItems.Add(U.Tipo.ToString)
                LV_Usuarios.Items.Add(Lvi)
            Catch Err As Exception
                MsgService.ShowMsg("ErrorUsuarioPegar", 16)
            End Try
        End If
    End Sub

    Private Sub Propiedades()
        Dim F As New FormPropUsuario
        F.UsuarioNuevo = False
        F.Usuario = CType(LV_Usuarios.SelectedItems.Item(0).Tag, Usuario)
        F.DByCarpetasInfo = DByCarpetasInfo
        ' On OK the selected row is rebuilt from F.Usuario, so its Tag, icon and columns all
        ' follow the edited object.
        If F.ShowDialog = DialogResult.OK Then
            With LV_Usuarios.SelectedItems.Item(0)
                Dim U As Usuario = F.Usuario
                .Tag = U
                .ImageIndex = U.Tipo
                .Text = U.Nombre
                .SubItems(1).Text = U.NombreCompleto
                .SubItems(2).Text = New String("*"c, 8)
                .SubItems(3).Text = U.Tipo.ToString
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cuts Nombre to 15 and NombreCompleto to 45 characters, then appends "(i)" using the first i
    ''' from 1 to 99 where neither suffixed text is used by any row. For example, "ana" with
    ''' "ana(1)" present gives "ana(2)". The copy keeps Tipo, Password and IdUsuario but gets new
    ''' names.
    ''' </summary>
    Private Function CopiarUsuario(ByVal U As Usuario) As Usuario
        Dim NombreCandidato As String
        Dim NombreCompletoCandidato As String
        Dim Original As Boolean = False
        NombreCandidato = U.Nombre
        NombreCompletoCandidato = U.NombreCompleto
        If NombreCandidato.Length > 15 Then
            NombreCandidato = NombreCandidato.Substring(0, 15)
        End If
        If NombreCompletoCandidato.Length > 45 Then
            NombreCompletoCandidato = NombreCompletoCandidato.Substring(0, 45)
        End If
        Dim i As Integer
        ' The suffix is added after the cut, so a pasted name can run up to four characters past
        ' its cut length, as with "(99)".
        For i = 1 To 99
            Original = True
            Dim Lvi As ListViewItem
            Dim Usuario As Usuario
            For Each Lvi In LV_Usuarios.Items
                Usuario = CType(Lvi.Tag, Usuario)
                If Usuario.Nombre = NombreCandidato & "(" & i.ToString & ")" Then
                    Original = False
                    Exit For
                ElseIf Usuario.NombreCompleto = NombreCompletoCandidato & "(" & i.ToString & ")" Then
                    Original = False
                    Exit For
                End If
            Next
            If Original Then
                Exit For
            End If
        Next
        If Original Then
            Dim U1 As New Usuario
            U1.Tipo = U.Tipo
            U1.Password = U.Password
            U1.IdUsuario = U.IdUsuario
            U1.Nombre = NombreCandidato & "(" & i.ToString & ")"
            U1.NombreCompleto = NombreCompletoCandidato & "(" & i.ToString & ")"
            Return U1
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns True when no row other than the one at index shows label as its text. Exit Function
    ''' on a clash returns the default False.
    ''' </summary>
    Private Function ValidarTexto(ByVal index As Integer, ByVal label As String) As Boolean
        Dim Lvi As ListViewItem
        For Each Lvi In LV_Usuarios.Items
            If Lvi.Index <> index Then
                If Lvi.Text = label Then
                    Exit Function
                End If
            End If
        Next
        Return True
    End Function

    Private Sub LV_Usuarios_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Usuarios.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CM_Usuarios.Show(LV_Usuarios, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' The menu items shown depend on how many rows are selected: New, and Paste after a copy, when
    ''' none is selected; Copy, Delete and Properties for one; only Delete for several. The toolbar
    ''' buttons then mirror that visibility as Enabled.
    ''' </summary>
    Private Sub LV_Usuarios_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Usuarios.SelectedIndexChanged
        If LV_Usuarios.SelectedItems.Count = 0 Then
            MI_Nuevo.Visible = True
            MI_Separador1.Visible = False
            MI_Copiar.Visible = False
            MI_Pegar.Visible = DatosClipBoard
            MI_Eliminar.Visible = False
            MI_Separador2.Visible = False
            MI_Propiedades.Visible = False
        ElseIf LV_Usuarios.SelectedItems.Count = 1 Then
            MI_Nuevo.Visible = False
            MI_Separador1.Visible = False
            MI_Copiar.Visible = True
            MI_Pegar.Visible = False
            MI_Eliminar.Visible = True
            MI_Separador2.Visible = True
            MI_Propiedades.Visible = True
        Else
            MI_Nuevo.Visible = False
            MI_Separador1.Visible = False
            MI_Copiar.Visible = False
            MI_Pegar.Visible = False
            MI_Eliminar.Visible = True
            MI_Separador2.Visible = False
            MI_Propiedades.Visible = False
        End If
        TBB_Eliminar.Enabled = MI_Eliminar.Visible
        TBB_Copiar.Enabled = MI_Copiar.Visible
        TBB_Pegar.Enabled = MI_Pegar.Visible
        TBB_NuevoUsuario.Enabled = MI_Nuevo.Visible
        TBB_Propiedades.Enabled = MI_Propiedades.Visible
    End Sub

    Private Sub LV_Usuarios_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Usuarios.DoubleClick
        ' Double-click edits a row only when exactly one is selected.
        If LV_Usuarios.SelectedItems.Count = 1 Then
            Propiedades()
        End If
    End Sub

    Private Sub MI_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Copiar.Click
        Copiar()
    End Sub

    Private Sub MI_Pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Pegar.Click
        Pegar()
    End Sub

    Private Sub MI_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Eliminar.Click
        Eliminar()
    End Sub

    Private Sub MI_Nuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nuevo.Click
        Nuevo()
    End Sub

    Private Sub MI_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Propiedades.Click
        Propiedades()
    End Sub

    Private Sub MI_Lista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Lista.Click
        ' List view uses IL_Lista, while Detalle and Icono switch back to IL_Iconos. Mosaico
        ' leaves SmallImageList as it is.
        LV_Usuarios.SmallImageList = IL_Lista
        LV_Usuarios.View = View.List
        LV_Usuarios.Update()
    End Sub

    Private Sub MI_Detalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Detalle.Click
        LV_Usuarios.SmallImageList = IL_Iconos
        LV_Usuarios.View = View.Details
    End Sub

    Private Sub MI_Icono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Icono.Click
        LV_Usuarios.SmallImageList = IL_Iconos
        LV_Usuarios.View = View.SmallIcon
    End Sub

    Private Sub MI_Mosaico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Mosaico.Click
        LV_Usuarios.View = View.LargeIcon
    End Sub

    ''' <summary>
    ''' Clears all four checks and then checks the item that matches the current view. Any other
    ''' view leaves none checked.
    ''' </summary>
    Private Sub CM_Vistas_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Vistas.Popup
        MI_Detalle.Checked = False
        MI_Icono.Checked = False
        MI_Lista.Checked = False
        MI_Mosaico.Checked = False
        Select Case LV_Usuarios.View
            Case View.Details
                MI_Detalle.Checked = True
            Case View.SmallIcon
                MI_Icono.Checked = True
            Case View.List
                MI_Lista.Checked = True
            Case View.LargeIcon
                MI_Mosaico.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Toolbar buttons are matched by reference and go to the same routines as the context-menu
    ''' items.
    ''' </summary>
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        If e.Button Is TBB_Copiar Then
            Copiar()
        ElseIf e.Button Is TBB_Eliminar Then
            Eliminar()
        ElseIf e.Button Is TBB_NuevoUsuario Then
            Nuevo()
        ElseIf e.Button Is TBB_Pegar Then
            Pegar()
        ElseIf e.Button Is TBB_Propiedades Then
            Propiedades()
        End If
    End Sub

End Class
