' Edits one user's properties in a dialog: login name, full name, password, user type, access per
' module and permissions on folders grouped by database. The Usuario setter fills the text boxes,
' and Load sets the type combo, fetches a Personalizado user's module entries, fills the module
' controls and the folder tree, then clears the change flags. After that, each edit in a text box,
' the combo, an access control or the tree sets one of three change flags and enables the accept
' button. On accept the length rules are checked; a new user is inserted and has folders and
' modules written, while an existing user writes only the groups whose flag is set. Usuario and
' DByCarpetasInfo must be set before the form loads, since Load reads both.
Imports Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq.Seguridad.Presentacion
Public Class FormPropUsuario

#Region "Propiedades"
    ''' <summary>
    ''' The form's working user: the TextChanged handlers and the type combo write into it, and it
    ''' is what gets inserted or updated.
    ''' </summary>
    Private _Usuario As Entity.Usuario
    ''' <summary>
    ''' Expected to hold DataBasePresentacion items, each with its Carpetas, from which the folder
    ''' tree is built at load.
    ''' </summary>
    Private _DByCarpetasInfo As ArrayList
    ''' <summary>
    ''' When true, accept inserts the user and always writes folders and modules, and the accept
    ''' button starts enabled.
    ''' </summary>
    Private _UsuarioNuevo As Boolean
    ''' <summary>
    ''' Set by name, full name, password or type edits; for an existing user it decides whether
    ''' UpdateUsuario runs.
    ''' </summary>
    Private CambiosGeneral As Boolean = False
    ''' <summary>
    ''' This holds the Personalizado user's stored module entries, passed as the old list when saving.
    ''' </summary>
    Private ModulosDeUsuario As New ArrayList
    ''' <summary>
    ''' Set by type changes and by any access control; for an existing user it decides whether
    ''' module entries are written.
    ''' </summary>
    Private CambiosModulos As Boolean = False
    ''' <summary>
    ''' These are the folder Ids stored for the user, read at load and kept up to date by saving.
    ''' </summary>
    Private CarpetasDeUsuario As New ArrayList
    ''' <summary>
    ''' Set by tree changes and by leaving Administrador; for an existing user it decides whether
    ''' folder permissions are written.
    ''' </summary>
    Private CambiosCarpetas As Boolean = False

    Public Property UsuarioNuevo() As Boolean
        Get
            Return _UsuarioNuevo
        End Get
        Set(ByVal Value As Boolean)
            _UsuarioNuevo = Value
        End Set
    End Property
    Public Property DByCarpetasInfo() As ArrayList
        Get
            Return _DByCarpetasInfo
        End Get
        Set(ByVal Value As ArrayList)
            _DByCarpetasInfo = Value
        End Set
    End Property
    Public Property Usuario() As Entity.Usuario
        Get
            Return _Usuario
        End Get
        Set(ByVal Value As Entity.Usuario)
            ' The field keeps what Clone returns, while the text boxes are filled from the passed
            ' value.
            _Usuario = Value.Clone
            If Not Value Is Nothing Then
                TB_Contraseña.Text = Value.Password
                TB_Nombre.Text = Value.Nombre
                TB_NombreCompleto.Text = Value.NombreCompleto
                ' Filling the boxes fires their TextChanged handlers, which enable the button and
                ' set CambiosGeneral, so the button is disabled again here.
                B_Aceptar.Enabled = False
            End If
        End Set
    End Property

