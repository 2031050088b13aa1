' Draws each layer of a spectrum plot with GDI+: the background and zoom selector, the grid, the
' spectrum curves with masks, labels and a 1X running-speed marker, the frequency cursors and
' their per-spectrum markers, the order axis and the tables. Most methods map a frequency f to x =
' (f - MinFrec) * R.Width / (MaxFrec - MinFrec). A level v maps to y linearly between MinVariable
' and MaxVariable, or as log10(v / MinVariable) / log10(MaxVariable / MinVariable) of R.Height in
' logarithmic scale. Drawing uses a transform that flips Y so the bottom of R is zero. Each method
' sets G.Transform itself and most reset it to identity when done, so a later layer does not
' inherit an earlier one's frame. Order labels round by CotaExponenteO, which
' BuscarCotaExponenteOrdenes sets, so that method must run for the current range before the axis
' is drawn.
Imports System.Drawing.Drawing2D

Partial Public Class Espectral
    Inherits GraficadorBase


#Region " Dibujos "


#Region " Regla "

    ''' <summary>
    ''' Writes order labels (frequency divided by running speed in Hz, followed by X) across the
    ''' band R: the start and end values at its edges and evenly spaced values between them, using
    ''' as many as fit.
    ''' </summary>
    Private Sub DibujarEjeOrdenes(ByVal G As Graphics, ByVal R As RectangleF)

        ' The band must be at least GetAltoEjeOrdenes minus 2 pixels tall, otherwise nothing is
        ' drawn.
        If R.Height + 2 < GetAltoEjeOrdenes() Then
            Exit Sub
        End If

        'si no tiene espectro seleccionado sale
        If EspectroSeleccionado Is Nothing Then
            Exit Sub
        End If

        'si las rpm de la máquina son menores que cero sale
        If EspectroSeleccionado.Rpm < 0 Or OrdenesVisibles = False Then
            Exit Sub
        End If

        Dim Color As Color = Preferencia.ColorFuente
        Dim Ancho!, X%
        Dim NumeroAltoFin!, NumeroAncho!
        Dim Variable$
        Dim Punto As SizeF
        Dim I%, J%

        Dim Pincel As New SolidBrush(Color)
        Dim TextoInicio$, TextoFin$

        ' Rpm / 60 turns revolutions per minute into Hz; for example MinFrec 0 and MaxFrec 500 at
        ' 3000 rpm (50 Hz) give "0X" and "10X".
        TextoInicio = GetTextoOrdenes(MinFrec / (EspectroSeleccionado.Rpm / 60)) & "X"
        TextoFin = GetTextoOrdenes(MaxFrec / (EspectroSeleccionado.Rpm / 60)) & "X"

        ' Moves the origin to R's top-left corner, so every string below is placed relative to the
        ' band.
        G.Transform = New Matrix(1, 0, 0, 1, R.X, R.Y)

        'punto de inicio
        Punto = G.MeasureString(TextoInicio.ToString, Preferencia.Fuente)
        NumeroAncho = Punto.Width

        'punto de fin()
        Punto = G.MeasureString(TextoFin.ToString, Preferencia.Fuente)
        ' The end label is right-aligned, so NumeroAltoFin is the x where it starts; the free span
        ' between the two edge labels is NumeroAltoFin - NumeroAncho.
        NumeroAltoFin = R.Width - Punto.Width

        ' When the edge labels would overlap, the method returns before drawing any text, the edge
        ' labels included.
        If (NumeroAltoFin - NumeroAncho < 0) Then
            Exit Sub
        End If

        G.DrawString(TextoInicio.ToString, Preferencia.Fuente, _
                     Pincel, 0, 0)

        G.DrawString(TextoFin.ToString, Preferencia.Fuente, _
                     Pincel, NumeroAltoFin, 0)

        '########DIVISIONES############

        Punto = G.MeasureString("123.45", Preferencia.Fuente)

        J = Preferencia.DivisionesX - 1

        'intervalo
        Do While J > 1 And (NumeroAltoFin - NumeroAncho) < (Punto.Width * 1.05) * (J)
            J -= 1
        Loop

        If J >= 1 Then

            If J > Preferencia.DivisionesX Then
                J = Preferencia.DivisionesX
            End If

            ' J becomes the number of intervals, so the loop puts labels at 1/J through (J-1)/J of
            ' the width; with 7 labels, J = 8 and they sit at eighths.
            J += 1

            For I = 1 To J - 1
                Variable = GetTextoOrdenes((MinFrec + I * (MaxFrec - MinFrec) / J) / (EspectroSeleccionado.Rpm / 60)) & "X"

                Punto = G.MeasureString(Variable, Preferencia.Fuente)
                Ancho = Punto.Width
                ' Centres each label on its division position.
                X = CInt(I * R.Width / J - (Ancho / 2))

                ' A label that would touch either edge label is skipped, not moved.
                If (X > NumeroAncho And (X + Ancho) < NumeroAltoFin) Then
                    G.DrawString(Variable, Preferencia.Fuente, _
                                Pincel, X, 0)
                End If
            Next

        End If

        ' Restores identity so later drawing is not offset.
        G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' Sets CotaExponenteO to the first power of ten from 1e-8 up that exceeds the order span per
    ''' division; for example 10X over 10 divisions gives 1 per division, 10^0 is not greater than
    ''' 1, so the result is 10. If no power exceeds it, the loop leaves 10^8.
    ''' </summary>
    Private Sub BuscarCotaExponenteOrdenes()

        ' With Rpm equal to -1, the previous CotaExponenteO is kept.
        If EspectroSeleccionado.Rpm = -1 Then Exit Sub

        Dim Caudal As Object = ((MaxFrec - MinFrec) / (EspectroSeleccionado.Rpm / 60)) / Preferencia.DivisionesX
        Dim I As Integer

        For I = -8 To 8

            CotaExponenteO = 10 ^ I
            If CotaExponenteO > Math.Abs(Caudal) Then
                Exit For
            End If

        Next


    End Sub

    ''' <summary>
    ''' Rounds to two decimals measured in units of CotaExponenteO, so the label step is
    ''' CotaExponenteO / 100; with CotaExponenteO 10, 3.14159 becomes 0.314159, then 0.31, then 3.1.
    ''' </summary>
    Private Function GetTextoOrdenes(ByVal Valor As Decimal) As String

        Valor = Valor / CotaExponenteO
        Valor = Math.Round(Valor, 2)
        Valor = Valor * CotaExponenteO
        Return Valor.ToString

    End Function

