' Forwards route storage and queries to one shared RutaBusiness instance and adds two operations
' of its own. RutaInspeccionada stamps an inspection date, schedules the next one Periodo days
' later, saves the route and reports any failure as False. GetEspacioEnRuta sorts the route's
' points by sequence to count machines and points, then gets the analysis counts from private
' helpers.
Imports Dalnolix.MainTraq.Business
Imports Dalnolix.MainTraq.Entity

Public Class RutaService

	Private Shared mRutaBusiness As New RutaBusiness()

	Public Shared Sub DeleteRuta(ByVal Ruta As Integer)

		mRutaBusiness.DeleteRuta(Ruta)

	End Sub
	Public Shared Sub DeleteRutas(ByVal Carpeta As Integer)

		mRutaBusiness.DeleteRutas(Carpeta)

	End Sub
	Public Shared Sub InsertRuta(ByRef entity As Ruta)

		mRutaBusiness.InsertRuta(entity)

	End Sub
	Public Shared Sub UpdateRuta(ByVal entity As Ruta)

		mRutaBusiness.UpdateRuta(entity)

	End Sub

	Public Shared Function GetMaxFechaDeRuta(ByVal Ruta As Integer) As Date

		Return mRutaBusiness.GetMaxFechaDeRuta(Ruta)

	End Function

	Private Shared Function GetCantidadDeAnalisis(ByVal Ruta As Integer) As Integer

		Return mRutaBusiness.GetCantidadDeAnalisis(Ruta)

	End Function
	Private Shared Function GetCantidadDeMaquinas(ByVal Ruta As Integer) As Integer

		Return mRutaBusiness.GetCantidadDeMaquinas(Ruta)

	End Function

	Public Shared Function GetCantidadDePuntos(ByVal Ruta As Integer) As Integer

		Return mRutaBusiness.GetCantidadDePuntos(Ruta)

	End Function

	Private Shared Function GetEspacioDeAnalisis(ByVal Ruta As Integer) As Integer

		Return mRutaBusiness.GetEspacioDeAnalisis(Ruta)

	End Function

	Public Shared Function GetRuta(ByVal Ruta As Integer) As Ruta

		Return mRutaBusiness.GetRuta(Ruta)

	End Function
	Public Shared Function GetRutasDeCarpeta(ByVal Carpeta As Integer) As IList

		Return mRutaBusiness.GetRutasDeCarpeta(Carpeta)

	End Function
	Public Shared Function GetRutasDeMaquina(ByVal Maquina As Integer) As IList

		Return mRutaBusiness.GetRutasDeMaquina(Maquina)

	End Function
	Public Shared Function GetRutasVencidas(ByVal Fecha As Date) As IList

		Return mRutaBusiness.GetRutasVencidas(Fecha)

	End Function

	Public Shared Function GetRutasDesdeHasta(ByVal Desde As Date, ByVal Hasta As Date) As IList

		Return mRutaBusiness.GetRutasEntreFechas(Desde, Hasta)

	End Function

	''' <summary>
	''' With Periodo 30, ProximaInspeccion becomes Fecha plus 30 days. If GetRuta returns Nothing,
	''' the first assignment throws; that exception, like any other here, is caught and gives False.
	''' </summary>
	Public Shared Function RutaInspeccionada(ByVal Ruta As Integer, ByVal Fecha As Date) As Boolean

		Dim R As Ruta

		Try
			R = mRutaBusiness.GetRuta(Ruta)
			R.UltimaInspeccion = Fecha
			R.ProximaInspeccion = Fecha.AddDays(R.Periodo)
			mRutaBusiness.UpdateRuta(R)
			Return True
		Catch ex As Exception
			Return False
		End Try

       End Function

       ''' <summary>
       ''' Uses the given object without reloading it, so whatever else R holds is saved along with
       ''' the two dates.
       ''' </summary>
       Public Shared Function RutaInspeccionada(ByVal R As Ruta, ByVal Fecha As Date) As Boolean


           Try
               R.UltimaInspeccion = Fecha
               R.ProximaInspeccion = Fecha.AddDays(R.Periodo)
               mRutaBusiness.UpdateRuta(R)
               Return True
           Catch ex As Exception
               Return False
           End Try

       End Function

       ''' <summary>
       ''' Orders points by Secuencia using the default comparer; any item that is not a Punto makes
       ''' the cast throw.
       ''' </summary>
       Private class OrdenarPorSecuencia
           Implements IComparer
           Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
           Return Comparer.Default.Compare(CType(x, Punto).Secuencia, CType(y, Punto).Secuencia)
           End Function
       End Class

	Public Class RutaEspacio

		Friend _Maquinas As Integer = 0
		Friend _Puntos As Integer = 0
		Friend _Analisis As Integer = 0
		Friend _Datos As Integer = 0

		Public ReadOnly Property CantidadDeMaquinas() As Integer
			Get
				Return _Maquinas
			End Get
		End Property
		Public ReadOnly Property CantidadDePuntos() As Integer
			Get
				Return _Puntos
			End Get
		End Property
		Public ReadOnly Property CantidadDeAnalisis() As Integer
			Get
				Return _Analisis
			End Get
		End Property
		Public ReadOnly Property CantidadDeDatos() As Integer
			Get
				Return _Datos
			End Get
		End Property

	End Class

	Public Shared Function GetEspacioEnRuta(ByVal Ruta As Integer) As RutaEspacio

		' The IList is assigned to an ArrayList, so the object returned must actually be an
		' ArrayList or the conversion throws.
		Dim L As ArrayList = PuntoService.GetPuntosDeRuta(Ruta)
		Dim RE As New RutaEspacio
		Dim M As Integer
		Dim P As Punto

		If L.Count <> 0 Then

			L.Sort(New OrdenarPorSecuencia)

			' M starts at -1, so the first point counts unless its Maquina is -1. Each change of
			' machine along the sorted route adds one, so a route whose points belong to machines
			' 5, 5, 7, 5 counts 3, not 2.
			M = -1 : For Each P In L
				If P.Maquina <> M Then
					M = P.Maquina
					RE._Maquinas += 1
				End If
			Next

			' Counts every point on the route, of any Tipo, unlike MaquinaEspacio, which counts
			' only vibration and current points.
			RE._Puntos = L.Count

			RE._Analisis = GetCantidadDeAnalisis(Ruta)
			' An empty route skips all of this and returns every counter at 0.
			If RE._Analisis > 0 Then RE._Datos = GetEspacioDeAnalisis(Ruta)

		End If

		Return RE

	End Function

End Class