#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "General"
    Private Sub TB_Nombre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_Nombre.TextChanged
        B_Aceptar.Enabled = True
        CambiosGeneral = True
        ' The entity follows the box on every keystroke; length rules are checked only when accept
        ' is pressed.
        Usuario.Nombre = TB_Nombre.Text
    End Sub
    Private Sub TB_NombreCompleto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TB_NombreCompleto.TextChanged
        CambiosGeneral = True
        B_Aceptar.Enabled = True
        Usuario.NombreCompleto = TB_NombreCompleto.Text
    End Sub
    Private Sub TB_Contraseña_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TB_Contraseña.TextChanged
        CambiosGeneral = True
        B_Aceptar.Enabled = True
        Usuario.Password = TB_Contraseña.Text
    End Sub
    Private Sub CB_Tipo_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) _
        Handles CB_Tipo.DrawItem
        ' Only items 0 to 5 are drawn, each with the image at its index; -1 comes when there is no
        ' item to paint.
        If e.Index < 0 Or e.Index > 5 Then Exit Sub
        e.DrawBackground()
        e.Graphics.DrawImage(Me.ImageList.Images.Item(e.Index), e.Bounds.X, e.Bounds.Y)
        Dim LabelString As String = CStr(CB_Tipo.Items(e.Index))
        Dim TemplateFont As New System.Drawing.Font(CB_Tipo.Font.FontFamily, 10)
        Dim stringSize As SizeF
        Dim TextoMargin As Single
        stringSize = e.Graphics.MeasureString("12", TemplateFont)
        ' The text is centered vertically using the height of a sample string, e.g. a 20 px row
        ' and 14 px text give a 3 px top margin; x = 50 leaves room for the image.
        TextoMargin = (e.Bounds.Height() - stringSize.Height()) / 2
        e.Graphics.DrawString(LabelString, TemplateFont, New SolidBrush(CB_Tipo.ForeColor), 50, e.Bounds.Y + TextoMargin)
    End Sub

#End Region

