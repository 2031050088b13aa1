Imports Dalnolix.MAINTraq.Seguridad.Presentacion
Imports Seg = Dalnolix.MAINTraq.Seguridad.Entity

''' <summary>Users of the security database, as the user administration leaves them, and the login step.</summary>
Partial Friend Module Entorno

    ''' <summary>Runs f on the security database, opened and closed as the program does.</summary>
    Public Function EnSeguridad(Of T)(f As Func(Of T)) As T
        Assert.True(SeguridadPresentacion.SelectDataBase())
        Try
            Return f()
        Finally
            SeguridadPresentacion.CloseDataBase()
        End Try
    End Function

    Public Function AgregarUsuario(Nombre As String, Tipo As Seg.Usuario.TipoUsuario, Optional Clave As String = "clave") As Seg.Usuario
        Dim U As New Seg.Usuario With {.Nombre = Nombre, .NombreCompleto = Nombre & " Pérez", .Password = Clave, .Tipo = Tipo}
        EnSeguridad(Function()
                        SeguridadPresentacion.InsertUsuario(U)
                        Return U
                    End Function)
        Return U
    End Function

    ''' <summary>Syncs the folder catalogue and grants the user the given root folders of Planta.</summary>
    Public Sub DarCarpetas(U As Seg.Usuario, ParamArray Raices() As String)
        EnSeguridad(Function()
                        For Each C As SeguridadPresentacion.CarpetaPresentacion In Catalogo().Carpetas
                            If Raices.Contains(C.Nombre) Then SeguridadPresentacion.InsertPermisoCarpeta(U.IdUsuario, C.Id)
                        Next
                        Return True
                    End Function)
    End Sub

    Public Function Catalogo() As SeguridadPresentacion.DataBasePresentacion
        Return CType(SeguridadPresentacion.ChequearIntegridad()(0), SeguridadPresentacion.DataBasePresentacion)
    End Function

    Public Sub DarModulos(U As Seg.Usuario, ParamArray Permisos() As Tuple(Of Seg.ModuloDeUsuario.EnumModulos, Seg.ModuloDeUsuario.EnumPermisos))
        Dim Nuevos As New ArrayList
        For Each P In Permisos
            Nuevos.Add(New Seg.ModuloDeUsuario With {.Modulo = P.Item1, .Permiso = P.Item2})
        Next
        EnSeguridad(Function()
                        SeguridadPresentacion.SetearModulos(U.IdUsuario, Nuevos, New ArrayList)
                        Return True
                    End Function)
    End Sub

    ''' <summary>The login step: the user's name and password, then accept.</summary>
    Public Function Entrar(Usuario As String, Optional Clave As String = "clave") As Action(Of Form)
        Return Sub(F)
                   Parte(Of TextBox)(F, "TB_Usuario").Text = Usuario
                   Parte(Of TextBox)(F, "TB_Contraseña").Text = Clave
                   Clic(F, "B_Aceptar")
               End Sub
    End Function

End Module
