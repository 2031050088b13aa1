' Dialog form that shows a caller-supplied title, caption and unit beside a decimal input box,
' keeps the entry within given limits, and exposes it through Value.
Option Strict On

Public Class FormNumericBox

    Public Sub New(ByVal Titulo As String, ByVal SubTitulo As String, ByVal Unidad As String, ByVal ValorInicial As Decimal, ByVal ValorMaximo As Decimal, ByVal ValorMinimo As Decimal _
                   , ByVal DecimalPlaces As Integer)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregar cualquier inicialización después de la llamada a InitializeComponent().
        Me.Text = Titulo
        L_Eje.Text = SubTitulo
        L_Unidad.Text = Unidad
        ' Limits are applied before the initial value, so that value is checked against the
        ' caller's range rather than the designer's.
        Me.NB_Valor.Maximum = ValorMaximo
        Me.NB_Valor.Minimum = ValorMinimo
        Me.NB_Valor.Value = ValorInicial
        Me.NB_Valor.DecimalPlaces = DecimalPlaces
    End Sub

    Public Property Value() As Decimal
        Get
            ' Reads the input box directly, with no separate copy.
            Return Me.NB_Valor.Value
        End Get
        Set(ByVal Value As Decimal)
            Me.NB_Valor.Value = Value
        End Set
    End Property


End Class
