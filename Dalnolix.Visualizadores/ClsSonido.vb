''' <summary>
''' Plays an array of samples as 16-bit mono PCM through the Windows waveOut API, optionally scaled
''' to full volume and looped for about ten seconds. The device handle, the header and both
''' unmanaged buffers are Shared fields, so every instance drives the same single output. StartSound
''' first calls CerrarOnda to release any previous output, then opens the device with waveOutProc as
''' callback, converts and copies the samples, and queues one looping buffer. StopSound only pauses;
''' the device and memory are released by CerrarOnda on the next StartSound.
''' </summary>
Friend Class ClsSonido

    Private Declare Function waveOutOpen Lib "winmm.dll" (ByRef lphWaveOut As Integer, ByVal uDeviceID As Integer, ByRef lpFormat As WAVEFORMAT, ByVal dwCallback As DwaveOutProc, ByVal dwInstance As Integer, ByVal dwFlags As Integer) As Integer
    Private Declare Function waveOutClose Lib "winmm.dll" (ByVal hWaveOut As Integer) As Integer
    Private Declare Function waveOutPrepareHeader Lib "winmm.dll" (ByVal hWaveOut As Integer, ByRef lpWaveOutHdr As WaveHeader, ByVal uSize As Integer) As Integer
    Private Declare Function waveOutUnprepareHeader Lib "winmm.dll" (ByVal hWaveOut As Integer, ByRef lpWaveOutHdr As WaveHeader, ByVal uSize As Integer) As Integer
    Private Declare Function waveOutWrite Lib "winmm.dll" (ByVal hWaveOut As Integer, ByRef lpWaveOutHdr As WaveHeader, ByVal uSize As Integer) As Integer
    ''' <summary>
    ''' These IntPtr overloads are the ones used: the header is placed in AllocHGlobal memory, which
    ''' stays at a fixed address while the device reads it.
    ''' </summary>
    Private Declare Function waveOutPrepareHeader Lib "winmm.dll" (ByVal hWaveOut As Integer, ByVal lpWaveOutHdr As IntPtr, ByVal uSize As Integer) As Integer
    Private Declare Function waveOutUnprepareHeader Lib "winmm.dll" (ByVal hWaveOut As Integer, ByVal lpWaveOutHdr As IntPtr, ByVal uSize As Integer) As Integer
    Private Declare Function waveOutWrite Lib "winmm.dll" (ByVal hWaveOut As Integer, ByVal lpWaveOutHdr As IntPtr, ByVal uSize As Integer) As Integer
    Private Declare Function waveOutPause Lib "winmm.dll" (ByVal hwo As Integer) As Integer
    Private Declare Function waveOutReset Lib "winmm.dll" (ByVal hwo As Integer) As Integer
    Private Declare Function waveOutGetErrorTextA Lib "winmm.dll" (ByVal mmrError As Integer, ByVal Text As String, ByVal cchText As Integer) As Integer
    Private Declare Function waveOutRestart Lib "winmm.dll" (ByVal hwo As Integer) As Integer

    Private Const CALLBACK_FUNCTION As Int32 = &H30000
    Private Const CALLBACK_THREAD As Int32 = &H20000 
    Private Const WAVE_FORMAT_DIRECT As Int32 = 8
    Private Const WAVE_ALLOWSYNC As Int32 = 2
    Private Const MM_WOM_CLOSE As Int32 = 956
    Private Const MM_WOM_DONE As Int32 = 957
    Private Const MM_WOM_OPEN As Int32 = 955
    Private Const WAVE_FORMAT_QUERY As Int32 = 1
    Private Const WHDR_BEGINLOOP As Int32 = 4
    Private Const WHDR_ENDLOOP As Int32 = 8
    Private Const WAVE_MAPPER As Int32 = -1
    Private Const MMSYSERR_NOERROR As Int32 = 0
    Private Const MMSYSERR_NODRIVER As Int32 = 6
    Private Const WAVERR_BADFORMAT As Int32 = 32

