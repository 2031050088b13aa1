' Base for the data classes, holding one connection shared by every subclass and helpers that
' convert between strings and database values. Its shared constructor fixes a dot decimal
' separator and month/day/year dates, whatever the machine's culture.
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Globalization


Namespace Data
    Public MustInherit Class DB
        Protected Shared _StrConexion
        ''' <summary>
        ''' Set by FallasDB.Open and read by FallasData, so opening a new connection redirects every
        ''' data object.
        ''' </summary>
        Protected Shared Conexion As OleDbConnection
        Private StrComando As String
        Private Command As OleDbCommand

        Protected Shared MostrarMensaje As Boolean
        Protected Shared NFI As New System.Globalization.NumberFormatInfo
        Protected Shared DFI As New System.Globalization.DateTimeFormatInfo

        Public Sub New()
        End Sub

        Shared Sub New()
            NFI.NumberDecimalSeparator = "."
            NFI.PerMilleSymbol = ""
            NFI.NegativeSign = "-"

            DFI.ShortDatePattern = "MM/dd/yyyy"
            DFI.LongTimePattern = "HH:mm:ss"
        End Sub

        Protected Function querying(ByVal StrComando As String, ByVal ParamArray Valores As String()) As Integer
            Dim result_int As Integer
            Command = New OleDb.OleDbCommand(StrComando, Conexion)
            ' OleDb binds parameters by position, so Valores must follow the order of the ? marks
            ' in StrComando; the @p names are not matched.
            For i As Integer = 0 To Valores.Length - 1
                Command.Parameters.Add("@p" & i, OleDbType.VarWChar).Value = SetParametro(Valores(i))
            Next
            Try
                result_int = Command.ExecuteNonQuery()
            Catch er As Exception
                If MostrarMensaje Then MsgBox(er.Message + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Comando SQL:" + StrComando)
                ' A failed command reports 0, the same as one that affected no rows.
                Return 0
            End Try
            Return result_int
        End Function

        Protected Function GetCampo_String(ByVal value As Object) As String
            If value Is DBNull.Value Then Return Nothing
            Return CType(value, String)
        End Function


        Protected Function SetCampo(ByVal value As String) As String
            If (value = "") Then Return "null"
            Return "'" + value + "'"
        End Function

        Protected Function SetParametro(ByVal value As String) As Object
            ' VB treats Nothing as equal to "", so both an empty value and Nothing are stored as
            ' NULL.
            If (value = "") Then Return DBNull.Value
            Return value
        End Function

    End Class
End Namespace
