' Dialog that creates or edits a spectrum analysis (an Analisis of type Espectro) for a
' measurement point. Either constructor fills the private Analisis E, Load copies it into the
' controls, and accepting writes the controls back into E and then inserts it or updates it
' through AnalisisService. Several index-to-value tables (line count, maximum frequency, samples,
' sampling rate) depend on the item order of CB_Lineas and CB_Fmax, so they must stay aligned. Any
' change to a control recomputes the estimated acquisition time shown in L_Tiempo.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class FormEspectro

    ''' <summary>
    ''' Analysis being edited; in the edit constructor it is the result of Value.Clone, and callers
    ''' read it back through Espectro.
    ''' </summary>
    Private E As Analisis
    ''' <summary>
    ''' Chooses InsertAnalisis (True, point constructor) over UpdateAnalisis (False) when the user
    ''' accepts.
    ''' </summary>
    Private Nuevo As Boolean
    ''' <summary>
    ''' Checked in Load to disable every input and turn the dialog into a viewer.
    ''' </summary>
    Private SoloLectura As Boolean
    ''' <summary>
    ''' Edit constructor: GB_Variable is disabled, so the measured variable of an existing analysis
    ''' cannot be changed here.
    ''' </summary>
    Public Sub New(ByVal Value As Analisis, ByVal Sensor As Enu.Sensor, ByVal SoloLectura As Boolean)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        Try
            InitializeComponent()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' CB_Fmax must be filled before Load, because Load sets its SelectedIndex.
        CBFmaxLoad()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        GB_Variable.Enabled = False
        Me.SoloLectura = SoloLectura
        Nuevo = False
        E = CType(Value.Clone, Analisis)
    End Sub

    ''' <summary>
    ''' New-analysis constructor: defaults are 800 lines at 1200 Hz, which are index 3 in both
    ''' CB_Lineas and CB_Fmax, and 3000 is what GetFs returns for that index.
    ''' </summary>
    Public Sub New(ByVal Punto As Integer, ByVal Sensor As Enu.Sensor)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        Try
            InitializeComponent()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        CBFmaxLoad()
        Nuevo = True
        GB_Variable.Enabled = True
        E = New Analisis
        With E
            .Bandas = 0
            .CambioAlarma = 0
            .CambioPeligro = 0
            .Cantidad = 800
            .Estado = Enu.Estado.Normal
            .FrecuenciaMaxima = 1200
            .FrecuenciaMinima = 0
            .FrecuenciaMuestreo = 3000
            ' A single zero value as the initial mask.
            .Mascara = New Single() {0.0F}
            .Promedios = 1
            .Punto = Punto
            .Tipo = Enu.TipoDeAnalisis.Espectro
        End With
        ' With a proximity sensor the other radio buttons are disabled, so Desplazamiento is the
        ' only possible variable.
        If Sensor = Enu.Sensor.Proximidad Then
            'Si es proximidad es directamente desplazamiento
            E.Variable = Enu.Variable.Desplazamiento
            RB_Aceleracion.Enabled = False
            RB_Velocidad.Enabled = False
            RB_Envolvente.Enabled = False
        Else
            E.Variable = Enu.Variable.Velocidad
        End If
    End Sub

#Region "Configuración"

    Private Sub FormEspectro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An unlisted line count gives -1, which leaves CB_Lineas without a selection.
        CB_Lineas.SelectedIndex = LineasToIdx(Me.E.Cantidad)
        NB_Promedios.Value = Me.E.Promedios
        'Búsqueda de la variable en los controles
        RB_Aceleracion.Checked = False
        RB_Velocidad.Checked = False
        RB_Desplazamiento.Checked = False
        RB_Envolvente.Checked = False
        Select Case Me.E.Variable
            Case Enu.Variable.Aceleracion
                RB_Aceleracion.Checked = True
            Case Enu.Variable.Velocidad
                RB_Velocidad.Checked = True
            Case Enu.Variable.Desplazamiento
                RB_Desplazamiento.Checked = True
            Case Enu.Variable.Envolvente
                RB_Envolvente.Checked = True
        End Select

        ' FmaxToIndex returns 0 (10 kHz) for a frequency not in its table, because the function
        ' ends without a Return.
        CB_Fmax.SelectedIndex = FmaxToIndex(Me.E.FrecuenciaMaxima)
        ' Only the first Fmin entry is used; B_Aceptar always stores FrecuenciaMinima as 0.
        CB_Fmin.SelectedIndex = 0

        ' Called explicitly so the label matches the final selections even if no change event
        ' fired.
        SetTiempo()

        If SoloLectura Then
            RB_Aceleracion.Enabled = False
            RB_Velocidad.Enabled = False
            RB_Desplazamiento.Enabled = False
            RB_Envolvente.Enabled = False
            NB_Promedios.Enabled = False
            CB_Lineas.Enabled = False
            CB_Fmax.Enabled = False
            CB_Fmin.Enabled = False
            ' In read-only mode the Cancel button takes over the Accept caption and becomes the
            ' only way to close.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
            B_Alarmas.Text = MsgService.GetMsg("VerAlarmas")
        End If
    End Sub

    Public ReadOnly Property Espectro() As Analisis
        Get
            Return E
        End Get
    End Property

    ''' <summary>
    ''' Control values are copied into E before saving, so E holds the edited values even if the
    ''' save fails.
    ''' </summary>
    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        With Me.E
            .Promedios = NB_Promedios.Value
            .FrecuenciaMaxima = FmaxFromIndex(CB_Fmax.SelectedIndex)
            .FrecuenciaMinima = 0
            .Cantidad = LineasFromIdx(CB_Lineas.SelectedIndex)
            .Variable = GetVariable()
        End With
        If Nuevo Then
            Try
                AnalisisService.InsertAnalisis(Me.E)
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorInsertEspectroPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = DialogResult.Cancel
                Else
                    ' DialogResult.None keeps the form open, so the user can retry; No closes it
                    ' with Cancel.
                    Me.DialogResult = DialogResult.None
                End If
            End Try
        Else
            Try
                AnalisisService.UpdateAnalisis(Me.E)
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdateEspectroPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = DialogResult.Cancel
                Else
                    Me.DialogResult = DialogResult.None
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Item order defines the indices used by FmaxToIndex, FmaxFromIndex and GetFs; adding or
    ''' reordering entries means changing all three.
    ''' </summary>
    Private Sub CBFmaxLoad()
        CB_Fmax.Items.Add("10 kHz")
        CB_Fmax.Items.Add("5 kHz")
        ' ToString("F1") uses the current culture, so the decimal separator can be a comma.
        CB_Fmax.Items.Add((2.5).ToString("F1") + " kHz")
        CB_Fmax.Items.Add((1.2).ToString("F1") + " kHz")
        CB_Fmax.Items.Add("600 Hz")
        CB_Fmax.Items.Add("300 Hz")
        CB_Fmax.Items.Add("150 Hz")
        CB_Fmax.Items.Add("75 Hz")
        ' Shown as 37.5 Hz but stored as the integer 37 by FmaxFromIndex.
        CB_Fmax.Items.Add((37.5).ToString("F1") + " Hz")
    End Sub

    Private Function LineasToIdx(ByVal Lineas As Integer) As Integer
        Select Case Lineas
            Case 6400
                Return 0
            Case 3200
                Return 1
            Case 1600
                Return 2
            Case 800
                Return 3
            Case 400
                Return 4
        End Select
        Return -1
    End Function

    Private Function LineasFromIdx(ByVal Index As Integer) As Integer
        Select Case Index
            Case 0
                Return 6400
            Case 1
                Return 3200
            Case 2
                Return 1600
            Case 3
                Return 800
            Case 4
                Return 400
        End Select
        ' With no selection the stored line count is kept.
        Return Me.E.Cantidad
    End Function

    Private Function FmaxToIndex(ByVal Fmax As Integer) As Integer
        Select Case Fmax
            Case 10000
                Return 0
            Case 5000
                Return 1
            Case 2500
                Return 2
            Case 1200
                Return 3
            Case 600
                Return 4
            Case 300
                Return 5
            Case 150
                Return 6
            Case 75
                Return 7
            Case 37
                Return 8
        End Select
    End Function

    ''' <summary>
    ''' Index -1 (no selection) returns the Integer default 0.
    ''' </summary>
    Private Function FmaxFromIndex(ByVal Index As Integer) As Integer
        Select Case Index
            Case 0
                Return 10000
            Case 1
                Return 5000
            Case 2
                Return 2500
            Case 3
                Return 1200
            Case 4
                Return 600
            Case 5
                Return 300
            Case 6
                Return 150
            Case 7
                Return 75
            Case 8
                Return 37
        End Select
    End Function

    ''' <summary>
    ''' If no button is checked, the function returns the enum's zero value.
    ''' </summary>
    Private Function GetVariable() As Enu.Variable
        If RB_Aceleracion.Checked = True Then Return Enu.Variable.Aceleracion
        If RB_Velocidad.Checked = True Then Return Enu.Variable.Velocidad
        If RB_Desplazamiento.Checked = True Then Return Enu.Variable.Desplazamiento
        If RB_Envolvente.Checked = True Then Return Enu.Variable.Envolvente
    End Function

    Private Sub RB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_Desplazamiento.CheckedChanged, RB_Velocidad.CheckedChanged, RB_Envolvente.CheckedChanged, RB_Aceleracion.CheckedChanged
        SetTiempo()
    End Sub

    Private Sub NB_Promedios_ValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_Promedios.ValueChange
        SetTiempo()
    End Sub

    Private Sub CB_Fmin_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fmin.SelectionChangeCommitted
        SetTiempo()
    End Sub

    Private Sub CB_Fmax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fmax.SelectionChangeCommitted
        SetTiempo()
    End Sub

    Private Sub CB_Lineas_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Lineas.SelectionChangeCommitted
        SetTiempo()
    End Sub

    ''' <summary>
    ''' Estimated time = (0.75 + 0.25 × averages) × samples / sampling rate; e.g. 800 lines (1600
    ''' samples), 1.2 kHz (3000 Hz) and 4 averages give 1.75 × 1600 / 3000 ≈ 0.93, shown as "0.93s".
    ''' </summary>
    Private Function SetTiempo()
        Dim i As Decimal = ((3 / 4) + (1 / 4) * NB_Promedios.Value) * GetMuestras() / GetFs()
        L_Tiempo.Text = Math.Round(i, 2).ToString + "s"
    End Function

    ''' <summary>
    ''' Samples are twice the line count (6400 lines → 12800); index 4 and no selection both fall to
    ''' 800.
    ''' </summary>
    Private Function GetMuestras() As Integer
        Select Case CB_Lineas.SelectedIndex
            Case 0
                Return 12800
            Case 1
                Return 6400
            Case 2
                Return 3200
            Case 3
                Return 1600
            Case Else
                Return 800
        End Select
    End Function

    ''' <summary>
    ''' Sampling rate for each CB_Fmax index; 24000 for 10 kHz down to 93.75 for 37.5 Hz, with no
    ''' selection treated like the last entry.
    ''' </summary>
    Private Function GetFs() As Single

        Select Case CB_Fmax.SelectedIndex
            Case 0
                Return 24000
            Case 1
                Return 12000
            Case 2
                Return 6000
            Case 3
                Return 3000
            Case 4
                Return 1500
            Case 5
                Return 750
            Case 6
                Return 375
            Case 7
                Return 187.5
            Case Else
                Return 93.75
        End Select
    End Function

    Private Sub B_Alarmas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Alarmas.Click
        ' The mask editor gets a clone carrying the current, unsaved control values, so E itself
        ' is not changed by opening it.
        Dim EAux As Analisis = CType(Me.E.Clone, Analisis)
        With EAux
            .Promedios = NB_Promedios.Value
            .FrecuenciaMaxima = FmaxFromIndex(CB_Fmax.SelectedIndex)
            .FrecuenciaMinima = 0
            .Cantidad = LineasFromIdx(CB_Lineas.SelectedIndex)
            .Variable = GetVariable()
        End With
        Dim f As New FormMascarasConfig(EAux, SoloLectura)
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the masks are taken from the editor; the other settings in EAux are discarded.
            Me.E.Mascara = f.GetMascaras()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        f.Dispose()
    End Sub

#End Region

End Class
