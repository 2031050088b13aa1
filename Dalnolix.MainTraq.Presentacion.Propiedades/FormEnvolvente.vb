''' <summary>
''' Dialog for editing an envelope filter's band-pass limits and impact duration, either by choosing
''' one of four fixed presets or by entering custom values. The caller assigns Filtro, which stores
''' the object and checks the matching radio button. That check raises the button's CheckedChanged
''' handler, which applies the preset to the object and copies its values into the numeric boxes. On
''' accept, the minimum is checked against the maximum. Reading Filtro then writes the boxes back
''' into that same object and returns it.
''' </summary>
Public Class FormEnvolvente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SoloLectura is only stored here, because the controls are locked later in the Load handler.
    ''' </summary>
    Public Sub New(ByVal SoloLectura As Boolean)

        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        Me.SoloLectura = SoloLectura

    End Sub

    'Generales al formulario
    Private SoloLectura As Boolean
    ''' <summary>
    ''' Shared by the Filtro property and every radio-button handler. Assign it through Filtro
    ''' before any preset button becomes checked, because each handler calls methods on it.
    ''' </summary>
    Private Fe As FiltroEnvolvente

    Public Property Filtro() As FormEnvolvente.FiltroEnvolvente
        Get
            With Fe
                ' The box values are narrowed with CShort and CByte. A frequency above 32767 or a
                ' duration above 255 makes these conversions throw an OverflowException.
                .FmaxPasabanda = CShort(NB_FrecMax.Value)
                .FminPasabanda = CShort(NB_FrecMin.Value)
                .DuracionImpacto = CByte(NB_DuracionImpactos.Value)
            End With

            Return Fe
        End Get
        Set(ByVal Value As FormEnvolvente.FiltroEnvolvente)

            Fe = Value

            ' Checking a button raises its CheckedChanged handler, and that handler refreshes the
            ' numeric boxes from Fe. For example, a filter of 500–1000 Hz with duration 2 checks
            ' RB_FiltroB, and the boxes then show those values.
            Select Case Value.GetTipoFiltro
                Case FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoA : RB_FiltroA.Checked = True
                Case FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoB : RB_FiltroB.Checked = True
                Case FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoC : RB_FiltroC.Checked = True
                Case FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoD : RB_FiltroD.Checked = True
                Case FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.Personalizado : RB_FiltroP.Checked = True
            End Select


        End Set
    End Property

    'Controla el Aceptar del Formulario
    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        ' Only a strictly larger maximum is accepted, so equal limits such as 500 and 500 are
        ' rejected like a reversed range.
        If NB_FrecMax.Value > NB_FrecMin.Value Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' Answering No closes the dialog as cancelled. Answering Yes leaves DialogResult
            ' unset, so the form stays open for the user to correct the values.
            If MsgService.ShowMsg("ErrorFrecMinMayorAFrecMax", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub

    Private Sub RB_FiltroA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_FiltroA.CheckedChanged

        If RB_FiltroA.Checked Then
            ' Presets fix every value, so the frequency and impact groups are locked. The numeric
            ' boxes are then loaded with the preset's values.
            GB_Filtro.Enabled = False
            GB_Impactos.Enabled = False

            Fe.SetFiltro(FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoA)
            With Fe
                NB_FrecMax.Value = CInt(.FmaxPasabanda)
                NB_FrecMin.Value = CInt(.FminPasabanda)
                NB_DuracionImpactos.Value = CInt(.DuracionImpacto)

            End With

        End If
    End Sub

    Private Sub RB_FiltroB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_FiltroB.CheckedChanged

        If RB_FiltroB.Checked Then

            GB_Filtro.Enabled = False
            GB_Impactos.Enabled = False

            Fe.SetFiltro(FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoB)
            With Fe
                NB_FrecMax.Value = CInt(.FmaxPasabanda)
                NB_FrecMin.Value = CInt(.FminPasabanda)
                NB_DuracionImpactos.Value = CInt(.DuracionImpacto)

            End With

        End If
    End Sub

    Private Sub RB_FiltroC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_FiltroC.CheckedChanged

        If RB_FiltroC.Checked Then
            GB_Filtro.Enabled = False
            GB_Impactos.Enabled = False

            Fe.SetFiltro(FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoC)
            With Fe
                NB_FrecMax.Value = CInt(.FmaxPasabanda)
                NB_FrecMin.Value = CInt(.FminPasabanda)
                NB_DuracionImpactos.Value = CInt(.DuracionImpacto)

            End With

        End If
    End Sub

    Private Sub RB_FiltroD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_FiltroD.CheckedChanged

        If RB_FiltroD.Checked Then
            GB_Filtro.Enabled = False
            GB_Impactos.Enabled = False

            Fe.SetFiltro(FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.TipoD)
            With Fe
                NB_FrecMax.Value = CInt(.FmaxPasabanda)
                NB_FrecMin.Value = CInt(.FminPasabanda)
                NB_DuracionImpactos.Value = CInt(.DuracionImpacto)

            End With

        End If
    End Sub

    Private Sub RB_FiltroP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_FiltroP.CheckedChanged

        If RB_FiltroP.Checked Then
            ' SetFiltro changes nothing for Personalizado. The boxes therefore show whatever Fe
            ' holds, for example 1000 and 5000 if preset C was chosen just before.
            GB_Filtro.Enabled = True
            GB_Impactos.Enabled = True

            Fe.SetFiltro(FormEnvolvente.FiltroEnvolvente.TipoDeFiltro.Personalizado)
            With Fe
                NB_FrecMax.Value = CInt(.FmaxPasabanda)
                NB_FrecMin.Value = CInt(.FminPasabanda)
                NB_DuracionImpactos.Value = CInt(.DuracionImpacto)
            End With

        End If
    End Sub

    'Seria una clase independiente, pero mi trabajo es MAKE IT WORK
    Public Class FiltroEnvolvente

        ''' <summary>
        ''' Preset table: A covers 100–500, B covers 500–1000, C covers 1000–5000 and D covers
        ''' 5000–10000. Each preset uses an impact duration of 2. Adjacent presets share a boundary
        ''' frequency.
        ''' </summary>
        Private Const FminA As Integer = 100
        Private Const FmaxA As Integer = 500
        Private Const DurImpA As Integer = 2
        Private Const FminB As Integer = 500
        Private Const FmaxB As Integer = 1000
        Private Const DurImpB As Integer = 2
        Private Const FminC As Integer = 1000
        Private Const FmaxC As Integer = 5000
        Private Const DurImpC As Integer = 2
        Private Const FminD As Integer = 5000
        Private Const FmaxD As Integer = 10000
        Private Const DurImpD As Integer = 2

        ''' <summary>
        ''' Frequencies are held as Short, so no value above 32767 can be stored.
        ''' </summary>
        Private Fmax As Short
        Private Fmin As Short
        Private DurImp As Byte
        Private FImp As Integer

        Public Property FmaxPasabanda() As Short
            Get
                Return Fmax
            End Get
            Set(ByVal Valor As Short)
                Fmax = Valor
            End Set
        End Property

        Public Property FminPasabanda() As Short
            Get
                Return Fmin
            End Get
            Set(ByVal Valor As Short)
                Fmin = Valor
            End Set
        End Property

        Public Property DuracionImpacto() As Byte
            Get
                Return DurImp
            End Get
            Set(ByVal Valor As Byte)
                DurImp = Valor
            End Set
        End Property

        Public Enum TipoDeFiltro
            TipoA = 0
            TipoB = 1
            TipoC = 2
            TipoD = 3
            Personalizado = 4
        End Enum

        Public Sub SetFiltro(ByVal tipo As TipoDeFiltro)

            ' There is no Case for Personalizado, so choosing it keeps the current Fmin, Fmax and
            ' DurImp.
            Select Case tipo
                Case TipoDeFiltro.TipoA
                    Fmin = FminA
                    Fmax = FmaxA
                    DurImp = DurImpA
                Case TipoDeFiltro.TipoB
                    Fmin = FminB
                    Fmax = FmaxB
                    DurImp = DurImpB
                Case TipoDeFiltro.TipoC
                    Fmin = FminC
                    Fmax = FmaxC
                    DurImp = DurImpC
                Case TipoDeFiltro.TipoD
                    Fmin = FminD
                    Fmax = FmaxD
                    DurImp = DurImpD
            End Select

        End Sub

        Public Function GetTipoFiltro() As TipoDeFiltro
            ' All three values must match a preset exactly. For example, 500, 1000 and 2 give
            ' TipoB, while 500, 1200 and 2 fall through to Personalizado.
            If Fmin = FminA And Fmax = FmaxA And DurImp = DurImpA Then
                Return TipoDeFiltro.TipoA
            ElseIf Fmin = FminB And Fmax = FmaxB And DurImp = DurImpB Then
                Return TipoDeFiltro.TipoB
            ElseIf Fmin = FminC And Fmax = FmaxC And DurImp = DurImpC Then
                Return TipoDeFiltro.TipoC
            ElseIf Fmin = FminD And Fmax = FmaxD And DurImp = DurImpD Then
                Return TipoDeFiltro.TipoD
            Else
                Return TipoDeFiltro.Personalizado
            End If
        End Function

    End Class

    Private Sub FormEnvolvente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In read-only mode every input is disabled, so the filter cannot be changed.
        If SoloLectura Then

            RB_FiltroA.Enabled = False
            RB_FiltroB.Enabled = False
            RB_FiltroC.Enabled = False
            RB_FiltroD.Enabled = False
            RB_FiltroP.Enabled = False
            NB_FrecMax.Enabled = False
            NB_FrecMin.Enabled = False
            NB_DuracionImpactos.Enabled = False
            ' The Cancel button takes over the accept text and the accept button is hidden. Cancel
            ' becomes the only way to close the dialog.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
        End If
    End Sub
End Class
