Imports System.IO
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.VibraCHECK

''' <summary>
''' The collector jobs through the 024 windows as the main toolbar opens them: TBB_EnviarDatos
''' (FormDownLoad) and TBB_RecibirDatos (FormUpLoad), each with ShowDialog.
''' </summary>
Public Class EnvioYRecepcionTests
    Inherits Planta

    ''' <summary>
    ''' Must match the confirmation text exactly: Enviar answers Yes only to this message and OK to
    ''' every other one.
    ''' </summary>
    Private Const Borrar As String = "Se borrarán las rutas y los datos que tiene el colector." & vbCrLf & "¿Desea continuar?"

    ''' <summary>Waits for the collector, as the send button does, then moves the route or machine to the lists.</summary>
    Private Shared Sub Agregar(F As Form, Optional Ruta As String = Nothing, Optional Maquina As String = Nothing)
        ' The send button only enables once the collector is connected, so waiting on it stands in
        ' for waiting on the connection.
        Esperar(Function() Parte(Of Button)(F, "B_CargarAEquipo").Enabled, "el colector no se conectó")
        If Ruta IsNot Nothing Then
            ' Tab 0 holds the route tree and tab 1 the machine tree. Picking a node and pressing
            ' B_Derecha moves it into the list to send.
            Parte(Of TabControl)(F, "TC_Arboles").SelectedIndex = 0
            Elegir(Parte(Of Control)(F, "ArbolDeRutas"), "TreeView", Ruta)
            Clic(F, "B_Derecha")
        End If
        If Maquina IsNot Nothing Then
            Parte(Of TabControl)(F, "TC_Arboles").SelectedIndex = 1
            Elegir(Parte(Of Control)(F, "ArbolDeMaquinas"), "TreeView", Maquina)
            Clic(F, "B_Derecha")
        End If
    End Sub

    ''' <summary>Sends the route and the motor to the collector, answering Yes and OK.</summary>
    Private Function Enviar(Optional Revisar As Action(Of Form) = Nothing) As Guion
        ColectorLibre()
        Dim G As New Guion(
            Sub(F, Texto)
                ' Revisar runs after the lists are filled and before sending, so it sees the
                ' window as a user would just before the click.
                If TypeOf F Is FormDownLoad Then
                    Agregar(F, "Ruta Norte", "Motor 2")
                    If Revisar IsNot Nothing Then Revisar(F)
                    Clic(F, "B_CargarAEquipo")
                    Clic(F, "B_Cerrar")
                ElseIf Texto IsNot Nothing Then
                    ' Yes only for the erase confirmation; OK closes any other message, including
                    ' the success one.
                    F.DialogResult = If(Texto = Borrar, DialogResult.Yes, DialogResult.OK)
                End If
            End Sub)
        G.Correr(Function() New FormDownLoad().ShowDialog())
        Return G
    End Function

    ''' <summary>Writes the route to a route file through the save dialog.</summary>
    Private Function EscribirRuta(Archivo As String) As Guion
        ColectorLibre()
        ' Kept so the callback can tell the main window from others and reach its save dialog. It
        ' is assigned inside Correr's function before ShowDialog, so it is set by the time that
        ' window reaches the callback.
        Dim FDL As FormDownLoad = Nothing
        Dim G As New Guion(
            Sub(F, Texto)
                If F Is FDL Then
                    Agregar(F, "Ruta Norte")
                    Clic(F, "B_CargarAArchivo")
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormDownLoadProgress Then
                ElseIf Texto Is Nothing Then
                    ' A call with no text that is neither window above is answered through the
                    ' main window's save dialog, with Archivo.
                    ElegirArchivo(Parte(Of SaveFileDialog)(FDL, "SaveFileDialog"), Archivo)
                Else
                    F.DialogResult = DialogResult.OK
                End If
            End Sub)
        G.Correr(Function()
                     FDL = New FormDownLoad()
                     Return FDL.ShowDialog()
                 End Function)
        Return G
    End Function

    ''' <summary>
    ''' Receives from the collector (Archivo Nothing) or from a data file, answers the result with OK,
    ''' and reads the details window and its errors window.
    ''' </summary>
    Private Function Recibir(Archivo As String, ByRef Detalle() As String, ByRef Errores As String) As Guion
        ColectorLibre()
        Dim FUL As FormUpLoad = Nothing
        ' Locals stand in for the ByRef parameters, which VB lambdas may not capture. They are
        ' copied out after Correr returns.
        Dim D() As String = Nothing, E As String = Nothing
        Dim G As New Guion(
            Sub(F, Texto)
                If F Is FUL Then
                    ' The collector button is waited on even when reading a file.
                    Esperar(Function() Parte(Of Button)(F, "B_Colector").Enabled, "el colector no se conectó")
                    Clic(F, If(Archivo Is Nothing, "B_Colector", "B_Archivo"))
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormUpLoadProgress Then
                    ' Once it has ended, the window's cancel button closes it.
                    Esperar(Function() Parte(Of Button)(F, "B_Cancelar").Text = "Cerrar", "la recepción no terminó")
                    Clic(F, "B_Detalle")
                    Clic(F, "B_Cancelar")
                ElseIf TypeOf F Is FormUpLoadDetalle Then
                    ' The detail rows are read before the errors window is opened.
                    D = Filas(F, "LV_Detalle")
                    ' The errors button is pressed only when enabled; otherwise E, and so Errores,
                    ' stays Nothing.
                    If Parte(Of Button)(F, "B_Errores").Enabled Then Clic(F, "B_Errores")
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormUpLoadErrores Then
                    E = Parte(Of RichTextBox)(F, "TB_Errores").Text
                    Clic(F, "B_Cerrar")
                ElseIf Texto Is Nothing Then
                    ' Any other call with no text is answered through the upload window's open
                    ' dialog, with Archivo.
                    ElegirArchivo(Parte(Of OpenFileDialog)(FUL, "OpenFileDialog"), Archivo)
                Else
                    F.DialogResult = DialogResult.OK
                End If
            End Sub)
        G.Correr(Function()
                     FUL = New FormUpLoad()
                     Return FUL.ShowDialog()
                 End Function)
        Detalle = D
        Errores = E
        Return G
    End Function

    <Fact>
    Public Sub EnviarAlColector_LaRutaEnSuOrdenYLaMaquinaFueraDeRuta()
        ' A temperature point, which the collector doesn't measure, stays out.
        Dim T As Punto = New PuntoDeTemperatura With {.Maquina = Motor.IdMaquina, .Numero = 2, .Nombre = "T1", .Ruta = -1, .TemperaturaHigh = 60, .TemperaturaHighHigh = 80}
        ' The temperature point is stored on Motor 2 with Ruta -1, so it would go out with the
        ' machine if it weren't filtered.
        PuntoService.InsertPunto(T)
        Dim G As Guion = Enviar(
            Sub(F)
                Assert.Equal({"Ruta Norte"}, Parte(Of ListView)(F, "LV_Ruta").Items.Cast(Of ListViewItem)().Select(Function(I) I.Text.Trim()))
                Dim M As ListViewItem = Parte(Of ListView)(F, "LV_Maquina").Items.Cast(Of ListViewItem)().Single()
                Assert.Equal({"Motor 2", "Área Norte", "1"}, M.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(S) S.Text.Trim()))
                ' A machine in alarm shows the yellow state image.
                Assert.Equal(2, M.StateImageIndex)
                ' Two routes of 100 (the route and the one for machines outside routes) is the most used.
                Assert.EndsWith("( utilizado : 2% )", Parte(Of Button)(F, "B_CargarAEquipo").Text)
                Assert.Equal("", Parte(Of ErrorProvider)(F, "Err_CargaVCK").GetError(Parte(Of Button)(F, "B_CargarAEquipo")))
            End Sub)
        ' The erase confirmation comes first, then the success message.
        Assert.Equal({Borrar, "Las rutas se enviaron al colector correctamente."}, G.Mensajes)

        ' What the collector holds: the route's points in their order, each machine before its points.
        Assert.Equal("R:RUTA NORTE R:FUERA DE RUTA M:BOMBA 1 M:MOTOR 2 P:2H P:1H P:1A A:1/0 A:0/1", Registros("VibraCHECK.VCR"))
        ' Tab-separated point records in file order: 2H, 1H, 1A, with no temperature point among
        ' them.
        Dim P = File.ReadAllLines("VibraCHECK.VCR").Select(Function(L) L.Split(ControlChars.Tab)).Where(Function(C) C(0) = "P").ToArray()
        ' Machine index, direction, sensor, demodulator, observation time, key, first analysis.
        Assert.Equal({"0", "1", "0", "1000", "5000", "3", "2", P1H.IdPunto.ToString(), "0"},
                     {P(1)(1), P(1)(3), P(1)(4), P(1)(5), P(1)(6), P(1)(7), P(1)(8), P(1)(9), P(1)(10)})
        ' 2H is on machine 0 with first analysis -1, meaning no analyses.
        Assert.Equal({"0", "-1"}, {P(0)(1), P(0)(10)})
        ' 1A belongs to machine index 1, Motor 2.
        Assert.Equal({"1", PMotor.IdPunto.ToString()}, {P(2)(1), P(2)(9)})
    End Sub

    <Fact>
    Public Sub Capacidad_LoQueElColectorNoAdmiteSeSenalaYNoSeEnvia()
        ' A spectrum and a waveform of 65535 values for each of the 8 variables: more values than
        ' the collector's 1000000.
        For Each V As Enu.Variable In [Enum].GetValues(GetType(Enu.Variable))
            ' Eight variables × 2 analyses × 65535 = 1048560 values, which the button shows
            ' rounded as 105%.
            NuevoAnalisis(PMotor, Enu.TipoDeAnalisis.Espectro, V, 65535)
            NuevoAnalisis(PMotor, Enu.TipoDeAnalisis.FormaDeOnda, V, 65535)
        Next
        ColectorLibre()
        Dim G As New Guion(
            Sub(F, Texto)
                If TypeOf F Is FormDownLoad Then
                    Agregar(F, Maquina:="Motor 2")
                    Dim B = Parte(Of Button)(F, "B_CargarAEquipo")
                    Assert.EndsWith("( utilizado : 105% )", B.Text)
                    Assert.Equal("Hay más análisis de los que admite el colector.", Parte(Of ErrorProvider)(F, "Err_CargaVCK").GetError(B))
                    ' With the error showing, sending only shows the first message.
                    Clic(F, "B_CargarAEquipo")
                    ' Taken back to the tree, the list is empty and the error goes.
                    Clic(F, "B_AllIzquierda")
                    Assert.Equal("Enviar al colector", B.Text)
                    Assert.Equal("", Parte(Of ErrorProvider)(F, "Err_CargaVCK").GetError(B))
                    ' With the list now empty, sending again gives the second message, and no
                    ' route file is written.
                    Clic(F, "B_CargarAEquipo")
                    Clic(F, "B_Cerrar")
                Else
                    F.DialogResult = DialogResult.OK
                End If
            End Sub)
        G.Correr(Function() New FormDownLoad().ShowDialog())
        Assert.Equal({"Hay más análisis de los que admite el colector." & vbCrLf & "Quite rutas o máquinas de la lista.",
                      "No hay rutas ni máquinas en la lista." & vbCrLf & "Agregue rutas o máquinas para enviar al colector."}, G.Mensajes)
        Assert.False(File.Exists("VibraCHECK.VCR"))
    End Sub

    <Fact>
    Public Sub DevolverAlArbol_LaMaquinaDeUnaCarpetaAunCerrada()
        ' Builds Área Norte > Sector A > Línea 1 and puts the new machine in the innermost folder.
        Dim Linea = NuevaCarpeta("Línea 1", NuevaCarpeta("Sector A", Area.IdCarpeta).IdCarpeta)
        NuevaMaquina("Ventilador 3", Linea)
        ColectorLibre()
        Dim Enviadas As String() = Nothing, EnElArbol As Boolean
        Dim G As New Guion(
            Sub(F, Texto)
                If TypeOf F Is FormDownLoad Then
                    Esperar(Function() Parte(Of Button)(F, "B_CargarAEquipo").Enabled, "el colector no se conectó")
                    Parte(Of TabControl)(F, "TC_Arboles").SelectedIndex = 1
                    Dim A = Parte(Of Control)(F, "ArbolDeMaquinas")
                    ' Each level is expanded so its children are loaded before the next Elegir
                    ' looks for them.
                    Elegir(A, "TreeView", "Área Norte").Expand()
                    Elegir(A, "TreeView", "Sector A").Expand()
                    Elegir(A, "TreeView", "Línea 1").Expand()
                    Elegir(A, "TreeView", "Ventilador 3")
                    Clic(F, "B_Derecha")
                    Enviadas = Filas(F, "LV_Maquina")
                    ' The filter changed and back reloads the tree, with Sector A not yet opened.
                    Parte(Of ComboBox)(A, "CB_Filtro").SelectedIndex = 1
                    Parte(Of ComboBox)(A, "CB_Filtro").SelectedIndex = 0
                    ' The machine is returned to the tree while its folders are closed again after
                    ' the reload.
                    Parte(Of ListView)(F, "LV_Maquina").Items(0).Selected = True
                    Clic(F, "B_Izquierda")
                    Assert.Empty(Filas(F, "LV_Maquina"))
                    ' The machine must show up under its folder once that folder is reopened.
                    Elegir(A, "TreeView", "Área Norte").Expand()
                    Elegir(A, "TreeView", "Sector A").Expand()
                    Elegir(A, "TreeView", "Línea 1").Expand()
                    EnElArbol = Nodos(Parte(Of TreeView)(A, "TreeView").Nodes).Any(Function(N) N.Text = "Ventilador 3")
                    Clic(F, "B_Cerrar")
                Else
                    F.DialogResult = DialogResult.OK
                End If
            End Sub)
        G.Correr(Function() New FormDownLoad().ShowDialog())
        Assert.Single(Enviadas)
        Assert.True(EnElArbol)
    End Sub

    <Fact>
    Public Sub EscribirArchivoDeRutas()
        Dim Archivo As String = Path.Combine(Carpeta, "norte.VCR")
        Dim G As Guion = EscribirRuta(Archivo)
        Assert.Equal({"El archivo de rutas se generó correctamente."}, G.Mensajes)
        Assert.Equal("VCKRUTAS 1", File.ReadLines(Archivo).First())
        ' Only the route is written, so unlike the send test there is no outside-route record, no
        ' Motor 2 and no 1A.
        Assert.Equal("R:RUTA NORTE M:BOMBA 1 P:2H P:1H A:1/0 A:0/1", Registros(Archivo))
    End Sub

    <Fact>
    Public Sub RecibirDelColector_GuardaEvaluaMarcaLaRutaYListaLosErrores()
        ' Sending writes the route file that Medir reads.
        Enviar()
        ' The waveform comes with 2 of its 8 values: an analysis in error.
        Medir("VibraCHECK.VCR", "VibraCHECK.VCD", Onda:="1 2")
        Dim Detalle() As String = Nothing, Errores As String = Nothing
        Dim G As Guion = Recibir(Nothing, Detalle, Errores)

        Assert.Equal({"Algunos datos no se pudieron grabar." & vbCrLf & "Vea el detalle."}, G.Mensajes)
        ' Measurements, spectra, waveforms: failed, existing, not measured, saved, total.
        Assert.Equal({"No grabados|0|0|1", "Existentes|0|0|0", "No medidos|2|0|0", "Grabados|1|1|0", "Total|3|1|1"}, Detalle)
        Assert.Contains(vbTab & "BOMBA 1\1H\Forma de onda\Aceleración", Errores)
        Assert.StartsWith("FORMAS DE ONDA NO GRABADAS:", Errores)

        Dim M As Medicion = MedicionService.GetLastMedicion(P1H.IdPunto)
        Assert.Equal(New Date(2024, 3, 5, 10, 20, 30), M.Fecha)
        Assert.Equal({0.8F, 12.0F, 20.0F, 0.3F}, {M.Aceleracion, M.Velocidad, M.Desplazamiento, M.Envolvente})
        Assert.Null(MedicionService.GetLastMedicion(P2H.IdPunto))
        Dim E As Espectro = EspectroService.GetLastEspectro(P1H.IdPunto, Enu.Variable.Velocidad)
        Assert.Equal({8, 1000, 1480}, {E.CantidadLineas, CInt(E.FrecuenciaMaxima), CInt(E.Rpm)})
        Assert.Equal(New Date(2024, 3, 5, 10, 21, 0), E.Fecha)
        Assert.Null(FormaDeOndaService.GetLastFormaDeOnda(P1H.IdPunto, Enu.Variable.Aceleracion))
        ' 12 mm/s is over the point's 9: the pump is evaluated in danger; the motor, not measured, is not evaluated.
        Assert.Equal(Enu.Estado.Peligro, MaquinaService.GetMaquina(Bomba.IdMaquina).Estado)
        ' The motor's state stays what it was before.
        Assert.Equal(Enu.Estado.Alarma, MaquinaService.GetMaquina(Motor.IdMaquina).Estado)
        ' The route is marked inspected on the date of its last measurement.
        Dim R As Ruta = RutaService.GetRuta(RutaNorte.IdRuta)
        Assert.Equal(New Date(2024, 3, 5, 10, 20, 30), R.UltimaInspeccion)
        ' The next inspection is set 30 days after the last one.
        Assert.Equal(R.UltimaInspeccion.AddDays(30), R.ProximaInspeccion)
    End Sub

    <Fact>
    Public Sub RecibirDeArchivo_YLoYaGuardadoSeCuentaComoExistente()
        EscribirRuta(Path.Combine(Carpeta, "norte.VCR"))
        Dim Datos As String = Path.Combine(Carpeta, "norte.VCD")
        ' Eight values, as many as the waveform asks for, so nothing is in error.
        Medir(Path.Combine(Carpeta, "norte.VCR"), Datos, Onda:="1 2 3 4 5 6 7 8")
        Dim Detalle() As String = Nothing, Errores As String = Nothing

        Dim G As Guion = Recibir(Datos, Detalle, Errores)
        Assert.Equal({"Los datos del archivo se recibieron correctamente."}, G.Mensajes)
        ' The file holds only the route's two points; 2H is the one not measured.
        Assert.Equal({"No grabados|0|0|0", "Existentes|0|0|0", "No medidos|1|0|0", "Grabados|1|1|1", "Total|2|1|1"}, Detalle)
        ' With nothing in error the errors button stays off.
        Assert.Null(Errores)
        Dim W As FormaDeOnda = FormaDeOndaService.GetLastFormaDeOnda(P1H.IdPunto, Enu.Variable.Aceleracion)
        Assert.Equal({8, 2560}, {W.CantidadMuestras, CInt(W.FrecuenciaMuestreo)})
        Assert.Equal(12.0F, MedicionService.GetLastMedicion(P1H.IdPunto).Velocidad)

        ' The same file again: nothing is saved twice.
        G = Recibir(Datos, Detalle, Errores)
        ' Every count saved the first time now counts as existing.
        Assert.Equal({"No grabados|0|0|0", "Existentes|1|1|1", "No medidos|1|0|0", "Grabados|0|0|0", "Total|2|1|1"}, Detalle)
        ' Only one measurement is stored for 1H.
        Assert.Equal(1, MedicionService.GetMediciones(P1H.IdPunto, New Date(2024, 1, 1), New Date(2025, 1, 1)).Count)
    End Sub

    <Fact>
    Public Sub RecibirDeArchivo_LoQueNoEsUnArchivoDeDatosDeEstaBaseSeRechaza()
        File.WriteAllText(Path.Combine(Carpeta, "texto.VCD"), "Esto no es un archivo de datos" & vbCrLf)
        ' A data file of database 2 (this one is 1).
        File.WriteAllText(Path.Combine(Carpeta, "otra.VCD"), "VCKDATOS 1" & vbCrLf & "R" & vbTab & "2" & vbTab & "5" & vbTab & "0" & vbTab & "RUTA" & vbCrLf)
        Dim Detalle() As String = Nothing, Errores As String = Nothing

        Dim G As Guion = Recibir(Path.Combine(Carpeta, "texto.VCD"), Detalle, Errores)
        Assert.Equal({"El archivo texto.VCD no es un archivo de datos del colector."}, G.Mensajes)
        G = Recibir(Path.Combine(Carpeta, "otra.VCD"), Detalle, Errores)
        Assert.Equal({"Los datos del archivo no pertenecen a esta base de datos."}, G.Mensajes)
        ' Detalle holds the rows from the second call; the fifth, Total, counts nothing.
        Assert.Equal("Total|0|0|0", Detalle(4))
    End Sub

End Class
