Imports System.Reflection

''' <summary>
''' The previews (019 Prv) of a machine and of a point, driven as the mouse and their menus drive
''' them. A context menu opened over a chart keeps that chart as its source control and the chart's
''' object in ObjSel; the tests set both as the right click does, then click the item.
''' </summary>
<Collection("Planta")>
Public Class VistaPreviaTests

    ''' <summary>
    ''' Reproduces a right click on a chart before a menu item is clicked: ObjSel gets the chart's
    ''' object and the menu's source control is set to the chart named by Grafico, so the item's
    ''' handler can tell which chart and which object it acts on. Every call redoes both settings,
    ''' so each click in a test stands alone.
    ''' </summary>
    Private Shared Sub MenuDeGrafico(Vista As Prv, Grafico As String, Objeto As Object, Item As String)
        Fijar(Vista, "ObjSel", Objeto)
        Dim Menu As ContextMenu = Parte(Of ContextMenu)(Vista, "CM")
        ' Mono's ContextMenu keeps its SourceControl here.
        GetType(ContextMenu).GetField("src_control", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Menu, Parte(Of Control)(Vista, Grafico))
        ' The item is clicked only after ObjSel and the source control are set, and Esperar runs
        ' before returning, so callers assert after the click has been handled.
        Parte(Of MenuItem)(Vista, Item).PerformClick()
        Esperar()
    End Sub

    ''' <summary>
    ''' Builds a one-click event with no wheel delta, using the left button when Izquierdo is true
    ''' and the right one otherwise. For example, Raton(True, 5, 5) is a left press 5 pixels right
    ''' of and 5 below the top-left corner of the control it is sent to, as mouse coordinates are
    ''' relative to the sender.
    ''' </summary>
    Private Shared Function Raton(Izquierdo As Boolean, X As Integer, Y As Integer) As MouseEventArgs
        Return New MouseEventArgs(If(Izquierdo, MouseButtons.Left, MouseButtons.Right), 1, X, Y, 0)
    End Function

    ''' <summary>
    ''' The two points are stored as fractions of the machine image, LOA at (0.25, 0.5) and LA at
    ''' (0.75, 0.5); the machine picture gets one button per point.
    ''' </summary>
    <Fact>
    Public Sub ImagenDeMaquina_ClicEnUnPuntoLoAbreYArrastrarloLoMueve()
        Dim C = NuevaCarpeta("Imagenes")
        Dim M = NuevaMaquina(C.IdCarpeta, "Motor")
        Using Foto As New Bitmap(400, 200)
            MaquinaService.SetImagenDeMaquina(M.IdMaquina, Foto)
        End Using
        Dim P1 = NuevoPunto(M.IdMaquina, "LOA")
        Dim P2 = NuevoPunto(M.IdMaquina, "LA", 2)
        PuntoService.UpdatePunto(P1.IdPunto, New PointF(0.25F, 0.5F))
        PuntoService.UpdatePunto(P2.IdPunto, New PointF(0.75F, 0.5F))
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Seleccionar("Imagenes/Motor")
                Dim Imagen = Parte(Of PictureBox)(E.Vista, "PB_Maquina")
                Assert.Equal(2, Imagen.Controls.Count)
                ' Finds a point's button by the name of the Punto it carries; Single throws if no
                ' button, or more than one, has that name.
                Dim Boton = Function(Nombre As String) Imagen.Controls.Cast(Of Control)().Single(Function(B) Parte(Of Punto)(B, "Punto").Nombre = Nombre)

                Dim LOA = Boton("LOA")
                ' A press and a release at the same spot, with no move between them, count as a
                ' click, and the click opens that point's preview.
                Invocar(E.Vista, "ButtonPoint_MouseDown", LOA, Raton(True, 5, 5))
                Invocar(E.Vista, "ButtonPoint_MouseUp", LOA, Raton(True, 5, 5))
                Assert.True(E.Vista.PreviewPuntoVisible)
                ' The header joins folder, machine and point with backslashes, while Seleccionar
                ' is given the path with forward slashes.
                Assert.Equal("Imagenes\Motor\LOA", Parte(Of CtrlMAINTraqBase)(E.Vista, "CtrlPuntos").HeaderText)

                Dim LA = Boton("LA")
                Dim Antes = LA.Location
                Invocar(E.Vista, "ButtonPoint_MouseDown", LA, Raton(True, 5, 5))
                ' The move carries the left button and a position 30 left of and 10 below the
                ' press, so it is read as a drag; the release at the same offset ends it.
                Invocar(E.Vista, "ButtonPoint_MouseMove", LA, New MouseEventArgs(MouseButtons.Left, 0, 5 - 30, 5 + 10, 0))
                Invocar(E.Vista, "ButtonPoint_MouseUp", LA, Raton(True, 5 - 30, 5 + 10))
                ' The button is expected to move by exactly the pointer's offset, (-30, +10).
                Assert.Equal(New Point(Antes.X - 30, Antes.Y + 10), LA.Location)
            End Sub)
        ' After Correr ends, the stored fraction of LA has moved left (X below 0.75) and down (Y
        ' above 0.5). LOA's fraction is unchanged, so a click without a move stores nothing new.
        Dim Nueva = PuntoService.GetPunto(P2.IdPunto).Coordenada
        Assert.True(Nueva.X < 0.75F AndAlso Nueva.Y > 0.5F, Nueva.ToString())
        Assert.Equal(New PointF(0.25F, 0.5F), PuntoService.GetPunto(P1.IdPunto).Coordenada)
    End Sub

    <Fact>
    Public Sub DiagnosticosYMantenimientos_PropiedadesYEliminar()
        Dim C = NuevaCarpeta("Historial")
        Dim M = NuevaMaquina(C.IdCarpeta, "Caldera")
        ' The diagnosis is dated two days back and the maintenance one day back, each on the same
        ' machine.
        DiagnosticoService.InsertDiagnostico(New Diagnostico With {.Maquina = M.IdMaquina, .Fecha = Now.AddDays(-2), .Responsable = "Jefe",
            .Tipo = Enu.DiagnosticoDeMaquina.Observada, .Observacion = "Soltura", .Falla = "XYZ", .Prioridad = Enu.Prioridad.Baja})
        MantenimientoService.InsertMantenimiento(New Mantenimiento With {.Maquina = M.IdMaquina, .Fecha = Now.AddDays(-1), .Titulo = "Ajuste", .Descripcion = "Bulones"})
        ' The two handlers answer, in the order the body opens them, the diagnosis properties
        ' dialog and then the maintenance one; each sets a new text and accepts.
        Dim P As New Pantalla(
            Sub(F)
                Parte(Of TextBox)(F, "TB_Observación").Text = "Soltura de bulones"
                Clic(F, "B_Aceptar")
            End Sub,
            Sub(F)
                Parte(Of TextBox)(F, "TB_Titulo").Text = "Ajuste de bulones"
                Clic(F, "B_Aceptar")
            End Sub)
        P.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Seleccionar("Historial/Caldera")
                Dim Diagnosticos = Parte(Of ListView)(E.Vista, "LV_Diagnosticos")
                Dim Mantenimientos = Parte(Of ListView)(E.Vista, "LV_Mantenimientos")
                ' Releases a left click 2 pixels inside the first row through the list's MouseUp
                ' handler, so the menu item clicked next acts on that row.
                Dim Elegir = Sub(Lista As ListView, Manejador As String)
                                 Dim B = Lista.Items(0).Bounds
                                 Invocar(E.Vista, Manejador, Lista, Raton(True, B.X + 2, B.Y + 2))
                             End Sub
                Elegir(Diagnosticos, "LV_Diagnosticos_MouseUp")
                Parte(Of MenuItem)(E.Vista, "MI_Diag_Propiedades").PerformClick()
                ' SubItems(1) is the second column of the row, which shows the edited observation.
                Assert.Equal("Soltura de bulones", Diagnosticos.Items(0).SubItems(1).Text)
                ' A fault code missing from the faults list is kept.
                Assert.Equal("XYZ", DiagnosticoService.GetDiagnosticosDeMaquina(M.IdMaquina).Cast(Of Diagnostico)().Single().Falla)
                Elegir(Mantenimientos, "LV_Mantenimientos_MouseUp")
                Parte(Of MenuItem)(E.Vista, "MI_Mant_Propiedades").PerformClick()
                Assert.Equal("Ajuste de bulones", Mantenimientos.Items(0).SubItems(1).Text)

                Elegir(Diagnosticos, "LV_Diagnosticos_MouseUp")
                Parte(Of MenuItem)(E.Vista, "MI_Diag_Eliminar").PerformClick()
                ' Each delete empties its list, and the service checks after Correr show that both
                ' rows were removed from storage too.
                Assert.Equal(0, Diagnosticos.Items.Count)
                Elegir(Mantenimientos, "LV_Mantenimientos_MouseUp")
                Parte(Of MenuItem)(E.Vista, "MI_Mant_Eliminar").PerformClick()
                Assert.Equal(0, Mantenimientos.Items.Count)
            End Sub)
        Assert.Empty(DiagnosticoService.GetDiagnosticosDeMaquina(M.IdMaquina))
        Assert.Empty(MantenimientoService.GetMantenimientosDeMaquina(M.IdMaquina))
    End Sub

    <Fact>
    Public Sub EstadoVibratorioYListaDePuntos_DeLaMaquina()
        Dim C = NuevaCarpeta("Estado")
        Dim M = NuevaMaquina(C.IdCarpeta, "Bomba")
        Dim P1 = NuevoPunto(M.IdMaquina, "LOA")
        Dim P2 = NuevoPunto(M.IdMaquina, "LA", 2)
        ' LOA gets two measurements, two days and one day back, and LA one, one day back; all fall
        ' after the start date later set to three days back.
        Medir(P1.IdPunto, Now.AddDays(-2), 2)
        Medir(P1.IdPunto, Now.AddDays(-1), 3)
        Medir(P2.IdPunto, Now.AddDays(-1), 6)
        ' In order, the handlers check and cancel LOA's properties dialog, set the
        ' measurement-deletion range to start three days back and delete, answer Yes to the
        ' confirmation, and end with AceptarAlTerminar.
        Dim Pant As New Pantalla(
            Sub(F)
                Assert.Equal("LOA", Parte(Of TextBox)(F, "TB_Nombre").Text)
                Clic(F, "B_Cancelar")
            End Sub,
            Sub(F)
                Parte(Of DateTimePicker)(F, "DTP_Mediciones_Desde").Value = Today.AddDays(-3)
                Clic(F, "B_EliminarDatos")
            End Sub,
            Responder(DialogResult.Yes),
            AceptarAlTerminar())
        Pant.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Seleccionar("Estado/Bomba")
                ' The vibration-state table offers each variable measured, then the global values.
                Dim Combo = Parte(Of ComboBox)(E.Vista, "CB_Vib")
                ' Each item is an object whose Nombre is read. Although Aceleración is listed
                ' first, Velocidad is the one shown when the machine is selected.
                Assert.Equal({"Aceleración", "Velocidad", "Valores globales"}, Combo.Items.Cast(Of Object)().Select(Function(I) CStr(Parte(Of String)(I, "Nombre"))))
                Assert.Equal("Velocidad", Combo.Text)
                Assert.True(Parte(Of Control)(E.Vista, "EstVib").Visible)
                ' Index 2 picks "Valores globales", which brings up the point list in place of the
                ' table.
                Combo.SelectedIndex = 2
                Dim Lista = Parte(Of ListaDePuntos)(E.Vista, "ListaDeVibraciones")
                Assert.True(Lista.Visible)

                ' A click on the list's first row opens that point, then its menu.
                Dim Filas = Parte(Of Control)(Lista, "Lista")
                ' Row positions are not known in advance, so releases are sent every 4 pixels from
                ' the top down to 200 until one selects a point. If none does, the loop ends and
                ' the header check below fails.
                For Y As Integer = 0 To 200 Step 4
                    Invocar(Lista, "Lista_MouseUp", Filas, Raton(True, 10, Y))
                    If Parte(Of Object)(Lista, "PuntoSeleccionado") IsNot Nothing Then Exit For
                Next
                Assert.Equal("Estado\Bomba\LOA", Parte(Of CtrlMAINTraqBase)(E.Vista, "CtrlPuntos").HeaderText)
                Parte(Of MenuItem)(Lista, "MI_AbrirNavegadorVariables").PerformClick()
                ' The navigator is opened for the selected point only, and it is the single entry
                ' in Abiertos.
                Assert.Equal("LOA", CType(E.Abiertos.Single(), Punto).Nombre)
                Parte(Of MenuItem)(Lista, "MI_Propiedades").PerformClick()
                Parte(Of MenuItem)(Lista, "MI_CopiarMediciones").PerformClick()
                ' The copy is tab-separated text and holds LA's row even though LOA is the
                ' selected point.
                Assert.Contains("LA 2 H" & vbTab, Clipboard.GetText())
                Parte(Of MenuItem)(Lista, "MI_EliminarMediciones").PerformClick()
            End Sub)
        ' After the deletion, LOA has no measurements left in the range, while LA keeps its one,
        ' so only the selected point's data was removed.
        Assert.Empty(MedicionService.GetMediciones(P1.IdPunto, Today.AddDays(-3), Now))
        Assert.Single(MedicionService.GetMediciones(P2.IdPunto, Today.AddDays(-3), Now))
    End Sub

    <Fact>
    Public Sub GraficosDelPunto_AbrirPropiedadesJPGCopiarYOcultar()
        ' The INI written next to the program sets the JPG export to 320 by 200; the image checked
        ' at the end has exactly that size.
        File.WriteAllText(Path.Combine(Directory.GetCurrentDirectory(), "MAINTraq Predictive.INI"), "[JPG]" & vbCrLf & "ANCHO=320" & vbCrLf & "ALTO=200" & vbCrLf)
        Dim C = NuevaCarpeta("Graficos")
        Dim M = NuevaMaquina(C.IdCarpeta, "Molino")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        Medir(P.IdPunto, Now.AddDays(-1), 3)
        ' The spectrum gets a fixed timestamp because the JPG file name checked at the end is
        ' built from it.
        Dim Esp = NuevoEspectro(P.IdPunto, New Date(2024, 3, 5, 10, 20, 30))
        NuevaFormaDeOnda(P.IdPunto, Now.AddDays(-1))
        ' Responder(OK) answers the message that follows MI_GenerarJPG, and the second handler
        ' cancels the properties dialog opened by MI_Propiedades.
        Dim Pant As New Pantalla(
            Responder(DialogResult.OK),
            Sub(F) Clic(F, "B_Cancelar"))
        Pant.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Seleccionar("Graficos/Molino/1H")
                ' The point has a spectrum and a waveform; only the spectrum is picked here.
                Dim Anl = AnalisisService.GetAnalisisDePunto(P.IdPunto).Cast(Of Analisis)().Single(Function(A) A.Tipo = Enu.TipoDeAnalisis.Espectro)
                MenuDeGrafico(E.Vista, "PreviewEsp", Anl, "MI_GenerarJPG")
                MenuDeGrafico(E.Vista, "PreviewEsp", Anl, "MI_Propiedades")
                MenuDeGrafico(E.Vista, "PreviewEsp", Anl, "MI_Abrir")
                ' Same checks identity: the object opened is the very instance set in ObjSel, not
                ' another copy loaded again.
                Assert.Same(Anl, E.Abiertos.Single())
                ' Mono's clipboard takes no images: the copy is only seen to raise no error message.
                MenuDeGrafico(E.Vista, "PreviewEsp", Anl, "MI_Copiar")
                ' A double click on the trend opens the trend window of its point.
                Dim Tendencia = Parte(Of Object)(Parte(Of Object)(E.Vista, "PreviewTend"), "C_vel")
                ' The trend chart's own component is passed as the sender of the double click.
                Invocar(E.Vista, "PreviewTend_OnDobleClick", Tendencia)
                ' Last is used because the spectrum was opened first; the trend window adds the
                ' point after it.
                Assert.Equal(P.IdPunto, CType(E.Abiertos.Last(), Punto).IdPunto)
                ' The header cross hides the point preview.
                Invocar(Parte(Of CtrlMAINTraqBase)(E.Vista, "CtrlPuntos"), "PB_Cruz_Click", Nothing, EventArgs.Empty)
                Assert.False(E.Vista.PreviewPuntoVisible)
            End Sub)
        ' The success text is the only message of the whole run, so the copy and the other items
        ' raised none.
        Assert.Equal({"La imagen JPG se generó correctamente."}, Pant.Mensajes)
        ' The name joins machine, point, ESPS and the spectrum's date and time with @, in the JPG
        ' folder under Planta.
        Dim Jpg = Path.Combine(Directory.GetCurrentDirectory(), "Planta", "JPG", "Molino@1H@ESPS@20240305@102030.jpg")
        Using Imagen = Image.FromFile(Jpg)
            Assert.Equal(New Size(320, 200), Imagen.Size)
        End Using
    End Sub

End Class
