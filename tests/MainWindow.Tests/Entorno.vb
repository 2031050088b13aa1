Imports Dalnolix.MAINTraq.Fallas.Service

''' <summary>
''' The program's working folder (CarpetaDeTrabajo) with the machine database "Planta" open, and
''' the faults database the previews read.
''' </summary>
Public Class Planta
    Inherits CarpetaDeTrabajo

    Public Sub New()
        MyBase.New("MAINTraq-Fallas.mdb")
        Abrir()
    End Sub

    Public Overrides Sub Dispose()
        FallasDBService.CloseDataBase()
        MyBase.Dispose()
    End Sub
End Class

<CollectionDefinition("Planta")>
Public Class ColeccionPlanta
    Implements ICollectionFixture(Of Planta)
End Class
