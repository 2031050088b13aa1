''' <summary>
''' Reads and writes spectral masks as INI files through INIService, using the flat layout
''' EvaluarEspectro in AnalisisService reads: frequency, alarm and danger per band, then a closing
''' frequency, for a length of bands*3+1. Bandas=2, for example, gives seven entries. Reading checks
''' that [MAINTraq] marks the file as spectral masks for the requested variable, then loads the
''' numbered keys from [MASCARA]. It throws on any missing or negative value, danger below alarm, or
''' decreasing frequencies. Writing validates the array shape and stores the same keys plus the band
''' count.
''' </summary>
Public Class MascaraService

	Public Shared Function GetMascaraFromFile(ByVal FileName As String, ByVal EnumVariable As Dalnolix.MainTraq.Entity.Enu.Variable) As Single()
		Dim INI As New INIService(FileName)
		INI.Seccion = "MAINTraq"
		If INI.GetStringValue("Mascaras", -1) <> "Espectrales" Then
			Throw New Exception("Archivo Inválido")
		End If
		If INI.GetIntValue("VarIndex", -1) <> EnumVariable Then
			Throw New Exception("El Archivo no contiene Máscaras Espectrales de esa Variable")
		End If
		INI.Seccion = "MASCARA"
		Dim Bandas As Integer = INI.GetIntValue("Bandas", 0)
		If Bandas <= 0 Then Throw New Exception("El Archivo no contiene Máscaras Espectrales válidas")
		Dim Out() As Single = Array.CreateInstance(GetType(Single), Bandas * 3 + 1)
		Dim i, j As Integer
		j = 1
		For i = 0 To Out.Length - 4 Step 3
			Out(i) = INI.GetSingleValue("Frecuencia" & j.ToString, -1)
			If Out(i) < 0 Then Throw New Exception("El Archivo no contiene Máscaras Espectrales válidas")
			Out(i + 1) = INI.GetSingleValue("Alarma" & j.ToString, -1)
			If Out(i + 1) < 0 Then Throw New Exception("El Archivo no contiene Máscaras Espectrales válidas")
			Out(i + 2) = INI.GetSingleValue("Peligro" & j.ToString, -1)
			If Out(i + 2) < 0 Then Throw New Exception("El Archivo no contiene Máscaras Espectrales válidas")
			If Out(i + 2) < Out(i + 1) Then Throw New Exception("El Archivo no contiene Máscaras Espectrales válidas")
			j += 1
		Next
		Out(Out.Length - 1) = INI.GetSingleValue("FrecuenciaMaximaMascara", -1)
		If Out(Out.Length - 1) < 0 Then Throw New Exception("El Archivo no contiene Máscaras Espectrales válidas")
		For i = 3 To Out.Length - 1 Step 3
			If Out(i) < Out(i - 3) Then Throw New Exception("El Archivo no contiene Máscaras Espectrales válidas")
		Next
		Return Out
	End Function

	Public Shared Sub SetMascaraToFile(ByVal FileName As String, ByVal Mascara() As Single, ByVal EnumVariable As Dalnolix.MainTraq.Entity.Enu.Variable)
		If Mascara Is Nothing Then Throw New Exception("Másara Inválida")
		If Mascara.Length < 4 Then Throw New Exception("Másara Inválida")
		If Mascara.Length Mod 3 <> 1 Then Throw New Exception("Másara Inválida")
		Dim INI As New INIService(FileName)
		INI.Seccion = "MAINTraq"
		INI.SaveProp("Mascaras", "Espectrales")
		INI.SaveProp("VarIndex", CType(EnumVariable, Integer).ToString)
		INI.Seccion = "MASCARA"
		Dim i As Integer = 1
		Dim j As Integer
		For j = 0 To Mascara.Length - 4 Step 3
			INI.SaveProp("Frecuencia" & i.ToString, Mascara(j))
			INI.SaveProp("Alarma" & i.ToString, Mascara(j + 1))
			INI.SaveProp("Peligro" & i.ToString, Mascara(j + 2))
			i += 1
		Next
		INI.SaveProp("Bandas", i - 1)
		INI.SaveProp("FrecuenciaMaximaMascara", Mascara(Mascara.Length - 1))
	End Sub

End Class
