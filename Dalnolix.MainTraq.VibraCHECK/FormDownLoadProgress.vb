' Shows the progress of a transfer run by VCKService, sending either to the collector, with the
' parameterless constructor, or to the given file name. On load it subscribes to the service's
' progress and finish events, starts the transfer and starts the timer. The progress event updates
' the bar and elapsed time. The finish event only sets a flag under the shared lock, and the timer
' polls that flag to report the result and close. Closing while the flag is clear is vetoed and
' offers to cancel the transfer instead.
Option Strict On
Option Explicit On

Imports Dalnolix
Imports Dalnolix.MainTraq.Environment
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.VibraCHECK.Service
Imports System.ComponentModel

Public Class FormDownLoadProgress
    Inherits System.Windows.Forms.Form

#Region "Campos"
    ''' <summary>
    ''' Starts True so the window can close freely until a transfer has really begun; it goes False
    ''' only when the init call succeeds.
    ''' </summary>
    Private m_DownLoadFinish As Boolean = True
    Private m_DownLoadCancel As Boolean = False
    ''' <summary>
    ''' This string instance is the lock object shared by load, closing and the finish handler, so
    ''' setting and testing the finish flag never interleave.
    ''' </summary>
    Private m_CloseLock As String = "VCKCloseLock"
    ''' <summary>
    ''' Milliseconds of timer ticks not yet counted as a whole second in m_Tiempo.
    ''' </summary>
    Private m_Tick As Integer = 0
    Private m_Tiempo As Integer = 0
    Private m_DownLoadToVck As Boolean = False
    Private m_DownLoadToFile As Boolean = False
    Private m_FileName As String
#End Region

#Region "Constructor/Destructor"
    Public Sub New()
        InitializeComponent()
        m_DownLoadToVck = True
    End Sub

    Public Sub New(ByVal FileName As String)
        InitializeComponent()
        m_FileName = FileName
        m_DownLoadToFile = True
    End Sub
#End Region

#Region "Eventos Form"
    Private Sub FormDownLoadProgress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VCKService.EventLock()
        AddHandler VCKService.OnDLProgress, AddressOf VCKService_OnDLProgress
        AddHandler VCKService.OnDLFinish, AddressOf VCKService_OnDLFinish
        VCKService.EventUnlock()

        ' The window is made visible before the transfer starts, so it is on screen while the init
        ' call runs.
        Me.Show()

        Dim res As Boolean = False

        If m_DownLoadToVck Then
            SyncLock m_CloseLock
                res = VCKService.DLInit()
                If res Then
                    m_DownLoadFinish = False
                End If
            End SyncLock
        ElseIf m_DownLoadToFile Then
            SyncLock m_CloseLock
                res = VCKService.DLToFileInit(m_FileName)
                If res Then
                    m_DownLoadFinish = False
                End If
            End SyncLock
        End If

        ' On a failed init the finish flag is still True, so this Close is not vetoed by the
        ' closing handler.
        If Not res Then
            MsgService.ShowMsg("ErrorIniciarCargaColector", MsgBoxStyle.Critical)
            Me.Close()
        Else
            Me.Timer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Stopping the timer and removing the handlers keeps the service from calling into the closed
    ''' window.
    ''' </summary>
    Private Sub FormDownLoadProgress_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Timer.Stop()

        VCKService.EventLock()
        RemoveHandler VCKService.OnDLProgress, AddressOf VCKService_OnDLProgress
        RemoveHandler VCKService.OnDLFinish, AddressOf VCKService_OnDLFinish
        VCKService.EventUnlock()
    End Sub

    ''' <summary>
    ''' Answering Yes only asks the service to cancel; the window still stays open until the finish
    ''' flag is set and the timer closes it.
    ''' </summary>
    Private Sub FormDownLoadProgress_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        SyncLock m_CloseLock
            If Not m_DownLoadFinish Then
                e.Cancel = True
                If MsgService.ShowMsg("PregCancelarCargaColector", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    m_DownLoadCancel = True
                    VCKService.DLCancel()
                End If
            End If
        End SyncLock
    End Sub
#End Region

#Region "Timer"
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If m_DownLoadFinish Then
            Me.Timer.Stop()

            ' After a user cancel no result message is shown; any result other than these three
            ' also shows nothing.
            If Not m_DownLoadCancel Then
                Select Case VCKService.DLResultado()
                    Case VCKService.DLResult.Error_InvalidFile
                        MsgService.ShowMsg("ErrorCargarArchivo", System.IO.Path.GetFileName(m_FileName), MsgBoxStyle.Critical)
                    Case VCKService.DLResult.Error_GeneralError
                        MsgService.ShowMsg("ErrorCargarColectorProblemasComunicacion", Chr(13) & Chr(10), MsgBoxStyle.Critical)
                    Case VCKService.DLResult.OK
                        If m_DownLoadToVck Then
                            MsgService.ShowMsg("ColectorCargado", MsgBoxStyle.Information)
                        ElseIf m_DownLoadToFile Then
                            MsgService.ShowMsg("ArchivoGenerado", MsgBoxStyle.Information)
                        End If
                End Select
            End If

            Me.Close()
        End If

        ' With a 300 ms interval, the fourth tick reaches 1200, so 1000 is taken off, 200 is
        ' carried and one second is added.
        m_Tick += Me.Timer.Interval

        If m_Tick < 1000 Then Exit Sub

        m_Tick -= 1000
        m_Tiempo += 1
    End Sub
#End Region

#Region "Eventos Controles"
    Private Sub B_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.Close()
    End Sub
#End Region

#Region "VCKService"
    Private Sub VCKService_OnDLProgress(ByVal Value As Integer)
        ' The service raises its events on its own thread: the controls are changed on the window's.
        If InvokeRequired Then
            Invoke(New VCKService.__Delegate_OnDLProgress(AddressOf VCKService_OnDLProgress), Value)
            Exit Sub
        End If
        ' Values above 100 are clamped. The time label keeps its design text until one full second
        ' has passed; 125 seconds shows as 02:05.
        Me.PB_Porcentaje.Value = Math.Min(Value, 100)
        Me.L_Porcentaje.Text = Me.PB_Porcentaje.Value.ToString & "%"
        If m_Tiempo > 0 Then
            Dim s As Integer = m_Tiempo Mod 60
            Dim m As Integer = m_Tiempo \ 60
            Me.L_Tiempo.Text = m.ToString("00") + ":" + s.ToString("00")
        End If
    End Sub

    ''' <summary>
    ''' The result is read later, on the timer tick on the window's thread.
    ''' </summary>
    Private Sub VCKService_OnDLFinish()
        SyncLock m_CloseLock
            m_DownLoadFinish = True
        End SyncLock
    End Sub
#End Region

End Class
