Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Business

''' <summary>
''' Shared facade over DiagnosticoBusiness for the diagnoses of the machines and their queries.
''' </summary>
Public Class DiagnosticoService

	''' <summary>
	''' One DiagnosticoBusiness instance is created when the class is first used and is shared by
	''' every caller of these shared methods. Each method passes its arguments to it unchanged and
	''' returns its result as is.
	''' </summary>
	Private Shared mDiagnosticoBusiness As New DiagnosticoBusiness

	''' <summary>
	''' Both the diagnosis id and the machine id go to the business layer, so a caller needs both
	''' values, not just the diagnosis id.
	''' </summary>
	Public Shared Sub DeleteDiagnostico(ByVal Diagnostico As Integer, ByVal Maquina As Integer)
		mDiagnosticoBusiness.DeleteDiagnostico(Diagnostico, Maquina)
	End Sub

	''' <summary>
	''' entity is taken ByRef. A reference that the business layer replaces reaches the caller only
	''' if DiagnosticoBusiness.InsertDiagnostico also takes it ByRef.
	''' </summary>
	Public Shared Sub InsertDiagnostico(ByRef entity As Diagnostico)
		mDiagnosticoBusiness.InsertDiagnostico(entity)
	End Sub

	Public Shared Sub UpdateDiagnostico(ByVal entity As Diagnostico)
		mDiagnosticoBusiness.UpdateDiagnostico(entity)
	End Sub

	''' <summary>
	''' This is a separate business call from UpdateDiagnostico, which takes the same entity type.
	''' Callers pick one or the other; this method does not call UpdateDiagnostico.
	''' </summary>
	Public Shared Sub UpdateDiagnosticoPorClaveSecundaria(ByVal entity As Diagnostico)
		mDiagnosticoBusiness.UpdateDiagnosticoPorClaveSecundaria(entity)
	End Sub

	''' <summary>
	''' The check is made per machine and date, so callers can test for a diagnosis on that date
	''' before inserting one.
	''' </summary>
	Public Shared Function ExisteDiagnostico(ByVal Maquina As Integer, ByVal Fecha As Date) As Boolean
		Return mDiagnosticoBusiness.ExisteDiagnostico(Maquina, Fecha)
	End Function

	Public Shared Function GetDiagnostico(ByVal Diagnostico As Integer) As Diagnostico
		Return mDiagnosticoBusiness.GetDiagnostico(Diagnostico)
	End Function

	''' <summary>
	''' The date range goes to the business layer as given. Nothing here checks that Desde comes
	''' before Hasta.
	''' </summary>
	Public Shared Function GetDiagnosticos(ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mDiagnosticoBusiness.GetDiagnosticos(Desde, Hasta)
	End Function

	Public Shared Function GetDiagnosticosDeMaquina(ByVal Maquina As Integer) As IList
		Return mDiagnosticoBusiness.GetDiagnosticosDeMaquina(Maquina)
	End Function

	Public Shared Function GetIdDiagnosticosDeMaquina(ByVal Maquina As Integer) As IList
		Return mDiagnosticoBusiness.GetIdDiagnosticosDeMaquina(Maquina)
	End Function

	''' <summary>
	''' The machine is given by name here, while the other methods take numeric ids.
	''' </summary>
	Public Shared Function GetConsultaPorMaquina(ByVal NombreMaquina As String) As IList
		Return mDiagnosticoBusiness.GetConsultaPorMaquina(NombreMaquina)
	End Function

	Public Shared Function GetConsultaPorFalla(ByVal Falla As String) As IList
		Return mDiagnosticoBusiness.GetConsultaPorFalla(Falla)
	End Function

	Public Shared Function GetConsultaPorPrioridad(ByVal Prioridad As Enu.Prioridad) As IList
		Return mDiagnosticoBusiness.GetConsultaPorPrioridad(Prioridad)
	End Function

	''' <summary>
	''' The GetConsultaPorDiagnostico overloads differ only in which filters they pass. Each one
	''' forwards to the business overload that takes the same arguments.
	''' </summary>
	Public Shared Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Desde, Hasta)
	End Function

	Public Shared Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Enu.DiagnosticoDeMaquina) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Desde, Hasta, Tipo)
	End Function

	Public Shared Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Desde, Hasta, Tipo, ObsCumplida)
	End Function

	''' <summary>
	''' The fourth argument is a Prioridad, not a Boolean, so overload resolution picks this
	''' overload over the ObsCumplida one.
	''' </summary>
	Public Shared Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Enu.DiagnosticoDeMaquina, ByVal Prioridad As Enu.Prioridad) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Desde, Hasta, Tipo, Prioridad)
	End Function

	Public Shared Function GetConsultaPorDiagnostico(ByVal Desde As Date, ByVal Hasta As Date, ByVal Tipo As Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean, ByVal Prioridad As Enu.Prioridad) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Desde, Hasta, Tipo, ObsCumplida, Prioridad)
	End Function

	''' <summary>
	''' Without Desde and Hasta, the query is given no date range.
	''' </summary>
	Public Shared Function GetConsultaPorDiagnostico(ByVal Tipo As Enu.DiagnosticoDeMaquina) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Tipo)
	End Function

	Public Shared Function GetConsultaPorDiagnostico(ByVal Tipo As Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Tipo, ObsCumplida)
	End Function

	Public Shared Function GetConsultaPorDiagnostico(ByVal Tipo As Enu.DiagnosticoDeMaquina, ByVal Prioridad As Enu.Prioridad) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Tipo, Prioridad)
	End Function

	Public Shared Function GetConsultaPorDiagnostico(ByVal Tipo As Enu.DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean, ByVal Prioridad As Enu.Prioridad) As IList
		Return mDiagnosticoBusiness.GetConsultaPorDiagnostico(Tipo, ObsCumplida, Prioridad)
	End Function

End Class
