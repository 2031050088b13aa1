' Moves the spectrum cursors from the keyboard and builds the text tables and repaint regions that
' go with them. A key press only sets a step (Factor) and a direction (MoviendoVertical) and arms
' T_Antirebote; that timer's first tick hands off to T_TeclaApretada, which then applies the step
' on every tick. The Buscar routines refresh the index arrays of harmonics, sidebands and peaks
' from the selected spectrum. The CargarDatos routines turn the cursor values and those arrays
' into rows of Tabla objects. The Invalidar routines collect only the changed strips and table
' rectangles, clip them to RecGrafico and pass them to Actualizar.
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class Espectral
    Inherits GraficadorBase

    ''' <summary>
    ''' Raised from the key timer each time it moves the principal cursor's frequency; the other
    ''' cursors change without raising it.
    ''' </summary>
    Public Event OnFrecuenciaCursorPrincipalChanges As OnFrecuenciaCursorPrincipalChangesEventHandler


#Region " *** MOVILIMIENTE DESDE EL TECLADO *** "

    'Llamo al timer para cuando se aprieta una tecla

    Private Sub Controles_KeyDown(ByVal Letra As Keys) Handles Me.On_KeyDown
        ' With no selected spectrum there is nothing to move, and the tick handler would need its
        ' Fmin, Fmax and Lineas.
        If EspectroSeleccionado Is Nothing Then Exit Sub
        ' While the repeat timer runs, further key presses are ignored, so holding a key does not
        ' reset Factor or the interval.
        If T_TeclaApretada.Enabled Then Exit Sub

        ' The default 10 ms interval is kept for the fine steps (F, H, Up, Down); the tick handler
        ' slows it for the larger ones.
        T_TeclaApretada.Interval = 10
        ' Any key resets the mode to horizontal; an unmapped key also leaves Factor unchanged and
        ' does not arm the debounce timer.
        MoviendoVertical = False
        ' Horizontal steps are multiples of the per-tick unit computed in the tick: Left/Right
        ' ±10, 6/8 ±1, F/H ±0.1.
        If Letra = Keys.Left Then Factor = -10 : T_Antirebote.Enabled = True
        If Letra = Keys.Right Then Factor = 10 : T_Antirebote.Enabled = True
        If Letra = Keys.D6 Then Factor = -1 : T_Antirebote.Enabled = True
        If Letra = Keys.D8 Then Factor = 1 : T_Antirebote.Enabled = True
        If Letra = Keys.F Then Factor = -0.1 : T_Antirebote.Enabled = True
        If Letra = Keys.H Then Factor = +0.1 : T_Antirebote.Enabled = True

        ' Vertical keys move the peak-level cursor: Up/Down ±5 and 7/9 ±1 units per tick.
        If Letra = Keys.Up Then Factor = 5 : MoviendoVertical = True : T_Antirebote.Enabled = True
        If Letra = Keys.Down Then Factor = -5 : MoviendoVertical = True : T_Antirebote.Enabled = True
        If Letra = Keys.D7 Then Factor = 1 : MoviendoVertical = True : T_Antirebote.Enabled = True
        If Letra = Keys.D9 Then Factor = -1 : MoviendoVertical = True : T_Antirebote.Enabled = True

    End Sub

    ''' <summary>
    ''' Applies one step per tick to whichever cursor is active, using the Factor and mode chosen by
    ''' the last key press.
    ''' </summary>
    Private Sub T_TeclaApretada_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_TeclaApretada.Tick
        If EspectroSeleccionado Is Nothing Then Exit Sub

        If MoviendoVertical Then
            ' No vertical key sets ±10, so only the ±1 keys (7/9) slow to 30 ms and ±5 keeps the
            ' 10 ms interval.
            If Math.Abs(Factor) = 10 Then T_TeclaApretada.Interval = 80
            If Math.Abs(Factor) = 1 Then T_TeclaApretada.Interval = 30


            ' The vertical unit is 1/100 of the visible range; for example with MinVariable 0 and
            ' MaxVariable 2 it is 0.02, so Up raises the level by 0.1 per tick.
            Dim F As Object = (MaxVariable - MinVariable) / 100
            If CursorPicosVisible Then
                NivelCursorPicos += F * Factor
            End If

        Else

            ' The horizontal unit is 1/200 of the visible frequency span; for example 0 to 1000 Hz
            ' gives 5, so Right moves 50 per 80 ms tick and 8 moves 5 per 30 ms tick.
            Dim F As Single = (MaxFrec - MinFrec) / 200
            If Math.Abs(Factor) = 10 Then
                T_TeclaApretada.Interval = 80
            ElseIf Math.Abs(Factor) = 1 Then
                T_TeclaApretada.Interval = 30
            Else
                ' For the ±0.1 keys the unit becomes a tenth of the spacing between lines; with 0
                ' to 1000 Hz over 400 lines it is 0.25, so H moves 0.025 per 10 ms tick.
                F = (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / EspectroSeleccionado.Lineas.Length / 10
            End If

            ' Only one cursor moves, in priority order principal, harmonics, sidebands; each is
            ' clamped at 0 so it cannot go negative.
            If CursorPrincipalVisible Then
                FrecuenciaCursorPrincipal = Math.Max(0, FrecuenciaCursorPrincipal + F * Factor)
                RaiseEvent OnFrecuenciaCursorPrincipalChanges()


            ElseIf CursorArmonicasVisible Then
                FrecuenciaCursorArmonicas = Math.Max(0, FrecuenciaCursorArmonicas + F * Factor)

            ElseIf CursorBandasVisible Then
                FrecuenciaCursorBandas = Math.Max(0, FrecuenciaCursorBandas + F * Factor)

            End If

        End If

    End Sub


    ''' <summary>
    ''' Debounce: the first tick after a key press starts the repeat timer and then turns itself
    ''' off, so the step is applied only after this delay.
    ''' </summary>
    Private Sub T_Antirebote_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Antirebote.Tick
        T_TeclaApretada.Enabled = True
        T_Antirebote.Enabled = False
    End Sub


#End Region

#Region " *** GENERAR TABLAS *** "

    ''' <summary>
    ''' An empty array rather than Nothing lets CargarDatosArmonicas and InvalidarLineasHorizontal
    ''' test Length and loop with no special case.
    ''' </summary>
    Private Sub BuscarArmonicas()
        If EspectroSeleccionado Is Nothing Then
            ReDim IndicesArmonicas(-1)
        Else
            IndicesArmonicas = EspectroSeleccionado.BuscarArmonicas(FrecuenciaCursorArmonicas, Preferencia.ArmonicasMaximas)
        End If
    End Sub

    ''' <summary>
    ''' Same empty-array rule as BuscarArmonicas, for the sideband indices around the sideband
    ''' cursor and modulating frequency.
    ''' </summary>
    Private Sub BuscarBandas()
        If EspectroSeleccionado Is Nothing Then
            ReDim IndicesBandas(-1)
        Else
            IndicesBandas = EspectroSeleccionado.BuscarBandas(FrecuenciaCursorBandas, FrecuenciaModulanteCursorBandas, Preferencia.BandasMaximas)
        End If
    End Sub

    ''' <summary>
    ''' Peaks are searched only between MinFrec and MaxFrec, above NivelCursorPicos and up to the
    ''' preferred maximum count.
    ''' </summary>
    Private Sub BuscarPicos()
        If EspectroSeleccionado Is Nothing Then
            ReDim IndicesPicos(-1)
        Else
            IndicesPicos = EspectroSeleccionado.BuscarPicos(NivelCursorPicos, Preferencia.PicosMaximos, MinFrec, MaxFrec)
        End If
    End Sub

    ''' <summary>
    ''' Builds the repaint region after the principal cursor moves from ValorAnterior. Each
    ''' frequency maps to X + Width*(f-MinFrec)/(MaxFrec-MinFrec); with X 50, Width 500, span 0 to
    ''' 1000 and f 200 that is 150, so a 4 px strip from 148 to 152 is used.
    ''' </summary>
    Private Sub InvalidarRegionCursor(ByVal ValorAnterior As Single)
        Dim Ind As Integer, R As Region, Xc As Single
        R = New Region(New Rectangle(CInt(RecGrafico.X + RecGrafico.Width * (FrecuenciaCursorPrincipal - MinFrec) / (MaxFrec - MinFrec) - 2), _
                                     CInt(RecGrafico.Y), _
                                     4, _
                                     CInt(RecGrafico.Height)))
        ' The old cursor position must be repainted too, or its line would stay drawn on screen.
        R.Union(New Rectangle(CInt(RecGrafico.X + RecGrafico.Width * (ValorAnterior - MinFrec) / (MaxFrec - MinFrec) - 2), _
                              CInt(RecGrafico.Y), _
                              4, _
                              CInt(RecGrafico.Height)))
        ' The reference table shows values at the cursor, so its rectangle always changes with the
        ' cursor.
        R.Union(TablaRef.Rec)
        'Cargo una linea vertical en cada uno de los espectros
        For Each Espectro As ClsEspectro In Espectros
            ' Each spectrum marks its nearest line to the cursor, so a 16 px strip around that
            ' line is added for both the new and the old frequency; -1 means no line was found.
            Ind = Espectro.BuscarFrecuenciaCercana(FrecuenciaCursorPrincipal)
            If Ind <> -1 Then
                ' Line index to frequency: Fmin + Ind*(Fmax-Fmin)/(Lineas.Length-1); with 0 to
                ' 1000 Hz over 401 lines, index 100 is 250 Hz.
                Xc = Espectro.Fmin + Ind * (Espectro.Fmax - Espectro.Fmin) / (Espectro.Lineas.Length - 1)
                Xc = (Xc - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                R.Union(New Rectangle(CInt(RecGrafico.X + Xc - 8), _
                                      CInt(RecGrafico.Y), _
                                      16, _
                                      CInt(RecGrafico.Height)))
            End If
            Ind = Espectro.BuscarFrecuenciaCercana(ValorAnterior)
            If Ind <> -1 Then
                Xc = Espectro.Fmin + Ind * (Espectro.Fmax - Espectro.Fmin) / (Espectro.Lineas.Length - 1)
                Xc = (Xc - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                R.Union(New Rectangle(CInt(RecGrafico.X + Xc - 8), _
                                      CInt(RecGrafico.Y), _
                                      16, _
                                      CInt(RecGrafico.Height)))
            End If
        Next Espectro
        ' Clipping to RecGrafico keeps the repaint inside the plot area, so any part of a table
        ' rectangle outside it is dropped.
        R.Intersect(RecGrafico)
        Me.Actualizar(R)
    End Sub

    ''' <summary>
    ''' Repaints the old and new harmonic cursor strips (5 px wide), the harmonics table, and an 11
    ''' px strip for every harmonic line, old and new.
    ''' </summary>
    Private Sub InvalidarRegionArmonicas(ByVal ValorAnterior As Single, ByVal IndicesAnteriores() As Integer)
        Dim R As Region
        R = New Region(New RectangleF(RecGrafico.X + RecGrafico.Width * (ValorAnterior - MinFrec) / (MaxFrec - MinFrec) - 2, _
                                      RecGrafico.Y, 5, RecGrafico.Height))
        R.Union(New RectangleF(RecGrafico.X + RecGrafico.Width * (FrecuenciaCursorArmonicas - MinFrec) / (MaxFrec - MinFrec) - 2, _
                               RecGrafico.Y, 5, RecGrafico.Height))
        R.Union(TablaArm.Rec)
        Me.InvalidarLineasHorizontal(IndicesArmonicas, R)
        Me.InvalidarLineasHorizontal(IndicesAnteriores, R)
        R.Intersect(RecGrafico)
        Me.Actualizar(R)
    End Sub

    ''' <summary>
    ''' Same pattern as the harmonics region, with the sideband cursor, the sidebands table and the
    ''' sideband indices.
    ''' </summary>
    Private Sub InvalidarRegionBandas(ByVal ValorAnterior As Single, ByVal IndicesAnteriores() As Integer)
        Dim R As Region
        R = New Region(New RectangleF(RecGrafico.X + RecGrafico.Width * (ValorAnterior - MinFrec) / (MaxFrec - MinFrec) - 2, _
                                      RecGrafico.Y, 5, RecGrafico.Height))
        R.Union(New RectangleF(RecGrafico.X + RecGrafico.Width * (FrecuenciaCursorBandas - MinFrec) / (MaxFrec - MinFrec) - 2, _
                               RecGrafico.Y, 5, RecGrafico.Height))
        R.Union(TablaBandas.Rec)
        Me.InvalidarLineasHorizontal(IndicesBandas, R)
        Me.InvalidarLineasHorizontal(IndicesAnteriores, R)
        R.Intersect(RecGrafico)
        Me.Actualizar(R)
    End Sub

    ''' <summary>
    ''' Repaints the horizontal peak-level line at its old and new heights, the peaks table and
    ''' every old and new peak line.
    ''' </summary>
    Private Sub InvalidarRegionPicos(ByVal ValorAnterior As Single, ByVal IndicesAnteriores() As Integer)

        Dim R As Region
        Dim Y As Integer, Y2 As Integer
        ' A non-positive previous level is replaced by the current one, which also keeps Log10
        ' below away from zero or negative arguments.
        If ValorAnterior <= 0 Then ValorAnterior = Me.NivelCursorPicos

        If EscalaVertical = EnumEscala.Lineal Then
            ' Linear scale: Y = Height*(1-(level-Min)/(Max-Min)); with Height 300, range 0 to 10
            ' and level 2.5, Y is 225 from the top.
            Y = CInt(RecGrafico.Height * (1 - (NivelCursorPicos - MinVariable) / (MaxVariable - MinVariable)))
            Y2 = CInt(RecGrafico.Height * (1 - (ValorAnterior - MinVariable) / (MaxVariable - MinVariable)))
        Else
            ' Log scale: Y = Height - log10(level/Min)*Height/log10(Max/Min); with range 0.01 to
            ' 100, level 1 and Height 300, Y is 150.
            Y = CInt(RecGrafico.Height - Math.Log10(NivelCursorPicos / MinVariable) * RecGrafico.Height / Math.Log10((MaxVariable / MinVariable)))
            Y2 = CInt(RecGrafico.Height - Math.Log10(ValorAnterior / MinVariable) * RecGrafico.Height / Math.Log10((MaxVariable / MinVariable)))
        End If



        ' A 5 px band centred near Y covers the drawn level line; Y is relative to the top of
        ' RecGrafico, hence the added RecGrafico.Y.
        R = New Region(New RectangleF(RecGrafico.X, RecGrafico.Y + Y - 3, RecGrafico.Width, 5))
        R.Union(New RectangleF(RecGrafico.X, RecGrafico.Y + Y2 - 3, RecGrafico.Width, 5))

        R.Union(TablaPicos.Rec)
        Me.InvalidarLineasHorizontal(IndicesPicos, R)
        Me.InvalidarLineasHorizontal(IndicesAnteriores, R)
        R.Intersect(RecGrafico)
        Me.Actualizar(R)

    End Sub

    ''' <summary>
    ''' Adds to R (passed ByRef) an 11 px full-height vertical strip at each line index of the
    ''' selected spectrum; -1 entries are skipped and nothing is added without a selected spectrum.
    ''' </summary>
    Private Sub InvalidarLineasHorizontal(ByVal Indices() As Integer, ByRef R As Region)
        If EspectroSeleccionado Is Nothing Then Exit Sub
        Dim Ind As Integer, X As Single
        For Ind = 0 To Indices.Length - 1
            If Indices(Ind) <> -1 Then
                X = EspectroSeleccionado.Fmin + Indices(Ind) * (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / (EspectroSeleccionado.Lineas.Length - 1)
                X = (X - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                R.Union(New Rectangle(CInt(RecGrafico.X + X - 5), _
                                      CInt(RecGrafico.Y), _
                                      11, _
                                      CInt(RecGrafico.Height)))
            End If
        Next Ind
    End Sub

    ''' <summary>
    ''' Fills TablaArm with a header row plus one row per harmonic index; a zero-size Rec signals an
    ''' empty table when the cursor is hidden, no harmonics exist or no spectrum is selected.
    ''' </summary>
    Private Sub CargarDatosArmonicas()
        '***************************************************
        'Generar los datos sobre armonicas
        '***************************************************
        Dim i As Integer
        Dim s() As String

        TablaArm.Textos.Clear()

        If Not Me.CursorArmonicasVisible Or IndicesArmonicas.Length = 0 Or EspectroSeleccionado Is Nothing Then
            TablaArm.Rec = New Rectangle(0, 0, 0, 0)
            Exit Sub
        End If

        TablaArm.Titulo = _LeyendaARMONICAS & " - " & Me.GetStringDeCursor(FrecuenciaCursorArmonicas)
        ' The third column (order) is shown only when the spectrum has Rpm above zero and orders
        ' are enabled.
        TablaArm.Visibles = New Boolean() {True, True, False, True}
        If EspectroSeleccionado.Rpm > 0 And OrdenesVisibles Then TablaArm.Visibles = New Boolean() {True, True, True, True}

        ' On a logarithmic vertical scale the amplitude column is in dB instead of the spectrum's
        ' unit.
        If EscalaVertical = EnumEscala.Logaritmica Then
            TablaArm.Textos.Add(New String() {"", _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, "dB"})
        Else
            TablaArm.Textos.Add(New String() {"", _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, EspectroSeleccionado.Unidad})
        End If

        For i = 0 To IndicesArmonicas.Length - 1
            s = New String(3) {}
            s(0) = (i + 1).ToString
            ' The first row is the fundamental; the rest are numbered by harmonic, 2, 3 and so on.
            If i = 0 Then s(0) = _LeyendaFund
            GetStringsDeIndice(IndicesArmonicas(i), EspectroSeleccionado, s(1), s(2), s(3))
            ' GetStringsDeIndice also fills the frequency, but it is replaced by the exact
            ' multiple of the cursor: with a 25 Hz cursor, row 3 shows 75, or 4500 in CPM.
            s(1) = Math.Round((i + 1) * FrecuenciaCursorArmonicas, EspectroSeleccionado.DigitosSignificativos).ToString
            If Me.Unidad = EnumUnidad.CPM Then _
                s(1) = Math.Round((i + 1) * FrecuenciaCursorArmonicas * 60, _
                            EspectroSeleccionado.DigitosSignificativos).ToString
            TablaArm.Textos.Add(s)
        Next i
    End Sub

    ''' <summary>
    ''' Fills TablaPicos with a header row and one numbered row per peak index, in the order the
    ''' search returned them.
    ''' </summary>
    Private Sub CargarDatosPicos()
        '***************************************************
        'Generar los datos sobre los picos
        '***************************************************
        Dim i As Integer
        Dim s() As String

        TablaPicos.Textos.Clear()

        If Not Me.CursorPicosVisible Or IndicesPicos.Length = 0 Or EspectroSeleccionado Is Nothing Then Exit Sub

        ' Title shows the search level with three decimals followed by the spectrum's unit.
        TablaPicos.Titulo = _LeyendaPICOS & " - " & _LeyendaNIVEL & " = " & Math.Round(NivelCursorPicos, 3).ToString("F3") & EspectroSeleccionado.Unidad
        TablaPicos.Visibles = New Boolean() {True, True, False, True}
        If EspectroSeleccionado.Rpm > 0 And OrdenesVisibles Then TablaPicos.Visibles = New Boolean() {True, True, True, True}

        If EscalaVertical = EnumEscala.Logaritmica Then
            TablaPicos.Textos.Add(New String() {_LeyendaPico, _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, "dB"})
        Else
            TablaPicos.Textos.Add(New String() {_LeyendaPico, _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, EspectroSeleccionado.Unidad})
        End If

        For i = 0 To IndicesPicos.Length - 1
            s = New String(3) {}
            s(0) = (i + 1).ToString
            GetStringsDeIndice(IndicesPicos(i), EspectroSeleccionado, s(1), s(2), s(3))
            TablaPicos.Textos.Add(s)
        Next i
    End Sub

    ''' <summary>
    ''' Fills TablaRef with one row per spectrum (type, path, name, then frequency, order and
    ''' amplitude at the principal cursor).
    ''' </summary>
    Private Sub CargarDatosReferencias()
        '***************************************************
        'Generar los datos sobre los espectros
        '***************************************************
        Dim i As Integer, Espectro As ClsEspectro, n As Integer
        Dim s() As String, Colores() As Color

        TablaRef.Textos.Clear()
        If Espectros.Count = 0 Then TablaRef.Rec = New Rectangle(0, 0, 0, 0) : Exit Sub

        If CursorPrincipalVisible Then
            ' The first column is shown only when there is more than one spectrum to tell apart.
            TablaRef.Visibles = New Boolean() {Espectros.Count > 1, True, True, True, False, True}
            If Not EspectroSeleccionado Is Nothing AndAlso EspectroSeleccionado.Rpm > 0 And OrdenesVisibles Then TablaRef.Visibles = New Boolean() {Espectros.Count > 1, True, True, True, True, True}
            TablaRef.Titulo = _LeyendaCURSOR & " - " & Me.GetStringDeCursor(FrecuenciaCursorPrincipal)
            If EscalaVertical = EnumEscala.Logaritmica Then
                TablaRef.Textos.Add(New String() {"", "", "", _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, "dB"})
            Else
                ' The linear-scale header takes its unit from the first spectrum in the list.
                TablaRef.Textos.Add(New String() {"", "", "", _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, Espectros(0).Unidad})
            End If
        Else
            TablaRef.Titulo = _LeyendaESPECTRO
            If Espectros.Count > 1 Then TablaRef.Titulo = _LeyendaESPECTROS
            ' Without the principal cursor there is no header row and the three value columns stay
            ' hidden.
            TablaRef.Visibles = New Boolean() {Espectros.Count > 1, True, True, False, False, False}
        End If

        'Dimensiono el arreglo para almacenar los colores
        ReDim Colores(Espectros.Count - 1)
        n = 0

        'Si hay una variable freespectro la agrego primero
        If CursorPrincipalVisible Then
            ' With the cursor visible, Textos gets a header row at index 0, so Colores gets an
            ' extra leading entry to keep Colores(row) aligned with the rows; three spectra give
            ' four colors.
            ReDim Colores(Espectros.Count)
            Colores(0) = Preferencia.ColorFuente
            n = 1
        End If

        'Cargo los datos
        For i = 0 To Espectros.Count - 1
            Espectro = Espectros(i)
            ' Each data row is colored with its spectrum's preferred color, offset by n to skip
            ' the header color.
            Colores(i + n) = Preferencia.ColorEspectros(Espectro.IndiceColor)

            ' The value columns default to "-" and are filled only when the cursor is visible.
            s = New String() {Espectro.Tipo, Espectro.Path, Espectro.Nombre, "-", "-", "-"}
            'Agrego los datos si hay un cursor movible
            If CursorPrincipalVisible Then GetStringsDeFrecuencia(FrecuenciaCursorPrincipal, Espectro, s(3), s(4), s(5))
            TablaRef.Textos.Add(s)
        Next i
        TablaRef.Colores = Colores
    End Sub

    ''' <summary>
    ''' Fills TablaEt with the selected spectrum's labels that fall strictly between MinFrec and
    ''' MaxFrec.
    ''' </summary>
    Private Sub CargarDatosEtiquetas()
        '***************************************************
        'Generar los datos sobre los etiquetas
        '***************************************************
        Dim Etiq As ClsEtiqueta
        Dim s() As String, EncontreAlguna As Boolean

        TablaEt.Textos.Clear()

        ' A zero-size Rec marks the table as absent when labels are hidden or no spectrum is
        ' selected.
        If Not Me.EtiquetasVisibles Or EspectroSeleccionado Is Nothing Then TablaEt.Rec = New Rectangle(0, 0, 0, 0) : Exit Sub

        TablaEt.Titulo = Me._LeyendaETIQUETAS
        TablaEt.Textos.Add(New String() {_LeyendaEtiqueta, _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden})
        TablaEt.Visibles = New Boolean() {True, True, False}
        If EspectroSeleccionado.Rpm > 0 And OrdenesVisibles Then TablaEt.Visibles = New Boolean() {True, True, True}

        EncontreAlguna = False
        For Each Etiq In EspectroSeleccionado.Etiquetas
            ' Labels exactly at MinFrec or MaxFrec are left out because both bounds are strict.
            If Etiq.Frecuencia > Me.MinFrec And Etiq.Frecuencia < Me.MaxFrec Then
                s = New String(2) {}
                Me.GetStringsDeEtiqueta(Etiq, s(0), s(1), s(2))
                TablaEt.Textos.Add(s)
                EncontreAlguna = True
            End If
        Next Etiq

        '*******************************************************************************
        '*******************************************************************************
        '*******************************************************************************
        'Agrego esta ultima linea para que no generara un tabla sin datos
        '*******************************************************************************
        '*******************************************************************************
        '*******************************************************************************
        If EncontreAlguna Then Exit Sub
        ' With no label in range the header row is removed as well, so the table has no rows and a
        ' zero-size Rec.
        TablaEt.Textos.Clear()
        TablaEt.Rec = New Rectangle(0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Same pattern as CargarDatosEtiquetas, over the selected spectrum's characteristic
    ''' frequencies instead of its labels.
    ''' </summary>
    Private Sub CargarDatosFrecuencias()
        '***************************************************
        'Generar los datos sobre las FrecCarac
        '***************************************************
        Dim Etiq As ClsEtiqueta
        Dim s() As String, EncontreAlguna As Boolean

        TablaFc.Textos.Clear()
        ' Hidden characteristic frequencies or no selected spectrum leave the table empty with a
        ' zero-size Rec.
        If Not Me.FrecuenciasCaracteristicasVisibles Or EspectroSeleccionado Is Nothing Then TablaFc.Rec = New Rectangle(0, 0, 0, 0) : Exit Sub

        TablaFc.Titulo = _LeyendaFRECUENCIASCARACTERISTICAS
        TablaFc.Textos.Add(New String() {_LeyendaEtiqueta, _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden})
        TablaFc.Visibles = New Boolean() {True, True, False}
        If EspectroSeleccionado.Rpm > 0 And OrdenesVisibles Then TablaFc.Visibles = New Boolean() {True, True, True}

        EncontreAlguna = False
        For Each Etiq In EspectroSeleccionado.FrecuenciasCaracteristicas
            ' Only frequencies strictly inside the visible span are listed.
            If Etiq.Frecuencia > Me.MinFrec And Etiq.Frecuencia < Me.MaxFrec Then
                s = New String(2) {}
                Me.GetStringsDeEtiqueta(Etiq, s(0), s(1), s(2))
                TablaFc.Textos.Add(s)
                EncontreAlguna = True
            End If
        Next

        '*******************************************************************************
        '*******************************************************************************
        '*******************************************************************************
        'Agrego esta ultima linea para que no generara un tabla sin datos
        '*******************************************************************************
        '*******************************************************************************
        '*******************************************************************************
        If EncontreAlguna Then Exit Sub
        ' With no characteristic frequency in range the table ends empty, header included.
        TablaFc.Textos.Clear()
        TablaFc.Rec = New Rectangle(0, 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Fills TablaBandas with a header and two fixed rows, the central frequency and the modulating
    ''' delta; it does not read IndicesBandas.
    ''' </summary>
    Private Sub CargarDatosBandas()
        '***************************************************
        'Generar los datos sobre las Bandas
        '***************************************************
        Dim s() As String

        TablaBandas.Textos.Clear()

        If Not Me.CursorBandasVisible Or EspectroSeleccionado Is Nothing Then TablaBandas.Rec = New Rectangle(0, 0, 0, 0) : Exit Sub

        TablaBandas.Titulo = _LeyendaBANDASLATERALES & " - " & Me.GetStringDeCursor(FrecuenciaCursorBandas)
        TablaBandas.Visibles = New Boolean() {True, True, False, True}
        If EspectroSeleccionado.Rpm > 0 And OrdenesVisibles Then TablaBandas.Visibles = New Boolean() {True, True, True, True}

        If EscalaVertical = EnumEscala.Logaritmica Then
            TablaBandas.Textos.Add(New String() {"", _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, "dB"})
        Else
            TablaBandas.Textos.Add(New String() {"", _LeyendaFrec & " - " & Unidad.ToString, _LeyendaOrden, EspectroSeleccionado.Unidad})
        End If

        s = New String(3) {}
        s(0) = _LeyendaCentral
        ' The central row shows frequency, order and amplitude of the selected spectrum at the
        ' sideband cursor.
        Me.GetStringsDeFrecuencia(Me.FrecuenciaCursorBandas, EspectroSeleccionado, s(1), s(2), s(3))
        TablaBandas.Textos.Add(s)

        s = New String(3) {}
        s(0) = _LeyendaDelta
        ' The delta row is filled from the modulating frequency without passing a spectrum.
        Me.GetStringsDeFrecuenciaModulante(s(1), s(2), s(3))
        TablaBandas.Textos.Add(s)

    End Sub

    ''' <summary>
    ''' Fills TablaSel with the RMS between SelectorFmin and SelectorFmax in the title and those two
    ''' limits as rows.
    ''' </summary>
    Private Sub CargarDatosSelector()
        '***************************************************
        'Generar los datos del selector
        '***************************************************
        TablaSel.Textos.Clear()

        If Not Me.SelectorVisible Or EspectroSeleccionado Is Nothing Then TablaSel.Rec = New Rectangle(0, 0, 0, 0) : Exit Sub

        ' GetStrRms receives the selector limits so the RMS covers only the selected band of the
        ' selected spectrum.
        TablaSel.Titulo = _LeyendaRMSSELECTOR & " = " & EspectroSeleccionado.GetStrRms(SelectorFmin, SelectorFmax)
        TablaSel.Visibles = New Boolean() {True, True}

        ' Limits are in Hz and multiplied by 60 for CPM, rounded to two decimals; 12.345 Hz shows
        ' as 740.7 CPM.
        If Unidad = EnumUnidad.CPM Then
            TablaSel.Textos.Add(New String() {_LeyendaFmin, Math.Round(SelectorFmin * 60, 2).ToString & " CPM"})
            TablaSel.Textos.Add(New String() {_LeyendaFmax, Math.Round(SelectorFmax * 60, 2).ToString & " CPM"})
        Else
            TablaSel.Textos.Add(New String() {_LeyendaFmin, Math.Round(SelectorFmin, 2).ToString & " Hz"})
            TablaSel.Textos.Add(New String() {_LeyendaFmax, Math.Round(SelectorFmax, 2).ToString & " Hz"})
        End If

    End Sub


#End Region

End Class
