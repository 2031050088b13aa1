Imports Dalnolix.MAINTraq.Fallas.Service

''' <summary>
''' The working folder (CarpetaDeTrabajo) with a machine database "Planta" and the faults database,
''' with rows made for each query:
''' Bomba: measured 3 days ago, in alarm, diagnosis of observation not fulfilled (high priority,
''' fault DES) 2 days ago, maintenance "Cambio de rodamiento" 3 days ago.
''' Compresor: measured 60 days ago, in danger, stopped 59 days ago, maintenance "Alineación" 45 days ago.
''' Ventilador: measured 25 days ago, normal, observation fulfilled (low, fault ROD) 20 days ago,
''' then diagnosed normal 5 days ago.
''' Motor nuevo: a point never measured, no state, no diagnosis.
''' </summary>
Public Class BaseDeConsultas
    Inherits CarpetaDeTrabajo

    Public Sub New()
        MyBase.New("MAINTraq-Fallas.mdb")
        Abrir()
        Dim Norte = NuevaCarpeta("Norte")

        Dim Bomba = NuevaMaquina(Norte.IdCarpeta, "Bomba", -3, 7)
        Dim Compresor = NuevaMaquina(Norte.IdCarpeta, "Compresor", -60, 12)
        Dim Ventilador = NuevaMaquina(Norte.IdCarpeta, "Ventilador", -25, 1)
        NuevaMaquina(Norte.IdCarpeta, "Motor nuevo", 0, 0)

        NuevoDiagnostico(Bomba, -2, Enu.DiagnosticoDeMaquina.Observada, "Cambiar rodamiento", False, Enu.Prioridad.Alta, "DES")
        NuevoDiagnostico(Compresor, -59, Enu.DiagnosticoDeMaquina.Parada, "", False, Enu.Prioridad.SinPrioridad, Nothing)
        NuevoDiagnostico(Ventilador, -20, Enu.DiagnosticoDeMaquina.Observada, "Ajustar correa", True, Enu.Prioridad.Baja, "ROD")
        NuevoDiagnostico(Ventilador, -5, Enu.DiagnosticoDeMaquina.Normal, "", False, Enu.Prioridad.SinPrioridad, Nothing)

        MantenimientoService.InsertMantenimiento(New Mantenimiento With {.Maquina = Bomba, .Fecha = Today.AddDays(-3), _
            .Titulo = "Cambio de rodamiento", .Descripcion = "Lado acople, con grasa nueva"})
        MantenimientoService.InsertMantenimiento(New Mantenimiento With {.Maquina = Compresor, .Fecha = Today.AddDays(-45), _
            .Titulo = "Alineación", .Descripcion = "Motor y compresor"})

        Dim TextoError As Object = Nothing
        Assert.True(FallasDBService.SelectDataBase(TextoError), CStr(TextoError))
        FallasService.Insert(New Dalnolix.MAINTraq.Fallas.Entity.Falla With {.Codigo = "DES", .Falla = "Desbalanceo"})
        FallasService.Insert(New Dalnolix.MAINTraq.Fallas.Entity.Falla With {.Codigo = "ROD", .Falla = "Rodamiento dañado"})
        FallasDBService.CloseDataBase()
    End Sub

    ''' <summary>A machine with one vibration point (alarm at 5, danger at 10 mm/s), measured Dias
    ''' days from today at Velocidad and rated; Dias 0 leaves it unmeasured.</summary>
    Private Function NuevaMaquina(Carpeta As Integer, Nombre As String, Dias As Integer, Velocidad As Single) As Integer
        Dim M As New Maquina With {.Carpeta = Carpeta, .Nombre = Nombre, .Rpm = 1500, .Potencia = 75, _
            .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
        MaquinaService.InsertMaquina(M)
        Dim P As New PuntoDeVibracion With {.Maquina = M.IdMaquina, .Numero = 1, .Nombre = "1H", _
            .Direccion = Enu.Direccion.Horizontal, .Velocidad = True, .VelocidadHigh = 5, .VelocidadHighHigh = 10}
        PuntoService.InsertPunto(P)
        If Dias <> 0 Then
            MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = Now.AddDays(Dias), .Velocidad = Velocidad})
            MaquinaService.EvaluarMaquina(M.IdMaquina)
        End If
        Return M.IdMaquina
    End Function

    Private Sub NuevoDiagnostico(Maquina As Integer, Dias As Integer, Tipo As Enu.DiagnosticoDeMaquina, Observacion As String, _
                                 Cumplida As Boolean, Prioridad As Enu.Prioridad, Falla As String)
        DiagnosticoService.InsertDiagnostico(New Diagnostico With {.Maquina = Maquina, .Fecha = Now.AddDays(Dias), _
            .Responsable = "Inspector", .Tipo = Tipo, .Observacion = Observacion, .ObservacionCumplida = Cumplida, _
            .Prioridad = Prioridad, .Falla = Falla})
    End Sub

End Class

<CollectionDefinition("Consultas")>
Public Class ColeccionConsultas
    Implements ICollectionFixture(Of BaseDeConsultas)
End Class
