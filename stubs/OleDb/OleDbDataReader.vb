' Stand-in for System.Data.OleDb.OleDbDataReader (Mono has no OleDb): reads a SQLite result through
' Mono.Data.Sqlite, gives values as Jet does (JetSql.ValorJet) and names a column that two joined
' tables share by Jet's label "Tabla.Columna".
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Only Read, Close, the two indexers and Dispose are given here; the real OleDbDataReader also
    ''' has FieldCount, GetOrdinal, IsDBNull, typed getters and more, none of which code running on
    ''' this stub can call.
    ''' </summary>
    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly Lector As SqliteDataReader
        Private ReadOnly Etiquetas() As String

        Friend Sub New(ByVal lector As SqliteDataReader)
            Me.Lector = lector
            ReDim Etiquetas(lector.FieldCount - 1)
            Dim repetidas As Boolean = False
            For i As Integer = 0 To Etiquetas.Length - 1
                Etiquetas(i) = lector.GetName(i)
                For j As Integer = 0 To i - 1
                    If String.Equals(Etiquetas(i), Etiquetas(j), StringComparison.OrdinalIgnoreCase) Then repetidas = True
                Next
            Next
            If repetidas Then
                Dim esquema As DataTable = lector.GetSchemaTable
                Dim nombres() As String = CType(Etiquetas.Clone, String())
                For i As Integer = 0 To nombres.Length - 1
                    Dim nombre As String = nombres(i)
                    If Array.FindAll(nombres, Function(n As String) String.Equals(n, nombre, StringComparison.OrdinalIgnoreCase)).Length > 1 Then
                        Etiquetas(i) = esquema.Rows(i)("BaseTableName").ToString & "." & nombres(i)
                    End If
                Next
            End If
        End Sub

        Public Function Read() As Boolean
            Return Lector.Read
        End Function

        Public Sub Close()
            Lector.Close()
        End Sub

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return JetSql.ValorJet(Lector.GetValue(i))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                For i As Integer = 0 To Etiquetas.Length - 1
                    If String.Equals(Etiquetas(i), name, StringComparison.OrdinalIgnoreCase) Then Return Item(i)
                Next
                Return Item(Lector.GetOrdinal(name))
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
