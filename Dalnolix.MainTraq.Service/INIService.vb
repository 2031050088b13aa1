''' <summary>
''' Wraps the Win32 ANSI private-profile functions to read and write one INI file within the current
''' Seccion, which callers set before each group of calls. Numbers are written and parsed with a "."
''' decimal separator regardless of culture. String reads use a 100-character buffer and keep only
''' the characters the API reports copied, so longer values come back truncated. GetSingleValue
''' passes the sentinel "Error" as the API default, so a missing key, like an unparsable value,
''' yields the caller's default. SaveProp returns the API result, nonzero on success.
''' </summary>
Public Class INIService

	Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
	Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
	Private Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer

	Private m_FileName As String
	Private m_Seccion As String
	Private m_NumberFormat As New Globalization.NumberFormatInfo

	Sub New(ByVal FileName As String)
		m_FileName = FileName
		m_NumberFormat.NumberDecimalSeparator = "."
	End Sub

	Public Property Seccion() As String
		Get
			Return m_Seccion
		End Get
		Set(ByVal Value As String)
			m_Seccion = Value
		End Set
	End Property

	Public Function SaveProp(ByVal Entrada As String, ByVal Valor As String) As Integer
		SaveProp = WritePrivateProfileString(m_Seccion, Entrada, Valor, m_FileName)
	End Function
	Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Integer) As Integer
		SaveProp = WritePrivateProfileString(m_Seccion, Entrada, Valor.ToString, m_FileName)
	End Function
	Public Function SaveProp(ByVal Entrada As String, ByVal Valor As Single) As Integer
		SaveProp = WritePrivateProfileString(m_Seccion, Entrada, Valor.ToString(m_NumberFormat), m_FileName)
	End Function

	Public Function GetStringValue(ByVal Clave As String, ByVal ValorPorDefecto As String) As String
		Dim Salida As String = New String(" ", 100)
		Dim Encontrados As Integer = GetPrivateProfileString(m_Seccion, Clave, ValorPorDefecto, Salida, Salida.Length, m_FileName)
		GetStringValue = Microsoft.VisualBasic.Left$(Salida, Encontrados)
	End Function
	Public Function GetSingleValue(ByVal Clave As String, ByVal ValorPorDefecto As Single) As Single
		Dim Salida As String = New String(" ", 100)
		Dim Encontrados As Integer = GetPrivateProfileString(m_Seccion, Clave, "Error", Salida, Salida.Length, m_FileName)
		Salida = Microsoft.VisualBasic.Left$(Salida, Encontrados)
		If Salida = "Error" Then Return ValorPorDefecto
		Try
			Return Convert.ToSingle(Salida, m_NumberFormat)
		Catch ex As Exception
			Return ValorPorDefecto
		End Try
	End Function
	Public Function GetIntValue(ByVal Clave As String, ByVal ValorPorDefecto As Integer) As Integer
		Return GetPrivateProfileInt(m_Seccion, Clave, ValorPorDefecto, m_FileName)
	End Function

End Class
