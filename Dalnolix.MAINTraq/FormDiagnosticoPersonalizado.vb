' Collects optional filter criteria for machine diagnostics: a date range, a diagnosis type, and,
' only for the Observada diagnosis, whether the observation was fulfilled and a priority. The
' caller reads the read-only properties after the dialog closes with OK. The checkbox and combo
' handlers keep the group boxes and the accept button enabled in step with the chosen filters. The
' accept handler checks the date range before it closes the dialog.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service


Class FormDiagnosticoPersonalizado

#Region " Propiedades "

    Public ReadOnly Property PorFecha() As Boolean
        Get
            Return Me.CB_PorFecha.Checked
        End Get
    End Property

    Public ReadOnly Property FechaDesde() As Date
        Get
            Dim fecha As Date = Me.DTP_Desde.Value
            ' Drops the time of day so comparisons use whole days; for example, 14:30 on the 5th
            ' becomes midnight on the 5th.
            Return New Date(fecha.Year, fecha.Month, fecha.Day, 0, 0, 0)
        End Get
    End Property

    Public ReadOnly Property FechaHasta() As Date
        Get
            Dim fecha As Date = Me.DTP_Hasta.Value
            Return New Date(fecha.Year, fecha.Month, fecha.Day, 0, 0, 0)
        End Get
    End Property

    Public ReadOnly Property PorDiagnostico() As Boolean
        Get
            Return CB_Diagnostico.Checked
        End Get
    End Property

    Public ReadOnly Property Diagnostico() As Entity.Enu.DiagnosticoDeMaquina
        Get
            ' Combo positions map to enum values by index, so the order of the combo items must
            ' match these branches.
            If Me.ComboDiagnostico.SelectedIndex = 0 Then
                Return Entity.Enu.DiagnosticoDeMaquina.Parada
            ElseIf Me.ComboDiagnostico.SelectedIndex = 1 Then
                Return Entity.Enu.DiagnosticoDeMaquina.Observada
            ElseIf Me.ComboDiagnostico.SelectedIndex = 2 Then
                Return Entity.Enu.DiagnosticoDeMaquina.Normal
            End If
        End Get
    End Property

    Public ReadOnly Property PorObservacionCumplida() As Boolean
        Get
            ' Also requires the checkbox to be enabled, because it stays checked after the
            ' diagnosis is changed away from Observada and then must no longer count.
            Return Me.CB_PorObsCumplida.Checked And CB_PorObsCumplida.Enabled
        End Get
    End Property

    Public ReadOnly Property ObservacionCumplida() As Boolean
        Get
            Return Me.CB_ObsCumplida.Checked
        End Get
    End Property

    Public ReadOnly Property PorPrioridad() As Boolean
        Get
            Return Me.CB_PorPrioridad.Checked And CB_PorPrioridad.Enabled
        End Get
    End Property

    Public ReadOnly Property Prioridad() As Entity.Enu.Prioridad
        Get
            If Me.ComboPrioridad.SelectedIndex = 0 Then
                Return Entity.Enu.Prioridad.Baja
            ElseIf Me.ComboPrioridad.SelectedIndex = 1 Then
                Return Entity.Enu.Prioridad.Media
            ElseIf Me.ComboPrioridad.SelectedIndex = 2 Then
                Return Entity.Enu.Prioridad.Alta
            ElseIf Me.ComboPrioridad.SelectedIndex = 3 Then
                Return Entity.Enu.Prioridad.SinPrioridad
            End If
        End Get
    End Property

#End Region

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If CB_PorFecha.Checked Then
            ' Both dates are truncated to midnight, so a range that starts and ends on the same
            ' day is rejected. DialogResult stays unset, which keeps the dialog open for
            ' correction.
            If Me.FechaHasta <= Me.FechaDesde Then
                MsgService.ShowMsg("DiagnosticoPersonalizada1", 0)
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub FormMaquinaPersonalizada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from one month ago to today.
        Me.DTP_Desde.Value = Today.AddMonths(-1)
        Me.DTP_Hasta.Value = Today
        ' Setting the index raises SelectedIndexChanged, which sets the observation and priority
        ' controls to match Parada.
        ComboDiagnostico.SelectedIndex = 0
    End Sub

    Private Sub CB_PorFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_PorFecha.CheckedChanged
        GB_Fechas.Enabled = CB_PorFecha.Checked
        ' Accept is enabled only while at least one of the date or diagnosis filters is checked.
        B_Aceptar.Enabled = CB_PorFecha.Checked Or CB_Diagnostico.Checked
    End Sub

    Private Sub CB_Diagnostico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Diagnostico.CheckedChanged
        GB_Diagnostico.Enabled = CB_Diagnostico.Checked
        B_Aceptar.Enabled = CB_PorFecha.Checked Or CB_Diagnostico.Checked
    End Sub

    Private Sub ComboDiagnostico_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDiagnostico.SelectedIndexChanged
        ' The observation and priority filters apply only to index 1 (Observada), and each group
        ' box also needs its own checkbox to be checked.
        CB_PorObsCumplida.Enabled = ComboDiagnostico.SelectedIndex = 1
        GB_ObsCumplida.Enabled = (ComboDiagnostico.SelectedIndex = 1) And CB_PorObsCumplida.Checked

        CB_PorPrioridad.Enabled = ComboDiagnostico.SelectedIndex = 1
        GB_Prioridad.Enabled = (ComboDiagnostico.SelectedIndex = 1) And CB_PorPrioridad.Checked
    End Sub

    Private Sub CB_PorObsCumplida_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_PorObsCumplida.CheckedChanged
        GB_ObsCumplida.Enabled = CB_PorObsCumplida.Checked
    End Sub

    Private Sub CB_PorPrioridad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_PorPrioridad.CheckedChanged
        GB_Prioridad.Enabled = CB_PorPrioridad.Checked
    End Sub
End Class
