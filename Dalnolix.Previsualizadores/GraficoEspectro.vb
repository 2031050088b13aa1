' Draws a spectrum chart into a rectangle. Dibujar splits the rectangle into a frequency strip
' along the bottom, a Y-axis strip AnchoEje wide on the left and the plot area, then draws both
' axes, the background, the grid, the spectrum and a name and RMS label. The frequency limits
' MinFrec/MaxFrec and the value limits MinY/MaxY are shared by the axis and grid code. Axis labels
' are rounded to a step kept in CotaExponenteV and CotaExponenteF. DibujarEjeVariable must run
' before DibujarGrilla, because it sets DivYDibujadas, the number of horizontal grid divisions.
Option Explicit On

Partial Friend Class GraficoEspectro
    ''' <summary>
    ''' Supplies the font, colors and division counts used by every drawing method.
    ''' </summary>
    Public Preferencia As New ClsPreferencia
    Private _Espectro As ClsEspectro
    Public EscalaVertical As EnumEscala = EnumEscala.Lineal

    Private MinFrec As Single = 0
    Private MaxFrec As Single = 1000

    Private MinY As Single = 0
    Private MaxY As Single = 10
    ''' <summary>
    ''' Left at 0, the Y-axis strip has no width and the plot starts at the left edge.
    ''' </summary>
    Public AnchoEje As Single  'Ancho total donde dibujo el eje Y y tambien el texto de Frec

    Public RectanguloEntero As RectangleF
    Public RectanguloImpresion As RectangleF
    Private RecEjeFrec As RectangleF
    Private RecEjeY As RectangleF
    Private RecGrafico As RectangleF

    Public Unidad As EnumUnidad

    Private _Smoothing As Boolean = False
    Private _DibujarLineaPorLinea As Boolean = True

    Enum EnumEscala
        Lineal
        Logaritmica
    End Enum

    Enum EnumUnidad
        Hz
        CPM
    End Enum

    Public Property Espectro() As ClsEspectro
        Get
            Return _Espectro
        End Get
        Set(ByVal value As ClsEspectro)
            _Espectro = value
            AutoEscalar()
        End Set
    End Property

    ''' <summary>
    ''' Returns the smallest of 1, 2 or 5 times 10^i, for i from -5 to 5, that exceeds x plus 10%: x
    ''' 37 gives 40.7 and so 50. If x·1.1 reaches 500000, no candidate qualifies and e gives 0.
    ''' </summary>
    Private Function GetValorSuperior(ByVal x As Single) As Single
        Dim e As Single
        For i As Integer = -5 To 5
            If 1 * 10 ^ i > x * 1.1 Then Return CSng(1 * 10 ^ i)
            If 2 * 10 ^ i > x * 1.1 Then Return CSng(2 * 10 ^ i)
            If 5 * 10 ^ i > x * 1.1 Then Return CSng(5 * 10 ^ i)
        Next
        Return e
    End Function

    ''' <summary>
    ''' Within each exponent, 1·10^i is tested first and is the smallest, so the result is always a
    ''' power of ten: x 37 gives 10. When nothing qualifies, the result is 1e-6.
    ''' </summary>
    Private Function GetValorInferior(ByVal x As Single) As Single
        For i As Integer = 5 To -5 Step -1
            If 1 * 10 ^ i < x * 1.1 Then Return CSng(1 * 10 ^ i)
            If 2 * 10 ^ i < x * 1.1 Then Return CSng(2 * 10 ^ i)
            If 5 * 10 ^ i < x * 1.1 Then Return CSng(5 * 10 ^ i)
        Next
        Return 0.000001
    End Function

    Public Sub Dibujar(ByVal G As Graphics, ByVal R As RectangleF)
        Try


            ' Example: R 400×300 at the origin, AnchoEje 50 and a font 15 high give a frequency
            ' strip of (50,285,340,15), a Y strip of (0,0,50,285) and a plot of (50,0,340,285),
            ' leaving a 10-pixel right margin.
            Dim H As Single = GetAltoEjeFrec()
            RecEjeFrec = New RectangleF(R.X + AnchoEje, (R.Bottom - H), R.Width - AnchoEje - 10, H)
            RecEjeY = New RectangleF(R.X, R.Y, AnchoEje, R.Height - H)
            RecGrafico = New RectangleF(R.X + AnchoEje, R.Y, RecEjeFrec.Width, RecEjeY.Height)

            DibujarEjeFrec(G, RecEjeFrec)
            DibujarEjeVariable(G, RecEjeY)

            ' Under 30 pixels of plot height, only the frequency axis has been drawn, since
            ' DibujarEjeVariable also returns early.
            If (RecEjeY.Height < 30) Then Exit Sub
            DibujarFondo(G, RecGrafico)


            DibujarGrilla(G, RecGrafico)
            'Dibujo limitando el clipping (optimizar rapidez)
            Dim Reg2 As Region
            ' The clip is narrowed to the plot area for the spectrum and label, and the saved
            ' clone restores it afterwards.
            Reg2 = G.Clip
            Dim Reg1 As Region = Reg2.Clone
            Reg2.Intersect(RecGrafico)
            G.Clip = Reg2
            DibujarEspectro(G, RecGrafico)
            DibujarDatos(G, RecGrafico)
            G.Clip = Reg1
            Reg1.Dispose()
            Reg2.Dispose()

        Catch ex As Exception
            ' Any exception ends this frame's drawing without propagating; the message is only
            ' held in a local.
            Dim S As String = ex.Message
        End Try

    End Sub

    Private Sub DibujarEjeVariable(ByVal G As Graphics, ByVal R As RectangleF)
        If R.Height < 30 Then Exit Sub


        Dim CV As Color = Preferencia.ColorFuente
        Dim H As Single = R.Height
        Dim W As Single = R.Width
        Dim X0 As Single = R.X
        Dim Y0 As Single = R.Y

        Dim SZTexto As SizeF = G.MeasureString("A1", Preferencia.Fuente)
        Using Brocha As New SolidBrush(CV)
        ' DY is the value step and HY the pixel step of one division.
        Dim DY As Single = (MaxY - MinY) / Preferencia.DivisionesY
        Dim HY As Single = H / Preferencia.DivisionesY


        'Dibujo la Unidad del eje variable (rotada 90 grados)
        SZTexto = G.MeasureString(Espectro.Variable & " " & Espectro.Unidad, Preferencia.Fuente)
        ' The matrix maps (x, y) to (y + dx, -x + dy), so text runs bottom to top. The offset
        ' starts it at the lower end of a span centred vertically: height 285 and text width 85
        ' give R.Y + 185.
        G.Transform = New Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + CSng(((R.Height - SZTexto.Width) / 2)) + SZTexto.Width)
        If R.Height > SZTexto.Width Then
            G.DrawString(Espectro.Variable & " " & Espectro.Unidad, Preferencia.Fuente, Brocha, 0, 0)
        Else
            ' When the variable and unit don't fit, only the unit is tried; if that is too long as
            ' well, nothing is drawn.
            SZTexto = G.MeasureString(Espectro.Unidad, Preferencia.Fuente)
            G.Transform = New Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + CSng(((R.Height - SZTexto.Width) / 2)) + SZTexto.Width)
            If R.Height > SZTexto.Width Then
                G.DrawString(Espectro.Unidad, Preferencia.Fuente, Brocha, 0, 0)
            End If
        End If

        ' The number area gives up the height of the last measured rotated text plus 3 pixels.
        W = W - (SZTexto.Height + 3)
        X0 = X0 + (SZTexto.Height)

        HY = H / Preferencia.DivisionesY


        ' Translating to the strip's corner lets numbers be right-aligned against W in local
        ' coordinates.
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, X0, Y0)

        SZTexto = G.MeasureString("A01", Preferencia.Fuente)

        'Dibujo los Numeros del eje Y en el margen izquierdo
        'Verifico que la fuente sea visualizable

        If H < SZTexto.Height * 2 Then
            ' With room for fewer than two text lines, one division is recorded, so DibujarGrilla
            ' draws only the base line.
            DivYDibujadas = 1
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Exit Sub
        End If
        Dim Str As String = GetTextoVariable(MaxY)
        ' MaxY is drawn at the top and MinY at the bottom, both right-aligned.
        G.DrawString(Str, Preferencia.Fuente, Brocha, W - G.MeasureString(Str, Preferencia.Fuente).Width, 0)
        Str = GetTextoVariable(MinY)
        SZTexto = G.MeasureString(Str, Preferencia.Fuente)
        G.DrawString(Str, Preferencia.Fuente, Brocha, W - SZTexto.Width, H - SZTexto.Height)


        DivYDibujadas = Preferencia.DivisionesY
        ' Divisions drop until each label gets 1.2 text heights: H 100, text height 15 and 10
        ' divisions stop at 5, since 6×18 = 108 exceeds 100 but 5×18 = 90 does not.
        Do While DivYDibujadas > 1 And DivYDibujadas * SZTexto.Height * 1.2 > H
            DivYDibujadas = DivYDibujadas - 1
            DY = (MaxY - MinY) / DivYDibujadas
            HY = H / DivYDibujadas
        Loop


        Dim alto As Single
        For i As Integer = 1 To DivYDibujadas - 1
            If EscalaVertical = EnumEscala.Logaritmica Then
                ' Logarithmic ticks are MinY·10^(log10(MaxY/MinY)·(n−i)/n): MinY 0.01, MaxY 100
                ' and n 4 give 10 for the first tick. MinY must be positive.
                alto = CSng(Math.Log10(MaxY / MinY))
                Str = GetTextoVariable(MinY * 10 ^ (alto * (DivYDibujadas - i) / DivYDibujadas))
            Else
                Str = GetTextoVariable(MaxY - DY * i)
            End If
            SZTexto = G.MeasureString(Str, Preferencia.Fuente)
            G.DrawString(Str, Preferencia.Fuente, Brocha, W - SZTexto.Width, i * HY - SZTexto.Height / 2)
        Next i


        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        End Using
    End Sub

    Private DivYDibujadas As Integer
    ''' <summary>
    ''' Picks the smallest power of ten from 1e-8 to 1e8 that exceeds one division: a range of 0–10
    ''' over 5 divisions gives 2 and so 10.
    ''' </summary>
    Private Sub BuscarCotaExponenteY()
        Dim Cota As Single = (MaxY - MinY) / Preferencia.DivisionesY
        For i As Integer = -8 To 8
            CotaExponenteV = 10 ^ i
            If CotaExponenteV > Math.Abs(Cota) Then Exit For
        Next
    End Sub
    Dim CotaExponenteV As Double = 1 'que no sea 0 por si llega a llamar antes de que se actualicen los datos

    Private Function GetTextoVariable(ByVal Valor As Decimal) As String
        If EscalaVertical = EnumEscala.Lineal Then
            ' The value is rounded to hundredths of the step: 3.14159 with a step of 10 becomes
            ' 0.314159, then 0.31, then 3.1.
            Valor = CDec(CDbl(Valor) / CotaExponenteV)
            Valor = Math.Round(Valor, 2)
            Valor = CDec(CDbl(Valor) * CotaExponenteV)
            Return Valor.ToString("")
        Else
            Dim i As Integer
            ' Finds the first i that pushes the value above 10, which keeps about two significant
            ' digits: 0.0347 gives i = 3 and 0.035. Zero or negative values never qualify, and the
            ' loop leaves i at 11.
            For i = -10 To 10
                If (CDbl(Valor) * 10 ^ i) > 10 Then Exit For
            Next
            Return (Math.Round(CDbl(Valor) * 10 ^ i) / (10 ^ i)).ToString
        End If
    End Function

    Private Function GetAltoEjeFrec() As Single
        Return Preferencia.Fuente.Height
    End Function

    ''' <summary>
    ''' Read once, when the object is created.
    ''' </summary>
    Private LeyendaFrecuencia As String = MsgService.GetMsg("Frecuencia")

    Private Sub DibujarEjeFrec(ByVal G As Graphics, ByVal R As RectangleF)
        ' Skipped when the strip plus 5 pixels is still shorter than the font.
        If R.Height + 5 < GetAltoEjeFrec() Then Exit Sub
        Dim CV As Color = Preferencia.ColorFuente

        'Preparo la transformacion afin

        Dim Str As String
        Dim Str2 As String
        Dim Brocha As New SolidBrush(CV)
        Dim Tamaño As SizeF


        G.Transform.Reset()
        Tamaño = G.MeasureString(LeyendaFrecuencia & " - " & Unidad.ToString, Preferencia.Fuente)
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)

        ' CPM is Hz times 60: 25 Hz is labelled 1500.
        If Unidad = EnumUnidad.CPM Then
            Str2 = GetTextoFrec(CDec(60 * MinFrec))
            Str = GetTextoFrec(CDec(60 * MaxFrec))
        Else
            Str2 = GetTextoFrec(CDec(MinFrec))
            Str = GetTextoFrec(CDec(MaxFrec))
        End If

        Tamaño = G.MeasureString("[" & Unidad.ToString & "] ", Preferencia.Fuente)
        ' The unit tag sits at negative x, to the left of the strip inside the Y-axis column.
        G.DrawString("[" & Unidad.ToString & "]", Preferencia.Fuente, Brocha, -Tamaño.Width, 0)

        Tamaño = G.MeasureString(Str2.ToString, Preferencia.Fuente)
        Dim DescVal1 As Single = Tamaño.Width
        Tamaño = G.MeasureString(Str.ToString, Preferencia.Fuente)
        Dim DescVal2 As Single = R.Width - Tamaño.Width

        ' If the end labels would overlap, only the unit tag stays.
        If DescVal2 - DescVal1 < 0 Then
            Brocha.Dispose()
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Exit Sub
        End If

        G.DrawString(Str2.ToString, Preferencia.Fuente, Brocha, 0, 0)
        G.DrawString(Str.ToString, Preferencia.Fuente, Brocha, DescVal2, 0)


        'Reviso cuantas divisiones puedo dibujar
        Tamaño = G.MeasureString("123.45", Preferencia.Fuente)

        ' Intermediate labels start at DivisionesX−1 and drop until each gets 1.05 times the width
        ' of a sample number. With a 300-pixel gap, 40-pixel labels and 10 divisions, 9 and 8 are
        ' too many and 7 fit.
        Dim SeminumerosAdibujar As Integer = Preferencia.DivisionesX - 1

        Do While SeminumerosAdibujar > 1 And (DescVal2 - DescVal1) < Tamaño.Width * 1.05 * SeminumerosAdibujar
            SeminumerosAdibujar = SeminumerosAdibujar - 1
        Loop

        If SeminumerosAdibujar >= 1 Then
            If SeminumerosAdibujar > Preferencia.DivisionesX Then SeminumerosAdibujar = Preferencia.DivisionesX

            ' The count now means segments: 7 labels split the width into 8 parts.
            SeminumerosAdibujar = SeminumerosAdibujar + 1

            For i As Integer = 1 To SeminumerosAdibujar - 1
                If Unidad = EnumUnidad.CPM Then
                    Str2 = GetTextoFrec(CDec(60 * (MinFrec + i * (MaxFrec - MinFrec) / SeminumerosAdibujar)))
                Else
                    Str2 = GetTextoFrec(CDec(MinFrec + i * (MaxFrec - MinFrec) / SeminumerosAdibujar))
                End If

                Tamaño = G.MeasureString(Str2, Preferencia.Fuente)
                Dim Desc As Single = Tamaño.Width
                ' Each label is centred on its tick and drawn only when clear of both end labels.
                Dim x As Integer = CInt(i * R.Width / SeminumerosAdibujar - Desc / 2)
                If x > DescVal1 And x + Desc < DescVal2 Then
                    G.DrawString(Str2, Preferencia.Fuente, Brocha, x, 0)
                End If
            Next
        End If
        Brocha.Dispose()
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

    End Sub

    Private Sub BuscarCotaExponenteF()
        ' The frequency step is half a grid division, times 60 in CPM.
        Dim Cota As Single = (MaxFrec - MinFrec) / (2 * Preferencia.DivisionesX)
        If Unidad = EnumUnidad.CPM Then Cota = Cota * 60

        For i As Integer = -8 To 8
            CotaExponenteF = 10 ^ i
            If CotaExponenteF > Math.Abs(Cota) Then Exit For
        Next
    End Sub

    Dim CotaExponenteF As Double = 1 'que no sea 0 por si llega a llamar antes de que se actualicen los datos

    Private Function GetTextoFrec(ByVal Valor As Decimal) As String
        ' Same rounding to hundredths of the step as the linear Y labels.
        Valor = CDec(CDbl(Valor) / CotaExponenteF)
        Valor = Math.Round(Valor, 2)
        Valor = CDec(CDbl(Valor) * CotaExponenteF)
        Return Valor.ToString("")
    End Function

    Private Sub DibujarFondo(ByVal G As Graphics, ByVal R As RectangleF)
        'Dibujo el fondo del area del grafico
        Dim Rg As Region
        Dim Rg2 As Region
        Rg = G.Clip
        Rg2 = Rg.Clone
        Rg.Intersect(R)
        G.Clip = Rg


        Using Fondo As New SolidBrush(Preferencia.ColorFondoInterior)
            G.FillRectangle(Fondo, R)
        End Using
        G.Clip = Rg2
        Rg.Dispose()
        Rg2.Dispose()
    End Sub

    Private Sub DibujarGrilla(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        Dim Grillado As New Pen(Preferencia.ColorGrilla, 0.1!)
        Grillado.DashStyle = Drawing2D.DashStyle.Dot

        'Dibuja la grilla (escala)
        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)

        ' The flipped transform puts the origin at the bottom-left with y upward, so line i1 sits
        ' i1·DY above the bottom.
        Dim DY As Single = R.Height / DivYDibujadas
        Dim C As Single

        For i1 As Integer = 0 To DivYDibujadas - 1
            Dim j1 As Single = i1 * DY

            'Dibujo las lineas menores
            If EscalaVertical = EnumEscala.Logaritmica Then
                Grillado.DashStyle = Drawing2D.DashStyle.Dot
                For i2 As Integer = 2 To 9
                    ' Minor log lines sit at log10(2..9) of each decade: with DY 50, the 2 line is
                    ' at 15.05 and the 5 line at 34.9.
                    Dim y As Single = CSng(j1 + DY * Math.Log10(i2))
                    G.DrawLine(Grillado, 0, y, R.Width, y)
                Next i2
                Grillado.DashStyle = Drawing2D.DashStyle.Dash
                ' Major lines are dashed on screen and solid when printing.
                If Impresion Then Grillado.DashStyle = Drawing2D.DashStyle.Solid
            End If
            G.DrawLine(Grillado, 0, j1, R.Width, j1)
        Next i1

        'Dibujo lineas punteadas verticales
        Grillado.DashStyle = Drawing2D.DashStyle.Dot
        C = R.Width / Preferencia.DivisionesX
        For i1 As Integer = 0 To Preferencia.DivisionesX - 1
            ' Vertical lines start at the left edge; the right edge is covered by the border drawn
            ' below.
            Dim X As Single = i1 * R.Width / Preferencia.DivisionesX
            G.DrawLine(Grillado, X, 0, X, R.Height)
        Next i1

        ' Preparo la transformacion afin origen en esquina superior izquierda y x orientado hacia derecha, y orientado hacia abajo
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        'Dibujo un rectangulo que encierra los limites de mi grafico
        Grillado.DashStyle = Drawing2D.DashStyle.Solid
        Grillado.Width = 1
        ' The border is drawn solid and 1 pixel wide in untransformed coordinates.
        G.DrawRectangle(Grillado, R.X, R.Y, R.Width, R.Height)
        Grillado.Dispose()
    End Sub

    Private Sub DibujarDatos(ByVal G As Graphics, ByVal R As RectangleF)
        Dim Txt As String = Espectro.Nombre & "   RMS=" & Espectro.GetStrRmsTotal

        Dim T As SizeF = G.MeasureString(Txt, Preferencia.Fuente)
        ' The label box sits at the top right, 6 pixels from the right and 4 from the top, with 2
        ' pixels added to the text size.
        Dim RecEtiqueta As New RectangleF(R.Right - 6 - T.Width, R.Top + 4, T.Width + 2, T.Height + 2)

        Dim strfmt As New StringFormat
        strfmt.Alignment = StringAlignment.Center
        strfmt.LineAlignment = StringAlignment.Center

        Using FondoEtiqueta As New SolidBrush(Color.FromArgb(230, 230, 230))
            G.FillRectangle(FondoEtiqueta, RecEtiqueta)
        End Using
        G.DrawRectangle(Pens.Black, (RecEtiqueta.X), (RecEtiqueta.Y), RecEtiqueta.Width, RecEtiqueta.Height)

        G.DrawString(Txt, Preferencia.Fuente, Brushes.Black, RecEtiqueta, strfmt)

    End Sub

End Class
