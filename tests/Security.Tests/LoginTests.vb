Imports System.IO
Imports Dalnolix.MAINTraq.Seguridad
Imports Dalnolix.MAINTraq.Seguridad.Entity
Imports Permiso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos
Imports Tipo = Dalnolix.MAINTraq.Seguridad.Entity.Usuario.TipoUsuario

''' <summary>The start of the program: ClsLogin.GetPerfilUsuario, as the main window calls it.</summary>
Public Class LoginTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each one starts from a fresh security file and
    ''' no INI file.
    ''' </summary>
    Public Sub New()
        Entorno.Preparar()
    End Sub

    ''' <summary>
    ''' Each step answers, in order, a form that GetPerfilUsuario opens. The profile, or Nothing,
    ''' that it returns is passed on.
    ''' </summary>
    Private Shared Function Perfil(ParamArray pasos() As Action(Of Form)) As ClsLogin.ClsPerfilUsuario
        Dim P As New Pantalla(pasos)
        Return P.Correr(Function() ClsLogin.GetPerfilUsuario())
    End Function

    <Fact>
    Public Sub SinUsuarios_EntraSinLoginComoAdministradorUnico()
        ' No steps are given: with no users stored, no login form is expected to open.
        Dim R = Perfil()
        Assert.True(R.UsuarioUnico)
        Assert.Null(R.Entity)
        Assert.Null(R.DByCarpetasHabilitadas)
        Assert.Equal(Permiso.LecturaEscritura, R.ModulosHabilitados.DByCarpetas)
        Assert.Equal(Permiso.LecturaEscritura, R.ModulosHabilitados.Fallas)
    End Sub

    <Fact>
    Public Sub SinArchivoDeSeguridad_EntraComoUsuarioUnico()
        File.Delete(Entorno.Seguridad)
        Dim R = Perfil()
        Assert.True(R.UsuarioUnico)
        Assert.Equal(Permiso.LecturaEscritura, R.ModulosHabilitados.Maquinas)
    End Sub

    <Fact>
    Public Sub UsuarioYClaveCorrectos_DanSuPerfilYSeRecuerdaElUsuario()
        Dim Ana = AgregarUsuario("Ana", Tipo.Inspector, "Clave")
        DarCarpetas(Ana, "Bombas")
        ' The password must match exactly, letter case too.
        Dim P As New Pantalla(Entrar("ANA", "clave"), Responder(DialogResult.OK), Entrar("ANA", "Clave"))
        ' The first attempt, with the wrong password case, raises one error message. The second,
        ' exact one passes, and the user name is matched in spite of its case.
        Dim R = P.Correr(Function() ClsLogin.GetPerfilUsuario())
        Assert.Equal({Texto("ErrorIniciarSesion")}, P.Mensajes)
        Assert.False(R.UsuarioUnico)
        Assert.Equal(Ana.IdUsuario, R.Entity.IdUsuario)
        ' Bombas was inserted first under root 1 in Entorno, giving it code 2; Compresores has
        ' code 3.
        Assert.Equal(New ArrayList From {2}, R.DByCarpetasHabilitadas("Planta"))
        Assert.Equal(Permiso.LecturaEscritura, R.ModulosHabilitados.Inspecciones)
        ' An Inspector may write inspections but only read machines.
        Assert.Equal(Permiso.Lectura, R.ModulosHabilitados.Maquinas)

        ' The next start fills in the last user from the INI file.
        Dim Anterior As String = Nothing
        ' Leaving with B_Salir makes GetPerfilUsuario return Nothing.
        Assert.Null(Perfil(Sub(f)
                               Anterior = Parte(Of TextBox)(f, "TB_Usuario").Text
                               Clic(f, "B_Salir")
                           End Sub))
        ' The INI keeps the stored spelling Ana, not the ANA that was typed.
        Assert.Equal("Ana", Anterior)
    End Sub

    <Fact>
    Public Sub ClaveIncorrecta_SeRechazaYSePuedeReintentar()
        AgregarUsuario("Ana", Tipo.Analista)
        ' A user added without a password gets clave, which the second attempt uses.
        Dim P As New Pantalla(Entrar("Ana", "otra"), Responder(DialogResult.OK), Entrar("Ana", "clave"))
        Dim R = P.Correr(Function() ClsLogin.GetPerfilUsuario())
        Assert.Equal({Texto("ErrorIniciarSesion")}, P.Mensajes)
        Assert.Equal("Ana", R.Entity.Nombre)
    End Sub

    <Fact>
    Public Sub TresFallos_TerminanSinPerfil()
        AgregarUsuario("Ana", Tipo.Analista)
        ' A wrong password, an unknown user and an empty password each count as a failure, and the
        ' third one ends the login.
        Dim P As New Pantalla(Entrar("Ana", "x"), Responder(DialogResult.OK),
                              Entrar("Nadie", "clave"), Responder(DialogResult.OK),
                              Entrar("Ana", ""), Responder(DialogResult.OK))
        Assert.Null(P.Correr(Function() ClsLogin.GetPerfilUsuario()))
        ' The third failure shows ErrorIniciarSesion3veces, its #1# filled with a line break, in
        ' place of a third ErrorIniciarSesion.
        Assert.Equal({Texto("ErrorIniciarSesion"), Texto("ErrorIniciarSesion"), Texto("ErrorIniciarSesion3veces", vbCrLf)}, P.Mensajes)
    End Sub

    <Fact>
    Public Sub Emergencia_SinEntradaEnElIniSeRechaza()
        AgregarUsuario("Ana", Tipo.Invitado)
        ' Preparar deleted the INI, so EMERGENCIA is refused like any wrong login, and the user
        ' then leaves.
        Dim P As New Pantalla(Entrar("EMERGENCIA", "EMERGENCIA"), Responder(DialogResult.OK), Sub(f) Clic(f, "B_Salir"))
        Assert.Null(P.Correr(Function() ClsLogin.GetPerfilUsuario()))
        Assert.Equal({Texto("ErrorIniciarSesion")}, P.Mensajes)
    End Sub

    ''' <summary>Module permissions by user type (custom users: ModulosDeUsuarios) and folders.</summary>
    <Theory>
    <InlineData(Tipo.Administrador, Permiso.LecturaEscritura, Permiso.LecturaEscritura, Permiso.LecturaEscritura, True)>
    <InlineData(Tipo.Analista, Permiso.Lectura, Permiso.LecturaEscritura, Permiso.LecturaEscritura, False)>
    <InlineData(Tipo.Inspector, Permiso.Lectura, Permiso.Lectura, Permiso.LecturaEscritura, False)>
    <InlineData(Tipo.Invitado, Permiso.Lectura, Permiso.Lectura, Permiso.Lectura, False)>
    <InlineData(Tipo.Personalizado, Permiso.Lectura, Permiso.Lectura, Permiso.Denegado, False)>
    Public Sub Perfil_PermisosSegunElTipo(t As Tipo, dbs As Permiso, fallas As Permiso, inspecciones As Permiso, todasLasCarpetas As Boolean)
        Dim U = AgregarUsuario("Ana", t)
        DarCarpetas(U, "Bombas", "Compresores")
        ' The Fallas grant counts only for Personalizado. The other types keep the permission of
        ' their type, as the Analista row shows with LecturaEscritura.
        DarModulos(U, Tuple.Create(ModuloDeUsuario.EnumModulos.Fallas, Permiso.Lectura))
        Dim R = Perfil(Entrar("Ana", "clave"))
        Assert.Equal({dbs, fallas, inspecciones}, {R.ModulosHabilitados.DByCarpetas, R.ModulosHabilitados.Fallas, R.ModulosHabilitados.Inspecciones})
        ' Nothing means every folder, as in the Administrador row. The other types get exactly
        ' Bombas and Compresores, codes 2 and 3.
        If todasLasCarpetas Then
            Assert.Null(R.DByCarpetasHabilitadas)
        Else
            Assert.Equal(New ArrayList From {2, 3}, R.DByCarpetasHabilitadas("Planta"))
        End If
    End Sub

End Class
