''' <summary>
''' Business layer for Diagnostico records over one shared DiagnosticosData object.
''' InsertDiagnostico and both update methods first run an overridable validation hook, which does
''' nothing here and can throw in a subclass. They then call the data layer and turn a False result
''' into an Exception. DeleteDiagnostico skips validation. The read and query methods forward their
''' arguments to the data layer, sometimes in a different order or to a differently named method,
''' and return its result unchanged.
''' </summary>
Public Class DiagnosticoBusinessBase
	''' <summary>
	''' Shared, so one DiagnosticosData instance is used by every instance of this class and its
	''' subclasses.
	''' </summary>
	Protected Shared mDiagnosticosData As New Data.DiagnosticosData

	''' <summary>
	''' UpdateDiagnostico and UpdateDiagnosticoPorClaveSecundaria run this before writing.
	''' </summary>
	Public Overridable Sub Validate( _
				 ByVal entity As Entity.Diagnostico _
				 )
	End Sub
	''' <summary>
	''' InsertDiagnostico runs this before SetDiagnostico.
	''' </summary>
	Public Overridable Sub ValidateNew( _
				 ByVal entity As Entity.Diagnostico _
				 )
	End Sub

	''' <summary>
	''' Both the Diagnostico identifier and the Maquina are passed to the data layer; a False result
	''' is reported as not found.
	''' </summary>
	Public Sub DeleteDiagnostico(ByVal Diagnostico As Integer, ByVal Maquina As Integer)
		If mDiagnosticosData.DeleteDiagnostico(Diagnostico, Maquina) = False Then
			Throw New Exception("No se encontró el Diagnóstico que desea borrar en la Base de Datos.")
		End If
	End Sub


	Public Sub InsertDiagnostico( _
		 ByRef entity As Entity.Diagnostico _
		 )
		ValidateNew(entity)
		' Any False from SetDiagnostico raises this error; a duplicate configuration is suggested
		' as a cause but is not checked here.
		If mDiagnosticosData.SetDiagnostico(entity) = False Then
			Throw New Exception("No se pudo crear este Diagnóstico, puede ser" & Chr(13) & Chr(10) & _
			  "que ya exista uno con la misma configuración.")
		End If
	End Sub
	Public Sub UpdateDiagnostico( _
				ByVal entity As Entity.Diagnostico _
				)
		Validate(entity)
		If mDiagnosticosData.UpdateDiagnostico(entity) = False Then
			Throw New Exception("No se pudo actualizar este Diagnóstico, puede ser" & Chr(13) & Chr(10) & _
			  "que ya exista uno con la misma configuración.")
		End If
	End Sub

	''' <summary>
	''' Validates like UpdateDiagnostico but writes through the data layer's
	''' UpdateDiagnosticoPorClaveSecundaria.
	''' </summary>
	Public Sub UpdateDiagnosticoPorClaveSecundaria(ByVal entity As Entity.Diagnostico)
		Validate(entity)
		If mDiagnosticosData.UpdateDiagnosticoPorClaveSecundaria(entity) = False Then
			Throw New Exception("No se pudo actualizar este Diagnóstico, puede ser" & Chr(13) & Chr(10) & _
			  "que ya exista uno con la misma configuración.")
		End If
	End Sub

	Public Function GetDiagnostico(ByVal Diagnostico As Integer) As Entity.Diagnostico
		Return mDiagnosticosData.GetDiagnostico(Diagnostico)
	End Function

	Public Function GetLastDiagnosticos(ByVal Maquina As Integer, ByVal Cantidad As Integer) As IList
		Return mDiagnosticosData.GetLastDiagnosticos(Maquina, Cantidad)
	End Function

	Public Function GetDiagnosticos(ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mDiagnosticosData.GetDiagnosticos(Desde, Hasta)
	End Function


	''' <summary>
	''' Calls the data layer's GetDiagnosticos with only the Maquina; that overload is chosen by the
	''' single Integer argument.
	''' </summary>
	Public Function GetDiagnosticosDeMaquina(ByVal Maquina As Integer) As IList
		Return mDiagnosticosData.GetDiagnosticos(Maquina)
	End Function

	''' <summary>
	''' The arguments are reordered, because the data layer takes Desde and Hasta before Maquina.
	''' </summary>
	Public Function GetDiagnosticosDeMaquina(ByVal Maquina As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mDiagnosticosData.GetDiagnosticos(Desde, Hasta, Maquina)
	End Function

	Public Function GetIdDiagnosticosDeMaquina(ByVal Maquina As Integer) As IList
		Return mDiagnosticosData.GetIdDiagnosticosDeMaquina(Maquina)
	End Function

	Public Function HayDiagnosticos(ByVal Maquina As Integer) As Boolean
		Return mDiagnosticosData.HayDiagnosticos(Maquina)
	End Function

	''' <summary>
	''' Returns the data layer's Boolean directly; no exception is thrown when nothing matches.
	''' </summary>
	Public Function ExisteDiagnostico(ByVal Maquina As Integer, ByVal Fecha As Date) As Boolean
		Return mDiagnosticosData.ExisteDiagnostico(Maquina, Fecha)
	End Function

	'Queries
	Public Function GetConsultaPorMaquina(ByVal NombreMaquina As String, ByVal Desde As Date, ByVal Hasta As Date) As IList
		' Filters by machine name and date range; the overload below omits the range.
		Return mDiagnosticosData.GetConsultaPorMaquina(NombreMaquina, Desde, Hasta)
	End Function

	Public Function GetConsultaPorMaquina(ByVal NombreMaquina As String) As IList
		Return mDiagnosticosData.GetConsultaPorMaquina(NombreMaquina)
	End Function

	Public Function GetConsultaPorFalla(ByVal Falla As String) As IList
		Return mDiagnosticosData.GetConsultaPorFalla(Falla)
	End Function

	Public Function GetConsultaPorFalla(ByVal Falla As String, ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mDiagnosticosData.GetConsultaPorFalla(Falla, Desde, Hasta)
	End Function

	Public Function GetConsultaPorPrioridad(ByVal Prioridad As Entity.Enu.Prioridad) As IList
		Return mDiagnosticosData.GetConsultaPorPrioridad(Prioridad)
	End Function

	Public Function GetConsultaPorPrioridad(ByVal Prioridad As Entity.Enu.Prioridad, ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mDiagnosticosData.GetConsultaPorPrioridad(Prioridad, Desde, Hasta)
	End Function
	Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Desde, Hasta)
	End Function

	Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Desde, Hasta, Tipo)
	End Function

	''' <summary>
	''' ObsCumplida is forwarded as an extra filter. These overloads differ only in which of the
	''' date range, Tipo, ObsCumplida and Prioridad they pass on.
	''' </summary>
	Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Desde, Hasta, Tipo, ObsCumplida)
	End Function

	Public Function GetConsultaPorDiagnostico(ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Tipo)
	End Function

	Public Function GetConsultaPorDiagnostico(ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Tipo, ObsCumplida)
	End Function

	''' <summary>
	''' Despite its name, this overload forwards to the data layer's GetConsultaPorPrioridad with
	''' Prioridad moved first. It therefore filters by priority and date range, with no
	''' DiagnosticoDeMaquina filter. It is chosen over the Desde, Hasta, Tipo overload by the enum
	''' type of its third argument.
	''' </summary>
	Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Prioridad As Entity.Enu.Prioridad) As IList
		Return mDiagnosticosData.GetConsultaPorPrioridad(Prioridad, Desde, Hasta)
	End Function

	Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina, ByVal Prioridad As Entity.Enu.Prioridad) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Desde, Hasta, Tipo, Prioridad)
	End Function

	''' <summary>
	''' The fullest query, passing the date range, Tipo, ObsCumplida and Prioridad in that order.
	''' </summary>
	Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean, ByVal Prioridad As Entity.Enu.Prioridad) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Desde, Hasta, Tipo, ObsCumplida, Prioridad)
	End Function

	Public Function GetConsultaPorDiagnostico(ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina, ByVal Prioridad As Entity.Enu.Prioridad) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Tipo, Prioridad)
	End Function

	Public Function GetConsultaPorDiagnostico(ByVal Tipo As Entity.Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean, ByVal Prioridad As Entity.Enu.Prioridad) As IList
		Return mDiagnosticosData.GetConsultaPorDiagnostico(Tipo, ObsCumplida, Prioridad)
	End Function
End Class
