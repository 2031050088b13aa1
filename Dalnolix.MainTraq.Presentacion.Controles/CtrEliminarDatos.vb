''' <summary>
''' Lets the user pick any of four data categories (spectra and waveforms, diagnoses, maintenance
''' records, measurements), each with its own date range, and deletes the matching records on a
''' background thread while a modal progress form reports each stage. Each check box enables its
''' group box, and the delete button is enabled only while at least one group box is enabled. On
''' click, the ranges are validated, the user confirms, and the worker thread is started before the
''' progress form is shown. The worker reaches controls and the progress form only through Invoke
''' wrappers, and it finally reveals the progress form's accept button so the user can close it.
''' </summary>
Public Class CtrEliminarDatos
    ''' <summary>
    ''' Progress form shared between the click handler, which creates and shows it, and the worker
    ''' thread and progress callback, which update it.
    ''' </summary>
    Dim F As FormProgreso

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region " Métodos "

#Region " Eventos de controles "

    ''' <summary>
    ''' The four check-box handlers all follow the same pattern: the group box mirrors the check
    ''' box, then the delete button's state is recalculated.
    ''' </summary>
    Private Sub CB_Esp_FdO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Esp_FdO.CheckedChanged
        GB_Esp_FdO.Enabled = CB_Esp_FdO.Checked

        SetearHabilitacionBotonEliminar()
    End Sub

    Private Sub CB_Mediciones_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Mediciones.CheckedChanged
        GB_Mediciones.Enabled = CB_Mediciones.Checked

        SetearHabilitacionBotonEliminar()
    End Sub

    Private Sub CB_Mantenimientos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Mantenimientos.CheckedChanged
        GB_Mantenimientos.Enabled = CB_Mantenimientos.Checked
        SetearHabilitacionBotonEliminar()

    End Sub

    Private Sub CB_Diagnosticos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Diagnosticos.CheckedChanged
        GB_Diagnosticos.Enabled = CB_Diagnosticos.Checked
        SetearHabilitacionBotonEliminar()
    End Sub

#End Region

    ''' <summary>
    ''' Reads the group boxes rather than the check boxes; both stay in step because the handlers
    ''' copy Checked into Enabled.
    ''' </summary>
    Private Sub SetearHabilitacionBotonEliminar()
        B_EliminarDatos.Enabled = GB_Diagnosticos.Enabled Or GB_Mantenimientos.Enabled Or GB_Esp_FdO.Enabled Or GB_Mediciones.Enabled
    End Sub

#Region " Métodos de eventos "

    ''' <summary>
    ''' Every category defaults to the same range: from midnight one month ago to the last second of
    ''' today.
    ''' </summary>
    Private Sub CtrEliminarDatos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FechaHasta, FechaDesde As Date
        Dim FechaMesAnterior As Date

        FechaHasta = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day, 23, 59, 59)
        ' AddMonths clamps to the month's end, so on 31 March the start becomes the last day of
        ' February at 00:00:00.
        FechaMesAnterior = Date.Now.AddMonths(-1)
        FechaDesde = New Date(FechaMesAnterior.Year, FechaMesAnterior.Month, FechaMesAnterior.Day, 0, 0, 0)

        DTP_EspFdO_Hasta.Value = FechaHasta
        DTP_EspFdO_Desde.Value = FechaDesde
        DTP_Diagnosticos_Hasta.Value = FechaHasta
        DTP_Diagnosticos_Desde.Value = FechaDesde
        DTP_Mantenimientos_Hasta.Value = FechaHasta
        DTP_Mantenimientos_Desde.Value = FechaDesde
        DTP_Mediciones_Hasta.Value = FechaHasta
        DTP_Mediciones_Desde.Value = FechaDesde

    End Sub

    ''' <summary>
    ''' Validates, confirms, then runs the deletion on a worker thread; the progress form stays
    ''' modal until the user closes it.
    ''' </summary>
    Private Sub B_EliminarDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_EliminarDatos.Click

        Dim ErrorConFechas As Boolean
        Dim Msg As String
        ' The message starts with a generic header, and each failing category appends its own
        ' line.
        Msg = MsgService.GetMsg("ErrorConfiguarFechas")

        ErrorConFechas = False

        ' Equal values fail too, so Hasta must be strictly later than Desde; unchecked categories
        ' are not checked at all.
        If CB_Esp_FdO.Checked And DTP_EspFdO_Hasta.Value <= DTP_EspFdO_Desde.Value Then
            ErrorConFechas = True
            Msg = Msg & vbCrLf & MsgService.GetMsg("FechaHastaPosteriorFechaDesdeEspyFdo")
        End If
        If CB_Diagnosticos.Checked And DTP_Diagnosticos_Hasta.Value <= DTP_Diagnosticos_Desde.Value Then
            ErrorConFechas = True
            Msg = Msg & vbCrLf & MsgService.GetMsg("FechaHastaPosteriorFechaDesdeDiagnosticos")
        End If
        If CB_Mantenimientos.Checked And DTP_Mantenimientos_Hasta.Value <= DTP_Mantenimientos_Desde.Value Then
            ErrorConFechas = True
            Msg = Msg & vbCrLf & MsgService.GetMsg("FechaHastaPosteriorFechaDesdeMantenimientos")
        End If
        If CB_Mediciones.Checked And DTP_Mediciones_Hasta.Value <= DTP_Mediciones_Desde.Value Then
            ErrorConFechas = True
            Msg = Msg & vbCrLf & MsgService.GetMsg("FechaHastaPosteriorFechaDesdeMediciones")
        End If

        ' Any bad range aborts the whole operation before confirmation, so nothing is deleted.
        If ErrorConFechas Then
            MsgBox(Msg, MsgBoxStyle.Exclamation, "MAINTraq Predictive")

            Exit Sub
        End If

        If MsgService.ShowMsg("PregDeseaEliminarDatos", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Subscribed before the thread starts so progress events raised during the spectrum
            ' deletion reach the progress bar.
            AddHandler Service.EspFdo.OnBorrando, AddressOf BorrandoAnalisisDeFecha

            F = New FormProgreso
            ' The thread is created only after F is assigned, because the worker uses F right
            ' away.
            Dim T As New Threading.Thread(AddressOf EliminarDeBaseDeDatos)
            T.Priority = Threading.ThreadPriority.Lowest
            T.Start()
            ' ShowDialog blocks here but keeps pumping messages, which lets the worker's Invoke
            ' calls run on this UI thread.
            F.ShowDialog()
            ' Detached only after the user closes the progress form, so repeated runs do not stack
            ' handlers.
            RemoveHandler Service.EspFdo.OnBorrando, AddressOf BorrandoAnalisisDeFecha
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

#Region " Métodos privados "

    ''' <summary>
    ''' Runs on the worker thread and handles the categories in a fixed order. An exception in any
    ''' stage skips the remaining stages and shows its message in the progress label.
    ''' </summary>
    Private Sub EliminarDeBaseDeDatos()
        EnUI(Sub() Me.Cursor = Cursors.WaitCursor)
        Try
        '--------------------------------------------------------------------------------------
        '                                  ESPECTROS Y FORMAS DE ONDA
        '--------------------------------------------------------------------------------------
        If CB_Esp_FdO.Checked Then
            EnUI(Sub() F.Label.Text = MsgService.GetMsg("EliminandoEspectros"))
            EnUI(Sub() F.SetearProgreso(0))
            ' Deleted in one call. Intermediate progress comes only through OnBorrando events, so
            ' the bar jumps from 0 to 100 unless such events arrive.
            Service.EspFdo.Delete(LeerFecha(DTP_EspFdO_Desde), LeerFecha(DTP_EspFdO_Hasta))
            EnUI(Sub() F.SetearProgreso(100))
        End If
        '--------------------------------------------------------------------------------------
        Dim Diagnosticos As ArrayList
        Dim cantD, TotD As Integer
        If CB_Diagnosticos.Checked Then
            EnUI(Sub() F.Label.Text = MsgService.GetMsg("EliminandoDiagnosticos"))

            ' Diagnoses are first loaded, then deleted one at a time, so progress can be reported
            ' per item.
            Diagnosticos = Service.DiagnosticoService.GetDiagnosticos(LeerFecha(DTP_Diagnosticos_Desde), LeerFecha(DTP_Diagnosticos_Hasta))
            Dim Diagnostico As Entity.Diagnostico

            cantD = 0
            TotD = Diagnosticos.Count
            For Each Diagnostico In Diagnosticos
                Service.DiagnosticoService.DeleteDiagnostico(Diagnostico.IdDiagnostico, Diagnostico.Maquina)

                'ELIMINANDO EL DIRECTORIO--------------------------------------------
                Dim S As String
                ' Each diagnosis has a folder named by its id under a subfolder of the selected
                ' database path. The subfolder name is taken from the "Diagnosticos" message text.
                S = Service.DataBaseService.GetDataBaseSeleccionada.Path & System.IO.Path.DirectorySeparatorChar _
                                                         & MsgService.GetMsg("Diagnosticos") & System.IO.Path.DirectorySeparatorChar _
                                                         & Diagnostico.IdDiagnostico.ToString
                ' If the folder cannot be deleted, the error is swallowed, so the database record
                ' stays deleted and the loop goes on to the next item.
                If System.IO.Directory.Exists(S) Then
                    Try
                        System.IO.Directory.Delete(S, True)
                    Catch ex As Exception

                    End Try
                End If
                '--------------------------------------------------------------------
                cantD = cantD + 1
                ' Example: 3 of 8 items done gives 100 * 3 / 8 = 37.5. With no items, the loop
                ' body never runs, so there is no division by zero.
                EnUI(Sub() F.SetearProgreso(100 * cantD / TotD))
            Next

        End If

        '--------------------------------------------------------------------------------------
        '                                    MANTENIMIENTOS 
        '--------------------------------------------------------------------------------------
        If CB_Mantenimientos.Checked Then
            EnUI(Sub() F.Label.Text = MsgService.GetMsg("EliminandoMantenimientos"))
            Dim Mantenimientos As ArrayList
            ' Uses the maintenance range pickers, which are separate from the diagnosis range.
            Mantenimientos = Service.MantenimientoService.GetMantenimientos(LeerFecha(DTP_Mantenimientos_Desde), LeerFecha(DTP_Mantenimientos_Hasta))

            Dim cantM, totM As Integer
            cantM = 0
            totM = Mantenimientos.Count
            Dim Mantenimiento As Entity.Mantenimiento
            For Each Mantenimiento In Mantenimientos
                Service.MantenimientoService.DeleteMantenimiento(Mantenimiento.IdMantenimiento)

                'ELIMINANDO DIRECORIOS USADOS POR EL MANTENIMIENTO----------------------------------------
                Dim S As String
                ' Same layout as for diagnoses, using the "Mantenimientos" message text as the
                ' folder name.
                S = Service.DataBaseService.GetDataBaseSeleccionada.Path & System.IO.Path.DirectorySeparatorChar _
                                      & MsgService.GetMsg("Mantenimientos") & System.IO.Path.DirectorySeparatorChar _
                                      & Mantenimiento.IdMantenimiento.ToString

                If System.IO.Directory.Exists(S) Then
                    Try
                        System.IO.Directory.Delete(S, True)
                    Catch ex As Exception
                    End Try
                End If
                '------------------------------------------------------------------------------------

                cantM = cantM + 1
                ' Same per-item percentage as for diagnoses, counting only maintenance records.
                EnUI(Sub() F.SetearProgreso(100 * cantM / totM))

            Next
        End If
        '--------------------------------------------------------------------------------------

        '--------------------------------------------------------------------------------------
        '                                        MEDICIONES
        '--------------------------------------------------------------------------------------
        If CB_Mediciones.Checked Then
            EnUI(Sub() F.Label.Text = MsgService.GetMsg("EliminandoMediciones"))
            EnUI(Sub() F.SetearProgreso(0))
            ' A single bulk delete by date range, with no per-item progress.
            Service.MedicionService.DeleteMediciones(LeerFecha(DTP_Mediciones_Desde), LeerFecha(DTP_Mediciones_Hasta))
            EnUI(Sub() F.SetearProgreso(100))
        End If
        '--------------------------------------------------------------------------------------

        EnUI(Sub() F.Label.Text = MsgService.GetMsg("DatosEliminadosCorrectamente"))
        EnUI(Sub() F.SetearProgreso(100))
        Catch ex As Exception
            ' Only the message is shown; the cursor and the accept button are still restored by
            ' the Finally block.
            EnUI(Sub() F.Label.Text = ex.Message)
        Finally
            ' Runs whether deletion succeeds or fails, so the user can always close the progress
            ' form.
            EnUI(Sub() Me.Cursor = Cursors.Default)
            EnUI(Sub() F.MostrarBotonAceptar())
        End Try
    End Sub

    ''' <summary>
    ''' Handler for Service.EspFdo.OnBorrando, called on the thread doing the spectrum deletion. It
    ''' forwards the percentage to the progress bar.
    ''' </summary>
    Private Sub BorrandoAnalisisDeFecha(ByVal Porcentaje As Integer)

        Dim Rango As TimeSpan
        Dim ElRango As Integer
        Rango = LeerFecha(DTP_EspFdO_Hasta).Subtract(LeerFecha(DTP_EspFdO_Desde))
        ElRango = Rango.Days

        ' The reported percentage is passed through unchanged.
        EnUI(Sub() F.SetearProgreso(Porcentaje))
    End Sub

    ''' <summary>
    ''' Runs the action synchronously on the control's UI thread, so the worker waits until each UI
    ''' update finishes.
    ''' </summary>
    Private Sub EnUI(ByVal Accion As MethodInvoker)
        Me.Invoke(Accion)
    End Sub

    ''' <summary>
    ''' Reads a picker's value on the UI thread and hands it back to the calling worker thread.
    ''' </summary>
    Private Function LeerFecha(ByVal D As DateTimePicker) As Date
        Return CDate(Me.Invoke(New Func(Of Date)(Function() D.Value)))
    End Function

#End Region

#End Region

End Class
