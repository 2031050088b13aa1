''' <summary>
''' Holds two threshold curves, alarm and danger, whose values pair by index with a frequency array,
''' and reports each curve's extremes or turns it into a stepped line of points for drawing.
''' CrearLineas reads frequencies at k and k+1 for value k, so the frequency array needs one more
''' entry than each curve.
''' </summary>
<Serializable()> Public Class ClsMascara

    Private _Alarma As Single()
    Private _Peligro As Single()
    Private _Frecuencias As Single()

    Public Sub New(ByVal Alarma As Single(), ByVal Peligro As Single(), ByVal Frecuencias As Single())
        _Alarma = Alarma
        _Peligro = Peligro
        _Frecuencias = Frecuencias
    End Sub

    Public Property Alarma() As Single()
        Get
            Return _Alarma
        End Get
        Set(ByVal value As Single())
            _Alarma = value
        End Set
    End Property

    Public Property Peligro() As Single()
        Get
            Return _Peligro
        End Get
        Set(ByVal value As Single())
            _Peligro = value
        End Set
    End Property

    Public Property Frecuencias() As Single()
        Get
            Return _Frecuencias
        End Get
        Set(ByVal value As Single())
            _Frecuencias = value
        End Set
    End Property


    ''' <summary>
    ''' Builds a fresh point array on every read; nothing is cached.
    ''' </summary>
    Public ReadOnly Property LineasAlarma() As PointF()
        Get
            Return CrearLineas(_Alarma)
        End Get
    End Property

    Public ReadOnly Property LineasPeligro() As PointF()
        Get
            Return CrearLineas(_Peligro)
        End Get
    End Property
    Public Function AlarmaMaxima() As Single
        Return Maximo(_Alarma)
    End Function
    Public Function PeligroMaximo() As Single
        Return Maximo(_Peligro)
    End Function
    Public Function PeligroMinimo() As Single
        Return Minimo(_Peligro)
    End Function
    Public Function AlarmaMinima() As Single
        Return Minimo(_Alarma)
    End Function
    Private Function Minimo(ByVal arreglo As Single()) As Single
        Dim i As Integer
        ' Despite its name, this variable tracks the running minimum, and an empty array makes
        ' this read of element 0 throw.
        Dim Maximo As Single = arreglo(0)

        For i = 0 To arreglo.Length - 1

            If Maximo > arreglo(i) Then Maximo = arreglo(i)

        Next
        Return Maximo

    End Function

    Private Function Maximo(ByVal arreglo As Single()) As Single

        Dim i As Integer
        Dim Mayor As Single = arreglo(0)

        For i = 0 To arreglo.Length - 1

            If Mayor < arreglo(i) Then Mayor = arreglo(i)

        Next
        Return Mayor

    End Function

    Private Function CrearLineas(ByVal arreglo As Single()) As PointF()
        Dim i As Integer
        Dim pt As PointF
        ' Two points per value, so three values give indices 0 to 5.
        Dim Puntos(arreglo.Length * 2 - 1) As PointF

        For i = 0 To Puntos.Length - 1 Step 2
            ' i is always even here, so i / 2 is exact; at i = 4 the point is (frequency 2, value
            ' 2).
            pt = New PointF(_Frecuencias(CInt(i / 2)), arreglo(CInt(i / 2)))
            Puntos(i) = pt
            ' The paired point (frequency 3, value 2) makes a flat step across the band.
            pt = New PointF(_Frecuencias(CInt(i / 2 + 1)), arreglo(CInt(i / 2)))
            Puntos(i + 1) = pt
        Next

        Return Puntos

    End Function

End Class