#Region "Acceso"

    Private Sub CB_Tipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Tipo.SelectedIndexChanged
        B_Aceptar.Enabled = True
        CambiosGeneral = True
        CambiosModulos = True

        ' The old type must be read before it is overwritten below. An Administrador's folders are all
        ' shown checked without reading stored permissions, so leaving Administrador must save folders.
        If Usuario.Tipo = Entity.Usuario.TipoUsuario.Administrador Then CambiosCarpetas = True

        ' The combo index is stored directly as the type, so the item order must match the
        ' TipoUsuario values.
        Usuario.Tipo = CB_Tipo.SelectedIndex
        CargarModulosDeUsuario()

    End Sub
    ''' <summary>
    ''' This sets the module controls from the user type. Administrador also checks every folder and locks
    ''' the folder tab. Only Personalizado gets an editable module tab and takes values from stored
    ''' entries. A module with no stored entry keeps what its control already shows.
    ''' </summary>
    Private Sub CargarModulosDeUsuario()

        ' Tabs start as folders on, modules off; only Administrador turns folders off and only
        ' Personalizado turns modules on.
        TP_Carpetas.Enabled = True
        TP_Modulos.Enabled = False

        Select Case Usuario.Tipo
            Case Entity.Usuario.TipoUsuario.Administrador
                ' Only the top-level database nodes kept in ArregloNodos are set here.
                For Each nodo As TreeNode In TV_Seguridad.ArregloNodos
                    nodo.Checked = True
                Next
                AC_ESPyFDO.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Inspecciones.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Maquinas.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Rodamientos.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Rutas.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Fallas.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura

                TP_Carpetas.Enabled = False

            Case Entity.Usuario.TipoUsuario.Analista
                AC_ESPyFDO.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Inspecciones.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Maquinas.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Rodamientos.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Rutas.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Fallas.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
            Case Entity.Usuario.TipoUsuario.Inspector
                AC_ESPyFDO.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Inspecciones.Acceso = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                AC_Maquinas.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Rodamientos.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Rutas.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Fallas.Acceso = ModuloDeUsuario.EnumPermisos.Lectura

            Case Entity.Usuario.TipoUsuario.Invitado
                AC_ESPyFDO.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Inspecciones.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Maquinas.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Rodamientos.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Rutas.Acceso = ModuloDeUsuario.EnumPermisos.Lectura
                AC_Fallas.Acceso = ModuloDeUsuario.EnumPermisos.Lectura

            Case Entity.Usuario.TipoUsuario.Personalizado
                ' For example, switching an Analista to Personalizado with no fetched entries
                ' leaves all six controls at LecturaEscritura, because ModulosDeUsuario is only
                ' read at load for Personalizado users.
                For Each Modulo As Entity.ModuloDeUsuario In ModulosDeUsuario
                    Select Case Modulo.Modulo
                        Case ModuloDeUsuario.EnumModulos.ESPyFDO
                            AC_ESPyFDO.Acceso = Modulo.Permiso
                        Case ModuloDeUsuario.EnumModulos.Inspecciones
                            AC_Inspecciones.Acceso = Modulo.Permiso
                        Case ModuloDeUsuario.EnumModulos.Maquinas
                            AC_Maquinas.Acceso = Modulo.Permiso
                        Case ModuloDeUsuario.EnumModulos.Rodamientos
                            AC_Rodamientos.Acceso = Modulo.Permiso
                        Case ModuloDeUsuario.EnumModulos.Rutas
                            AC_Rutas.Acceso = Modulo.Permiso
                        Case ModuloDeUsuario.EnumModulos.Fallas
                            AC_Fallas.Acceso = Modulo.Permiso
                    End Select
                Next
                TP_Modulos.Enabled = True

        End Select
    End Sub
    ''' <summary>
    ''' Only Personalizado stores explicit per-module permissions, and modules at Denegado are left
    ''' out of the new list. For any other type the access comes from the type, so stored module
    ''' entries are removed.
    ''' </summary>
    Private Sub ActualizarModulosDeUsuario()
        If Usuario.Tipo = Entity.Usuario.TipoUsuario.Personalizado Then

            Dim AddModulosDeUsuario As New ArrayList
            If AC_ESPyFDO.Acceso <> ModuloDeUsuario.EnumPermisos.Denegado Then
                Dim Modulo As New Entity.ModuloDeUsuario
                Modulo.Modulo = ModuloDeUsuario.EnumModulos.ESPyFDO
                Modulo.Permiso = AC_ESPyFDO.Acceso
                AddModulosDeUsuario.Add(Modulo)
            End If

            If AC_Inspecciones.Acceso <> ModuloDeUsuario.EnumPermisos.Denegado Then
                Dim Modulo As New Entity.ModuloDeUsuario
                Modulo.Modulo = ModuloDeUsuario.EnumModulos.Inspecciones
                Modulo.Permiso = AC_Inspecciones.Acceso
                AddModulosDeUsuario.Add(Modulo)
            End If

            If AC_Maquinas.Acceso <> ModuloDeUsuario.EnumPermisos.Denegado Then
                Dim Modulo As New Entity.ModuloDeUsuario
                Modulo.Modulo = ModuloDeUsuario.EnumModulos.Maquinas
                Modulo.Permiso = AC_Maquinas.Acceso
                AddModulosDeUsuario.Add(Modulo)
            End If

            If AC_Rodamientos.Acceso <> ModuloDeUsuario.EnumPermisos.Denegado Then
                Dim Modulo As New Entity.ModuloDeUsuario
                Modulo.Modulo = ModuloDeUsuario.EnumModulos.Rodamientos
                Modulo.Permiso = AC_Rodamientos.Acceso
                AddModulosDeUsuario.Add(Modulo)
            End If

            If AC_Rutas.Acceso <> ModuloDeUsuario.EnumPermisos.Denegado Then
                Dim Modulo As New Entity.ModuloDeUsuario
                Modulo.Modulo = ModuloDeUsuario.EnumModulos.Rutas
                Modulo.Permiso = AC_Rutas.Acceso
                AddModulosDeUsuario.Add(Modulo)
            End If

            If AC_Fallas.Acceso <> ModuloDeUsuario.EnumPermisos.Denegado Then
                Dim Modulo As New Entity.ModuloDeUsuario
                Modulo.Modulo = ModuloDeUsuario.EnumModulos.Fallas
                Modulo.Permiso = AC_Fallas.Acceso
                AddModulosDeUsuario.Add(Modulo)
            End If

            ' The presentation layer receives both the new list and the list read at load.
            SeguridadPresentacion.SetearModulos(Usuario.IdUsuario, AddModulosDeUsuario, ModulosDeUsuario)

        Else
            If Not ModulosDeUsuario Is Nothing Then
                ' All module entries for this user Id are removed, since the type alone now
                ' decides access.
                SeguridadPresentacion.EliminarModulos(Usuario.IdUsuario)
            End If
        End If


    End Sub
    ''' <summary>
    ''' One handler serves all six access controls, so any module change marks modules for saving.
    ''' </summary>
    Private Sub AC_DByCarpetas_OnChanges() Handles AC_Rodamientos.OnChanges, AC_Maquinas.OnChanges, _
        AC_Inspecciones.OnChanges, AC_Fallas.OnChanges, AC_ESPyFDO.OnChanges, AC_Rutas.OnChanges
        CambiosModulos = True
        B_Aceptar.Enabled = True
    End Sub

#End Region

#Region "Carpetas"
    Private Sub TV_CarpetasDeUsuarios_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ChequearNodosHijos(e.Node)
    End Sub
    ''' <summary>
    ''' Copies a node's check state to every descendant, recursing depth first into nodes that have
    ''' children.
    ''' </summary>
    Private Sub ChequearNodosHijos(ByVal Nodo As TreeNode)
        For Each NodoHijo As TreeNode In Nodo.Nodes
            NodoHijo.Checked = Nodo.Checked
            If NodoHijo.Nodes.Count > 0 Then
                ChequearNodosHijos(NodoHijo)
            End If
        Next
    End Sub
    Private Sub TvSeguridad_OnChanges() Handles TV_Seguridad.OnChanges
        CambiosCarpetas = True
        B_Aceptar.Enabled = True
    End Sub
    Private Sub CargarCarpetasDeUsuario()
        ' For Administrador the table stays empty and is never read, because every folder is shown
        ' checked.
        Dim HashCarpetas As New Collections.Hashtable
        If Usuario.Tipo <> Entity.Usuario.TipoUsuario.Administrador Then
            ' The table is keyed by database name, and each value is an ArrayList of the CodigoMT
            ' values the user holds there.
            HashCarpetas = SeguridadPresentacion.GetDByCarpetasDeUsuario(Usuario.IdUsuario)
        End If

        Dim HijoCarpeta As SeguridadPresentacion.CarpetaPresentacion
        Dim DataBaseInfo As SeguridadPresentacion.DataBasePresentacion
        Dim Padre, Hijo As TreeNode
        Dim AllChecked As Boolean

        For Each DataBaseInfo In DByCarpetasInfo
            Padre = New TreeNode(DataBaseInfo.Nombre)
            AllChecked = True
            Padre.ImageIndex = 0
            Padre.Tag = DataBaseInfo.Nombre
            For Each HijoCarpeta In DataBaseInfo.Carpetas

                Hijo = New TreeNode(HijoCarpeta.Nombre)
                If Usuario.Tipo <> Entity.Usuario.TipoUsuario.Administrador Then
                    If HashCarpetas.Contains(DataBaseInfo.Nombre) Then
                        If DirectCast(HashCarpetas(DataBaseInfo.Nombre), ArrayList).Contains(HijoCarpeta.CodigoMT) Then
                            Hijo.Checked = True
                            ' Matching uses CodigoMT, but the stored list records the folder Id,
                            ' the same value kept in the node Tag and compared when saving.
                            CarpetasDeUsuario.Add(HijoCarpeta.Id)
                        End If
                    End If
                Else
                    Hijo.Checked = True
                End If
                ' A database node is checked only if all its folders are; a database with no
                ' folders keeps AllChecked true and so shows checked.
                If AllChecked And Not Hijo.Checked Then AllChecked = False
                Hijo.ImageIndex = 1
                ' Child tags carry the folder Id read back when saving; the parent tag carries the
                ' database name.
                Hijo.Tag = HijoCarpeta.Id
                Padre.Nodes.Add(Hijo)
            Next
            Padre.Checked = AllChecked
            ' Nodes accumulate in ArregloNodos and CargarNodos shows them, so this runs once per
            ' form; a second call would append the databases and Ids again.
            TV_Seguridad.ArregloNodos.Add(Padre)
        Next
        TV_Seguridad.CargarNodos()
    End Sub
    ''' <summary>
    ''' This saves the folder changes as a difference against the stored Ids. Checked Ids already
    ''' stored are struck from a copy of that list, new ones are inserted, and whatever stays in the
    ''' copy was unchecked and is deleted. For example, stored {3,5} and checked {5,7} inserts 7 and
    ''' deletes 3. The stored list follows each insert and delete, so a retry after an error writes
    ''' only what is still missing. Only child nodes are read.
    ''' </summary>
    Private Sub ActualizarCarpetasDeUsuario()
        Dim IdNuevos As New ArrayList
        Dim Quitados As ArrayList = CType(CarpetasDeUsuario.Clone, ArrayList)
        Dim Nodo As TreeNode
        For Each Padre As TreeNode In TV_Seguridad.ArregloNodos
            For Each Nodo In Padre.Nodes
                If Nodo.Checked Then
                    ' Child node tags hold the folder Id set in CargarCarpetasDeUsuario.
                    Dim Id As Integer = CInt(Nodo.Tag)
                    If Quitados.Contains(Id) Then
                        Quitados.Remove(Id)
                    Else
                        IdNuevos.Add(Id)
                    End If
                End If
            Next
        Next

        For Each Id As Integer In IdNuevos
            SeguridadPresentacion.InsertPermisoCarpeta(Usuario.IdUsuario, Id)
            CarpetasDeUsuario.Add(Id)
        Next

        For Each Id As Integer In Quitados
            SeguridadPresentacion.DeletePermisoCarpeta(Usuario.IdUsuario, Id)
            CarpetasDeUsuario.Remove(Id)
        Next
    End Sub
