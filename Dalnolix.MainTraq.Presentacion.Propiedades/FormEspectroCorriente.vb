''' <summary>
''' A Windows Forms dialog that creates or edits a current-spectrum analysis. The first constructor
''' edits the clone of an existing analysis, optionally read-only. The second builds a new one with
''' default values for a given point. On load, the stored line count, averages and maximum frequency
''' are mapped to combo indices, and the estimated acquisition time is shown. That time is
''' recomputed whenever those controls change. On accept, the control values are written back into
''' the working analysis, which is then inserted or updated through AnalisisService. The alarm
''' button opens FormMascarasConfig on a preview copy and keeps only the masks it returns.
''' </summary>
Public Class FormEspectroCorriente

    ''' <summary>
    ''' Working analysis that the controls edit and that Espectro returns; it is not passed to the
    ''' service until Aceptar is clicked.
    ''' </summary>
    Private E As Dalnolix.MainTraq.Entity.Analisis
    ''' <summary>
    ''' Chooses InsertAnalisis over UpdateAnalisis in B_Aceptar_Click.
    ''' </summary>
    Private Nuevo As Boolean
    ''' <summary>
    ''' Disables the inputs on load and is passed on to the mask dialog.
    ''' </summary>
    Private SoloLectura As Boolean

    Public Sub New(ByVal Value As Dalnolix.Maintraq.Entity.Analisis, ByVal SoloLectura As Boolean)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        CBFmaxLoad()
        ' The variable group is locked when editing and enabled only for a new analysis.
        GB_Variable.Enabled = False

        Me.SoloLectura = SoloLectura
        Nuevo = False
        E = Value.Clone

    End Sub

    Public Sub New(ByVal Punto As Integer)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        CBFmaxLoad()
        Nuevo = True
        GB_Variable.Enabled = True

        ' Default values map to combo indices 3 for 800 lines and 0 for 10000 Hz, so the form
        ' opens on 800 lines and 10 kHz.
        E = New Dalnolix.MainTraq.Entity.Analisis() _
        With {.Bandas = 0, _
              .CambioAlarma = 0, _
              .CambioPeligro = 0, _
              .Cantidad = 800, _
              .Estado = Entity.Enu.Estado.Normal, _
              .FrecuenciaMaxima = 10000, _
              .FrecuenciaMinima = 0, _
              .FrecuenciaMuestreo = 24000, _
              .Mascara = New Single() {0}, _
              .Promedios = 1, _
              .Punto = Punto, _
              .Tipo = 0, _
              .Referencia = Nothing}
        E.Variable = Entity.Enu.Variable.Corriente
    End Sub

#Region "Eventos"

    Private Sub FormEspectro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A line count outside the table gives -1, leaving no selection; LineasFromIdx then keeps
        ' the stored count on save.
        CB_Lineas.SelectedIndex = LineasToIdx(Me.E.Cantidad)
        NB_Promedios.Value = Me.E.Promedios
        RB_Corriente.Checked = True
        'Fmax
        CB_Fmax.SelectedIndex = FmaxToIndex(Me.E.FrecuenciaMaxima)
        CB_Fmin.SelectedIndex = 0

        'Ajusta tiempo
        SetTiempo()

        If SoloLectura Then
            NB_Promedios.Enabled = False
            CB_Lineas.Enabled = False
            CB_Fmax.Enabled = False
            CB_Fmin.Enabled = False
            ' In read-only mode the cancel button becomes the only way to close the form and takes
            ' the accept button's caption.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
            B_Alarmas.Text = MsgService.GetMsg("VerAlarmas")
        End If

    End Sub

    Public ReadOnly Property Espectro() As Dalnolix.Maintraq.Entity.Analisis
        Get
            ' After a successful OK this holds the values that were saved.
            Return E
        End Get
    End Property

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        ' Controls are copied into the working analysis before the service call, so a failed call
        ' still leaves them applied.
        With Me.E

            .Promedios = CInt(NB_Promedios.Value)
            .FrecuenciaMaxima = FmaxFromIndex(CB_Fmax.SelectedIndex)
            ' Minimum frequency is always saved as 0 and the variable as Corriente, whatever was
            ' stored before.
            .FrecuenciaMinima = 0
            .Cantidad = LineasFromIdx(CB_Lineas.SelectedIndex)
            .Variable = Entity.Enu.Variable.Corriente

        End With

        'Insert
        If Nuevo Then
            ' On failure the user chooses: No closes the form with Cancel, while Yes sets None so
            ' the form stays open for a retry.
            Try
                Dalnolix.MainTraq.Service.AnalisisService.InsertAnalisis(Me.E)
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorInsertEspectroPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = DialogResult.Cancel
                Else
                    Me.DialogResult = DialogResult.None
                End If
            End Try
            ' Without this exit an inserted analysis would also fall through to the update.
            Exit Sub
        End If

        'Update
        Try
            Dalnolix.MainTraq.Service.AnalisisService.UpdateAnalisis(Me.E)
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            If MsgService.ShowMsg("ErrorUpdateEspectroPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                Me.DialogResult = DialogResult.Cancel
            Else
                Me.DialogResult = DialogResult.None
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Item order defines the index used by FmaxFromIndex, FmaxToIndex and GetFs, so all four must
    ''' change together.
    ''' </summary>
    Private Sub CBFmaxLoad()
        CB_Fmax.Items.Add("10 kHz")
        CB_Fmax.Items.Add("5 kHz")
        ' The F1 format uses the current culture, so the decimal separator follows the locale.
        CB_Fmax.Items.Add(CDbl(2.5).ToString("F1") & " kHz")
        CB_Fmax.Items.Add(CDbl(1.2).ToString("F1") & " kHz")
        CB_Fmax.Items.Add("600 Hz")
        CB_Fmax.Items.Add("300 Hz")
        CB_Fmax.Items.Add("150 Hz")
        CB_Fmax.Items.Add("75 Hz")
        CB_Fmax.Items.Add(CDbl(37.5).ToString("F1") & " Hz")
    End Sub

    ''' <summary>
    ''' Indices 0 to 4 go from 6400 down to 400 lines and must match LineasFromIdx and GetMuestras.
    ''' </summary>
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
            Case Else
                Return -1
        End Select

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

    ''' <summary>
    ''' Inverse of FmaxFromIndex; index 8 is shown as 37.5 Hz and stored as 37.
    ''' </summary>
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
    ''' Any change in the averages updates the time estimate.
    ''' </summary>
    Private Sub CB_Promedios_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_Promedios.ValueChange
        SetTiempo()
    End Sub

    Private Sub CB_Fmax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fmax.SelectionChangeCommitted
        SetTiempo()
    End Sub

    Private Sub CB_Lineas_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Lineas.SelectionChangeCommitted
        SetTiempo()
    End Sub

    Private Function SetTiempo()

        Dim T As Decimal
        ' For example, 1 average, 800 lines (index 3, 1600 samples) and 10 kHz (index 0, Fs 24000)
        ' give (0.75 + 0.25) * 1600 / 24000 = 0.0667, shown as "0.07s".
        T = CDec((0.75 + 0.25 * CType(NB_Promedios.Value, Double)) * GetMuestras() / GetFs)
        L_Tiempo.Text = System.Math.Round(T, 2).ToString & "s"

    End Function

    Private Function GetMuestras() As Integer

        ' The sample count is twice the line count; no selection (-1) falls to 800.
        Select Case CB_Lineas.SelectedIndex
            Case 0 : Return 12800
            Case 1 : Return 6400
            Case 2 : Return 3200
            Case 3 : Return 1600
            Case Else : Return 800
        End Select

    End Function

    Private Function GetFs() As Single

        ' The sample rate depends on the Fmax index; Case Else covers index 8 and an empty
        ' selection.
        Select Case CB_Fmax.SelectedIndex
            Case 0 : Return 24000
            Case 1 : Return 12000
            Case 2 : Return 6000
            Case 3 : Return 3000
            Case 4 : Return 1500
            Case 5 : Return 750
            Case 6 : Return 375
            Case 7 : Return 187.5
            Case Else : Return 93.75
        End Select

    End Function

    Private Sub B_Alarmas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Alarmas.Click

        Dim Pre_E As Dalnolix.MainTraq.Entity.Analisis
        Dim F As FormMascarasConfig
        ' The preview copy gets the unsaved control values, so the mask editor sees the current
        ' settings while the working analysis stays unchanged.
        Pre_E = Me.E.Clone

        With Pre_E

            .Promedios = CInt(NB_Promedios.Value)
            .FrecuenciaMaxima = FmaxFromIndex(CB_Fmax.SelectedIndex)
            .FrecuenciaMinima = 0
            .Cantidad = LineasFromIdx(CB_Lineas.SelectedIndex)
            .Variable = Entity.Enu.Variable.Corriente

        End With

        F = New FormMascarasConfig(Pre_E, SoloLectura)
        If F.ShowDialog = DialogResult.OK Then
            ' Only the masks are taken back; the other edits are applied only by Aceptar.
            Me.E.Mascara = F.GetMascaras
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        F.Dispose()

    End Sub

#End Region

End Class
