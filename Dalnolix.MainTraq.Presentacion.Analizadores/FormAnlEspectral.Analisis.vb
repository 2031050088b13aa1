' Drives the form's spectrum and cascade (waterfall) viewers for one analysis. It resolves the
' point and machine, shows the latest spectrum that has lines, overlays optional comparison
' spectra and fills the cascade with earlier spectra. Most methods read the spectrum selected in
' VisEspectro through EspSeleccionado, CurrentEsp and CurrentEspMemo, so MostrarEspectroDeAnalisis
' must run before masks, RPM, layouts or navigation can work. Moving to the next or previous
' spectrum overwrites the selected spectrum's data in place, then re-selects the cascade entry
' with the same date. A saved layout is stored as a tool-config string and read back either as
' that string or as an older EspLayOut object.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.Visualizadores
Imports Dalnolix.Visualizadores.Espectral
Partial Public Class FormAnlEspectral
    Inherits System.Windows.Forms.Form

#Region "HandlingEvents"
#End Region

    ''' <summary>
    ''' Setting the analysis has side effects: Nothing clears Maquina and Punto, and any other value
    ''' copies its Variable into the form's Variable. A caller that compares against the previous
    ''' Variable must do so before it assigns.
    ''' </summary>
    Private Property Anl() As Analisis
        Get
            Return _Anl
        End Get
        Set(ByVal value As Analisis)
            _Anl = value
            If value Is Nothing Then
                Maquina = Nothing
                Punto = Nothing
            Else
                Variable = value.Variable
            End If
        End Set
    End Property
    Private ReadOnly Property EspSeleccionado() As ClsEspectroConEntidad
        Get
            Return VisEspectro.EspectroSeleccionado
        End Get
    End Property
    ''' <summary>
    ''' This property and CurrentEspMemo return Nothing when no spectrum is selected, so callers can
    ''' test them instead of EspSeleccionado.
    ''' </summary>
    Private ReadOnly Property CurrentEsp() As Espectro
        Get
            If EspSeleccionado Is Nothing Then Return Nothing
            Return EspSeleccionado.CurrentEsp
        End Get
    End Property
    Private ReadOnly Property CurrentEspMemo() As EspectroMemo
        Get
            If EspSeleccionado Is Nothing Then Return Nothing
            Return EspSeleccionado.CurrentEspMemo
        End Get
    End Property
#Region "Metodos Propios"
    ''' <summary>
    ''' NewAnalisis is computed before Me.Anl is assigned because the setter overwrites Variable.
    ''' Cursors are reset only when the variable changes: switching to another variable resets them,
    ''' while showing the same variable again keeps them. The cascade then receives up to 50 spectra
    ''' dated before now.
    ''' </summary>
    Private Sub MostrarAnalisis(ByVal Anl As Analisis, ByVal autoescala1r As Boolean, ByVal MostrarUltimaVisualizacion As Boolean)
        Dim NewAnalisis As Boolean
        VisCascada.BeginUpdate()
        VisEspectro.BeginUpdate()
        VisCascada.SelectorVisible = False
        VisEspectro.SelectorVisible = False
        If Anl Is Nothing Then
            NewAnalisis = True
            Punto = Nothing
            Maquina = Nothing
        Else
            NewAnalisis = Variable <> Anl.Variable
            ' Punto has to be loaded first because the machine is looked up through Punto.Maquina.
            Punto = PuntoService.GetPunto(Anl.Punto)
            Maquina = MaquinaService.GetMaquina(Punto.Maquina)
        End If
        Me.Anl = Anl
        MostrarEspectroDeAnalisis(NewAnalisis)
        CargarCascada(AnalisisPresentacion.GetPreviusEspectros(Anl, Now, 50))
        SeleccionarEspectroEnCascada()
        CargarNombres()
    End Sub
    Private Sub MostrarEspectroDeAnalisis(ByVal ResetearCursores As Boolean)
        VisEspectro.BeginUpdate()
        VisEspectro.Espectros.Clear()
        If Anl Is Nothing Then
            VisEspectro.EndUpdate()
            Exit Sub
        End If
        Dim ListaEsp As ArrayList
        Dim EspConEntidad As ClsEspectroConEntidad
        Dim Esp As Espectro = AnalisisPresentacion.GetLastEspectro(Anl)
        Dim Memo As EspectroMemo
        ' With no spectrum at all the viewer stays empty, and EndUpdate still pairs with the
        ' BeginUpdate above.
        If Esp Is Nothing Then VisEspectro.EndUpdate() : Exit Sub
        Memo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))
        ' If the latest spectrum has no lines, the loop walks backwards one spectrum at a time,
        ' bounding each query one second before the date of the spectrum last tried. For example,
        ' an empty spectrum at 10:00:00 leads to a query bounded at 09:59:59. The walk stops when
        ' a spectrum with lines turns up or a query returns nothing, and Esp is replaced only on
        ' success.
        If Memo Is Nothing OrElse Memo.Lineas.Length = 0 Then
            Memo = Nothing
            ListaEsp = AnalisisPresentacion.GetPreviusEspectros(Anl, Esp.Fecha.AddSeconds(-1), 1)
            Do While ListaEsp.Count > 0
                Memo = EspectroService.GetEspectroMemo(CType(ListaEsp(0), Espectro), GetType(EspLayOut))
                If Memo IsNot Nothing AndAlso Memo.Lineas.Length > 0 Then Esp = CType(ListaEsp(0), Espectro) : Exit Do
                Memo = Nothing
                ListaEsp = AnalisisPresentacion.GetPreviusEspectros(Anl, CType(ListaEsp(0), Espectro).Fecha.AddSeconds(-1), 1)
            Loop
        End If
        ' A memo that is still missing or empty means no spectrum with lines was found, so nothing
        ' is shown.
        If Memo Is Nothing OrElse Memo.Lineas.Length = 0 Then VisEspectro.EndUpdate() : Exit Sub
        EspConEntidad = New ClsEspectroConEntidad(Esp, Memo, Anl, Punto.Nombre, Maquina.Nombre)
        EspConEntidad.DigitosSignificativos = 3
        VisEspectro.LeyendaVariable = EspConEntidad.Variable & " " & EspConEntidad.Unidad
        VisCascada.LeyendaEjeY = EspConEntidad.Variable & " " & EspConEntidad.Unidad
        VisEspectro.Espectros.Add(EspConEntidad)
        CargarMascaras()
        HabilitarFuncionesDeEspectro()
        CargarRPM()
        ' The load-layout button is enabled only when the selected spectrum's memo carries a saved
        ' layout.
        TBB_CargarVisualizacion.Enabled = VisEspectro.EspectroSeleccionado IsNot Nothing AndAlso CurrentEspMemo.Layout IsNot Nothing
        EspectroDeComparacion = Nothing
        Dim EspRefEntidad As Espectro
        Dim EspRefMemo As EspectroMemo
        ' Each comparison flag is cleared first and set back to True only after its overlay is
        ' added. A missing entity or memo therefore switches that mode off, and the GoTo moves on
        ' to the next overlay.
        If ComparandoConReferencia Then
            ComparandoConReferencia = False
            EspRefEntidad = AnalisisPresentacion.GetEspectroReferencia(Anl)
            If EspRefEntidad Is Nothing Then GoTo Referencia
            EspRefMemo = EspectroService.GetEspectroMemo(EspRefEntidad, GetType(EspLayOut))
            If EspRefMemo Is Nothing Then GoTo Referencia
            ' The overlay's unit and variable name come from the form's Variable, and its Path is
            ' copied from the main spectrum.
            EspectroDeComparacion = New ClsEspectro(EspRefEntidad.FrecuenciaMinima, EspectroService.GetRealFmax(EspRefEntidad.FrecuenciaMaxima), EspRefMemo.Lineas, AnalisisPresentacion.GetVariableUnit(Variable), AnalisisPresentacion.VariableToString(Variable), 1.3856415F)
            EspectroDeComparacion.Nombre = EspRefEntidad.Fecha.ToShortDateString
            EspectroDeComparacion.DigitosSignificativos = 3
            EspectroDeComparacion.Tipo = MsgService.GetMsg("Base")
            EspectroDeComparacion.Path = EspConEntidad.Path
            VisEspectro.Espectros.Add(EspectroDeComparacion)
            ComparandoConReferencia = True
        End If
Referencia:
        Dim EspPrimerEntidad As Espectro
        Dim EspPrimerMemo As EspectroMemo
        ' If both the reference and first-spectrum modes are on, both overlays stay in the viewer,
        ' but EspectroDeComparacion ends up holding the one added last.
        If ComparandoConPrimero Then
            ComparandoConPrimero = False
            EspPrimerEntidad = AnalisisPresentacion.GetFirstEspectro(Anl)
            If EspPrimerEntidad Is Nothing Then GoTo Primero
            EspPrimerMemo = EspectroService.GetEspectroMemo(EspPrimerEntidad, GetType(EspLayOut))
            If EspPrimerMemo Is Nothing Then GoTo Primero
            EspectroDeComparacion = New ClsEspectro(EspPrimerEntidad.FrecuenciaMinima, EspectroService.GetRealFmax(EspPrimerEntidad.FrecuenciaMaxima), EspPrimerMemo.Lineas, AnalisisPresentacion.GetVariableUnit(Variable), AnalisisPresentacion.VariableToString(Variable), 1.3856415F)
            EspectroDeComparacion.Nombre = EspPrimerEntidad.Fecha.ToShortDateString
            EspectroDeComparacion.DigitosSignificativos = 3
            EspectroDeComparacion.Tipo = MsgService.GetMsg("Primero")
            EspectroDeComparacion.Path = EspConEntidad.Path
            VisEspectro.Espectros.Add(EspectroDeComparacion)
            ComparandoConPrimero = True
        End If
Primero:
        ' The memorized spectrum is overlaid only for the same variable. Its name starts as the
        ' memorized date and gains a prefix for each difference: another point gives "Point-date",
        ' and another machine as well gives "Machine-Point-date". A clone is added rather than the
        ' stored object itself.
        If ComparandoConMemorizado AndAlso Variable = AnalisisMemorizado.Variable Then
            EspectroMemorizado.Nombre = FechaMemorizado.ToString
            If Punto.IdPunto <> PuntoMemorizado.IdPunto Then EspectroMemorizado.Nombre = PuntoMemorizado.Nombre & "-" & EspectroMemorizado.Nombre
            If Maquina.IdMaquina <> MaquinaMemorizado.IdMaquina Then EspectroMemorizado.Nombre = MaquinaMemorizado.Nombre & "-" & EspectroMemorizado.Nombre
            EspectroDeComparacion = DirectCast(EspectroMemorizado.Clone(), ClsEspectro)
            VisEspectro.Espectros.Add(EspectroDeComparacion)
        End If
        VisEspectro.AutoEscalar()
        If ResetearCursores Then Interfase.ResetearCursores()
        ' The automatic axis picks Hz when the visible maximum frequency exceeds 1200 and CPM
        ' otherwise, so 1500 gives Hz and 1000 gives CPM. The other two cases force the configured
        ' unit.
        Select Case EjeFrecEsp
            Case StrCasConfig.EnumTipoEje.Automatico
                If VisEspectro.MaxFrec > 1200 Then
                    VisEspectro.Unidad = EnumUnidad.Hz
                Else
                    VisEspectro.Unidad = EnumUnidad.CPM
                End If
            Case StrCasConfig.EnumTipoEje.CPM
                VisEspectro.Unidad = EnumUnidad.CPM
            Case StrCasConfig.EnumTipoEje.Hz
                VisEspectro.Unidad = EnumUnidad.Hz
        End Select
        VisEspectro.EndUpdate()
    End Sub
    ''' <summary>
    ''' Reuses the selected spectrum object and overwrites its name, frequency range and lines, so
    ''' masks and labels already set on it are kept; a selected spectrum is therefore required. The
    ''' comparison overlay is removed only when no comparison mode is active, and the
    ''' non-short-circuit And evaluates every operand. The cascade selection is synced after
    ''' EndUpdate.
    ''' </summary>
    Private Sub MostrarEspectroEnVisualizador(ByVal Esp As Espectro, ByVal Memo As EspectroMemo, Optional ByVal AutoEscalar As Boolean = False)
        VisEspectro.BeginUpdate()
        VisEspectro.EspectroSeleccionado.Nombre = Esp.Fecha.ToShortDateString
        VisEspectro.EspectroSeleccionado.Fmax = EspectroService.GetRealFmax(Esp.FrecuenciaMaxima)
        VisEspectro.EspectroSeleccionado.Fmin = (CSng(Esp.FrecuenciaMinima))
        VisEspectro.EspectroSeleccionado.Lineas = Memo.Lineas
        If EspectroDeComparacion IsNot Nothing And ComparandoConPrimero = False And ComparandoConReferencia = False And ComparandoConMemorizado = False Then VisEspectro.Espectros.Remove(EspectroDeComparacion) : EspectroDeComparacion = Nothing
        CType(VisEspectro.EspectroSeleccionado, ClsEspectroConEntidad).CurrentEsp = Esp
        CType(VisEspectro.EspectroSeleccionado, ClsEspectroConEntidad).CurrentEspMemo = Memo
        TBB_CargarVisualizacion.Enabled = VisEspectro.EspectroSeleccionado IsNot Nothing AndAlso CurrentEspMemo.Layout IsNot Nothing
        CargarRPM()
        If AutoEscalar Then Interfase.AutoEscalar()
        VisEspectro.EndUpdate()
        SeleccionarEspectroEnCascada()
    End Sub
    ''' <summary>
    ''' A Nothing list leaves the cascade untouched. The incoming list itself is sorted with
    ''' CompEsp, and only spectra whose memo has lines are added, so the cascade can hold fewer
    ''' entries than requested. EspectrosEnCascada is reset to an empty list here.
    ''' </summary>
    Private Sub CargarCascada(ByVal Espectros As ArrayList)
        Dim Esp As Espectro
        Dim Memo As EspectroMemo
        If Espectros Is Nothing Then Exit Sub
        EspectrosEnCascada = New ArrayList
        VisCascada.BeginUpdate()
        VisCascada.Espectros.Clear()
        Espectros.Sort(New CompEsp)
        Dim NewEsp As ClsEspectroConEntidad
        For Each Esp In Espectros
            Memo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))
            If Memo IsNot Nothing AndAlso Memo.Lineas.Length > 0 Then
                NewEsp = New ClsEspectroConEntidad(Esp, Memo, Anl, Punto.Nombre, Maquina.Nombre)
                VisCascada.Espectros.Add(NewEsp)
            End If
        Next
        VisCascada.AutoEscalar()
        SeleccionarEspectroEnCascada()
        ' Uses the same 1200 threshold as the spectrum axis, but with the cascade's own unit enum.
        Select Case EjeFrecCas
            Case StrCasConfig.EnumTipoEje.Automatico
                If VisCascada.MaxFrec > 1200 Then
                    VisCascada.Unidad = Cascada.EnumUnidad.Hz
                Else
                    VisCascada.Unidad = Cascada.EnumUnidad.CPM
                End If
            Case StrCasConfig.EnumTipoEje.CPM
                VisCascada.Unidad = Cascada.EnumUnidad.CPM
            Case StrCasConfig.EnumTipoEje.Hz
                VisCascada.Unidad = Cascada.EnumUnidad.Hz
        End Select
        VisCascada.EndUpdate()
    End Sub
    ''' <summary>
    ''' The headers are cleared first, so a missing machine, point or analysis leaves them blank
    ''' rather than stale. Both headers show the backslash-joined folder path, then machine, point
    ''' and variable name.
    ''' </summary>
    Private Sub CargarNombres()
        L_CascadaHeader.Text = ""
        L_EspectroHeader.Text = ""
        If Maquina Is Nothing Then Exit Sub
        If Punto Is Nothing Then Exit Sub
        If Anl Is Nothing Then Exit Sub
        L_CascadaHeader.Text = CarpetaPresentacion.GetPath(Maquina.Carpeta, "\"c) & "\" & Maquina.Nombre & "\" & Punto.Nombre & "\" & AnalisisPresentacion.VariableToString(Anl.Variable)
        L_EspectroHeader.Text = L_CascadaHeader.Text
    End Sub
    ''' <summary>
    ''' Mascara holds groups of three values read as FMax, level and FMin, followed by one extra
    ''' final FMax. With length 7, Cantidad is 1, (M0,M1,M2) and (M3,M4,M5) are the groups and M6 is
    ''' the last FMax, so FMax has one entry more than Niveles and FMin. Any length that is not 4,
    ''' 7, 10 and so on clears the mask.
    ''' </summary>
    Private Sub CargarMascaras()
        Dim M As Single() = Anl.Mascara
        If M Is Nothing Then GoTo NoHayMascara
        If M.Length < 4 OrElse M.Length Mod 3 <> 1 Then GoTo NoHayMascara
        ' The Mod check guarantees exact division, so converting the "/" result to Integer loses
        ' nothing.
        Dim Cantidad As Integer = (M.Length - 4) / 3
        Dim Niveles(Cantidad) As Single
        Dim FMin(Cantidad) As Single
        Dim FMax(Cantidad + 1) As Single
        Dim Contador As Integer = 0
        ' The loop runs Cantidad + 1 times. It fills every slot of Niveles and FMin and all but
        ' the last slot of FMax.
        For I = 0 To M.Length - 4 Step 3
            FMax(Contador) = M(I)
            Niveles(Contador) = M(I + 1)
            FMin(Contador) = M(I + 2)
            Contador += 1
        Next
        FMax(FMax.Length - 1) = M(M.Length - 1)
        EspSeleccionado.Mascaras = New ClsMascara(Niveles, FMin, FMax)
Finalizador:
        Exit Sub
' This block clears the mask, then jumps back to the shared exit.
NoHayMascara:
        EspSeleccionado.Mascaras = Nothing
        GoTo Finalizador
    End Sub
    ''' <summary>
    ''' An Rpm of -1 means none. Current and temperature points keep -1 and also skip the
    ''' characteristic frequencies. Otherwise the first value above 1 is taken, in this order:
    ''' spectrum, then point, then the machine's fixed RPM. For example, a spectrum at 0 and a point
    ''' at 1800 give 1800. Any other point type is cast to PuntoDeVibracion.
    ''' </summary>
    Private Sub CargarRPM()
        If EspSeleccionado Is Nothing Then Exit Sub
        EspSeleccionado.Rpm = -1
        If Punto.Tipo = Enu.TipoDePunto.Corriente Or Punto.Tipo = Enu.TipoDePunto.Temperatura Then Exit Sub
        If CurrentEsp.Rpm > 1 Then
            EspSeleccionado.Rpm = CurrentEsp.Rpm
        ElseIf DirectCast(Punto, PuntoDeVibracion).Rpm > 1 Then
            EspSeleccionado.Rpm = DirectCast(Punto, PuntoDeVibracion).Rpm
        Else
            Dim M As Maquina = MaquinaService.GetMaquina(Punto.Maquina)
            If M.RpmVariable = False AndAlso M.Rpm > 1 Then EspSeleccionado.Rpm = M.Rpm
        End If
        ' Characteristic frequencies are reloaded only after the RPM is settled.
        CargarFrecCar(OrdenCargado, False)
    End Sub
    ''' <summary>
    ''' Matching is by the date of the current spectrum and the first match wins. With no match the
    ''' cascade keeps its previous selection.
    ''' </summary>
    Private Sub SeleccionarEspectroEnCascada()
        Dim ESCn As ClsEspectroConEntidad
        For Each ESCn In VisCascada.Espectros
            If ESCn.CurrentEsp.Fecha = EspSeleccionado.CurrentEsp.Fecha Then VisCascada.EspectroSeleccionado = ESCn : Exit For
        Next
    End Sub
    ''' <summary>
    ''' Older layouts arrive as an EspLayOut object and newer ones as a string for SetToolConfig;
    ''' other types are ignored. Exceptions are caught and not reported, so a layout may be only
    ''' partly applied.
    ''' </summary>
    Private Sub CargarUltimaVisualizacion(ByVal CambiarEscalas As Boolean, ByVal CambiarCursores As Boolean)
        Try
            If CurrentEspMemo.Layout Is Nothing Then Exit Sub
            If TypeOf CurrentEspMemo.Layout Is EspLayOut Then
                CargarLayOutVersionAnterior(CurrentEspMemo.Layout, CambiarEscalas, CambiarCursores)
            Else
                If TypeOf CurrentEspMemo.Layout Is String Then
                    VisEspectro.SetToolConfig(VisEspectro.EspectroSeleccionado, CStr(CurrentEspMemo.Layout), CambiarEscalas, CambiarCursores)
                End If
            End If
        Catch ex As Exception
            Dim X As String = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Cursors change only when CambiarCursores is set, and the zoom of both viewers only when
    ''' CambiarEscalas is set. RPM, masks, unit and orders are always applied, and an
    ''' AmplitudMaximaZoom of 0 or less keeps the current amplitude scale.
    ''' </summary>
    Private Sub CargarLayOutVersionAnterior(ByVal L As EspLayOut, ByVal CambiarEscalas As Boolean, ByVal CambiarCursores As Boolean)
        With L
            VisEspectro.BeginUpdate()
            If CambiarCursores Then
                VisEspectro.CursorArmonicasVisible = .CursorArmonicas
                VisEspectro.FrecuenciaModulanteCursorBandas = .DeltaCursorBandas
                VisEspectro.CursorBandasVisible = .CursorBandas
                VisEspectro.CursorPicosVisible = .CursorPicos
                VisEspectro.CursorPrincipalVisible = .CursorSimple
                VisEspectro.FrecuenciaCursorArmonicas = .FreqCursorArmonicas
                VisEspectro.FrecuenciaCursorBandas = .FrecCursorBandas
                VisEspectro.FrecuenciaCursorPrincipal = .FreqCursorSimple
                VisEspectro.NivelCursorPicos = .NivelCursorPicos
            End If
            VisEspectro.EspectroSeleccionado.Rpm = .Rpm
            VisEspectro.MascarasVisibles = .Alarmas
            VisEspectro.Unidad = CType(.EscalaFrecuencia, EnumUnidad)
            VisEspectro.OrdenesVisibles = .Ordenes
            If CambiarEscalas Then
                VisEspectro.MinFrec = .FreqMinimaZoom
                VisEspectro.MaxFrec = .FrecMaximaZoom
                VisCascada.MinFrec = .FreqMinimaZoom
                VisCascada.MaxFrec = .FrecMaximaZoom
                If .AmplitudMaximaZoom > 0 Then VisEspectro.MaxVariable = .AmplitudMaximaZoom
            End If
            Dim I As Integer
            ' Labels are appended without clearing the existing ones, pairing Etiquetas and
            ' FrecEtiquetas by index, so FrecEtiquetas must be at least as long.
            For I = 0 To .Etiquetas.Length - 1
                EspSeleccionado.Etiquetas.Add(New ClsEtiqueta(.Etiquetas(I), .FrecEtiquetas(I)))
            Next
            VisEspectro.EndUpdate()
        End With
    End Sub
    ''' <summary>
    ''' The layout is persisted first and then stored in the in-memory memo, so the loader and
    ''' button see it without a reload. If the insert throws, the memo keeps its old layout and an
    ''' error message is shown.
    ''' </summary>
    Private Sub GuardarUltimaVisualizacion()
        Dim T As String
        Dim Ex As Exception
        Try
            If EspSeleccionado Is Nothing Then Exit Sub
            T = VisEspectro.GetToolConfig(EspSeleccionado)
            EspectroService.InsertLayout(CurrentEsp, T)
            CurrentEspMemo.Layout = T
        Catch Ex
            MsgService.ShowMsg("ErrorGuardarVisualizacionEspectro", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Walks forward from one second after the current date, skipping spectra without lines. Memo
    ''' starts as Nothing, so if the first query is empty or no spectrum with lines is found, the
    ''' display is unchanged.
    ''' </summary>
    Private Sub MostrarSiguienteEspectro()
        If CurrentEsp Is Nothing Then Exit Sub
        Dim ListaEspectros As ArrayList
        Dim Memo As EspectroMemo
        ListaEspectros = AnalisisPresentacion.GetNextEspectros(Anl, CurrentEsp.Fecha.AddSeconds(1), 1)
        Do While ListaEspectros.Count > 0
            Memo = EspectroService.GetEspectroMemo(CType(ListaEspectros(0), Espectro), GetType(EspLayOut))
            If Memo IsNot Nothing AndAlso Memo.Lineas.Length > 0 Then Exit Do
            Memo = Nothing
            ListaEspectros = AnalisisPresentacion.GetNextEspectros(Anl, CType(ListaEspectros(0), Espectro).Fecha.AddSeconds(1), 1)
        Loop
        If Memo IsNot Nothing Then MostrarEspectroEnVisualizador(CType(ListaEspectros(0), Espectro), Memo)
    End Sub
    ''' <summary>
    ''' The same walk as MostrarSiguienteEspectro, run backwards from one second before the current
    ''' date.
    ''' </summary>
    Private Sub MostrarAnteriorEspectro()
        If CurrentEsp Is Nothing Then Exit Sub
        Dim ListaEspectros As ArrayList
        Dim Memo As EspectroMemo
        ListaEspectros = AnalisisPresentacion.GetPreviusEspectros(Anl, CurrentEsp.Fecha.AddSeconds(-1), 1)
        Do While ListaEspectros.Count > 0
            Memo = EspectroService.GetEspectroMemo(CType(ListaEspectros(0), Espectro), GetType(EspLayOut))
            If Memo IsNot Nothing AndAlso Memo.Lineas.Length > 0 Then Exit Do
            Memo = Nothing
            ListaEspectros = AnalisisPresentacion.GetPreviusEspectros(Anl, CType(ListaEspectros(0), Espectro).Fecha.AddSeconds(-1), 1)
        Loop
        If Memo IsNot Nothing Then MostrarEspectroEnVisualizador(CType(ListaEspectros(0), Espectro), Memo)
    End Sub
#End Region
End Class
