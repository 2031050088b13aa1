Imports Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq
Imports Dalnolix.MAINTraq.Seguridad.Presentacion

''' <summary>
''' Builds the permission profile of the person starting the application. GetPerfilUsuario asks
''' SeguridadPresentacion to select the security database and, when users exist, shows FormLogin
''' prefilled with the last saved user name. On success it fills a ClsPerfilUsuario with the user
''' entity, that user's DByCarpetas table and one EnumPermisos per module, taken from a fixed role
''' preset or from per-user module records. The shared SeguridadINI remembers the user name between
''' runs. If no database is selected or there are no users, a single-user administrator profile is
''' returned, and a cancelled dialog yields Nothing.
''' </summary>
Public Class ClsLogin

    ''' <summary>
    ''' Shared by every call: it is read to prefill the login name and written after each successful
    ''' login except EMERGENCIA.
    ''' </summary>
    Private Shared ArchivoIni As New SeguridadINI

    Public Class ClsPerfilUsuario
        ''' <summary>
        ''' True when no login took place (no users, or no database selected); Entity is then
        ''' Nothing, so callers must check this before reading Entity.
        ''' </summary>
        Public Property UsuarioUnico() As Boolean

#Region " Variables Miembro "
        Dim _Entity As New Usuario
        ''' <summary>
        ''' Filled by GetDByCarpetasDeUsuario for non-administrator logins; administrators and
        ''' single-user profiles get Nothing, so callers must tell Nothing apart from an empty
        ''' table.
        ''' </summary>
        Dim _DByCarpetasHabilitadas As New Hashtable
        ''' <summary>
        ''' Created eagerly so GetPerfilUsuario can call the Setear methods or assign fields without
        ''' a null check.
        ''' </summary>
        Dim _ModulosHabilitados As New Modulos
#End Region

