' Runs a measurement upload through VCKService, either from the collector or from a file, and
' shows its progress. It then stores the received measurements, spectra and waveforms through
' MedicionService, EspectroService and FormaDeOndaService, counting per kind how many were stored,
' already present, not measured or failed. The service calls back on its own thread, so database
' writes and counters happen there, while progress and label changes are marshalled to the window
' with Invoke. A timer on the window's thread polls the shared flags: m_UpLoadFinish triggers the
' final result, and m_FyHError means the service thread is waiting for an answer to a
' clock-mismatch question. Handlers are attached in Load before the upload starts and detached in
' Closed, and closing is refused while an upload runs unless the user agrees to cancel it.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.VibraCHECK.Entity
Imports Dalnolix.VibraCHECK.Service
Imports System.Text
Imports System.Threading
Imports System.IO

Public Class FormUpLoadProgress

    ''' <summary>
    ''' True means no upload is running. It starts True so that a failed start in Load can close the
    ''' form, becomes False only when the start call succeeds, and is set True again by OnULFinish;
    ''' the writes and the Closing check happen under m_CloseLock.
    ''' </summary>
    Private m_UpLoadFinish As Boolean = True
    ''' <summary>
    ''' Set when the user confirms cancellation in Closing; when the timer later sees the upload
    ''' finished, it closes the window instead of showing the result.
    ''' </summary>
    Private m_UpLoadCancel As Boolean = False
    ''' <summary>
    ''' Monitor object for SyncLock, pairing the start of the upload, the finish flag set from the
    ''' service thread and the close check in Closing.
    ''' </summary>
    Private m_CloseLock As String = "VCKCloseLock"

    ''' <summary>
    ''' Milliseconds accumulated from timer ticks that have not yet been turned into whole seconds
    ''' of m_Tiempo.
    ''' </summary>
    Private m_Tick As Integer = 0
    ''' <summary>
    ''' Elapsed upload time in seconds, shown as mm:ss by OnULProgress.
    ''' </summary>
    Private m_Tiempo As Integer = 0
    Private m_Cantidad As Integer = 0
    Private m_Contador As Integer = 0

    ''' <summary>
    ''' Exactly one of these two flags is set, by the constructor used; they choose the start call
    ''' in Load and the wording of result messages.
    ''' </summary>
    Private m_UpLoadFromVck As Boolean = False
    Private m_UpLoadFromFile As Boolean = False
    Private m_FileName As String

    ''' <summary>
    ''' Handshake for the clock-mismatch question: the service thread sets m_FyHError and waits on
    ''' this event, while the timer asks the user, stores the answer in m_FyHUpLoad and sets the
    ''' event.
    ''' </summary>
    Private m_FyHEvent As New AutoResetEvent(False)
    Private m_FyHError As Boolean = False
    Private m_FyHUpLoad As Boolean = False

    ''' <summary>
    ''' Set together with m_UpLoadCancel; Evaluar checks it before and during its loops, so a cancel
    ''' also stops machine evaluation and route updates.
    ''' </summary>
    Private m_EvaluarCancel As Boolean = False
    ''' <summary>
    ''' m_AnlCantidad counts the analyses accepted for upload in OnULAnalisisEval; m_AnlContador
    ''' counts the ones the service has started, and both are shown as n of total.
    ''' </summary>
    Private m_AnlCantidad As Integer = 0
    Private m_AnlContador As Integer = 0

    ''' <summary>
    ''' Per kind (Med measurement, Esp spectrum, Fdo waveform), Total is the sum of the other four
    ''' categories once that kind is done: Existentes were already in the database, Grabadas were
    ''' stored now, NoMedidos were not measured and Errores failed.
    ''' </summary>
    Private m_MedTotal As Integer = 0
    Private m_EspTotal As Integer = 0
    Private m_FdoTotal As Integer = 0
    Private m_MedExistentes As Integer = 0
    Private m_EspExistentes As Integer = 0
    Private m_FdoExistentes As Integer = 0
    Private m_MedGrabadas As Integer = 0
    Private m_EspGrabados As Integer = 0
    Private m_FdoGrabadas As Integer = 0
    Private m_MedNoMedidos As Integer = 0
    Private m_EspNoMedidos As Integer = 0
    Private m_FdoNoMedidos As Integer = 0
    Private m_MedErrores As Integer = 0
    Private m_EspErrores As Integer = 0
    Private m_FdoErrores As Integer = 0

    ''' <summary>
    ''' One tab-indented machine\point line per failure, passed to FormUpLoadDetalle.
    ''' </summary>
    Private m_MedErroresDetalle As New StringBuilder
    Private m_EspErroresDetalle As New StringBuilder
    Private m_FdoErroresDetalle As New StringBuilder
    ''' <summary>
    ''' Keys of the machines that got new measurements and of their routes, without duplicates,
    ''' processed by Evaluar after the upload.
    ''' </summary>
    Private m_MaquinasParaEvaluar As New ArrayList
    Private m_RutasParaActualizar As New ArrayList

    ''' <summary>
    ''' The parameterless constructor uploads from the collector rather than from a file.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().
        m_UpLoadFromVck = True

    End Sub

    ''' <summary>
    ''' Uploads from the given file instead; the name also appears in read-error messages.
    ''' </summary>
    Public Sub New(ByVal FileName As String)
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().
        m_FileName = FileName
        m_UpLoadFromFile = True

    End Sub

