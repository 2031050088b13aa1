' Looks up message texts by id and either shows them in a MsgBox titled AppName or returns them as
' strings. Placeholders #1#, #2# and so on are replaced by the supplied texts in order. The Form
' overloads activate the form and call FlashWindow with FLASHW_ALL before the modal box and
' FLASHW_STOP after it closes. ShowMsg shows an empty text for an empty id, while GetMsg returns
' the id itself when no text is found.
Imports System.Runtime.InteropServices

Public Class MsgService

    ''' <summary>
    ''' Buttons defaults to a critical icon with the box brought to the foreground; the MsgBoxStyle
    ''' is passed on as Int32, and the box result is discarded.
    ''' </summary>
    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground)

        f.Activate()
        ' Flashing starts only if the form is minimized (see FlashWindow).
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, Buttons)
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)

    End Sub

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, ByVal FixedText() As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground)

        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, FixedText, Buttons)
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)

    End Sub

    Public Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Int32 = 0) As MsgBoxResult

        Dim Msg As String
        ' In Visual Basic a string compared with = to Nothing equals the empty string, so both
        ' tests accept the same ids.
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            ' Lookup ignores case; a missing id gives Nothing here, unlike GetMsg, which falls
            ' back to the id.
            Msg = resources.GetString(MsgId)
        End If
        Return MsgBox(Msg, Buttons, AppName)

    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Int32 = 0) As MsgBoxResult

        Dim Msg As String
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            ' Only #1# is filled here; any other placeholders stay in the text.
            If Msg <> Nothing Then
                Msg = Msg.Replace("#1#", FixedText)
            End If
        End If

        Return MsgBox(Msg, Buttons, AppName)

    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText() As String, Optional ByVal Buttons As Int32 = 0) As MsgBoxResult

        Dim Msg As String
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            If Msg <> Nothing Then
                ' Replacement runs from #1# upward, so a supplied text containing a later
                ' placeholder such as #2# is itself replaced. A Nothing array throws when Length
                ' is read.
                For i As Integer = 1 To FixedText.Length
                    Msg = Msg.Replace("#" + i.ToString() + "#", FixedText(i - 1))
                Next
            End If
        End If

        Return MsgBox(Msg, Buttons, AppName)

    End Function

    ''' <summary>
    ''' A missing or empty resource makes the id itself the result, so the caller still gets visible
    ''' text.
    ''' </summary>
    Public Shared Function GetMsg(ByVal MsgId As String) As String

        Dim Msg As String = resources.GetString(MsgId)
        If Msg Is Nothing OrElse Msg.Length = 0 Then
            Return MsgId
        End If

        Return Msg

    End Function

    Public Shared Function GetMsg(ByVal MsgId As String, ByVal FixedText As String) As String

        Dim Msg As String = resources.GetString(MsgId)
        If Msg Is Nothing OrElse Msg.Length = 0 Then
            Return MsgId
        End If

        Msg = Msg.Replace("#1#", FixedText)
        Return Msg

    End Function

    Public Shared Function GetMsg(ByVal MsgId As String, ByVal FixedText1 As String, ByVal FixedText2 As String) As String
        ' Packs both texts into an array for #1# and #2#.
        Return GetMsg(MsgId, New String() {FixedText1, FixedText2})
    End Function

    Public Shared Function GetMsg(ByVal MsgId As String, ByVal FixedText() As String) As String

        Dim Msg As String = resources.GetString(MsgId)
        If Msg Is Nothing OrElse Msg.Length = 0 Then
            Return MsgId
        End If

        ' Same order rule as the array ShowMsg: text inserted earlier can be rewritten by a later
        ' placeholder.
        For i As Integer = 1 To FixedText.Length
            Msg = Msg.Replace("#" + i.ToString() + "#", FixedText(i - 1))
        Next

        Return Msg

    End Function

#Region "FlashWindow"

    ''' <summary>
    ''' Sequential layout keeps the fields in the order the Win32 flash call reads them.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure FlashWindowInfo
        Public cbSize As Integer
        Public hwnd As IntPtr
        Public dwFlags As Integer
        Public uCount As Integer
        Public dwTimeout As Integer
    End Structure

    ''' <summary>
    ''' Passed ByRef so the structure reaches the call as a pointer.
    ''' </summary>
    Public Declare Function FlashWindowEx Lib "user32.dll" (ByRef pInfo As FlashWindowInfo) As Boolean

    ''' <summary>
    ''' ALL is CAPTION plus TRAY (1 + 2).
    ''' </summary>
    Private Enum enuFlashOptions
        FLASHW_ALL = 3
        FLASHW_CAPTION = 1
        FLASHW_STOP = 0
        FLASHW_TIMER = 4
        FLASHW_TIMERNOFG = 12
        FLASHW_TRAY = 2
    End Enum

    Private Shared Sub FlashWindow(ByVal frmForm As System.Windows.Forms.Form, ByVal FlashWindowInfoFlags As enuFlashOptions, Optional ByVal intFlashTimes As Integer = 5)

        Dim FwInfoStruct As FlashWindowInfo

        ' A visible form is never flashed; a STOP request is always sent, so flashing started
        ' while minimized ends after the message.
        If frmForm.WindowState = FormWindowState.Minimized Or FlashWindowInfoFlags = enuFlashOptions.FLASHW_STOP Then
            With FwInfoStruct
                ' cbSize must equal the structure size for the call to accept it; dwTimeout 0
                ' leaves the blink rate to the system and uCount limits the flashes.
                .cbSize = Marshal.SizeOf(FwInfoStruct)
                .dwFlags = FlashWindowInfoFlags
                .dwTimeout = 0
                .hwnd = frmForm.Handle
                .uCount = intFlashTimes
            End With

            FlashWindowEx(FwInfoStruct)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Caption of every box shown by ShowMsg.
    ''' </summary>
    Private Shared AppName As String = "MAINTraq Predictive"

    ''' <summary>
    ''' Strings are looked up under the full type name of MsgService. A resource set takes no two
    ''' names that differ only in case, and the callers ask for some ids in both forms ("FECHA",
    ''' "Fecha"), so the lookup ignores case.
    ''' </summary>
    Private Shared resources As New System.Resources.ResourceManager(GetType(MsgService)) With {.IgnoreCase = True}

End Class
