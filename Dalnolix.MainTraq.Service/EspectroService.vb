Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Business

''' <summary>
''' Shared facade over EspectroBusiness for the spectra of the points. When Habilitado is False the
''' lists find no spectra, as AnalisisService's lists find no analyses.
''' </summary>
Public Class EspectroService

	Private Shared mEspectroBusiness As New EspectroBusiness
	Public Shared Habilitado As Boolean = True

	Public Shared Sub DeleteEspectro(ByVal entity As Espectro)
		mEspectroBusiness.DeleteEspectro(entity)
	End Sub

	Public Shared Function DeleteEspectros(ByVal Desde As Date, ByVal Hasta As Date) As Integer
		Return mEspectroBusiness.DeleteEspectros(Desde, Hasta)
	End Function

	Public Shared Function ExistsEspectro(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date) As Boolean
		Return mEspectroBusiness.ExistsEspectro(Punto, Variable, Fecha)
	End Function

	Public Shared Function GetEspectroMemo(ByVal entity As Espectro, ByVal Tipo As System.Type) As EspectroMemo
		Return mEspectroBusiness.GetEspectroMemo(entity, Tipo)
	End Function

	Public Shared Function GetEspectros(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
		If Not Habilitado Then Return New ArrayList
		Return mEspectroBusiness.GetEspectros(Punto, Desde, Hasta)
	End Function

	Public Shared Function GetLastEspectro(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As Espectro
		Return mEspectroBusiness.GetLastEspectro(Punto, Variable)
	End Function

	Public Shared Function GetFirstEspectro(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As Espectro
		Return mEspectroBusiness.GetFirstEspectro(Punto, Variable)
	End Function

	Public Shared Function GetNextEspectros(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
		If Not Habilitado Then Return New ArrayList
		Return mEspectroBusiness.GetNextEspectros(Punto, Variable, Fecha, Cantidad)
	End Function

	Public Shared Function GetPreviusEspectros(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
		If Not Habilitado Then Return New ArrayList
		Return mEspectroBusiness.GetPreviusEspectros(Punto, Variable, Fecha, Cantidad)
	End Function

	Public Shared Sub InsertEspectro(ByRef entity As Espectro, ByVal Lineas() As Single)
		mEspectroBusiness.InsertEspectro(entity, Lineas)
	End Sub

	Public Shared Sub InsertEspectro(ByRef entity As Espectro, ByVal Comentarios As String)
		mEspectroBusiness.InsertEspectro(entity, Comentarios)
	End Sub

	Public Shared Sub InsertEspectro(ByRef entity As Espectro, ByVal LayOut As Object)
		mEspectroBusiness.InsertLayout(entity, LayOut)
	End Sub

	Public Shared Sub InsertEspectro(ByRef entity As Espectro, ByVal Rpm As Single)
		mEspectroBusiness.InsertEspectro(entity, Rpm)
	End Sub

	Public Shared Sub InsertLayout(ByRef entity As Espectro, ByVal LayOut As String)
		mEspectroBusiness.InsertLayout(entity, LayOut)
	End Sub

	''' <summary>
	''' The stored maximum frequency is the nominal value the forms offer (10000, 5000, 2500, 1200,
	''' 600, 300, 150, 75, 37); the analyzer's ranges are 10000 Hz halved at each step, so 1200
	''' stands for 1250 Hz and 37 for 39.0625 Hz. A value that is not near one of those ranges is
	''' taken as it is.
	''' </summary>
	Public Shared Function GetRealFmax(ByVal Fmax As Short) As Single
		If Fmax <= 0 Then Return Fmax
		Dim Real As Single = CSng(10000 / 2 ^ Math.Round(Math.Log(10000 / Fmax, 2)))
		If Math.Abs(Real - Fmax) < Real * 0.1 Then Return Real
		Return Fmax
	End Function

	''' <summary>
	''' Builds a mask from a measured spectrum, in the layout MascaraService reads and writes: a
	''' Frecuencia, Alarma, Peligro triple per band and the maximum frequency last. CantBandas bands
	''' of equal width cover Finf up to the real maximum frequency; each band takes the highest line
	''' inside it (at least ValorMinimo) and raises it by PAlr percent for the alarm and by PPlr
	''' percent for the danger level.
	''' </summary>
	Public Shared Function CreateMascara(ByVal Esp As Espectro, ByVal Lineas() As Single, ByVal CantBandas As Integer, ByVal Finf As Single, ByVal PAlr As Integer, ByVal PPlr As Integer, ByVal ValorMinimo As Single) As Single()
		Dim Fmax As Single = GetRealFmax(Esp.FrecuenciaMaxima)
		If CantBandas < 1 OrElse Finf >= Fmax OrElse Lineas.Length < 2 Then Throw New Exception("No se puede generar la máscara.")
		Dim Mascara(CantBandas * 3) As Single
		Dim Ancho As Single = (Fmax - Finf) / CantBandas
		Dim DeltaF As Single = Fmax / (Lineas.Length - 1)
		For b As Integer = 0 To CantBandas - 1
			Dim Desde As Single = Finf + b * Ancho
			Dim Hasta As Single = IIf(b = CantBandas - 1, Fmax + DeltaF, Desde + Ancho)
			Dim Nivel As Single = ValorMinimo
			For i As Integer = 0 To Lineas.Length - 1
				If i * DeltaF >= Desde AndAlso i * DeltaF < Hasta AndAlso Lineas(i) > Nivel Then Nivel = Lineas(i)
			Next
			Mascara(b * 3) = Desde
			Mascara(b * 3 + 1) = Nivel * (100 + PAlr) / 100
			Mascara(b * 3 + 2) = Nivel * (100 + PPlr) / 100
		Next
		Mascara(CantBandas * 3) = Fmax
		Return Mascara
	End Function

End Class
