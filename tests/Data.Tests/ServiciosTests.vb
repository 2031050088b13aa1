Imports Mono.Data.Sqlite

''' <summary>
''' The services are called as shared members and work on whichever database is selected, so these
''' tests share one selected Planta; a test that selects another database or changes a shared switch
''' must put it back before it ends.
''' </summary>
<Collection("BaseDeDatos")>
Public Class ServiciosTests

    ''' <summary>
    ''' The fixture xUnit passes in; only its Carpeta (the working folder) and Planta (the database
    ''' to reselect) are used here.
    ''' </summary>
    Private ReadOnly Base As BaseDeDatosTemporal

    Public Sub New(ByVal Base As BaseDeDatosTemporal)
        Me.Base = Base
    End Sub

    <Fact>
    Public Sub BaseDeDatos_SeCreaListaAbreYCierraConSuVersion()
        ' Creating a name that already exists returns Nothing, as the next check asserts; the Try
        ' makes sure Planta is selected again whatever assertion fails inside.
        Dim Otra As DataBaseService.DataBase = DataBaseService.CreateDataBase("Otra")
        Try
            Assert.NotNull(Otra)
            Assert.Null(DataBaseService.CreateDataBase("Otra"))
            Dim Nombres As New List(Of String)
            For Each DB As DataBaseService.DataBase In DataBaseService.GetDataBase()
                Nombres.Add(DB.Nombre)
            Next
            Assert.Contains("Planta", Nombres)
            Assert.Contains("Otra", Nombres)

            ' Opening also selects the database, so GetDataBaseSeleccionada returns the very same
            ' object and the version and number queries read from it.
            Assert.True(DataBaseService.OpenDataBase(Otra))
            Assert.Same(Otra, DataBaseService.GetDataBaseSeleccionada())
            Assert.Equal(2, DataBaseService.GetDataBaseVersion())
            ' A new database gets its own number in place of the template's 1, and keeps it.
            Dim Numero As Integer = DataBaseService.GetDataBaseNumero()
            Assert.True(Numero > 1)
            ' After closing, nothing is selected and the version reads 0, so the services have no
            ' database until OpenDataBase is called again.
            DataBaseService.CloseActualDataBase()
            Assert.Null(DataBaseService.GetDataBaseSeleccionada())
            Assert.Equal(0, DataBaseService.GetDataBaseVersion())

            ' An old database reports its own version, which the program then refuses.
            Using C As New SqliteConnection("Data Source=" & Path.Combine(Base.Carpeta, "Otra", "MAINTraq.mdb"))
                ' The file is opened directly with Mono.Data.Sqlite, going around the services, so
                ' the version can be rewritten to 1; the path shows that the database named Otra
                ' lives in its own folder under Carpeta.
                C.Open()
                Using Cmd As SqliteCommand = C.CreateCommand()
                    Cmd.CommandText = "UPDATE [DataBase] SET Version=1"
                    Cmd.ExecuteNonQuery()
                End Using
            End Using
            ' Opening a version-1 database still returns True; the test expects version 1 to be
            ' reported and the Numero read before the change to be unchanged.
            Assert.True(DataBaseService.OpenDataBase(Otra))
            Assert.Equal(1, DataBaseService.GetDataBaseVersion())
            Assert.Equal(Numero, DataBaseService.GetDataBaseNumero())
        Finally
            ' Closing Otra and reopening Planta matters because every later test calls the
            ' services without selecting a database; without these two calls they would run
            ' against Otra or against nothing.
            DataBaseService.CloseActualDataBase()
            DataBaseService.OpenDataBase(Base.Planta)
        End Try
        ' Deletion runs only once Otra is closed and Planta is selected again.
        Assert.True(DataBaseService.DeleteDataBase(Otra))
    End Sub

    <Fact>
    Public Sub Carpetas_ArbolFiltradoRenombrarMoverYBorrarConSuContenido()
        Dim A As Carpeta = NuevaCarpeta("Area A")
        Dim B As Carpeta = NuevaCarpeta("Area B")
        Dim A1 As Carpeta = NuevaCarpeta("Sector", A.IdCarpeta)
        Dim M As Maquina = BaseDeDatosTemporal.NuevaMaquina(A1.IdCarpeta, "Compresor")
        Try
            ' CarpetasHabilitadas is a shared filter: an empty list hides every root, a list of
            ' ids shows only those folders, and Nothing lifts the filter, which every other test
            ' relies on, hence the Finally.
            CarpetaService.CarpetasHabilitadas = New ArrayList
            Assert.Empty(CarpetaService.GetRaiz())
            CarpetaService.CarpetasHabilitadas = New ArrayList From {A.IdCarpeta}
            Assert.Equal({"Area A"}, NombresDe(CarpetaService.GetCarpetasLivianasRaices()))
        Finally
            CarpetaService.CarpetasHabilitadas = Nothing
        End Try
        ' With the filter lifted, Planta's roots also hold folders made by other tests, so A and B
        ' are found by id rather than by position in the list.
        Dim Raices As IList = CarpetaService.GetCarpetasLivianasRaices()
        Dim RaizA As CarpetaLiviana = Raices.Cast(Of CarpetaLiviana).First(Function(C) C.Carpeta = A.IdCarpeta)
        Dim RaizB As CarpetaLiviana = Raices.Cast(Of CarpetaLiviana).First(Function(C) C.Carpeta = B.IdCarpeta)
        ' TieneHijos reflects child folders: A holds Sector, while B has nothing until Sector is
        ' moved into it below.
        Assert.True(RaizA.TieneHijos)
        Assert.False(RaizB.TieneHijos)

        ' Two update forms are used: by id with a new name, and with a whole Carpeta whose changed
        ' Padre moves it, after which A has no children and B has one.
        CarpetaService.UpdateCarpeta(A1.IdCarpeta, "Sector norte")
        Assert.Equal("Sector norte", CarpetaService.GetCarpeta(A1.IdCarpeta).Nombre)
        Dim Movida As Carpeta = CarpetaService.GetCarpeta(A1.IdCarpeta)
        Movida.Padre = B.IdCarpeta
        CarpetaService.UpdateCarpeta(Movida)
        Assert.Empty(CarpetaService.GetCarpetas(A.IdCarpeta))
        Assert.Equal({"Sector norte"}, NombresDe(CarpetaService.GetCarpetas(B.IdCarpeta)))

        ' Deleting B, which now holds the moved Sector and its machine Compresor, removes all of
        ' them, while the sibling root A is kept.
        CarpetaService.DeleteCarpeta(B.IdCarpeta)
        Assert.Null(CarpetaService.GetCarpeta(A1.IdCarpeta))
        Assert.Null(MaquinaService.GetMaquina(M.IdMaquina))
        Assert.NotNull(CarpetaService.GetCarpeta(A.IdCarpeta))
    End Sub

    <Fact>
    Public Sub Carpetas_AlBorrarSeBorranLosArchivosDeTodasSusSubcarpetas()
        ' Three nested folders, each with a machine holding a spectrum and a waveform of a day
        ' only this test uses.
        Dim Fecha As New Date(2013, 2, 11, 8, 0, 0)
        ' The files land under Planta/Analisis/2013, the year of Fecha, so counting that folder
        ' counts only this test's files.
        Dim Analisis As String = Path.Combine(Base.Carpeta, "Planta", "Analisis", "2013")
        ' Padre starts at 1 and each pass nests the next folder under the one just made, so
        ' Superior ends as the top of a three-level chain.
        Dim Padre As Integer = 1
        Dim Superior As Carpeta = Nothing
        For Each Nombre As String In {"Nivel 1", "Nivel 2", "Nivel 3"}
            Dim C As Carpeta = NuevaCarpeta(Nombre, Padre)
            If Superior Is Nothing Then Superior = C
            Padre = C.IdCarpeta
            Dim P As PuntoDeVibracion = BaseDeDatosTemporal.NuevoPunto(BaseDeDatosTemporal.NuevaMaquina(C.IdCarpeta, "Maquina de " & Nombre).IdMaquina, "1H")
            EspectroService.InsertEspectro(New Espectro With {.Punto = P.IdPunto, .Fecha = Fecha, .Variable = Enu.Variable.Velocidad, _
                .CantidadLineas = 2, .FrecuenciaMaxima = 1200, .Rpm = 1480}, New Single() {1, 2})
            FormaDeOndaService.InsertFormaDeOnda(New FormaDeOnda With {.Punto = P.IdPunto, .Fecha = Fecha, .Variable = Enu.Variable.Aceleracion, _
                .CantidadMuestras = 2, .FrecuenciaMuestreo = 3000, .Rpm = 1480}, New Single() {-1, 1})
        Next
        ' Three levels, each with one spectrum and one waveform, give 6 files.
        Assert.Equal(6, Directory.GetFiles(Analisis, "*", SearchOption.AllDirectories).Length)
        ' Only the top folder is deleted, yet the files of all three levels must go, so deletion
        ' reaches nested subfolders.
        CarpetaService.DeleteCarpeta(Superior.IdCarpeta)
        Assert.Empty(Directory.GetFiles(Analisis, "*", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub Carpetas_ReglasDeNombreYUbicacion()
        ' A 51-character name is one past the 50 allowed; both this and a missing name throw a
        ' plain Exception whose message names the broken rule.
        Assert.Contains("50 caracteres", Assert.Throws(Of Exception)(Sub() NuevaCarpeta(New String("x"c, 51))).Message)
        Assert.Contains("sin Nombre", Assert.Throws(Of Exception)(Sub() NuevaCarpeta(Nothing)).Message)
        Dim C As Carpeta = NuevaCarpeta("Propia")
        ' A folder made its own parent is refused on update with a message about its location.
        C.Padre = C.IdCarpeta
        Assert.Contains("ubicación erronea", Assert.Throws(Of Exception)(Sub() CarpetaService.UpdateCarpeta(C)).Message)
    End Sub

    <Fact>
    Public Sub Maquina_AltaModificacionImagenYBaja()
        Dim C As Carpeta = NuevaCarpeta("Maquinas")
        Dim M As Maquina = BaseDeDatosTemporal.NuevaMaquina(C.IdCarpeta, "Bomba 1")
        ' InsertMaquina writes the new id back into the object passed in, which the later calls
        ' use.
        Assert.True(M.IdMaquina > 0)
        M.Fundacion = Enu.Fundacion.Flexible
        M.Criticidad = Enu.Criticidad.Media
        M.GrupoIso = Enu.GrupoIso.Grupo3
        M.Estado = Enu.Estado.Alarma
        M.RpmVariable = True : M.RpmMinima = 900 : M.RpmMaxima = 1800
        M.Datos = "Motor 75 kW"
        ' Nombre and Rpm are not touched here and must survive the update; Diagnostico of a
        ' machine never diagnosed reads SinDiagnosticar.
        MaquinaService.UpdateMaquina(M)
        Dim Leida As Maquina = MaquinaService.GetMaquina(M.IdMaquina)
        Assert.Equal("Bomba 1", Leida.Nombre)
        Assert.Equal(Enu.Fundacion.Flexible, Leida.Fundacion)
        Assert.Equal(Enu.Criticidad.Media, Leida.Criticidad)
        Assert.Equal(Enu.GrupoIso.Grupo3, Leida.GrupoIso)
        Assert.Equal(Enu.Estado.Alarma, Leida.Estado)
        Assert.Equal(Enu.DiagnosticoDeMaquina.SinDiagnosticar, Leida.Diagnostico)
        Assert.True(Leida.RpmVariable)
        Assert.Equal(1800S, Leida.RpmMaxima)
        Assert.Equal(1500.0F, Leida.Rpm)
        Assert.Equal("Motor 75 kW", Leida.Datos)

        ' Only the size is checked after the round trip, so a blank 8x6 bitmap is enough; it is
        ' disposed once stored.
        Using Imagen As New Bitmap(8, 6)
            Assert.True(MaquinaService.SetImagenDeMaquina(M.IdMaquina, Imagen))
        End Using
        Assert.Equal(New Size(8, 6), MaquinaService.GetImagenDeMaquina(M.IdMaquina).Size)
        Assert.True(MaquinaService.DeleteImagenDeMaquina(M.IdMaquina))
        Assert.Null(MaquinaService.GetImagenDeMaquina(M.IdMaquina))

        ' Rpm outside the variable range is refused.
        Leida.Rpm = 2000
        ' Leida carries RpmMaxima 1800 with RpmVariable on, so Rpm 2000 falls outside the range
        ' and the message names Rpm Máxima.
        Assert.Contains("Rpm Máxima", Assert.Throws(Of Exception)(Sub() MaquinaService.UpdateMaquina(Leida)).Message)

        MaquinaService.DeleteMaquina(M.IdMaquina)
        Assert.Null(MaquinaService.GetMaquina(M.IdMaquina))
        ' Deleting a machine id that no longer exists throws instead of doing nothing.
        Assert.Throws(Of Exception)(Sub() MaquinaService.DeleteMaquina(M.IdMaquina))
    End Sub

    <Fact>
    Public Sub Puntos_AltaModificacionCambioDeRutaYBaja()
        Dim C As Carpeta = NuevaCarpeta("Puntos")
        Dim M As Maquina = BaseDeDatosTemporal.NuevaMaquina(C.IdCarpeta, "Ventilador")
        Dim V As New PuntoDeVibracion With {.Maquina = M.IdMaquina, .Numero = 1, .Nombre = "1A", _
            .Direccion = Enu.Direccion.Axial, .Apoyo = Enu.Apoyo.Cojinete, .Lubricacion = Enu.Lubricacion.Grasa, _
            .Ubicacion = Enu.Ubicacion.EquipoConducido, .Aceleracion = True, .AceleracionHigh = 2, .AceleracionHighHigh = 4}
        ' The sensor is set through SetSensor, and Sensor reads back Proximidad after the round
        ' trip.
        V.SetSensor(Enu.Sensor.Proximidad)
        PuntoService.InsertPunto(V)
        Dim T As New PuntoDeTemperatura With {.Maquina = M.IdMaquina, .Numero = 2, .Nombre = "2T", .TemperaturaHigh = 70, .TemperaturaHighHigh = 90}
        PuntoService.InsertPunto(T)
        Dim I As New PuntoDeCorriente With {.Maquina = M.IdMaquina, .Numero = 3, .Nombre = "3I", .CorrienteHigh = 20, .CorrienteHighHigh = 25}
        PuntoService.InsertPunto(I)

        ' The checks below rely on the list holding the points in the order 1A, 2T, 3I, each read
        ' back as its own subclass.
        Dim Puntos As IList = PuntoService.GetPuntosDeMaquina(M.IdMaquina)
        Assert.Equal(3, Puntos.Count)
        Dim V2 As PuntoDeVibracion = Assert.IsType(Of PuntoDeVibracion)(Puntos(0))
        Assert.Equal(Enu.Sensor.Proximidad, V2.Sensor)
        Assert.Equal(Enu.Direccion.Axial, V2.Direccion)
        Assert.Equal(Enu.Apoyo.Cojinete, V2.Apoyo)
        Assert.Equal(Enu.Lubricacion.Grasa, V2.Lubricacion)
        Assert.Equal(Enu.Ubicacion.EquipoConducido, V2.Ubicacion)
        Assert.True(V2.Aceleracion)
        Assert.Equal(4.0F, V2.AceleracionHighHigh)
        Assert.Equal(90.0F, Assert.IsType(Of PuntoDeTemperatura)(Puntos(1)).TemperaturaHighHigh)
        Assert.Equal(Enu.TipoDePunto.Corriente, Assert.IsType(Of PuntoDeCorriente)(Puntos(2)).Tipo)

        V2.Nombre = "1A acople"
        V2.TiempoObservacion = 8
        PuntoService.UpdatePunto(V2)
        ' This overload stores only the point's Coordenada, leaving the name and the other fields
        ' as they were.
        PuntoService.UpdatePunto(T.IdPunto, New PointF(10, 20))
        Assert.Equal("1A acople", PuntoService.GetPunto(V.IdPunto).Nombre)
        Assert.Equal(8, CType(PuntoService.GetPunto(V.IdPunto), PuntoDeVibracion).TiempoObservacion)
        Assert.Equal(New PointF(10, 20), PuntoService.GetPunto(T.IdPunto).Coordenada)

        Dim R1 As New Ruta With {.Carpeta = C.IdCarpeta, .Nombre = "Ruta 1", .Periodo = 7}
        Dim R2 As New Ruta With {.Carpeta = C.IdCarpeta, .Nombre = "Ruta 2", .Periodo = 7}
        RutaService.InsertRuta(R1)
        RutaService.InsertRuta(R2)
        ' The arguments are point, route and position; a point sits on one route at a time, so
        ' moving 2T to R2 takes it off R1.
        PuntoService.UpdateRutaDelPunto(V.IdPunto, R1.IdRuta, 1)
        PuntoService.UpdateRutaDelPunto(T.IdPunto, R1.IdRuta, 2)
        Assert.Equal({"1A acople", "2T"}, NombresDe(PuntoService.GetPuntosDeRuta(R1.IdRuta)))
        PuntoService.UpdateRutaDelPunto(T.IdPunto, R2.IdRuta, 1)
        Assert.Equal({"1A acople"}, NombresDe(PuntoService.GetPuntosDeRuta(R1.IdRuta)))
        Assert.Equal({"2T"}, NombresDe(PuntoService.GetPuntosDeRuta(R2.IdRuta)))
        ' Deleting a route keeps its points, whose Ruta then reads -1.
        RutaService.DeleteRuta(R2.IdRuta)
        Assert.Equal(-1, PuntoService.GetPunto(T.IdPunto).Ruta)

        ' Only the current point is deleted; the vibration and temperature points stay, leaving 2.
        PuntoService.DeletePunto(I.IdPunto)
        Assert.Null(PuntoService.GetPunto(I.IdPunto))
        Assert.Equal(2, PuntoService.GetPuntosDeMaquina(M.IdMaquina).Count)

        ' A point needs a name, and an enabled limit may not be negative.
        V2.Nombre = ""
        V2.AceleracionHigh = -1
        ' Both faults come back in a single message, so UpdatePunto gathers every broken rule
        ' before it throws.
        Dim Msj As String = Assert.Throws(Of Exception)(Sub() PuntoService.UpdatePunto(V2)).Message
        Assert.Contains("sin Nombre", Msj)
        Assert.Contains("alarma de aceleracion", Msj)
    End Sub

    <Fact>
    Public Sub Mediciones_GuardarYLeerUltimaYAnteriores()
        Dim M As Maquina = BaseDeDatosTemporal.NuevaMaquina(NuevaCarpeta("Mediciones").IdCarpeta, "Reductor")
        Dim P As PuntoDeVibracion = BaseDeDatosTemporal.NuevoPunto(M.IdMaquina, "1H")
        ' The dates ascend and Velocidad is k + 1.5, giving 1.5, 2.5 and 3.5, so the latest
        ' reading carries 3.5.
        Dim Fechas As Date() = {New Date(2024, 3, 5, 14, 7, 33), New Date(2024, 3, 6, 9, 0, 1), New Date(2024, 4, 1, 23, 59, 59)}
        For k As Integer = 0 To 2
            ' -1 stands for the variables not measured in this test, and it reads back as -1.
            MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = Fechas(k), .Velocidad = k + 1.5F, _
                .Aceleracion = -1, .Desplazamiento = -1, .Envolvente = -1, .Estado = Enu.Estado.Normal})
        Next
        Dim Ultima As Medicion = MedicionService.GetLastMedicion(P.IdPunto)
        Assert.Equal(Fechas(2), Ultima.Fecha)
        Assert.Equal(3.5F, Ultima.Velocidad)
        Assert.Equal(-1.0F, Ultima.Aceleracion)
        Assert.Equal(Enu.Estado.Normal, Ultima.Estado)
        ' Up to 2 readings before Fechas(2), newest first: Fechas(1) and then Fechas(0).
        Dim Anteriores As IList = MedicionService.GetPreviusMediciones(P.IdPunto, Fechas(2), 2)
        Assert.Equal({Fechas(1), Fechas(0)}, Anteriores.Cast(Of Medicion).Select(Function(x) x.Fecha).ToArray())
        ' The point keeps the date of its latest reading.
        Assert.Equal(Fechas(2), PuntoService.GetPunto(P.IdPunto).Fecha)
        Assert.True(MedicionService.ExisteMedicion(Ultima))

        ' A negative speed is refused first; once the speed is fixed, a date in 2004 is still
        ' refused, with a message about the date.
        Dim Negativa As New Medicion With {.Punto = P.IdPunto, .Fecha = Fechas(2).AddDays(1), .Velocidad = -0.5F}
        Assert.Contains("velocidad no puede ser negativa", Assert.Throws(Of Exception)(Sub() MedicionService.InsertMedicion(Negativa)).Message)
        Negativa.Fecha = New Date(2004, 12, 31)
        Negativa.Velocidad = 1
        Assert.Contains("fecha", Assert.Throws(Of Exception)(Sub() MedicionService.InsertMedicion(Negativa)).Message)
    End Sub

    <Fact>
    Public Sub EspectroYFormaDeOnda_ConMemoYLayout_SeBorranPorFechas()
        Dim M As Maquina = BaseDeDatosTemporal.NuevaMaquina(NuevaCarpeta("Analisis").IdCarpeta, "Molino")
        Dim P As PuntoDeVibracion = BaseDeDatosTemporal.NuevoPunto(M.IdMaquina, "1V")
        Dim Fecha As New Date(2019, 7, 2, 10, 30, 0)
        Dim Esp As New Espectro With {.Punto = P.IdPunto, .Fecha = Fecha, .Variable = Enu.Variable.Velocidad, _
            .CantidadLineas = 4, .FrecuenciaMaxima = 1200, .Rpm = 1480, .Estado = Enu.Estado.Normal}
        ' The overloads share one spectrum, identified by point, date and variable: a Single()
        ' stores the lines, a String the comment, and InsertLayout the layout.
        EspectroService.InsertEspectro(Esp, New Single() {0.1F, 2.5F, 0.7F, 0.2F})
        EspectroService.InsertEspectro(Esp, "Golpe en el acople")
        EspectroService.InsertLayout(Esp, "zoom=2")
        Dim Fdo As New FormaDeOnda With {.Punto = P.IdPunto, .Fecha = Fecha, .Variable = Enu.Variable.Aceleracion, _
            .CantidadMuestras = 3, .FrecuenciaMuestreo = 3000, .Rpm = 1480}
        FormaDeOndaService.InsertFormaDeOnda(Fdo, New Single() {-1.5F, 0, 1.5F})
        ' CObj selects the Object overload, which stores the array as the waveform's layout rather
        ' than as samples, as FMemo.Layout shows below.
        FormaDeOndaService.InsertFormaDeOnda(Fdo, CObj(New Single() {1, 2}))

        Dim Ultimo As Espectro = EspectroService.GetLastEspectro(P.IdPunto, Enu.Variable.Velocidad)
        Assert.Equal(Fecha, Ultimo.Fecha)
        Assert.Equal(1200S, Ultimo.FrecuenciaMaxima)
        ' The second argument is the type the layout is read back as; Nothing leaves it as the
        ' saved text "zoom=2", and GetType(Single()) below gives an array.
        Dim EMemo As EspectroMemo = EspectroService.GetEspectroMemo(Ultimo, Nothing)
        Assert.Equal(New Single() {0.1F, 2.5F, 0.7F, 0.2F}, EMemo.Lineas)
        Assert.Equal("Golpe en el acople", EMemo.Comentarios)
        Assert.Equal("zoom=2", EMemo.Layout)
        Dim FMemo As FormaDeOndaMemo = FormaDeOndaService.GetFormaDeOndaMemo(FormaDeOndaService.GetLastFormaDeOnda(P.IdPunto, Enu.Variable.Aceleracion), GetType(Single()))
        Assert.Equal(New Single() {-1.5F, 0, 1.5F}, FMemo.Muestras)
        Assert.Equal(New Single() {1, 2}, FMemo.Layout)

        ' Without permission for spectra the lists come back empty.
        EspectroService.Habilitado = False
        ' Habilitado is shared, so the Finally restores it and no other test ever sees spectra
        ' disabled.
        Try
            Assert.Empty(EspectroService.GetEspectros(P.IdPunto, Fecha.Date, Fecha.Date.AddDays(1)))
        Finally
            EspectroService.Habilitado = True
        End Try
        Assert.Single(EspectroService.GetEspectros(P.IdPunto, Fecha.Date, Fecha.Date.AddDays(1)))

        ' Negative spectral lines are refused.
        Dim Otro As New Espectro With {.Punto = P.IdPunto, .Fecha = Fecha.AddDays(1), .Variable = Enu.Variable.Velocidad}
        ' Otro is refused and never stored, so the delete below still counts a single spectrum.
        Assert.Contains("negativas", Assert.Throws(Of Exception)(Sub() EspectroService.InsertEspectro(Otro, New Single() {1, -1})).Message)

        ' The range covers the whole day of Fecha across the database; no other test uses 2019, so
        ' exactly 1 spectrum and 1 waveform go, and the emptied 2019 folder is removed with them.
        Dim Borrados As EspFdo.DatosBorrados = EspFdo.Delete(Fecha.Date, Fecha.Date.AddDays(1))
        Assert.Equal(1, Borrados.EspectrosBorrados)
        Assert.Equal(1, Borrados.FormasDeOndaBorradas)
        Assert.False(EspectroService.ExistsEspectro(P.IdPunto, Enu.Variable.Velocidad, Fecha))
        Assert.Null(FormaDeOndaService.GetLastFormaDeOnda(P.IdPunto, Enu.Variable.Aceleracion))
        Assert.False(Directory.Exists(Path.Combine(Base.Carpeta, "Planta", "Analisis", "2019")))
    End Sub

    <Fact>
    Public Sub Layout_GuardadoComoObjetoConApostrofo_SeLeeComoEseObjeto()
        Dim P As PuntoDeVibracion = BaseDeDatosTemporal.NuevoPunto(BaseDeDatosTemporal.NuevaMaquina(NuevaCarpeta("Layouts").IdCarpeta, "Molino").IdMaquina, "1V")
        Dim Fecha As New Date(2020, 1, 15, 9, 0, 0)
        ' The apostrophe in Motor's is the case under test: it must survive storage and come back
        ' inside a String().
        Dim Layout As String() = {"1X", "Motor's"}
        Dim Esp As New Espectro With {.Punto = P.IdPunto, .Fecha = Fecha, .Variable = Enu.Variable.Velocidad, .CantidadLineas = 2, .FrecuenciaMaxima = 1200}
        EspectroService.InsertEspectro(Esp, New Single() {1, 2})
        ' CObj routes the array to the layout overload instead of the String one, which stores
        ' comments.
        EspectroService.InsertEspectro(Esp, CObj(Layout))
        Assert.Equal(Layout, EspectroService.GetEspectroMemo(Esp, GetType(String())).Layout)
        ' Text that is not of the asked type comes back as it was saved.
        EspectroService.InsertLayout(Esp, "zoom=2")
        Assert.Equal("zoom=2", EspectroService.GetEspectroMemo(Esp, GetType(String())).Layout)

        Dim Fdo As New FormaDeOnda With {.Punto = P.IdPunto, .Fecha = Fecha, .Variable = Enu.Variable.Aceleracion, .CantidadMuestras = 2, .FrecuenciaMuestreo = 3000}
        FormaDeOndaService.InsertFormaDeOnda(Fdo, New Single() {-1, 1})
        FormaDeOndaService.InsertFormaDeOnda(Fdo, CObj(New String() {"Pico", "Motor's"}))
        Assert.Equal(New String() {"Pico", "Motor's"}, FormaDeOndaService.GetFormaDeOndaMemo(Fdo, GetType(String())).Layout)
    End Sub

    ''' <summary>
    ''' Only the three machines of this test's own folder are compared.
    ''' </summary>
    <Fact>
    Public Sub Consultas_NuncaMedidas_SinPuntosSiYConUnPuntoMedidoNo()
        Dim C As Carpeta = NuevaCarpeta("Nunca medidas")
        Dim Medida As Maquina = BaseDeDatosTemporal.NuevaMaquina(C.IdCarpeta, "Medida")
        Dim P As PuntoDeVibracion = BaseDeDatosTemporal.NuevoPunto(Medida.IdMaquina, "1H")
        ' The reading makes Medida measured; Sin medir gets a point with no readings, and Sin
        ' puntos gets no point at all.
        MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = New Date(2024, 2, 1), .Velocidad = 1})
        ' A second point added after the reading leaves the machine measured.
        BaseDeDatosTemporal.NuevoPunto(Medida.IdMaquina, "2H")
        BaseDeDatosTemporal.NuevoPunto(BaseDeDatosTemporal.NuevaMaquina(C.IdCarpeta, "Sin medir").IdMaquina, "1H")
        BaseDeDatosTemporal.NuevaMaquina(C.IdCarpeta, "Sin puntos")
        ' Filtered by folder because Planta holds machines from other tests, and sorted so the
        ' comparison does not depend on the order of the query.
        Dim Nombres As String() = MaquinaService.GetConsultaDeMaquinasNuncaMedidas().Cast(Of Maquina.InfoParaConsulta) _
            .Where(Function(x) x.Carpeta = C.IdCarpeta).Select(Function(x) x.Nombre).OrderBy(Function(x) x).ToArray()
        Assert.Equal({"Sin medir", "Sin puntos"}, Nombres)
    End Sub

    <Fact>
    Public Sub AnalisisDiagnosticosMantenimientosYFrecuencias_SeGuardanYLeen()
        Dim M As Maquina = BaseDeDatosTemporal.NuevaMaquina(NuevaCarpeta("Planta baja").IdCarpeta, "BOMBA-Agua")
        Dim P As PuntoDeVibracion = BaseDeDatosTemporal.NuevoPunto(M.IdMaquina, "1H")

        Dim Anl As New Analisis With {.Punto = P.IdPunto, .Variable = Enu.Variable.Velocidad, .Tipo = Enu.TipoDeAnalisis.Espectro, _
            .Cantidad = 400, .FrecuenciaMaxima = 1200, .Mascara = New Single() {0, 1, 2, 1250}}
        AnalisisService.InsertAnalisis(Anl)
        Dim Leido As Analisis = AnalisisService.GetAnalisisDePunto(P.IdPunto).Cast(Of Analisis).Single()
        Assert.Equal(Enu.TipoDeAnalisis.Espectro, Leido.Tipo)
        Assert.Equal(New Single() {0, 1, 2, 1250}, Leido.Mascara)
        Assert.True(AnalisisService.ExisteAnalisis(P.IdPunto, Enu.TipoDeAnalisis.Espectro, Enu.Variable.Velocidad))
        ' A 2004 reference date is refused on update, with a message naming referencia.
        Anl.Referencia = New Date(2004, 6, 1)
        Assert.Contains("referencia", Assert.Throws(Of Exception)(Sub() AnalisisService.UpdateAnalisis(Anl)).Message)

        Dim D As New Diagnostico With {.Maquina = M.IdMaquina, .Fecha = New Date(2024, 5, 2, 8, 0, 0), .Responsable = "Inspector", _
            .Observacion = "Cambiar rodamiento", .Tipo = Enu.DiagnosticoDeMaquina.Observada, .Prioridad = Enu.Prioridad.Alta, .Falla = "DES"}
        DiagnosticoService.InsertDiagnostico(D)
        Assert.True(D.IdDiagnostico > 0)
        ' Inserting a diagnosis also sets the machine's Diagnostico to that diagnosis's Tipo.
        Assert.Equal(Enu.DiagnosticoDeMaquina.Observada, MaquinaService.GetMaquina(M.IdMaquina).Diagnostico)
        Assert.Equal("Cambiar rodamiento", DiagnosticoService.GetDiagnostico(D.IdDiagnostico).Observacion)
        ' The pattern bomba*agua finds BOMBA-Agua, so this search ignores case and lets * stand
        ' for the hyphen; Path gives the machine's folder, here the single root Planta baja.
        Dim PorNombre As Diagnostico.InfoParaConsulta = DiagnosticoService.GetConsultaPorMaquina("bomba*agua").Cast(Of Diagnostico.InfoParaConsulta).Single()
        Assert.Equal("Planta baja", PorNombre.Path)
        Assert.Equal(Enu.Prioridad.Alta, PorNombre.Prioridad)
        Assert.Contains(DiagnosticoService.GetConsultaPorPrioridad(Enu.Prioridad.Alta).Cast(Of Diagnostico.InfoParaConsulta), Function(x) x.Diagnostico = D.IdDiagnostico)
        ' A reading newer than the diagnosis leaves the machine to be diagnosed again.
        MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = D.Fecha.AddDays(1), .Velocidad = 1})
        ' The reading is one day after D.Fecha, so the machine drops back to SinDiagnosticar.
        Assert.Equal(Enu.DiagnosticoDeMaquina.SinDiagnosticar, MaquinaService.GetMaquina(M.IdMaquina).Diagnostico)
        ' An empty Responsable is refused on update.
        D.Responsable = ""
        Assert.Contains("sin Responsable", Assert.Throws(Of Exception)(Sub() DiagnosticoService.UpdateDiagnostico(D)).Message)

        Dim Mant As New Mantenimiento With {.Maquina = M.IdMaquina, .Fecha = New Date(2024, 5, 3), .Titulo = "Cambio de cojinete", .Descripcion = "Lado acople"}
        MantenimientoService.InsertMantenimiento(Mant)
        Assert.Equal("Cambio de cojinete", MantenimientoService.GetMantenimientosDeMaquina(M.IdMaquina).Cast(Of Mantenimiento).Single().Titulo)
        Assert.Single(MantenimientoService.GetConsultaDeMantenimientoPorTexto("cojinete"))
        ' A 2003 date is refused, just as the old dates of readings and analyses were.
        Mant.Fecha = New Date(2003, 1, 1)
        Assert.Contains("fecha", Assert.Throws(Of Exception)(Sub() MantenimientoService.UpdateMantenimiento(Mant)).Message)

        Dim F As New Frecuencia With {.Maquina = M.IdMaquina, .Nombre = "BPFO", .Orden = 3.57F, .RpmDependiente = True}
        FrecuenciaService.InsertFrecuencia(F)
        Assert.True(FrecuenciaService.ExisteFrecuencia(M.IdMaquina, "BPFO"))
        F.Orden = 3.6F
        ' Afterwards a single frequency remains, with Orden 3.6, so this update changed the stored
        ' one instead of adding a second.
        FrecuenciaService.UpdateFrecuenciaPorClaveSec(F)
        Dim FLeida As Frecuencia = FrecuenciaService.GetFrecuencias(M.IdMaquina).Cast(Of Frecuencia).Single()
        Assert.Equal(3.6F, FLeida.Orden)
        Assert.True(FLeida.RpmDependiente)
        FrecuenciaService.DeleteFrecuencia(F.IdFrecuencia)
        Assert.Empty(FrecuenciaService.GetFrecuencias(M.IdMaquina))
    End Sub

    <Fact>
    Public Sub Rutas_ListaPorCarpetaVencidasEInspeccion()
        Dim C As Carpeta = NuevaCarpeta("Rutas")
        ' ProximaInspeccion was yesterday, so the route counts as overdue today, and its folder
        ' reports overdue routes.
        Dim R As New Ruta With {.Carpeta = C.IdCarpeta, .Nombre = "Semanal", .Periodo = 30, _
            .UltimaInspeccion = Today.AddDays(-31), .ProximaInspeccion = Today.AddDays(-1)}
        RutaService.InsertRuta(R)
        Assert.Equal({"Semanal"}, RutaService.GetRutasDeCarpeta(C.IdCarpeta).Cast(Of Ruta).Select(Function(x) x.Nombre).ToArray())
        Assert.Contains(RutaService.GetRutasVencidas(Today).Cast(Of Ruta), Function(x) x.IdRuta = R.IdRuta)
        Assert.True(CarpetaService.TieneRutasVencidasOCarpetasHijas(C.IdCarpeta))

        ' Marking the route inspected today sets UltimaInspeccion to today and ProximaInspeccion
        ' to today plus Periodo (30 days), so it leaves the overdue list.
        Assert.True(RutaService.RutaInspeccionada(R.IdRuta, Today))
        Dim Leida As Ruta = RutaService.GetRuta(R.IdRuta)
        Assert.Equal(Today, Leida.UltimaInspeccion)
        Assert.Equal(Today.AddDays(30), Leida.ProximaInspeccion)
        Assert.DoesNotContain(RutaService.GetRutasVencidas(Today).Cast(Of Ruta), Function(x) x.IdRuta = R.IdRuta)
        ' For an id 1000 past R's, which the test takes as absent, the call returns False instead
        ' of throwing.
        Assert.False(RutaService.RutaInspeccionada(R.IdRuta + 1000, Today))
    End Sub

    <Fact>
    Public Sub EvaluarPunto_TomaElPeorEstadoDeMedicionYMascaraEspectral()
        Dim M As Maquina = BaseDeDatosTemporal.NuevaMaquina(NuevaCarpeta("Estados").IdCarpeta, "Turbina")
        Dim P As PuntoDeVibracion = BaseDeDatosTemporal.NuevoPunto(M.IdMaquina, "1H")
        Dim Dia As New Date(2024, 8, 1, 12, 0, 0)
        Dim Medir = Sub(Valor As Single, Cuando As Date)
                        MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = Cuando, .Velocidad = Valor})
                    End Sub
        ' Each reading is later than the last, so EvaluarPunto rates the newest one against
        ' NuevoPunto's limits of 5 and 10: 7 gives Alarma, 12 Peligro and 2 Normal.
        Medir(7, Dia)
        Assert.Equal(Enu.Estado.Alarma, PuntoService.EvaluarPunto(P.IdPunto))
        Medir(12, Dia.AddHours(1))
        Assert.Equal(Enu.Estado.Peligro, PuntoService.EvaluarPunto(P.IdPunto))
        ' EvaluarPunto also stores the state it finds on the point.
        Assert.Equal(Enu.Estado.Peligro, PuntoService.GetPunto(P.IdPunto).Estado)
        Medir(2, Dia.AddHours(2))
        Assert.Equal(Enu.Estado.Normal, PuntoService.EvaluarPunto(P.IdPunto))

        ' A mask made from a quiet spectrum; a later spectrum over its danger level rates the
        ' point Peligro although the overall reading is normal.
        Dim Lineas(400) As Single
        ' 401 lines of 1 make a flat spectrum.
        For k As Integer = 0 To 400 : Lineas(k) = 1 : Next
        Dim Quieto As New Espectro With {.Punto = P.IdPunto, .Fecha = Dia, .Variable = Enu.Variable.Velocidad, .CantidadLineas = 401, .FrecuenciaMaxima = 1200}
        EspectroService.InsertEspectro(Quieto, Lineas)
        ' The test expects 13 values from this flat spectrum, starting 0, 1.5, 2 and ending 1250.
        Dim Mascara As Single() = EspectroService.CreateMascara(Quieto, Lineas, 4, 0, 50, 100, 0.5F)
        Assert.Equal(13, Mascara.Length)
        Assert.Equal(1250.0F, Mascara(12))
        Assert.Equal({0.0F, 1.5F, 2.0F}, Mascara.Take(3).ToArray())
        AnalisisService.InsertAnalisis(New Analisis With {.Punto = P.IdPunto, .Variable = Enu.Variable.Velocidad, _
            .Tipo = Enu.TipoDeAnalisis.Espectro, .Cantidad = 401, .FrecuenciaMaxima = 1200, .Mascara = Mascara})
        ' With the mask stored, the flat spectrum and the last reading of 2 together still rate
        ' Normal.
        Assert.Equal(Enu.Estado.Normal, PuntoService.EvaluarPunto(P.IdPunto))

        ' One line raised to 2.5 in a spectrum a day later is the only difference from the quiet
        ' one.
        Lineas(300) = 2.5F
        EspectroService.InsertEspectro(New Espectro With {.Punto = P.IdPunto, .Fecha = Dia.AddDays(1), .Variable = Enu.Variable.Velocidad, _
            .CantidadLineas = 401, .FrecuenciaMaxima = 1200}, Lineas)
        Assert.Equal(Enu.Estado.Peligro, PuntoService.EvaluarPunto(P.IdPunto))
        ' The analysis and the machine take on the point's Peligro too.
        Assert.Equal(Enu.Estado.Peligro, AnalisisService.GetAnalisisDePunto(P.IdPunto).Cast(Of Analisis).Single().Estado)
        Assert.Equal(Enu.Estado.Peligro, MaquinaService.EvaluarMaquina(M.IdMaquina))
    End Sub

    <Fact>
    Public Sub Mascara_SeEscribeYLeeDeUnArchivoIni()
        ' The file goes in the fixture's working folder.
        Dim Archivo As String = Path.Combine(Base.Carpeta, "mascara.ini")
        Dim Mascara As Single() = {0, 1.5F, 3, 500.5F, 2, 4, 1250}
        MascaraService.SetMascaraToFile(Archivo, Mascara, Enu.Variable.Velocidad)
        ' The file records the variable it was written for, so asking for it as Aceleracion is
        ' refused.
        Assert.Equal(Mascara, MascaraService.GetMascaraFromFile(Archivo, Enu.Variable.Velocidad))
        Assert.Contains("de esa Variable", Assert.Throws(Of Exception)(Sub() MascaraService.GetMascaraFromFile(Archivo, Enu.Variable.Aceleracion)).Message)
        ' A hand-written file with one band whose Alarma of 3 is above its Peligro of 2 is refused
        ' as not valid.
        File.WriteAllText(Archivo, "[MAINTraq]" & vbCrLf & "Mascaras=Espectrales" & vbCrLf & "VarIndex=1" & vbCrLf & "[MASCARA]" & vbCrLf & "Bandas=1" & vbCrLf & "Frecuencia1=0" & vbCrLf & "Alarma1=3" & vbCrLf & "Peligro1=2" & vbCrLf & "FrecuenciaMaximaMascara=100" & vbCrLf)
        Assert.Contains("válidas", Assert.Throws(Of Exception)(Sub() MascaraService.GetMascaraFromFile(Archivo, Enu.Variable.Velocidad)).Message)
    End Sub

    ''' <summary>
    ''' Item.Nombre is late-bound, so any item with a Nombre member works: folders, light folders
    ''' and points alike.
    ''' </summary>
    Private Shared Function NombresDe(ByVal Lista As IList) As String()
        Dim Nombres As New List(Of String)
        For Each Item As Object In Lista
            Nombres.Add(Item.Nombre)
        Next
        Return Nombres.ToArray()
    End Function

End Class
