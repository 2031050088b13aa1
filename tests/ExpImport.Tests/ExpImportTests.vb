Imports System.Threading
Imports Dalnolix.MainTraq.ExpImport

''' <summary>
''' Export and import of machines as 019's tree menus run them: MICarpeta_ExportarMaquinas and
''' MIMaquina_Exportar make an Exportacion, set Carpeta or Maquina and show it;
''' MICarpeta_ImportarMaquinas calls New Importacion().Importar(carpeta).
''' </summary>
<Collection("Planta")>
Public Class ExpImportTests
    ''' <summary>
    ''' The working folder is shared by the whole collection; each test opens its own databases in
    ''' it through P.Abrir and names its files with P.Archivo.
    ''' </summary>
    Private ReadOnly P As Planta
    ''' <summary>
    ''' Computed once for the class, so every test date, the date windows that Describir and the
    ''' asserts query, and the export and the import all use the same day.
    ''' </summary>
    Private Shared ReadOnly Hoy As Date = Today

    Public Sub New(P As Planta)
        Me.P = P
    End Sub

    <Fact>
    Public Sub ExportarUnaCarpetaEImportarlaEnOtraBase()
        ' Every record below is written to the Origen database; the import later runs against
        ' Destino, so the comparison crosses two databases.
        P.Abrir("Origen")
        Dim Norte = NuevaCarpeta("Planta norte")
        ' The data text holds a line break and non-ASCII letters, so the final comparison also
        ' checks that these survive the file unchanged.
        Dim Bomba = NuevaMaquina(Norte.IdCarpeta, "Bomba 1", "Sello mecánico" & vbCrLf & "Marca Ñandú")
        ' Describir records only the picture's size, so a 40×30 picture must come back as 40×30.
        Using Foto As New Bitmap(40, 30)
            Graphics.FromImage(Foto).Clear(Color.SteelBlue)
            MaquinaService.SetImagenDeMaquina(Bomba.IdMaquina, Foto)
        End Using
        Dim Vib = NuevoPunto(Bomba.IdMaquina, "1H", 1)
        ' Two analyses of different types fill most of the analysis fields, including a mask array
        ' that Valor renders as "[0,1,2,1250]".
        AnalisisService.InsertAnalisis(New Analisis With {.Punto = Vib.IdPunto, .Variable = Enu.Variable.Velocidad, .Tipo = Enu.TipoDeAnalisis.Espectro,
            .Cantidad = 401, .FrecuenciaMaxima = 1200, .Promedios = 4, .Bandas = 2, .Mascara = New Single() {0, 1, 2, 1250},
            .Referencia = Hoy.AddDays(-30), .CambioAlarma = 10, .CambioPeligro = 20})
        AnalisisService.InsertAnalisis(New Analisis With {.Punto = Vib.IdPunto, .Variable = Enu.Variable.Aceleracion, .Tipo = Enu.TipoDeAnalisis.FormaDeOnda,
            .Cantidad = 1024, .FrecuenciaMuestreo = 2560, .Promedios = 1, .Mascara = New Single() {0}})
        ' The second measurement shares its date with the spectrum and the waveform below.
        Medir(Vib.IdPunto, Hoy.AddDays(-10).AddHours(9))
        Medir(Vib.IdPunto, Hoy.AddDays(-3).AddHours(9))
        Espectro(Vib.IdPunto, Hoy.AddDays(-3).AddHours(9), "Golpe en el acople", {0.1F, 2.5F, 0.7F, 0.2F})
        FormaDeOnda(Vib.IdPunto, Hoy.AddDays(-3).AddHours(9), "Impacto", {-1.5F, 0, 1.5F, 0.25F})
        ' The current and temperature points are of other point types, so the export must keep
        ' each subtype and its own alarm fields.
        Dim Corr As New PuntoDeCorriente With {.Maquina = Bomba.IdMaquina, .Numero = 2, .Nombre = "2I", .CorrienteHigh = 20, .CorrienteHighHigh = 25, .Ruta = -1, .Secuencia = -1}
        PuntoService.InsertPunto(Corr)
        MedicionService.InsertMedicion(New Medicion With {.Punto = Corr.IdPunto, .Fecha = Hoy.AddDays(-2), .Corriente = 18})
        Dim Temp As New PuntoDeTemperatura With {.Maquina = Bomba.IdMaquina, .Numero = 3, .Nombre = "3T", .TemperaturaHigh = 70, .TemperaturaHighHigh = 90, .Ruta = -1, .Secuencia = -1}
        PuntoService.InsertPunto(Temp)
        DiagnosticoService.InsertDiagnostico(New Diagnostico With {.Maquina = Bomba.IdMaquina, .Fecha = Hoy.AddDays(-20), .Responsable = "J. Pérez",
            .Observacion = "Desbalanceo leve", .Tipo = Enu.DiagnosticoDeMaquina.Normal})
        DiagnosticoService.InsertDiagnostico(New Diagnostico With {.Maquina = Bomba.IdMaquina, .Fecha = Hoy.AddDays(-2), .Responsable = "J. Pérez",
            .Observacion = "Cambiar rodamiento", .ObservacionCumplida = True, .Tipo = Enu.DiagnosticoDeMaquina.Observada, .Falla = "Rodamiento", .Prioridad = Enu.Prioridad.Alta})
        MantenimientoService.InsertMantenimiento(New Mantenimiento With {.Maquina = Bomba.IdMaquina, .Fecha = Hoy.AddDays(-1), .Titulo = "Cambio de rodamiento", .Descripcion = "Lado acople, 6310 C3"})
        FrecuenciaService.InsertFrecuencia(New Frecuencia With {.Maquina = Bomba.IdMaquina, .Nombre = "BPFO", .RpmDependiente = True, .Orden = 3.58F})
        FrecuenciaService.InsertFrecuencia(New Frecuencia With {.Maquina = Bomba.IdMaquina, .Nombre = "Red", .Constante = 50})
        ' A second machine with no data text: Valor writes its Datos as "-", and the import must
        ' keep it as null.
        Dim Ventilador = NuevaMaquina(Norte.IdCarpeta, "Ventilador", Nothing)
        Medir(NuevoPunto(Ventilador.IdMaquina, "1V", 1).IdPunto, Hoy.AddDays(-5))
        ' Taken before the export, with ids left out, so it can be compared line by line with what
        ' the other database gets.
        Dim Antes As List(Of String) = Describir(Norte.IdCarpeta)
        Dim Archivo As String = P.Archivo("planta.mtq")

        ' Both variables are assigned inside the lambdas below, which is how the test reads the
        ' dialog and its final text back.
        Dim Final As String = Nothing
        Dim Expor As Exportacion = Nothing
        ' Steps in order: press Save as, pick the file, then accept the progress window once the
        ' export thread has ended. The thread is found through a Func because Expor is still
        ' Nothing until Correr runs the function that creates it.
        Dim Resultado = New Pantalla(Clic("B_GuardarComo"), ElegirArchivo(Archivo),
            AlTerminar(Function() Parte(Of Thread)(Expor, "TExportar"), "B_Aceptar", Sub(T) Final = T)) _
            .Correr(Function()
                        Expor = New Exportacion(Norte.Nombre)
                        Expor.Carpeta = Norte.IdCarpeta
                        Return Expor.ShowDialog()
                    End Function)
        ' The dialog closes with OK only after the progress window is accepted; Final holds the
        ' text it showed.
        Assert.Equal(DialogResult.OK, Resultado)
        Assert.Equal(MsgService.GetMsg("ExportacionExitosa"), Final)

        ' From here on the services work on the Destino database, so the folder's id is new and
        ' may differ from the one in Origen.
        P.Abrir("Destino")
        Dim Recibidas = NuevaCarpeta("Recibidas")
        Assert.True(Importar(Recibidas.IdCarpeta, Archivo, Final))
        Assert.Equal(MsgService.GetMsg("ImportacionExitosa"), Final)
        ' Equal lists mean every record and field came across. Ids and parent keys are left out of
        ' both lists because each database assigns its own.
        Assert.Equal(Antes, Describir(Recibidas.IdCarpeta))
    End Sub

    ''' <summary>
    ''' The other database holds the machine, one of its measurements and its first spectrum, and
    ''' its point is in a route. The import asks before it writes over the machine, skips the
    ''' spectrum it holds (its comment has a letter of two bytes) and goes on reading what follows
    ''' it, lists the measurement it can't insert, and leaves the point in its route.
    ''' </summary>
    <Fact>
    Public Sub ExportarUnaMaquinaEImportarlaDondeYaEsta()
        ' Two distinct dates. Only the first one also exists in the destination, which is what
        ' makes that measurement and that spectrum clash.
        Dim Primero As Date = Hoy.AddDays(-6).AddHours(8)
        Dim Segundo As Date = Hoy.AddDays(-4).AddHours(8)
        P.Abrir("Origen")
        Dim Taller = NuevaCarpeta("Taller")
        Dim Compresor = NuevaMaquina(Taller.IdCarpeta, "Compresor", "Tornillo")
        Dim Vib = NuevoPunto(Compresor.IdMaquina, "1H", 1)
        Medir(Vib.IdPunto, Primero)
        Medir(Vib.IdPunto, Segundo)
        ' Its comment's accented letter is the two-byte letter the summary speaks of.
        Espectro(Vib.IdPunto, Primero, "Vibración alta en el acople", {1, 2, 3})
        Espectro(Vib.IdPunto, Segundo, "Después de alinear", {4, 5, 6})
        FormaDeOnda(Vib.IdPunto, Segundo, Nothing, {7, 8})
        DiagnosticoService.InsertDiagnostico(New Diagnostico With {.Maquina = Compresor.IdMaquina, .Fecha = Segundo, .Responsable = "A. Gómez", .Observacion = "Alinear", .Tipo = Enu.DiagnosticoDeMaquina.Observada})
        Dim Archivo As String = P.Archivo("compresor.mtq")
        Dim Final As String = Nothing
        Assert.Equal(DialogResult.OK, ExportarMaquina(Compresor, Archivo))

        P.Abrir("Destino")
        ' Same folder name and same machine name as in the file, but with no data text, so a Datos
        ' of "Tornillo" afterwards proves the machine was written over.
        Dim Local = NuevaCarpeta("Taller")
        Dim Existente = NuevaMaquina(Local.IdCarpeta, "Compresor", Nothing)
        ' Named "Punto 1" with number 1, the same number as the exported "1H": the import matches
        ' it and renames it, as the asserts show.
        Dim Punto = NuevoPunto(Existente.IdMaquina, "Punto 1", 1)
        Dim Ronda As New Ruta With {.Carpeta = Local.IdCarpeta, .Nombre = "Ronda", .Periodo = 7}
        RutaService.InsertRuta(Ronda)
        ' Puts the point in a route at position 1; the import must not take the point out of it.
        PuntoService.UpdateRutaDelPunto(Punto.IdPunto, Ronda.IdRuta, 1)
        ' These two records carry the file's first date, so the import meets a measurement and a
        ' spectrum that already exist.
        Medir(Punto.IdPunto, Primero)
        Espectro(Punto.IdPunto, Primero, "Local", {9, 9, 9})

        Dim Detalle As String = Nothing
        Dim Impor As New Importacion
        ' Steps: pick the file, answer Yes to the overwrite question, open the error detail when
        ' the thread ends, copy the detail text and close it, then accept.
        Dim Vista As New Pantalla(ElegirArchivo(Archivo), Responder(DialogResult.Yes),
            AlTerminar(Function() Parte(Of Thread)(Impor, "Hilo"), "B_Detalle", Sub(T) Final = T),
            Hacer(Sub(F)
                      Detalle = Parte(Of RichTextBox)(F, "RBT").Text
                      Parte(Of Button)(F, "B_Cerrar").PerformClick()
                  End Sub),
            Clic("B_Aceptar"))
        ' Importar returns True even though part of the data failed; the failures show only in
        ' Final and the detail.
        Assert.True(Vista.Correr(Function() Impor.Importar(Local.IdCarpeta)))

        ' Single: exactly one message box was shown, the overwrite question.
        Assert.Equal(MsgService.GetMsg("MaquinaExistentePregContinuar", vbNewLine), Vista.Mensajes.Single())
        Assert.Equal(MsgService.GetMsg("ErrorImportacionVerDetalle"), Final)
        ' The detail names the clash as machine and point name joined by a dash, with the short
        ' date of the failed measurement.
        Assert.Contains(MsgService.GetMsg("ErrorImportarMedicion", "Compresor-1H", Primero.ToShortDateString()), Detalle)
        Dim Maquina As Maquina = MaquinaService.GetMaquinasDeCarpeta(Local.IdCarpeta).Cast(Of Maquina).Single()
        Assert.Equal("Tornillo", Maquina.Datos)
        Dim Importado As Punto = PuntoService.GetPuntosDeMaquina(Maquina.IdMaquina).Cast(Of Punto).Single()
        Assert.Equal("1H", Importado.Nombre)
        ' Renamed to "1H", yet it keeps the route the destination gave it.
        Assert.Equal(Ronda.IdRuta, Importado.Ruta)
        ' Ordered by date: the existing "Local" spectrum at Primero, then the imported one at
        ' Segundo.
        Dim Esps = EspectroService.GetEspectros(Importado.IdPunto, Hoy.AddYears(-1), Hoy.AddDays(1)).Cast(Of Espectro).OrderBy(Function(E) E.Fecha).ToList()
        Assert.Equal({"Local", "Después de alinear"}, Esps.Select(Function(E) EspectroService.GetEspectroMemo(E, Nothing).Comentarios))
        ' The kept spectrum still has its own lines, not {1, 2, 3} from the file.
        Assert.Equal(New Single() {9, 9, 9}, EspectroService.GetEspectroMemo(Esps(0), Nothing).Lineas)
        Assert.Equal(New Single() {7, 8}, FormaDeOndaService.GetFormaDeOndaMemo(FormaDeOndaService.GetFormasDeOndas(Importado.IdPunto, Hoy.AddYears(-1), Hoy.AddDays(1)).Cast(Of FormaDeOnda).Single(), Nothing).Muestras)
        ' Two measurements: the local one at Primero and the imported one at Segundo; the file's
        ' Primero measurement was rejected.
        Assert.Equal(2, MedicionService.GetMediciones(Importado.IdPunto, Hoy.AddYears(-1), Hoy.AddDays(1)).Count)
        Assert.Equal("Alinear", DiagnosticoService.GetDiagnosticosDeMaquina(Maquina.IdMaquina).Cast(Of Diagnostico).Single().Observacion)
    End Sub

    ''' <summary>
    ''' A file whose spectrum layout holds an object of another serializable type (a date) where
    ''' the export wrote the analyzer's text: the import refuses it and says so.
    ''' </summary>
    <Fact>
    Public Sub UnLayoutDeOtroTipoSeRechaza()
        P.Abrir("Origen")
        Dim Sala = NuevaCarpeta("Calderas")
        Dim Caldera = NuevaMaquina(Sala.IdCarpeta, "Caldera", Nothing)
        Espectro(NuevoPunto(Caldera.IdMaquina, "1H", 1).IdPunto, Hoy.AddDays(-1).AddHours(8), "Revisión", {1, 2, 3})
        Dim Archivo As String = P.Archivo("caldera.mtq")
        Assert.Equal(DialogResult.OK, ExportarMaquina(Caldera, Archivo))
        ' Latin-1 maps each byte to one character and back, so text replacement edits the bytes
        ' without changing any others.
        Dim Contenido As String = Latin1.GetString(File.ReadAllBytes(Archivo))
        ' Checks that the export wrote the layout exactly in this form before the test swaps it.
        Assert.Contains(LayoutEscrito("Cursor=2;Escala=Log"), Contenido)
        ' The replacement carries its own length prefix, so the file stays well formed and only
        ' the layout's type changes, here to a Date.
        File.WriteAllBytes(Archivo, Latin1.GetBytes(Contenido.Replace(LayoutEscrito("Cursor=2;Escala=Log"), LayoutEscrito(Hoy))))

        P.Abrir("Destino")
        Dim Recibidas = NuevaCarpeta("Recibidas")
        Dim Final As String = Nothing
        ' The file is still read as an export, hence True; only the spectrum's layout is refused,
        ' which the text reports.
        Assert.True(Importar(Recibidas.IdCarpeta, Archivo, Final))
        Assert.Equal(MsgService.GetMsg("ErrorImportacionVerDetalle"), Final)
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoEsUnaExportacionSeRechaza()
        P.Abrir("Destino")
        Dim Carpeta = NuevaCarpeta("Archivo ajeno")
        Dim Archivo As String = P.Archivo("notas.mtq")
        ' Plain text with no export structure: Importar must refuse it before writing anything.
        File.WriteAllText(Archivo, "Lista de máquinas de la planta norte, revisada en marzo")
        Dim Final As String = Nothing
        ' False, and no machine is created in the folder.
        Assert.False(Importar(Carpeta.IdCarpeta, Archivo, Final))
        Assert.Equal(MsgService.GetMsg("ArchivoIncorrecto"), Final)
        Assert.Empty(MaquinaService.GetMaquinasDeCarpeta(Carpeta.IdCarpeta))
    End Sub

    ''' <summary>A checked kind of data whose range ends before it starts: the dialog says so and stays open.</summary>
    <Fact>
    Public Sub LasFechasDeUnDatoElegidoSeVerifican()
        P.Abrir("Origen")
        Dim Vista As New Pantalla(
            Hacer(Sub(F)
                      ' Set two months back, the spectra's "until" date lies before their "from"
                      ' date.
                      Parte(Of DateTimePicker)(F, "DTP_Espectros_Hasta").Value = Hoy.AddMonths(-2)
                      ' With the waveforms unchecked, their equally wrong range must not be
                      ' checked, so the message below lists only the spectra.
                      Parte(Of CheckBox)(F, "CB_FdO").Checked = False
                      Parte(Of DateTimePicker)(F, "DTP_FDO_Hasta").Value = Hoy.AddMonths(-2)
                      Parte(Of Button)(F, "B_GuardarComo").PerformClick()
                  End Sub),
            Responder(DialogResult.OK),
            Clic("B_Cancelar"))
        Assert.Equal(DialogResult.Cancel, Vista.Correr(Function() New Exportacion("Bomba 1") With {.Maquina = 1}.ShowDialog()))
        ' The general message and the spectra-specific one, joined by a line break, in one box.
        Assert.Equal(MsgService.GetMsg("ErrorConfiguarFechas") & vbCrLf & MsgService.GetMsg("FechaHastaPosteriorADesdeEnEsp"), Vista.Mensajes.Single())
    End Sub

    ''' <summary>Exports one machine to a file as MIMaquina_Exportar does, and accepts the progress window.</summary>
    Private Function ExportarMaquina(M As Maquina, Archivo As String) As DialogResult
        ' Assigned inside Correr's function; the thread lookup reads it only later, once the
        ' progress window is open.
        Dim Expor As Exportacion = Nothing
        Return New Pantalla(Clic("B_GuardarComo"), ElegirArchivo(Archivo),
            AlTerminar(Function() Parte(Of Thread)(Expor, "TExportar"), "B_Aceptar", Sub(T) Return)) _
            .Correr(Function()
                        Expor = New Exportacion(M.Nombre)
                        Expor.Maquina = M.IdMaquina
                        Return Expor.ShowDialog()
                    End Function)
    End Function

    ''' <summary>Imports a file into a folder as MICarpeta_ImportarMaquinas does, and accepts the progress window.</summary>
    Private Function Importar(Carpeta As Integer, Archivo As String, ByRef Final As String) As Boolean
        Dim Impor As New Importacion
        ' Texto is local because a lambda can't capture a ByRef parameter such as Final; it is
        ' copied out after Correr returns.
        Dim Texto As String = Nothing
        Dim Ok = New Pantalla(ElegirArchivo(Archivo),
            AlTerminar(Function() Parte(Of Thread)(Impor, "Hilo"), "B_Aceptar", Sub(T) Texto = T)) _
            .Correr(Function() Impor.Importar(Carpeta))
        ' Stays Nothing if the progress window never reached its end state.
        Final = Texto
        Return Ok
    End Function

    ''' <summary>
    ''' Code page 28591 is ISO-8859-1, the one-byte-per-character encoding the layout comparison
    ''' needs.
    ''' </summary>
    Private Shared ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

    ''' <summary>A layout as the export writes it, its length and then the formatter's bytes, one character a byte.</summary>
    Private Shared Function LayoutEscrito(Layout As Object) As String
        ' BinaryFormatter writes the object with its type, so a string and a Date give different
        ' bytes for the same slot.
        Dim MS As New MemoryStream
        Dim BF As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        BF.Serialize(MS, Layout)
        ' The four-byte length from BitConverter comes first, then the bytes: a 100-byte payload
        ' gives a 104-character string.
        Return Latin1.GetString(BitConverter.GetBytes(CInt(MS.Length)).Concat(MS.ToArray()).ToArray())
    End Function

    Private Shared Function NuevaMaquina(Carpeta As Integer, Nombre As String, Datos As String) As Maquina
        ' Most machine fields get a non-default value, so a field the export drops changes
        ' Describir's output.
        Dim M As New Maquina With {.Carpeta = Carpeta, .Nombre = Nombre, .Descripcion = "Sala de bombas", .Datos = Datos,
            .RpmVariable = True, .Rpm = 1480, .RpmMinima = 900, .RpmMaxima = 1800, .Potencia = 75, .Estado = Enu.Estado.Alarma,
            .Fundacion = Enu.Fundacion.Flexible, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    Private Shared Function NuevoPunto(Maquina As Integer, Nombre As String, Numero As Integer) As PuntoDeVibracion
        ' The same holds for the vibration point: nearly every field is set, including a
        ' coordinate and a date 60 days back.
        Dim V As New PuntoDeVibracion With {.Maquina = Maquina, .Numero = Numero, .Nombre = Nombre, .Rodamiento = "6310", .Eje = 1,
            .Direccion = Enu.Direccion.Horizontal, .Apoyo = Enu.Apoyo.Rodamiento, .Lubricacion = Enu.Lubricacion.Grasa, .Ubicacion = Enu.Ubicacion.Motor,
            .Velocidad = True, .Aceleracion = True, .VelocidadHigh = 5, .VelocidadHighHigh = 10, .AceleracionHigh = 2, .AceleracionHighHigh = 4,
            .Rpm = 1480, .RpmMinima = -1, .RpmMaxima = -1, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 2, .TiempoObservacion = 1,
            .Ruta = -1, .Secuencia = -1, .Coordenada = New PointF(30, 20), .Fecha = Hoy.AddDays(-60)}
        ' The sensor is set through its method after initialization, not as a property in the
        ' initializer.
        V.SetSensor(Enu.Sensor.Aceleracion)
        PuntoService.InsertPunto(V)
        Return V
    End Function

    Private Shared Sub Medir(Punto As Integer, Cuando As Date)
        ' Each measurement of these tests has the same values; only the point and the date differ.
        MedicionService.InsertMedicion(New Medicion With {.Punto = Punto, .Fecha = Cuando, .Rpm = 1480, .Velocidad = 3.5F, .Aceleracion = 1.25F, .Envolvente = 0.5F, .Estado = Enu.Estado.Normal})
    End Sub

    Private Shared Sub Espectro(Punto As Integer, Cuando As Date, Comentario As String, Lineas As Single())
        ' The line count comes from the array: {1, 2, 3} gives 3. It is a Short, so an array
        ' longer than 32767 would overflow.
        Dim E As New Espectro With {.Punto = Punto, .Fecha = Cuando, .Variable = Enu.Variable.Velocidad, .CantidadLineas = CShort(Lineas.Length),
            .FrecuenciaMaxima = 1200, .Rpm = 1480, .Estado = Enu.Estado.Normal}
        ' Each InsertEspectro overload adds one part to the same spectrum: first its lines, then
        ' its comment, then its layout.
        EspectroService.InsertEspectro(E, Lineas)
        EspectroService.InsertEspectro(E, Comentario)
        ' The layout the spectral analyzer keeps (018 FormAnlEspectral: its tool configuration, as text).
        EspectroService.InsertLayout(E, "Cursor=2;Escala=Log")
    End Sub

    Private Shared Sub FormaDeOnda(Punto As Integer, Cuando As Date, Comentario As String, Muestras As Single())
        Dim F As New FormaDeOnda With {.Punto = Punto, .Fecha = Cuando, .Variable = Enu.Variable.Aceleracion, .CantidadMuestras = Muestras.Length,
            .FrecuenciaMuestreo = 2560, .Rpm = 1480}
        FormaDeOndaService.InsertFormaDeOnda(F, Muestras)
        ' A waveform gets a comment only when one is given; the second test passes Nothing.
        If Comentario IsNot Nothing Then FormaDeOndaService.InsertFormaDeOnda(F, Comentario)
    End Sub

    ''' <summary>
    ''' Everything a folder's machines hold, as the services read it, one line per record, without
    ''' the ids that each database gives: machine, picture size, points with their analyses,
    ''' measurements, spectra and waveforms (with comments, layout and values), then diagnoses,
    ''' maintenance and frequencies.
    ''' </summary>
    Private Shared Function Describir(Carpeta As Integer) As List(Of String)
        ' The window reaches from one year back to tomorrow, so every date these tests use falls
        ' inside it. Records outside it would not be listed.
        Dim Desde As Date = Hoy.AddYears(-1), Hasta As Date = Hoy.AddDays(1)
        Dim L As New List(Of String)
        For Each M As Maquina In MaquinaService.GetMaquinasDeCarpeta(Carpeta)
            ' The machine's id and its folder are left out, since both differ between the two
            ' databases.
            L.Add(Campos(M, "IdMaquina", "Carpeta"))
            Dim Foto As Image = MaquinaService.GetImagenDeMaquina(M.IdMaquina)
            ' Only "no" or the size is recorded; the pixels are not compared.
            L.Add("Imagen " & If(Foto Is Nothing, "no", Foto.Size.ToString()))
            For Each Pt As Punto In PuntoService.GetPuntosDeMaquina(M.IdMaquina)
                L.Add(Campos(Pt, "IdPunto", "Maquina"))
                For Each A As Analisis In AnalisisService.GetAnalisisDePunto(Pt.IdPunto)
                    L.Add(Campos(A, "Punto"))
                Next
                For Each Md As Medicion In MedicionService.GetMediciones(Pt.IdPunto, Desde, Hasta)
                    L.Add(Campos(Md, "Punto"))
                Next
                For Each E As Espectro In EspectroService.GetEspectros(Pt.IdPunto, Desde, Hasta)
                    ' The spectrum and its stored parts share one line, so a lost comment, layout
                    ' or line array shows on that spectrum's line.
                    L.Add(Campos(E, "Punto") & " | " & Campos(EspectroService.GetEspectroMemo(E, Nothing)))
                Next
                For Each F As FormaDeOnda In FormaDeOndaService.GetFormasDeOndas(Pt.IdPunto, Desde, Hasta)
                    L.Add(Campos(F, "Punto") & " | " & Campos(FormaDeOndaService.GetFormaDeOndaMemo(F, Nothing)))
                Next
            Next
            For Each D As Diagnostico In DiagnosticoService.GetDiagnosticosDeMaquina(M.IdMaquina)
                L.Add(Campos(D, "IdDiagnostico", "Maquina"))
            Next
            For Each Mt As Mantenimiento In MantenimientoService.GetMantenimientosDeMaquina(M.IdMaquina)
                L.Add(Campos(Mt, "IdMantenimiento", "Maquina"))
            Next
            For Each F As Frecuencia In FrecuenciaService.GetFrecuencias(M.IdMaquina)
                L.Add(Campos(F, "IdFrecuencia", "Maquina"))
            Next
        Next
        Return L
    End Function

    Private Shared Function Campos(Objeto As Object, ParamArray Sin() As String) As String
        ' Properties are sorted by name, so the text does not depend on reflection order. A
        ' Frecuencia, for example, gives "Frecuencia " and then "Name=value" pairs joined by "; "
        ' in alphabetical order.
        Return Objeto.GetType().Name & " " & String.Join("; ", Objeto.GetType().GetProperties() _
            .Where(Function(Pr) Not Sin.Contains(Pr.Name)).OrderBy(Function(Pr) Pr.Name) _
            .Select(Function(Pr) Pr.Name & "=" & Valor(Pr.GetValue(Objeto))))
    End Function

    Private Shared Function Valor(V As Object) As String
        ' Null shows as "-", so a missing value and an empty string stay distinct.
        If V Is Nothing Then Return "-"
        ' Arrays are listed element by element, since their own ToString gives only the type name.
        If TypeOf V Is Array Then Return "[" & String.Join(",", CType(V, Array).Cast(Of Object)) & "]"
        ' Dates use the sortable "s" form (yyyy-MM-ddTHH:mm:ss), so the hours count in the
        ' comparison and the current culture has no effect.
        If TypeOf V Is Date Then Return CDate(V).ToString("s")
        Return V.ToString()
    End Function

End Class
