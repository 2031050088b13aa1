''' <summary>
''' The jobs of the folder, machine, point and analysis menus of the tree that open the property
''' dialogs (020) through 017, and those that diagnose and evaluate a machine.
''' </summary>
<Collection("Planta")>
Public Class MaquinaTests

    ''' <summary>
    ''' The machine, both points and the analyses are all created through the tree's menus. The test
    ''' then checks the result both in the tree and in the database.
    ''' </summary>
    <Fact>
    Public Sub NuevaMaquinaPuntosYAnalisis_DesdeLosMenusDelArbol()
        NuevaCarpeta("Altas")
        ' The handlers follow the order of the menu steps below: the machine dialog, the vibration
        ' point LOA with a vertical direction, and the current point Motor. Then come the
        ' acceleration spectrum, and two dialogs accepted as they open, for the waveform and the
        ' current spectrum.
        Dim P As New Pantalla(
            Sub(F)
                Parte(Of TextBox)(F, "TB_Nombre").Text = "Extractor"
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F)
                Parte(Of TextBox)(F, "TB_Nombre").Text = "LOA"
                ElegirEnLista(F, "CB_Direccion", "Vertical")
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F)
                Parte(Of TextBox)(F, "TB_Nombre").Text = "Motor"
                ' Motor is given number 2, so ordering the points by Numero puts the vibration
                ' point before the current point in the database check.
                Parte(Of NumericUpDown)(F, "NB_Numero").Value = 2
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F)
                Parte(Of RadioButton)(F, "RB_Aceleracion").Checked = True
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F) Clic(F, "B_Aceptar"),
            Sub(F) Clic(F, "B_Aceptar"))
        P.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Menu("Altas", "MICarpeta_NuevaMaquina")
                Assert.Equal({"Extractor"}, E.Hijos("Altas"))
                E.Menu("Altas/Extractor", "MIMaquina_NuevoPuntoVib")
                E.Menu("Altas/Extractor", "MIMaquina_NuevoPuntoCor")
                Assert.Equal({"LOA", "Motor"}, E.Hijos("Altas/Extractor"))
                E.Menu("Altas/Extractor/LOA", "MIPuntoVib_NAEsp")
                E.Menu("Altas/Extractor/LOA", "MIPuntoVib_NAFdo")
                E.Menu("Altas/Extractor/Motor", "MIPuntoCorr_Esp")
                ' LOA holds its spectrum and its waveform, and Motor holds only its current
                ' analysis.
                Assert.Equal(2, E.Hijos("Altas/Extractor/LOA").Length)
                Assert.Single(E.Hijos("Altas/Extractor/Motor"))
            End Sub)
        Dim C = CarpetaService.GetCarpetasLivianasRaices().Cast(Of CarpetaLiviana)().Single(Function(X) X.Nombre = "Altas")
        Dim M = MaquinaService.GetMaquinasLivianas(C.Carpeta).Cast(Of MaquinaLiviana)().Single()
        Dim Puntos = PuntoService.GetPuntosDeMaquina(M.Maquina).Cast(Of Punto)().ToList()
        ' The points are ordered by Numero and compared by the names of their Tipo values.
        Assert.Equal({"Vibracion", "Corriente"}, Puntos.OrderBy(Function(X) X.Numero).Select(Function(X) X.Tipo.ToString()))
        Dim Analisis = AnalisisService.GetAnalisisDeMaquina(M.Maquina).Cast(Of Analisis)().ToList()
        Assert.Contains(Analisis, Function(A) A.Tipo = Enu.TipoDeAnalisis.Espectro AndAlso A.Variable = Enu.Variable.Aceleracion)
        Assert.Contains(Analisis, Function(A) A.Tipo = Enu.TipoDeAnalisis.FormaDeOnda)
        Assert.Contains(Analisis, Function(A) A.Variable = Enu.Variable.Corriente)
    End Sub

    <Fact>
    Public Sub Propiedades_DeMaquinaPuntoYAnalisis_ActualizanElArbol()
        Dim C = NuevaCarpeta("Fichas")
        Dim M = NuevaMaquina(C.IdCarpeta, "Reductor")
        Dim Pto = NuevoPunto(M.IdMaquina, "1H")
        ' The spectrum gives the point the analysis that is reached below as "Velocidad".
        NuevoEspectro(Pto.IdPunto, Now.AddDays(-1))
        Dim P As New Pantalla(
            Sub(F)
                ' Each properties dialog opens filled with the current name, which the handler
                ' checks before changing it.
                Assert.Equal("Reductor", Parte(Of TextBox)(F, "TB_Nombre").Text)
                Parte(Of TextBox)(F, "TB_Nombre").Text = "Reductor principal"
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F)
                Assert.Equal("1H", Parte(Of TextBox)(F, "TB_Nombre").Text)
                Parte(Of TextBox)(F, "TB_Nombre").Text = "1H entrada"
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F)
                ' The type of NB_Promedios is not fixed here, so Value is set through late
                ' binding.
                Parte(Of Object)(F, "NB_Promedios").Value = 4
                Clic(F, "B_Aceptar")
            End Sub)
        P.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Menu("Fichas/Reductor", "MIMaquina_Propiedades")
                ' The node is renamed in place, so the next path must already use the new machine
                ' name.
                Assert.Equal({"Reductor principal"}, E.Hijos("Fichas"))
                E.Menu("Fichas/Reductor principal/1H", "MIPuntoVib_Propiedades")
                Assert.Equal({"1H entrada"}, E.Hijos("Fichas/Reductor principal"))
                E.Menu("Fichas/Reductor principal/1H entrada/Velocidad", "MIAnalisis_Propiedades")
            End Sub)
        Assert.Equal("Reductor principal", MaquinaService.GetMaquina(M.IdMaquina).Nombre)
        ' The point has just the one analysis, and it now stores 4 averages.
        Assert.Equal(4, AnalisisService.GetAnalisisDePunto(Pto.IdPunto).Cast(Of Analisis)().Single().Promedios)
    End Sub

    <Fact>
    Public Sub Diagnosticar_SinObservacionesConObservacionesYParada_YNuevoMantenimiento()
        Dim C = NuevaCarpeta("Diagnosticos")
        Dim M = NuevaMaquina(C.IdCarpeta, "Turbina")
        ' Only two dialogs are answered: the observation for a diagnosis with observations, and
        ' the title for the new maintenance.
        Dim P As New Pantalla(
            Sub(F)
                Parte(Of TextBox)(F, "TB_Observación").Text = "Desalineación en el acople"
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F)
                Parte(Of TextBox)(F, "TB_Titulo").Text = "Alineación del acople"
                Clic(F, "B_Aceptar")
            End Sub)
        P.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                ' The machine is selected first so that the preview on the right shows it, and its
                ' lists are checked after the menu steps.
                E.Seleccionar("Diagnosticos/Turbina")
                E.Menu("Diagnosticos/Turbina", "MI_Diag_SinObs")
                Assert.Equal(Enu.DiagnosticoDeMaquina.Normal, MaquinaService.GetMaquina(M.IdMaquina).Diagnostico)
                E.Menu("Diagnosticos/Turbina", "MI_Diag_ConObs")
                Assert.Equal(Enu.DiagnosticoDeMaquina.Observada, MaquinaService.GetMaquina(M.IdMaquina).Diagnostico)
                E.Menu("Diagnosticos/Turbina", "MI_Diag_MaquinaParada")
                Assert.Equal(Enu.DiagnosticoDeMaquina.Parada, MaquinaService.GetMaquina(M.IdMaquina).Diagnostico)
                E.Menu("Diagnosticos/Turbina", "MIMaquina_NuevoMant")
                ' The machine preview lists them.
                Dim Lista = Parte(Of ListView)(E.Vista, "LV_Diagnosticos")
                ' Each of the three diagnoses adds one row, including the one without
                ' observations, whose text is "Sin observaciones".
                Assert.Equal(3, Lista.Items.Count)
                Assert.Contains(Lista.Items.Cast(Of ListViewItem)(), Function(I) I.SubItems(1).Text = "Desalineación en el acople")
                Assert.Contains(Lista.Items.Cast(Of ListViewItem)(), Function(I) I.SubItems(1).Text = "Sin observaciones")
                Assert.Equal("Alineación del acople", Parte(Of ListView)(E.Vista, "LV_Mantenimientos").Items(0).SubItems(1).Text)
            End Sub)
        Assert.Equal(3, DiagnosticoService.GetDiagnosticosDeMaquina(M.IdMaquina).Count)
        Assert.Equal("Alineación del acople", MantenimientoService.GetMantenimientosDeMaquina(M.IdMaquina).Cast(Of Mantenimiento)().Single().Titulo)
    End Sub

    <Fact>
    Public Sub Evaluar_LaMaquinaTomaElPeorEstadoDeSusPuntos()
        Dim C = NuevaCarpeta("Evaluadas")
        Dim M = NuevaMaquina(C.IdCarpeta, "Soplador")
        Dim P1 = NuevoPunto(M.IdMaquina, "1H")
        ' Point 1H reads 3 and point 2H reads 7. Evaluating gives the machine the worse state of
        ' the two, Alarma.
        Dim P2 = NuevoPunto(M.IdMaquina, "2H", 2)
        Medir(P1.IdPunto, Now.AddDays(-1), 3)
        Medir(P2.IdPunto, Now.AddDays(-1), 7)
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Menu("Evaluadas/Soplador", "MIMaquina_Evaluar")
                Assert.Equal(Enu.Estado.Alarma, MaquinaService.GetMaquina(M.IdMaquina).Estado)
                ' A newer reading of 11 on 1H puts that point in Peligro. The machine follows on
                ' the second evaluation, and 2H stays in Alarma.
                Medir(P1.IdPunto, Now, 11)
                E.Menu("Evaluadas/Soplador", "MIMaquina_Evaluar")
            End Sub)
        Assert.Equal(Enu.Estado.Peligro, MaquinaService.GetMaquina(M.IdMaquina).Estado)
        Assert.Equal(Enu.Estado.Peligro, PuntoService.GetPunto(P1.IdPunto).Estado)
        Assert.Equal(Enu.Estado.Alarma, PuntoService.GetPunto(P2.IdPunto).Estado)
    End Sub

End Class
