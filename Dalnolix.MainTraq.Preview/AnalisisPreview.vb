' A Windows Forms user control that plots a curve of evenly spaced samples over a grid and
' overlays two stepped mask polylines, alarm and danger, taken from a ClsMascara. The title, the Y
' labels and the X labels are drawn in their own picture boxes. MostrarAnalisis loads the data and
' can autoscale the axes between BeginEdit and EndEdit. EndEdit, a resize or an OnChanges from the
' title, grid or axis objects reruns the layout, which sizes the four boxes and repaints them.
' Painting the plot stores pixel-per-unit scales in the grid object, and the mouse handlers reuse
' those scales to turn pixels into axis values. Funcionalidad switches between plain display,
' dragging the lines and corners of an existing mask, and building a new mask click by click;
' ending creation raises MascaraCreada.
Imports System.Drawing.Drawing2D
Imports Dalnolix.MainTraq.Layer.Mantenimiento
Imports Cursores = Dalnolix.Cursores

Partial Public Class AnalisisPreview
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised when creation mode ends by a right click or Escape; the host can then read the built
    ''' mask through GetMascaras.
    ''' </summary>
    Public Event MascaraCreada()

#Region " Variables globales"

#Region " Control de mouse sobre la grilla "
    ''' <summary>
    ''' HayLinea and HayPunto are set while hovering, by BuscarLinea and BuscarPunto; a left press
    ''' copies them into the MouseApretado flags that mark a drag in progress.
    ''' </summary>
    Private HayLinea As Boolean = False
    ''' <summary>
    ''' LineaDePeligro and PuntoDePeligro choose which level a drag edits: True for the danger
    ''' level, False for the alarm level.
    ''' </summary>
    Private LineaDePeligro As Boolean = False
    Private HayPunto As Boolean = False
    Private PuntoDePeligro As Boolean = False
    Private MouseApretadoEnLinea As Boolean = False
    Private MouseApretadoEnPunto As Boolean = False
    ''' <summary>
    ''' Set by a right press during a drag and consumed on the next mouse move, which restores the
    ''' saved values and ends the drag.
    ''' </summary>
    Private CancelarModificacion As Boolean = False
    ''' <summary>
    ''' Marks that the hovered point is the last vertex of a polyline, so ModificarPuntoDeMascara
    ''' moves the right edge even when Indice is 0.
    ''' </summary>
    Private UltimoPunto As Boolean = False
    ''' <summary>
    ''' Hold the coordinates of the grabbed item at the moment it was found. For a line,
    ''' ValorPrevioX holds whichever coordinate the line moves along, Y for a level line and X for a
    ''' frequency step.
    ''' </summary>
    Private ValorPrevioX As Single
    Private ValorPrevioY As Single
    ''' <summary>
    ''' Level index into Alarma and Peligro, or frequency boundary index into Frecuencias when a
    ''' vertical step is grabbed.
    ''' </summary>
    Private Indice As Integer
    Private TP As New ToolTip
#End Region

#Region " Creación de máscara "
    ''' <summary>
    ''' Clicks taken in creation mode. An even count means the next click fixes the levels of the
    ''' newest step; an odd count means it fixes that step's right frequency edge.
    ''' </summary>
    Private PuntosAgregados As Integer = 0
    ''' <summary>
    ''' Pixel gap in creation mode: the alarm level is read SEP pixels below the cursor, so it
    ''' always starts lower than the danger level.
    ''' </summary>
    Private Const SEP As Integer = 17
#End Region

    Private _ColorAlarma As Color = Color.Peru
    Private _ColorPeligro As Color = Color.Red

    ''' <summary>
    ''' Current mode; read it through Funcionalidad, whose setter trims or resets the mask on each
    ''' mode change.
    ''' </summary>
    Private _Funcionalidad As EnumFuncionalidad

    ''' <summary>
    ''' While True, OnChanges returns at once, so several axis settings can change with only one
    ''' relayout at EndEdit.
    ''' </summary>
    Private CargandoDatos As Boolean
    ''' <summary>
    ''' Curve samples. Sample k is drawn at Xmin + k*(Xmax-Xmin)/(count-1).
    ''' </summary>
    Private Puntos() As Single
    ''' <summary>
    ''' Mask shown and edited; it is replaced in creation mode and returned as is by GetMascaras.
    ''' </summary>
    Private Mascaras As ClsMascara

#Region " Limites del espectro "
    ''' <summary>
    ''' X range of the samples, kept apart from EjeX, which may show a different range when
    ''' MostrarAnalisis is not autoscaling.
    ''' </summary>
    Private Xmin As Single
    Private Xmax As Single
#End Region

#End Region

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

#Region " Métodos y Eventos del Mouse sobre la Grilla "

    Private Sub PB_Grafico_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Grafico.Paint
        ' The grid clears the background, so it must be drawn before the curve and the masks.
        DibujarGrilla(e)
        Graficar(e)

    End Sub

    ''' <summary>
    ''' Draws the horizontal and vertical grid lines and the border. Drawing happens in a Y-up
    ''' coordinate system, with log-scale minor lines inside each division when the Y axis is
    ''' logarithmic.
    ''' </summary>
    Private Sub DibujarGrilla(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim i As Integer
        Dim LineasH As Pen = New Pen(Grilla.ColorLineas, 1)

        LineasH.DashStyle = Grilla.EstiloLineas

        e.Graphics.Clear(Grilla.ColorFondo)
        ' Flips the Y axis: a point (x, y) lands at pixel (x, Height - y), so y = 0 is the bottom
        ' edge.
        e.Graphics.Transform = New Matrix(1, 0, 0, -1, 0, PB_Grafico.Height)

        ' Lines sit at i*SepY from the bottom for i = 0 to DivY-1; the top edge is left to the
        ' border rectangle.
        Dim SepY As Single = PB_Grafico.Height / Grilla.DivY
        For i = 0 To Grilla.DivY - 1
            Dim Y As Single = i * SepY
            e.Graphics.DrawLine(LineasH, 0, Y, PB_Grafico.Width, Y)

            If EjeY.Logaritmico Then
                Dim LineasHLog As Pen = New Pen(Grilla.ColorLineas, 1)
                ' Minor lines use the next DashStyle value after the main style. The EstiloLineas
                ' setter refuses Custom, but the next value can still be Custom, and that case is
                ' turned into DashDotDot.
                LineasHLog.DashStyle = CType(Grilla.EstiloLineas + 1, DashStyle)
                If LineasHLog.DashStyle = DashStyle.Custom Then LineasHLog.DashStyle = DashStyle.DashDotDot

                Dim j As Integer
                For j = 2 To 9
                    ' Each division is treated as one decade, so the line for j sits at log10(j)
                    ' of the division height; with SepY 50, j = 2 lands about 15 pixels above the
                    ' main line.
                    Dim Y2 As Single = Y + SepY * System.Math.Log10(j)
                    e.Graphics.DrawLine(LineasHLog, 0, Y2, PB_Grafico.Width, Y2)
                Next
                LineasHLog.Dispose()

            End If

        Next

        ' Only the inner vertical lines are drawn; the left and right edges come from the border.
        For i = 1 To Grilla.DivX - 1
            Dim X As Single = i * PB_Grafico.Width / Grilla.DivX
            e.Graphics.DrawLine(LineasH, X, 0, X, PB_Grafico.Height)
        Next
        LineasH.Dispose()

        ' Back to pixel coordinates for the border; Width-1 and Height-1 keep the right and bottom
        ' edges inside the box.
        e.Graphics.Transform = New Matrix(1, 0, 0, 1, 0, 0)
        Using Borde As New Pen(Grilla.ColorBorde)
            e.Graphics.DrawRectangle(Borde, 0, 0, PB_Grafico.Width - 1, PB_Grafico.Height - 1)
        End Using

    End Sub

    ''' <summary>
    ''' Draws the sample curve and the two mask polylines in Y-up coordinates. It also computes the
    ''' scales that every mouse conversion relies on, so those conversions hold only after at least
    ''' one paint.
    ''' </summary>
    Private Sub Graficar(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' A zero Y span would divide by zero in the linear scale.
        If (EjeY.Max - EjeY.Min) = 0 Then Exit Sub

        Dim Pluma As Pen
        Dim i As Integer
        Try
            ' Pixels per X unit, stored on Grilla for the mouse handlers; for example, a width of
            ' 500 over an axis of 0 to 1000 gives 0.5.
            Grilla.escalaX = PB_Grafico.Width / (EjeX.Max - EjeX.Min)
            If EjeY.Logaritmico Then
                ' Pixels per decade: with Min 0.01, Max 100 and a height of 400, there are 4
                ' decades, so the scale is 100.
                Grilla.escalaY = PB_Grafico.Height / (System.Math.Log10(EjeY.Max / EjeY.Min))
            Else
                Grilla.escalaY = PB_Grafico.Height / (EjeY.Max - EjeY.Min)
            End If

            e.Graphics.Transform = New Matrix(1, 0, 0, -1, 0, PB_Grafico.Height)

            ' Grafico de la curva
            If Not Puntos Is Nothing Then
                ' Sample spacing in X units; for example, 5 samples from 0 to 100 are 25 apart.
                ' With a single sample the loop below never runs.
                Dim SepX As Single = (Xmax - Xmin) / (Puntos.Length - 1)
                Pluma = New Pen(ColorAnalisis)

                For i = 0 To Puntos.Length - 2
                    ' Positions are measured from EjeX.Min, so samples outside the axis range fall
                    ' outside the box.
                    Dim X1 As Single = (Xmin - EjeX.Min + SepX * (i)) * Grilla.escalaX
                    Dim X2 As Single = (Xmin - EjeX.Min + SepX * (i + 1)) * Grilla.escalaX

                    Dim Y1, Y2 As Single

                    If EjeY.Logaritmico Then
                        ' On a log axis EjeY.Min maps to the bottom edge; a value of 1 with Min
                        ' 0.01 is 2 decades up, so it sits at 2*escalaY.
                        Y1 = System.Math.Log10(Puntos(i) / EjeY.Min) * Grilla.escalaY
                        Y2 = System.Math.Log10(Puntos(i + 1) / EjeY.Min) * Grilla.escalaY
                    Else
                        Y1 = (Puntos(i) - EjeY.Min) * Grilla.escalaY
                        Y2 = (Puntos(i + 1) - EjeY.Min) * Grilla.escalaY
                    End If
                    e.Graphics.DrawLine(Pluma, X1, Y1, X2, Y2)
                Next
                Pluma.Dispose()
            End If

            ' Grafico de la máscara
            If Not Mascaras Is Nothing Then
                Dim PlumaAlarma As Pen = New Pen(ColorAlarma)
                Dim PlumaPeligro As Pen = New Pen(ColorPeligro)
                ' Both polylines are walked with the same index, and the X positions come from the
                ' alarm polyline for both.
                Dim LineasAlarma As PointF() = Mascaras.LineasAlarma
                Dim LineasPeligro As PointF() = Mascaras.LineasPeligro

                For i = 0 To LineasAlarma.Length - 2
                    Dim X1 As Single = (LineasAlarma(i).X - EjeX.Min) * Grilla.escalaX
                    Dim X2 As Single = (LineasAlarma(i + 1).X - EjeX.Min) * Grilla.escalaX

                    Dim YA1, YA2, YP1, YP2 As Single

                    If EjeY.Logaritmico Then
                        YA1 = System.Math.Log10(LineasAlarma(i).Y / EjeY.Min) * Grilla.escalaY
                        YA2 = System.Math.Log10(LineasAlarma(i + 1).Y / EjeY.Min) * Grilla.escalaY
                        YP1 = System.Math.Log10(LineasPeligro(i).Y / EjeY.Min) * Grilla.escalaY
                        YP2 = System.Math.Log10(LineasPeligro(i + 1).Y / EjeY.Min) * Grilla.escalaY
                    Else
                        YA1 = (LineasAlarma(i).Y - EjeY.Min) * Grilla.escalaY
                        YA2 = (LineasAlarma(i + 1).Y - EjeY.Min) * Grilla.escalaY
                        YP1 = (LineasPeligro(i).Y - EjeY.Min) * Grilla.escalaY
                        YP2 = (LineasPeligro(i + 1).Y - EjeY.Min) * Grilla.escalaY
                    End If
                    e.Graphics.DrawLine(PlumaAlarma, X1, YA1, X2, YA2)
                    e.Graphics.DrawLine(PlumaPeligro, X1, YP1, X2, YP2)
                Next
                PlumaAlarma.Dispose()
                PlumaPeligro.Dispose()

            End If

        Catch ex As Exception
            ' Any exception in drawing is caught and dropped here, so the transform reset below
            ' still runs.
            Dim MSG As String = ex.Message
        End Try

        e.Graphics.Transform = New Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' In configuration mode, either applies an ongoing drag or looks for a line or point under the
    ''' cursor. In creation mode, the newest step follows the cursor until the next click.
    ''' </summary>
    Private Sub PB_Grafico_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_Grafico.MouseMove
        If Me.Funcionalidad = EnumFuncionalidad.ConfigDeMascaras And Not Mascaras Is Nothing Then
            ' Converts the pixel X back to axis units with the scale from the last paint; the
            ' values at ±2 pixels form the hit band.
            Dim ValorX As Single = Me.EjeX.Min + e.X / Me.Grilla.escalaX
            Dim ValorX1 As Single = Me.EjeX.Min + (e.X - 2) / Me.Grilla.escalaX
            Dim ValorX2 As Single = Me.EjeX.Min + (e.X + 2) / Me.Grilla.escalaX

            ' GetValorY falls as the pixel Y grows, so e.Y+2 gives the lower bound and e.Y-2 the
            ' upper bound, passed to BuscarLinea in that order.
            Dim ValorY As Single = GetValorY(e.Y)
            Dim ValorY2 As Single = GetValorY(e.Y + 2)
            Dim ValorY1 As Single = GetValorY(e.Y - 2)

            If MouseApretadoEnLinea Then
                ModificarLineaDeMascara(ValorX, ValorY)
                Me.PB_Grafico.Refresh()
            ElseIf MouseApretadoEnPunto Then
                ModificarPuntoDeMascara(ValorX, ValorY)
                Me.PB_Grafico.Refresh()
            Else
                BuscarLinea(ValorX, ValorX1, ValorX2, ValorY, ValorY2, ValorY1)
            End If
        End If

        ' Even count: the levels of the newest step follow the cursor. Odd count: its right edge
        ' follows the cursor, but only to the right of the previous edge.
        If Me.Funcionalidad = EnumFuncionalidad.CrearMascaras And Not PuntosAgregados = 0 Then
            If Math.IEEERemainder(PuntosAgregados, 2) = 0 Then
                Mascaras.Alarma(Mascaras.Alarma.Length - 1) = GetValorY(e.Y + SEP)
                Mascaras.Peligro(Mascaras.Peligro.Length - 1) = GetValorY(e.Y)
            Else
                Dim TempX As Single = Me.EjeX.Min + e.X / Me.Grilla.escalaX
                If TempX > Mascaras.Frecuencias(Mascaras.Frecuencias.Length - 2) Then
                    Mascaras.Frecuencias(Mascaras.Frecuencias.Length - 1) = TempX
                End If
            End If
            Me.PB_Grafico.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Hit test for mask editing. The danger polyline is searched before the alarm polyline, so the
    ''' danger line wins where the two overlap, and in each polyline the end points are checked
    ''' before the segments. The first match sets the cursor, Indice, the hover flags and the saved
    ''' value, then returns.
    ''' </summary>
    Private Sub BuscarLinea(ByVal X As Single, ByVal Xmin As Single, ByVal Xmax As Single, _
                            ByVal Y As Single, ByVal Ymin As Single, ByVal Ymax As Single)

        ' Hover state is rebuilt from scratch on every move, so nothing stays armed once the
        ' cursor leaves a line.
        PB_Grafico.Cursor = Cursors.Default
        HayLinea = False
        HayPunto = False
        UltimoPunto = False
        Dim i As Integer
        Dim Puntos As PointF() = Me.Mascaras.LineasPeligro

        If BuscarPunto(Puntos(0), Xmin, Xmax, ymin, ymax) Then
            indice = 0
            PuntoDePeligro = True
            Exit Sub
        ElseIf BuscarPunto(Puntos(Puntos.Length - 1), Xmin, Xmax, ymin, ymax) Then
            ' With two vertices per level, the last vertex belongs to the last level; for example,
            ' 6 vertices give Indice 2.
            indice = Puntos.Length / 2 - 1
            UltimoPunto = True
            PuntoDePeligro = True
            Exit Sub
        End If

        For i = 0 To Puntos.Length - 2
            ' Horizontal segment: the cursor X lies strictly between the segment's end X values
            ' and its Y is within the band. Dragging it moves a level up or down, hence the HSplit
            ' cursor.
            If ((Puntos(i).X < X And X < Puntos(i + 1).X) Or (Puntos(i).X > X And X > Puntos(i + 1).X)) AndAlso (Puntos(i).Y < ymax And Puntos(i).Y > ymin) Then
                ' Busqueda en lineas verticales
                PB_Grafico.Cursor = Cursors.HSplit
                HayLinea = True
                LineaDePeligro = True
                ' Horizontal segments sit at even positions, so i/2 is the level index; for
                ' example, i = 4 gives level 2.
                indice = i / 2
                ' Stores the level's Y, which a cancel restores.
                ValorPrevioX = Puntos(i).Y
                Exit Sub
            End If
            ' Vertical step: the cursor Y lies between the step's end Y values and its X is within
            ' the band. Dragging it moves a frequency boundary, hence the VSplit cursor.
            If ((Puntos(i).Y > Y And Y > Puntos(i + 1).Y) Or (Puntos(i).Y < Y And Y < Puntos(i + 1).Y)) AndAlso (Puntos(i).X < Xmax And Puntos(i).X > Xmin) Then
                ' Busqueda en lineas horizontales
                PB_Grafico.Cursor = Cursors.VSplit
                HayLinea = True
                LineaDePeligro = True
                ' Vertical steps sit at odd positions, so (i+1)/2 is the boundary between two
                ' levels; for example, i = 1 gives Frecuencias(1).
                indice = (i + 1) / 2
                ValorPrevioX = Puntos(i).X
                Exit Sub
            End If
        Next

        ' Reached only when nothing on the danger polyline was hit; same search on the alarm
        ' polyline, with the danger flags cleared.
        Puntos = Me.Mascaras.LineasAlarma
        If BuscarPunto(Puntos(0), Xmin, Xmax, ymin, ymax) Then
            indice = 0
            PuntoDePeligro = False
            Exit Sub
        ElseIf BuscarPunto(Puntos(Puntos.Length - 1), Xmin, Xmax, ymin, ymax) Then
            UltimoPunto = True
            indice = Puntos.Length / 2 - 1
            PuntoDePeligro = False
            Exit Sub
        End If

        For i = 0 To Puntos.Length - 2
            If ((Puntos(i).X < X And X < Puntos(i + 1).X) Or (Puntos(i).X > X And X > Puntos(i + 1).X)) AndAlso (Puntos(i).Y < ymax And Puntos(i).Y > ymin) Then
                ' Busqueda en lineas verticales
                PB_Grafico.Cursor = Cursors.HSplit
                HayLinea = True
                LineaDePeligro = False
                indice = i / 2
                ValorPrevioX = Puntos(i).Y
                Exit Sub
            End If
            If ((Puntos(i).Y > Y And Y > Puntos(i + 1).Y) Or (Puntos(i).Y < Y And Y < Puntos(i + 1).Y)) AndAlso (Puntos(i).X < Xmax And Puntos(i).X > Xmin) Then
                ' Busqueda en lineas horizontales
                PB_Grafico.Cursor = Cursors.VSplit
                HayLinea = True
                LineaDePeligro = False
                indice = (i + 1) / 2
                ValorPrevioX = Puntos(i).X
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True when the point lies strictly inside the band on both axes. As side effects it
    ''' marks a point hover, saves the point's coordinates for a cancel and shows the move cursor.
    ''' </summary>
    Private Function BuscarPunto(ByVal Punto As PointF, ByVal Xmin As Single, ByVal Xmax As Single, _
                           ByVal Ymin As Single, ByVal Ymax As Single) As Boolean

        If Punto.Y < Ymax And Punto.Y > Ymin And Punto.X < Xmax And Punto.X > Xmin Then
            ' Busqueda en puntos
            HayPunto = True
            ValorPrevioX = Punto.X
            ValorPrevioY = Punto.Y
            Me.PB_Grafico.Cursor = Cursors.SizeAll
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Applies a line drag. The cursor chosen by BuscarLinea decides the kind: VSplit moves a
    ''' frequency boundary; otherwise the danger or alarm level of step Indice moves. The tooltip
    ''' shows the new value.
    ''' </summary>
    Private Sub ModificarLineaDeMascara(ByVal X As Single, ByVal Y As Single)
        If CancelarModificacion Then
            X = ValorPrevioX
            ' On cancel, both coordinates take the saved value, since only the one matching the
            ' line kind is used below.
            Y = ValorPrevioX
        End If

        Dim Leyenda As String = ""

        If Me.PB_Grafico.Cursor Is Cursors.VSplit Then
            ' A boundary stays between its neighbours: with neighbours at 100 and 200, X = 250
            ' gives 200 and X = 50 gives 100. Indice is at least 1 here, because vertical steps
            ' give (i+1)/2.
            If X > Me.Mascaras.Frecuencias(Indice - 1) Then
                If X < Me.Mascaras.Frecuencias(Indice + 1) Then
                    Me.Mascaras.Frecuencias(Indice) = X
                    Leyenda = Math.Round(Me.Mascaras.Frecuencias(Indice), Me.EjeX.Exactitud).ToString & " " & Me.EjeX.Unidad
                Else
                    Me.Mascaras.Frecuencias(Indice) = Me.Mascaras.Frecuencias(Indice + 1)
                End If
            Else
                Me.Mascaras.Frecuencias(Indice) = Me.Mascaras.Frecuencias(Indice - 1)
            End If

        ElseIf LineaDePeligro Then
            ' The danger level must stay above the alarm level and within 1% of the axis limits;
            ' with Max 10, Y = 9.95 becomes 9.9. At or below the alarm level it collapses onto the
            ' alarm level.
            If Y > Me.Mascaras.Alarma(Indice) Then
                If Y < EjeY.Max * 0.99 Then
                    If Y > EjeY.Min * 1.01 Then
                        Me.Mascaras.Peligro(Indice) = Y
                        Leyenda = Math.Round(Y, Me.EjeY.Exactitud).ToString & " " & Me.EjeY.Unidad
                    Else
                        Me.Mascaras.Peligro(Indice) = EjeY.Min * 1.01
                    End If
                Else
                    Me.Mascaras.Peligro(Indice) = EjeY.Max * 0.99
                End If
            Else
                Me.Mascaras.Peligro(Indice) = Me.Mascaras.Alarma(Indice)
            End If
        Else
            ' The alarm level mirrors the danger rule: it must stay below the danger level, and
            ' otherwise it collapses onto it.
            If Y < Me.Mascaras.Peligro(Indice) Then
                If Y < EjeY.Max * 0.99 Then
                    If Y > EjeY.Min * 1.01 Then
                        Me.Mascaras.Alarma(Indice) = Y
                        Leyenda = Math.Round(Y, Me.EjeY.Exactitud).ToString & " " & Me.EjeY.Unidad
                    Else
                        Me.Mascaras.Alarma(Indice) = EjeY.Min * 1.01
                    End If
                Else
                    Me.Mascaras.Alarma(Indice) = EjeY.Max * 0.99
                End If
            Else
                Me.Mascaras.Alarma(Indice) = Me.Mascaras.Peligro(Indice)
            End If
        End If

        ' Negative levels are raised to zero after any move.
        If Me.Mascaras.Alarma(Indice) < 0 Then Me.Mascaras.Alarma(Indice) = 0
        If Me.Mascaras.Peligro(Indice) < 0 Then Me.Mascaras.Peligro(Indice) = 0

        ' A cancel ends the drag and resets the cursor; otherwise the tooltip shows the rounded
        ' value with its unit, and it stays empty when a limit was hit.
        If CancelarModificacion Then
            CancelarModificacion = False
            Me.HayLinea = False
            MouseApretadoEnLinea = False
            PB_Grafico.Cursor = Cursors.Default
        Else
            Me.TP.SetToolTip(PB_Grafico, Leyenda)
        End If
    End Sub

    ''' <summary>
    ''' Applies a drag of an end point. It changes one level of step Indice and one outer frequency
    ''' edge: the left edge for the first point, the right edge for the last point.
    ''' </summary>
    Private Sub ModificarPuntoDeMascara(ByVal X As Single, ByVal Y As Single)

        If CancelarModificacion Then
            X = ValorPrevioX
            Y = ValorPrevioY
        End If

        ' The axis margins here are one unit, not 1%, unless the axis spans one unit or less,
        ' where 1% of the span keeps the level inside the axis.
        Dim Margen As Single = If(Me.EjeY.Max - Me.EjeY.Min > 1, 1, (Me.EjeY.Max - Me.EjeY.Min) / 100)

        ' The level is kept strictly inside the axis; at or above Max it is set to Max - Margen,
        ' so with Max 50 it becomes 49.
        If PuntoDePeligro Then
            ' Same ordering between danger and alarm as in ModificarLineaDeMascara.
            If Y > Me.Mascaras.Alarma(Indice) Then
                If Y > Me.EjeY.Min Then
                    If Y < Me.EjeY.Max Then
                        Me.Mascaras.Peligro(Indice) = Y
                    Else
                        Me.Mascaras.Peligro(Indice) = Me.EjeY.Max - Margen
                    End If
                Else
                    Me.Mascaras.Peligro(Indice) = Me.EjeY.Min + Margen
                End If
            Else
                Me.Mascaras.Peligro(Indice) = Me.Mascaras.Alarma(Indice)
            End If
        Else
            If Y < Me.Mascaras.Peligro(Indice) Then
                If Y > Me.EjeY.Min Then
                    If Y < Me.EjeY.Max Then
                        Me.Mascaras.Alarma(Indice) = Y
                    Else
                        Me.Mascaras.Alarma(Indice) = Me.EjeY.Max - Margen
                    End If
                Else
                    Me.Mascaras.Alarma(Indice) = Me.EjeY.Min + Margen
                End If
            Else
                Me.Mascaras.Alarma(Indice) = Me.Mascaras.Peligro(Indice)
            End If
        End If

        ' The first point moves Frecuencias(0), kept between EjeX.Min and Frecuencias(1). The last
        ' point moves Frecuencias(Indice+1), kept between Frecuencias(Indice) and EjeX.Max.
        ' UltimoPunto tells the last point of a one-level mask, where Indice is also 0, from the
        ' first.
        If Indice = 0 And Not UltimoPunto Then
            If X > Me.EjeX.Min Then
                If X < Mascaras.Frecuencias(Indice + 1) Then
                    Me.Mascaras.Frecuencias(Indice) = X
                Else
                    Me.Mascaras.Frecuencias(Indice) = Mascaras.Frecuencias(Indice + 1)
                End If
            Else
                Me.Mascaras.Frecuencias(Indice) = Me.EjeX.Min
            End If
        Else
            If X < Me.EjeX.Max Then
                If X > Me.Mascaras.Frecuencias(Indice) Then
                    Me.Mascaras.Frecuencias(Indice + 1) = X
                Else
                    Me.Mascaras.Frecuencias(Indice + 1) = Me.Mascaras.Frecuencias(Indice)
                End If
            Else
                Me.Mascaras.Frecuencias(Indice + 1) = Me.EjeX.Max
            End If
        End If

        ' A cancel ends the drag; unlike a line drag, a point drag shows no tooltip.
        If CancelarModificacion Then
            CancelarModificacion = False
            Me.HayPunto = False
            MouseApretadoEnPunto = False
            PB_Grafico.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' In configuration mode, a left press arms a drag of whatever is hovered, and a right press
    ''' during a drag requests a cancel. In creation mode, a left press adds to the mask and a right
    ''' press finishes it.
    ''' </summary>
    Private Sub PB_Grafico_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_Grafico.MouseDown
        If Me.Funcionalidad = EnumFuncionalidad.ConfigDeMascaras Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                MouseApretadoEnLinea = HayLinea
                MouseApretadoEnPunto = HayPunto
            End If
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If MouseApretadoEnLinea Or MouseApretadoEnPunto Then
                    CancelarModificacion = True
                End If
            End If
        End If

        If Me.Funcionalidad = EnumFuncionalidad.CrearMascaras Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' First click: one step with zero width at the cursor X, danger level at the
                ' cursor, alarm level SEP pixels below.
                If PuntosAgregados = 0 Then

                    Dim Frecuencias(1) As Single
                    Dim Alarma(0) As Single
                    Dim Peligro(0) As Single

                    Frecuencias(0) = Me.EjeX.Min + e.X / Me.Grilla.escalaX
                    Frecuencias(1) = Frecuencias(0)
                    Peligro(0) = GetValorY(e.Y)
                    Alarma(0) = GetValorY(e.Y + SEP)

                    If Alarma(0) < 0 Then Alarma(0) = 0
                    If Peligro(0) < 0 Then Peligro(0) = 0

                    Mascaras = New ClsMascara(Alarma, Peligro, Frecuencias)
                    PuntosAgregados = 1
                ElseIf Math.IEEERemainder(PuntosAgregados, 2) = 0 Then
                    Mascaras.Alarma(Mascaras.Alarma.Length - 1) = GetValorY(e.Y + SEP)
                    Mascaras.Peligro(Mascaras.Peligro.Length - 1) = GetValorY(e.Y)
                    If Mascaras.Alarma(Mascaras.Alarma.Length - 1) < 0 Then Mascaras.Alarma(Mascaras.Alarma.Length - 1) = 0
                    If Mascaras.Peligro(Mascaras.Peligro.Length - 1) < 0 Then Mascaras.Peligro(Mascaras.Peligro.Length - 1) = 0
                    PuntosAgregados += 1
                Else
                    ' Odd count: fixes the right edge, then grows each array by one element and
                    ' starts a new zero-width step at the same X with copied levels. For example,
                    ' Frecuencias [f0, f0] with Alarma [a0] becomes [f0, x, x] with [a0, a0].
                    ' Clicks at or left of the previous edge are ignored.
                    Dim TempX As Single = Me.EjeX.Min + e.X / Me.Grilla.escalaX
                    If TempX > (Mascaras.Frecuencias(Mascaras.Frecuencias.Length - 2)) Then
                        Me.Mascaras.Frecuencias(Mascaras.Frecuencias.Length - 1) = TempX
                        ReDim Preserve Me.Mascaras.Alarma(Mascaras.Alarma.Length)
                        ReDim Preserve Me.Mascaras.Peligro(Mascaras.Peligro.Length)
                        ReDim Preserve Me.Mascaras.Frecuencias(Mascaras.Frecuencias.Length)

                        Me.Mascaras.Frecuencias(Mascaras.Frecuencias.Length - 1) = TempX
                        Me.Mascaras.Alarma(Mascaras.Alarma.Length - 1) = Mascaras.Alarma(Mascaras.Alarma.Length - 2)
                        Me.Mascaras.Peligro(Mascaras.Peligro.Length - 1) = Mascaras.Peligro(Mascaras.Peligro.Length - 2)
                        PuntosAgregados += 1
                    End If
                End If
            End If

            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Goes through the Funcionalidad setter, which drops an unfinished trailing step
                ' before the event is raised.
                Me.Funcionalidad = EnumFuncionalidad.Normal
                RaiseEvent MascaraCreada()
            End If
            Me.PB_Grafico.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Releasing the left button ends any drag and clears the tooltip; the hover flags stay until
    ''' the next move.
    ''' </summary>
    Private Sub PB_Grafico_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_Grafico.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseApretadoEnLinea = False
            MouseApretadoEnPunto = False
            Me.TP.SetToolTip(PB_Grafico, "")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Inverse of the plot mapping for a pixel Y measured from the top. Log axis:
    ''' Min*10^((Height-y)/escalaY), so with Height 400, escalaY 100 and Min 0.01, y = 200 gives 1.
    ''' Linear axis: Max - y/escalaY, so with Max 10 and escalaY 40, y = 100 gives 7.5.
    ''' </summary>
    Private Function GetValorY(ByVal PosMouseY As Integer) As Single
        If EjeY.Logaritmico Then
            Return 10 ^ ((PB_Grafico.Height - PosMouseY) / Grilla.escalaY) * EjeY.Min
        Else
            Return EjeY.Max - PosMouseY / Grilla.escalaY
        End If
    End Function

    Private Sub AnalisisPreview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key code 27 is Escape; it ends creation the same way a right click does, but only while
        ' the control has focus.
        If Me.Funcionalidad = EnumFuncionalidad.CrearMascaras And e.KeyValue = 27 Then
            Me.Funcionalidad = EnumFuncionalidad.Normal
            RaiseEvent MascaraCreada()
        End If
    End Sub

    Private Sub PB_Grafico_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Grafico.DoubleClick
        ' Passes double-clicks on the plot to the control's own DoubleClick event, so the host's
        ' handlers receive them.
        MyBase.OnDoubleClick(e)
    End Sub

#Region " Métodos de Repintado "

    ''' <summary>
    ''' Draws the X axis title on the second text row, centred under the plot, and scales it down
    ''' when it is wider than the plot. Below it go the min and max labels and as many evenly spaced
    ''' intermediate labels as fit.
    ''' </summary>
    Private Sub PB_X_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_X.Paint
        Dim Brocha As New SolidBrush(EjeX.ColorFuente)
        Dim Tamaño As SizeF
        Dim i As Integer
        e.Graphics.Clear(BackColor)

        Tamaño = e.Graphics.MeasureString(EjeX.Texto & " " & EjeX.Unidad, EjeX.Fuente)
        If PB_Grafico.Width > Tamaño.Width Then
            e.Graphics.DrawString(EjeX.Texto & " " & EjeX.Unidad, EjeX.Fuente, Brocha, PB_Grafico.Location.X + (PB_Grafico.Width - Tamaño.Width) / 2, Tamaño.Height + 2)
        Else
            Dim escala As Single = PB_Grafico.Width / Tamaño.Width
            If Not escala = 0 Then
                e.Graphics.Transform = New Matrix(escala, 0, 0, escala, 0, Tamaño.Height + 2)
                e.Graphics.DrawString(EjeX.Texto & " " & EjeX.Unidad, EjeX.Fuente, Brocha, PB_Grafico.Location.X / escala, 0)
            End If
        End If

        e.Graphics.Transform = New Matrix(1, 0, 0, 1, 0, 0)

        ' The min label is centred on the plot's left edge; the max label is right-aligned to the
        ' control's right edge.
        Dim frMin As Single = System.Math.Round(EjeX.Min, EjeX.Exactitud)
        Dim frMax As Single = System.Math.Round(EjeX.Max, EjeX.Exactitud)
        Dim escMin, escMax, escSepMin, escSepMax As Single

        Tamaño = e.Graphics.MeasureString(frMin.ToString, EjeX.Fuente)
        escMin = PB_Grafico.Location.X - Tamaño.Width / 2

        Tamaño = e.Graphics.MeasureString(frMax.ToString, EjeX.Fuente)
        escMax = Me.Width - Tamaño.Width
        ' When even the two end labels do not fit, nothing more is drawn.
        If escMax - escMin < Tamaño.Width Then Brocha.Dispose() : Exit Sub

        e.Graphics.DrawString(frMin.ToString, EjeX.Fuente, Brocha, escMin, 0)
        e.Graphics.DrawString(frMax.ToString, EjeX.Fuente, Brocha, escMax, 0)

        ' A sample number sets the width assumed for each intermediate label.
        Tamaño = e.Graphics.MeasureString("123.456", EjeX.Fuente)

        ' Takes the largest count from MaxDivisiones down to 2 whose labels, at 1.05 times the
        ' sample width, fit in the span minus one label. With a span of 300, a label width of 40
        ' and MaxDivisiones 4: 260 ≥ 168, so i = 4. When none fit, the loop ends with i = 1.
        For i = Me.EjeX.MaxDivisiones To 2 Step -1
            If escMax - escMin - Tamaño.Width < Tamaño.Width * 1.05 * i Then
            Else
                Exit For
            End If
        Next

        If i > 1 Then
            For j As Integer = 1 To i - 1
                e.Graphics.DrawString(System.Math.Round(EjeX.Min + j * (EjeX.Max - EjeX.Min) / i, EjeX.Exactitud).ToString, EjeX.Fuente, Brocha, escMin + j * (escMax - escMin) / i, 0)
            Next
        End If
        Brocha.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the Y axis title rotated to read bottom to top, then the max label at the top, the min
    ''' label at the bottom and right-aligned intermediate labels, with fewer divisions when the box
    ''' is short.
    ''' </summary>
    Private Sub PB_Y_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Y.Paint
        Dim Brocha As New SolidBrush(EjeY.ColorFuente)
        Dim SepV As Single = (EjeY.Max - EjeY.min) / Grilla.DivY
        Dim SepP As Single = PB_Y.Height / Grilla.DivY
        Dim It As Short = 1
        e.Graphics.Transform = New Matrix(1, 0, 0, 1, 0, 0)

        Dim Xmax, Xmin As Single
        Dim s As String

        Dim Tamaño As SizeF = e.Graphics.MeasureString(EjeY.Texto & " " & EjeY.Unidad, EjeY.Fuente)

        ' Matrix (0,-1,1,0) maps (x, y) to (y, -x + offset), turning the text 90 degrees
        ' counterclockwise; the offset centres it vertically.
        e.Graphics.Transform = New Matrix(0, -1, 1, 0, 0, (PB_Y.Height - Tamaño.Width) / 2 + Tamaño.Width)
        If PB_Y.Height > Tamaño.Width Then
            e.Graphics.DrawString(EjeY.Texto & " " & EjeY.Unidad, EjeY.Fuente, Brocha, 0, 0)
        Else
            Dim escala As Single = PB_Y.Height / Tamaño.Width
            If Not escala = 0 Then
                e.Graphics.Transform = New Matrix(0, -escala, escala, 0, 0, PB_Y.Height)
                e.Graphics.DrawString(EjeY.Texto & " " & EjeY.Unidad, EjeY.Fuente, Brocha, escala, 0)
            End If
        End If


        e.Graphics.Transform = New Matrix(1, 0, 0, 1, 0, 0)
        Tamaño = e.Graphics.MeasureString("A01", EjeY.Fuente)
        ' Below two label heights there is room for no numbers at all.
        If PB_Y.Height < Tamaño.Height * 2 Then Brocha.Dispose() : Exit Sub
        If PB_Y.Height < Tamaño.Height * (EjeY.MaxDivisiones + 1) Then It = EjeY.MaxDivisiones

        s = System.Math.Round(EjeY.Max, EjeY.Exactitud).ToString
        Tamaño = e.Graphics.MeasureString(s, EjeY.Fuente)
        e.Graphics.DrawString(s, EjeY.Fuente, Brocha, PB_Y.Width - Tamaño.Width, 0)

        s = System.Math.Round(EjeY.Min, EjeY.Exactitud).ToString
        Tamaño = e.Graphics.MeasureString(s, EjeY.Fuente)
        e.Graphics.DrawString(s, EjeY.Fuente, Brocha, PB_Y.Width - Tamaño.Width, PB_Y.Height - Tamaño.Height)


        ' Drops divisions until each label has 1.3 times its height; with height 200, label height
        ' 15 and DivY 10, 10*19.5 = 195 fits. OnChanges runs the same loop, so the widths it
        ' measures match what is drawn.
        Dim divY As Integer = Grilla.DivY
        Do While divY > 1 And divY * Tamaño.Height * 1.3 > PB_Y.Height
            divY -= 1
            SepV = (EjeY.Max - EjeY.Min) / divY
            SepP = PB_Y.Height / divY
        Loop

        For i As Integer = 1 To divY - 1
            If EjeY.Logaritmico Then
                Dim Leff As Single = System.Math.Log10(EjeY.Max / EjeY.Min)
                ' Log labels are spaced evenly in decades: with Min 0.01, Max 100 and divY 4,
                ' label 1 is 0.01*10^3 = 10.
                s = System.Math.Round(EjeY.Min * 10 ^ (Leff * (divY - i) / divY), EjeY.Exactitud).ToString
            Else
                s = System.Math.Round(EjeY.Max - SepV * i, EjeY.Exactitud).ToString
            End If
            Tamaño = e.Graphics.MeasureString(s, EjeY.Fuente)

            ' Each label is centred vertically on its division line.
            Dim Ye As Single = i * SepP - Tamaño.Height / 2
            e.Graphics.DrawString(s, EjeY.Fuente, Brocha, PB_Y.Width - Tamaño.Width, Ye)
        Next
        Brocha.Dispose()

    End Sub

    Private Sub PB_Titulo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Titulo.Paint
        Dim Brocha As New SolidBrush(Titulo.ColorFuente)
        ' Centred on the whole control's width, not on the plot.
        e.Graphics.DrawString(Titulo.Texto, Titulo.Fuente, Brocha, (Me.Width - e.Graphics.MeasureString(Titulo.Texto, Titulo.Fuente).Width) / 2, 0)
        Brocha.Dispose()
    End Sub

#End Region

#Region " Propiedades del control "
    ''' <summary>
    ''' Propiedad que define el color de la máscara de alarma.
    ''' </summary>
    ''' <value>Color</value>
    Public Property ColorAlarma() As Color
        Get
            ' Colours are read at paint time; the colour setters trigger no repaint.
            Return Me._ColorAlarma
        End Get
        Set(ByVal Value As Color)
            Me._ColorAlarma = Value
        End Set
    End Property

    ''' <summary>
    ''' Propiedad que define el color de la máscara de peligro.
    ''' </summary>
    ''' <value>Color</value>
    Public Property ColorPeligro() As Color
        Get
            Return Me._ColorPeligro
        End Get
        Set(ByVal Value As Color)
            Me._ColorPeligro = Value
        End Set
    End Property

    ''' <summary>
    ''' Propiedad que define el color con el cual se grafica el análisis en espectros o cascada. 
    ''' </summary>
    ''' <value>Color</value>
    Private _ColorAnalisis As Color = Color.Blue
    Public Property ColorAnalisis() As Color
        Get
            Return Me._ColorAnalisis
        End Get
        Set(ByVal Value As Color)
            Me._ColorAnalisis = Value
        End Set
    End Property

#End Region


#Region " Propiedades públicas "

#Region " Estilo "

#Region " Grilla "

    ''' <summary>
    ''' Grid style plus the current plot scales. Each setter raises OnChanges only on a real change,
    ''' and the control answers with a relayout and a repaint.
    ''' </summary>
    Public Class ClsGrilla

        Friend Event OnChanges()

        Private _ColorLineas As Color = Color.Black
        ''' <summary>
        ''' Default grid background, given as opaque ARGB.
        ''' </summary>
        Private _ColorFondo As Color = Color.FromArgb(255, 193, 196, 209)
        Private _ColorBorde As Color = Color.Black
        Private _DivX As Short
        Private _DivY As Short
        Private _EstiloLineas As DashStyle

        ''' <summary>
        ''' Written by Graficar on every paint and read by the mouse handlers and GetValorY.
        ''' </summary>
        Friend escalaY As Single
        Friend escalaX As Single

        ''' <summary>
        ''' Propiedad que define el color de las líneas de la grilla.
        ''' </summary>
        ''' <value>Color</value>
        Public Property ColorLineas() As Color
            Get
                Return Me._ColorLineas
            End Get
            Set(ByVal Value As Color)
                If Not Me._ColorLineas.Equals(Value) Then
                    Me._ColorLineas = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define el color de fondo de la grilla.
        ''' </summary>
        ''' <value>Color</value>
        Public Property ColorFondo() As Color
            Get
                Return Me._ColorFondo
            End Get
            Set(ByVal Value As Color)
                If Not Me._ColorFondo.Equals(Value) Then
                    Me._ColorFondo = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que establece la cantidad de divisiones Verticales de la grilla.
        ''' </summary>
        ''' <value> Las divisiones deben ser mayores a 0</value>
        Public Property DivX() As Short
            Get
                Return Me._DivX
            End Get
            Set(ByVal Value As Short)
                If Not Me._DivX = Value Then
                    Me._DivX = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que establece la cantidad de divisiones Horizontales de la grilla.
        ''' </summary>
        ''' <value> Las divisiones deben ser mayores a 0</value>
        Public Property DivY() As Short
            Get
                Return Me._DivY
            End Get
            Set(ByVal Value As Short)
                If Not Me._DivY = Value Then
                    Me._DivY = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que establece el estilo en el cual serán dibujadas las líneas de la grilla.
        ''' </summary>
        ''' <value>DashStyle</value>
        Public Property EstiloLineas() As DashStyle
            Get
                Return Me._EstiloLineas
            End Get
            Set(ByVal Value As DashStyle)
                ' Custom is refused, as DibujarGrilla builds its minor-line style from this value.
                If (Not Me._EstiloLineas = Value) And (Not Value = DashStyle.Custom) Then
                    Me._EstiloLineas = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que establece el color del borde de la grilla.
        ''' </summary>
        ''' <value></value>
        Public Property ColorBorde() As Color
            Get
                Return Me._ColorBorde
            End Get
            Set(ByVal Value As Color)
                ' Unlike the other setters, this one raises no OnChanges, so a new border colour
                ' appears only at the next repaint.
                Me._ColorBorde = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Propiedad que define el estilo de la grilla.
    ''' </summary>
    ''' <value>ClsGrilla</value>
    Public Property Grilla() As ClsGrilla
        Get
            Return Me._Grilla
        End Get
        Set(ByVal Value As ClsGrilla)
            ' Assigning a new object rebinds the WithEvents field, so its OnChanges reaches this
            ' control, but the assignment triggers no relayout by itself.
            Me._Grilla = Value
        End Set
    End Property

#End Region

#Region " Ejes "

    ''' <summary>
    ''' Range, labels and scale type of one axis. Setters raise OnChanges only when the value
    ''' differs; Fuente, Texto and Unidad compare by reference, so an equal but distinct string
    ''' still raises it.
    ''' </summary>
    Public Class ClsEje

        Friend Event OnChanges()

        Private _Min As Single
        Private _Max As Single
        Private _Fuente As Font = New Font("arial", 8)
        Private _MaxDivisiones As Short = 4
        Private _ColorFuente As Color
        Private _Texto As String
        Private _Unidad As String
        Private _Exactitud As Short = 2
        Private _Logaritmico As Boolean = False

        ''' <summary>
        ''' Propiedad que define el valor mínimo del eje.
        ''' </summary>
        ''' <value>Single</value>
        Public Property Min() As Single
            Get
                Return Me._Min
            End Get
            Set(ByVal Value As Single)
                If Value <> Me._Min Then
                    Me._Min = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define el valor máximo del eje.
        ''' </summary>
        ''' <value>Single</value>
        Public Property Max() As Single
            Get
                Return Me._Max
            End Get
            Set(ByVal Value As Single)
                If Me._Max <> Value Then
                    Me._Max = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que establece la cantidad máxima de divisiones del eje.
        ''' </summary>
        ''' <value> Las divisiones deben ser mayores a 0</value>
        Public Property MaxDivisiones() As Short
            Get
                Return Me._MaxDivisiones
            End Get
            Set(ByVal Value As Short)
                ' Zero or negative counts are ignored, keeping the label loops from dividing by
                ' zero.
                If Value > 0 AndAlso Me._MaxDivisiones <> Value Then
                    Me._MaxDivisiones = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define la fuente del texto del eje.
        ''' </summary>
        ''' <value>Font</value>
        Public Property Fuente() As Font
            Get
                Return Me._Fuente
            End Get
            Set(ByVal Value As Font)
                If Not Me._Fuente Is Value Then
                    Me._Fuente = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define el color del texto del eje.
        ''' </summary>
        ''' <value>Color</value>
        Public Property ColorFuente() As Color
            Get
                Return Me._ColorFuente
            End Get
            Set(ByVal Value As Color)
                If Not Me._ColorFuente.Equals(Value) Then
                    Me._ColorFuente = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define el texto del eje.
        ''' </summary>
        ''' <value>String</value>
        Public Property Texto() As String
            Get
                Return Me._Texto
            End Get
            Set(ByVal Value As String)
                If Not Me._Texto Is Value Then
                    Me._Texto = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define la unidad del eje.
        ''' </summary>
        ''' <value>String</value>
        Public Property Unidad() As String
            Get
                Return Me._Unidad
            End Get
            Set(ByVal Value As String)
                If Not Me._Unidad Is Value Then
                    Me._Unidad = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define la cantidad de decimales de los valores del eje.
        ''' </summary>
        ''' <value>Short</value>
        Public Property Exactitud() As Short
            Get
                Return Me._Exactitud
            End Get
            Set(ByVal Value As Short)
                ' Used as the digits argument of Math.Round wherever labels and tooltips are
                ' rounded.
                If Me._Exactitud <> Value Then
                    Me._Exactitud = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que indica si el eje es logarítmico.
        ''' </summary>
        ''' <value>Boolean</value>
        Public Property Logaritmico() As Boolean
            Get
                Return Me._Logaritmico
            End Get
            Set(ByVal Value As Boolean)
                If Me._Logaritmico <> Value Then
                    Me._Logaritmico = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Propiedad que define el eje X.
    ''' </summary>
    ''' <value>ClsEje</value>
    Public Property EjeX() As ClsEje
        Get
            Return Me._EjeX
        End Get
        Set(ByVal Value As ClsEje)
            Me._EjeX = Value
        End Set
    End Property

    ''' <summary>
    ''' Propiedad que define el eje Y.
    ''' </summary>
    ''' <value>ClsEje</value>
    Public Property EjeY() As ClsEje
        Get
            Return Me._EjeY
        End Get
        Set(ByVal Value As ClsEje)
            Me._EjeY = Value
        End Set
    End Property

#End Region

#Region " Título "

    Public Class ClsTitulo

        Friend Event OnChanges()

        Private _Fuente As Font = New Font("arial", 8)
        Private _ColorFuente As Color
        Private _Texto As String

        ''' <summary>
        ''' Propiedad que define la fuente del título.
        ''' </summary>
        ''' <value>Font</value>
        Public Property Fuente() As Font
            Get
                Return Me._Fuente
            End Get
            Set(ByVal Value As Font)
                If Not Me._Fuente Is Value Then
                    Me._Fuente = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define el color del título.
        ''' </summary>
        ''' <value>Color</value>
        Public Property ColorFuente() As Color
            Get
                Return Me._ColorFuente
            End Get
            Set(ByVal Value As Color)
                If Not Me._ColorFuente.Equals(Value) Then
                    Me._ColorFuente = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Propiedad que define el texto del título.
        ''' </summary>
        ''' <value>String</value>
        Public Property Texto() As String
            Get
                Return Me._Texto
            End Get
            Set(ByVal Value As String)
                If Not Me._Texto Is Value Then
                    Me._Texto = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Propiedad que define el título del gráfico.
    ''' </summary>
    ''' <value>ClsTitulo</value>
    Public Property Titulo() As ClsTitulo
        Get
            Return Me._Titulo
        End Get
        Set(ByVal Value As ClsTitulo)
            Me._Titulo = Value
        End Set
    End Property

#End Region

#End Region

    ''' <summary>
    ''' Normal only displays. ConfigDeMascaras lets the user drag lines and points of the current
    ''' mask. CrearMascaras builds a new mask from clicks.
    ''' </summary>
    Public Enum EnumFuncionalidad
        Normal
        ConfigDeMascaras
        CrearMascaras
    End Enum

    ''' <summary>
    ''' Propiedad que indica el funcionamiento actual del control.
    ''' </summary>
    ''' <value></value>
    Public Property Funcionalidad() As EnumFuncionalidad
        Get
            Return Me._Funcionalidad
        End Get
        Set(ByVal Value As EnumFuncionalidad)
            ' Leaving creation with an even count >0 drops the trailing zero-width step whose
            ' levels were never clicked; ReDim Preserve to Length-2 shortens each array by one.
            ' Entering creation discards the mask and resets the click count.
            If Value <> EnumFuncionalidad.CrearMascaras Then
                If Me._Funcionalidad = EnumFuncionalidad.CrearMascaras Then
                    If Math.IEEERemainder(PuntosAgregados, 2) = 0 And PuntosAgregados > 0 Then
                        ReDim Preserve Mascaras.Alarma(Mascaras.Alarma.Length - 2)
                        ReDim Preserve Mascaras.Peligro(Mascaras.Peligro.Length - 2)
                        ReDim Preserve Mascaras.Frecuencias(Mascaras.Frecuencias.Length - 2)
                    End If

                    PB_Grafico.Cursor = Cursors.Default
                    PB_Grafico.Refresh()
                End If
            Else
                Mascaras = Nothing
                PuntosAgregados = 0
                PB_Grafico.Cursor = Cursores.PeligroAlarma
                PB_Grafico.Refresh()
            End If

            ' Stored last, so the checks above still see the previous mode.
            Me._Funcionalidad = Value

        End Set
    End Property

#End Region

    ''' <summary>
    ''' WithEvents lets the Handles clause of OnChanges receive changes from these four objects.
    ''' </summary>
    Private WithEvents _Titulo As New ClsTitulo
    Private WithEvents _Grilla As New ClsGrilla
    Private WithEvents _EjeX As New ClsEje
    Private WithEvents _EjeY As New ClsEje

    ''' <summary>
    ''' Loads samples and mask, then, when Autoscalar is set, fits the X axis to the data range and
    ''' the Y axis to the data and mask extremes. The whole update happens inside BeginEdit/EndEdit,
    ''' so layout runs once.
    ''' </summary>
    Public Sub MostrarAnalisis(ByVal Puntos() As Single, ByVal Mascaras As ClsMascara, ByVal Xmin As Single, ByVal Xmax As Single, Optional ByVal Autoescalar As Boolean = True)

        ' In creation mode the given mask is ignored and the mask being built is discarded.
        If Me.Funcionalidad = EnumFuncionalidad.CrearMascaras Then
            Me.Mascaras = Nothing
            PuntosAgregados = 0
        Else
            Me.Mascaras = Mascaras
        End If

        Me.Puntos = Puntos
        Me.Xmax = Xmax
        Me.Xmin = Xmin


        Me.BeginEdit()

        If Autoescalar Then
            Dim i As Integer
            ' Both extremes start at 0, so the linear Y range always includes zero.
            Dim Ymax, Ymin As Single
            Me.EjeX.Max = Xmax
            Me.EjeX.Min = Xmin

            If Not Puntos Is Nothing Then
                For i = 0 To Puntos.Length - 1
                    If Puntos(i) > Ymax Then Ymax = Puntos(i)
                    If Puntos(i) < Ymin Then Ymin = Puntos(i)
                Next
            End If

            If Not Mascaras Is Nothing Then
                Ymax = Math.Max(Ymax, Mascaras.AlarmaMaxima)
                Ymax = Math.Max(Ymax, Mascaras.PeligroMaximo)
                Ymin = Math.Min(Ymin, Mascaras.PeligroMinimo)
                Ymin = Math.Min(Ymin, Mascaras.AlarmaMinima)
            End If

            ' Log axis: Min is a power of ten at or below Ymin, Max is the next power above Ymax,
            ' and there is one division per decade. The decimals follow Min: Min 0.001 gives 3.
            If Me.EjeY.Logaritmico Then
                Me.EjeY.Min = GetEscalaMin(Ymin)
                Me.EjeY.Max = GetEscalaMax(Ymax)
                Me.Grilla.DivY = System.Math.Log10(Me.EjeY.Max / Me.EjeY.Min)
                Me.EjeY.MaxDivisiones = System.Math.Log10(Me.EjeY.Max / Me.EjeY.Min)
                Me.EjeY.Exactitud = Math.Max(0, -System.Math.Log10(Me.EjeY.Min))
            Else
                ' Linear axis: Max is the next value of the form 1, 2 or 5 times a power of ten
                ' above 110% of the peak; a peak of 7 becomes 7.7, then 10.
                Me.EjeY.Max = Me.GetEscala(Ymax * 1.1)

                ' Negative data gives a symmetric axis sized by the larger of the two magnitudes;
                ' otherwise Min is 0.
                If Ymin < 0 Then
                    If Me.EjeY.Max > Me.GetEscala(-Ymin * 1.1) Then
                        Me.EjeY.Min = -Me.EjeY.Max
                    Else
                        Me.EjeY.Max = Me.GetEscala(-Ymin * 1.1)
                        Me.EjeY.Min = -Me.EjeY.Max
                    End If
                Else : Me.EjeY.Min = 0
                End If
            End If
        End If
        Me.EndEdit()
    End Sub

    ''' <summary>
    ''' Call before changing several settings and pair it with EndEdit, which does the deferred
    ''' relayout.
    ''' </summary>
    Public Sub BeginEdit()
        Me.CargandoDatos = True
    End Sub

    Public Sub EndEdit()
        Me.CargandoDatos = False
        OnChanges()
    End Sub

    Public Function GetMascaras() As ClsMascara
        Return Me.Mascaras
    End Function

    ''' <summary>
    ''' Returns the first value of 1, 2 or 5 times 10^i, for i from -3 to 5, that exceeds Valor; 0.3
    ''' gives 0.5. Above every step it returns 5*10^5.
    ''' </summary>
    Private Function GetEscala(ByVal Valor As Single) As Single
        Dim Escala As Single
        For i As Integer = -3 To 5
            Escala = 10 ^ i
            If Escala > Valor Then Exit For
            Escala = 2 * Escala
            If Escala > Valor Then Exit For
            Escala = 2.5 * Escala
            If Escala > Valor Then Exit For
        Next
        Return Escala
    End Function

    ''' <summary>
    ''' Largest power of ten from 10^-4 to 10^5 not above Valor; 0.03 gives 0.01. Values below 10^-4
    ''' give 10^-5.
    ''' </summary>
    Private Function GetEscalaMin(ByVal Valor As Single) As Single
        Dim Escala As Single = 10 ^ -5
        For i As Integer = -4 To 5
            If 10 ^ i > Valor Then Exit For
            Escala = 10 ^ i

        Next
        Return Escala
    End Function

    ''' <summary>
    ''' Smallest power of ten from 10^0 to 10^8 above Valor: 7 gives 10, and 0.5 gives 1. From
    ''' 10^8 upward it returns 10^8.
    ''' </summary>
    Private Function GetEscalaMax(ByVal Valor As Single) As Single
        Dim Escala As Single
        For i As Integer = 0 To 8

            If 10 ^ i > Valor Then
                Return 10 ^ i
            End If
        Next
        Return 10 ^ 8
    End Function

    Private actualizando As Boolean = False
    ''' <summary>
    ''' Lays out the four boxes from text sizes. The X box is two text rows tall, the title box one
    ''' row, and the plot and Y box fill the rest of the height. The Y box is as wide as the widest
    ''' intermediate label plus one text height for the rotated title. The plot starts at the Y box
    ''' width, or at half the min label width if that is larger, and leaves half the max label width
    ''' on the right.
    ''' </summary>
    Private Sub OnChanges() Handles _Titulo.OnChanges, _Grilla.OnChanges, _EjeX.OnChanges, _EjeY.OnChanges

        If Me.CargandoDatos Then Exit Sub
        Me.actualizando = True

        ' Used only to measure text and disposed once the measuring is done.
        Dim Fuente As Graphics = Me.CreateGraphics
        Dim s As String
        Dim Alto As Single
        Dim Ancho, AnchoMax As Single
        Dim it As Integer
        Dim divY As Integer = EjeY.MaxDivisiones
        Dim SepY, SepV As Single
        Dim Sx As SizeF
        Dim Tamaño As SizeF = Fuente.MeasureString("A1", EjeY.Fuente)
        Dim TamañoTexto As SizeF

        PB_Grafico.SuspendLayout()
        PB_Titulo.SuspendLayout()
        PB_X.SuspendLayout()
        PB_Y.SuspendLayout()

        PB_X.Height = 2 * Fuente.MeasureString("A1", EjeX.Fuente).Height + 3

        PB_Titulo.Height = Fuente.MeasureString(Titulo.Texto, Titulo.Fuente).Height + 5
        PB_Grafico.Height = Me.Height - PB_Titulo.Height - PB_X.Height
        PB_Y.Height = PB_Grafico.Height

        PB_Y.Location = New Point(0, PB_Titulo.Height)

        ' The same reduction that PB_Y_Paint does, so the widest label measured here is one that
        ' is actually drawn.
        Do While divY > 1 And divY * Tamaño.Height * 1.3 > PB_Y.Height
            divY -= 1
        Loop
        SepV = (EjeY.Max - EjeY.min) / divY
        AnchoMax = 0

        For it = 1 To divY - 1
            If EjeY.Logaritmico Then
                Dim Leff As Single = System.Math.Log10(EjeY.Max / EjeY.Min)
                s = System.Math.Round(EjeY.Min * 10 ^ (Leff * (divY - it) / divY), EjeY.Exactitud).ToString
            Else
                s = System.Math.Round(EjeY.Max - SepV * it, EjeY.Exactitud).ToString
            End If

            If Fuente.MeasureString(s, EjeY.Fuente).Width > AnchoMax Then
                TamañoTexto = Fuente.MeasureString(s, EjeY.Fuente)
                AnchoMax = TamañoTexto.Width
            End If
        Next

        PB_Y.Width = AnchoMax + Tamaño.Height + 1

        Tamaño = Fuente.MeasureString(System.Math.Round(EjeX.Max, EjeX.Exactitud).ToString, EjeX.Fuente)
        Sx = Fuente.MeasureString(System.Math.Round(EjeX.Min, EjeX.Exactitud).ToString, EjeX.Fuente)
        Fuente.Dispose()

        If PB_Y.Width > Sx.Width / 2 Then
            PB_Grafico.Width = Me.Width - PB_Y.Width - Tamaño.Width / 2
            PB_Grafico.Location = New Point(PB_Y.Width, PB_Titulo.Height)
        Else
            PB_Grafico.Width = (Me.Width - (Sx.Width + Tamaño.Width) / 2)
            PB_Grafico.Location = New Point(Sx.Width / 2, PB_Titulo.Height)
        End If

        PB_Grafico.ResumeLayout()
        PB_Titulo.ResumeLayout()
        PB_Y.ResumeLayout()
        PB_X.ResumeLayout()

        Me.actualizando = True

        ' The plot repaint also recomputes escalaX and escalaY for the new size.
        PB_Grafico.Refresh()
        PB_Titulo.Refresh()
        PB_Y.Refresh()
        PB_X.Refresh()

    End Sub

    Private Sub EspectrosPreview_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Every size change reruns the full layout.
        OnChanges()
    End Sub

End Class
