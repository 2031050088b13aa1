''' <summary>
''' The working folder (CarpetaDeTrabajo) with the machine database "Planta", open for every test
''' of the collection.
''' </summary>
Public Class BaseDeDatosTemporal
    Inherits CarpetaDeTrabajo

    ''' <summary>
    ''' Initialised when the fixture is built, before any test of the collection runs;
    ''' ServiciosTests reopens this same database after it switches to another one.
    ''' </summary>
    Public ReadOnly Planta As DataBaseService.DataBase = Abrir()

    Public Shared Function NuevaMaquina(ByVal Carpeta As Integer, ByVal Nombre As String) As Maquina
        ' These fixed values are what tests read back, such as Rpm 1500 in
        ' Maquina_AltaModificacionImagenYBaja.
        Dim M As New Maquina With {.Carpeta = Carpeta, .Nombre = Nombre, .Rpm = 1500, .Potencia = 75, _
            .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    Public Shared Function NuevoPunto(ByVal Maquina As Integer, ByVal Nombre As String) As PuntoDeVibracion
        ' The Velocidad limits of High 5 and HighHigh 10 are what EvaluarPunto compares against in
        ' the tests: a reading of 7 rates Alarma, 12 Peligro and 2 Normal.
        Dim P As New PuntoDeVibracion With {.Maquina = Maquina, .Numero = 1, .Nombre = Nombre, _
            .Direccion = Enu.Direccion.Horizontal, .Velocidad = True, .VelocidadHigh = 5, .VelocidadHighHigh = 10}
        PuntoService.InsertPunto(P)
        Return P
    End Function

End Class

''' <summary>
''' The collection name ties the fixture to each class marked Collection("BaseDeDatos"), so xUnit
''' builds one BaseDeDatosTemporal for all of them and runs their tests one after another, never in
''' parallel.
''' </summary>
<CollectionDefinition("BaseDeDatos")>
Public Class ColeccionBaseDeDatos
    Implements ICollectionFixture(Of BaseDeDatosTemporal)
End Class
