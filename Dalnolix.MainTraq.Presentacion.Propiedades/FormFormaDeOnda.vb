' A Windows Forms dialog that edits one waveform analysis: it picks the measured variable, sample
' count and sampling frequency, shows the resulting capture time, and saves through
' AnalisisService. One constructor prepares an existing analysis for editing and the other builds
' a new one with defaults for a measurement point. Load pushes the record's values into the radio
' buttons and combo boxes through index-mapping functions, and Aceptar reads them back before
' inserting or updating. The index tables must match the order of the combo items. The caller
' reads the saved record through FormaDeOnda.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class FormFormaDeOnda

    ''' <summary>
    ''' Working record bound to the controls. In edit mode it is the value returned by Value.Clone,
    ''' so Aceptar writes into that object and not into the argument.
    ''' </summary>
    Private A As Analisis
    ''' <summary>
    ''' Chooses InsertAnalisis (True) or UpdateAnalisis (False) in B_Aceptar_Click.
    ''' </summary>
    Private Nueva As Boolean
    Private SoloLectura As Boolean

#Region "Constructores"

    ''' <summary>
    ''' Edit mode: GB_Variable is disabled so the stored variable cannot be changed.
    ''' </summary>
    Public Sub New(ByVal Value As Analisis, ByVal Sensor As Enu.Sensor, ByVal SoloLectura As Boolean)
        Me.InitializeComponent()
        ' CB_Fs items must exist before Load assigns CB_Fs.SelectedIndex.
        Me.CBFsLoad()
        Me.GB_Variable.Enabled = False
        Nueva = False
        Me.SoloLectura = SoloLectura
        A = CType(Value.Clone, Analisis)
    End Sub

    ''' <summary>
    ''' New mode defaults to 2000 samples at 3000 Hz, which SetTiempo shows as 0.67s.
    ''' </summary>
    Public Sub New(ByVal Punto As Integer, ByVal Sensor As Enu.Sensor)
        Me.InitializeComponent()
        Me.CBFsLoad()
        Nueva = True
        Me.GB_Variable.Enabled = True
        A = New Analisis
        With A
            .Bandas = 0
            .CambioAlarma = 0
            .CambioPeligro = 0
            .Cantidad = 2000
            .Estado = Enu.Estado.Normal
            .FrecuenciaMaxima = 1200
            .FrecuenciaMinima = 0
            .FrecuenciaMuestreo = 3000
            .Mascara = New Single() {0}
            .Promedios = 1
            .Punto = Punto
            .Tipo = Enu.TipoDeAnalisis.FormaDeOnda
        End With
        ' A proximity sensor only allows displacement.
        If Sensor = Enu.Sensor.Proximidad Then
            Me.A.Variable = Enu.Variable.Desplazamiento
            Me.RB_Aceleracion.Enabled = False
            Me.RB_Velocidad.Enabled = False
            Me.RB_Envolvente.Enabled = False
        Else
            Me.A.Variable = Enu.Variable.Velocidad
        End If
    End Sub

#End Region

#Region "Metodos Load"

    Private Sub FormFormaDeOnda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.RB_Aceleracion.Checked = False
        Me.RB_Velocidad.Checked = False
        Me.RB_Desplazamiento.Checked = False
        Me.RB_Envolvente.Checked = False
        ' Exactly one radio button ends up checked when Variable matches a case; otherwise all
        ' stay cleared.
        Select Case A.Variable
            Case Enu.Variable.Aceleracion
                Me.RB_Aceleracion.Checked = True
            Case Enu.Variable.Velocidad
                Me.RB_Velocidad.Checked = True
            Case Enu.Variable.Desplazamiento
                Me.RB_Desplazamiento.Checked = True
            Case Enu.Variable.Envolvente
                Me.RB_Envolvente.Checked = True
        End Select
        ' A count outside the five listed values maps to -1, which leaves CB_Muestras with no
        ' selection.
        Me.CB_Muestras.SelectedIndex = Me.MuestrasToIdx(Me.A.Cantidad)
        ' FsToIndex has no Case Else, so an unlisted frequency returns the Integer default 0 and
        ' selects 24 kHz.
        Me.CB_Fs.SelectedIndex = Me.FsToIndex(Me.A.FrecuenciaMuestreo)
        ' Runs only after both combos are set, because it reads both selections.
        Me.SetTiempo()
        ' Read-only mode locks every input and leaves Cancel as the only button, relabelled with
        ' Aceptar's caption.
        If Me.SoloLectura = True Then
            Me.RB_Aceleracion.Enabled = False
            Me.RB_Velocidad.Enabled = False
            Me.RB_Desplazamiento.Enabled = False
            Me.RB_Envolvente.Enabled = False
            Me.CB_Muestras.Enabled = False
            Me.CB_Fs.Enabled = False
            Me.B_Cancelar.Text = Me.B_Aceptar.Text
            Me.B_Aceptar.Visible = False
        End If
    End Sub

#End Region

#Region "Metodos de iteraccion - Propiedad"

    ''' <summary>
    ''' Copies the selections into A, then saves it. On a failed save, the user's No answer closes
    ''' with Cancel. Any other answer sets DialogResult to None, which keeps the modal dialog open
    ''' for a retry.
    ''' </summary>
    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        With A
            .Cantidad = Me.MuestrasFromIdx(Me.CB_Muestras.SelectedIndex)
            .FrecuenciaMuestreo = Me.FsFromIndex(Me.CB_Fs.SelectedIndex)
            .Variable = Me.GetVariable()
        End With
        If Me.Nueva = True Then
            Try
                AnalisisService.InsertAnalisis(A)
                Me.DialogResult = DialogResult.OK
            Catch exInsert As Exception
                Select Case MsgService.ShowMsg("ErrorInsertFdoPregContinuar", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation)
                    Case MsgBoxResult.No
                        Me.DialogResult = DialogResult.Cancel
                    Case Else
                        Me.DialogResult = DialogResult.None
                End Select
            End Try
        Else
            Try
                AnalisisService.UpdateAnalisis(A)
                Me.DialogResult = DialogResult.OK
            Catch exUpdate As Exception
                Select Case MsgService.ShowMsg("ErrorUpdateFdoPregContinuar", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation)
                    Case MsgBoxResult.No
                        Me.DialogResult = DialogResult.Cancel
                    Case Else
                        Me.DialogResult = DialogResult.None
                End Select
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Valid to read after the dialog closes with OK; in edit mode it is the clone, not the object
    ''' passed in.
    ''' </summary>
    Public ReadOnly Property FormaDeOnda() As Analisis
        Get
            Return Me.A
        End Get
    End Property

    ''' <summary>
    ''' Item positions 0 to 8 are the indices used by FsToIndex, FsFromIndex and GetFs; each rate
    ''' halves the previous one.
    ''' </summary>
    Private Sub CBFsLoad()
        Me.CB_Fs.Items.Add("24 kHz")
        Me.CB_Fs.Items.Add("12 kHz")
        Me.CB_Fs.Items.Add("6 kHz")
        Me.CB_Fs.Items.Add("3 kHz")
        ' ToString("F1") uses the current culture, so the decimal separator follows regional
        ' settings.
        Me.CB_Fs.Items.Add((1.5).ToString("F1") & " kHz")
        Me.CB_Fs.Items.Add("750 Hz")
        Me.CB_Fs.Items.Add("375 Hz")
        Me.CB_Fs.Items.Add((187.5).ToString("F1") & " Hz")
        Me.CB_Fs.Items.Add((93.75).ToString("F2") & " Hz")
    End Sub

    Private Function MuestrasToIdx(ByVal Muestras As Integer) As Integer
        Select Case Muestras
            Case 16000
                Return 0
            Case 8000
                Return 1
            Case 4000
                Return 2
            Case 2000
                Return 3
            Case 1000
                Return 4
            Case Else
                Return -1
        End Select
    End Function

    Private Function MuestrasFromIdx(ByVal Index As Integer) As Integer
        Select Case Index
            Case 0
                Return 16000
            Case 1
                Return 8000
            Case 2
                Return 4000
            Case 3
                Return 2000
            Case 4
                Return 1000
        End Select
    End Function

    ''' <summary>
    ''' The fractional rates are stored as the integers 187 and 93, so the 187.5 Hz and 93.75 Hz
    ''' items round-trip through these truncated values.
    ''' </summary>
    Private Function FsToIndex(ByVal Fs As Integer) As Integer
        Select Case Fs
            Case 24000
                Return 0
            Case 12000
                Return 1
            Case 6000
                Return 2
            Case 3000
                Return 3
            Case 1500
                Return 4
            Case 750
                Return 5
            Case 375
                Return 6
            Case 187
                Return 7
            Case 93
                Return 8
        End Select
    End Function

    Private Function FsFromIndex(ByVal Index As Integer) As Integer
        Select Case Index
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
                Return 187
            Case 8
                Return 93
        End Select
    End Function

    ''' <summary>
    ''' Same table as MuestrasFromIdx, applied to the live selection; index -1 matches no case and
    ''' returns 0.
    ''' </summary>
    Private Function GetMuestras() As Integer
        Select Case Me.CB_Muestras.SelectedIndex
            Case 0
                Return 16000
            Case 1
                Return 8000
            Case 2
                Return 4000
            Case 3
                Return 2000
            Case 4
                Return 1000
        End Select
    End Function

    ''' <summary>
    ''' Unlike FsFromIndex, this returns the exact fractional rates for the time display. Any
    ''' unmatched index, including -1, gives 93.75, so it never returns zero.
    ''' </summary>
    Private Function GetFs() As Single
        Select Case Me.CB_Fs.SelectedIndex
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

    ''' <summary>
    ''' If no radio button is checked, the function returns the enum's default value.
    ''' </summary>
    Private Function GetVariable() As Enu.Variable
        If Me.RB_Aceleracion.Checked Then
            Return Enu.Variable.Aceleracion
        ElseIf Me.RB_Velocidad.Checked Then
            Return Enu.Variable.Velocidad
        ElseIf Me.RB_Desplazamiento.Checked Then
            Return Enu.Variable.Desplazamiento
        ElseIf Me.RB_Envolvente.Checked Then
            Return Enu.Variable.Envolvente
        End If
    End Function

#End Region

    ''' <summary>
    ''' Committing a new choice in either combo refreshes the capture time.
    ''' </summary>
    Private Sub CB_Fs_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fs.SelectionChangeCommitted
        Me.SetTiempo()
    End Sub

    Private Sub CB_Muestras_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Muestras.SelectionChangeCommitted
        Me.SetTiempo()
    End Sub

    ''' <summary>
    ''' Capture time is samples divided by sampling rate. For example, 16000 / 93.75 gives 170.67s
    ''' and 1000 / 24000 gives 0.04s.
    ''' </summary>
    Private Function SetTiempo()
        Dim Delta As Decimal
        Delta = Me.GetMuestras() / Me.GetFs()
        Me.L_Tiempo.Text = Math.Round(Delta, 2).ToString & "s"
    End Function

End Class
