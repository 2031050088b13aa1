''' <summary>
''' The machine tree (019 TreeViewMaquina) as the main window shows it, driven through its context
''' menus and its own event handlers, on the presentation classes of 017.
''' </summary>
<Collection("Planta")>
Public Class ArbolTests

    ''' <summary>
    ''' Builds a handler for the name dialog that types Nuevo in TB_Nombre and clicks B_Aceptar; the
    ''' tests pass these to Pantalla in the order they open the dialogs.
    ''' </summary>
    Private Shared Function Nombre(Nuevo As String) As Action(Of Form)
        Return Sub(F)
                   Parte(Of TextBox)(F, "TB_Nombre").Text = Nuevo
                   Clic(F, "B_Aceptar")
               End Sub
    End Function

    <Fact>
    Public Sub CargarArbol_YVerLaVistaPreviaDeCadaNodo()
        ' One folder, machine and point, with two readings a day apart (3, then 4) and a spectrum;
        ' the readings are what the trend shows, and the spectrum gives the point its Velocidad
        ' child.
        Dim C = NuevaCarpeta("Vistas")
        Dim M = NuevaMaquina(C.IdCarpeta, "Compresor")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        Medir(P.IdPunto, Now.AddDays(-2), 3)
        Medir(P.IdPunto, Now.AddDays(-1), 4)
        NuevoEspectro(P.IdPunto, Now.AddDays(-1))
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                ' Hijos takes slash-separated tree paths, while the machine header shown on
                ' selection uses a backslash.
                Assert.Equal({"1H"}, E.Hijos("Vistas/Compresor"))
                Assert.Equal({"Velocidad"}, E.Hijos("Vistas/Compresor/1H"))

                E.Seleccionar("Vistas/Compresor")
                Assert.True(E.Vista.PreviewMaquinaVisible)
                Assert.Equal("Vistas\Compresor", Parte(Of CtrlMAINTraqBase)(E.Vista, "CtrlMaquina").HeaderText)
                Dim Vib = Parte(Of ListaDePuntos)(E.Vista, "ListaDeVibraciones")
                ' The machine has one point, so its vibration list holds one item.
                Assert.Equal(1, Parte(Of ArrayList)(Vib, "ItemsEnLista").Count)

                E.Seleccionar("Vistas/Compresor/1H")
                Assert.True(E.Vista.PreviewPuntoVisible)
                Dim Tendencia = Parte(Of Dalnolix.Previsualizadores.Variables)(E.Vista, "PreviewTend")
                ' The point's trend holds both readings taken above.
                Assert.Equal(2, Parte(Of Dalnolix.Previsualizadores.ClsTendencia)(Tendencia, "C_vel").Puntos.Length)

                ' Selecting the analysis switches the tabs to the spectra page and fills its
                ' velocity preview.
                E.Seleccionar("Vistas/Compresor/1H/Velocidad")
                Dim Pestañas = Parte(Of TabControl)(E.Vista, "TC_Puntos")
                Assert.Same(Parte(Of TabPage)(E.Vista, "TP_Espectros"), Pestañas.SelectedTab)
                Assert.NotNull(Parte(Of Object)(Parte(Of Object)(E.Vista, "PreviewEsp"), "E_vel"))
            End Sub)
    End Sub

    <Fact>
    Public Sub NuevaCarpetaRaizYSubcarpeta_DesdeSusMenus()
        ' Three name answers: the root folder from the tree menu, the subfolder from its menu, and
        ' a blank name for the second subfolder attempt.
        Dim P As New Pantalla(Nombre("Planta sur"), Nombre("Línea 2"), Nombre("   "))
        P.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.MenuArbol("MIArbol_NuevaCarpeta")
                E.Menu("Planta sur", "MICarpeta_NuevaCarpeta")
                Assert.Equal({"Línea 2"}, E.Hijos("Planta sur"))
                ' A blank name adds nothing.
                E.Menu("Planta sur", "MICarpeta_NuevaCarpeta")
                Assert.Equal({"Línea 2"}, E.Hijos("Planta sur"))
            End Sub)
        ' After the screen closes the store is read directly: one root named Planta sur with Línea
        ' 2 as its only subfolder, so the blank name was not saved either.
        Dim Raiz = CarpetaService.GetCarpetasLivianasRaices().Cast(Of CarpetaLiviana)().Single(Function(X) X.Nombre = "Planta sur")
        Assert.Equal({"Línea 2"}, CarpetaService.GetCarpetasLivianas(Raiz.Carpeta).Cast(Of CarpetaLiviana)().Select(Function(X) X.Nombre))
    End Sub

    <Fact>
    Public Sub CambiarNombre_DeCarpetaMaquinaYPunto()
        Dim C = NuevaCarpeta("Nombres")
        Dim M = NuevaMaquina(C.IdCarpeta, "Ventilador")
        Dim P = NuevoPunto(M.IdMaquina, "1A")
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                ' The menu opens the node's label editor; the new name is typed and the edit ends.
                Dim Renombrar = Sub(Ruta As String, Item As String, Texto As String)
                                    Dim N As TreeNode = E.Nodo(Ruta)
                                    E.Menu(Ruta, Item)
                                    Parte(Of TextBox)(E.Nodos, "edit_text_box").Text = Texto
                                    N.EndEdit(False)
                                    Esperar()
                                    ' A refused name reopens the editor.
                                    Assert.False(Parte(Of TextBox)(E.Nodos, "edit_text_box").Visible, Ruta)
                                End Sub
                ' Deepest first: renaming the point before its machine, and the machine before its
                ' folder, keeps the later paths valid when they are looked up.
                Renombrar("Nombres/Ventilador/1A", "MIPuntoVib_CambiarNombre", "1A lado libre")
                Renombrar("Nombres/Ventilador", "MIMaquina_CambiarNombre", "Ventilador de tiro")
                Renombrar("Nombres", "MICarpeta_CambiarNombre", "Nombres nuevos")
                Assert.Equal({"Ventilador de tiro"}, E.Hijos("Nombres nuevos"))
                Assert.Equal({"1A lado libre"}, E.Hijos("Nombres nuevos/Ventilador de tiro"))
            End Sub)
        ' The new names are stored, not only shown in the tree.
        Assert.Equal("Nombres nuevos", CarpetaService.GetCarpeta(C.IdCarpeta).Nombre)
        Assert.Equal("Ventilador de tiro", MaquinaService.GetMaquina(M.IdMaquina).Nombre)
        Assert.Equal("1A lado libre", PuntoService.GetPunto(P.IdPunto).Nombre)
    End Sub

    <Fact>
    Public Sub Eliminar_AnalisisPuntoMaquinaYCarpeta()
        Dim C = NuevaCarpeta("Bajas")
        Dim M = NuevaMaquina(C.IdCarpeta, "Molino")
        Dim P = NuevoPunto(M.IdMaquina, "2H")
        ' The spectrum gives 2H its Velocidad analysis node, the first one deleted.
        NuevoEspectro(P.IdPunto, Now.AddDays(-1))
        ' One answer for each confirmation listed at the end, in that order: Yes, Yes, No for the
        ' machine, Yes for the folder.
        Dim Pant As New Pantalla(Responder(DialogResult.Yes), Responder(DialogResult.Yes), Responder(DialogResult.No), Responder(DialogResult.Yes))
        Pant.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                E.Menu("Bajas/Molino/2H/Velocidad", "MIAnalisis_Eliminar")
                Assert.Empty(E.Hijos("Bajas/Molino/2H"))
                E.Menu("Bajas/Molino/2H", "MIPuntoVib_Eliminar")
                Assert.Empty(E.Hijos("Bajas/Molino"))
                ' A new point is added in the store once 2H is gone, so the machine has points
                ' again and its deletion asks first.
                NuevoPunto(M.IdMaquina, "3H")
                ' A machine with points asks first; No keeps it.
                E.Menu("Bajas/Molino", "MIMaquina_Eliminar")
                Assert.Equal({"Molino"}, E.Hijos("Bajas"))
                E.Menu("Bajas", "MICarpeta_Eliminar")
                Assert.DoesNotContain("Bajas", E.Nodos.Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text))
            End Sub)
        Assert.Equal({"¿Desea eliminar el análisis espectral de Velocidad con todos sus espectros?",
                      "¿Desea eliminar el punto 2H?",
                      "La máquina Molino tiene puntos." & vbCrLf & "¿Desea eliminarla con todos sus puntos?",
                      "La carpeta Bajas no está vacía." & vbCrLf & "¿Desea eliminarla con todo su contenido?"}, Pant.Mensajes)
        ' Deleting the folder with its content also removes the machine from the store.
        Assert.Null(CarpetaService.GetCarpeta(C.IdCarpeta))
        Assert.Null(MaquinaService.GetMaquina(M.IdMaquina))
    End Sub

    <Fact>
    Public Sub CopiarYPegar_CarpetaMaquinaPuntoYAnalisis()
        Dim C = NuevaCarpeta("Origen")
        Dim M = NuevaMaquina(C.IdCarpeta, "Bomba")
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        NuevoEspectro(P.IdPunto, Now.AddDays(-1))
        ' The second point gets a waveform, which shows under it as an Aceleración analysis; the
        ' extra argument to NuevoPunto is passed as is.
        NuevaFormaDeOnda(NuevoPunto(M.IdMaquina, "2H", 2).IdPunto, Now.AddDays(-1))
        Dim Destino = NuevaCarpeta("Destino")
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                ' A folder copied and pasted on the tree itself becomes a new root with the prefix
                ' "Copia de".
                E.Menu("Origen", "MICarpeta_Copiar")
                E.MenuArbol("MIArbol_Pegar")
                Assert.Equal({"Bomba"}, E.Hijos("Copia de Origen"))
                Assert.Equal({"1H", "2H"}, E.Hijos("Copia de Origen/Bomba"))

                E.Menu("Origen/Bomba", "MIMaquina_Copiar")
                ' Pasted into a folder with no Bomba, the machine keeps its name.
                E.Menu("Destino", "MICarpeta_Pegar")
                Assert.Equal({"1H", "2H"}, E.Hijos("Destino/Bomba"))

                E.Menu("Origen/Bomba/1H", "MIPuntoVib_Copiar")
                ' Pasted into its own machine, where 1H already exists, the point gets the prefix.
                E.Menu("Origen/Bomba", "MIMaquina_Pegar")
                Assert.Equal({"1H", "2H", "Copia de 1H"}, E.Hijos("Origen/Bomba"))

                ' An analysis copied from the tree and pasted on another point's analysis (the
                ' main window's Edit > Paste) lands on that point.
                E.Menu("Origen/Bomba/1H/Velocidad", "MIAnalisis_Copiar")
                E.Nodos.SelectedNode = E.Nodo("Origen/Bomba/2H/Aceleración")
                ' Pastes the copied analysis at the selected node; it lands on the 2H point even
                ' though an analysis node is selected.
                E.Arbol.PegarEnItemSeleccionado()
                ' Sorted, since the order of the children is not what is checked.
                Assert.Equal({"Aceleración", "Velocidad"}, E.Hijos("Origen/Bomba/2H").OrderBy(Function(X) X))
            End Sub)
        Dim Copia = CarpetaService.GetCarpetasLivianasRaices().Cast(Of CarpetaLiviana)().Single(Function(X) X.Nombre = "Copia de Origen")
        Dim MaqCopia = MaquinaService.GetMaquinasLivianas(Copia.Carpeta).Cast(Of MaquinaLiviana)().Single()
        ' The folder was copied before the later pastes, so the copied machine has the two
        ' analyses of that moment: 1H's velocity and 2H's waveform analysis.
        Assert.Equal(2, AnalisisService.GetAnalisisDeMaquina(MaqCopia.Maquina).Count)
    End Sub

    <Fact>
    Public Sub Filtrar_EnAlarmaObservadasSinDiagnosticarYMedidasElUltimoMes()
        Dim C = NuevaCarpeta("Filtros")
        Dim Alarma = NuevaMaquina(C.IdCarpeta, "F-Alarma")
        Dim Observada = NuevaMaquina(C.IdCarpeta, "F-Observada")
        Dim Vieja = NuevaMaquina(C.IdCarpeta, "F-Vieja")
        Dim PA = NuevoPunto(Alarma.IdMaquina, "1H")
        ' Only F-Alarma's point reads 12 and is then evaluated; F-Vieja's only reading is three
        ' months old; F-Observada has no readings but gets an Observada diagnosis.
        Medir(PA.IdPunto, Now.AddDays(-3), 12)
        Medir(NuevoPunto(Vieja.IdMaquina, "1H").IdPunto, Now.AddMonths(-3), 1)
        MaquinaPresentacion.Evaluar(Alarma.IdMaquina)
        DiagnosticoService.InsertDiagnostico(New Diagnostico With {.Maquina = Observada.IdMaquina, .Fecha = Now, .Responsable = "Jefe",
            .Tipo = Enu.DiagnosticoDeMaquina.Observada, .Observacion = "Ruido", .Falla = "", .Prioridad = Enu.Prioridad.Media})
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                Dim Filtro = Parte(Of ComboBox)(E.Arbol, "CB_Filtro")
                ' Choosing an index fills TV_Filtrado; only names starting with "F-" are kept, so
                ' machines left by other tests in the shared collection do not change the result.
                Dim Lista = Function(Indice As Integer) As String()
                                Filtro.SelectedIndex = Indice
                                Return Parte(Of TreeView)(E.Arbol, "TV_Filtrado").Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text).Where(Function(T) T.StartsWith("F-")).OrderBy(Function(T) T).ToArray()
                            End Function
                ' Index 1 gives the machine in alarm, 2 the observed one, 3 the two with no
                ' diagnosis, 4 those measured in the last month, which leaves out F-Vieja.
                Assert.Equal({"F-Alarma"}, Lista(1))
                Assert.Equal({"F-Observada"}, Lista(2))
                Assert.Equal({"F-Alarma", "F-Vieja"}, Lista(3))
                Assert.Equal({"F-Alarma"}, Lista(4))
                ' While a filter is chosen the full tree is hidden; index 0 shows it again.
                Assert.False(Parte(Of TreeView)(E.Arbol, "TreeView").Visible)
                Filtro.SelectedIndex = 0
                Assert.True(Parte(Of TreeView)(E.Arbol, "TreeView").Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub MoverPorArrastre_MaquinaACarpetaYCarpetaDentroDeOtra()
        Dim A = NuevaCarpeta("Nave A")
        Dim B = NuevaCarpeta("Nave B")
        Dim M = NuevaMaquina(A.IdCarpeta, "Torno")
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                ' Simulates a drop without the mouse: the dragged node is the data, the point is 4
                ' pixels inside the target node in screen coordinates, and the handlers are called
                ' by name, DragOver before DragDrop.
                Dim Soltar = Sub(Origen As String, Destino As String)
                                 Dim N = E.Nodo(Origen), Sobre = E.Nodo(Destino)
                                 Dim Punto = E.Nodos.PointToScreen(New Point(Sobre.Bounds.X + 4, Sobre.Bounds.Y + 4))
                                 Dim Ev As New DragEventArgs(New DataObject(N), 0, Punto.X, Punto.Y, DragDropEffects.Move, DragDropEffects.None)
                                 Invocar(E.Arbol, "TreeView_DragOver", E.Nodos, Ev)
                                 ' DragOver has to accept the target with Move before the drop is
                                 ' sent.
                                 Assert.Equal(DragDropEffects.Move, Ev.Effect)
                                 Invocar(E.Arbol, "TreeView_DragDrop", E.Nodos, Ev)
                             End Sub
                Soltar("Nave A/Torno", "Nave B")
                Assert.Equal({"Torno"}, E.Hijos("Nave B"))
                Assert.Empty(E.Hijos("Nave A"))
                Soltar("Nave A", "Nave B")
                ' Nave A, now empty, goes under Nave B after Torno.
                Assert.Equal({"Torno", "Nave A"}, E.Hijos("Nave B"))
            End Sub)
        ' Both moves reach the store: the machine's folder and the folder's parent.
        Assert.Equal(B.IdCarpeta, MaquinaService.GetMaquina(M.IdMaquina).Carpeta)
        Assert.Equal(B.IdCarpeta, CarpetaService.GetCarpeta(A.IdCarpeta).Padre)
    End Sub

    <Fact>
    Public Sub MoverDesdeYHaciaCarpetasNoCargadas()
        Dim Norte = NuevaCarpeta("Norte"), Sur = NuevaCarpeta("Sur")
        Dim Almacen = NuevaCarpeta("Almacén", Norte.IdCarpeta)
        Dim Estante = NuevaCarpeta("Estante", Almacen.IdCarpeta)
        Dim Grua = NuevaMaquina(Estante.IdCarpeta, "Grúa")
        Dim Torno = NuevaMaquina(Norte.IdCarpeta, "Torno")
        Dim Patio = NuevaCarpeta("Patio", NuevaCarpeta("Oeste").IdCarpeta)
        Medir(NuevoPunto(Torno.IdMaquina, "1H").IdPunto, Now.AddDays(-1), 12)
        Call New Pantalla().Correr(
            Sub()
                Dim E = Explorador.Abrir()
                ' Norte is never expanded, so neither Almacén nor Estante is loaded in the tree.
                Assert.True(CarpetaPresentacion.MoverCarpeta(Estante, Sur.IdCarpeta))
                ' Arguments are the machine, its new folder and its old one: Grúa moves from
                ' Estante up to Almacén.
                Assert.True(MaquinaPresentacion.CambiarDeCarpeta(Grua.IdMaquina, Almacen.IdCarpeta, Estante.IdCarpeta))
                ' A root folder moved into one that is not loaded leaves the root.
                Assert.True(CarpetaPresentacion.MoverCarpeta(Sur, Almacen.IdCarpeta))
                Assert.DoesNotContain("Sur", E.Nodos.Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text))
                ' Expanding Norte now loads Almacén with Sur, moved into it, and Grúa.
                Assert.Equal({"Sur", "Grúa"}, E.Hijos("Norte/Almacén"))
                ' Estante travelled with Sur, so it shows under Sur.
                Assert.Equal({"Estante"}, E.Hijos("Norte/Almacén/Sur"))
                ' A machine moved out of a loaded folder into one not loaded, then its state
                ' changes: the node shown later in the new folder takes the new state.
                Assert.True(MaquinaPresentacion.CambiarDeCarpeta(Torno.IdMaquina, Patio.IdCarpeta, Norte.IdCarpeta))
                ' The node is fetched before Evaluar runs, so the check below is on a node loaded
                ' after the move.
                Dim Nuevo = E.Nodo("Oeste/Patio/Torno")
                MaquinaPresentacion.Evaluar(Torno.IdMaquina)
                ' The state image this node shows after the machine is evaluated on its reading of
                ' 12.
                Assert.Equal(5, Parte(Of Integer)(Nuevo, "StateImageIndex"))
            End Sub)
        Assert.Equal(Almacen.IdCarpeta, MaquinaService.GetMaquina(Grua.IdMaquina).Carpeta)
        Assert.Equal(Sur.IdCarpeta, CarpetaService.GetCarpeta(Estante.IdCarpeta).Padre)
    End Sub

End Class
