' Looks up localized text by id in this class's resources and shows it in a MsgBox titled with
' AppName, filling #n# placeholders from caller-supplied text. GetMsg returns plain strings for
' printing code. The overloads taking a Form activate it and flash it through the user32
' FlashWindowEx call around the message box.
Imports System.Resources
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Public Class MsgService

#Region "Windows api calls"
	Public Declare Function FlashWindowEx Lib "user32.dll" (ByRef pInfo As FlashWindowInfo) As Boolean
	Private Enum enuFlashOptions
		FLASHW_ALL = 3
		FLASHW_CAPTION = 1
		FLASHW_STOP = 0
		FLASHW_TIMER = 4
		FLASHW_TIMERNOFG = 12
		FLASHW_TRAY = 2
	End Enum
	''' <summary>
	''' Sequential layout keeps the fields in the order the native call reads them; cbSize must hold
	''' the structure size.
	''' </summary>
	<StructLayout(LayoutKind.Sequential)> _
	Public Structure FlashWindowInfo
		Public cbSize As Integer
		Public hwnd As IntPtr
		Public dwFlags As Integer
		Public uCount As Integer
		Public dwTimeout As Integer
	End Structure
#End Region

	Private Shared AppName As String = "MAINTraq Predictive"
	Private Shared resources As ResourceManager = New ResourceManager(GetType(MsgService))
	Public Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Int32 = 0) As MsgBoxResult
		' An id equal to Nothing or "" shows an empty box.
		If MsgId = Nothing OrElse MsgId = "" Then
			Return MsgBox("", Buttons, AppName)
		Else
			Return MsgBox(resources.GetString(MsgId), Buttons, AppName)
		End If
	End Function
	Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String, Optional ByVal Buttons As Int32 = 0) As MsgBoxResult
		If MsgId = Nothing OrElse MsgId = "" Then
			Return MsgBox("", Buttons, AppName)
		Else
			Dim MyMsg As String = resources.GetString(MsgId)
			' #1# is replaced by FixedText; if the lookup returned Nothing, the box shows no text.
			If MyMsg <> Nothing Then MyMsg = MyMsg.Replace("#1#", FixedText)
			Return MsgBox(MyMsg, Buttons, AppName)
		End If
	End Function
	Public Shared Function ShowMsg(ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As Int32 = 0) As MsgBoxResult
		If MsgId = Nothing OrElse MsgId = "" Then
			Return MsgBox("", Buttons, AppName)
		Else
			Dim MyMsg As String = resources.GetString(MsgId)
			' Placeholders count from 1: for {"A","B"}, #1# becomes A and #2# becomes B.
			For i As Integer = 1 To UBound(FixedText) + 1
				If MyMsg <> Nothing Then MyMsg = MyMsg.Replace("#" + i.ToString + "#", FixedText(i - 1))
			Next
			Return MsgBox(MyMsg, Buttons, AppName)
		End If
	End Function
	Public Shared Function GetMsg(ByVal MsgId As String) As String
		Dim s As String = resources.GetString(MsgId)
		' A missing or empty resource returns the id itself, so callers always get printable text.
		If s Is Nothing OrElse s.Length = 0 Then Return MsgId
		Return s
	End Function

	''' <summary>
	''' Order matters: activate, start flashing, show the blocking box, then stop flashing once it
	''' closes.
	''' </summary>
	Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.Critical)
		f.Activate()
		FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
		ShowMsg(MsgId, Buttons)
		FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
	End Sub
	Public Shared Sub ShowMsg(ByVal f As Form, ByVal MsgId As String, ByVal FixedText As String(), Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.Critical)
		f.Activate()
		FlashWindow(f, enuFlashOptions.FLASHW_ALL, 5)
		ShowMsg(MsgId, FixedText, Buttons)
		FlashWindow(f, enuFlashOptions.FLASHW_STOP, 5)
	End Sub

	Private Shared Sub FlashWindow(ByVal frmForm As Form, ByVal FlashWindowInfoFlags As enuFlashOptions, Optional ByVal intFlashTimes As Integer = 5)
		Dim FlashWindowInfo As FlashWindowInfo
		' Flashing starts only for a minimized form, but a stop request is always sent.
		If frmForm.WindowState = FormWindowState.Minimized Or FlashWindowInfoFlags = MsgService.enuFlashOptions.FLASHW_STOP Then
			With FlashWindowInfo
				.cbSize = Marshal.SizeOf(FlashWindowInfo)
				.dwFlags = FlashWindowInfoFlags
				.dwTimeout = 0
				.hwnd = frmForm.Handle
				.uCount = intFlashTimes
			End With
			FlashWindowEx(FlashWindowInfo)
		End If
	End Sub

End Class
