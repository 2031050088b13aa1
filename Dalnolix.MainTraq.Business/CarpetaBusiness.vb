''' <summary>
''' Validates a Carpeta by collecting every failed check into one message and throwing it at the
''' end. A Nothing or empty Nombre, a Nombre over 50 characters, or an IdCarpeta equal to its Padre
''' each fail. ValidateNew applies the same checks.
''' </summary>
Public Class CarpetaBusiness
	Inherits CarpetaBusinessBase

	Public Overrides Sub Validate(ByVal entity As Dalnolix.MainTraq.Entity.Carpeta)
		Dim Valid As Boolean = False
		Dim errorMessage As String

		If (entity.Nombre IsNot Nothing AndAlso entity.Nombre.Length > 50) Then
			Valid = True
			errorMessage &= "El tamaño del Nombre de la Carpeta no debe ser mayor a 50 caracteres."
		End If

		If (entity.Nombre Is Nothing OrElse entity.Nombre.Length = 0) Then
			Valid = True
			errorMessage &= "No se puede tener una Carpeta sin Nombre."
		End If

		' For example, IdCarpeta 7 with Padre 7 fails.
		If (entity.IdCarpeta = entity.Padre) Then
			Valid = True
			errorMessage &= "No se puede actualizar una carpeta con una ubicación erronea."
		End If

		If (Valid) Then
			Throw New Exception(errorMessage)
		End If

	End Sub
	Public Overrides Sub ValidateNew(ByVal entity As Dalnolix.MainTraq.Entity.Carpeta)
		Validate(entity)
	End Sub
End Class
