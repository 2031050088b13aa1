' Shows and looks up user messages from the resources of MsgService, every box titled with the
' same application name. Message texts may hold numbered placeholders such as #1#, filled from the
' caller's strings. The form overloads also bring the owner window forward and flash it while the
' box is open.
Imports System.Runtime.InteropServices

Public Class MsgService

    Public Declare Function FlashWindowEx Lib "user32.dll" (ByRef pInfo As FlashWindowInfo) As Boolean

    Private Shared AppName As String = "MAINTraq Predictive"
    ''' <summary>
    ''' GetString returns Nothing for an unknown key.
    ''' </summary>
    Private Shared resources As New System.Resources.ResourceManager(GetType(MsgService))

    Public Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult
        Dim Msg As String
        ' Visual Basic treats Nothing as an empty string here, so both tests catch the same ids,
        ' which show an empty box.
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
        End If
        Return MsgBox(Msg, CType(Buttons, MsgBoxStyle), AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult
        Dim Msg As String
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            If Msg <> Nothing Then
                ' Only #1# is filled; FormDownLoad passes vbCrLf, so there it marks line breaks in
                ' the resource text.
                Msg = Msg.Replace("#1#", FixedText)
            End If
        End If
        Return MsgBox(Msg, CType(Buttons, MsgBoxStyle), AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText() As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult
        Dim Msg As String
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            If Msg Is Nothing Then Msg = ""
            ' Placeholders count from 1: with FixedText {"A", "B"}, "#1# and #2#" becomes "A and
            ' B"; an empty array leaves the text unchanged.
            For i As Integer = 1 To FixedText.Length
                Msg = Msg.Replace("#" & i.ToString & "#", FixedText(i - 1))
            Next
        End If
        Return MsgBox(Msg, CType(Buttons, MsgBoxStyle), AppName)
    End Function

    Public Shared Function GetMsg(ByVal MsgId As String) As String
        Dim Msg As String = resources.GetString(MsgId)
        ' Falls back to the key itself, so a missing resource still yields readable text.
        If Msg Is Nothing OrElse Msg.Length = 0 Then
            Return MsgId
        End If
        Return Msg
    End Function

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground)
        ' Activating first puts the box over this form; flashing is stopped once the modal box
        ' closes.
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, CInt(Buttons))
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, ByVal FixedText() As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, FixedText, CInt(Buttons))
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub

    Private Shared Sub FlashWindow(ByVal frmForm As Form, ByVal FlashWindowInfoFlags As enuFlashOptions, Optional ByVal intFlashTimes As Integer = 5)
        Dim FlashInfo As FlashWindowInfo
        ' Flashes only a minimized form, while a stop request is always sent.
        If frmForm.WindowState = FormWindowState.Minimized Or FlashWindowInfoFlags = enuFlashOptions.FLASHW_STOP Then
            FlashInfo.cbSize = Marshal.SizeOf(FlashInfo)
            FlashInfo.dwFlags = FlashWindowInfoFlags
            FlashInfo.dwTimeout = 0
            FlashInfo.hwnd = frmForm.Handle
            FlashInfo.uCount = intFlashTimes
            FlashWindowEx(FlashInfo)
        End If
    End Sub

    Public Structure FlashWindowInfo
        Public cbSize As Integer
        Public hwnd As IntPtr
        Public dwFlags As Integer
        Public uCount As Integer
        Public dwTimeout As Integer
    End Structure

    Private Enum enuFlashOptions As Integer
        FLASHW_ALL = 3
        FLASHW_CAPTION = 1
        FLASHW_STOP = 0
        FLASHW_TIMER = 4
        FLASHW_TIMERNOFG = 12
        FLASHW_TRAY = 2
    End Enum

End Class
