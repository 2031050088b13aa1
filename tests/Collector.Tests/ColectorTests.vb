Imports System.IO
Imports System.Threading
Imports Dalnolix.VibraCHECK.Entity
Imports Dalnolix.VibraCHECK.Service

''' <summary>
''' The collector service as the 024 forms drive it: handlers added under EventLock, Connect, the
''' four lists filled, DLInit/DLToFileInit, ULInit/ULInitFromFile, results read after the finish
''' event. The service is shared, so these tests run one after another in this one class.
''' </summary>
Public Class ColectorTests
    Implements IDisposable

    ''' <summary>
    ''' Database number stamped on the route in CargarListas and passed to ULInit; the first test
    ''' then uploads into Db + 1 to get ErrorIdentificador, so what matters is only that the two
    ''' numbers differ.
    ''' </summary>
    Private Const Db As Integer = 7
    ''' <summary>
    ''' A fresh GUID per test object gives each test its own folder. The constructor makes it the
    ''' current directory, so relative route and data file names land here, and Dispose deletes it
    ''' recursively.
    ''' </summary>
    Private ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "vck-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Ordered log of handler calls as short strings. Handlers write to it while the test reads it,
    ''' so every access locks the list itself, in Anotar, Lista and Desconectar.
    ''' </summary>
    Private ReadOnly Eventos As New List(Of String)
    ''' <summary>
    ''' Set by DLFinal. Ejecutar resets it before each job, so a wait only returns on that job's
    ''' finish, not on an earlier one left signalled.
    ''' </summary>
    Private ReadOnly DLFin As New ManualResetEvent(False)
    ''' <summary>
    ''' Same as DLFin, for uploads; set by ULFinal.
    ''' </summary>
    Private ReadOnly ULFin As New ManualResetEvent(False)
    ''' <summary>
    ''' Data arrays from OnULAnalisisFinish, keyed by analysis index; an index that arrives again
    ''' overwrites its entry.
    ''' </summary>
    Private Valores As New Dictionary(Of Integer, Single())
    ''' <summary>
    ''' "dl" makes DLProgreso cancel the download and "ul" makes ULValores cancel the upload; any
    ''' other value lets jobs run to the end.
    ''' </summary>
    Private CancelarEn As String = ""

    Public Sub New()
        ' The folder must exist before it becomes the current directory, since setting a missing
        ' one throws.
        Directory.CreateDirectory(Carpeta)
        ' The current directory is process-wide, which is why Cancelar and Capacidad can check
        ' File.Exists on the bare route file name.
        Environment.CurrentDirectory = Carpeta
        VCKService.EventLock()
        AddHandler VCKService.OnConnected, AddressOf Conectado
        AddHandler VCKService.OnDisconnected, AddressOf Desconectado
        AddHandler VCKService.OnDLProgress, AddressOf DLProgreso
        AddHandler VCKService.OnDLFinish, AddressOf DLFinal
        AddHandler VCKService.OnULProgress, AddressOf ULProgreso
        AddHandler VCKService.OnULValoresFinish, AddressOf ULValores
        AddHandler VCKService.OnULAnalisisEval, AddressOf ULEval
        AddHandler VCKService.OnULAnalisisInit, AddressOf ULInicio
        AddHandler VCKService.OnULAnalisisFinish, AddressOf ULAnalisis
        AddHandler VCKService.OnULFinish, AddressOf ULFinal
        VCKService.EventUnlock()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disconnecting first, while Desconectado is still attached, lets Desconectar see
        ' "desconectado" in the log; removing the handlers first would make that wait time out.
        Desconectar()
        VCKService.EventLock()
        ' The same ten handlers the constructor added, removed under the same lock.
        RemoveHandler VCKService.OnConnected, AddressOf Conectado
        RemoveHandler VCKService.OnDisconnected, AddressOf Desconectado
        RemoveHandler VCKService.OnDLProgress, AddressOf DLProgreso
        RemoveHandler VCKService.OnDLFinish, AddressOf DLFinal
        RemoveHandler VCKService.OnULProgress, AddressOf ULProgreso
        RemoveHandler VCKService.OnULValoresFinish, AddressOf ULValores
        RemoveHandler VCKService.OnULAnalisisEval, AddressOf ULEval
        RemoveHandler VCKService.OnULAnalisisInit, AddressOf ULInicio
        RemoveHandler VCKService.OnULAnalisisFinish, AddressOf ULAnalisis
        RemoveHandler VCKService.OnULFinish, AddressOf ULFinal
        VCKService.EventUnlock()
        ' Moves the process off Carpeta before deleting it, because deleting the current working
        ' directory can fail on Windows.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Carpeta, True)
    End Sub

