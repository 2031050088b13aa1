Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

''' <summary>
''' Records of the open machine database, through the program's own services: a root folder, a
''' machine (75 kW on a rigid foundation, 1500 rpm), a vibration point (alarm at 5 and danger at
''' 10 mm/s), a reading, and analyses with a measured spectrum or waveform.
''' </summary>
Public Module Altas

    ''' <summary>
    ''' Padre defaults to 1, so a folder made without a parent id goes under the folder with that
    ''' id; the callers in Planta take the returned object's IdCarpeta as the parent for machines
    ''' and routes.
    ''' </summary>
    Public Function NuevaCarpeta(Nombre As String, Optional Padre As Integer = 1) As Carpeta
        Dim C As New Carpeta With {.Nombre = Nombre, .Padre = Padre}
        CarpetaService.InsertCarpeta(C)
        Return C
    End Function

    ''' <summary>
    ''' Takes the folder as an id, not a Carpeta. Inside Planta, a call with a name and a Carpeta
    ''' resolves to Planta's own shared NuevaMaquina instead, which makes a 100 kW machine of medium
    ''' criticality.
    ''' </summary>
    Public Function NuevaMaquina(Carpeta As Integer, Nombre As String) As Maquina
        Dim M As New Maquina With {.Carpeta = Carpeta, .Nombre = Nombre, .Rpm = 1500, .RpmMaxima = -1, .RpmMinima = -1,
            .Potencia = 75, .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    ''' <summary>
    ''' Ruta and Secuencia are -1, so the point starts outside any route, as Planta's points do.
    ''' Numero defaults to 1, so a second point on the same machine needs its number given.
    ''' </summary>
    Public Function NuevoPunto(Maquina As Integer, Nombre As String, Optional Numero As Integer = 1) As PuntoDeVibracion
        Dim P As New PuntoDeVibracion With {.Maquina = Maquina, .Numero = Numero, .Nombre = Nombre, .Rodamiento = "-1",
            .Direccion = Enu.Direccion.Horizontal, .Apoyo = Enu.Apoyo.NoDefinido, .Velocidad = True, .Aceleracion = True,
            .VelocidadHigh = 5, .VelocidadHighHigh = 10, .AceleracionHigh = 2, .AceleracionHighHigh = 4, .Rpm = 1500,
            .DesplazamientoHigh = 50, .DesplazamientoHighHigh = 100, .EnvolventeHigh = 2, .EnvolventeHighHigh = 3,
            .RpmMinima = -1, .RpmMaxima = -1, .Eje = -1, .Lubricacion = Enu.Lubricacion.NoDefinido, .Ubicacion = Enu.Ubicacion.NoDefinido,
            .TiempoObservacion = 1, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 2,
            .Ruta = -1, .Secuencia = -1, .Coordenada = New PointF(30, 20)}
        PuntoService.InsertPunto(P)
        Return P
    End Function

    ''' <summary>
    ''' Only the velocity varies and acceleration is fixed at 1. With the point's limits of 5 and
    ''' 10, a velocity of 7 lies above the alarm level and below the danger level.
    ''' </summary>
    Public Sub Medir(Punto As Integer, Cuando As Date, Velocidad As Single)
        MedicionService.InsertMedicion(New Medicion With {.Punto = Punto, .Fecha = Cuando, .Velocidad = Velocidad, .Aceleracion = 1})
    End Sub

    ''' <summary>A velocity spectrum analysis with one measured spectrum of 401 lines.</summary>
    Public Function NuevoEspectro(Punto As Integer, Cuando As Date) As Analisis
        ' An upper bound of 400 gives 401 elements, matching CantidadLineas and the analysis's
        ' Cantidad.
        Dim Lineas(400) As Single
        ' Values cycle every 7 lines: k=0 gives 0.5, k=6 gives 1.1, and k=7 gives 0.5 again.
        For k As Integer = 0 To 400 : Lineas(k) = 0.5F + (k Mod 7) / 10.0F : Next
        EspectroService.InsertEspectro(New Espectro With {.Punto = Punto, .Fecha = Cuando, .Variable = Enu.Variable.Velocidad,
            .CantidadLineas = 401, .FrecuenciaMaxima = 1200, .Rpm = 1500}, Lineas)
        Dim A As New Analisis With {.Punto = Punto, .Variable = Enu.Variable.Velocidad, .Tipo = Enu.TipoDeAnalisis.Espectro,
            .Cantidad = 401, .FrecuenciaMaxima = 1200, .Promedios = 1, .Mascara = New Single() {0}}
        AnalisisService.InsertAnalisis(A)
        Return A
    End Function

    ''' <summary>An acceleration waveform analysis with one measured waveform.</summary>
    Public Function NuevaFormaDeOnda(Punto As Integer, Cuando As Date) As Analisis
        Dim Muestras(255) As Single
        ' Sin(k/8) repeats every 2π·8 ≈ 50.3 samples. At 2560 Hz that is about 51 Hz, so the 256
        ' samples (0.1 s) hold about five cycles.
        For k As Integer = 0 To 255 : Muestras(k) = CSng(Math.Sin(k / 8.0)) : Next
        FormaDeOndaService.InsertFormaDeOnda(New FormaDeOnda With {.Punto = Punto, .Fecha = Cuando, .Variable = Enu.Variable.Aceleracion,
            .CantidadMuestras = 256, .FrecuenciaMuestreo = 2560, .Rpm = 1500}, Muestras)
        Dim A As New Analisis With {.Punto = Punto, .Variable = Enu.Variable.Aceleracion, .Tipo = Enu.TipoDeAnalisis.FormaDeOnda,
            .Cantidad = 256, .FrecuenciaMuestreo = 2560, .Promedios = 1, .Mascara = New Single() {0}}
        AnalisisService.InsertAnalisis(A)
        Return A
    End Function

End Module
