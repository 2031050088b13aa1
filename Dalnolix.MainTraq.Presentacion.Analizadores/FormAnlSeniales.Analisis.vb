' Drives the waveform and spectrum viewers of the signal-analysis form. Choosing an analysis sets
' Punto, Maquina and Anl, loads the newest waveform of that analysis that has samples, and then
' computes one spectrum from the visible or selected part of that waveform. Anl, Punto, Maquina
' and Variable are shared state: the Anl setter copies Variable from the analysis, and every
' display path needs Punto and Maquina set first, because their names go into ClsFdoConEntidad.
' The toolbar moves by date between waveforms of the same analysis, or between points of the same
' machine that have the same Variable. Every move that finds a waveform with samples ends by
' rebuilding the spectrum.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.MainTraq.Presentacion.Analizadores.AnlCruceros
Imports Dalnolix.Componentes.Graficadores
Imports Dalnolix.Componentes.Strings
Imports Dalnolix.Visualizadores
Imports Dalnolix.Idioma

Partial Public Class FormAnlSeniales
    Inherits Form

#Region "Variables"

    Private _Anl As Analisis
    ''' <summary>
    ''' Assigning Nothing also clears Maquina and Punto. Assigning an analysis copies its Variable,
    ''' which MostrarAnalisis later compares to decide whether the spectral cursors are reset.
    ''' </summary>
    Private Property Anl() As Analisis
        Get
            Return _Anl
        End Get
        Set(ByVal Value As Analisis)
            _Anl = Value
            If Value Is Nothing Then
                Maquina = Nothing
                Punto = Nothing
            Else
                Variable = Value.Variable
            End If
        End Set
    End Property

    ''' <summary>
    ''' The waveform currently loaded in VisFdo, or Nothing. CurrentFdo and CurrentFdoMemo read
    ''' through it and return Nothing when no waveform is loaded.
    ''' </summary>
    Private ReadOnly Property FdoSeleccionado() As ClsFdoConEntidad
        Get
            Return VisFdo.FormaDeOnda
        End Get
    End Property

    Private ReadOnly Property CurrentFdo() As FormaDeOnda
        Get
            If FdoSeleccionado Is Nothing Then Return Nothing
            Return FdoSeleccionado.CurrentFdo
        End Get
    End Property

    Private ReadOnly Property CurrentFdoMemo() As FormaDeOndaMemo
        Get
            If FdoSeleccionado Is Nothing Then Return Nothing
            Return FdoSeleccionado.CurrentFdoMemo
        End Get
    End Property

#End Region

