Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Business

''' <summary>
''' Shared facade over FormaDeOndaBusiness for the waveforms of the points. When Habilitado is
''' False the lists find no waveforms, as AnalisisService's lists find no analyses.
''' </summary>
Public Class FormaDeOndaService

	Private Shared mFormaDeOndaBusiness As New FormaDeOndaBusiness
	Public Shared Habilitado As Boolean = True

	Public Shared Sub DeleteFormaDeOnda(ByVal entity As FormaDeOnda)
		mFormaDeOndaBusiness.DeleteFormaDeOnda(entity)
	End Sub

	Public Shared Function DeleteFormasDeOnda(ByVal Desde As Date, ByVal Hasta As Date) As Integer
		Return mFormaDeOndaBusiness.DeleteFormasdeOnda(Desde, Hasta)
	End Function

	Public Shared Function ExistsFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date) As Boolean
		Return mFormaDeOndaBusiness.ExistsFormaDeOnda(Punto, Variable, Fecha)
	End Function

	Public Shared Function GetFormaDeOndaMemo(ByVal entity As FormaDeOnda, ByVal Tipo As System.Type) As FormaDeOndaMemo
		Return mFormaDeOndaBusiness.GetFormaDeOndaMemo(entity, Tipo)
	End Function

	Public Shared Function GetFormasDeOndas(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
		If Not Habilitado Then Return New ArrayList
		Return mFormaDeOndaBusiness.GetFormasDeOndas(Punto, Desde, Hasta)
	End Function

	Public Shared Function GetFormasDeOndas(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Desde As Date, ByVal Hasta As Date) As IList
		If Not Habilitado Then Return New ArrayList
		Return mFormaDeOndaBusiness.GetFormasDeOndas(Punto, Variable, Desde, Hasta)
	End Function

	Public Shared Function GetLastFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As FormaDeOnda
		Return mFormaDeOndaBusiness.GetLastFormaDeOnda(Punto, Variable)
	End Function

	Public Shared Function GetFirstFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As FormaDeOnda
		Return mFormaDeOndaBusiness.GetFirstFormaDeOnda(Punto, Variable)
	End Function

	Public Shared Function GetNextFormasDeOndas(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
		If Not Habilitado Then Return New ArrayList
		Return mFormaDeOndaBusiness.GetNextFormasDeOndas(Punto, Variable, Fecha, Cantidad)
	End Function

	Public Shared Function GetPreviusFormasDeOndas(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
		If Not Habilitado Then Return New ArrayList
		Return mFormaDeOndaBusiness.GetPreviusFormasDeOndas(Punto, Variable, Fecha, Cantidad)
	End Function

	Public Shared Sub InsertFormaDeOnda(ByRef entity As FormaDeOnda, ByVal Muestras() As Single)
		mFormaDeOndaBusiness.InsertFormaDeOnda(entity, Muestras)
	End Sub

	Public Shared Sub InsertFormaDeOnda(ByRef entity As FormaDeOnda, ByVal Comentarios As String)
		mFormaDeOndaBusiness.InsertFormaDeOnda(entity, Comentarios)
	End Sub

	Public Shared Sub InsertFormaDeOnda(ByRef entity As FormaDeOnda, ByVal LayOut As Object)
		mFormaDeOndaBusiness.InsertFormaDeOnda(entity, LayOut)
	End Sub

	Public Shared Sub InsertFormaDeOnda(ByRef entity As FormaDeOnda, ByVal Rpm As Single)
		mFormaDeOndaBusiness.InsertFormaDeOnda(entity, Rpm)
	End Sub

	''' <summary>
	''' The stored sampling frequency is the nominal value the forms offer (24000, 12000, 6000,
	''' 3000, 1500, 750, 375, 187, 93); the analyzer samples at 24000 Hz halved at each step, so 187
	''' stands for 187.5 Hz and 93 for 93.75 Hz. A value that is not near one of those rates is taken
	''' as it is.
	''' </summary>
	Public Shared Function GetRealFs(ByVal Fs As Integer) As Single
		If Fs <= 0 Then Return Fs
		Dim Real As Single = CSng(24000 / 2 ^ Math.Round(Math.Log(24000 / Fs, 2)))
		If Math.Abs(Real - Fs) < Real * 0.1 Then Return Real
		Return Fs
	End Function

End Class
