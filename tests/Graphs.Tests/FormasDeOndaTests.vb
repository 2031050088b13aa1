Imports Dalnolix.Visualizadores
Imports Dalnolix.ImpresiondeDocumentos

''' <summary>
''' The analyzers' waveform (033 FormasDeOnda) with its toolbar, joined to a spectrum by
''' InterfaseFdoEspectro as in 018's signal analyzer.
''' </summary>
Public Class FormasDeOndaTests
    Implements IDisposable

    Private ReadOnly V As New FormasDeOnda
    Private ReadOnly Esp As New Espectral
    Private ReadOnly BarraFdo As New ToolBarFdo
    Private ReadOnly BarraEsp As New ToolBarEspectral
    Private ReadOnly Interfase As InterfaseFdoEspectro
    Private ReadOnly Ventana As Form

    Public Sub New()
        Dim P As New Panel
        ' The spectrum is docked at the bottom, 200 px high, and the waveform toolbar at the top;
        ' the waveform fills the rest.
        Esp.Dock = DockStyle.Bottom : Esp.Height = 200
        BarraFdo.Dock = DockStyle.Top
        P.Controls.Add(V) : P.Controls.Add(BarraFdo) : P.Controls.Add(Esp)
        Ventana = Mostrar(P, 800, 600)
        V.Dock = DockStyle.Fill
        ' BarraEsp is never put on the panel; only BarraFdo is on screen.
        Interfase = New InterfaseFdoEspectro(Esp, V, BarraEsp, BarraFdo)
        ' One second of a 5 Hz sine of amplitude 2, sampled every millisecond.
        Dim M(999) As Single
        ' Sample i is 2·sin(2π·5·i·0.001), so a period is 200 samples and the crests fall at 0.05,
        ' 0.25 and 0.45 s.
        For i = 0 To 999 : M(i) = CSng(2 * Math.Sin(2 * Math.PI * 5 * i * 0.001)) : Next
        V.FormaDeOnda = New ClsFdo(M, "mm/s", "Velocidad", 0.001F) With {.Nombre = "1H", .DigitosSignificativos = 2}
        ' Autoscaling gives 0..0.999 s (the last sample is at 999 ms) and -5..5 for an amplitude
        ' of 2.
        Pulsar(BarraFdo.Boton_AutoEscalar)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Sound is stopped before the window closes, so a test that started it leaves nothing
        ' playing.
        V.StopSonido()
        Ventana.Close()
    End Sub

    Private Function Tabla(ByVal Titulo As String, ByVal Cantidad As Integer) As String()
        ' The same cell slicing as the spectrum tests, applied to the waveform's copied tables.
        V.CopiarTablas()
        Dim C = Celdas(RtfDelPortapapeles())
        Dim i = C.FindIndex(Function(s) s.StartsWith(Titulo))
        Assert.True(i >= 0, "No table " & Titulo & " in " & String.Join("|", C))
        Return C.Skip(i).Take(Cantidad).ToArray()
    End Function

    <Fact>
    Public Sub CursoresYSelector_LeenLaSenialYSuRms()
        Assert.Equal(New Single() {0, -5, 5}, {V.MinX, V.MinY, V.MaxY})
        Assert.Equal(0.999F, V.MaxX, 3)

        ' Two crests 0.2 s apart: the difference reads as 5 Hz.
        Pulsar(BarraFdo.Boton_CursorPrincipal)
        Assert.True(BarraFdo.Boton_CursorPrincipal.Pushed)
        V.CursorPrincipal = 0.05F
        Pulsar(BarraFdo.Boton_CursorSecundario)
        Assert.True(BarraFdo.Boton_CursorSecundario.Pushed)
        V.CursorSecundario = 0.25F
        ' Both cursors read the crest value 2; their difference is -0.2 s, and 1/0.2 gives 5 Hz.
        Assert.Equal({"CURSORES", "", "T - seg.", "Valor", "Ppal.", "0.05", "2", "Sec.", "0.25", "2", "Dif.", "-0.2", "0", "Frec.", "5 Hz"}, Tabla("CURSORES", 15))

        Pulsar(BarraFdo.Boton_CursorPeriodico)
        V.CursorPeriodico = 0.15F
        V.PeriodoCursorPeriodico = 0.2F
        ' 0.15 s is a trough, so it reads -2; a period of 0.2 s reads 5 Hz. Skip(1) drops the
        ' table's title.
        Assert.Equal({"Valor", "Frec.", "-2", "5 Hz"}, Tabla("C. PERI", 5).Skip(1))

        ' The selector over whole periods gives the sine's RMS, 2 / sqrt(2).
        Pulsar(BarraFdo.Boton_Selector)
        Assert.True(BarraFdo.Boton_ZoomSelector.Enabled)
        ' 0.2..0.6 s spans exactly two periods.
        V.SetearPosicionSelector(0.2F, 0.6F)
        Assert.Equal({"RMS SELECTOR = 1.41", "Tmin", "0.2 seg.", "Tmax", "0.6 seg."}, Tabla("RMS SELECTOR", 5))
        Pulsar(BarraFdo.Boton_ZoomSelector)
        Assert.Equal(New Single() {0.2F, 0.6F}, {V.MinX, V.MaxX})

        ' Zooming the amplitude in and out and autoscaling again.
        Pulsar(BarraFdo.Boton_ZoomMas)
        Assert.Equal(New Single() {-2, 2}, {V.MinY, V.MaxY})
        Pulsar(BarraFdo.Boton_ZoomMenos)
        Assert.Equal(New Single() {-10, 10}, {V.MinY, V.MaxY})
        Pulsar(BarraFdo.Boton_AutoEscalar)
        Assert.Equal(New Single() {0, -5, 5}, {V.MinX, V.MinY, V.MaxY})
        Assert.Equal(0.999F, V.MaxX, 3)
    End Sub

    <Fact>
    Public Sub ElSelectorArrastradoAvisaAlAnalizador()
        Dim Avisos As Integer
        AddHandler Interfase.OnVisibilidadSelectorFdoChanges, Sub() Avisos += 1
        Pulsar(BarraFdo.Boton_Selector)
        ' Showing the selector raises the visibility event once.
        Assert.Equal(1, Avisos)
        Dim Y = V.Height \ 2
        ' The selector covers the first quarter; grabbed inside and dragged right.
        Dim X0 = CInt(V.Width * 0.15)
        Presionar(V, X0, Y) : Mover(V, X0 + 100, Y) : Soltar(V, X0 + 100, Y)
        Assert.True(Avisos > 1)
        Assert.True(V.SelectorInicio > 0)
        Assert.Equal(0.25F, V.SelectorFin - V.SelectorInicio, 2)
    End Sub

    <Fact>
    Public Sub Escuchar_SuenaYSeDetiene()
        ' Image index 8 is the button's idle image, and 9 the one shown while sounding.
        Assert.Equal(8, BarraFdo.Boton_Escuchar.ImageIndex)
        Pulsar(BarraFdo.Boton_Escuchar)
        Assert.True(V.GenerandoSonido)
        Assert.Equal(9, BarraFdo.Boton_Escuchar.ImageIndex)
        Pulsar(BarraFdo.Boton_Escuchar)
        Assert.False(V.GenerandoSonido)
        Assert.Equal(8, BarraFdo.Boton_Escuchar.ImageIndex)
    End Sub

    <Fact>
    Public Sub Escuchar_OtraVezTrasDetenerse()
        Pulsar(BarraFdo.Boton_Escuchar)
        Pulsar(BarraFdo.Boton_Escuchar)
        Pulsar(BarraFdo.Boton_Escuchar)
        ' A third press starts the sound again after a stop.
        Assert.True(V.GenerandoSonido)
        Pulsar(BarraFdo.Boton_Escuchar)
        Assert.False(V.GenerandoSonido)
    End Sub

    <Fact>
    Public Sub CursorPeriodico_EnUnaVistaQueNoEmpiezaEnCero()
        ' A view from 0.8 to 0.9 s, which does not start at zero.
        V.MinX = 0.8F : V.MaxX = 0.9F
        Pulsar(BarraFdo.Boton_CursorPeriodico)
        ' Both the periodic cursor and the point one period after it must land inside the view.
        Assert.InRange(V.CursorPeriodico, 0.8F, 0.9F)
        Assert.InRange(V.CursorPeriodico + V.PeriodoCursorPeriodico, 0.8F, 0.9F)
    End Sub

    <Fact>
    Public Sub Rms_SinMuestrasOEntreDosMuestras_SeMuestraUnGuion()
        Dim Vacia As New ClsFdo(New Single() {}, "mm/s", "Velocidad", 0.001F) With {.DigitosSignificativos = 2}
        Assert.Equal("-", Vacia.GetStrRmsTotal())
        ' From 10.2 to 10.8 ms lies no sample of one every millisecond.
        Assert.Equal("-", V.FormaDeOnda.GetStrRms(0.0102F, 0.0108F))
    End Sub

    <Fact>
    Public Sub CopiarTablas_LaRutaDelArchivoSePegaTalCual()
        ' Braces and backslashes are special in RTF, so the RichTextBox round trip must return the
        ' path unchanged.
        V.FormaDeOnda = New ClsFdo(V.FormaDeOnda.Muestras, "mm/s", "Velocidad", 0.001F) With {.Nombre = "1H", .Path = "C:\Medidas\Bomba {1}\tendencia.fdo"}
        V.CopiarTablas()
        Using Caja As New RichTextBox With {.Rtf = RtfDelPortapapeles()}
            Assert.Contains("C:\Medidas\Bomba {1}\tendencia.fdo", Caja.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ImpresaEnUnaRegionDeInforme()
        Dim Doc As New Documento
        Doc.Encabezado = EncabezadoService.GetEncabezado("Prueba", "Forma de onda")
        Doc.Regiones.Add(V.GetRegionImpresion())
        Dim Pagina = Dibujar(850, 1100, Sub(G) Assert.False(Doc.ImprimirProximaPagina(G, New Rectangle(50, 50, 750, 1000))))
        Pagina.Save(IO.Path.Combine(IO.Path.GetTempPath(), "forma-de-onda-impresa.png"))
        ' At least 2000 inked pixels below the header, and none from y = 750 to 1030.
        Assert.True(Tinta(Pagina, New Rectangle(50, 120, 750, 300)) > 2000)
        Assert.Equal(0, Tinta(Pagina, New Rectangle(50, 750, 750, 280)))
    End Sub

End Class
