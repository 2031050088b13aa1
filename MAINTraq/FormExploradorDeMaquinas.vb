' Main application window, started by the shared Main, which first sets the UI culture from the
' registry and then runs this form. The constructor reads the logged-in user's profile and, per
' module permission, hides or disables toolbar and menu items and sets read-only flags on the
' machine tree and the preview panel (Prv1). Choosing a database in CtrlDataBase tears down any
' open one, opens the new one, checks its version and loads the tree. Tree and preview events then
' fill the preview or open analyzer windows as owned forms, which all close whenever the database
' changes or closes. Menu and toolbar handlers read ModulosHabilitados again at click time.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion.Controles
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion.Analizadores
Imports Dalnolix.MAINTraq.Seguridad
Imports Dalnolix.MAINTraq.Rodamientos
Imports Dalnolix.MAINTraq.Fallas.Presentacion
Imports System.IO

Public Class FormExploradorDeMaquinas

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent because it hides and disables controls created there. If
        ' no user profile is available, it ends the whole process.
        CargarUsuario()

    End Sub

#Region " Private Methods"
    ''' <summary>
    ''' Opening accepts only a database whose GetDataBaseVersion returns 2. Version 1 or any other
    ''' value closes the database again and shows a message chosen by case. Any successful open
    ''' first disconnects the previous database, so at most one stays open.
    ''' </summary>
    Private Sub CtrlDataBase_OnDataBaseSelected(ByVal DB As MainTraq.Service.DataBaseService.DataBase) Handles CtrlDataBase.OnDataBaseSelected
        Dim ErrorAlConectar As Boolean, MsgError As String
        Dim Frm As Form

        'Si estoy conectado desconecto y cierro todos los forms abiertos
        If DBConnect Then
            DataBaseService.CloseActualDataBase()
            Prv1.MostrarPreviewsVacios()
            For Each Frm In OwnedForms
                Frm.Close()
            Next
            DBConnect = False
        End If

        'Me conecto
        ErrorAlConectar = False
        ' The version is checked only after OpenDataBase succeeds. Each rejected version calls
        ' CloseActualDataBase, so a failed attempt never leaves a connection open while DBConnect
        ' is False.
        If DataBaseService.OpenDataBase(DB) Then
            If DataBaseService.GetDataBaseVersion() = 2 Then
                DBSeleccionada = DB
                Me.Cursor = Cursors.WaitCursor
                StatusBar.Text = TextoUsuario & "     " & MsgService.GetMsg("AbriendoBaseDatos", DB.Nombre)
                DBConnect = True
                ' Nothing here means a single-user profile with no folder restriction. Otherwise
                ' the hashtable is looked up by the database name, and the result is assigned
                ' before CargarArbol runs.
                If DByCarpetasHabilitadas Is Nothing Then
                    CarpetaService.CarpetasHabilitadas = Nothing
                Else
                    CarpetaService.CarpetasHabilitadas = DByCarpetasHabilitadas.Item(DB.Nombre)
                End If
                TreeViewMaquina.CargarArbol()
                CarpetaPresentacion.DataBase = DB.Nombre
                Me.Cursor = Cursors.Default
                StatusBar.Text = TextoUsuario & "     " & MsgService.GetMsg("BaseDatos", DB.Nombre)
            ElseIf DataBaseService.GetDataBaseVersion() = 1 Then
                ErrorAlConectar = True
                MsgError = "VersionBaseDatosObsoleta"
                ' TBB_BaseDeDatos is hidden when the DByCarpetas permission is Denegado or
                ' Lectura. Only users who still see it get the message that points to the
                ' configurator.
                If TBB_BaseDeDatos.Visible Then
                    MsgError = "VersionBaseDatosObsoletaActualicelaDesdeConfigurador"
                End If
                DataBaseService.CloseActualDataBase()
            Else
                ErrorAlConectar = True
                MsgError = "VersionBaseDatosIncorrecta"
                DataBaseService.CloseActualDataBase()
            End If
        Else
            ErrorAlConectar = True
            MsgError = "ErrorAbrirBaseDatosSeleccionada"
        End If

        ' MsgError is assigned on every failure path above, so it is always set when this branch
        ' runs. The tree is cleared so it shows nothing from the failed database.
        If ErrorAlConectar Then
            DBConnect = False
            TreeViewMaquina.LimpiarArboles()
            MsgService.ShowMsg(MsgError, vbCrLf, MsgBoxStyle.Exclamation)
        End If

        ' These follow the final DBConnect, which is True only after a version-2 database opened.
        ' Enabling a button does not show it again if a module permission hid it earlier.
        TBB_Consultas.Enabled = DBConnect
        TBB_EnviarDatos.Enabled = DBConnect
        TBB_RecibirDatos.Enabled = DBConnect
        TBB_Planificador.Enabled = DBConnect
        MI_EliminarDatos.Enabled = DBConnect
        TBB_Consultas.Enabled = DBConnect
    End Sub

    ''' <summary>
    ''' Repeats the teardown half of OnDataBaseSelected: empties the previews, closes the owned
    ''' analyzers, clears the flag and clears the tree. It does not call CloseActualDataBase itself.
    ''' </summary>
    Private Sub CtrlDataBase_OnDataBaseClosed() Handles CtrlDataBase.OnDataBaseClosed
        Dim Frm As Form
        Prv1.MostrarPreviewsVacios()
        For Each Frm In OwnedForms
            Frm.Close()
        Next
        DBConnect = False
        TreeViewMaquina.LimpiarArboles()

    End Sub

    ''' <summary>
    ''' Passes CtrlDataBase the names of the databases the user may see. For example, hashtable keys
    ''' "A" and "B" become a list holding "A" and "B". A single-user profile passes Nothing instead
    ''' of a list.
    ''' </summary>
    Private Sub FormMExplorer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Carpetas As New ArrayList, Str As String

        If DByCarpetasHabilitadas Is Nothing Then
            ' Replaces the new empty list with Nothing, so LoadDataBases receives Nothing, not an
            ' empty list, when there is no restriction.
            Carpetas = Nothing
        Else
            For Each Str In DByCarpetasHabilitadas.Keys
                Carpetas.Add(Str)
            Next
        End If

        CtrlDataBase.LoadDataBases(Carpetas)
    End Sub

    ''' <summary>
    ''' A single-user profile gets admin rights and no folder restriction, and its status-bar text
    ''' stays empty. Other profiles take their folder map and user type from the profile, and
    ''' non-administrators lose the security button, data deletion and header configuration.
    ''' </summary>
    Private Sub CargarUsuario()
        Dim PerfilUsuario As Seguridad.ClsLogin.ClsPerfilUsuario
        Dim TipoUsuario As MAINTraq.Seguridad.Entity.Usuario.TipoUsuario

        PerfilUsuario = Seguridad.ClsLogin.GetPerfilUsuario

        If PerfilUsuario Is Nothing Then
            End
        ElseIf PerfilUsuario.UsuarioUnico Then
            DByCarpetasHabilitadas = Nothing
            IsAdmin = True
        Else
            DByCarpetasHabilitadas = PerfilUsuario.DByCarpetasHabilitadas
            TipoUsuario = PerfilUsuario.Entity.Tipo
            IsAdmin = (TipoUsuario = MAINTraq.Seguridad.Entity.Usuario.TipoUsuario.Administrador)
            If Not IsAdmin Then
                TBB_Separador4.Visible = False
                TBB_Seguridad.Visible = False
                MI_EliminarDatos.Enabled = False
                MI_EliminarDatos.Visible = False
                MI_Encabezado.Visible = False
                MI_Encabezado.Enabled = False
                MI_ArchivoSeparador1.Visible = False
                MI_ArchivoSeparador2.Visible = False
            End If
            TextoUsuario = MsgService.GetMsg("Usuario") & ": " & PerfilUsuario.Entity.NombreCompleto
            StatusBar.Text = TextoUsuario
        End If


        ' Reached only with a non-null profile, because End stops the process first. Must come
        ' before CargarModulos, which reads every permission from this object.
        ModulosHabilitados = PerfilUsuario.ModulosHabilitados

        CargarModulos()
    End Sub

    ''' <summary>
    ''' True only while a database opened through OnDataBaseSelected passed the version check. It
    ''' sets the Enabled state of the data buttons.
    ''' </summary>
    Private DBConnect As Boolean = False
    ''' <summary>
    ''' Last database that passed the version check. The security button uses it to reopen the
    ''' database after the users dialog.
    ''' </summary>
    Dim DBSeleccionada As DataBaseService.DataBase
    ''' <summary>
    ''' Maps each database name to the folders the user may see. It is Nothing for a single-user
    ''' profile, which lifts every restriction.
    ''' </summary>
    Dim DByCarpetasHabilitadas As Hashtable
    ''' <summary>
    ''' Field initializers run before the constructor body, so this instance exists until
    ''' CargarUsuario replaces it with the profile's modules.
    ''' </summary>
    Dim ModulosHabilitados As New Seguridad.ClsLogin.ClsPerfilUsuario.Modulos
    ''' <summary>
    ''' Prefix for every status-bar message. It stays empty for single-user profiles.
    ''' </summary>
    Dim TextoUsuario As String = ""
    ''' <summary>
    ''' True for single-user profiles and for users of type Administrador.
    ''' </summary>
    Dim IsAdmin As Boolean

#End Region
#Region " Modulos"
    ''' <summary>
    ''' Each call applies one module's permission, except CargarModuloMaquinas, which also reads the
    ''' Inspecciones permission for the maintenance flags.
    ''' </summary>
    Private Sub CargarModulos()
        CargarModuloBalanceo()
        CargarModuloDByCarpetas()
        CargarModuloDiagnosticos()
        CargarModuloESPyFDO()
        CargarModuloEventos()
        CargarModuloFallas()
        CargarModuloInspecciones()
        CargarModuloMantenimientos()
        CargarModuloMaquinas()
        CargarModuloRodamientos()
        CargarModuloRutas()
    End Sub

    Private Sub CargarModuloBalanceo()
    End Sub

    ''' <summary>
    ''' Denegado hides the whole left panel with the database list and tree. Read-only hides
    ''' only database editing and root folder creation.
    ''' </summary>
    Private Sub CargarModuloDByCarpetas()
        Select Case ModulosHabilitados.DByCarpetas
            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
                CtrlDataBase.Visible = False
                TreeViewMaquina.Visible = False
                MI_MaquinaTreeView.Visible = False
                TBB_ArbolMaquina.Visible = False
                PanelLeft.Visible = False

                TBB_BaseDeDatos.Visible = False
                MI_BaseDeDatos.Visible = False
                MI_NuevaCarpeta.Visible = False
                MI_ArchivoSeparador3.Visible = False
            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura
                TBB_BaseDeDatos.Visible = False
                MI_BaseDeDatos.Visible = False
                MI_NuevaCarpeta.Visible = False
                MI_ArchivoSeparador3.Visible = False
                ' The argument is a read-only flag, not an enable flag: True for Lectura, False
                ' for LecturaEscritura. The same pattern holds for the other SetearHabilitacion
                ' calls.
                TreeViewMaquina.SetearHabilitacionDeCarpetas(True)
            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura
                TreeViewMaquina.SetearHabilitacionDeCarpetas(False)
        End Select
    End Sub

    Private Sub CargarModuloDiagnosticos()
    End Sub

    ''' <summary>
    ''' Denegado switches off the analysis services, while the other two levels set read-only
    ''' flags on the tree and previews.
    ''' </summary>
    Private Sub CargarModuloESPyFDO()
        Select Case ModulosHabilitados.ESPyFDO
            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
                EspectroService.Habilitado = False
                FormaDeOndaService.Habilitado = False
                AnalisisService.Habilitado = False

            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura
                TreeViewMaquina.SetearHabilitacionDeAnalisis(True)
                Prv1.SetearHabilitaciónEspectroYFdo(True)

            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura
                TreeViewMaquina.SetearHabilitacionDeAnalisis(False)
                Prv1.SetearHabilitaciónEspectroYFdo(False)

        End Select

    End Sub

    Private Sub CargarModuloEventos()
    End Sub

    Private Sub CargarModuloFallas()
        ' Only Denegado is handled here. Lectura is passed to FormConfigurar as a read-only flag
        ' when TBB_Fallas is clicked.
        If ModulosHabilitados.Fallas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado Then
            TBB_Fallas.Enabled = False
            TBB_Fallas.Visible = False
        End If
    End Sub

    Private Sub CargarModuloInspecciones()
        ' Any level other than LecturaEscritura hides collector send and receive, including read-only.
        If ModulosHabilitados.Inspecciones <> MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura Then
            TBB_EnviarDatos.Enabled = False
            TBB_EnviarDatos.Visible = False
            TBB_RecibirDatos.Enabled = False
            TBB_RecibirDatos.Visible = False
        End If
    End Sub

    Private Sub CargarModuloMantenimientos()
    End Sub

    Private Sub CargarModuloMaquinas()
        ' With Lectura, machines are read-only, and maintenance is read-only unless Inspecciones
        ' is LecturaEscritura. For example, Maquinas=Lectura and Inspecciones=LecturaEscritura
        ' leaves maintenance writable. With LecturaEscritura, maintenance is writable whatever
        ' Inspecciones is.
        Select Case ModulosHabilitados.Maquinas
            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
                MaquinaService.Habilitado = False
            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura
                Prv1.SetearHabilitaciónMaquinas(True)
                Prv1.SetearHabilitaciónMantenimientos(ModulosHabilitados.Inspecciones <> MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura)
                TreeViewMaquina.SetearHabilitacionDeMaquinas(True)
                TreeViewMaquina.SetearHabilitacionDeMantenimientos(ModulosHabilitados.Inspecciones <> MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura)
            Case MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Prv1.SetearHabilitaciónMaquinas(False)
                Prv1.SetearHabilitaciónMantenimientos(False)
                TreeViewMaquina.SetearHabilitacionDeMaquinas(False)
                TreeViewMaquina.SetearHabilitacionDeMantenimientos(False)
        End Select
    End Sub

    Private Sub CargarModuloRodamientos()
        ' Lectura still shows the button and opens FormConfigurarRodamientos in read-only mode.
        If ModulosHabilitados.Rodamientos = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado Then
            TBB_Rodamientos.Enabled = False
            TBB_Rodamientos.Visible = False
        End If
    End Sub

    Private Sub CargarModuloRutas()
        ' The planner opens in read-only mode for Lectura. Connecting to a database sets Enabled
        ' again, but a button hidden here stays hidden.
        If ModulosHabilitados.Rutas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado Then
            TBB_Planificador.Enabled = False
            TBB_Planificador.Visible = False
        End If
    End Sub
#End Region
#Region " TreeView Eventos"
    ''' <summary>
    ''' Selecting a folder leaves the preview as it is. The edit buttons are enabled for any
    ''' selection, and ToolBar_ButtonClick checks the Maquinas permission before acting.
    ''' </summary>
    Private Sub TreeViewMaquina_OnCarpetaSelected(ByVal Carpeta As CarpetaLiviana) Handles TreeViewMaquina.OnCarpetaSelected
        TBB_Copiar.Enabled = True
        TBB_Cortar.Enabled = True
        TBB_Pegar.Enabled = True
    End Sub

    Private Sub TreeViewMaquina_OnMaquinaSelected(ByVal Maquina As MaquinaLiviana) Handles TreeViewMaquina.OnMaquinaSelected
        TBB_Copiar.Enabled = True
        TBB_Cortar.Enabled = True
        TBB_Pegar.Enabled = True

        Prv1.MostrarPreviewMaquina(Maquina)

    End Sub

    Private Sub TreeViewMaquina_OnPuntoSelected(ByVal Punto As PuntoLiviano) Handles TreeViewMaquina.OnPuntoSelected
        TBB_Copiar.Enabled = True
        TBB_Cortar.Enabled = True
        TBB_Pegar.Enabled = True

        Prv1.MostrarPreviewPunto(Punto)
    End Sub

    Private Sub TreeViewMaquina_OnAnalisisSelected(ByVal Analisis As Entity.Analisis) Handles TreeViewMaquina.OnAnalisisSelected
        Prv1.MostrarPreviewAnalisis(Analisis)
        TBB_Copiar.Enabled = True
        TBB_Cortar.Enabled = True
        TBB_Pegar.Enabled = True
    End Sub

    Private Sub TreeViewMaquina_OnFinishGuardandoUltimasMediciones() Handles TreeViewMaquina.OnFinishGuardandoUltimasMediciones
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Paired with the handler above: the tree raises this before saving the latest measurements
    ''' and the other when it finishes, so the wait cursor covers the save.
    ''' </summary>
    Private Sub TreeViewMaquina_OnGuardandoUltimasMediciones() Handles TreeViewMaquina.OnGuardandoUltimasMediciones
        Me.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub TreeViewMaquina_OnAbrirAnalizadorEspectral(ByVal Anl As Entity.Analisis) Handles TreeViewMaquina.OnAbrirAnalizadorEspectral
        Dim Frm As FormAnlEspectral
        Frm = New FormAnlEspectral(Anl, ModulosHabilitados.ESPyFDO = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura)
        ' Owned analyzers are closed whenever the database changes or closes. They are read-only
        ' only when ESPyFDO is Lectura.
        AddOwnedForm(Frm)
        AddHandler Frm.Closed, AddressOf Analizador_Closed
        Frm.Show()
    End Sub

    Private Sub TreeViewMaquina_OnAbrirAnalizadorSeñales(ByVal Anl As Entity.Analisis) Handles TreeViewMaquina.OnAbrirAnalizadorSeñales
        Dim Frm As FormAnlSeniales
        Frm = New FormAnlSeniales(Anl, ModulosHabilitados.ESPyFDO = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura)
        AddOwnedForm(Frm)
        AddHandler Frm.Closed, AddressOf Analizador_Closed
        Frm.Show()
    End Sub

    ''' <summary>
    ''' The trend window takes no read-only flag. Like the analyzers, it is owned and closes when
    ''' the database changes.
    ''' </summary>
    Private Sub TreeViewMaquina_OnAbrirTendencias(ByVal Punto As PuntoLiviano) Handles TreeViewMaquina.OnAbrirTendencias
        Dim Frm As FormAnlVariables
        Frm = New FormAnlVariables(Punto)
        AddOwnedForm(Frm)
        AddHandler Frm.Closed, AddressOf Analizador_Closed
        Frm.Show()
    End Sub
#End Region
#Region " Menu "
    ''' <summary>
    ''' Recomputed each time the Edit menu opens, so the items are enabled only when Maquinas is
    ''' LecturaEscritura, whatever is selected.
    ''' </summary>
    Private Sub MI_Edicion_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Edicion.Popup
        MI_Copiar.Enabled = ModulosHabilitados.Maquinas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura
        MI_Cortar.Enabled = ModulosHabilitados.Maquinas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura
        MI_Pegar.Enabled = ModulosHabilitados.Maquinas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura
    End Sub

    Private Sub MI_Copiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Copiar.Click
        TreeViewMaquina.CopiarItemSeleccionado()
    End Sub

    Private Sub MI_Pegar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Pegar.Click
        TreeViewMaquina.PegarEnItemSeleccionado()
    End Sub

    ''' <summary>
    ''' The Cut item calls BorrarItemSeleccionado on the tree.
    ''' </summary>
    Private Sub MI_Cortar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Cortar.Click
        TreeViewMaquina.BorrarItemSeleccionado()
    End Sub

    Private Sub MI_BaseDeDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_BaseDeDatos.Click
        CtrlDataBase.EditDataBase()
    End Sub

    Private Sub MI_NuevaCarpeta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_NuevaCarpeta.Click
        CarpetaPresentacion.NuevaCarpetaRaiz()
    End Sub

    Private Sub MI_Salir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Salir.Click
        Close()
    End Sub

    Private Sub MI_AcercaDe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_AcercaDe.Click
        Dim frmAcerca As FormAcercaDe
        frmAcerca = New FormAcercaDe
        frmAcerca.ShowDialog()
    End Sub

    ''' <summary>
    ''' The shell "open" verb launches the viewer associated with the file found next to the
    ''' executable. Close and Dispose only release this Process object; the launched viewer keeps
    ''' running.
    ''' </summary>
    Private Sub MI_ControlDeVersiones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ControlDeVersiones.Click
        Dim NombreArchivo As String
        NombreArchivo = Application.StartupPath + "\MAINTraq Predictive - Control de Versiones.pdf"
        If File.Exists(NombreArchivo) Then
            Dim oProcess As System.Diagnostics.Process = _
          New System.Diagnostics.Process()
            With oProcess.StartInfo
                .FileName = NombreArchivo
                .Verb = "open"
                .WindowStyle = System.Diagnostics.ProcessWindowStyle.Maximized
            End With
            oProcess.Start()
            oProcess.Close()
            oProcess.Dispose()
        Else
            MsgService.ShowMsg("ArchivoControlVersionesNoEncontrado", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Same shell-open pattern as the version-control document, but for the manual file, with its
    ''' own not-found message.
    ''' </summary>
    Private Sub MI_ManualMAINTraq_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ManualMAINTraq.Click
        Dim NombreArchivo As String
        NombreArchivo = Application.StartupPath + "\MAINTraq-Manual.pdf"
        If File.Exists(NombreArchivo) Then
            Dim oProcess As System.Diagnostics.Process = _
          New System.Diagnostics.Process()
            With oProcess.StartInfo
                .FileName = NombreArchivo
                .Verb = "open"
                .WindowStyle = System.Diagnostics.ProcessWindowStyle.Maximized
            End With
            oProcess.Start()
            oProcess.Close()
            oProcess.Dispose()
        Else
            MsgService.ShowMsg("ArchivoManualNoEncontrado", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' An item is enabled when both previews are visible, or when its preview is hidden but not
    ''' empty. For example, with only the machine preview visible, MI_CtrlMaquina is disabled, so
    ''' the last visible preview cannot be hidden from here.
    ''' </summary>
    Private Sub MI_Ver_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Ver.Popup
        MI_MaquinaTreeView.Checked = PanelLeft.Visible
        MI_CtrlMaquina.Checked = Prv1.PreviewMaquinaVisible
        MI_CtrlPunto.Checked = Prv1.PreviewPuntoVisible

        MI_CtrlMaquina.Enabled = (Prv1.PreviewMaquinaVisible And Prv1.PreviewPuntoVisible) Or (Not Prv1.PreviewMaquinaVisible And Not Prv1.PreviewMaquinaVacio)
        MI_CtrlPunto.Enabled = (Prv1.PreviewMaquinaVisible And Prv1.PreviewPuntoVisible) Or (Not Prv1.PreviewPuntoVisible And Not Prv1.PreviewPuntoVacio)

    End Sub

    Private Sub MI_MaquinaTreeView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_MaquinaTreeView.Click
        PanelLeft.Visible = Not PanelLeft.Visible
    End Sub

    Private Sub MI_CtrlMaquina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CtrlMaquina.Click
        Prv1.PreviewMaquinaVisible = Not Prv1.PreviewMaquinaVisible
    End Sub

    Private Sub MI_CtrlPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CtrlPunto.Click
        Prv1.PreviewPuntoVisible = Not Prv1.PreviewPuntoVisible
    End Sub

    ''' <summary>
    ''' The tree is reloaded only when the deletion dialog returns OK. Cancelling leaves the tree as
    ''' it was.
    ''' </summary>
    Private Sub MI_EliminarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_EliminarDatos.Click
        Dim Frm As CtrEliminarDatos
        Frm = New CtrEliminarDatos
        Dim Resul As DialogResult
        Resul = Frm.ShowDialog()
        If Resul = DialogResult.OK Then
            TreeViewMaquina.CargarArbol()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Hiding the panel raises PanelLeft_VisibleChanged, which updates the toolbar toggle and the
    ''' splitter.
    ''' </summary>
    Private Sub CtrlDataBase_OnCruzPushed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtrlDataBase.OnCruzPushed
        PanelLeft.Hide()
    End Sub


    ''' <summary>
    ''' Keeps the toolbar toggle and the splitter in step with the panel, whether the panel changed
    ''' through the menu, the toolbar, the close cross or a permission. SuspendLayout batches both
    ''' changes into one layout pass.
    ''' </summary>
    Private Sub PanelLeft_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelLeft.VisibleChanged
        SuspendLayout()
        TBB_ArbolMaquina.Pushed = PanelLeft.Visible
        SplitterVerical.Visible = PanelLeft.Visible
        ResumeLayout()
    End Sub

    Private Sub MI_Encabezado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Encabezado.Click
        ImpresiondeDocumentos.EncabezadoService.MostrarFormConfigurar("MAINTraq")
    End Sub

    ''' <summary>
    ''' Buttons are identified by reference. Cut, copy and paste check Maquinas again here, because
    ''' tree selection enables those buttons without checking the permission.
    ''' </summary>
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        If e.Button Is TBB_BaseDeDatos Then
            CtrlDataBase.EditDataBase()
        ElseIf e.Button Is TBB_Imprimir Then
        ElseIf e.Button Is TBB_Cortar Then
            If ModulosHabilitados.Maquinas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura Then
                TreeViewMaquina.BorrarItemSeleccionado()
            End If
        ElseIf e.Button Is TBB_Copiar Then
            If ModulosHabilitados.Maquinas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura Then
                TreeViewMaquina.CopiarItemSeleccionado()
            End If
        ElseIf e.Button Is TBB_Pegar Then
            If ModulosHabilitados.Maquinas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.LecturaEscritura Then
                TreeViewMaquina.PegarEnItemSeleccionado()
            End If
        ElseIf e.Button Is TBB_EnviarDatos Then
            ' The send button opens FormDownLoad and the receive button opens FormUpLoad, each as
            ' a modal dialog.
            Dim Frm As MainTraq.VibraCHECK.FormDownLoad
            Frm = New MainTraq.VibraCHECK.FormDownLoad()
            Frm.ShowDialog()
        ElseIf e.Button Is TBB_RecibirDatos Then
            Dim Frm As MainTraq.VibraCHECK.FormUpLoad
            Frm = New MainTraq.VibraCHECK.FormUpLoad()
            Frm.ShowDialog()
            ' Runs after the modal upload dialog closes, so the preview shows the data just
            ' received.
            Prv1.RefreshDatos()
        ElseIf e.Button Is TBB_Planificador Then
            Dim Frm As MainTraq.VibraCHECK.FormPlanificador
            Frm = New MainTraq.VibraCHECK.FormPlanificador(ModulosHabilitados.Rutas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura)
            Frm.ShowDialog()
        ElseIf e.Button Is TBB_ArbolMaquina Then
            PanelLeft.Visible = Not TBB_ArbolMaquina.Pushed
        ElseIf e.Button Is TBB_Maquina Then
            Prv1.PreviewMaquinaVisible = Not Prv1.PreviewMaquinaVisible
        ElseIf e.Button Is TBB_Rodamientos Then
            Dim FRM As FormConfigurarRodamientos
            FRM = New FormConfigurarRodamientos(ModulosHabilitados.Rodamientos = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura)
            FRM.ShowDialog()
        ElseIf e.Button Is TBB_Fallas Then
            Dim FRM As FormConfigurar
            FRM = New FormConfigurar(ModulosHabilitados.Fallas = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura)
            FRM.ShowDialog()
            ' Refreshes the preview's fault data after the modal configuration dialog closes.
            Prv1.ActualizarFallas()
        ElseIf e.Button Is TBB_Seguridad Then
            ' The current database is closed while the users dialog is open and reopened
            ' afterwards. If reopening fails, only a message is shown, and DBConnect and the tree
            ' stay unchanged.
            If DBSeleccionada IsNot Nothing Then
                DataBaseService.CloseActualDataBase()
            End If
            Dim FRM As MAINTraq.Seguridad.FormUsuariosConfig
            FRM = New MAINTraq.Seguridad.FormUsuariosConfig
            FRM.ShowDialog()
            If DBSeleccionada IsNot Nothing Then
                If DataBaseService.OpenDataBase(DBSeleccionada) Then
                Else
                    MsgService.ShowMsg("ErrorSeleccionarBaseDatos", MsgBoxStyle.Exclamation)
                End If
            End If
        ElseIf e.Button Is TBB_Consultas Then
            MAINTraq.Consultas.Mostrar("AAA")
        End If
    End Sub

    ''' <summary>
    ''' Shared Closed handler for every analyzer and trend window. It drops the form from
    ''' OwnedForms, so later teardown loops do not visit forms that are already closed.
    ''' </summary>
    Private Sub Analizador_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveOwnedForm(CType(sender, Form))
    End Sub

    ''' <summary>
    ''' Reads a language code from a LocalMachine registry key. A missing key, or any exception
    ''' while reading it, leaves the current UI culture unchanged.
    ''' </summary>
    Private Shared Sub AplicarIdioma()
        Dim Idioma As String = ""
        Try
            Dim Key As Microsoft.Win32.RegistryKey
            Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\MAINTraq Predictive\Idioma")
            If Key Is Nothing Then Exit Sub
            Try
                Idioma = CStr(Key.GetValue("Idioma"))
            Finally
                ' Finally closes the key even when GetValue throws; the outer Catch then swallows
                ' the error.
                Key.Close()
            End Try
        Catch Ex As Exception
        End Try
        ' Example: "Eng" sets the culture to "en". An empty string or any other code leaves the
        ' culture as it was.
        If Idioma = "Eng" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        ElseIf Idioma = "Prt" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("pt")
        ElseIf Idioma = "Esp" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("es")
        End If
    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment. The culture is set before the form is
    ''' built, so everything created in its constructor sees it.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        AplicarIdioma()
        Application.Run(New FormExploradorDeMaquinas())
    End Sub

    ''' <summary>
    ''' Raised when the preview visibility changes. Only the machine toolbar button's pushed state
    ''' is synchronised here.
    ''' </summary>
    Private Sub Prv1_OnVisibilidadPreviewMaquinaChanges() Handles Prv1.OnVisibilidadPreviewsChanges
        TBB_Maquina.Pushed = Prv1.PreviewMaquinaVisible
    End Sub

    ''' <summary>
    ''' Opens the same analyzer windows as the tree handlers, chosen by analysis type. Analyses of
    ''' any other type open nothing.
    ''' </summary>
    Private Sub CtrlPreview_OnShowAnalizador(ByVal Anl As Entity.Analisis) Handles Prv1.OnShowAnalizador
        If Anl.Tipo = MainTraq.Entity.Enu.TipoDeAnalisis.Espectro Then
            Dim Frm As FormAnlEspectral
            Frm = New FormAnlEspectral(Anl, ModulosHabilitados.ESPyFDO = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura)
            AddOwnedForm(Frm)
            AddHandler Frm.Closed, AddressOf Analizador_Closed
            Frm.Show()
        ElseIf Anl.Tipo = MainTraq.Entity.Enu.TipoDeAnalisis.FormaDeOnda Then
            Dim Frm As FormAnlSeniales
            Frm = New FormAnlSeniales(Anl, ModulosHabilitados.ESPyFDO = MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Lectura)
            AddOwnedForm(Frm)
            AddHandler Frm.Closed, AddressOf Analizador_Closed
            Frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Here FormAnlVariables is built from a full Entity.Punto, whereas the tree handler passes a
    ''' PuntoLiviano.
    ''' </summary>
    Private Sub CtrlPreview_OnShowTendencias(ByVal Punto As Entity.Punto) Handles Prv1.OnShowTendencias
        Dim Frm As FormAnlVariables
        Frm = New FormAnlVariables(Punto)
        AddOwnedForm(Frm)
        AddHandler Frm.Closed, AddressOf Analizador_Closed
        Frm.Show()
    End Sub

End Class
