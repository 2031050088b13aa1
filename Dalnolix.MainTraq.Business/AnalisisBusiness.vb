''' <summary>
''' Rejects an Analisis whose Referencia is set but earlier than 1 January 2005; Date.MinValue
''' counts as unset and passes. ValidateNew reuses Validate, so inserts and updates apply the same
''' rule.
''' </summary>
Public Class AnalisisBusiness
	Inherits AnalisisBusinessBase


	Public Overrides Sub Validate(ByVal entity As Dalnolix.MainTraq.Entity.Analisis)
		Dim Valid As Boolean = False
		Dim errorMessage As String

		If (Not entity.Referencia = Date.MinValue) And (entity.Referencia < New Date(2005, 1, 1)) Then
			Valid = True
			errorMessage &= "La fecha de la referencia no es correcta." & Chr(13) & Chr(10)
		End If

		If (Valid) Then
			Throw New Exception(errorMessage)
		End If

	End Sub

	Public Overrides Sub ValidateNew(ByVal entity As Dalnolix.MainTraq.Entity.Analisis)
		Validate(entity)
	End Sub
End Class
