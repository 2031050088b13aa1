' Shows message boxes whose text comes from a resource set tied to the MsgService type, always
' under the same application title. The text overloads look up a message id and replace numbered
' placeholders such as #1#. The Form overloads first activate the form and flash it if it is
' minimized, show the modal box, then stop the flashing once the box returns. GetMsg returns the
' looked-up text without showing it.
Imports System.Runtime.InteropServices

Public Class MsgService

    Private Shared AppName As String = "MAINTraq Predictive"

    Private Shared resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MsgService))

    Public Overloads Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult

        Dim msg As String
        ' An empty or null id shows an empty message instead of calling the resource lookup.
        If MsgId = Nothing OrElse MsgId = "" Then
            msg = ""
        Else
            msg = resources.GetString(MsgId)
        End If

        Return MsgBox(msg, CType(Buttons, MsgBoxStyle), AppName)

    End Function

    Public Overloads Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult

        Dim msg As String
        Dim ft As String
        If MsgId = Nothing OrElse MsgId = "" Then
            msg = ""
        Else
            msg = resources.GetString(MsgId)
            If msg <> Nothing Then
                ft = FixedText
                ' Fills the single placeholder #1#; text without #1# comes out unchanged.
                msg = msg.Replace("#1#", ft)
            End If
        End If
        Return MsgBox(msg, CType(Buttons, MsgBoxStyle), AppName)
    End Function

    Public Overloads Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult

        Dim msg As String
        Dim ft As String
        Dim i As Integer
        If MsgId = Nothing OrElse MsgId = "" Then
            msg = ""
        Else
            msg = resources.GetString(MsgId)
            If msg <> Nothing Then
                ' Placeholders are 1-based: for {"a", "b"}, #1# becomes a and #2# becomes b.
                For i = 1 To FixedText.Length
                    ft = FixedText(i - 1)
                    msg = msg.Replace("#" & i.ToString & "#", ft)
                Next
            End If
        End If
        Return MsgBox(msg, CType(Buttons, MsgBoxStyle), AppName)
    End Function

    Public Shared Function GetMsg(ByVal MsgId As String) As String

        Dim msg As String = resources.GetString(MsgId)
        If msg Is Nothing OrElse msg.Length = 0 Then
            ' Falls back to the id itself, so a missing resource still yields readable text.
            Return MsgId
        End If
        Return msg

    End Function


    Public Overloads Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly + MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL)
        ShowMsg(MsgId, Buttons)
        ' Runs only after the modal box closes, so the flashing can continue while the message is
        ' waiting.
        FlashWindow(f, enuFlashOptions.FLASHW_STOP)
    End Sub
    Public Overloads Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly + MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL)
        ShowMsg(MsgId, FixedText, Buttons)
        FlashWindow(f, enuFlashOptions.FLASHW_STOP)
    End Sub

    Private Shared Sub FlashWindow(ByVal frmForm As Form, ByVal FlashWindowInfoFlags As enuFlashOptions, Optional ByVal intFlashTimes As Integer = 5)

        ' Flashing starts only for a minimized form, but a stop request always goes through, so
        ' flashing ends even if the form was restored in the meantime.
        Dim pFlashWindowInfo As FlashWindowInfo

        ' Only flash if window minimized
        If frmForm.WindowState = FormWindowState.Minimized _
        Or FlashWindowInfoFlags = enuFlashOptions.FLASHW_STOP Then

            ' FlashWindowEx requires cbSize to hold the structure's size in bytes.
            pFlashWindowInfo.cbSize = Marshal.SizeOf(pFlashWindowInfo)
            pFlashWindowInfo.dwFlags = FlashWindowInfoFlags
            ' A timeout of 0 makes Windows use the default cursor blink rate between flashes.
            pFlashWindowInfo.dwTimeout = 0
            pFlashWindowInfo.hwnd = frmForm.Handle
            pFlashWindowInfo.uCount = intFlashTimes

            ' Call flashWindowEx
            FlashWindowEx(pFlashWindowInfo)

        End If

    End Sub

#Region "API FlashWindowEx"
    Private Enum enuFlashOptions As Integer
        FLASHW_CAPTION = &H1
        FLASHW_TRAY = &H2
        FLASHW_ALL = (FLASHW_CAPTION Or FLASHW_TRAY)  ' 3
        FLASHW_TIMER = &H4
        FLASHW_TIMERNOFG = &HC                        ' 12
        FLASHW_STOP = 0
    End Enum
    ''' <summary>
    ''' The field order and types follow the Win32 FLASHWINFO layout that FlashWindowEx receives by
    ''' reference.
    ''' </summary>
    Public Structure FlashWindowInfo
        Public cbSize As Integer
        Public hwnd As IntPtr
        Public dwFlags As Integer
        Public uCount As Integer
        Public dwTimeout As Integer
    End Structure
    Public Declare Function FlashWindowEx Lib "user32.dll" _
    (ByRef pInfo As FlashWindowInfo) As Boolean
#End Region

End Class
