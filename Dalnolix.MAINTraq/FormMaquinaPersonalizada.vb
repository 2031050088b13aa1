' Collects optional filter criteria for a machine listing: a date range, a state and a diagnosis,
' each switched on by its own check box. Load seeds the pickers and combo selections. The three
' CheckedChanged handlers enable each criterion's group box and keep the accept button enabled
' only while at least one filter is on. The accept handler validates the date range before closing
' with OK, after which the caller reads the Por flags and the matching value properties.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.MainTraq.Service.GTService
Imports Dalnolix.MainTraq.Entity.Mantenimiento
Imports Dalnolix.MainTraq.Service

Friend Class FormMaquinaPersonalizada

#Region " Propiedades "

    Public ReadOnly Property PorFecha() As Boolean
        Get
            Return CB_PorFecha.Checked
        End Get
    End Property

    ''' <summary>
    ''' Truncates the picker value to midnight, so comparisons with FechaHasta ignore the time of
    ''' day; 5 March 14:30 becomes 5 March 00:00.
    ''' </summary>
    Public ReadOnly Property FechaDesde() As Date
        Get
            Dim d2 As Date = DTP_Desde.Value
            Dim d1 As New Date(d2.Year, d2.Month, d2.Day, 0, 0, 0)
            Return d1
        End Get
    End Property

    Public ReadOnly Property FechaHasta() As Date
        Get
            Dim d2 As Date = DTP_Hasta.Value
            Dim d1 As New Date(d2.Year, d2.Month, d2.Day, 0, 0, 0)
            Return d1
        End Get
    End Property

    Public ReadOnly Property PorEstado() As Boolean
        Get
            Return CB_Estado.Checked
        End Get
    End Property

    ''' <summary>
    ''' Maps the combo position to the enum by index, so the result depends on the combo items being
    ''' ordered Normal, Alarma, Peligro.
    ''' </summary>
    Public ReadOnly Property Estado() As Enu.Estado
        Get
            If ComboEstado.SelectedIndex = 0 Then
                Return Enu.Estado.Normal
            ElseIf ComboEstado.SelectedIndex = 1 Then
                Return Enu.Estado.Alarma
            ElseIf ComboEstado.SelectedIndex = 2 Then
                Return Enu.Estado.Peligro
            End If
        End Get
    End Property

    Public ReadOnly Property PorDiagnostico() As Boolean
        Get
            Return CB_Diagnostico.Checked
        End Get
    End Property

    ''' <summary>
    ''' Index mapping again, relying on the combo items being ordered Parada, Normal, Observada,
    ''' SinDiagnosticar.
    ''' </summary>
    Public ReadOnly Property Diagnostico() As Enu.DiagnosticoDeMaquina
        Get
            If ComboDiagnostico.SelectedIndex = 0 Then
                Return Enu.DiagnosticoDeMaquina.Parada
            ElseIf ComboDiagnostico.SelectedIndex = 1 Then
                Return Enu.DiagnosticoDeMaquina.Normal
            ElseIf ComboDiagnostico.SelectedIndex = 2 Then
                Return Enu.DiagnosticoDeMaquina.Observada
            ElseIf ComboDiagnostico.SelectedIndex = 3 Then
                Return Enu.DiagnosticoDeMaquina.SinDiagnosticar
            End If
        End Get
    End Property

#End Region

#Region " Controles "

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        If CB_PorFecha.Checked Then
            ' Both dates are truncated to midnight, so choosing the same day for both gives equal
            ' values and is rejected; the end must fall at least one day after the start.
            If FechaHasta <= FechaDesde Then
                MsgService.ShowMsg("MaquinaPersonalizada1", 0)
                ' None keeps the dialog open after the message so the user can correct the dates.
                Me.DialogResult = Windows.Forms.DialogResult.None
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

#End Region

    Private Sub FormMaquinaPersonalizada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Defaults the range to the month ending today and selects each combo's first item, so
        ' Estado and Diagnostico map to a value from the start.
        DTP_Desde.Value = Today.AddMonths(-1)
        DTP_Hasta.Value = Today
        ComboDiagnostico.SelectedIndex = 0
        ComboEstado.SelectedIndex = 0

    End Sub

    Private Sub CB_PorFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_PorFecha.CheckedChanged

        GB_Fechas.Enabled = CB_PorFecha.Checked
        ' Each of the three handlers recomputes this same expression, so accept is enabled exactly
        ' when at least one filter is checked.
        B_Aceptar.Enabled = CB_PorFecha.Checked Or CB_Estado.Checked Or CB_Diagnostico.Checked

    End Sub

    Private Sub CB_Estado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Estado.CheckedChanged

        GB_Estado.Enabled = CB_Estado.Checked
        B_Aceptar.Enabled = CB_PorFecha.Checked Or CB_Estado.Checked Or CB_Diagnostico.Checked

    End Sub

    Private Sub CB_Diagnostico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Diagnostico.CheckedChanged

        GB_Diagnostico.Enabled = CB_Diagnostico.Checked
        B_Aceptar.Enabled = CB_PorFecha.Checked Or CB_Estado.Checked Or CB_Diagnostico.Checked

    End Sub
End Class
