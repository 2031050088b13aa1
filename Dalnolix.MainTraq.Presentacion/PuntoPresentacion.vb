' Acts as the static presentation layer for measurement points: it reads and updates points
' through the service classes, opens the WinForms dialogs that edit them, and reports every
' successful change through one shared PuntosEvents instance that other views subscribe to. Alarm
' thresholds are written from the latest measurement, from fixed values or from a bearing formula,
' and a point's state is judged from its latest measurement merged with the state of its analyses.
' Deleting measurements runs on a worker thread; shared fields pass it the point and date range
' and a modal progress form reports on it. The class also exports measurements to delimited text
' and handles clipboard copy and paste.
Imports System.IO
Imports Dalnolix.MainTraq.Entity

Public MustInherit Class PuntoPresentacion
    ''' <summary>
    ''' Start of the date range for a measurement deletion. EliminarMediciones sets it before
    ''' starting the worker thread and EliminarDePunto reads it, so it must be assigned before the
    ''' thread starts.
    ''' </summary>
    Private Shared Desde As Date
    ''' <summary>
    ''' End of the date range for a measurement deletion, set and read in the same order as Desde.
    ''' </summary>
    Private Shared Hasta As Date
    ''' <summary>
    ''' The point whose data the worker thread deletes. It is a shared field, so a second deletion
    ''' started before the first ends would replace it.
    ''' </summary>
    Private Shared PuntoPadre As Entity.PuntoLiviano

    ''' <summary>
    ''' The single event hub for the whole class. Each method raises on it only after its service
    ''' call has succeeded.
    ''' </summary>
    Private Shared _PuntosEvents As New PuntosEvents
    Public Shared ReadOnly Property Events() As PuntosEvents
        Get
            Return _PuntosEvents
        End Get
    End Property

    ''' <summary>
    ''' Progress dialog for the deletion worker. EliminarMediciones replaces it on each run, and
    ''' Avance and EliminarDePunto always use the current instance.
    ''' </summary>
    Private Shared Fpro As New FormProgreso

    ''' <summary>
    ''' Thin pass-through that returns the full point entity from the service for the given id.
    ''' </summary>
    Public Shared Function Entity(ByVal Punto As Integer) As Entity.Punto
        Return Service.PuntoService.GetPunto(Punto)
    End Function

    ''' <summary>
    ''' Returns False and shows an error when the update throws. Because the exception skips the
    ''' raise, subscribers only hear about names that were actually saved.
    ''' </summary>
    Public Shared Function CambiarNombre(ByVal Punto As Integer, ByVal NuevoNombre As String) As Boolean
        Try
            Service.PuntoService.UpdatePunto(Punto, NuevoNombre)
            _PuntosEvents.RaiseOnUpdatedName(Punto, NuevoNombre)
            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCambiarNombrePunto", vbCrLf & vbCrLf, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as CambiarNombre, but as a Sub. Callers cannot tell whether the save worked;
    ''' they only see the message box.
    ''' </summary>
    Public Shared Sub CambiarCoordenada(ByVal Punto As Integer, ByVal NuevaCoordenada As PointF)
        Try
            Service.PuntoService.UpdatePunto(Punto, NuevaCoordenada)
            _PuntosEvents.RaiseOnCoordenadaUpdated(Punto, NuevaCoordenada)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCambiarNuevaPosicion", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' MostrarMensaje lets callers that update many points suppress the error box and rely on the
    ''' returned Boolean.
    ''' </summary>
    Public Shared Function CambiarRPM(ByVal Punto As Integer, ByVal rpm As Single, ByVal MostrarMensaje As Boolean) As Boolean
        Try
            Service.PuntoService.UpdatePunto(Punto, rpm)
            _PuntosEvents.RaiseOnRpmUpdated(Punto, rpm)
            Return True
        Catch ex As Exception
            If MostrarMensaje Then _
                MsgService.ShowMsg("ErrorActualizarRpmDelPunto", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Picks the edit dialog that matches the point's type. On OK it raises OnUpdated with the
    ''' entity the dialog holds, not with the one loaded here, so subscribers receive the edited
    ''' values. A cancelled dialog raises nothing.
    ''' </summary>
    Public Shared Sub ShowProperty(ByVal Punto As Integer, Optional ByVal SoloLectura As Boolean = False)
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)

        Select Case P.Tipo
            Case TipoDePunto.Corriente
                Dim FPC As New Propiedades.FormPuntoDeCorriente(CType(P, Entity.PuntoDeCorriente), SoloLectura)
                If FPC.ShowDialog = DialogResult.OK Then
                    _PuntosEvents.RaiseOnUpdated(FPC.Punto)
                End If
            Case TipoDePunto.Temperatura
                Dim FPT As New Propiedades.FormPuntoDeTemperatura(CType(P, Entity.PuntoDeTemperatura), SoloLectura)
                If FPT.ShowDialog = DialogResult.OK Then
                    _PuntosEvents.RaiseOnUpdated(FPT.Punto)
                End If
            Case TipoDePunto.Vibracion
                ' Only the vibration dialog also receives the owning machine id.
                Dim FPV As New Propiedades.FormPuntoDeVibracion(P.Maquina, CType(P, Entity.PuntoDeVibracion), SoloLectura)
                If FPV.ShowDialog = DialogResult.OK Then
                    _PuntosEvents.RaiseOnUpdated(FPV.Punto)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Opens the spectrum entry dialog for the point type and raises OnAnalisisAdded with the new
    ''' spectrum only on OK. Temperature points have no spectrum, so that case does nothing.
    ''' </summary>
    Public Shared Sub NuevoEspectro(ByVal Punto As Integer, ByVal Tipo As TipoDePunto)
        Select Case Tipo
            Case TipoDePunto.Corriente
                Dim FEC As New Propiedades.FormEspectroCorriente(Punto)
                If FEC.ShowDialog = DialogResult.OK Then _PuntosEvents.RaiseOnAnalisisAdded(Punto, FEC.Espectro)
            Case TipoDePunto.Temperatura
            Case TipoDePunto.Vibracion
                Dim FE As Propiedades.FormEspectro
                ' The vibration dialog needs the point's sensor, so the point is loaded here; the
                ' current dialog is built from the id alone.
                Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
                FE = New Propiedades.FormEspectro(Punto, P.Sensor)
                If (FE.ShowDialog = DialogResult.OK) Then _PuntosEvents.RaiseOnAnalisisAdded(Punto, FE.Espectro)
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors NuevoEspectro for waveforms. Temperature points again do nothing, and the event
    ''' fires only on OK.
    ''' </summary>
    Public Shared Sub NuevaFormaDeOnda(ByVal Punto As Integer, ByVal Tipo As TipoDePunto)
        Select Case Tipo
            Case TipoDePunto.Corriente
                Dim FFOC As New Propiedades.FormFormaDeOndaCorriente(Punto)
                If FFOC.ShowDialog = DialogResult.OK Then _PuntosEvents.RaiseOnAnalisisAdded(Punto, FFOC.FormaDeOnda)
            Case TipoDePunto.Temperatura
            Case TipoDePunto.Vibracion
                Dim FFO As Propiedades.FormFormaDeOnda
                Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
                FFO = New Propiedades.FormFormaDeOnda(Punto, P.Sensor)

                If FFO.ShowDialog = DialogResult.OK Then _PuntosEvents.RaiseOnAnalisisAdded(Punto, FFO.FormaDeOnda)
        End Select
    End Sub


