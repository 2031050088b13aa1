' Shows message boxes whose text is looked up by key in the MsgService resources, titled with
' AppName. Numbered placeholders such as #1# are replaced with caller text before display. The
' Form overloads first activate the form, then flash it through the user32 FlashWindowEx call if
' it is minimized, show the box, and stop the flashing afterwards.
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.Windows.Forms

Public Class MsgService

    Private Shared AppName As String = "MAINTraq Predictive"

    Private Shared resources As New Resources.ResourceManager(GetType(MsgService))

    ''' <summary>
    ''' These values match the Win32 FLASHW_ flags passed in dwFlags; FLASHW_ALL flashes both the
    ''' caption and the taskbar button.
    ''' </summary>
    Private Enum enuFlashOptions
        FLASHW_ALL = 3
        FLASHW_CAPTION = 1
        FLASHW_STOP = 0
        FLASHW_TIMER = 4
        FLASHW_TIMERNOFG = 12
        FLASHW_TRAY = 2
    End Enum

    ''' <summary>
    ''' The layout mirrors the Win32 FLASHWINFO structure, so the field order and types must stay as
    ''' they are.
    ''' </summary>
    Public Structure FlashWindowInfo
        Dim cbSize As Integer
        Dim hwnd As IntPtr
        Dim dwFlags As Integer
        Dim uCount As Integer
        Dim dwTimeout As Integer
    End Structure

    Public Declare Function FlashWindowEx Lib "user32.dll" (ByRef pInfo As FlashWindowInfo) As Boolean

    Public Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult

        Dim sMsg As String

        ' In Visual Basic a string compared to Nothing equals an empty string, so an empty or
        ' missing key shows an empty box without any resource lookup.
        If MsgId = Nothing OrElse MsgId = "" Then

            sMsg = ""

        Else

            sMsg = resources.GetString(MsgId)

        End If

        Return MsgBox(sMsg, Buttons, AppName)

    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult

        Dim sMsg As String

        If MsgId = Nothing OrElse MsgId = "" Then

            sMsg = ""

        Else

            sMsg = resources.GetString(MsgId)

            If sMsg <> Nothing Then sMsg = sMsg.Replace("#1#", FixedText)

        End If

        Return MsgBox(sMsg, Buttons, AppName)

    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As Integer = 0) As MsgBoxResult

        Dim sMsg As String

        If MsgId = Nothing OrElse MsgId = "" Then

            sMsg = ""

        Else

            sMsg = resources.GetString(MsgId)

            ' Placeholders are one-based: with {"A","B"}, #1# becomes A and #2# becomes B. An
            ' empty array leaves the text unchanged.
            For i As Integer = 1 To FixedText.Length

                If sMsg IsNot Nothing Then sMsg = sMsg.Replace("#" & i.ToString & "#", FixedText(i - 1))

            Next

        End If

        Return MsgBox(sMsg, Buttons, AppName)

    End Function

    Public Shared Function GetMsg(ByVal MsgId As String) As String

        Dim sMsg As String

        sMsg = resources.GetString(MsgId)

        If sMsg Is Nothing OrElse sMsg.Length = 0 Then

            ' When there is no resource text, the key itself is returned, so a missing entry shows
            ' the key rather than blank text.
            Return MsgId

        Else

            Return sMsg

        End If

    End Function

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground)

        f.Activate()

        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)

        ShowMsg(MsgId, Buttons)

        ' This stop call runs after the modal box closes and ends any flashing that started while
        ' the form was minimized.
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)

    End Sub

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground)

        f.Activate()

        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)

        ShowMsg(MsgId, FixedText, Buttons)

        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)

    End Sub

    Private Shared Sub FlashWindow(ByVal frmForm As Form, ByVal FlashWindowInfoFlags As enuFlashOptions, Optional ByVal intFlashTimes As Integer = 5)

        Dim objFlashWindowInfo As FlashWindowInfo

        ' Flashing only starts for a minimized form, but a stop request always gets through this
        ' check.
        If frmForm.WindowState = FormWindowState.Minimized Or FlashWindowInfoFlags = enuFlashOptions.FLASHW_STOP Then

            ' FlashWindowEx needs cbSize set to the structure size. A dwTimeout of 0 uses the
            ' default cursor blink rate, and uCount sets how many times the window flashes.
            objFlashWindowInfo.cbSize = Marshal.SizeOf(objFlashWindowInfo)
            objFlashWindowInfo.dwFlags = FlashWindowInfoFlags
            objFlashWindowInfo.dwTimeout = 0
            objFlashWindowInfo.hwnd = frmForm.Handle
            objFlashWindowInfo.uCount = intFlashTimes

            FlashWindowEx(objFlashWindowInfo)

        End If

    End Sub

End Class
