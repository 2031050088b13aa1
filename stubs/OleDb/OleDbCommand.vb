' Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameter(Collection) and OleDbType (Mono has no
' OleDb): runs the command's Jet SQL, rewritten by JetSql, on the connection's SQLite database;
' the ? parameters are bound in order.
Imports System.Collections.Generic
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Private _CommandText As String
        Private _Connection As OleDbConnection
        Private _Transaction As OleDbTransaction
        Private ReadOnly _Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            _CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            _CommandText = cmdText
            _Connection = connection
        End Sub

        Public Property CommandText() As String
            Get
                Return _CommandText
            End Get
            Set(ByVal value As String)
                _CommandText = value
            End Set
        End Property

        Public Property Connection() As OleDbConnection
            Get
                Return _Connection
            End Get
            Set(ByVal value As OleDbConnection)
                _Connection = value
            End Set
        End Property

        Public Property Transaction() As OleDbTransaction
            Get
                Return _Transaction
            End Get
            Set(ByVal value As OleDbTransaction)
                _Transaction = value
            End Set
        End Property

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return _Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Dim filas As Integer = 0
            For Each sentencia As String In JetSql.Traducir(_CommandText)
                Using c As SqliteCommand = ComandoSqlite(sentencia)
                    filas = Math.Max(filas, c.ExecuteNonQuery())
                End Using
            Next
            Return filas
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim sentencias As String() = JetSql.Traducir(_CommandText)
            Return New OleDbDataReader(ComandoSqlite(sentencias(sentencias.Length - 1)).ExecuteReader)
        End Function

        ''' <summary>The first column of the first row; Nothing when there is no row.</summary>
        Public Function ExecuteScalar() As Object
            Dim lector As OleDbDataReader = ExecuteReader()
            Try
                If lector.Read Then Return lector(0)
                Return Nothing
            Finally
                lector.Close()
            End Try
        End Function

        Private Function ComandoSqlite(ByVal sentencia As String) As SqliteCommand
            If _Connection Is Nothing OrElse _Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("La conexión no está abierta.")
            End If
            Dim c As SqliteCommand = _Connection.Sqlite.CreateCommand
            c.CommandText = sentencia
            If _Transaction IsNot Nothing Then c.Transaction = _Transaction.Sqlite
            For i As Integer = 0 To _Parameters.Count - 1
                ' The declared OleDbType is never used when binding: the value goes to SQLite as
                ' it is, with dates turned into the stored text. Real OleDb converts the value to
                ' the parameter's declared type.
                c.Parameters.Add(New SqliteParameter("@p" & i, JetSql.ValorSqlite(_Parameters(i).Value)))
            Next
            Return c
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Enum OleDbType
        VarWChar = 202
    End Enum

    Public Class OleDbParameter
        Private _ParameterName As String
        Private _OleDbType As OleDbType
        Private _Value As Object

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            _ParameterName = name
            _OleDbType = dataType
        End Sub

        Public Property ParameterName() As String
            Get
                Return _ParameterName
            End Get
            Set(ByVal value As String)
                _ParameterName = value
            End Set
        End Property

        Public Property OleDbType() As OleDbType
            Get
                Return _OleDbType
            End Get
            Set(ByVal value As OleDbType)
                _OleDbType = value
            End Set
        End Property

        Public Property Value() As Object
            Get
                Return _Value
            End Get
            Set(ByVal value As Object)
                _Value = value
            End Set
        End Property
    End Class

    ''' <summary>Parameters are positional, as in Jet: the names are only labels.</summary>
    Public Class OleDbParameterCollection
        Private ReadOnly Lista As New List(Of OleDbParameter)

        Public Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, oleDbType)
            Lista.Add(p)
            Return p
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return Lista.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return Lista(index)
            End Get
        End Property
    End Class

End Namespace
