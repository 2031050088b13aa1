Imports System
Imports System.Resources
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Public Class MsgService

    'Para poder desplegar mensajes que dependen de los datos del programa
    'se requiere la función MsgBox+params en la cual, si se llega a especificar
    'más de un parametro, se deben nombrar en el orden que se van a requerir
    ' "#1# ... #2# ... #3# ..."

    Declare Function FlashWindowEx Lib "user32.dll" (ByRef pInfo As FlashWindowInfo) As Boolean

    'Constantes de la Función
    Private Enum enuFlashOptions
        FLASHW_ALL = &H3S
        FLASHW_CAPTION = &H1S
        FLASHW_STOP = &H0S
        FLASHW_TIMER = &H4S
        FLASHW_TIMERNOFG = &HCS
        FLASHW_TRAY = &H2S
    End Enum

    'Estructura de información necesaria
    Public Structure FlashWindowInfo
        Public cbSize As Integer
        Public hwnd As IntPtr
        Public dwFlags As Integer
        Public uCount As Integer
        Public dwTimeout As Integer
    End Structure

    'Estilos de mensaje que los llamadores nombran por MsgService
    Public Enum MsgType
        INFO_ASTERISC = MsgBoxStyle.Information
    End Enum

    Private Shared AppName As String = "MAINTraq Predictive"

    Private Shared resources As New ResourceManager(GetType(MsgService))


    Public Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult
        Dim Msg As String
        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
        End If
        Return MsgBox(Msg, Buttons, AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult
        Dim Msg As String

        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            Msg = Msg.Replace("#1#", FixedText)
        End If

        Return MsgBox(Msg, Buttons, AppName)
    End Function

    Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As Integer = vbOKOnly) As MsgBoxResult
        Dim Msg As String
        Dim i As Integer

        If MsgId = Nothing OrElse MsgId = "" Then
            Msg = ""
        Else
            Msg = resources.GetString(MsgId)
            For i = 1 To FixedText.Length
                If Msg <> Nothing Then Msg = Msg.Replace("#" + i.ToString() + "#", FixedText(i - 1))
            Next
        End If

        Return MsgBox(Msg, Buttons, AppName)
    End Function

    Public Shared Function GetMsg(ByVal MsgId As String) As String
        Dim Msg As String

        Msg = resources.GetString(MsgId)
        If Msg Is Nothing OrElse Msg.Length = 0 Then
            GetMsg = MsgId
        Else
            GetMsg = Msg
        End If
    End Function

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = vbOKOnly + vbCritical + vbMsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)

        ShowMsg(MsgId, Buttons)

        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub

    Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As MsgBoxStyle = vbOKOnly + vbCritical + vbMsgBoxSetForeground)
        f.Activate()
        FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)

        ShowMsg(MsgId, FixedText, Buttons)

        FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
    End Sub

    Private Shared Sub FlashWindow(ByVal frmForm As Form, ByVal FlashWindowInfoFlags As enuFlashOptions, Optional ByVal intFlashTimes As Integer = 5)
        Dim fw As New FlashWindowInfo

        'Si está minimizada o se va a detener el parpadeo
        If frmForm.WindowState = FormWindowState.[Minimized] Or FlashWindowInfoFlags = enuFlashOptions.FLASHW_STOP Then
            'Tamaño de la estructura
            fw.cbSize = Marshal.SizeOf(fw)
            'Bandera
            fw.dwFlags = CInt(FlashWindowInfoFlags)
            'Timeout
            fw.dwTimeout = 0
            'Handle de la aplicación
            fw.hwnd = frmForm.Handle
            fw.uCount = intFlashTimes

            FlashWindowEx(fw)
        End If
    End Sub

End Class
