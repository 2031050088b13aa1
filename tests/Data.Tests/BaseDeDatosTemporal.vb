''' <summary>
''' A machine database made by DataBaseService from the MAINTraq.mdb template the build leaves next
''' to the tests, in a temporary folder that is the current directory (DataBaseService looks for and
''' creates its databases there). It stays open for every test of the collection.
''' </summary>
Public Class BaseDeDatosTemporal
    Implements IDisposable

    Public ReadOnly Carpeta As String
    Public ReadOnly Planta As DataBaseService.DataBase

    Public Sub New()
        Carpeta = Path.Combine(Path.GetTempPath(), "DataTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Directory.SetCurrentDirectory(Carpeta)
        ' Under the test host Application.StartupPath is the host's own folder; the program's folder,
        ' where the build leaves the template, is the one of these tests.
        GetType(DataBaseService).GetField("AppPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static) _
            .SetValue(Nothing, AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar))
        Planta = DataBaseService.CreateDataBase("Planta")
        If Planta Is Nothing OrElse Not DataBaseService.OpenDataBase(Planta) Then
            Throw New InvalidOperationException("No se pudo crear la base de datos desde " & DataBaseService.GetApplicationPath())
        End If
        CarpetaService.CarpetasHabilitadas = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DataBaseService.CloseActualDataBase()
        Try
            Directory.Delete(Carpeta, True)
        Catch
        End Try
    End Sub

    Public Shared Function NuevaCarpeta(ByVal Nombre As String, Optional ByVal Padre As Integer = 1) As Carpeta
        Dim C As New Carpeta With {.Nombre = Nombre, .Padre = Padre}
        CarpetaService.InsertCarpeta(C)
        Return C
    End Function

    Public Shared Function NuevaMaquina(ByVal Carpeta As Integer, ByVal Nombre As String) As Maquina
        Dim M As New Maquina With {.Carpeta = Carpeta, .Nombre = Nombre, .Rpm = 1500, .Potencia = 75, _
            .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    Public Shared Function NuevoPunto(ByVal Maquina As Integer, ByVal Nombre As String) As PuntoDeVibracion
        Dim P As New PuntoDeVibracion With {.Maquina = Maquina, .Numero = 1, .Nombre = Nombre, _
            .Direccion = Enu.Direccion.Horizontal, .Velocidad = True, .VelocidadHigh = 5, .VelocidadHighHigh = 10}
        PuntoService.InsertPunto(P)
        Return P
    End Function

End Class

<CollectionDefinition("BaseDeDatos")>
Public Class ColeccionBaseDeDatos
    Implements ICollectionFixture(Of BaseDeDatosTemporal)
End Class
