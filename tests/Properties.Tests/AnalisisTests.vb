''' <summary>The spectrum and waveform dialogs, as 017 opens them from a point (NuevoEspectro, NuevaFormaDeOnda)
''' and from an analysis (AnalisisPresentacion.ShowProperty).</summary>
<Collection("Planta")>
Public Class AnalisisTests

    ''' <summary>
    ''' Each call creates a new machine and stores point 1 on it: a current point with thresholds 10
    ''' and 20, or a vibration point with velocity on and thresholds 4.5 and 9.
    ''' </summary>
    Private Shared Function Punto(Corriente As Boolean) As Punto
        Dim M = Planta.NuevaMaquina(If(Corriente, "Motor de grúa", "Compresor"))
        Dim P As Punto = If(Corriente, New PuntoDeCorriente With {.CorrienteHigh = 10, .CorrienteHighHigh = 20},
            New PuntoDeVibracion With {.Velocidad = True, .VelocidadHigh = 4.5F, .VelocidadHighHigh = 9})
        P.Maquina = M.IdMaquina
        P.Numero = 1
        P.Nombre = "Punto 1"
        PuntoService.InsertPunto(P)
        Return P
    End Function

    ''' <summary>
    ''' Single throws unless the point has exactly one analysis of that type, so a second save of
    ''' the same type fails these checks.
    ''' </summary>
    Private Shared Function Analisis(P As Punto, Tipo As Enu.TipoDeAnalisis) As Analisis
        Return AnalisisService.GetAnalisisDePunto(P.IdPunto).Cast(Of Analisis)().Single(Function(A) A.Tipo = Tipo)
    End Function

    <Fact>
    Public Sub CrearEspectroYFormaDeOnda_DeUnPuntoDeVibracion()
        Dim P = Punto(False)
        ' Built from a point id and a sensor, the dialog creates a new spectrum when accepted.
        Dim FE As New FormEspectro(P.IdPunto, P.Sensor)
        Dim Pan As New Pantalla(
            Sub(Frm)
                Parte(Of RadioButton)(Frm, "RB_Aceleracion").Checked = True
                ElegirEnLista(Frm, "CB_Lineas", "3200")
                ElegirEnLista(Frm, "CB_Fmin", "0 Hz")
                Parte(Of ComboBox)(Frm, "CB_Fmax").SelectedIndex = 1
                Parte(Of Object)(Frm, "NB_Promedios").Value = 4
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, Pan.Correr(Function() FE.ShowDialog()))
        Dim Esp = Analisis(P, Enu.TipoDeAnalisis.Espectro)
        Assert.Equal(Enu.Variable.Aceleracion, Esp.Variable)
        ' The choices map to 3200 lines, a 0 Hz minimum, 5000 Hz from index 1 of CB_Fmax, and 4
        ' averages.
        Assert.Equal({3200, 0, 5000, 4}, {Esp.Cantidad, Esp.FrecuenciaMinima, Esp.FrecuenciaMaxima, Esp.Promedios})

        Dim FF As New FormFormaDeOnda(P.IdPunto, P.Sensor)
        Pan = New Pantalla(
            Sub(Frm)
                Parte(Of RadioButton)(Frm, "RB_Envolvente").Checked = True
                ElegirEnLista(Frm, "CB_Muestras", "8000")
                Parte(Of ComboBox)(Frm, "CB_Fs").SelectedIndex = 2
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, Pan.Correr(Function() FF.ShowDialog()))
        Dim Fdo = Analisis(P, Enu.TipoDeAnalisis.FormaDeOnda)
        Assert.Equal(Enu.Variable.Envolvente, Fdo.Variable)
        ' Index 2 of CB_Fs is stored as a sampling rate of 6000.
        Assert.Equal({8000, 6000}, {Fdo.Cantidad, Fdo.FrecuenciaMuestreo})
    End Sub

    <Fact>
    Public Sub EditarEspectro_YSoloLectura()
        Dim P = Punto(False)
        Dim Nuevo As New Analisis With {.Punto = P.IdPunto, .Tipo = Enu.TipoDeAnalisis.Espectro, .Variable = Enu.Variable.Velocidad,
            .Cantidad = 800, .FrecuenciaMaxima = 1200, .Promedios = 1, .FrecuenciaMuestreo = 3000, .Mascara = {0.0F}}
        AnalisisService.InsertAnalisis(Nuevo)
        ' Built from a stored analysis, with False, the dialog opens for editing.
        Dim F As New FormEspectro(Analisis(P, Enu.TipoDeAnalisis.Espectro), P.Sensor, False)
        Dim Pan As New Pantalla(
            Sub(Frm)
                ' A stored maximum of 1200 shows as index 3. After choosing index 4 and 400 lines,
                ' the stored maximum is 600.
                Assert.Equal(3, Parte(Of ComboBox)(Frm, "CB_Fmax").SelectedIndex)
                Parte(Of ComboBox)(Frm, "CB_Fmax").SelectedIndex = 4
                Assert.Equal("800", Parte(Of ComboBox)(Frm, "CB_Lineas").Text)
                ElegirEnLista(Frm, "CB_Lineas", "400")
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, Pan.Correr(Function() F.ShowDialog()))
        Dim Esp = Analisis(P, Enu.TipoDeAnalisis.Espectro)
        Assert.Equal({400, 600}, {Esp.Cantidad, Esp.FrecuenciaMaxima})
        Assert.Equal(Enu.Variable.Velocidad, Esp.Variable)

        ' With True the dialog is read-only: the maximum cannot be changed, Aceptar is hidden and
        ' the alarms button only shows them.
        Dim Lectura As New FormEspectro(Esp, P.Sensor, True)
        Pan = New Pantalla(
            Sub(Frm)
                Assert.False(Parte(Of ComboBox)(Frm, "CB_Fmax").Enabled)
                Assert.False(Parte(Of Button)(Frm, "B_Aceptar").Visible)
                Assert.Equal("Ver alarmas", Parte(Of Button)(Frm, "B_Alarmas").Text)
                Clic(Frm, "B_Cancelar")
            End Sub)
        Assert.Equal(DialogResult.Cancel, Pan.Correr(Function() Lectura.ShowDialog()))
    End Sub

    <Fact>
    Public Sub EditarEspectro_LineasFueraDeLaLista_SeConservan()
        Dim P = Punto(False)
        ' 200 lines is not among the list's choices; accepting without changes still keeps 200.
        AnalisisService.InsertAnalisis(New Analisis With {.Punto = P.IdPunto, .Tipo = Enu.TipoDeAnalisis.Espectro, .Variable = Enu.Variable.Velocidad,
            .Cantidad = 200, .FrecuenciaMaxima = 1200, .Promedios = 1, .FrecuenciaMuestreo = 3000, .Mascara = {0.0F}})
        Dim F As New FormEspectro(Analisis(P, Enu.TipoDeAnalisis.Espectro), P.Sensor, False)
        Dim Pan As New Pantalla(Sub(Frm) Clic(Frm, "B_Aceptar"))
        Assert.Equal(DialogResult.OK, Pan.Correr(Function() F.ShowDialog()))
        Assert.Equal(200, Analisis(P, Enu.TipoDeAnalisis.Espectro).Cantidad)
    End Sub

    <Fact>
    Public Sub CrearEspectroYFormaDeOnda_DeUnPuntoDeCorriente()
        Dim P = Punto(True)
        ' The current dialogs take no sensor and always store the Corriente variable; 6400 lines
        ' are stored with a maximum of 10000.
        Dim FE As New FormEspectroCorriente(P.IdPunto)
        Dim Pan As New Pantalla(
            Sub(Frm)
                ElegirEnLista(Frm, "CB_Lineas", "6400")
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, Pan.Correr(Function() FE.ShowDialog()))
        Dim Esp = Analisis(P, Enu.TipoDeAnalisis.Espectro)
        Assert.Equal(Enu.Variable.Corriente, Esp.Variable)
        Assert.Equal({6400, 10000}, {Esp.Cantidad, Esp.FrecuenciaMaxima})

        Dim FF As New FormFormaDeOndaCorriente(P.IdPunto)
        Pan = New Pantalla(
            Sub(Frm)
                ElegirEnLista(Frm, "CB_Muestras", "16000")
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, Pan.Correr(Function() FF.ShowDialog()))
        Dim Fdo = Analisis(P, Enu.TipoDeAnalisis.FormaDeOnda)
        Assert.Equal(Enu.Variable.Corriente, Fdo.Variable)
        Assert.Equal(16000, Fdo.Cantidad)
    End Sub

    <Fact>
    Public Sub Analisis_SensorDeProximidadSoloDesplazamiento_YUnoRepetidoNoSeGuarda()
        Dim P = Punto(False)
        ' With a proximity sensor, Desplazamiento is preselected and Velocidad cannot be chosen.
        Dim F As New FormFormaDeOnda(P.IdPunto, Enu.Sensor.Proximidad)
        Dim Pan As New Pantalla(
            Sub(Frm)
                Assert.True(Parte(Of RadioButton)(Frm, "RB_Desplazamiento").Checked)
                Assert.False(Parte(Of RadioButton)(Frm, "RB_Velocidad").Enabled)
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, Pan.Correr(Function() F.ShowDialog()))
        Assert.Equal(Enu.Variable.Desplazamiento, Analisis(P, Enu.TipoDeAnalisis.FormaDeOnda).Variable)

        ' The same waveform again: the error is told, and No closes the dialog.
        Dim Otra As New FormFormaDeOnda(P.IdPunto, Enu.Sensor.Proximidad)
        ' The second, identical waveform fails to save. Its message asks whether to keep editing,
        ' No closes the dialog with Cancel, and only the first analysis remains.
        Pan = New Pantalla(Sub(Frm) Clic(Frm, "B_Aceptar"), Responder(DialogResult.No))
        Assert.Equal(DialogResult.Cancel, Pan.Correr(Function() Otra.ShowDialog()))
        Assert.Equal({"No se pudo crear la forma de onda. ¿Desea seguir editando?"}, Pan.Mensajes)
        Assert.Single(AnalisisService.GetAnalisisDePunto(P.IdPunto))
    End Sub

End Class
