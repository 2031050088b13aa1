Imports System.IO
Imports System.Reflection
Imports Dalnolix.MainTraq.Service

''' <summary>
''' The program's working folder in a test: a temporary folder made the current directory, where the
''' services keep their databases, with the catalogues named copied from the templates the build
''' leaves beside the tests. DataBaseService makes its databases from the MAINTraq.mdb template in
''' Application.StartupPath, under the test host the host's own folder: it is pointed at the tests'
''' folder instead.
''' </summary>
Public Class CarpetaDeTrabajo
    Implements IDisposable

    Public Shared ReadOnly Plantillas As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), GetType(CarpetaDeTrabajo).Assembly.GetName().Name & "-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Bases As New Dictionary(Of String, DataBaseService.DataBase)

    Public Sub New(ParamArray Catalogos() As String)
        Directory.CreateDirectory(Carpeta)
        Directory.SetCurrentDirectory(Carpeta)
        For Each Nombre In Catalogos
            File.Copy(Path.Combine(Plantillas, Nombre), Path.Combine(Carpeta, Nombre))
        Next
        GetType(DataBaseService).GetField("AppPath", BindingFlags.NonPublic Or BindingFlags.Static) _
            .SetValue(Nothing, Plantillas.TrimEnd(Path.DirectorySeparatorChar))
        ' Mono's file dialogs start in the desktop folder and take no file name while it is missing.
        Dim Escritorio = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If Escritorio <> "" Then Directory.CreateDirectory(Escritorio)
    End Sub

    ''' <summary>Makes (the first time) and opens a database, as choosing it in the list does.</summary>
    Public Function Abrir(Optional Nombre As String = "Planta") As DataBaseService.DataBase
        DataBaseService.CloseActualDataBase()
        If Not Bases.ContainsKey(Nombre) Then Bases(Nombre) = DataBaseService.CreateDataBase(Nombre)
        Assert.True(DataBaseService.OpenDataBase(Bases(Nombre)))
        CarpetaService.CarpetasHabilitadas = Nothing
        Return Bases(Nombre)
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        DataBaseService.CloseActualDataBase()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Try
            Directory.Delete(Carpeta, True)
        Catch
        End Try
    End Sub

End Class