#Region " Variables Publicas "
        Public Property Entity() As Usuario
            Get
                Return _Entity
            End Get
            Set(ByVal Value As Usuario)
                _Entity = Value
            End Set
        End Property

        Public Property DByCarpetasHabilitadas() As Hashtable
            Get
                Return _DByCarpetasHabilitadas
            End Get
            Set(ByVal Value As Hashtable)
                _DByCarpetasHabilitadas = Value
            End Set
        End Property

        Public Property ModulosHabilitados() As Modulos
            Get
                Return _ModulosHabilitados
            End Get
            Set(ByVal Value As Modulos)
                _ModulosHabilitados = Value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Each field starts at enum value 0 and keeps it until a preset or a per-user record sets
        ''' it.
        ''' </summary>
        Public Class Modulos
            Public Maquinas As ModuloDeUsuario.EnumPermisos = 0
            Public DByCarpetas As ModuloDeUsuario.EnumPermisos = 0
            Public Inspecciones As ModuloDeUsuario.EnumPermisos = 0
            Public Rutas As ModuloDeUsuario.EnumPermisos = 0
            Public Rodamientos As ModuloDeUsuario.EnumPermisos = 0
            Public Diagnósticos As ModuloDeUsuario.EnumPermisos = 0
            Public Mantenimientos As ModuloDeUsuario.EnumPermisos = 0
            Public Eventos As ModuloDeUsuario.EnumPermisos = 0
            Public Fallas As ModuloDeUsuario.EnumPermisos = 0
            Public Balanceo As ModuloDeUsuario.EnumPermisos = 0
            Public ESPyFDO As ModuloDeUsuario.EnumPermisos = 0

            ''' <summary>
            ''' Read-write on all eleven modules; used for the administrator role and for both
            ''' single-user branches.
            ''' </summary>
            Friend Sub SetearAdministrador()
                DByCarpetas = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Maquinas = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Inspecciones = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Rutas = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Rodamientos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Diagnósticos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Mantenimientos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Eventos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Fallas = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Balanceo = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                ESPyFDO = ModuloDeUsuario.EnumPermisos.LecturaEscritura
            End Sub
            ''' <summary>
            ''' Same as the administrator preset except DByCarpetas, which is read-only.
            ''' </summary>
            Friend Sub SetearAnalista()
                DByCarpetas = ModuloDeUsuario.EnumPermisos.Lectura
                Maquinas = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Inspecciones = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Rutas = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Rodamientos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Diagnósticos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Mantenimientos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Eventos = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Fallas = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Balanceo = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                ESPyFDO = ModuloDeUsuario.EnumPermisos.LecturaEscritura
            End Sub
            ''' <summary>
            ''' Read-only on every module.
            ''' </summary>
            Friend Sub SetearInvitado()
                DByCarpetas = ModuloDeUsuario.EnumPermisos.Lectura
                Maquinas = ModuloDeUsuario.EnumPermisos.Lectura
                Inspecciones = ModuloDeUsuario.EnumPermisos.Lectura
                Rutas = ModuloDeUsuario.EnumPermisos.Lectura
                Rodamientos = ModuloDeUsuario.EnumPermisos.Lectura
                Diagnósticos = ModuloDeUsuario.EnumPermisos.Lectura
                Mantenimientos = ModuloDeUsuario.EnumPermisos.Lectura
                Eventos = ModuloDeUsuario.EnumPermisos.Lectura
                Fallas = ModuloDeUsuario.EnumPermisos.Lectura
                Balanceo = ModuloDeUsuario.EnumPermisos.Lectura
                ESPyFDO = ModuloDeUsuario.EnumPermisos.Lectura
            End Sub
            ''' <summary>
            ''' Read-only on everything except Inspecciones, which is read-write.
            ''' </summary>
            Friend Sub SetearInspector()
                DByCarpetas = ModuloDeUsuario.EnumPermisos.Lectura
                Maquinas = ModuloDeUsuario.EnumPermisos.Lectura
                Inspecciones = ModuloDeUsuario.EnumPermisos.LecturaEscritura
                Rutas = ModuloDeUsuario.EnumPermisos.Lectura
                Rodamientos = ModuloDeUsuario.EnumPermisos.Lectura
                Diagnósticos = ModuloDeUsuario.EnumPermisos.Lectura
                Mantenimientos = ModuloDeUsuario.EnumPermisos.Lectura
                Eventos = ModuloDeUsuario.EnumPermisos.Lectura
                Fallas = ModuloDeUsuario.EnumPermisos.Lectura
                Balanceo = ModuloDeUsuario.EnumPermisos.Lectura
                ESPyFDO = ModuloDeUsuario.EnumPermisos.Lectura
            End Sub
        End Class
    End Class


    ''' <summary>
    ''' Opens the security database, runs the login, builds the profile and closes the database
    ''' again on every path that opened it. It returns Nothing only when the login dialog is
    ''' cancelled.
    ''' </summary>
    Public Shared Function GetPerfilUsuario() As ClsPerfilUsuario
        Dim oRet As New ClsPerfilUsuario
        Dim oModuloDeUsuario As ModuloDeUsuario
        Dim FLogin As FormLogin

        ' When no database is selected the user is not prompted at all, and control jumps to the
        ' file copy branch.
        If SeguridadPresentacion.SelectDataBase Then
            If SeguridadPresentacion.HayUsuarios Then
                FLogin = New FormLogin

                ' Prefills the dialog with the name saved by the last successful non-emergency
                ' login.
                FLogin.Usuario = ArchivoIni.UltimoUsuario

                ' Any result other than OK closes the database before returning Nothing, so
                ' callers must treat Nothing as an aborted start.
                If FLogin.ShowDialog = DialogResult.OK Then
                    oRet.UsuarioUnico = False

                    oRet.Entity = FLogin.Entity

                    'Directorios
                    If FLogin.Entity.Tipo = Usuario.TipoUsuario.Administrador Then
                        ' Administrators get Nothing here instead of a folder table; other roles
                        ' query their folders by IdUsuario.
                        oRet.DByCarpetasHabilitadas = Nothing
                    Else
                        oRet.DByCarpetasHabilitadas = SeguridadPresentacion.GetDByCarpetasDeUsuario(oRet.Entity.IdUsuario)
                    End If

                    'Modulos
                    Select Case FLogin.Entity.Tipo
                        ' Each listed role applies a fixed preset. A Tipo with no Case leaves
                        ' every module at value 0.
                        Case Usuario.TipoUsuario.Administrador
                            oRet.ModulosHabilitados.SetearAdministrador()
                        Case Usuario.TipoUsuario.Analista
                            oRet.ModulosHabilitados.SetearAnalista()
                        Case Usuario.TipoUsuario.Inspector
                            oRet.ModulosHabilitados.SetearInspector()
                        Case Usuario.TipoUsuario.Invitado
                            oRet.ModulosHabilitados.SetearInvitado()
                        Case Usuario.TipoUsuario.Personalizado
                            ' No EnumModulos case maps to DByCarpetas, so a Personalizado user
                            ' always gets read-only folders, whatever records exist.
                            oRet.ModulosHabilitados.DByCarpetas = ModuloDeUsuario.EnumPermisos.Lectura
                            ' Only modules returned for this user change. For example, a single
                            ' Fallas record with Lectura sets Fallas to Lectura and leaves the
                            ' other nine modules at 0. If two records name the same module, the
                            ' later one wins.
                            For Each oModuloDeUsuario In SeguridadPresentacion.GetModulosDeUsuario(oRet.Entity.IdUsuario)
                                Select Case oModuloDeUsuario.Modulo
                                    Case ModuloDeUsuario.EnumModulos.Balanceo
                                        oRet.ModulosHabilitados.Balanceo = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Diagnósticos
                                        oRet.ModulosHabilitados.Diagnósticos = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.EspYFDO
                                        oRet.ModulosHabilitados.ESPyFDO = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Eventos
                                        oRet.ModulosHabilitados.Eventos = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Fallas
                                        oRet.ModulosHabilitados.Fallas = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Inspecciones
                                        oRet.ModulosHabilitados.Inspecciones = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Mantenimientos
                                        oRet.ModulosHabilitados.Mantenimientos = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Maquinas
                                        oRet.ModulosHabilitados.Maquinas = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Rodamientos
                                        oRet.ModulosHabilitados.Rodamientos = oModuloDeUsuario.Permiso
                                    Case ModuloDeUsuario.EnumModulos.Rutas
                                        oRet.ModulosHabilitados.Rutas = oModuloDeUsuario.Permiso
                                End Select
                            Next
                    End Select

                    'Se recuerda el ultimo usuario en el archivo ini
                    If FLogin.Entity.Nombre <> "EMERGENCIA" Then
                        ' The EMERGENCIA account is never stored, so the next start still offers
                        ' the last regular user.
                        ArchivoIni.UltimoUsuario = oRet.Entity.Nombre
                    End If

                Else
                    SeguridadPresentacion.CloseDataBase()
                    Return Nothing
                End If
            Else
                ' With no users defined, the application runs as one unnamed user with
                ' administrator rights on every module.
                oRet.UsuarioUnico = True
                oRet.DByCarpetasHabilitadas = Nothing
                oRet.Entity = Nothing
                oRet.ModulosHabilitados.SetearAdministrador()
            End If

            ' Reached after a successful login and in the no-users case; the cancel path has
            ' already closed the database and returned.
            SeguridadPresentacion.CloseDataBase()
        Else
            ' Without a selected database, MAINTraqSeg.mdb is copied from the startup folder to
            ' the working folder when it exists there. File.Copy without an overwrite argument
            ' throws IOException if the target already exists, which includes the case where both
            ' folders are the same.
            Dim sDirectorioActual As String = System.IO.Directory.GetCurrentDirectory()
            Dim sDirectorioInicio As String = System.Windows.Forms.Application.StartupPath

            If System.IO.File.Exists(sDirectorioInicio + "\MAINTraqSeg.mdb") Then
                System.IO.File.Copy(sDirectorioInicio + "\MAINTraqSeg.mdb", sDirectorioActual + "\MAINTraqSeg.mdb")
            End If

            ' Same single-user administrator profile as the no-users branch; no database was
            ' opened here, so nothing is closed.
            oRet.UsuarioUnico = True
            oRet.DByCarpetasHabilitadas = Nothing
            oRet.Entity = Nothing
            oRet.ModulosHabilitados.SetearAdministrador()
        End If

        ' Always a new profile here, whose Entity is either the logged-in user or Nothing when
        ' UsuarioUnico is True.
        Return oRet
    End Function
End Class
