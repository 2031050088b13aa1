''' <summary>
''' The program's working folder (CarpetaDeTrabajo) with the machine database "Planta" open. Each
''' test makes its own machine: a compressor with two vibration points, velocity spectra on both
''' and acceleration waveforms on the first.
''' </summary>
Public Class Planta
    Inherits CarpetaDeTrabajo

    Public ReadOnly Base As DataBaseService.DataBase = Abrir()
End Class

<CollectionDefinition("Planta")>
Public Class ColeccionPlanta
    Implements ICollectionFixture(Of Planta)
End Class

''' <summary>The measurements a test works on.</summary>
Public Class Maquinaria
    Public Maquina As Maquina
    Public Punto1, Punto2 As PuntoDeVibracion
    Public Espectro1, Espectro2, FormaDeOnda1, FormaDeOnda2 As Analisis
    ''' <summary>The dates of the three spectra and of the two waveforms of Punto1, oldest first.</summary>
    Public Fechas As Date() = {#1/10/2024 10:00:00 AM#, #2/10/2024 10:00:00 AM#, #3/10/2024 10:00:00 AM#}

    ''' <summary>
    ''' Spectra of 401 lines up to 1250 Hz (FrecuenciaMaxima 1200 stands for it): a line of Amplitud(k)
    ''' mm/s at 100 Hz (line 32), nothing else. Waveforms of 2048 samples at 2560 Hz: a 160 Hz sine
    ''' of 3 and 6 g peak on the first point, of 12 g on the second. Velocity and acceleration
    ''' readings of the first point on the three dates.
    ''' </summary>
    Public Shared ReadOnly Amplitud As Single() = {2, 3, 4}

    Public Sub New(Nombre As String)
        Maquina = NuevaMaquina(NuevaCarpeta("Sala de " & Nombre).IdCarpeta, Nombre)
        Punto1 = NuevoPunto("Lado libre", 1)
        Punto2 = NuevoPunto("Lado acople", 2)
        Espectro1 = NuevoAnalisis(Punto1, Enu.TipoDeAnalisis.Espectro, Enu.Variable.Velocidad)
        Espectro2 = NuevoAnalisis(Punto2, Enu.TipoDeAnalisis.Espectro, Enu.Variable.Velocidad)
        FormaDeOnda1 = NuevoAnalisis(Punto1, Enu.TipoDeAnalisis.FormaDeOnda, Enu.Variable.Aceleracion)
        FormaDeOnda2 = NuevoAnalisis(Punto2, Enu.TipoDeAnalisis.FormaDeOnda, Enu.Variable.Aceleracion)
        For k As Integer = 0 To 2
            Dim Lineas(400) As Single
            Lineas(32) = Amplitud(k)
            EspectroService.InsertEspectro(New Espectro With {.Punto = Punto1.IdPunto, .Fecha = Fechas(k), .Variable = Enu.Variable.Velocidad,
                .CantidadLineas = 401, .FrecuenciaMaxima = 1200}, Lineas)
        Next
        Dim Otra(400) As Single
        Otra(64) = 1
        EspectroService.InsertEspectro(New Espectro With {.Punto = Punto2.IdPunto, .Fecha = Fechas(1), .Variable = Enu.Variable.Velocidad,
            .CantidadLineas = 401, .FrecuenciaMaxima = 1200}, Otra)
        For k As Integer = 0 To 2
            Dim Punto As Punto = If(k < 2, Punto1, Punto2)
            Dim Muestras(2047) As Single
            For i As Integer = 0 To 2047 : Muestras(i) = CSng(3 * (2 ^ k) * Math.Sin(2 * Math.PI * 160 * i / 2560)) : Next
            FormaDeOndaService.InsertFormaDeOnda(New FormaDeOnda With {.Punto = Punto.IdPunto, .Fecha = Fechas(Math.Min(k, 1)), .Variable = Enu.Variable.Aceleracion,
                .CantidadMuestras = 2048, .FrecuenciaMuestreo = 2560}, Muestras)
            MedicionService.InsertMedicion(New Medicion With {.Punto = Punto1.IdPunto, .Fecha = Fechas(k), .Velocidad = Amplitud(k), .Aceleracion = k + 0.5F})
        Next
    End Sub

    Private Function NuevoPunto(Nombre As String, Numero As Integer) As PuntoDeVibracion
        Dim P As New PuntoDeVibracion With {.Maquina = Maquina.IdMaquina, .Numero = Numero, .Nombre = Nombre, .Rodamiento = "-1",
            .Direccion = Enu.Direccion.Horizontal, .Apoyo = Enu.Apoyo.NoDefinido, .Velocidad = True, .Aceleracion = True,
            .VelocidadHigh = 5, .VelocidadHighHigh = 10, .AceleracionHigh = 2, .AceleracionHighHigh = 4, .Rpm = -1,
            .DesplazamientoHigh = 50, .DesplazamientoHighHigh = 100, .EnvolventeHigh = 2, .EnvolventeHighHigh = 3,
            .RpmMinima = -1, .RpmMaxima = -1, .Eje = -1, .Lubricacion = Enu.Lubricacion.NoDefinido, .Ubicacion = Enu.Ubicacion.NoDefinido,
            .TiempoObservacion = 1, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 2, .Ruta = -1, .Secuencia = -1}
        PuntoService.InsertPunto(P)
        Return P
    End Function

    Private Shared Function NuevoAnalisis(P As Punto, Tipo As Enu.TipoDeAnalisis, Variable As Enu.Variable) As Analisis
        Dim A As New Analisis With {.Punto = P.IdPunto, .Variable = Variable, .Tipo = Tipo, .Cantidad = 401, .FrecuenciaMaxima = 1200,
            .FrecuenciaMuestreo = 2560, .Promedios = 1, .Mascara = New Single() {0}}
        AnalisisService.InsertAnalisis(A)
        Return A
    End Function
End Class
