' Holds a signal sampled every Ts seconds and keeps its minimum, maximum and overall RMS up to
' date whenever the sample array is assigned. It also turns a time window into an array of points
' scaled to a rectangle. GetPuntos caches the last window and rectangle, so repeated calls with
' the same arguments return the points already built. Assigning Muestras rebuilds those points
' with the cached window, as long as the cached Xmin and Xmax differ. Ts must be set before points
' are requested, because sample indices come from dividing times by it.
Option Strict On
Option Explicit On

Public Class ClsFdo
    Public TAG As Object
    Private _Muestras() As Single
    Public Variable As String
    Public Unidad As String
    Public Nombre As String
    Public Ts As Single

    ''' <summary>
    ''' Only the extremes and the RMS are computed here. The first GetPuntos call builds the points,
    ''' but a call whose arguments all equal the initial zeros and empty rectangle returns Nothing.
    ''' </summary>
    Public Sub New(ByVal Muestras() As Single)
        _Muestras = Muestras
        BuscarMinMax()
        CalcularRmsTotal()
    End Sub

    Public Property Muestras() As Single()
        Get
            Return _Muestras
        End Get
        Set(ByVal value() As Single)
            _Muestras = value
            BuscarMinMax()
            CalcularRmsTotal()
            ' Xmin and Xmax both start at 0, so no points are built before GetPuntos has set a
            ' window; equal limits would also make the X scale divide by zero.
            If Xmin = Xmax Then Exit Property
            CalcularPuntosAuxiliar(Xmin, Xmax, R, Ymin, Ymax)
        End Set
    End Property
    Public ReadOnly Property MaxT() As Single
        Get
            If Muestras Is Nothing Then Return -1
            ' Time of the last sample: 1001 samples with Ts 0.001 give 1.0.
            Return (Muestras.Length - 1) * Ts
        End Get
    End Property

    Private Maximo As Single = 1
    Friend ReadOnly Property Max() As Single
        Get
            Return Maximo
        End Get
    End Property
    Private Minimo As Single = 0
    Friend ReadOnly Property Min() As Single
        Get
            Return Minimo
        End Get
    End Property

    Private Sub BuscarMinMax()
        ' Without samples, or with an empty array, the previous extremes stay (1 and 0 at first).
        If Muestras Is Nothing OrElse Muestras.Length = 0 Then Exit Sub
        Maximo = Muestras(0)
        Minimo = Muestras(0)
        For i As Integer = 1 To Muestras.Length - 1
            If Muestras(i) > Maximo Then Maximo = Muestras(i)
            If Muestras(i) < Minimo Then Minimo = Muestras(i)
        Next
    End Sub

    'cambio el vector de puntos si algunos de los parametros pasados cambiaron
    Private Xmin, Xmax, Ymin, Ymax As Single
    Private R As New RectangleF
    Private PuntosAux() As PointF
    Friend Function GetPuntos(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal Ymin As Single, ByVal Ymax As Single) As PointF()
        ' A change in any of the eight values rebuilds the points; otherwise the cached array is
        ' returned as is.
        If Not (Ymin = Me.Ymin And Ymax = Me.Ymax And Xmin = Me.Xmin And Xmax = Me.Xmax _
            And R.X = Me.R.X And R.Y = Me.R.Y And R.Width = Me.R.Width And R.Height = Me.R.Height) Then
            CalcularPuntosAuxiliar(Xmin, Xmax, R, Ymin, Ymax)
        End If
        Return PuntosAux
    End Function

    Private Sub CalcularPuntosAuxiliar(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal Ymin As Single, ByVal Ymax As Single)
        Me.Xmin = Xmin
        Me.Xmax = Xmax
        Me.Ymin = Ymin
        Me.Ymax = Ymax
        Me.R = R


        If Muestras Is Nothing Then
            PuntosAux = Nothing
            Exit Sub
        End If
        ' A window lying wholly before 0 or after the last sample yields Nothing, so callers must
        ' accept a null point array.
        If Xmin > MaxT Or Xmax < 0 Then
            PuntosAux = Nothing
            Exit Sub
        End If


        'Calculo los limites de muestras a dibujar para un ancho de Xmin a Xmax
        Dim I1, I2 As Integer
        ' Example: Ts 0.01, Xmin 0.5 and Xmax 1.234 give I1 50 and I2 124; after padding they are
        ' 40 and 134, then clamped to the array bounds.
        I1 = CInt(Math.Floor(Xmin / Ts))
        I2 = CInt(Math.Ceiling(Xmax / Ts))
        'amplio el rango hacia los extremos
        I1 = I1 - 10
        I2 = I2 + 10
        I1 = Math.Max(0, I1)
        I2 = Math.Min(Muestras.Length - 1, I2)


        'Creo un vector de puntos para optimizar la velocidad grafica
        Dim Puntos(I2 - I1) As PointF


        For i As Integer = I1 To I2
            Dim XX As Single = Ts * i
            ' Points are relative to the rectangle's origin, not offset by R.X or R.Y. Xmin maps
            ' to 0 and Xmax to R.Width; Ymin maps to 0 and Ymax to R.Height with no flip. With
            ' Ymin -1, Ymax 1 and height 200, a sample of 0.5 maps to 150.
            XX = (XX - Xmin) * R.Width / (Xmax - Xmin)
            Dim YY As Single = (Muestras(i) - Ymin) * R.Height / (Ymax - Ymin)

            Puntos(i - I1) = New PointF(XX, YY)
        Next
        PuntosAux = Puntos
    End Sub

    Private RmsTotal As Single = -1
    Private Sub CalcularRmsTotal()
        RmsTotal = -1
        If Muestras Is Nothing Then Exit Sub
        If Muestras.Length = 0 Then Exit Sub

        ' Squares are summed in Single, then the mean is rooted: samples 3 and -4 give 25/2 = 12.5
        ' and an RMS of about 3.536.
        Dim sum As Single = 0
        For i As Integer = 0 To Muestras.Length - 1
            sum = CSng(sum + Muestras(i) ^ 2)
        Next
        RmsTotal = CSng(Math.Sqrt(sum / Muestras.Length))
    End Sub

    Friend Function GetStrRmsTotal() As String
        ' Three decimals; with no samples the stored -1 is shown.
        Return Math.Round(CDbl(RmsTotal), 3).ToString
    End Function

End Class
