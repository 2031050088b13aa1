' Runs the SQL for the Fallas table on the shared connection and maps rows to Falla entities. No
' method raises database errors: each catches them and returns an empty list, Nothing, False or 0
' instead, so callers see only the outcome.
Imports System
Imports System.Data.OleDb
Imports Dalnolix.MAINTraq.Fallas.Entity

Namespace Data
    Public Class FallasData
        Inherits DB

        Public Sub New()

        End Sub

        Public Function GetFallas() As IList
            Dim resultados As OleDbDataReader
            Dim Colres As New ArrayList

            Try
                Dim cFallas As New OleDbCommand("SELECT * FROM Fallas", Conexion)
                resultados = cFallas.ExecuteReader
                Dim Falla As Entity.Falla

                ' An error partway through discards the rows already read and returns an empty
                ' list.
                While resultados.Read
                    Falla = New Entity.Falla()
                    Falla.Falla = GetCampo_String(resultados("Falla"))
                    Falla.Codigo = GetCampo_String(resultados("Codigo"))
                    Colres.Add(Falla)
                End While
            Catch e As Exception
                Colres = New ArrayList()
            End Try

            Try
                ' If ExecuteReader failed, resultados is Nothing and this call throws, which is
                ' swallowed.
                resultados.Close()
            Catch e As Exception
            End Try

            Return Colres

        End Function
        Public Function GetFalla(ByVal Codigo As String) As Falla

            Try

                Dim cFallas As New OleDbCommand("SELECT Falla FROM Fallas WHERE Codigo=?", Conexion)
                cFallas.Parameters.Add("@Codigo", OleDbType.VarWChar).Value = SetParametro(Codigo)
                Dim ret As New Falla

                ' ExecuteScalar gives Nothing when no row matches, and GetCampo_String passes that
                ' through, so an unknown code returns a Falla whose Falla is Nothing and whose
                ' Codigo is set, rather than Nothing.
                ret.Falla = GetCampo_String(cFallas.ExecuteScalar)
                ret.Codigo = Codigo
                GetFalla = ret


            Catch e As Exception
                GetFalla = Nothing
            End Try

        End Function
        Public Function Delete(ByVal Codigo As String) As Boolean

            Dim cFallas As OleDbCommand
            cFallas = Conexion.CreateCommand()

            Try
                cFallas.CommandText = "DELETE * FROM Fallas WHERE Codigo=?"
                cFallas.Parameters.Add("@Codigo", OleDbType.VarWChar).Value = SetParametro(Codigo)
                ' True when at least one row was removed; an unknown code gives False.
                Delete = cFallas.ExecuteNonQuery() > 0

            Catch e As Exception
                Delete = False
            End Try

        End Function
        Public Function Clear() As Integer

            Dim cFallas As OleDbCommand
            cFallas = Conexion.CreateCommand()

            Try
                cFallas.CommandText = "DELETE * FROM Fallas "
                Clear = cFallas.ExecuteNonQuery()

            Catch e As Exception
                Clear = 0
            End Try

        End Function
        Public Function Insert(ByVal F As Falla) As Boolean
            Dim cFallas As OleDbCommand
            cFallas = Conexion.CreateCommand()

            Try
                cFallas.CommandText = "INSERT INTO Fallas (Codigo,Falla) values (?,?)"
                ' Added in the order of the column list, since OleDb binds by position.
                cFallas.Parameters.Add("@Codigo", OleDbType.VarWChar).Value = SetParametro(F.Codigo)
                cFallas.Parameters.Add("@Falla", OleDbType.VarWChar).Value = SetParametro(F.Falla)
                ' True only when exactly one row was added; a duplicate Codigo makes the provider
                ' throw, which gives False, and FallasBusiness.Insert reports that as an
                ' exception.
                Insert = (1 = cFallas.ExecuteNonQuery())

            Catch e As Exception
                Insert = False
            End Try

        End Function
        Public Function Update(ByVal F As Falla) As Boolean

            ' Arguments follow the ? order, Falla then Codigo; an unknown Codigo updates 0 rows
            ' and returns False.
            Return (1 = querying("UPDATE Fallas SET Falla=? WHERE Codigo=?", F.Falla, F.Codigo))

        End Function

    End Class
End Namespace
