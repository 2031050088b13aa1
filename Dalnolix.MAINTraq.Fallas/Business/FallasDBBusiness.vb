' Opens and closes, through FallasDB, the shared OleDb connection that every FallasData query
' uses.
Imports Dalnolix.MAINTraq.Fallas.Data
Imports Dalnolix.MAINTraq.Fallas.Entity


Namespace Business

    Public Class FallasDBBusiness

        '///////////////////////////////////////////////////////////////////
        ' Members
        '///////////////////////////////////////////////////////////////////
        ' private 
        Protected Shared mFallaDB As New FallasDB
        '///////////////////////////////////////////////////////////////////
        ' Methods
        '///////////////////////////////////////////////////////////////////
        ' public 
        Public Function SelectDataBase(ByVal entity As String) As Boolean

            ' Passing False means errors in later querying calls are not shown in message boxes.
            Return mFallaDB.Open(entity, False)

        End Function
        Public Function CloseDataBase() As Boolean

            ' Close is shared, so this closes whichever connection was opened last.
            Return FallasDB.Close()

        End Function

    End Class
End Namespace
