Imports Dalnolix.ImpresiondeDocumentos
Imports System.Drawing.Drawing2D
Partial Public Class Espectral
    Inherits Dalnolix.Previsualizadores.GraficadorBase

    ''' <summary>
    ''' The right-click delegates receive the click point in control coordinates. The two label
    ''' variants also receive the ClsEtiqueta that was hit.
    ''' </summary>
    Public Delegate Sub OnClickDerechoEventHandler(ByVal Pos As PointF)
    Public Delegate Sub OnClickDerechoSobreEtiquetaEventHandler(ByVal Etiqueta As ClsEtiqueta, ByVal Pos As PointF)
    Public Delegate Sub OnClickDerechoSobreFrecuenciaCaracteristicaEventHandler(ByVal Fc As ClsEtiqueta, ByVal Pos As PointF)
    ''' <summary>
    ''' The change and move delegates carry no arguments, so handlers must read the new state back
    ''' from the viewer.
    ''' </summary>
    Friend Delegate Sub OnEspectroSeleccionadoChangesEventHandler()
    Public Delegate Sub OnEtiquetasEspSeleccionadoChangesEventHandler()
    Public Delegate Sub OnFrecCarEspSeleccionadoChangesEventHandler()
    Public Delegate Sub OnFrecuenciaCursorPrincipalChangesEventHandler()
    Public Delegate Sub OnMascarasEspSeleccionadoChangesEventHandler()
    Public Delegate Sub OnRPMdeEspSeleccionadoChangesEventHandler()
    Friend Delegate Sub OnSelectorMovedEventHandler()
    Friend Delegate Sub OnSettingToolConfigEventHandler()

    ''' <summary>
    ''' Selects how levels map to height. In logarithmic scale the harmonic, peak, band and cursor
    ''' tables head their level column with dB instead of the spectrum unit.
    ''' </summary>
    Public Enum EnumEscala
        Lineal = 0
        Logaritmica = 1
    End Enum

    ''' <summary>
    ''' Where tables convert units, CPM is always the Hz value times 60.
    ''' </summary>
    Public Enum EnumUnidad
        Hz = 0
        CPM = 1
    End Enum

    Private Enum TipoDeCruce
        Cruz = 0
        Circulo = 1
        Cuadrado = 2
        Triangulo = 3
    End Enum

    Partial Private Class RegEsp
        Implements I_Region

        ''' <summary>
        ''' Prints the spectrum graph at the top of RegionDeImpresion, then the harmonic, peak and
        ''' band tables in one row below it, then the characteristic-frequency and label tables in a
        ''' further row. It prints only when asked for its own page.
        ''' </summary>
        Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements ImpresiondeDocumentos.I_Region.Imprimir
            If Pagina <> Me.Pagina Then Exit Sub
            G.Clip = New Region(Me.RegionDeImpresion)
            ' This first layout pass only measures how much height the tables need. The rectangles
            ' built here are not used for printing.
            Dim x As Single = 0, y As Single = 20
            Dim w As Single = VisEsp.TablaArm.Rec.Width
            Dim WC As Single
            Dim RArm As New RectangleF(x, y, w, VisEsp.TablaArm.Rec.Height)
            Dim RPicos As New RectangleF(RArm.Right, 20, VisEsp.TablaPicos.Rec.Width, VisEsp.TablaPicos.Rec.Height)
            Dim RBandas As New RectangleF(RPicos.Right, 20, VisEsp.TablaBandas.Rec.Width, VisEsp.TablaBandas.Rec.Height)

            Dim AltoTablasPrimeraColumna As Single = Math.Max(RBandas.Bottom, Math.Max(RArm.Bottom, RPicos.Bottom)) + 20
            Dim RFc As New RectangleF(0, AltoTablasPrimeraColumna, VisEsp.TablaFc.Rec.Width, VisEsp.TablaFc.Rec.Height)
            Dim REt As New RectangleF(0, AltoTablasPrimeraColumna, VisEsp.TablaEt.Rec.Width, VisEsp.TablaEt.Rec.Height)

            ' The reserved height is the table rows plus two 20-unit gaps. For example, tables 120
            ' and 80 tall give 20 + 120 + 20 + 80 = 240.
            AltoTablasPrimeraColumna = Math.Max(RFc.Bottom, REt.Bottom)

            ' The graph keeps at least 300 units of height even when the tables would leave less.
            ' For example, a 900-tall region with 240 of tables gives 660, while a 400-tall region
            ' gives 300.
            Dim RGrafico As New RectangleF(Me.RegionDeImpresion.X, Me.RegionDeImpresion.Y, Me.RegionDeImpresion.Width, Math.Max(300.0F, Me.RegionDeImpresion.Height - AltoTablasPrimeraColumna))
            VisEsp.ImprimirGrafico(G, RGrafico, True)

            WC = VisEsp.TablaArm.Rec.Width + VisEsp.TablaPicos.Rec.Width + VisEsp.TablaBandas.Rec.Width
            Dim SepCol As Single = 0
            Dim NCol As Integer = 0
            If VisEsp.TablaArm.Rec.Width > 0 Then NCol += 1
            If VisEsp.TablaBandas.Rec.Width > 0 Then NCol += 1
            If VisEsp.TablaPicos.Rec.Width > 0 Then NCol += 1
            ' With two or more visible tables, the spare width is split into NCol + 1 equal gaps.
            ' For example, width 600 and three tables of 100 give gaps of 75, so the tables start
            ' at X + 75, X + 250 and X + 425. With one table, the gap is 0 and it sits at the left
            ' edge.
            If NCol > 1 Then SepCol = (RGrafico.Width - WC) / (NCol + 1)

            ' Each rectangle starts at the right edge of the previous one. A zero-width table adds
            ' no gap, so it takes no room in the row.
            Dim RArmArriba As New RectangleF(RGrafico.X, RGrafico.Bottom + 20, VisEsp.TablaArm.Rec.Width, VisEsp.TablaArm.Rec.Height)
            If VisEsp.TablaArm.Rec.Width > 0 Then RArmArriba.X += SepCol
            Dim RPicosArriba As New RectangleF(RArmArriba.Right, RGrafico.Bottom + 20, VisEsp.TablaPicos.Rec.Width, VisEsp.TablaPicos.Rec.Height)
            If VisEsp.TablaPicos.Rec.Width > 0 Then RPicosArriba.X += SepCol
            Dim RBandasArriba As New RectangleF(RPicosArriba.Right, RGrafico.Bottom + 20, VisEsp.TablaBandas.Rec.Width, VisEsp.TablaBandas.Rec.Height)
            If VisEsp.TablaBandas.Rec.Width > 0 Then RBandasArriba.X += SepCol

            Dim AltoTablasSegundaColumna As Single = Math.Max(RBandasArriba.Bottom, Math.Max(RArmArriba.Bottom, RPicosArriba.Bottom)) + 20
            Dim RFcAbajo As New RectangleF
            Dim RETAbajo As New RectangleF
            ' When both lower tables have width, the spare width is cut into three gaps. For
            ' example, width 600 with tables of 150 and 150 gives 100, so they start at X + 100
            ' and X + 350.
            If VisEsp.TablaEt.Rec.Width > 0 And VisEsp.TablaFc.Rec.Width > 0 Then
                Dim AnchoColumnaInferior As Single = VisEsp.TablaEt.Rec.Width + VisEsp.TablaFc.Rec.Width
                SepCol = (RGrafico.Width - AnchoColumnaInferior) / 3.0!
                RFcAbajo = New RectangleF(RGrafico.X + SepCol, AltoTablasSegundaColumna, VisEsp.TablaFc.Rec.Width, VisEsp.TablaFc.Rec.Height)
                RETAbajo = New RectangleF(RFcAbajo.Right + SepCol, AltoTablasSegundaColumna, VisEsp.TablaEt.Rec.Width, VisEsp.TablaEt.Rec.Height)
            Else
                ' With at most one lower table present, both rectangles share the left edge. An
                ' empty table has zero height and prints nothing.
                RFcAbajo = New RectangleF(RGrafico.X, AltoTablasSegundaColumna, VisEsp.TablaFc.Rec.Width, VisEsp.TablaFc.Rec.Height)
                RETAbajo = New RectangleF(RGrafico.X, AltoTablasSegundaColumna, VisEsp.TablaEt.Rec.Width, VisEsp.TablaEt.Rec.Height)
            End If

            ' Each table exits without drawing when its own Rec height is 0, so empty tables leave
            ' their slot blank.
            VisEsp.TablaBandas.Imprimir(G, RBandasArriba)
            VisEsp.TablaArm.Imprimir(G, RArmArriba)
            VisEsp.TablaPicos.Imprimir(G, RPicosArriba)
            VisEsp.TablaFc.Imprimir(G, RFcAbajo)
            VisEsp.TablaEt.Imprimir(G, RETAbajo)
        End Sub

        ''' <summary>
        ''' Imprimir compares this value with the page being printed and draws nothing on any other
        ''' page.
        ''' </summary>
        Public Property Pagina() As Integer Implements I_Region.Pagina
            Get
                Return _p
            End Get
            Set(ByVal Value As Integer)
                _p = Value
            End Set
        End Property

        ''' <summary>
        ''' Used both as the clip for all printing and as the origin and width of the graph.
        ''' </summary>
        Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
            Get
                Return _R
            End Get
            Set(ByVal Value As System.Drawing.RectangleF)
                _R = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A titled grid of text. Each Textos entry is a row, as an array of cell strings indexed by
    ''' column. AutoEscalar must run before GetTamaño, drawing or RTF export, since all of them read
    ''' the measured column widths.
    ''' </summary>
    Friend Class Tabla
        ''' <summary>
        ''' Only its height is used, as the height of the title bar drawn above the rows.
        ''' </summary>
        Private ImagenBarra As RectangleF
        ''' <summary>
        ''' Width per column, set by AutoEscalar. Hidden columns keep 0.
        ''' </summary>
        Private Anchos As Single()
        Private Tit As String
        ''' <summary>
        ''' One flag per column. Rows must have at least this many cells.
        ''' </summary>
        Private V As Boolean()
        Private T As ArrayList
        Private F As Font
        ''' <summary>
        ''' One colour per row, indexed by row number, so it needs at least as many entries as
        ''' Textos has rows.
        ''' </summary>
        Private C As Color()
        Private _R As Rectangle
        ''' <summary>
        ''' Starts with no rows, the table font and a title bar as tall as the bar image.
        ''' </summary>
        Sub New()
            T = New ArrayList
            F = New Font("arial", 8)
            ImagenBarra = New RectangleF(0, 0, _ImagenBarra.Width, _ImagenBarra.Height)
        End Sub
        ''' <summary>
        ''' Loaded once from the embedded bitmap and shared by every table. Each instance copies
        ''' only its size.
        ''' </summary>
        Private Shared _ImagenBarra As Image = Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Dalnolix.Visualizadores.Barra.bmp"))

        ''' <summary>
        ''' Where Dibujar draws the table. A height of 0 makes both Dibujar and Imprimir draw
        ''' nothing.
        ''' </summary>
        Public Property Rec() As Rectangle
            Get
                Return _R
            End Get
            Set(ByVal Value As Rectangle)
                _R = Value
            End Set
        End Property

        Public Property Titulo() As String
            Get
                Return Tit
            End Get
            Set(ByVal Value As String)
                Tit = Value
            End Set
        End Property

        Public WriteOnly Property Visibles() As Boolean()
            Set(ByVal Value As Boolean())
                V = Value
            End Set
        End Property

        Public Property Colores() As Color()
            Get
                Return C
            End Get
            Set(ByVal Value As Color())
                C = Value
            End Set
        End Property

        Public Property Textos() As ArrayList
            Get
                Return T
            End Get
            Set(ByVal Value As ArrayList)
                T = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns 0 by 0 when there are no rows or no widths yet. Otherwise it returns the sum of
        ''' the visible widths plus 5, by the row count times the font height plus the bar height
        ''' plus 3.
        ''' </summary>
        Public Function GetTamaño() As Size
            Dim AnchoTotal As Integer
            Dim I As Integer
            If T Is Nothing Then Return New Size(0, 0)
            If T.Count <= 0 Then Return New Size(0, 0)
            If Anchos Is Nothing Then Return New Size(0, 0)
            AnchoTotal = 0
            For I = 0 To V.Length - 1
                If V(I) Then AnchoTotal += Anchos(I)
            Next
            Return New Size(AnchoTotal + 5, T.Count * F.Height + ImagenBarra.Height + 3)
        End Function

        ''' <summary>
        ''' Takes its position and width from R, but still skips drawing when Rec has zero height.
        ''' </summary>
        Public Sub Imprimir(ByVal G As Graphics, ByVal R As RectangleF)
            If Rec.Height = 0 Then Exit Sub
            ' Moves the origin below the title bar, so row 0 starts at y = 0 and the bar and frame
            ' are drawn at negative y.
            G.Transform = New Matrix(1, 0, 0, 1, R.X + 2, R.Y + ImagenBarra.Height + 1)
            ImprimirRecuadro(G, New Size(R.Width - 5, T.Count * F.Height))
            ImprimirTextos(G, New Size(R.Width - 5, T.Count * F.Height))
            ' The Graphics is left with the identity transform rather than any transform it had
            ' before.
            G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
        End Sub

        ''' <summary>
        ''' Same as Imprimir but placed at Rec.
        ''' </summary>
        Public Sub Dibujar(ByVal G As Graphics, ByVal impresion As Boolean)
            If Rec.Height = 0 Then Exit Sub
            G.Transform = New Matrix(1, 0, 0, 1, _R.X + 2, _R.Y + ImagenBarra.Height + 1)
            ImprimirRecuadro(G, New Size(_R.Width - 5, T.Count * F.Height))
            ImprimirTextos(G, New Size(_R.Width - 5, T.Count * F.Height))
            G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
        End Sub

        Private Sub ImprimirRecuadro(ByVal g As Graphics, ByVal wsize As Size)
            Dim YLinea As Integer
            Dim LapizBorde As New Pen(Color.FromArgb(102, 102, 126), 1)
            Dim LapizNegro As Pen
            Dim RecTitulo As RectangleF
            Dim Recuadro As Rectangle
            Dim RecTabla As New Rectangle(0, 0, wsize.Width, wsize.Height)
            ' The outer frame extends 3 units past the rows on each side and upward over the title
            ' bar.
            Recuadro = New Rectangle(-3, -ImagenBarra.Height, RecTabla.Width + 6, RecTabla.Height + ImagenBarra.Height + 3)
            g.FillRectangle(Brushes.White, Recuadro)
            g.DrawRectangle(LapizBorde, Recuadro)
            g.FillRectangle(Brushes.LightGray, -1, -ImagenBarra.Height + 1, wsize.Width + 3, ImagenBarra.Height - 1)
            g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), -2, -ImagenBarra.Height + 1, -2, -1)
            g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), wsize.Width + 2, -ImagenBarra.Height + 1, wsize.Width + 2, -1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), 0, -1, wsize.Width, -1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), -1, wsize.Height + 1, wsize.Width + 1, wsize.Height + 1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), -1, 0, -1, wsize.Height)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), wsize.Width + 1, 0, wsize.Width + 1, wsize.Height)
            LapizNegro = New Pen(Color.Black)
            ' With no visibility flags, only the frame and bar are drawn, with no title, grid or
            ' text.
            If V Is Nothing Then Exit Sub
            If V.Length = 0 Then Exit Sub
            Dim Formato As New StringFormat
            Formato.LineAlignment = StringAlignment.Center
            Formato.Alignment = StringAlignment.Center
            Dim XLinea As Integer = 0
            Dim Col, Fila As Integer
            RecTitulo = New RectangleF(0, -ImagenBarra.Height, wsize.Width, ImagenBarra.Height)
            g.DrawString(Tit, New Font("arial", 8, FontStyle.Regular), New SolidBrush(Color.Black), RecTitulo, Formato)
            ' A separator is drawn at the left edge of each visible column whose index is above 0.
            ' XLinea accumulates the widths of the visible columns.
            For Col = 0 To V.Length - 1
                If V(Col) Then
                    If Col > 0 Then g.DrawLine(LapizNegro, XLinea, 0, XLinea, wsize.Height)
                    XLinea += Anchos(Col)
                End If
            Next
            For Fila = 1 To T.Count - 1
                ' Row lines fall at equal fractions of the height. For example, height 60 with 4
                ' rows gives lines at 15, 30 and 45.
                YLinea = Fila * wsize.Height / T.Count
                g.DrawLine(LapizNegro, 0, YLinea, wsize.Width, YLinea)
            Next
        End Sub

        Private Sub ImprimirTextos(ByVal g As Graphics, ByVal wsize As Size)
            If T.Count = 0 Then Exit Sub
            Dim AltoFila As Integer
            Dim Celda As RectangleF
            Dim Formato As New StringFormat
            Formato.LineAlignment = StringAlignment.Center
            Formato.Alignment = StringAlignment.Center
            Dim XCelda As Integer = 0
            Celda = New RectangleF
            ' Row height is rounded to an integer, so with uneven division the text rows may drift
            ' slightly from the grid lines.
            AltoFila = wsize.Height / T.Count
            Dim Col, Fila As Integer
            Dim Texto As String
            For Col = 0 To V.Length - 1
                If V(Col) Then
                    For Fila = 0 To T.Count - 1
                        ' Cells are filled column by column, each centred in a box of its column's
                        ' width.
                        Celda = New RectangleF(XCelda, Fila * AltoFila, Anchos(Col), AltoFila)
                        Texto = Textos(Fila)(Col)
                        If C Is Nothing Then
                            g.DrawString(Texto, New Font("arial", 8), New SolidBrush(Color.Black), Celda, Formato)
                        Else
                            ' The colour is chosen per row, so in the reference table each
                            ' spectrum's row takes that spectrum's colour.
                            g.DrawString(Texto, New Font("arial", 8), New SolidBrush(C(Fila)), Celda, Formato)
                        End If
                    Next
                    ' The next column starts after this one's width. Celda holds the last row's
                    ' box, whose width is Anchos(Col).
                    XCelda += Celda.Width
                End If
            Next
        End Sub

        ''' <summary>
        ''' Computes Anchos from the current rows and title. With no rows it returns early and keeps
        ''' the previous widths.
        ''' </summary>
        Public Sub AutoEscalar(ByVal g As Graphics)
            If T Is Nothing Then Exit Sub
            If T.Count <= 0 Then Exit Sub
            ReDim Anchos(V.Length - 1)
            Dim AnchoTitulo As Single
            Dim AnchoTotal As Single = 0
            AnchoTitulo = g.MeasureString(Tit, New Font("arial", 8, FontStyle.Bold)).Width + 15
            Dim Col, Fila, ColAjuste As Integer
            Dim Texto As String
            For Col = 0 To V.Length - 1
                If V(Col) Then
                    Anchos(Col) = 0
                    For Fila = 0 To T.Count - 1
                        Texto = T(Fila)(Col)
                        ' Each column fits its widest cell, capped at 300, plus 15 of padding, so
                        ' no column exceeds 315.
                        Anchos(Col) = Math.Max(Anchos(Col), g.MeasureString(T(Fila)(Col), New Font("arial", 8)).Width)
                        Anchos(Col) = Math.Min(Anchos(Col), 300)
                    Next
                    Anchos(Col) += 15
                    AnchoTotal += Anchos(Col)
                End If
            Next
            ' If the columns are narrower than the bold title plus 15, the whole shortfall plus 5
            ' goes to the first visible column. For example, columns of 40 and 50 against a 120
            ' title give the first column 75.
            If AnchoTotal < AnchoTitulo Then
                For ColAjuste = 0 To V.Length - 1
                    If V(ColAjuste) Then
                        Anchos(ColAjuste) += AnchoTitulo - AnchoTotal + 5
                        Exit Sub
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Builds an RTF table fragment with no document header: a title row spanning the table,
        ''' then one row per entry whose second cell is not "-".
        ''' </summary>
        Public Function GetRTFString() As String
            If T Is Nothing OrElse T.Count = 0 Then Return Nothing
            Dim AnchoCelda As Integer
            Dim S As String = ""
            ' \fs16 sets an 8-point font, since RTF sizes are in half-points.
            S += "\fs16\trowd\trgaph0\trleft0\trrh0"
            AnchoCelda = 0
            Dim Col, Fila, ColBorde, ColPrevia, ColTexto As Integer
            Dim Borde As Integer
            For Col = 0 To V.Length - 1
                ' Each visible column becomes 10 twips per width unit plus 200. For example,
                ' widths 50 and 60 give 700 and 800, so the title cell ends at 1500.
                If V(Col) Then AnchoCelda += 10 * Anchos(Col) + 200
            Next
            S += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + AnchoCelda.ToString
            S += "\pard\intbl\qc\b\cbpat1 " + Tit + "  \b0\cell"
            S += "\pard\intbl\row"
            For Fila = 0 To T.Count - 1
                If T(Fila)(1) <> "-" Then
                    S += "\trowd\trgaph0\trleft0\trrh0"
                    For ColBorde = 0 To V.Length - 1
                        If V(ColBorde) Then
                            Borde = 0
                            ' \cellx values are cumulative right edges, so each cell boundary sums
                            ' all visible columns up to this one. In the example, the cells end at
                            ' 700 and 1500.
                            For ColPrevia = 0 To ColBorde
                                If V(ColPrevia) Then Borde += 10 * Anchos(ColPrevia) + 200
                            Next
                            S += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + Borde.ToString
                        End If
                    Next
                    For ColTexto = 0 To V.Length - 1
                        If V(ColTexto) Then
                            S += "\pard\intbl\qc " + FormasDeOnda.Tabla.EscaparRTF(CStr(T(Fila)(ColTexto))) + "\cell"
                        End If
                    Next
                    S += "\pard\intbl\row"
                End If
            Next
            Return S
        End Function

        ''' <summary>
        ''' Builds a full RTF document. Colour 1 is light grey for the title background, and colours
        ''' 2 onward follow Colores. Unlike the other overload, it writes every row, including those
        ''' with "-".
        ''' </summary>
        Public Function GetRTFString(ByVal IncluirColores As Boolean) As String
            If T Is Nothing Then Return Nothing
            Dim AnchoCelda As Integer
            Dim Colr As Color
            Dim S As String = "{\rtf1"
            Colr = Color.LightGray
            ' The empty entry before the first semicolon is RTF's default colour 0, which shifts
            ' light grey to index 1.
            S += "{\colortbl;"
            S += "\red" + Colr.R.ToString
            S += "\green" + Colr.G.ToString
            S += "\blue" + Colr.B.ToString
            S += ";"
            Dim Col, Fila, ColBorde, ColPrevia, ColTexto As Integer
            Dim Borde As Integer
            If Not C Is Nothing Then
                For Each Colr In C
                    S += "\red" + Colr.R.ToString
                    S += "\green" + Colr.G.ToString
                    S += "\blue" + Colr.B.ToString
                    S += ";"
                Next
            End If
            S += "}"
            S += "\fs16\trowd\trgaph0\trleft0\trrh0"
            AnchoCelda = 0
            For Col = 0 To V.Length - 1
                If V(Col) Then AnchoCelda += 10 * Anchos(Col) + 200
            Next
            S += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + AnchoCelda.ToString
            S += "\pard\intbl\qc\b\cbpat1 " + Tit + "  \b0\cell"
            S += "\pard\intbl\row"
            For Fila = 0 To T.Count - 1
                ' Row i uses colour i + 2, matching Colores(i) in the table above.
                S += "\cf" + (Fila + 2).ToString + " "
                S += "\trowd\trgaph0\trleft0\trrh0"
                For ColBorde = 0 To V.Length - 1
                    If V(ColBorde) Then
                        Borde = 0
                        For ColPrevia = 0 To ColBorde
                            If V(ColPrevia) Then Borde += 10 * Anchos(ColPrevia) + 200
                        Next
                        S += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + Borde.ToString
                    End If
                Next
                For ColTexto = 0 To V.Length - 1
                    If V(ColTexto) Then
                        S += "\pard\intbl\qc " + FormasDeOnda.Tabla.EscaparRTF(CStr(T(Fila)(ColTexto))) + "\cell"
                    End If
                Next
                S += "\pard\intbl\row"
            Next
            S += "\cf0 "
            Return S
        End Function

        ''' <summary>
        ''' Returns the visible columns as a 2-D array indexed by column and then row. Data rows
        ''' start at row index 1, and row 0 is left empty.
        ''' </summary>
        Public Function GetStringCeldas() As String(,)
            If T Is Nothing Then Return Nothing
            Dim Celdas As String(,)
            Dim ColDestino As Integer
            Dim NVisibles As Integer = 0
            Dim Col, ColOrigen, Fila As Integer
            For Col = 0 To V.Length - 1
                If V(Col) Then NVisibles += 1
            Next
            ' VB array bounds are inclusive, so 3 visible columns and 4 rows give a 4 by 5 array.
            ' Column indices 0 to 2 and row indices 1 to 4 are filled.
            ReDim Celdas(NVisibles, T.Count)
            ColDestino = 0
            For ColOrigen = 0 To V.Length - 1
                If V(ColOrigen) Then
                    For Fila = 0 To T.Count - 1
                        Celdas(ColDestino, Fila + 1) = T(Fila)(ColOrigen)
                    Next
                    ColDestino += 1
                End If
            Next
            Return Celdas
        End Function
    End Class
