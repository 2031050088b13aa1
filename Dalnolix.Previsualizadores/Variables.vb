' Draws up to five time-series curves as stacked horizontal bands sharing one date axis at the
' bottom, both on screen and into a caller-supplied print area. Each Tendencia property fills one
' curve slot, rebuilds the band list from all slots in a fixed order, recomputes the layout and,
' unless Actualizando is set, rescales every band to the combined date range. Mouse-down stores
' the press point, which later right-button releases and double clicks test against each band's
' plot area to raise events carrying that band's curve. The control's own date range, kept next to
' the per-band ranges, drives the labels on the shared axis.
Imports Dalnolix

Public Class Variables
    Inherits GraficadorBase
    Public Event OnDobleClick(ByVal C As ClsTendencia)
    Public Event OnBotonDerecho(ByVal P As PointF, ByVal C As ClsTendencia)
    ''' <summary>
    ''' Supplies fonts, colours and axis division counts for every measurement and drawing step
    ''' below.
    ''' </summary>
    Private Preferencia As New ClsPreferencia

    ''' <summary>
    ''' Curve slots; only slots that are non-null and have points become bands.
    ''' </summary>
    Private C_acel As ClsTendencia
    Private C_vel As ClsTendencia
    Private C_desp As ClsTendencia
    Private C_env As ClsTendencia
    Private C_corr As ClsTendencia

    ''' <summary>
    ''' Default range used for new bands until AutoEscalar replaces it: the last 30 days up to
    ''' today.
    ''' </summary>
    Private FechaInicial As Date = Today.AddDays(-30)
    Private FechaFinal As Date = Today

    Private RecGraficos As RectangleF
    ''' <summary>
    ''' Screen area of the shared date axis, set by the parameterless layout overload and
    ''' temporarily replaced while printing.
    ''' </summary>
    Private RecEjeT As RectangleF
    ''' <summary>
    ''' Bands in slot order (acceleration, velocity, displacement, envelope, current); this order
    ''' fixes their top-to-bottom position.
    ''' </summary>
    Private GraficosVariable As New ArrayList

    ''' <summary>
    ''' Last mouse-down point; double click and right-button release both hit-test against it rather
    ''' than their own coordinates.
    ''' </summary>
    Private Pmouse As PointF

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary> Este método establece el color de fondo del control </summary>
    ''' <paramname="Value">Nuevo valor del color de fondo.</param>
    ''' <remarks>El color de fondo se toma siempre de las preferencias.</remarks>
    Public Shadows Property BackColor() As Color
        Get
            ' The getter ignores any stored value and always reports the preference colour.
            Return Preferencia.ColorFondoExterior
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Preferencia.ColorFondoExterior
        End Set
    End Property

    ''' <summary> Este método retorna la cantidad de gráficos que se están visualizando </summary>
    ''' <remarks> </remarks>
    Public ReadOnly Property TendenciasVisibles() As Integer
        Get
            ' Counts bands, so a slot set to Nothing or to a curve with no points does not count.
            Return GraficosVariable.Count
        End Get
    End Property

    ''' <summary> Este método establece la descripción de aceleración. </summary>
    ''' <paramname="Value"> Nuevo valor </param>
    ''' <remarks> Ajusta los parámetros del gráfico. </remarks>
    Public WriteOnly Property TendenciaAceleracion() As ClsTendencia
        Set(ByVal Value As ClsTendencia)
            ' Replaces the slot, then rebuilds all bands, which discards per-band date ranges;
            ' AutoEscalar restores a fitted range unless an update is in progress.
            C_acel = Value
            CargarGraficadores()
            If Actualizando Then Return
            AutoEscalar()
        End Set
    End Property

    ''' <summary> Este método establece la descripción de velocidad. </summary>
    ''' <paramname="Value"> Nuevo valor </param>
    ''' <remarks> Ajusta los parámetros del gráfico. </remarks>
    Public WriteOnly Property TendenciaVelocidad() As ClsTendencia
        Set(ByVal Value As ClsTendencia)
            C_vel = Value
            CargarGraficadores()
            If Actualizando Then Return
            AutoEscalar()
        End Set
    End Property

    ''' <summary> Este método establece la descripción de envolvente. </summary>
    ''' <paramname="Value"> Nuevo valor </param>
    ''' <remarks> Ajusta los parámetros del gráfico. </remarks>
    Public WriteOnly Property TendenciaEnvolvente() As ClsTendencia
        Set(ByVal Value As ClsTendencia)
            C_env = Value
            CargarGraficadores()
            If Actualizando Then Return
            AutoEscalar()
        End Set
    End Property

    ''' <summary> Este método establece la descripción de desplazamiento. </summary>
    ''' <paramname="Value"> Nuevo valor </param>
    ''' <remarks> Ajusta los parámetros del gráfico. </remarks>
    Public WriteOnly Property TendenciaDesplazamiento() As ClsTendencia
        Set(ByVal Value As ClsTendencia)
            C_desp = Value
            CargarGraficadores()
            If Actualizando Then Return
            AutoEscalar()
        End Set
    End Property

    ''' <summary> Este método establece la descripción de corriente. </summary>
    ''' <paramname="Value"> Nuevo valor </param>
    ''' <remarks> Ajusta los parámetros del gráfico. </remarks>
    Public WriteOnly Property TendenciaCorriente() As ClsTendencia
        Set(ByVal Value As ClsTendencia)
            C_corr = Value
            CargarGraficadores()
            If Actualizando Then Return
            AutoEscalar()
        End Set
    End Property

    ''' <summary>
    ''' Lays out bands and axis inside R, fills with white, and draws each band in its print
    ''' rectangle; screen rectangles of the bands are not touched by this layout.
    ''' </summary>
    Public Sub Imprimir(ByVal G As Graphics, ByVal R As RectangleF)
        ' Saves the screen axis rectangle because the R overload overwrites it.
        Dim RecEjeTPantalla As RectangleF = RecEjeT
        Try
            CalcularRectangulosDeZonas(R)

            G.Clear(Color.White)
            DibujarEjeT(G, RecEjeT)
            For Each gv As GraficoVariable In GraficosVariable
                gv.Dibujar(G, gv.RectanguloImpresion)
            Next
        Catch Ex As Exception
            Throw
        Finally
            ' Restoring in Finally keeps the on-screen axis correct even when drawing throws.
            RecEjeT = RecEjeTPantalla
        End Try
    End Sub

    ''' <summary>
    ''' Cambia la escala de fechas de los gráficos para que se ajuste al
    ''' intervalo de fechas de las curvas cargadas.
    ''' </summary>
    Public Sub AutoEscalar()
        ' Takes the earliest start and latest end over all bands, widens a span under one day by
        ' moving the start back a day, then pads the end by one twentieth of the span. Example:
        ' bands covering day 0 to day 10 give a 10-day span, so the end moves 12 hours past day
        ' 10.
        If GraficosVariable.Count > 0 Then
            Dim AV As Boolean = Actualizando
            Actualizando = True
            ' FF collects the minimum start and FI the maximum end, so they start at opposite
            ' extremes.
            Dim FF As Date = Date.MaxValue
            Dim FI As Date = Date.MinValue
            Dim FFG, FIG As Date
            For Each GT As GraficoVariable In GraficosVariable
                GT.GetExtremosDeCurva(FIG, FFG)
                If FF > FIG Then FF = FIG
                If FI < FFG Then FI = FFG
            Next
            Dim D As TimeSpan = FI.Subtract(FF)
            ' Keeps the span non-zero so the padding and axis divisions have width.
            If D.TotalDays < 1 Then FF = FF.AddDays(-1)
            D = FI.Subtract(FF)

            FI = FI.AddSeconds(D.TotalSeconds / 20)
            For Each GT As GraficoVariable In GraficosVariable
                GT.FechaFinal = FI
                GT.FechaInicial = FF
            Next
            FechaInicial = FF
            FechaFinal = FI
            Actualizando = AV
        End If
        ' Runs even with no bands, so the control still refreshes after the last curve is cleared.
        Actualizar()
    End Sub

    ''' <summary>
    ''' Uses each curve's last point as its latest time; with no curve holding points it returns the
    ''' tick-zero date.
    ''' </summary>
    Public Function GetFechaMaxima() As Date
        Dim FechaMaxima As New Date(0)
        Dim FM As Date
        Dim gv As GraficoVariable
        For Each gv In GraficosVariable
            If Not gv.Curva Is Nothing AndAlso gv.Curva.Puntos.Length > 0 Then
                FM = gv.Curva.Puntos(gv.Curva.Puntos.Length - 1).T
                If FM > FechaMaxima Then FechaMaxima = FM
            End If
        Next
        Return FechaMaxima
    End Function

    ''' <summary>
    ''' Only stores the point; all hit tests happen later on release or double click.
    ''' </summary>
    Private Sub ON_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Pmouse = New PointF(e.X, e.Y)
    End Sub

    Private Sub ON_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim r As RectangleF
            For Each gV As GraficoVariable In GraficosVariable
                ' Plot area is the band rectangle minus the left axis strip of width AnchoEje, so
                ' clicks on a band's axis raise nothing; the first matching band wins.
                r = New RectangleF(gV.RectanguloEntero.X + gV.AnchoEje, gV.RectanguloEntero.Y, gV.RectanguloEntero.Width - gV.AnchoEje, gV.RectanguloEntero.Height)
                If r.Contains(Pmouse) Then
                    RaiseEvent OnBotonDerecho(Pmouse, gV.Curva)
                    Return
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same hit test as the right-button release, using the point stored at mouse-down.
    ''' </summary>
    Private Sub On_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DoubleClick
        Dim r As RectangleF
        For Each gV As GraficoVariable In GraficosVariable
            r = New RectangleF(gV.RectanguloEntero.X + gV.AnchoEje, gV.RectanguloEntero.Y, gV.RectanguloEntero.Width - gV.AnchoEje, gV.RectanguloEntero.Height)
            If r.Contains(Pmouse) Then
                RaiseEvent OnDobleClick(gV.Curva)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws the shared axis first, then each band in its screen rectangle; an exception stops the
    ''' remaining bands and is kept from leaving the paint handler.
    ''' </summary>
    Private Sub On_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Try
            e.Graphics.Clear(Me.BackColor)
            DibujarEjeT(e.Graphics, RecEjeT)
            For Each gv As GraficoVariable In GraficosVariable
                gv.Dibujar(e.Graphics, gv.RectanguloEntero)
            Next
        Catch Ex As Exception
            Dim str As String = Ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes screen rectangles only; repainting is left to the base control.
    ''' </summary>
    Private Sub VisEspMaintraq_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CalcularRectangulosDeZonas()
    End Sub

    ''' <summary>
    ''' Always rebuilds from all five slots, so setting one slot also re-creates bands for the
    ''' others.
    ''' </summary>
    Private Sub CargarGraficadores()
        GraficosVariable.Clear()

        CargarGraficadorDeCurva(C_acel)
        CargarGraficadorDeCurva(C_vel)
        CargarGraficadorDeCurva(C_desp)
        CargarGraficadorDeCurva(C_env)
        CargarGraficadorDeCurva(C_corr)
        CalcularRectangulosDeZonas()
    End Sub

    ''' <summary>
    ''' Skipped curves leave no gap: the remaining bands share the height.
    ''' </summary>
    Private Sub CargarGraficadorDeCurva(ByVal C As ClsTendencia)
        If C Is Nothing Then Return
        If C.Puntos.Length = 0 Then Return

        Dim Gvar As New GraficoVariable
        Gvar.NombreVariable = C.NombreVariable
        Gvar.UnidadVariable = C.UnidadVariable
        Gvar.Curva = C
        Gvar.FechaFinal = FechaFinal
        Gvar.FechaInicial = FechaInicial
        GraficosVariable.Add(Gvar)
    End Sub

    ''' <summary>
    ''' Print layout: same arithmetic as the screen overload but offset by R's origin and stored in
    ''' RectanguloImpresion.
    ''' </summary>
    Private Sub CalcularRectangulosDeZonas(ByVal R As RectangleF)
        Dim AlturaEjeTemp As Single = GetAltoEjeTem()
        Dim AnchoEje As Single
        Using Gr As Graphics = CreateGraphics()
            AnchoEje = GetAnchoEjeVariable(Gr)
        End Using
        RecEjeT = New RectangleF(R.X + AnchoEje, R.Y + R.Height - AlturaEjeTemp, R.Width - AnchoEje - 5, AlturaEjeTemp)

        If GraficosVariable.Count = 0 Then Return
        Dim distancia As Integer = 25

        ' Height left after the axis, a 5-unit top margin and 25-unit gaps between bands is split
        ' evenly. Example: height 400, axis 20, three bands gives 400-20-5-50 = 325, so each band
        ' is about 108.3 high with tops near 5, 138.3 and 271.7.
        Dim alturaLibre As Single = R.Height - AlturaEjeTemp - 5 - (GraficosVariable.Count - 1) * distancia
        Dim alturagr As Single = alturaLibre / GraficosVariable.Count
        Dim iacumulado As Single = 5
        For Each Gvar As GraficoVariable In GraficosVariable
            Gvar.AnchoEje = AnchoEje
            Gvar.RectanguloImpresion = New RectangleF(R.X, R.Y + iacumulado, R.Width - 5, alturagr)
            iacumulado += alturagr + distancia
        Next
    End Sub

    ''' <summary>
    ''' Screen layout from the control's size; called on resize and whenever bands are rebuilt,
    ''' before any band is drawn.
    ''' </summary>
    Private Sub CalcularRectangulosDeZonas()
        Dim AlturaEjeTemp As Single = GetAltoEjeTem()
        Dim AnchoEje As Single
        Using Gr As Graphics = CreateGraphics()
            AnchoEje = GetAnchoEjeVariable(Gr)
        End Using
        ' The axis starts right of the band axis strip so its labels line up with the plot areas.
        RecEjeT = New RectangleF(AnchoEje, Height - AlturaEjeTemp, Width - AnchoEje - 10, AlturaEjeTemp)

        If GraficosVariable.Count = 0 Then Return
        Dim distancia As Integer = 25

        Dim alturaLibre As Single = Height - AlturaEjeTemp - 5 - CInt((GraficosVariable.Count - 1) * distancia)
        Dim alturagr As Single = alturaLibre / GraficosVariable.Count
        Dim iacumulado As Single = 5
        For Each Gvar As GraficoVariable In GraficosVariable
            Gvar.AnchoEje = AnchoEje
            Gvar.RectanguloEntero = New RectangleF(0, iacumulado, Width - 5, alturagr)
            iacumulado += alturagr + distancia

        Next
    End Sub

