''' <summary>
''' Business layer for Espectro records over one shared EspectrosData object. Each insert overload
''' calls the ValidateNew overload whose second argument matches its own, then calls the data layer
''' and throws on a False result. The validation hooks do nothing here, and a subclass can override
''' them to throw. Deletes, counts and queries forward to the data layer without validation and
''' return its result unchanged.
''' </summary>
Public Class EspectroBusinessBase
	''' <summary>
	''' Shared, so one EspectrosData instance serves every instance of this class and its
	''' subclasses.
	''' </summary>
	Protected Shared mEspectroData As New Data.EspectrosData

	Public Overridable Sub Validate( _
		 ByVal entity As Entity.Espectro _
		 )
	End Sub
	''' <summary>
	''' There is one ValidateNew overload per kind of insert. Overload resolution picks it by the
	''' static type of the second argument, which keeps the Lineas, Comentarios, LayOut and Rpm
	''' checks separate.
	''' </summary>
	Public Overridable Sub ValidateNew( _
		 ByVal entity As Entity.Espectro, ByVal Lineas() As Single _
		 )
	End Sub

	Public Overridable Sub ValidateNew( _
		ByVal entity As Entity.Espectro, ByVal Comentarios As String _
		)
	End Sub


	Public Overridable Sub ValidateNew( _
		ByVal entity As Entity.Espectro, ByVal LayOut As Object _
		)
	End Sub


	Public Overridable Sub ValidateNew( _
		ByVal entity As Entity.Espectro, ByVal Rpm As Single _
		)
	End Sub
	''' <summary>
	''' Skips validation; a False from the data layer is reported as not found.
	''' </summary>
	Public Sub DeleteEspectro(ByVal entity As Entity.Espectro)
		If mEspectroData.DeleteEspectro(entity) = False Then
			Throw New Exception("No se encontró el Espectro que desea borrar en la Base de Datos.")
		End If
	End Sub

	''' <summary>
	''' The data layer's Integer result is returned as is and is never turned into an exception.
	''' </summary>
	Public Function DeleteEspectros(ByVal Desde As Date, ByVal Hasta As Date) As Integer
		Return mEspectroData.DeleteEspectros(Desde, Hasta)
	End Function

	Public Function ExistsEspectro( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable, _
		ByVal Fecha As Date _
		) As Boolean
		Return mEspectroData.ExistsEspectro(Punto, Variable, Fecha)
	End Function

	Public Function GetEspectroMemo( _
		ByVal entity As Entity.Espectro, _
		ByVal Tipo As System.Type _
		) As Entity.EspectroMemo
		Return mEspectroData.GetEspectroMemo(entity, Tipo)
	End Function

	Public Function GetEspectros( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable, _
		ByVal Desde As Date, _
		ByVal Hasta As Date _
		) As IList
		Return mEspectroData.GetEspectros(Punto, Variable, Desde, Hasta)
	End Function


	''' <summary>
	''' Adds an RpmMin-to-RpmMax filter to the date-range query above.
	''' </summary>
	Public Function GetEspectros( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable, _
		ByVal RpmMin As Integer, _
		ByVal RpmMax As Integer, _
		ByVal Desde As Date, _
		ByVal Hasta As Date _
		) As IList
		Return mEspectroData.GetEspectros(Punto, Variable, RpmMin, RpmMax, Desde, Hasta)
	End Function


	Public Function GetEspectrosEnAlarma( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable _
		) As IList
		Return mEspectroData.GetEspectrosEnAlarma(Punto, Variable)
	End Function

	''' <summary>
	''' Returns the data layer's entity directly; this layer adds no handling for the case where
	''' none exists.
	''' </summary>
	Public Function GetLastEspectro( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable _
		) As Entity.Espectro
		Return mEspectroData.GetLastEspectro(Punto, Variable)
	End Function
	Public Function GetFirstEspectro( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable _
		) As Entity.Espectro
		Return mEspectroData.GetFirstEspectro(Punto, Variable)
	End Function

	Public Function GetNextEspectros( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable, _
		ByVal Fecha As Date, _
		ByVal Cantidad As Integer _
		) As IList
		Return mEspectroData.GetNextEspectros(Punto, Variable, Fecha, Cantidad)
	End Function

	Public Function GetPreviusEspectros( _
		ByVal Punto As Integer, _
		ByVal Variable As Entity.Enu.Variable, _
		ByVal Fecha As Date, _
		ByVal Cantidad As Integer _
		) As IList
		Return mEspectroData.GetPreviusEspectros(Punto, Variable, Fecha, Cantidad)
	End Function

	Public Sub InsertEspectro(ByRef entity As Entity.Espectro, ByVal Lineas() As Single)
		ValidateNew(entity, Lineas)
		If mEspectroData.SetEspectro(entity, Lineas) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub
	Public Sub InsertEspectro(ByRef entity As Entity.Espectro, ByVal Comentarios As String)
		ValidateNew(entity, Comentarios)
		If mEspectroData.SetEspectro(entity, Comentarios) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub

	''' <summary>
	''' A String LayOut makes ValidateNew resolve to the String (Comentarios) overload, not the
	''' Object overload used by the next method.
	''' </summary>
	Public Sub InsertLayout(ByRef entity As Entity.Espectro, ByVal LayOut As String)
		ValidateNew(entity, LayOut)
		If mEspectroData.SetLayout(entity, LayOut) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub

	Public Sub InsertLayout(ByRef entity As Entity.Espectro, ByVal LayOut As Object)
		ValidateNew(entity, LayOut)
		If mEspectroData.SetLayout(entity, LayOut) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub
	''' <summary>
	''' The Rpm value goes through the Single-typed ValidateNew and SetEspectro overloads.
	''' </summary>
	Public Sub InsertEspectro(ByRef entity As Entity.Espectro, ByVal Rpm As Single)
		ValidateNew(entity, Rpm)
		If mEspectroData.SetEspectro(entity, Rpm) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub

	Public Function GetCantidadDeEspectros(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As Integer
		Return mEspectroData.GetCantidadDeEspectros(Punto, Desde, Hasta)
	End Function
	''' <summary>
	''' Same as the first GetEspectros, but without a Variable filter.
	''' </summary>
	Public Function GetEspectros(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mEspectroData.GetEspectros(Punto, Desde, Hasta)
	End Function

End Class
