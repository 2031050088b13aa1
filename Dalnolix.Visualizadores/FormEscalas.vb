' Lets the user edit a minimum and maximum value pair, each in a numeric up-down bounded by
' MinValue and MaxValue, showing the given decimals and unit. On accept, both values are rounded
' and clamped, and a maximum not above the minimum is rejected with a message. Otherwise the new
' pair is stored in Minimo and Maximo, and DialogResult is OK only if a value changed and the span
' is at least 0.01.
Option Strict Off
Option Explicit On
Friend Class FormEscalas

	Public Sub New(ByVal MinValue As Single, ByVal MaxValue As Single, ByVal Decimales As Integer, ByVal Minimo As Single, ByVal Maximo As Single, ByVal Unidad As String)
		MyBase.New()
		_MinValue = MinValue
		_MaxValue = MaxValue
		_Decimales = Decimales
		_Minimo = Minimo
		_Maximo = Maximo

		'Llamada necesaria para el Diseñador de Windows Forms.
		InitializeComponent()

		NUD_Maximo.DecimalPlaces = Decimales
	    NUD_Maximo.Maximum = CDec(MaxValue)
	    NUD_Maximo.Minimum = CDec(MinValue)
		' NumericUpDown throws if Maximo lies outside the Minimum and Maximum just set.
		NUD_Maximo.Value = CDec(Maximo)
		' One step equals the last shown decimal, e.g. Decimales 2 gives 0.01.
		NUD_Maximo.Increment = CDec(10 ^ (- Decimales))

		NUD_Minimo.DecimalPlaces = Decimales
	    NUD_Minimo.Maximum = CDec(MaxValue)
	    NUD_Minimo.Minimum = CDec(MinValue)
		NUD_Minimo.Value = CDec(Minimo)
		NUD_Minimo.Increment = CDec(10 ^ (- Decimales))

		L_UnidadMaximo.Text = Unidad
		L_UnidadMinimo.Text = Unidad

	End Sub

	Private _MinValue As Single
	Private _MaxValue As Single
	Private _Decimales As Integer
	Private _Minimo As Single
	Public ReadOnly Property Minimo() As Single
	    Get
	        Return _Minimo
	    End Get
	End Property
	Private _Maximo As Single
	Public ReadOnly Property Maximo() As Single
	    Get
	        Return _Maximo
	    End Get
	End Property

	Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
	    NUD_Minimo.Value = CDec(Math.Max(Math.Min(Math.Round(NUD_Minimo.Value, NUD_Minimo.DecimalPlaces), NUD_Minimo.Maximum), NUD_Minimo.Minimum))
	    NUD_Maximo.Value = CDec(Math.Max(Math.Min(Math.Round(NUD_Maximo.Value, NUD_Maximo.DecimalPlaces), NUD_Maximo.Maximum), NUD_Maximo.Minimum))
		If NUD_Maximo.Value <= NUD_Minimo.Value Then
			MsgService.ShowMsg("ReglaMinimoMayorMaximo", MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		Dim Cambio As Boolean = False

		' Compared before the fields are overwritten below.
		If CSng(NUD_Minimo.Value) <> Minimo Then
			Cambio = True
		End If

		If CSng(NUD_Maximo.Value) <> Maximo Then
			Cambio = True
		End If

		_Minimo = CSng(NUD_Minimo.Value)
		_Maximo = CSng(NUD_Maximo.Value)

	    ' The fields are already updated here even though the result is Cancel, e.g. 1.000 to
	    ' 1.005.
	    If _Maximo - _Minimo < 0.01 Then
	        Me.DialogResult = Windows.Forms.DialogResult.Cancel
	        Exit Sub
	    End If

		If Cambio Then
		    Me.DialogResult = Windows.Forms.DialogResult.OK
		Else
		    Me.DialogResult = Windows.Forms.DialogResult.Cancel
		End If
	End Sub
End Class
