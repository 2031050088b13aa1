' Shows message boxes whose text comes from this class's resources, looked up by id, with #n#
' markers replaced by caller values. The title is always the fixed AppName. The form overloads
' bring the form forward and flash it while the box is open, then stop the flashing. GetMsg
' returns the id itself when no text is found.
Imports System.Resources
Imports System.Runtime.InteropServices

Public Class MsgService

    Public Declare Ansi Function FlashWindowEx Lib "user32.dll" (ByRef pInfo As FlashWindowInfo) As Boolean

    Private Shared AppName As String = "MAINTraq Predictive"
    ''' <summary>
    ''' Resources are looked up by the name of the MsgService type.
    ''' </summary>
    Private Shared resources As New ResourceManager(GetType(MsgService))

    Public Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult
        Dim Msg As String

        ' In VB a string equals Nothing when it is empty, so both tests catch Nothing and "" and
        ' give an empty box.
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
        End If

        Return [MsgBox](Msg, Buttons, AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult
        Dim Msg As String

        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            ' Replace changes every "#1#" in the text. A missing or empty resource compares equal
            ' to Nothing, so no replacement is tried on it.
            If Msg <> Nothing Then Msg = Msg.Replace("#1#", FixedText)
        End If
        Return [MsgBox](Msg, Buttons, AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText() As String, Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult
        Dim Msg As String

        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            Dim intInd As Integer
            ' Marker n takes element n-1: with {"a","b"}, "#1#" becomes "a" and "#2#" becomes "b".
            ' Any "#3#" stays as written. An empty array skips the loop.
            For intInd = 1 To FixedText.Length
                If Msg <> Nothing Then Msg = Msg.Replace("#" + intInd.ToString + "#", FixedText(intInd - 1))
            Next
        End If
        Return [MsgBox](Msg, Buttons, AppName)
    End Function

    Public Shared Function GetMsg(ByVal MsgId As String) As String
        Dim Msg As String = resources.GetString(MsgId)
        ' Falling back to the id itself keeps a missing text visible rather than blank.
        If Msg Is Nothing OrElse Msg.Length = 0 Then
            Return MsgId
        End If
        Return Msg
    End Function

#Region " Funciones para ShowMsg en un Form "

    ''' <summary>
    ''' The default style combines OK only, a critical icon and foreground. MsgBox blocks until it
    ''' is closed, so the stop call runs only after the user answers.
    ''' </summary>
    Public Shared Sub ShowMsg(ByVal f As System.Windows.Forms.Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = vbOKOnly + vbCritical + vbMsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, Buttons)
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub

    Public Shared Sub ShowMsg(ByVal f As System.Windows.Forms.Form, ByVal MsgId As String, ByVal FixedText() As String, Optional ByVal Buttons As MsgBoxStyle = vbOKOnly + vbCritical + vbMsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
        ShowMsg(MsgId, FixedText, Buttons)
        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub


#End Region

#Region " Estructuras para Flash de Ventana "

    ''' <summary>
    ''' Sequential layout must match the native structure, and cbSize must hold its marshaled size.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure FlashWindowInfo
        Dim cbSize As Int32
        Dim hwnd As IntPtr
        Dim dwFlags As Int32
        Dim uCount As Int32
        Dim dwTimeout As Int32
    End Structure

    Private Enum enuFlashOptions
        ''' <summary>
        ''' ALL is caption (1) plus tray (2). TIMERNOFG is timer (4) plus 8.
        ''' </summary>
        FLASHW_ALL = 3
        FLASHW_CAPTION = 1
        FLASHW_STOP = 0
        FLASHW_TIMER = 4
        FLASHW_TIMERNOFG = 12
        FLASHW_TRAY = 2
    End Enum

#End Region

#Region " Función para provocar Flash en la ventana "

    Private Shared Sub FlashWindow(ByVal frmForm As System.Windows.Forms.Form, _
                            ByVal FlashWindowInfoFlags As enuFlashOptions, _
                            Optional ByVal intFlashTimes As Integer = 5)

        Dim uFW_Info As FlashWindowInfo


        ' Flashing starts only for a minimized form, but a stop request is always sent. Or
        ' evaluates both sides, which is harmless here.
        If frmForm.WindowState = System.Windows.Forms.FormWindowState.Minimized _
           Or FlashWindowInfoFlags = enuFlashOptions.FLASHW_STOP Then
            uFW_Info.cbSize = Marshal.SizeOf(uFW_Info)
            uFW_Info.dwFlags = CType(FlashWindowInfoFlags, Integer)
            ' A timeout of 0 uses the system cursor blink rate, and uCount sets how many times the
            ' window flashes.
            uFW_Info.dwTimeout = 0
            uFW_Info.hwnd = frmForm.Handle
            uFW_Info.uCount = intFlashTimes

            FlashWindowEx(uFW_Info)
        End If


    End Sub

#End Region

End Class
