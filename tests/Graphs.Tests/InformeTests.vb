Imports System.IO
Imports Dalnolix.ImpresiondeDocumentos

''' <summary>
''' Reports (011): a document of regions under the program's header, printed page by page as the
''' callers' PrintPage handlers print it, and the header dialog of 013's menu. Mono's PrintDocument
''' needs an installed printer even to preview, so pages are printed here onto bitmaps.
''' </summary>
Public Class InformeTests

    Private Shared ReadOnly Margenes As New Rectangle(50, 50, 750, 1000)

    ''' <summary>Prints every page of Doc, each onto its own 850 x 1100 page.</summary>
    Private Shared Function Imprimir(ByVal Doc As Documento, ByVal Pies As List(Of String)) As List(Of Bitmap)
        Dim Paginas As New List(Of Bitmap)
        Dim Mas As Boolean = True
        Do While Mas And Paginas.Count < 20
            Paginas.Add(Dibujar(850, 1100, Sub(G) Mas = Doc.ImprimirProximaPagina(G, Margenes)))
            Pies.Add(Doc.Pie.TextoDerecho)
        Loop
        Return Paginas
    End Function

    Private Shared Function Lista(ByVal Filas As Integer) As RegionLista
        Dim L As New RegionLista With {.Titulo = "Puntos", .DejarEspacio = True}
        L.Columnas.Add("Punto", 1)
        L.Columnas.Add("Valor", 2)
        For i = 1 To Filas
            Dim F As New RegionLista.PrintItem
            F.SubItems.Add("P" & i)
            F.SubItems.Add((i * 0.5).ToString())
            L.PrintItems.Add(F)
        Next
        Return L
    End Function

    <Fact>
    Public Sub InformeDeTextoTablaListaImagenYGrafico_PaginaPorPaginaConEncabezadoYPie()
        Dim Doc As New Documento
        Doc.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "Informe de la máquina")
        Doc.Pie.TextoIzquierdo = "15/03/2024"
        Doc.Regiones.Add(New RegionTexto With {.Texto = "MAQUINA:   Bomba 3", .DejarEspacio = True, .DibujarMarco = True, .Fuente = New Font("Arial", 10, FontStyle.Bold)})
        Dim Tabla As New RegionTabla With {.CantidadColumnas = 2, .DejarEspacio = True}
        Tabla.Celdas.Add(New RegionTabla.Celda("PUNTO", 1, 1, 1, 1))
        Tabla.Celdas.Add(New RegionTabla.Celda("ALARMA", 1, 1, 2, 1))
        Tabla.Celdas.Add(New RegionTabla.Celda("1H", 2, 1, 1, 1))
        Tabla.Celdas.Add(New RegionTabla.Celda("4.5", 2, 1, 2, 1))
        Doc.Regiones.Add(Tabla)
        Dim Foto As New Bitmap(200, 100)
        Using G = Graphics.FromImage(Foto) : G.Clear(Color.Magenta) : End Using
        Doc.Regiones.Add(New RegionImagen With {.Imagen = Foto, .DejarEspacio = True, .AltoMaximo = 100})
        Doc.Regiones.Add(New RegionSaltoDePagina)
        ' A spectrum curve on a graph region, as 019 prints the last spectra of a point.
        Dim Grafico As New RegionGrafico With {.DejarEspacio = True}
        Grafico.EjeX.Min = 0 : Grafico.EjeX.Max = 1000
        Grafico.EjeY.Min = 0 : Grafico.EjeY.Max = 5
        Grafico.Curvas.Add(New RegionGrafico.ClsCurva({New PointF(0, 0.1F), New PointF(250, 4), New PointF(500, 0.1F), New PointF(1000, 2)}, Color.Blue, Drawing2D.DashStyle.Solid))
        Doc.Regiones.Add(Grafico)
        ' A list too long for what is left of the second page goes on a third.
        Doc.Regiones.Add(Lista(55))

        Dim Pies As New List(Of String)
        Dim Paginas = Imprimir(Doc, Pies)
        For i = 0 To Paginas.Count - 1
            Paginas(i).Save(Path.Combine(Path.GetTempPath(), "informe-pagina-" & (i + 1) & ".png"))
        Next
        Assert.Equal({"Página 1 de 3", "Página 2 de 3", "Página 3 de 3"}, Pies)
        Dim Cabecera As New Rectangle(50, 50, 750, 40), Pie As New Rectangle(50, 1038, 750, 12)
        For Each P In Paginas
            Assert.True(Tinta(P, Cabecera) > 100)
            Assert.True(Tinta(P, Pie) > 20)
        Next
        ' Image on the first page only, curve on the second, list on the third.
        Assert.InRange(Contar(Paginas(0), Color.Magenta), 19000, 20000)
        Assert.Equal(0, Contar(Paginas(1), Color.Magenta) + Contar(Paginas(2), Color.Magenta))
        Assert.True(Contar(Paginas(1), AddressOf Azulado) > 100)
        Assert.Equal(0, Contar(Paginas(2), AddressOf Azulado))
        Assert.True(Tinta(Paginas(2), New Rectangle(50, 120, 750, 200)) > 1000)

        ' The same document prints again from its first page.
        Pies.Clear()
        Assert.Equal(3, Imprimir(Doc, Pies).Count)
        Assert.Equal("Página 1 de 3", Pies(0))
    End Sub

    <Fact>
    Public Sub TextoConDosEspaciosDondeSeCortaLaLinea_SeImprimeUnaPalabraPorLinea()
        ' Notes on a page too narrow for a single word: each word goes on a line of its own, also
        ' where the words are typed two spaces apart.
        Dim Doc As New Documento
        Doc.Encabezado = EncabezadoService.GetEncabezadoDalnolix()
        Dim Simple As New RegionTexto With {.Texto = "Rodamiento dañado", .DibujarMarco = False}
        Dim Doble As New RegionTexto With {.Texto = "Rodamiento  dañado", .DibujarMarco = False}
        Doc.Regiones.Add(Simple)
        Doc.Regiones.Add(Doble)
        Dim Pagina = Dibujar(850, 1100, Sub(G) Doc.ImprimirProximaPagina(G, New Rectangle(50, 50, 40, 1000)))
        Assert.True(Doble.RegionDeImpresion.Height >= Simple.RegionDeImpresion.Height)
        Assert.True(Tinta(Pagina, Rectangle.Round(Doble.RegionDeImpresion)) >= Tinta(Pagina, Rectangle.Round(Simple.RegionDeImpresion)) / 2)
    End Sub

    <Fact>
    Public Sub GraficoAngostoSinLugarParaLosValoresDeX_ConservaLosValoresDelEjeY()
        ' X values too long for the narrow X axis are left out; the Y axis still shows its values.
        Dim Grafico As New RegionGrafico With {.Pagina = 1, .RegionDeImpresion = New RectangleF(50, 50, 90, 120)}
        Grafico.EjeX.Min = 123456.8 : Grafico.EjeX.Max = 987654.3
        Grafico.EjeY.Min = 0 : Grafico.EjeY.Max = 5
        Dim Angosto = Dibujar(300, 300, Sub(G) Grafico.Imprimir(G, 1))
        Grafico.EjeX.Min = 0 : Grafico.EjeX.Max = 2
        Dim Ancho = Dibujar(300, 300, Sub(G) Grafico.Imprimir(G, 1))
        ' The Y values stand between the frame and the plot.
        Dim EjeY As New Rectangle(52, 52, 20, 116)
        Assert.True(Tinta(Ancho, EjeY) > 20)
        Assert.Equal(Tinta(Ancho, EjeY), Tinta(Angosto, EjeY))
    End Sub

    Private Shared Function Campos(ByVal F As Form) As String()
        Return {"TB_Empresa", "TB_Linea1", "TB_Linea2", "TB_Linea3", "TB_Linea4", "TB_Linea5", "TB_Linea6"}.Select(Function(n) Buscar(Of TextBox)(F, n).Text).ToArray()
    End Function

    <Fact>
    Public Sub DialogoDeEncabezado_GuardaEmpresaLineasYLogoYLosRelee()
        Dim Programa = "Prueba" & Guid.NewGuid().ToString("N")
        Dim Archivo = Path.Combine(Application.StartupPath, Programa & ".hdr")
        Try
            Dim Leidos As String() = Nothing, Logo As Image = Nothing
            ' With no file the defaults are shown; they are replaced and accepted.
            AlAbrirse("FormConfigurar", Sub(F)
                                            Leidos = Campos(F)
                                            Logo = Buscar(Of PictureBox)(F, "PB_Logo").Image
                                            Dim Textos = {"Talleres Norte", "Ruta 9 km 4", "www.norte.example", "Tel 555-0101", "Planta 2", "", "Mantenimiento"}
                                            For i = 0 To 6
                                                Buscar(Of TextBox)(F, {"TB_Empresa", "TB_Linea1", "TB_Linea2", "TB_Linea3", "TB_Linea4", "TB_Linea5", "TB_Linea6"}(i)).Text = Textos(i)
                                            Next
                                            Buscar(Of Button)(F, "B_Aceptar").PerformClick()
                                        End Sub)
            Assert.Equal(DialogResult.OK, EncabezadoService.MostrarFormConfigurar(Programa))
            Assert.Equal({"Nombre de la empresa", "Dirección", "Página web", "Teléfono", "", "", ""}, Leidos)
            Assert.Equal(New Size(32, 32), Logo.Size)
            Assert.True(File.Exists(Archivo), Archivo)

            ' Opened again it shows what was saved; the logo is taken out and that is saved too.
            AlAbrirse("FormConfigurar", Sub(F)
                                            Leidos = Campos(F)
                                            Logo = Buscar(Of PictureBox)(F, "PB_Logo").Image
                                            Buscar(Of PictureBox)(F, "PB_Logo").ContextMenu.MenuItems(1).PerformClick()
                                            Buscar(Of Button)(F, "B_Aceptar").PerformClick()
                                        End Sub)
            Assert.Equal(DialogResult.OK, EncabezadoService.MostrarFormConfigurar(Programa))
            Assert.Equal({"Talleres Norte", "Ruta 9 km 4", "www.norte.example", "Tel 555-0101", "Planta 2", "", "Mantenimiento"}, Leidos)
            Assert.Equal(New Size(32, 32), Logo.Size)

            ' Without a company the dialog asks whether to keep editing: Yes keeps it open with what
            ' was typed, No closes it unsaved.
            Dim Preguntas As New List(Of String), Cerrado As Boolean, Tecleado As String = Nothing
            AlAbrirse("FormConfigurar", Sub(F)
                                            AddHandler F.FormClosing, Sub() Cerrado = True
                                            Leidos = Campos(F)
                                            Logo = Buscar(Of PictureBox)(F, "PB_Logo").Image
                                            Buscar(Of TextBox)(F, "TB_Empresa").Text = "   "
                                            Buscar(Of TextBox)(F, "TB_Linea1").Text = "Ruta 9 km 5"
                                            Responder(DialogResult.Yes, Preguntas)
                                            Buscar(Of Button)(F, "B_Aceptar").PerformClick()
                                            If Not Cerrado Then Tecleado = Buscar(Of TextBox)(F, "TB_Linea1").Text
                                            Responder(DialogResult.No, Preguntas)
                                            Buscar(Of Button)(F, "B_Aceptar").PerformClick()
                                        End Sub)
            Assert.Equal(DialogResult.Cancel, EncabezadoService.MostrarFormConfigurar(Programa))
            Assert.Equal("Ruta 9 km 5", Tecleado)
            Assert.Null(Logo)
            Assert.Equal("Talleres Norte", Leidos(0))
            Assert.Equal(2, Preguntas.Count)
            Assert.StartsWith("Falta completar el campo:", Preguntas(0))

            ' The header printed for this program carries the saved company block.
            Dim Doc As New Documento
            Doc.Encabezado = EncabezadoService.GetEncabezado(Programa, "")
            Dim Guardado = Dibujar(850, 1100, Sub(G) Doc.ImprimirProximaPagina(G, Margenes))
            Doc.Encabezado = EncabezadoService.GetEncabezadoDalnolix()
            Dim PorDefecto = Dibujar(850, 1100, Sub(G) Doc.ImprimirProximaPagina(G, Margenes))
            Guardado.Save(Path.Combine(Path.GetTempPath(), "encabezado-guardado.png"))
            ' The company and five lines make the header taller than the default company and three
            ' lines: its bottom rule is lower on the page.
            Dim Raya = Function(B As Bitmap) Enumerable.Range(50, 150).First(Function(Y) Tinta(B, New Rectangle(50, Y, 750, 1)) > 600)
            Assert.True(Raya(Guardado) > Raya(PorDefecto) + 15, Raya(Guardado) & " " & Raya(PorDefecto))
        Finally
            File.Delete(Archivo)
        End Try
    End Sub

End Class
