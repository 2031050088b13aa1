Imports Modulo = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumModulos
Imports Permiso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos
Imports Tipo = Dalnolix.MAINTraq.Seguridad.Entity.Usuario.TipoUsuario

''' <summary>
''' The start (013 FormExploradorDeMaquinas.Main): the language, the login and the user's
''' permissions applied to the main window, and the database list it loads.
''' </summary>
<Collection("Datos")>
Public Class InicioTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so this runs before every test and
    ''' each one starts from what Entorno.Preparar sets up. Tests in the "Datos" collection do not
    ''' run in parallel with one another.
    ''' </summary>
    Public Sub New()
        Entorno.Preparar()
    End Sub

    ''' <summary>
    ''' Returns the captions of the root nodes of the TreeView held inside the form's
    ''' TreeViewMaquina, in tree order. The tests compare them with arrays, so both order and count
    ''' matter.
    ''' </summary>
    Private Shared Function Nodos(F As Form) As String()
        Dim Arbol = Parte(Of TreeView)(Parte(Of TreeViewMaquina)(F, "TreeViewMaquina"), "TreeView")
        Return Arbol.Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text).ToArray()
    End Function

    <Fact>
    Public Sub SinUsuarios_EntraComoAdministradorYAbreLaUnicaBase()
        ' After this call the assertions expect the selected database to be named Planta and the
        ' tree to hold a single root folder, Norte.
        Maquina("Norte", "Bomba")
        Dim P As New Pantalla()
        P.Iniciar(
            Sub(F)
                Assert.Equal("Planta", DataBaseService.GetDataBaseSeleccionada().Nombre)
                Assert.Equal({"Norte"}, Nodos(F))
                ' With no user logged in, the text is five spaces followed by the database
                ' caption. In the test with a user, the user's name comes before those same
                ' spaces.
                Assert.Equal("     " & Texto("BaseDatos", "Planta"), Parte(Of StatusBar)(F, "StatusBar").Text)
                ' Each name is also the assertion's message, so a failure says which button was
                ' hidden or disabled.
                For Each Boton In {"TBB_BaseDeDatos", "TBB_Seguridad", "TBB_Consultas", "TBB_EnviarDatos", "TBB_RecibirDatos", "TBB_Planificador", "TBB_Fallas", "TBB_Rodamientos"}
                    Dim B = Parte(Of ToolBarButton)(F, Boton)
                    Assert.True(B.Visible AndAlso B.Enabled, Boton)
                Next
                ' The File menu is dropped down first, so the item states checked below are the
                ' ones it has once shown.
                Desplegar(F, "MI_Archivo")
                For Each Item In {"MI_BaseDeDatos", "MI_NuevaCarpeta", "MI_Encabezado", "MI_EliminarDatos"}
                    Dim MI = Parte(Of MenuItem)(F, Item)
                    Assert.True(MI.Visible AndAlso MI.Enabled, Item)
                Next
            End Sub)
        ' This start lists no window, unlike the tests with a user, which expect FormLogin here.
        Assert.Empty(P.Ventanas)
    End Sub

    <Fact>
    Public Sub ConUsuarios_EntraConSuPerfilSusCarpetasYSinLoDelAdministrador()
        Maquina("Norte", "Bomba")
        Maquina("Sur", "Ventilador")
        ' Ana is an analyst allowed only the Norte folder, so Sur must be absent from the tree
        ' below.
        Usuario("Ana", Tipo.Analista, {"Norte"})
        Dim P As New Pantalla(Entrar("Ana"))
        P.Iniciar(
            Sub(F)
                ' Her only database is opened at once, with her folders alone and no list to choose from.
                Assert.Equal("Planta", DataBaseService.GetDataBaseSeleccionada().Nombre)
                Assert.False(Parte(Of TabControl)(Parte(Of CtrlDataBase)(F, "CtrlDataBase"), "TabControl").Visible)
                Assert.Equal({"Norte"}, Nodos(F))
                Assert.Equal(Texto("Usuario") & ": Ana Pérez     " & Texto("BaseDatos", "Planta"), Parte(Of StatusBar)(F, "StatusBar").Text)
                ' Not an administrator: no users, data deletion nor report header; folders read-only.
                For Each Oculto In {"TBB_Seguridad", "TBB_BaseDeDatos"}
                    Assert.False(Parte(Of ToolBarButton)(F, Oculto).Visible, Oculto)
                Next
                For Each Oculto In {"MI_EliminarDatos", "MI_Encabezado", "MI_BaseDeDatos", "MI_NuevaCarpeta"}
                    Assert.False(Parte(Of MenuItem)(F, Oculto).Visible, Oculto)
                Next
                ' The new-folder item of the tree's own folder menu is hidden too, not just the
                ' one in the main menu.
                Assert.False(Parte(Of MenuItem)(Parte(Of TreeViewMaquina)(F, "TreeViewMaquina"), "MICarpeta_NuevaCarpeta").Visible)
                Assert.True(Parte(Of ToolBarButton)(F, "TBB_Fallas").Visible)
            End Sub)
        Assert.Equal({"FormLogin"}, P.Ventanas)
    End Sub

    ''' <summary>
    ''' A custom user who may only read machines, analyses, faults, bearings and routes, and do
    ''' inspections: the tree and previews are read-only, and copy, cut and paste do nothing.
    ''' </summary>
    <Fact>
    Public Sub PermisosDeLectura_DejanVerSinEditar()
        Maquina("Norte", "Bomba")
        EnBase("Planta", Function()
                             NuevaCarpeta("Sur")
                             Return True
                         End Function)
        ' Each tuple pairs a module with its permission level. All six are read-only, and Eva may
        ' see both folders.
        Usuario("Eva", Tipo.Personalizado, {"Norte", "Sur"},
                Tuple.Create(Modulo.Maquinas, Permiso.Lectura), Tuple.Create(Modulo.ESPyFDO, Permiso.Lectura),
                Tuple.Create(Modulo.Fallas, Permiso.Lectura), Tuple.Create(Modulo.Rodamientos, Permiso.Lectura),
                Tuple.Create(Modulo.Rutas, Permiso.Lectura), Tuple.Create(Modulo.Inspecciones, Permiso.Lectura))
        Dim P As New Pantalla(Entrar("Eva"))
        P.Iniciar(
            Sub(F)
                Dim Arbol = Parte(Of TreeViewMaquina)(F, "TreeViewMaquina")
                For Each Visible In {"TBB_Fallas", "TBB_Rodamientos", "TBB_Planificador"}
                    Assert.True(Parte(Of ToolBarButton)(F, Visible).Visible, Visible)
                Next
                ' Collector send and receive need full inspection rights.
                For Each Oculto In {"TBB_EnviarDatos", "TBB_RecibirDatos"}
                    Assert.False(Parte(Of ToolBarButton)(F, Oculto).Visible, Oculto)
                Next
                ' With LabelEdit off, tree nodes cannot be renamed in place.
                Assert.False(Parte(Of TreeView)(Arbol, "TreeView").LabelEdit)
                Assert.False(Parte(Of MenuItem)(Arbol, "MICarpeta_NuevaMaquina").Visible)
                Assert.False(Parte(Of MenuItem)(Arbol, "MIMaquina_NuevoMant").Visible)
                ' SoloLecturaAnalisis is a Boolean member of the tree, read directly rather than
                ' through a control.
                Assert.True(Parte(Of Boolean)(Arbol, "SoloLecturaAnalisis"))

                ' This local named Nodos hides the shared Nodos function for the rest of the
                ' lambda.
                Dim Nodos = Parte(Of TreeView)(Arbol, "TreeView")
                Dim Norte = Nodos.Nodes.Cast(Of TreeNode)().Single(Function(N) N.Text = "Norte")
                Norte.Expand()
                ' The first child of Norte is its one machine. Esperar runs after each change of
                ' selection, before the menus are checked.
                Nodos.SelectedNode = Norte.Nodes(0)
                Esperar()
                Desplegar(F, "MI_Edicion")
                For Each Item In {"MI_Copiar", "MI_Cortar", "MI_Pegar"}
                    Assert.False(Parte(Of MenuItem)(F, Item).Enabled, Item)
                Next
                ' The toolbar's cut, copy and paste are pressed anyway, with Sur selected before
                ' pasting. The counts checked at the end show that none of them moved or copied
                ' the machine.
                Pulsar(F, "TBB_Cortar")
                Pulsar(F, "TBB_Copiar")
                Nodos.SelectedNode = Nodos.Nodes.Cast(Of TreeNode)().Single(Function(N) N.Text = "Sur")
                Esperar()
                Pulsar(F, "TBB_Pegar")
            End Sub)
        Assert.Equal({"FormLogin"}, P.Ventanas)
        ' Counts the machines in each root folder of Planta once the start has finished. Sorting
        ' the strings makes the check independent of folder order, and "Sur: 0" shows the paste
        ' did nothing.
        Assert.Equal({"Norte: 1", "Sur: 0"}, EnBase("Planta", Function() CarpetaService.GetCarpetasLivianasRaices().Cast(Of CarpetaLiviana)().
            Select(Function(C) C.Nombre & ": " & MaquinaService.GetMaquinasDeCarpeta(C.Carpeta).Count).OrderBy(Function(X) X).ToArray()))
    End Sub

    ''' <summary>
    ''' A custom user with no module: machine and analysis services are switched off and the collector,
    ''' planner, faults and bearings windows hidden.
    ''' </summary>
    <Fact>
    Public Sub SinPermisos_NoVeMaquinasNiVentanasDeModulos()
        Maquina("Norte", "Bomba")
        ' No permission tuples are given, so this custom user has no module at all.
        Usuario("Leo", Tipo.Personalizado, {"Norte"})
        Dim P As New Pantalla(Entrar("Leo"))
        P.Iniciar(
            Sub(F)
                For Each Oculto In {"TBB_EnviarDatos", "TBB_RecibirDatos", "TBB_Planificador", "TBB_Fallas", "TBB_Rodamientos"}
                    Assert.False(Parte(Of ToolBarButton)(F, Oculto).Visible, Oculto)
                Next
                Assert.True(Parte(Of ToolBarButton)(F, "TBB_Consultas").Visible)
                Assert.Equal({"Norte"}, Nodos(F))
                ' All four services must be off. OrElse stops at the first one found switched on.
                Assert.False(MaquinaService.Habilitado OrElse EspectroService.Habilitado OrElse FormaDeOndaService.Habilitado OrElse AnalisisService.Habilitado)
                ' The machines are still listed in the tree; their points show no analyses.
                Dim Nodo = Parte(Of TreeView)(Parte(Of TreeViewMaquina)(F, "TreeViewMaquina"), "TreeView").Nodes(0)
                ' Walks down through Norte, Bomba and point 1H, expanding each level before
                ' searching it. Single throws if a name is missing or repeated.
                For Each Nombre In {"Bomba", "1H"}
                    Nodo.Expand()
                    Nodo = Nodo.Nodes.Cast(Of TreeNode)().Single(Function(N) N.Text = Nombre)
                Next
                Nodo.Expand()
                Assert.Empty(Nodo.Nodes)
            End Sub)
    End Sub

    <Fact>
    Public Sub Idioma_ElDelRegistroSeAplicaAntesDeCrearLaVentana()
        ' CreateSubKey opens the key or creates it, so the test needs write access to
        ' LocalMachine. The Finally block removes the whole MAINTraq Predictive tree, including
        ' anything else stored under it.
        Dim Clave = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\MAINTraq Predictive\Idioma")
        Try
            Dim Cultura As String = Nothing
            Clave.SetValue("Idioma", "Prt")
            ' The culture is read inside the callback, while the window is up, on whatever thread
            ' runs it.
            Call New Pantalla().Iniciar(Sub(F) Cultura = Threading.Thread.CurrentThread.CurrentUICulture.Name)
            Assert.Equal("pt", Cultura)
            ' Any other value keeps the system's language.
            Clave.SetValue("Idioma", "Fra")
            Call New Pantalla().Iniciar(Sub(F) Cultura = Threading.Thread.CurrentThread.CurrentUICulture.Name)
            ' "Fra" is not mapped, so the culture read must equal the one the test's own thread
            ' reports.
            Assert.Equal(Globalization.CultureInfo.CurrentUICulture.Name, Cultura)
        Finally
            Clave.Close()
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\MAINTraq Predictive")
        End Try
    End Sub

End Class
