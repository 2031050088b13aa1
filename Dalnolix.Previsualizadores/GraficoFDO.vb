' Draws one waveform as a framed plot: a Y axis with a rotated title and value labels on the left,
' time labels underneath, a dotted grid, the curve, and a box with the name and RMS text in the
' top-right corner. Assigning Fdo derives Y limits rounded to a 1-2-5 step and built from the
' larger of Max and -Min on both sides, takes the time span from the waveform, and picks the
' powers of ten used to round labels. Dibujar then splits the given rectangle and calls the
' painters in sequence; DibujarEjeY must run before DibujarGrilla because it sets DivYDibujadas,
' the number of horizontal divisions the grid reuses. The curve and data box are drawn under a
' clip limited to the plot area, which is restored afterwards.
Imports Dalnolix.Previsualizadores.ClsPreferencia
Imports System.Drawing.Drawing2D

Friend Class GraficoFDO

    ''' <summary>
    ''' Each plot owns its preferences; FormasDeOnda sets DivisionesY on this instance after
    ''' creating the plot.
    ''' </summary>
    Public Preferencia As New ClsPreferencia

    Private _Fdo As ClsFdo
    Private MinX As Single = 0               'En segundos
    Private MaxX As Single = 1000            'En milisegundos
    Private MinY As Single = 0               'En valor de Fdo
    Private MaxY As Single = 10              'En valor de Fdo
    Private _Smoothing As Boolean = False    'Suaviza el grafico
    Private _DibujarLineaPorLinea As Boolean = True

    ''' <summary>
    ''' Width of the left Y-axis strip, assigned by the owning control from a text measurement.
    ''' </summary>
    Public AnchoEje As Single

    ''' <summary>
    ''' The screen and print rectangles are kept apart so a print layout does not replace the
    ''' rectangles used for hit tests.
    ''' </summary>
    Public RectanguloEntero As RectangleF
    Public RectanguloImpresion As RectangleF

    Private RecEjeX As RectangleF
    Private RecEjeY As RectangleF
    Private RecGrafico As RectangleF

    ''' <summary>
    ''' Power of ten just above one Y division; GetTextoY rounds labels to hundredths of it.
    ''' </summary>
    Private CotaExponenteY As Double = 1
    ''' <summary>
    ''' Number of Y divisions actually labelled in the last DibujarEjeY; DibujarGrilla draws that
    ''' many horizontal lines.
    ''' </summary>
    Private DivYDibujadas As Integer

    ''' <summary>
    ''' Power of ten used the same way for the time labels.
    ''' </summary>
    Private CotaExponenteF As Double = 1

#Region " Propiedades "

    Public Property Fdo() As ClsFdo
        Get
            Return _Fdo
        End Get
        Set(ByVal Value As ClsFdo)
            _Fdo = Value
            AutoEscalar()
        End Set
    End Property

#End Region

#Region " Autoescalar "

    '---------------------------------------------------------------------------------------- 
    'Objetivo   Calcula los limites del grafico
    '----------------------------------------------------------------------------------------
    Private Sub AutoEscalar()
        ' Without a waveform the previous limits are kept.
        If Fdo Is Nothing Then Exit Sub

        MaxX = Fdo.MaxT
        MinX = 0

        ' Example: Max 3.2 and Min -1.5 give 3.232 for both calls; with the 10% headroom inside
        ' the helpers (3.555) MaxY becomes 5 and MinY becomes -5.
        MaxY = GetValorSuperior(Math.Max(Fdo.Max, -Fdo.Min) * 1.01)
        MinY = GetValorInferior(Math.Min(Fdo.Min, -Fdo.Max) * 1.01)
        BuscarCotaExponenteY()
        BuscarCotaExponenteX()
    End Sub

    ''' <summary>
    ''' Walks the 1-2-5 series from 0.00001 up to 500000 and returns the first step above x*1.1;
    ''' beyond the series it returns 500000. For negative x it compares against the magnitude and
    ''' returns the negated step, which lies below x.
    ''' </summary>
    Private Function GetValorSuperior(ByVal x As Single) As Single
        If x >= 0 Then
            For i As Integer = -5 To 5
                If 1 * 10 ^ i > x * 1.1 Then Return 1 * 10 ^ i
                If 2 * 10 ^ i > x * 1.1 Then Return 2 * 10 ^ i
                If 5 * 10 ^ i > x * 1.1 Then Return 5 * 10 ^ i
            Next
            Return 500000
        Else
            For i As Integer = -5 To 5
                If 1 * 10 ^ i > x * -1.1 Then Return -1 * 10 ^ i
                If 2 * 10 ^ i > x * -1.1 Then Return -2 * 10 ^ i
                If 5 * 10 ^ i > x * -1.1 Then Return -5 * 10 ^ i
            Next
            Return -500000
        End If
    End Function

    ''' <summary>
    ''' Mirror of GetValorSuperior. For negative x it returns the first of -1, -2, -5 × 10^i that
    ''' lies below x*1.1. For x ≥ 0 it walks down from 500000, returns the largest step below x*1.1,
    ''' and falls back to 0.00001.
    ''' </summary>
    Private Function GetValorInferior(ByVal x As Single) As Single
        If x < 0 Then
            For i As Integer = -5 To 5
                If -1 * 10 ^ i < x * 1.1 Then Return -1 * 10 ^ i
                If -2 * 10 ^ i < x * 1.1 Then Return -2 * 10 ^ i
                If -5 * 10 ^ i < x * 1.1 Then Return -5 * 10 ^ i
            Next
            Return -500000
        Else
            For i As Integer = 5 To -5 Step -1
                If 5 * 10 ^ i < x * 1.1 Then Return 5 * 10 ^ i
                If 2 * 10 ^ i < x * 1.1 Then Return 2 * 10 ^ i
                If 1 * 10 ^ i < x * 1.1 Then Return 1 * 10 ^ i
            Next
            Return 0.00001
        End If
    End Function

#End Region

#Region " Dibujar "

    '---------------------------------------------------------------------------------------- 
    'Objetivo   Es el método público que dibuja el total de la información.
    '----------------------------------------------------------------------------------------
    Public Sub Dibujar(ByVal G As Graphics, ByVal R As RectangleF)
        Try
            Dim AltoEjeX As Single = GetAltoEjeX()

            ' Example: R = (0,5,400,85), AnchoEje 60 and a font height of 13 give RecEjeX
            ' (60,77,330,13), RecEjeY (0,5,60,72) and RecGrafico (60,5,330,72); the 10-unit right
            ' margin applies to both.
            RecEjeX = New RectangleF(R.X + AnchoEje, R.Bottom - AltoEjeX, R.Width - AnchoEje - 10, AltoEjeX)
            RecEjeY = New RectangleF(R.X, R.Y, AnchoEje, R.Height - AltoEjeX)
            RecGrafico = New RectangleF(R.X + AnchoEje, R.Y, RecEjeX.Width, RecEjeY.Height)

            DibujarEjeX(G, RecEjeX)
            DibujarEjeY(G, RecEjeY)

            ' Below 30 units of height only the axes are attempted; each axis has its own size
            ' checks and skips itself when it does not fit.
            If RecEjeY.Height < 30 Then Exit Sub

            DibujarFondo(G, RecGrafico)
            DibujarGrilla(G, RecGrafico)

            ' A copy of the current clip is kept so the caller's clip is restored after the curve
            ' and data box are clipped to the plot area.
            Dim Region As Region = G.Clip
            Dim Region2 As Region = Region.Clone

            Region.Intersect(RecGrafico)
            G.Clip = Region

            DibujarFdo(G, RecGrafico)
            DibujarDatos(G, RecGrafico)

            G.Clip = Region2
            Region.Dispose()
            Region2.Dispose()
        Catch ex As Exception
            Dim S As String = ex.Message
        End Try
    End Sub

#Region " EJE Y "

    Private Sub DibujarEjeY(ByVal G As Graphics, ByVal R As RectangleF)
        Dim Color As Color = Preferencia.ColorFuente
        Dim Alto As Single
        Dim Ancho As Single
        Dim X As Single = R.X
        Dim Y As Single = R.Y
        Dim SF As SizeF
        Dim DifValor As Single
        Dim DeltaPix As Single
        Dim StrDibujar As String

        ' Uses the same 30-unit minimum that Dibujar checks, so the axis and the plot are skipped
        ' together.
        If R.Height < 30 Then Exit Sub

        Alto = R.Height
        Ancho = R.Width

        SF = G.MeasureString("A1", Preferencia.Fuente)

        Dim Brush As New SolidBrush(Color)

        DifValor = (MaxY - MinY) / Preferencia.DivisionesY
        DeltaPix = Alto / Preferencia.DivisionesY

        SF = G.MeasureString(Fdo.Variable & " " & Fdo.Unidad, Preferencia.Fuente)
        ' This matrix rotates the text a quarter turn so it reads bottom to top; the origin is
        ' placed so the measured text is centred vertically in the strip.
        G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - SF.Width) / 2 + SF.Width)
        If R.Height > SF.Width Then
            G.DrawString(Fdo.Variable & " " & Fdo.Unidad, Preferencia.Fuente, Brush, 0, 0)
        Else
            ' If the full title does not fit the height, only the unit is tried; if that does not
            ' fit either, no title is drawn.
            SF = G.MeasureString(Fdo.Unidad, Preferencia.Fuente)
            G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - SF.Width) / 2 + SF.Width)
            If R.Height > SF.Width Then G.DrawString(Fdo.Unidad, Preferencia.Fuente, Brush, 0, 0)
        End If

        ' Shifts the number column right of the title and narrows it by the title height plus 3;
        ' SF is whichever title string was measured last.
        Ancho -= SF.Height + 3
        X += SF.Height
        DeltaPix = Alto / Preferencia.DivisionesY

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, X, Y)
        SF = G.MeasureString("A01", Preferencia.Fuente)
        ' Too short for two rows of labels: the values are skipped and the transform is reset
        ' before leaving.
        If Alto < SF.Height * 2 Then
            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Brush.Dispose()
            Exit Sub
        End If

        StrDibujar = GetTextoY(MaxY)
        ' The maximum label is right-aligned at the top and the minimum label at the bottom edge.
        G.DrawString(StrDibujar, Preferencia.Fuente, Brush, Ancho - G.MeasureString(StrDibujar, Preferencia.Fuente).Width, 0)
        StrDibujar = GetTextoY(MinY)
        SF = G.MeasureString(StrDibujar, Preferencia.Fuente)
        G.DrawString(StrDibujar, Preferencia.Fuente, Brush, Ancho - SF.Width, Alto - SF.Height)

        DivYDibujadas = Preferencia.DivisionesY
        ' Drops divisions until each label row gets 1.2 times the text height; e.g. Alto 72 with
        ' 13-unit text needs 78 for 5 divisions, so it falls to 4 (62.4). SF here is the size of
        ' the minimum label.
        While DivYDibujadas > 1 And DivYDibujadas * SF.Height * 1.2 > Alto
            DivYDibujadas -= 1
            DifValor = (MaxY - MinY) / DivYDibujadas
            DeltaPix = Alto / DivYDibujadas
        End While

        ' Intermediate labels are centred vertically on each division line, counting down from
        ' MaxY.
        For i As Integer = 1 To DivYDibujadas - 1
            StrDibujar = GetTextoY(MaxY - DifValor * i)
            SF = G.MeasureString(StrDibujar, Preferencia.Fuente)
            G.DrawString(StrDibujar, Preferencia.Fuente, Brush, Ancho - SF.Width, i * DeltaPix - SF.Height / 2)
        Next
        Brush.Dispose()
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    Private Sub BuscarCotaExponenteY()
        Dim Dif As Object

        ' Picks the smallest power of ten from 10^-8 to 10^8 that exceeds one division; e.g.
        ' limits -5..5 with 5 divisions give a division of 2 and a power of 10. If none exceeds
        ' it, 10^8 remains.
        Dif = (MaxY - MinY) / Preferencia.DivisionesY

        For i As Integer = -8 To 8
            CotaExponenteY = 10 ^ i
            If CotaExponenteY > Math.Abs(Dif) Then Exit For
        Next
    End Sub

    Private Function GetTextoY(ByVal Valor As Decimal) As String
        ' Rounds to two decimals in units of CotaExponenteY; with a power of 10, the value 3.14159
        ' becomes 0.314159, then 0.31, then 3.1.
        Valor = Valor / CotaExponenteY
        Valor = Math.Round(Valor, 2)
        Valor = Valor * CotaExponenteY
        Return Valor.ToString("")
    End Function

    Private Function GetAltoEjeX() As Single
        ' The X-axis strip is one font line tall.
        Return Preferencia.Fuente.Height
    End Function

#End Region

#Region " EJE X "

    '---------------------------------------------------------------------------------------- 
    'Objetivo   Se escribe la escala temporal en el eje x. 
    '----------------------------------------------------------------------------------------
    Private Sub DibujarEjeX(ByVal G As Graphics, ByVal R As RectangleF)
        Dim Color As Color = Preferencia.ColorFuente
        Dim N As Integer
        Dim StrMsMin As String            'Es el texto en ms de Minimo.
        Dim StrMsMax As String            'Es el texto en ms de Maximo.
        Dim Brush As New SolidBrush(Color)      'Objeto de tipo brush para dibujar los textos
        Dim Izq As Single                       'Límite izquierdo de impresión 
        Dim Der As Single                       'Límite derecho de impresión.
        Dim SF As SizeF

        ' The time axis is skipped when its strip is more than 5 units shorter than a text line.
        If R.Height + 5 < GetAltoEjeX() Then
            Brush.Dispose()
            Exit Sub
        End If
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)

        'Escribe el tipo de unidad que estoy usando.
        SF = G.MeasureString(MsgService.GetMsg("seg") & " ", Preferencia.Fuente)
        ' The label is drawn at negative x, so the unit text ends just left of the axis start,
        ' inside the Y-axis strip.
        If R.Width > SF.Width Then G.DrawString(MsgService.GetMsg("seg"), Preferencia.Fuente, Brush, -SF.Width, 0)

        'Calculo los Strings a dibujar
        StrMsMin = GetTextoX(MinX)
        StrMsMax = GetTextoX(MaxX)

        'Calculo las posiciones de dibujo.
        SF = G.MeasureString(StrMsMin.ToString, Preferencia.Fuente)
        Izq = SF.Width

        SF = G.MeasureString(StrMsMax.ToString, Preferencia.Fuente)
        Der = R.Width - SF.Width

        ' Stops when there is no room between the minimum and maximum labels.
        If Der - Izq < 0 Then
            Brush.Dispose()
            Exit Sub
        End If

        'Dibuja los Min y Max
        G.DrawString(StrMsMin.ToString, Preferencia.Fuente, Brush, 0, 0)
        G.DrawString(StrMsMax.ToString, Preferencia.Fuente, Brush, Der, 0)

        SF = G.MeasureString("123.45", Preferencia.Fuente)

        ' Searches downward for the largest label count whose widths (a sample number × 1.05 each)
        ' fit between Izq and Der. With DivisionesX 10 and a 300-unit gap, 40-unit labels fit at N
        ' = 7 (294). If nothing fits, the loop leaves N at 1.
        For N = Preferencia.DivisionesX - 1 To 2 Step -1
            If Der - Izq >= SF.Width * 1.05 * N Then Exit For
        Next

        'Dibuja los valores intermedios.
        If N >= 1 Then
            If N > Preferencia.DivisionesX Then N = Preferencia.DivisionesX
            N += 1

            Dim AnchoPix As Single
            Dim PosX As Integer
            Dim StrX As String

            For i As Integer = 1 To N - 1
                StrX = GetTextoX(MinX + i * (MaxX - MinX) / N)
                SF = G.MeasureString(StrX, Preferencia.Fuente)
                AnchoPix = SF.Width
                ' Each label is centred on its division of the full axis width; PosX is an
                ' Integer, so the position is rounded.
                PosX = i * R.Width / N - AnchoPix / 2
                ' Labels that would reach into the minimum or maximum label are left out.
                If PosX > Izq And PosX + AnchoPix < Der Then G.DrawString(StrX, Preferencia.Fuente, Brush, PosX, 0)
            Next
        End If
        Brush.Dispose()

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    Private Sub BuscarCotaExponenteX()
        Dim x As Single

        ' Half a division sets the scale; e.g. a span of 1000 with 10 divisions gives 50, so the
        ' power becomes 100 and a label of 333.333 rounds to 333.
        x = (MaxX - MinX) / (2 * Preferencia.DivisionesX)

        For i As Integer = -8 To 8
            CotaExponenteF = 10 ^ i
            If CotaExponenteF > Math.Abs(x) Then Exit For
        Next
    End Sub

    Private Function GetTextoX(ByVal Valor As Decimal) As String
        Valor = Valor / CotaExponenteF
        Valor = Math.Round(Valor, 2)
        Valor = Valor * CotaExponenteF
        Return Valor.ToString("")
    End Function

#End Region

#Region " Dibujar fondo y grilla "

    Private Sub DibujarFondo(ByVal G As Graphics, ByVal R As RectangleF)
        ' The fill is clipped to the plot rectangle, and the caller's clip is restored from the
        ' copy.
        Dim Region As Region = G.Clip
        Dim OldRegion As Region = Region.Clone

        Region.Intersect(R)
        G.Clip = Region
        Dim Brush As New SolidBrush(Preferencia.ColorFondoInterior)
        G.FillRectangle(Brush, R)
        Brush.Dispose()
        G.Clip = OldRegion
        Region.Dispose()
        OldRegion.Dispose()
    End Sub

    Private Sub DibujarGrilla(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        Dim Pen As New Pen(Preferencia.ColorGrilla, 0.1)
        Dim Delta As Single
        Dim y As Single
        Dim x As Integer

        'Dibuja grilla Horizontal

        Pen.DashStyle = Drawing2D.DashStyle.Dot
        ' Flips Y so rows are measured up from the plot's bottom edge; lines start at the bottom,
        ' and the top edge is left to the border drawn below.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)

        Delta = R.Height / DivYDibujadas

        For y = 0 To DivYDibujadas - 1
            G.DrawLine(Pen, 0, y * Delta, R.Width, y * Delta)
        Next

        Pen.DashStyle = Drawing2D.DashStyle.Dot
        Delta = R.Width / Preferencia.DivisionesX

        ' Vertical lines start at the left edge; the right edge is covered by the border.
        For x = 0 To Preferencia.DivisionesX - 1
            G.DrawLine(Pen, x * R.Width / Preferencia.DivisionesX, 0, x * R.Width / Preferencia.DivisionesX, R.Height)
        Next

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        'Dibuja el rectangulo
        Pen.DashStyle = Drawing2D.DashStyle.Solid
        Pen.Width = 1
        G.DrawRectangle(Pen, R.X, R.Y, R.Width, R.Height)
        Pen.Dispose()

    End Sub

#End Region

#Region " Dibujar Fdo "

    '---------------------------------------------------------------------------------------- 
    'Objetivo   Dibuja la función de onda dentro del rectangulo especificado. 
    '----------------------------------------------------------------------------------------
    Private Sub DibujarFdo(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        Dim Pen As Pen
        Dim Puntos() As PointF

        If Fdo Is Nothing Then Exit Sub
        If Fdo.Muestras Is Nothing Then Exit Sub
        ' When Max and Min are both zero, both limits come out as 0.00001, so the span is zero and
        ' no curve is drawn.
        If MaxY - MinY = 0 Then Exit Sub
        Pen = New Pen(Preferencia.ColorFdoSeleccionada)

        ' Flips Y with the origin one unit above the plot's bottom-left corner, so the y of each
        ' point grows upward.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        Puntos = Fdo.GetPuntos(MinX, MaxX, R, MinY, MaxY)
        If Not Puntos Is Nothing Then
            ' Consecutive points are joined by line segments; fewer than two points draw nothing.
            For i As Integer = 0 To Puntos.Length - 2
                G.DrawLine(Pen, Puntos(i), Puntos(i + 1))
            Next
        End If
        Pen.Dispose()

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

#End Region

#Region " Dibujar Datos "

    '---------------------------------------------------------------------------------------- 
    'Objetivo   Dibuja datos.
    '----------------------------------------------------------------------------------------
    Private Sub DibujarDatos(ByVal G As Graphics, ByVal R As RectangleF)
        Dim StrTexto As String = Fdo.Nombre & "   " & MsgService.GetMsg("RMS") & "=" & Fdo.GetStrRmsTotal
        Dim Vacio As RectangleF
        Dim SF As SizeF
        Dim SFormat As StringFormat

        SF = G.MeasureString(StrTexto, Preferencia.Fuente)
        ' The box sits 6 units in from the plot's right edge and 4 below its top, sized to the
        ' measured text plus 2 each way, and the text is centred in it.
        Vacio = New RectangleF(R.Right - 6 - SF.Width, R.Top + 4, SF.Width + 2, SF.Height + 2)

        SFormat = New StringFormat
        SFormat.Alignment = StringAlignment.Center
        SFormat.LineAlignment = StringAlignment.Center

        Dim BrushFondo As New SolidBrush(Color.FromArgb(230, 230, 230))
        G.FillRectangle(BrushFondo, Vacio)
        BrushFondo.Dispose()
        G.DrawRectangle(Pens.Black, Vacio.X, Vacio.Y, Vacio.Width, Vacio.Height)

        Dim BrushTexto As New SolidBrush(Color.Black)
        G.DrawString(StrTexto, Preferencia.Fuente, BrushTexto, Vacio, SFormat)
        BrushTexto.Dispose()
        SFormat.Dispose()
    End Sub

#End Region

#End Region

End Class
