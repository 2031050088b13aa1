''' <summary>
''' Holds one sampled signal, with values in Muestras taken every Ts from time 0, and derives what a
''' plot and its readouts need: extremes, the widest rounded sample text with its unit, RMS values
''' and screen points. The constructor and the Muestras setter both run BuscarMinMax and
''' CalcularRmsTotal, so those results follow the data. GetPuntos maps samples in a visible time
''' window into a rectangle and caches the window, ranges, rectangle and points, recomputing only
''' when one of them differs. GetIndice, GetPuntoCursor and GetRms turn times into sample indices
''' from (t - MinT) / Ts.
''' </summary>
Public Class ClsFdo
    Friend Event OnNombreChanges(ByVal Fdo As ClsFdo)
    Friend Event OnChanges()
    Friend Event OnMuestrasChanges(ByVal Fdo As ClsFdo)


    Public Sub New(ByVal Muestras() As Single, ByVal Unidad As String, ByVal Variable As String, ByVal Ts As Single)
        _Muestras = Muestras
        _Unidad = Unidad
        _Variable = Variable
        _FormaDeOndaTemporal = True
        _Ts = Ts

        Me.BuscarMinMax()

        Me.CalcularRmsTotal()
    End Sub


    Private _Muestras() As Single


    Public Property Muestras() As Single()
        Get
            Return _Muestras
        End Get
        Set(ByVal Value As Single())

            _Muestras = Value

            Me.BuscarMinMax()

            Me.CalcularRmsTotal()

            ' The window fields start at 0, so before the first GetPuntos call Xmin equals Xmax. A
            ' new array then updates extremes and RMS but raises no OnMuestrasChanges.
            If Me.Xmin = Me.Xmax Then Exit Property

            ' Reuses the last window, ranges and rectangle so the cached points match the new
            ' samples before listeners are told.
            Me.CalcularPuntosAuxiliar(Me.Xmin, Me.Xmax, Me.R, Me.Ymin, Me.Ymax)


            RaiseEvent OnMuestrasChanges(Me)
        End Set
    End Property

    Private _Variable As String
    Public ReadOnly Property Variable() As String
        Get
            Return _Variable
        End Get
    End Property
        
    Private _Unidad As String
    Public ReadOnly Property Unidad() As String
        Get
            Return _Unidad
        End Get
    End Property

    Private _Nombre As String
    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal Value As String)

            If Value <> _Nombre Then
                _Nombre = Value
                RaiseEvent OnNombreChanges(Me)
            End If

        End Set
    End Property

    Private _Path As String
    Public Property Path() As String
        Get
            Return _Path
        End Get
        Set(ByVal Value As String)

            _Path = Value

            ' Unlike Nombre, every assignment raises OnNombreChanges, even when the path is
            ' unchanged.
            RaiseEvent OnNombreChanges(Me)

        End Set
    End Property


    Private _DigitosSignificativos As Integer = 0
    Public Property DigitosSignificativos() As Integer
        Get
            Return _DigitosSignificativos
        End Get
        Set(ByVal Value As Integer)

            If Value <> _DigitosSignificativos Then

                _DigitosSignificativos = Value

                ' Repeats the text scan of BuscarMinMax with the new rounding; Max and Min are
                ' untouched because rounding only affects the text.
                If Not Me.Muestras Is Nothing AndAlso Me.Muestras.Length > 0 Then
                    _StrMaximoDeValor = Me.GetTexto(Muestras(0))
                    Dim StrAux As String
                    For n As Integer = 1 To Muestras.Length - 1
                        StrAux = Me.GetTexto(Muestras(n))
                        If StrAux.Length > _StrMaximoDeValor.Length Then
                            _StrMaximoDeValor = StrAux
                        End If
                    Next
                    _StrMaximoDeValor = _StrMaximoDeValor & " " & Me.Unidad
                End If

            End If
              
        End Set

    End Property

    Private _Ts As Single
    Public ReadOnly Property Ts() As Single
        Get
            Return _Ts
        End Get
    End Property

    Public ReadOnly Property MaxT() As Single
        Get
            If Me.Muestras Is Nothing Then Return -1
            Return (Me.Muestras.Length - 1) * Ts
        End Get
    End Property
    Public ReadOnly Property MinT() As Single
        Get
            If Me.Muestras Is Nothing Then Return -1
            Return 0
        End Get
    End Property

    Private Maximo As Single = 1
    Private Minimo As Single = 0

    Friend ReadOnly Property Max() As Single
        Get
            Return Maximo
        End Get
    End Property
    Friend ReadOnly Property Min() As Single
        Get
            Return Minimo
        End Get
    End Property

    Private Sub BuscarMinMax()
        If Not Me.Muestras Is Nothing AndAlso Me.Muestras.Length > 0 Then
            Maximo = Muestras(0)
            Minimo = Muestras(0)

            _StrMaximoDeValor = GetTexto(Maximo)
            Dim StrAux As String


            For n As Integer = 1 To Muestras.Length - 1
                If Muestras(n) > Maximo Then
                    Maximo = Muestras(n)
                End If
                If Muestras(n) < Minimo Then
                    Minimo = Muestras(n)
                End If

                StrAux = GetTexto(Muestras(n))
                If StrAux.Length > _StrMaximoDeValor.Length Then
                    _StrMaximoDeValor = StrAux
                End If
            Next

            _StrMaximoDeValor = _StrMaximoDeValor & " " & Me.Unidad

        End If
    End Sub

    ''' <summary>
    ''' Valor is widened to Decimal and rounded to DigitosSignificativos decimal places with Decimal
    ''' rounding, which sends midpoints to the even digit: with 0 places, 2.5 gives 2 and 3.5 gives
    ''' 4.
    ''' </summary>
    Friend Function GetTexto(ByVal Valor As Decimal) As String
        Return Math.Round(Valor, Me.DigitosSignificativos).ToString("")
    End Function

    Private _StrMaximoDeValor As String
    Friend ReadOnly Property StringMaximoDeValor() As String
        Get
            Return _StrMaximoDeValor
        End Get
    End Property


    Friend Function GetPuntos(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal Ymin As Single, ByVal Ymax As Single) As PointF()


        ' Exact equality on all eight values is required. Any change of window, Y range or
        ' rectangle position or size triggers a recomputation; otherwise the same array object as
        ' the previous call is returned.
        If Not (Ymin = Me.Ymin And _
                Ymax = Me.Ymax And _
                Xmin = Me.Xmin And _
                Xmax = Me.Xmax And _
                R.X = Me.R.X And _
                R.Y = Me.R.Y And _
                R.Width = Me.R.Width And _
                R.Height = Me.R.Height) Then

            Me.CalcularPuntosAuxiliar(Xmin, Xmax, R, Ymin, Ymax)

        End If

        Return PuntosAux
    End Function

    Friend Function GetIndice(ByVal Cursor As Single) As Integer


        ' Picks the nearest sample: with Ts = 0.01, a cursor at 0.236 gives 23.6, rounded to index
        ' 24. Results below 0 or past the last sample give -1.
        Dim ind As Integer = Math.Round((Cursor - MinT) / Ts)


        If ind < 0 Or ind > Muestras.Length - 1 Then Return -1

        Return ind
    End Function

    Friend Function GetPuntoCursor(ByRef HayCursor As Boolean, ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal Cursor As Single, ByVal Ymin As Single, ByVal Ymax As Single) As PointF



        Dim ind As Integer = Math.Round((Cursor - MinT) / Ts)


        If ind < 0 Or ind > Muestras.Length - 1 Then
            HayCursor = False
            Return Nothing
        End If

        Dim x As Single = Me.MinT + ind * Ts
        ' x is the sample's own time, not the raw cursor, scaled so Xmin maps to 0 and Xmax to
        ' R.Width. R.X and R.Y are not added, so the point is relative to the rectangle's corner.
        x = ((x - Xmin) * R.Width) / (Xmax - Xmin)
        ' y grows with the value: with Ymin = -1, Ymax = 1 and R.Height = 200, a sample of 0.5
        ' gives (1.5 * 200) / 2 = 150.
        Dim y As Single = ((Muestras(ind) - Ymin) * R.Height / (Ymax - Ymin))

        ' HayCursor is true only when y lies strictly between 0 and R.Height; x is not tested.
        HayCursor = (y > 0 And y < R.Height)

        Dim P As New PointF(x, y)

        Return P
    End Function


    Private Ymin, Ymax As Single
    Private Xmin, Xmax As Single
    Private R As New RectangleF
    Private PuntosAux() As PointF
    Private Sub CalcularPuntosAuxiliar(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal Ymin As Single, ByVal Ymax As Single)
        'La utilizo cuando se carga una curva por primera vez.  ó ante un
        Me.Ymin = Ymin
        Me.Ymax = Ymax
        Me.Xmin = Xmin
        Me.Xmax = Xmax
        Me.R = R

        ' Nothing signals that no sample falls in or near the window: either there is no data, or
        ' the window lies wholly before 0 or after MaxT.
        If (Me.Muestras Is Nothing) Or (Xmin > Me.MaxT) Or (Xmax < Me.MinT) Then
            PuntosAux = Nothing
            Exit Sub
        End If

        Dim ind_inf, ind_sup As Integer
        ' Floor and Ceiling take the samples just outside each edge, then 10 more are added on
        ' each side and clamped to the array. For example, Ts = 0.5, Xmin = 2, Xmax = 5 and 100
        ' samples give 4 - 10 -> 0 and 10 + 10 = 20, so 21 points.
        ind_inf = Math.Floor((Xmin - MinT) / Ts)
        ind_sup = Math.Ceiling((Xmax - MinT) / Ts)

        'Busco uno antes del primer punto visible
        'y uno despues del último.
        ind_inf -= 10
        ind_sup += 10


        'Empiezo a chequear la condición de contorno
        ind_inf = Math.Max(0, ind_inf)
        ind_sup = Math.Min(Me.Muestras.Length - 1, ind_sup)

        ' VB array bounds are inclusive, so this holds ind_sup - ind_inf + 1 points.
        Dim Puntos(ind_sup - ind_inf) As PointF
        Dim x, y As Single
        For n As Integer = ind_inf To ind_sup
            x = MinT + Ts * n
            x = ((x - Xmin) * R.Width) / (Xmax - Xmin)
            y = (Muestras(n) - Ymin) * R.Height / (Ymax - Ymin)
            Puntos(n - ind_inf) = New PointF(x, y)
        Next
        PuntosAux = Puntos


    End Sub


    Private RmsTotal As Single = -1
    Private Sub CalcularRmsTotal()
        RmsTotal = -1
        If Me.Muestras Is Nothing Then Exit Sub
        If Me.Muestras.Length = 0 Then Exit Sub

        Dim rms As Single = 0
        For n As Integer = 0 To Muestras.Length - 1
            rms += Muestras(n) ^ 2
        Next
        ' Root of the mean square over all samples: 3 and 4 give Sqrt((9 + 16) / 2) ≈ 3.54.
        RmsTotal = Math.Sqrt(rms / Muestras.Length)
    End Sub
    Public Function GetRms(ByVal Tmin As Single, ByVal Tmax As Single) As Single

        If Tmin > Me.MaxT Then Return -1
        If Me.MinT > Tmax Then Return -1
        If Me.Muestras Is Nothing Then Return -1
        If Me.Muestras.Length = 0 Then Return -1

        ' Ceiling on the start and Floor on the end keep only samples inside [Tmin, Tmax]. With Ts
        ' = 1, the window 0.5 to 2.5 uses samples 1 and 2, while 0.2 to 0.8 gives indices 1 and 0
        ' and so returns -1.
        Dim ind_inf As Integer = Me.BuscarIndInf(Tmin)
        Dim ind_sup As Integer = Me.BuscarIndSup(Tmax)
        If ind_sup < ind_inf Then Return -1

        Dim rms As Single = 0
        For n As Integer = ind_inf To ind_sup
            rms += Muestras(n) ^ 2
        Next
        Return Math.Sqrt(rms / (ind_sup - ind_inf + 1))
    End Function
    Public Function GetRmsTotal() As Single
        Return RmsTotal
    End Function

    Public Function GetStrRmsTotal() As String
        If RmsTotal = -1 Then Return "-"
        Return Math.Round(RmsTotal, DigitosSignificativos).ToString()
    End Function
    Public Function GetStrRms(ByVal Tmin As Single, ByVal Tmax As Single) As String
        Dim Rms As Single = GetRms(Tmin, Tmax)
        If Rms = -1 Then Return "-"

        Return Math.Round(Rms, DigitosSignificativos).ToString()
    End Function
    ''' <summary>
    ''' Returns the last sample index at or before TM, clamping any TM from MaxT on to the last
    ''' index. BuscarIndInf mirrors it with the first index at or after Tm, clamped to 0.
    ''' </summary>
    Private Function BuscarIndSup(ByVal TM As Single) As Integer
        '1) Observo los límites externos
        If TM >= Me.MaxT Then Return Me.Muestras.Length - 1

        Return Math.Floor((TM - MinT) / Ts)

    End Function
    Private Function BuscarIndInf(ByVal Tm As Single) As Integer
        '1) Observo los límites externos
        If Tm <= Me.MinT Then Return 0

        Return Math.Ceiling((Tm - MinT) / Ts)
    End Function


    Private _FormaDeOndaTemporal As Boolean
    Private _Comentario As String

    Private _PuntosTrigger() As Integer

End Class
