' Computes amplitude spectra from a sampled signal and derives band RMS values from them.
' GetEspectro cuts the signal into overlapping segments and hands each one to CalcularEspectro.
' CalcularEspectro applies a window, zero-pads the segment to a power of two, runs the in-place
' fft and returns magnitudes. GetEspectro then averages those magnitudes, trims the upper lines
' and returns, through ByRef, the frequency of the last kept line and the window factor Fw.
' GetTerciosDeOctavas takes such a spectrum with its FMax and Fw and walks geometric bands,
' calling GetRms for each.
Imports System

Public Class Dsp

    Enum EVentana
        Rectangular
        Hanning
        FlatTop
    End Enum

    Private Structure Complex
        Public re As Single
        Public im As Single
    End Structure

    ''' <summary>
    ''' One entry returned by GetTerciosDeOctavas: the geometric centre of the band, and its GetRms
    ''' value divided by Fw.
    ''' </summary>
    Structure TdO_Banda
        Public FrecuenciaBanda As Single
        Public Rms As Single
    End Structure

    Private Const Relacion_Bandas As Double = 1.2599210498948732
    Private Const FrecuanciaInferior As Double = 0.8908987181403393
    ''' <summary>
    ''' With 0.2 per average in GetEspectro, P segments, each shifted by 0.2 of a segment, span 0.8
    ''' + 0.2·P segment lengths.
    ''' </summary>
    Private Const OVERLAP As Single = 0.8

    Public Shared Function GetRms(ByVal Lineas As Single(), _
                                   ByVal FrecuenciaMaxima As Single, _
                                   ByVal FrecuenciaInferior As Single, _
                                   ByVal FrecuenciaSuperior As Single) As Single

        Dim l, r As Integer
        Dim Rms As Single = 0

        l = Math.Ceiling(FrecuenciaInferior * (Lineas.Length - 1) / FrecuenciaMaxima)
        ' The Ceiling formula would give Length-1 for an upper edge at FrecuenciaMaxima and leave
        ' the last line out, so such a band runs to the end of the array instead.
        If FrecuenciaSuperior >= FrecuenciaMaxima Then
            r = Lineas.Length
        Else
            r = Math.Ceiling(FrecuenciaSuperior * (Lineas.Length - 1) / FrecuenciaMaxima)
        End If

        For i As Integer = l To r - 1
            Rms = Rms + Lineas(i) ^ 2
        Next

        Return Math.Sqrt(Rms)

    End Function

    ''' <summary>
    ''' The first band runs from FrecuanciaInferior to FrecuanciaInferior·Relacion_Bandas, and each
    ''' next band starts at the previous upper edge and is wider by that ratio. The test comes after
    ''' Add, so the first band is added even if it passes FrecuenciaMaxima. Every later band added
    ''' has its upper edge at or below FrecuenciaMaxima. Banda is a structure, so Add stores a boxed
    ''' copy and reusing the variable does not change earlier entries.
    ''' </summary>
    Public Shared Function GetTerciosDeOctavas(ByVal Lineas As Single(), _
                                   ByVal FrecuenciaMaxima As Single, _
                                   ByVal Fw As Single) As IList

        Dim Tdos As New ArrayList()
        Dim Banda As TdO_Banda

        Dim lInf As Single = FrecuanciaInferior
        Dim lSup As Single = lInf * Relacion_Bandas
        Do
            With Banda
                .FrecuenciaBanda = Math.Sqrt(lInf * lSup)
                .Rms = Dsp.GetRms(Lineas, FrecuenciaMaxima, lInf, lSup) / Fw
            End With
            Tdos.Add(Banda)

            lInf = lSup
            lSup = lSup * Relacion_Bandas
        Loop Until lSup > FrecuenciaMaxima

        Return Tdos

    End Function


    ''' <summary>
    ''' Averages Promedios Hanning spectra of segments taken from X at Inicio, each SpLong samples
    ''' long and each shifted by a fifth of SpLong, so neighbouring segments overlap by 80%. The
    ''' segments cover about Muestras samples, and X must hold them past Inicio.
    ''' </summary>
    Public Shared Function GetEspectro(ByVal X() As Single, _
                                                  ByVal Inicio As Integer, _
                                                  ByVal Muestras As Integer, _
                                                  ByVal Promedios As Integer, _
                                                  ByVal Fs As Single, _
                                                  ByRef FMax As Single, _
                                                  ByRef Fw As Single) As Single()

        If X Is Nothing Then Return Nothing

        Dim SpLong As Integer
        Dim Y() As Single
        Dim Pot2 As Integer

        ' Example: 1000 samples with 5 averages give SpLong = floor(1000/1.8) = 555. The segments
        ' then start at Inicio + 0, 111, 222, 333 and 444, and the last one ends at offset 998.
        SpLong = Math.Floor(Muestras / (OVERLAP + 0.2F * Promedios))

        ' Pot2 ends as the smallest power of two strictly above SpLong, at least 2, so
        ' CalcularEspectro always pads. Both 555 and 512 give 1024.
        Pot2 = 1
        Do
            Pot2 = Pot2 << 1
        Loop While Pot2 <= SpLong

        'Calcular el primer espectro del lote usando una ventana Hanning
        Y = Dsp.CalcularEspectro(X, Inicio, EVentana.Hanning, SpLong, Pot2, Fw)

        If Promedios > 1 Then

            Dim InicioAux As Integer
            Dim pY() As Single

            'Calcular los p-1 espectros restantes sumar a los previos  
            For i As Integer = 1 To Promedios - 1

                ' The Double product is rounded to Integer on assignment; for SpLong 555 the step
                ' is 111 samples.
                InicioAux = Inicio + SpLong * 0.2 * i

                'Calcular el espectro del i-ésimo promedio y sumar 
                pY = Dsp.CalcularEspectro(X, InicioAux, EVentana.Hanning, SpLong, Pot2, Fw)

                ' Every call uses the same SpLong, Pot2 and window, so each pY has Pot2/2 lines
                ' like Y and Fw gets the same value each time.
                For ii As Integer = 0 To Y.Length - 1
                    Y(ii) = Y(ii) + pY(ii)
                Next

            Next

            'Dividir entre el número de promedios
            For i As Integer = 0 To Y.Length - 1
                Y(i) = Y(i) / Promedios
            Next

        End If

        ' ReDim sets the upper bound, so the kept length is floor(Length/1.28)+1: 512 lines become
        ' 401, indices 0 to 400.
        ReDim Preserve Y(Math.Floor(Y.Length / 1.28))

        ' Lines are Fs/Pot2 apart, so FMax is the frequency of the last kept line. Fs 2560 with
        ' Pot2 1024 gives 2.5·400 = 1000, the pairing GetRms expects.
        FMax = Fs / Pot2 * (Y.Length - 1)

        Return Y

    End Function


    ''' <summary>
    ''' Windows M samples of X from Inicio and pads them to N points, which the fft needs to be a
    ''' power of two. Returns the first N/2 magnitudes times raiz2/M. Fw receives sqrt(sum of
    ''' squared weights·N)/M; for the rectangular window that is sqrt(N/M), which is 1 when M equals
    ''' N. X must hold Inicio + M samples or indexing throws.
    ''' </summary>
    Private Shared Function CalcularEspectro(ByVal X() As Single, _
                                                  ByVal Inicio As Integer, _
                                                  ByVal V As EVentana, _
                                                  ByVal M As Integer, _
                                                  ByVal N As Integer, _
                                                  ByRef Fw As Single) As Single()

        If M > N Then Return Nothing

        Dim x_cx() As Complex
        Dim ta As Single
        Dim Y() As Single

        ReDim x_cx(N - 1)
        ta = 0

        Dim k As Integer
        Dim cf, cy As Single

        If V = EVentana.Hanning Then
            For k = 0 To M - 1
                ' This Hanning form peaks at 2, and ta collects the squared weights used for Fw.
                cf = (1 - Math.Cos((2 * Math.PI * k / M)))
                x_cx(k).re = X(k + Inicio) * cf
                x_cx(k).im = 0
                ta = ta + (cf * cf)
            Next
        ElseIf V = EVentana.FlatTop Then
            Dim AngTPiI As Single
            For i As Integer = 0 To M - 1
                AngTPiI = (2 * Math.PI * i / M)
                cf = (1 - 1.93 * Math.Cos(AngTPiI) + 1.29 * Math.Cos(2 * AngTPiI) - 0.388 * Math.Cos(3 * AngTPiI) + 0.0322 * Math.Cos(4 * AngTPiI))
                x_cx(i).re = X(i + Inicio) * cf
                x_cx(i).im = 0
                ta = ta + (cf * cf)
            Next
        Else
            For i As Integer = 0 To M - 1
                x_cx(i).re = X(i + Inicio)
                x_cx(i).im = 0
            Next
            ' Without a window every weight is 1, so the sum of squared weights is M.
            ta = M
        End If

        ' Points M to N-1 are zero so that the transform covers all N points.
        For i As Integer = M To N - 1
            x_cx(i).re = 0
            x_cx(i).im = 0
        Next


        'FFT
        fft(x_cx)

        Const raiz2 As Double = 1.41421356237

        Dim FirstSpHalf As Integer 'Vs la mitad del nEspectro
        Dim Kf As Single
        ' Only the first N/2 bins are kept; for real input the upper half mirrors them.
        FirstSpHalf = N >> 1
        Kf = raiz2 / M

        Fw = Math.Sqrt(ta * N) / M

        ReDim Y(FirstSpHalf - 1)
        For i As Integer = 0 To FirstSpHalf - 1
            Y(i) = Kf * Math.Sqrt(x_cx(i).re * x_cx(i).re + x_cx(i).im * x_cx(i).im)
        Next

        Return Y
   
    End Function

    ' Operation: performs an in-place complex FFT
    '
    ' Inputs:
    '    cx         Array of complex numbers
    '
    ' Outputs:    
    '    cx         Array of FFT'ed complex numbers
    '
    Private Shared Sub fft(ByRef cx() As Complex)

        Dim M, i, j, L As Integer
        Dim LE, LE1, IP As Integer
        Dim nFFTPts As Integer
        Dim t As Complex
        Dim u As Complex
        Dim w As Complex
        Dim [step] As Double

        ' M stops at log2(Length)+1 for a power-of-two length, so 1024 points give 11 passes. In
        ' the last pass nFFTPts is 0 and no butterfly runs.
        M = 0

        While (1 << M <= cx.Length)
            M = M + 1
        End While

        nFFTPts = cx.Length >> 1
        ' step is 2π/Length; i grows by LE1, which doubles each pass, so the twiddle angle step
        ' doubles as the butterfly span halves.
        [step] = Math.PI / nFFTPts
        nFFTPts = cx.Length

        LE1 = 1

        For L = 0 To M - 1
            nFFTPts = nFFTPts >> 1        'quicker than nFFTPts /= 2

            i = 0
            For IP = 0 To nFFTPts - 1
                w.re = Math.Cos([step] * i)
                w.im = -Math.Sin([step] * i)

                ' Decimation in frequency: the upper element takes the sum and the lower one the
                ' difference times w, leaving the output in bit-reversed order.
                For j = IP To cx.Length - 1 Step 2 * nFFTPts
                    t.re = cx(j).re + cx(j + nFFTPts).re
                    t.im = cx(j).im + cx(j + nFFTPts).im

                    u.re = cx(j).re - cx(j + nFFTPts).re
                    u.im = cx(j).im - cx(j + nFFTPts).im

                    cx(j + nFFTPts).re = u.re * w.re - u.im * w.im
                    cx(j + nFFTPts).im = u.re * w.im + u.im * w.re

                    cx(j) = t

                Next

                i = i + LE1
            Next

            LE1 = LE1 << 1

        Next

        ' Undoes the bit-reversed order. j tracks the bit reversal of i, updated by carrying from
        ' the top bit down, and each pair is swapped once, when i < j. The first and last indices
        ' map to themselves and are skipped.
        j = 0
        For i = 1 To cx.Length - 2

            LE = cx.Length / 2

            Do While LE <= j
                j = j - LE
                LE = LE >> 1
            Loop

            j = j + LE

            If i < j Then
                t = cx(j)
                cx(j) = cx(i)
                cx(i) = t
            End If

        Next

    End Sub

End Class