#End Region

#Region "SetUp"
    Private Sub FormPropUsuario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title comes from the message service by key.
        Me.Text = MsgService.GetMsg("TituloPropUsuario")

        'Acceso que posee
        CB_Tipo.SelectedIndex = Usuario.Tipo
        If Usuario.Tipo = Entity.Usuario.TipoUsuario.Personalizado Then ModulosDeUsuario = SeguridadPresentacion.GetModulosDeUsuario(Usuario.IdUsuario)

        ' This runs again because the call fired by setting SelectedIndex ran before the
        ' Personalizado user's modules were fetched.
        CargarModulosDeUsuario()

        ' Must follow setting the type, because an Administrador skips reading stored folders and
        ' gets everything checked.
        CargarCarpetasDeUsuario()

        ' Loading fired handlers that set these flags, so they are cleared and only the user's
        ' later edits count.
        CambiosCarpetas = False
        CambiosGeneral = False
        CambiosModulos = False

        ' A new user can be accepted without any edit; an existing one only after a change.
        If Me.UsuarioNuevo Then
            Me.B_Aceptar.Enabled = True
        Else
            Me.B_Aceptar.Enabled = False
        End If


    End Sub
#End Region

#Region "Botones"
    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If Not Me.CheckReglas Then Exit Sub

        Try
            If Me.UsuarioNuevo Then
                ' Folders and modules are written after InsertUsuario, both keyed by
                ' Usuario.IdUsuario, whatever the change flags say.
                SeguridadPresentacion.InsertUsuario(Usuario)
                ActualizarCarpetasDeUsuario()
                ActualizarModulosDeUsuario()
                Me.DialogResult = DialogResult.OK
            Else
                ' Steps run as general, folders, modules; an exception stops the remaining ones,
                ' while writes already made stay.
                If CambiosGeneral Then SeguridadPresentacion.UpdateUsuario(Usuario)
                If CambiosCarpetas Then ActualizarCarpetasDeUsuario()
                If CambiosModulos Then ActualizarModulosDeUsuario()
                Me.DialogResult = DialogResult.OK
            End If

        Catch ex As Exception
            ' On error the user is asked whether to go on: No closes with Cancel, Yes leaves
            ' DialogResult unset so the form stays open and accept can be pressed again, rerunning
            ' every flagged step.
            If MsgService.ShowMsg(ex.Message, vbCrLf & MsgService.GetMsg("PregContinuarEditPropUsuario"), MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then DialogResult = DialogResult.Cancel
        End Try
    End Sub
    ''' <summary>
    ''' Checks in order: full name 1 to 50 characters, login name 1 to 20, password at most 10 and
    ''' possibly empty; the first failure focuses its box, shows the keyed message and returns
    ''' False, e.g. a 21-character login name is refused.
    ''' </summary>
    Private Function CheckReglas() As Boolean

        If TB_NombreCompleto.Text.Length > 50 Then
            TB_NombreCompleto.Focus()
            MsgService.ShowMsg("ErrorUsuarioNombreCompletoLargo", MsgBoxStyle.Exclamation)
            Return False
        End If
        If TB_NombreCompleto.Text.Length = 0 Then
            TB_NombreCompleto.Focus()
            MsgService.ShowMsg("ErrorUsuarioSinNombreCompleto", MsgBoxStyle.Exclamation)
            Return False
        End If
        If TB_Nombre.Text.Length > 20 Then
            TB_Nombre.Focus()
            MsgService.ShowMsg("ErrorNombreUsuarioLargo", MsgBoxStyle.Exclamation)
            Return False
        End If
        If TB_Nombre.Text.Length = 0 Then
            TB_Nombre.Focus()
            MsgService.ShowMsg("ErrorUsuarioSinNombre", MsgBoxStyle.Exclamation)
            Return False
        End If
        If TB_Contraseña.Text.Length > 10 Then
            TB_Contraseña.Focus()
            MsgService.ShowMsg("ErrorUsuarioPassword", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function
#End Region

End Class