#Region "Dibujado"
    ''' <summary>
    ''' Axis strip width is one sample number's width plus its height plus 10, so it follows the
    ''' preference font.
    ''' </summary>
    Private Function GetAnchoEjeVariable(ByVal G As Graphics) As Single
        Dim divisiones As Integer = Preferencia.DivisionesY
        Dim BWM As Single = 0
        Dim S As SizeF = G.MeasureString("100.01", Preferencia.Fuente)
        Return S.Width + S.Height + 10
    End Function

    Private Function GetAltoEjeTem() As Single
        Return Preferencia.Fuente.Height + 5
    End Function

    ''' <summary>
    ''' Picks label detail from the whole visible range in days, not from F. Example with
    ''' DivisionesX 5: a 30-day range shows dates only, 2 days adds the hour with a "hs." suffix,
    ''' under one day adds the short time.
    ''' </summary>
    Private Function GetStrFecha(ByVal F As DateTime) As String
        Dim nt As Integer = FechaFinal.Subtract(FechaInicial).Days
        If nt >= Preferencia.DivisionesX Then
            Return F.ToShortDateString
        ElseIf nt > 0 Then
            Return F.ToShortDateString & " " & F.ToString("HH""hs.""")
        Else
            Return F.ToShortDateString & " " & F.ToShortTimeString
        End If
    End Function

    ''' <summary>
    ''' Fills the axis background, writes the start and end labels at the edges, then adds evenly
    ''' spaced intermediate labels if they fit.
    ''' </summary>
    Private Sub DibujarEjeT(ByVal G As Graphics, ByVal R As RectangleF)
        Using B As New SolidBrush(Preferencia.ColorFuente)
        Using BF As New SolidBrush(Preferencia.ColorFondoExterior)
            G.FillRectangle(BF, R)
        End Using

        Dim SF, SI As String
        SI = GetStrFecha(FechaInicial)
        SF = GetStrFecha(FechaFinal)

        Dim S As SizeF = G.MeasureString(SF, Preferencia.Fuente)
        ' Skips all labels when the area cannot hold two end labels with a small gap.
        If R.Width < 2.04 * S.Width Then Return

        Dim PosY As Single = R.Y + (R.Height - S.Height) / 2
        Dim FX, IX As Single
        IX = R.X
        FX = R.Right - S.Width

        If IX < 0 Or FX - IX < S.Width Then Return

        G.DrawString(SI, Preferencia.Fuente, B, IX, PosY)
        G.DrawString(SF, Preferencia.Fuente, B, FX, PosY)

        Dim ni As Integer = Preferencia.DivisionesX

        ' Reduces the division count until the intermediate labels, 1.1 label widths each, fit
        ' between the end labels. Example: width 600, label width 80 leaves 440; ten divisions
        ' need 880, so it stops at five (440 is not less than 440).
        While ni > 1 And R.Width - 2 * S.Width < S.Width * 1.1 * ni
            ni -= 1
        End While

        If ni > 1 Then
            Dim D As Date = FechaInicial
            ' Each step is an equal share of the range in seconds, so labels fall at exact
            ' fractions of it.
            Dim TS As TimeSpan = TimeSpan.FromSeconds(FechaFinal.Subtract(FechaInicial).TotalSeconds / ni)
            Dim I As Integer
            Dim xp As Single
            For I = 1 To ni - 1
                D = D.Add(TS)
                xp = IX + I * (FX - IX) / ni
                ' Labels are centred on equal fractions of the full axis width.
                G.DrawString(GetStrFecha(D), Preferencia.Fuente, B, R.X + I * R.Width / ni - S.Width / 2, PosY)
            Next
        End If
        End Using
    End Sub
#End Region

End Class
