Imports Dalnolix.MAINTraq.Rodamientos
Imports Dalnolix.MAINTraq.Rodamientos.Service
Imports Dalnolix.MainTraq.Presentacion

''' <summary>The point dialogs, as 017 opens them from a machine (NuevoPunto*) and from a point (ShowProperty).</summary>
<Collection("Planta")>
Public Class PuntosTests

    ''' <summary>A bearing in the catalogue, through its own services.</summary>
    Private Shared Sub Catalogo()
        ' Opens the bearing database through its own service, adds bearing 6205 only if it is
        ' missing, because the fixture is shared, and closes it again.
        Dim Msg As Object = Nothing
        Assert.True(RodamientoDBService.SelectDataBase(Msg))
        If RodamientoService.GetRodamiento("SKF", "6205") Is Nothing Then
            ' The 52 mm outer diameter and the 9 balls are the figures the envelope alarms are
            ' later computed from.
            Dim R As New Rodamiento With {.Fabricante = FabricanteService.Insert("SKF").Fabricante, .Nombre = "6205", .NumeroBolas = 9,
                .DiametroExterior = 52, .DiametroInterior = 25, .DiametroBola = 7.94F, .FactorBpfo = 3.585F}
            RodamientoService.Insert(R)
        End If
        RodamientoDBService.CloseDataBase()
    End Sub

    <Fact>
    Public Sub CrearPuntoDeVibracion_EnLaImagen_ConRodamientoFiltroIsoYRecomendados()
        Catalogo()
        Dim M = Planta.NuevaMaquina("Bomba alimentación")
        ' The PointF is the point's place on the machine picture, stored as Coordenada.
        Dim F As New FormPuntoDeVibracion(M.IdMaquina, New PointF(120, 45))
        Dim P As New Pantalla(
            Sub(Frm)
                Parte(Of TextBox)(Frm, "TB_Nombre").Text = "LOA horizontal"
                ElegirEnLista(Frm, "CB_Direccion", "Horizontal")
                ElegirEnLista(Frm, "CB_Ubicacion", "Equipo conducido")
                ElegirEnLista(Frm, "CB_Sensor", "Aceleración")
                ElegirEnLista(Frm, "CB_Lubricante", "Grasa")
                ElegirEnLista(Frm, "CB_TipoApoyo", "Rodamiento")
                ' This button opens the bearing search, which the next step answers.
                Clic(Frm, "B_BuscarRodamiento")
            End Sub,
            Sub(Buscar)
                Parte(Of TextBox)(Buscar, "TB_Rodamiento").Text = "6205"
                ' Typing "6205" filters the results; the first row is chosen.
                Parte(Of ListView)(Buscar, "LV_Resultado").Items(0).Selected = True
                Clic(Buscar, "B_Aceptar")
            End Sub,
            Sub(Frm)
                Assert.Equal("SKF-6205", Parte(Of Label)(Frm, "L_Rodamiento").Text)
                Pestaña(Frm, "TC_Punto", "TP_Variables")
                ' ISO takes the limits from the machine's power and foundation, which NuevaMaquina
                ' sets to 100 kW and rigid.
                Clic(Frm, "B_Iso")
                Parte(Of Object)(Frm, "NB_RpmNominal").Value = 900
                ' The RPM is set to 900 before Recommended is pressed, so the values are the ones
                ' for below 1000 rpm.
                Clic(Frm, "B_ValoresRecomendados")
                ' This button opens the envelope filter dialog, which the next step fills in.
                Clic(Frm, "B_EnvolventeConfig")
            End Sub,
            Sub(Filtro)
                Parte(Of RadioButton)(Filtro, "RB_FiltroP").Checked = True
                Parte(Of NumericUpDown)(Filtro, "NB_FrecMin").Value = 2000
                Parte(Of NumericUpDown)(Filtro, "NB_FrecMax").Value = 8000
                Parte(Of NumericUpDown)(Filtro, "NB_DuracionImpactos").Value = 3
                Clic(Filtro, "B_Aceptar")
            End Sub,
            Sub(Frm) Clic(Frm, "B_Aceptar"))

        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))

        Dim Punto = CType(PuntoService.GetPunto(F.Punto.IdPunto), PuntoDeVibracion)
        Assert.Equal(M.IdMaquina, Punto.Maquina)
        Assert.Equal("LOA horizontal", Punto.Nombre)
        Assert.Equal(Enu.Direccion.Horizontal, Punto.Direccion)
        Assert.Equal(Enu.Ubicacion.EquipoConducido, Punto.Ubicacion)
        Assert.Equal(Enu.Sensor.Aceleracion, Punto.Sensor)
        Assert.Equal(Enu.Lubricacion.Grasa, Punto.Lubricacion)
        Assert.Equal(New PointF(120, 45), Punto.Coordenada)
        Assert.Equal(Enu.Apoyo.Rodamiento, Punto.Apoyo)
        Assert.Equal("SKF@6205", Punto.Rodamiento)
        ' ISO 10816 for 100 kW on a rigid foundation; recommended acceleration below 1000 rpm.
        Assert.Equal({7.1F, 11.0F}, {Punto.VelocidadHigh, Punto.VelocidadHighHigh})
        Assert.Equal({0.5F, 1.0F}, {Punto.AceleracionHigh, Punto.AceleracionHighHigh})
        Assert.Equal(900.0F, Punto.Rpm)
        ' The filter limits are stored as floats, so they are turned to integers to compare with
        ' the impact duration.
        Assert.Equal({2000, 8000, 3}, {CInt(Punto.FminPasabanda), CInt(Punto.FmaxPasabanda), Punto.DuracionImpacto})
    End Sub

    <Fact>
    Public Sub AlarmasDeEnvolventePorConfiguracion_ConElRodamientoDelPunto()
        Catalogo()
        Dim M = Planta.NuevaMaquina("Ventilador de tiro")
        Dim Pto = NuevoPunto(M.IdMaquina, "LOA")
        Pto.Envolvente = True
        Pto.Apoyo = Enu.Apoyo.Rodamiento
        Pto.Rodamiento = "SKF@6205"
        ' The point is set up as an envelope point on a catalogued bearing before the alarms are
        ' computed.
        Pto.FmaxPasabanda = 10000
        PuntoService.UpdatePunto(Pto)
        ' Only a message box comes up, so the single step answers it and Correr runs a Sub with no
        ' result to check.
        Dim P As New Pantalla(Responder(DialogResult.OK))
        P.Correr(Sub() MaquinaPresentacion.ConfigurarAlarmasEnvolventeConConfiguracion(M.IdMaquina))
        Assert.Equal({"Las alarmas globales se configuraron correctamente."}, P.Mensajes)
        ' 9^0.43 * 0.000326 * 1500 rpm * 52^0.55, from the bearing's 52 mm outer diameter.
        Dim Punto = CType(PuntoService.GetPunto(Pto.IdPunto), PuntoDeVibracion)
        ' Asserts with two decimals. 9^0.43 ≈ 2.572, 0.000326 × 1500 ≈ 0.489, 52^0.55 ≈ 8.786, and
        ' their product is ≈ 11.05.
        Assert.Equal(11.05, Punto.EnvolventeHighHigh, 2)
        ' 3.68 is a third of 11.05.
        Assert.Equal(3.68, Punto.EnvolventeHigh, 2)
    End Sub

    <Fact>
    Public Sub PuntoDeVibracion_ReglasDeIsoRecomendadosYFiltro()
        Dim M = Planta.NuevaMaquina("Sin configurar")
        ' Power −1, an undefined foundation and RPM −1 leave the machine without the data ISO and
        ' Recommended need.
        M.Potencia = -1
        M.Fundacion = Enu.Fundacion.NoDefinido
        M.Rpm = -1
        MaquinaService.UpdateMaquina(M)
        Dim F As New FormPuntoDeVibracion(M.IdMaquina)
        ' ISO and Recommended each raise a message answered OK; the filter with its minimum above
        ' its maximum raises a question answered No; then the point is accepted.
        Dim P As New Pantalla(
            Sub(Frm)
                Pestaña(Frm, "TC_Punto", "TP_Variables")
                Clic(Frm, "B_Iso")
            End Sub,
            Responder(DialogResult.OK),
            Sub(Frm) Clic(Frm, "B_ValoresRecomendados"),
            Responder(DialogResult.OK),
            Sub(Frm) Clic(Frm, "B_EnvolventeConfig"),
            Sub(Filtro)
                Parte(Of RadioButton)(Filtro, "RB_FiltroP").Checked = True
                Parte(Of NumericUpDown)(Filtro, "NB_FrecMin").Value = 6000
                Parte(Of NumericUpDown)(Filtro, "NB_FrecMax").Value = 3000
                Clic(Filtro, "B_Aceptar")
            End Sub,
            Responder(DialogResult.No),
            Sub(Frm) Clic(Frm, "B_Aceptar"))

        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))

        ' The three texts come in the order the steps raised them.
        Assert.Equal({"Configure la fundación y la potencia de la máquina para calcular los valores ISO 10816.",
                      "Configure las RPM nominales del punto para calcular los valores recomendados.",
                      "La frecuencia mínima del filtro debe ser menor que la máxima." & vbCrLf & "¿Desea corregirla?"}, P.Mensajes)
        ' The new point's own limits and filter stay.
        Dim Punto = CType(PuntoService.GetPunto(F.Punto.IdPunto), PuntoDeVibracion)
        ' These are the new point's own limits, left as they were by the refused ISO and
        ' Recommended steps.
        Assert.Equal({4.5F, 9.0F}, {Punto.VelocidadHigh, Punto.VelocidadHighHigh})
        Assert.Equal({1.0F, 2.0F}, {Punto.AceleracionHigh, Punto.AceleracionHighHigh})
        ' Answering No kept the point's own filter of 1000–5000 Hz instead of the 6000–3000
        ' entered.
        Assert.Equal({1000, 5000}, {CInt(Punto.FminPasabanda), CInt(Punto.FmaxPasabanda)})
    End Sub

    <Fact>
    Public Sub EditarPuntoDeVibracion_YSoloLectura()
        Dim M = Planta.NuevaMaquina("Reductor")
        ' Setting 90 kW gives the ISO button the data it needs on the default rigid foundation.
        M.Potencia = 90
        MaquinaService.UpdateMaquina(M)
        ' The point is inserted directly with every limit and a catalogued bearing, so the dialog
        ' opens on a complete record.
        Dim Nuevo As New PuntoDeVibracion With {.Maquina = M.IdMaquina, .Numero = 2, .Nombre = "Eje lento",
            .Velocidad = True, .VelocidadHigh = 4.5F, .VelocidadHighHigh = 9, .AceleracionHigh = 1, .AceleracionHighHigh = 2,
            .DesplazamientoHigh = 50, .DesplazamientoHighHigh = 100, .EnvolventeHigh = 2, .EnvolventeHighHigh = 3,
            .TiempoObservacion = 1, .Rodamiento = "SKF@6205",
            .Apoyo = Enu.Apoyo.Rodamiento, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 2}
        PuntoService.InsertPunto(Nuevo)
        ' Point menu > Propiedades.
        Dim P As New Pantalla(
            Sub(Frm)
                Assert.Equal("SKF-6205", Parte(Of Label)(Frm, "L_Rodamiento").Text)
                Parte(Of NumericUpDown)(Frm, "NB_Numero").Value = 3
                Parte(Of TextBox)(Frm, "TB_Nombre").Text = ""
                ElegirEnLista(Frm, "CB_Direccion", "Axial")
                Pestaña(Frm, "TC_Punto", "TP_Variables")
                Clic(Frm, "B_Iso")
                ElegirEnLista(Frm, "CB_TiempoObs", "5")
                Clic(Frm, "B_Aceptar")
            End Sub)
        ' ShowProperty builds and shows the dialog itself, so Correr runs a Sub and the result is
        ' read from the database.
        P.Correr(Sub() PuntoPresentacion.ShowProperty(Nuevo.IdPunto))
        Dim Punto = CType(PuntoService.GetPunto(Nuevo.IdPunto), PuntoDeVibracion)
        ' With no name the point is named after its number and direction.
        Assert.Equal("3 - Axial", Punto.Nombre)
        ' ISO 10816 for the machine's 90 kW on a rigid foundation.
        Assert.Equal({7.1F, 11.0F}, {Punto.VelocidadHigh, Punto.VelocidadHighHigh})
        ' The "5" chosen in the combo is stored as the observation time.
        Assert.Equal(5, Punto.TiempoObservacion)
        ' The bearing is kept although the dialog never touched it.
        Assert.Equal("SKF@6205", Punto.Rodamiento)

        P = New Pantalla(
            Sub(Frm)
                ' In read-only mode this dialog disables the name box, unlike the machine dialog,
                ' which makes it ReadOnly.
                Assert.False(Parte(Of TextBox)(Frm, "TB_Nombre").Enabled)
                Assert.False(Parte(Of Button)(Frm, "B_BuscarRodamiento").Visible)
                Assert.False(Parte(Of NumericUpDown)(Frm, "NB_VelocidadH").Enabled)
                Assert.False(Parte(Of Button)(Frm, "B_Aceptar").Visible)
                Clic(Frm, "B_Cancelar")
            End Sub)
        P.Correr(Sub() PuntoPresentacion.ShowProperty(Nuevo.IdPunto, True))
    End Sub

    <Fact>
    Public Sub CrearPuntoDeTemperaturaEnLaImagen_YEditarlo()
        Dim M = Planta.NuevaMaquina("Motor principal")
        ' No name is typed, so the point is named from its default number 1 and the chosen
        ' location.
        Dim F As New FormPuntoDeTemperatura(M.IdMaquina, New PointF(10, 20))
        Dim P As New Pantalla(
            Sub(Frm)
                Parte(Of NumericUpDown)(Frm, "NB_TemperaturaH").Value = 70
                Parte(Of NumericUpDown)(Frm, "NB_TemperaturaHH").Value = 90
                ElegirEnLista(Frm, "CB_Ubicacion", "Transmisión")
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))
        Dim Punto = CType(PuntoService.GetPunto(F.Punto.IdPunto), PuntoDeTemperatura)
        Assert.Equal(Enu.TipoDePunto.Temperatura, Punto.Tipo)
        Assert.Equal("1 - Transmisión", Punto.Nombre)
        ' Both temperature limits are stored as typed.
        Assert.Equal({70.0F, 90.0F}, {Punto.TemperaturaHigh, Punto.TemperaturaHighHigh})
        Assert.Equal(New PointF(10, 20), Punto.Coordenada)

        Dim Edicion As New FormPuntoDeTemperatura(Punto, False)
        P = New Pantalla(
            Sub(Frm)
                Parte(Of TextBox)(Frm, "TB_Nombre").Text = "Rodamiento lado acople"
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, P.Correr(Function() Edicion.ShowDialog()))
        Assert.Equal("Rodamiento lado acople", PuntoService.GetPunto(Punto.IdPunto).Nombre)
    End Sub

    <Fact>
    Public Sub CrearPuntoDeCorriente_YSoloLectura()
        Dim M = Planta.NuevaMaquina("Motor de cinta")
        ' Built from the machine id alone, the current point gets no place on the picture.
        Dim F As New FormPuntoDeCorriente(M.IdMaquina)
        Dim P As New Pantalla(
            Sub(Frm)
                Parte(Of NumericUpDown)(Frm, "NB_Numero").Value = 2
                Parte(Of NumericUpDown)(Frm, "NB_CorrienteH").Value = 35
                Parte(Of NumericUpDown)(Frm, "NB_CorrienteHH").Value = 45
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))
        Dim Punto = CType(PuntoService.GetPunto(F.Punto.IdPunto), PuntoDeCorriente)
        Assert.Equal(Enu.TipoDePunto.Corriente, Punto.Tipo)
        ' With no name, the point is named from its number and its type.
        Assert.Equal("2 - Corriente", Punto.Nombre)
        Assert.Equal({35.0F, 45.0F}, {Punto.CorrienteHigh, Punto.CorrienteHighHigh})

        ' True opens the stored point read-only, so its limits are disabled and only Cancel closes
        ' it.
        Dim Lectura As New FormPuntoDeCorriente(Punto, True)
        P = New Pantalla(
            Sub(Frm)
                Assert.False(Parte(Of NumericUpDown)(Frm, "NB_CorrienteH").Enabled)
                Assert.False(Parte(Of Button)(Frm, "B_Aceptar").Visible)
                Clic(Frm, "B_Cancelar")
            End Sub)
        Assert.Equal(DialogResult.Cancel, P.Correr(Function() Lectura.ShowDialog()))
    End Sub

End Class
