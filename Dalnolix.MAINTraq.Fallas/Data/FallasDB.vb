' Opens and closes the connection kept in DB's shared fields, which FallasData then uses for its
' queries.
Imports System
Imports System.Data.OleDb

Namespace Data
    Public Class FallasDB
        Inherits DB

        Public Sub New()
            MyBase.New()
        End Sub

        Public Function Open(ByVal StrConexion As String, Optional ByVal Mensaje As Boolean = False) As Boolean
            ' Stored even when the open fails, and it decides whether querying shows errors.
            MostrarMensaje = Mensaje

            Try
                Conexion = New OleDbConnection(StrConexion)
                Conexion.Open()
            Catch e As Exception
                Return False
            End Try

            Return True
        End Function


        Public Shared Function Close() As Boolean
            Try
                ' Throws, and so returns False, when no connection was ever created.
                Conexion.Close()
            Catch e As Exception
                Return False
            End Try

            Return True
        End Function
    End Class

End Namespace
