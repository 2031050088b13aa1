' Collects band-mask settings for one measured variable and returns them to the caller. The
' constructor uses the variable to set the unit label, the number of decimal places and the
' starting value of the minimum-level field. While the form is open, the alarm and danger
' percentages are checked against each other, and the finish button is enabled or disabled to
' match. Pressing finish runs the range rules in a fixed order, and only a pass sets DialogResult
' to OK, after which the caller reads the MC_ properties.
#Region "Using..."
Imports Dalnolix.MainTraq.Entity.Enu
Imports System.Windows.Forms.Form
#End Region

Public Class FormMascaraCreate

    ''' <summary>
    ''' Variable selected at construction; the three Get functions below switch on it.
    ''' </summary>
    Private V As Variable
    ''' <summary>
    ''' Starting minimum level for each variable, used by GetValorMinimo; displacement starts at 1
    ''' and is shown with no decimals.
    ''' </summary>
    Const MINIMO_ACELERACION As Decimal = 0.1D
    Const MINIMO_VELOCIDAD As Decimal = 0.1D
    Const MINIMO_DESPLAZAMIENTO As Decimal = 1D
    Const MINIMO_ENVOLVENTE As Decimal = 0.1D
    Const MINIMO_CORRIENTE As Decimal = 0.1D

#Region "Form Init"
    Public Sub New(ByVal Variable As Variable)
        MyBase.New()

        InitializeComponent()
        ' V must be assigned before the three lookups, because each one switches on it; a variable
        ' matching no case gives an empty label, 0 decimals and a value of 0.
        V = Variable
        L_Unidad.Text = GetUnidad()
        ' DecimalPlaces is set before Value, so acceleration's 0.1 is shown as 0.10.
        NB_NivelMinimo.DecimalPlaces = GetExactitud()
        NB_NivelMinimo.Value = GetValorMinimo()

    End Sub
#End Region

#Region "Form Load"
    Private Sub FormMascaraCreate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the alarm error icon to the right of the field with a 20 pixel gap, where the
        ' live check in NB_PorcentajeAlarma_ValueChanged shows it.
        Me.ErrorProvider.SetIconAlignment(Me.NB_PorcentajeAlarma, ErrorIconAlignment.MiddleRight)
        Me.ErrorProvider.SetIconPadding(Me.NB_PorcentajeAlarma, 20)
    End Sub
#End Region

#Region "Interface"

    Public ReadOnly Property MC_CantidadDeBandas() As Integer
        Get
            Return NB_CantidadBandas.Value
        End Get
    End Property

    Public ReadOnly Property MC_PorcentajeAlarma() As Integer
        Get
            Return NB_PorcentajeAlarma.Value
        End Get
    End Property

    Public ReadOnly Property MC_PorcentajePeligro() As Integer
        Get
            Return NB_PorcentajePeligro.Value
        End Get
    End Property
    Public ReadOnly Property MC_FrecuenciaInferior() As Integer
        Get
            Return NB_FecuenciaInferior.Value
        End Get
    End Property
    ''' <summary>
    ''' Converted to Single; the rule check limits it to the range 0 to 2000.
    ''' </summary>
    Public ReadOnly Property MC_NivelMinimo() As Single
        Get
            Return CType(NB_NivelMinimo.Value, Single)
        End Get
    End Property

    ''' <summary>
    ''' Returns the Decimal constants as Single, and the constructor converts them back when
    ''' assigning Value.
    ''' </summary>
    Private Function GetValorMinimo() As Single
        Select Case V
            Case Variable.ACELERACION : Return MINIMO_ACELERACION
            Case Variable.VELOCIDAD : Return MINIMO_VELOCIDAD
            Case Variable.DESPLAZAMIENTO : Return MINIMO_DESPLAZAMIENTO
            Case Variable.ENVOLVENTE : Return MINIMO_ENVOLVENTE
            Case Variable.CORRIENTE : Return MINIMO_CORRIENTE
        End Select
    End Function

    Private Function GetExactitud() As Int16
        Select Case V
            Case Variable.ACELERACION : Return 2
            Case Variable.VELOCIDAD : Return 2
            Case Variable.DESPLAZAMIENTO : Return 0
            Case Variable.ENVOLVENTE : Return 1
            Case Variable.CORRIENTE : Return 2
        End Select
    End Function

    Private Function GetUnidad() As String
        Select Case V
            Case Variable.ACELERACION : Return "g"
            Case Variable.VELOCIDAD : Return "mm/s"
            Case Variable.DESPLAZAMIENTO : Return "µm"
            Case Variable.ENVOLVENTE : Return "gE"
            Case Variable.CORRIENTE : Return "A"
        End Select
    End Function

