' Shared entry points for the Fallas table, each delegating to one shared FallasBusiness instance,
' so callers need no object of their own. FallasDBService.SelectDataBase must have opened the
' connection first.
Imports Dalnolix.MAINTraq.Fallas.Business
Imports Dalnolix.MAINTraq.Fallas.Entity

Namespace Service
    Public Class FallasService

        '///////////////////////////////////////////////////////////////////
        ' Members
        '///////////////////////////////////////////////////////////////////
        ' private 
        Protected Shared mFallaBusiness As New FallasBusiness

        '///////////////////////////////////////////////////////////////////
        ' Methods
        '///////////////////////////////////////////////////////////////////
        ' public 

        Public Shared Function GetFallas() As IList

            ' Returns an empty list, not an exception, when the query fails.
            Return mFallaBusiness.GetFallas()

        End Function
        Public Shared Function GetFalla(ByVal Codigo As String) As Falla

            Return mFallaBusiness.GetFalla(Codigo)

        End Function
        Public Shared Function Delete(ByVal Codigo As String) As Boolean

            Return mFallaBusiness.Delete(Codigo)

        End Function
        Public Shared Function Clear() As Integer

            Return mFallaBusiness.Clear()

        End Function
        Public Shared Function Insert(ByVal F As Falla) As Boolean

            ' Validation errors and refused inserts arrive as exceptions, not as a False return.
            Return mFallaBusiness.Insert(F)

        End Function
        Public Shared Function Update(ByVal F As Falla) As Boolean

            Return mFallaBusiness.Update(F)

        End Function


    End Class
End Namespace
