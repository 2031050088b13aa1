' Static facade over an analysis business object that deletes, inserts, updates and queries
' analyses by machine, route or point, and grades a point's spectral analyses. The shared
' Habilitado flag gates only the three list queries. EvaluarAnalisisDePunto takes each
' spectrum-type analysis of a point and fetches its latest spectrum and memo through
' EspectroService. It then checks the memo's lines against the analysis mask in EvaluarEspectro,
' saves any changed state, and merges the results with GetHighEstado.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Business

Public Class AnalisisService

	''' <summary>
	''' One shared instance serves every caller of every method.
	''' </summary>
	Private Shared mAnalisisBusiness As New AnalisisBusiness
	''' <summary>
	''' When False, the GetAnalisisDe* queries return a new empty ArrayList without calling the
	''' business layer; the other methods ignore it.
	''' </summary>
	Public Shared Habilitado As Boolean = True

	Public Shared Sub DeleteAnalisis(ByVal entity As Dalnolix.MainTraq.Entity.Analisis)
		mAnalisisBusiness.DeleteAnalisis(entity)
	End Sub

	Public Shared Sub InsertAnalisis(ByRef entity As Dalnolix.MainTraq.Entity.Analisis)
		mAnalisisBusiness.InsertAnalisis(entity)
	End Sub

	Public Shared Sub UpdateAnalisis(ByVal entity As Dalnolix.MainTraq.Entity.Analisis)
		mAnalisisBusiness.UpdateAnalisis(entity)
	End Sub

	Public Shared Sub UpdateAnalisis(ByVal entity As Dalnolix.MainTraq.Entity.Analisis, ByVal Estado As Dalnolix.MainTraq.Entity.Enu.Estado)
		mAnalisisBusiness.UpdateAnalisis(entity, Estado)
	End Sub

	Public Shared Function GetAnalisisDeMaquina(ByVal Maquina As Integer) As System.Collections.IList
		If Not Habilitado Then Return New ArrayList
		Return mAnalisisBusiness.GetAnalisisDeMaquina(Maquina)
	End Function

	Public Shared Function GetAnalisisDeRuta(ByVal Ruta As Integer) As System.Collections.IList
		If Not Habilitado Then Return New ArrayList
		Return mAnalisisBusiness.GetAnalisisDeRuta(Ruta)
	End Function

	Public Shared Function GetAnalisisDePunto(ByVal Punto As Integer) As System.Collections.IList
		If Not Habilitado Then Return New ArrayList
		Return mAnalisisBusiness.GetAnalisisDePunto(Punto)
	End Function


	Public Shared Function EvaluarAnalisisDePunto(ByVal Punto As Integer) As Dalnolix.MainTraq.Entity.Enu.Estado
		' Starts at the enum's default value, which is returned unchanged when no spectrum
		' analysis reaches evaluation.
		Dim EstadoOut As Enu.Estado = Nothing
		' Queries the business layer directly, so Habilitado does not affect this evaluation.
		For Each Anl As Analisis In mAnalisisBusiness.GetAnalisisDePunto(Punto)
			If Anl.Tipo = Enu.TipoDeAnalisis.Espectro Then
				Dim Esp As Espectro = EspectroService.GetLastEspectro(Punto, Anl.Variable)
				If Not Esp Is Nothing Then
					Dim Memo As EspectroMemo = EspectroService.GetEspectroMemo(Esp, Nothing)
					If Not Memo Is Nothing Then
						Dim EstadoEsp As Enu.Estado = AnalisisService.EvaluarEspectro(Anl, Esp, Memo.Lineas)
						' Persists the new state only when it differs from the stored one.
						If Anl.Estado <> EstadoEsp Then
							mAnalisisBusiness.UpdateAnalisis(Anl, EstadoEsp)
						End If
						' GetHighEstado yields at least Normal, so once one analysis is evaluated
						' the result is no longer the default value.
						EstadoOut = AnalisisService.GetHighEstado(EstadoOut, EstadoEsp)
					End If
				End If
			End If
		Next
		Return EstadoOut
	End Function

	''' <summary>
	''' The mask is a flat array of frequency, alarm and danger triplets followed by a closing
	''' frequency, for example [F1, A1, P1, F2, A2, P2, Fend] with length 3n+1. Band k spans from Fk
	''' up to, but not including, the next frequency entry.
	''' </summary>
	Private Shared Function EvaluarEspectro(ByVal Anl As Analisis, ByVal Esp As Espectro, ByVal Lineas() As Single) As Enu.Estado
		Dim EstadoOut As Enu.Estado = Nothing
		Dim MascaraOrigen() As Single = CType(Anl.Mascara, Single())
		' A missing or malformed mask returns the default state instead of throwing.
		If MascaraOrigen Is Nothing Then Return Nothing
		If MascaraOrigen.Length < 4 Then Return Nothing
		If MascaraOrigen.Length Mod 3 <> 1 Then Return Nothing
		' Line i sits at frequency i times this step. For example, a real maximum of 1000 with 401
		' lines gives 2.5 per line.
		Dim FrecuenciaIncremento As Single = EspectroService.GetRealFmax(Esp.FrecuenciaMaxima) / (Esp.CantidadLineas - 1)
		Dim DesdeAc As Single = 0
		Dim DesdeSig As Single = MascaraOrigen(0)
		Dim HastaSig As Single = MascaraOrigen(3)
		Dim ProxComp As Integer = 0
		Const Desde As Integer = 0
		Dim Alarma, Peligro As Single
		Dim i As Integer
		Alarma = MascaraOrigen(1)
		Peligro = MascaraOrigen(2)
		For i = 0 To Lineas.Length - 1
			' A line is graded only while its frequency lies inside the current band, so lines
			' below the first band's start are skipped.
			If DesdeAc >= DesdeSig And DesdeAc < HastaSig Then
				' Reaching danger ends the scan at once. Alarm is only remembered, because a later
				' line may still reach danger.
				If Lineas(i) >= Peligro Then
					Return Enu.Estado.Peligro
				ElseIf Lineas(i) >= Alarma Then
					EstadoOut = Enu.Estado.Alarma
				End If
			End If
			DesdeAc += FrecuenciaIncremento
			' Crossing the band's end loads the next triplet. With a 7-entry mask, ProxComp goes
			' from 0 to 3 and loads entries 3 to 6. The next crossing makes it 6, which is at
			' least 7 - 1, so the loop exits and lines past the closing frequency are ignored.
			If DesdeAc >= HastaSig Then
				ProxComp += 3
				If ProxComp >= MascaraOrigen.Length - 1 Then Exit For
				DesdeSig = MascaraOrigen(Desde + ProxComp)
				Alarma = MascaraOrigen(Desde + 1 + ProxComp)
				Peligro = MascaraOrigen(Desde + 2 + ProxComp)
				HastaSig = MascaraOrigen(Desde + 3 + ProxComp)
			End If
		Next
		Return EstadoOut
	End Function

	''' <summary>
	''' Peligro outranks Alarma, and any other pair, including two default values, gives Normal.
	''' </summary>
	Private Shared Function GetHighEstado(ByVal Estado1 As Dalnolix.MainTraq.Entity.Enu.Estado, ByVal Estado2 As Dalnolix.MainTraq.Entity.Enu.Estado) As Dalnolix.MainTraq.Entity.Enu.Estado
		If Estado1 = Enu.Estado.Peligro Or Estado2 = Enu.Estado.Peligro Then
			Return Enu.Estado.Peligro
		ElseIf Estado1 = Enu.Estado.Alarma Or Estado2 = Enu.Estado.Alarma Then
			Return Enu.Estado.Alarma
		Else
			Return Enu.Estado.Normal
		End If
	End Function

	Public Shared Function ExisteAnalisis(ByVal Punto As Integer, ByVal Tipo As Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis, ByVal Variable As Dalnolix.MainTraq.Entity.Enu.Variable) As Boolean
		Return mAnalisisBusiness.ExisteAnalisis(Punto, Tipo, Variable)
	End Function

	Public Shared Function GetCantidadDeAnalisis(ByVal punto As Integer) As Integer
		Return mAnalisisBusiness.GetCantidadDeAnalisis(punto)
	End Function

End Class