#Region "Configurar"
    ''' <summary>
    ''' Sets both alarm levels of every variable of the point to a percentage of its latest
    ''' measurement. Example: current 12 with PorcentajeAlarma 1.2 and PorcentajePeligro 1.5 gives
    ''' High 14.4 and HighHigh 18, each capped at 2000. Returns False when there is no measurement
    ''' or the save fails. The point is modified in memory before the save, so a failed save still
    ''' leaves the caller's object changed.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasConMedicion(ByVal Punto As Entity.Punto, ByVal PorcentajeAlarma As Single, ByVal PorcentajePeligro As Single) As Boolean
        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto.IdPunto)
        If M Is Nothing Then Return False

        Select Case Punto.Tipo
            Case TipoDePunto.Corriente
                ' A reading of -1 means the value is missing. Replacing it with 1 makes the
                ' thresholds equal the percentages themselves; for example 1.2 and 1.5 become 1.2
                ' and 1.5. Only the in-memory measurement is changed here.
                If M.Corriente = -1 Then M.Corriente = 1
                With CType(Punto, Entity.PuntoDeCorriente)
                    .CorrienteHigh = Math.Min(2000, M.Corriente * PorcentajeAlarma)
                    .CorrienteHighHigh = Math.Min(2000, M.Corriente * PorcentajePeligro)
                End With
            Case TipoDePunto.Temperatura
                If M.Temperatura = -1 Then M.Temperatura = 1
                With CType(Punto, Entity.PuntoDeTemperatura)
                    .TemperaturaHigh = Math.Min(2000, M.Temperatura * PorcentajeAlarma)
                    .TemperaturaHighHigh = Math.Min(2000, M.Temperatura * PorcentajePeligro)
                End With
            Case TipoDePunto.Vibracion
                ' Each vibration variable is checked for -1 separately, so one missing value does
                ' not affect the others.
                If M.Aceleracion = -1 Then M.Aceleracion = 1
                If M.Velocidad = -1 Then M.Velocidad = 1
                If M.Desplazamiento = -1 Then M.Desplazamiento = 1
                If M.Envolvente = -1 Then M.Envolvente = 1
                With CType(Punto, Entity.PuntoDeVibracion)
                    ' Each variable has its own cap: acceleration and envelope 200, velocity 500,
                    ' displacement 2000.
                    .AceleracionHigh = Math.Min(200, M.Aceleracion * PorcentajeAlarma)
                    .AceleracionHighHigh = Math.Min(200, M.Aceleracion * PorcentajePeligro)
                    .VelocidadHigh = Math.Min(500, M.Velocidad * PorcentajeAlarma)
                    .VelocidadHighHigh = Math.Min(500, M.Velocidad * PorcentajePeligro)
                    .EnvolventeHigh = Math.Min(200, M.Envolvente * PorcentajeAlarma)
                    .EnvolventeHighHigh = Math.Min(200, M.Envolvente * PorcentajePeligro)
                    .DesplazamientoHigh = Math.Min(2000, M.Desplazamiento * PorcentajeAlarma)
                    .DesplazamientoHighHigh = Math.Min(2000, M.Desplazamiento * PorcentajePeligro)
                End With
        End Select
        Try
            Service.PuntoService.UpdatePunto(Punto)
        Catch ex As Exception
            Return False
        End Try
        _PuntosEvents.RaiseOnUpdated(Punto)
        Return True
    End Function

    ''' <summary>
    ''' Sets fixed acceleration thresholds based on speed. Points that are not vibration points, or
    ''' that do not measure acceleration, are skipped and count as success (True).
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasAceleracionConConfiguracion(ByVal Punto As Integer) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Vibracion Then Return True
        If Not CType(P, Entity.PuntoDeVibracion).Aceleracion Then Return True

        Dim result As Boolean = True
        With CType(P, Entity.PuntoDeVibracion)
            ' A point rpm of -1 means it is unknown. The machine rpm is used instead, then 1500.
            ' Either fallback makes the method return False even though the thresholds are still
            ' saved and the event still fires.
            Dim rpm As Single = .Rpm
            If rpm = -1 Then
                result = False

                rpm = Service.MaquinaService.GetMaquina(P.Maquina).Rpm
                If rpm = -1 Then rpm = 1500
            End If

            ' Below 1000 rpm the levels are 0.5/1; otherwise they are 1/2. Example: fallback 1500
            ' gives 1 and 2.
            If rpm < 1000 Then
                .AceleracionHigh = 0.5
                .AceleracionHighHigh = 1
            Else
                .AceleracionHigh = 1
                .AceleracionHighHigh = 2
            End If

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                ' A failed save returns False before the event, so subscribers never see unsaved
                ' thresholds.
                Return False
            End Try

            _PuntosEvents.RaiseOnUpdated(P)
        End With

        Return result
    End Function

    ''' <summary>
    ''' Acceleration-only version of ConfigurarAlarmasConMedicion. A point that does not apply
    ''' returns True, and a missing measurement returns False.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasAceleracionConMedicion(ByVal Punto As Integer, ByVal PorcentajeAlarma As Single, ByVal PorcentajePeligro As Single) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Vibracion Then Return True
        If Not CType(P, Entity.PuntoDeVibracion).Aceleracion Then Return True

        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto)
        If M Is Nothing Then Return False
        If M.Aceleracion = -1 Then M.Aceleracion = 1

        With CType(P, Entity.PuntoDeVibracion)
            .AceleracionHigh = Math.Min(200, M.Aceleracion * PorcentajeAlarma)
            .AceleracionHighHigh = Math.Min(200, M.Aceleracion * PorcentajePeligro)

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                Return False
            End Try
        End With

        _PuntosEvents.RaiseOnUpdated(P)

        Return True
    End Function

    ''' <summary>
    ''' Writes the given ISO velocity levels directly, with no cap and no measurement needed. Points
    ''' that do not apply return True.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasVelocidadConIso(ByVal Punto As Integer, ByVal Alarma As Single, ByVal Peligro As Single) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Vibracion Then Return True
        If Not CType(P, Entity.PuntoDeVibracion).Velocidad Then Return True

        With CType(P, Entity.PuntoDeVibracion)
            .VelocidadHigh = Alarma
            .VelocidadHighHigh = Peligro

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                Return False
            End Try
        End With

        _PuntosEvents.RaiseOnUpdated(P)

        Return True
    End Function

    ''' <summary>
    ''' Velocity-only version of the measurement-based setup, capped at 500. Example: velocity 4
    ''' with 1.5/2.5 gives 6/10.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasVelocidadConMedicion(ByVal Punto As Integer, ByVal PorcentajeAlarma As Single, ByVal PorcentajePeligro As Single) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Vibracion Then Return True
        If Not CType(P, Entity.PuntoDeVibracion).Velocidad Then Return True

        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto)
        If M Is Nothing Then Return False
        If M.Velocidad = -1 Then M.Velocidad = 1

        With CType(P, Entity.PuntoDeVibracion)
            .VelocidadHigh = Math.Min(500, M.Velocidad * PorcentajeAlarma)
            .VelocidadHighHigh = Math.Min(500, M.Velocidad * PorcentajePeligro)

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                Return False
            End Try
        End With

        _PuntosEvents.RaiseOnUpdated(P)

        Return True
    End Function

    ''' <summary>
    ''' Envelope-only version of the measurement-based setup, capped at 200.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasEnvolventeConMedicion(ByVal Punto As Integer, ByVal PorcentajeAlarma As Single, ByVal PorcentajePeligro As Single) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Vibracion Then Return True
        If Not CType(P, Entity.PuntoDeVibracion).Envolvente Then Return True

        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto)
        If M Is Nothing Then Return False
        If M.Envolvente = -1 Then M.Envolvente = 1

        With CType(P, Entity.PuntoDeVibracion)
            .EnvolventeHigh = Math.Min(200, M.Envolvente * PorcentajeAlarma)
            .EnvolventeHighHigh = Math.Min(200, M.Envolvente * PorcentajePeligro)

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                Return False
            End Try
        End With

        _PuntosEvents.RaiseOnUpdated(P)

        Return True
    End Function

    ''' <summary>
    ''' Computes envelope thresholds from the band-pass width, the rpm and the bearing's outer
    ''' diameter. Returns False when any input had to fall back to a default, but still saves the
    ''' result.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasEnvolventeConConfiguracion(ByVal Punto As Integer) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Vibracion Then Return True
        If Not CType(P, Entity.PuntoDeVibracion).Envolvente Then Return True

        Dim result As Boolean = True
        Dim DiametroExterior As Single
        ' GetRodamiento returns Nothing for points without a bearing support or without a usable
        ' bearing reference, which leads to the fallback below.
        Dim r As Rodamientos.Rodamiento = GetRodamiento(Punto)

        If r Is Nothing OrElse r.DiametroExterior <= 0 Then
            result = False
            ' Fallback outer diameter used when no bearing or no positive diameter is available.
            DiametroExterior = 50
        Else
            DiametroExterior = r.DiametroExterior
        End If

        With CType(P, Entity.PuntoDeVibracion)
            Dim rpm As Single = .Rpm

            If rpm = -1 Then
                result = False

                rpm = Service.MaquinaService.GetMaquina(P.Maquina).Rpm
                If rpm = -1 Then rpm = 1500
            End If

            ' Example: band 1000 wide, rpm 1500 and diameter 50 give 1^0.43 × 0.000326 × 1500 ×
            ' 50^0.55 ≈ 0.489 × 8.60 ≈ 4.21, well under the 200 cap.
            .EnvolventeHighHigh = Math.Min(200, ((.FmaxPasabanda - .FminPasabanda) / 1000) ^ 0.43 * 0.000326 * rpm * DiametroExterior ^ 0.55)

            ' The alarm level is always one third of the danger level, so ≈ 4.21 gives ≈ 1.40.
            .EnvolventeHigh = .EnvolventeHighHigh / 3

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                Return False
            End Try

            _PuntosEvents.RaiseOnUpdated(P)


            Return result
        End With
    End Function

    ''' <summary>
    ''' Displacement-only version of the measurement-based setup, capped at 2000.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasDesplazamientoConMedicion(ByVal Punto As Integer, ByVal PorcentajeAlarma As Single, ByVal PorcentajePeligro As Single) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Vibracion Then Return True
        If Not CType(P, Entity.PuntoDeVibracion).Desplazamiento Then Return True

        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto)
        If M Is Nothing Then Return False
        If M.Desplazamiento = -1 Then M.Desplazamiento = 1

        With CType(P, Entity.PuntoDeVibracion)
            .DesplazamientoHigh = Math.Min(2000, M.Desplazamiento * PorcentajeAlarma)
            .DesplazamientoHighHigh = Math.Min(2000, M.Desplazamiento * PorcentajePeligro)

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                Return False
            End Try
        End With

        _PuntosEvents.RaiseOnUpdated(P)

        Return True
    End Function

    ''' <summary>
    ''' Current-only version for current points. It has no enabled-variable check, because a current
    ''' point has a single variable.
    ''' </summary>
    Friend Shared Function ConfigurarAlarmasCorrienteConMedicion(ByVal Punto As Integer, ByVal PorcentajeAlarma As Single, ByVal PorcentajePeligro As Single) As Boolean
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> TipoDePunto.Corriente Then Return True

        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto)
        If M Is Nothing Then Return False
        If M.Corriente = -1 Then M.Corriente = 1

        With CType(P, Entity.PuntoDeCorriente)
            .CorrienteHigh = Math.Min(2000, M.Corriente * PorcentajeAlarma)
            .CorrienteHighHigh = Math.Min(2000, M.Corriente * PorcentajePeligro)

            Try
                Service.PuntoService.UpdatePunto(P)
            Catch ex As Exception
                Return False
            End Try
        End With

        _PuntosEvents.RaiseOnUpdated(P)

        Return True
    End Function
