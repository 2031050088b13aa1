Imports Dalnolix.Visualizadores
Imports Dalnolix.ImpresiondeDocumentos
Imports EMousePlace = Dalnolix.Previsualizadores.GraficadorBase.EMousePlace

''' <summary>
''' The analyzers' spectrum (033 Espectral), driven through InterfaseEspectroCascada and its
''' toolbar as 018's spectral analyzer joins them.
''' </summary>
Public Class EspectralTests
    Implements IDisposable

    ''' <summary>
    ''' The control under test. xUnit builds a new instance of this class for each test, so every
    ''' test starts from the construction below, and Dispose closes the window afterwards.
    ''' </summary>
    Private ReadOnly V As New Espectral
    Private ReadOnly Barra As New ToolBarEspectral
    ''' <summary>
    ''' Joins V to Barra, so toolbar presses act on V. Tests also reach the interface's own events
    ''' through this field, such as the right click on a label.
    ''' </summary>
    Private ReadOnly Interfase As InterfaseEspectroCascada
    Private ReadOnly Ventana As Form
    ''' <summary>
    ''' The same object is added to V.Espectros, so tests that change E's masks, labels or comment
    ''' change what V draws and copies.
    ''' </summary>
    Private ReadOnly E As ClsEspectro = Espectro()

    ''' <summary>
    ''' 401 lines from 0 to 1000 Hz (2.5 Hz apart) at 0.05 mm/s, with peaks of 2 at 250 Hz, 1 at
    ''' 500 Hz and 0.5 at 750 Hz.
    ''' </summary>
    Friend Shared Function Espectro() As ClsEspectro
        ' 401 values over 0..1000 Hz put index i at 2.5·i Hz: index 100 is 250 Hz, 200 is 500 Hz
        ' and 300 is 750 Hz.
        Dim L(400) As Single
        For i = 0 To 400 : L(i) = 0.05F : Next
        ' Indexes 99 and 101 (247.5 and 252.5 Hz) make the 250 Hz peak three lines wide. The line
        ' of 1 at 500 Hz is what the cursor table reads and what a label at 500 Hz points down to.
        L(99) = 1 : L(100) = 2 : L(101) = 1 : L(200) = 1 : L(300) = 0.5F
        ' The name "1H" is the row label the copied tables show for this spectrum.
        Dim E As New ClsEspectro(0, 1000, L, "mm/s", "Velocidad") With {.Nombre = "1H", .DigitosSignificativos = 2}
        Return E
    End Function

    Public Sub New()
        Dim P As New Panel
        Barra.Dock = DockStyle.Top
        P.Controls.Add(V)
        V.Dock = DockStyle.Fill
        P.Controls.Add(Barra)
        ' Area and XDe read V's pixel size, so the panel is laid out in its 800 x 540 window
        ' before anything is measured.
        Ventana = Mostrar(P, 800, 540)
        ' Nothing is passed for the second argument; only the spectrum control and its toolbar are
        ' joined.
        Interfase = New InterfaseEspectroCascada(V, Nothing, Barra)
        ' The spectrum is added before autoscaling, which then yields the 0..5 vertical range that
        ' the first test expects for a highest line of 2.
        V.Espectros.Add(E)
        Interfase.AutoEscalar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ventana.Close()
    End Sub

    ''' <summary>The plot area, found through GetMousePlace as the part right of the Y axis.</summary>
    Friend Shared Function Area(ByVal V As Espectral) As RectangleF
        ' Walks column 1 down to the first row reported as Y axis (Y0, the plot top). It then
        ' walks right along row Y0+5 while still on the axis (X0, the plot's left edge), and
        ' finally down column 1 while on the axis (Y1, the plot bottom).
        Dim Y0, X0 As Integer
        Do Until V.GetMousePlace(1, Y0) = EMousePlace.EjeY : Y0 += 1 : Loop
        Do While V.GetMousePlace(X0, Y0 + 5) = EMousePlace.EjeY : X0 += 1 : Loop
        Dim Y1 As Integer = Y0
        Do While V.GetMousePlace(1, Y1) = EMousePlace.EjeY : Y1 += 1 : Loop
        ' The width stops 10 pixels short of V's right edge; the height is the run of axis rows
        ' found in column 1.
        Return New RectangleF(X0, Y0, V.Width - X0 - 10, Y1 - Y0)
    End Function

    Private Function XDe(ByVal F As Single) As Integer
        Dim R = Area(V)
        ' Linear map over the current zoom. With a span of 0..1000, F = 250 lands a quarter of
        ' R.Width right of R.X.
        Return CInt(R.X + R.Width * (F - V.MinFrec) / (V.MaxFrec - V.MinFrec))
    End Function

    ''' <summary>Top of the (blue) trace drawn around frequency F.</summary>
    Private Function Cima(ByVal B As Bitmap, ByVal F As Single) As Integer
        ' Scans from the top row down and returns the first row whose 5-pixel strip centred on F's
        ' column holds a bluish pixel. It returns -1 when no row does, and anything bluish above
        ' the trace would be found first.
        Dim X = XDe(F)
        For Y = 0 To B.Height - 1
            If Contar(B, AddressOf Azulado, New Rectangle(X - 2, Y, 5, 1)) > 0 Then Return Y
        Next
        Return -1
    End Function

    Private Function Imagen() As Bitmap
        ' Renders through the print path at V's own size, so pixel checks see what ImprimirGrafico
        ' draws.
        Return Dibujar(V.Width, V.Height, Sub(G) V.ImprimirGrafico(G, New RectangleF(0, 0, V.Width, V.Height)))
    End Function

    Private Function Tabla(ByVal Titulo As String, ByVal Cantidad As Integer) As String()
        ' The copied RTF tables are flattened into a list of cell texts. The slice returned begins
        ' at the first cell starting with Titulo.
        V.CopiarTablas()
        Dim C = Celdas(RtfDelPortapapeles())
        Dim i = C.FindIndex(Function(s) s.StartsWith(Titulo))
        Assert.True(i >= 0, "No table " & Titulo & " in " & String.Join("|", C))
        ' Take stops at the list's end, so a table with fewer cells than Cantidad gives a shorter
        ' array.
        Return C.Skip(i).Take(Cantidad).ToArray()
    End Function

    <Fact>
    Public Sub SeMuestraConSusEscalas_ZoomAutoescalaLogaritmicaYCpm()
        ' After the constructor's autoscale: the full 0..1000 Hz span, and 0..5 vertically for a
        ' highest line of 2.
        Assert.Equal(New Single() {0, 1000, 0, 5}, {V.MinFrec, V.MaxFrec, V.MinVariable, V.MaxVariable})
        Dim R = Area(V)
        ' Peak 2 of a 0..5 scale reaches two fifths of the plot height.
        Assert.InRange(Cima(Imagen(), 250), CInt(R.Bottom - 0.4 * R.Height) - 3, CInt(R.Bottom - 0.4 * R.Height) + 3)
        ' Masks shown: alarm 1.5 and danger 3 as thin lines across the plot at their levels, over the same trace.
        E.Mascaras = New ClsMascara({1.5F}, {3}, {0, 1000})
        ' The Mascaras button toggles. This press shows the masks just assigned; the press further
        ' down hides them again before the zoom checks.
        Pulsar(Barra.Boton_Mascaras)
        Dim ConMascaras = Imagen()
        Assert.InRange(Cima(ConMascaras, 250), CInt(R.Bottom - 0.4 * R.Height) - 3, CInt(R.Bottom - 0.4 * R.Height) + 3)
        ' On the 0..5 scale, 1.5 and 3 sit at 0.3 and 0.6 of the plot height. Each colour must
        ' fill a 5-row band for 95% to 110% of the plot width.
        For Each Mascara In {New With {.Color = V.Preferencia.ColorAlarma, .Nivel = 0.3}, New With {.Color = V.Preferencia.ColorPeligro, .Nivel = 0.6}}
            Dim Y = CInt(R.Bottom - Mascara.Nivel * R.Height)
            Assert.InRange(Contar(ConMascaras, Mascara.Color, New Rectangle(CInt(R.X), Y - 2, CInt(R.Width), 5)), 0.95 * R.Width, 1.1 * R.Width)
        Next
        Pulsar(Barra.Boton_Mascaras)

        ' ZoomMas takes the top from 5 to 2; at 2 the peak of 2 reaches the plot top, so its trace
        ' starts within a few rows of R.Top.
        Pulsar(Barra.Boton_ZoomMas)
        Assert.Equal(2.0F, V.MaxVariable)
        Assert.InRange(Cima(Imagen(), 250), CInt(R.Top) - 1, CInt(R.Top) + 3)
        Pulsar(Barra.Boton_ZoomMas)
        Assert.Equal(1.0F, V.MaxVariable)
        ' ZoomMenos steps back to 2, and AutoEscalar restores the 5 found from the data.
        Pulsar(Barra.Boton_ZoomMenos)
        Assert.Equal(2.0F, V.MaxVariable)
        Pulsar(Barra.Boton_AutoEscalar)
        Assert.Equal(5.0F, V.MaxVariable)

        ' The CURSOR table needs the principal cursor shown. It is put on the 500 Hz line of 1,
        ' half the spectrum's maximum of 2.
        Pulsar(Barra.Boton_CursorPrincipal)
        V.FrecuenciaCursorPrincipal = 500
        ' On the log scale the minimum becomes 0.01, and the cursor value is 20·log10(1/2).
        Pulsar(Barra.Boton_EscalaVertical)
        Assert.Equal(Espectral.EnumEscala.Logaritmica, V.EscalaVertical)
        Assert.Equal(0.01F, V.MinVariable)
        ' In decibels relative to the spectrum's maximum: half of it reads -6.02.
        Assert.Equal({"CURSOR - 500 Hz", "", "", "Frec - Hz", "dB", "", "1H", "500", "-6.02"}, Tabla("CURSOR", 9))

        ' CPM is Hz times 60, so 500 Hz reads 30000; the dB value does not change.
        Pulsar(Barra.Boton_UnidadF)
        Assert.Equal(Espectral.EnumUnidad.CPM, V.Unidad)
        Assert.Equal({"CURSOR - 30000CPM", "", "", "Frec - CPM", "dB", "", "1H", "30000", "-6.02"}, Tabla("CURSOR", 9))
        ' Toggling both buttons again returns to linear Hz, where the cursor reads the raw 1 mm/s.
        Pulsar(Barra.Boton_EscalaVertical)
        Pulsar(Barra.Boton_UnidadF)
        Assert.Equal({"CURSOR - 500 Hz", "", "", "Frec - Hz", "mm/s", "", "1H", "500", "1"}, Tabla("CURSOR", 9))
    End Sub

    <Fact>
    Public Sub CursoresPrincipalArmonicasYBandas_YSelectorConSuRms()
        ' The count must be exactly 1 after the cursor is shown and then dragged once.
        Dim Movido As Integer
        AddHandler V.OnFrecuenciaCursorPrincipalChanges, Sub() Movido += 1
        ' BuscarMaximo stays disabled until the principal cursor is shown.
        Assert.False(Barra.Boton_BuscarMaximo.Enabled)
        Pulsar(Barra.Boton_CursorPrincipal)
        Assert.True(Barra.Boton_CursorPrincipal.Pushed)
        Assert.True(Barra.Boton_BuscarMaximo.Enabled)
        ' Shown for the first time, the cursor stands on the highest line.
        Assert.Equal(250.0F, V.FrecuenciaCursorPrincipal)

        ' Dragged with the mouse to 500 Hz.
        Dim Y = CInt(Area(V).Top + 20)
        ' Pressed on the cursor's own column, then moved and released on 500 Hz's column. One
        ' pixel spans several Hz, hence the ±3 Hz range.
        Presionar(V, XDe(250), Y)
        Mover(V, XDe(500), Y)
        Soltar(V, XDe(500), Y)
        Assert.InRange(V.FrecuenciaCursorPrincipal, 497.0F, 503.0F)
        Assert.Equal(1, Movido)
        ' Cell 8 is the spectrum's value under the cursor: the 500 Hz line of 1.
        Assert.Equal("1", Tabla("CURSOR", 9)(8))

        ' This cursor reads 250 Hz while the principal is at 500 Hz, so it keeps its own
        ' frequency. Harmonics 2 to 4 fall on the 500, 750 and 1000 Hz lines, and the fifth, 1250
        ' Hz, lies past the spectrum and reads "-".
        Pulsar(Barra.Boton_CursorArmónicas)
        Assert.Equal({"ARMONICAS - 250 Hz", "", "Frec - Hz", "mm/s", "Fund", "250", "2", "2", "500", "1", "3", "750", "0.5", "4", "1000", "0.05", "5", "1250", "-"},
                     Tabla("ARMONICAS", 19))

        Pulsar(Barra.Boton_CursorBandas)
        ' Side bands centred on the 500 Hz line of 1, 250 Hz apart; the Delta row shows "-" for
        ' its value.
        V.FrecuenciaCursorBandas = 500
        V.FrecuenciaModulanteCursorBandas = 250
        Assert.Equal({"BANDAS LATERALES - 500 Hz", "", "Frec - Hz", "mm/s", "Central", "500", "1", "Delta", "250", "-"}, Tabla("BANDAS", 10))

        ' Shown for the first time, the selector covers the first quarter of the span, 0..250 Hz,
        ' and enables ZoomSelector.
        Pulsar(Barra.Boton_Selector)
        Assert.True(Barra.Boton_ZoomSelector.Enabled)
        Assert.Equal({0.0F, 250.0F}, {V.SelectorFmin, V.SelectorFmax})
        V.SetearPosicionSelector(0, 300)
        ' sqrt(1 + 4 + 1 + 118 * 0.05²) / 1.3856415 over the 121 lines from 0 to 300 Hz.
        Assert.Equal({"RMS SELECTOR = 1.81", "Fmin", "0 Hz", "Fmax", "300 Hz"}, Tabla("RMS SELECTOR", 5))

        ' Zooming to the selector sets the frequency span to the selector's ends and hides the
        ' selector.
        Pulsar(Barra.Boton_ZoomSelector)
        Assert.Equal({0.0F, 300.0F}, {V.MinFrec, V.MaxFrec})
        Assert.False(V.SelectorVisible)
    End Sub

    <Fact>
    Public Sub BuscarMaximo_LlevaCadaCursorAlPicoMasCercano()
        ' Both cursors are shown, then placed just below the peaks: 245 is two lines under 250,
        ' and 492 a little over three lines under 500.
        Pulsar(Barra.Boton_CursorPrincipal)
        Pulsar(Barra.Boton_CursorArmónicas)
        V.FrecuenciaCursorPrincipal = 245
        V.FrecuenciaCursorArmonicas = 492
        ' A single press moves each shown cursor to its nearest peak.
        Pulsar(Barra.Boton_BuscarMaximo)
        Assert.Equal(250.0F, V.FrecuenciaCursorPrincipal, 2)
        Assert.Equal(500.0F, V.FrecuenciaCursorArmonicas, 2)

        ' Outside the spectrum, or with no spectrum, nothing is found and the cursor stays.
        Assert.Equal(-1.0F, V.BuscarMaximo(1500))
        ' A new Espectral holds no spectra.
        Assert.Equal(-1.0F, New Espectral().BuscarMaximo(250))
    End Sub

    <Fact>
    Public Sub Etiquetas_SeListanSeHallanBajoElRatonYAvisanElClicDerecho()
        ' Adding a label to the shown spectrum enables and presses the Etiquetas button with no
        ' press from the test.
        Dim Et As New ClsEtiqueta("Desbalanceo", 500)
        E.Etiquetas.Add(Et)
        Assert.True(Barra.Boton_Etiquetas.Enabled And Barra.Boton_Etiquetas.Pushed)
        Assert.Equal({"ETIQUETAS", "Etiqueta", "Frec - Hz", "Desbalanceo", "500"}, Tabla("ETIQUETAS", 5))

        ' Five pixels under the plot top falls in the label's box, so the hit test depends on x:
        ' the 500 Hz column hits and the 250 Hz column does not.
        Dim Y = CInt(Area(V).Top + 5)
        Assert.Same(Et, V.GetEtiqueta(XDe(500), Y))
        Assert.Null(V.GetEtiqueta(XDe(250), Y))
        Dim Recibida As ClsEtiqueta = Nothing
        ' Interfase passes on a right click on a label together with the label itself.
        AddHandler Interfase.OnClickDerechoEnEtiqueta, Sub(L, P) Recibida = L
        Clic(V, XDe(500), Y, MouseButtons.Right)
        Assert.Same(Et, Recibida)

        ' Hidden labels are neither found nor clicked; the click is then a plain right click.
        Pulsar(Barra.Boton_Etiquetas)
        Assert.Null(V.GetEtiqueta(XDe(500), Y))
        Dim Plano As Boolean
        Recibida = Nothing
        ' V's own right-click event stands for a click that hit no label.
        AddHandler V.OnClickDerecho, Sub(P) Plano = True
        Clic(V, XDe(500), Y, MouseButtons.Right)
        Assert.Null(Recibida)
        Assert.True(Plano)
    End Sub

    <Fact>
    Public Sub Etiqueta_SuLineaBajaDesdeElRecuadroHastaLaLinea()
        E.Etiquetas.Add(New ClsEtiqueta("Desbalanceo", 500))
        ' The text stands in its box at the top of the plot; below the box a line goes down to
        ' the line of 1 at 500 Hz, a fifth of the plot height.
        Dim R = Area(V)
        ' The strip runs from 100 px below the plot top to 10 px above the 0.8-height row, which
        ' is where a line of 1 sits on the 0..5 scale.
        Dim Linea As New Rectangle(XDe(500) - 2, CInt(R.Top + 100), 5, CInt(R.Height * 0.8 - 110))
        ' Only more than half of the strip's rows need a bluish pixel, so the line need not be
        ' solid.
        Assert.True(Contar(Imagen(), AddressOf Azulado, Linea) > Linea.Height \ 2)
    End Sub

    <Fact>
    Public Sub Etiquetas_LaMismaFrecuenciaNoEsCambio_YLaReemplazadaDejaDeAvisar()
        Dim L As New ClsColeccionDeEtiquetas, Avisos As Integer
        AddHandler L.OnChanges, Sub() Avisos += 1
        Dim A As New ClsEtiqueta("A", 0.1F), B As New ClsEtiqueta("B", 300), C As New ClsEtiqueta("C", 500)
        L.Add(A) : L.Add(B)
        ' Reset after the adds so that only the later edits are counted.
        Avisos = 0
        A.Frecuencia = 0.1F
        Assert.Equal(0, Avisos)
        ' C takes A's place and the list stays in frequency order; C's changes are passed on,
        ' A's no longer.
        L(0) = C
        ' C was put at index 0 but is listed after B, because 500 Hz sorts after 300 Hz.
        Assert.Equal({"B", "C"}, L.Cast(Of ClsEtiqueta).Select(Function(Et) Et.Texto).ToArray())
        Avisos = 0
        ' A has left the list, so its edit is not counted; C's single edit counts once.
        A.Texto = "X"
        Assert.Equal(0, Avisos)
        C.Texto = "Y"
        Assert.Equal(1, Avisos)
    End Sub

    <Fact>
    Public Sub AutoEscala_PicoMuyAltoYEscalaLogaritmicaDesdeUnMinimoBajoUnPaso()
        ' Lines of 0.95 with a peak of a million.
        Dim L(400) As Single
        For i = 0 To 400 : L(i) = 0.95F : Next
        L(100) = 1000000
        Dim O As New Espectral
        O.Espectros.Add(New ClsEspectro(0, 1000, L, "mm/s", "Velocidad"))
        O.AutoEscalar()
        ' Autoscaling must reach at least the million-high line.
        Assert.True(O.MaxVariable >= 1000000, "Max " & O.MaxVariable)
        O.EscalaVertical = Espectral.EnumEscala.Logaritmica
        ' Switched to log, the minimum must sit at or below the lowest line, 0.95, and no lower
        ' than 1e-6.
        Assert.InRange(O.MinVariable, 0.000001F, 0.95F)
    End Sub

    <Fact>
    Public Sub CursorDeBandas_SinEspectroEnUnEjeAmpliado_SusBandasEntranEnElEje()
        Dim O As New Espectral
        ' With no spectrum, the shown span alone is 1000 Hz wide.
        O.MaxFrec = 10000 : O.MinFrec = 9000
        ' Showing the band cursor picks its modulating frequency from the shown span.
        O.CursorBandasVisible = True
        ' The side bands are a hundredth of the span apart: 10 Hz.
        Assert.Equal(10.0F, O.FrecuenciaModulanteCursorBandas)
    End Sub

    <Fact>
    Public Sub EstadoDeLaHerramienta_SeGuardaEnSuTextoYSeRestaura()
        Pulsar(Barra.Boton_CursorPrincipal)
        Pulsar(Barra.Boton_CursorArmónicas)
        Pulsar(Barra.Boton_CursorBandas)
        V.FrecuenciaCursorPrincipal = 500
        V.FrecuenciaCursorArmonicas = 125.5F
        V.FrecuenciaCursorBandas = 750
        V.FrecuenciaModulanteCursorBandas = 25
        Pulsar(Barra.Boton_UnidadF)
        Pulsar(Barra.Boton_EscalaVertical)
        V.MinFrec = 100 : V.MaxFrec = 900
        E.Mascaras = New ClsMascara({1}, {1.5F}, {0, 1000})
        Pulsar(Barra.Boton_Mascaras)
        E.Etiquetas.Add(New ClsEtiqueta("Engrane", 375))
        E.Comentario = "Medido en carga"
        ' One text holds V's cursors, units, scales and mask visibility, together with E's masks,
        ' labels and comment.
        Dim Texto = V.GetToolConfig(E)

        Dim Otro As New Espectral
        Dim E2 = Espectro()
        Otro.Espectros.Add(E2)
        ' Restored onto a new control and a new copy of the spectrum; the first True asks for the
        ' scales as well.
        Otro.SetToolConfig(E2, Texto, True, True)
        ' The peak cursor, never shown on V, stays hidden.
        Assert.Equal({True, True, True, False, True},
                     {Otro.CursorPrincipalVisible, Otro.CursorArmonicasVisible, Otro.CursorBandasVisible, Otro.CursorPicosVisible, Otro.MascarasVisibles})
        ' The vertical limits must equal whatever V had after the switch to log.
        Assert.Equal(New Single() {500, 125.5F, 750, 25, 100, 900, V.MinVariable, V.MaxVariable},
                     {Otro.FrecuenciaCursorPrincipal, Otro.FrecuenciaCursorArmonicas, Otro.FrecuenciaCursorBandas, Otro.FrecuenciaModulanteCursorBandas,
                      Otro.MinFrec, Otro.MaxFrec, Otro.MinVariable, Otro.MaxVariable})
        Assert.Equal(Espectral.EnumUnidad.CPM, Otro.Unidad)
        Assert.Equal(Espectral.EnumEscala.Logaritmica, Otro.EscalaVertical)
        Assert.Equal("Medido en carga", E2.Comentario)
        Assert.Equal({"Engrane"}, E2.Etiquetas.Cast(Of ClsEtiqueta).Select(Function(L) L.Texto & "").ToArray())
        Assert.Equal(375.0F, E2.Etiquetas(0).Frecuencia)

        ' Without its header the text changes nothing; scales are kept when not asked for.
        Dim Tercero As New Espectral
        ' A tag without the header that GetToolConfig writes is ignored.
        Tercero.SetToolConfig(E2, "<FRECUENCIACURSOR>10<\FRECUENCIACURSOR>", True, True)
        Assert.False(Tercero.CursorPrincipalVisible)
        ' With scales not asked for, cursor visibility still comes back, but the span stays at
        ' 0..1000 and the unit at Hz.
        Tercero.SetToolConfig(E2, Texto, False, True)
        Assert.True(Tercero.CursorPrincipalVisible)
        Assert.Equal({0.0F, 1000.0F}, {Tercero.MinFrec, Tercero.MaxFrec})
        Assert.Equal(Espectral.EnumUnidad.Hz, Tercero.Unidad)
    End Sub

    <Fact>
    Public Sub DobleClicEnElEjeY_CambiaLaEscalaSiElMaximoSuperaAlMinimo()
        ' Avisos collects the message texts; Tecleado holds what the dialog keeps after the
        ' refused accept.
        Dim Avisos As New List(Of String), Tecleado As Decimal() = Nothing
        ' Runs when the FormEscalas dialog opens from the double click below.
        AlAbrirse("FormEscalas", Sub(F)
                                     Dim Minimo = Buscar(Of NumericUpDown)(F, "NUD_Minimo"), Maximo = Buscar(Of NumericUpDown)(F, "NUD_Maximo")
                                     Dim Cerrado As Boolean
                                     AddHandler F.FormClosing, Sub() Cerrado = True
                                     ' The dialog opens showing the current 0..5 range.
                                     Assert.Equal({0D, 5D}, {Minimo.Value, Maximo.Value})
                                     ' Equal minimum and maximum are refused. Responder answers
                                     ' the message with OK and records its text in Avisos.
                                     Minimo.Value = 3 : Maximo.Value = 3
                                     Responder(DialogResult.OK, Avisos)
                                     Buscar(Of Button)(F, "B_Aceptar").PerformClick()
                                     ' Refused, the dialog stays open with what was typed.
                                     If Not Cerrado Then Tecleado = {Minimo.Value, Maximo.Value}
                                     Maximo.Value = 2.5D : Minimo.Value = 0.5D
                                     Buscar(Of Button)(F, "B_Aceptar").PerformClick()
                                 End Sub)
        Dim R = Area(V)
        ' Five pixels left of the plot edge, at mid-height, falls on the Y axis.
        DobleClic(V, CInt(R.X) - 5, CInt(R.Y + R.Height / 2))
        Assert.Equal({"El máximo debe ser mayor que el mínimo."}, Avisos)
        Assert.Equal({3D, 3D}, Tecleado)
        ' Only the second, valid entry reaches the scale.
        Assert.Equal({0.5F, 2.5F}, {V.MinVariable, V.MaxVariable})
    End Sub

    <Fact>
    Public Sub ImpresoEnUnaRegionDeInforme()
        ' With the principal cursor shown, its table is part of the printed region.
        Pulsar(Barra.Boton_CursorPrincipal)
        Dim Doc As New Documento
        Doc.Encabezado = EncabezadoService.GetEncabezado("Prueba", "Espectro")
        Doc.Regiones.Add(V.GetRegionImpresion())
        ' False means the single region fits on one page.
        Dim Pagina = Dibujar(850, 1100, Sub(G) Assert.False(Doc.ImprimirProximaPagina(G, New Rectangle(50, 50, 750, 1000))))
        ' The test itself never reads this file back.
        Pagina.Save(IO.Path.Combine(IO.Path.GetTempPath(), "espectro-impreso.png"))
        ' The region takes the upper half of the page below the header: trace, axes and the
        ' cursor table are drawn there, and nothing below the tables.
        Assert.True(Contar(Pagina, AddressOf Azulado, New Rectangle(50, 120, 750, 450)) > 50)
        ' No ink from y = 700 to 1030: the region stays in the upper part of the page.
        Assert.Equal(0, Tinta(Pagina, New Rectangle(50, 700, 750, 330)))
    End Sub

End Class
