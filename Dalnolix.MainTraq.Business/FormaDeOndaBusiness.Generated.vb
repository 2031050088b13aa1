''' <summary>
''' Business layer for FormaDeOnda records over one shared FormaDeOndasData object, built like the
''' Espectro layer. Each insert overload runs the ValidateNew overload that matches its second
''' argument, calls the data layer, and throws on a False result. The hooks do nothing here, and a
''' subclass can override them. Deletes, counts and queries pass straight to the data layer with no
''' validation.
''' </summary>
Public Class FormaDeOndaBusinessBase
	''' <summary>
	''' Shared, so every instance of this class and its subclasses uses the same FormaDeOndasData.
	''' </summary>
	Protected Shared mFormaDeOndaData As New Data.FormaDeOndasData


	Public Overridable Sub Validate(ByVal entity As Entity.FormaDeOnda)
	End Sub

	''' <summary>
	''' Muestras, Comentarios, LayOut and Rpm each get their own hook, chosen by the static type of
	''' the second argument of the insert that calls it.
	''' </summary>
	Public Overridable Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal Muestras() As Single)
	End Sub

	Public Overridable Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal Comentarios As String)
	End Sub

	Public Overridable Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal LayOut As Object)
	End Sub

	Public Overridable Sub ValidateNew(ByVal entity As Entity.FormaDeOnda, ByVal Rpm As Single)
	End Sub
	''' <summary>
	''' Skips validation; a False from the data layer is reported as not found.
	''' </summary>
	Public Sub DeleteFormaDeOnda(ByVal entity As Entity.FormaDeOnda)
		If mFormaDeOndaData.DeleteFormaDeOnda(entity) = False Then
			Throw New Exception("No se encontró la Forma de Onda que desea borrar en la Base de Datos.")
		End If
	End Sub

	''' <summary>
	''' Returns whatever the data layer gives, typed as Object, without turning it into an
	''' exception.
	''' </summary>
	Public Function DeleteFormasdeOnda(ByVal Desde As Date, ByVal Hasta As Date) As Object
		Return mFormaDeOndaData.DeleteFormasDeOnda(Desde, Hasta)
	End Function

	Public Function ExistsFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Entity.Enu.Variable, ByVal Fecha As Date) As Boolean
		Return mFormaDeOndaData.ExistsFormaDeOnda(Punto, Variable, Fecha)
	End Function

	''' <summary>
	''' Tipo is forwarded to the data layer alongside the entity; this layer does not inspect it.
	''' </summary>
	Public Function GetFormaDeOndaMemo( _
		ByVal entity As Entity.FormaDeOnda, _
		ByVal Tipo As System.Type _
		) As Entity.FormaDeOndaMemo
		Return mFormaDeOndaData.GetFormaDeOndaMemo(entity, Tipo)
	End Function

	''' <summary>
	''' Queries by Punto, Variable and date range; the overload at the end of the class omits
	''' Variable.
	''' </summary>
	Public Function GetFormasDeOndas(ByVal Punto As Integer, ByVal Variable As Entity.Enu.Variable, ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mFormaDeOndaData.GetFormasDeOnda(Punto, Variable, Desde, Hasta)
	End Function

	Public Function GetLastFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Entity.Enu.Variable) As Entity.FormaDeOnda
		Return mFormaDeOndaData.GetLastFormaDeOnda(Punto, Variable)
	End Function
	Public Function GetFirstFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Entity.Enu.Variable) As Entity.FormaDeOnda
		Return mFormaDeOndaData.GetFirstFormaDeOnda(Punto, Variable)
	End Function

	Public Function GetNextFormasDeOndas(ByVal Punto As Integer, ByVal Variable As Entity.Enu.Variable, _
			ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
		Return mFormaDeOndaData.GetNextFormasDeOnda(Punto, Variable, Fecha, Cantidad)
	End Function

	Public Function GetPreviusFormasDeOndas(ByVal Punto As Integer, ByVal Variable As Entity.Enu.Variable, _
		ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
		Return mFormaDeOndaData.GetPreviusFormasDeOnda(Punto, Variable, Fecha, Cantidad)
	End Function

	''' <summary>
	''' ValidateNew runs first, so an override that throws keeps SetFormaDeOnda from being called.
	''' </summary>
	Public Sub InsertFormaDeOnda(ByRef entity As Entity.FormaDeOnda, ByVal Muestras() As Single)
		ValidateNew(entity, Muestras)
		If mFormaDeOndaData.SetFormaDeOnda(entity, Muestras) = False Then
			Throw New Exception("No se pudo crear esta Forma de Onda.")
		End If
	End Sub

	Public Sub InsertFormaDeOnda(ByRef entity As Entity.FormaDeOnda, ByVal Comentarios As String)
		ValidateNew(entity, Comentarios)
		If mFormaDeOndaData.SetFormaDeOnda(entity, Comentarios) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub

	''' <summary>
	''' Unlike the Espectro layer, the LayOut is stored through SetFormaDeOnda rather than through a
	''' separate layout method.
	''' </summary>
	Public Sub InsertFormaDeOnda(ByRef entity As Entity.FormaDeOnda, ByVal LayOut As Object)
		ValidateNew(entity, LayOut)
		If mFormaDeOndaData.SetFormaDeOnda(entity, LayOut) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub

	Public Sub InsertFormaDeOnda(ByRef entity As Entity.FormaDeOnda, ByVal Rpm As Single)
		ValidateNew(entity, Rpm)
		If mFormaDeOndaData.SetFormaDeOnda(entity, Rpm) = False Then
			Throw New Exception("No se pudo crear este Espectro.")
		End If
	End Sub
	Public Function GetCantidadDeFormasDeOnda(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As Integer
		Return mFormaDeOndaData.GetCantidadDeFormasDeOnda(Punto, Desde, Hasta)
	End Function

	Public Function GetFormasDeOndas(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
		Return mFormaDeOndaData.GetFormasDeOnda(Punto, Desde, Hasta)
	End Function


End Class