#End Region

#Region "Mascara"
    ''' <summary>
    ''' Generates a mask for every analysis of the point. It keeps going after a failure and returns
    ''' False if any failed. A point with no analyses returns True.
    ''' </summary>
    Friend Shared Function GenerarTodasLasMascaras(ByVal Punto As Integer, ByVal CantBandas As Integer, ByVal Finf As Single, ByVal PAlr As Integer, ByVal PPlr As Integer, ByVal ValorMinimo As Single, ByVal SobreEscribir As Boolean) As Boolean
        Dim result As Boolean = True
        Dim A As Entity.Analisis
        For Each A In Service.AnalisisService.GetAnalisisDePunto(Punto)
            If Not AnalisisPresentacion.GenerarMascara(A, CantBandas, Finf, PAlr, PPlr, ValorMinimo, SobreEscribir) Then result = False
        Next
        Return result
    End Function

    ''' <summary>
    ''' Same as GenerarTodasLasMascaras, but only for analyses whose variable matches, such as
    ''' velocity spectra alone.
    ''' </summary>
    Friend Shared Function GenerarMascara(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal CantBandas As Integer, ByVal Finf As Single, ByVal PAlr As Integer, ByVal PPlr As Integer, ByVal ValorMinimo As Single, ByVal SobreEscribir As Boolean) As Boolean
        Dim result As Boolean = True
        Dim A As Entity.Analisis
        For Each A In Service.AnalisisService.GetAnalisisDePunto(Punto)
            If A.Variable = Variable Then
                If Not AnalisisPresentacion.GenerarMascara(A, CantBandas, Finf, PAlr, PPlr, ValorMinimo, SobreEscribir) Then result = False
            End If
        Next
        Return result
    End Function
#End Region

