''' <summary>
''' Supplies the FormaDeOnda checks. Every ValidateNew path requires a Fecha not before 1 January
''' 2005, and the Rpm path first rejects a negative Rpm. Muestras, Comentarios and LayOut get no
''' checks of their own.
''' </summary>
Public Class FormaDeOndaBusiness
	Inherits FormaDeOndaBusinessBase

	Public Overrides Sub Validate(ByVal entity As Entity.FormaDeOnda)
		Dim Valid As Boolean = False
		Dim errorMessage As String
		If (entity.Fecha < New Date(2005, 1, 1)) Then
			Valid = True
			errorMessage &= "La fecha de la forma de onda no es correcta." & Chr(13) & Chr(10)
		End If

		If (Valid) Then
			Throw New Exception(errorMessage)
		End If
	End Sub

	Public Overrides Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal Rpm As Single)
		' A negative Rpm throws its own message before the date is checked, so an Rpm of -1 with a
		' 2004 Fecha reports only the Rpm error.
		If Rpm < 0 Then
			Throw New Exception("Las rpm no pueden ser negativas")
		Else
			Validate(entity)
		End If
	End Sub

	Public Overrides Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal Muestras() As Single)
		Validate(entity)
	End Sub

	Public Overrides Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal Comentarios As String)
		Validate(entity)
	End Sub

	Public Overrides Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal LayOut As Object)
		Validate(entity)
	End Sub

End Class
