Option Explicit On

''' <summary>
''' Rest of GraficoEspectro: the scale of the preview and the trace with its masks.
''' </summary>
Partial Friend Class GraficoEspectro

    ''' <summary>
    ''' The frequency axis runs from 0 to Fmax; the amplitude axis reaches the next 1-2-5 value
    ''' above the highest line or mask level. A linear scale starts at zero, a logarithmic one at
    ''' the power of ten below the lowest line.
    ''' </summary>
    Private Sub AutoEscalar()
        If Espectro Is Nothing OrElse Espectro.Lineas Is Nothing Then Exit Sub
        MinFrec = 0
        MaxFrec = Espectro.Fmax
        MaxY = GetValorSuperior(Espectro(True))
        If EscalaVertical = EnumEscala.Lineal Then
            MinY = 0
        Else
            MinY = GetValorInferior(Espectro.Min)
        End If
        BuscarCotaExponenteY()
        BuscarCotaExponenteF()
    End Sub

    ''' <summary>
    ''' Draws the alarm and danger masks and then the spectrum, with the origin at the bottom-left
    ''' of R and y growing upward.
    ''' </summary>
    Private Sub DibujarEspectro(ByVal G As Graphics, ByVal R As RectangleF)
        If Espectro Is Nothing Then Exit Sub
        If MaxY - MinY = 0 Or MaxFrec - MinFrec = 0 Then Exit Sub
        Dim Lineal As Boolean = (EscalaVertical = EnumEscala.Lineal)

        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        If Not Espectro.Mascaras Is Nothing Then
            ' Mask points come in (frequency, level) or (frequency, log10(level / MinY)); this
            ' matrix takes them to pixels of the plot.
            Dim EscalaX As Single = R.Width / (MaxFrec - MinFrec)
            Dim EscalaY As Single = R.Height / (MaxY - MinY)
            Dim DesplazamientoY As Single = -MinY * EscalaY
            If Not Lineal Then
                EscalaY = CSng(R.Height / Math.Log10(MaxY / MinY))
                DesplazamientoY = 0
            End If
            Dim M As New Drawing2D.Matrix(EscalaX, 0, 0, EscalaY, -MinFrec * EscalaX, DesplazamientoY)
            Dim Puntos() As PointF = Espectro.Mascaras(Lineal, MinY)
            M.TransformPoints(Puntos)
            Using Pluma As New Pen(Preferencia.ColorAlarma, 1)
                G.DrawLines(Pluma, Puntos)
            End Using
            Puntos = Espectro.Mascaras.LineasPeligro(Lineal, MinY)
            M.TransformPoints(Puntos)
            Using Pluma As New Pen(Preferencia.ColorPeligro, 1)
                G.DrawLines(Pluma, Puntos)
            End Using
        End If

        Dim P() As PointF = Espectro.GetPuntos(MinFrec, MaxFrec, R, Lineal, MinY, MaxY)
        If Not P Is Nothing AndAlso P.Length > 1 Then
            Dim Lapiz As New Pen(Preferencia.ColorEspectros(0))
            If _Smoothing Then G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            If _DibujarLineaPorLinea Then
                For i As Integer = 0 To P.Length - 2
                    G.DrawLine(Lapiz, P(i), P(i + 1))
                Next
            Else
                G.DrawLines(Lapiz, P)
            End If
            Lapiz.Dispose()
            G.SmoothingMode = Drawing2D.SmoothingMode.None
        End If

        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

End Class