#Region " Boton Cancelar: evento click "
    ''' <summary>
    ''' Only requests the close. While an upload runs, Closing turns this into a cancel question;
    ''' once the upload is finished, the button reads Cerrar and the window closes.
    ''' </summary>
    Private Sub B_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.Close()
    End Sub
#End Region

#Region " Boton Detalle: evento click "
    ''' <summary>
    ''' Enabled only after the timer has seen the upload finish, so it shows the counts and error
    ''' lines gathered by the service handlers.
    ''' </summary>
    Private Sub B_Detalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Detalle.Click
        Dim vFrm As New FormUpLoadDetalle

        vFrm.SetDetalleDeMedicion(m_MedTotal, m_MedGrabadas, m_MedExistentes, m_MedNoMedidos, m_MedErrores, m_MedErroresDetalle.ToString)
        vFrm.SetDetalleDeEspectro(m_EspTotal, m_EspGrabados, m_EspExistentes, m_EspNoMedidos, m_EspErrores, m_EspErroresDetalle.ToString)
        vFrm.SetDetalleDeFormaDeOnda(m_FdoTotal, m_FdoGrabadas, m_FdoExistentes, m_FdoNoMedidos, m_FdoErrores, m_FdoErroresDetalle.ToString)
        vFrm.ShowDialog()

    End Sub
#End Region

