Imports System.Drawing.Printing
Imports Dalnolix.Visualizadores

''' <summary>The signal analyzer, opened on a waveform analysis as the main window opens it.</summary>
<Collection("Planta")>
Public Class SenialesTests

    Private Shared Function Abrir(Anl As Analisis) As FormAnlSeniales
        Dim F As New FormAnlSeniales(Anl, False)
        F.Show()
        Esperar()
        Return F
    End Function

    Private Shared Function Actual(F As Form) As FormaDeOnda
        Return Parte(Of FormaDeOnda)(F, "CurrentFdo")
    End Function

    Private Shared Function Espectro(F As Form) As ClsEspectro
        Return Parte(Of Espectral)(F, "VisEspectral").EspectroSeleccionado
    End Function

    ''' <summary>The largest line of the spectrum on show and its frequency.</summary>
    Private Shared Function Pico(F As Form) As Single()
        Dim E = Espectro(F)
        Dim i = Array.IndexOf(E.Lineas, E.Lineas.Max())
        Return {i * E.Fmax / (E.Lineas.Length - 1), E.Lineas(i)}
    End Function

    <Fact>
    Public Sub FFT_ConPromedios_YNavegar()
        Dim M As New Maquinaria("Reductor")
        Dim Pan As New Pantalla(
            Sub(D)
                Parte(Of MonthCalendar)(D, "MC_Fecha").SetDate(M.Fechas(0).AddDays(2))
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub,
            Sub(D)
                Parte(Of MonthCalendar)(D, "MC_Fecha").SetDate(M.Fechas(1).AddDays(-2))
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub)
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.FormaDeOnda1)
                ' Both graphs at the size it opens with, and at another.
                EspectralTests.AmbosPaneles(F, "P_FormaDeOnda", "P_Espectro")
                F.ClientSize = New Size(900, 500)
                EspectralTests.AmbosPaneles(F, "P_FormaDeOnda", "P_Espectro")
                ' The last waveform, 6 g peak at 160 Hz: 4.24 g RMS in the spectrum, 801 lines up to 1000 Hz
                ' (a window of 2047 samples padded to 2048).
                Assert.Equal(M.Fechas(1), Actual(F).Fecha)
                Assert.Equal({801, 1000}, {Espectro(F).Lineas.Length, CInt(Espectro(F).Fmax)})
                Assert.Equal(160.0F, Pico(F)(0))
                Assert.Equal(6 / Math.Sqrt(2), Pico(F)(1), 2)
                Assert.Equal(Math.Sqrt(1.5 * 2048 / 2047), Espectro(F).Constante, 3)
                ' Zoom más lowers the spectrum's vertical maximum, zoom menos raises it back.
                Dim Vis = Parte(Of Espectral)(F, "VisEspectral"), Tope = Vis.MaxVariable
                Menu(F, "MI_ZoomMasEsp")
                Assert.True(Vis.MaxVariable < Tope)
                Menu(F, "MI_ZoomMenosEsp")
                Assert.Equal(Tope, Vis.MaxVariable)
                ' Five averaged windows of 1137 samples, padded to 2048: the same peak, another window factor.
                Menu(F, "MI_Pro5")
                Assert.Equal(6 / Math.Sqrt(2), Pico(F)(1), 2)
                Assert.Equal(Math.Sqrt(1.5 * 2048 / 1137), Espectro(F).Constante, 3)
                ' The selected part of the waveform only: its 512 samples padded to 1024 give 401 lines.
                Menu(F, "MI_Pro1")
                Menu(F, "MI_SelectorFDO")
                ' Dragged to the first 0.2 s, as the waveform reports a dragged selector.
                Parte(Of FormasDeOnda)(F, "VisFdo").SetearPosicionSelector(0, 0.2)
                Invocar(F, "VisFdo_OnSelectorMoved")
                Assert.Equal(401, Espectro(F).Lineas.Length)
                Menu(F, "MI_Nav_Primera")
                Assert.Equal(M.Fechas(0), Actual(F).Fecha)
                Assert.Equal(3 / Math.Sqrt(2), Pico(F)(1), 2)
                Menu(F, "MI_Nav_Sig")
                Assert.Equal(M.Fechas(1), Actual(F).Fecha)
                ' By date: the nearest one, before or after.
                Menu(F, "MI_Nav_Fecha")
                Assert.Equal(M.Fechas(0), Actual(F).Fecha)
                Menu(F, "MI_Nav_Fecha")
                Assert.Equal(M.Fechas(1), Actual(F).Fecha)
                ' The next point with an acceleration waveform.
                Menu(F, "MI_Nav_SigPunto")
                Assert.Equal(M.Punto2.IdPunto, Actual(F).Punto)
                Assert.Equal(12 / Math.Sqrt(2), Pico(F)(1), 1)
                Menu(F, "MI_Nav_AnteriorPunto")
                Assert.Equal(M.Punto1.IdPunto, Actual(F).Punto)
            End Sub)
    End Sub

    <Fact>
    Public Sub RpmSonidoYTerciosDeOctava()
        Dim M As New Maquinaria("Tornillo")
        Dim Pan As New Pantalla(
            Sub(D)
                Parte(Of NumericUpDown)(D, "NB_Valor").Value = 2950
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub)
        Pan.Correr(
            Sub()
                Dim F = Abrir(M.FormaDeOnda1)
                Menu(F, "MI_DefinirRpmMano")
                Assert.Equal(2950.0F, Espectro(F).Rpm)
                Dim Fdo = Parte(Of FormasDeOnda)(F, "VisFdo")
                Menu(F, "MI_Sonido")
                Assert.True(Fdo.GenerandoSonido)
                Menu(F, "MI_Sonido")
                Assert.False(Fdo.GenerandoSonido)
                Menu(F, "MI_TerciosOctavas")
                Dim Bandas = TdoTests.Bandas(CType(F.OwnedForms.Single(), FormTerciosdeOctavas))
                ' The 160 Hz line falls in the band centred on 161.3 Hz (2^(22/3)), with the whole signal.
                Dim Llena = Bandas.First(Function(B) B.Value = Bandas.Values.Max())
                Assert.Equal(161.3, Llena.Key)
                Assert.Equal(6 / Math.Sqrt(2), Llena.Value, 1)
                Assert.True(Bandas.Values.Sum() - Llena.Value < 0.05)
            End Sub)
        Assert.Equal(2950.0F, FormaDeOndaService.GetLastFormaDeOnda(M.Punto1.IdPunto, Enu.Variable.Aceleracion).Rpm)
        Assert.Equal(2950.0F, CType(PuntoService.GetPunto(M.Punto1.IdPunto), PuntoDeVibracion).Rpm)
    End Sub

    <Fact>
    Public Sub ExportarCsvJpgEImprimir()
        Dim M As New Maquinaria("Horno")
        Dim Csv As String = Path.Combine(Directory.GetCurrentDirectory(), "forma.csv")
        Dim Vista As PreviewPrintController = Nothing
        Dim F As FormAnlSeniales = Nothing
        Dim Pan As New Pantalla(
            ElegirArchivo(Csv),
            Responder(DialogResult.OK),
            Sub(D)
                Vista = VistaPrevia(Parte(Of PrintDocument)(F, "Pd"))
                D.DialogResult = DialogResult.OK
            End Sub)
        Pan.Correr(
            Sub()
                F = Abrir(M.FormaDeOnda1)
                Menu(F, "MI_ExportarFDO")
                ' The picture of the waveform, as its context menu makes it.
                Dim Contextual = Parte(Of ContextMenu)(F, "CM_Visualizador")
                Contextual.GetType().GetField("src_control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Contextual, Parte(Of Control)(F, "VisFdo"))
                Parte(Of MenuItem)(F, "MI_CM_GenerarJPG").PerformClick()
                Menu(F, "MI_Imprimir")
            End Sub)
        Dim Filas = File.ReadAllLines(Csv)
        Assert.Equal(2049, Filas.Length)
        Dim Separador = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator(0)
        ' A quarter period in: 1/640 s, the crest of the 6 g sine.
        Dim Cresta = Filas(5).Split(Separador)
        Assert.Equal({0.00156, 6.0}, {Math.Round(Double.Parse(Cresta(0)), 5), Math.Round(Double.Parse(Cresta(1)), 3)})
        Dim Jpg = Directory.GetFiles(Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG"), "Horno@Lado libre@*@FDO@20240210@*.jpg")
        Using Archivo = File.OpenRead(Jpg.Single()), Imagen = Image.FromStream(Archivo)
            Assert.Equal(New Size(600, 400), Imagen.Size)
        End Using
        Assert.True(Vista.GetPreviewPageInfo().Length > 0)
    End Sub

End Class