#Region "Propiedades Set"
    ''' <summary>
    ''' Carga los datos en el grafico
    ''' </summary>
    ''' <param name="Fdo">Forma de onda</param>
    ''' <param name="memo">informacion de la forma de onda</param>
    ''' <remarks>Recibe como parametro: La forma de onda. La memo de la forma de onda (para traer los datos)</remarks>
    Private Sub MostrarFdoEnVisualizador(ByVal Fdo As FormaDeOnda, ByVal memo As FormaDeOndaMemo, Optional ByVal AutoEscalarCompleto As Boolean = False)
        VisFdo.BeginUpdate()
        ' Punto and Maquina must already be set, because their names are read here.
        Dim F As New ClsFdoConEntidad(Fdo, memo, Anl, Punto.Nombre, Maquina.Nombre)
        VisFdo.FormaDeOnda = F
        ' The flag is inverted for the first argument, so the default call (AutoEscalarCompleto =
        ' False) passes True.
        VisFdo.AutoEscalar(Not AutoEscalarCompleto, True)
        VisFdo.EndUpdate()
        ' Passing False keeps the spectral cursors where they are while the user steps between
        ' waveforms of the same analysis.
        CargarEspectro(False)
    End Sub

    ''' <summary>
    ''' Muestra el analisis seleccionado en el arbol de analisis
    ''' </summary>
    ''' <param name="Anl">Analisis seleccionado</param>
    ''' <param name="autoescalar">Indica si se autoescala la fdo y el espectro</param>
    ''' <remarks>Recibe como parametro: El analisis seleccionado</remarks>
    Private Sub MostrarAnalisis(ByVal Anl As Analisis, ByVal autoescalar As Boolean, ByVal MostrarUltimaVisualizacion As Boolean)
        VisFdo.BeginUpdate()
        VisEspectral.SelectorVisible = False
        VisFdo.SelectorVisible = False
        ' Cursors are reset when no analysis is given or when the new analysis measures a
        ' different Variable. Switching points with the same Variable keeps the cursor
        ' frequencies.
        Dim Reset As Boolean
        If Anl Is Nothing Then
            Reset = True
            Punto = Nothing
            Maquina = Nothing
        Else
            ' This must run before Me.Anl is assigned, because the setter overwrites Variable with
            ' Anl.Variable and the comparison would then always be equal.
            Reset = Variable <> Anl.Variable
            Punto = PuntoService.GetPunto(Anl.Punto)
            Maquina = MaquinaService.GetMaquina(Punto.Maquina)
        End If
        ' If Anl is Nothing, the setter clears Punto and Maquina a second time, which
        ' CargarNombres relies on to blank the headers.
        Me.Anl = Anl
        VisFdo.BeginUpdate()
        VisEspectral.BeginUpdate()
        ' Hiding both selectors above makes CargarEspectro take its sample range from the whole
        ' visible x-axis of VisFdo.
        MostrarFdoDeAnalisis()
        CargarEspectro(Reset)
        CargarNombres()
    End Sub

    ''' <summary>
    ''' Muestra la ultima Forma de onda del analisis
    ''' </summary>
    ''' <remarks>No recibe parametro. </remarks>
    Private Sub MostrarFdoDeAnalisis()
        ' With no waveform at all, the viewer is emptied and the method returns early.
        ' CargarEspectro then finds CurrentFdo is Nothing and leaves the spectrum empty.
        Dim Fdo As FormaDeOnda = AnalisisPresentacion.GetLastFormaDeOnda(Anl)
        If Fdo Is Nothing Then
            VisFdo.FormaDeOnda = Nothing
            VisFdo.EndUpdate()
            Exit Sub
        End If
        Dim memo As FormaDeOndaMemo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
        ' A waveform whose memo is missing or has zero samples is skipped. The search walks back
        ' one second before each rejected date until it reaches a waveform with samples or runs
        ' out of waveforms.
        If memo Is Nothing OrElse memo.Muestras.Length = 0 Then
            memo = Nothing
            Fdo = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(-1))
            ' memo is reset to Nothing after each empty hit, so the loop ends only through Exit Do
            ' on a usable memo or when Fdo becomes Nothing.
            Do Until Fdo Is Nothing OrElse Not memo Is Nothing
                memo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
                If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then Exit Do
                memo = Nothing
                Fdo = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(-1))
            Loop
        End If
        Dim F As ClsFdoConEntidad
        If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then
            F = New ClsFdoConEntidad(Fdo, memo, Anl, Punto.Nombre, Maquina.Nombre)
            F.DigitosSignificativos = 3
            VisFdo.LeyendaY = F.Variable & " " & F.Unidad
            VisFdo.FormaDeOnda = F
            VisFdo.AutoEscalar(False, True)
        Else
            ' When no waveform has samples, the Y legend still shows the analysis variable and
            ' unit, taken from the analysis instead of from a loaded waveform.
            If Not Anl Is Nothing Then
                VisFdo.LeyendaY = AnalisisPresentacion.VariableToString(Anl.Variable) & " " & AnalisisPresentacion.GetVariableUnit(Anl.Variable)
            Else
                VisFdo.LeyendaY = ""
            End If
            VisFdo.FormaDeOnda = Nothing
        End If
        ' Menus and buttons are switched by point type even when no waveform could be shown.
        HabilitarFuncionesDeFdo()
        VisFdo.EndUpdate()
    End Sub

    ''' <summary>
    ''' Carga los espectros del visualizador espectral
    ''' </summary>
    ''' <remarks>Recibe como parametro: si se resetean los cursores</remarks>
    Private Sub CargarEspectro(ByVal ResetearCursores As Boolean)
        ' Spectra are cleared before the guard, so a form with no waveform shows an empty spectral
        ' viewer. Both exits end the update that the caller began.
        VisEspectral.Espectros.Clear()
        If CurrentFdo Is Nothing Then VisEspectral.EndUpdate() : Exit Sub
        VisEspectral.LeyendaVariable = FdoSeleccionado.Variable & " " & FdoSeleccionado.Unidad
        ' A value of -1 on each cursor clears it, which is used when the Variable changed and the
        ' old frequencies no longer apply.
        If ResetearCursores Then
            VisEspectral.FrecuenciaCursorPrincipal = -1
            VisEspectral.FrecuenciaCursorBandas = -1
            VisEspectral.FrecuenciaModulanteCursorBandas = -1
            VisEspectral.FrecuenciaCursorArmonicas = -1
            VisEspectral.NivelCursorPicos = -1
        End If
        Dim [mE] As ClsEspectro
        Dim Espe(), Constante, frecuenciaMax As Single
        Dim Fs As Single = FormaDeOndaService.GetRealFs(CurrentFdo.FrecuenciaMuestreo)
        Dim Inicio, Fin As Integer
        ' Sample indices are time times Fs. For example, with MinX = 0.5 s, MaxX = 1.5 s and Fs =
        ' 2000, Inicio = 1000 and Fin = 3000, so 2000 samples feed the spectrum. An open selector
        ' narrows this to its own start and end.
        If VisFdo.SelectorVisible = False Then
            Inicio = VisFdo.MinX * Fs
            Fin = VisFdo.MaxX * Fs
        Else
            Inicio = VisFdo.SelectorInicio * Fs
            Fin = VisFdo.SelectorFin * Fs
        End If
        ' Indices are clamped to the sample array, so zooming out past either end of the waveform
        ' still gives a valid range.
        If Inicio < 0 Then Inicio = 0
        If Fin > CurrentFdoMemo.Muestras.Length Then Fin = CurrentFdoMemo.Muestras.Length
        ' Besides returning the lines, the call leaves its values in frecuenciaMax and Constante,
        ' and both are read into the new spectrum right after.
        Espe = Dsp.GetEspectro(CurrentFdoMemo.Muestras, Inicio, Fin - Inicio, Promedios, Fs, frecuenciaMax, Constante)
        ' The spectrum covers 0 to frecuenciaMax and takes its unit and variable from the loaded
        ' waveform. Path and name are copied so the spectrum can be traced to its source.
        [mE] = New ClsEspectro(0, frecuenciaMax, Espe, FdoSeleccionado.Unidad, FdoSeleccionado.Variable, Constante)
        [mE].Path = VisFdo.FormaDeOnda.Path
        [mE].Nombre = VisFdo.FormaDeOnda.Nombre
        [mE].Tipo = ""
        [mE].DigitosSignificativos = 3
        VisEspectral.Espectros.Add([mE])
        ' RPM is loaded before AutoEscalar, so the scaling runs with the RPM already on the
        ' selected spectrum.
        CargarRPM()
        VisEspectral.AutoEscalar()
        ' CambiarEscalaFrecuencia is called only when the current unit differs from the one
        ' wanted, so each call changes the unit once. In automatic mode a MaxFrec above 1200
        ' leaves CPM, and 1200 or below leaves Hz.
        Select Case EjeFrecEsp
            Case StrCasConfig.EnumTipoEje.Automatico
                If VisEspectral.MaxFrec > 1200 Then
                    If VisEspectral.Unidad = Espectral.EnumUnidad.CPM Then
                        Interfase.CambiarEscalaFrecuencia()
                    End If
                Else
                    If VisEspectral.Unidad = Espectral.EnumUnidad.Hz Then
                        Interfase.CambiarEscalaFrecuencia()
                    End If
                End If
            Case StrCasConfig.EnumTipoEje.CPM
                If VisEspectral.Unidad = Espectral.EnumUnidad.Hz Then
                    Interfase.CambiarEscalaFrecuencia()
                End If
            Case StrCasConfig.EnumTipoEje.Hz
                If VisEspectral.Unidad = Espectral.EnumUnidad.CPM Then
                    Interfase.CambiarEscalaFrecuencia()
                End If
        End Select
        VisEspectral.EndUpdate()
    End Sub

    ''' <summary>
    ''' Carga las muestras desde el selector hasta el final y
    ''' actualiza el espectro que esta seleccionado
    ''' </summary>
    ''' <remarks>No recibe parametro. Actualiza el espectro seleccionado. muestras desde el selector hasta el final</remarks>
    Private Sub ActualizarEspectro()
        ' This recomputes the lines of the spectrum already shown, using the same range rule as
        ' CargarEspectro, without clearing the viewer or touching cursors and RPM.
        If VisEspectral.EspectroSeleccionado Is Nothing Then Exit Sub
        VisEspectral.BeginUpdate()
        Dim Espe(), Constante, frecuenciaMax As Single
        Dim Fs As Single = FormaDeOndaService.GetRealFs(CurrentFdo.FrecuenciaMuestreo)
        Dim Inicio, Fin As Integer
        If VisFdo.SelectorVisible = False Then
            Inicio = VisFdo.MinX * Fs
            Fin = VisFdo.MaxX * Fs
        Else
            Inicio = VisFdo.SelectorInicio * Fs
            Fin = VisFdo.SelectorFin * Fs
        End If
        If Inicio < 0 Then Inicio = 0
        If Fin > CurrentFdoMemo.Muestras.Length Then Fin = CurrentFdoMemo.Muestras.Length
        Espe = Dsp.GetEspectro(CurrentFdoMemo.Muestras, Inicio, Fin - Inicio, Promedios, Fs, frecuenciaMax, Constante)
        ' A result of 10 lines or fewer is discarded, so the previous spectrum stays on screen
        ' when the range is too short.
        If Espe.Length > 10 Then
            VisEspectral.EspectroSeleccionado.Constante = Constante
            VisEspectral.EspectroSeleccionado.Fmax = frecuenciaMax
            VisEspectral.EspectroSeleccionado.Lineas = Espe
        End If
        VisEspectral.EndUpdate()
    End Sub

    ''' <summary>
    ''' Busca las RPM
    ''' </summary>
    ''' <remarks>No recibe parametro. Carga las RPM en el visualizador espectral</remarks>
    Private Sub CargarRPM()
        ' The RPM is first set to -1, so a value from an earlier waveform never carries over.
        ' Current and temperature points keep -1 and skip CargarFrecCar.
        If VisEspectral.EspectroSeleccionado Is Nothing Then Exit Sub
        VisEspectral.EspectroSeleccionado.Rpm = -1
        If Punto.Tipo = TipoDePunto.Corriente Or Punto.Tipo = TipoDePunto.Temperatura Then Exit Sub
        ' The order of precedence is the waveform's own RPM, then the point's RPM, then the
        ' machine's fixed RPM when it is not variable. Any value of 1 or less counts as missing.
        ' For example, a waveform Rpm of 0 with a point Rpm of 1480 gives 1480.
        If CurrentFdo.Rpm > 1 Then
            VisEspectral.EspectroSeleccionado.Rpm = CurrentFdo.Rpm
        ElseIf DirectCast(Punto, PuntoDeVibracion).Rpm > 1 Then
            VisEspectral.EspectroSeleccionado.Rpm = DirectCast(Punto, PuntoDeVibracion).Rpm
        Else
            Dim M As Maquina = MaquinaService.GetMaquina(Punto.Maquina)
            If Not M.RpmVariable AndAlso M.Rpm > 1 Then VisEspectral.EspectroSeleccionado.Rpm = M.Rpm
        End If
        ' This runs only for point types that passed the early exit, and after the RPM is settled.
        CargarFrecCar(OrdenCargado, False)
    End Sub

    ''' <summary>
    ''' Actualiza la informacion de el path del analisis y de la forma de onda. Tambien los titulos del espectro.
    ''' </summary>
    ''' <remarks>No recibe parametros</remarks>
    Private Sub CargarNombres()
        ' Both headers are blanked first, so a missing Maquina, Punto or Anl leaves them empty
        ' instead of stale.
        L_FDOHeader.Text = ""
        L_ESPHeader.Text = ""
        If Maquina Is Nothing Then Exit Sub
        If Punto Is Nothing Then Exit Sub
        If Anl Is Nothing Then Exit Sub
        ' The header is the folder path joined with backslashes, then the machine, point and
        ' variable text. For example, folder A\B, machine M1, point P2 gives A\B\M1\P2\ followed
        ' by the variable name.
        L_FDOHeader.Text = CarpetaPresentacion.GetPath(Maquina.Carpeta, "\"c) & "\" & Maquina.Nombre & "\" & Punto.Nombre & "\" & AnalisisPresentacion.VariableToString(Anl.Variable)
        L_ESPHeader.Text = L_FDOHeader.Text
    End Sub

    ''' <summary>
    ''' This steps forward from one second after the current waveform, skipping waveforms without
    ''' samples. If none is found, the display is left unchanged.
    ''' </summary>
    Private Sub MostrarSiguienteFdO()
        If CurrentFdo Is Nothing Then Exit Sub
        Dim Fdo As FormaDeOnda = AnalisisPresentacion.GetNextFormaDeOnda(Anl, CurrentFdo.Fecha.AddSeconds(1))
        Dim memo As FormaDeOndaMemo = Nothing
        Do Until Fdo Is Nothing OrElse Not memo Is Nothing
            memo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
            If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then Exit Do
            memo = Nothing
            Fdo = AnalisisPresentacion.GetNextFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(1))
        Loop
        If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then MostrarFdoEnVisualizador(Fdo, memo)
    End Sub

    ''' <summary>
    ''' This mirrors MostrarSiguienteFdO backward, starting one second before the current waveform's
    ''' date.
    ''' </summary>
    Private Sub MostrarAnteriorFdO()
        If CurrentFdo Is Nothing Then Exit Sub
        Dim Fdo As FormaDeOnda = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, CurrentFdo.Fecha.AddSeconds(-1))
        Dim memo As FormaDeOndaMemo = Nothing
        Do Until Fdo Is Nothing OrElse Not memo Is Nothing
            memo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
            If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then Exit Do
            memo = Nothing
            Fdo = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(-1))
        Loop
        If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then MostrarFdoEnVisualizador(Fdo, memo)
    End Sub

    ''' <summary>
    ''' Unlike the parameterless overload, the search begins at F minus one second, and Autoescalar
    ''' is passed on as AutoEscalarCompleto.
    ''' </summary>
    Private Sub MostrarSiguienteFdO(ByVal F As Date, ByVal Autoescalar As Boolean)
        ' GetNextFormaDeOnda looks from one second past the date it is given: this starts right after F.
        Dim Fdo As FormaDeOnda = AnalisisPresentacion.GetNextFormaDeOnda(Anl, F.AddSeconds(-1))
        Dim memo As FormaDeOndaMemo = Nothing
        Do Until Fdo Is Nothing OrElse Not memo Is Nothing
            memo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
            If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then Exit Do
            memo = Nothing
            Fdo = AnalisisPresentacion.GetNextFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(1))
        Loop
        If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then MostrarFdoEnVisualizador(Fdo, memo, Autoescalar)
    End Sub

    Private Sub MostrarAnteriorFdO(ByVal F As Date, ByVal Autoescalar As Boolean)
        ' The search date here is F itself, with no one-second shift, while later steps move back
        ' one second at a time.
        Dim Fdo As FormaDeOnda = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, F)
        Dim memo As FormaDeOndaMemo = Nothing
        Do Until Fdo Is Nothing OrElse Not memo Is Nothing
            memo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
            If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then Exit Do
            memo = Nothing
            Fdo = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(-1))
        Loop
        If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then MostrarFdoEnVisualizador(Fdo, memo, Autoescalar)
    End Sub

    ''' <summary>
    ''' This shows the oldest waveform, or failing that the next later one with samples. It does
    ''' nothing when the analysis has no waveforms.
    ''' </summary>
    Private Sub MostrarPrimeroFdO()
        Dim Fdo As FormaDeOnda = AnalisisPresentacion.GetFirstFormaDeOnda(Anl)
        If Fdo Is Nothing Then Exit Sub
        Dim memo As FormaDeOndaMemo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
        If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then
            MostrarFdoEnVisualizador(Fdo, memo)
        Else
            'Busco posterior con datos
            Fdo = AnalisisPresentacion.GetNextFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(1))
            Do Until Fdo Is Nothing
                memo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
                If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then Exit Do
                memo = Nothing
                Fdo = AnalisisPresentacion.GetNextFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(1))
            Loop
            If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then MostrarFdoEnVisualizador(Fdo, memo)
        End If
    End Sub

    ''' <summary>
    ''' This shows the newest waveform, or failing that the next earlier one with samples. It uses
    ''' the same display path as stepping, so the spectral cursors are kept.
    ''' </summary>
    Private Sub MostrarUltimoFdO()
        Dim Fdo As FormaDeOnda = AnalisisPresentacion.GetLastFormaDeOnda(Anl)
        If Fdo Is Nothing Then Exit Sub
        Dim memo As FormaDeOndaMemo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
        If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then
            MostrarFdoEnVisualizador(Fdo, memo)
        Else
            'Busco anterior con datos
            Fdo = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(-1))
            Do Until Fdo Is Nothing
                memo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(FdoLayOut))
                If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then Exit Do
                memo = Nothing
                Fdo = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, Fdo.Fecha.AddSeconds(-1))
            Loop
            If Not memo Is Nothing AndAlso memo.Muestras.Length > 0 Then MostrarFdoEnVisualizador(Fdo, memo)
        End If
    End Sub
    ''' <summary>
    ''' Points are walked in the order returned up to the current one, and the last match is kept.
    ''' The result is the nearest earlier point with a waveform analysis of the same Variable.
    ''' </summary>
    Private Sub MostrarPuntoAnterior()
        If Punto Is Nothing Then Exit Sub
        Dim ProxAnl As Analisis = Nothing
        ' The points come in the order the service returns them, and the walk stops at the current
        ' point. Because ProxAnl is overwritten on each match, the last matching analysis before
        ' the current point wins.
        For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Punto.Maquina)
            If P.Punto = Punto.IdPunto Then Exit For
            ' The loop variable Anl hides the form property inside this loop, which is why the
            ' assignment below uses Me.Anl.
            For Each Anl As Analisis In AnalisisService.GetAnalisisDePunto(P.Punto)
                If Anl.Tipo = TipoDeAnalisis.FormaDeOnda AndAlso Variable = Anl.Variable Then ProxAnl = Anl
            Next
        Next
        If Not ProxAnl Is Nothing Then
            ' The chosen analysis has the same Variable by construction, so MostrarAnalisis
            ' computes Reset as False and the spectral cursors survive the jump to another point.
            Me.Anl = ProxAnl
            TV_Analisis.MostrarAnalisis(ProxAnl)
            MostrarAnalisis(ProxAnl, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The first point after the current one that has a waveform analysis with the same Variable
    ''' is taken. If the current point is last, nothing changes.
    ''' </summary>
    Private Sub MostrarPuntoSiguiente()
        If Punto Is Nothing Then Exit Sub
        Dim ProxAnl As Analisis = Nothing
        Dim Encontrado As Boolean
        For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Punto.Maquina)
            If Encontrado Then
                For Each Anl As Analisis In AnalisisService.GetAnalisisDePunto(P.Punto)
                    ' Within the first matching point, the first matching analysis is taken and
                    ' the search stops. The previous-point search instead keeps the last match.
                    If Anl.Tipo = TipoDeAnalisis.FormaDeOnda AndAlso Variable = Anl.Variable Then ProxAnl = Anl : Exit For
                Next
                If Not ProxAnl Is Nothing Then Exit For
            Else
                ' Points up to and including the current one are only scanned for the current
                ' IdPunto. Analyses are checked only from the next point on.
                If P.Punto = Punto.IdPunto Then Encontrado = True
            End If
        Next
        If Not ProxAnl Is Nothing Then
            Me.Anl = ProxAnl
            TV_Analisis.MostrarAnalisis(ProxAnl)
            MostrarAnalisis(ProxAnl, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Current points hide three menu items and three toolbar buttons and switch the spectrum to a
    ''' logarithmic vertical scale. All other point types show the same six controls and use a
    ''' linear scale.
    ''' </summary>
    Private Sub HabilitarFuncionesDeFdo()
        If TypeOf Punto Is PuntoDeCorriente Then
            MI_GrabarRpm.Visible = False
            MI_EjeOrdenes.Visible = False
            MI_FC.Visible = False
            TBEspectral.Boton_Ordenes.Visible = False
            TBEspectral.Boton_AjustarRPM.Visible = False
            TBEspectral.Boton_FrecCar.Visible = False
            VisEspectral.EscalaVertical = Espectral.EnumEscala.Logaritmica
        Else
            MI_GrabarRpm.Visible = True
            MI_EjeOrdenes.Visible = True
            MI_FC.Visible = True
            TBEspectral.Boton_Ordenes.Visible = True
            TBEspectral.Boton_AjustarRPM.Visible = True
            TBEspectral.Boton_FrecCar.Visible = True
            VisEspectral.EscalaVertical = Espectral.EnumEscala.Lineal
        End If
    End Sub
