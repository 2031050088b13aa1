''' <summary>
''' Validates a Diagnostico by collecting every failure into one CRLF-separated message that is
''' thrown at the end. Responsable must be 1 to 50 characters, Observacion at most 255, and Fecha
''' not before 1 January 2005. Neither Responsable nor Observacion may be Nothing, because their
''' Length is read directly.
''' </summary>
Public Class DiagnosticoBusiness
	Inherits DiagnosticoBusinessBase
	Public Overrides Sub Validate( _
			 ByVal entity As Entity.Diagnostico _
			 )
		Dim Valid As Boolean = False
		Dim errorMessage As String
		' An over-long Responsable and an empty one exclude each other, so at most one of these
		' two messages is added.
		If (entity.Responsable.Length > 50) Then
			Valid = True
			errorMessage &= "El tamaño del Responsable del Diagnóstico no debe ser mayor a 50 caracteres." & Chr(13) & Chr(10)
		ElseIf (entity.Responsable.Length = 0) Then
			Valid = True
			errorMessage &= "No se puede tener un Diagnóstico sin Responsable." & Chr(13) & Chr(10)
		End If
		If (entity.Observacion.Length > 255) Then
			Valid = True
			errorMessage &= "El tamaño de la Observacion del Diagnóstico no debe ser mayor a 255 caracteres." & Chr(13) & Chr(10)
		End If
		If (entity.Fecha < New Date(2005, 1, 1)) Then
			Valid = True
			errorMessage &= "La fecha del diagnóstico no es correcta." & Chr(13) & Chr(10)
		End If
		If (Valid) Then
			Throw New Exception(errorMessage)
		End If
	End Sub

	Public Overrides Sub ValidateNew( _
		 ByVal entity As Entity.Diagnostico _
		 )
		Validate(entity)
	End Sub
End Class
