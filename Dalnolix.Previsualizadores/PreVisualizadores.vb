' Holds vibration spectra with their alarm and danger masks, and provides a WinForms control that
' stacks one GraficoEspectro plot per loaded spectrum. ClsEspectro stores the amplitude lines,
' their extremes and an RMS total, and maps a frequency and amplitude window to plot points,
' caching the last result. ClsMascara turns stepped alarm and danger levels into horizontal
' segments per frequency band. Espectros keeps five spectrum slots; setting any slot rebuilds the
' plot list and splits the height into rows. Mouse down records the point that the right-click and
' double-click handlers later use to find the plot underneath.
Option Strict On
Imports System
Imports System.Collections
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Public Class ClsEspectro
    ''' <summary>
    ''' Fmin and Fmax are the frequencies of the first and last line; GetPuntos derives an even line
    ''' spacing from them.
    ''' </summary>
    Public Fmax, Fmin As Single
    Public Unidad, Nombre As String
    Public Mascaras As ClsMascara
    Public Variable As String

    Private _Lineas() As Single
    Private _max, _min As Single
    ''' <summary>
    ''' Divisor applied to the root of the sum of squares in CalcularRmsTotal.
    ''' </summary>
    Private _Constante As Single = 1.3856415
    Public TAG As Object
    Public ReadOnly Property Lineas() As Single()
        Get
            Return _Lineas
        End Get
    End Property
    ''' <summary>
    ''' The extremes scan starts from element 0, so a non-Nothing empty array fails there, while
    ''' Nothing leaves max, min and RmsTotal at zero.
    ''' </summary>
    Public Sub New(ByVal Lineas() As Single, Optional ByVal Constante As Single = 1.3856415)
        _Lineas = Lineas
        _Constante = Constante
        If Lineas IsNot Nothing Then
            _max = Lineas(0)
            _min = Lineas(0)
            For i As Integer = 1 To Lineas.Length - 1
                If Lineas(i) > _max Then _max = Lineas(i)
                If Lineas(i) < Min Then _min = Lineas(i)
            Next
            CalcularRmsTotal()
        End If
    End Sub
    ''' <summary>
    ''' With masks included, returns the largest of the spectrum peak and both mask peaks, so mask
    ''' lines fit the vertical range; e.g. peak 3, danger 5, alarm 4 gives 5.
    ''' </summary>
    Default Friend ReadOnly Property MaxVisible(ByVal IncluirMascaras As Boolean) As Single
        Get
            If IncluirMascaras Then
                If Mascaras Is Nothing Then
                    Return _max
                Else
                    Return Math.Max(Math.Max(_max, Mascaras.PeligroMaximo()), Mascaras.AlarmaMaxima())
                End If
            Else
                Return _max
            End If
        End Get
    End Property
    Friend ReadOnly Property Min() As Single
        Get
            Return _min
        End Get
    End Property

    Private RmsTotal As Single
    Private Sub CalcularRmsTotal()
        If Lineas Is Nothing Then Exit Sub
        If Lineas.Length = 0 Then Exit Sub

        Dim Acum As Single = 0
        For i As Integer = 0 To Lineas.Length - 1
            Acum = CSng(Acum + Math.Pow(Lineas(i), 2))
        Next
        RmsTotal = CSng(Math.Sqrt(CDbl(Acum)) / _Constante)
    End Sub
    ''' <summary>
    ''' Rounds to three decimals; the text uses the current culture's number format.
    ''' </summary>
    Public Function GetStrRmsTotal() As String
        Return Math.Round(RmsTotal, 3).ToString
    End Function

    ''' <summary>
    ''' Arguments of the last GetPuntos computation, used as the cache key; they start at zero, an
    ''' empty rectangle and linear scale.
    ''' </summary>
    Private Xmin, Xmax, Ymin, Ymax As Single
    Private R As New RectangleF()
    Private PuntosAux() As PointF
    Private EscalaLineal As Boolean = True

    ''' <summary>
    ''' Recomputes only when one of the nine inputs differs from the cached call, and otherwise
    ''' hands back the same array, so callers share it. A first call matching the zero defaults
    ''' returns Nothing.
    ''' </summary>
    Friend Function GetPuntos(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As rectanglef, ByVal EscalaLineal As Boolean, ByVal Ymin As Single, ByVal Ymax As Single) As PointF()
        If Ymin = Me.Ymin And Ymax = Me.Ymax And Xmin = Me.Xmin And Me.EscalaLineal = EscalaLineal And Xmax = Me.Xmax And R.X = Me.R.X And R.Y = Me.R.Y And R.Width = Me.R.Width And R.Height = Me.R.Height Then
        Else
            CalcularPuntosAuxiliar(Xmin, Xmax, R, EscalaLineal, Ymin, Ymax)
        End If
        Return PuntosAux
    End Function
    Private Sub CalcularPuntosAuxiliar(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal EscalaLineal As Boolean, ByVal Ymin As Single, ByVal Ymax As Single)
        Me.Xmin = Xmin
        Me.Xmax = Xmax
        Me.Ymin = Ymin
        Me.Ymax = Ymax
        Me.R = R
        Me.EscalaLineal = EscalaLineal
        ' Arguments are stored before this check, so a window wholly outside Fmin to Fmax is
        ' cached too and returns Nothing.
        If Lineas Is Nothing Or Xmin > Fmax Or Xmax < Fmin Then
            PuntosAux = Nothing
            Exit Sub
        End If

        ' Line spacing; e.g. Fmin 0, Fmax 1000 and 401 lines give dx 2.5.
        Dim dx As Single = (Fmax - Fmin) / (Lineas.Length - 1)

        ' With dx 2.5, Xmin 100 and Xmax 200 give indices 40 to 80, widened by 10 on each side to
        ' 30 to 90 and then clamped to the array, so the curve runs past both window edges instead
        ' of stopping at the nearest inner line.
        Dim kinf As Integer = CInt(Math.Floor((Xmin - Fmin) / dx))
        Dim ksup As Integer = CInt(Math.Ceiling((Xmax - Fmin) / dx))
        kinf = kinf - 10
        ksup = ksup + 10
        kinf = Math.Max(0, kinf)
        ksup = Math.Min(Lineas.Length - 1, ksup)

        ' Holds ksup - kinf + 1 points, because VB array bounds are inclusive.
        Dim P(ksup - kinf) As PointF
        For i As Integer = kinf To ksup
            Dim F As Single = Fmin + dx * i
            ' X is relative to the window's left edge and does not add R.X; likewise Y is 0 at
            ' Ymin, grows with amplitude and does not add R.Y, so positioning and flipping are
            ' left to the caller.
            F = (F - Xmin) * R.Width / (Xmax - Xmin)
            Dim Y As Single
            If EscalaLineal Then
                Y = (Lineas(i) - Ymin) * R.Height / (Ymax - Ymin)
            Else
                ' Values at or below 1e-10 are clamped so Log10 never gets zero or a negative;
                ' Ymin and Ymax must be positive. E.g. Ymin 0.01, Ymax 10 and value 0.1 put Y at
                ' one third of the height.
                If Lineas(i) <= 0.0000000001 Then
                    Y = CSng(Math.Log10(0.0000000001 / Ymin) * R.Height / Math.Log10(Ymax / Ymin))
                Else
                    Y = CSng(Math.Log10(Lineas(i) / Ymin) * R.Height / Math.Log10(Ymax / Ymin))
                End If
            End If
            P(i - kinf) = New PointF(F, Y)
        Next
        PuntosAux = P
    End Sub
End Class
''' <summary>
''' Levels are indexed by band: level i spans Frecuencias(i) to Frecuencias(i + 1), so Frecuencias
''' needs one more entry than Alarma and Peligro.
''' </summary>
Public Class ClsMascara
    Private _Alarma() As Single, _Peligro() As Single, _Frecuencias() As Single

    Public Sub New(ByVal Alarma() As Single, ByVal Peligro() As Single, ByVal Frecuencias() As Single)
        _Alarma = Alarma
        _Peligro = Peligro
        _Frecuencias = Frecuencias
    End Sub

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
    Public Function AlarmaMaxima() As Single
        Return Maximo(_Alarma)
    End Function
    Public Function PeligroMaximo() As Single
        Return Maximo(_Peligro)
    End Function
    Private Function Minimo(ByVal arreglo() As Single) As Single
        Dim _Min As Single = arreglo(0)
        For i As Integer = 0 To arreglo.Length - 1
            If _Min > arreglo(i) Then _Min = arreglo(i)
        Next
        Return _Min
    End Function
    ''' <summary>
    ''' Scans from element 0, so Nothing or an empty array fails; MaxVisible calls this whenever
    ''' masks are attached.
    ''' </summary>
    Private Function Maximo(ByVal arreglo() As Single) As Single
        Dim _Max As Single = arreglo(0)
        For i As Integer = 0 To arreglo.Length - 1
            If _Max < arreglo(i) Then _Max = arreglo(i)
        Next
        Return _Max
    End Function
    ''' <summary>
    ''' Builds one horizontal segment per level as a pair of points; e.g. Alarma {2, 3} with
    ''' Frecuencias {0, 100, 200} gives (0,2)-(100,2) and (100,3)-(200,3). Results stay in data
    ''' units: X is frequency, Y is the level or its log ratio to Ymin.
    ''' </summary>
    Private Function CrearLineas(ByVal arreglo() As Single, ByVal Lineal As Boolean, ByVal Ymin As Single) As PointF()
        Dim Lineas(arreglo.Length * 2 - 1) As PointF
        For i As Integer = 0 To Lineas.Length - 1 Step 2
            If Lineal Then
                Lineas(i) = New PointF(_Frecuencias(CInt(i / 2)), arreglo(CInt(i / 2)))
                Lineas(i + 1) = New PointF(_Frecuencias(CInt(i / 2 + 1)), arreglo(CInt(i / 2)))
            Else
                Lineas(i) = New PointF(_Frecuencias(CInt(i / 2)), GetValorLog(arreglo(CInt(i / 2)), Ymin))
                Lineas(i + 1) = New PointF(_Frecuencias(CInt(i / 2 + 1)), GetValorLog(arreglo(CInt(i / 2)), Ymin))
            End If
        Next
        Return Lineas
    End Function
    ''' <summary>
    ''' Log of the ratio to Ymin with the same 1e-10 clamp as the spectrum; e.g. X 1 and Ymin 0.01
    ''' give 2. Scaling to pixels is not done here.
    ''' </summary>
    Private Function GetValorLog(ByVal X As Single, ByVal Ymin As Single) As Single
        If X <= 0.0000000001 Then Return CSng(Math.Log10(0.0000000001 / Ymin))
        Return CSng(Math.Log10(X / Ymin))
    End Function
