Imports System.IO
Imports Dalnolix.MAINTraq.Seguridad
Imports Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq.Seguridad.Presentacion
Imports Dalnolix.MainTraq.Service

''' <summary>
''' The data folder the jobs run in: the working folder (CarpetaDeTrabajo), made before the services
''' first read it, holding MAINTraqSeg.mdb and a MAINTraq database "Planta" with two root folders.
''' Each test starts from a fresh MAINTraqSeg.mdb and no INI file. Under the test host
''' Application.StartupPath is the host's own folder, so the templates and the INI file are taken
''' from the tests' folder instead.
''' </summary>
Partial Friend Module Entorno
    Private Datos As CarpetaDeTrabajo
    Public ReadOnly Ini As String = Path.Combine(CarpetaDeTrabajo.Plantillas, "MAINTraq Predictive.INI")

    Public ReadOnly Property Seguridad As String
        Get
            Return Path.Combine(Datos.Carpeta, "MAINTraqSeg.mdb")
        End Get
    End Property

    Public Sub Preparar()
        If Datos Is Nothing Then
            Datos = New CarpetaDeTrabajo()
            Const Oculto As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
            Dim ArchivoIni As Object = GetType(ClsLogin).GetField("ArchivoIni", Oculto).GetValue(Nothing)
            ArchivoIni.GetType().GetField("File", Oculto).SetValue(ArchivoIni, Ini)
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Datos.Dispose()
            Datos.Abrir()
            For Each Nombre As String In {"Bombas", "Compresores"}
                CarpetaService.InsertCarpeta(New Dalnolix.MainTraq.Entity.Carpeta With {.Padre = 1, .Nombre = Nombre})
            Next
            DataBaseService.CloseActualDataBase()
        End If
        SeguridadPresentacion.CloseDataBase()
        File.Copy(Path.Combine(CarpetaDeTrabajo.Plantillas, "MAINTraqSeg.mdb"), Seguridad, True)
        File.Delete(Ini)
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
