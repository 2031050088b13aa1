Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class Espectral : Inherits GraficadorBase

#Region "Eventos"

    ''' <summary>
    ''' P is in plot-area pixels, with Ancho and Alto the plot size. Each active drag flag is
    ''' checked first and exits after its update, so only one drag is served per move. With no drag
    ''' active, the hit tests run in a fixed priority order and the first item within 3 px wins;
    ''' this order matches MouseDownOnGrafico, so the pointer shape shows what a press would grab.
    ''' </summary>
    Private Sub MouseMoveOnGrafico(ByVal P As Point, ByVal Ancho As Integer, ByVal Alto As Integer)

        If MoviendoCursorPrincipal Then
            ' Linear pixel-to-frequency mapping: with MinFrec 0, MaxFrec 1000 and Ancho 500, X =
            ' 125 gives 250. Only the main cursor raises a change event while dragged.
            FrecuenciaCursorPrincipal = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho
            RaiseEvent OnFrecuenciaCursorPrincipalChanges()
            Cursor.Current = Cursors.VSplit
            Exit Sub
        End If

        If MoviendoCursorArmonicas Then
            FrecuenciaCursorArmonicas = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho
            Cursor.Current = Cursors.VSplit
            Exit Sub
        End If

        ' IndiceArmonica was set on mouse down as the marker's position plus one, so dragging that
        ' marker rescales the fundamental. Dragging the third marker (index 3) to 300 Hz puts the
        ' harmonics cursor at 100 Hz.
        If MoviendoIndiceArmonica Then
            Dim F As Single

            F = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho
            FrecuenciaCursorArmonicas = F / IndiceArmonica
            Cursor.Current = Cursors.SizeWE
            Exit Sub
        End If

        If MoviendoCursorBandas Then
            FrecuenciaCursorBandas = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho
            Cursor.Current = Cursors.VSplit
            Exit Sub
        End If

        ' The distance from the bands cursor to the mouse frequency is split by how many positions
        ' the grabbed band sits from the centre band. With 5 bands the centre is 2, so grabbing
        ' band 0 gives a divisor of 2, and a mouse at 440 Hz with the bands cursor at 500 Hz gives
        ' a modulating frequency of 30 Hz.
        If MoviendoModulante Then
            Dim FrecModulante As Single
            Dim FrecPortadora As Single
            Dim Indice As Integer

            FrecModulante = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho
            FrecPortadora = Abs(FrecuenciaCursorBandas - FrecModulante)
            ' Under Option Strict Off, (Length - 1) / 2 is a Double, and assigning to Integer
            ' rounds the result. With an even band count, an offset of 0.5 can round to 0.
            Indice = Abs((IndicesBandas.Length - 1) / 2 - IndiceModulante)
            ' Keeps the division below from being by zero when the rounded offset is 0.
            If Indice = 0 Then Indice = 1

            FrecuenciaModulanteCursorBandas = FrecPortadora / Indice
            Cursor.Current = Cursors.SizeWE
            Exit Sub
        End If

        ' Both formulas put Y = 0 at the top (MaxVariable) and Y = Alto at the bottom
        ' (MinVariable). On the log scale, MinVariable 0.01, MaxVariable 100, Alto 400 and Y = 200
        ' give 10^(0.5 * 4) * 0.01 = 1. The log form needs MinVariable and MaxVariable above zero.
        If MoviendoCursorPicos Then

            If EscalaVertical = EnumEscala.Lineal Then
                NivelCursorPicos = MinVariable + (Alto - P.Y) * (MaxVariable - MinVariable) / Alto
            Else
                'Escala Logaritmica."
                NivelCursorPicos = CSng(10 ^ ((((Alto - P.Y) * (Log10(MaxVariable / MinVariable))) / Alto)) * MinVariable)
            End If

            Cursor.Current = Cursors.HSplit
            Exit Sub
        End If

        ' PuntoSelectorFijo is the pixel of the edge that was not grabbed, so the selector always
        ' spans from that edge to the mouse. Min and Abs let the mouse cross over the fixed edge
        ' without reversing the range.
        If ModificandoSelector Then
            Dim D1, D2 As Single

            ' Widths under 1% of the plot width are ignored, so the selector cannot collapse to
            ' zero width.
            If Abs(PuntoSelectorFijo - P.X) / RecGrafico.Width > 0.01 Then
                ' D1 is the left edge's frequency and D2 adds the pixel span converted to
                ' frequency. With width 500, fixed edge 100, mouse 300 and range 0–1000, D1 = 200
                ' and D2 = 600.
                D1 = Min(PuntoSelectorFijo, P.X) / RecGrafico.Width
                D1 = D1 * (MaxFrec - MinFrec) + MinFrec

                D2 = Abs(PuntoSelectorFijo - P.X) / RecGrafico.Width
                D2 = D2 * (MaxFrec - MinFrec) + D1

                SetearPosicionSelector(D1, D2)
                RaiseEvent OnSelectorMoved()
            End If

            Cursor.Current = Cursors.VSplit
            Exit Sub
        End If

        ' DiferenciaClickEnSelector is the grab offset from the selector's left edge, so the
        ' selector keeps its position relative to the pointer instead of jumping its left edge to
        ' the mouse.
        If MoviendoSelector Then
            Dim D As Single

            D = (P.X - DiferenciaClickEnSelector) / RecGrafico.Width
            ' SelectorInicio and SelectorAncho are fractions of the plot width. The left edge is
            ' clamped to between 0 and 1 - SelectorAncho, so the whole selector stays inside the
            ' plot whenever it is narrower than the plot.
            If SelectorAncho < 1 Then D = Min(D, 1 - SelectorAncho)
            D = Max(D, 0) * (MaxFrec - MinFrec) + MinFrec

            ' The new range keeps the current frequency width of the selector, so moving never
            ' resizes it.
            SetearPosicionSelector(D, D + SelectorFmax - SelectorFmin)
            RaiseEvent OnSelectorMoved()

            Cursor.Current = Cursors.SizeAll
            Exit Sub
        End If

        ' From here on no drag is active, and the code only picks the pointer shape for whatever
        ' lies within 3 px of P, in priority order.
        If (CursorPrincipalVisible AndAlso Abs(P.X - Ancho * (FrecuenciaCursorPrincipal - MinFrec) / (MaxFrec - MinFrec)) < 3) Then
            Cursor.Current = Cursors.VSplit
            Exit Sub
        End If

        If CursorArmonicasVisible Then
            Dim F As Single
            Dim K As Integer

            If Abs(P.X - Ancho * (FrecuenciaCursorArmonicas - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                Cursor.Current = Cursors.VSplit
                Exit Sub

            ElseIf Not EspectroSeleccionado Is Nothing Then
                ' IndicesArmonicas holds spectral line numbers, and each is converted to frequency
                ' as Fmin plus the index times the line spacing (Fmax - Fmin) / (line count - 1).
                For K = 0 To IndicesArmonicas.Length - 1
                    F = EspectroSeleccionado.Fmin + IndicesArmonicas(K) * _
                        (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / _
                        (EspectroSeleccionado.Lineas.Length - 1)
                    If Abs(P.X - Ancho * (F - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                        Cursor.Current = Cursors.SizeWE
                        ' Marker 0 is the fundamental, which moves the whole cursor, so it gets
                        ' the same shape as the cursor line. The other markers rescale and get
                        ' SizeWE.
                        If K = 0 Then
                            Cursor.Current = Cursors.VSplit
                        End If
                        Exit Sub
                    End If
                Next
            End If
        End If

        If CursorBandasVisible Then
            Dim F As Single
            Dim J As Integer

            If Abs(P.X - Ancho * (FrecuenciaCursorBandas - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                Cursor.Current = Cursors.VSplit
                Exit Sub

            ElseIf Not EspectroSeleccionado Is Nothing Then
                ' Bands markers are hit-tested the same way. The middle index (Length - 1) / 2 is
                ' the centre band, which moves the whole bands cursor; with an even count no index
                ' equals that half value, so every marker gets SizeWE.
                For J = 0 To IndicesBandas.Length - 1
                    F = EspectroSeleccionado.Fmin + IndicesBandas(J) * _
                        (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / _
                        (EspectroSeleccionado.Lineas.Length - 1)
                    If Abs(P.X - Ancho * (F - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                        Cursor.Current = Cursors.SizeWE
                        If J = (IndicesBandas.Length - 1) / 2 Then
                            Cursor.Current = Cursors.VSplit
                        End If
                        Exit Sub
                    End If
                Next
            End If
        End If

        If CursorPicosVisible Then

            If EscalaVertical = EnumEscala.Lineal Then
                ' These are the inverses of the pixel-to-level formulas used while dragging,
                ' giving the peaks line's pixel row on each scale.
                If Abs(P.Y - Alto * (1 - (NivelCursorPicos - MinVariable) / (MaxVariable - MinVariable))) < 3 Then
                    Cursor.Current = Cursors.HSplit
                    Exit Sub
                End If
            Else
                'Escala Logaritmica."
                If Abs(P.Y - (Alto - Log10(NivelCursorPicos / MinVariable) * Alto / Log10(MaxVariable / MinVariable))) < 3 Then
                    Cursor.Current = Cursors.HSplit
                    Exit Sub
                End If
            End If

        End If

        ' Labels and characteristic frequencies are hit-tested alike. Each text is measured with
        ' an 8-point Arial font on a temporary Graphics, which is disposed right after.
        If Not EspectroSeleccionado Is Nothing Then
            If EtiquetasVisibles Then
                For Each Et As ClsEtiqueta In EspectroSeleccionado.Etiquetas

                    Dim F1, Y1 As Single

                    Dim f As New Font("arial", 8)
                    ' An index of -1 means no nearby spectral line was found, and the label's own
                    ' frequency is used. Otherwise the position snaps to the frequency of the
                    ' found line.
                    Dim indice As Integer = EspectroSeleccionado.BuscarFrecuenciaCercana(Et.Frecuencia)
                    Dim g As Graphics = CreateGraphics()
                    Dim S As SizeF = g.MeasureString(Et.Texto, f)
                    g.Dispose()
                    f.Dispose()

                    If indice = -1 Then
                        F1 = (Et.Frecuencia - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                        Y1 = 0
                    Else
                        F1 = EspectroSeleccionado.Fmin + indice * (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / (EspectroSeleccionado.Lineas.Length - 1)
                        F1 = (F1 - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                        Y1 = CType(EspectroSeleccionado.Lineas(indice), Single)
                        Y1 = (Y1 - MinVariable) * RecGrafico.Height / (MaxVariable - MinVariable)
                    End If

                    ' The hit zone is a vertical strip centred on the label's x, as wide as the
                    ' text height, running down from the top of the plot for the text width,
                    ' capped at the plot height. Labels outside the visible span never match.
                    If F1 > 0 And F1 < RecGrafico.Width AndAlso _
                       P.X < (F1 + S.Height / 2) And P.X > (F1 - S.Height / 2) AndAlso _
                       P.Y < Min(RecGrafico.Height, S.Width) Then

                        Cursor.Current = Cursors.Hand
                        Exit Sub
                    End If
                Next
            End If

            If FrecuenciasCaracteristicasVisibles Then
                For Each Et As ClsEtiqueta In EspectroSeleccionado.FrecuenciasCaracteristicas

                    Dim F1, Y1 As Single

                    Dim f As New Font("arial", 8)
                    Dim indice As Integer = EspectroSeleccionado.BuscarFrecuenciaCercana(Et.Frecuencia)
                    Dim g As Graphics = CreateGraphics()
                    Dim S As SizeF = g.MeasureString(Et.Texto, f)
                    g.Dispose()
                    f.Dispose()

                    If indice = -1 Then
                        F1 = (Et.Frecuencia - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                        Y1 = 0
                    Else
                        F1 = EspectroSeleccionado.Fmin + indice * (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / (EspectroSeleccionado.Lineas.Length - 1)
                        F1 = (F1 - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                        Y1 = CType(EspectroSeleccionado.Lineas(indice), Single)
                        Y1 = (Y1 - MinVariable) * RecGrafico.Height / (MaxVariable - MinVariable)
                    End If

                    If F1 > 0 And F1 < RecGrafico.Width AndAlso _
                       P.X < (F1 + S.Height / 2) And P.X > (F1 - S.Height / 2) AndAlso _
                       P.Y < Min(RecGrafico.Height, S.Width) Then

                        Cursor.Current = Cursors.Hand
                        Exit Sub
                    End If
                Next
            End If
        End If

        ' The selector's two edges give a resize pointer, and its interior gives a move pointer;
        ' these come last, so cursors and labels over the selector take precedence.
        If SelectorVisible AndAlso Abs(P.X - RecGrafico.Width * SelectorInicio) < 3 Then
            Cursor.Current = Cursors.VSplit
            Exit Sub
        End If

        If SelectorVisible AndAlso Abs(P.X - RecGrafico.Width * (SelectorInicio + SelectorAncho)) < 3 Then
            Cursor.Current = Cursors.VSplit
            Exit Sub
        End If

        If SelectorVisible AndAlso (P.X > RecGrafico.Width * SelectorInicio And P.X < RecGrafico.Width * (SelectorInicio + SelectorAncho)) Then
            Cursor.Current = Cursors.SizeAll
            Exit Sub
        End If

        ' Reached only when nothing is under the pointer.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Left presses start a drag by setting exactly one flag and the grab data MouseMoveOnGrafico
    ''' needs, or move a cursor straight to the click. Right presses report a label, a
    ''' characteristic frequency or the empty plot through events.
    ''' </summary>
    Private Sub MouseDownOnGrafico(ByVal B As MouseButtons, ByVal P As Point, ByVal Ancho As Integer, ByVal Alto As Integer)
        If B = MouseButtons.Left Then 'Botón presionado es el Izquierdo"
            ' The hit-test order is the same as in MouseDownOnGrafico's mouse-move counterpart, so
            ' the first item within 3 px is grabbed and the rest are skipped.
            If CursorPrincipalVisible AndAlso Abs(P.X - Ancho * (FrecuenciaCursorPrincipal - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                MoviendoCursorPrincipal = True
                Exit Sub
            End If

            If CursorArmonicasVisible Then

                If Abs(P.X - Ancho * (FrecuenciaCursorArmonicas - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                    MoviendoCursorArmonicas = True
                    Exit Sub

                ElseIf Not EspectroSeleccionado Is Nothing Then
                    Dim F As Single
                    Dim K As Integer
                    For K = 0 To IndicesArmonicas.Length - 1
                        F = EspectroSeleccionado.Fmin + IndicesArmonicas(K) * _
                            (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / _
                            (EspectroSeleccionado.Lineas.Length - 1)
                        If Abs(P.X - Ancho * (F - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                            If K = 0 Then
                                MoviendoCursorArmonicas = True
                            Else
                                MoviendoIndiceArmonica = True
                                ' Stored as a 1-based harmonic number so the move handler can
                                ' divide the dragged frequency by it to get the fundamental.
                                IndiceArmonica = K + 1
                            End If
                            Exit Sub
                        End If
                    Next
                End If
            End If

            If CursorBandasVisible Then

                If Abs(P.X - Ancho * (FrecuenciaCursorBandas - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                    MoviendoCursorBandas = True
                    Exit Sub

                ElseIf Not EspectroSeleccionado Is Nothing Then
                    Dim F As Single
                    Dim J As Integer
                    For J = 0 To IndicesBandas.Length - 1
                        F = EspectroSeleccionado.Fmin + IndicesBandas(J) * _
                            (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / _
                            (EspectroSeleccionado.Lineas.Length - 1)
                        If Abs(P.X - Ancho * (F - MinFrec) / (MaxFrec - MinFrec)) < 3 Then
                            ' The centre band drags the whole bands cursor. Any other band records
                            ' its position, which the move handler measures against the centre.
                            If J = (IndicesBandas.Length - 1) / 2 Then
                                MoviendoCursorBandas = True
                            Else
                                MoviendoModulante = True
                                IndiceModulante = J
                            End If
                            Exit Sub
                        End If
                    Next
                End If
            End If

            If CursorPicosVisible Then
                If EscalaVertical = EnumEscala.Lineal Then
                    If Abs(P.Y - Alto * (1 - (NivelCursorPicos - MinVariable) / (MaxVariable - MinVariable))) < 3 Then
                        MoviendoCursorPicos = True
                        Exit Sub
                    End If
                Else
                    'Escala Logaritmica"
                    If Abs(P.Y - (Alto - Log10(NivelCursorPicos / MinVariable) * Alto / Log10(MaxVariable / MinVariable))) < 3 Then
                        MoviendoCursorPicos = True
                        Exit Sub
                    End If
                End If
            End If

            If SelectorVisible Then

                ' Grabbing one edge fixes the opposite edge's pixel as the anchor for the resize.
                If Abs(P.X - RecGrafico.Width * SelectorInicio) < 3 Then
                    Cursor.Current = Cursors.VSplit
                    ModificandoSelector = True
                    PuntoSelectorFijo = RecGrafico.Width * (SelectorInicio + SelectorAncho)
                    Exit Sub
                End If

                If Abs(P.X - RecGrafico.Width * (SelectorInicio + SelectorAncho)) < 3 Then
                    Cursor.Current = Cursors.VSplit
                    ModificandoSelector = True
                    PuntoSelectorFijo = RecGrafico.Width * SelectorInicio
                    Exit Sub
                End If

                If (P.X > RecGrafico.Width * SelectorInicio And P.X < RecGrafico.Width * (SelectorInicio + SelectorAncho)) Then
                    Cursor.Current = Cursors.SizeAll
                    MoviendoSelector = True
                    ' Pixel offset of the press from the selector's left edge, kept for the whole
                    ' move.
                    DiferenciaClickEnSelector = P.X - SelectorInicio * RecGrafico.Width
                    Exit Sub
                End If
            End If

            ' When nothing was grabbed, only the first visible cursor in this ElseIf chain jumps
            ' to the click, with no drag. The peaks level moves only when no frequency cursor is
            ' visible.
            If CursorPrincipalVisible Then
                FrecuenciaCursorPrincipal = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho
                RaiseEvent OnFrecuenciaCursorPrincipalChanges()

            ElseIf CursorArmonicasVisible Then
                FrecuenciaCursorArmonicas = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho

            ElseIf CursorBandasVisible Then
                FrecuenciaCursorBandas = MinFrec + P.X * (MaxFrec - MinFrec) / Ancho

            ElseIf CursorPicosVisible Then
                If EscalaVertical = EnumEscala.Lineal Then
                    NivelCursorPicos = MinVariable + (Alto - P.Y) * (MaxVariable - MinVariable) / Alto
                Else
                    'Escala Logaritmica
                    NivelCursorPicos = CSng(10 ^ ((((Alto - P.Y) * (Log10(MaxVariable / MinVariable))) / Alto)) * MinVariable)
                End If
            End If

        ElseIf B = MouseButtons.Right Then 'Botón presionado es el derecho"

            ' Labels are checked before characteristic frequencies, and the first hit raises its
            ' event and stops.
            If Not EspectroSeleccionado Is Nothing Then
                If EtiquetasVisibles Then
                    For Each Et As ClsEtiqueta In EspectroSeleccionado.Etiquetas
                        Dim F1, Y1 As Single
                        Dim f As New Font("arial", 8)
                        Dim Indice As Integer = EspectroSeleccionado.BuscarFrecuenciaCercana(Et.Frecuencia)
                        Dim g As Graphics = CreateGraphics()
                        Dim S As SizeF = g.MeasureString(Et.Texto, f)
                        g.Dispose()
                        f.Dispose()

                        If Indice = -1 Then
                            F1 = (Et.Frecuencia - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                            Y1 = 0
                        Else
                            F1 = EspectroSeleccionado.Fmin + Indice * (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / (EspectroSeleccionado.Lineas.Length - 1)
                            F1 = (F1 - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                            Y1 = CType(EspectroSeleccionado.Lineas(Indice), Single)
                            Y1 = (Y1 - MinVariable) * RecGrafico.Height / (MaxVariable - MinVariable)
                        End If

                        If F1 > 0 And F1 < RecGrafico.Width AndAlso _
                            P.X < (F1 + S.Height / 2) And P.X > (F1 - S.Height / 2) AndAlso _
                            P.Y < Min(RecGrafico.Height, S.Width) Then

                            ' P is relative to the plot rectangle, so adding RecGrafico.X and Y
                            ' reports the point in the control's coordinates.
                            RaiseEvent OnClickDerechoSobreEtiqueta(Et, New PointF(P.X + RecGrafico.X, P.Y + RecGrafico.Y))
                            Exit Sub
                        End If
                    Next
                End If

                If FrecuenciasCaracteristicasVisibles Then
                    For Each Et As ClsEtiqueta In EspectroSeleccionado.FrecuenciasCaracteristicas
                        Dim F1, Y1 As Single
                        Dim f As New Font("arial", 8)
                        Dim Indice As Integer = EspectroSeleccionado.BuscarFrecuenciaCercana(Et.Frecuencia)
                        Dim g As Graphics = CreateGraphics()
                        Dim S As SizeF = g.MeasureString(Et.Texto, f)
                        g.Dispose()
                        f.Dispose()

                        If Indice = -1 Then
                            F1 = (Et.Frecuencia - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                            Y1 = 0
                        Else
                            F1 = EspectroSeleccionado.Fmin + Indice * (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / (EspectroSeleccionado.Lineas.Length - 1)
                            F1 = (F1 - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec)
                            Y1 = CType(EspectroSeleccionado.Lineas(Indice), Single)
                            Y1 = (Y1 - MinVariable) * RecGrafico.Height / (MaxVariable - MinVariable)
                        End If

                        If F1 > 0 And F1 < RecGrafico.Width AndAlso _
                            P.X < (F1 + S.Height / 2) And P.X > (F1 - S.Height / 2) AndAlso _
                            P.Y < Min(RecGrafico.Height, S.Width) Then

                            RaiseEvent OnClickDerechoSobreFrecuenciaCaracteristica(Et, New PointF(P.X + RecGrafico.X, P.Y + RecGrafico.Y))
                            Exit Sub
                        End If
                    Next
                End If
            End If

            ' Raised only when no label or characteristic frequency was hit, or when no spectrum
            ' is selected.
            RaiseEvent OnClickDerecho(New PointF(P.X + RecGrafico.X, P.Y + RecGrafico.Y))
        End If
    End Sub

    ''' <summary>
    ''' Without a selected spectrum, only Up and Down do anything, and they zoom. With one, the key
    ''' moves the first visible frequency cursor and the peaks level.
    ''' </summary>
    Private Sub Controles_KeyUp(ByVal Letra As System.Windows.Forms.Keys) Handles Me.On_KeyUp

        If EspectroSeleccionado Is Nothing Then
            If Letra = Keys.Up Then ZoomMas()
            If Letra = Keys.Down Then ZoomMenos()
            Exit Sub
        End If

        T_Antirebote.Enabled = False
        MoviendoVertical = False
        MoviendoVertical = False

        ' When T_TeclaApretada is running, the release only stops it and applies no step.
        If T_TeclaApretada.Enabled Then
            T_TeclaApretada.Enabled = False
            Exit Sub
        End If

        Dim ScrollX, ScrollY, DifF, DifV As Single
        ' Step sizes are as follows. Left/Right move 1/50 of the visible span. 6/8 move DifV, the
        ' span over the line count minus one, so 1000 Hz over 401 lines gives 2.5 Hz. F/H move 1/100 of
        ' DifV. Up/Down move 1/20 of the level range, and 7/9 move 1/200 of it.
        DifF = (MaxFrec - MinFrec) / 50
        ' DifV reads the selected spectrum's line count, which is why a spectrum is required
        ' above.
        DifV = (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / (EspectroSeleccionado.Lineas.Length - 1)
        Dim DiferenciaIndice, ScrollRapido As Single
        DiferenciaIndice = (MaxVariable - MinVariable) / 20
        ScrollRapido = DifV / 100
        ScrollX = 0
        ScrollY = 0

        If Letra = Keys.D6 Then ScrollX = -DifV
        If Letra = Keys.Left Then ScrollX = -DifF

        If Letra = Keys.D8 Then ScrollX = +DifV
        If Letra = Keys.Right Then ScrollX = +DifF

        If Letra = Keys.H Then ScrollX = +ScrollRapido
        If Letra = Keys.F Then ScrollX = -ScrollRapido

        If Letra = Keys.D7 Then ScrollY = DiferenciaIndice / 10
        If Letra = Keys.Up Then ScrollY = DiferenciaIndice

        If Letra = Keys.D9 Then ScrollY = -DiferenciaIndice / 10
        If Letra = Keys.Down Then ScrollY = -DiferenciaIndice

        ' Only the first visible frequency cursor moves, and its frequency is floored at 0 so a
        ' step cannot go negative.
        If CursorPrincipalVisible Then
            FrecuenciaCursorPrincipal = Max(0, FrecuenciaCursorPrincipal + ScrollX)
            RaiseEvent OnFrecuenciaCursorPrincipalChanges()

        ElseIf CursorArmonicasVisible Then
            FrecuenciaCursorArmonicas = Max(0, FrecuenciaCursorArmonicas + ScrollX)

        ElseIf CursorBandasVisible Then
            FrecuenciaCursorBandas = Max(0, FrecuenciaCursorBandas + ScrollX)
        End If

        ' With the peaks cursor visible, Up, Down, 7 and 9 move its level with no lower or upper
        ' bound. Without it, Up and Down zoom instead.
        If CursorPicosVisible Then
            NivelCursorPicos = (NivelCursorPicos + ScrollY)
        Else
            If Letra = Keys.Up Then ZoomMas()
            If Letra = Keys.Down Then ZoomMenos()
        End If

    End Sub

#End Region

End Class
