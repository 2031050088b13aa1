''' <summary>
''' Holds one time series of ClsPoint_YT samples with its display settings, keeps the Y range in
''' step with the points and finds sample indices by time. Assigning a new array to Puntos
''' recomputes YMin/YMax through BuscarMinMax. The time searches walk the array by index and assume
''' T ascends. BuscarExtremos stores the window bounds in IndiceInicial and IndiceFinal, where -1
''' means the curve has no points.
''' </summary>
Public Class ClsCurva
    Private Delegate Sub OnChangesEventHandler()
    Private Event OnChanges As OnChangesEventHandler
    Private _Nombre As String
    Private _TMin As DateTime
    Private _TMax As DateTime
    Private _YMin As Single
    Private _YMax As Single
    Private _IdColor As Integer
    Private _Puntos() As ClsPoint_YT
    Private _NombreVariable As String
    Private _UnidadVariable As String
    Private _Tag As Object
    Friend IndiceCursor As Integer = -1
    Friend IndiceInicial As Integer = -1
    Friend IndiceFinal As Integer = -1

    Public Property UnidadVariable() As String
        Get
            Return _UnidadVariable
        End Get
        Set(ByVal Value As String)
            _UnidadVariable = Value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal Value As String)
            ' Setters that raise OnChanges do so only when the value differs, so assigning the
            ' same value again raises nothing.
            If _Nombre <> Value Then
                _Nombre = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Public Property YMin() As Single
        Get
            Return _YMin
        End Get
        Set(ByVal Value As Single)
            If _YMin <> Value Then
                _YMin = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Public Property YMax() As Single
        Get
            Return _YMax
        End Get
        Set(ByVal Value As Single)
            If _YMax <> Value Then
                _YMax = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Friend Property IdColor() As Integer
        Get
            Return _IdColor
        End Get
        Set(ByVal Value As Integer)
            If _IdColor <> Value Then
                _IdColor = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Public Property Puntos() As ClsPoint_YT()
        Get
            Return _Puntos
        End Get
        Set(ByVal Value As ClsPoint_YT())
            ' IsNot compares references, so editing points inside the current array and assigning
            ' it back leaves YMin/YMax unchanged; only a different array triggers BuscarMinMax.
            If _Puntos IsNot Value Then
                _Puntos = Value
                BuscarMinMax()
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Public Property NombreVariable() As String
        Get
            Return _NombreVariable
        End Get
        Set(ByVal Value As String)
            _NombreVariable = Value
        End Set
    End Property

    Friend Sub BuscarMinMax()
        ' Goes through the property setters, so one recalculation can raise OnChanges several
        ' times. A null or empty array leaves the range at 0..0. Y values 3, -1, 7 give YMin -1
        ' and YMax 7.
        YMin = 0
        YMax = 0
        If Puntos Is Nothing Then Exit Sub
        If Puntos.Length = 0 Then Exit Sub
        YMin = Puntos(0).Y
        YMax = Puntos(0).Y
        For I As Integer = 0 To Puntos.Length - 1
            YMin = Math.Min(YMin, Puntos(I).Y)
            YMax = Math.Max(YMax, Puntos(I).Y)
        Next I
    End Sub

    Friend Function BuscarIndiceMasCercano(ByVal F As DateTime) As Integer
        BuscarIndiceMasCercano = -1
        If Puntos Is Nothing Then Exit Function
        If Puntos.Length = 0 Then Exit Function
        ' A null or empty array gives -1, an F before the first sample gives 0, and an F past the
        ' last sample falls through to the last index.
        If Puntos(0).T > F Then Return 0

        For I As Integer = 0 To Puntos.Length - 2
            If Puntos(I).T <= F And Puntos(I + 1).T >= F Then
                ' Picks the nearer of the two samples that bracket F, and a tie goes to the lower
                ' index. With samples at 10:00:00 and 10:00:10 and F = 10:00:06, the distances are
                ' 6 s against 4 s, so I+1 wins.
                If F.Subtract(Puntos(I).T).TotalSeconds > Puntos(I + 1).T.Subtract(F).TotalSeconds Then Return (I + 1)
                Return I
            End If
        Next I
        Return Puntos.Length - 1
    End Function

    Friend Function BuscarExtremos(ByVal Tmin As DateTime, ByVal Tmax As DateTime)
        Me.IndiceInicial = BuscarExtremoInferior(Tmin)
        Me.IndiceFinal = BuscarExtremoSuperior(Tmax)
    End Function

    Private Function BuscarExtremoInferior(ByVal Tmin As DateTime) As Integer
        BuscarExtremoInferior = -1
        If Puntos Is Nothing Then Exit Function
        If Puntos.Length = 0 Then Exit Function
        ' Returns the last sample at or before Tmin, so a segment crossing the left edge is
        ' included. With T = 0, 10, 20 s and Tmin = 12 s it returns 1, and a single point gives 0.
        For I As Integer = 1 To Puntos.Length - 1
            If Puntos(I).T > Tmin Then Return (I - 1)
        Next I
        Return Puntos.Length - 1
    End Function

    Private Function BuscarExtremoSuperior(ByVal Tmax As DateTime) As Integer
        BuscarExtremoSuperior = -1
        If Puntos Is Nothing Then Exit Function
        If Puntos.Length = 0 Then Exit Function
        ' Mirror of the lower search: it returns the first sample at or after Tmax. With T = 0,
        ' 10, 20 s and Tmax = 12 s it returns 2. It returns 0 only when Tmax is at or before the
        ' first sample.
        For I As Integer = Puntos.Length - 2 To 0 Step -1
            If Puntos(I).T < Tmax Then Return I + 1
        Next I
        Return 0
    End Function
End Class
