Imports System.IO
Imports Dalnolix.MAINTraq.Rodamientos.Service
Imports Dalnolix.MAINTraq.Fallas.Service

''' <summary>
''' The working folder of the tests (a temporary folder) with the template databases that the build
''' makes from the shipped schema scripts. The services would copy the templates from
''' Application.StartupPath, which under the test host is the host's own folder, so the tests put
''' them in place from their output folder.
''' </summary>
Public Module Entorno

    Public Const BDRodamientos As String = "MAINTraq-Rodamientos.mdb"
    Public Const BDFallas As String = "MAINTraq-Fallas.mdb"
    Private Carpeta As String

    ''' <summary>
    ''' Sets the working folder before any service reads it and puts both templates there, so every
    ''' test starts on empty catalogues.
    ''' </summary>
    Public Function Preparar() As String
        If Carpeta Is Nothing Then
            Carpeta = Path.Combine(Path.GetTempPath(), "Bearings.Tests-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Carpeta)
            Directory.SetCurrentDirectory(Carpeta)
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Directory.Delete(Carpeta, True)
        End If
        Restaurar(BDRodamientos)
        Restaurar(BDFallas)
        Return Carpeta
    End Function

    Public Sub Restaurar(Nombre As String)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Nombre), Path.Combine(Carpeta, Nombre), True)
    End Sub

    Public Sub Cerrar(ParamArray Formularios() As Form)
        For Each F In Formularios
            F.Close()
            F.Dispose()
        Next
        RodamientoDBService.CloseDataBase()
        FallasDBService.CloseDataBase()
    End Sub

End Module
