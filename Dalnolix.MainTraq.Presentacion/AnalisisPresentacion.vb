' Acts as the presentation-layer entry point for analyses of a measurement point. It opens the
' edit dialogs, saves mask and reference changes, deletes stored spectra and waveforms, steps
' through stored measurements by date, and rates the latest spectra against band masks to get a
' point state. Changes are made on a clone of the analysis and saved through AnalisisService.
' Listeners are then told through the one shared AnalisisEvents instance exposed by Events.
' Failures are caught here and end as a MsgService message, a False result, or silence, so callers
' see no exceptions from these paths.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion.Propiedades
Imports Dalnolix.MainTraq.Presentacion.Cursores

Public Class AnalisisPresentacion

    Private EsPuntoVibracion As Boolean

    ''' <summary>
    ''' The single event hub that every shared method raises on. Consumers subscribe through the
    ''' Events property, so an update made anywhere in the application reaches all subscribers.
    ''' </summary>
    Shared _AnalisisEvents As New AnalisisEvents

    ''' <summary>
    ''' Looks up the point so it can pick the dialog. Vibration points get the forms that take the
    ''' point's sensor, and every other point type gets the current variants. OnUpdated fires only
    ''' when the dialog returns OK, and it carries the form's edited object, not the argument.
    ''' Analysis types other than spectrum and waveform open nothing.
    ''' </summary>
    Public Shared Sub ShowProperty(ByVal Analisis As Entity.Analisis, Optional ByVal SoloLectura As Boolean = False)
        Dim Punto As Entity.Punto = PuntoService.GetPunto(Analisis.Punto)

        Select Case Analisis.Tipo
            Case Entity.Enu.TipoDeAnalisis.Espectro
                If Punto.Tipo = Entity.Enu.TipoDePunto.Vibracion Then
                    Dim SE As FormEspectro = New FormEspectro(Analisis, Punto.Sensor, SoloLectura)
                    If SE.ShowDialog = DialogResult.OK Then
                        _AnalisisEvents.RaiseOnUpdated(SE.Espectro)
                    End If
                Else
                    Dim SE As New FormEspectroCorriente(Analisis, SoloLectura)
                    If SE.ShowDialog = DialogResult.OK Then
                        _AnalisisEvents.RaiseOnUpdated(SE.Espectro)
                    End If
                End If
            Case Entity.Enu.TipoDeAnalisis.FormaDeOnda
                If Punto.Tipo = Entity.Enu.TipoDePunto.Vibracion Then
                    Dim SF As FormFormaDeOnda = New FormFormaDeOnda(Analisis, Punto.Sensor, SoloLectura)
                    If SF.ShowDialog = DialogResult.OK Then
                        _AnalisisEvents.RaiseOnUpdated(SF.FormaDeOnda)
                    End If
                Else
                    Dim SF As New FormFormaDeOndaCorriente(Analisis, SoloLectura)
                    If SF.ShowDialog = DialogResult.OK Then
                        _AnalisisEvents.RaiseOnUpdated(SF.FormaDeOnda)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Cancelling the mask dialog ends the method with nothing saved and no event raised.
    ''' </summary>
    Public Shared Sub ConfigurarMascaras(ByVal Analisis As Entity.Analisis)
        Dim FM As New FormMascarasConfig(Analisis, False)
        If FM.ShowDialog = DialogResult.OK Then
            Try
                ' The clone carries the new masks. If saving throws, an error message is shown,
                ' no event is raised and the caller's object stays as it was.
                Dim AA As Entity.Analisis = Analisis.Clone
                AA.Mascara = FM.GetMascaras
                AnalisisService.UpdateAnalisis(AA)
                _AnalisisEvents.RaiseOnMascarasUpdated(AA)
            Catch ex As Exception
                MsgService.ShowMsg("Error", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True once the clone with the new reference date is saved and OnUpdated has fired
    ''' with that clone. The caller's object keeps its old Referencia, so callers that need the new
    ''' date must use the clone delivered by the event.
    ''' </summary>
    Public Shared Function SetReferencia(ByVal Analisis As Entity.Analisis, ByVal FechaRef As Date) As Boolean
        Dim NA As Entity.Analisis = Analisis.Clone
        NA.Referencia = FechaRef

        Try
            AnalisisService.UpdateAnalisis(NA)
            _AnalisisEvents.RaiseOnUpdated(NA)
            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorEstablecerAnalisisBase", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves a ready-made mask. On failure it returns False without showing a message, unlike the
    ''' interactive methods above. With SobreEscribir False and a usable mask already present, it
    ''' returns True without saving or raising anything, so True means "a mask is in place", not "a
    ''' mask was written".
    ''' </summary>
    Friend Shared Function GenerarMascara(ByVal Analisis As Entity.Analisis, ByVal MascaraPattern As Single(), ByVal SobreEscribir As Boolean) As Boolean
        If SobreEscribir = False Then
            ' A mask with three or fewer entries cannot hold one band in the layout
            ' EvaluarEspectro reads, which needs at least 4 values. Such a mask is treated as
            ' absent and gets replaced.
            If Not Analisis.Mascara Is Nothing AndAlso DirectCast(Analisis.Mascara, Array).Length > 3 Then
                'Ya existe la mascara y no se desea pisarla
                Return True
            End If
        End If

        Try
            Dim AA As Entity.Analisis = Analisis.Clone
            AA.Mascara = MascaraPattern
            AnalisisService.UpdateAnalisis(AA)
            _AnalisisEvents.RaiseOnMascarasUpdated(AA)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a mask from a spectrum. It uses the spectrum at the reference date when one exists,
    ''' otherwise the latest. The spectrum and its values are read before the overwrite check. So
    ''' with no readable spectrum it returns False even when a mask already exists and SobreEscribir
    ''' is False.
    ''' </summary>
    Friend Shared Function GenerarMascara(ByVal Analisis As Entity.Analisis, ByVal CantBandas As Integer, ByVal Finf As Single, ByVal PAlr As Integer, ByVal PPlr As Integer, ByVal ValorMinimo As Single, ByVal SobreEscribir As Boolean) As Boolean
        'Obtengo la referencia o el ultimo espectro(algo va a tener que haber)
        Dim Esp As Entity.Espectro

        If EspectroService.ExistsEspectro(Analisis.Punto, Analisis.Variable, Analisis.Referencia) Then
            ' The one-second shift on Referencia matches GetEspectroReferencia and
            ' GetPreviusEspectros, so all three resolve the reference spectrum the same way.
            Esp = DirectCast(EspectroService.GetPreviusEspectros(Analisis.Punto, Analisis.Variable, Analisis.Referencia.AddSeconds(1), 1).Item(0), Entity.Espectro)
        Else
            Esp = EspectroService.GetLastEspectro(Analisis.Punto, Analisis.Variable)
        End If

        If Esp Is Nothing Then
            'No hay espectros hasta el momento
            Return False
        End If

        ' The memo holds the spectrum's line amplitudes. CreateMascara needs them to size the
        ' bands, so a spectrum whose values cannot be read yields False.
        Dim EspMemo As Entity.EspectroMemo = EspectroService.GetEspectroMemo(Esp, Nothing)
        If EspMemo Is Nothing Then
            'No se pueden leer los valores del espectro
            Return False
        End If

        If SobreEscribir = False Then
            If Not Analisis.Mascara Is Nothing AndAlso DirectCast(Analisis.Mascara, Array).Length > 3 Then
                'Ya existe la mascara y no se desea pisarla
                Return True
            End If
        End If

        Try
            'Genero la nueva mascara
            Dim AA As Entity.Analisis = Analisis.Clone
            ' Band count, start frequency, alarm and danger factors and the minimum value all go
            ' to the service. The mask it returns is stored as the flat array EvaluarEspectro
            ' reads.
            AA.Mascara = EspectroService.CreateMascara(Esp, EspMemo.Lineas, CantBandas, Finf, PAlr, PPlr, ValorMinimo)
            AnalisisService.UpdateAnalisis(AA)
            _AnalisisEvents.RaiseOnMascarasUpdated(AA)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only spectrum and waveform analyses have a "last measurement" to delete. Any other type is
    ''' ignored without a message.
    ''' </summary>
    Public Shared Sub DeleteLastAnalisis(ByVal Analisis As Entity.Analisis)
        Select Case Analisis.Tipo
            Case Entity.Enu.TipoDeAnalisis.Espectro
                DeleteLastEspectro(Analisis)
            Case Entity.Enu.TipoDeAnalisis.FormaDeOnda
                DeleteLastFormaDeOnda(Analisis)
        End Select
    End Sub

    ''' <summary>
    ''' Tells the user when there is nothing to delete and asks for confirmation before deleting.
    ''' The event carries the analysis, not the deleted spectrum, so listeners must reload the
    ''' latest measurement themselves. Any exception, from the lookup or the delete, ends in the
    ''' same error message.
    ''' </summary>
    Private Shared Sub DeleteLastEspectro(ByVal Analisis As Entity.Analisis)
        Try
            Dim Esp As Entity.Espectro = EspectroService.GetLastEspectro(Analisis.Punto, Analisis.Variable)

            If Esp Is Nothing Then
                MsgService.ShowMsg("NoHayMedicionEspectro", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If MsgService.ShowMsg("PregBorrarUltimoEspectro", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                EspectroService.DeleteEspectro(Esp)
                _AnalisisEvents.RaiseOnLastEspectroDeleted(Analisis)
            End If
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarUltimoEspectro", MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Shared Function GetLastEspectro(ByVal Analisis As Entity.Analisis) As Entity.Espectro
        If Analisis Is Nothing Then Return Nothing
        Return EspectroService.GetLastEspectro(Analisis.Punto, Analisis.Variable)
    End Function

    ''' <summary>
    ''' Yields Nothing for a missing analysis and also whenever the service does not return exactly
    ''' one spectrum.
    ''' </summary>
    Public Shared Function GetEspectroReferencia(ByVal Analisis As Entity.Analisis) As Entity.Espectro
        If Analisis Is Nothing Then Return Nothing
        Dim R As IList = EspectroService.GetPreviusEspectros(Analisis.Punto, Analisis.Variable, Analisis.Referencia.AddSeconds(1), 1)
        If R.Count = 1 Then
            Return DirectCast(R.Item(0), Entity.Espectro)
        End If
        Return Nothing
    End Function

    Public Shared Function GetFirstEspectro(ByVal Analisis As Entity.Analisis) As Entity.Espectro
        Return EspectroService.GetFirstEspectro(Analisis.Punto, Analisis.Variable)
    End Function

    ''' <summary>
    ''' Returns an empty list instead of Nothing for a missing analysis, so callers can loop over
    ''' the result without a check.
    ''' </summary>
    Public Shared Function GetNextEspectros(ByVal Analisis As Entity.Analisis, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
        If Analisis Is Nothing Then Return New ArrayList
        Return EspectroService.GetNextEspectros(Analisis.Punto, Analisis.Variable, Fecha, Cantidad)
    End Function

    ''' <summary>
    ''' Fecha is moved one second later before the query. The waveform counterpart,
    ''' GetPreviusFormaDeOnda, passes its date unchanged.
    ''' </summary>
    Public Shared Function GetPreviusEspectros(ByVal Analisis As Entity.Analisis, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
        If Analisis Is Nothing Then Return New ArrayList
        Return EspectroService.GetPreviusEspectros(Analisis.Punto, Analisis.Variable, Fecha.AddSeconds(1), Cantidad)
    End Function

    Public Shared Function GetEspectroMemo(ByVal Esp As Entity.Espectro) As Entity.EspectroMemo
        Return EspectroService.GetEspectroMemo(Esp, Nothing)
    End Function

    ''' <summary>
    ''' Mirrors DeleteLastEspectro for waveforms, with waveform-specific messages and
    ''' OnLastFormaDeOndaDeleted.
    ''' </summary>
    Private Shared Sub DeleteLastFormaDeOnda(ByVal Analisis As Entity.Analisis)
        Try
            Dim Fdo As Entity.FormaDeOnda = FormaDeOndaService.GetLastFormaDeOnda(Analisis.Punto, Analisis.Variable)

            If Fdo Is Nothing Then
                MsgService.ShowMsg("NoHayMedicionFdo", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If MsgService.ShowMsg("PregBorrarUltimaFdo", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                FormaDeOndaService.DeleteFormaDeOnda(Fdo)
                _AnalisisEvents.RaiseOnLastFormaDeOndaDeleted(Analisis)
            End If
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarUltimaFdo", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every waveform stamped from one second before Fecha to five minutes after it. For
    ''' example, Fecha 10:00:00 covers 09:59:59 to 10:05:00. No event is raised and exceptions are
    ''' not caught here.
    ''' </summary>
    Private Shared Sub DeleteFormaDeOnda(ByVal Analisis As Entity.Analisis, ByVal Fecha As Date)
        For Each Fdo As Entity.FormaDeOnda In FormaDeOndaService.GetFormasDeOndas(Analisis.Punto, Analisis.Variable, Fecha.AddSeconds(-1), Fecha.AddMinutes(5))
            FormaDeOndaService.DeleteFormaDeOnda(Fdo)
        Next Fdo
    End Sub

    Public Shared Function GetFirstFormaDeOnda(ByVal Analisis As Entity.Analisis) As Entity.FormaDeOnda
        If Analisis Is Nothing Then Return Nothing
        Return FormaDeOndaService.GetFirstFormaDeOnda(Analisis.Punto, Analisis.Variable)
    End Function

    Public Shared Function GetLastFormaDeOnda(ByVal Analisis As Entity.Analisis) As Entity.FormaDeOnda
        If Analisis Is Nothing Then Return Nothing
        Return FormaDeOndaService.GetLastFormaDeOnda(Analisis.Punto, Analisis.Variable)
    End Function

    ''' <summary>
    ''' The start date is moved one second past Fecha before asking for one following waveform. The
    ''' result is Nothing unless exactly one comes back.
    ''' </summary>
    Public Shared Function GetNextFormaDeOnda(ByVal Analisis As Entity.Analisis, ByVal Fecha As Date) As Entity.FormaDeOnda
        If Analisis Is Nothing Then Return Nothing
        Dim R As IList = FormaDeOndaService.GetNextFormasDeOndas(Analisis.Punto, Analisis.Variable, Fecha.AddSeconds(1), 1)
        If R.Count = 1 Then
            Return DirectCast(R.Item(0), Entity.FormaDeOnda)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Fecha goes to the service unchanged and one waveform is requested. Anything but a single
    ''' result gives Nothing.
    ''' </summary>
    Public Shared Function GetPreviusFormaDeOnda(ByVal Analisis As Entity.Analisis, ByVal Fecha As Date) As Entity.FormaDeOnda
        If Analisis Is Nothing Then Return Nothing
        Dim R As IList = FormaDeOndaService.GetPreviusFormasDeOndas(Analisis.Punto, Analisis.Variable, Fecha, 1)
        If R.Count = 1 Then
            Return DirectCast(R.Item(0), Entity.FormaDeOnda)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function GetFormaDeOndaMemo(ByVal Fdo As Entity.FormaDeOnda) As Entity.FormaDeOndaMemo
        Return FormaDeOndaService.GetFormaDeOndaMemo(Fdo, Nothing)
    End Function

    Public Shared Function VariableToString(ByVal V As Entity.Enu.Variable) As String
        Return PuntoPresentacion.VariableToString(V)
    End Function

    ''' <summary>
    ''' The analysis as the analyzers title it: point and variable, "1H \ Velocidad".
    ''' </summary>
    Public Shared Function DescripcionCompletaDelAnalisis(ByVal Punto As Entity.Punto, ByVal V As Entity.Enu.Variable) As String
        Return Punto.Nombre & " \ " & VariableToString(V)
    End Function

    ''' <summary>
    ''' Maps each variable to its display unit. A variable with no case here returns the localized
    ''' "Error" text instead of throwing, so the label shows an error word rather than breaking the
    ''' view.
    ''' </summary>
    Public Shared Function GetVariableUnit(ByVal V As Entity.Enu.Variable) As String
        Select Case V
            Case entity.Enu.Variable.Aceleracion
                Return "[g]"
            Case entity.Enu.Variable.Velocidad
                Return "[mm/s]"
            Case entity.Enu.Variable.Desplazamiento
                Return "[µm]"
            Case entity.Enu.Variable.Envolvente
                Return "[gE]"
            Case entity.Enu.Variable.Corriente
                Return "[A]"
            Case entity.Enu.Variable.Fuerza
                Return "[N]"
            Case entity.Enu.Variable.Presion
                Return "[Psi]"
            Case entity.Enu.Variable.Tension
                Return "[V]"
            Case Else
                Return MsgService.GetMsg("Error")
        End Select
    End Function

    ''' <summary>
    ''' Wraps the analysis in an AnalisisPack and puts it on the Windows Forms clipboard, replacing
    ''' whatever the clipboard held.
    ''' </summary>
    Public Shared Sub CopyToClipBoard(ByVal Analisis As Entity.Analisis)
        Dim AP As New AnalisisPack(Analisis)
        System.Windows.Forms.Clipboard.SetDataObject(AP)
    End Sub

    ''' <summary>
    ''' Asks for confirmation in a wording chosen by analysis type, with the variable name inserted.
    ''' On No it returns with nothing changed. Otherwise it deletes the analysis record itself and
    ''' raises OnDeleted. Nothing is placed on the clipboard here.
    ''' </summary>
    Public Shared Sub Cortar(ByVal Analisis As Entity.Analisis)
        Try
            If Analisis.Tipo = Entity.Enu.TipoDeAnalisis.Espectro Then
                If MsgService.ShowMsg("PregBorrarEspectro", VariableToString(Analisis.Variable), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
            Else
                If MsgService.ShowMsg("PregBorrarFdo", VariableToString(Analisis.Variable), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
            End If
            AnalisisService.DeleteAnalisis(Analisis)
            _AnalisisEvents.RaiseOnDeleted(Analisis)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarAnalisis", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Rates each spectrum analysis of the point against its latest spectrum and returns the worst
    ''' state found. Waveform analyses are skipped. A point with no rated spectra returns Normal.
    ''' Analyses with no spectrum, or whose spectrum cannot be read, do not affect the result.
    ''' </summary>
    Public Shared Function EvaluarAnalisisDePunto(ByVal Punto As Integer) As Entity.Enu.Estado
        Dim Estado As Entity.Enu.Estado = Entity.Enu.Estado.Normal
        'Leo todos los analisis del punto
        For Each Anl As Entity.Analisis In AnalisisService.GetAnalisisDePunto(Punto)

            'Veo solo los analisis que se pueden evaluar dentro de la mascara
            If Anl.Tipo = Entity.Enu.TipoDeAnalisis.Espectro Then
                'Obtengo el ultimo espectro de ese analisis
                Dim Esp As Entity.Espectro = EspectroService.GetLastEspectro(Punto, Anl.Variable)
                If Esp Is Nothing Then
                    'Debe entrar en Raiseempty
                    Try
                        ' With no spectrum the state is saved as NoDefinido and the event is
                        ' raised on every call, even if the state was already NoDefinido. The
                        ' database is written before the in-memory field, so a failed save leaves
                        ' Anl as it was and raises no event; the error is discarded.
                        AnalisisService.UpdateAnalisis(Anl, Entity.Enu.Estado.NoDefinido)
                        Anl.Estado = Entity.Enu.Estado.NoDefinido
                        _AnalisisEvents.RaiseOnEstadoUpdated(Anl)
                    Catch ex As Exception
                    End Try
                    Continue For
                End If

                'Obtengo la version leible del espectro
                Dim EspectroR As Entity.EspectroMemo = EspectroService.GetEspectroMemo(Esp, Nothing)
                If EspectroR Is Nothing Then Continue For 'Hubo un error al pasar el espectro

                'Chequeo el estado del espectro
                Dim EstadoAct As Entity.Enu.Estado = EvaluarEspectro(Anl, Esp, EspectroR.Lineas)
                ' Only a changed state is saved and announced, so repeated runs on unchanged data
                ' cause no writes or events.
                If Anl.Estado <> EstadoAct Then
                    'Cambio el estado
                    Try
                        AnalisisService.UpdateAnalisis(Anl, EstadoAct)
                        Anl.Estado = EstadoAct
                        _AnalisisEvents.RaiseOnEstadoUpdated(Anl)
                    Catch ex As Exception
                    End Try
                End If

                ' The newly computed state feeds the result even if saving it failed above.
                Estado = GetHighEstado(Estado, EstadoAct)
            End If
        Next Anl

        Return Estado
    End Function

    ''' <summary>
    ''' The mask is a flat array f0, A0, P0, f1, A1, P1, f2, and so on. Band k covers frequencies
    ''' from f(k) up to but excluding f(k+1), with alarm level A(k) and danger level P(k). A valid
    ''' mask has 3n+1 entries for n bands. For example, {0,2,4,100,1,3,200} is two bands: 0–100 with
    ''' alarm 2 and danger 4, then 100–200 with alarm 1 and danger 3. A missing or malformed mask
    ''' rates as Normal.
    ''' </summary>
    Private Shared Function EvaluarEspectro(ByVal Anl As Entity.Analisis, ByVal Esp As Entity.Espectro, ByVal Lineas As Single()) As Entity.Enu.Estado
        Dim Mascara As Single() = DirectCast(Anl.Mascara, Single())
        Dim Estado As Entity.Enu.Estado = Entity.Enu.Estado.Normal
        If Not Mascara Is Nothing AndAlso Mascara.Length >= 4 AndAlso Mascara.Length Mod 3 = 1 Then
            Dim DeltaF, Linf, Alr, BW, Plr As Single
            ' dx is the frequency step between lines. For example, a real maximum frequency of 400
            ' over 401 lines gives dx = 1. BW then holds the frequency of the current line,
            ' starting at 0.
            Dim dx As Single = EspectroService.GetRealFmax(Esp.FrecuenciaMaxima) / (Esp.CantidadLineas - 1)
            Dim Ix, i, i2 As Integer

            BW = 0 : Linf = Mascara(0) : Alr = Mascara(1) : Plr = Mascara(2) : DeltaF = Mascara(3)
            i2 = 0 : i = 0

            For Ix = 0 To Lineas.Length - 1
                ' Lines below the first band's start, or beyond the last band's end, are never
                ' tested. A danger hit ends the scan at once. An alarm hit keeps scanning in case
                ' a later line reaches danger, and the state never drops back to Normal.
                If BW >= Linf And BW < DeltaF Then
                    If Lineas(Ix) >= Plr Then
                        'Alarma de peligro
                        Estado = Entity.Enu.Estado.Peligro
                        Exit For
                    ElseIf Lineas(Ix) >= Alr Then
                        'Alarma de retencion
                        Estado = Entity.Enu.Estado.Alarma
                    End If
                End If

                BW += dx
                If BW >= DeltaF Then
                    ' Moving the index by 3 makes the previous band's end frequency the new start.
                    ' The scan stops once no further end frequency exists. With 7 entries, i2 goes
                    ' 3, then 6, and 6 >= 6 ends the loop after the second band.
                    i2 += 3 : If i2 >= Mascara.Length - 1 Then Exit For
                    Linf = Mascara(0 + i2) : Alr = Mascara(1 + i2) : Plr = Mascara(2 + i2) : DeltaF = Mascara(3 + i2)
                End If
            Next Ix
        End If

        Return Estado
    End Function

    ''' <summary>
    ''' Ranks Peligro above Alarma above Normal. Any other value, such as NoDefinido, counts as
    ''' Normal, so it never raises a point's aggregate state.
    ''' </summary>
    Private Shared Function GetHighEstado(ByVal Estado1 As Entity.Enu.Estado, ByVal Estado2 As Entity.Enu.Estado) As Entity.Enu.Estado
        If Estado1 = Entity.Enu.Estado.Peligro Or Estado2 = Entity.Enu.Estado.Peligro Then
            Return Entity.Enu.Estado.Peligro
        ElseIf Estado1 = Entity.Enu.Estado.Alarma Or Estado2 = Entity.Enu.Estado.Alarma Then
            Return Entity.Enu.Estado.Alarma
        Else
            Return Entity.Enu.Estado.Normal
        End If
    End Function

    ''' <summary>
    ''' Gives subscribers the same shared instance that every method here raises on.
    ''' </summary>
    Public Shared ReadOnly Property Events() As AnalisisEvents
        Get
            Return _AnalisisEvents
        End Get
    End Property

    ''' <summary>
    ''' The Raise methods are Friend, so only this assembly can fire these events, while any caller
    ''' can subscribe. Handlers run synchronously inside the raising method, after the service call
    ''' has finished.
    ''' </summary>
    Public Class AnalisisEvents

        Public Event OnDeleted(ByVal Analisis As Entity.Analisis)
        Public Event OnUpdated(ByVal Analisis As Entity.Analisis)
        Public Event OnMascarasUpdated(ByVal Analisis As Entity.Analisis)
        Public Event OnPathUpdated(ByVal Analisis As Entity.Analisis)
        Public Event OnEstadoUpdated(ByVal Analisis As Entity.Analisis)
        Public Event OnLastEspectroDeleted(ByVal Analisis As Entity.Analisis)
        Public Event OnLastFormaDeOndaDeleted(ByVal Analisis As Entity.Analisis)

        Friend Sub RaiseOnDeleted(ByVal Analisis As Entity.Analisis)
            RaiseEvent OnDeleted(Analisis)
        End Sub

        Friend Sub RaiseOnUpdated(ByVal Analisis As Entity.Analisis)
            RaiseEvent OnUpdated(Analisis)
        End Sub

        Friend Sub RaiseOnMascarasUpdated(ByVal Analisis As Entity.Analisis)
            RaiseEvent OnMascarasUpdated(Analisis)
        End Sub

        Friend Sub RaiseOnPathUpdated(ByVal Analisis As Entity.Analisis)
            RaiseEvent OnPathUpdated(Analisis)
        End Sub

        Friend Sub RaiseOnEstadoUpdated(ByVal Analisis As Entity.Analisis)
            RaiseEvent OnEstadoUpdated(Analisis)
        End Sub

        Friend Sub RaiseOnLastEspectroDeleted(ByVal Analisis As Entity.Analisis)
            RaiseEvent OnLastEspectroDeleted(Analisis)
        End Sub

        Friend Sub RaiseOnLastFormaDeOndaDeleted(ByVal Analisis As Entity.Analisis)
            RaiseEvent OnLastFormaDeOndaDeleted(Analisis)
        End Sub

    End Class

End Class
