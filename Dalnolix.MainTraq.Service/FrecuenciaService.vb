Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Business

''' <summary>
''' Shared facade over FrecuenciaBusiness for the characteristic frequencies of the machines.
''' </summary>
Public Class FrecuenciaService

	''' <summary>
	''' One shared business instance serves every call, and no Habilitado switch guards it, so
	''' writes always reach the business layer.
	''' </summary>
	Private Shared mFrecuenciaBusiness As New FrecuenciaBusiness

	Public Shared Sub DeleteFrecuencia(ByVal Frecuencia As Integer)
		mFrecuenciaBusiness.DeleteFrecuencia(Frecuencia)
	End Sub

	''' <summary>
	''' ByRef lets the business call replace the caller's variable, not only change the object it
	''' points to.
	''' </summary>
	Public Shared Sub InsertFrecuencia(ByRef entity As Frecuencia)
		mFrecuenciaBusiness.InsertFrecuencia(entity)
	End Sub

	Public Shared Sub UpdateFrecuenciaPorClaveSec(ByVal entity As Frecuencia)
		mFrecuenciaBusiness.UpdateFrecuenciaPorClaveSec(entity)
	End Sub

	''' <summary>
	''' Existence is keyed by machine and name together.
	''' </summary>
	Public Shared Function ExisteFrecuencia(ByVal Maquina As Integer, ByVal Nombre As String) As Boolean
		Return mFrecuenciaBusiness.ExisteFrecuencia(Maquina, Nombre)
	End Function

	Public Shared Function GetFrecuencias(ByVal Maquina As Integer) As IList
		Return mFrecuenciaBusiness.GetFrecuencias(Maquina)
	End Function

End Class
