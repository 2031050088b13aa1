''' <summary>
''' Supplies the checks behind the Espectro hooks. Every path requires a Fecha not before 1 January
''' 2005. The Lineas insert also rejects any negative line value, and the Rpm insert rejects a
''' negative Rpm. The Comentarios and LayOut overloads check only the date.
''' </summary>
Public Class EspectroBusiness
	Inherits EspectroBusinessBase

	Public Overrides Sub Validate( _
				 ByVal entity As Entity.Espectro _
				 )
		Dim Valid As Boolean = False
		Dim errorMessage As String
		If (entity.Fecha < New Date(2005, 1, 1)) Then
			Valid = True
			errorMessage &= "La fecha del espectro no es correcta." & Chr(13) & Chr(10)
		End If

		If (Valid) Then
			Throw New Exception(errorMessage)
		End If
	End Sub
	Public Overrides Sub ValidateNew( _
		 ByVal entity As Entity.Espectro, ByVal Lineas() As Single _
		 )
		Validate(entity)
		' An empty Lineas array passes, while a Nothing array makes For Each throw before any line
		' is checked.
		For Each l As Single In Lineas
			If l < 0 Then
				Throw New Exception("Las lineas espectrales no puende ser negativas")
			End If
		Next
	End Sub

	Public Overrides Sub ValidateNew( _
		ByVal entity As Entity.Espectro, ByVal Comentarios As String _
		)
		Validate(entity)
	End Sub


	Public Overrides Sub ValidateNew( _
		ByVal entity As Entity.Espectro, ByVal LayOut As Object _
		)
		Validate(entity)
	End Sub


	Public Overrides Sub ValidateNew( _
		ByVal entity As Entity.Espectro, ByVal Rpm As Single _
		)
		If Rpm < 0 Then
			Throw New Exception("Las rpm no pueden ser negativas")
		Else
			Validate(entity)
		End If
	End Sub
End Class
