' Reads and writes typed settings in one section of an INI file through the ANSI Win32 profile
' functions in kernel32. Callers set FileName and Seccion first, and every later read or write
' uses those two fields. Each SaveProp overload turns its value into text, and the matching Get
' method turns it back. Most readers pass the marker "Error" as the API default, so they can tell
' a missing key apart and return the caller's default instead. Values that fail to parse also fall
' back to that default.
Imports System.Globalization
Imports System.Runtime.InteropServices

Public Class IniData

    ''' <summary>
    ''' Both fields start as Nothing, and every API call uses them as they are, so they must be set
    ''' before use.
    ''' </summary>
    Dim m_FileName As String
    Dim m_Seccion As String

    'API para leer valores de archivos INI
    Private Declare Function GetPrivateProfileString Lib "kernel32" _
        Alias "GetPrivateProfileStringA" _
        (ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpDefault As String, _
        ByVal lpReturnedString As String, _
        ByVal nSize As Integer, _
        ByVal lpFileName As String) As Integer


    'API para escribir valores en archivos INI
    Private Declare Function WritePrivateProfileString Lib "kernel32" _
        Alias "WritePrivateProfileStringA" _
        (ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpString As String, _
        ByVal lpFileName As String) As Integer

    'API para leer valores enteros de archivos INI
    Private Declare Function GetPrivateProfileInt Lib "kernel32" _
        Alias "GetPrivateProfileIntA" _
        (ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal nDefault As Integer, _
        ByVal lpFileName As String) As Integer

    Public Property Seccion() As String
        Get
            Return m_Seccion
        End Get
        Set(ByVal Value As String)
            m_Seccion = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True unless the section cannot be read.
    ''' </summary>
    Public Function SeccionExits() As Boolean
        ' Nos devuelve si existe la seccion indicada
        Dim sRes As String
        Dim resul As Integer

        sRes = New String(" "c, 10)
        ' With a null key name, the API fills the buffer with the section's key names instead of
        ' one value. The buffer is cut to the count of characters copied. Only when it then holds
        ' exactly the default "-" is the section reported as missing.
        resul = GetPrivateProfileString(m_Seccion, vbNullString, "-", _
                sRes, 10, m_FileName)
        sRes = Left(sRes, resul)
        SeccionExits = Not (sRes = "-")
    End Function

    '-----------------------------------------------------------
    'Funciones SaveProp

    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As String) As Integer
        ' WritePrivateProfileString returns nonzero on success and zero on failure, and each
        ' overload passes that code straight to the caller.
        Dim resul As Integer = WritePrivateProfileString(m_Seccion, Entrada, Valor, m_FileName)
        Return resul
    End Function

    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Integer) As Integer
        Dim resul As Integer
        ' The invariant culture keeps the stored text the same on any machine locale, so the
        ' readers can parse it back with the same culture.
        Dim sValor As String = Valor.ToString(NumberFormatInfo.InvariantInfo)
        resul = WritePrivateProfileString(m_Seccion, Entrada, sValor, m_FileName)
        Return resul
    End Function

    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Single) As Integer
        Dim resul As Integer
        ' The "r" round-trip format writes enough digits for GetSingleValue to rebuild the same
        ' Single.
        Dim sValor As String = Valor.ToString("r", NumberFormatInfo.InvariantInfo)
        resul = WritePrivateProfileString(m_Seccion, Entrada, sValor, m_FileName)
        Return resul
    End Function

    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Double) As Integer
        Dim resul As Integer
        Dim sValor As String = Valor.ToString("r", NumberFormatInfo.InvariantInfo)
        resul = WritePrivateProfileString(m_Seccion, Entrada, sValor, m_FileName)
        Return resul
    End Function

    ''' <summary>
    ''' Stores the Decimal's four raw integers, separated by commas, rather than formatted text. For
    ''' example, 1.5 is stored as "15,0,0,65536": 15 is the mantissa, and the scale 1 sits in bits
    ''' 16 to 23 of the flags word, which gives 65536. GetDecimalValue rebuilds the value from these
    ''' four parts.
    ''' </summary>
    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Decimal) As Integer
        Dim bits() As Integer
        Dim resul As Integer
        Dim sb As New System.Text.StringBuilder()

        bits = Decimal.GetBits(Valor)
        For i As Integer = 0 To bits.Length - 1
            If i > 0 Then
                sb.Append(",")
            End If
            sb.Append(bits(i).ToString(NumberFormatInfo.InvariantInfo))
        Next
        resul = WritePrivateProfileString(m_Seccion, Entrada, sb.ToString(), m_FileName)
        Return resul
    End Function

    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Boolean) As Integer
        Dim resul As Integer
        ' Booleans are written as "si" or "no", the words GetBoolValue recognizes.
        If Valor Then
            resul = WritePrivateProfileString(m_Seccion, Entrada, "si", m_FileName)
        Else
            resul = WritePrivateProfileString(m_Seccion, Entrada, "no", m_FileName)
        End If
        Return resul
    End Function

    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As DateTime) As Integer
        Dim resul As Integer
        Dim sValor As String
        ' Stores UTC ticks so the value does not depend on the machine's time zone. GetDateValue
        ' turns them back into local time.
        Dim ticks As Long = Valor.ToUniversalTime().Ticks
        sValor = ticks.ToString(NumberFormatInfo.InvariantInfo)
        resul = WritePrivateProfileString(m_Seccion, Entrada, sValor, m_FileName)
        Return resul
    End Function

    Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Color) As Integer
        Dim resul As Integer
        ' Packs alpha, red, green and blue into one 32-bit integer, so GetColorValue can read it
        ' back with GetPrivateProfileInt.
        Dim sValor As String = Valor.ToArgb().ToString(NumberFormatInfo.InvariantInfo)
        resul = WritePrivateProfileString(m_Seccion, Entrada, sValor, m_FileName)
        Return resul
    End Function

    '-----------------------------------------------------------
    'Funciones GetValue
    'Como parametros le pasaremos la clave y el valor por defecto

    Public Function GetStringValue(ByVal Clave As String, ByVal ValorPorDefecto As String) As String
        ' The 100-character buffer caps what can be read. The API truncates longer values, and
        ' Left trims the buffer to the count it reports, which drops the unused padding.
        Dim sRes As String = New String(" "c, 100)
        Dim resul As Integer = GetPrivateProfileString(m_Seccion, Clave, ValorPorDefecto, sRes, sRes.Length, m_FileName)
        Return Left(sRes, resul)
    End Function

    Public Function GetDateValue(ByVal Clave As String, ByVal ValorPorDefecto As DateTime) As DateTime
        Dim sRes As String = New String(" "c, 100)
        Dim resul As Integer

        resul = GetPrivateProfileString(m_Seccion, Clave, "Error", sRes, sRes.Length, m_FileName)
        sRes = Left(sRes, resul)
        If sRes = "Error" Then
            Return ValorPorDefecto
        End If
        Try
            ' New DateTime(ticks) has Kind Unspecified, which ToLocalTime treats as UTC. This
            ' matches the UTC ticks written by SaveProp.
            Dim fecha As New DateTime(Convert.ToInt64(sRes, NumberFormatInfo.InvariantInfo))
            Return fecha.ToLocalTime()
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function

    Public Function GetSingleValue(ByVal Clave As String, ByVal ValorPorDefecto As Single) As Single
        Dim sRes As String = New String(" "c, 100)
        Dim resul As Integer

        resul = GetPrivateProfileString(m_Seccion, Clave, "Error", sRes, sRes.Length, m_FileName)
        sRes = Left(sRes, resul)
        If sRes = "Error" Then
            Return ValorPorDefecto
        End If
        ' "NaN" and "Infinity" are checked by hand before the numeric conversion runs.
        If sRes = "NaN" Then
            Return Single.NaN
        End If
        If sRes = "Infinity" Then
            Return Single.PositiveInfinity
        End If
        Try
            Return Convert.ToSingle(sRes, NumberFormatInfo.InvariantInfo)
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function

    Public Function GetDoubleValue(ByVal Clave As String, ByVal ValorPorDefecto As Double) As Double
        Dim sRes As String = New String(" "c, 100)
        Dim resul As Integer

        resul = GetPrivateProfileString(m_Seccion, Clave, "Error", sRes, sRes.Length, m_FileName)
        sRes = Left(sRes, resul)
        If sRes = "Error" Then
            Return ValorPorDefecto
        End If
        If sRes = "NaN" Then
            Return Double.NaN
        End If
        Try
            Return Convert.ToDouble(sRes, NumberFormatInfo.InvariantInfo)
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function

    Public Function GetDecimalValue(ByVal Clave As String, ByVal ValorPorDefecto As Decimal) As Decimal
        Dim sRes As String = New String(" "c, 100)
        Dim resul As Integer
        Dim bits() As Integer
        Dim partes() As String

        resul = GetPrivateProfileString(m_Seccion, Clave, "Error", sRes, sRes.Length, m_FileName)
        sRes = Left(sRes, resul)
        If sRes = "Error" Then
            Return ValorPorDefecto
        End If
        Try
            ' Only the first four parts are valid for the Decimal constructor. Any other count, or
            ' a part that is not a number, throws, and the Catch then returns the default.
            partes = sRes.Split(","c)
            If partes Is Nothing Then
                Return ValorPorDefecto
            End If
            If partes.Length = 0 Then
                Return ValorPorDefecto
            End If
            ReDim bits(partes.Length - 1)
            For i As Integer = 0 To bits.Length - 1
                bits(i) = Convert.ToInt32(partes(i))
            Next
            Return New Decimal(bits)
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function

    Public Function GetIntValue(ByVal Clave As String, ByVal ValorPorDefecto As Integer) As Integer
        ' The API returns the default itself when the key is missing, so no "Error" marker is
        ' needed here.
        Dim resul As Integer = GetPrivateProfileInt(m_Seccion, Clave, ValorPorDefecto, m_FileName)
        Return resul
    End Function

    Public Function GetBoolValue(ByVal Clave As String, ByVal ValorPorDefecto As Boolean) As Boolean
        ' A missing key gives "", which matches neither case, so it falls through to the default,
        ' as does any other word. "si" and "no" match in any mix of upper and lower case.
        Dim sValor As String = GetStringValue(Clave, "")
        Select Case sValor
            Case "SI", "si", "Si", "sI"
                Return True
            Case "NO", "no", "No", "nO"
                Return False
        End Select
        Return ValorPorDefecto
    End Function

    Public Function GetColorValue(ByVal Clave As String, ByVal ValorPorDefecto As Color) As Color
        ' The default color goes in as its ARGB integer and comes back through FromArgb when the
        ' key is absent.
        Dim resul As Color = Color.FromArgb(GetPrivateProfileInt(m_Seccion, Clave, ValorPorDefecto.ToArgb(), m_FileName))
        Return resul
    End Function

End Class
