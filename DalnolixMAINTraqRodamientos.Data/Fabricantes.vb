' Reads and writes the Fabricantes table through the shared connection inherited from DB, mapping
' each row to a Fabricante object that holds a key and a name. Insert and Delete run inside a
' transaction on that connection, while Update goes through DB.querying. Read failures return
' Nothing or an empty list rather than throwing.
Imports System.Data.OleDb

Public Class FabricantesData
    Inherits DB


    ''' <summary>
    ''' Returns the name for the key, or Nothing when no row matches or the query fails.
    ''' </summary>
    Public Function GetNombre(ByVal Fabricante As Integer) As String
        Dim Command As OleDbCommand
        Try
            Command = New OleDbCommand("SELECT Fabricantes.Nombre FROM Fabricantes WHERE Fabricantes.Fabricante=" + SetCampo(Fabricante), _
                Conexion)
            Return Command.ExecuteScalar
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Any failure while reading discards the rows read so far and returns an empty list.
    ''' </summary>
    Public Function GetFabricantes() As IList
        Dim DR As OleDbDataReader
        Dim Lista As New ArrayList

        Try
            Dim Command As New OleDbCommand("SELECT * FROM Fabricantes", Conexion)

            DR = Command.ExecuteReader

            While DR.Read

                Dim Fab As New Fabricante
                Fab.Fabricante = GetCampo_Int(DR("Fabricante"))
                Fab.Nombre = GetCampo_String(DR("Nombre"))
                Lista.Add(Fab)

            End While


        Catch
            Lista = New ArrayList
        End Try

        ' Closing the reader frees the shared connection, which OleDb lets run only one open
        ' reader at a time.
        If DR IsNot Nothing Then DR.Close()

        Return Lista
    End Function

    ''' <summary>
    ''' Returns the stored Fabricante with its new key, or Nothing if the insert does not affect
    ''' exactly one row or throws.
    ''' </summary>
    Public Function Insert(ByVal Nombre As String) As Fabricante

        Dim Command As OleDbCommand = Conexion.CreateCommand
        Dim Fab As New Fabricante
        Dim Transaction As OleDbTransaction = Conexion.BeginTransaction
        Command.Connection = Conexion
        Command.Transaction = Transaction

        Try

            Command.CommandText = "INSERT INTO Fabricantes (Nombre)" & _
                "values (" & _
                SetCampo(Nombre) & _
                ")"

            ' Only a single inserted row counts as success.
            If 1 = Command.ExecuteNonQuery Then

                ' The new key is read back as the last identity generated on this connection,
                ' inside the same transaction, before commit.
                Command.CommandText = "SELECT @@IDENTITY"

                Fab.Fabricante = Command.ExecuteScalar
                Fab.Nombre = Nombre
                Transaction.Commit()
                Return Fab

            End If

        Catch Ex As Exception

            Try
                ' A failed rollback is ignored so that the method still returns Nothing.
                Transaction.Rollback()
            Catch
            End Try

        End Try

        Return Nothing

    End Function

    ''' <summary>
    ''' True only when exactly one row changed; a query error yields 0 from querying and so False.
    ''' </summary>
    Public Function Update(ByVal Fabricante As Fabricante) As Boolean

        Return 1 = querying("UPDATE Fabricantes SET Nombre=" & SetCampo(Fabricante.Nombre) & _
            " WHERE Fabricante=" & SetCampo(Fabricante.Fabricante))

    End Function

    ''' <summary>
    ''' True when at least one row was removed and committed; any error rolls back and returns
    ''' False.
    ''' </summary>
    Public Function Delete(ByVal Fabricante As Integer) As Boolean

        Dim Command As OleDbCommand = Conexion.CreateCommand
        Dim Transaction As OleDbTransaction = Conexion.BeginTransaction

        Command.Connection = Conexion
        Command.Transaction = Transaction

        Try
            Command.CommandText = "DELETE * FROM Fabricantes" & _
                     " WHERE Fabricante=" & SetCampo(Fabricante)


            Dim N As Integer = Command.ExecuteNonQuery
            Transaction.Commit()

            Return N > 0
        Catch
            Try
                Transaction.Rollback()
            Catch
            End Try
            Return False
        End Try

    End Function

End Class

''' <summary>
''' Clone is a shallow copy, which is enough for an independent copy because the fields are an
''' Integer and an immutable String.
''' </summary>
<Serializable()> Public Class Fabricante
    Implements ICloneable

    Private _Fabricante As Integer
    Private _Nombre As String

    Public Property Fabricante() As Integer
        Get
            Return _Fabricante
        End Get
        Set(ByVal Value As Integer)
            _Fabricante = Value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal Value As String)
            _Nombre = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
