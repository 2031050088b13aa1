Imports System.IO
Imports Dalnolix.MAINTraq.Fallas.Service

''' <summary>
''' The faults database in a temporary folder, opened as the program opens it: FallasDBService takes
''' MAINTraq-Fallas.mdb from the current folder. The template that the build made from
''' MAINTraq-Fallas.sql beside this assembly is put there first, as the service would copy it from
''' Application.StartupPath, which under the test host is not this folder. The service keeps the
''' folder for the whole run, so every test of the faults database belongs to this collection.
''' </summary>
Public Class BaseDeFallas
    Implements IDisposable

    Public ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "MAINTraq-Fallas-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Carpeta)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MAINTraq-Fallas.mdb"), _
                  Path.Combine(Carpeta, "MAINTraq-Fallas.mdb"))
        Dim Anterior As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Carpeta
        Dim TextoError As Object = Nothing
        Try
            Assert.True(FallasDBService.SelectDataBase(TextoError), CStr(TextoError))
        Finally
            Environment.CurrentDirectory = Anterior
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        FallasDBService.CloseDataBase()
        Directory.Delete(Carpeta, True)
    End Sub
End Class

<CollectionDefinition("BaseDeFallas")>
Public Class ColeccionBaseDeFallas
    Implements ICollectionFixture(Of BaseDeFallas)
End Class