#End Region

#Region "Control"

    ''' <summary>
    ''' Evento click en toolbar
    ''' </summary>
    ''' <param name="sender">Toolbar</param>
    ''' <param name="e">Evento Toolbar</param>
    ''' <remarks>Recibe como parametro: El objeto toolbar y sus eventos</remarks>
    Private Sub ToolBarANL_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBarANL.ButtonClick, ToolBarANL2.ButtonClick
        ' Both toolbars share this handler and compare buttons by reference. Any other button is
        ' ignored here.
        If e.Button Is TBB_FdoAnt Then
            MostrarAnteriorFdO()
        ElseIf e.Button Is TBB_FdoSig Then
            MostrarSiguienteFdO()
        ElseIf e.Button Is TBB_PuntoAnt Then
            MostrarPuntoAnterior()
        ElseIf e.Button Is TBB_PuntoSig Then
            MostrarPuntoSiguiente()
        ElseIf e.Button Is TBB_Imprimir Then
            Imprimir()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Two picture boxes are swapped to give a hover effect: moving over the pushed image reveals
    ''' the plain one, and leaving the plain one brings the pushed image back.
    ''' </summary>
    Private Sub PB_FdoCruzPushed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_FdoCruzPushed.MouseMove
        PB_FdoCruz.Show()
        PB_FdoCruzPushed.Hide()
    End Sub

    Private Sub PB_FdoCruz_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_FdoCruz.MouseLeave
        PB_FdoCruz.Hide()
        PB_FdoCruzPushed.Show()
    End Sub

    ''' <summary>
    ''' This is the same hover swap as the waveform pair, applied to the spectrum picture boxes.
    ''' </summary>
    Private Sub PB_EspectroCruzPushed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_EspectroCruzPushed.MouseMove
        PB_EspectroCruz.Show()
        PB_EspectroCruzPushed.Hide()
    End Sub

    Private Sub PB_EspectroCruz_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_EspectroCruz.MouseLeave
        PB_EspectroCruz.Hide()
        PB_EspectroCruzPushed.Show()
    End Sub

End Class