#Region "Delete"
    ''' <summary>
    ''' Copies the full point into the lighter PuntoLiviano shape that the overload below expects.
    ''' Direction exists only on vibration points, so it is copied only for them.
    ''' </summary>
    Public Shared Sub EliminarMediciones(ByVal Punto As Entity.Punto)
        Dim P As New Entity.PuntoLiviano
        P.Coordenada = Punto.Coordenada
        P.Estado = Punto.Estado
        P.Maquina = Punto.Maquina
        P.Nombre = Punto.Nombre
        P.Numero = Punto.Numero
        P.Punto = Punto.IdPunto
        P.Tipo = Punto.Tipo
        If TypeOf Punto Is Entity.PuntoDeVibracion Then
            P.Direccion = CType(Punto, Entity.PuntoDeVibracion).Direccion
        End If
        EliminarMediciones(P)
    End Sub
    ''' <summary>
    ''' Asks for a date range, then deletes on a background thread while the modal progress form
    ''' blocks this thread. The event therefore fires only after the user closes the progress form.
    ''' If the dialog is cancelled, nothing runs.
    ''' </summary>
    Public Shared Sub EliminarMediciones(ByVal Punto As Entity.PuntoLiviano)
        Dim FBM As New FormBorrarMediciones(Punto.Nombre)
        If FBM.ShowDialog = DialogResult.OK Then
            Desde = FBM.Desde
            Hasta = FBM.Hasta

            ' A new form per run, so the worker's handle wait in EliminarDePunto refers to the
            ' dialog about to be shown.
            Fpro = New FormProgreso
            ' The shared fields must be set here, before Start, because the worker reads them with
            ' no other handoff.
            PuntoPadre = Punto

            Dim th As New Threading.Thread(AddressOf EliminarDePunto)
            th.Priority = Threading.ThreadPriority.Lowest
            ' Copies the UI culture so that messages fetched on the worker come out in the same
            ' language as the rest of the interface.
            th.CurrentUICulture = Threading.Thread.CurrentThread.CurrentUICulture
            th.Start()
            ' ShowDialog creates the form's handle, which the worker is polling for before it
            ' first calls Avance.
            Fpro.ShowDialog()

            _PuntosEvents.RaiseOnMedicionesEliminadas(Punto.Punto, Punto.Maquina)
        End If
    End Sub

    Private Delegate Sub AvanceDelegate(ByVal Texto As String, ByVal Progreso As Integer, ByVal Fin As Boolean)
    ' Updates the progress form on its own thread. A Nothing text leaves the label as it is.
    Private Shared Sub Avance(ByVal Texto As String, ByVal Progreso As Integer, ByVal Fin As Boolean)
        ' Calls from the worker are re-posted to the form's thread with the same arguments, and
        ' the second pass then runs the body below.
        If Fpro.InvokeRequired Then
            Fpro.Invoke(New AvanceDelegate(AddressOf Avance), New Object() {Texto, Progreso, Fin})
            Return
        End If
        If Texto IsNot Nothing Then Fpro.Label.Text = Texto
        Fpro.SetearProgreso(Progreso)
        If Fin Then
            Fpro.MostrarBotonAceptar()
        Else
            Fpro.Cursor = Cursors.WaitCursor
        End If
    End Sub

    ''' <summary>
    ''' Worker body: deletes the spectra, then the waveforms, then the measurements of PuntoPadre
    ''' between Desde and Hasta, and finishes by showing the accept button.
    ''' </summary>
    Private Shared Sub EliminarDePunto()
        ' Invoke needs a window handle, so the worker waits in 10 ms steps until ShowDialog has
        ' created it.
        Do While Not Fpro.IsHandleCreated
            Threading.Thread.Sleep(10)
        Loop
        Avance(MsgService.GetMsg("EliminandoEspyFdo"), 0, False)

        Dim i As Integer = 0

        Dim E As Entity.Espectro
        For Each E In Service.EspectroService.GetEspectros(PuntoPadre.Punto, Desde, Hasta)
            Try
                Service.EspectroService.DeleteEspectro(E)
                ' The counter drives the bar and wraps after 100. Example: the 100th deletion
                ' shows 100 and then resets to 0, so with many items the bar cycles instead of
                ' stopping at full.
                i += 1
                Avance(Nothing, i, False)
                If i = 100 Then i = 0
            Catch
            End Try
        Next E

        Dim FO As Entity.FormaDeOnda
        For Each FO In Service.FormaDeOndaService.GetFormasDeOndas(PuntoPadre.Punto, Desde, Hasta)
            Try
                Service.FormaDeOndaService.DeleteFormaDeOnda(FO)
                ' The counter continues from the spectrum loop, so the bar does not restart
                ' between the two kinds.
                i += 1
                Avance(Nothing, i, False)
                If i = 100 Then i = 0
            Catch
            End Try
        Next FO

        Avance(MsgService.GetMsg("EliminandoMediciones"), 0, False)

        ' Measurements are deleted in one range call; a failure here is swallowed and the success
        ' message still appears.
        Try
            Service.MedicionService.DeleteMedicion(PuntoPadre.Punto, Desde, Hasta)
        Catch ex As Exception
        End Try

        Avance(MsgService.GetMsg("DatosEliminadosSatisfactoriamente"), 100, True)
    End Sub
#End Region

#Region "Guardar Medicion en Archivo"
    ''' <summary>
    ''' Writes one delimited row per measured variable from the point's latest measurement into a
    ''' shared writer. Nothing is written when there is no measurement, but the writer is still
    ''' flushed.
    ''' </summary>
    Public Shared Sub GuardarEnArchivoUltimasMediciones(ByVal CarpetaPath As String, ByVal NombreDeMaquina As String, ByVal Punto As Integer, ByVal SW As IO.StreamWriter, ByVal Separador As Char)
        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto)
        Dim p As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If M IsNot Nothing Then
            ' Current and temperature rows get the common columns here. Vibration writes them
            ' inside its own method, once per enabled variable.
            Select Case p.Tipo
                Case TipoDePunto.Corriente
                    GuardarEnArchivoDatosComunes(CarpetaPath, NombreDeMaquina, p, SW, Separador)
                    GuardarEnArchivoDatosCorriente(p, M, SW, Separador)
                Case TipoDePunto.Temperatura
                    GuardarEnArchivoDatosComunes(CarpetaPath, NombreDeMaquina, p, SW, Separador)
                    GuardarEnArchivoDatosTemperatura(p, M, SW, Separador)
                Case TipoDePunto.Vibracion
                    GuardarEnArchivoDatosVibracion(CarpetaPath, NombreDeMaquina, p, M, SW, Separador)
            End Select
        End If
        SW.Flush()
    End Sub
    ''' <summary>
    ''' Columns written: folder, machine, point name, number, then the direction letter for
    ''' vibration points only, each followed by the separator. Vibration rows therefore have one
    ''' more column.
    ''' </summary>
    Private Shared Sub GuardarEnArchivoDatosComunes(ByVal CarpetaPath As String, ByVal NombreDeMaquina As String, ByVal P As Entity.Punto, ByVal SW As IO.StreamWriter, ByVal Separador As Char)
        SW.Write(CarpetaPath)
        SW.Write(Separador)
        SW.Write(NombreDeMaquina)
        SW.Write(Separador)
        SW.Write(P.Nombre)
        SW.Write(Separador)
        SW.Write(P.Numero)
        SW.Write(Separador)
        If P.Tipo = TipoDePunto.Vibracion Then
            SW.Write(DireccionToChar(CType(P, Entity.PuntoDeVibracion).Direccion))
            SW.Write(Separador)
        End If
    End Sub
    ''' <summary>
    ''' Adds the variable name, value, alarm, danger, date and time to the row the common columns
    ''' started, rounding with the shared precision table.
    ''' </summary>
    Private Shared Sub GuardarEnArchivoDatosCorriente(ByVal P As Entity.Punto, ByVal M As Entity.Medicion, ByVal SW As IO.StreamWriter, ByVal Separador As Char)
        With CType(P, Entity.PuntoDeCorriente)
            GuardarEnArchivoDatosMedicion(MsgService.GetMsg("M_CORRIENTE"), _
                                          .CorrienteHigh, .CorrienteHighHigh, _
                                          Math.Round(M.Corriente, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)), _
                                          M.Fecha, SW, Separador)
        End With
    End Sub
    Private Shared Sub GuardarEnArchivoDatosTemperatura(ByVal P As Entity.Punto, ByVal M As Entity.Medicion, ByVal SW As IO.StreamWriter, ByVal Separador As Char)
        With CType(P, Entity.PuntoDeTemperatura)
            GuardarEnArchivoDatosMedicion(MsgService.GetMsg("M_TEMPERATURA"), _
                                          .TemperaturaHigh, .TemperaturaHighHigh, _
                                          Math.Round(M.Temperatura, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Temperatura)), _
                                          M.Fecha, SW, Separador)
        End With
    End Sub
    ''' <summary>
    ''' Each enabled variable becomes a separate full row with its own copy of the common columns.
    ''' Example: a point measuring acceleration and velocity writes two rows with the same date.
    ''' </summary>
    Private Shared Sub GuardarEnArchivoDatosVibracion(ByVal CarpetaPath As String, ByVal NombreDeMaquina As String, ByVal P As Entity.Punto, ByVal M As Entity.Medicion, ByVal SW As IO.StreamWriter, ByVal Separador As Char)
        With CType(P, Entity.PuntoDeVibracion)

            If .Aceleracion Then
                GuardarEnArchivoDatosComunes(CarpetaPath, NombreDeMaquina, P, SW, Separador)
                GuardarEnArchivoDatosMedicion(MsgService.GetMsg("M_ACELERACION"), _
                    .AceleracionHigh, .AceleracionHighHigh, _
                    Math.Round(M.Aceleracion, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Aceleracion)), _
                    M.Fecha, SW, Separador)
            End If

            If .Velocidad Then
                GuardarEnArchivoDatosComunes(CarpetaPath, NombreDeMaquina, P, SW, Separador)
                GuardarEnArchivoDatosMedicion(MsgService.GetMsg("M_VELOCIDAD"), _
                    .VelocidadHigh, .VelocidadHighHigh, _
                    Math.Round(M.Velocidad, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Velocidad)), _
                    M.Fecha, SW, Separador)
            End If

            If .Desplazamiento Then
                GuardarEnArchivoDatosComunes(CarpetaPath, NombreDeMaquina, P, SW, Separador)
                GuardarEnArchivoDatosMedicion(MsgService.GetMsg("M_DESPLAZAMIENTO"), _
                    .DesplazamientoHigh, .DesplazamientoHighHigh, _
                    Math.Round(M.Desplazamiento, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Desplazamiento)), _
                    M.Fecha, SW, Separador)
            End If

            If .Envolvente Then
                GuardarEnArchivoDatosComunes(CarpetaPath, NombreDeMaquina, P, SW, Separador)
                GuardarEnArchivoDatosMedicion(MsgService.GetMsg("M_ENVOLVENTE"), _
                    .EnvolventeHigh, .EnvolventeHighHigh, _
                    Math.Round(M.Envolvente, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Envolvente)), _
                    M.Fecha, SW, Separador)
            End If

            SW.Flush()
        End With
    End Sub

    ''' <summary>
    ''' Ends the row with CRLF. Numbers and dates use the current culture's formats, which is why
    ''' exports choose a separator that differs from the decimal sign.
    ''' </summary>
    Private Shared Sub GuardarEnArchivoDatosMedicion(ByVal TextoVariable As String, ByVal Alarma As Single, ByVal Peligro As Single, ByVal Valor As Single, ByVal Fecha As Date, ByVal SW As IO.StreamWriter, ByVal Separador As Char)
        SW.Write(TextoVariable)
        SW.Write(Separador)
        SW.Write(Valor.ToString)
        SW.Write(Separador)
        SW.Write(Alarma.ToString)
        SW.Write(Separador)
        SW.Write(Peligro.ToString)
        SW.Write(Separador)
        SW.Write(Fecha.ToShortDateString)
        SW.Write(Separador)
        SW.Write(Fecha.ToShortTimeString)
        SW.Write(vbCrLf)
    End Sub
#End Region

#Region "Exportar Historial"
    ''' <summary>
    ''' Exports one variable of a point's whole history, from 1/1/2000 until now, as
    ''' separator-delimited text with a header row. Success or failure is reported to the user
    ''' rather than thrown.
    ''' </summary>
    Public Shared Sub ExportarMediciones(ByVal Punto As Integer, ByVal FileName As String, ByVal Variable As VariablePresentacion)
        Dim fs As IO.FileStream
        Dim NoNulo As Boolean
        Dim ListSeparator, Val As String
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)

        ' Chosen before the file is opened so that the header and the rows share the same
        ' separator.
        ListSeparator = GetListSeparator()

        Try
            ' FileMode.Create overwrites any existing file at that path.
            fs = New IO.FileStream(FileName, FileMode.Create, FileAccess.Write)

            ' Header example: the localized date label, the separator, then the variable name and
            ' unit, such as "[mm/s]" for velocity.
            AddText(fs, MsgService.GetMsg("Fecha") & ListSeparator & VariableToString(Variable) & " " & GetVariableUnit(Variable) & vbCrLf)

            Dim M As Entity.Medicion
            For Each M In Service.MedicionService.GetMediciones(Punto, #1/1/2000#, Now)
                Select Case Variable
                    Case VariablePresentacion.Aceleracion
                        Val = Math.Round(M.Aceleracion, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Aceleracion)).ToString
                        NoNulo = M.Aceleracion <> -1
                    Case VariablePresentacion.Velocidad
                        Val = Math.Round(M.Velocidad, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Velocidad)).ToString
                        NoNulo = M.Velocidad <> -1
                    Case VariablePresentacion.Desplazamiento
                        Val = Math.Round(M.Desplazamiento, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Desplazamiento)).ToString
                        NoNulo = M.Desplazamiento <> -1
                    Case VariablePresentacion.Envolvente
                        Val = Math.Round(M.Envolvente, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Envolvente)).ToString
                        NoNulo = M.Envolvente <> -1
                    Case VariablePresentacion.Corriente
                        Val = Math.Round(M.Corriente, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)).ToString
                        NoNulo = M.Corriente <> -1
                    Case VariablePresentacion.Temperatura
                        Val = Math.Round(M.Temperatura, VariableToExactitud(PuntoPresentacion.VariablePresentacion.Temperatura)).ToString
                        NoNulo = M.Temperatura <> -1
                End Select

                ' The "g" format gives the culture's short date and short time, matching the
                ' locale used for the numbers.
                AddText(fs, M.Fecha.ToString("g") & ListSeparator & Val & vbCrLf)
            Next M
            fs.Close()

            MsgService.ShowMsg("ArchivoGeneradoSatisfactoriamente", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Closing is attempted again in its own Try, because the stream may not exist if the
            ' constructor was what failed.
            Try
                fs.Close()
            Catch ex1 As Exception
            End Try
            MsgService.ShowMsg("ErrorGenerarArchivo", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes raw bytes using the system's default ANSI code page, with no byte-order mark.
    ''' </summary>
    Private Shared Sub AddText(ByVal fs As IO.Stream, ByVal value As String)
        Dim info() As Byte = System.Text.Encoding.Default.GetBytes(value)
        fs.Write(info, 0, info.Length)
    End Sub
    ''' <summary>
    ''' Returns a separator that cannot be confused with the culture's per-mille sign or decimal
    ''' separator. Example: list "," with decimal "," → tries "," (still clashes) → ";" and returns
    ''' ";". If ";" also clashed, a tab would be used.
    ''' </summary>
    Private Shared Function GetListSeparator() As String
        Dim ListSeparator As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
        Dim s1 As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.PerMilleSymbol
        Dim s2 As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If ListSeparator = s1 Or ListSeparator = s2 Then ListSeparator = ","
        If ListSeparator = s1 Or ListSeparator = s2 Then ListSeparator = ";"
        If ListSeparator = s1 Or ListSeparator = s2 Then ListSeparator = vbTab
        Return ListSeparator
    End Function
#End Region

#Region "Portapapeles"
    ''' <summary>
    ''' Pastes an analysis into this point when the clipboard holds one; otherwise it hands the
    ''' paste to the machine level with the machine and folder ids.
    ''' </summary>
    Public Shared Sub PasteFromClipBoard(ByVal carpeta As Integer, ByVal Maquina As Integer, ByVal Punto As Integer)
        If Clipboard.GetDataObject.GetDataPresent(GetType(AnalisisPack)) Then
            Dim AnlPack As AnalisisPack = CType(Clipboard.GetDataObject.GetData(GetType(AnalisisPack)), AnalisisPack)
            PegarAnalisis(AnlPack, Punto)
        Else
            MaquinaPresentacion.PasteFromClipBoard(Maquina, carpeta)
        End If
    End Sub
    ''' <summary>
    ''' Reattaches the copied analysis to the target point and resets its state to NoDefinido before
    ''' insertion, so it carries no judgment from its source. The event fires only after the insert
    ''' succeeds.
    ''' </summary>
    Friend Shared Sub PegarAnalisis(ByVal AnlPack As AnalisisPack, ByVal Punto As Integer)
        Try
            Dim A As Entity.Analisis = AnlPack.AnalisisEntity
            A.Punto = Punto
            A.Estado = Enu.Estado.NoDefinido
            Service.AnalisisService.InsertAnalisis(A)
            _PuntosEvents.RaiseOnAnalisisAdded(Punto, A)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCopiarAnalisisAlPunto", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation with a different message when the point still has analyses, then
    ''' deletes the point. Answering No leaves everything as it was, and any failure shows an error
    ''' instead of throwing.
    ''' </summary>
    Public Shared Sub Cortar(ByVal Punto As Entity.PuntoLiviano)
        Try
            Dim Alst As IList = Service.AnalisisService.GetAnalisisDePunto(Punto.Punto)
            If Alst.Count > 0 Then
                If MsgService.ShowMsg("PuntoNoVacioPregEliminar", New String() {Punto.Nombre, vbCrLf}, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Else
                If MsgService.ShowMsg("PregEliminarPunto", Punto.Nombre, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If
            Service.PuntoService.DeletePunto(Punto.Punto)
            _PuntosEvents.RaiseOnDeleted(Punto.Punto, Punto.Maquina)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarPunto", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "Rodamiento"
    ''' <summary>
    ''' Looks up the point's bearing in the bearing database. It returns Nothing for points that are
    ''' not vibration points, for supports that are not bearings, for a failed database selection,
    ''' or for a reference with no "@" or one that starts with "@".
    ''' </summary>
    Public Shared Function GetRodamiento(ByVal Punto As Integer) As Rodamientos.Rodamiento
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        If P.Tipo <> Enu.TipoDePunto.Vibracion Then Return Nothing
        With CType(P, Entity.Punto)
            Dim rdm As String
            If Rodamientos.Service.RodamientoDBService.SelectDataBase(rdm) Then

                If .Apoyo <> Enu.Apoyo.Rodamiento Then
                    Return Nothing
                End If

                ' The reference is stored as "manufacturer@model". Example: "X@Y" gives i = 1, so
                ' the manufacturer is "X" and the model is "Y". If i is 0, the manufacturer would
                ' be empty, so that case is rejected too.
                Dim i As Integer = .Rodamiento.IndexOf("@")
                If i <= 0 Then
                    Return Nothing
                End If

                Dim Fabricante As String = .Rodamiento.Substring(0, i)
                Dim Modelo As String = .Rodamiento.Substring(i + 1)

                Dim r As Rodamientos.Rodamiento
                r = Rodamientos.Service.RodamientoService.GetRodamiento(Fabricante, Modelo)
                ' The database is closed only on the lookup path that reaches the service query.
                Rodamientos.Service.RodamientoDBService.CloseDataBase()
                Return r
            Else
                Return Nothing
            End If
        End With
    End Function
    Public Shared Function GetLastMedicion(ByVal Punto As Integer) As Entity.Medicion
        Return Service.MedicionService.GetLastMedicion(Punto)
    End Function
    Public Shared Function GetFirstMedicion(ByVal Punto As Integer) As Entity.Medicion
        Return Service.MedicionService.GetFirstMedicion(Punto)
    End Function
    Public Shared Function GetMediciones(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
        Return Service.MedicionService.GetMediciones(Punto, Desde, Hasta)
    End Function
    Public Shared Function GetNextMediciones(ByVal Punto As Integer, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
        Return Service.MedicionService.GetNextMediciones(Punto, Fecha, Cantidad)
    End Function
    ''' <summary>
    ''' Starts from the latest measurement's date plus one second, which puts that measurement on
    ''' the earlier side of the cutoff passed on. A point with no measurements gets an empty list.
    ''' </summary>
    Public Shared Function GetPreviusMediciones(ByVal Punto As Integer, ByVal Cantidad As Integer) As IList
        Dim M As Entity.Medicion = Service.MedicionService.GetLastMedicion(Punto)
        If M Is Nothing Then Return New ArrayList
        Return Service.MedicionService.GetPreviusMediciones(Punto, M.Fecha.AddSeconds(1), Cantidad)
    End Function
    Public Shared Function GetPreviusMediciones(ByVal Punto As Integer, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
        Return Service.MedicionService.GetPreviusMediciones(Punto, Fecha, Cantidad)
    End Function

    ''' <summary>
    ''' Number of decimals used for each variable everywhere values are rounded for display or
    ''' export. Example: acceleration 0.12345 rounds to 0.123, and displacement 12.34 rounds to
    ''' 12.3.
    ''' </summary>
    Public Shared Function VariableToExactitud(ByVal V As PuntoPresentacion.VariablePresentacion) As Integer
        Select Case V
            Case PuntoPresentacion.VariablePresentacion.Aceleracion : Return 3
            Case PuntoPresentacion.VariablePresentacion.Velocidad, PuntoPresentacion.VariablePresentacion.Amplitud : Return 2
            Case PuntoPresentacion.VariablePresentacion.Desplazamiento : Return 1
            Case PuntoPresentacion.VariablePresentacion.Envolvente : Return 3
            Case PuntoPresentacion.VariablePresentacion.Corriente : Return 2
            Case PuntoPresentacion.VariablePresentacion.Fase : Return 0
            Case PuntoPresentacion.VariablePresentacion.Rpm : Return 0
            Case PuntoPresentacion.VariablePresentacion.Temperatura : Return 1
            Case Else : Return MsgService.GetMsg("Error")
        End Select
    End Function
    ''' <summary>
    ''' Unit label in brackets for headers. Phase uses a localized word; the other variables use
    ''' fixed symbols.
    ''' </summary>
    Public Shared Function GetVariableUnit(ByVal V As PuntoPresentacion.VariablePresentacion) As String
        Select Case V
            Case PuntoPresentacion.VariablePresentacion.Aceleracion : Return "[g]"
            Case PuntoPresentacion.VariablePresentacion.Velocidad, PuntoPresentacion.VariablePresentacion.Amplitud : Return "[mm/s]"
            Case PuntoPresentacion.VariablePresentacion.Desplazamiento : Return "[µm]"
            Case PuntoPresentacion.VariablePresentacion.Envolvente : Return "[gE]"
            Case PuntoPresentacion.VariablePresentacion.Corriente : Return "[A]"
            Case PuntoPresentacion.VariablePresentacion.Fase : Return "[" & MsgService.GetMsg("Grados") & "]"
            Case PuntoPresentacion.VariablePresentacion.Rpm : Return "[rpm]"
            Case PuntoPresentacion.VariablePresentacion.Temperatura : Return "[ºC]"
            Case Else : Return MsgService.GetMsg("Error")
        End Select
    End Function
    ''' <summary>
    ''' Localized name for the entity-level variable enum. This enum covers force, pressure and
    ''' voltage, which the presentation enum does not.
    ''' </summary>
    Public Shared Function VariableToString(ByVal V As Entity.Enu.Variable) As String
        Select Case V
            Case Enu.Variable.Aceleracion : Return MsgService.GetMsg("Aceleracion")
            Case Enu.Variable.Corriente : Return MsgService.GetMsg("Corriente")
            Case Enu.Variable.Desplazamiento : Return MsgService.GetMsg("Desplazamiento")
            Case Enu.Variable.Envolvente : Return MsgService.GetMsg("Envolvente")
            Case Enu.Variable.Fuerza : Return MsgService.GetMsg("Fuerza")
            Case Enu.Variable.Presion : Return MsgService.GetMsg("Presion")
            Case Enu.Variable.Tension : Return MsgService.GetMsg("Tension")
            Case Enu.Variable.Velocidad : Return MsgService.GetMsg("Velocidad")
            Case Else : Return MsgService.GetMsg("Error")
        End Select
    End Function
    ''' <summary>
    ''' Localized name for the presentation enum. Rpm is returned as a fixed text rather than a
    ''' message key.
    ''' </summary>
    Public Shared Function VariableToString(ByVal V As PuntoPresentacion.VariablePresentacion) As String
        Select Case V
            Case PuntoPresentacion.VariablePresentacion.Aceleracion : Return MsgService.GetMsg("Aceleracion")
            Case PuntoPresentacion.VariablePresentacion.Corriente : Return MsgService.GetMsg("Corriente")
            Case PuntoPresentacion.VariablePresentacion.Desplazamiento : Return MsgService.GetMsg("Desplazamiento")
            Case PuntoPresentacion.VariablePresentacion.Envolvente : Return MsgService.GetMsg("Envolvente")
            Case PuntoPresentacion.VariablePresentacion.Amplitud : Return MsgService.GetMsg("Amplitud")
            Case PuntoPresentacion.VariablePresentacion.Fase : Return MsgService.GetMsg("Fase")
            Case PuntoPresentacion.VariablePresentacion.Rpm : Return "Rpm"
            Case PuntoPresentacion.VariablePresentacion.Velocidad : Return MsgService.GetMsg("Velocidad")
            Case PuntoPresentacion.VariablePresentacion.Temperatura : Return MsgService.GetMsg("Temperatura")
            Case Else : Return MsgService.GetMsg("Error")
        End Select
    End Function
    ''' <summary>
    ''' Single-letter direction code written into the export files. Any value not listed becomes
    ''' "E".
    ''' </summary>
    Public Shared Function DireccionToChar(ByVal D As Entity.Enu.Direccion) As Char
        Select Case D
            Case Enu.Direccion.Axial : Return "A"
            Case Enu.Direccion.Horizontal : Return "H"
            Case Enu.Direccion.Vertical : Return "V"
            Case Enu.Direccion.NoDefinido : Return "N"
            Case Else : Return "E"
        End Select
    End Function

    ''' <summary>
    ''' A point accepts a pasted analysis only when the variables match: current on current points;
    ''' acceleration, velocity, envelope or displacement on vibration points. Any other pairing,
    ''' including every analysis on a temperature point, returns False. Without an analysis on the
    ''' clipboard, the machine level decides.
    ''' </summary>
    Public Shared Function CanPasteFromClipBoard(ByVal Punto As Entity.PuntoLiviano) As Boolean
        Dim Analisis As AnalisisPack = DirectCast(Clipboard.GetDataObject.GetData(GetType(AnalisisPack)), AnalisisPack)
        If Clipboard.GetDataObject.GetDataPresent(GetType(AnalisisPack)) Then
            If Analisis.AnalisisEntity.Variable = Enu.Variable.Corriente And Punto.Tipo = Enu.TipoDePunto.Corriente Then Return True
            If Analisis.AnalisisEntity.Variable = Enu.Variable.Aceleracion And Punto.Tipo = Enu.TipoDePunto.Vibracion Then Return True
            If Analisis.AnalisisEntity.Variable = Enu.Variable.Velocidad And Punto.Tipo = Enu.TipoDePunto.Vibracion Then Return True
            If Analisis.AnalisisEntity.Variable = Enu.Variable.Envolvente And Punto.Tipo = Enu.TipoDePunto.Vibracion Then Return True
            If Analisis.AnalisisEntity.Variable = Enu.Variable.Desplazamiento And Punto.Tipo = Enu.TipoDePunto.Vibracion Then Return True
        Else
            Return MaquinaPresentacion.CanPasteFromClipboard()
        End If
        Return False
    End Function

    ''' <summary>
    ''' Puts the whole point, wrapped in a PuntoPack, on the clipboard.
    ''' </summary>
    Public Shared Sub CopyToClipBoard(ByVal Punto As Integer)
        Dim PP As New PuntoPack(Punto)
        Clipboard.SetDataObject(PP)
    End Sub
#End Region

#Region "Evaluar"
    ''' <summary>
    ''' Computes the point's state from its latest measurement and saves it and raises
    ''' OnEstadoUptaded only when it differs from the stored state. A failed save is ignored, and
    ''' the computed state is returned either way.
    ''' </summary>
    Public Shared Function EvaluarPunto(ByVal Punto As Integer) As Enu.Estado
        Dim Estado As Enu.Estado
        Dim P As Entity.Punto = Service.PuntoService.GetPunto(Punto)
        Select Case P.Tipo
            Case TipoDePunto.Corriente : Estado = EvaluarMedicion(CType(P, PuntoDeCorriente), Service.MedicionService.GetLastMedicion(Punto))
            Case TipoDePunto.Temperatura : Estado = EvaluarMedicion(CType(P, PuntoDeTemperatura), Service.MedicionService.GetLastMedicion(Punto))
            Case TipoDePunto.Vibracion : Estado = EvaluarMedicion(CType(P, PuntoDeVibracion), Service.MedicionService.GetLastMedicion(Punto))
        End Select

        If P.Estado <> Estado Then
            Try
                Service.PuntoService.UpdatePunto(P.IdPunto, Estado)
                _PuntosEvents.RaiseOnEstadoUpdated(P.IdPunto, Estado, P.Maquina)
            Catch ex As Exception
            End Try
        End If
        Return Estado
    End Function
    ''' <summary>
    ''' Compares with strict less-than, so a reading equal to a threshold moves up a level. Example:
    ''' High 10 and HighHigh 15 give Normal for 9.9, Alarma for 10, and Peligro for 15. The
    ''' analyses' state is then merged in, and with no measurement only the analyses decide.
    ''' </summary>
    Private Shared Function EvaluarMedicion(ByVal P As PuntoDeCorriente, ByVal M As Medicion) As Enu.Estado
        If M Is Nothing Then Return AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto)
        If M.Corriente < P.CorrienteHigh Then
            Return GetHighEstado(Enu.Estado.Normal, AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto))
        ElseIf M.Corriente < P.CorrienteHighHigh Then
            Return GetHighEstado(Enu.Estado.Alarma, AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto))
        Else
            Return GetHighEstado(Enu.Estado.Peligro, AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto))
        End If
    End Function
    ''' <summary>
    ''' Temperature is judged only by its thresholds; analyses are not consulted, and a missing
    ''' measurement counts as Normal.
    ''' </summary>
    Private Shared Function EvaluarMedicion(ByVal P As PuntoDeTemperatura, ByVal M As Medicion) As Enu.Estado
        If M Is Nothing Then Return Enu.Estado.Normal
        If M.Temperatura < P.TemperaturaHigh Then
            Return Enu.Estado.Normal
        ElseIf M.Temperatura < P.TemperaturaHighHigh Then
            Return Enu.Estado.Alarma
        Else
            Return Enu.Estado.Peligro
        End If
    End Function
    ''' <summary>
    ''' Normal requires every enabled variable to be below its High level; Alarma requires every
    ''' enabled variable to be below HighHigh. Disabled variables never count. Example: velocity
    ''' over VelocidadHigh but under VelocidadHighHigh, with the rest below High, gives Alarma. If
    ''' no variable is enabled, the first branch holds.
    ''' </summary>
    Private Shared Function EvaluarMedicion(ByVal P As PuntoDeVibracion, ByVal M As Medicion) As Enu.Estado
        If M Is Nothing Then Return AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto)
        If ((Not P.Aceleracion) OrElse M.Aceleracion < P.AceleracionHigh) AndAlso _
           ((Not P.Velocidad) OrElse M.Velocidad < P.VelocidadHigh) AndAlso _
           ((Not P.Desplazamiento) OrElse M.Desplazamiento < P.DesplazamientoHigh) AndAlso _
           ((Not P.Envolvente) OrElse M.Envolvente < P.EnvolventeHigh) Then
            Return GetHighEstado(Enu.Estado.Normal, AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto))
        ElseIf ((Not P.Aceleracion) OrElse M.Aceleracion < P.AceleracionHighHigh) AndAlso _
              ((Not P.Velocidad) OrElse M.Velocidad < P.VelocidadHighHigh) AndAlso _
              ((Not P.Desplazamiento) OrElse M.Desplazamiento < P.DesplazamientoHighHigh) AndAlso _
              ((Not P.Envolvente) OrElse M.Envolvente < P.EnvolventeHighHigh) Then
            Return GetHighEstado(Enu.Estado.Alarma, AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto))
        Else
            Return GetHighEstado(Enu.Estado.Peligro, AnalisisPresentacion.EvaluarAnalisisDePunto(P.IdPunto))
        End If
    End Function

    ''' <summary>
    ''' Returns the more severe of the two states, in the order Peligro, then Alarma, then Normal.
    ''' Example: (Normal, Alarma) gives Alarma. Any other state, such as NoDefinido, counts as
    ''' Normal here.
    ''' </summary>
    Private Shared Function GetHighEstado(ByVal Estado1 As Enu.Estado, ByVal Estado2 As Enu.Estado) As Enu.Estado
        If Estado1 = Enu.Estado.Peligro OrElse Estado2 = Enu.Estado.Peligro Then
            Return Enu.Estado.Peligro
        ElseIf Estado1 = Enu.Estado.Alarma OrElse Estado2 = Enu.Estado.Alarma Then
            Return Enu.Estado.Alarma
        Else
            Return Enu.Estado.Normal
        End If
    End Function
#End Region

    ''' <summary>
    ''' Variables known to the presentation layer. It adds phase, amplitude and rpm, which are used
    ''' for display, precision and units.
    ''' </summary>
    Public Enum VariablePresentacion
        Aceleracion
        Velocidad
        Desplazamiento
        Envolvente
        Corriente
        Fase
        Amplitud
        Rpm
        Temperatura
    End Enum

    ''' <summary>
    ''' Change notifications for points. The Raise methods are Friend, so only code in this assembly
    ''' can fire the events while any code can subscribe.
    ''' </summary>
    Public Class PuntosEvents
#Region "Invalida el Nombre"
        Event OnUpdatedName(ByVal Punto As Integer, ByVal NombreNuevo As String)
        Friend Sub RaiseOnUpdatedName(ByVal Punto As Integer, ByVal NombreNuevo As String)
            RaiseEvent OnUpdatedName(Punto, NombreNuevo)
        End Sub
#End Region
#Region "Invalida la Coordenada"
        Event OnCoordenadaUpdated(ByVal Punto As Integer, ByVal Coordenada As PointF)
        Friend Sub RaiseOnCoordenadaUpdated(ByVal Punto As Integer, ByVal Coordenada As PointF)
            RaiseEvent OnCoordenadaUpdated(Punto, Coordenada)
        End Sub
#End Region
#Region "Invalida las Mediciones cuando se Elimina"
        Event OnMedicionesEliminadas(ByVal Punto As Integer, ByVal Maquina As Integer)
        Friend Sub RaiseOnMedicionesEliminadas(ByVal Punto As Integer, ByVal Maquina As Integer)
            RaiseEvent OnMedicionesEliminadas(Punto, Maquina)
        End Sub
#End Region
#Region "Invalida cuando se Agrega un Analisis"
        Event OnAnalisisAdded(ByVal Punto As Integer, ByVal Analisis As Entity.Analisis)
        Friend Sub RaiseOnAnalisisAdded(ByVal Punto As Integer, ByVal Analisis As Entity.Analisis)
            RaiseEvent OnAnalisisAdded(Punto, Analisis)
        End Sub
#End Region
#Region "Invalida cuando se Elimina un Punto"
        Event OnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer)
        Friend Sub RaiseOnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer)
            RaiseEvent OnDeleted(Punto, Maquina)
        End Sub
#End Region
#Region "Invalida el Estado"
        ''' <summary>
        ''' Carries the machine id as well, so machine views can update their own state without
        ''' loading the point.
        ''' </summary>
        Event OnEstadoUptaded(ByVal Punto As Integer, ByVal Estado As Enu.Estado, ByVal Maquina As Integer)
        Friend Sub RaiseOnEstadoUpdated(ByVal Punto As Integer, ByVal Estado As Entity.Enu.Estado, ByVal Maquina As Integer)
            RaiseEvent OnEstadoUptaded(Punto, Estado, Maquina)
        End Sub
#End Region
#Region "Invalida el Rpm"
        Event OnRpmUpdated(ByVal Punto As Integer, ByVal Rpm As Single)
        Friend Sub RaiseOnRpmUpdated(ByVal Punto As Integer, ByVal Rpm As Single)
            RaiseEvent OnRpmUpdated(Punto, Rpm)
        End Sub
#End Region
#Region "Invalida Todos Los Puntos"
        ''' <summary>
        ''' Carries the whole entity and is raised after edits that can touch many fields, such as
        ''' alarm setup and the property dialogs.
        ''' </summary>
        Event OnUpdated(ByVal Punto As Entity.Punto)
        Friend Sub RaiseOnUpdated(ByVal Punto As Entity.Punto)
            RaiseEvent OnUpdated(Punto)
        End Sub
#End Region
    End Class
End Class