End Class

''' <summary>
''' Holds a stepped alarm mask and a stepped danger mask sharing one set of frequency edges. Level i
''' applies from Frecuencias(i) to Frecuencias(i + 1), so Frecuencias needs one more entry than each
''' level array.
''' </summary>
Public Class ClsMascara
    Public Property Alarma() As Single()
        Get
            Return _Alarma
        End Get
        Set(ByVal Value As Single())
            _Alarma = Value
        End Set
    End Property

    Public Property Peligro() As Single()
        Get
            Return _Peligro
        End Get
        Set(ByVal Value As Single())
            _Peligro = Value
        End Set
    End Property

    Public Property Frecuencias() As Single()
        Get
            Return _Frecuencias
        End Get
        Set(ByVal Value As Single())
            _Frecuencias = Value
        End Set
    End Property

    Private _Alarma As Single()
    Private _Peligro As Single()
    Private _Frecuencias As Single()

    Public Sub New(ByVal Alarma As Single(), ByVal Peligro As Single(), ByVal Frecuencias As Single())
        _Alarma = Alarma
        _Peligro = Peligro
        _Frecuencias = Frecuencias
    End Sub

    ''' <summary>
    ''' Reads element 0 first, so an empty or Nothing array raises an exception.
    ''' </summary>
    Public Function AlarmaMaxima() As Single
        Return Maximo(_Alarma)
    End Function

    Public Function PeligroMaximo() As Single
        Return Maximo(_Peligro)
    End Function

    Private Function Minimo(ByVal arreglo As Single()) As Single
        Dim MinimoActual As Single = arreglo(0)
        Dim I As Integer
        For I = 0 To arreglo.Length - 1
            If MinimoActual > arreglo(I) Then MinimoActual = arreglo(I)
        Next
        Return MinimoActual
    End Function

    Private Function Maximo(ByVal arreglo As Single()) As Single
        Dim MaximoActual As Single = arreglo(0)
        Dim I As Integer
        For I = 0 To arreglo.Length - 1
            If MaximoActual < arreglo(I) Then MaximoActual = arreglo(I)
        Next
        Return MaximoActual
    End Function

    ''' <summary>
    ''' Turns each level into a horizontal segment as two points. For example, edges {0, 100, 200}
    ''' and levels {2, 5} give (0,2), (100,2), (100,5), (200,5).
    ''' </summary>
    Private Function CrearLineas(ByVal arreglo As Single(), ByVal Lineal As Boolean, ByVal Ymin As Single) As PointF()
        Dim Lineas(arreglo.Length * 2 - 1) As PointF
        Dim I As Integer
        For I = 0 To Lineas.Length - 1 Step 2
            If Lineal Then
                Lineas(I) = New PointF(_Frecuencias(I / 2), arreglo(I / 2))
                Lineas(I + 1) = New PointF(_Frecuencias(I / 2 + 1), arreglo(I / 2))
            Else
                Lineas(I) = New PointF(_Frecuencias(I / 2), GetValorLog(arreglo(I / 2), Ymin))
                Lineas(I + 1) = New PointF(_Frecuencias(I / 2 + 1), GetValorLog(arreglo(I / 2), Ymin))
            End If
        Next
        Return Lineas
    End Function

    ''' <summary>
    ''' Returns the level as decades above Ymin. For example, Ymin 0.01 and X 1 give 2. Values at or
    ''' below 1e-10 are clamped to 1e-10 so that Log10 never sees zero or a negative.
    ''' </summary>
    Private Function GetValorLog(ByVal X As Single, ByVal Ymin As Single) As Single
        If X <= 0.0000000001 Then Return Math.Log10(0.0000000001 / Ymin)
        Return CSng(Math.Log10(X / Ymin))
    End Function

    ''' <summary>
    ''' This is the default property, so indexing a mask with (Lineal, Ymin) yields the alarm
    ''' segments directly.
    ''' </summary>
    Default Friend ReadOnly Property LineasAlarma(ByVal Lineal As Boolean, ByVal Ymin As Single) As PointF()
        Get
            Return CrearLineas(_Alarma, Lineal, Ymin)
        End Get
    End Property

    Friend ReadOnly Property LineasPeligro(ByVal Lineal As Boolean, ByVal Ymin As Single) As PointF()
        Get
            Return CrearLineas(_Peligro, Lineal, Ymin)
        End Get
    End Property
End Class