#Region " Timer: evento tick "
    ''' <summary>
    ''' Polls on the window's thread for the two things the service thread cannot show itself: the
    ''' end of the upload and the clock-mismatch question.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' On finish the timer stops and, unless the upload was cancelled, the service's
        ' ULResultado picks the message. A cancelled upload just closes, and Closing lets that
        ' through because the finish flag is now True.
        If m_UpLoadFinish Then
            Timer.Stop()
            L_Detalle.Text = MsgService.GetMsg("DescargaTerminada")
            If Not m_UpLoadCancel Then
                Select Case VCKService.ULResultado
                    Case VCKService.ULResult.ErrorAlLeerArchivo
                        MsgService.ShowMsg("ErrorLeerArchivo", Path.GetFileName(m_FileName), MsgBoxStyle.Information)
                    Case VCKService.ULResult.ErrorArchivoInvalido
                        MsgService.ShowMsg("ErrorArchivoInvalidoParaDescargar", Path.GetFileName(m_FileName), MsgBoxStyle.Information)
                    Case VCKService.ULResult.ErrorIdentificador
                        If m_UpLoadFromVck Then
                            MsgService.ShowMsg("ErrorDatosNoPertenecenaLaBD", MsgBoxStyle.Critical)
                        ElseIf m_UpLoadFromFile Then
                            MsgService.ShowMsg("ErrorDatosArchNoPertenecenaLaBD", MsgBoxStyle.Critical)
                        End If
                    Case VCKService.ULResult.ErrorInetrno
                        MsgService.ShowMsg("ErrorAlCompletarDescarga", Chr(13) + Chr(10), MsgBoxStyle.Critical)
                    Case VCKService.ULResult.SinError
                        ' A service-level success still gives a warning if any single measurement,
                        ' spectrum or waveform failed to store; the Detail button then lists those
                        ' items.
                        If m_MedErrores = 0 AndAlso m_EspErrores = 0 AndAlso m_FdoErrores = 0 Then
                            If m_UpLoadFromVck Then
                                MsgService.ShowMsg("DescargaSatisfactoria", MsgBoxStyle.Information)
                            ElseIf m_UpLoadFromFile Then
                                MsgService.ShowMsg("DescargaArchSatisfactoria", MsgBoxStyle.Information)
                            End If
                        Else
                            MsgService.ShowMsg("ErrorAlDescargarMediciones", Chr(13) + Chr(10), MsgBoxStyle.Exclamation)
                        End If

                End Select
                B_Cancelar.Text = MsgService.GetMsg("Cerrar")
                B_Detalle.Enabled = True
            Else
                Me.Close()
            End If
        ElseIf m_FyHError Then
            ' The flag is cleared first so the question is asked once. Setting m_FyHEvent
            ' afterwards releases the service thread, which is blocked in
            ' VCKService_OnULFechayHoraError, with the answer; Cancel means no upload.
            m_FyHError = False
            If MsgService.ShowMsg("HoraPcDiferenteHoraVibraCHECK", Chr(13) + Chr(10), MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                m_FyHUpLoad = False
            Else
                m_FyHUpLoad = True
            End If
            m_FyHEvent.Set()
        End If

        ' Turns tick intervals into seconds: with a 250 ms interval, four ticks reach 1000, which
        ' is taken off and adds one second, and any remainder over 1000 carries to the next tick.
        m_Tick += Timer.Interval
        If m_Tick < 1000 Then
            Exit Sub
        End If

        m_Tick -= 1000
        m_Tiempo += 1

    End Sub
#End Region

    ''' <summary>
    ''' Handlers are attached inside EventLock/EventUnlock before the upload starts, so early events
    ''' already find them. Show is called here so the window is visible while the start call runs.
    ''' </summary>
    Private Sub FormUpLoadProgress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Agrego los manejadores de eventos
        VCKService.EventLock()
        AddHandler VCKService.OnULFechayHoraError, AddressOf VCKService_OnULFechayHoraError
        AddHandler VCKService.OnULProgress, AddressOf VCKService_OnULProgress
        AddHandler VCKService.OnULValoresFinish, AddressOf VCKService_OnULValoresFinish
        AddHandler VCKService.OnULAnalisisEval, AddressOf VCKService_OnULAnalisisEval
        AddHandler VCKService.OnULAnalisisInit, AddressOf VCKService_OnULAnalisisInit
        AddHandler VCKService.OnULAnalisisFinish, AddressOf VCKService_OnULAnalisisFinish
        AddHandler VCKService.OnULFinish, AddressOf VCKService_OnULFinish
        VCKService.EventUnlock()

        Me.Show()

        'Intento iniciar la desacarga
        Dim vRes As Boolean = False
        If m_UpLoadFromVck Then
            ' The flag is cleared under the same lock that Closing reads, so a close request sees
            ' either no upload or a running one.
            SyncLock m_CloseLock
                vRes = VCKService.ULInit(DataBaseService.GetDataBaseNumero())
                If vRes Then m_UpLoadFinish = False
            End SyncLock
        ElseIf m_UpLoadFromFile Then
            SyncLock m_CloseLock
                vRes = VCKService.ULInitFromFile(m_FileName, DataBaseService.GetDataBaseNumero())
                If vRes Then m_UpLoadFinish = False
            End SyncLock
        End If

        'Si no pudo iniciar => error
        If Not vRes Then
            If m_UpLoadFromVck Then
                MsgService.ShowMsg("ErrorInicioDescargaColector", MsgBoxStyle.Critical)
            ElseIf m_UpLoadFromFile Then
                MsgService.ShowMsg("ErrorDescargaDesdeArchivo", MsgBoxStyle.Critical)
            Else
                MsgService.ShowMsg("ErrorIniciarDescarga", MsgBoxStyle.Critical)
            End If
            Me.Close()
            Exit Sub
        End If

        Timer.Start()
        L_Detalle.Text = MsgService.GetMsg("DescargandoMediciones")

    End Sub

    ''' <summary>
    ''' Detaches, under the same EventLock, all seven handlers that Load attached.
    ''' </summary>
    Private Sub FormUpLoadProgress_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Timer.Stop()

        'Remuevo los manejadores de eventos
        VCKService.EventLock()
        RemoveHandler VCKService.OnULFechayHoraError, AddressOf VCKService_OnULFechayHoraError
        RemoveHandler VCKService.OnULProgress, AddressOf VCKService_OnULProgress
        RemoveHandler VCKService.OnULValoresFinish, AddressOf VCKService_OnULValoresFinish
        RemoveHandler VCKService.OnULAnalisisEval, AddressOf VCKService_OnULAnalisisEval
        RemoveHandler VCKService.OnULAnalisisInit, AddressOf VCKService_OnULAnalisisInit
        RemoveHandler VCKService.OnULAnalisisFinish, AddressOf VCKService_OnULAnalisisFinish
        RemoveHandler VCKService.OnULFinish, AddressOf VCKService_OnULFinish
        VCKService.EventUnlock()

    End Sub

    ''' <summary>
    ''' While an upload runs, the close is always cancelled. A Yes only asks the service to cancel;
    ''' the window closes later, when the timer sees the finish flag.
    ''' </summary>
    Private Sub FormUpLoadProgress_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SyncLock m_CloseLock
            If Not m_UpLoadFinish Then
                e.Cancel = True
                If MsgService.ShowMsg("PregCancelarDescarga", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    m_UpLoadCancel = True
                    m_EvaluarCancel = True
                    VCKService.ULCancel()
                End If
            End If
        End SyncLock
    End Sub

#Region " Eventos del servicio: manejadores "
    ''' <summary>
    ''' Blocks the raising thread until the timer tick has asked the user, then returns the answer
    ''' through UpLoad to say whether the upload goes on despite the differing clocks. It must be
    ''' raised off the window's thread, because the release comes from the timer on that thread.
    ''' </summary>
    Private Sub VCKService_OnULFechayHoraError(ByRef UpLoad As Boolean)
        m_FyHError = True
        m_FyHEvent.WaitOne()
        UpLoad = m_FyHUpLoad
    End Sub

    Private Sub VCKService_OnULProgress(ByVal Value As Integer)
        Dim vMin, vSeg As Integer

        ' The service raises its events on its own thread: the controls are changed on the window's.
        If InvokeRequired Then
            Invoke(New VCKService.__Delegate_OnULProgress(AddressOf VCKService_OnULProgress), Value)
            Exit Sub
        End If


        ' Values above 100 are shown as 100. Elapsed time is formatted from m_Tiempo, so 125 s
        ' gives 02:05; nothing is shown until the first second has passed.
        PB_Porcentaje.Value = Math.Min(Value, 100)
        L_Porcentaje.Text = (PB_Porcentaje.Value).ToString + "%"

        If m_Tiempo > 0 Then
            vSeg = m_Tiempo Mod 60
            vMin = m_Tiempo \ 60
            L_Tiempo.Text = vMin.ToString("00") + ":" + vSeg.ToString("00")
        End If

    End Sub

    ''' <summary>
    ''' Runs on the service thread once the point values are read. Each measured point becomes a
    ''' Medicion that is skipped if already stored; otherwise it is inserted, and its machine and
    ''' route are queued for Evaluar.
    ''' </summary>
    Private Sub VCKService_OnULValoresFinish()
        Dim vPnt As VckPunto
        Dim vMed As Entity.Medicion

        ' This first total is replaced at the end by the sum of the four categories.
        m_MedTotal = m_MedNoMedidos + VCKService.Puntos.Count
        For Each vPnt In VCKService.Puntos
            If vPnt.MedicionRealizada Then
                vMed = GetMedicion(vPnt)
                Try
                    If MainTraq.Service.MedicionService.ExisteMedicion(vMed) Then
                        m_MedExistentes += 1
                    Else
                        MainTraq.Service.MedicionService.InsertMedicion(vMed)
                        m_MedGrabadas += 1
                        EvaluarPunto(vPnt)
                    End If
                Catch ex As Exception
                    m_MedErrores += 1
                    AddDetalleDeErrorDeMed(vPnt)
                End Try
            Else
                m_MedNoMedidos += 1
            End If
        Next

        ' For a file upload, the service's own not-measured count replaces the one counted in the
        ' loop. For example, 6 stored, 2 existing, 1 error and 3 not measured give a total of 12.
        If m_UpLoadFromFile Then
            m_MedNoMedidos = VCKService.ULPntNoMedidos()
        End If
        m_MedTotal = m_MedNoMedidos + m_MedExistentes + m_MedGrabadas + m_MedErrores
    End Sub

    ''' <summary>
    ''' Called per analysis on the service thread to decide whether its data is transferred. UpLoad
    ''' stays False unless the analysis was measured, had no service error and is not yet stored for
    ''' its point, variable and date. Any type other than Espectro is handled as a waveform.
    ''' </summary>
    Private Sub VCKService_OnULAnalisisEval(ByVal AnlIdx As Integer, ByVal Errors As Boolean, ByRef UpLoad As Boolean)
        Dim vAnl As VckAnalisis
        Dim vPnt As VckPunto

        vAnl = VCKService.Analisis(AnlIdx)
        UpLoad = False

        If vAnl.Tipo = VckAnalisis.ETipoDeAnalisis.Espectro Then
            If Errors Then
                m_EspErrores += 1
                AddDetalleDeErrorDeEsp(vAnl)
            Else
                Try
                    If vAnl.MedicionRealizada Then
                        ' If the analysis has a point index out of range, GetRegistroPunto returns
                        ' Nothing and reading Clave throws, so the analysis is counted as an
                        ' error.
                        vPnt = GetRegistroPunto(vAnl)
                        If MainTraq.Service.EspectroService.ExistsEspectro(vPnt.Clave, vAnl.Variable, vAnl.Fecha) Then
                            m_EspExistentes += 1
                        Else
                            UpLoad = True
                            ' Only accepted analyses raise the total shown by OnULAnalisisInit.
                            m_AnlCantidad += 1
                        End If
                    Else
                        m_EspNoMedidos += 1
                    End If
                Catch ex As Exception
                    m_EspErrores += 1
                    AddDetalleDeErrorDeEsp(vAnl)
                End Try
            End If
        Else
            If Errors = True Then
                m_FdoErrores += 1
                AddDetalleDeErrorDeFdo(vAnl)
            Else
                Try
                    If vAnl.MedicionRealizada = True Then
                        vPnt = GetRegistroPunto(vAnl)
                        If MainTraq.Service.FormaDeOndaService.ExistsFormaDeOnda(vPnt.Clave, vAnl.Variable, vAnl.Fecha) = True Then
                            m_FdoExistentes += 1
                        Else
                            UpLoad = True
                            m_AnlCantidad += 1
                        End If
                    Else
                        m_FdoNoMedidos += 1
                    End If
                Catch ex As Exception
                    m_FdoErrores += 1
                    AddDetalleDeErrorDeFdo(vAnl)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Marshalled to the window's thread like OnULProgress; shows how many accepted analyses have
    ''' started out of m_AnlCantidad, for example 3 of 8.
    ''' </summary>
    Private Sub VCKService_OnULAnalisisInit(ByVal AnlIdx As Integer)
        If InvokeRequired Then
            Invoke(New VCKService.__Delegate_OnULAnalisisInit(AddressOf VCKService_OnULAnalisisInit), AnlIdx)
            Exit Sub
        End If
        m_AnlContador += 1
        L_Detalle.Text = MsgService.GetMsg("DescargandoAnalisis") + " " + m_AnlContador.ToString + " " + MsgService.GetMsg("de") + " " + m_AnlCantidad.ToString
    End Sub

    ''' <summary>
    ''' Receives the samples of an accepted analysis and stores them with a header built by
    ''' GetEspectro or GetFormaDeOnda; a failure counts as an error for its kind and adds a detail
    ''' line.
    ''' </summary>
    Private Sub VCKService_OnULAnalisisFinish(ByVal AnlIdx As Integer, ByVal Datos() As Single)
        Dim vAnl As VckAnalisis
        Dim vPnt As VckPunto

        vAnl = VCKService.Analisis(AnlIdx)

        If vAnl.Tipo = VckAnalisis.ETipoDeAnalisis.Espectro Then
            Try
                vPnt = GetRegistroPunto(vAnl)
                Dim esp As Entity.Espectro = GetEspectro(vAnl, vPnt)
                MainTraq.Service.EspectroService.InsertEspectro(esp, Datos)
                m_EspGrabados += 1
            Catch ex As Exception
                m_EspErrores += 1
                AddDetalleDeErrorDeEsp(vAnl)
            End Try
        Else
            Try
                vPnt = GetRegistroPunto(vAnl)
                Dim fdo As Entity.FormaDeOnda = GetFormaDeOnda(vAnl, vPnt)
                MainTraq.Service.FormaDeOndaService.InsertFormaDeOnda(fdo, Datos)
                m_FdoGrabadas += 1
            Catch ex As Exception
                m_FdoErrores += 1
                AddDetalleDeErrorDeFdo(vAnl)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Final event: file uploads take the not-measured counts for spectra and waveforms from the
    ''' service, the totals are summed, and Evaluar runs, all before the finish flag is set.
    ''' </summary>
    Private Sub VCKService_OnULFinish()

        'Si es desde un archivo, obtengo las cantidades q faltan por ac
        If m_UpLoadFromFile Then
            m_EspNoMedidos = VCKService.ULEspNoMedidos()
            m_FdoNoMedidos = VCKService.ULFdoNoMedidas()
        End If

        m_EspTotal = m_EspNoMedidos + m_EspExistentes + m_EspGrabados + m_EspErrores
        m_FdoTotal = m_FdoNoMedidos + m_FdoExistentes + m_FdoGrabadas + m_FdoErrores

        ' Evaluar runs before m_UpLoadFinish is set, so the window cannot close or show the result
        ' mid-evaluation. Its exceptions are ignored, so an evaluation failure still lets the flag
        ' be set.
        Try
            Evaluar()
        Catch ex As Exception
        End Try

        SyncLock m_CloseLock
            m_UpLoadFinish = True
        End SyncLock

    End Sub
#End Region

#Region " Evaluar "
    ''' <summary>
    ''' Evaluates each queued machine, then marks each queued route inspected at its latest date,
    ''' reporting progress as a share of both lists. With 3 machines and 1 route the bar shows 25,
    ''' 50, 75 and 100; with 3 items in all, CInt rounds 33.3 to 33 and 66.7 to 67. Single-item
    ''' failures are ignored, and a cancel stops after the current item.
    ''' </summary>
    Private Sub Evaluar()
        Dim vCntLVl As Integer = 0

        If m_EvaluarCancel Then Exit Sub

        Dim vEvaluar As Integer = m_MaquinasParaEvaluar.Count + m_RutasParaActualizar.Count
        If vEvaluar > 0 Then
            ' The label change goes through Invoke because this runs off the window's thread;
            ' OnULProgress marshals itself.
            Invoke(New MethodInvoker(Sub() L_Detalle.Text = MsgService.GetMsg("EvaluandoMaquinasActualizandoRutas")))
            VCKService_OnULProgress(0)

            For Each vCdg As Integer In m_MaquinasParaEvaluar
                Try
                    MainTraq.Presentacion.MaquinaPresentacion.Evaluar(vCdg)
                Catch ex As Exception
                End Try
                If m_EvaluarCancel Then Exit Sub
                vCntLVl += 1 : VCKService_OnULProgress(CInt(100 * vCntLVl / vEvaluar))
            Next

            For Each vCdg As Integer In m_RutasParaActualizar
                Try
                    RutaService.RutaInspeccionada(vCdg, RutaService.GetMaxFechaDeRuta(vCdg))
                Catch ex As Exception
                End Try
                If m_EvaluarCancel Then Exit Sub
                vCntLVl += 1 : VCKService_OnULProgress(CInt(100 * vCntLVl / vEvaluar))
            Next
        End If

    End Sub

#End Region

#Region " Obtener los datos "
    ''' <summary>
    ''' Queues the machine of a newly stored measurement, and that machine's route, for Evaluar,
    ''' each key once; a route key of -1 is not queued. An exception in either lookup skips the
    ''' point without queuing anything.
    ''' </summary>
    Private Sub EvaluarPunto(ByVal Pnt As VckPunto)
        Try

            Dim vMaq As VckMaquina = VCKService.Maquinas(Pnt.Maquina)
            Dim vRut As VckRuta = VCKService.Rutas(vMaq.Ruta)

            If Not m_MaquinasParaEvaluar.Contains(vMaq.Clave) Then
                m_MaquinasParaEvaluar.Add(vMaq.Clave)
            End If

            If vRut.Clave <> -1 AndAlso Not m_RutasParaActualizar.Contains(vRut.Clave) Then
                m_RutasParaActualizar.Add(vRut.Clave)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every value starts at -1 and only the ones the point's sensor provides are filled, so
    ''' Amplitud, Fase and Rpm stay -1. A date later than now is replaced by now; spectra and
    ''' waveforms use the same clamp.
    ''' </summary>
    Private Function GetMedicion(ByVal Pnt As VckPunto) As Entity.Medicion
        Dim vMed As New Entity.Medicion

        vMed.Corriente = -1
        vMed.Amplitud = -1
        vMed.Fase = -1
        vMed.Rpm = -1
        vMed.Temperatura = -1
        vMed.Aceleracion = -1
        vMed.Desplazamiento = -1
        vMed.Envolvente = -1
        vMed.Velocidad = -1

        If Pnt.Fecha <= Now Then
            vMed.Fecha = Pnt.Fecha
        Else
            vMed.Fecha = Now
        End If

        vMed.Punto = Pnt.Clave

        ' Sensor types not listed here leave every value at -1.
        Select Case Pnt.Sensor
            Case VckPunto.ESensor.Corriente
                vMed.Corriente = Pnt.MedicionCorriente
            Case VckPunto.ESensor.Temperatura
                vMed.Temperatura = Pnt.MedicionAceleracion
            Case VckPunto.ESensor.Aceleracion, VckPunto.ESensor.Velocidad
                vMed.Aceleracion = Pnt.MedicionAceleracion
                vMed.Desplazamiento = Pnt.MedicionDesplazamiento
                vMed.Envolvente = Pnt.MedicionEnvolvente
                vMed.Velocidad = Pnt.MedicionVelocidad
        End Select

        Return vMed

    End Function

    ''' <summary>
    ''' Spectrum header: the line count and maximum frequency come from the analysis's Cantidad and
    ''' Frecuencia, and the minimum frequency is fixed at 0.
    ''' </summary>
    Private Function GetEspectro(ByVal Anl As VckAnalisis, ByVal Pnt As VckPunto) As Entity.Espectro
        Dim vEsp As New Entity.Espectro

        If Anl.Fecha <= Now Then
            vEsp.Fecha = Anl.Fecha
        Else
            vEsp.Fecha = Now
        End If

        vEsp.CantidadLineas = Anl.Cantidad
        vEsp.FrecuenciaMaxima = Anl.Frecuencia
        vEsp.FrecuenciaMinima = 0
        vEsp.Punto = Pnt.Clave
        vEsp.Rpm = Anl.Rpm
        vEsp.Variable = Anl.Variable

        Return vEsp
    End Function

    ''' <summary>
    ''' Waveform header: the same Cantidad and Frecuencia fields are read as the sample count and
    ''' sampling frequency.
    ''' </summary>
    Private Function GetFormaDeOnda(ByVal Anl As VckAnalisis, ByVal Pnt As VckPunto) As Entity.FormaDeOnda
        Dim vFdo As New Entity.FormaDeOnda

        vFdo.CantidadMuestras = Anl.Cantidad
        If Anl.Fecha <= Now Then
            vFdo.Fecha = Anl.Fecha
        Else
            vFdo.Fecha = Now
        End If

        vFdo.FrecuenciaMuestreo = Anl.Frecuencia
        vFdo.Punto = Pnt.Clave
        vFdo.Rpm = Anl.Rpm
        vFdo.Variable = Anl.Variable

        Return vFdo
    End Function

    ''' <summary>
    ''' Returns Nothing for a point index outside VCKService.Puntos instead of throwing; callers
    ''' either check for Nothing or rely on the resulting exception being caught.
    ''' </summary>
    Private Function GetRegistroPunto(ByVal Anl As VckAnalisis) As VckPunto

        If Anl.Punto < 0 OrElse Anl.Punto >= VCKService.Puntos.Count Then
            Return Nothing
        Else
            Return VCKService.Puntos(Anl.Punto)
        End If

    End Function


    ''' <summary>
    ''' Same bounds check, for the machine index of a point.
    ''' </summary>
    Private Function GetRegistroMaquina(ByVal Pnt As VckPunto) As VckMaquina
        If Pnt.Maquina < 0 OrElse Pnt.Maquina >= VCKService.Maquinas.Count Then
            Return Nothing
        Else
            Return VCKService.Maquinas(Pnt.Maquina)
        End If
    End Function

    ''' <summary>
    ''' Localized name of the analysis variable for detail lines; a variable not listed here gives
    ''' an empty string.
    ''' </summary>
    Private Function VariableToString(ByVal Anl As VckAnalisis) As String
        Select Case Anl.Variable
            Case VckAnalisis.EVariable.Aceleracion
                Return MsgService.GetMsg("Aceleracion")
            Case VckAnalisis.EVariable.Corriente
                Return MsgService.GetMsg("Corriente")
            Case VckAnalisis.EVariable.Desplazamiento
                Return MsgService.GetMsg("Desplazamiento")
            Case VckAnalisis.EVariable.Envolvente
                Return MsgService.GetMsg("Envolvente")
            Case VckAnalisis.EVariable.Fuerza
                Return MsgService.GetMsg("Fuerza")
            Case VckAnalisis.EVariable.Presion
                Return MsgService.GetMsg("Presion")
            Case VckAnalisis.EVariable.Tension
                Return MsgService.GetMsg("Tension")
            Case VckAnalisis.EVariable.Velocidad
                Return MsgService.GetMsg("Velocidad")
            Case Else
                Return ""
        End Select
    End Function

#End Region

#Region " Detalle del Error "
    ''' <summary>
    ''' Appends a tab-indented machine\point line. Nothing is added if the point or its machine
    ''' cannot be resolved, and any exception is swallowed so error reporting does not interrupt the
    ''' calling loop.
    ''' </summary>
    Private Sub AddDetalleDeErrorDeMed(ByVal Pnt As VckPunto)
        Try
            If Pnt IsNot Nothing Then
                Dim vMaq As VckMaquina = GetRegistroMaquina(Pnt)
                If vMaq IsNot Nothing Then
                    m_MedErroresDetalle.Append(vbTab & vMaq.Nombre & "\" & Pnt.Nombre & vbCrLf)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Spectrum lines add the localized spectrum label and variable name: tab,
    ''' machine\point\label\variable.
    ''' </summary>
    Private Sub AddDetalleDeErrorDeEsp(ByVal Anl As VckAnalisis)
        Try
            If Anl IsNot Nothing Then
                Dim vPnt As VckPunto = GetRegistroPunto(Anl)

                If vPnt IsNot Nothing Then
                    Dim vMaq As VckMaquina = GetRegistroMaquina(vPnt)

                    If vMaq IsNot Nothing Then
                        m_EspErroresDetalle.Append(vbTab & vMaq.Nombre & "\" & vPnt.Nombre & "\" & MsgService.GetMsg("Espectro") & "\" & VariableToString(Anl) & vbCrLf)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same format as the spectrum line, with the waveform label.
    ''' </summary>
    Private Sub AddDetalleDeErrorDeFdo(ByVal Anl As VckAnalisis)
        Try
            If Anl IsNot Nothing Then
                Dim vPnt As VckPunto = GetRegistroPunto(Anl)

                If vPnt IsNot Nothing Then
                    Dim vMaq As VckMaquina = GetRegistroMaquina(vPnt)

                    If vMaq IsNot Nothing Then
                        m_FdoErroresDetalle.Append(vbTab & vMaq.Nombre & "\" & vPnt.Nombre & "\" & MsgService.GetMsg("FormadeOnda") & "\" & VariableToString(Anl) & vbCrLf)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
