''' <summary>
''' The jobs of the main window (013 FormExploradorDeMaquinas) from its menus, toolbar, database
''' list, tree and previews, as an administrator (no users) starts the program.
''' </summary>
<Collection("Datos")>
Public Class ExploradorTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so Preparar runs before every test and each one
    ''' starts with Planta alone, an empty security database, no INI file and every module switched
    ''' on again.
    ''' </summary>
    Public Sub New()
        Entorno.Preparar()
    End Sub

    Private Shared Function Arbol(F As Form) As TreeViewMaquina
        Return Parte(Of TreeViewMaquina)(F, "TreeViewMaquina")
    End Function

    Private Shared Function Raices(F As Form) As String()
        ' The texts of the top-level nodes of the TreeView inside the machine tree, in tree order;
        ' the tree shows a database's root folders here, so this is empty when no database is
        ' open.
        Return Parte(Of TreeView)(Arbol(F), "TreeView").Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text).ToArray()
    End Function

    ''' <summary>The node at a path of names ("Norte/Bomba/1H"), expanding each level on the way.</summary>
    Private Shared Function Nodo(F As Form, Ruta As String) As TreeNode
        Return Partes.Nodo(Parte(Of TreeView)(Arbol(F), "TreeView"), Ruta)
    End Function

    Private Shared Sub Seleccionar(F As Form, Ruta As String)
        ' Setting SelectedNode from code raises the tree's selection events as a click would; the
        ' test then calls Esperar before anything reads the previews or toolbar.
        Parte(Of TreeView)(Arbol(F), "TreeView").SelectedNode = Nodo(F, Ruta)
        Esperar()
    End Sub

    ''' <summary>A right click on a tree node, then an item of its menu.</summary>
    Private Shared Sub MenuDelArbol(F As Form, Ruta As String, Item As String)
        Dim N As TreeNode = Nodo(F, Ruta)
        ' The member set on the tree is named after the node's class: for a node whose type is
        ' named X it is SelectedX. Menu then runs the item on the tree, so its handler works on
        ' this node.
        Fijar(Arbol(F), "Selected" & N.GetType().Name, N)
        Menu(Arbol(F), Item)
    End Sub

    ''' <summary>A choice in the database list, as the user makes it.</summary>
    Private Shared Sub ElegirBase(F As Form, Nombre As String)
        Dim Bases = Parte(Of CtrlDataBase)(F, "CtrlDataBase")
        Dim Combo = Parte(Of ComboBox)(Bases, "ComboBox")
        ' Single fails the test if no database, or more than one, has this name. Setting
        ' SelectedItem from code does not raise SelectionChangeCommitted in WinForms, so the next
        ' line calls the control's handler itself.
        Combo.SelectedItem = Combo.Items.Cast(Of DataBaseService.DataBase)().Single(Function(B) B.Nombre = Nombre)
        Invocar(Bases, "ComboBox_SelectionChangeCommitted", Combo, EventArgs.Empty)
        Esperar()
    End Sub

    Private Shared Sub Version(Base As String, Numero As Integer)
        ' Writes the Version column of every row of the [DataBase] table with the sqlite3
        ' command-line tool. For example, Version("Vieja", 1) runs sqlite3 on
        ' Datos\Vieja\MAINTraq.mdb with "UPDATE [DataBase] SET Version=1". The path is quoted in
        ' case it holds spaces, and UseShellExecute is False so the tool starts directly.
        Dim Sql = Process.Start(New ProcessStartInfo("sqlite3", """" & Path.Combine(Datos, Base, "MAINTraq.mdb") & """ ""UPDATE [DataBase] SET Version=" & Numero & """") With {.UseShellExecute = False})
        Sql.WaitForExit()
        ' A non-zero exit code means the update did not happen, and the test would then check the
        ' wrong message.
        Assert.Equal(0, Sql.ExitCode)
    End Sub

    <Fact>
    Public Sub ElegirBase_YLosMensajesDeBaseFaltanteViejaOIncorrecta()
        Maquina("Norte", "Bomba")
        For Each Otra In {"Vieja", "Rara", "Perdida"}
            DataBaseService.CreateDataBase(Otra)
        Next
        ' Vieja and Rara get different Version values and so expect different messages below;
        ' Perdida keeps its version and loses its file later instead.
        Version("Vieja", 1)
        Version("Rara", 3)
        ' Three OK answers, one for each message box raised by the three bad choices in the loop.
        Dim P As New Pantalla(Responder(DialogResult.OK), Responder(DialogResult.OK), Responder(DialogResult.OK))
        P.Iniciar(
            Sub(F)
                ' With several databases none is opened until the user chooses one.
                Assert.Null(DataBaseService.GetDataBaseSeleccionada())
                ElegirBase(F, "Planta")
                Assert.Equal({"Norte"}, Raices(F))
                Assert.True(Parte(Of ToolBarButton)(F, "TBB_Consultas").Enabled)
                For Each Mala In {"Vieja", "Rara", "Perdida"}
                    ' The file goes only after the program has listed the databases, so Perdida
                    ' still shows in the combo but cannot be opened.
                    If Mala = "Perdida" Then File.Delete(Path.Combine(Datos, Mala, "MAINTraq.mdb"))
                    ElegirBase(F, Mala)
                    Assert.Null(DataBaseService.GetDataBaseSeleccionada())
                    Assert.Empty(Raices(F))
                    Assert.False(Parte(Of ToolBarButton)(F, "TBB_Consultas").Enabled)
                    Assert.False(Parte(Of MenuItem)(F, "MI_EliminarDatos").Enabled)
                Next
            End Sub)
        ' The messages come in loop order: Vieja gives the obsolete-version text, Rara the
        ' incorrect-version text and Perdida the open error, each with a line break as its first
        ' fixed text.
        Assert.Equal({Texto("VersionBaseDatosObsoletaActualicelaDesdeConfigurador", vbCrLf), Texto("VersionBaseDatosIncorrecta", vbCrLf),
                      Texto("ErrorAbrirBaseDatosSeleccionada", vbCrLf)}, P.Mensajes)
    End Sub

    <Fact>
    Public Sub BasesDeDatos_AgregarYCambiarElNombreDeLaAbierta_LaCierraConSusAnalizadores()
        Maquina("Norte", "Bomba")
        ' In the dialog, Sur is added, then Planta is selected and renamed to Central, which is
        ' the database open in the main window.
        Dim Configurar As Action(Of Form) =
            Sub(D)
                Parte(Of TextBox)(D, "TB_Nombre").Text = "Sur"
                Clic(D, "B_Nueva")
                Dim Lista = Parte(Of ListBox)(D, "LB_BasesDeDatos")
                Lista.SelectedItem = Lista.Items.Cast(Of DataBaseService.DataBase)().Single(Function(B) B.Nombre = "Planta")
                Parte(Of TextBox)(D, "TB_Nombre").Text = "Central"
                Clic(D, "B_CambiarNombre")
                Clic(D, "B_Cerrar")
            End Sub
        Dim P As New Pantalla(Configurar, Sub(D) Clic(D, "B_Cerrar"))
        P.Iniciar(
            Sub(F)
                MenuDelArbol(F, "Norte/Bomba/1H/Velocidad", "MI_AbrirAnlEspectral")
                ' The spectral analyzer is owned by the main window, so a later empty OwnedForms
                ' shows it was closed along with the database.
                Assert.Single(F.OwnedForms)
                Pulsar(F, "TBB_BaseDeDatos")
                ' Ordered before comparing, because the test checks only which names the list
                ' holds, not their order.
                Assert.Equal({"Central", "Sur"}, Parte(Of ComboBox)(Parte(Of CtrlDataBase)(F, "CtrlDataBase"), "ComboBox").Items.Cast(Of DataBaseService.DataBase)().Select(Function(B) B.Nombre).OrderBy(Function(N) N))
                Assert.Null(DataBaseService.GetDataBaseSeleccionada())
                Assert.Empty(Raices(F))
                Assert.Empty(F.OwnedForms)
                ' From the File menu the same dialog opens; closing it with no database open changes nothing.
                Menu(F, "MI_BaseDeDatos")
                Assert.Null(DataBaseService.GetDataBaseSeleccionada())
            End Sub)
        Assert.Equal({"FormDataBaseConfig", "FormDataBaseConfig"}, P.Ventanas)
    End Sub

    <Fact>
    Public Sub NuevaCarpetaRaiz_DesdeElMenuArchivo()
        Dim P As New Pantalla(
            Sub(D)
                Parte(Of TextBox)(D, "TB_Nombre").Text = "Sur"
                Clic(D, "B_Aceptar")
            End Sub)
        P.Iniciar(
            Sub(F)
                Menu(F, "MI_NuevaCarpeta")
                Assert.Equal({"Sur"}, Raices(F))
            End Sub)
        Assert.Equal({"FormNuevaCarpeta"}, P.Ventanas)
    End Sub

    <Fact>
    Public Sub ArbolYVistasPrevias_ElegirUnNodoLoMuestraYHabilitaEditar()
        Maquina("Norte", "Bomba")
        ' With Planta as the only database, the tree already shows its folders when the window
        ' appears, with no ElegirBase.
        Call New Pantalla().Iniciar(
            Sub(F)
                Dim Vista = Parte(Of Prv)(F, "Prv1")
                Assert.False(Parte(Of ToolBarButton)(F, "TBB_Copiar").Enabled)
                Seleccionar(F, "Norte/Bomba")
                Assert.True(Vista.PreviewMaquinaVisible)
                ' The preview header joins the path with a backslash, while Nodo paths use
                ' slashes.
                Assert.Equal("Norte\Bomba", Parte(Of CtrlMAINTraqBase)(Vista, "CtrlMaquina").HeaderText)
                For Each Boton In {"TBB_Copiar", "TBB_Cortar", "TBB_Pegar"}
                    Assert.True(Parte(Of ToolBarButton)(F, Boton).Enabled, Boton)
                Next
                Seleccionar(F, "Norte/Bomba/1H")
                Assert.True(Vista.PreviewPuntoVisible)
                Seleccionar(F, "Norte/Bomba/1H/Velocidad")
                Assert.Same(Parte(Of TabPage)(Vista, "TP_Espectros"), Parte(Of TabControl)(Vista, "TC_Puntos").SelectedTab)
            End Sub)
    End Sub

    <Fact>
    Public Sub CopiarCortarYPegar_DesdeLaBarraYElMenuEdicion()
        Maquina("Norte", "Bomba")
        ' NuevaCarpeta needs an open database, so it runs through EnBase; it returns True only
        ' because EnBase needs a result.
        EnBase("Planta", Function()
                             NuevaCarpeta("Sur")
                             Return True
                         End Function)
        ' The Yes answers the question that Cut asks before deleting a machine that has points.
        Dim P As New Pantalla(Responder(DialogResult.Yes))
        P.Iniciar(
            Sub(F)
                Seleccionar(F, "Norte/Bomba")
                Pulsar(F, "TBB_Copiar")
                Seleccionar(F, "Sur")
                Pulsar(F, "TBB_Pegar")
                ' The pasted machine appears under Sur, while the copied one stays under Norte.
                Assert.Equal({"Bomba"}, Nodo(F, "Sur").Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text))
                ' "Cut" deletes, after asking, as the machine has points.
                Seleccionar(F, "Norte/Bomba")
                Menu(F, "MI_Cortar")
                Assert.Empty(Nodo(F, "Norte").Nodes)
                Seleccionar(F, "Sur/Bomba")
                Menu(F, "MI_Copiar")
                Seleccionar(F, "Norte")
                Menu(F, "MI_Pegar")
                Assert.Equal({"Bomba"}, Nodo(F, "Norte").Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text))
            End Sub)
        ' The question names the machine (first fixed text) and holds a line break (second).
        Assert.Equal({Texto("MaquinaNoVaciaPregEliminar", "Bomba", vbCrLf)}, P.Mensajes)
    End Sub

    <Fact>
    Public Sub MostrarYOcultar_ElArbolYLasVistasPrevias()
        Maquina("Norte", "Bomba")
        Call New Pantalla().Iniciar(
            Sub(F)
                Dim Izquierda = Parte(Of Panel)(F, "PanelLeft")
                Dim BotonArbol = Parte(Of ToolBarButton)(F, "TBB_ArbolMaquina")
                Menu(F, "MI_MaquinaTreeView")
                Assert.False(Izquierda.Visible)
                Assert.False(BotonArbol.Pushed)
                Assert.False(Parte(Of Splitter)(F, "SplitterVerical").Visible)
                ' MI_Ver's Popup is run before reading Checked, since the test expects the menu's
                ' check state to be current only after the menu opens.
                Desplegar(F, "MI_Ver")
                Assert.False(Parte(Of MenuItem)(F, "MI_MaquinaTreeView").Checked)
                Pulsar(F, "TBB_ArbolMaquina")
                Assert.True(Izquierda.Visible)
                Assert.True(BotonArbol.Pushed)
                ' The cross on the database list's header hides the panel too.
                Invocar(Parte(Of CtrlDataBase)(F, "CtrlDataBase"), "PB_Cruz_Click", Nothing, EventArgs.Empty)
                Assert.False(Izquierda.Visible)
                Pulsar(F, "TBB_ArbolMaquina")

                ' Choosing a machine shows its preview, a point only the point's; the toolbar button follows.
                Dim Vista = Parte(Of Prv)(F, "Prv1")
                Dim BotonMaquina = Parte(Of ToolBarButton)(F, "TBB_Maquina")
                Seleccionar(F, "Norte/Bomba")
                Assert.True(BotonMaquina.Pushed)
                Seleccionar(F, "Norte/Bomba/1H")
                ' Both must be false: selecting a point hides the machine preview and releases its
                ' toolbar button.
                Assert.False(Vista.PreviewMaquinaVisible OrElse BotonMaquina.Pushed)
                Menu(F, "MI_CtrlMaquina")
                Assert.True(Vista.PreviewMaquinaVisible AndAlso Vista.PreviewPuntoVisible)
                Menu(F, "MI_CtrlPunto")
                Assert.False(Vista.PreviewPuntoVisible)
                ' The last preview shown can't be hidden from the menu, only from the toolbar.
                Desplegar(F, "MI_Ver")
                Assert.True(Parte(Of MenuItem)(F, "MI_CtrlMaquina").Checked)
                Assert.False(Parte(Of MenuItem)(F, "MI_CtrlMaquina").Enabled)
                Pulsar(F, "TBB_Maquina")
                Assert.False(Vista.PreviewMaquinaVisible)
            End Sub)
    End Sub

    <Fact>
    Public Sub EliminarDatos_ElArbolSeRecargaSoloSiSeEliminan()
        ' Element 0 is the spectrum; its Punto is the point whose measurements are checked at the
        ' end.
        Dim Punto = Maquina("Norte", "Bomba")(0).Punto
        Dim Eliminar As Action(Of Form) =
            Sub(D)
                Parte(Of CheckBox)(D, "CB_Mediciones").Checked = True
                Parte(Of DateTimePicker)(D, "DTP_Mediciones_Desde").Value = Today.AddDays(-10)
                Parte(Of DateTimePicker)(D, "DTP_Mediciones_Hasta").Value = Today.AddDays(1)
                Clic(D, "B_EliminarDatos")
            End Sub
        ' Handlers for the windows in the order listed in Ventanas below: the first delete dialog
        ' is closed unused, the second deletes, the confirmation gets Yes and the progress window
        ' is accepted.
        Dim P As New Pantalla(Sub(D) D.Close(), Eliminar, Responder(DialogResult.Yes), AceptarAlTerminar())
        P.Iniciar(
            Sub(F)
                ' Sur is written to the database behind the tree's back, so it can show only after
                ' a reload.
                NuevaCarpeta("Sur")
                Menu(F, "MI_EliminarDatos")
                ' Closing the dialog without deleting leaves the tree as it was, without Sur.
                Assert.Equal({"Norte"}, Raices(F))
                Menu(F, "MI_EliminarDatos")
                ' Deleting reloads the tree, which now lists Sur too; sorted because only
                ' membership is checked.
                Assert.Equal({"Norte", "Sur"}, Raices(F).OrderBy(Function(N) N))
            End Sub)
        Assert.Equal({"CtrEliminarDatos", "CtrEliminarDatos", "MessageBoxForm", "FormProgreso"}, P.Ventanas)
        ' Medir stored values a day ago, inside the deleted range of ten days back to tomorrow, so
        ' none remain.
        Assert.Empty(EnBase("Planta", Function() MedicionService.GetMediciones(Punto, Today.AddDays(-10), Now)))
    End Sub

    <Fact>
    Public Sub EncabezadoAcercaDeYManuales_DesdeLosMenus()
        ' Cancel closes the header dialog and ButtonSalir closes About; the two OK answers dismiss
        ' the not-found messages for the two PDF files.
        Dim P As New Pantalla(Responder(DialogResult.Cancel), Sub(D) Clic(D, "ButtonSalir"), Responder(DialogResult.OK), Responder(DialogResult.OK))
        P.Iniciar(
            Sub(F)
                Menu(F, "MI_Encabezado")
                Menu(F, "MI_AcercaDe")
                ' The manuals are PDF files beside the program; here there are none.
                Menu(F, "MI_ControlDeVersiones")
                Menu(F, "MI_ManualMAINTraq")
            End Sub)
        Assert.Equal({"FormConfigurar", "FormAcercaDe", "MessageBoxForm", "MessageBoxForm"}, P.Ventanas)
        Assert.Equal({Texto("ArchivoControlVersionesNoEncontrado"), Texto("ArchivoManualNoEncontrado")}, P.Mensajes)
    End Sub

    <Fact>
    Public Sub VentanasDeLaBarra_SeAbrenYLaDeUsuariosConLaBaseCerrada()
        Maquina("Norte", "Bomba")
        Dim BaseDuranteUsuarios As DataBaseService.DataBase = Nothing
        Dim Cerrar As Action(Of Form) = Sub(D) D.Close()
        ' Eight handlers for the eight windows in Ventanas; the sixth, for the users window,
        ' records which database is open while it is shown.
        Dim P As New Pantalla(Cerrar, Cerrar, Cerrar, Cerrar, Cerrar,
                              Sub(D)
                                  BaseDuranteUsuarios = DataBaseService.GetDataBaseSeleccionada()
                                  D.Close()
                              End Sub, Responder(DialogResult.Yes), Cerrar)
        P.Iniciar(
            Sub(F)
                For Each Boton In {"TBB_EnviarDatos", "TBB_RecibirDatos", "TBB_Planificador", "TBB_Rodamientos", "TBB_Fallas", "TBB_Seguridad", "TBB_Consultas"}
                    Pulsar(F, Boton)
                Next
                ' After the users window closes, Planta is open again and its tree is back.
                Assert.Equal("Planta", DataBaseService.GetDataBaseSeleccionada().Nombre)
                Assert.Equal({"Norte"}, Raices(F))
            End Sub)
        Assert.Equal({"FormDownLoad", "FormUpLoad", "FormPlanificador", "FormConfigurarRodamientos", "FormConfigurar", "FormUsuariosConfig", "MessageBoxForm", "FormConsultas"}, P.Ventanas)
        ' No database was open while the users window was shown.
        Assert.Null(BaseDuranteUsuarios)
    End Sub

    <Fact>
    Public Sub Analizadores_DesdeElArbolYLasVistasPrevias_SeCierranAlCambiarDeBase()
        Dim Anl = Maquina("Norte", "Bomba")
        ' A second database means none is opened at start, hence the ElegirBase first.
        DataBaseService.CreateDataBase("Sur")
        Call New Pantalla().Iniciar(
            Sub(F)
                ElegirBase(F, "Planta")
                MenuDelArbol(F, "Norte/Bomba/1H/Velocidad", "MI_AbrirAnlEspectral")
                MenuDelArbol(F, "Norte/Bomba/1H/Aceleración", "MI_AbrirAnlSeñal")
                MenuDelArbol(F, "Norte/Bomba/1H", "MIPuntoVib_VerTendencias")
                ' From the previews: the spectrum's menu, a double click on the trend.
                Dim Vista = Parte(Of Prv)(F, "Prv1")
                Seleccionar(F, "Norte/Bomba/1H")
                ' Setting ObjSel to the spectrum makes the preview's Open item open a spectral
                ' analyzer for it.
                Fijar(Vista, "ObjSel", Anl(0))
                Parte(Of MenuItem)(Vista, "MI_Abrir").PerformClick()
                Invocar(Vista, "PreviewTend_OnDobleClick", Parte(Of Object)(Parte(Of Object)(Vista, "PreviewTend"), "C_vel"))
                Esperar()
                ' Five analyzers in all: two spectral (tree and preview menu), one signal, and two
                ' trend windows (tree and double click); sorted by type name since the open order
                ' isn't checked.
                Assert.Equal({"FormAnlEspectral", "FormAnlEspectral", "FormAnlSeniales", "FormAnlVariables", "FormAnlVariables"},
                             F.OwnedForms.Select(Function(X) X.GetType().Name).OrderBy(Function(N) N))
                ' A closed analyzer leaves the list; the others close with the database.
                F.OwnedForms(0).Close()
                Esperar()
                Assert.Equal(4, F.OwnedForms.Length)
                ElegirBase(F, "Sur")
                ' Choosing another database closes every analyzer still open, and none is left
                ' among the application's open forms.
                Assert.Empty(F.OwnedForms)
                Assert.Empty(Application.OpenForms.Cast(Of Form)().Where(Function(X) X.GetType().Name.StartsWith("FormAnl")))
            End Sub)
    End Sub

End Class
