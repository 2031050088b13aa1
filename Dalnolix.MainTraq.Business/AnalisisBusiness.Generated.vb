''' <summary>
''' Business layer for Analisis records over one shared AnalisisData object. Insert and update paths
''' first run an overridable validation hook. The hook does nothing here, and a subclass can
''' override it to throw. Each path then calls the data layer and turns a False result into an
''' Exception. The message is chosen from entity.Tipo: one text for Espectro, one for FormaDeOnda,
''' and a generic text for any other value. Deletion skips validation, and the read and existence
''' methods return the data layer's result without adding checks.
''' </summary>
Public Class AnalisisBusinessBase
	''' <summary>
	''' Shared, so a single AnalisisData is created when the class is first used, and every
	''' instance, including subclass instances, works through it.
	''' </summary>
	Protected Shared mAnalisisData As New Data.AnalisisData

	''' <summary>
	''' Both UpdateAnalisis overloads call this before any write, so an override that throws stops
	''' the update before the data layer is reached.
	''' </summary>
	Public Overridable Sub Validate( _
		ByVal entity As Entity.Analisis _
	)
	
	End Sub
	
	''' <summary>
	''' InsertAnalisis calls this before SetAnalisis, so an override that throws prevents the
	''' insert.
	''' </summary>
	Public Overridable Sub ValidateNew( _
		ByVal entity As Entity.Analisis _
	)
	
	End Sub

	''' <summary>
	''' A False from the data layer is reported as not found; the Tipo switch only selects the
	''' wording of the message.
	''' </summary>
	Public Sub DeleteAnalisis(ByVal entity As Entity.Analisis)
		If mAnalisisData.DeleteAnalisis(entity) = False Then
			Select Case entity.Tipo
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.Espectro
					Throw New Exception("No se encontró el Espectro que desea borrar en la Base de Datos.")
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.FormaDeOnda
					Throw New Exception("No se encontró la Forma de Onda que desea borrar en la Base de Datos.")
				Case Else
					Throw New Exception("No se encontró el Análisis que desea borrar en la Base de Datos.")
			End Select
		End If
	End Sub


	Public Function GetAnalisisDeMaquina(ByVal Maquina As Integer) As IList
	
		Return mAnalisisData.GetAnalisisDeMaquina(Maquina)
	
	End Function

	Public Function GetAnalisisDePunto(ByVal Punto As Integer) As IList
	
		Return mAnalisisData.GetAnalisisDePunto(Punto)
	
	End Function


	Public Function GetAnalisisDeRuta(ByVal Ruta As Integer) As IList
	
		Return mAnalisisData.GetAnalisisDeRuta(Ruta)
	
	End Function

	Public Sub InsertAnalisis( _
	ByRef entity As Entity.Analisis _
)
		ValidateNew(entity)
		' Any False from SetAnalisis raises this error; a duplicate configuration is named as a
		' possible cause but is not checked here.
		If mAnalisisData.SetAnalisis(entity) = False Then
			Select Case entity.Tipo
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.Espectro
					Throw New Exception("No se pudo crear este Espectro, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista uno con la misma configuración.")
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.FormaDeOnda
					Throw New Exception("No se pudo crear esta Forma de Onda, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista una con la misma configuración.")
				Case Else
					Throw New Exception("No se pudo crear este Análisis, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista uno con la misma configuración.")
			End Select
		End If
	End Sub


	Public Sub UpdateAnalisis( _
		ByVal entity As Entity.Analisis _
	)
		Validate(entity)
		If mAnalisisData.UpdateAnalisis(entity) = False Then
			Select Case entity.Tipo
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.Espectro
					Throw New Exception("No se pudo actualizar este Espectro, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista uno con la misma configuración.")
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.FormaDeOnda
					Throw New Exception("No se pudo actualizar esta Forma de Onda, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista una con la misma configuración.")
				Case Else
					Throw New Exception("No se pudo actualizar este Análisis, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista uno con la misma configuración.")
			End Select
		End If
	End Sub

	''' <summary>
	''' Validation and error handling are the same as in the one-argument overload; Estado is only
	''' forwarded to the data layer.
	''' </summary>
	Public Sub UpdateAnalisis(ByVal entity As Entity.Analisis, ByVal Estado As Entity.Enu.Estado)
		Validate(entity)
		If mAnalisisData.UpdateAnalisis(entity, Estado) = False Then
			Select Case entity.Tipo
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.Espectro
					Throw New Exception("No se pudo actualizar este Espectro, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista uno con la misma configuración.")
				Case Dalnolix.MainTraq.Entity.Enu.TipoDeAnalisis.FormaDeOnda
					Throw New Exception("No se pudo actualizar esta Forma de Onda, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista una con la misma configuración.")
				Case Else
					Throw New Exception("No se pudo actualizar este Análisis, puede ser" & Chr(13) & Chr(10) & _
			  			"que ya exista uno con la misma configuración.")
			End Select
		End If
	End Sub

	Public Function ExisteAnalisis(ByVal Punto As Integer, ByVal Tipo As Entity.Enu.TipoDeAnalisis, ByVal Variable As Entity.Enu.Variable) As Boolean
	
		Return mAnalisisData.ExisteAnalisis(Punto, Tipo, Variable)
	
	End Function

	
	Public Function GetCantidadDeAnalisis(ByVal punto As Integer) As Integer
	
		Return mAnalisisData.GetCantidadDeAnalisis(punto)

	End Function
	
End Class