#Region " Estructuras necesarias  "
    ''' <summary>
    ''' Sequential fields in the order of the Win32 WAVEFORMATEX layout, which waveOutOpen reads.
    ''' </summary>
    Private Structure WAVEFORMAT
        Public wFormatTag As Short
        Public nChannels As Short
        Public nSamplesPerSec As Integer
        Public nAvgBytesPerSec As Integer
        Public nBlockAlign As Short
        Public wBitsPerSample As Short
        Public cbSize As Short
    End Structure

    Private Structure WaveHeader
        Public lpData As Integer ' pointer to locked data buffer
        Public dwBufferLength As Integer ' length of data buffer
        Public dwBytesRecorded As Integer ' used for input only
        Public dwUser As Integer ' for client's use
        Public dwFlags As Integer ' assorted flags (see defines)
        Public dwLoops As Integer ' 0
        Public lpNext As Integer ' reserved for driver
        Public reserved As Integer ' reserved for driver
    End Structure
#End Region

    ''' <summary>
    ''' Stored in a field so the delegate stays reachable while winmm holds its pointer; a delegate
    ''' reclaimed by the garbage collector cannot be called back.
    ''' </summary>
    Private CallBack As DwaveOutProc = AddressOf waveOutProc
    Private Delegate Function DwaveOutProc(ByVal hwo As Integer, ByVal uMsg As Integer, ByVal dwInstance As Integer, ByVal dwParam1 As Integer, ByVal dwParam2 As Integer) As Integer

    Public Shared Function SoportaFormato(ByVal Fs As Integer) As Boolean
        Dim fmt As WAVEFORMAT
        fmt.wFormatTag = 1
        fmt.nChannels = 1
        fmt.nSamplesPerSec = Fs
        fmt.nAvgBytesPerSec = 2 * Fs
        fmt.nBlockAlign = 2
        fmt.wBitsPerSample = 16
        fmt.cbSize = 0
        Dim Id As Integer = 0

        ' WAVE_FORMAT_QUERY only asks the wave mapper (device -1) whether it accepts the format;
        ' nothing is opened. For Fs = 44100, the block is 2 bytes and the rate is 88200 bytes per
        ' second.
        If waveOutOpen(Id, -1, fmt, Nothing, 0, WAVE_FORMAT_QUERY) = MMSYSERR_NOERROR Then
            Return True
        End If
        Return False

    End Function
    Private Function AbrirOnda(ByVal Fs As Integer) As Boolean
        Dim fmt As WAVEFORMAT
        fmt.wFormatTag = 1
        fmt.nChannels = 1
        fmt.nSamplesPerSec = Fs
        fmt.nAvgBytesPerSec = 2 * Fs
        fmt.nBlockAlign = 2
        fmt.wBitsPerSample = 16
        fmt.cbSize = 0


        ' On success the handle lands in the Shared Id, which CerrarOnda and StopSound test
        ' against 0.
        If waveOutOpen(Id, -1, fmt, CallBack, 0, CALLBACK_FUNCTION) = MMSYSERR_NOERROR Then
            Return True
        End If
        Return False

    End Function

    Private Shared Id As Integer = 0
    Private Shared hdr As WaveHeader
    Private Shared p As IntPtr = IntPtr.Zero
    Private Shared ph As IntPtr = IntPtr.Zero
    Private Shared IsPlaying As Boolean = False

    Private Shared Sub CerrarOnda()

        If Id = 0 Then Exit Sub

        ' Reset stops playback and hands the buffer back before it is unprepared and the device is
        ' closed. The memory is freed only after that, once the driver has let go of it.
        waveOutReset(Id)
        If Not ph.Equals(IntPtr.Zero) Then waveOutUnprepareHeader(Id, ph, Runtime.InteropServices.Marshal.SizeOf(hdr))

        waveOutClose(Id)

        If Not p.Equals(IntPtr.Zero) Then
            Runtime.InteropServices.Marshal.FreeHGlobal(p)
            p = IntPtr.Zero
        End If
        If Not ph.Equals(IntPtr.Zero) Then
            Runtime.InteropServices.Marshal.FreeHGlobal(ph)
            ph = IntPtr.Zero
        End If
        Id = 0

    End Sub
    Private Function waveOutProc(ByVal hwo As Integer, ByVal uMsg As Integer, ByVal dwInstance As Integer, ByVal dwParam1 As Integer, ByVal dwParam2 As Integer) As Integer
        '*****************************************************************************
        'Callback para da respuesta a algunos eventos
        '*****************************************************************************

        Select Case uMsg
            ' MM_WOM_DONE arrives once the queued buffer, with all its loops, has finished. Other
            ' messages are ignored and the function returns 0.
            Case MM_WOM_DONE
                RaiseEvent On_SoundStop()
        End Select

    End Function

    Public Sub New()
    End Sub

    Public Event On_SoundStart()
    Public Event On_SoundStop()

    Sub StartSound(ByVal Datos() As Single, ByVal Fs As Integer, ByVal AutoVolumen As Boolean)
        CerrarOnda()
        If Datos.Length = 0 OrElse Not AbrirOnda(Fs) Then Exit Sub

        Dim n As Integer = Datos.Length
        Dim A As Single = 1
        ' The peak magnitude sets A = 32767 / peak, so a peak of 0.5 gives A = 65534 and maps to
        ' 32767. Without AutoVolumen, A stays 1 and samples must already be in Short range, since
        ' the conversion to Short rounds and overflows otherwise.
        If AutoVolumen Then 'Se escalea al 100% el volumen
            Dim mx As Single = 0
            For Each Valor As Single In Datos
                If mx < Math.Abs(Valor) Then mx = Math.Abs(Valor)
            Next
            If mx > 0 Then A = 32767 / mx
        End If

        Dim B(n - 1) As Short
        Dim ind As Integer = 0
        For Each muestra As Single In Datos
            B(ind) = muestra * A
            ind += 1
        Next


        p = Runtime.InteropServices.Marshal.AllocHGlobal(n * 2)
        Runtime.InteropServices.Marshal.Copy(B, 0, p, n)

        hdr = New WaveHeader
        hdr.dwBufferLength = n * 2
        hdr.lpData = p.ToInt32
        ' Both loop flags on the one header make the device replay the whole buffer dwLoops times.
        hdr.dwFlags = WHDR_BEGINLOOP Or WHDR_ENDLOOP
        ' The loops cover about ten seconds: Fs = 8000 with 16000 samples gives Ceiling(80000 /
        ' 16000) = 5, while 3000 samples give 27 loops, or 10.125 s.
        hdr.dwLoops = Math.Ceiling((10 * Fs) / n)

        ' hdr stays as the managed copy used for its size; the device works on the copy at ph.
        ph = Runtime.InteropServices.Marshal.AllocHGlobal(Runtime.InteropServices.Marshal.SizeOf(hdr))
        Runtime.InteropServices.Marshal.StructureToPtr(hdr, ph, False)
        waveOutPrepareHeader(Id, ph, Runtime.InteropServices.Marshal.SizeOf(hdr))
        waveOutWrite(Id, ph, Runtime.InteropServices.Marshal.SizeOf(hdr))

        RaiseEvent On_SoundStart()

    End Sub
    Sub StopSound()
        ' Pausing keeps the device open and the buffers allocated. On_SoundStop is raised here
        ' directly, not by the callback.
        If Id = 0 Then Exit Sub


        waveOutPause(Id)
        RaiseEvent On_SoundStop()
    End Sub

End Class
