' Draws one plotted variable: a vertical axis strip with the variable's legend and graduated
' labels, and beside it a plot area with background, grid, time-series curves, a vertical cursor,
' markers where each curve meets the cursor, and a small table of cursor readings. Callers set the
' two rectangles, the date range (CambiarFechas) and the Y range (CambiarExtremosVariable or
' AutoescalarEjeY), then call Dibujar or Imprimir. DibujarEjeVariable sets DivYDibujadas, which
' DibujarGrilla then reads, so the axis must be drawn before the grid. Setting Cursor moves each
' curve's cursor index and rebuilds the table rows. The nested Tabla renders those rows on screen
' and exports them as RTF or a string grid.
Option Explicit On


Friend Class GraficoVariable
    Private _RectanguloEje As RectangleF
    Private _RectanguloGrafico As RectangleF
    Private _FechaInicial As Date
    Private _FechaFinal As Date
    ''' <summary>
    ''' Curves of ClsCurva; AgregarCurva refuses to add an eleventh one.
    ''' </summary>
    Private Curvas As New ArrayList
    Private _Cursor As Date
    Private _CursorVisible As Boolean
    Private _NombreVariable As String
    Private _UnidadVariable As String
    Private _MinY As Single = 0
    Private _MaxY As Single = 100
    Private _ZoomEnable As Boolean
    Private _Preferencia As ClsPreferencia
    Private _MostrarPunto As Boolean = True
    Private _DistanciaMinimaEnSec As Integer = 15 * 24 * 3600 * 12
    ''' <summary>
    ''' Color ids 0 to 9 currently taken; AgregarCurva gives each new curve the lowest free id and
    ''' RemoverCurva frees it, so a removed curve's color is reused by the next one added.
    ''' </summary>
    Private IdCurvas As New ArrayList
    ''' <summary>
    ''' Power of ten set by BuscarCotaExponenteY; GetTextoVariable rounds axis labels to hundredths
    ''' of this magnitude.
    ''' </summary>
    Private CotaExponenteV As Double = 1.0
    ''' <summary>
    ''' Number of Y divisions the last axis draw actually labelled; DibujarGrilla draws its
    ''' horizontal lines from this count, so it follows the axis labels rather than the preference.
    ''' </summary>
    Private DivYDibujadas As Integer
    ''' <summary>
    ''' Table of per-curve cursor readings, drawn in the plot's top-right corner.
    ''' </summary>
    Private TablaRef As New Tabla

    Property RectanguloEje() As RectangleF
        Get
            Return _RectanguloEje
        End Get
        Set(ByVal Value As RectangleF)
            _RectanguloEje = Value
        End Set
    End Property

    Property RectanguloGrafico() As RectangleF
        Get
            Return _RectanguloGrafico
        End Get
        Set(ByVal Value As RectangleF)
            _RectanguloGrafico = Value
        End Set
    End Property

    ReadOnly Property FechaInicial() As Date
        Get
            Return _FechaInicial
        End Get
    End Property

    ReadOnly Property FechaFinal() As Date
        Get
            Return _FechaFinal
        End Get
    End Property
    Property Cursor() As Date
        Get
            Return _Cursor
        End Get
        Set(ByVal Value As Date)
            _Cursor = Value
            ' Each curve resolves the index of its point nearest the new time; an index of -1 is
            ' treated by the marker and table code as no point.
            For Each c As ClsCurva In Curvas
                c.IndiceCursor = c.BuscarIndiceMasCercano(Value)
            Next
            ' Rebuilt here so the table rows show the readings at the new cursor position.
            ActualizarTabla()
        End Set
    End Property

    Property CursorVisible() As Boolean
        Get
            Return _CursorVisible
        End Get
        Set(ByVal Value As Boolean)
            _CursorVisible = Value
        End Set
    End Property

    Property NombreVariable() As String
        Get
            Return _NombreVariable
        End Get
        Set(ByVal Value As String)
            _NombreVariable = Value
        End Set
    End Property

    Property UnidadVariable() As String
        Get
            Return _UnidadVariable
        End Get
        Set(ByVal Value As String)
            _UnidadVariable = Value
        End Set
    End Property

    ReadOnly Property MinY() As Single
        Get
            Return _MinY
        End Get
    End Property

    ReadOnly Property MaxY() As Single
        Get
            Return _MaxY
        End Get
    End Property

    Property ZoomEnable() As Boolean
        Get
            Return _ZoomEnable
        End Get
        Set(ByVal Value As Boolean)
            _ZoomEnable = Value
        End Set
    End Property

    Property Preferencia() As ClsPreferencia
        Get
            Return _Preferencia
        End Get
        Set(ByVal Value As ClsPreferencia)
            _Preferencia = Value
        End Set
    End Property

    Property MostrarPunto() As Boolean
        Get
            Return _MostrarPunto
        End Get
        Set(ByVal Value As Boolean)
            _MostrarPunto = Value
        End Set
    End Property

    ReadOnly Property CantidadDeCurvas() As Integer
        Get
            Return Curvas.Count
        End Get
    End Property

    ''' <summary>
    ''' The axis goes first because it computes DivYDibujadas, which the grid uses.
    ''' </summary>
    Public Sub Dibujar(ByVal G As Graphics)
        DibujarEjeVariable(G, RectanguloEje)
        DibujarGrafico(G, RectanguloGrafico)
    End Sub

    ''' <summary>
    ''' Splits the print rectangle: the axis keeps the on-screen width of RectanguloEje and the
    ''' graph takes the rest. Example: R is 800 wide and the axis is 60 wide, so the axis covers 0
    ''' to 60 and the graph 60 to 800, 740 wide.
    ''' </summary>
    Public Sub Imprimir(ByVal G As Graphics, ByVal R As RectangleF)
        Dim rectEje As New RectangleF(R.X, R.Y, RectanguloEje.Width, R.Height)
        Dim rectGrafico As New RectangleF(rectEje.Right, R.Y, R.Width - RectanguloEje.Width, R.Height)

        DibujarEjeVariable(G, rectEje)
        DibujarGrafico(G, rectGrafico)
    End Sub

    ''' <summary>
    ''' The dates are stored even when there are no curves; with curves, each one searches its
    ''' extremes within the new range and the table is rebuilt.
    ''' </summary>
    Public Sub CambiarFechas(ByVal Min As Date, ByVal Max As Date)
        _FechaInicial = Min
        _FechaFinal = Max

        If Curvas.Count = 0 Then Exit Sub

        For Each c As ClsCurva In Curvas
            c.BuscarExtremos(Min, Max)
        Next

        ActualizarTabla()
    End Sub

    ''' <summary>
    ''' The Y range is taken as given, and label precision is recomputed for its new span.
    ''' </summary>
    Public Sub CambiarExtremosVariable(ByVal Min As Single, ByVal Max As Single)
        _MinY = Min
        _MaxY = Max

        BuscarCotaExponenteY()
    End Sub

    ''' <summary>
    ''' The minimum is fixed at 0 and the maximum comes from the largest YMax over all curves,
    ''' padded by 5% and rounded up. VMax starts at 0, so negative maxima never lower it; with no
    ''' curves it stays 0 and becomes 10. Example: largest YMax 42 gives 44.1, which
    ''' GetValorSuperior raises to 50.
    ''' </summary>
    Public Sub AutoescalarEjeY()
        Dim VMax As Single = 0

        For Each c As ClsCurva In Curvas
            c.BuscarMinMax()
            VMax = Math.Max(VMax, c.YMax)
        Next

        If VMax = 0 Then VMax = 10

        _MinY = 0
        _MaxY = GetValorSuperior(CSng(VMax * 1.05))

        BuscarCotaExponenteY()
    End Sub

    Public Function AgregarCurva(ByVal C As ClsCurva) As Boolean
        ' Returns False, the default, once ten curves are present.
        If Curvas.Count > 9 Then Exit Function

        Curvas.Add(C)
        ' The curve takes the lowest id 0 to 9 not yet in use, which also selects its entry in
        ' Preferencia.ColorVariables.
        For i As Integer = 0 To 9
            If Not IdCurvas.Contains(i) Then
                C.IdColor = i
                IdCurvas.Add(i)
                Return True
            End If
        Next
    End Function

    Public Sub RemoverCurva(ByVal C As ClsCurva)
        Curvas.Remove(C)
        ' Releases the curve's color id so a later AgregarCurva can reuse it.
        If IdCurvas.Contains(C.IdColor) Then IdCurvas.Remove(C.IdColor)
    End Sub

    ''' <summary>
    ''' Returns the earliest first point and the latest last point over all curves, taking each
    ''' curve's first and last point as its time bounds. When no curve has points, Fmin stays
    ''' Date.MaxValue and Fmax Date.MinValue, so the caller sees Fmin &gt; Fmax.
    ''' </summary>
    Public Sub GetExtremosDeCurva(ByRef Fmin As Date, ByRef Fmax As Date)
        Fmin = Date.MaxValue
        Fmax = Date.MinValue

        For Each c As ClsCurva In Curvas
            If Not c.Puntos Is Nothing AndAlso c.Puntos.Length > 0 Then
                If Fmin > c.Puntos(0).T Then Fmin = c.Puntos(0).T
                If Fmax < c.Puntos(c.Puntos.Length - 1).T Then Fmax = c.Puntos(c.Puntos.Length - 1).T
            End If
        Next
    End Sub

    Private ReadOnly Property LeyendaVariable()
        Get
            Return NombreVariable & " " & UnidadVariable
        End Get
    End Property

    ''' <summary>
    ''' Nothing is drawn when the strip is under 30 pixels high. The legend is drawn rotated on the
    ''' left, and value labels are drawn right-aligned against the strip's right edge.
    ''' </summary>
    Private Sub DibujarEjeVariable(ByVal G As Graphics, ByVal R As RectangleF)
        If R.Height < 30 Then Exit Sub
        Dim Color As Color = Preferencia.ColorFuente
        Dim Height As Single = R.Height
        Dim Width As Single = R.Width
        Dim PX As Single = R.X
        Dim PY As Single = R.Y

        Dim T As SizeF
        T = G.MeasureString("A1", Preferencia.Fuente)

        Dim F As New SolidBrush(Color)
        ' D1 is the value step per division and D2 the pixel step per division.
        Dim D1 As Single = (MaxY - MinY) / Preferencia.DivisionesY
        Dim D2 As Single = Height / Preferencia.DivisionesY

        'Ponemos la leyenda de la variable
        T = G.MeasureString(LeyendaVariable, Preferencia.Fuente)
        ' The matrix rotates text to read from bottom to top, with its start placed so the text is
        ' centered vertically. Example: a strip 200 high and text 80 long start at R.Y + 140, and
        ' the text runs up to R.Y + 60.
        G.Transform = New Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - T.Width) / 2 + T.Width)
        ' The full legend is tried first, then the unit alone; if neither fits, no legend is drawn
        ' but the space is still taken off below.
        If R.Height > T.Width Then
            G.DrawString(LeyendaVariable, Preferencia.Fuente, F, 0, 0)
        Else
            'Si no entraba la leyenda, probamos a poner sólo el nombre de la unidad
            T = G.MeasureString(UnidadVariable, Preferencia.Fuente)
            G.Transform = New Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - T.Width) / 2 + T.Width)
            If R.Height > T.Width Then
                G.DrawString(UnidadVariable, Preferencia.Fuente, F, 0, 0)
            End If
        End If
        ' The rotated text's height is taken off the width and added to the left offset; T holds
        ' the size of the last text measured.
        Width -= T.Height + 3
        PX += T.Height

        D2 = Height / Preferencia.DivisionesY

        'Dibujamos el eje graduado
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, PX, PY)

        ' When the strip is shorter than two label lines, only the legend stays: the transform is
        ' reset and DivYDibujadas keeps its previous value.
        T = G.MeasureString("A01", Preferencia.Fuente)
        If Height < (T.Height * 2) Then
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Exit Sub
        End If

        'Ponemos el MaxY
        Dim S As String
        ' The top label sits at y 0, right-aligned.
        S = GetTextoVariable(CDec(MaxY))
        G.DrawString(S, Preferencia.Fuente, F, Width - G.MeasureString(S, Preferencia.Fuente).Width, 0)

        'Ponemos el MinY
        S = GetTextoVariable(CDec(MinY))
        T = G.MeasureString(S, Preferencia.Fuente)
        ' The bottom label sits flush with the strip's bottom edge.
        G.DrawString(S, Preferencia.Fuente, F, Width - T.Width, Height - T.Height)

        'Buscamos las DivY
        DivYDibujadas = Preferencia.DivisionesY
        ' Divisions are removed until each label gets 1.2 times the text height. Example: 10
        ' divisions, text 14 high and strip 100 high: 6 divisions need 100.8 and 5 need 84, so 5
        ' are kept and both steps are recomputed.
        Do While DivYDibujadas > 1 And DivYDibujadas * T.Height * 1.2 > Height
            DivYDibujadas -= 1
            D1 = (MaxY - MinY) / DivYDibujadas
            D2 = Height / DivYDibujadas
        Loop

        ' Only the inner labels are drawn here, each centered on its division line, since MaxY and
        ' MinY are already placed.
        For I As Integer = 1 To DivYDibujadas - 1
            S = GetTextoVariable(CDec(MaxY - D1 * I))
            T = G.MeasureString(S, Preferencia.Fuente)
            G.DrawString(S, Preferencia.Fuente, F, Width - T.Width, I * D2 - T.Height / 2)
        Next

        'Cambiamos la matriz
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' Picks the smallest power of ten from 10^-8 to 10^8 that is larger than the absolute value
    ''' step per preferred division; if none is larger, 10^8 stays. Example: range 0 to 50 with 10
    ''' divisions gives a step of 5, so the result is 10.
    ''' </summary>
    Private Sub BuscarCotaExponenteY()
        Dim Div As Object = (MaxY - MinY) / Preferencia.DivisionesY

        For I As Integer = -8 To 8
            CotaExponenteV = 10 ^ I
            If CotaExponenteV > Math.Abs(Div) Then Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Divides by the magnitude, rounds to two decimals and multiplies back. Example: magnitude 10
    ''' and value 33.333 give 3.3333, then 3.33, then 33.3.
    ''' </summary>
    Private Function GetTextoVariable(ByVal Valor As Decimal) As String
        Valor = CDec(Valor / CotaExponenteV)
        Valor = Math.Round(Valor, 2)
        Valor = CDec(Valor * CotaExponenteV)
        Return Valor.ToString("")
    End Function

    ''' <summary>
    ''' Background and grid are drawn under the incoming clip, while curves, cursor, markers and
    ''' table are clipped to R; the original clip is restored afterwards.
    ''' </summary>
    Private Sub DibujarGrafico(ByVal G As Graphics, ByVal R As RectangleF)
        'Dibujamos recuadro, y curvas
        Dim ClipTodo As Region = G.Clip
        ' A clone, so that intersecting it leaves the saved original region unchanged for the
        ' restore.
        Dim ClipGrafico As Region = ClipTodo.Clone

        DibujarFondo(G, R)
        DibujarGrilla(G, R)

        'Aquí  se recorta el gráfico a la parte no ocupada por la leyenda
        ClipGrafico.Intersect(R)
        G.Clip = ClipGrafico

        DibujarCurvas(G, R)
        DibujarCursor(G, R)
        DibujarCursorDeCurvas(G, R)
        DibujarTabla(G, R)

        G.Clip = ClipTodo
        ClipGrafico.Dispose()
        ClipTodo.Dispose()
    End Sub

    Private Sub DibujarFondo(ByVal G As Graphics, ByVal R As RectangleF)
        Using B As New SolidBrush(Preferencia.ColorFondoInterior)
            G.FillRectangle(B, R)
        End Using
    End Sub

    ''' <summary>
    ''' Draws DivYDibujadas horizontal lines and DivisionesX vertical lines, each starting at the
    ''' bottom or left edge, then the border in the colors of the axes.
    ''' </summary>
    Private Sub DibujarGrilla(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        Dim Pluma As New Pen(Preferencia.ColorGrilla, 0.2)
        Dim Div As Single

        ' Flipped Y axis with origin at the bottom-left of R, so y grows upward.
        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)

        'Dibujamos la grilla vertical
        Div = R.Height / Me.DivYDibujadas
        For I As Integer = 0 To DivYDibujadas - 1
            Dim Y As Single = I * Div
            G.DrawLine(Pluma, 0, Y, R.Width, Y)
        Next

        'Dibujamos la grilla horizontal
        Div = R.Width / Preferencia.DivisionesX
        For I As Integer = 0 To Preferencia.DivisionesX - 1
            Dim X As Single = I * R.Width / Preferencia.DivisionesX
            G.DrawLine(Pluma, X, 0, X, R.Height)
        Next

        'Dibujamos el rectángulo
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        Pluma.DashStyle = Drawing2D.DashStyle.Solid
        Pluma.Color = Preferencia.ColorEjes
        Pluma.Width = 1
        ' The border is drawn after the transform is reset, so it uses page coordinates.
        G.DrawRectangle(Pluma, R.X, R.Y, R.Width, R.Height)
    End Sub

    Private Sub DibujarCurvas(ByVal G As Graphics, ByVal R As RectangleF)
        If Curvas Is Nothing Then Exit Sub

        For Each c As ClsCurva In Curvas
            DibujarCurva(G, R, c)
        Next
    End Sub
    ''' <summary>
    ''' Curves are drawn in a Y-flipped frame whose origin is the bottom-left pixel row of R.
    ''' </summary>
    Private Sub DibujarCurva(ByVal G As Graphics, ByVal R As RectangleF, ByVal Curva As ClsCurva)
        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        Dim D As Single = 2
        Dim xs As Single
        Dim ys As Single
        ' yMin is pixels per value unit and xMin pixels per second. Example: R 200 high with range
        ' 0 to 50 gives 4 pixels per unit, so a value of 12.5 sits 50 pixels up.
        Dim yMin As Single = R.Height / (MaxY - MinY)
        Dim xMin As Single = CSng(R.Width / FechaFinal.Subtract(FechaInicial).TotalSeconds)
        Dim Pluma As New Pen(Preferencia.ColorVariables(Curva.IdColor), 0.2)
        Dim Pincel As New SolidBrush(Preferencia.ColorVariables(Curva.IdColor))

        ' With one index in range, a lone dot is drawn, and only if its time lies within the date
        ' range.
        If Curva.IndiceInicial = Curva.IndiceFinal Then
            'Si para el rango no hay dos puntos pero hay uno, lo dibuja
            If Curva.Puntos(Curva.IndiceFinal).T >= FechaInicial And Curva.Puntos(Curva.IndiceFinal).T <= FechaFinal Then
                ys = (Curva.Puntos(Curva.IndiceInicial).Y - MinY) * yMin
                xs = CSng(Curva.Puntos(Curva.IndiceInicial).T.Subtract(FechaInicial).TotalSeconds * xMin)
                G.FillEllipse(Pincel, xs - D, ys - D, 2 * D, 2 * D)
            End If

        Else
            ' Each pair of consecutive points in the curve's index range is one segment.
            For I As Integer = Curva.IndiceInicial To Curva.IndiceFinal - 1
                Try
                    Dim y0 As Single = (Curva.Puntos(I).Y - MinY) * yMin
                    Dim y1 As Single = (Curva.Puntos(I + 1).Y - MinY) * yMin
                    Dim x0 As Single = CSng(Curva.Puntos(I).T.Subtract(FechaInicial).TotalSeconds * xMin)
                    Dim x1 As Single = CSng(Curva.Puntos(I + 1).T.Subtract(FechaInicial).TotalSeconds * xMin)
                    Dim B1 As Boolean
                    Dim B2 As Boolean

                    'Dibuja si el punto final de la recta no está fuera del rango
                    If x0 < R.Width And x1 > 0 Then
                        ' Cuts the segment at the left edge by linear interpolation. Example:
                        ' (-10, 0) to (10, 20) gives y0 = 20 * -10 / 20 + 20 = 10 at x 0. B1 keeps
                        ' a dot from being drawn at the cut point.
                        If x0 < 0 Then
                            y0 = (y1 - y0) * -x1 / (x1 - x0) + y1
                            x0 = 0
                            B1 = True
                        End If

                        ' Cuts at the right edge the same way. Example: (90, 0) to (110, 20) with
                        ' width 100 gives y1 = 20 * 10 / 20 + 0 = 10.
                        If x1 > R.Width Then
                            y1 = (y1 - y0) * (R.Width - x0) / (x1 - x0) + y0
                            x1 = R.Width
                            B2 = True
                        End If

                        G.DrawLine(Pluma, x0, y0, x1, y1)
                        ' High quality is switched on only around the dots and then reset, so
                        ' lines draw with default smoothing while dots draw smooth.
                        G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                        ' Dots mark real samples only; ends cut at an edge get none.
                        If MostrarPunto Then
                            If Not B1 Then G.FillEllipse(Pincel, x0 - D, y0 - D, 2 * D, 2 * D)
                            If Not B2 Then G.FillEllipse(Pincel, x1 - D, y1 - D, 2 * D, 2 * D)
                        End If

                        G.SmoothingMode = Drawing2D.SmoothingMode.Default
                    End If
                Catch ex As Exception
                    Dim S As String = ex.Message
                End Try
            Next
        End If
        Pluma.Dispose()
        Pincel.Dispose()

        'Cambiamos la matriz
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' The cursor's x is its time offset scaled by width over total seconds. Example: a 10-day
    ''' range, width 500 and cursor 2 days in give x 100. Nothing is drawn outside 0 to the width.
    ''' </summary>
    Private Sub DibujarCursor(ByVal G As Graphics, ByVal R As RectangleF)
        If Not CursorVisible Then Exit Sub

        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        Dim Pluma As New Pen(Preferencia.ColorCursor, 0.2)
        Dim x As Single

        Pluma.DashStyle = Preferencia.EstiloCursor
        x = CSng(Cursor.Subtract(FechaInicial).TotalSeconds * R.Width / FechaFinal.Subtract(FechaInicial).TotalSeconds)

        If x >= 0 And x <= R.Width Then G.DrawLine(Pluma, x, 0, x, R.Height)

        'Cambiamos la matriz
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' The flipped frame is set once here for all curve markers.
    ''' </summary>
    Private Sub DibujarCursorDeCurvas(ByVal G As Graphics, ByVal R As RectangleF)
        If Curvas Is Nothing Or Not CursorVisible Then Exit Sub

        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        For Each c As ClsCurva In Curvas
            DibujarCursorDeCurva(G, R, c)
        Next

        'Cambiamos la matriz
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' Draws a 5 by 5 square at the curve's point nearest the cursor, only when that point's time
    ''' lies inside the date range.
    ''' </summary>
    Private Sub DibujarCursorDeCurva(ByVal G As Graphics, ByVal R As RectangleF, ByVal Curva As ClsCurva)
        If Curva.IndiceCursor = -1 Then Exit Sub

        Dim D As Single = 2.5
        Dim xs As Single
        Dim ys As Single
        Dim yMin As Single = R.Height / (MaxY - MinY)
        Dim xMin As Single = CSng(R.Width / FechaFinal.Subtract(FechaInicial).TotalSeconds)
        Dim Pincel As New SolidBrush(Preferencia.ColorVariables(Curva.IdColor))

        If Curva.Puntos(Curva.IndiceCursor).T >= FechaInicial And Curva.Puntos(Curva.IndiceCursor).T <= FechaFinal Then
            ys = (Curva.Puntos(Curva.IndiceCursor).Y - MinY) * yMin
            xs = CSng(Curva.Puntos(Curva.IndiceCursor).T.Subtract(FechaInicial).TotalSeconds * xMin)
            G.FillRectangle(Pincel, xs - D, ys - D, 2 * D, 2 * D)
        End If
    End Sub


    ''' <summary>
    ''' Anchors the table to the plot's top-right corner, keeping the size PosicionarTabla computed.
    ''' </summary>
    Private Sub DibujarTabla(ByVal G As Graphics, ByVal R As RectangleF)
        Dim X As Integer = CInt(R.Right - TablaRef.Rec.Width)
        Dim Y As Integer = CInt(R.Top)

        TablaRef.Rec = New Rectangle(X, Y, TablaRef.Rec.Width, TablaRef.Rec.Height)
        TablaRef.Dibujar(G)
    End Sub

    ''' <summary>
    ''' Sizes the table: rows are rebuilt, the first row is swapped for a sample date and value so
    ''' the columns fit typical readings, the columns are auto-sized, then the real rows are put
    ''' back. Rec is left at the origin; DibujarTabla moves it on each draw.
    ''' </summary>
    Public Sub PosicionarTabla(ByVal G As Graphics)
        Dim TS As Size

        'Actualizar la tabla para ver cuál es el tamaño necesario
        ActualizarTabla()

        'Autoescalar la tabla de la variable
        If CantidadDeCurvas = 0 Then
            TablaRef.Rec = New Rectangle(0, 0, 0, 0)
            Exit Sub
        Else
            ' The clone holds the original first row, because the next line replaces that slot in
            ' the live list.
            Dim L As ArrayList = CType(TablaRef.Textos.Clone, ArrayList)
            'Datos muestra
            If Not L Is Nothing AndAlso L.Count > 0 Then
                TablaRef.Textos(0) = New String() {CStr(TablaRef.Textos(0)(0)), GetStrFecha(Now), "1000.01"}
            End If
            TablaRef.AutoEscalar(G)
            TablaRef.Textos = L
        End If

        'Ajustar el tamaño
        TS = TablaRef.GetTamaño
        TablaRef.Rec = New Rectangle(0, 0, TS.Width, TS.Height)
    End Sub

    ''' <summary>
    ''' One row per curve, in the order of Curvas, with the name always visible and the date and
    ''' value columns only while the cursor is visible. Colores is built in the same order, so row J
    ''' prints in curve J's color.
    ''' </summary>
    Private Sub ActualizarTabla()
        TablaRef.Textos.Clear()

        If CantidadDeCurvas = 0 Then
            TablaRef.Rec = New Rectangle(0, 0, 0, 0)
            Exit Sub
        End If

        ' The title is plural for several curves and gains the unit when the cursor is visible.
        TablaRef.Titulo = MsgService.GetMsg("VARIABLE")
        If CantidadDeCurvas > 1 Then TablaRef.Titulo = MsgService.GetMsg("VARIABLES")
        If CursorVisible Then TablaRef.Titulo = MsgService.GetMsg("VARIABLE") & " - " & UnidadVariable
        If CursorVisible And CantidadDeCurvas > 1 Then TablaRef.Titulo = MsgService.GetMsg("VARIABLES") & " - " & UnidadVariable

        TablaRef.Visibles = New Boolean() {True, CursorVisible, CursorVisible}

        'Cargar colores
        Dim Colores(CantidadDeCurvas - 1) As Color
        Dim I As Integer = 0
        For Each c As ClsCurva In Curvas
            ' A curve with no cursor point keeps its row with empty date and value; otherwise the
            ' value is rounded to two decimals.
            If c.IndiceCursor <> -1 Then
                TablaRef.Textos.Add(New String() {c.Nombre, GetStrFecha(c.Puntos(c.IndiceCursor).T), _
                        CStr(Math.Round(c.Puntos(c.IndiceCursor).Y, 2))})
            Else
                TablaRef.Textos.Add(New String() {c.Nombre, "", ""})
            End If

            Colores(I) = Preferencia.ColorVariables(c.IdColor)
            I += 1
        Next
        TablaRef.Colores = Colores
    End Sub

    ''' <summary>
    ''' The date format depends on the span in whole days: DivisionesX days or more shows the date
    ''' only, at least one day adds the hour followed by a literal hs., and less than a day adds the
    ''' short time. Example: with 10 divisions, a 3-day span gives the date plus something like
    ''' 14hs.
    ''' </summary>
    Private Function GetStrFecha(ByVal F As Date) As String
        Dim Dias As Integer = CType(FechaFinal.Subtract(FechaInicial), TimeSpan).Days

        If Dias >= Preferencia.DivisionesX Then
            Return F.ToShortDateString
        ElseIf Dias > 0 Then
            Return F.ToShortDateString & " " & F.ToString("HH""hs.""")
        Else
            Return F.ToShortDateString & " " & F.ToShortTimeString
        End If
    End Function

    Private Function GetStrValorCursor(ByVal C As ClsCurva) As String

    End Function


    ''' <summary>
    ''' Returns the first of 1, 2 or 5 times a power of ten, from 10^-5 upward, that exceeds x times
    ''' 1.1. Example: 44.1 times 1.1 is 48.51; 10 and 20 fail and 50 passes.
    ''' </summary>
    Private Function GetValorSuperior(ByVal x As Single) As Single
        For I As Integer = -5 To 38
            If 1 * 10 ^ I > x * 1.1 Then Return CSng(1 * 10 ^ I)
            If 2 * 10 ^ I > x * 1.1 Then Return CSng(2 * 10 ^ I)
            If 5 * 10 ^ I > x * 1.1 Then Return CSng(5 * 10 ^ I)
        Next
    End Function

    ''' <summary>
    ''' Each row in T is a string array indexed by column, V says which columns show, Anchos holds
    ''' column widths from AutoEscalar, and C holds one color per row.
    ''' </summary>
    Friend Class Tabla
        ''' <summary>
        ''' Shared by all tables; only its size is used, and its height sets the title bar height.
        ''' </summary>
        Private Shared _ImagenBarra As Image = Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Dalnolix.Visualizadores.Barra.bmp"))
        Private ImagenBarra As RectangleF
        Private Anchos() As Single
        Private Tit As String
        Private V() As Boolean
        Private T As ArrayList
        Private F As Font
        Private C() As Color
        Private _R As Rectangle
        ''' <summary>
        ''' Starts with no rows, the table font and a title bar as tall as the bar image.
        ''' </summary>
        Sub New()
            T = New ArrayList
            F = New Font("arial", 8)
            ImagenBarra = New RectangleF(0, 0, _ImagenBarra.Width, _ImagenBarra.Height)
        End Sub
        Property Rec() As Rectangle
            Get
                Return _R
            End Get
            Set(ByVal Value As Rectangle)
                _R = Value
            End Set
        End Property
        WriteOnly Property Visibles() As Boolean()
            Set(ByVal Value As Boolean())
                V = Value
            End Set
        End Property
        Property Titulo() As String
            Get
                Return Tit
            End Get
            Set(ByVal Value As String)
                Tit = Value
            End Set
        End Property

        ''' <summary>
        ''' Width is the sum of visible column widths plus 5, and height is rows times font height
        ''' plus bar height plus 3. Example: widths 60, 80 and 50 give 195; 3 rows with a font 13
        ''' high and a bar 16 high give 58. The size is zero before AutoEscalar has run or when
        ''' there are no rows.
        ''' </summary>
        Function GetTamaño() As Size
            If T Is Nothing Then Return New Size(0, 0)
            If T.Count <= 0 Then Return New Size(0, 0)
            If Anchos Is Nothing Then Return New Size(0, 0)

            Dim W As Integer = 0

            For I As Integer = 0 To V.Length - 1
                If V(I) Then W = CInt(W + Anchos(I))
            Next

            Return New Size(W + 5, CInt(T.Count * F.Height + ImagenBarra.Height + 3))
        End Function
        ''' <summary>
        ''' Same drawing as Dibujar but placed in the given rectangle; it still does nothing while
        ''' Rec has zero height.
        ''' </summary>
        Sub Imprimir(ByVal G As Graphics, ByVal R As RectangleF)
            If Rec.Height = 0 Then Exit Sub

            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, R.X + 2, R.Y + ImagenBarra.Height + 1)
            ImprimirRecuadro(G, New Size(CInt(R.Width - 5), T.Count * F.Height))
            ImprimirTextos(G, New Size(CInt(R.Width - 5), T.Count * F.Height))
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        End Sub
        Sub Dibujar(ByVal G As Graphics)
            If Rec.Height = 0 Then Exit Sub

            ' The origin is moved below the title bar, so the bar is drawn at negative y.
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, _R.X + 2, _R.Y + ImagenBarra.Height + 1)
            ImprimirRecuadro(G, New Size(_R.Width - 5, T.Count * F.Height))
            ImprimirTextos(G, New Size(_R.Width - 5, T.Count * F.Height))
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        End Sub
        ''' <summary>
        ''' Fills a white box covering bar and body with a 3-pixel margin, outlines it, shades the
        ''' bar, centers the title in it, then draws column separators and evenly spaced row lines.
        ''' </summary>
        Private Sub ImprimirRecuadro(ByVal g As Graphics, ByVal wsize As Size)
            Dim Pluma As New Pen(Color.FromArgb(102, 102, 126), 1)
            Dim Pluma2 As Pen
            Dim Rec As New Rectangle(0, 0, wsize.Width, wsize.Height)

            Dim rBarra As RectangleF

            'Rellenar el fondo de blanco
            Dim rB As Rectangle = New Rectangle(CInt(-3), CInt(-ImagenBarra.Height), CInt(Rec.Width + 6), CInt(Rec.Height + ImagenBarra.Height + 3))
            g.FillRectangle(Brushes.White, rB)

            'Dibujar el recuadro
            g.DrawRectangle(Pluma, rB)

            g.FillRectangle(Brushes.LightGray, -1, -ImagenBarra.Height + 1, wsize.Width + 3, ImagenBarra.Height - 1)

            'Dibujamos los bordes de la ImagenBarra
            g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), -2, -ImagenBarra.Height + 1, -2, -1)
            g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), wsize.Width + 2, -ImagenBarra.Height + 1, wsize.Width + 2, -1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), 0, -1, wsize.Width, -1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), -1, wsize.Height + 1, wsize.Width + 1, wsize.Height + 1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), -1, 0, -1, wsize.Height)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), wsize.Width + 1, 0, wsize.Width + 1, wsize.Height)


            'Dibujar las columnas
            Pluma2 = New Pen(Color.Black)
            ' Without visibility flags, only the frame and bar are drawn, with no title or grid
            ' lines.
            If V Is Nothing Then Exit Sub
            If V.Length = 0 Then Exit Sub

            Dim SF As New StringFormat()
            SF.LineAlignment = StringAlignment.Center
            SF.Alignment = StringAlignment.Center

            Dim W As Integer = 0
            rBarra = New RectangleF(0, -ImagenBarra.Height, wsize.Width, ImagenBarra.Height)
            g.DrawString(Tit, New Font("arial", 8, FontStyle.Regular), New SolidBrush(Color.Black), rBarra, SF)

            For X As Integer = 0 To V.Length - 1
                If V(X) Then
                    'Dibujar columna
                    If X > 0 Then g.DrawLine(Pluma2, W, 0, W, wsize.Height)
                    W = CInt(W + Anchos(X))
                End If
            Next

            'Dibujar las filas
            For J As Integer = 1 To T.Count - 1
                ' Row lines divide the body height evenly by the row count.
                Dim Y As Integer = CInt(J * wsize.Height / T.Count)
                g.DrawLine(Pluma2, 0, Y, wsize.Width, Y)
            Next
        End Sub
        ''' <summary>
        ''' Cells are filled column by column, each centered. Row J uses C(J), so Colores needs at
        ''' least one entry per row when it is set.
        ''' </summary>
        Private Sub ImprimirTextos(ByVal g As Graphics, ByVal wsize As Size)
            If T.Count = 0 Then Exit Sub

            Dim SF As New StringFormat()
            SF.LineAlignment = StringAlignment.Center
            SF.Alignment = StringAlignment.Center

            Dim X0 As Integer = 0
            Dim R As New RectangleF

            Dim Fuente As New Font("arial", 8)
            Dim Alto As Integer = CInt(wsize.Height / T.Count())
            For I As Integer = 0 To V.Length - 1
                If V(I) Then
                    For J As Integer = 0 To T.Count - 1
                        R = New RectangleF(X0, J * Alto, Anchos(I), Alto)
                        Dim s As String = CStr(T(J)(I))
                        If C Is Nothing Then
                            g.DrawString(s, Fuente, Brushes.Black, R, SF)
                        Else
                            Using B As New SolidBrush(C(J))
                                g.DrawString(s, Fuente, B, R, SF)
                            End Using
                        End If
                    Next
                    ' R.Width equals Anchos(I), so X0 moves by one column width.
                    X0 = CInt(X0 + R.Width)
                End If
            Next
            Fuente.Dispose()
        End Sub

        Property Colores() As Color()
            Get
                Return C
            End Get
            Set(ByVal Value() As Color)
                C = Value
            End Set
        End Property
        Property Textos() As ArrayList
            Get
                Return T
            End Get
            Set(ByVal Value As ArrayList)
                T = Value
            End Set
        End Property
        ''' <summary>
        ''' Each visible column is as wide as its widest text, capped at 300, plus 15 padding. If
        ''' the total is below the bold title width plus 15, the first visible column gets the
        ''' difference plus 5. Example: columns totalling 100 under a title needing 135 make the
        ''' first column 40 wider.
        ''' </summary>
        Public Sub AutoEscalar(ByVal g As Graphics)
            If T Is Nothing Then Exit Sub
            If T.Count <= 0 Then Exit Sub

            ReDim Anchos(V.Length - 1)

            'Calcular el ancho necesario para la cabecera
            Dim AnchoCab As Single = 0
            Dim AnchoTot As Single = 0
            AnchoCab = g.MeasureString(Tit, New Font("arial", 8, FontStyle.Bold)).Width + 15

            'Buscar el máximo para todas las columnas
            For I As Integer = 0 To V.Length - 1
                If V(I) Then
                    Anchos(I) = 0
                    For J As Integer = 0 To T.Count - 1
                        Dim s As String = CStr(T(J)(I))
                        Anchos(I) = Math.Max(Anchos(I), g.MeasureString(CStr(T(J)(I)), New Font("arial", 8)).Width)
                        Anchos(I) = Math.Min(Anchos(I), 300)
                    Next
                    Anchos(I) += 15
                    AnchoTot += Anchos(I)
                End If
            Next

            'aumentar el ancho si era menor que el de la cabecera
            If AnchoTot < AnchoCab Then
                For I As Integer = 0 To V.Length - 1
                    If V(I) Then
                        Anchos(I) += AnchoCab - AnchoTot + 5
                        Exit For
                    End If
                Next
            End If
        End Sub
        ''' <summary>
        ''' Builds RTF table rows without a header group: a bold title row across the whole width,
        ''' then one row per text row. Rows whose second column is "-" are left out. Cell edges are
        ''' cumulative, with each column 10 times its width plus 200 twips. Example: widths 60 and
        ''' 80 end the cells at 800 and 1800.
        ''' </summary>
        Public Function GetRTFString() As String
            If T Is Nothing OrElse T.Count = 0 Then Return Nothing
            Dim s As String

            s = ""
            s &= "\fs16\trowd\trgaph0\trleft0\trrh0"
            Dim W As Integer = 0
            For I As Integer = 0 To V.Length - 1
                If V(I) Then W = CInt(W + (10 * Anchos(I) + 200))
            Next

            s &= "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & W.ToString()
            s &= "\pard\intbl\qc\b\cbpat1 " & Tit & "  \b0\cell"
            s &= "\pard\intbl\row"

            For I As Integer = 0 To T.Count - 1
                If T(I)(1) <> "-" Then
                    'si se va a poner solo el titulo, no hay que poner la barra
                    'Poner la barra
                    s &= "\trowd\trgaph0\trleft0\trrh0"
                    For J As Integer = 0 To V.Length - 1
                        Dim s1 As Integer = 0
                        If V(J) Then
                            For K As Integer = 0 To J
                                If V(K) Then
                                    s1 = CInt(s1 + (10 * Anchos(K) + 200))
                                End If
                            Next
                            s &= "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & s1.ToString()
                        End If
                    Next
                    For J As Integer = 0 To V.Length - 1
                        If V(J) Then
                            s += "\pard\intbl\qc " + T(I)(J) + "\cell"
                        End If
                    Next
                    'Fin de poner la barra    
                    s &= "\pard\intbl\row"
                End If
            Next

            Return s
        End Function
        Public Function GetRTFString(ByVal IncluirColores As Boolean) As String
            If T Is Nothing Then Return Nothing
            Dim s As String

            s = "{\rtf1"
            Dim X As Color = Color.LightGray
            s &= "{\colortbl;"
            s += "\red" + X.R.ToString()
            s += "\green" + X.G.ToString()
            s += "\blue" + X.B.ToString()
            s += ";"
            If Not C Is Nothing Then
                For Each X2 As Color In C
                    s += "\red" + X2.R.ToString()
                    s += "\green" + X2.G.ToString()
                    s += "\blue" + X2.B.ToString()
                    s += ";"
                Next
            End If
            s += "}"
            s &= "\fs16\trowd\trgaph0\trleft0\trrh0"
            Dim W As Integer = 0
            For I As Integer = 0 To V.Length - 1
                If V(I) Then W = CInt(W + (10 * Anchos(I) + 200))
            Next

            s &= "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & W.ToString()
            s &= "\pard\intbl\qc\b\cbpat1 " & Tit & "  \b0\cell"
            s &= "\pard\intbl\row"

            For I As Integer = 0 To T.Count - 1
                s &= "\cf" & (I + 2).ToString() & " "
                s &= "\trowd\trgaph0\trleft0\trrh0"
                For J As Integer = 0 To V.Length - 1
                    If V(J) Then
                        Dim s1 As Integer = 0
                        For K As Integer = 0 To J
                            If V(K) Then s1 = CInt(s1 + (10 * Anchos(K) + 200))
                        Next
                        s &= "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & s1.ToString()
                    End If
                Next
                For J As Integer = 0 To V.Length - 1
                    If V(J) Then
                        s += "\pard\intbl\qc " + T(I)(J) + "\cell"
                    End If
                Next
                s &= "\pard\intbl\row"
            Next

            s &= "\cf0 "
            'Que lo rtf se quede normal
            Return s
        End Function
        ''' <summary>
        ''' VB array bounds are inclusive, so the array has one more index each way than there are
        ''' data: column ColCount and row 0 stay Nothing, and each visible column's texts fill rows
        ''' 1 to T.Count.
        ''' </summary>
        Public Function GetStringCeldas() As String(,)
            If T Is Nothing Then Return Nothing

            Dim ColCount As Integer = 0
            For I As Integer = 0 To V.Length - 1
                If V(I) Then ColCount += 1
            Next

            Dim s(ColCount, T.Count) As String
            Dim C As Integer = 0
            For I As Integer = 0 To V.Length - 1
                If V(I) Then
                    For J As Integer = 0 To T.Count - 1
                        s(C, J + 1) = CStr(T(J)(I))
                    Next
                    C += 1
                End If
            Next
            Return s
        End Function
    End Class

End Class