#End Region

#Region "Propiedades Graficas" 'No Modificar

#Region "Porcentaje Alarma"
    ''' <summary>
    ''' Handles both percentage fields. Equal values are allowed: with alarm 150 and danger 150 the
    ''' finish button stays enabled, but with danger 120 it is disabled.
    ''' </summary>
    Private Sub NB_PorcentajeAlarma_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_PorcentajeAlarma.ValueChanged, NB_PorcentajePeligro.ValueChanged
        If NB_PorcentajeAlarma.Value <= NB_PorcentajePeligro.Value Then
            B_Finalizar.Enabled = True
            ' An empty string clears the error icon.
            Me.ErrorProvider.SetError(NB_PorcentajeAlarma, "")
        Else
            Me.ErrorProvider.SetError(NB_PorcentajeAlarma, MsgService.GetMsg("PorcentajePeligroMayorAlarma"))
            B_Finalizar.Enabled = False
        End If
    End Sub

    Private Sub NB_PorcentajeAlarma_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_PorcentajeAlarma.LostFocus
        NB_PorcentajeAlarma.Value = NB_PorcentajeAlarma.Value
    End Sub
#End Region

#Region "Porcentaje Peligro"
    Private Sub NB_PorcentajePeligro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_PorcentajePeligro.LostFocus
        NB_PorcentajePeligro.Value = NB_PorcentajePeligro.Value
    End Sub

#End Region

#Region "Boton al pulsar"

#Region "Boton cancelar al pulsar"
    Private Sub B_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

#Region "Boton finalizar al pulsar"
    Private Sub B_Finalizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Finalizar.Click
        Dim msg As String = Nothing
        ' On failure, CheckReglas has already moved focus to the bad field and set msg to a
        ' message key.
        If CheckReglas(msg) Then
            Me.DialogResult = DialogResult.OK
        Else
            MsgService.ShowMsg(msg, MsgBoxStyle.Exclamation)
        End If
    End Sub
#End Region

#Region "Regla de Negocio"
    ''' <summary>
    ''' Checks run in order and stop at the first failure, so only one message is reported. For
    ''' example, with 1 band and alarm 600, only "CantidadBandasEntre2y100" is returned.
    ''' </summary>
    Private Function CheckReglas(ByRef msg As String) As Boolean
        'Validar Cantidad de Bandas
        If NB_CantidadBandas.Value < 2 OrElse NB_CantidadBandas.Value > 100 Then
            NB_CantidadBandas.Focus()
            msg = "CantidadBandasEntre2y100"
            Return False
        End If

        'Validar Porcentaje de Alarma
        If NB_PorcentajeAlarma.Value < 1 OrElse NB_PorcentajeAlarma.Value > 500 Then
            NB_PorcentajeAlarma.Focus()
            msg = "PorcentajeAlarmaEntre1y500"
            Return False
        End If

        'Validar Porcentaje de Peligro
        If NB_PorcentajePeligro.Value < 1 OrElse NB_PorcentajePeligro.Value > 500 Then
            NB_PorcentajePeligro.Focus()
            msg = "PorcentajePeligroEntre1y500"
            Return False
        End If

        'validar porcentajle de peligro mayor que el de alarma
        If NB_PorcentajePeligro.Value < NB_PorcentajeAlarma.Value Then
            NB_PorcentajeAlarma.Focus()
            msg = "PorcentajePeligroMayorAPorcentajeAlarma"
            Return False
        End If

        'validar Frecuencia inferior
        If NB_FecuenciaInferior.Value < 0 OrElse NB_FecuenciaInferior.Value > 12000 Then
            NB_FecuenciaInferior.Focus()
            msg = "FecuenciaInferiorEntre0y12000"
            Return False
        End If

        'validar Nivel minimo
        If NB_NivelMinimo.Value < 0 OrElse NB_NivelMinimo.Value > 2000 Then
            NB_NivelMinimo.Focus()
            msg = "NivelMinimoEntre0y2000"
            Return False
        End If
        Return True
    End Function
#End Region

#End Region

#End Region

End Class