#End Region

    ''' <summary>
    ''' Fills R with the interior colour and, when the selector is visible, a band whose start and
    ''' width are fractions of R's width; SelectorInicio 0.25 and SelectorAncho 0.5 on a 400 px plot
    ''' give a band from R.X + 100 that is 200 px wide.
    ''' </summary>
    Private Sub DibujarFondo(ByVal G As Graphics, ByVal R As RectangleF)

        'Pintar todo el fondo del gráfico
        Dim Region As Region = G.Clip.Clone
        ' A copy of the incoming clip is kept so it can be restored after both fills have been
        ' clipped to R.
        Dim RegionAnterior As Region = Region.Clone
        Region.Intersect(R)
        G.Clip = Region
        G.FillRectangle(New SolidBrush(Preferencia.ColorFondoInterior), R)

        If SelectorVisible Then
            G.FillRectangle(New SolidBrush(Preferencia.ColorZoom), _
                            CSng(R.X + SelectorInicio * R.Width), R.Y, CSng(SelectorAncho * R.Width), R.Height)
        End If

        G.Clip = RegionAnterior

    End Sub

    Private Sub DibujarGrilla(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)

        'DIBUJAR GRILLA
        Dim Lapiz As New Pen(Preferencia.ColorGrilla, 0.2)
        Dim I As Integer
        Dim DespY As Single
        Dim Punto As Single
        Dim P As Integer
        Dim PuntoY As Single

        'grilla horizontal
        Lapiz.DashStyle = Drawing2D.DashStyle.Solid

        ' Flips Y with the origin at the bottom-left of R, so y grows upward from the bottom edge.
        G.Transform = New Matrix(1, 0, 0, -1, R.X, R.Bottom)

        DespY = R.Height / DivYDibujadas
        For I = 0 To DivYDibujadas - 1

            PuntoY = I * DespY


            'POSICION LOGARITMICA
            If EscalaVertical = EnumEscala.Logaritmica Then

                Lapiz.DashStyle = Drawing2D.DashStyle.Dot

                For P = 2 To 9
                    ' Dotted minor lines inside each decade at log10(2) through log10(9) of its
                    ' height; with DespY 50, P = 2 lies about 15 px above the decade line.
                    Punto = PuntoY + DespY * Math.Log10(P)
                    G.DrawLine(Lapiz, 0, Punto, R.Width, Punto)
                Next

                Lapiz.DashStyle = Drawing2D.DashStyle.Solid
            End If

            G.DrawLine(Lapiz, 0, PuntoY, R.Width, PuntoY)

        Next

        Dim DespX As Single

        DespX = R.Width / Preferencia.DivisionesX
        For I = 1 To Preferencia.DivisionesX - 1
            ' PuntoY holds an x position here: the DivisionesX - 1 interior vertical lines.
            PuntoY = I * R.Width / Preferencia.DivisionesX

            G.DrawLine(Lapiz, PuntoY, 0, PuntoY, R.Height)

        Next

        'borde 
        G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
        ' The same pen is reused for the border, now solid, in the axis colour and 1 px wide.
        Lapiz.DashStyle = Drawing2D.DashStyle.Solid
        Lapiz.Color = Preferencia.ColorEjes
        Lapiz.Width = 1
        G.DrawRectangle(Lapiz, R.X, R.Y, R.Width, R.Height)


    End Sub

    ''' <summary>
    ''' Draws the other spectra first and the selected one last, so it appears on top and is the
    ''' only one that gets masks, labels and the order marker.
    ''' </summary>
    Private Sub DibujarEspectros(ByVal G As Graphics, ByVal R As RectangleF, _
                                Optional ByVal Impresion As Boolean = False)

        'dibujar espectros
        Dim E As ClsEspectro
        For Each E In Espectros

            'Si no es el seleccionado
            If Not E Is EspectroSeleccionado Then
                DibujarEspectro(E, G, R, False, Impresion)
            End If
        Next

        If EspectroSeleccionado IsNot Nothing Then
            DibujarEspectro(EspectroSeleccionado, G, R, True, Impresion)
        End If
    End Sub

    ''' <summary>
    ''' Draws one spectrum as a polyline under the flipped frame, adding point dots when the data is
    ''' sparse; for the selected spectrum it also draws alarm and danger masks, labels,
    ''' characteristic frequencies and the 1X marker.
    ''' </summary>
    Private Sub DibujarEspectro(ByVal E As ClsEspectro, ByVal G As Graphics, ByVal R As RectangleF, _
                                ByVal EspectroSeleccionado As Boolean, Optional ByVal Impresion As Boolean = False)

        'evitar dividir por cero
        If MaxVariable - MinVariable = 0 Then Exit Sub

        Dim L As Integer = 3
        ' The bottom of the flipped frame is R.Y + R.Height - 1, so y = 0 falls on the last pixel
        ' row inside R.
        G.Transform = New Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)
        Dim Lapiz As New Pen(Preferencia.ColorEspectros(E.IndiceColor), AnchoEspectros)

        Lapiz.DashStyle = E.Estilo

        'dibujar máscaras

        Dim Puntos() As PointF
        Dim EscalaY!, EscalaX!

        If EspectroSeleccionado AndAlso MascarasVisibles And Not E.Mascaras Is Nothing Then
            Dim LapizAlarma As New Pen(Preferencia.ColorAlarma, 1)
            Dim LapizPeligro As New Pen(Preferencia.ColorPeligro, 1)

            LapizAlarma.DashStyle = Drawing2D.DashStyle.Solid
            LapizPeligro.DashStyle = Drawing2D.DashStyle.Solid

            EscalaY = R.Height / (MaxVariable - MinVariable)
            EscalaX = R.Width / (MaxFrec - MinFrec)

            If EscalaVertical = EnumEscala.Logaritmica Then
                ' In log scale EscalaY is pixels per unit of log10 across the whole level ratio.
                EscalaY = R.Height / Math.Log10(MaxVariable / MinVariable)
            End If

            ' Mask points come in data units (log10(level / MinVariable) in logarithmic scale): this
            ' matrix takes them to pixels of the plot, drawn through G's own transform.
            Dim M As New Matrix(EscalaX, 0, 0, EscalaY, -MinFrec * EscalaX, If(EscalaVertical = EnumEscala.Lineal, -MinVariable * EscalaY, 0))
            Puntos = E.Mascaras(EscalaVertical = EnumEscala.Lineal, MinVariable)
            M.TransformPoints(Puntos)
            G.DrawLines(LapizAlarma, Puntos)

            ' Danger lines go through the same matrix as the alarm lines, drawn with the danger
            ' pen.
            Puntos = E.Mascaras.LineasPeligro(EscalaVertical = EnumEscala.Lineal, MinVariable)
            M.TransformPoints(Puntos)
            G.DrawLines(LapizPeligro, Puntos)
        End If

        ' GetPuntos returns points already in pixels of the flipped frame; Nothing leaves the
        ' curve undrawn, although labels and the marker below still run.
        Puntos = E.GetPuntos(MinFrec, MaxFrec, R, EscalaVertical = EnumEscala.Lineal, MinVariable, MaxVariable)

        If Not Puntos Is Nothing Then

            ' For printing, a 0.1 wide pen is always antialiased, and no point dots are drawn.
            If Impresion Then
                Lapiz.Width = 0.1
                G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                G.DrawLines(Lapiz, Puntos)
                G.SmoothingMode = Drawing2D.SmoothingMode.None
            Else

                If Smoothing Then G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                ' Draws separate segments instead of one polyline; the shape is the same, but each
                ' segment is stroked on its own, so dash patterns restart at every point.
                If DibujarLineaPorLinea Then


                    Dim J As Integer
                    For J = 0 To Puntos.Length - 2
                        G.DrawLine(Lapiz, Puntos(J), Puntos(J + 1))
                    Next

                Else

                    G.DrawLines(Lapiz, Puntos)

                End If

                If Smoothing Then G.SmoothingMode = Drawing2D.SmoothingMode.None

                ' Dots are added when there are fewer than one point per 5 px of RecGrafico's
                ' width; 80 points on a 500 px plot give 400 < 500, so dots appear as 4 px circles
                ' centred on each point.
                If Puntos.Length * 5 < RecGrafico.Width Then
                    'dibujar puntos

                    G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    Dim I As Integer
                    For I = 0 To Puntos.Length - 1
                        G.FillEllipse(New SolidBrush(Lapiz.Color), Puntos(I).X - 2, Puntos(I).Y - 2, 4, 4)
                    Next
                    G.SmoothingMode = Drawing2D.SmoothingMode.None

                End If

            End If

        End If

        If EspectroSeleccionado Then

            If EtiquetasVisibles Then

                Dim Et As ClsEtiqueta

                For Each Et In E.Etiquetas
                    DibujarEtiqueta(Preferencia.ColorFondoEtiquetas, Preferencia.ColorEtiquetas, G, E, Et, R, L, Impresion)
                Next
            End If

            If FrecuenciasCaracteristicasVisibles Then

                Dim Et As ClsEtiqueta

                For Each Et In E.FrecuenciasCaracteristicas
                    DibujarEtiqueta(Preferencia.ColorFondoFrecuencias, Preferencia.ColorFrecuencias, G, E, Et, R, L, Impresion)
                Next
            End If

            ' The 1X marker sits at Rpm / 60 Hz; at 1800 rpm that is 30 Hz, which on a 0 to 100 Hz
            ' plot 500 px wide gives X = 150.
            If OrdenesVisibles And Me.EspectroSeleccionado.Rpm <> -1 Then

                ' dibujar Orden una vez por revolucion

                Dim LapizOrdenes As New Pen(_Preferencia.ColorOrdenes, 1)
                Dim Fuente As New Font("arial", 8)
                ' Math.Round takes DigitosSignificativos as the number of decimal places for the
                ' RPM text.
                Dim Texto As Object = "1X- " & Math.Round(Me.EspectroSeleccionado.Rpm, E.DigitosSignificativos).ToString & " RPM"
                Dim Tamaño As SizeF = G.MeasureString(Texto, Fuente)
                Dim Pincel As New SolidBrush(_Preferencia.ColorOrdenes)
                Dim X As Single

                X = (Me.EspectroSeleccionado.Rpm / 60 - MinFrec) * R.Width / (MaxFrec - MinFrec)

                If X > 0 And X < R.Width Then

                    G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
                    ' The label box is as wide as the text is tall, and as tall as the text is
                    ' long, capped at R.Height; it is centred on X at the top of R.
                    Dim Rect As New Rectangle(R.X + X - Tamaño.Height / 2, R.Y, Tamaño.Height, Math.Min(R.Height, Tamaño.Width))
                    Dim Region As New Region(Rect)
                    ' Clipping to the box makes G.Clear paint only the box.
                    G.Clip = Region
                    G.Clear(_Preferencia.ColorFondoInterior)
                    G.DrawRectangle(LapizOrdenes, Rect.X, Rect.Y, Rect.Width - 1, Rect.Height - 1)

                    If Rect.Height >= Tamaño.Width Then
                        ' Rotates text to read bottom to top; it is centred in the box when it
                        ' fits, otherwise it starts at the box bottom and the end is clipped.
                        G.Transform = New Matrix(0, -1, 1, 0, Rect.X, (Rect.Height - Tamaño.Width) / 2 + Tamaño.Width + Rect.Y)
                    Else
                        G.Transform = New Matrix(0, -1, 1, 0, Rect.X, Rect.Bottom)
                    End If

                    G.DrawString(Texto, Fuente, Pincel, 0, 0.5!)

                    G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
                    ' After the marker, the clip is set to R, not back to the clip in place before
                    ' it.
                    G.Clip = New Region(R)

                    G.Transform = New Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)
                    LapizOrdenes.Width = 0.2
                    ' Leader line from the bottom of the plot up to the lower edge of the box.
                    G.DrawLine(LapizOrdenes, X, 0, X, R.Height - Rect.Height)

                End If

            End If

        End If

        G.Transform = New Matrix(1, 0, 0, 1, 0, 0)

    End Sub

    ''' <summary>
    ''' Draws cursor lines under the flipped frame: the main cursor, the harmonic cursor with its
    ''' multiples, the band cursor with its sidebands, and a horizontal line at the peak level. A
    ''' vertical line is drawn only when its x lies within 0 to R.Width.
    ''' </summary>
    Private Sub DibujarCursores(ByVal G As Graphics, ByVal R As RectangleF)

        G.Transform = New Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        Dim Desp As Single

        'dibujar cursor principal
        If CursorPrincipalVisible Then
            Dim Lapiz As New Pen(Preferencia.ColorCursor, 0.2!)
            Lapiz.DashStyle = Preferencia.EstiloCursor

            Desp = (FrecuenciaCursorPrincipal - MinFrec) * R.Width / (MaxFrec - MinFrec)
            If Desp >= 0 And Desp <= R.Width Then

                G.DrawLine(Lapiz, Desp, 0, Desp, R.Height)

            End If

        End If

        If CursorArmonicasVisible Then

            Dim LapizArmonicas As New Pen(Preferencia.ColorCursorArmonicas, 0.2!)

            LapizArmonicas.DashStyle = Preferencia.EstiloCursorarmonicas

            Desp = (FrecuenciaCursorArmonicas - MinFrec) * R.Width / (MaxFrec - MinFrec)
            If Desp >= 0 And Desp <= R.Width Then

                G.DrawLine(LapizArmonicas, Desp, 0, Desp, R.Height)

            End If

            'armonicas
            Dim I As Integer

            LapizArmonicas.DashStyle = Drawing2D.DashStyle.Dot
            For I = 2 To Preferencia.ArmonicasMaximas

                'cursor de armonicas
                Desp = (I * FrecuenciaCursorArmonicas - MinFrec) * R.Width / (MaxFrec - MinFrec)
                If Desp >= 0 And Desp <= R.Width Then

                    G.DrawLine(LapizArmonicas, Desp, 0, Desp, R.Height)

                End If

            Next

        End If

        If CursorBandasVisible Then

            Dim LapizBandas As New Pen(Preferencia.ColorCursorBandas, 0.2!)
            LapizBandas.DashStyle = Preferencia.EstiloCursorBandas

            Desp = (FrecuenciaCursorBandas - MinFrec) * R.Width / (MaxFrec - MinFrec)
            If Desp >= 0 And Desp <= R.Width Then

                G.DrawLine(LapizBandas, Desp, 0, Desp, R.Height)

            End If

            'bandas
            Dim I As Integer

            LapizBandas.DashStyle = Drawing2D.DashStyle.Dot
            For I = 1 To Preferencia.BandasMaximas

                'cursor de bandas
                Desp = (FrecuenciaCursorBandas + I * FrecuenciaModulanteCursorBandas - MinFrec) * R.Width / (MaxFrec - MinFrec)
                If Desp >= 0 And Desp <= R.Width Then

                    G.DrawLine(LapizBandas, Desp, 0, Desp, R.Height)

                End If

                'cursor de bandas
                Desp = (FrecuenciaCursorBandas - I * FrecuenciaModulanteCursorBandas - MinFrec) * R.Width / (MaxFrec - MinFrec)
                If Desp >= 0 And Desp <= R.Width Then

                    G.DrawLine(LapizBandas, Desp, 0, Desp, R.Height)

                End If

            Next

        End If

        If CursorPicosVisible Then

            Dim LapizPicos As New Pen(Preferencia.ColorCursorPicos, 0.2!)
            LapizPicos.DashStyle = Preferencia.EstiloCursorPicos
            Dim DesY As Single
            'dibujar linea de cursor de picos
            'DESPLAZAMIENTO VERTICAL

            If EscalaVertical = EnumEscala.Lineal Then

                DesY = (NivelCursorPicos - MinVariable) * R.Height / (MaxVariable - MinVariable)

            Else


                ' Levels at or below 1e-10 are clamped to 1e-10 so Log10 always gets a positive
                ' argument.
                If NivelCursorPicos <= 10 ^ -10 Then
                    DesY = Math.Log10(10 ^ -10 / MinVariable) * R.Height / Math.Log10(MaxVariable / MinVariable)
                Else
                    DesY = Math.Log10(NivelCursorPicos / MinVariable) * R.Height / Math.Log10(MaxVariable / MinVariable)
                End If

            End If

            ' The peak line has no range check, so it is drawn wherever DesY falls.
            G.DrawLine(LapizPicos, 0, DesY, R.Width, DesY)

        End If

        G.Transform = New Matrix(1, 0, 0, 1, 0, 0)


    End Sub

    ''' <summary>
    ''' Sets the flipped frame and high-quality smoothing once for every spectrum's markers, draws
    ''' the selected spectrum last so its markers are on top, then restores both settings.
    ''' </summary>
    Private Sub DibujarCursoresDeEspectros(ByVal G As Graphics, ByVal R As RectangleF)

        G.SmoothingMode = SmoothingMode.HighQuality
        G.Transform = New Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        'dibujar espectros
        Dim E As ClsEspectro
        For Each E In Espectros

            If Not E Is EspectroSeleccionado Then
                DibujarCursoresDeEspectro(E, G, R, False)
            End If
        Next

        If EspectroSeleccionado IsNot Nothing Then
            DibujarCursoresDeEspectro(EspectroSeleccionado, G, R, True)
        End If

        G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
        G.SmoothingMode = SmoothingMode.Default

    End Sub

    ''' <summary>
    ''' Marks the main cursor with an X on every spectrum whose amplitude there is valid; for the
    ''' selected spectrum it also marks harmonic, band and peak indices with circles, squares and
    ''' triangles.
    ''' </summary>
    Private Sub DibujarCursoresDeEspectro(ByVal E As ClsEspectro, ByVal G As Graphics, ByVal R As RectangleF, _
                                            ByVal EspectroSeleccionado As Boolean)

        Dim L As Integer = 3
        Dim AmpValida As Boolean
        If CursorPrincipalVisible Then

            Dim Lapiz As New Pen(Preferencia.ColorEspectros(E.IndiceColor), 0.2)

            Dim Punto As PointF = E.GetPuntoCursor(AmpValida, MinFrec, MaxFrec, R, FrecuenciaCursorPrincipal, MinVariable, MaxVariable)

            ' The cross is drawn only when AmpValida is True after GetPuntoCursor.
            If AmpValida Then

                G.DrawLine(Lapiz, Punto.X - L, Punto.Y - L, Punto.X + L, Punto.Y + L)
                G.DrawLine(Lapiz, Punto.X - L, Punto.Y + L, Punto.X + L, Punto.Y - L)
            End If

        End If

        If EspectroSeleccionado Then

            If CursorArmonicasVisible Then

                DibujarCruces(New Pen(Preferencia.ColorEspectros(E.IndiceColor), 0.2), G, IndicesArmonicas, E, R, L, TipoDeCruce.Circulo)
            End If

            If CursorBandasVisible Then

                DibujarCruces(New Pen(Preferencia.ColorEspectros(E.IndiceColor), 0.2), G, IndicesBandas, E, R, L, TipoDeCruce.Cuadrado)
            End If

            If CursorPicosVisible Then

                DibujarCruces(New Pen(Preferencia.ColorEspectros(E.IndiceColor), 0.2), G, IndicesPicos, E, R, L, TipoDeCruce.Triangulo)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Marks each index into E.Lineas with a shape of half-size L; -1 entries are skipped, and
    ''' shapes are drawn only when strictly inside R.
    ''' </summary>
    Private Sub DibujarCruces(ByVal Lapiz As Pen, ByVal G As Graphics, ByVal Indices() As Integer, ByVal E As ClsEspectro, ByVal R As RectangleF, ByVal L As Single, ByVal Tipo As TipoDeCruce)

        If Indices Is Nothing Then Exit Sub

        Dim I As Integer

        Dim X!, Y!, y1!, y2!, x1!, x2!

        For I = 0 To Indices.Length - 1
            If Indices(I) <> -1 Then

                ' The index is mapped to frequency over E's own range; with Fmin 0, Fmax 400 and
                ' 801 lines, index 100 is 50 Hz.
                X = E.Fmin + Indices(I) * (E.Fmax - E.Fmin) / (E.Lineas.Length - 1)

                X = (X - MinFrec) * R.Width / (MaxFrec - MinFrec)

                If EscalaVertical = EnumEscala.Lineal Then
                    Y = (E.Lineas(Indices(I)) - MinVariable) * R.Height / (MaxVariable - MinVariable)
                Else
                    If E.Lineas(Indices(I)) <= 10 ^ -10 Then
                        Y = Math.Log10(10 ^ -10 / MinVariable) * R.Height / Math.Log10(MaxVariable / MinVariable)
                    Else
                        Y = Math.Log10(E.Lineas(Indices(I)) / MinVariable) * R.Height / Math.Log10(MaxVariable / MinVariable)
                    End If
                End If


                If X > 0 And X < R.Width Then
                    If Y > 0 And Y < R.Height Then

                        Select Case Tipo

                            Case TipoDeCruce.Circulo

                                G.DrawEllipse(Lapiz, X - L, Y - L, 2 * L, 2 * L)

                            Case TipoDeCruce.Cuadrado

                                G.DrawRectangle(Lapiz, X - L, Y - L, 2 * L, 2 * L)

                            Case TipoDeCruce.Triangulo

                                x1 = X - L
                                x2 = X + L

                                ' These factors are 1/√3 and 2/√3: an equilateral triangle of side
                                ' 2L whose centroid is at (X, Y), with its apex upward in the
                                ' flipped frame.
                                y1 = Y - L * 0.5773502691896257
                                y2 = Y + L * 1.1547005383792515

                                G.DrawLine(Lapiz, x1, y1, x2, y1)
                                G.DrawLine(Lapiz, x1, y1, X, y2)
                                G.DrawLine(Lapiz, x2, y1, X, y2)

                            Case Else

                                G.DrawLine(Lapiz, X - L, Y - L, X + L, Y + L)
                                G.DrawLine(Lapiz, X - L, Y + L, X + L, Y - L)

                        End Select

                    End If
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Draws a label for the line of E nearest Eti.Frecuencia: a vertical text box at the top of R,
    ''' a leader line down to the point, and a cross at the point. An index of -1 places the label
    ''' at Eti.Frecuencia itself with Y = 0 and no cross.
    ''' </summary>
    Private Sub DibujarEtiqueta(ByVal CF As Color, ByVal CL As Color, ByVal G As Graphics, ByVal E As ClsEspectro, ByVal Eti As ClsEtiqueta, ByVal R As RectangleF, ByVal L As Integer, Optional ByVal Impresion As Boolean = False)

        'dibuja las etiquetas asociadas al espectro seleccionado
        Dim Fuente As New Font("arial", 8)
        Dim Indice As Integer = E.BuscarFrecuenciaCercana(Eti.Frecuencia)
        Dim Punto As SizeF = G.MeasureString(Eti.Texto, Fuente)
        Dim Lapiz As New Pen(CL, 0.2!)


        Dim X!, Y!
        If Indice = -1 Then

            X = (Eti.Frecuencia - MinFrec) * R.Width / (MaxFrec - MinFrec)
            Y = 0

        Else

            X = E.Fmin + Indice * (E.Fmax - E.Fmin) / (E.Lineas.Length - 1)

            X = (X - MinFrec) * R.Width / (MaxFrec - MinFrec)

            If EscalaVertical = EnumEscala.Lineal Then
                Y = (E.Lineas(Indice) - MinVariable) * R.Height / (MaxVariable - MinVariable)
            Else
                If E.Lineas(Indice) <= 10 ^ -10 Then
                    Y = Math.Log10(10 ^ -10 / MinVariable) * R.Height / Math.Log10(MaxVariable / MinVariable)
                Else
                    Y = Math.Log10(E.Lineas(Indice) / MinVariable) * R.Height / Math.Log10(MaxVariable / MinVariable)
                End If
            End If
        End If

        If X > 0 And X < R.Width Then

            G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
            Dim Rect As New Rectangle(CInt(R.X + X - Punto.Height / 2), R.Y, CInt(Punto.Height), CInt(Math.Min(R.Height, Punto.Width)))
            ' The box clip is intersected with the previous clip, so a label cannot paint outside
            ' the area clipped before.
            Dim RegionAnterior As Region = G.Clip
            Dim RegionNueva As New Region(Rect)
            RegionNueva.Intersect(RegionAnterior)
            G.Clip = RegionNueva

            G.FillRectangle(New SolidBrush(CF), Rect)

            If Impresion Then
                ' For printing, the full-size rectangle is drawn; on screen it is shrunk by 1 so
                ' the right and bottom edges stay inside the filled box.
                G.DrawRectangle(Lapiz, Rect.X, Rect.Y, Rect.Width, Rect.Height)
            Else
                G.DrawRectangle(Lapiz, Rect.X, Rect.Y, Rect.Width - 1, Rect.Height - 1)
            End If

            If Rect.Height >= Punto.Width Then
                G.Transform = New Matrix(0, -1, 1, 0, Rect.X, Rect.Y + (Rect.Height - Punto.Width) / 2 + Punto.Width)
            Else
                G.Transform = New Matrix(0, -1, 1, 0, Rect.X, Rect.Bottom)
            End If

            G.DrawString(Eti.Texto, Fuente, New SolidBrush(CL), 0, 0.5!)

            ' Only the box and its text are held to the box; the leader line and cross below it
            ' are drawn with the previous clip.
            G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
            G.Clip = RegionAnterior
            G.Transform = New Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

            ' Y is clamped to 0, and the leader line and cross are drawn only when the point lies
            ' below the box.
            If Y < R.Height Then
                If Y < 0 Then Y = 0
                If Y < R.Height - Rect.Height Then

                    G.DrawLine(Lapiz, X, Y, X, R.Height - Rect.Height)
                    ' The wider pen applies only to the cross, because the leader line has already
                    ' been drawn.
                    Lapiz.Width = 2

                    If Indice <> -1 Then
                        G.DrawLine(Lapiz, X - L, Y - L, X + L, Y + L)
                    End If
                    If Indice <> -1 Then
                        G.DrawLine(Lapiz, X - L, Y + L, X + L, Y - L)
                    End If


                End If

            End If

            G.Transform = New Matrix(1, 0, 0, 1, 0, 0)
            G.Clip = RegionAnterior

        End If

        Fuente.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the seven tables in a fixed order, so where they overlap a later table paints over an
    ''' earlier one.
    ''' </summary>
    Private Sub DibujarTablas(ByVal G As Graphics, ByVal R As RectangleF)

        TablaRef.Dibujar(G, False)

        TablaSel.Dibujar(G, False)

        'dibujar tabla
        TablaArm.Dibujar(G, False)

        TablaPicos.Dibujar(G, False)

        'dibujar tabla
        TablaBandas.Dibujar(G, False)

        TablaFc.Dibujar(G, False)

        TablaEt.Dibujar(G, False)

    End Sub

#End Region

End Class
