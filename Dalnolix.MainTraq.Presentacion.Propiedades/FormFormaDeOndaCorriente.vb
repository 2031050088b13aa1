' Provides a dialog for creating or editing a waveform analysis whose variable is current,
' choosing only its sample count and sampling rate. Both constructors fill the combo boxes first,
' then either copy an existing Analisis or build a new one with defaults. On load, the stored
' values are mapped to combo indices and the capture time is shown. On accept, the choices are
' mapped back and the object is inserted or updated through AnalisisService. The caller reads the
' result from FormaDeOnda.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class FormFormaDeOndaCorriente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Working copy that every edit goes to. The caller only sees it through FormaDeOnda.
    ''' </summary>
    Dim A As Analisis
    Dim Nueva As Boolean
    Dim SoloLectura As Boolean

    ''' <summary>
    ''' Edit mode: Nueva is False, so accepting calls UpdateAnalisis. When SoloLectura is True, the
    ''' load handler locks the controls.
    ''' </summary>
    Public Sub New(ByVal Value As Analisis, ByVal SoloLectura As Boolean)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de llamar a InitializeComponent()
        CBFsLoad()
        Me.GB_Variable.Enabled = False
        Me.Nueva = False
        Me.SoloLectura = SoloLectura
        ' Clono el onjeto Analisis para no modificar el original.
        Me.A = Value.Clone
    End Sub

    ''' <summary>
    ''' Create mode: Nueva is True, so accepting calls InsertAnalisis. The defaults of 2000 samples
    ''' at 3000 Hz match combo entries 3 and 3, which gives a shown time of 0.67s.
    ''' </summary>
    Public Sub New(ByVal Punto As Integer)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de llamar a InitializeComponent()
        CBFsLoad()
        Nueva = True
        Me.GB_Variable.Enabled = True

        'Valores default de un Analisis simple.
        A = New Analisis
        With A
            .Bandas = 0
            .CambioAlarma = 0
            .CambioPeligro = 0
            .Cantidad = 2000
            .Estado = Enu.Estado.NoDefinido
            .FrecuenciaMaxima = 1200
            .FrecuenciaMinima = 0
            .FrecuenciaMuestreo = 3000
            .Mascara = New Single() {0}
            .Promedios = 1
            .Punto = Punto
            .Tipo = 1
        End With
    End Sub

    Public ReadOnly Property FormaDeOnda() As Analisis
        Get
            Return A
        End Get
    End Property


    Private Sub FormFormaDeOnda_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.RB_Corriente.Checked = True

        ' MuestrasToIdx returns -1 for an unlisted count, which leaves the combo with no
        ' selection.
        Me.CB_Muestras.SelectedIndex = MuestrasToIdx(Me.A.Cantidad)
        ' FsToIndex has no fallback case, so an unlisted rate returns Integer's default of 0 and
        ' selects the 24 kHz entry.
        Me.CB_Fs.SelectedIndex = FsToIndex(Me.A.FrecuenciaMuestreo)

        Me.SetTiempo()

        ' In read-only mode the accept button is hidden and the cancel button takes its caption,
        ' so closing never saves.
        If Me.SoloLectura Then
            Me.CB_Muestras.Enabled = False
            Me.CB_Fs.Enabled = False
            Me.B_Cancelar.Text = Me.B_Aceptar.Text
            Me.B_Aceptar.Visible = False
        End If


    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        With A
            .Cantidad = Me.MuestrasFromIdx(Me.CB_Muestras.SelectedIndex)
            .FrecuenciaMuestreo = Me.FsFromIndex(Me.CB_Fs.SelectedIndex)
            ' The variable is always forced to current, whatever the analysis held before.
            .Variable = Enu.Variable.Corriente
        End With

        If Me.Nueva Then
            Try
                AnalisisService.InsertAnalisis(A)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                ' Answering No closes the dialog as cancelled. Answering Yes falls through to the
                ' end of the method, where the form is kept open for another try.
                If MsgService.ShowMsg("ErrorInsertFdoPregContinuar", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        Else
            Try
                AnalisisService.UpdateAnalisis(A)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdateFdoPregContinuar", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        End If
        ' Resetting DialogResult to None stops the accept button from closing the form after a
        ' failed save that the user chose to retry.
        Me.DialogResult = Windows.Forms.DialogResult.None
    End Sub

    ''' <summary>
    ''' The item order is what the index-mapping functions rely on. Index 0 is the fastest rate and
    ''' index 8 is the slowest.
    ''' </summary>
    Private Sub CBFsLoad()
        Me.CB_Fs.Items.Add("24 kHz")
        Me.CB_Fs.Items.Add("12 kHz")
        Me.CB_Fs.Items.Add("6 kHz")
        Me.CB_Fs.Items.Add("3 kHz")
        ' These rates are formatted with the current culture, so their decimal separator follows
        ' the machine's locale.
        Me.CB_Fs.Items.Add("" & (1.5).ToString("F1") & " kHz")
        Me.CB_Fs.Items.Add("750 Hz")
        Me.CB_Fs.Items.Add("375 Hz")
        Me.CB_Fs.Items.Add("" & 187.5.ToString("F1") & " Hz")
        Me.CB_Fs.Items.Add("" & 93.75.ToString("F2") & " Hz")
    End Sub

    Private Function MuestrasToIdx(ByVal Muestras As Integer) As Integer
        Select Case Muestras
            Case 16000 : Return 0
            Case 8000 : Return 1
            Case 4000 : Return 2
            Case 2000 : Return 3
            Case 1000 : Return 4
            Case Else
                Return -1
        End Select
    End Function

    Private Function MuestrasFromIdx(ByVal Index As Integer) As Integer
        Select Case Index
            Case 0 : Return 16000
            Case 1 : Return 8000
            Case 2 : Return 4000
            Case 3 : Return 2000
            Case 4 : Return 1000
        End Select
    End Function

    Private Function FsToIndex(ByVal Fs As Integer) As Integer
        Select Case Fs
            Case 24000 : Return 0
            Case 12000 : Return 1
            Case 6000 : Return 2
            Case 3000 : Return 3
            Case 1500 : Return 4
            Case 750 : Return 5
            Case 375 : Return 6
            Case 187 : Return 7
            Case 93 : Return 8
        End Select
    End Function

    ''' <summary>
    ''' The stored rate is an Integer, so 187.5 Hz and 93.75 Hz are kept as 187 and 93. FsToIndex
    ''' maps those truncated values back.
    ''' </summary>
    Private Function FsFromIndex(ByVal Index As Integer) As Integer
        Select Case Index
            Case 0 : Return 24000
            Case 1 : Return 12000
            Case 2 : Return 6000
            Case 3 : Return 3000
            Case 4 : Return 1500
            Case 5 : Return 750
            Case 6 : Return 375
            Case 7 : Return 187
            Case 8 : Return 93
        End Select
    End Function

    ''' <summary>
    ''' Reads the current selection directly. An unselected combo falls through and returns 0.
    ''' </summary>
    Private Function GetMuestras() As Integer
        Select Case Me.CB_Muestras.SelectedIndex
            Case 0 : Return 16000
            Case 1 : Return 8000
            Case 2 : Return 4000
            Case 3 : Return 2000
            Case 4 : Return 1000
        End Select
    End Function

    ''' <summary>
    ''' Returns the exact fractional rate used for the time display. Any index other than 0 to 7,
    ''' including -1, yields 93.75.
    ''' </summary>
    Private Function GetFs() As Single
        Select Case Me.CB_Fs.SelectedIndex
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


    Private Sub CB_Fs_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fs.SelectionChangeCommitted
        Me.SetTiempo()
    End Sub

    Private Sub CB_Muestras_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Muestras.SelectionChangeCommitted
        Me.SetTiempo()
    End Sub

    Private Function SetTiempo()
        Dim T As Decimal
        ' Duration is the number of samples divided by the sampling rate. For example, 16000
        ' samples at 93.75 Hz gives 170.67s, and 1000 samples at 24 kHz gives 0.04s.
        T = Me.GetMuestras() / Me.GetFs()
        Me.L_Tiempo.Text = Math.Round(T, 2).ToString & "s"
    End Function
End Class
