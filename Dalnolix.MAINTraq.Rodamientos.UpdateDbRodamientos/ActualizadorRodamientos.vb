' Upgrades the schema of an OLE DB database given by a connection string: it drops four old
' columns from Rodamientos, adds DiametroBola when a probe query fails, and makes sure a
' [Database] table holds a version row. It returns False if the open or a repair step fails and
' True otherwise, closing the connection before each return after opening.
Imports System.Data.OleDb

Public Class ActualizadorRodamientos

    Public Shared Function Actualizar(ByVal Path As String) As Boolean

        Dim Cnx As OleDbConnection
        Dim Consult As OleDbCommand
        Try
            Cnx = New OleDbConnection(Path)
            Cnx.Open()
        Catch err As Exception

            Return False
        End Try

        ' Each drop ignores its own error, so a column that is already gone does not stop the
        ' upgrade.
        BorrarCampo("Rodamientos", "RPM", Cnx)
        BorrarCampo("Rodamientos", "TIPO", Cnx)
        BorrarCampo("Rodamientos", "CargaDinamica", Cnx)
        BorrarCampo("Rodamientos", "CargaEstatica", Cnx)

        'Vers1 - '''''''''

        Try
            Consult = Cnx.CreateCommand

            ' Any error from this probe is treated as the column being absent, so the catch adds
            ' it as SINGLE.
            Consult.CommandText = "SELECT FIRST(Rodamientos.DiametroBola) FROM Rodamientos"
            Consult.ExecuteNonQuery()
        Catch ex As Exception
            Try

                Consult.CommandText = "ALTER TABLE Rodamientos ADD DiametroBola SINGLE"
                Consult.ExecuteNonQuery()
            Catch ex2 As Exception
                Cnx.Close()

                Return False
            End Try
        End Try


        '' END Vers 1 - '''''''

        ''''' Verificar Version 

        Try

            ' A missing table throws, so the outer catch creates it with version 2. An empty table
            ' yields DBNull, so version 2 is inserted. An existing row is left as is.
            Consult.CommandText = "SELECT FIRST(Database.Version)  FROM  [DataBase]"
            Dim X As Object = Consult.ExecuteScalar

            If (X Is DBNull.Value) Then

                Try
                    Consult.CommandText = "insert into [database] values(2)"
                    Consult.ExecuteNonQuery()
                Catch ex2 As Exception
                    Cnx.Close()
                    Return False
                End Try
            End If

        Catch ex As Exception

            Try
                Consult.CommandText = "CREATE TABLE [Database] (Version INTEGER PRIMARY KEY); "
                Consult.ExecuteNonQuery()
                Consult.CommandText = "insert into [database] values(2)"
                Consult.ExecuteNonQuery()
            Catch ex2 As Exception
                Cnx.Close()
                Return False
            End Try

        End Try

        Cnx.Close()

        Return True
    End Function

    Private Shared Sub BorrarCampo(ByVal Tabla As String, ByVal Campo As String, ByRef Conexion As OleDbConnection)
        'Intento borrar un campo que no este en uso
        Dim Consult As New OleDbCommand("Select TOP(1) FROM " & Tabla & "." & Campo, Conexion)
        Try
            ' The table and column names are joined straight into the SQL, and any failure is
            ' ignored.
            Consult.CommandText = "ALTER TABLE " & Tabla & " DROP COLUMN " & Campo
            Consult.ExecuteNonQuery()
        Catch ex As Exception
        End Try


    End Sub

End Class
