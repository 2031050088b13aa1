' Opens and closes the connection that DataBase subclasses share, and reads or updates Version and
' Numero in the [DataBase] table. Open must run first, because it also sets
' SerializacionArchivos.Directorio from the connection string.
Imports System.Data.OleDb
Public Class ConfigData
    Inherits DataBase
    Function Open(ByVal StrConexion As String) As Boolean
        Try
            If Conexion IsNot Nothing Then Conexion.Close()
            Conexion = New OleDbConnection(StrConexion)
            Conexion.Open()
            ' 12 is the length of "Data Source=", so pos points at the start of the path. The
            ' directory is the text up to the last slash before the next semicolon: "Data
            ' Source=C:\db\main.mdb;" gives C:\db. Any exception closes the connection and returns
            ' False.
            Dim pos As Integer = StrConexion.LastIndexOf("Data Source=") + 12
            Dim Largo As Integer = StrConexion.LastIndexOfAny({"\"c, "/"c}, StrConexion.IndexOf(";", pos)) - pos
            SerializacionArchivos.Directorio = StrConexion.Substring(pos, Largo)
        Catch ex As Exception
            If Conexion IsNot Nothing Then Conexion.Close()
            Return False
        End Try
        Return True
    End Function
    Shared Function Close() As Boolean
        Try
            Conexion.Close()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Function GetVersion() As Integer
        Try
            Dim comm As New OleDbCommand("SELECT Version FROM [DataBase]", Conexion)
            Return GetCampo_Int(comm.ExecuteScalar)
        Catch ex As Exception
            ' -1 tells the caller that the read failed.
            Return -1
        End Try
    End Function
    Function GetNumero() As Integer
        Try
            Dim comm As New OleDbCommand("SELECT Numero FROM [DataBase]", Conexion)
            Return GetCampo_Int(comm.ExecuteScalar)
        Catch ex As Exception
            Return -1
        End Try
    End Function
    Function ActualizarNumero(ByVal Numero As Integer) As Boolean
        Return querying("UPDATE [DataBase] SET Numero=" & SetCampo(Numero)) <> 0
    End Function
End Class
