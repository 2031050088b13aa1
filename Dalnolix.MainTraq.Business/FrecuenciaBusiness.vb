''' <summary>
''' Rejects a Frecuencia whose Nombre exceeds 20 characters; Nombre must not be Nothing. ValidateNew
''' applies the same check.
''' </summary>
Public Class FrecuenciaBusiness
	Inherits FrecuenciaBusinessBase
	Public Overrides Sub Validate(ByVal entity As Entity.Frecuencia)
		If (entity.Nombre.Length > 20) Then
			Throw New Exception("El tamaño del Nombre de la frecuencia no debe ser mayor a 20 caracteres.")
		End If
	End Sub

	Public Overrides Sub ValidateNew(ByVal entity As Entity.Frecuencia)
		Validate(entity)
	End Sub
End Class
