Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Business

''' <summary>
''' Shared facade over MantenimientoBusiness for the maintenance records of the machines.
''' </summary>
Public Class MantenimientoService

	''' <summary>
	''' One shared business instance serves every call; unlike MaquinaService there is no Habilitado
	''' switch, so every read and write is passed on.
	''' </summary>
	Private Shared mMantenimientoBusiness As New MantenimientoBusiness

	''' <summary>
	''' Deletes take only the integer id, while the updates below take the whole entity.
	''' </summary>
	Public Shared Sub DeleteMantenimiento(ByVal Mantenimiento As Integer)
		mMantenimientoBusiness.DeleteMantenimiento(Mantenimiento)
	End Sub

	''' <summary>
	''' ByRef lets the business call replace the caller's variable, not only change the object it
	''' points to.
	''' </summary>
	Public Shared Sub InsertMantenimiento(ByRef entity As Mantenimiento)
		mMantenimientoBusiness.InsertMantenimiento(entity)
	End Sub

	Public Shared Sub UpdateMantenimiento(ByVal entity As Mantenimiento)
		mMantenimientoBusiness.UpdateMantenimiento(entity)
	End Sub

	Public Shared Sub UpdateMantenimientoPorClaveSecundaria(ByVal entity As Mantenimiento)
		mMantenimientoBusiness.UpdateMantenimientoPorClaveSecundaria(entity)
	End Sub

	''' <summary>
	''' Existence is keyed by machine, date and title together.
	''' </summary>
	Public Shared Function ExisteMantenimiento(ByVal Maquina As Integer, ByVal Fecha As Date, ByVal Titulo As String) As Boolean
		Return mMantenimientoBusiness.ExisteMantenimiento(Maquina, Fecha, Titulo)
	End Function

	Public Shared Function GetMantenimiento(ByVal Mantenimiento As Integer) As Mantenimiento
		Return mMantenimientoBusiness.GetMantenimiento(Mantenimiento)
	End Function

	Public Shared Function GetMantenimientos(ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mMantenimientoBusiness.GetMantenimientos(Desde, Hasta)
	End Function

	Public Shared Function GetMantenimientosDeMaquina(ByVal Maquina As Integer) As IList
		Return mMantenimientoBusiness.GetMantenimientosDeMaquina(Maquina)
	End Function

	Public Shared Function GetIdMantenimientosDeMaquina(ByVal Maquina As Integer) As IList
		Return mMantenimientoBusiness.GetIdMantenimientosDeMaquina(Maquina)
	End Function

	''' <summary>
	''' The argument types decide at compile time whether this version or the machine-name version
	''' below is called.
	''' </summary>
	Public Shared Function GetConsultaDeMantenimiento(ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mMantenimientoBusiness.GetConsultaDeMantenimiento(Desde, Hasta)
	End Function

	Public Shared Function GetConsultaDeMantenimiento(ByVal NombreMaquina As String) As IList
		Return mMantenimientoBusiness.GetConsultaDeMantenimiento(NombreMaquina)
	End Function

	''' <summary>
	''' This needs its own name because a second overload taking one String would have the same
	''' signature as the machine-name query.
	''' </summary>
	Public Shared Function GetConsultaDeMantenimientoPorTexto(ByVal Texto As String) As IList
		Return mMantenimientoBusiness.GetConsultaDeMantenimientoPorTexto(Texto)
	End Function

End Class
