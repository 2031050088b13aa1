''' <summary>
''' The machine menu's alarm and mask settings and what it does with the measurements: save the
''' last ones to a text file, copy them, delete them by date.
''' </summary>
<Collection("Planta")>
Public Class MedicionesTests

    ''' <summary>
    ''' CType throws InvalidCastException if the point is not a vibration point.
    ''' </summary>
    Private Shared Function Vib(Punto As Integer) As PuntoDeVibracion
        Return CType(PuntoService.GetPunto(Punto), PuntoDeVibracion)
    End Function

    <Fact>
    Public Sub AlarmasGlobales_PorIsoPorConfiguracionYPorUltimaMedicion()
        Dim C = NuevaCarpeta("Alarmas")
        Dim M = NuevaMaquina(C.IdCarpeta, "Bomba ISO")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        ' The last reading has velocity 4 and acceleration 0.8. The alarms set from the last
        ' measurement are derived from these values.
        MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = Now.AddDays(-1), .Velocidad = 4, .Aceleracion = 0.8F})
        ' The first two responses accept the success messages of the ISO setting and the
        ' configured setting. The dialog then sets the last-measurement levels, and the final
        ' response accepts their message, so three messages are collected.
        Dim Pant As New Pantalla(
            Responder(DialogResult.OK),
            Responder(DialogResult.OK),
            Sub(F)
                ' The levels are set 25 % and 50 % above the reading.
                Parte(Of NumericUpDown)(F, "NUD_Alarma").Value = 25
                Parte(Of NumericUpDown)(F, "NUD_Peligro").Value = 50
                Clic(F, "B_Aceptar")
            End Sub,
            Responder(DialogResult.OK))
        Pant.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Menu("Alarmas/Bomba ISO", "MI_AlarVelo_Iso")
                ' 75 kW on a rigid foundation: 7.1 and 11 mm/s.
                Assert.Equal(7.1F, Vib(P.IdPunto).VelocidadHigh)
                Assert.Equal(11.0F, Vib(P.IdPunto).VelocidadHighHigh)
                E.Menu("Alarmas/Bomba ISO", "MI_AlarAce_Confi")
                Assert.Equal(1.0F, Vib(P.IdPunto).AceleracionHigh)
                Assert.Equal(2.0F, Vib(P.IdPunto).AceleracionHighHigh)
                E.Menu("Alarmas/Bomba ISO", "MI_AlarVelo_UltiMedi")
            End Sub)
        ' With a velocity reading of 4, the levels come out as 4 × 1.25 = 5 and 4 × 1.5 = 6.
        Assert.Equal(5.0F, Vib(P.IdPunto).VelocidadHigh)
        Assert.Equal(6.0F, Vib(P.IdPunto).VelocidadHighHigh)
        Assert.Equal(3, Pant.Mensajes.Count)
        Assert.All(Pant.Mensajes, Sub(T) Assert.Equal("Las alarmas globales se configuraron correctamente.", T))

        ' Without the machine's power the ISO levels can't be chosen, and nothing changes.
        Dim SinDatos = NuevaMaquina(C.IdCarpeta, "Sin potencia")
        ' A power of -1 is stored, so the machine has no power set.
        SinDatos.Potencia = -1
        MaquinaService.UpdateMaquina(SinDatos)
        Dim P2 = NuevoPunto(SinDatos.IdMaquina, "1H")
        Pant = New Pantalla(Responder(DialogResult.OK))
        Pant.Correr(Sub() Explorador.Abrir().Menu("Alarmas/Sin potencia", "MI_AlarVelo_Iso"))
        Assert.Equal({"Falta configurar la potencia de la máquina."}, Pant.Mensajes)
        Assert.Equal(5.0F, Vib(P2.IdPunto).VelocidadHigh)
    End Sub

    <Fact>
    Public Sub AlarmasDeAceleracionPorUltimaMedicion_UnPuntoSinMedicionSeAvisa()
        Dim M = NuevaMaquina(NuevaCarpeta("Sin lectura").IdCarpeta, "Bomba nueva")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        Medir(P.IdPunto, Now.AddDays(-1), 4)
        ' Point 2H is created without any measurement.
        NuevoPunto(M.IdMaquina, "2H", 2)
        Dim Pant As New Pantalla(
            Sub(F)
                Parte(Of NumericUpDown)(F, "NUD_Alarma").Value = 25
                Parte(Of NumericUpDown)(F, "NUD_Peligro").Value = 50
                Clic(F, "B_Aceptar")
            End Sub,
            Responder(DialogResult.OK))
        ' With the same 25 % and 50 %, 1H's acceleration reading of 1 gives 1.25 for the alarm.
        ' The point with no reading makes the run report a partial failure.
        Pant.Correr(Sub() Explorador.Abrir().Menu("Sin lectura/Bomba nueva", "MI_AlarAce_UltiMedi"))
        ' The measured point takes its alarms from its reading of 1; the other has none to take.
        Assert.Equal(1.25F, Vib(P.IdPunto).AceleracionHigh)
        Assert.Equal({"Algunas alarmas globales no pudieron configurarse."}, Pant.Mensajes)
    End Sub

    <Fact>
    Public Sub AlarmasDeCorrientePorUltimaMedicion()
        Dim M = NuevaMaquina(NuevaCarpeta("Corrientes").IdCarpeta, "Molino")
        ' The fields set to -1 are left unset, and the limits of 35 and 45 are overwritten by the
        ' menu step.
        Dim P As New PuntoDeCorriente With {.Maquina = M.IdMaquina, .Numero = 1, .Nombre = "Fase R", .Rodamiento = "-1",
            .Eje = -1, .Ruta = -1, .Secuencia = -1, .CorrienteHigh = 35, .CorrienteHighHigh = 45}
        PuntoService.InsertPunto(P)
        MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = Now.AddDays(-1), .Corriente = 400})
        ' The percentage dialog is accepted unchanged, then the success message.
        Dim Pant As New Pantalla(Sub(F) Clic(F, "B_Aceptar"), Responder(DialogResult.OK))
        Pant.Correr(Sub() Explorador.Abrir().Menu("Corrientes/Molino", "MI_AlarCorr_UltiMed"))
        Assert.Equal({"Las alarmas globales se configuraron correctamente."}, Pant.Mensajes)
        ' 150 % and 200 % of a 400 A reading, below the 2000 A cap.
        Dim C = CType(PuntoService.GetPunto(P.IdPunto), PuntoDeCorriente)
        Assert.Equal({600.0F, 800.0F}, {C.CorrienteHigh, C.CorrienteHighHigh})
    End Sub

    <Fact>
    Public Sub TodasLasAlarmasYMascaras_DesdeLaUltimaMedicion()
        Dim C = NuevaCarpeta("Mascaras")
        Dim M = NuevaMaquina(C.IdCarpeta, "Ventilador")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        ' A velocity reading of 4 gives 4 × 1.5 = 6 and 4 × 2 = 8.
        Medir(P.IdPunto, Now.AddDays(-1), 4)
        NuevoEspectro(P.IdPunto, Now.AddDays(-1))
        Dim Pant As New Pantalla(Responder(DialogResult.OK))
        Pant.Correr(Sub() Explorador.Abrir().Menu("Mascaras/Ventilador", "MIMaquina_ConfigurarAlarmasYMascaras"))
        Assert.Equal({"Las alarmas se configuraron correctamente."}, Pant.Mensajes)
        ' Alarm at 150 % and danger at 200 % of the last reading.
        Assert.Equal(6.0F, Vib(P.IdPunto).VelocidadHigh)
        Assert.Equal(8.0F, Vib(P.IdPunto).VelocidadHighHigh)
        ' The mask is stored as a Single array on the point's single analysis.
        Dim Mascara = CType(AnalisisService.GetAnalisisDePunto(P.IdPunto).Cast(Of Analisis)().Single().Mascara, Single())
        ' Ten bands: a start frequency and three values per band.
        Assert.Equal(31, Mascara.Length)
    End Sub

    <Fact>
    Public Sub UltimasMediciones_AArchivoYAlPortapapeles()
        Dim C = NuevaCarpeta("Informe")
        Dim M = NuevaMaquina(C.IdCarpeta, "Compresor")
        Dim P1 = NuevoPunto(M.IdMaquina, "LOA")
        Dim P2 = NuevoPunto(M.IdMaquina, "LA", 2)
        ' The compressor's second point reads 12 and the dryer reads 1. After evaluation, only the
        ' compressor counts as a machine in alarm, so the alarm file must leave the dryer out.
        Medir(P1.IdPunto, Now.AddDays(-2), 2.5F)
        Medir(P2.IdPunto, Now.AddDays(-1), 12)
        MaquinaPresentacion.Evaluar(M.IdMaquina)
        Dim Normal = NuevaMaquina(C.IdCarpeta, "Secador")
        Medir(NuevoPunto(Normal.IdMaquina, "1H").IdPunto, Now.AddDays(-1), 1)
        MaquinaPresentacion.Evaluar(Normal.IdMaquina)
        ' Unique temporary names keep separate runs from finding each other's files.
        Dim Archivo = Path.Combine(Path.GetTempPath(), "ultimas-" & Guid.NewGuid().ToString("N") & ".txt")
        Dim EnAlarma = Path.Combine(Path.GetTempPath(), "alarma-" & Guid.NewGuid().ToString("N") & ".txt")
        Dim Copiado As String = Nothing
        ' The responses follow the two saving steps, each a file choice followed by its message.
        ' Copying to the clipboard needs no response.
        Dim Pant As New Pantalla(ElegirArchivo(Archivo), Responder(DialogResult.OK), ElegirArchivo(EnAlarma), Responder(DialogResult.OK))
        Pant.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Menu("Informe/Compresor", "MIMaquina_UltimasMediciones")
                E.Menu("Informe", "MICarpetaM_UltimasMedicionesAlarma")
                E.Menu("Informe/Compresor", "MIMaquina_CopiarMediciones")
                ' The clipboard is read inside the run, on the same thread that copied the text to
                ' it.
                Copiado = Clipboard.GetText()
            End Sub)
        Assert.Equal({"El archivo se generó correctamente.", "El archivo se generó correctamente."}, Pant.Mensajes)
        ' A header, then one row per point and enabled variable (acceleration and velocity).
        Dim Lineas = File.ReadAllLines(Archivo).Select(Function(L) L.Replace(",", ".")).ToArray()
        ' The file holds one header line plus two points times two variables, which makes 5 lines.
        Assert.Equal(5, Lineas.Length)
        ' The final empty element adds a trailing tab, so "10" must be a whole field and not the
        ' start of a longer number.
        Assert.Contains(Lineas, Function(L) L.StartsWith(String.Join(vbTab, "Informe", "Compresor", "LOA", "1", "H", "Velocidad", "2.5", "5", "10", "")))
        ' Only the machines in alarm.
        Dim Alarma = File.ReadAllText(EnAlarma)
        Assert.Contains(vbTab & "Compresor" & vbTab & "LA" & vbTab, Alarma)
        Assert.DoesNotContain("Secador", Alarma)
        ' Splitting on CRLF yields 3 parts.
        Assert.Equal(3, Copiado.Split({vbCrLf}, StringSplitOptions.None).Length)
        Assert.Contains("LA 2 H" & vbTab, Copiado)

        ' A path whose folder is a file: the error is shown, for the machine and for the folder.
        Dim SinCarpeta = Path.Combine(Archivo, "ultimas.txt")
        Pant = New Pantalla(ElegirArchivo(SinCarpeta), Responder(DialogResult.OK), ElegirArchivo(SinCarpeta), Responder(DialogResult.OK))
        Pant.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Menu("Informe/Compresor", "MIMaquina_UltimasMediciones")
                E.Menu("Informe", "MICarpetaM_UltimasMedicionesTodas")
            End Sub)
        Assert.Equal({"No se pudo generar el archivo.", "No se pudo generar el archivo."}, Pant.Mensajes)
    End Sub

    <Fact>
    Public Sub BorrarMedicionesDeLaMaquina_EntreDosFechas()
        Dim C = NuevaCarpeta("Limpieza")
        Dim M = NuevaMaquina(C.IdCarpeta, "Reductor")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        For Dias As Integer = 1 To 4
            ' The readings are taken 10, 20, 30 and 40 days ago at 9:00, with values 1 to 4.
            Medir(P.IdPunto, Today.AddDays(-10 * Dias).AddHours(9), Dias)
        Next
        Dim Pant As New Pantalla(
            Sub(F)
                ' The range from 35 to 15 days ago holds only the readings from 20 and 30 days
                ' ago, with values 2 and 3, so 1 and 4 remain.
                Parte(Of DateTimePicker)(F, "DTP_Mediciones_Desde").Value = Today.AddDays(-35)
                Parte(Of DateTimePicker)(F, "DTP_Mediciones_Hasta").Value = Today.AddDays(-15)
                Clic(F, "B_EliminarDatos")
            End Sub,
            Responder(DialogResult.Yes),
            AceptarAlTerminar())
        Pant.Correr(Sub() Explorador.Abrir().Menu("Limpieza/Reductor", "MIMaquina_EliminarDatos"))
        Dim Quedan = MedicionService.GetMediciones(P.IdPunto, Today.AddYears(-1), Now).Cast(Of Medicion)().Select(Function(X) X.Velocidad).OrderBy(Function(X) X)
        Assert.Equal({1.0F, 4.0F}, Quedan)
    End Sub

    <Fact>
    Public Sub EliminarDatosViejos_PorCategoriaYRangoDeFechas()
        Dim C = NuevaCarpeta("Depuracion")
        Dim M = NuevaMaquina(C.IdCarpeta, "Prensa")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        ' The old records fall 20 days ago, inside the range from 30 to 10 days back. The newer
        ' reading and the maintenance from today fall outside it.
        Dim Viejo = Today.AddDays(-20).AddHours(8)
        Medir(P.IdPunto, Viejo, 2)
        Medir(P.IdPunto, Today.AddHours(-1), 3)
        NuevoEspectro(P.IdPunto, Viejo)
        Dim D As New Diagnostico With {.Maquina = M.IdMaquina, .Fecha = Viejo, .Responsable = "Jefe",
            .Tipo = Enu.DiagnosticoDeMaquina.Normal, .Observacion = "", .Falla = "", .Prioridad = Enu.Prioridad.SinPrioridad}
        DiagnosticoService.InsertDiagnostico(D)
        ' The diagnosis's attachment folder sits under the database folder and is named by the
        ' diagnosis id. Deleting the diagnosis must remove the folder too.
        Dim Adjuntos = Path.Combine(DataBaseService.GetDataBaseSeleccionada().Path, "Diagnosticos", D.IdDiagnostico.ToString())
        Directory.CreateDirectory(Adjuntos)
        Dim Mant As New Mantenimiento With {.Maquina = M.IdMaquina, .Fecha = Today.AddHours(-2), .Titulo = "Reciente", .Descripcion = ""}
        MantenimientoService.InsertMantenimiento(Mant)
        Dim Desde = Today.AddDays(-30), Hasta = Today.AddDays(-10)
        Dim Pant As New Pantalla(
            Sub(F)
                For Each Categoria In {"Esp_FdO", "Diagnosticos", "Mantenimientos", "Mediciones"}
                    Parte(Of CheckBox)(F, "CB_" & Categoria).Checked = True
                    ' The check boxes use the name "Esp_FdO", while the date pickers use "EspFdO".
                    Dim Clave = If(Categoria = "Esp_FdO", "EspFdO", Categoria)
                    Parte(Of DateTimePicker)(F, "DTP_" & Clave & "_Desde").Value = Desde
                    Parte(Of DateTimePicker)(F, "DTP_" & Clave & "_Hasta").Value = Hasta
                Next
                Clic(F, "B_EliminarDatos")
            End Sub,
            Responder(DialogResult.Yes),
            AceptarAlTerminar())
        ' After the confirmation and the final acceptance, the dialog closes with OK.
        Pant.Correr(Sub() Assert.Equal(DialogResult.OK, New CtrEliminarDatos().ShowDialog()))
        Assert.Equal({3.0F}, MedicionService.GetMediciones(P.IdPunto, Today.AddYears(-1), Now).Cast(Of Medicion)().Select(Function(X) X.Velocidad))
        Assert.Null(EspectroService.GetLastEspectro(P.IdPunto, Enu.Variable.Velocidad))
        Assert.Empty(DiagnosticoService.GetDiagnosticosDeMaquina(M.IdMaquina))
        Assert.False(Directory.Exists(Adjuntos))
        Assert.Single(MantenimientoService.GetMantenimientosDeMaquina(M.IdMaquina))

        ' A range that ends before it starts deletes nothing and says which.
        Pant = New Pantalla(
            Sub(F)
                Parte(Of CheckBox)(F, "CB_Mediciones").Checked = True
                Parte(Of DateTimePicker)(F, "DTP_Mediciones_Desde").Value = Today
                ' The end date is set one day before the start date.
                Parte(Of DateTimePicker)(F, "DTP_Mediciones_Hasta").Value = Today.AddDays(-1)
                Clic(F, "B_EliminarDatos")
            End Sub,
            Responder(DialogResult.OK),
            Sub(F) F.Close())
        ' The dialog's result is not checked here. The last handler closes the dialog, which stays
        ' open after the date error.
        Pant.Correr(Sub() Call New CtrEliminarDatos().ShowDialog())
        Assert.Equal({"Las fechas no son correctas:" & vbCrLf & "- Mediciones: la fecha final debe ser posterior a la inicial."}, Pant.Mensajes)
        Assert.Single(MedicionService.GetMediciones(P.IdPunto, Today.AddYears(-1), Now))
    End Sub

End Class
