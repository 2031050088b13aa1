' Base class for the data-access classes: it holds one shared OleDb connection and a shared
' message flag that every subclass uses. It also converts between database values and plain .NET
' values, turning DBNull into -1 or Nothing on read and -1 or empty strings back into SQL null
' literals on write.
Imports System.Data.OleDb
Imports System.Globalization

Public MustInherit Class DB

    Protected Shared _StrConexion
    Protected Shared Conexion As System.Data.OleDb.OleDbConnection
    Private StrComando As String
    Private Command As OleDbCommand

    Protected Shared MostrarMensaje As Boolean

    Protected Shared NFI As New NumberFormatInfo
    Protected Shared DFI As New DateTimeFormatInfo

    ''' <summary>
    ''' Forcing "." as the decimal separator keeps Single literals valid SQL on any culture, so 2.5
    ''' is written as "2.5" and never as "2,5".
    ''' </summary>
    Shared Sub New()
        NFI.NumberDecimalSeparator = "."
        NFI.PerMilleSymbol = ""
        NFI.NegativeSign = "-"
        DFI.ShortDatePattern = "MM/dd/yyyy"
        DFI.LongTimePattern = "HH:mm:ss"
    End Sub

    ''' <summary>
    ''' Returns the affected-row count, or 0 on any error, so callers treat 0 as failure.
    ''' </summary>
    Protected Function querying(ByVal StrComando As String) As Integer
        Command = New OleDbCommand(StrComando, Conexion)
        Try
            Return Command.ExecuteNonQuery()
        Catch ex As Exception
            If MostrarMensaje Then MsgBox(ex.Message & vbCrLf & vbCrLf & "Comando SQL:" & StrComando)
            Return 0
        End Try
    End Function

    Protected Function GetCampo_Int(ByVal value As Object) As Integer
        ' The -1 from a DBNull read is the same marker that SetCampo turns back into null.
        If value Is DBNull.Value Then Return -1
        Return CType(value, Integer)
    End Function

    Protected Function GetCampo_String(ByVal value As Object) As String
        If value Is DBNull.Value Then Return Nothing
        Return CType(value, String)
    End Function

    Protected Function GetCampo_Single(ByVal value As Object) As Single
        If value Is DBNull.Value Then Return -1
        Return CType(value, Single)
    End Function

    Protected Function SetCampo(ByVal value As Integer) As String
        If value = -1 Then Return "null"
        Return value.ToString()
    End Function

    Protected Function SetCampo(ByVal value As Single) As String
        If value = -1 Then Return "null"
        Return value.ToString(NFI)
    End Function

    Protected Function SetCampo(ByVal value As String) As String
        ' In VB, an empty string and Nothing both compare equal to "" here, so either one becomes
        ' null.
        If value = "" Then Return "null"
        ' Embedded quotes are doubled, so a'b becomes 'a''b'.
        Return "'" & value.Replace("'", "''") & "'"
    End Function

End Class
