Imports System.IO
Imports Dalnolix.MAINTraq.Seguridad
Imports Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq.Seguridad.Presentacion
Imports Dalnolix.MainTraq.Service

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The data folder the jobs run in: a temporary folder made the current directory before the
''' services first read it, holding MAINTraqSeg.mdb and a MAINTraq database "Planta" with two root
''' folders, both copied from the templates the build puts beside the tests. Each test starts from
''' a fresh MAINTraqSeg.mdb and no INI file. Under the test host Application.StartupPath is the
''' host's own folder, so the templates and the INI file are taken from the tests' folder instead.
''' </summary>
Friend Module Entorno
    Private Datos As String
    Private ReadOnly Inicio As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Ini As String = Path.Combine(Inicio, "MAINTraq Predictive.INI")

    Public ReadOnly Property Seguridad As String
        Get
            Return Path.Combine(Datos, "MAINTraqSeg.mdb")
        End Get
    End Property

    Public Sub Preparar()
        If Datos Is Nothing Then
            Datos = Path.Combine(Path.GetTempPath(), "Security.Tests." & Process.GetCurrentProcess().Id)
            Directory.CreateDirectory(Path.Combine(Datos, "Planta"))
            File.Copy(Path.Combine(Inicio, "MAINTraq.mdb"), Path.Combine(Datos, "Planta", "MAINTraq.mdb"))
            Directory.SetCurrentDirectory(Datos)
            Const Oculto As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
            Dim ArchivoIni As Object = GetType(ClsLogin).GetField("ArchivoIni", Oculto).GetValue(Nothing)
            ArchivoIni.GetType().GetField("File", Oculto).SetValue(ArchivoIni, Ini)
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Directory.Delete(Datos, True)
            Dim Planta As DataBaseService.DataBase = DataBaseService.GetDataBase()(0)
            Assert.True(DataBaseService.OpenDataBase(Planta))
            For Each Nombre As String In {"Bombas", "Compresores"}
                CarpetaService.InsertCarpeta(New Dalnolix.MainTraq.Entity.Carpeta With {.Padre = 1, .Nombre = Nombre})
            Next
            DataBaseService.CloseActualDataBase()
        End If
        SeguridadPresentacion.CloseDataBase()
        File.Copy(Path.Combine(Inicio, "MAINTraqSeg.mdb"), Seguridad, True)
        File.Delete(Ini)
    End Sub

    ''' <summary>Runs f on the security database, opened and closed as the program does.</summary>
    Public Function EnSeguridad(Of T)(f As Func(Of T)) As T
        Assert.True(SeguridadPresentacion.SelectDataBase())
        Try
            Return f()
        Finally
            SeguridadPresentacion.CloseDataBase()
        End Try
    End Function

    Public Function AgregarUsuario(nombre As String, tipo As Usuario.TipoUsuario, Optional clave As String = "clave") As Usuario
        Dim U As New Usuario With {.Nombre = nombre, .NombreCompleto = nombre & " Pérez", .Password = clave, .Tipo = tipo}
        EnSeguridad(Function()
                        SeguridadPresentacion.InsertUsuario(U)
                        Return U
                    End Function)
        Return U
    End Function

    ''' <summary>Syncs the folder catalogue and grants the user the given root folders of Planta.</summary>
    Public Sub DarCarpetas(u As Usuario, ParamArray raices() As String)
        EnSeguridad(Function()
                        For Each C As SeguridadPresentacion.CarpetaPresentacion In Catalogo().Carpetas
                            If raices.Contains(C.Nombre) Then SeguridadPresentacion.InsertPermisoCarpeta(u.IdUsuario, C.Id)
                        Next
                        Return True
                    End Function)
    End Sub

    Public Function Catalogo() As SeguridadPresentacion.DataBasePresentacion
        Return CType(SeguridadPresentacion.ChequearIntegridad()(0), SeguridadPresentacion.DataBasePresentacion)
    End Function

    Public Sub DarModulos(u As Usuario, ParamArray permisos() As Tuple(Of ModuloDeUsuario.EnumModulos, ModuloDeUsuario.EnumPermisos))
        Dim Nuevos As New ArrayList
        For Each P In permisos
            Nuevos.Add(New ModuloDeUsuario With {.Modulo = P.Item1, .Permiso = P.Item2})
        Next
        EnSeguridad(Function()
                        SeguridadPresentacion.SetearModulos(u.IdUsuario, Nuevos, New ArrayList)
                        Return True
                    End Function)
    End Sub

    ''' <summary>The stored modules of a user, as "Modulo=Permiso" sorted.</summary>
    Public Function Modulos(u As Usuario) As String()
        Return EnSeguridad(Function() SeguridadPresentacion.GetModulosDeUsuario(u.IdUsuario).Cast(Of ModuloDeUsuario).
                               Select(Function(m) m.Modulo.ToString & "=" & m.Permiso.ToString).OrderBy(Function(s) s).ToArray())
    End Function

    Public Function Usuarios() As List(Of Usuario)
        Return EnSeguridad(Function() SeguridadPresentacion.GetUsuarios().Cast(Of Usuario).ToList())
    End Function

    ''' <summary>The root folders granted to a user, by database.</summary>
    Public Function Carpetas(u As Usuario) As Hashtable
        Return EnSeguridad(Function() SeguridadPresentacion.GetDByCarpetasDeUsuario(u.IdUsuario))
    End Function

    ''' <summary>The text MsgService shows for an id, with its fixed texts.</summary>
    Public Function Texto(id As String, ParamArray fijos() As String) As String
        Dim S As String = Dalnolix.MAINTraq.Seguridad.MsgService.GetMsg(id)
        For i As Integer = 0 To fijos.Length - 1
            S = S.Replace("#" & (i + 1) & "#", fijos(i))
        Next
        Return S
    End Function
End Module