End Class
Public Class Espectros
    Inherits GraficadorBase
    Public Event OnDobleClick(ByVal E As ClsEspectro)
    Public Event OnBotonDerecho(ByVal P As PointF, ByVal E As ClsEspectro)

    ''' <summary>
    ''' Supplies the background colour returned by BackColor and the font that sizes the axis width.
    ''' </summary>
    Dim Preferencia As New ClsPreferencia

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The getter always returns the preference colour, and the setter ignores Value and pushes
    ''' that same colour to the base control.
    ''' </summary>
    Public Overloads Property BackColor() As System.Drawing.Color
        Get
            Return Preferencia.ColorFondoExterior
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.backcolor = Preferencia.ColorFondoExterior
        End Set
    End Property

    Public ReadOnly Property EspectrossVisibles() As Integer
        Get
            Return GraficosEspectros.Count
        End Get
    End Property

    '*************************   ESPECTROS   *******************************
    Dim E_acel As ClsEspectro = Nothing
    ''' <summary>
    ''' Each spectrum setter stores its slot, rebuilds the plot list, then calls Actualizar;
    ''' assigning Nothing drops that plot.
    ''' </summary>
    Public WriteOnly Property EspectroAceleracion() As ClsEspectro
        Set(ByVal Value As ClsEspectro)
            E_acel = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property
    Dim E_vel As ClsEspectro = Nothing
    Public WriteOnly Property EspectroVelocidad() As ClsEspectro
        Set(ByVal Value As ClsEspectro)
            E_vel = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property
    Dim E_env As ClsEspectro = Nothing
    Public WriteOnly Property EspectroEnvolvente() As ClsEspectro
        Set(ByVal Value As ClsEspectro)
            E_env = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property
    Dim E_desp As ClsEspectro = Nothing
    Public WriteOnly Property EspectroDesplazamiento() As ClsEspectro
        Set(ByVal Value As ClsEspectro)
            E_desp = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property
    Dim E_corr As ClsEspectro = Nothing
    Public WriteOnly Property EspectroCorriente() As ClsEspectro
        Set(ByVal Value As ClsEspectro)
            E_corr = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property

    '*************************   EVENTOS DE LA IMAGEN   **********************
    Public Shadows Sub Imprimir(ByVal G As Graphics, ByVal R As RectangleF)
        ' Lays plots out inside R for printing, clears to white and draws each into its print
        ' rectangle; exceptions propagate to the caller.
        Try
            CalcularRectangulosDeZonas(R)
            G.Clear(Color.White)
            For Each GE As GraficoEspectro In GraficosEspectros
                GE.Dibujar(G, GE.RectanguloImpresion)
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Pmouse As PointF
    Private Sub ON_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' DoubleClick carries no position, and the right-button handler also tests against this
        ' press point, not the release point.
        Pmouse = New PointF(CInt(e.X), CInt(e.Y))
    End Sub
    Private Sub ON_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' The first plot whose screen rectangle holds the press point gets the event; presses
        ' between rows raise nothing.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            For Each GE As GraficoEspectro In GraficosEspectros
                If GE.RectanguloEntero.Contains(Pmouse) Then
                    RaiseEvent OnBotonDerecho(Pmouse, GE.Espectro)
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub On_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        For Each GE As GraficoEspectro In GraficosEspectros
            If GE.RectanguloEntero.Contains(Pmouse) Then
                RaiseEvent OnDobleClick(GE.Espectro)
                Exit Sub
            End If
        Next
    End Sub
    Private Sub On_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Drawing errors are caught and discarded, so a failing plot does not raise out of
        ' painting.
        Try
            e.Graphics.Clear(Me.BackColor)
            For Each GE As GraficoEspectro In GraficosEspectros
                GE.Dibujar(e.Graphics, GE.RectanguloEntero)
            Next
        Catch ex As Exception
            Dim aaa As String = ex.Message
        End Try
    End Sub
    Private Sub VisEspMaintraq_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Screen rectangles follow the control size; print rectangles are computed only when
        ' printing.
        CalcularRectangulosDeZonas()
    End Sub

    Private GraficosEspectros As New ArrayList
    ''' <summary>
    ''' Order fixes the row order top to bottom: acceleration, velocity, displacement, envelope,
    ''' then current.
    ''' </summary>
    Private Sub CargarGraficadores()
        GraficosEspectros.Clear()
        CargarGraficadorDeEspectro(E_acel)
        CargarGraficadorDeEspectro(E_vel)
        CargarGraficadorDeEspectro(E_desp)
        CargarGraficadorDeEspectro(E_env)
        CargarGraficadorDeEspectro(E_corr, True)
        CalcularRectangulosDeZonas()
    End Sub
    Private Sub CargarGraficadorDeEspectro(ByVal E As ClsEspectro, Optional ByVal EsDeCorriente As Boolean = False)
        If E Is Nothing Then Exit Sub
        Dim G1 As New GraficoEspectro
        ' Current spectra always use a log vertical scale and Hz. Other spectra use Hz above 1200
        ' and CPM otherwise; e.g. Fmax 60000 gives Hz.
        If EsDeCorriente Then
            G1.EscalaVertical = GraficoEspectro.EnumEscala.Logaritmica
            G1.Unidad = GraficoEspectro.EnumUnidad.Hz
        Else
            If E.Fmax > CSng(1200) Then 'aca se decide si es cpm o hz, las frecuencias se almacenan por defecto en cpm
                G1.Unidad = GraficoEspectro.EnumUnidad.Hz
            Else
                G1.Unidad = GraficoEspectro.EnumUnidad.CPM
            End If
        End If
        G1.Espectro = E
        G1.Preferencia.DivisionesY = 5
        GraficosEspectros.Add(G1)
    End Sub

    ''' <summary>
    ''' Row height is (height - 5 - (n - 1) * 20) / n; e.g. height 425 with three plots gives
    ''' 126.67, with rows starting at 5, 151.67 and 298.33, offset by R.X and R.Y.
    ''' </summary>
    Private Sub CalcularRectangulosDeZonas(ByVal R As RectangleF)
        Dim AnchoEje As Single
        Using Gm As Graphics = Me.CreateGraphics()
            AnchoEje = GetAnchoEjeVariable(Gm)
        End Using
        Dim Alto As Single
        Dim Sep As Integer = 20

        Alto = CSng((R.Height - 5 - (GraficosEspectros.Count - 1) * Sep) / GraficosEspectros.Count)
        Dim Y As Single = 5
        For Each G As GraficoEspectro In GraficosEspectros
            G.AnchoEje = AnchoEje
            G.RectanguloImpresion = New RectangleF(R.X, R.Y + Y, R.Width - 5, Alto)
            Y += Alto + Sep
        Next
    End Sub
    ''' <summary>
    ''' Same split as the print overload, but over the control's own size from x = 0 into
    ''' RectanguloEntero; both the list rebuild and Resize call it.
    ''' </summary>
    Private Sub CalcularRectangulosDeZonas()
        Dim AnchoEje As Single
        Using Gm As Graphics = Me.CreateGraphics()
            AnchoEje = GetAnchoEjeVariable(Gm)
        End Using
        Dim Alto As Single
        Dim Sep As Integer = 20

        Alto = CSng((Height - 5 - (GraficosEspectros.Count - 1) * Sep) / GraficosEspectros.Count)
        Dim Y As Single = 5
        For Each G As GraficoEspectro In GraficosEspectros
            G.AnchoEje = AnchoEje
            G.RectanguloEntero = New RectangleF(0, Y, Me.Width - 5, Alto)
            Y += Alto + Sep
        Next
    End Sub
    ''' <summary>
    ''' Axis width, shared by every plot, is the measured width of a sample label plus its height
    ''' plus 10 pixels.
    ''' </summary>
    Private Function GetAnchoEjeVariable(ByVal G As Graphics) As Single
        Dim Divs As Integer = Preferencia.DivisionesY
        Dim AnchoEje As Single = 0
        Dim S As SizeF = G.MeasureString("1000.01", Preferencia.Fuente)
        Return S.Width + S.Height + 10
    End Function
End Class