#Region "Handlers, as the forms write them"
    Private Sub Anotar(Texto As String)
        SyncLock Eventos
            Eventos.Add(Texto)
        End SyncLock
    End Sub
    Private Sub Conectado()
        Anotar("conectado")
    End Sub
    Private Sub Desconectado()
        Anotar("desconectado")
    End Sub
    Private Sub DLProgreso(Value As Integer)
        Anotar("dl " & Value)
        ' Cancels on the first progress event, and again on each later one while CancelarEn stays
        ' "dl".
        If CancelarEn = "dl" Then VCKService.DLCancel()
    End Sub
    Private Sub DLFinal()
        Anotar("dl fin")
        DLFin.Set()
    End Sub
    Private Sub ULProgreso(Value As Integer)
        Anotar("ul " & Value)
    End Sub
    Private Sub ULValores()
        Anotar("valores")
        ' Cancelling here, right after the values arrive, is why the cancel test expects only "ul
        ' 50", "valores" and "ul fin", with no analysis evaluated.
        If CancelarEn = "ul" Then VCKService.ULCancel()
    End Sub
    ''' <summary>Like FormUpLoadProgress: only measured analyses without error are asked for.</summary>
    Private Sub ULEval(AnlIdx As Integer, Errores As Boolean, ByRef UpLoad As Boolean)
        Anotar("eval " & AnlIdx & " " & Errores)
        ' In the first test both analyses report no error, yet only index 0 gets "inicio" and
        ' "analisis". The waveform was not measured, so UpLoad stays False for index 1.
        UpLoad = Not Errores AndAlso VCKService.Analisis(AnlIdx).MedicionRealizada
    End Sub
    Private Sub ULInicio(AnlIdx As Integer)
        Anotar("inicio " & AnlIdx)
    End Sub
    Private Sub ULAnalisis(AnlIdx As Integer, Datos() As Single)
        Anotar("analisis " & AnlIdx)
        ' Stores the array received for that analysis, replacing any earlier one for the same
        ' index.
        Valores(AnlIdx) = Datos
    End Sub
    Private Sub ULFinal()
        Anotar("ul fin")
        ULFin.Set()
    End Sub
#End Region

#Region "Helpers"
    Private Shared Sub Esperar(Condicion As Func(Of Boolean), Que As String)
        ' Deadline in local time, 10 seconds from the call.
        Dim Limite As Date = Now.AddSeconds(10)
        ' The condition is polled every 10 ms. Once the deadline passes, Assert.True fails the
        ' test with message Que; a condition already true returns at once.
        While Not Condicion()
            Assert.True(Now < Limite, Que)
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Starts a job once the worker is free and waits for its finish event.</summary>
    Private Shared Sub Ejecutar(Iniciar As Func(Of Boolean), Fin As ManualResetEvent)
        ' Without this reset, a finish event still signalled from the previous job would let
        ' WaitOne return before the new job ran.
        Fin.Reset()
        ' Iniciar is called again until it returns True, so a start the service refuses while busy
        ' is simply retried.
        Esperar(Iniciar, "el servicio no quedó libre")
        ' Waits up to 10 seconds for the finish handler to set Fin.
        Assert.True(Fin.WaitOne(10000), "el servicio no terminó")
    End Sub

    Private Shared Sub Conectar()
        ' Connect is retried until accepted; Conectado is then polled, since acceptance alone
        ' doesn't mean the connection is up.
        Esperar(Function() VCKService.Connect(), "Connect rechazado")
        Esperar(Function() VCKService.Conectado, "no se conectó")
    End Sub

    ''' <summary>Waits for OnDisconnected, so that it is not raised into the next test.</summary>
    Private Sub Desconectar()
        ' Returning here keeps Dispose from waiting for a disconnect event that never comes, after
        ' a test that never connected or already disconnected.
        If Not VCKService.Conectado Then Return
        VCKService.DisConnect()
        ' Looks for "desconectado" anywhere in the log, so events logged alongside it don't
        ' matter.
        Esperar(Function()
                    SyncLock Eventos
                        Return Eventos.Contains("desconectado")
                    End SyncLock
                End Function, "no se desconectó")
    End Sub

    Private Function Lista() As List(Of String)
        ' Copying and clearing under one lock means each call returns only the events since the
        ' previous call. The tests also call it bare to throw away earlier events.
        SyncLock Eventos
            Dim L As New List(Of String)(Eventos)
            Eventos.Clear()
            Return L
        End SyncLock
    End Function

    ''' <summary>
    ''' As FormDownLoad.CargarRutas leaves them: one route, its machine, a point with a spectrum and
    ''' a waveform, and a point without analyses.
    ''' </summary>
    Private Shared Sub CargarListas()
        ' The lists are shared service state, so whatever an earlier test or upload left in them
        ' is cleared first.
        VCKService.Rutas.Clear()
        VCKService.Maquinas.Clear()
        VCKService.Puntos.Clear()
        VCKService.Analisis.Clear()
        ' Cross-references are list positions: route, machine, point and analyses all point at
        ' entry 0. Clave holds the separate keys 11, 21, 31 and 32, and Analisis = -1 on the
        ' second point means it has none.
        VCKService.Rutas.Add(New VckRuta With {.DataBase = Db, .Clave = 11, .Nombre = "RUTA 1", .Maquina = 0})
        VCKService.Maquinas.Add(New VckMaquina With {.Ruta = 0, .Clave = 21, .Nombre = "BOMBA", .Punto = 0})
        Dim P As New VckPunto With {.Maquina = 0, .Numero = 1, .Clave = 31, .Nombre = "1H", .Sensor = VckPunto.ESensor.Aceleracion, .Analisis = 0}
        P.AnteriorMedicionVelocidad = 1.5F
        VCKService.Puntos.Add(P)
        ' Cantidad 4 here and 3 on the waveform add up to the 7 that the capacity test subtracts
        ' from DatosMaxCant. The 3 is also why a two-value waveform counts as an analysis in
        ' error.
        VCKService.Analisis.Add(New VckAnalisis With {.Punto = 0, .Tipo = VckAnalisis.ETipoDeAnalisis.FFT, .Variable = VckAnalisis.EVariable.Velocidad, .Cantidad = 4, .Frecuencia = 1000, .Promedios = 2})
        VCKService.Analisis.Add(New VckAnalisis With {.Punto = 0, .Tipo = VckAnalisis.ETipoDeAnalisis.WAV, .Variable = VckAnalisis.EVariable.Aceleracion, .Cantidad = 3, .Frecuencia = 2560, .Promedios = 1})
        VCKService.Puntos.Add(New VckPunto With {.Maquina = 0, .Numero = 2, .Clave = 32, .Nombre = "2H", .Analisis = -1})
    End Sub

    ''' <summary>A data file made from a route file (Planta.Medir) with point 31 and its spectrum measured.</summary>
    Private Shared Sub Medir(RutaVCR As String, DatosVCD As String, Optional Onda As String = Nothing)
        ' The first string holds the point's four readings, which the first test reads back as
        ' acceleration, velocity, displacement and envelope. The second holds four spectrum
        ' values, matching Cantidad 4 of analysis 0.
        Planta.Medir(RutaVCR, DatosVCD, Onda, "0.8 2.5 12 0.3", "0.1 0.25 1.5 0.05")
    End Sub
#End Region

    <Fact>
    Public Sub Colector_RecibeLasRutasYDevuelveLoMedidoConSusEventos()
        Conectar()
        ' Lista also clears the log, so the download events below are checked on their own.
        Assert.Equal({"conectado"}, Lista())

        CargarListas()
        Ejecutar(Function() VCKService.DLInit(), DLFin)
        Assert.Equal(VCKService.DLResult.OK, VCKService.DLResultado())
        Dim DL As List(Of String) = Lista()
        ' Only the last two events are fixed; how many progress steps come before them is not
        ' asserted.
        Assert.Equal("dl 100", DL(DL.Count - 2))
        Assert.Equal("dl fin", DL(DL.Count - 1))

        ' What the collector holds outlives the lists: they are emptied before the upload.
        Medir("VibraCHECK.VCR", "VibraCHECK.VCD")
        ' Only the points are cleared, yet after the upload all four lists hold the collector's
        ' route, machine, points and analysis. The upload refills them.
        VCKService.Puntos.Clear()
        Ejecutar(Function() VCKService.ULInit(Db), ULFin)

        Assert.Equal(VCKService.ULResult.SinError, VCKService.ULResultado())
        ' Only analysis 0 is asked for, so only it gets "inicio" and "analisis"; "ul 75" falls
        ' between the two evaluations.
        Assert.Equal({"ul 50", "valores", "eval 0 False", "inicio 0", "analisis 0", "ul 75", "eval 1 False", "ul 100", "ul fin"}, Lista())
        Assert.Equal({"RUTA 1"}, VCKService.Rutas.Cast(Of VckRuta).Select(Function(R) R.Nombre))
        Assert.Equal({21}, VCKService.Maquinas.Cast(Of VckMaquina).Select(Function(M) M.Clave))
        Dim P As VckPunto = VCKService.Puntos(0)
        Assert.Equal(New Date(2024, 3, 5, 10, 20, 30), P.Fecha)
        Assert.Equal({0.8F, 2.5F, 12.0F, 0.3F}, {P.MedicionAceleracion, P.MedicionVelocidad, P.MedicionDesplazamiento, P.MedicionEnvolvente})
        Assert.False(VCKService.Puntos(1).MedicionRealizada)
        Dim A As VckAnalisis = VCKService.Analisis(0)
        Assert.Equal(New Date(2024, 3, 5, 10, 21, 0), A.Fecha)
        Assert.Equal(1480S, A.Rpm)
        Assert.Equal(VckAnalisis.EVariable.Velocidad, A.Variable)
        Assert.Equal({0.1F, 0.25F, 1.5F, 0.05F}, Valores(0))
        ' One point not measured (2H), no spectrum missing, and one waveform not measured: the
        ' analysis that ULEval turned down.
        Assert.Equal({1, 0, 1}, {VCKService.ULPntNoMedidos(), VCKService.ULEspNoMedidos(), VCKService.ULFdoNoMedidas()})

        ' The same data into another database is refused, and nothing is handed on.
        Ejecutar(Function() VCKService.ULInit(Db + 1), ULFin)
        Assert.Equal(VCKService.ULResult.ErrorIdentificador, VCKService.ULResultado())
        ' A refused identifier still raises the finish event, with no progress events, and leaves
        ' the point list empty.
        Assert.Equal({"ul fin"}, Lista())
        Assert.Equal(0, VCKService.Puntos.Count)

        Desconectar()
        Assert.Equal({"desconectado"}, Lista())
    End Sub

    <Fact>
    Public Sub Archivos_RutaEscritaYDatosLeidosConAnalisisErroneo()
        CargarListas()
        ' This test never connects; writing a route file works without the collector.
        Ejecutar(Function() VCKService.DLToFileInit(Path.Combine(Carpeta, "ruta.VCR")), DLFin)
        Assert.Equal(VCKService.DLResult.OK, VCKService.DLResultado())
        Dim Ruta() As String = File.ReadAllLines(Path.Combine(Carpeta, "ruta.VCR"))
        Assert.Equal("VCKRUTAS 1", Ruta(0))
        ' After the header, one record per line: route, machine, two points and two analyses, in
        ' the order CargarListas added them.
        Assert.Equal("RMPPAA", String.Concat(Ruta.Skip(1).Select(Function(L) L(0))))

        ' The waveform comes with two values where three were asked: an analysis in error.
        Medir(Path.Combine(Carpeta, "ruta.VCR"), Path.Combine(Carpeta, "datos.VCD"), "1 2")
        ' Discards the download events before the upload.
        Lista()
        Ejecutar(Function() VCKService.ULInitFromFile(Path.Combine(Carpeta, "datos.VCD"), Db), ULFin)
        Assert.Equal(VCKService.ULResult.SinError, VCKService.ULResultado())
        ' Matches the first test's sequence except "eval 1 True": the short waveform is reported
        ' in error and ULEval declines it.
        Assert.Equal({"ul 50", "valores", "eval 0 False", "inicio 0", "analisis 0", "ul 75", "eval 1 True", "ul 100", "ul fin"}, Lista())
        Assert.Equal(2.5F, VCKService.Puntos(0).MedicionVelocidad)
        ' Unlike the first test, the waveform in error is not counted among waveforms not
        ' measured.
        Assert.Equal({1, 0, 0}, {VCKService.ULPntNoMedidos(), VCKService.ULEspNoMedidos(), VCKService.ULFdoNoMedidas()})
    End Sub

    <Fact>
    Public Sub Archivos_LoQueNoEsUnArchivoDeDatosSeRechaza()
        CargarListas()
        Ejecutar(Function() VCKService.DLToFileInit(Path.Combine(Carpeta, "ruta.VCR")), DLFin)
        ' A data header followed by a point record with a single non-numeric field.
        File.WriteAllText(Path.Combine(Carpeta, "texto.VCD"), "VCKDATOS 1" & vbCrLf & "P" & vbTab & "x" & vbCrLf)

        ' A route file given as data, a data file with a bad record, and a missing file. The first
        ' two are invalid; only the missing one is a read error.
        For Each Caso As KeyValuePair(Of String, VCKService.ULResult) In New Dictionary(Of String, VCKService.ULResult) From {
                {"ruta.VCR", VCKService.ULResult.ErrorArchivoInvalido},
                {"texto.VCD", VCKService.ULResult.ErrorArchivoInvalido},
                {"falta.VCD", VCKService.ULResult.ErrorAlLeerArchivo}}
            ' Cleared each round so each case shows only its own "ul fin".
            Lista()
            Ejecutar(Function() VCKService.ULInitFromFile(Path.Combine(Carpeta, Caso.Key), Db), ULFin)
            Assert.Equal(Caso.Value, VCKService.ULResultado())
            Assert.Equal({"ul fin"}, Lista())
        Next

        ' A route file that cannot be written.
        Ejecutar(Function() VCKService.DLToFileInit(Path.Combine(Carpeta, "no", "ruta.VCR")), DLFin)
        Assert.Equal(VCKService.DLResult.Error_InvalidFile, VCKService.DLResultado())
    End Sub

    <Fact>
    Public Sub Cancelar_CargaYDescargaTerminanSinCompletar()
        Conectar()
        CargarListas()
        CancelarEn = "dl"
        Ejecutar(Function() VCKService.DLInit(), DLFin)
        Assert.Equal(VCKService.DLResult.Cancel, VCKService.DLResultado())
        ' A cancelled download writes no route file to the current directory.
        Assert.False(File.Exists("VibraCHECK.VCR"))

        CancelarEn = ""
        ' A full download writes the route file that Medir needs for the upload below.
        Ejecutar(Function() VCKService.DLInit(), DLFin)
        Medir("VibraCHECK.VCR", "VibraCHECK.VCD")
        CancelarEn = "ul"
        Lista()
        Ejecutar(Function() VCKService.ULInit(Db), ULFin)
        Assert.Equal(VCKService.ULResult.Cancel, VCKService.ULResultado())
        Assert.Equal({"ul 50", "valores", "ul fin"}, Lista())
    End Sub

    <Fact>
    Public Sub Capacidad_ElColectorNoRecibeMasDeLoQueAdmiteNiDesconectado()
        Conectar()
        CargarListas()
        ' Adds RutasMaxCant routes on top of CargarListas' one: one route more than the maximum.
        For i As Integer = 1 To VCKService.RutasMaxCant
            VCKService.Rutas.Add(New VckRuta With {.DataBase = Db, .Clave = 100 + i, .Nombre = "R" & i})
        Next
        Ejecutar(Function() VCKService.DLInit(), DLFin)
        Assert.Equal(VCKService.DLResult.Error_GeneralError, VCKService.DLResultado())

        ' The values of all analyses together, one past the limit (an analysis holds at most 65535).
        CargarListas()
        ' Starts from the limit minus the 7 values of CargarListas' analyses. Full 65535-value
        ' analyses are added while more than that remains, and the last takes the rest plus one.
        ' If DatosMaxCant were 1000000: Resto 999993, fifteen analyses of 65535 leave 16968, and
        ' Ultimo gets 16969, for a total of 1000001.
        Dim Resto As Integer = VCKService.DatosMaxCant - 7
        While Resto > 65535
            ' Only Cantidad is set; Tipo and Variable keep their defaults.
            VCKService.Analisis.Add(New VckAnalisis With {.Punto = 1, .Cantidad = 65535})
            Resto -= 65535
        End While
        Dim Ultimo As New VckAnalisis With {.Punto = 1, .Cantidad = Resto + 1}
        VCKService.Analisis.Add(Ultimo)
        Ejecutar(Function() VCKService.DLInit(), DLFin)
        Assert.Equal(VCKService.DLResult.Error_GeneralError, VCKService.DLResultado())
        Assert.False(File.Exists("VibraCHECK.VCR"))

        ' Exactly at the limit it goes through.
        Ultimo.Cantidad = Resto
        Ejecutar(Function() VCKService.DLInit(), DLFin)
        Assert.Equal(VCKService.DLResult.OK, VCKService.DLResultado())

        Desconectar()
        ' Disconnected, both jobs still raise their finish events, but end with an error result.
        Ejecutar(Function() VCKService.DLInit(), DLFin)
        Assert.Equal(VCKService.DLResult.Error_GeneralError, VCKService.DLResultado())
        Ejecutar(Function() VCKService.ULInit(Db), ULFin)
        Assert.Equal(VCKService.ULResult.ErrorInetrno, VCKService.ULResultado())
    End Sub

End Class
