' Holds one spectrum: amplitudes evenly spaced from Fmin to Fmax, with the unit, naming data,
' masks, label collections and display settings that belong to it. Assigning the lines recomputes
' the minimum, the index of the maximum, the widest formatted value and the total RMS, and
' reprojects the cached screen points. Every index/frequency conversion uses the same bin spacing
' dF = (Fmax - Fmin) / (Lineas.Length - 1), so RMS bands, harmonics, sidebands, peaks and cursors
' all snap to the same bins. GetPuntos keeps the last projected polyline and rebuilds it only when
' the requested viewport differs from the one stored by CalcularPuntosAuxiliar.
Imports System.Windows.Forms
Imports System.Drawing

Public Class ClsEspectro

    '------------------------------------------------------------------------------
    '--------------------- Varibles generales del espectro-------------------------
    '------------------------------------------------------------------------------
    Private _IndiceColor As Integer

    '------------------------------------------------------------------------------
    '------------- Eventos, metodos y datos para los espectros--------------------
    '------------------------------------------------------------------------------

    '----------------------Variables de Instancias de espectro--------------------
    Private _Fmax As Single
    Private _Fmin As Single
    Private _Lineas() As Single
    Private _Variable As String
    Private _Unidad As String
    ''' <summary>
    ''' WithEvents lets the handlers at the end of the properties section re-raise each collection's
    ''' OnChanges as this spectrum's own label events.
    ''' </summary>
    Friend WithEvents _Etiquetas As New ClsColeccionDeEtiquetas
    Friend WithEvents _FrecCaracteristicas As New ClsColeccionDeEtiquetas
    ''' <summary>
    ''' -1 is the starting value, so the first assignment of any other speed raises OnRpmChanges
    ''' with -1 as the previous value.
    ''' </summary>
    Private Shadows _Rpm As Single = -1
    Private _Nombre As String
    Private _Mascaras As ClsMascara
    Private _DigitosSignificativos As Integer = 0
    Private _min As Single
    Private _Comentario As String
    ''' <summary>
    ''' Casting 0 to DashStyle yields DashStyle.Solid.
    ''' </summary>
    Private _estilo As Drawing2D.DashStyle = CType(0, Drawing2D.DashStyle)
    ''' <summary>
    ''' Divides the root of the sum of squares in every RMS result; the constructor's optional
    ''' argument has the same default.
    ''' </summary>
    Private _Constante As Single = 1.3856415
    Private _Path As String = ""
    Private _Tipo As String = ""

    '-------------Eventos al modificarse la instancia de espectro---------------

    Private Shared Event OnCambiandoFrecuenciasVisibles(ByVal Fmin As Single, ByVal Fmax As Single, ByVal Contenedor As Control)
    Friend Event OnRpmChanges(ByVal ValorAnterior As Single, ByVal Valor As Single)
    Friend Event OnNombreChanges(ByVal E As ClsEspectro)
    Friend Event OnMascarasChanges()
    Friend Event OnLineasChanges(ByVal E As ClsEspectro)
    Friend Event OnEtiquetasChanges()
    Friend Event OnFrecuenciasCaracteristicasChanges()

    '---------------------Metodos para las instancia del espectro-----------------

    '--------------------Metodos de creacion y destruccion------------------------
    Public Sub New(ByVal Fmin As Single, ByVal Fmax As Single, ByVal Lineas() As Single, ByVal Unidad As String, ByVal Variable As String, Optional ByVal Constante As Single = 1.3856415)

        _Fmin = Fmin
        _Fmax = Fmax
        _Lineas = Lineas
        _Unidad = Unidad
        _Variable = Variable
        _Constante = Constante

        ' When not Nothing, the array must hold at least one value because element 0 seeds the
        ' scan.
        If Lineas IsNot Nothing Then

            Dim MaximoDeValor As Single = Lineas(0)
            _min = Lineas(0)

            _StrMaximoDeValor = GetTexto(Lineas(0))
            Dim s As String
            Dim i As Integer
            For i = 1 To Lineas.Length - 1
                If Lineas(i) > MaximoDeValor Then
                    MaximoDeValor = Lineas(i)
                    ' The comparison is strict, so on ties the first index of the maximum is kept;
                    ' this index is the only record of the maximum, and Max reads the line through
                    ' it.
                    IndiceFrecuenciaDelMaximo = i
                End If
                ' Min returns _min, so this compares against the running minimum.
                If Lineas(i) < Min Then
                    _min = Lineas(i)
                End If
                s = GetTexto(Lineas(i))
                If s.Length > _StrMaximoDeValor.Length Then _StrMaximoDeValor = s
            Next

            ' The unit is appended only after the loop, so lengths are compared on the numbers
            ' alone.
            _StrMaximoDeValor = _StrMaximoDeValor & " " & Unidad

            ' The constructor computes RMS but no screen points; those wait for the first
            ' GetPuntos.
            CalcularRmsTotal()

        End If

    End Sub


    '------------------------Definicion de las propiedades-----------------------
    ''Propiedades generales de espectro
    Friend Property IndiceColor() As Integer
        Get
            Return _IndiceColor
        End Get
        Set(ByVal Value As Integer)

            _IndiceColor = Value

        End Set
    End Property


    Public Property Fmin() As Single
        Get
            Return _Fmin
        End Get
        Set(ByVal Value As Single)
            _Fmin = Value
        End Set
    End Property

    Public Property Fmax() As Single
        Get
            Return _Fmax
        End Get
        Set(ByVal Value As Single)
            _Fmax = Value
        End Set
    End Property

    Public Property Lineas() As Single()
        Get
            Return _Lineas
        End Get
        Set(ByVal Value As Single())
            _Lineas = Value
            ' Repeats the constructor's scan, but here the maximum index must be reset because it
            ' may still point into the previous array.
            If Lineas IsNot Nothing Then

                Dim MaximoDeValor As Single = Lineas(0)
                _min = Lineas(0)
                _StrMaximoDeValor = GetTexto(Lineas(0))
                IndiceFrecuenciaDelMaximo = 0
                Dim s As String
                Dim i As Integer
                For i = 1 To Lineas.Length - 1
                    If Lineas(i) > MaximoDeValor Then
                        MaximoDeValor = Lineas(i)
                        IndiceFrecuenciaDelMaximo = i
                    End If
                    If Lineas(i) < Min Then
                        _min = Lineas(i)
                    End If

                    s = GetTexto(Lineas(i))
                    If s.Length > _StrMaximoDeValor.Length Then _StrMaximoDeValor = s
                Next

                _StrMaximoDeValor = _StrMaximoDeValor & " " & Unidad
            End If

            ' The viewport fields start at zero, so until GetPuntos has stored a viewport this is
            ' false and assigning lines leaves the points and RmsTotal unchanged and raises no
            ' event.
            If Xmin <> Xmax Then
                CalcularPuntosAuxiliar(Xmin, Xmax, R, EscalaLineal, Ymin, Ymax)
                CalcularRmsTotal()
                RaiseEvent OnLineasChanges(Me)
            End If

        End Set
    End Property

    Public Property Estilo() As Drawing2D.DashStyle
        Get
            Return _estilo
        End Get
        Set(ByVal Value As Drawing2D.DashStyle)
            ' Custom is ignored and the previous style stays, because a custom dash needs a
            ' pattern this class never sets.
            If Value <> Drawing2D.DashStyle.Custom Then _estilo = Value
        End Set
    End Property

    Public ReadOnly Property Variable() As String
        Get
            Return _Variable
        End Get
    End Property

    Public ReadOnly Property Unidad() As String
        Get
            Return _Unidad
        End Get
    End Property

    Public ReadOnly Property Etiquetas() As ClsColeccionDeEtiquetas
        Get
            Return _Etiquetas
        End Get
    End Property

    Public ReadOnly Property FrecuenciasCaracteristicas() As ClsColeccionDeEtiquetas
        Get
            Return _FrecCaracteristicas
        End Get
    End Property

    ''' <summary>
    ''' Default property indexed by a Boolean: with True and masks present, the result is the
    ''' largest of the spectrum maximum and the masks' PeligroMaximo and AlarmaMaxima.
    ''' </summary>
    Default Public ReadOnly Property MaxVisible(ByVal IncluirMascaras As Boolean) As Single
        Get
            If IncluirMascaras Then
                If Mascaras Is Nothing Then
                    Return Lineas(IndiceFrecuenciaDelMaximo)
                Else
                    Return Math.Max(Math.Max(Lineas(IndiceFrecuenciaDelMaximo), Mascaras.PeligroMaximo), _
                        Mascaras.AlarmaMaxima)
                End If
            Else
                Return Lineas(IndiceFrecuenciaDelMaximo)
            End If
        End Get
    End Property

    Public ReadOnly Property Max() As Single
        Get
            Return Lineas(IndiceFrecuenciaDelMaximo)
        End Get
    End Property

    Public ReadOnly Property Min() As Single
        Get
            Return _min
        End Get
    End Property

    Public Property Constante() As Single
        Get
            Return _Constante
        End Get
        Set(ByVal Value As Single)
            _Constante = Value
            ' RmsTotal is cached, so a new constant must recompute it at once.
            CalcularRmsTotal()
        End Set
    End Property

    Public Property Path() As String
        Get
            Return _Path
        End Get
        Set(ByVal Valor As String)
            _Path = Valor
            ' Path changes reuse the name event, and unlike Nombre they raise it even when the
            ' value is unchanged.
            RaiseEvent OnNombreChanges(Me)
        End Set
    End Property

    Public Property Tipo() As String
        Get
            Return _Tipo
        End Get
        Set(ByVal Valor As String)
            _Tipo = Valor
            RaiseEvent OnNombreChanges(Me)
        End Set
    End Property

    Public Property Rpm() As Single
        Get
            Return _Rpm
        End Get
        Set(ByVal Valor As Single)
            ' Reassigning the same speed is a no-op and raises nothing.
            If Valor = _Rpm Then Exit Property
            Dim ValorAnterior As Single = _Rpm
            _Rpm = Valor
            RaiseEvent OnRpmChanges(ValorAnterior, Valor)
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal Valor As String)
            If Valor = _Nombre Then Exit Property
            _Nombre = Valor
            RaiseEvent OnNombreChanges(Me)
        End Set
    End Property


    '-----------------------------------Properties-------------------------------

    Public Property DigitosSignificativos() As Integer
        Get
            Return _DigitosSignificativos
        End Get
        Set(ByVal Value As Integer)
            ' Only the widest text depends on the digit count; min, max and RMS are untouched.
            _DigitosSignificativos = Value
            If Lineas IsNot Nothing Then
                _StrMaximoDeValor = GetTexto(Lineas(0))
                Dim s As String
                Dim i As Integer
                For i = 1 To Lineas.Length - 1
                    s = GetTexto(Lineas(i))
                    If s.Length > _StrMaximoDeValor.Length Then _StrMaximoDeValor = s
                Next
                _StrMaximoDeValor = _StrMaximoDeValor & " " & Unidad
            End If
        End Set
    End Property

    Public ReadOnly Property FrecuenciaDelMaximo() As Single
        Get
            ' Converts the stored maximum index to its frequency with the common bin spacing.
            Return GetFrecuenciaDeIndice(IndiceFrecuenciaDelMaximo)
        End Get
    End Property

    Public Property Comentario() As String
        Get
            Return _Comentario
        End Get
        Set(ByVal Value As String)
            _Comentario = Value
        End Set
    End Property

    Public Property Mascaras() As ClsMascara
        Get
            Return _Mascaras
        End Get
        Set(ByVal Valor As ClsMascara)
            _Mascaras = Valor
            RaiseEvent OnMascarasChanges()
        End Set
    End Property

    Private Sub _Etiquetas_OnChanges() Handles _Etiquetas.OnChanges
        RaiseEvent OnEtiquetasChanges()
    End Sub

    Private Sub _FrecCaracteristicas_OnChanges() Handles _FrecCaracteristicas.OnChanges
        RaiseEvent OnFrecuenciasCaracteristicasChanges()
    End Sub

    '--------------------------------dB y RMS-----------------------------------

    '--------------------------------Datos y Metodos para Rms-------------------
    Private RmsTotal As Single
    ''' <summary>
    ''' Index into Lineas of the largest value; starts at 0 and is set during the scans in the
    ''' constructor and the Lineas setter.
    ''' </summary>
    Private IndiceFrecuenciaDelMaximo = 0
    Private Sub CalcularRmsTotal()
        If Lineas Is Nothing Then Exit Sub
        If Lineas.Length = 0 Then Exit Sub
        Dim Rms As Single = 0
        Dim i As Integer
        For i = 0 To Lineas.Length - 1
            Rms += Lineas(i) ^ 2
        Next
        ' Example: lines {3, 4} give sqrt(9 + 16) = 5, divided by the default constant about
        ' 3.608.
        RmsTotal = Math.Sqrt(Rms) / Constante
    End Sub

    Public Function GetRmsTotal() As Single
        ' -1 is the "no data" sentinel that the string versions turn into "-".
        If Lineas Is Nothing Then Return -1
        If Lineas.Length = 0 Then Return -1
        Return RmsTotal
    End Function

    Public Function GetRms(ByVal Fmin As Single, ByVal Fmax As Single) As Single
        ' A band that does not overlap Fmin..Fmax at all returns -1.
        If Fmin > Me.Fmax Then Return -1
        If Me.Fmin > Fmax Then Return -1
        If Lineas Is Nothing Then Return -1
        If Lineas.Length = 0 Then Return -1
        ' The lower bound rounds up and the upper bound rounds down, so only bins inside the band
        ' are summed; with Fmin 0 and dF 1, the band 2.5–5.5 sums bins 3 to 5. A band narrower
        ' than one bin gives Ind1 > Ind2 and a result of 0.
        Dim Ind1 As Integer = BuscarIndInf(Fmin)
        Dim Ind2 As Integer = BuscarIndSup(Fmax)
        Dim Rms As Single = 0
        Dim i As Integer
        For i = Ind1 To Ind2
            Rms += Lineas(i) ^ 2
        Next
        Return Math.Sqrt(Rms) / Constante
    End Function

    Public Function GetStrRmsTotal() As String
        Dim v As Single = GetRmsTotal()
        If v = -1 Then Return "-"
        Return Math.Round(v, DigitosSignificativos).ToString
    End Function

    Public Function GetStrRms(ByVal Fmin As Single, ByVal Fmax As Single) As String
        Dim v As Single = GetRms(Fmin, Fmax)
        If v = -1 Then Return "-"
        Return Math.Round(v, DigitosSignificativos).ToString
    End Function

    Private Function BuscarIndSup(ByVal FM As Single) As Integer
        ' Frequencies at or beyond Fmax clamp to the last bin, keeping the loop in GetRms inside
        ' the array.
        If FM >= Fmax Then Return Lineas.Length - 1
        Dim dF As Single = (Fmax - Fmin) / (Lineas.Length - 1)
        Return Math.Floor((FM - Fmin) / dF)
    End Function

    Private Function BuscarIndInf(ByVal Fm As Single) As Integer
        ' Frequencies at or below Fmin clamp to bin 0.
        If Fm <= Fmin Then Return 0
        Dim dF As Single = (Fmax - Fmin) / (Lineas.Length - 1)
        Return Math.Ceiling((Fm - Fmin) / dF)
    End Function

    Friend Function BuscarFrecuenciaCercana(ByVal F As Single) As Integer
        ' -1 means outside the spectrum; callers pass it through as "no point".
        If F > Fmax Or F < Fmin Then Return -1
        Dim dF As Single = (Fmax - Fmin) / (Lineas.Length - 1)
        Dim FLog As Single
        FLog = (F - Fmin) / dF

        ' Math.Round uses round-half-to-even by default, so with Fmin 0 and dF 1 a frequency of
        ' 2.5 snaps to bin 2 and 3.5 to bin 4.
        Return Math.Round(FLog)
    End Function


    '-----------------------Manejo de Ticks y opciones de ellos-----------------
    Private CotaExponente As Double = 1
    ''' <summary>
    ''' Rounds to DigitosSignificativos decimal places, which Math.Round on Decimal accepts only
    ''' from 0 to 28; with CotaExponente at 1 the divide and multiply leave the value unchanged, so
    ''' 3.14159 with 2 digits gives "3.14".
    ''' </summary>
    Private Function GetTexto(ByVal Valor As Decimal) As String

        Valor /= CotaExponente
        Valor = Math.Round(Valor, DigitosSignificativos)

        Valor *= CotaExponente
        Return Valor.ToString("")
    End Function

    Private _StrMaximoDeValor As String
    Friend ReadOnly Property StringMaximoDeValor() As String
        Get
            Return _StrMaximoDeValor
        End Get
    End Property

    Friend Function GetTextoDeIndice(ByVal Indice As Integer, ByVal En_dB As Boolean) As String
        ' -1, the not-found index from the search methods, displays as "--".
        If Indice = -1 Then Return "--"
        Return GetTexto(Lineas(Indice))
    End Function

    '------------------------Metodos para el cursor armonicas-------------------
    Friend Function BuscarArmonicas(ByVal FrecuenciaCursorArmonicas As Single, ByVal CantidadArmonicas As Integer) As Integer()
        Dim Armonicas(CantidadArmonicas - 1) As Integer
        Dim i As Integer
        For i = 0 To Armonicas.Length - 1
            Armonicas(i) = -1

            ' Harmonic k is (k+1) times the cursor frequency; with 10 Hz, three harmonics and a
            ' 0–25 range the result is bins for 10 and 20 plus -1 for 30.
            Armonicas(i) = BuscarFrecuenciaCercana((i + 1) * FrecuenciaCursorArmonicas)

        Next i

        Return Armonicas
    End Function

    '----------------------Metodo para calcular las frecuencias moduladas-------------
    Friend Function BuscarBandas(ByVal FrecuenciaCursorBandas As Single, ByVal FrecuenciaModulante As Single, ByVal CantidadBandas As Integer) As Integer()
        ' Holds 2N+1 entries: the carrier sits at index N, and entry j is at carrier + (j - N) ×
        ' modulating frequency.
        Dim Bandas(CantidadBandas * 2) As Integer
        Dim i As Integer
        For i = -CantidadBandas To CantidadBandas

            ' Example: N 2, carrier 50, modulation 5 gives bins for 40, 45, 50, 55, 60; bands
            ' outside the range stay -1.
            Bandas(i + CantidadBandas) = BuscarFrecuenciaCercana(i * FrecuenciaModulante + FrecuenciaCursorBandas)

        Next i

        Return Bandas
    End Function

    '-----------------------Metodo para buscar los picos--------------------------
    Private Class ComparadorPicos
        Implements System.Collections.IComparer
        ''' <summary>
        ''' Orders bin indices ascending and pushes -1 entries to the end, so found peaks come first
        ''' in frequency order.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim ValorX As Integer = x
            Dim ValorY As Integer = y

            If ValorX = ValorY Then Return 0
            If ValorX = -1 Then Return 1
            If ValorY = -1 Then Return -1

            If ValorX > ValorY Then Return 1
            Return -1
        End Function
    End Class

    ''' <summary>
    ''' Returns up to CantidadPicos strict local maxima above Nivel inside the visible range,
    ''' keeping the tallest ones; the array is ordered by bin index, not by height, and unused slots
    ''' hold -1.
    ''' </summary>
    Friend Function BuscarPicos(ByVal Nivel As Single, ByVal CantidadPicos As Integer, ByVal FminVisible As Single, ByVal FmaxVisible As Single) As Integer()
        '----Retorna los valores de las máximas frecuencias ordenadas
        Dim Picos(CantidadPicos - 1) As Integer
        Dim i As Integer
        Dim Ind1, Ind2, CantidadDePicos, j, MenorPico As Integer

        For i = 0 To Picos.Length - 1
            Picos(i) = -1
        Next

        ' Fewer than five lines, or a visible range outside the spectrum or of zero width, yields
        ' all -1.
        If Lineas.Length < 5 Then Return Picos
        If FminVisible > Fmax Or FmaxVisible < Fmin Or FmaxVisible = FminVisible Then Return Picos

        Ind1 = BuscarFrecuenciaCercana(FminVisible)
        Ind2 = BuscarFrecuenciaCercana(FmaxVisible)

        ' A -1 here means FminVisible is below Fmin, because ranges entirely above Fmax were
        ' rejected; starting at 1 guarantees Lineas(i - 1) exists.
        If Ind1 = -1 Or Ind1 = 0 Then
            Ind1 = 1
        ElseIf FminVisible > Fmin + Ind1 * (Fmax - Fmin) / (Lineas.Length - 1) Then
            Ind1 += 1
        End If
        Ind1 = Math.Min(Lineas.Length - 2, Ind1)

        ' Mirror of the lower bound: stop at Length - 2 so Lineas(i + 1) exists, and step left if
        ' the nearest bin is past the visible edge.
        If Ind2 = -1 Or Ind2 = Lineas.Length - 1 Then
            Ind2 = Lineas.Length - 2
        ElseIf FmaxVisible < Fmin + Ind2 * (Fmax - Fmin) / (Lineas.Length - 1) Then
            Ind2 -= 1
        End If
        Ind2 = Math.Max(Ind2, 2)

        CantidadDePicos = 0
        For i = Ind1 To Ind2
            If Lineas(i) > Nivel Then
                ' Strict inequalities on both sides mean flat tops of two equal bins are not
                ' counted as peaks.
                If Lineas(i - 1) < Lineas(i) And Lineas(i) > Lineas(i + 1) Then
                    ' Once the array is full, the smallest stored peak is found and replaced only
                    ' by a taller one, so the result keeps the tallest peaks seen.
                    If CantidadDePicos = Picos.Length Then
                        MenorPico = 0
                        For j = 1 To CantidadDePicos - 1
                            If Lineas(Picos(j)) < Lineas(Picos(MenorPico)) Then MenorPico = j
                        Next
                        If Lineas(i) > Lineas(Picos(MenorPico)) Then
                            Picos(MenorPico) = i
                        End If
                    Else
                        Picos(CantidadDePicos) = i
                        CantidadDePicos += 1
                    End If
                End If
            End If
        Next


        ' Sorting happens only after the scan, because the replacement step relies on the fill
        ' order while the array fills.
        System.Array.Sort(Picos, New ComparadorPicos)


        Return Picos
    End Function

    '--------------------------------------Manejo de puntos---------------------
    Private R As New RectangleF

    ''' <summary>
    ''' Last projected polyline; GetPuntos hands out this array itself, so a caller changing it
    ''' changes what later calls return.
    ''' </summary>
    Private PuntosAux() As PointF

    ''' <summary>
    ''' Viewport the cached points were built for; all start at zero except EscalaLineal.
    ''' </summary>
    Private Xmin As Single, Xmax As Single, EscalaLineal As Boolean = True, Ymin As Single, Ymax As Single

    Friend Function GetPuntos(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal EscalaLineal As Boolean, ByVal Ymin As Single, ByVal Ymax As Single) As PointF()
        ' Any difference in axis limits, scale type or rectangle triggers a rebuild; otherwise the
        ' cached array is returned as is.
        If Not (Ymin = Me.Ymin And Ymax = Me.Ymax And Xmin = Me.Xmin And Me.EscalaLineal = EscalaLineal And Xmax = Me.Xmax And R.X = Me.R.X And R.Y = Me.R.Y And R.Width = Me.R.Width And R.Height = Me.R.Height) Then
            CalcularPuntosAuxiliar(Xmin, Xmax, R, EscalaLineal, Ymin, Ymax)
        End If
        Return PuntosAux
    End Function

    Friend Function GetPuntoCursor(ByRef HayCursor As Boolean, ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal FrecuenciaCursor As Single, ByVal Ymin As Single, ByVal Ymax As Single) As PointF
        ' The cursor snaps to the nearest bin, so the point is drawn on the curve rather than at
        ' the exact requested frequency.
        Dim Ind As Integer = BuscarFrecuenciaCercana(FrecuenciaCursor)
        If Ind = -1 Then
            HayCursor = False
            ' Nothing returns a default PointF at (0, 0); callers must check HayCursor.
            Return Nothing
        End If

        Dim x, y As Single

        x = Fmin + Ind * (Fmax - Fmin) / (Lineas.Length - 1)

        x = (x - Xmin) * R.Width / (Xmax - Xmin)

        ' Uses the scale stored by the last point calculation, since this method has no scale
        ' parameter.
        If EscalaLineal Then
            y = (Lineas(Ind) - Ymin) * R.Height / (Ymax - Ymin)
        Else
            ' Values at or below 1e-10 are clamped to 1e-10 so the logarithm never sees zero or a
            ' negative ratio.
            If Lineas(Ind) <= 0.0000000001 Then
                y = (Math.Log10(0.0000000001 / Ymin) * R.Height / Math.Log10(Ymax / Ymin))
            Else
                y = (Math.Log10(Lineas(Ind) / Ymin) * R.Height / Math.Log10(Ymax / Ymin))
            End If
        End If

        ' y grows with amplitude, 0 at Ymin and R.Height at Ymax; the cursor counts as visible
        ' only strictly between them, and x is not checked.
        HayCursor = y > 0 And y < R.Height
        Return New PointF(x, y)
    End Function

    Friend Function GetFrecuenciaDeIndice(ByVal Indice As Integer) As Single
        If Indice = -1 Then Return -1
        ' Inverse of BuscarFrecuenciaCercana; -1 passes through unchanged.
        Return Fmin + Indice * (Fmax - Fmin) / (Lineas.Length - 1)
    End Function

    Private Sub CalcularPuntosAuxiliar(ByVal Xmin As Single, ByVal Xmax As Single, ByVal R As RectangleF, ByVal EscalaLineal As Boolean, ByVal Ymin As Single, ByVal Ymax As Single)
        ' The viewport is stored before the early exit, so a request that produced no points is
        ' not retried by GetPuntos until the viewport changes.
        Me.Xmin = Xmin
        Me.Xmax = Xmax
        Me.Ymin = Ymin
        Me.Ymax = Ymax
        Me.R = R
        Me.EscalaLineal = EscalaLineal

        If Lineas Is Nothing Or Xmin > Fmax Or Xmax < Fmin Then
            PuntosAux = Nothing
            Exit Sub
        End If

        Dim dF, FAux, yAux As Single
        Dim i, i_min, i_max As Integer

        dF = (Fmax - Fmin) / (Lineas.Length - 1)

        ' Example: Fmin 0, dF 0.5, view 10–20 gives bins 20 to 40, padded to 10 to 50, so 41
        ' points.
        i_min = Math.Floor((Xmin - Fmin) / dF)
        i_max = Math.Ceiling((Xmax - Fmin) / dF)

        ' Ten extra bins on each side make the drawn line continue past the rectangle's edges
        ' instead of stopping at the last bin inside it; the clamps below keep the window inside
        ' the array.
        i_min -= 10
        i_max += 10

        i_min = Math.Max(0, i_min)
        i_max = Math.Min(Lineas.Length - 1, i_max)

        ReDim PuntosAux(i_max - i_min)

        For i = i_min To i_max

            FAux = Fmin + dF * i
            ' x is measured from Xmin, so padding points fall at negative x or beyond R.Width.
            FAux = (FAux - Xmin) * R.Width / (Xmax - Xmin)

            If EscalaLineal Then
                yAux = (Lineas(i) - Ymin) * R.Height / (Ymax - Ymin)
            Else
                If Lineas(i) <= 0.0000000001 Then
                    yAux = (Math.Log10(0.0000000001 / Ymin) * R.Height / Math.Log10(Ymax / Ymin))
                Else
                    yAux = (Math.Log10(Lineas(i) / Ymin) * R.Height / Math.Log10(Ymax / Ymin))
                End If
            End If

            ' Points are stored from index 0 even when i_min is greater than 0, so the array
            ' length equals the visible window plus padding.
            PuntosAux(i - i_min) = New PointF(FAux, yAux)
        Next

    End Sub

    Friend Sub SetToolConfig(ByVal S As String)
    End Sub

End Class
