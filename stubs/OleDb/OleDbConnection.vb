' Stand-in for System.Data.OleDb.OleDbConnection (Mono has no OleDb): opens the database file the
' connection string's Data Source names, a SQLite file made from the part's schema script, through
' Mono.Data.Sqlite. The provider and the password are ignored; "\" in the path is taken as the
' folder separator.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Sqlite As SqliteConnection
        Private _ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            _ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return _ConnectionString
            End Get
            Set(ByVal value As String)
                _ConnectionString = value
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Dim archivo As String = Nothing
            For Each parte As String In _ConnectionString.Split(";"c)
                Dim igual As Integer = parte.IndexOf("="c)
                If igual > 0 AndAlso String.Equals(parte.Substring(0, igual).Trim, "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    archivo = parte.Substring(igual + 1).Trim.Replace("\"c, Path.DirectorySeparatorChar)
                End If
            Next
            ' Jet opens only an existing file; SQLite would make an empty one.
            If archivo Is Nothing OrElse Not File.Exists(archivo) Then
                Throw New InvalidOperationException("No se encontró la base de datos '" & archivo & "'.")
            End If
            JetSql.RegistrarFunciones()
            Sqlite = New SqliteConnection("Data Source=" & archivo & ";Version=3")
            Sqlite.Open()
            ' Jet keeps the relations' cascades; SQLite only with foreign keys on.
            Using c As SqliteCommand = Sqlite.CreateCommand
                c.CommandText = "PRAGMA foreign_keys = ON"
                c.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction)
        End Function

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>Stand-in for OleDbTransaction: a SQLite transaction on the connection.</summary>
    Public Class OleDbTransaction
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteTransaction
        Private ReadOnly _Connection As OleDbConnection

        Friend Sub New(ByVal conexion As OleDbConnection, ByVal transaccion As SqliteTransaction)
            _Connection = conexion
            Sqlite = transaccion
        End Sub

        Public ReadOnly Property Connection() As OleDbConnection
            Get
                Return _Connection
            End Get
        End Property

        Public Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

End Namespace
