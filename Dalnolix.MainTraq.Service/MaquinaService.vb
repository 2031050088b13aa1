' Forwards machine operations from shared methods to one MaquinaBusiness instance, and adds two
' operations of its own. A public Habilitado switch turns the delete, insert and whole-entity
' update calls into no-ops and makes the alarm, folder and route lists come back empty. The other
' methods reach the business layer regardless of the switch. EvaluarMaquina asks PuntoService to
' grade each point of a machine, keeps the most severe result and saves it only when it differs
' from the stored state. GetEspacioDeMaquina totals points, analyses and data amounts for one
' machine through PuntoService and AnalisisService.
Imports Dalnolix.MainTraq.Business
Imports Dalnolix.MainTraq.Entity
Imports System.Drawing

Public Class MaquinaService

	''' <summary>
	''' Created once when the class is first used and shared by every method and caller, so any
	''' state MaquinaBusiness holds is common to all of them.
	''' </summary>
	Private Shared mMaquinaBusiness As New MaquinaBusiness()

       ''' <summary>
       ''' Public and writable by any code. The id-based UpdateMaquina overloads, the getters, the
       ''' image methods and the write inside EvaluarMaquina never test it.
       ''' </summary>
       Public Shared Habilitado As Boolean = True

	Public Shared Sub DeleteMaquina(ByVal Maquina As Integer)

		If Habilitado Then
			mMaquinaBusiness.DeleteMaquina(Maquina)
		End If

	End Sub
	Public Shared Sub DeleteMaquinas(ByVal Carpeta As Integer)

		If Habilitado Then
			mMaquinaBusiness.DeleteMaquinas(Carpeta)
		End If

	End Sub
	''' <summary>
	''' The entity is passed ByRef straight on, so if the business call also takes it ByRef and
	''' replaces it, the caller's variable sees the new object.
	''' </summary>
	Public Shared Sub InsertMaquina(ByRef entity As Maquina)

		If Habilitado Then
			mMaquinaBusiness.InsertMaquina(entity)
		End If

	End Sub
	Public Shared Sub UpdateMaquina(ByVal entity As Maquina)

		If Habilitado Then
			mMaquinaBusiness.UpdateMaquina(entity)
		End If

	End Sub
	Public Shared Sub UpdateMaquina(ByVal Maquina As Integer, ByVal Carpeta As Integer)

		mMaquinaBusiness.UpdateMaquina(Maquina, Carpeta)

	End Sub
	Public Shared Sub UpdateMaquina(ByVal Maquina As Integer, ByVal Nombre As String)

		mMaquinaBusiness.UpdateMaquina(Maquina, Nombre)

	End Sub
	Public Shared Sub UpdateMaquina(ByVal Maquina As Integer, ByVal RPM As Single, ByVal IncluirPuntos As Boolean)

		mMaquinaBusiness.UpdateMaquina(Maquina, RPM, IncluirPuntos)

	End Sub
       Public Shared Function GetMaquina(ByVal Maquina As Integer) As Maquina

           Return mMaquinaBusiness.GetMaquina(Maquina)

       End Function
	''' <summary>
	''' When disabled, a fresh empty ArrayList is returned rather than Nothing, so callers can loop
	''' or read Count without a null test; the two list methods below do the same.
	''' </summary>
	Public Shared Function GetMaquinasEnAlarma(ByVal Carpeta As Integer) As IList

		If Habilitado Then
			Return mMaquinaBusiness.GetMaquinasEnAlarma(Carpeta)
		Else
			Return New ArrayList()
		End If

	End Function
	Public Shared Function GetMaquinasDeCarpeta(ByVal Carpeta As Integer) As IList

		If Habilitado Then
			Return mMaquinaBusiness.GetMaquinasDeCarpeta(Carpeta)
		Else
			Return New ArrayList()
		End If

	End Function
	Public Shared Function GetMaquinasDeRuta(ByVal Ruta As Integer) As IList

		If Habilitado Then
			Return mMaquinaBusiness.GetMaquinasDeRuta(Ruta)
		Else
			Return New ArrayList()
		End If

	End Function
	Public Shared Function GetImagenDeMaquina(ByVal Maquina As Integer) As Image

           Return mMaquinaBusiness.GetImagenDeMaquina(Maquina)

	End Function
	Public Shared Function SetImagenDeMaquina(ByVal Maquina As Integer, ByVal Imagen As Image) As Boolean

           Return mMaquinaBusiness.SetImagenDeMaquina(Maquina, Imagen)

	End Function

       Public Shared Function DeleteImagenDeMaquina(ByVal Maquina As Integer) As Boolean

           Return mMaquinaBusiness.DeleteImagenDeMaquina(Maquina)

       End Function

	''' <summary>
	''' Returns NoDefinido and writes nothing when the machine does not exist. Otherwise evaluating
	''' the machine also refreshes its points, because EvaluarPunto saves any point whose state
	''' changed.
	''' </summary>
	Public Shared Function EvaluarMaquina(ByVal Maquina As Integer) As Entity.Enu.Estado

		Dim M As Maquina
		Dim P As Punto
		Dim E As Entity.Enu.Estado

		M = mMaquinaBusiness.GetMaquina(Maquina)
		If M Is Nothing Then Return Entity.Enu.Estado.NoDefinido

		' E starts at the enum's default value. With no points, that value is returned and
		' stored. After any point, E is Peligro, Alarma or Normal.
		For Each P In PuntoService.GetPuntosDeMaquina(Maquina)
			' GetHighEstado never lowers E, so once a point gives Alarma, a later Normal point
			' leaves it at Alarma, and a single Peligro point fixes the result at Peligro.
			E = GetHighEstado(E, PuntoService.EvaluarPunto(P.IdPunto))
		Next

		' Saving only on change avoids a write per evaluation. The call goes to mMaquinaBusiness
		' directly, so the save happens even while Habilitado is False.
		If M.Estado <> E Then
			M.Estado = E
			mMaquinaBusiness.UpdateMaquina(M)
		End If

		Return E

	End Function

	''' <summary>
	''' The counters are Friend, so only code in this assembly fills them, here GetEspacioDeMaquina;
	''' other callers read them through the read-only properties, and a new instance starts at zero.
	''' </summary>
	Public Class MaquinaEspacio

		Friend _Puntos As Integer = 0
		Friend _Analisis As Integer = 0
		Friend _Datos As Integer = 0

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

	Public Shared Function GetEspacioDeMaquina(ByVal Maquina As Integer) As MaquinaEspacio

		Dim [ME] As New MaquinaEspacio()
		Dim A As IList
		Dim P As Punto
		Dim _A As Analisis

		[ME]._Puntos = 0
		' Only vibration and current points are counted; temperature points and any other type add
		' nothing.
		For Each P In PuntoService.GetPuntosDeMaquina(Maquina)
			If P.Tipo = Entity.Enu.TipoDePunto.Vibracion Then [ME]._Puntos += 1
			If P.Tipo = Entity.Enu.TipoDePunto.Corriente Then [ME]._Puntos += 1
		Next

		' With no such point the analyses are never queried, so CantidadDeAnalisis and
		' CantidadDeDatos stay 0 even if the machine has analyses.
		If [ME]._Puntos <> 0 Then
			A = AnalisisService.GetAnalisisDeMaquina(Maquina)
			' Counts every analysis AnalisisService returns for the machine, not only those tied
			' to the counted points.
			[ME]._Analisis = A.Count
			For Each _A In A
				' Data is the sum of each analysis's Cantidad; two analyses with Cantidad 3 and 5
				' give 8.
				[ME]._Datos += _A.Cantidad
			Next
		End If

		Return [ME]

	End Function
	''' <summary>
	''' Severity order is Peligro, then Alarma, then Normal. Any other value, such as
	''' NoDefinido, counts as Normal. For example, (Alarma, NoDefinido) gives Alarma,
	''' and (NoDefinido, NoDefinido) gives Normal.
	''' </summary>
	Private Shared Function GetHighEstado(ByVal Estado1 As Entity.Enu.Estado, ByVal Estado2 As Entity.Enu.Estado) As Entity.Enu.Estado

		If Estado1 = Entity.Enu.Estado.Peligro OrElse Estado2 = Entity.Enu.Estado.Peligro Then Return Entity.Enu.Estado.Peligro
		If Estado1 = Entity.Enu.Estado.Alarma OrElse Estado2 = Entity.Enu.Estado.Alarma Then Return Entity.Enu.Estado.Alarma
		Return Entity.Enu.Estado.Normal

	End Function
       Public Shared Function GetIdMaquina(ByVal Nombre As String, ByVal Carpeta As Integer, ByRef ExisteMaquina As Boolean) As Integer

           Return mMaquinaBusiness.GetIdMaquina(Nombre, Carpeta, ExisteMaquina)

       End Function
       Public Shared Function GetIdMaquinasDeCarpeta(ByVal Carpeta As Integer) As IList

           Dim L As IList = mMaquinaBusiness.GetIdMaquinasDeCarpeta(Carpeta)
           Return L

       End Function
       Public Shared Function GetFechasUltimasMediciones(ByVal Cantidad As Integer, ByVal Maquina As Integer) As IList

           Return mMaquinaBusiness.GetFechasUltimasMediciones(Cantidad, Maquina)

       End Function
       Public Shared Function GetConsultaDeMaquinas(ByVal PorFechaMedicion As Boolean, ByVal Desde As Date, ByVal Hasta As Date, ByVal PorEstado As Boolean, ByVal Estado As Entity.Enu.Estado, ByVal PorDiagnostico As Boolean, ByVal Diagnostico As Entity.Enu.DiagnosticoDeMaquina) As IList

           Return mMaquinaBusiness.GetConsultaDeMaquinas(PorFechaMedicion, Desde, Hasta, PorEstado, Estado, PorDiagnostico, Diagnostico)

       End Function
       Public Shared Function GetConsultaDeMaquinasEnAlarma() As IList

           Return mMaquinaBusiness.GetConsultaDeMaquinasEnAlarma()

       End Function

       Public Shared Function GetConsultaDeMaquinasNuncaMedidas() As IList

           Return mMaquinaBusiness.GetConsultaDeMaquinasNuncaMedidas()

       End Function
       Public Shared Function GetMaquinasLivianas(ByVal Carpeta As Integer) As IList

           Return mMaquinaBusiness.GetMaquinasLivianas(Carpeta)

       End Function

       ''' <summary>
       ''' No return type is declared, so this method and the next three return Object and callers
       ''' must cast the list themselves.
       ''' </summary>
       Public Shared Function GetMaquinasLivianasEnAlarma()
           Return mMaquinaBusiness.GetMaquinasLivianasEnAlarma()

       End Function

       Public Shared Function GetMaquinasLivianasObservadas()
           Return mMaquinaBusiness.GetMaquinasLivianasObservadas()

       End Function

       Public Shared Function GetMaquinasLivianasSinDiagnosticar()
           Return mMaquinaBusiness.GetMaquinasLivianasSinDiagnosticar()

       End Function

       Public Shared Function GetMaquinasLivianasMedidasRecientemente(ByVal Desde As DateTime)
           Return mMaquinaBusiness.GetMaquinasLivianasMedidasRecientemente(Desde)

       End Function

   End Class
