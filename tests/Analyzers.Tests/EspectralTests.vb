Imports System.Drawing.Printing
Imports Dalnolix.Visualizadores

''' <summary>The spectrum analyzer, opened on an analysis as the main window opens it.</summary>
<Collection("Planta")>
Public Class EspectralTests

    ''' <summary>
    ''' Every test opens the analyzer through here, so the form has been shown and Esperar has run
    ''' before any menu item is used or any part is read.
    ''' </summary>
    Private Shared Function Abrir(Anl As Analisis, Optional SoloLectura As Boolean = False) As FormAnlEspectral
        Dim F As New FormAnlEspectral(Anl, SoloLectura)
        F.Show()
        Esperar()
        Return F
    End Function

    ''' <summary>
    ''' This reads the form's part named CurrentEsp, so renaming that member breaks every check of
    ''' the shown date or point.
    ''' </summary>
    Private Shared Function Actual(F As Form) As Espectro
        Return Parte(Of Espectro)(F, "CurrentEsp")
    End Function

    Private Shared Function Visor(F As Form) As Espectral
        Return Parte(Of Espectral)(F, "VisEspectro")
    End Function

    ''' <summary>An analyzer's two graph panels within its client area, one above the other, of even heights.</summary>
    Friend Shared Sub AmbosPaneles(F As Form, Arriba As String, Abajo As String)
        Esperar()
        ' Both panels must lie inside the client area and A must end at or above B's top. The
        ' heights may differ by one pixel, so an odd height split in two still passes.
        ' SenialesTests calls this too, right after changing F.ClientSize.
        Dim A = Parte(Of Panel)(F, Arriba).Bounds, B = Parte(Of Panel)(F, Abajo).Bounds
        Assert.True(F.ClientRectangle.Contains(A) And F.ClientRectangle.Contains(B) And A.Bottom <= B.Top, A.ToString() & " " & B.ToString())
        Assert.InRange(A.Height - B.Height, -1, 1)
    End Sub

    <Fact>
    Public Sub NavegarEspectrosPorFechaBaseYPuntos()
        Dim M As New Maquinaria("Compresor")
        Dim Pan As New Pantalla(
            Sub(D)
                ' Three days after the first date, the nearest spectrum is the first one (3 days
                ' away, against about a month for the second). The first MI_NavOtroEsp below
                ' expects exactly that.
                Parte(Of MonthCalendar)(D, "MC_Fecha").SetDate(M.Fechas(0).AddDays(3))
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub,
            Sub(D)
                ' Three days before the last date, the nearest spectrum is the last one, which the
                ' second MI_NavOtroEsp expects.
                Parte(Of MonthCalendar)(D, "MC_Fecha").SetDate(M.Fechas(2).AddDays(-3))
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub,
            Responder(DialogResult.Yes))
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                ' The last spectrum, and the waterfall of all three.
                Assert.Equal(M.Fechas(2), Actual(F).Fecha)
                Assert.Equal(4.0F, Visor(F).EspectroSeleccionado.Lineas(32))
                ' Only Punto1's three spectra are counted here; Punto2's spectrum is not part of
                ' this analysis.
                Assert.Equal(3, Parte(Of Cascada)(F, "VisCascada").Espectros.Count)
                Menu(F, "MI_NavPrimerEsp")
                Assert.Equal(M.Fechas(0), Actual(F).Fecha)
                Menu(F, "MI_NavEspSig")
                Assert.Equal(M.Fechas(1), Actual(F).Fecha)
                Menu(F, "MI_NavUltimoEsp")
                Menu(F, "MI_NavEspAnterior")
                ' Going to the last spectrum and then one back lands on the middle date.
                Assert.Equal(M.Fechas(1), Actual(F).Fecha)
                ' By date: the nearest one, before or after.
                Menu(F, "MI_NavOtroEsp")
                Assert.Equal(M.Fechas(0), Actual(F).Fecha)
                Menu(F, "MI_NavOtroEsp")
                Assert.Equal(M.Fechas(2), Actual(F).Fecha)
                Menu(F, "MI_NavPrimerEsp")
                ' This one as base, then back to it from the last.
                Menu(F, "MI_SetearReferencia")
                Menu(F, "MI_NavUltimoEsp")
                Menu(F, "MI_NavEspRef")
                Assert.Equal(M.Fechas(0), Actual(F).Fecha)
                ' The next point with a velocity spectrum, and back.
                Menu(F, "MI_NavPuntoSig")
                Assert.Equal(M.Punto2.IdPunto, Actual(F).Punto)
                Assert.Equal(1.0F, Visor(F).EspectroSeleccionado.Lineas(64))
                Menu(F, "MI_NavPuntoAnt")
                Assert.Equal(M.Punto1.IdPunto, Actual(F).Punto)
            End Sub)
        ' This runs after the form has gone, so the base chosen with MI_SetearReferencia must have
        ' been stored on Punto1's spectrum analysis, not only kept in the form.
        Assert.Equal(M.Fechas(0), AnalisisService.GetAnalisisDePunto(M.Punto1.IdPunto).Cast(Of Analisis)().First(Function(A) A.Tipo = Enu.TipoDeAnalisis.Espectro).Referencia)
    End Sub

    <Fact>
    Public Sub AlAbrir_UnUltimoEspectroSinLineas_MuestraElAnteriorConSuFecha()
        ' The extra spectrum is five days after the last date and is inserted with an empty line
        ' array.
        Dim M As New Maquinaria("Secador")
        ' A later measurement whose reading holds no lines: the one before it is shown, with its own date.
        EspectroService.InsertEspectro(New Espectro With {.Punto = M.Punto1.IdPunto, .Fecha = M.Fechas(2).AddDays(5), .Variable = Enu.Variable.Velocidad,
            .CantidadLineas = 401, .FrecuenciaMaxima = 1200}, New Single() {})
        Dim Pan As New Pantalla()
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                Assert.Equal(M.Fechas(2), Actual(F).Fecha)
                ' The line-32 value of 4 shows that the previous spectrum's lines are the ones
                ' drawn, not the empty ones.
                Assert.Equal(4.0F, Visor(F).EspectroSeleccionado.Lineas(32))
            End Sub)
    End Sub

    <Fact>
    Public Sub CompararConPrimeroBaseAnteriorYMemorizado()
        Dim M As New Maquinaria("Bomba")
        Dim Pan As New Pantalla()
        Pan.Correr(
            Sub()
                ' Read-only (ESPyFDO read-only): the view can't be saved, everything else works.
                Dim F = Abrir(M.Espectro1, True)
                ' The form is opened read-only here, so saving the view is hidden.
                Assert.False(Parte(Of MenuItem)(F, "MI_GuardarVisualizacion").Visible)
                ' Single() fails unless exactly one spectrum is drawn beside the selected one, so
                ' every Comparado call also checks that count is two.
                Dim Comparado = Function() Visor(F).Espectros.Cast(Of ClsEspectro)().Skip(1).Single()
                ' The first use turns the comparison on with the first spectrum (2); the second
                ' use turns it off and leaves one spectrum.
                Menu(F, "MI_CompPrimero")
                Assert.Equal(2.0F, Comparado().Lineas(32))
                Menu(F, "MI_CompPrimero")
                Assert.Equal(1, Visor(F).Espectros.Count)
                ' Comparing with the previous spectrum of the last date gives the middle one, 3.
                ' The next use turns it off again.
                Menu(F, "MI_CompAnterior")
                Assert.Equal(3.0F, Comparado().Lineas(32))
                Menu(F, "MI_CompAnterior")
                ' The first point's last spectrum memorised, shown over the second point's.
                Menu(F, "MI_Memorizar")
                Menu(F, "MI_NavPuntoSig")
                Menu(F, "MI_MostrarMemorizado")
                ' The memorised spectrum is Punto1's last (4). It keeps the machine-point path
                ' while Punto2's spectrum is selected.
                Assert.Equal(4.0F, Comparado().Lineas(32))
                Assert.Equal("Bomba-Lado libre", Comparado().Path)
                ' Comparing stays on while moving to another spectrum.
                Menu(F, "MI_NavPuntoAnt")
                ' Going back to Punto1 still draws two spectra, so the memorised one stays shown.
                Assert.Equal(2, Visor(F).Espectros.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub MostrarMemorizado_TrasCompararConPrimero_SeVuelveAMostrar()
        Dim M As New Maquinaria("Caldera")
        Dim Pan As New Pantalla()
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                Dim Comparado = Function() Visor(F).Espectros.Cast(Of ClsEspectro)().Skip(1).Single()
                ' The last spectrum memorised and shown, then compared with the first on and off.
                Menu(F, "MI_Memorizar")
                Menu(F, "MI_MostrarMemorizado")
                ' Comparing with the first spectrum replaces the memorised one as the drawn
                ' comparison (2). Turning it off leaves one spectrum.
                Menu(F, "MI_CompPrimero")
                Assert.Equal(2.0F, Comparado().Lineas(32))
                Menu(F, "MI_CompPrimero")
                Assert.Equal(1, Visor(F).Espectros.Count)
                ' This use of MI_MostrarMemorizado must bring the memorised spectrum (4) back, not
                ' act as an off switch.
                Menu(F, "MI_MostrarMemorizado")
                Assert.Equal(4.0F, Comparado().Lineas(32))
            End Sub)
    End Sub

    <Fact>
    Public Sub VerCursoresEscalasYZoom()
        Dim M As New Maquinaria("Ventilador")
        FrecuenciaService.InsertFrecuencia(New Frecuencia With {.Maquina = M.Maquina.IdMaquina, .Nombre = "Paso de álabes", .Constante = 6000, .Orden = 1})
        Dim Pan As New Pantalla()
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                Dim V = Visor(F)
                ' Both graphs at the size it opens with, and at another.
                AmbosPaneles(F, "P_Cascada", "P_Espectro")
                Menu(F, "MI_VerArbol")
                ' MI_VerArbol hides the tree.
                Assert.False(Parte(Of Control)(F, "TV_Analisis").Visible)
                Menu(F, "MI_VerEvolucion")
                ' MI_VerEvolucion hides the waterfall panel, and its second use shows it again, so
                ' AmbosPaneles after the resize still finds both panels visible.
                Assert.False(Parte(Of Panel)(F, "P_Cascada").Visible)
                Menu(F, "MI_VerEvolucion")
                F.ClientSize = New Size(900, 500)
                AmbosPaneles(F, "P_Cascada", "P_Espectro")
                Menu(F, "MI_VerRms")
                Assert.Equal(Cascada.EnumFuncionalidad.RMS, Parte(Of Cascada)(F, "VisCascada").Funcion)
                ' Characteristic frequencies of the machine: 6000 CPM is 100 Hz.
                Menu(F, "MI_FC5X")
                Assert.True(V.FrecuenciasCaracteristicasVisibles, "FC")
                ' Five harmonics of 100 Hz are expected.
                Assert.Equal({100.0F, 200, 300, 400, 500}, V.EspectroSeleccionado.FrecuenciasCaracteristicas.Cast(Of ClsEtiqueta)().Select(Function(E) E.Frecuencia).ToArray())
                ' The cursor finds the 100 Hz line.
                Menu(F, "MI_CursorEspectro")
                Assert.True(V.CursorPrincipalVisible, "cursor")
                Menu(F, "MI_CurBuscarMaximo")
                Assert.Equal(100.0F, V.FrecuenciaCursorPrincipal, 1)
                For Each Item In {"MI_CursorArmonicas", "MI_CursorBL", "MI_CursorPicos"}
                    Menu(F, Item)
                Next
                Assert.True(V.CursorArmonicasVisible And V.CursorBandasVisible And V.CursorPicosVisible, "cursores")
                Dim Tope = V.MaxVariable
                Menu(F, "MI_ZoomMas")
                ' Zooming in must lower the vertical maximum, and zooming out must restore exactly
                ' the same value.
                Assert.True(V.MaxVariable < Tope, "zoom")
                Menu(F, "MI_ZoomMenos")
                Assert.Equal(Tope, V.MaxVariable)
                Menu(F, "MI_MostrarSelector")
                Menu(F, "MI_ZoomEnSelector")
                ' The full span is 1250 Hz, so a narrower span shows the zoom was limited to the
                ' selector.
                Assert.True(V.MaxFrec - V.MinFrec < 1250, "selector")
                Menu(F, "MI_CambiarEscCMP")
                Assert.Equal(Espectral.EnumUnidad.CPM, V.Unidad)
                Menu(F, "MI_CambiarEscLog")
                Assert.Equal(Espectral.EnumEscala.Logaritmica, V.EscalaVertical)
            End Sub)
    End Sub

    <Fact>
    Public Sub Rpm_ConElCursorYAMano_SeGuardan()
        Dim M As New Maquinaria("Molino")
        Dim Pan As New Pantalla(
            Sub(D)
                Parte(Of NumericUpDown)(D, "NB_Valor").Value = 1780
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub)
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                Dim V = Visor(F)
                Menu(F, "MI_CursorEspectro")
                ' At 25 Hz the cursor gives 25 × 60 = 1500 rpm, stored on the last velocity
                ' spectrum.
                V.FrecuenciaCursorPrincipal = 25
                Menu(F, "MI_RpmConCursor")
                Assert.Equal(1500.0F, EspectroService.GetLastEspectro(M.Punto1.IdPunto, Enu.Variable.Velocidad).Rpm)
                Assert.True(V.OrdenesVisibles)
                Menu(F, "MI_IngresarRpm")
                ' The value 1780 comes from the Pantalla handler that fills NB_Valor.
                Assert.Equal(1780.0F, V.EspectroSeleccionado.Rpm)
            End Sub)
        ' After the form is gone, the manual value must be stored both on the last spectrum and on
        ' the point.
        Assert.Equal(1780.0F, EspectroService.GetLastEspectro(M.Punto1.IdPunto, Enu.Variable.Velocidad).Rpm)
        Assert.Equal(1780.0F, CType(PuntoService.GetPunto(M.Punto1.IdPunto), PuntoDeVibracion).Rpm)
    End Sub

    <Fact>
    Public Sub Visualizacion_EtiquetasCursorYZoomGuardadosSeLeenAlVolver()
        Dim M As New Maquinaria("Turbina")
        Dim Pan As New Pantalla(
            Sub(D)
                Parte(Of TextBox)(D, "TB_Nombre").Text = "Desbalanceo"
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub)
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                Dim V = Visor(F)
                Menu(F, "MI_CursorEspectro")
                V.FrecuenciaCursorPrincipal = 100
                Menu(F, "MI_AgregarEtiqueta")
                V.MinFrec = 50
                V.MaxFrec = 400
                Menu(F, "MI_GuardarVisualizacion")
                F.Close()
            End Sub)
        Pan = New Pantalla()
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                Dim V = Visor(F)
                ' On a fresh opening the saved label does not appear until the view is loaded.
                Assert.Equal(0, V.EspectroSeleccionado.Etiquetas.Count)
                Menu(F, "MI_CargarVisualizacion")
                Dim Etiqueta = V.EspectroSeleccionado.Etiquetas.Cast(Of ClsEtiqueta)().Single()
                ' The label keeps the cursor frequency (100 Hz) and the name typed in TB_Nombre.
                Assert.Equal({"Desbalanceo", "100"}, {Etiqueta.Texto, Etiqueta.Frecuencia.ToString()})
                Assert.True(V.CursorPrincipalVisible)
                Assert.Equal({50.0F, 400.0F}, {V.MinFrec, V.MaxFrec})
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportarCsvJpgEImprimir()
        Dim M As New Maquinaria("Prensa")
        Dim Csv As String = Path.Combine(Directory.GetCurrentDirectory(), "espectro.csv")
        Dim Vista As PreviewPrintController = Nothing
        Dim F As FormAnlEspectral = Nothing
        Dim Pan As New Pantalla(
            ElegirArchivo(Csv),
            Responder(DialogResult.OK),
            Sub(D)
                ' F is captured by the lambda and is only set inside Correr, so this handler must
                ' run after Abrir.
                Vista = VistaPrevia(Parte(Of PrintDocument)(F, "Pd"))
                D.DialogResult = DialogResult.OK
            End Sub)
        Pan.Correr(
            Sub()
                F = Abrir(M.Espectro1)
                Menu(F, "MI_Exportar")
                Invocar(F, "MI_Esp_GenerarJpg_Click", Nothing, EventArgs.Empty)
                Menu(F, "MI_Imprimir")
            End Sub)
        Dim Filas = File.ReadAllLines(Csv)
        ' 402 rows are the header plus one row per line of the 401.
        Assert.Equal(402, Filas.Length)
        Assert.StartsWith("Frecuencia [Hz]", Filas(0))
        Dim Linea = Filas(33).Split(Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator(0))
        Assert.Equal({100.0, 4.0}, {Double.Parse(Linea(0)), Double.Parse(Linea(1))})
        ' The file name carries the machine, the point, the ESP kind and the date of the last
        ' spectrum, which is the one shown on opening.
        Dim Jpg = Directory.GetFiles(Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG"), "Prensa@Lado libre@*@ESP@20240310@*.jpg")
        Using Archivo = File.OpenRead(Jpg.Single()), Imagen = Image.FromStream(Archivo)
            ' The picture must be 600 by 400 pixels.
            Assert.Equal(New Size(600, 400), Imagen.Size)
        End Using
        Assert.True(Vista.GetPreviewPageInfo().Length > 0)
    End Sub

    <Fact>
    Public Sub TerciosDeOctava_DelEspectroSeleccionado()
        Dim M As New Maquinaria("Extractor")
        Dim Pan As New Pantalla()
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.Espectro1)
                ' The first spectrum is selected, so its value of 2 at 100 Hz is the one analysed.
                Menu(F, "MI_NavPrimerEsp")
                Menu(F, "MI_TerciosDeOctava")
                Dim T = CType(F.OwnedForms.Single(), FormTerciosdeOctavas)
                Dim Bandas = TdoTests.Bandas(T)
                ' 2 mm/s at 100 Hz, in the band centred on 101.6 Hz (2^(20/3)); stored spectra are scaled by 1.3856415.
                Dim Llena = Bandas.Single(Function(B) B.Value > 0)
                ' 2 / 1.3856415 is about 1.4434, rounded to four places on both sides.
                Assert.Equal({101.6, Math.Round(2 / 1.3856415, 4)}, {Llena.Key, Math.Round(Llena.Value, 4)})
                ' Bands up to 1250 Hz: the last one ends below it.
                Assert.True(Bandas.Keys.Last() < 1250 / Math.Pow(2, 1 / 6.0))
                ' The first four header texts are machine, point, variable and the spectrum's
                ' date, as text in the current culture.
                Assert.Equal({"Extractor", "Lado libre", "Velocidad", M.Fechas(0).ToString}, Enumerable.Range(0, 4).Select(Function(I) T.HeaderText(I)).ToArray())
            End Sub)
    End Sub

End Class
