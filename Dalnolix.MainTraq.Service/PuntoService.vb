' Forwards point storage and queries to one shared PuntoBusiness instance and grades a point's
' state from its latest measurement. The UpdatePunto overloads differ only in the second
' argument's type, and each reaches a different business method. EvaluarPunto loads the point and
' picks the evaluator that matches its Tipo. That evaluator compares the last measurement from
' MedicionService with the point's High and HighHigh limits and, where applicable, merges in the
' analysis state from AnalisisService. The result is saved only when it changed, and
' MaquinaService.EvaluarMaquina calls this for each point of a machine.
Imports Dalnolix.MainTraq.Business
Imports Dalnolix.MainTraq.Entity
Imports System.Drawing

Public Class PuntoService

	Private Shared mPuntoBusiness As New PuntoBusiness()

	Public Shared Sub DeletePunto(ByVal Punto As Integer)

		mPuntoBusiness.DeletePunto(Punto)

	End Sub
	Public Shared Sub InsertPunto(ByRef entity As Punto)

		mPuntoBusiness.InsertPunto(entity)

	End Sub
	''' <summary>
	''' An Integer second argument widens to Single and so selects the Rpm overload instead; pass an
	''' Estado value to reach this one.
	''' </summary>
	Public Shared Sub UpdatePunto(ByVal Punto As Integer, ByVal estado As Entity.Enu.Estado)

		mPuntoBusiness.UpdatePunto(Punto, estado)

	End Sub
	Public Shared Sub UpdatePunto(ByVal entity As Punto)

		mPuntoBusiness.UpdatePunto(entity)

	End Sub

	Public Shared Sub UpdatePuntoImportado(ByVal entity As Punto)

		mPuntoBusiness.UpdatePuntoImportado(entity)

	End Sub

	Public Shared Sub UpdatePunto(ByVal Punto As Integer, ByVal Rpm As Single)

		mPuntoBusiness.UpdateRpmDePunto(Punto, Rpm)

	End Sub
	Public Shared Sub UpdatePunto(ByVal Punto As Integer, ByVal Nombre As String)

		mPuntoBusiness.UpdateNombreDePunto(Punto, Nombre)

	End Sub
	Public Shared Sub UpdatePunto(ByVal Punto As Integer, ByVal Coordenada As PointF)

		mPuntoBusiness.UpdateCoordenada(Punto, Coordenada)

	End Sub
	Public Shared Function GetPunto(ByVal Punto As Integer) As Punto

		Return mPuntoBusiness.GetPunto(Punto)

	End Function
	Public Shared Function GetPuntos(ByVal Estado As Entity.Enu.Estado) As IList

		Return mPuntoBusiness.GetPuntos(Estado)

	End Function
	Public Shared Function GetPuntosDeMaquina(ByVal Maquina As Integer) As IList

		Return mPuntoBusiness.GetPuntosDeMaquina(Maquina)

	End Function
       Public Shared Function GetPuntosDeRuta(ByVal Ruta As Integer) As IList

           Dim L As IList = mPuntoBusiness.GetPuntosDeRuta(Ruta)
           Return L

       End Function
	Public Shared Function GetPuntosSinRuta(ByVal Maquina As Integer) As IList

		Return mPuntoBusiness.GetPuntosSinRuta(Maquina)

	End Function
	Public Shared Sub UpdateRutaDelPunto(ByVal Punto As Integer, ByVal Ruta As Integer, ByVal Secuencia As Integer)

		mPuntoBusiness.UpdateRutaDelPunto(Punto, Ruta, Secuencia)

	End Sub
	Public Shared Function EvaluarPunto(ByVal Punto As Integer) As Entity.Enu.Estado

		Dim P As Entity.Punto
		Dim E As Entity.Enu.Estado

		P = GetPunto(Punto)
		' A Tipo outside these three cases leaves E at the enum's default value, which is then
		' saved if it differs from P.Estado.
		Select Case P.Tipo
		Case Enu.TipoDePunto.Corriente
			' The cast requires the loaded object to be the subclass that matches its Tipo; a
			' mismatch throws InvalidCastException.
			E = EvaluarMedicion(CType(P, PuntoDeCorriente), MedicionService.GetLastMedicion(Punto))
		Case Enu.TipoDePunto.Temperatura
			E = EvaluarMedicion(CType(P, PuntoDeTemperatura), MedicionService.GetLastMedicion(Punto))
		Case Enu.TipoDePunto.Vibracion
			E = EvaluarMedicion(CType(P, PuntoDeVibracion), MedicionService.GetLastMedicion(Punto))
		End Select

		' Writes through the Estado overload only on change, so repeated evaluations with
		' unchanged readings cause no updates.
		If P.Estado <> E Then UpdatePunto(P.IdPunto, E)

		Return E

	End Function
	''' <summary>
	''' Below CorrienteHigh is Normal, below CorrienteHighHigh is Alarma, otherwise Peligro.
	''' The comparisons are strict, so a reading equal to a limit falls into the higher band.
	''' For example, with High 10 and HighHigh 15, a reading of 12 gives Alarma. The
	''' analysis state can raise the result but never lower it.
	''' </summary>
	Private Shared Function EvaluarMedicion(ByVal P As PuntoDeCorriente, ByVal M As Medicion) As Entity.Enu.Estado

		' With no reading, a current point is Normal and its analyses are not consulted, unlike
		' a vibration point.
		If M Is Nothing Then Return Entity.Enu.Estado.Normal
		If M.Corriente < P.CorrienteHigh Then Return GetHighEstado(Entity.Enu.Estado.Normal, AnalisisService.EvaluarAnalisisDePunto(CType(P, Punto).IdPunto))
		If M.Corriente < P.CorrienteHighHigh Then Return GetHighEstado(Entity.Enu.Estado.Alarma, AnalisisService.EvaluarAnalisisDePunto(CType(P, Punto).IdPunto))
		Return GetHighEstado(Entity.Enu.Estado.Peligro, AnalisisService.EvaluarAnalisisDePunto(CType(P, Punto).IdPunto))

	End Function
	''' <summary>
	''' Temperature points ignore analyses. With TemperaturaHigh 60 and TemperaturaHighHigh 80, a
	''' reading of 79 gives Alarma and 80 gives Peligro; no reading gives Normal.
	''' </summary>
	Private Shared Function EvaluarMedicion(ByVal P As PuntoDeTemperatura, ByVal M As Medicion) As Entity.Enu.Estado

		If M Is Nothing Then Return Entity.Enu.Estado.Normal
		If M.Temperatura < P.TemperaturaHigh Then Return Entity.Enu.Estado.Normal
		If M.Temperatura < P.TemperaturaHighHigh Then Return Entity.Enu.Estado.Alarma
		Return Entity.Enu.Estado.Peligro

	End Function
	''' <summary>
	''' Only magnitudes whose flag is enabled are compared. Normal needs every enabled magnitude
	''' below its High limit. Any enabled magnitude at or above its HighHigh limit gives Peligro.
	''' With no magnitude enabled, the result is Normal combined with the analysis state.
	''' </summary>
	Private Shared Function EvaluarMedicion(ByVal P As PuntoDeVibracion, ByVal M As Medicion) As Entity.Enu.Estado

		' Without a reading, the analysis state is returned as it is rather than through
		' GetHighEstado, so it can be a value other than Normal, Alarma or Peligro.
		If M Is Nothing Then Return AnalisisService.EvaluarAnalisisDePunto(CType(P, Punto).IdPunto)

		' A disabled magnitude makes its term true, so it never blocks a band. With only Velocidad
		' enabled, High 4 and HighHigh 7, a reading of 5 fails this test and passes the next one.
		' The result is then Alarma, or Peligro if the merged analysis state is Peligro.
		If (Not P.Aceleracion OrElse M.Aceleracion < P.AceleracionHigh) AndAlso _
		(Not P.Velocidad OrElse M.Velocidad < P.VelocidadHigh) AndAlso _
		(Not P.Desplazamiento OrElse M.Desplazamiento < P.DesplazamientoHigh) AndAlso _
		(Not P.Envolvente OrElse M.Envolvente < P.EnvolventeHigh) Then Return GetHighEstado(Entity.Enu.Estado.Normal, AnalisisService.EvaluarAnalisisDePunto(CType(P, Punto).IdPunto))
		If (Not P.Aceleracion OrElse M.Aceleracion < P.AceleracionHighHigh) AndAlso _
		(Not P.Velocidad OrElse M.Velocidad < P.VelocidadHighHigh) AndAlso _
		(Not P.Desplazamiento OrElse M.Desplazamiento < P.DesplazamientoHighHigh) AndAlso _
		(Not P.Envolvente OrElse M.Envolvente < P.EnvolventeHighHigh) Then Return GetHighEstado(Entity.Enu.Estado.Alarma, AnalisisService.EvaluarAnalisisDePunto(CType(P, Punto).IdPunto))
		Return GetHighEstado(Entity.Enu.Estado.Peligro, AnalisisService.EvaluarAnalisisDePunto(CType(P, Punto).IdPunto))

	End Function
	''' <summary>
	''' Uses the same severity order as the private copy in MaquinaService, so a change to the
	''' ordering has to be made in both.
	''' </summary>
	Private Shared Function GetHighEstado(ByVal Estado1 As Entity.Enu.Estado, ByVal Estado2 As Entity.Enu.Estado) As Entity.Enu.Estado

		If Estado1 = Entity.Enu.Estado.Peligro OrElse Estado2 = Entity.Enu.Estado.Peligro Then Return Entity.Enu.Estado.Peligro
		If Estado1 = Entity.Enu.Estado.Alarma OrElse Estado2 = Entity.Enu.Estado.Alarma Then Return Entity.Enu.Estado.Alarma
		Return Entity.Enu.Estado.Normal

       End Function
       Public Shared Function GetIDPunto(ByVal P As Punto, ByRef ExistePunto As Boolean) As Integer

           Return mPuntoBusiness.GetIDPunto(P, ExistePunto)

       End Function

       Public Shared Function GetIdPuntosDeMaquina(ByVal Maquina As Integer) As IList

           Return mPuntoBusiness.GetIdPuntosDeMaquina(Maquina)

       End Function
	Public Shared Function GetPuntosLivianos(ByVal Maquina As Integer) As IList

		Return mPuntoBusiness.GetPuntosLivianos(Maquina)

	End Function
	Public Shared Function GetPuntosLivianosDeRuta(ByVal Ruta As Integer) As IList

		Return mPuntoBusiness.GetPuntosLivianosDeRuta(Ruta)

	End Function

End Class
