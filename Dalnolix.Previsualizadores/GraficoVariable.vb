''' <summary>
''' Draws one trend curve into a rectangle. A left strip of width AnchoEje holds the vertical-axis
''' legend and value labels; the rest holds the background, the dotted grid, the line-and-dot curve
''' and horizontal alarm and danger lines. Assigning Curva fixes the vertical range (MinY at 0, MaxY
''' rounded up from the curve's YMax) and the label rounding step, while FechaInicial and FechaFinal
''' set the horizontal time window. Dibujar must draw the axis before the plot, because the axis
''' decides how many horizontal divisions fit (DivYDibujadas) and the grid reuses that count. Each
''' drawing step sets G.Transform and resets it to identity when done.
''' </summary>
Friend Class GraficoVariable

    Public AnchoEje As Single
    Public RectanguloEntero As RectangleF
    Public RectanguloImpresion As RectangleF
    Public FechaInicial As DateTime
    Public FechaFinal As DateTime
    Public MostrarPunto As Boolean = True
    Public NombreVariable As String
    Public UnidadVariable As String
    Private MinY As Single = 0
    Private MaxY As Single = 100
    ''' <summary>
    ''' Supplies the fonts, colors and X/Y division counts used by the drawing routines here.
    ''' </summary>
    Private Preferencia As New ClsPreferencia

    '###################################################
    '           Propiedades de Cálculo Principales
    '###################################################

    Private _Curva As ClsTendencia
    Private _Preferencia As ClsPreferencia
    Private _MostrarPunto As Boolean = True
    Public Property Curva() As ClsTendencia
        Get
            Return Me._Curva
        End Get
        Set(ByVal Value As ClsTendencia)
            Me._Curva = Value
            ' Starts at 0, so a curve whose YMax is negative still gets a range from 0 up to a
            ' tiny positive top (GetValorSuperior(0) returns 0.00001).
            Dim vladmax As Single = 0
            If Not Value Is Nothing Then
                vladmax = Math.Max(vladmax, Value.YMax)
            Else
                ' With no curve, 9 becomes 9.45 after the 5% headroom. GetValorSuperior then
                ' returns 20, the first step above 9.45 × 1.1 = 10.395.
                vladmax = 9
            End If
            MinY = 0
            ' MaxY gets 5% headroom here on top of GetValorSuperior's own factor; for example, a
            ' YMax of 40 becomes 42 and then 50.
            MaxY = Me.GetValorSuperior(vladmax * 1.05)

            ' Must run after MaxY is set, because the label rounding step depends on the new
            ' range.
            Me.BuscarCotaExponenteY()

        End Set
    End Property


#Region " Redibujar "
    Public Sub Dibujar(ByVal G As Graphics, ByVal R As RectangleF)
        Dim RectEje As RectangleF
        Dim RectGrafico As RectangleF

        RectEje = New RectangleF(R.X, R.Y, Me.AnchoEje, R.Height)
        ' The plot rectangle starts where the axis strip ends and takes the remaining width.
        RectGrafico = New RectangleF(RectEje.Right, R.Y, R.Width - Me.AnchoEje, R.Height)

        Me.DibujarEjeVariable(G, RectEje)
        Me.DibujarGrafico(G, RectGrafico)

    End Sub
#End Region

    Public Sub GetExtremosDeCurva(ByRef Fmin As DateTime, ByRef Fmax As DateTime)
        ' These sentinels are returned unchanged when there is no curve or no points, so an empty
        ' curve shows up as Fmin > Fmax.
        Fmin = DateTime.MaxValue
        Fmax = DateTime.MinValue

        With Me._Curva

            If Me._Curva Is Nothing Then Exit Sub
            If Me._Curva.Puntos Is Nothing Then Exit Sub

            If Me._Curva.Puntos.Length > 0 Then

                ' Only the first and last points are read, so the result is the true time span
                ' only if Puntos is in chronological order.
                If Fmin > Me._Curva.Puntos(0).T Then Fmin = Me._Curva.Puntos(0).T
                If Fmax < Me._Curva.Puntos(Me._Curva.Puntos.Length - 1).T Then Fmax = Me._Curva.Puntos(Me._Curva.Puntos.Length - 1).T

            End If

        End With

    End Sub

    Private ReadOnly Property LeyendaVariable()
        Get
            Return Me.NombreVariable & " " & Me.UnidadVariable
        End Get
    End Property

#Region " Dibujo de Eje de Variables "
    Private Sub DibujarEjeVariable(ByVal G As Graphics, ByVal R As RectangleF)
        ' Below 30 pixels nothing is drawn, and DivYDibujadas keeps whatever value it had from an
        ' earlier call; the grid then reuses that value.
        If R.Height < 30 Then Exit Sub

        Dim x As Single
        Dim y As Single
        Dim ColorTexto As Color = Preferencia.ColorFuente
        Dim IncrementoV As Single
        Dim Alto As Single
        Dim Ancho As Single
        Dim incY As Single
        Dim Brush As SolidBrush
        Dim Texto As String
        Dim TamanioTexto As SizeF

        Alto = R.Height
        Ancho = R.Width
        x = R.X
        y = R.Y
        TamanioTexto = G.MeasureString("A1", Preferencia.Fuente)

        Brush = New SolidBrush(ColorTexto)

        IncrementoV = (Me.MaxY - Me.MinY) / Me.Preferencia.DivisionesY
        incY = Alto / Me.Preferencia.DivisionesY

        ' Dibujo de la Leyenda de Eje Vertical ****
        TamanioTexto = G.MeasureString(Me.LeyendaVariable, Preferencia.Fuente)

        ' Rotates 90° so the text runs bottom to top. The Y offset is the bottom of a text span
        ' centered vertically in R, because rotated text grows upward from its origin.
        G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - TamanioTexto.Width) / 2 + (TamanioTexto.Width))
        If R.Height > TamanioTexto.Width Then

            G.DrawString(Me.LeyendaVariable, Preferencia.Fuente, Brush, 0, 0)
        Else
            ' The full name plus unit is too tall for the strip, so only the unit is tried; if
            ' even that does not fit, no legend is drawn.
            TamanioTexto = G.MeasureString(Me.UnidadVariable, Preferencia.Fuente)
            G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - TamanioTexto.Width) / 2 + (TamanioTexto.Width))
            If R.Height > TamanioTexto.Width Then G.DrawString(Me.UnidadVariable, Preferencia.Fuente, Brush, 0, 0)
        End If

        ' Moves the label column to the right of the rotated legend, whose thickness equals the
        ' text height, and leaves a 3-pixel gap.
        Ancho -= (TamanioTexto.Height + 3)
        x += TamanioTexto.Height
        incY = Alto / Me.Preferencia.DivisionesY


        ' Fin Dibujo de la Leyenda ********

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, x, y)
        TamanioTexto = G.MeasureString("A01", Preferencia.Fuente)

        ' There must be room for at least the max and min labels stacked; otherwise the axis stops
        ' after the legend.
        If Alto < TamanioTexto.Height * 2 Then 'Falta Espacio para dibujar
            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Brush.Dispose()
            Exit Sub
        End If

        Texto = Me.GetTextoVariable(Me.MaxY)
        ' Labels are right-aligned against the inner edge of the strip: the max sits at the top
        ' and the min sits flush with the bottom.
        G.DrawString(Texto, Preferencia.Fuente, Brush, Ancho - G.MeasureString(Texto, Preferencia.Fuente).Width, 0)
        Texto = Me.GetTextoVariable(Me.MinY)
        TamanioTexto = G.MeasureString(Texto, Preferencia.Fuente)
        G.DrawString(Texto, Preferencia.Fuente, Brush, Ancho - TamanioTexto.Width, Alto - TamanioTexto.Height)

        Me.DivYDibujadas = Preferencia.DivisionesY
        ' Drops divisions until each label gets 1.2 times its text height. Example: height 100,
        ' text 15 and 10 divisions give 10 × 18 = 180, which is too tall, and the loop stops at 5
        ' (90 ≤ 100).
        While Me.DivYDibujadas > 1 And Me.DivYDibujadas * TamanioTexto.Height * 1.2 > Alto
            Me.DivYDibujadas -= 1
            IncrementoV = (Me.MaxY - Me.MinY) / Me.DivYDibujadas
            incY = Alto / Me.DivYDibujadas
        End While

        For i As Integer = 1 To Me.DivYDibujadas - 1
            Texto = Me.GetTextoVariable((Me.MaxY - (IncrementoV * i)))
            TamanioTexto = G.MeasureString(Texto, Preferencia.Fuente)
            ' Each intermediate label is vertically centered on its grid line, at i × incY from
            ' the top.
            G.DrawString(Texto, Preferencia.Fuente, Brush, _
            Ancho - TamanioTexto.Width, (i * incY) - (TamanioTexto.Height / 2))
        Next


        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        Brush.Dispose()

    End Sub

    Private CotaExponenteV As Double = 1
    Private DivYDibujadas As Integer

    ''' <summary>
    ''' Picks the smallest power of ten from 10^-8 to 10^8 that is strictly above one division's
    ''' size; if none is, the value stays at 10^8. Example: a range of 0..50 with 5 divisions gives
    ''' a step of 10 and a result of 100.
    ''' </summary>
    Private Sub BuscarCotaExponenteY()
        Dim Inc As Object = (Me.MaxY - Me.MinY) / Me.Preferencia.DivisionesY
        For i As Integer = -8 To 8
            Me.CotaExponenteV = 10 ^ i
            If Me.CotaExponenteV > Math.Abs(Inc) Then Exit For
        Next
    End Sub

    Private Function GetTextoVariable(ByVal Valor As Decimal) As String

        ' Rounds the value to a multiple of one hundredth of CotaExponenteV. With CotaExponenteV
        ' at 100, 33.333 becomes 0.33333, then 0.33, then 33.
        Valor = Valor / Me.CotaExponenteV
        Valor = Math.Round(Valor, 2)
        Valor = Valor * Me.CotaExponenteV

        Return Valor.ToString("")
    End Function

#End Region

#Region " Dibujo de Grafico "

    Private Sub DibujarGrafico(ByVal G As Graphics, ByVal R As RectangleF)
        Dim RegionClip As Region
        Dim Region As Region

        ' Saves the original clip so it can be restored after the curve, which is the only part
        ' clipped to R.
        RegionClip = G.Clip.Clone
        Region = RegionClip.Clone

        Me.DibujarFondo(G, R)
        Me.DibujarGrilla(G, R)

        ' The background and grid are already drawn at this point, so only the curve is limited to
        ' the plot area.
        Region.Intersect(R) 'Clipping

        G.Clip = Region
        Me.DibujarCurva(G, R)

        'Libero Clipping
        G.Clip = RegionClip
        Region.Dispose()
        RegionClip.Dispose()

    End Sub

    Private Sub DibujarFondo(ByVal G As Graphics, ByVal R As RectangleF)
        Using BrushFondo As New SolidBrush(Me.Preferencia.ColorFondoInterior)
            G.FillRectangle(BrushFondo, R)
        End Using
    End Sub

    Private Sub DibujarGrilla(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        Dim cIterador As Integer
        Dim Pen As Pen
        Dim Inc As Single
        Dim Pos As Single

        Pen = New Pen(Me.Preferencia.ColorGrilla, 0.1)
        Pen.DashStyle = Drawing2D.DashStyle.Dot

        ' Flips Y with the origin at the bottom-left of R, so grid positions count upward from the
        ' bottom.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)

        Inc = R.Height / Me.DivYDibujadas
        ' Starts at 0, so the bottom line is drawn but the top one is not; the solid border drawn
        ' afterward covers the top edge.
        For cIterador = 0 To Me.DivYDibujadas - 1
            Pos = cIterador * Inc
            G.DrawLine(Pen, 0, Pos, R.Width, Pos)
        Next

        Pen.DashStyle = Drawing2D.DashStyle.Dot
        Inc = R.Width / Me.Preferencia.DivisionesX
        For cIterador = 0 To Me.Preferencia.DivisionesX - 1
            Pos = cIterador * R.Width / Me.Preferencia.DivisionesX
            G.DrawLine(Pen, Pos, 0, Pos, R.Height)
        Next
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        Pen.DashStyle = Drawing2D.DashStyle.Solid
        Pen.Width = 1

        ' Drawn after the transform is reset, so the border uses R in page coordinates.
        G.DrawRectangle(Pen, R.X, R.Y, R.Width, R.Height)
        Pen.Dispose()

    End Sub

    Private Sub DibujarCurva(ByVal G As Graphics, ByVal R As RectangleF)
        Dim Y1 As Single
        Dim X1 As Single
        Dim Y2 As Single
        Dim X2 As Single
        Dim ky As Single
        Dim km As Single
        Dim Pen As System.Drawing.Pen
        Dim Brush As SolidBrush
        Dim MarginBottom As Single
        Dim Cortadoabajo As Boolean
        Dim CortadoArriba As Boolean

        Dim curva As ClsTendencia = Me._Curva

        If curva Is Nothing Then Exit Sub   'No hay ninguna curva definida

        If curva.Puntos Is Nothing Then Exit Sub 'No hay ningun puntos

        ' Flips Y with the origin at the bottom-left of R, so higher values are drawn higher.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        MarginBottom = 2
        ' ky converts value units to pixels, and km converts seconds elapsed since FechaInicial to
        ' pixels.
        ky = R.Height / (Me.MaxY - Me.MinY)
        km = R.Width / Me.FechaFinal.Subtract(Me.FechaInicial).TotalSeconds

        Pen = New Pen(Me.Preferencia.ColorVariables(curva.IdColor), 1)

        Brush = New SolidBrush(Me.Preferencia.ColorVariables(curva.IdColor)) 'Color de los puntos

        ' A single point has no segment, so it is drawn as a dot even when MostrarPunto is off.
        If curva.Puntos.Length = 1 Then


            Y1 = (curva.Puntos(0).Y - Me.MinY) * ky
            X1 = (curva.Puntos(0).T.Subtract(Me.FechaInicial).TotalSeconds * km)

            'Cuando Recupera Un Punto
            G.FillEllipse(Brush, X1 - MarginBottom, Y1 - MarginBottom, 2 * MarginBottom, 2 * MarginBottom)

        Else

            For i As Integer = 0 To curva.Puntos.Length - 2
                Try

                    Y1 = (curva.Puntos(i).Y - Me.MinY) * ky
                    Y2 = (curva.Puntos(i + 1).Y - Me.MinY) * ky
                    X1 = (curva.Puntos(i).T.Subtract(Me.FechaInicial).TotalSeconds * km)
                    X2 = (curva.Puntos(i + 1).T.Subtract(Me.FechaInicial).TotalSeconds * km)

                    ' Skips segments lying wholly left or right of the plot; the others are cut at
                    ' the edges by linear interpolation.
                    If X1 < R.Width And X2 > 0 Then

                        'No Hace ClipGráfic0 . Lo Hace el Método Dibujar de la Variable.
                        If X1 < 0 Then
                            ' Interpolates Y at X = 0 along the segment. Example: (-10, 0) to (10,
                            ' 20) gives Y1 = 20 × -10 / 20 + 20 = 10.
                            Y1 = (Y2 - Y1) * -X2 / (X2 - X1) + Y2
                            X1 = 0
                            Cortadoabajo = True
                        End If

                        If X2 > R.Width Then
                            ' Interpolates Y at the right edge from the start point, which may
                            ' already be clipped but still lies on the same line.
                            Y2 = (Y2 - Y1) * (R.Width - X1) / (X2 - X1) + Y1
                            X2 = R.Width
                            CortadoArriba = True
                        End If

                        G.DrawLine(Pen, X1, Y1, X2, Y2)

                        ' Dibuja bolita De Punto
                        G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        If Me.MostrarPunto Then
                            ' No dot is drawn at a clipped end, because that end is an edge
                            ' crossing rather than a data point.
                            If Not Cortadoabajo Then _
                            G.FillEllipse(Brush, X1 - MarginBottom, Y1 - MarginBottom, 2 * MarginBottom, 2 * MarginBottom)

                            If Not CortadoArriba Then _
                            G.FillEllipse(Brush, X2 - MarginBottom, Y2 - MarginBottom, 2 * MarginBottom, 2 * MarginBottom)

                        End If
                        'fin Dibuja bolita De Punto

                        G.SmoothingMode = Drawing2D.SmoothingMode.Default
                    End If
                Catch ex As Exception
                    ' A segment that fails is skipped, and the loop goes on with the next one.
                    Dim mensaje As String = ex.Message
                End Try
            Next

        End If

        ' Alarm and danger lines span the full plot width at their value; thresholds of zero or
        ' below are not drawn.
        If curva.Alarma > 0 Then
            Y1 = (curva.Alarma - Me.MinY) * ky
            Using PenAlarma As New Pen(Me.Preferencia.ColorAlarma, 1)
                G.DrawLine(PenAlarma, 0, Y1, R.Width, Y1)
            End Using
        End If

        If curva.Peligro > 0 Then
            Y1 = (curva.Peligro - Me.MinY) * ky
            Using PenPeligro As New Pen(Me.Preferencia.ColorPeligro, 1)
                G.DrawLine(PenPeligro, 0, Y1, R.Width, Y1)
            End Using
        End If

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        Pen.Dispose()
        Brush.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the smallest 1, 2 or 5 × 10^i (i from -5 to 5) strictly above x × 1.1. For example,
    ''' 42 gives 50. Once x × 1.1 reaches 500000, the loop ends and the function returns x × 1.1.
    ''' </summary>
    Private Function GetValorSuperior(ByVal x As Single) As Single
        Dim i As Integer

        For i = -5 To 5
            If 1 * 10 ^ i > x * 1.1 Then Return 1 * 10 ^ i
            If 2 * 10 ^ i > x * 1.1 Then Return 2 * 10 ^ i
            If 5 * 10 ^ i > x * 1.1 Then Return 5 * 10 ^ i

        Next

        Return x * 1.1

    End Function

#End Region

End Class
