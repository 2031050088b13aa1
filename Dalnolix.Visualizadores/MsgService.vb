' Shows message boxes whose text is looked up by key in this class's resources, with #n#
' placeholders filled from the caller's strings, always under one fixed caption. The Form
' overloads activate the form, flash it through the user32 FlashWindowEx call while the modal box
' is open, and then send a stop.
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Public Class MsgService
    Private Shared AppName As String = "MAINTraq Predictive"
    ''' <summary>
    ''' The ResourceManager(Type) constructor takes its base name from the type, so lookups read the
    ''' resources embedded under MsgService's full name.
    ''' </summary>
    Private Shared resources As New ResourceManager(GetType(MsgService))
    Public Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Integer = MsgBoxStyle.OkOnly) As MsgBoxResult
        Dim strMessage As String
        ' In VB, comparing a String to Nothing is the same as comparing it to "", so a null or
        ' empty key shows an empty box without any lookup.
        If MsgId = Nothing Or MsgId = "" Then
            strMessage = ""
        Else
            strMessage = resources.GetString(MsgId)
        End If
        ShowMsg = MsgBox(strMessage, Buttons, AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Integer = MsgBoxStyle.OkOnly) As MsgBoxResult
        Dim strMessage As String
        If MsgId = Nothing Or MsgId = "" Then
            strMessage = ""
        Else
            strMessage = resources.GetString(MsgId)
            If strMessage <> Nothing Then
                ' A resource "File #1# not found" with FixedText "a.dat" becomes "File a.dat not
                ' found".
                strMessage = strMessage.Replace("#1#", FixedText)
            End If
        End If
        ShowMsg = MsgBox(strMessage, Buttons, AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText() As String, Optional ByVal Buttons As Integer = MsgBoxStyle.OkOnly) As MsgBoxResult
        Dim strMessage As String
        If MsgId = Nothing Or MsgId = "" Then
            strMessage = ""
        Else
            strMessage = resources.GetString(MsgId)
            Dim i As Integer
            If strMessage <> Nothing Then
                ' Placeholders are 1-based: FixedText(0) replaces #1#, FixedText(1) replaces #2#,
                ' and so on, one Replace pass each in order.
                For i = 1 To FixedText.Length
                    strMessage = strMessage.Replace("#" + i.ToString + "#", FixedText(i - 1))
                Next
            End If
        End If
        ShowMsg = MsgBox(strMessage, Buttons, AppName)
    End Function

    ''' <summary>
    ''' A missing or empty resource returns the key itself, so callers still get text to display.
    ''' </summary>
    Public Shared Function GetMsg(ByVal MsgId As String) As String
        Dim s As String
        s = resources.GetString(MsgId)
        If s Is Nothing OrElse s.Length = 0 Then
            Return MsgId
        End If
        Return s
    End Function

#Region " Show Msg Methods "

#Region " FlashWindowEx "

    Private Enum enuFlashOptions
        ''' <summary>
        ''' These are the Win32 FLASHW flags; ALL (3) is CAPTION (1) combined with TRAY (2).
        ''' </summary>
        FLASHW_ALL = 3
        FLASHW_CAPTION = 1
        FLASHW_STOP = 0
        FLASHW_TIMER = 4
        FLASHW_TIMERNOFG = 12
        FLASHW_TRAY = 2
    End Enum

    ''' <summary>
    ''' Its fields mirror the Win32 FLASHWINFO layout field for field, so their order and types must
    ''' stay as they are for the by-reference call to work.
    ''' </summary>
    Public Structure FlashWindowInfo
        Public cbSize As Integer
        ' hwnd property of the window to be flashed. 
        Public hwnd As IntPtr
        ' flasing options (FLASHW_..).
        Public dwFlags As Integer
        ' number of flashes.
        Public uCount As Integer
        ' time to wait betwenn two flashes.
        Public dwTimeout As Integer
    End Structure

    Declare Function FlashWindowEx Lib "user32.dll" Alias "FlashWindowEx" (ByRef pInfo As FlashWindowInfo) As Boolean

#End Region

    ' Flash
    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = _
        MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, Buttons)
        ' MsgBox is modal, so this stop runs only after the user closes the box; the box's result
        ' is discarded.
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, ByVal FixedText() As String, _
        Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, FixedText, Buttons)
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub

    Private Shared Sub FlashWindow(ByVal frmForm As Form, _
                                     ByVal FlashWindowInfoFlags As enuFlashOptions, _
                                     Optional ByVal intFlashTimes As Integer = 5)
        Dim uInfo As New FlashWindowInfo
        ' Flashing starts only when the form is minimized, but a stop is always sent so any
        ' earlier flash is cleared.
        If frmForm.WindowState = FormWindowState.Minimized Or _
            FlashWindowInfoFlags = enuFlashOptions.FLASHW_STOP Then
            ' FlashWindowEx needs cbSize set to the marshalled size of the structure before the
            ' call.
            uInfo.cbSize = Marshal.SizeOf(uInfo)
            uInfo.dwFlags = FlashWindowInfoFlags
            uInfo.dwTimeout = 0
            uInfo.hwnd = frmForm.Handle
            uInfo.uCount = intFlashTimes
            FlashWindowEx(uInfo)
        End If
    End Sub

#End Region

End Class
