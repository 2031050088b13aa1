''' <summary>
''' Business layer for Frecuencia records over one shared FrecuenciasData object. Inserts run
''' ValidateNew and updates run Validate before calling the data layer, and a False result becomes
''' an Exception. The hooks do nothing here. Deletes and reads forward to the data layer unchanged.
''' </summary>
Public Class FrecuenciaBusinessBase
	Protected Shared mFrecuenciaData As New Data.FrecuenciasData

	Public Overridable Sub Validate(ByVal entity As Entity.Frecuencia)
	End Sub
	Public Overridable Sub ValidateNew(ByVal entity As Entity.Frecuencia)
	End Sub
	''' <summary>
	''' Deletes by identifier without validation; a False result is reported as not found.
	''' </summary>
	Public Sub DeleteFrecuencia(ByVal Frecuencia As Integer)
		If mFrecuenciaData.DeleteFrecuencia(Frecuencia) = False Then
			Throw New Exception("No se encontró la Frecuencia Característica que desea borrar en la Base de Datos.")
		End If
	End Sub

	Public Sub InsertFrecuencia(ByRef entity As Entity.Frecuencia)
		ValidateNew(entity)
		If mFrecuenciaData.SetFrecuencia(entity) = False Then
			Throw New Exception("No se pudo crear esta Frecuencia, puede ser" & Chr(13) & Chr(10) & _
	  		"que ya exista una con la misma configuración.")
		End If
	End Sub

	''' <summary>
	''' Both update methods validate the same way and differ only in the data-layer method they
	''' call.
	''' </summary>
	Public Sub UpdateFrecuencia(ByVal entity As Entity.Frecuencia)
		Validate(entity)
		If mFrecuenciaData.UpdateFrecuencia(entity) = False Then
			Throw New Exception("No se pudo actualizar esta Carpeta, puede ser" & Chr(13) & Chr(10) & _
			"que ya exista una con la misma configuración.")
		End If
	End Sub

	Public Sub UpdateFrecuenciaPorClaveSec(ByVal entity As Entity.Frecuencia)
		Validate(entity)
		If mFrecuenciaData.UpdateFrecuenciaPorClaveSec(entity) = False Then
			Throw New Exception("No se pudo actualizar esta Carpeta, puede ser" & Chr(13) & Chr(10) & _
			"que ya exista una con la misma configuración.")
		End If
	End Sub

	Public Function GetFrecuencias(ByVal Maquina As Integer) As IList
		Return mFrecuenciaData.GetFrecuencias(Maquina)
	End Function

	Public Function GetFrecuencia(ByVal Frecuencia As Integer) As Entity.Frecuencia
		Return mFrecuenciaData.GetFrecuencia(Frecuencia)
	End Function

	''' <summary>
	''' A Boolean check by Maquina and Nombre that raises nothing, so callers decide what a match
	''' means.
	''' </summary>
	Public Function ExisteFrecuencia(ByVal Maquina As Integer, ByVal Nombre As String) As Boolean
		Return mFrecuenciaData.ExisteFrecuencia(Maquina, Nombre)
	End Function

End Class
