''' <summary>
''' Reads and writes login settings in an INI file beside the application's executable, all under
''' one fixed section, through the Win32 ANSI profile-string calls. The constructor fixes the path
''' once, and each property access goes straight to the file with no caching. A missing key reads as
''' an empty string, and a failed write shows a critical message naming the section and key.
''' </summary>
Friend Class SeguridadINI

    Private Const FileName As String = "MAINTraq Predictive.INI"
    Private Const Seccion As String = "LoggIn"

    Private File As String


    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Friend Sub New()
        File = Application.StartupPath & "\" & FileName
    End Sub

    Private Function GetProp(ByVal Entrada As String, ByVal Defaul As String) As String
        Dim Ret As String
        Dim nRet As Integer

        ' The 100-space buffer caps each read at 99 characters. The call returns how many
        ' characters it copied, so for a stored "admin" nRet is 5 and Left$ trims the padding.
        Ret = New String(" "c, 100)
        nRet = GetPrivateProfileString(Seccion, Entrada, Defaul, Ret, Ret.Length, File)
        GetProp = Left$(Ret, nRet)
    End Function

    Private Sub SaveProp(ByVal Entrada As String, ByVal Valor As String)
        Dim msg() As String
        Dim ret As Integer
        ret = WritePrivateProfileString(Seccion, Entrada, Valor, File)
        ' A zero return means the write failed. The caller is not told, because only the message
        ' is shown.
        If ret = 0 Then
            msg = New String(1) {}
            msg(0) = Seccion
            msg(1) = Entrada
            MsgService.ShowMsg("ErrorINIPropiedad", msg, MsgBoxStyle.Critical)
        End If
    End Sub

    '=======================================================
    '= Propiedades
    '=======================================================
    Friend Property UltimoUsuario As String
        Get
            Return GetProp("UltimoUsuario", String.Empty)
        End Get
        Set(ByVal value As String)
            SaveProp("UltimoUsuario", value)
        End Set
    End Property

    ' The emergency login of FormLogin; empty (no entry) means none.
    Friend ReadOnly Property UsuarioEmergencia As String
        Get
            Return GetProp("UsuarioEmergencia", String.Empty)
        End Get
    End Property

    ''' <summary>
    ''' Neither emergency entry has a setter here, so both are set only outside this class.
    ''' </summary>
    Friend ReadOnly Property PasswordEmergencia As String
        Get
            Return GetProp("PasswordEmergencia", String.Empty)
        End Get
    End Property

End Class
