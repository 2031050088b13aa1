''' <summary>
''' Static facade over a folder business object for creating, renaming, deleting and browsing a
''' folder tree. It also asks whether a folder has child machines, routes or folders in given
''' conditions. The shared CarpetasHabilitadas list filters roots: GetRaiz and
''' GetCarpetasLivianasRaices keep only roots whose id it contains, and return the unfiltered list
''' when it is Nothing. It starts as an empty list, so both return nothing until callers fill it or
''' set it to Nothing. GetRaices and the child queries never apply this filter.
''' </summary>
Public Class CarpetaService

	Private Shared mCarpetaBusiness As New Business.CarpetaBusiness
	Public Shared Property CarpetasHabilitadas() As ArrayList = New ArrayList

	Public Shared Sub DeleteCarpeta(ByVal Carpeta As Integer)
		mCarpetaBusiness.DeleteCarpeta(Carpeta)
	End Sub

	Public Shared Sub InsertCarpeta(ByRef entity As Dalnolix.MainTraq.Entity.Carpeta)
		mCarpetaBusiness.InsertCarpeta(entity)
	End Sub

	Public Shared Sub UpdateCarpeta(ByVal entity As Dalnolix.MainTraq.Entity.Carpeta)
		mCarpetaBusiness.UpdateCarpeta(entity)
	End Sub

	Public Shared Sub UpdateCarpeta(ByVal Carpeta As Integer, ByVal Nombre As String)
		mCarpetaBusiness.UpdateCarpeta(Carpeta, Nombre)
	End Sub

	Public Shared Function GetRaiz() As System.Collections.IList
		If CarpetasHabilitadas Is Nothing Then
			Return mCarpetaBusiness.GetRaiz()
		Else
			Dim lst As New ArrayList
			For Each CarpetaRaiz As Dalnolix.MainTraq.Entity.Carpeta In mCarpetaBusiness.GetRaiz()
				If CarpetasHabilitadas.Contains(CarpetaRaiz.IdCarpeta) Then
					lst.Add(CarpetaRaiz)
				End If
			Next
			Return lst
		End If
	End Function
	Public Shared Function GetRaices() As System.Collections.IList
		Return mCarpetaBusiness.GetRaiz()
	End Function

	Public Shared Function GetCarpetas(ByVal Carpeta As Integer) As System.Collections.IList
		Return mCarpetaBusiness.GetCarpetas(Carpeta)

	End Function

	Public Shared Function GetCarpeta(ByVal Carpeta As Integer) As Dalnolix.MainTraq.Entity.Carpeta
		Return mCarpetaBusiness.GetCarpeta(Carpeta)
	End Function

	Public Shared Function TieneMaquinasOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
		Return mCarpetaBusiness.TieneMaquinasOCarpetasHijas(Carpeta)
	End Function

	Public Shared Function TieneMaquinasEnAlarmaOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
		Return mCarpetaBusiness.TieneMaquinasEnAlarmaOCarpetasHijas(Carpeta)
	End Function

	Public Shared Function TieneRutasOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
		Return mCarpetaBusiness.TieneRutasOCarpetasHijas(Carpeta)
	End Function

	Public Shared Function TieneRutasVencidasOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
		Return mCarpetaBusiness.TieneRutasVencidasOCarpetasHijas(Carpeta)
	End Function

	Public Shared Function TieneRutasProxSemOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
		Return mCarpetaBusiness.TieneRutasProxSemOCarpetasHijas(Carpeta)
	End Function

	Public Shared Function GetCarpetasLivianasRaices() As System.Collections.IList
		If CarpetasHabilitadas Is Nothing Then
			Return mCarpetaBusiness.GetCarpetasLivianasRaices()
		Else
			Dim lst As New ArrayList
			For Each CarpetaRaiz As Dalnolix.MainTraq.Entity.CarpetaLiviana In mCarpetaBusiness.GetCarpetasLivianasRaices()
				If CarpetasHabilitadas.Contains(CarpetaRaiz.Carpeta) Then
					lst.Add(CarpetaRaiz)
				End If
			Next
			Return lst
		End If

	End Function

	Public Shared Function GetCarpetasLivianas(ByVal CarpetaPadre As Integer) As System.Collections.IList
		Return mCarpetaBusiness.GetCarpetasLivianas(CarpetaPadre)
	End Function

End Class
