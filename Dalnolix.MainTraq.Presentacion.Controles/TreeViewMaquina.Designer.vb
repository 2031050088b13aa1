Partial Public Class TreeViewMaquina
    Inherits Controles.CtrlMAINTraqBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TreeViewMaquina))
        Me.IL_Nodos = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_State = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeView = New Dalnolix.TreeViewStateImages
        Me.CM_Maquina = New System.Windows.Forms.ContextMenu
        Me.MIMaquina_Nuevo = New System.Windows.Forms.MenuItem
        Me.MIMaquina_NuevoPuntoVib = New System.Windows.Forms.MenuItem
        Me.MIMaquina_NuevoPuntoCor = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador1 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Diagnosticar = New System.Windows.Forms.MenuItem
        Me.MI_Diag_SinObs = New System.Windows.Forms.MenuItem
        Me.MI_Diag_ConObs = New System.Windows.Forms.MenuItem
        Me.MI_Diag_MaquinaParada = New System.Windows.Forms.MenuItem
        Me.MIMaquina_NuevoMant = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Evaluar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador2 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_AlarmasYMascaras = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigurarAlarmasYMascaras = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigAlarmas = New System.Windows.Forms.MenuItem
        Me.MI_AlarAce = New System.Windows.Forms.MenuItem
        Me.MI_AlarAce_Confi = New System.Windows.Forms.MenuItem
        Me.MI_AlarAce_UltiMedi = New System.Windows.Forms.MenuItem
        Me.MI_AlarVelo = New System.Windows.Forms.MenuItem
        Me.MI_AlarVelo_Iso = New System.Windows.Forms.MenuItem
        Me.MI_AlarVelo_UltiMedi = New System.Windows.Forms.MenuItem
        Me.MI_AlarEnv = New System.Windows.Forms.MenuItem
        Me.MI_AlarEnv_Confi = New System.Windows.Forms.MenuItem
        Me.MI_AlarEnv_UltiMed = New System.Windows.Forms.MenuItem
        Me.MI_AlarDesp = New System.Windows.Forms.MenuItem
        Me.MI_AlarDesp_UltiMed = New System.Windows.Forms.MenuItem
        Me.MI_SepAlarGlob = New System.Windows.Forms.MenuItem
        Me.MI_AlarCorr = New System.Windows.Forms.MenuItem
        Me.MI_AlarCorr_UltiMed = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigMascaras = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigMascarasAcel = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigMascarasVel = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigMascarasEnvol = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigMascarasDesp = New System.Windows.Forms.MenuItem
        Me.MI_SepAlarEsp = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ConfigMascarasCorr = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador3 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_CopiarMediciones = New System.Windows.Forms.MenuItem
        Me.MIMaquina_UltimasMediciones = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Exportar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Imprimir = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ImprimirDiagMaq = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ImprimirEst = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ImprimirMed = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ImprimirTend = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ImprimirEsp = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ImprimirDiag = New System.Windows.Forms.MenuItem
        Me.MIMaquina_ImprimirMant = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador4 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Copiar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Pegar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_CambiarNombre = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador5 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_EliminarDatos = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador6 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Propiedades = New System.Windows.Forms.MenuItem
        Me.CM_PuntoVib = New System.Windows.Forms.ContextMenu
        Me.MIPuntoVib_Nuevo = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_NAEsp = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_NAFdo = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Separador1 = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Copiar = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Pegar = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_CambiarNombre = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Separador2 = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_CopiarMediciones = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_BorrarMediciones = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Separador3 = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Propiedades = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Separador4 = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_VerTendencias = New System.Windows.Forms.MenuItem
        Me.CM_Arbol = New System.Windows.Forms.ContextMenu
        Me.MIArbol_NuevaCarpeta = New System.Windows.Forms.MenuItem
        Me.MIArbol_Pegar = New System.Windows.Forms.MenuItem
        Me.MIArbol_Separador = New System.Windows.Forms.MenuItem
        Me.MIArbol_Colapsar = New System.Windows.Forms.MenuItem
        Me.CM_PuntoCorr = New System.Windows.Forms.ContextMenu
        Me.MIPuntoCorr_Nuevo = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Esp = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Fdo = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Separador1 = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Copiar = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Pegar = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_CambiarNombre = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Separador2 = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_CopiarMediciones = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_BorrarMediciones = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Separador3 = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Propiedades = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Separador4 = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_VerTendencias = New System.Windows.Forms.MenuItem
        Me.CM_Carpeta = New System.Windows.Forms.ContextMenu
        Me.MICarpeta_Nueva = New System.Windows.Forms.MenuItem
        Me.MICarpeta_NuevaCarpeta = New System.Windows.Forms.MenuItem
        Me.MICarpeta_NuevaMaquina = New System.Windows.Forms.MenuItem
        Me.MICarpetaM_Separador1 = New System.Windows.Forms.MenuItem
        Me.MICarpeta_Copiar = New System.Windows.Forms.MenuItem
        Me.MICarpeta_Pegar = New System.Windows.Forms.MenuItem
        Me.MICarpeta_CambiarNombre = New System.Windows.Forms.MenuItem
        Me.MICarpeta_Eliminar = New System.Windows.Forms.MenuItem
        Me.MICarpetaM_Separador2 = New System.Windows.Forms.MenuItem
        Me.MICarpeta_ImportarMaquinas = New System.Windows.Forms.MenuItem
        Me.MICarpeta_ExportarMaquinas = New System.Windows.Forms.MenuItem
        Me.MICarpetaM_UltimasMediciones = New System.Windows.Forms.MenuItem
        Me.MICarpetaM_UltimasMedicionesTodas = New System.Windows.Forms.MenuItem
        Me.MICarpetaM_UltimasMedicionesAlarma = New System.Windows.Forms.MenuItem
        Me.CM_Analisis = New System.Windows.Forms.ContextMenu
        Me.MI_AbrirAnlEspectral = New System.Windows.Forms.MenuItem
        Me.MI_AbrirAnlSeñal = New System.Windows.Forms.MenuItem
        Me.MIAnalisis_Separador1 = New System.Windows.Forms.MenuItem
        Me.MIAnalisis_Copiar = New System.Windows.Forms.MenuItem
        Me.MIAnalisis_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIAnalisis_EliminarMedicion = New System.Windows.Forms.MenuItem
        Me.MIAnalisis_Separador2 = New System.Windows.Forms.MenuItem
        Me.MIAnalisis_Propiedades = New System.Windows.Forms.MenuItem
        Me.CM_PuntoTemp = New System.Windows.Forms.ContextMenu
        Me.MIPuntoTemp_Copiar = New System.Windows.Forms.MenuItem
        Me.MIPuntoTemp_CambiarNombre = New System.Windows.Forms.MenuItem
        Me.MIPuntoTemp_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIPuntoTemp_Separador = New System.Windows.Forms.MenuItem
        Me.MIPuntoTemp_Propiedades = New System.Windows.Forms.MenuItem
        Me.CB_Filtro = New System.Windows.Forms.ComboBox
        Me.TV_Filtrado = New Dalnolix.TreeViewStateImages
        Me.P_Filtro = New System.Windows.Forms.Panel
        Me.P_Arboles = New System.Windows.Forms.Panel
        Me.L_Filtrado = New System.Windows.Forms.Label
        Me.P_Filtro.SuspendLayout()
        Me.P_Arboles.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Header
        '
        Me.L_Header.Name = "L_Header"
        Me.L_Header.Size = CType(resources.GetObject("L_Header.Size"), System.Drawing.Size)
        '
        'PB_Cruz
        '
        Me.PB_Cruz.Location = CType(resources.GetObject("PB_Cruz.Location"), System.Drawing.Point)
        Me.PB_Cruz.Name = "PB_Cruz"
        '
        'PB_CruzPushed
        '
        Me.PB_CruzPushed.Location = CType(resources.GetObject("PB_CruzPushed.Location"), System.Drawing.Point)
        Me.PB_CruzPushed.Name = "PB_CruzPushed"
        '
        'P_Header
        '
        Me.P_Header.Name = "P_Header"
        Me.P_Header.Size = CType(resources.GetObject("P_Header.Size"), System.Drawing.Size)
        '
        'IL_Nodos
        '
        Me.IL_Nodos.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Nodos.ImageSize = CType(resources.GetObject("IL_Nodos.ImageSize"), System.Drawing.Size)
        Me.IL_Nodos.ImageStream = CType(resources.GetObject("IL_Nodos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Nodos.TransparentColor = System.Drawing.Color.White
        '
        'IL_State
        '
        Me.IL_State.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_State.ImageSize = CType(resources.GetObject("IL_State.ImageSize"), System.Drawing.Size)
        Me.IL_State.ImageStream = CType(resources.GetObject("IL_State.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_State.TransparentColor = System.Drawing.Color.White
        '
        'TreeView
        '
        Me.TreeView.AccessibleDescription = resources.GetString("TreeView.AccessibleDescription")
        Me.TreeView.AccessibleName = resources.GetString("TreeView.AccessibleName")
        Me.TreeView.AllowDrop = True
        Me.TreeView.Anchor = CType(resources.GetObject("TreeView.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TreeView.BackgroundImage = CType(resources.GetObject("TreeView.BackgroundImage"), System.Drawing.Image)
        Me.TreeView.Dock = CType(resources.GetObject("TreeView.Dock"), System.Windows.Forms.DockStyle)
        Me.TreeView.Enabled = CType(resources.GetObject("TreeView.Enabled"), Boolean)
        Me.TreeView.Font = CType(resources.GetObject("TreeView.Font"), System.Drawing.Font)
        Me.TreeView.ImageIndex = CType(resources.GetObject("TreeView.ImageIndex"), Integer)
        Me.TreeView.ImageList = Me.IL_Nodos
        Me.TreeView.ImeMode = CType(resources.GetObject("TreeView.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TreeView.Indent = CType(resources.GetObject("TreeView.Indent"), Integer)
        Me.TreeView.ItemHeight = CType(resources.GetObject("TreeView.ItemHeight"), Integer)
        Me.TreeView.LabelEdit = True
        Me.TreeView.Location = CType(resources.GetObject("TreeView.Location"), System.Drawing.Point)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.RightToLeft = CType(resources.GetObject("TreeView.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TreeView.SelectedImageIndex = CType(resources.GetObject("TreeView.SelectedImageIndex"), Integer)
        Me.TreeView.Size = CType(resources.GetObject("TreeView.Size"), System.Drawing.Size)
        Me.TreeView.StateImageList = Me.IL_State
        Me.TreeView.TabIndex = CType(resources.GetObject("TreeView.TabIndex"), Integer)
        Me.TreeView.Text = resources.GetString("TreeView.Text")
        Me.TreeView.Visible = CType(resources.GetObject("TreeView.Visible"), Boolean)
        '
        'CM_Maquina
        '
        Me.CM_Maquina.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIMaquina_Nuevo, Me.MIMaquina_Separador1, Me.MIMaquina_Diagnosticar, Me.MIMaquina_NuevoMant, Me.MIMaquina_Evaluar, Me.MIMaquina_Separador2, Me.MIMaquina_AlarmasYMascaras, Me.MIMaquina_Separador3, Me.MIMaquina_CopiarMediciones, Me.MIMaquina_UltimasMediciones, Me.MIMaquina_Exportar, Me.MIMaquina_Imprimir, Me.MIMaquina_Separador4, Me.MIMaquina_Copiar, Me.MIMaquina_Pegar, Me.MIMaquina_CambiarNombre, Me.MIMaquina_Eliminar, Me.MIMaquina_Separador5, Me.MIMaquina_EliminarDatos, Me.MIMaquina_Separador6, Me.MIMaquina_Propiedades})
        Me.CM_Maquina.RightToLeft = CType(resources.GetObject("CM_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIMaquina_Nuevo
        '
        Me.MIMaquina_Nuevo.Enabled = CType(resources.GetObject("MIMaquina_Nuevo.Enabled"), Boolean)
        Me.MIMaquina_Nuevo.Index = 0
        Me.MIMaquina_Nuevo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIMaquina_NuevoPuntoVib, Me.MIMaquina_NuevoPuntoCor})
        Me.MIMaquina_Nuevo.Shortcut = CType(resources.GetObject("MIMaquina_Nuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Nuevo.ShowShortcut = CType(resources.GetObject("MIMaquina_Nuevo.ShowShortcut"), Boolean)
        Me.MIMaquina_Nuevo.Text = resources.GetString("MIMaquina_Nuevo.Text")
        Me.MIMaquina_Nuevo.Visible = CType(resources.GetObject("MIMaquina_Nuevo.Visible"), Boolean)
        '
        'MIMaquina_NuevoPuntoVib
        '
        Me.MIMaquina_NuevoPuntoVib.Enabled = CType(resources.GetObject("MIMaquina_NuevoPuntoVib.Enabled"), Boolean)
        Me.MIMaquina_NuevoPuntoVib.Index = 0
        Me.MIMaquina_NuevoPuntoVib.Shortcut = CType(resources.GetObject("MIMaquina_NuevoPuntoVib.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_NuevoPuntoVib.ShowShortcut = CType(resources.GetObject("MIMaquina_NuevoPuntoVib.ShowShortcut"), Boolean)
        Me.MIMaquina_NuevoPuntoVib.Text = resources.GetString("MIMaquina_NuevoPuntoVib.Text")
        Me.MIMaquina_NuevoPuntoVib.Visible = CType(resources.GetObject("MIMaquina_NuevoPuntoVib.Visible"), Boolean)
        '
        'MIMaquina_NuevoPuntoCor
        '
        Me.MIMaquina_NuevoPuntoCor.Enabled = CType(resources.GetObject("MIMaquina_NuevoPuntoCor.Enabled"), Boolean)
        Me.MIMaquina_NuevoPuntoCor.Index = 1
        Me.MIMaquina_NuevoPuntoCor.Shortcut = CType(resources.GetObject("MIMaquina_NuevoPuntoCor.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_NuevoPuntoCor.ShowShortcut = CType(resources.GetObject("MIMaquina_NuevoPuntoCor.ShowShortcut"), Boolean)
        Me.MIMaquina_NuevoPuntoCor.Text = resources.GetString("MIMaquina_NuevoPuntoCor.Text")
        Me.MIMaquina_NuevoPuntoCor.Visible = CType(resources.GetObject("MIMaquina_NuevoPuntoCor.Visible"), Boolean)
        '
        'MIMaquina_Separador1
        '
        Me.MIMaquina_Separador1.Enabled = CType(resources.GetObject("MIMaquina_Separador1.Enabled"), Boolean)
        Me.MIMaquina_Separador1.Index = 1
        Me.MIMaquina_Separador1.Shortcut = CType(resources.GetObject("MIMaquina_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador1.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador1.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador1.Text = resources.GetString("MIMaquina_Separador1.Text")
        Me.MIMaquina_Separador1.Visible = CType(resources.GetObject("MIMaquina_Separador1.Visible"), Boolean)
        '
        'MIMaquina_Diagnosticar
        '
        Me.MIMaquina_Diagnosticar.Enabled = CType(resources.GetObject("MIMaquina_Diagnosticar.Enabled"), Boolean)
        Me.MIMaquina_Diagnosticar.Index = 2
        Me.MIMaquina_Diagnosticar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Diag_SinObs, Me.MI_Diag_ConObs, Me.MI_Diag_MaquinaParada})
        Me.MIMaquina_Diagnosticar.Shortcut = CType(resources.GetObject("MIMaquina_Diagnosticar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Diagnosticar.ShowShortcut = CType(resources.GetObject("MIMaquina_Diagnosticar.ShowShortcut"), Boolean)
        Me.MIMaquina_Diagnosticar.Text = resources.GetString("MIMaquina_Diagnosticar.Text")
        Me.MIMaquina_Diagnosticar.Visible = CType(resources.GetObject("MIMaquina_Diagnosticar.Visible"), Boolean)
        '
        'MI_Diag_SinObs
        '
        Me.MI_Diag_SinObs.Enabled = CType(resources.GetObject("MI_Diag_SinObs.Enabled"), Boolean)
        Me.MI_Diag_SinObs.Index = 0
        Me.MI_Diag_SinObs.Shortcut = CType(resources.GetObject("MI_Diag_SinObs.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Diag_SinObs.ShowShortcut = CType(resources.GetObject("MI_Diag_SinObs.ShowShortcut"), Boolean)
        Me.MI_Diag_SinObs.Text = resources.GetString("MI_Diag_SinObs.Text")
        Me.MI_Diag_SinObs.Visible = CType(resources.GetObject("MI_Diag_SinObs.Visible"), Boolean)
        '
        'MI_Diag_ConObs
        '
        Me.MI_Diag_ConObs.Enabled = CType(resources.GetObject("MI_Diag_ConObs.Enabled"), Boolean)
        Me.MI_Diag_ConObs.Index = 1
        Me.MI_Diag_ConObs.Shortcut = CType(resources.GetObject("MI_Diag_ConObs.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Diag_ConObs.ShowShortcut = CType(resources.GetObject("MI_Diag_ConObs.ShowShortcut"), Boolean)
        Me.MI_Diag_ConObs.Text = resources.GetString("MI_Diag_ConObs.Text")
        Me.MI_Diag_ConObs.Visible = CType(resources.GetObject("MI_Diag_ConObs.Visible"), Boolean)
        '
        'MI_Diag_MaquinaParada
        '
        Me.MI_Diag_MaquinaParada.Enabled = CType(resources.GetObject("MI_Diag_MaquinaParada.Enabled"), Boolean)
        Me.MI_Diag_MaquinaParada.Index = 2
        Me.MI_Diag_MaquinaParada.Shortcut = CType(resources.GetObject("MI_Diag_MaquinaParada.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Diag_MaquinaParada.ShowShortcut = CType(resources.GetObject("MI_Diag_MaquinaParada.ShowShortcut"), Boolean)
        Me.MI_Diag_MaquinaParada.Text = resources.GetString("MI_Diag_MaquinaParada.Text")
        Me.MI_Diag_MaquinaParada.Visible = CType(resources.GetObject("MI_Diag_MaquinaParada.Visible"), Boolean)
        '
        'MIMaquina_NuevoMant
        '
        Me.MIMaquina_NuevoMant.Enabled = CType(resources.GetObject("MIMaquina_NuevoMant.Enabled"), Boolean)
        Me.MIMaquina_NuevoMant.Index = 3
        Me.MIMaquina_NuevoMant.Shortcut = CType(resources.GetObject("MIMaquina_NuevoMant.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_NuevoMant.ShowShortcut = CType(resources.GetObject("MIMaquina_NuevoMant.ShowShortcut"), Boolean)
        Me.MIMaquina_NuevoMant.Text = resources.GetString("MIMaquina_NuevoMant.Text")
        Me.MIMaquina_NuevoMant.Visible = CType(resources.GetObject("MIMaquina_NuevoMant.Visible"), Boolean)
        '
        'MIMaquina_Evaluar
        '
        Me.MIMaquina_Evaluar.Enabled = CType(resources.GetObject("MIMaquina_Evaluar.Enabled"), Boolean)
        Me.MIMaquina_Evaluar.Index = 4
        Me.MIMaquina_Evaluar.Shortcut = CType(resources.GetObject("MIMaquina_Evaluar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Evaluar.ShowShortcut = CType(resources.GetObject("MIMaquina_Evaluar.ShowShortcut"), Boolean)
        Me.MIMaquina_Evaluar.Text = resources.GetString("MIMaquina_Evaluar.Text")
        Me.MIMaquina_Evaluar.Visible = CType(resources.GetObject("MIMaquina_Evaluar.Visible"), Boolean)
        '
        'MIMaquina_Separador2
        '
        Me.MIMaquina_Separador2.Enabled = CType(resources.GetObject("MIMaquina_Separador2.Enabled"), Boolean)
        Me.MIMaquina_Separador2.Index = 5
        Me.MIMaquina_Separador2.Shortcut = CType(resources.GetObject("MIMaquina_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador2.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador2.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador2.Text = resources.GetString("MIMaquina_Separador2.Text")
        Me.MIMaquina_Separador2.Visible = CType(resources.GetObject("MIMaquina_Separador2.Visible"), Boolean)
        '
        'MIMaquina_AlarmasYMascaras
        '
        Me.MIMaquina_AlarmasYMascaras.Enabled = CType(resources.GetObject("MIMaquina_AlarmasYMascaras.Enabled"), Boolean)
        Me.MIMaquina_AlarmasYMascaras.Index = 6
        Me.MIMaquina_AlarmasYMascaras.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIMaquina_ConfigurarAlarmasYMascaras, Me.MIMaquina_ConfigAlarmas, Me.MIMaquina_ConfigMascaras})
        Me.MIMaquina_AlarmasYMascaras.Shortcut = CType(resources.GetObject("MIMaquina_AlarmasYMascaras.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_AlarmasYMascaras.ShowShortcut = CType(resources.GetObject("MIMaquina_AlarmasYMascaras.ShowShortcut"), Boolean)
        Me.MIMaquina_AlarmasYMascaras.Text = resources.GetString("MIMaquina_AlarmasYMascaras.Text")
        Me.MIMaquina_AlarmasYMascaras.Visible = CType(resources.GetObject("MIMaquina_AlarmasYMascaras.Visible"), Boolean)
        '
        'MIMaquina_ConfigurarAlarmasYMascaras
        '
        Me.MIMaquina_ConfigurarAlarmasYMascaras.Enabled = CType(resources.GetObject("MIMaquina_ConfigurarAlarmasYMascaras.Enabled"), Boolean)
        Me.MIMaquina_ConfigurarAlarmasYMascaras.Index = 0
        Me.MIMaquina_ConfigurarAlarmasYMascaras.Shortcut = CType(resources.GetObject("MIMaquina_ConfigurarAlarmasYMascaras.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigurarAlarmasYMascaras.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigurarAlarmasYMascaras.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigurarAlarmasYMascaras.Text = resources.GetString("MIMaquina_ConfigurarAlarmasYMascaras.Text")
        Me.MIMaquina_ConfigurarAlarmasYMascaras.Visible = CType(resources.GetObject("MIMaquina_ConfigurarAlarmasYMascaras.Visible"), Boolean)
        '
        'MIMaquina_ConfigAlarmas
        '
        Me.MIMaquina_ConfigAlarmas.Enabled = CType(resources.GetObject("MIMaquina_ConfigAlarmas.Enabled"), Boolean)
        Me.MIMaquina_ConfigAlarmas.Index = 1
        Me.MIMaquina_ConfigAlarmas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AlarAce, Me.MI_AlarVelo, Me.MI_AlarEnv, Me.MI_AlarDesp, Me.MI_SepAlarGlob, Me.MI_AlarCorr})
        Me.MIMaquina_ConfigAlarmas.Shortcut = CType(resources.GetObject("MIMaquina_ConfigAlarmas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigAlarmas.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigAlarmas.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigAlarmas.Text = resources.GetString("MIMaquina_ConfigAlarmas.Text")
        Me.MIMaquina_ConfigAlarmas.Visible = CType(resources.GetObject("MIMaquina_ConfigAlarmas.Visible"), Boolean)
        '
        'MI_AlarAce
        '
        Me.MI_AlarAce.Enabled = CType(resources.GetObject("MI_AlarAce.Enabled"), Boolean)
        Me.MI_AlarAce.Index = 0
        Me.MI_AlarAce.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AlarAce_Confi, Me.MI_AlarAce_UltiMedi})
        Me.MI_AlarAce.Shortcut = CType(resources.GetObject("MI_AlarAce.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarAce.ShowShortcut = CType(resources.GetObject("MI_AlarAce.ShowShortcut"), Boolean)
        Me.MI_AlarAce.Text = resources.GetString("MI_AlarAce.Text")
        Me.MI_AlarAce.Visible = CType(resources.GetObject("MI_AlarAce.Visible"), Boolean)
        '
        'MI_AlarAce_Confi
        '
        Me.MI_AlarAce_Confi.Enabled = CType(resources.GetObject("MI_AlarAce_Confi.Enabled"), Boolean)
        Me.MI_AlarAce_Confi.Index = 0
        Me.MI_AlarAce_Confi.Shortcut = CType(resources.GetObject("MI_AlarAce_Confi.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarAce_Confi.ShowShortcut = CType(resources.GetObject("MI_AlarAce_Confi.ShowShortcut"), Boolean)
        Me.MI_AlarAce_Confi.Text = resources.GetString("MI_AlarAce_Confi.Text")
        Me.MI_AlarAce_Confi.Visible = CType(resources.GetObject("MI_AlarAce_Confi.Visible"), Boolean)
        '
        'MI_AlarAce_UltiMedi
        '
        Me.MI_AlarAce_UltiMedi.Enabled = CType(resources.GetObject("MI_AlarAce_UltiMedi.Enabled"), Boolean)
        Me.MI_AlarAce_UltiMedi.Index = 1
        Me.MI_AlarAce_UltiMedi.Shortcut = CType(resources.GetObject("MI_AlarAce_UltiMedi.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarAce_UltiMedi.ShowShortcut = CType(resources.GetObject("MI_AlarAce_UltiMedi.ShowShortcut"), Boolean)
        Me.MI_AlarAce_UltiMedi.Text = resources.GetString("MI_AlarAce_UltiMedi.Text")
        Me.MI_AlarAce_UltiMedi.Visible = CType(resources.GetObject("MI_AlarAce_UltiMedi.Visible"), Boolean)
        '
        'MI_AlarVelo
        '
        Me.MI_AlarVelo.Enabled = CType(resources.GetObject("MI_AlarVelo.Enabled"), Boolean)
        Me.MI_AlarVelo.Index = 1
        Me.MI_AlarVelo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AlarVelo_Iso, Me.MI_AlarVelo_UltiMedi})
        Me.MI_AlarVelo.Shortcut = CType(resources.GetObject("MI_AlarVelo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarVelo.ShowShortcut = CType(resources.GetObject("MI_AlarVelo.ShowShortcut"), Boolean)
        Me.MI_AlarVelo.Text = resources.GetString("MI_AlarVelo.Text")
        Me.MI_AlarVelo.Visible = CType(resources.GetObject("MI_AlarVelo.Visible"), Boolean)
        '
        'MI_AlarVelo_Iso
        '
        Me.MI_AlarVelo_Iso.Enabled = CType(resources.GetObject("MI_AlarVelo_Iso.Enabled"), Boolean)
        Me.MI_AlarVelo_Iso.Index = 0
        Me.MI_AlarVelo_Iso.Shortcut = CType(resources.GetObject("MI_AlarVelo_Iso.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarVelo_Iso.ShowShortcut = CType(resources.GetObject("MI_AlarVelo_Iso.ShowShortcut"), Boolean)
        Me.MI_AlarVelo_Iso.Text = resources.GetString("MI_AlarVelo_Iso.Text")
        Me.MI_AlarVelo_Iso.Visible = CType(resources.GetObject("MI_AlarVelo_Iso.Visible"), Boolean)
        '
        'MI_AlarVelo_UltiMedi
        '
        Me.MI_AlarVelo_UltiMedi.Enabled = CType(resources.GetObject("MI_AlarVelo_UltiMedi.Enabled"), Boolean)
        Me.MI_AlarVelo_UltiMedi.Index = 1
        Me.MI_AlarVelo_UltiMedi.Shortcut = CType(resources.GetObject("MI_AlarVelo_UltiMedi.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarVelo_UltiMedi.ShowShortcut = CType(resources.GetObject("MI_AlarVelo_UltiMedi.ShowShortcut"), Boolean)
        Me.MI_AlarVelo_UltiMedi.Text = resources.GetString("MI_AlarVelo_UltiMedi.Text")
        Me.MI_AlarVelo_UltiMedi.Visible = CType(resources.GetObject("MI_AlarVelo_UltiMedi.Visible"), Boolean)
        '
        'MI_AlarEnv
        '
        Me.MI_AlarEnv.Enabled = CType(resources.GetObject("MI_AlarEnv.Enabled"), Boolean)
        Me.MI_AlarEnv.Index = 2
        Me.MI_AlarEnv.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AlarEnv_Confi, Me.MI_AlarEnv_UltiMed})
        Me.MI_AlarEnv.Shortcut = CType(resources.GetObject("MI_AlarEnv.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarEnv.ShowShortcut = CType(resources.GetObject("MI_AlarEnv.ShowShortcut"), Boolean)
        Me.MI_AlarEnv.Text = resources.GetString("MI_AlarEnv.Text")
        Me.MI_AlarEnv.Visible = CType(resources.GetObject("MI_AlarEnv.Visible"), Boolean)
        '
        'MI_AlarEnv_Confi
        '
        Me.MI_AlarEnv_Confi.Enabled = CType(resources.GetObject("MI_AlarEnv_Confi.Enabled"), Boolean)
        Me.MI_AlarEnv_Confi.Index = 0
        Me.MI_AlarEnv_Confi.Shortcut = CType(resources.GetObject("MI_AlarEnv_Confi.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarEnv_Confi.ShowShortcut = CType(resources.GetObject("MI_AlarEnv_Confi.ShowShortcut"), Boolean)
        Me.MI_AlarEnv_Confi.Text = resources.GetString("MI_AlarEnv_Confi.Text")
        Me.MI_AlarEnv_Confi.Visible = CType(resources.GetObject("MI_AlarEnv_Confi.Visible"), Boolean)
        '
        'MI_AlarEnv_UltiMed
        '
        Me.MI_AlarEnv_UltiMed.Enabled = CType(resources.GetObject("MI_AlarEnv_UltiMed.Enabled"), Boolean)
        Me.MI_AlarEnv_UltiMed.Index = 1
        Me.MI_AlarEnv_UltiMed.Shortcut = CType(resources.GetObject("MI_AlarEnv_UltiMed.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarEnv_UltiMed.ShowShortcut = CType(resources.GetObject("MI_AlarEnv_UltiMed.ShowShortcut"), Boolean)
        Me.MI_AlarEnv_UltiMed.Text = resources.GetString("MI_AlarEnv_UltiMed.Text")
        Me.MI_AlarEnv_UltiMed.Visible = CType(resources.GetObject("MI_AlarEnv_UltiMed.Visible"), Boolean)
        '
        'MI_AlarDesp
        '
        Me.MI_AlarDesp.Enabled = CType(resources.GetObject("MI_AlarDesp.Enabled"), Boolean)
        Me.MI_AlarDesp.Index = 3
        Me.MI_AlarDesp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AlarDesp_UltiMed})
        Me.MI_AlarDesp.Shortcut = CType(resources.GetObject("MI_AlarDesp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarDesp.ShowShortcut = CType(resources.GetObject("MI_AlarDesp.ShowShortcut"), Boolean)
        Me.MI_AlarDesp.Text = resources.GetString("MI_AlarDesp.Text")
        Me.MI_AlarDesp.Visible = CType(resources.GetObject("MI_AlarDesp.Visible"), Boolean)
        '
        'MI_AlarDesp_UltiMed
        '
        Me.MI_AlarDesp_UltiMed.Enabled = CType(resources.GetObject("MI_AlarDesp_UltiMed.Enabled"), Boolean)
        Me.MI_AlarDesp_UltiMed.Index = 0
        Me.MI_AlarDesp_UltiMed.Shortcut = CType(resources.GetObject("MI_AlarDesp_UltiMed.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarDesp_UltiMed.ShowShortcut = CType(resources.GetObject("MI_AlarDesp_UltiMed.ShowShortcut"), Boolean)
        Me.MI_AlarDesp_UltiMed.Text = resources.GetString("MI_AlarDesp_UltiMed.Text")
        Me.MI_AlarDesp_UltiMed.Visible = CType(resources.GetObject("MI_AlarDesp_UltiMed.Visible"), Boolean)
        '
        'MI_SepAlarGlob
        '
        Me.MI_SepAlarGlob.Enabled = CType(resources.GetObject("MI_SepAlarGlob.Enabled"), Boolean)
        Me.MI_SepAlarGlob.Index = 4
        Me.MI_SepAlarGlob.Shortcut = CType(resources.GetObject("MI_SepAlarGlob.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_SepAlarGlob.ShowShortcut = CType(resources.GetObject("MI_SepAlarGlob.ShowShortcut"), Boolean)
        Me.MI_SepAlarGlob.Text = resources.GetString("MI_SepAlarGlob.Text")
        Me.MI_SepAlarGlob.Visible = CType(resources.GetObject("MI_SepAlarGlob.Visible"), Boolean)
        '
        'MI_AlarCorr
        '
        Me.MI_AlarCorr.Enabled = CType(resources.GetObject("MI_AlarCorr.Enabled"), Boolean)
        Me.MI_AlarCorr.Index = 5
        Me.MI_AlarCorr.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AlarCorr_UltiMed})
        Me.MI_AlarCorr.Shortcut = CType(resources.GetObject("MI_AlarCorr.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarCorr.ShowShortcut = CType(resources.GetObject("MI_AlarCorr.ShowShortcut"), Boolean)
        Me.MI_AlarCorr.Text = resources.GetString("MI_AlarCorr.Text")
        Me.MI_AlarCorr.Visible = CType(resources.GetObject("MI_AlarCorr.Visible"), Boolean)
        '
        'MI_AlarCorr_UltiMed
        '
        Me.MI_AlarCorr_UltiMed.Enabled = CType(resources.GetObject("MI_AlarCorr_UltiMed.Enabled"), Boolean)
        Me.MI_AlarCorr_UltiMed.Index = 0
        Me.MI_AlarCorr_UltiMed.Shortcut = CType(resources.GetObject("MI_AlarCorr_UltiMed.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AlarCorr_UltiMed.ShowShortcut = CType(resources.GetObject("MI_AlarCorr_UltiMed.ShowShortcut"), Boolean)
        Me.MI_AlarCorr_UltiMed.Text = resources.GetString("MI_AlarCorr_UltiMed.Text")
        Me.MI_AlarCorr_UltiMed.Visible = CType(resources.GetObject("MI_AlarCorr_UltiMed.Visible"), Boolean)
        '
        'MIMaquina_ConfigMascaras
        '
        Me.MIMaquina_ConfigMascaras.Enabled = CType(resources.GetObject("MIMaquina_ConfigMascaras.Enabled"), Boolean)
        Me.MIMaquina_ConfigMascaras.Index = 2
        Me.MIMaquina_ConfigMascaras.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIMaquina_ConfigMascarasAcel, Me.MIMaquina_ConfigMascarasVel, Me.MIMaquina_ConfigMascarasEnvol, Me.MIMaquina_ConfigMascarasDesp, Me.MI_SepAlarEsp, Me.MIMaquina_ConfigMascarasCorr})
        Me.MIMaquina_ConfigMascaras.Shortcut = CType(resources.GetObject("MIMaquina_ConfigMascaras.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigMascaras.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigMascaras.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigMascaras.Text = resources.GetString("MIMaquina_ConfigMascaras.Text")
        Me.MIMaquina_ConfigMascaras.Visible = CType(resources.GetObject("MIMaquina_ConfigMascaras.Visible"), Boolean)
        '
        'MIMaquina_ConfigMascarasAcel
        '
        Me.MIMaquina_ConfigMascarasAcel.Enabled = CType(resources.GetObject("MIMaquina_ConfigMascarasAcel.Enabled"), Boolean)
        Me.MIMaquina_ConfigMascarasAcel.Index = 0
        Me.MIMaquina_ConfigMascarasAcel.Shortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasAcel.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigMascarasAcel.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasAcel.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigMascarasAcel.Text = resources.GetString("MIMaquina_ConfigMascarasAcel.Text")
        Me.MIMaquina_ConfigMascarasAcel.Visible = CType(resources.GetObject("MIMaquina_ConfigMascarasAcel.Visible"), Boolean)
        '
        'MIMaquina_ConfigMascarasVel
        '
        Me.MIMaquina_ConfigMascarasVel.Enabled = CType(resources.GetObject("MIMaquina_ConfigMascarasVel.Enabled"), Boolean)
        Me.MIMaquina_ConfigMascarasVel.Index = 1
        Me.MIMaquina_ConfigMascarasVel.Shortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasVel.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigMascarasVel.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasVel.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigMascarasVel.Text = resources.GetString("MIMaquina_ConfigMascarasVel.Text")
        Me.MIMaquina_ConfigMascarasVel.Visible = CType(resources.GetObject("MIMaquina_ConfigMascarasVel.Visible"), Boolean)
        '
        'MIMaquina_ConfigMascarasEnvol
        '
        Me.MIMaquina_ConfigMascarasEnvol.Enabled = CType(resources.GetObject("MIMaquina_ConfigMascarasEnvol.Enabled"), Boolean)
        Me.MIMaquina_ConfigMascarasEnvol.Index = 2
        Me.MIMaquina_ConfigMascarasEnvol.Shortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasEnvol.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigMascarasEnvol.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasEnvol.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigMascarasEnvol.Text = resources.GetString("MIMaquina_ConfigMascarasEnvol.Text")
        Me.MIMaquina_ConfigMascarasEnvol.Visible = CType(resources.GetObject("MIMaquina_ConfigMascarasEnvol.Visible"), Boolean)
        '
        'MIMaquina_ConfigMascarasDesp
        '
        Me.MIMaquina_ConfigMascarasDesp.Enabled = CType(resources.GetObject("MIMaquina_ConfigMascarasDesp.Enabled"), Boolean)
        Me.MIMaquina_ConfigMascarasDesp.Index = 3
        Me.MIMaquina_ConfigMascarasDesp.Shortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasDesp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigMascarasDesp.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasDesp.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigMascarasDesp.Text = resources.GetString("MIMaquina_ConfigMascarasDesp.Text")
        Me.MIMaquina_ConfigMascarasDesp.Visible = CType(resources.GetObject("MIMaquina_ConfigMascarasDesp.Visible"), Boolean)
        '
        'MI_SepAlarEsp
        '
        Me.MI_SepAlarEsp.Enabled = CType(resources.GetObject("MI_SepAlarEsp.Enabled"), Boolean)
        Me.MI_SepAlarEsp.Index = 4
        Me.MI_SepAlarEsp.Shortcut = CType(resources.GetObject("MI_SepAlarEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_SepAlarEsp.ShowShortcut = CType(resources.GetObject("MI_SepAlarEsp.ShowShortcut"), Boolean)
        Me.MI_SepAlarEsp.Text = resources.GetString("MI_SepAlarEsp.Text")
        Me.MI_SepAlarEsp.Visible = CType(resources.GetObject("MI_SepAlarEsp.Visible"), Boolean)
        '
        'MIMaquina_ConfigMascarasCorr
        '
        Me.MIMaquina_ConfigMascarasCorr.Enabled = CType(resources.GetObject("MIMaquina_ConfigMascarasCorr.Enabled"), Boolean)
        Me.MIMaquina_ConfigMascarasCorr.Index = 5
        Me.MIMaquina_ConfigMascarasCorr.Shortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasCorr.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ConfigMascarasCorr.ShowShortcut = CType(resources.GetObject("MIMaquina_ConfigMascarasCorr.ShowShortcut"), Boolean)
        Me.MIMaquina_ConfigMascarasCorr.Text = resources.GetString("MIMaquina_ConfigMascarasCorr.Text")
        Me.MIMaquina_ConfigMascarasCorr.Visible = CType(resources.GetObject("MIMaquina_ConfigMascarasCorr.Visible"), Boolean)
        '
        'MIMaquina_Separador3
        '
        Me.MIMaquina_Separador3.Enabled = CType(resources.GetObject("MIMaquina_Separador3.Enabled"), Boolean)
        Me.MIMaquina_Separador3.Index = 7
        Me.MIMaquina_Separador3.Shortcut = CType(resources.GetObject("MIMaquina_Separador3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador3.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador3.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador3.Text = resources.GetString("MIMaquina_Separador3.Text")
        Me.MIMaquina_Separador3.Visible = CType(resources.GetObject("MIMaquina_Separador3.Visible"), Boolean)
        '
        'MIMaquina_CopiarMediciones
        '
        Me.MIMaquina_CopiarMediciones.Enabled = CType(resources.GetObject("MIMaquina_CopiarMediciones.Enabled"), Boolean)
        Me.MIMaquina_CopiarMediciones.Index = 8
        Me.MIMaquina_CopiarMediciones.Shortcut = CType(resources.GetObject("MIMaquina_CopiarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_CopiarMediciones.ShowShortcut = CType(resources.GetObject("MIMaquina_CopiarMediciones.ShowShortcut"), Boolean)
        Me.MIMaquina_CopiarMediciones.Text = resources.GetString("MIMaquina_CopiarMediciones.Text")
        Me.MIMaquina_CopiarMediciones.Visible = CType(resources.GetObject("MIMaquina_CopiarMediciones.Visible"), Boolean)
        '
        'MIMaquina_UltimasMediciones
        '
        Me.MIMaquina_UltimasMediciones.Enabled = CType(resources.GetObject("MIMaquina_UltimasMediciones.Enabled"), Boolean)
        Me.MIMaquina_UltimasMediciones.Index = 9
        Me.MIMaquina_UltimasMediciones.Shortcut = CType(resources.GetObject("MIMaquina_UltimasMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_UltimasMediciones.ShowShortcut = CType(resources.GetObject("MIMaquina_UltimasMediciones.ShowShortcut"), Boolean)
        Me.MIMaquina_UltimasMediciones.Text = resources.GetString("MIMaquina_UltimasMediciones.Text")
        Me.MIMaquina_UltimasMediciones.Visible = CType(resources.GetObject("MIMaquina_UltimasMediciones.Visible"), Boolean)
        '
        'MIMaquina_Exportar
        '
        Me.MIMaquina_Exportar.Enabled = CType(resources.GetObject("MIMaquina_Exportar.Enabled"), Boolean)
        Me.MIMaquina_Exportar.Index = 10
        Me.MIMaquina_Exportar.Shortcut = CType(resources.GetObject("MIMaquina_Exportar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Exportar.ShowShortcut = CType(resources.GetObject("MIMaquina_Exportar.ShowShortcut"), Boolean)
        Me.MIMaquina_Exportar.Text = resources.GetString("MIMaquina_Exportar.Text")
        Me.MIMaquina_Exportar.Visible = CType(resources.GetObject("MIMaquina_Exportar.Visible"), Boolean)
        '
        'MIMaquina_Imprimir
        '
        Me.MIMaquina_Imprimir.Enabled = CType(resources.GetObject("MIMaquina_Imprimir.Enabled"), Boolean)
        Me.MIMaquina_Imprimir.Index = 11
        Me.MIMaquina_Imprimir.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIMaquina_ImprimirDiagMaq, Me.MIMaquina_ImprimirEst, Me.MIMaquina_ImprimirMed, Me.MIMaquina_ImprimirTend, Me.MIMaquina_ImprimirEsp, Me.MIMaquina_ImprimirDiag, Me.MIMaquina_ImprimirMant})
        Me.MIMaquina_Imprimir.Shortcut = CType(resources.GetObject("MIMaquina_Imprimir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Imprimir.ShowShortcut = CType(resources.GetObject("MIMaquina_Imprimir.ShowShortcut"), Boolean)
        Me.MIMaquina_Imprimir.Text = resources.GetString("MIMaquina_Imprimir.Text")
        Me.MIMaquina_Imprimir.Visible = CType(resources.GetObject("MIMaquina_Imprimir.Visible"), Boolean)
        '
        'MIMaquina_ImprimirDiagMaq
        '
        Me.MIMaquina_ImprimirDiagMaq.Enabled = CType(resources.GetObject("MIMaquina_ImprimirDiagMaq.Enabled"), Boolean)
        Me.MIMaquina_ImprimirDiagMaq.Index = 0
        Me.MIMaquina_ImprimirDiagMaq.Shortcut = CType(resources.GetObject("MIMaquina_ImprimirDiagMaq.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ImprimirDiagMaq.ShowShortcut = CType(resources.GetObject("MIMaquina_ImprimirDiagMaq.ShowShortcut"), Boolean)
        Me.MIMaquina_ImprimirDiagMaq.Text = resources.GetString("MIMaquina_ImprimirDiagMaq.Text")
        Me.MIMaquina_ImprimirDiagMaq.Visible = CType(resources.GetObject("MIMaquina_ImprimirDiagMaq.Visible"), Boolean)
        '
        'MIMaquina_ImprimirEst
        '
        Me.MIMaquina_ImprimirEst.Enabled = CType(resources.GetObject("MIMaquina_ImprimirEst.Enabled"), Boolean)
        Me.MIMaquina_ImprimirEst.Index = 1
        Me.MIMaquina_ImprimirEst.Shortcut = CType(resources.GetObject("MIMaquina_ImprimirEst.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ImprimirEst.ShowShortcut = CType(resources.GetObject("MIMaquina_ImprimirEst.ShowShortcut"), Boolean)
        Me.MIMaquina_ImprimirEst.Text = resources.GetString("MIMaquina_ImprimirEst.Text")
        Me.MIMaquina_ImprimirEst.Visible = CType(resources.GetObject("MIMaquina_ImprimirEst.Visible"), Boolean)
        '
        'MIMaquina_ImprimirMed
        '
        Me.MIMaquina_ImprimirMed.Enabled = CType(resources.GetObject("MIMaquina_ImprimirMed.Enabled"), Boolean)
        Me.MIMaquina_ImprimirMed.Index = 2
        Me.MIMaquina_ImprimirMed.Shortcut = CType(resources.GetObject("MIMaquina_ImprimirMed.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ImprimirMed.ShowShortcut = CType(resources.GetObject("MIMaquina_ImprimirMed.ShowShortcut"), Boolean)
        Me.MIMaquina_ImprimirMed.Text = resources.GetString("MIMaquina_ImprimirMed.Text")
        Me.MIMaquina_ImprimirMed.Visible = CType(resources.GetObject("MIMaquina_ImprimirMed.Visible"), Boolean)
        '
        'MIMaquina_ImprimirTend
        '
        Me.MIMaquina_ImprimirTend.Enabled = CType(resources.GetObject("MIMaquina_ImprimirTend.Enabled"), Boolean)
        Me.MIMaquina_ImprimirTend.Index = 3
        Me.MIMaquina_ImprimirTend.Shortcut = CType(resources.GetObject("MIMaquina_ImprimirTend.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ImprimirTend.ShowShortcut = CType(resources.GetObject("MIMaquina_ImprimirTend.ShowShortcut"), Boolean)
        Me.MIMaquina_ImprimirTend.Text = resources.GetString("MIMaquina_ImprimirTend.Text")
        Me.MIMaquina_ImprimirTend.Visible = CType(resources.GetObject("MIMaquina_ImprimirTend.Visible"), Boolean)
        '
        'MIMaquina_ImprimirEsp
        '
        Me.MIMaquina_ImprimirEsp.Enabled = CType(resources.GetObject("MIMaquina_ImprimirEsp.Enabled"), Boolean)
        Me.MIMaquina_ImprimirEsp.Index = 4
        Me.MIMaquina_ImprimirEsp.Shortcut = CType(resources.GetObject("MIMaquina_ImprimirEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ImprimirEsp.ShowShortcut = CType(resources.GetObject("MIMaquina_ImprimirEsp.ShowShortcut"), Boolean)
        Me.MIMaquina_ImprimirEsp.Text = resources.GetString("MIMaquina_ImprimirEsp.Text")
        Me.MIMaquina_ImprimirEsp.Visible = CType(resources.GetObject("MIMaquina_ImprimirEsp.Visible"), Boolean)
        '
        'MIMaquina_ImprimirDiag
        '
        Me.MIMaquina_ImprimirDiag.Enabled = CType(resources.GetObject("MIMaquina_ImprimirDiag.Enabled"), Boolean)
        Me.MIMaquina_ImprimirDiag.Index = 5
        Me.MIMaquina_ImprimirDiag.Shortcut = CType(resources.GetObject("MIMaquina_ImprimirDiag.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ImprimirDiag.ShowShortcut = CType(resources.GetObject("MIMaquina_ImprimirDiag.ShowShortcut"), Boolean)
        Me.MIMaquina_ImprimirDiag.Text = resources.GetString("MIMaquina_ImprimirDiag.Text")
        Me.MIMaquina_ImprimirDiag.Visible = CType(resources.GetObject("MIMaquina_ImprimirDiag.Visible"), Boolean)
        '
        'MIMaquina_ImprimirMant
        '
        Me.MIMaquina_ImprimirMant.Enabled = CType(resources.GetObject("MIMaquina_ImprimirMant.Enabled"), Boolean)
        Me.MIMaquina_ImprimirMant.Index = 6
        Me.MIMaquina_ImprimirMant.Shortcut = CType(resources.GetObject("MIMaquina_ImprimirMant.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_ImprimirMant.ShowShortcut = CType(resources.GetObject("MIMaquina_ImprimirMant.ShowShortcut"), Boolean)
        Me.MIMaquina_ImprimirMant.Text = resources.GetString("MIMaquina_ImprimirMant.Text")
        Me.MIMaquina_ImprimirMant.Visible = CType(resources.GetObject("MIMaquina_ImprimirMant.Visible"), Boolean)
        '
        'MIMaquina_Separador4
        '
        Me.MIMaquina_Separador4.Enabled = CType(resources.GetObject("MIMaquina_Separador4.Enabled"), Boolean)
        Me.MIMaquina_Separador4.Index = 12
        Me.MIMaquina_Separador4.Shortcut = CType(resources.GetObject("MIMaquina_Separador4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador4.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador4.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador4.Text = resources.GetString("MIMaquina_Separador4.Text")
        Me.MIMaquina_Separador4.Visible = CType(resources.GetObject("MIMaquina_Separador4.Visible"), Boolean)
        '
        'MIMaquina_Copiar
        '
        Me.MIMaquina_Copiar.Enabled = CType(resources.GetObject("MIMaquina_Copiar.Enabled"), Boolean)
        Me.MIMaquina_Copiar.Index = 13
        Me.MIMaquina_Copiar.Shortcut = CType(resources.GetObject("MIMaquina_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Copiar.ShowShortcut = CType(resources.GetObject("MIMaquina_Copiar.ShowShortcut"), Boolean)
        Me.MIMaquina_Copiar.Text = resources.GetString("MIMaquina_Copiar.Text")
        Me.MIMaquina_Copiar.Visible = CType(resources.GetObject("MIMaquina_Copiar.Visible"), Boolean)
        '
        'MIMaquina_Pegar
        '
        Me.MIMaquina_Pegar.Enabled = CType(resources.GetObject("MIMaquina_Pegar.Enabled"), Boolean)
        Me.MIMaquina_Pegar.Index = 14
        Me.MIMaquina_Pegar.Shortcut = CType(resources.GetObject("MIMaquina_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Pegar.ShowShortcut = CType(resources.GetObject("MIMaquina_Pegar.ShowShortcut"), Boolean)
        Me.MIMaquina_Pegar.Text = resources.GetString("MIMaquina_Pegar.Text")
        Me.MIMaquina_Pegar.Visible = CType(resources.GetObject("MIMaquina_Pegar.Visible"), Boolean)
        '
        'MIMaquina_CambiarNombre
        '
        Me.MIMaquina_CambiarNombre.Enabled = CType(resources.GetObject("MIMaquina_CambiarNombre.Enabled"), Boolean)
        Me.MIMaquina_CambiarNombre.Index = 15
        Me.MIMaquina_CambiarNombre.Shortcut = CType(resources.GetObject("MIMaquina_CambiarNombre.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_CambiarNombre.ShowShortcut = CType(resources.GetObject("MIMaquina_CambiarNombre.ShowShortcut"), Boolean)
        Me.MIMaquina_CambiarNombre.Text = resources.GetString("MIMaquina_CambiarNombre.Text")
        Me.MIMaquina_CambiarNombre.Visible = CType(resources.GetObject("MIMaquina_CambiarNombre.Visible"), Boolean)
        '
        'MIMaquina_Eliminar
        '
        Me.MIMaquina_Eliminar.Enabled = CType(resources.GetObject("MIMaquina_Eliminar.Enabled"), Boolean)
        Me.MIMaquina_Eliminar.Index = 16
        Me.MIMaquina_Eliminar.Shortcut = CType(resources.GetObject("MIMaquina_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Eliminar.ShowShortcut = CType(resources.GetObject("MIMaquina_Eliminar.ShowShortcut"), Boolean)
        Me.MIMaquina_Eliminar.Text = resources.GetString("MIMaquina_Eliminar.Text")
        Me.MIMaquina_Eliminar.Visible = CType(resources.GetObject("MIMaquina_Eliminar.Visible"), Boolean)
        '
        'MIMaquina_Separador5
        '
        Me.MIMaquina_Separador5.Enabled = CType(resources.GetObject("MIMaquina_Separador5.Enabled"), Boolean)
        Me.MIMaquina_Separador5.Index = 17
        Me.MIMaquina_Separador5.Shortcut = CType(resources.GetObject("MIMaquina_Separador5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador5.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador5.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador5.Text = resources.GetString("MIMaquina_Separador5.Text")
        Me.MIMaquina_Separador5.Visible = CType(resources.GetObject("MIMaquina_Separador5.Visible"), Boolean)
        '
        'MIMaquina_EliminarDatos
        '
        Me.MIMaquina_EliminarDatos.Enabled = CType(resources.GetObject("MIMaquina_EliminarDatos.Enabled"), Boolean)
        Me.MIMaquina_EliminarDatos.Index = 18
        Me.MIMaquina_EliminarDatos.Shortcut = CType(resources.GetObject("MIMaquina_EliminarDatos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_EliminarDatos.ShowShortcut = CType(resources.GetObject("MIMaquina_EliminarDatos.ShowShortcut"), Boolean)
        Me.MIMaquina_EliminarDatos.Text = resources.GetString("MIMaquina_EliminarDatos.Text")
        Me.MIMaquina_EliminarDatos.Visible = CType(resources.GetObject("MIMaquina_EliminarDatos.Visible"), Boolean)
        '
        'MIMaquina_Separador6
        '
        Me.MIMaquina_Separador6.Enabled = CType(resources.GetObject("MIMaquina_Separador6.Enabled"), Boolean)
        Me.MIMaquina_Separador6.Index = 19
        Me.MIMaquina_Separador6.Shortcut = CType(resources.GetObject("MIMaquina_Separador6.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador6.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador6.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador6.Text = resources.GetString("MIMaquina_Separador6.Text")
        Me.MIMaquina_Separador6.Visible = CType(resources.GetObject("MIMaquina_Separador6.Visible"), Boolean)
        '
        'MIMaquina_Propiedades
        '
        Me.MIMaquina_Propiedades.Enabled = CType(resources.GetObject("MIMaquina_Propiedades.Enabled"), Boolean)
        Me.MIMaquina_Propiedades.Index = 20
        Me.MIMaquina_Propiedades.Shortcut = CType(resources.GetObject("MIMaquina_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Propiedades.ShowShortcut = CType(resources.GetObject("MIMaquina_Propiedades.ShowShortcut"), Boolean)
        Me.MIMaquina_Propiedades.Text = resources.GetString("MIMaquina_Propiedades.Text")
        Me.MIMaquina_Propiedades.Visible = CType(resources.GetObject("MIMaquina_Propiedades.Visible"), Boolean)
        '
        'CM_PuntoVib
        '
        Me.CM_PuntoVib.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoVib_Nuevo, Me.MIPuntoVib_Separador1, Me.MIPuntoVib_Copiar, Me.MIPuntoVib_Pegar, Me.MIPuntoVib_CambiarNombre, Me.MIPuntoVib_Eliminar, Me.MIPuntoVib_Separador2, Me.MIPuntoVib_CopiarMediciones, Me.MIPuntoVib_BorrarMediciones, Me.MIPuntoVib_Separador3, Me.MIPuntoVib_Propiedades, Me.MIPuntoVib_Separador4, Me.MIPuntoVib_VerTendencias})
        Me.CM_PuntoVib.RightToLeft = CType(resources.GetObject("CM_PuntoVib.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIPuntoVib_Nuevo
        '
        Me.MIPuntoVib_Nuevo.Enabled = CType(resources.GetObject("MIPuntoVib_Nuevo.Enabled"), Boolean)
        Me.MIPuntoVib_Nuevo.Index = 0
        Me.MIPuntoVib_Nuevo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoVib_NAEsp, Me.MIPuntoVib_NAFdo})
        Me.MIPuntoVib_Nuevo.Shortcut = CType(resources.GetObject("MIPuntoVib_Nuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Nuevo.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Nuevo.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Nuevo.Text = resources.GetString("MIPuntoVib_Nuevo.Text")
        Me.MIPuntoVib_Nuevo.Visible = CType(resources.GetObject("MIPuntoVib_Nuevo.Visible"), Boolean)
        '
        'MIPuntoVib_NAEsp
        '
        Me.MIPuntoVib_NAEsp.Enabled = CType(resources.GetObject("MIPuntoVib_NAEsp.Enabled"), Boolean)
        Me.MIPuntoVib_NAEsp.Index = 0
        Me.MIPuntoVib_NAEsp.Shortcut = CType(resources.GetObject("MIPuntoVib_NAEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_NAEsp.ShowShortcut = CType(resources.GetObject("MIPuntoVib_NAEsp.ShowShortcut"), Boolean)
        Me.MIPuntoVib_NAEsp.Text = resources.GetString("MIPuntoVib_NAEsp.Text")
        Me.MIPuntoVib_NAEsp.Visible = CType(resources.GetObject("MIPuntoVib_NAEsp.Visible"), Boolean)
        '
        'MIPuntoVib_NAFdo
        '
        Me.MIPuntoVib_NAFdo.Enabled = CType(resources.GetObject("MIPuntoVib_NAFdo.Enabled"), Boolean)
        Me.MIPuntoVib_NAFdo.Index = 1
        Me.MIPuntoVib_NAFdo.Shortcut = CType(resources.GetObject("MIPuntoVib_NAFdo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_NAFdo.ShowShortcut = CType(resources.GetObject("MIPuntoVib_NAFdo.ShowShortcut"), Boolean)
        Me.MIPuntoVib_NAFdo.Text = resources.GetString("MIPuntoVib_NAFdo.Text")
        Me.MIPuntoVib_NAFdo.Visible = CType(resources.GetObject("MIPuntoVib_NAFdo.Visible"), Boolean)
        '
        'MIPuntoVib_Separador1
        '
        Me.MIPuntoVib_Separador1.Enabled = CType(resources.GetObject("MIPuntoVib_Separador1.Enabled"), Boolean)
        Me.MIPuntoVib_Separador1.Index = 1
        Me.MIPuntoVib_Separador1.Shortcut = CType(resources.GetObject("MIPuntoVib_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Separador1.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Separador1.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Separador1.Text = resources.GetString("MIPuntoVib_Separador1.Text")
        Me.MIPuntoVib_Separador1.Visible = CType(resources.GetObject("MIPuntoVib_Separador1.Visible"), Boolean)
        '
        'MIPuntoVib_Copiar
        '
        Me.MIPuntoVib_Copiar.Enabled = CType(resources.GetObject("MIPuntoVib_Copiar.Enabled"), Boolean)
        Me.MIPuntoVib_Copiar.Index = 2
        Me.MIPuntoVib_Copiar.Shortcut = CType(resources.GetObject("MIPuntoVib_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Copiar.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Copiar.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Copiar.Text = resources.GetString("MIPuntoVib_Copiar.Text")
        Me.MIPuntoVib_Copiar.Visible = CType(resources.GetObject("MIPuntoVib_Copiar.Visible"), Boolean)
        '
        'MIPuntoVib_Pegar
        '
        Me.MIPuntoVib_Pegar.Enabled = CType(resources.GetObject("MIPuntoVib_Pegar.Enabled"), Boolean)
        Me.MIPuntoVib_Pegar.Index = 3
        Me.MIPuntoVib_Pegar.Shortcut = CType(resources.GetObject("MIPuntoVib_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Pegar.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Pegar.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Pegar.Text = resources.GetString("MIPuntoVib_Pegar.Text")
        Me.MIPuntoVib_Pegar.Visible = CType(resources.GetObject("MIPuntoVib_Pegar.Visible"), Boolean)
        '
        'MIPuntoVib_CambiarNombre
        '
        Me.MIPuntoVib_CambiarNombre.Enabled = CType(resources.GetObject("MIPuntoVib_CambiarNombre.Enabled"), Boolean)
        Me.MIPuntoVib_CambiarNombre.Index = 4
        Me.MIPuntoVib_CambiarNombre.Shortcut = CType(resources.GetObject("MIPuntoVib_CambiarNombre.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_CambiarNombre.ShowShortcut = CType(resources.GetObject("MIPuntoVib_CambiarNombre.ShowShortcut"), Boolean)
        Me.MIPuntoVib_CambiarNombre.Text = resources.GetString("MIPuntoVib_CambiarNombre.Text")
        Me.MIPuntoVib_CambiarNombre.Visible = CType(resources.GetObject("MIPuntoVib_CambiarNombre.Visible"), Boolean)
        '
        'MIPuntoVib_Eliminar
        '
        Me.MIPuntoVib_Eliminar.Enabled = CType(resources.GetObject("MIPuntoVib_Eliminar.Enabled"), Boolean)
        Me.MIPuntoVib_Eliminar.Index = 5
        Me.MIPuntoVib_Eliminar.Shortcut = CType(resources.GetObject("MIPuntoVib_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Eliminar.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Eliminar.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Eliminar.Text = resources.GetString("MIPuntoVib_Eliminar.Text")
        Me.MIPuntoVib_Eliminar.Visible = CType(resources.GetObject("MIPuntoVib_Eliminar.Visible"), Boolean)
        '
        'MIPuntoVib_Separador2
        '
        Me.MIPuntoVib_Separador2.Enabled = CType(resources.GetObject("MIPuntoVib_Separador2.Enabled"), Boolean)
        Me.MIPuntoVib_Separador2.Index = 6
        Me.MIPuntoVib_Separador2.Shortcut = CType(resources.GetObject("MIPuntoVib_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Separador2.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Separador2.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Separador2.Text = resources.GetString("MIPuntoVib_Separador2.Text")
        Me.MIPuntoVib_Separador2.Visible = CType(resources.GetObject("MIPuntoVib_Separador2.Visible"), Boolean)
        '
        'MIPuntoVib_CopiarMediciones
        '
        Me.MIPuntoVib_CopiarMediciones.Enabled = CType(resources.GetObject("MIPuntoVib_CopiarMediciones.Enabled"), Boolean)
        Me.MIPuntoVib_CopiarMediciones.Index = 7
        Me.MIPuntoVib_CopiarMediciones.Shortcut = CType(resources.GetObject("MIPuntoVib_CopiarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_CopiarMediciones.ShowShortcut = CType(resources.GetObject("MIPuntoVib_CopiarMediciones.ShowShortcut"), Boolean)
        Me.MIPuntoVib_CopiarMediciones.Text = resources.GetString("MIPuntoVib_CopiarMediciones.Text")
        Me.MIPuntoVib_CopiarMediciones.Visible = CType(resources.GetObject("MIPuntoVib_CopiarMediciones.Visible"), Boolean)
        '
        'MIPuntoVib_BorrarMediciones
        '
        Me.MIPuntoVib_BorrarMediciones.Enabled = CType(resources.GetObject("MIPuntoVib_BorrarMediciones.Enabled"), Boolean)
        Me.MIPuntoVib_BorrarMediciones.Index = 8
        Me.MIPuntoVib_BorrarMediciones.Shortcut = CType(resources.GetObject("MIPuntoVib_BorrarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_BorrarMediciones.ShowShortcut = CType(resources.GetObject("MIPuntoVib_BorrarMediciones.ShowShortcut"), Boolean)
        Me.MIPuntoVib_BorrarMediciones.Text = resources.GetString("MIPuntoVib_BorrarMediciones.Text")
        Me.MIPuntoVib_BorrarMediciones.Visible = CType(resources.GetObject("MIPuntoVib_BorrarMediciones.Visible"), Boolean)
        '
        'MIPuntoVib_Separador3
        '
        Me.MIPuntoVib_Separador3.Enabled = CType(resources.GetObject("MIPuntoVib_Separador3.Enabled"), Boolean)
        Me.MIPuntoVib_Separador3.Index = 9
        Me.MIPuntoVib_Separador3.Shortcut = CType(resources.GetObject("MIPuntoVib_Separador3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Separador3.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Separador3.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Separador3.Text = resources.GetString("MIPuntoVib_Separador3.Text")
        Me.MIPuntoVib_Separador3.Visible = CType(resources.GetObject("MIPuntoVib_Separador3.Visible"), Boolean)
        '
        'MIPuntoVib_Propiedades
        '
        Me.MIPuntoVib_Propiedades.Enabled = CType(resources.GetObject("MIPuntoVib_Propiedades.Enabled"), Boolean)
        Me.MIPuntoVib_Propiedades.Index = 10
        Me.MIPuntoVib_Propiedades.Shortcut = CType(resources.GetObject("MIPuntoVib_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Propiedades.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Propiedades.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Propiedades.Text = resources.GetString("MIPuntoVib_Propiedades.Text")
        Me.MIPuntoVib_Propiedades.Visible = CType(resources.GetObject("MIPuntoVib_Propiedades.Visible"), Boolean)
        '
        'MIPuntoVib_Separador4
        '
        Me.MIPuntoVib_Separador4.Enabled = CType(resources.GetObject("MIPuntoVib_Separador4.Enabled"), Boolean)
        Me.MIPuntoVib_Separador4.Index = 11
        Me.MIPuntoVib_Separador4.Shortcut = CType(resources.GetObject("MIPuntoVib_Separador4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Separador4.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Separador4.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Separador4.Text = resources.GetString("MIPuntoVib_Separador4.Text")
        Me.MIPuntoVib_Separador4.Visible = CType(resources.GetObject("MIPuntoVib_Separador4.Visible"), Boolean)
        '
        'MIPuntoVib_VerTendencias
        '
        Me.MIPuntoVib_VerTendencias.Enabled = CType(resources.GetObject("MIPuntoVib_VerTendencias.Enabled"), Boolean)
        Me.MIPuntoVib_VerTendencias.Index = 12
        Me.MIPuntoVib_VerTendencias.Shortcut = CType(resources.GetObject("MIPuntoVib_VerTendencias.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_VerTendencias.ShowShortcut = CType(resources.GetObject("MIPuntoVib_VerTendencias.ShowShortcut"), Boolean)
        Me.MIPuntoVib_VerTendencias.Text = resources.GetString("MIPuntoVib_VerTendencias.Text")
        Me.MIPuntoVib_VerTendencias.Visible = CType(resources.GetObject("MIPuntoVib_VerTendencias.Visible"), Boolean)
        '
        'CM_Arbol
        '
        Me.CM_Arbol.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIArbol_NuevaCarpeta, Me.MIArbol_Pegar, Me.MIArbol_Separador, Me.MIArbol_Colapsar})
        Me.CM_Arbol.RightToLeft = CType(resources.GetObject("CM_Arbol.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIArbol_NuevaCarpeta
        '
        Me.MIArbol_NuevaCarpeta.Enabled = CType(resources.GetObject("MIArbol_NuevaCarpeta.Enabled"), Boolean)
        Me.MIArbol_NuevaCarpeta.Index = 0
        Me.MIArbol_NuevaCarpeta.Shortcut = CType(resources.GetObject("MIArbol_NuevaCarpeta.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIArbol_NuevaCarpeta.ShowShortcut = CType(resources.GetObject("MIArbol_NuevaCarpeta.ShowShortcut"), Boolean)
        Me.MIArbol_NuevaCarpeta.Text = resources.GetString("MIArbol_NuevaCarpeta.Text")
        Me.MIArbol_NuevaCarpeta.Visible = CType(resources.GetObject("MIArbol_NuevaCarpeta.Visible"), Boolean)
        '
        'MIArbol_Pegar
        '
        Me.MIArbol_Pegar.Enabled = CType(resources.GetObject("MIArbol_Pegar.Enabled"), Boolean)
        Me.MIArbol_Pegar.Index = 1
        Me.MIArbol_Pegar.Shortcut = CType(resources.GetObject("MIArbol_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIArbol_Pegar.ShowShortcut = CType(resources.GetObject("MIArbol_Pegar.ShowShortcut"), Boolean)
        Me.MIArbol_Pegar.Text = resources.GetString("MIArbol_Pegar.Text")
        Me.MIArbol_Pegar.Visible = CType(resources.GetObject("MIArbol_Pegar.Visible"), Boolean)
        '
        'MIArbol_Separador
        '
        Me.MIArbol_Separador.Enabled = CType(resources.GetObject("MIArbol_Separador.Enabled"), Boolean)
        Me.MIArbol_Separador.Index = 2
        Me.MIArbol_Separador.Shortcut = CType(resources.GetObject("MIArbol_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIArbol_Separador.ShowShortcut = CType(resources.GetObject("MIArbol_Separador.ShowShortcut"), Boolean)
        Me.MIArbol_Separador.Text = resources.GetString("MIArbol_Separador.Text")
        Me.MIArbol_Separador.Visible = CType(resources.GetObject("MIArbol_Separador.Visible"), Boolean)
        '
        'MIArbol_Colapsar
        '
        Me.MIArbol_Colapsar.Enabled = CType(resources.GetObject("MIArbol_Colapsar.Enabled"), Boolean)
        Me.MIArbol_Colapsar.Index = 3
        Me.MIArbol_Colapsar.Shortcut = CType(resources.GetObject("MIArbol_Colapsar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIArbol_Colapsar.ShowShortcut = CType(resources.GetObject("MIArbol_Colapsar.ShowShortcut"), Boolean)
        Me.MIArbol_Colapsar.Text = resources.GetString("MIArbol_Colapsar.Text")
        Me.MIArbol_Colapsar.Visible = CType(resources.GetObject("MIArbol_Colapsar.Visible"), Boolean)
        '
        'CM_PuntoCorr
        '
        Me.CM_PuntoCorr.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoCorr_Nuevo, Me.MIPuntoCorr_Separador1, Me.MIPuntoCorr_Copiar, Me.MIPuntoCorr_Pegar, Me.MIPuntoCorr_CambiarNombre, Me.MIPuntoCorr_Eliminar, Me.MIPuntoCorr_Separador2, Me.MIPuntoCorr_CopiarMediciones, Me.MIPuntoCorr_BorrarMediciones, Me.MIPuntoCorr_Separador3, Me.MIPuntoCorr_Propiedades, Me.MIPuntoCorr_Separador4, Me.MIPuntoCorr_VerTendencias})
        Me.CM_PuntoCorr.RightToLeft = CType(resources.GetObject("CM_PuntoCorr.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIPuntoCorr_Nuevo
        '
        Me.MIPuntoCorr_Nuevo.Enabled = CType(resources.GetObject("MIPuntoCorr_Nuevo.Enabled"), Boolean)
        Me.MIPuntoCorr_Nuevo.Index = 0
        Me.MIPuntoCorr_Nuevo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoCorr_Esp, Me.MIPuntoCorr_Fdo})
        Me.MIPuntoCorr_Nuevo.Shortcut = CType(resources.GetObject("MIPuntoCorr_Nuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Nuevo.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Nuevo.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Nuevo.Text = resources.GetString("MIPuntoCorr_Nuevo.Text")
        Me.MIPuntoCorr_Nuevo.Visible = CType(resources.GetObject("MIPuntoCorr_Nuevo.Visible"), Boolean)
        '
        'MIPuntoCorr_Esp
        '
        Me.MIPuntoCorr_Esp.Enabled = CType(resources.GetObject("MIPuntoCorr_Esp.Enabled"), Boolean)
        Me.MIPuntoCorr_Esp.Index = 0
        Me.MIPuntoCorr_Esp.Shortcut = CType(resources.GetObject("MIPuntoCorr_Esp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Esp.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Esp.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Esp.Text = resources.GetString("MIPuntoCorr_Esp.Text")
        Me.MIPuntoCorr_Esp.Visible = CType(resources.GetObject("MIPuntoCorr_Esp.Visible"), Boolean)
        '
        'MIPuntoCorr_Fdo
        '
        Me.MIPuntoCorr_Fdo.Enabled = CType(resources.GetObject("MIPuntoCorr_Fdo.Enabled"), Boolean)
        Me.MIPuntoCorr_Fdo.Index = 1
        Me.MIPuntoCorr_Fdo.Shortcut = CType(resources.GetObject("MIPuntoCorr_Fdo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Fdo.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Fdo.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Fdo.Text = resources.GetString("MIPuntoCorr_Fdo.Text")
        Me.MIPuntoCorr_Fdo.Visible = CType(resources.GetObject("MIPuntoCorr_Fdo.Visible"), Boolean)
        '
        'MIPuntoCorr_Separador1
        '
        Me.MIPuntoCorr_Separador1.Enabled = CType(resources.GetObject("MIPuntoCorr_Separador1.Enabled"), Boolean)
        Me.MIPuntoCorr_Separador1.Index = 1
        Me.MIPuntoCorr_Separador1.Shortcut = CType(resources.GetObject("MIPuntoCorr_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Separador1.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Separador1.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Separador1.Text = resources.GetString("MIPuntoCorr_Separador1.Text")
        Me.MIPuntoCorr_Separador1.Visible = CType(resources.GetObject("MIPuntoCorr_Separador1.Visible"), Boolean)
        '
        'MIPuntoCorr_Copiar
        '
        Me.MIPuntoCorr_Copiar.Enabled = CType(resources.GetObject("MIPuntoCorr_Copiar.Enabled"), Boolean)
        Me.MIPuntoCorr_Copiar.Index = 2
        Me.MIPuntoCorr_Copiar.Shortcut = CType(resources.GetObject("MIPuntoCorr_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Copiar.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Copiar.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Copiar.Text = resources.GetString("MIPuntoCorr_Copiar.Text")
        Me.MIPuntoCorr_Copiar.Visible = CType(resources.GetObject("MIPuntoCorr_Copiar.Visible"), Boolean)
        '
        'MIPuntoCorr_Pegar
        '
        Me.MIPuntoCorr_Pegar.Enabled = CType(resources.GetObject("MIPuntoCorr_Pegar.Enabled"), Boolean)
        Me.MIPuntoCorr_Pegar.Index = 3
        Me.MIPuntoCorr_Pegar.Shortcut = CType(resources.GetObject("MIPuntoCorr_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Pegar.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Pegar.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Pegar.Text = resources.GetString("MIPuntoCorr_Pegar.Text")
        Me.MIPuntoCorr_Pegar.Visible = CType(resources.GetObject("MIPuntoCorr_Pegar.Visible"), Boolean)
        '
        'MIPuntoCorr_CambiarNombre
        '
        Me.MIPuntoCorr_CambiarNombre.Enabled = CType(resources.GetObject("MIPuntoCorr_CambiarNombre.Enabled"), Boolean)
        Me.MIPuntoCorr_CambiarNombre.Index = 4
        Me.MIPuntoCorr_CambiarNombre.Shortcut = CType(resources.GetObject("MIPuntoCorr_CambiarNombre.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_CambiarNombre.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_CambiarNombre.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_CambiarNombre.Text = resources.GetString("MIPuntoCorr_CambiarNombre.Text")
        Me.MIPuntoCorr_CambiarNombre.Visible = CType(resources.GetObject("MIPuntoCorr_CambiarNombre.Visible"), Boolean)
        '
        'MIPuntoCorr_Eliminar
        '
        Me.MIPuntoCorr_Eliminar.Enabled = CType(resources.GetObject("MIPuntoCorr_Eliminar.Enabled"), Boolean)
        Me.MIPuntoCorr_Eliminar.Index = 5
        Me.MIPuntoCorr_Eliminar.Shortcut = CType(resources.GetObject("MIPuntoCorr_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Eliminar.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Eliminar.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Eliminar.Text = resources.GetString("MIPuntoCorr_Eliminar.Text")
        Me.MIPuntoCorr_Eliminar.Visible = CType(resources.GetObject("MIPuntoCorr_Eliminar.Visible"), Boolean)
        '
        'MIPuntoCorr_Separador2
        '
        Me.MIPuntoCorr_Separador2.Enabled = CType(resources.GetObject("MIPuntoCorr_Separador2.Enabled"), Boolean)
        Me.MIPuntoCorr_Separador2.Index = 6
        Me.MIPuntoCorr_Separador2.Shortcut = CType(resources.GetObject("MIPuntoCorr_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Separador2.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Separador2.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Separador2.Text = resources.GetString("MIPuntoCorr_Separador2.Text")
        Me.MIPuntoCorr_Separador2.Visible = CType(resources.GetObject("MIPuntoCorr_Separador2.Visible"), Boolean)
        '
        'MIPuntoCorr_CopiarMediciones
        '
        Me.MIPuntoCorr_CopiarMediciones.Enabled = CType(resources.GetObject("MIPuntoCorr_CopiarMediciones.Enabled"), Boolean)
        Me.MIPuntoCorr_CopiarMediciones.Index = 7
        Me.MIPuntoCorr_CopiarMediciones.Shortcut = CType(resources.GetObject("MIPuntoCorr_CopiarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_CopiarMediciones.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_CopiarMediciones.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_CopiarMediciones.Text = resources.GetString("MIPuntoCorr_CopiarMediciones.Text")
        Me.MIPuntoCorr_CopiarMediciones.Visible = CType(resources.GetObject("MIPuntoCorr_CopiarMediciones.Visible"), Boolean)
        '
        'MIPuntoCorr_BorrarMediciones
        '
        Me.MIPuntoCorr_BorrarMediciones.Enabled = CType(resources.GetObject("MIPuntoCorr_BorrarMediciones.Enabled"), Boolean)
        Me.MIPuntoCorr_BorrarMediciones.Index = 8
        Me.MIPuntoCorr_BorrarMediciones.Shortcut = CType(resources.GetObject("MIPuntoCorr_BorrarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_BorrarMediciones.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_BorrarMediciones.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_BorrarMediciones.Text = resources.GetString("MIPuntoCorr_BorrarMediciones.Text")
        Me.MIPuntoCorr_BorrarMediciones.Visible = CType(resources.GetObject("MIPuntoCorr_BorrarMediciones.Visible"), Boolean)
        '
        'MIPuntoCorr_Separador3
        '
        Me.MIPuntoCorr_Separador3.Enabled = CType(resources.GetObject("MIPuntoCorr_Separador3.Enabled"), Boolean)
        Me.MIPuntoCorr_Separador3.Index = 9
        Me.MIPuntoCorr_Separador3.Shortcut = CType(resources.GetObject("MIPuntoCorr_Separador3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Separador3.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Separador3.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Separador3.Text = resources.GetString("MIPuntoCorr_Separador3.Text")
        Me.MIPuntoCorr_Separador3.Visible = CType(resources.GetObject("MIPuntoCorr_Separador3.Visible"), Boolean)
        '
        'MIPuntoCorr_Propiedades
        '
        Me.MIPuntoCorr_Propiedades.Enabled = CType(resources.GetObject("MIPuntoCorr_Propiedades.Enabled"), Boolean)
        Me.MIPuntoCorr_Propiedades.Index = 10
        Me.MIPuntoCorr_Propiedades.Shortcut = CType(resources.GetObject("MIPuntoCorr_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Propiedades.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Propiedades.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Propiedades.Text = resources.GetString("MIPuntoCorr_Propiedades.Text")
        Me.MIPuntoCorr_Propiedades.Visible = CType(resources.GetObject("MIPuntoCorr_Propiedades.Visible"), Boolean)
        '
        'MIPuntoCorr_Separador4
        '
        Me.MIPuntoCorr_Separador4.Enabled = CType(resources.GetObject("MIPuntoCorr_Separador4.Enabled"), Boolean)
        Me.MIPuntoCorr_Separador4.Index = 11
        Me.MIPuntoCorr_Separador4.Shortcut = CType(resources.GetObject("MIPuntoCorr_Separador4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Separador4.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Separador4.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Separador4.Text = resources.GetString("MIPuntoCorr_Separador4.Text")
        Me.MIPuntoCorr_Separador4.Visible = CType(resources.GetObject("MIPuntoCorr_Separador4.Visible"), Boolean)
        '
        'MIPuntoCorr_VerTendencias
        '
        Me.MIPuntoCorr_VerTendencias.Enabled = CType(resources.GetObject("MIPuntoCorr_VerTendencias.Enabled"), Boolean)
        Me.MIPuntoCorr_VerTendencias.Index = 12
        Me.MIPuntoCorr_VerTendencias.Shortcut = CType(resources.GetObject("MIPuntoCorr_VerTendencias.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_VerTendencias.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_VerTendencias.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_VerTendencias.Text = resources.GetString("MIPuntoCorr_VerTendencias.Text")
        Me.MIPuntoCorr_VerTendencias.Visible = CType(resources.GetObject("MIPuntoCorr_VerTendencias.Visible"), Boolean)
        '
        'CM_Carpeta
        '
        Me.CM_Carpeta.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MICarpeta_Nueva, Me.MICarpetaM_Separador1, Me.MICarpeta_Copiar, Me.MICarpeta_Pegar, Me.MICarpeta_CambiarNombre, Me.MICarpeta_Eliminar, Me.MICarpetaM_Separador2, Me.MICarpeta_ImportarMaquinas, Me.MICarpeta_ExportarMaquinas, Me.MICarpetaM_UltimasMediciones})
        Me.CM_Carpeta.RightToLeft = CType(resources.GetObject("CM_Carpeta.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MICarpeta_Nueva
        '
        Me.MICarpeta_Nueva.Enabled = CType(resources.GetObject("MICarpeta_Nueva.Enabled"), Boolean)
        Me.MICarpeta_Nueva.Index = 0
        Me.MICarpeta_Nueva.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MICarpeta_NuevaCarpeta, Me.MICarpeta_NuevaMaquina})
        Me.MICarpeta_Nueva.Shortcut = CType(resources.GetObject("MICarpeta_Nueva.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_Nueva.ShowShortcut = CType(resources.GetObject("MICarpeta_Nueva.ShowShortcut"), Boolean)
        Me.MICarpeta_Nueva.Text = resources.GetString("MICarpeta_Nueva.Text")
        Me.MICarpeta_Nueva.Visible = CType(resources.GetObject("MICarpeta_Nueva.Visible"), Boolean)
        '
        'MICarpeta_NuevaCarpeta
        '
        Me.MICarpeta_NuevaCarpeta.Enabled = CType(resources.GetObject("MICarpeta_NuevaCarpeta.Enabled"), Boolean)
        Me.MICarpeta_NuevaCarpeta.Index = 0
        Me.MICarpeta_NuevaCarpeta.Shortcut = CType(resources.GetObject("MICarpeta_NuevaCarpeta.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_NuevaCarpeta.ShowShortcut = CType(resources.GetObject("MICarpeta_NuevaCarpeta.ShowShortcut"), Boolean)
        Me.MICarpeta_NuevaCarpeta.Text = resources.GetString("MICarpeta_NuevaCarpeta.Text")
        Me.MICarpeta_NuevaCarpeta.Visible = CType(resources.GetObject("MICarpeta_NuevaCarpeta.Visible"), Boolean)
        '
        'MICarpeta_NuevaMaquina
        '
        Me.MICarpeta_NuevaMaquina.Enabled = CType(resources.GetObject("MICarpeta_NuevaMaquina.Enabled"), Boolean)
        Me.MICarpeta_NuevaMaquina.Index = 1
        Me.MICarpeta_NuevaMaquina.Shortcut = CType(resources.GetObject("MICarpeta_NuevaMaquina.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_NuevaMaquina.ShowShortcut = CType(resources.GetObject("MICarpeta_NuevaMaquina.ShowShortcut"), Boolean)
        Me.MICarpeta_NuevaMaquina.Text = resources.GetString("MICarpeta_NuevaMaquina.Text")
        Me.MICarpeta_NuevaMaquina.Visible = CType(resources.GetObject("MICarpeta_NuevaMaquina.Visible"), Boolean)
        '
        'MICarpetaM_Separador1
        '
        Me.MICarpetaM_Separador1.Enabled = CType(resources.GetObject("MICarpetaM_Separador1.Enabled"), Boolean)
        Me.MICarpetaM_Separador1.Index = 1
        Me.MICarpetaM_Separador1.Shortcut = CType(resources.GetObject("MICarpetaM_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpetaM_Separador1.ShowShortcut = CType(resources.GetObject("MICarpetaM_Separador1.ShowShortcut"), Boolean)
        Me.MICarpetaM_Separador1.Text = resources.GetString("MICarpetaM_Separador1.Text")
        Me.MICarpetaM_Separador1.Visible = CType(resources.GetObject("MICarpetaM_Separador1.Visible"), Boolean)
        '
        'MICarpeta_Copiar
        '
        Me.MICarpeta_Copiar.Enabled = CType(resources.GetObject("MICarpeta_Copiar.Enabled"), Boolean)
        Me.MICarpeta_Copiar.Index = 2
        Me.MICarpeta_Copiar.Shortcut = CType(resources.GetObject("MICarpeta_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_Copiar.ShowShortcut = CType(resources.GetObject("MICarpeta_Copiar.ShowShortcut"), Boolean)
        Me.MICarpeta_Copiar.Text = resources.GetString("MICarpeta_Copiar.Text")
        Me.MICarpeta_Copiar.Visible = CType(resources.GetObject("MICarpeta_Copiar.Visible"), Boolean)
        '
        'MICarpeta_Pegar
        '
        Me.MICarpeta_Pegar.Enabled = CType(resources.GetObject("MICarpeta_Pegar.Enabled"), Boolean)
        Me.MICarpeta_Pegar.Index = 3
        Me.MICarpeta_Pegar.Shortcut = CType(resources.GetObject("MICarpeta_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_Pegar.ShowShortcut = CType(resources.GetObject("MICarpeta_Pegar.ShowShortcut"), Boolean)
        Me.MICarpeta_Pegar.Text = resources.GetString("MICarpeta_Pegar.Text")
        Me.MICarpeta_Pegar.Visible = CType(resources.GetObject("MICarpeta_Pegar.Visible"), Boolean)
        '
        'MICarpeta_CambiarNombre
        '
        Me.MICarpeta_CambiarNombre.Enabled = CType(resources.GetObject("MICarpeta_CambiarNombre.Enabled"), Boolean)
        Me.MICarpeta_CambiarNombre.Index = 4
        Me.MICarpeta_CambiarNombre.Shortcut = CType(resources.GetObject("MICarpeta_CambiarNombre.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_CambiarNombre.ShowShortcut = CType(resources.GetObject("MICarpeta_CambiarNombre.ShowShortcut"), Boolean)
        Me.MICarpeta_CambiarNombre.Text = resources.GetString("MICarpeta_CambiarNombre.Text")
        Me.MICarpeta_CambiarNombre.Visible = CType(resources.GetObject("MICarpeta_CambiarNombre.Visible"), Boolean)
        '
        'MICarpeta_Eliminar
        '
        Me.MICarpeta_Eliminar.Enabled = CType(resources.GetObject("MICarpeta_Eliminar.Enabled"), Boolean)
        Me.MICarpeta_Eliminar.Index = 5
        Me.MICarpeta_Eliminar.Shortcut = CType(resources.GetObject("MICarpeta_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_Eliminar.ShowShortcut = CType(resources.GetObject("MICarpeta_Eliminar.ShowShortcut"), Boolean)
        Me.MICarpeta_Eliminar.Text = resources.GetString("MICarpeta_Eliminar.Text")
        Me.MICarpeta_Eliminar.Visible = CType(resources.GetObject("MICarpeta_Eliminar.Visible"), Boolean)
        '
        'MICarpetaM_Separador2
        '
        Me.MICarpetaM_Separador2.Enabled = CType(resources.GetObject("MICarpetaM_Separador2.Enabled"), Boolean)
        Me.MICarpetaM_Separador2.Index = 6
        Me.MICarpetaM_Separador2.Shortcut = CType(resources.GetObject("MICarpetaM_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpetaM_Separador2.ShowShortcut = CType(resources.GetObject("MICarpetaM_Separador2.ShowShortcut"), Boolean)
        Me.MICarpetaM_Separador2.Text = resources.GetString("MICarpetaM_Separador2.Text")
        Me.MICarpetaM_Separador2.Visible = CType(resources.GetObject("MICarpetaM_Separador2.Visible"), Boolean)
        '
        'MICarpeta_ImportarMaquinas
        '
        Me.MICarpeta_ImportarMaquinas.Enabled = CType(resources.GetObject("MICarpeta_ImportarMaquinas.Enabled"), Boolean)
        Me.MICarpeta_ImportarMaquinas.Index = 7
        Me.MICarpeta_ImportarMaquinas.Shortcut = CType(resources.GetObject("MICarpeta_ImportarMaquinas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_ImportarMaquinas.ShowShortcut = CType(resources.GetObject("MICarpeta_ImportarMaquinas.ShowShortcut"), Boolean)
        Me.MICarpeta_ImportarMaquinas.Text = resources.GetString("MICarpeta_ImportarMaquinas.Text")
        Me.MICarpeta_ImportarMaquinas.Visible = CType(resources.GetObject("MICarpeta_ImportarMaquinas.Visible"), Boolean)
        '
        'MICarpeta_ExportarMaquinas
        '
        Me.MICarpeta_ExportarMaquinas.Enabled = CType(resources.GetObject("MICarpeta_ExportarMaquinas.Enabled"), Boolean)
        Me.MICarpeta_ExportarMaquinas.Index = 8
        Me.MICarpeta_ExportarMaquinas.Shortcut = CType(resources.GetObject("MICarpeta_ExportarMaquinas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpeta_ExportarMaquinas.ShowShortcut = CType(resources.GetObject("MICarpeta_ExportarMaquinas.ShowShortcut"), Boolean)
        Me.MICarpeta_ExportarMaquinas.Text = resources.GetString("MICarpeta_ExportarMaquinas.Text")
        Me.MICarpeta_ExportarMaquinas.Visible = CType(resources.GetObject("MICarpeta_ExportarMaquinas.Visible"), Boolean)
        '
        'MICarpetaM_UltimasMediciones
        '
        Me.MICarpetaM_UltimasMediciones.Enabled = CType(resources.GetObject("MICarpetaM_UltimasMediciones.Enabled"), Boolean)
        Me.MICarpetaM_UltimasMediciones.Index = 9
        Me.MICarpetaM_UltimasMediciones.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MICarpetaM_UltimasMedicionesTodas, Me.MICarpetaM_UltimasMedicionesAlarma})
        Me.MICarpetaM_UltimasMediciones.Shortcut = CType(resources.GetObject("MICarpetaM_UltimasMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpetaM_UltimasMediciones.ShowShortcut = CType(resources.GetObject("MICarpetaM_UltimasMediciones.ShowShortcut"), Boolean)
        Me.MICarpetaM_UltimasMediciones.Text = resources.GetString("MICarpetaM_UltimasMediciones.Text")
        Me.MICarpetaM_UltimasMediciones.Visible = CType(resources.GetObject("MICarpetaM_UltimasMediciones.Visible"), Boolean)
        '
        'MICarpetaM_UltimasMedicionesTodas
        '
        Me.MICarpetaM_UltimasMedicionesTodas.Enabled = CType(resources.GetObject("MICarpetaM_UltimasMedicionesTodas.Enabled"), Boolean)
        Me.MICarpetaM_UltimasMedicionesTodas.Index = 0
        Me.MICarpetaM_UltimasMedicionesTodas.Shortcut = CType(resources.GetObject("MICarpetaM_UltimasMedicionesTodas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpetaM_UltimasMedicionesTodas.ShowShortcut = CType(resources.GetObject("MICarpetaM_UltimasMedicionesTodas.ShowShortcut"), Boolean)
        Me.MICarpetaM_UltimasMedicionesTodas.Text = resources.GetString("MICarpetaM_UltimasMedicionesTodas.Text")
        Me.MICarpetaM_UltimasMedicionesTodas.Visible = CType(resources.GetObject("MICarpetaM_UltimasMedicionesTodas.Visible"), Boolean)
        '
        'MICarpetaM_UltimasMedicionesAlarma
        '
        Me.MICarpetaM_UltimasMedicionesAlarma.Enabled = CType(resources.GetObject("MICarpetaM_UltimasMedicionesAlarma.Enabled"), Boolean)
        Me.MICarpetaM_UltimasMedicionesAlarma.Index = 1
        Me.MICarpetaM_UltimasMedicionesAlarma.Shortcut = CType(resources.GetObject("MICarpetaM_UltimasMedicionesAlarma.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MICarpetaM_UltimasMedicionesAlarma.ShowShortcut = CType(resources.GetObject("MICarpetaM_UltimasMedicionesAlarma.ShowShortcut"), Boolean)
        Me.MICarpetaM_UltimasMedicionesAlarma.Text = resources.GetString("MICarpetaM_UltimasMedicionesAlarma.Text")
        Me.MICarpetaM_UltimasMedicionesAlarma.Visible = CType(resources.GetObject("MICarpetaM_UltimasMedicionesAlarma.Visible"), Boolean)
        '
        'CM_Analisis
        '
        Me.CM_Analisis.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AbrirAnlEspectral, Me.MI_AbrirAnlSeñal, Me.MIAnalisis_Separador1, Me.MIAnalisis_Copiar, Me.MIAnalisis_Eliminar, Me.MIAnalisis_EliminarMedicion, Me.MIAnalisis_Separador2, Me.MIAnalisis_Propiedades})
        Me.CM_Analisis.RightToLeft = CType(resources.GetObject("CM_Analisis.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_AbrirAnlEspectral
        '
        Me.MI_AbrirAnlEspectral.Enabled = CType(resources.GetObject("MI_AbrirAnlEspectral.Enabled"), Boolean)
        Me.MI_AbrirAnlEspectral.Index = 0
        Me.MI_AbrirAnlEspectral.Shortcut = CType(resources.GetObject("MI_AbrirAnlEspectral.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AbrirAnlEspectral.ShowShortcut = CType(resources.GetObject("MI_AbrirAnlEspectral.ShowShortcut"), Boolean)
        Me.MI_AbrirAnlEspectral.Text = resources.GetString("MI_AbrirAnlEspectral.Text")
        Me.MI_AbrirAnlEspectral.Visible = CType(resources.GetObject("MI_AbrirAnlEspectral.Visible"), Boolean)
        '
        'MI_AbrirAnlSeñal
        '
        Me.MI_AbrirAnlSeñal.Enabled = CType(resources.GetObject("MI_AbrirAnlSeñal.Enabled"), Boolean)
        Me.MI_AbrirAnlSeñal.Index = 1
        Me.MI_AbrirAnlSeñal.Shortcut = CType(resources.GetObject("MI_AbrirAnlSeñal.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AbrirAnlSeñal.ShowShortcut = CType(resources.GetObject("MI_AbrirAnlSeñal.ShowShortcut"), Boolean)
        Me.MI_AbrirAnlSeñal.Text = resources.GetString("MI_AbrirAnlSeñal.Text")
        Me.MI_AbrirAnlSeñal.Visible = CType(resources.GetObject("MI_AbrirAnlSeñal.Visible"), Boolean)
        '
        'MIAnalisis_Separador1
        '
        Me.MIAnalisis_Separador1.Enabled = CType(resources.GetObject("MIAnalisis_Separador1.Enabled"), Boolean)
        Me.MIAnalisis_Separador1.Index = 2
        Me.MIAnalisis_Separador1.Shortcut = CType(resources.GetObject("MIAnalisis_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIAnalisis_Separador1.ShowShortcut = CType(resources.GetObject("MIAnalisis_Separador1.ShowShortcut"), Boolean)
        Me.MIAnalisis_Separador1.Text = resources.GetString("MIAnalisis_Separador1.Text")
        Me.MIAnalisis_Separador1.Visible = CType(resources.GetObject("MIAnalisis_Separador1.Visible"), Boolean)
        '
        'MIAnalisis_Copiar
        '
        Me.MIAnalisis_Copiar.Enabled = CType(resources.GetObject("MIAnalisis_Copiar.Enabled"), Boolean)
        Me.MIAnalisis_Copiar.Index = 3
        Me.MIAnalisis_Copiar.Shortcut = CType(resources.GetObject("MIAnalisis_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIAnalisis_Copiar.ShowShortcut = CType(resources.GetObject("MIAnalisis_Copiar.ShowShortcut"), Boolean)
        Me.MIAnalisis_Copiar.Text = resources.GetString("MIAnalisis_Copiar.Text")
        Me.MIAnalisis_Copiar.Visible = CType(resources.GetObject("MIAnalisis_Copiar.Visible"), Boolean)
        '
        'MIAnalisis_Eliminar
        '
        Me.MIAnalisis_Eliminar.Enabled = CType(resources.GetObject("MIAnalisis_Eliminar.Enabled"), Boolean)
        Me.MIAnalisis_Eliminar.Index = 4
        Me.MIAnalisis_Eliminar.Shortcut = CType(resources.GetObject("MIAnalisis_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIAnalisis_Eliminar.ShowShortcut = CType(resources.GetObject("MIAnalisis_Eliminar.ShowShortcut"), Boolean)
        Me.MIAnalisis_Eliminar.Text = resources.GetString("MIAnalisis_Eliminar.Text")
        Me.MIAnalisis_Eliminar.Visible = CType(resources.GetObject("MIAnalisis_Eliminar.Visible"), Boolean)
        '
        'MIAnalisis_EliminarMedicion
        '
        Me.MIAnalisis_EliminarMedicion.Enabled = CType(resources.GetObject("MIAnalisis_EliminarMedicion.Enabled"), Boolean)
        Me.MIAnalisis_EliminarMedicion.Index = 5
        Me.MIAnalisis_EliminarMedicion.Shortcut = CType(resources.GetObject("MIAnalisis_EliminarMedicion.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIAnalisis_EliminarMedicion.ShowShortcut = CType(resources.GetObject("MIAnalisis_EliminarMedicion.ShowShortcut"), Boolean)
        Me.MIAnalisis_EliminarMedicion.Text = resources.GetString("MIAnalisis_EliminarMedicion.Text")
        Me.MIAnalisis_EliminarMedicion.Visible = CType(resources.GetObject("MIAnalisis_EliminarMedicion.Visible"), Boolean)
        '
        'MIAnalisis_Separador2
        '
        Me.MIAnalisis_Separador2.Enabled = CType(resources.GetObject("MIAnalisis_Separador2.Enabled"), Boolean)
        Me.MIAnalisis_Separador2.Index = 6
        Me.MIAnalisis_Separador2.Shortcut = CType(resources.GetObject("MIAnalisis_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIAnalisis_Separador2.ShowShortcut = CType(resources.GetObject("MIAnalisis_Separador2.ShowShortcut"), Boolean)
        Me.MIAnalisis_Separador2.Text = resources.GetString("MIAnalisis_Separador2.Text")
        Me.MIAnalisis_Separador2.Visible = CType(resources.GetObject("MIAnalisis_Separador2.Visible"), Boolean)
        '
        'MIAnalisis_Propiedades
        '
        Me.MIAnalisis_Propiedades.Enabled = CType(resources.GetObject("MIAnalisis_Propiedades.Enabled"), Boolean)
        Me.MIAnalisis_Propiedades.Index = 7
        Me.MIAnalisis_Propiedades.Shortcut = CType(resources.GetObject("MIAnalisis_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIAnalisis_Propiedades.ShowShortcut = CType(resources.GetObject("MIAnalisis_Propiedades.ShowShortcut"), Boolean)
        Me.MIAnalisis_Propiedades.Text = resources.GetString("MIAnalisis_Propiedades.Text")
        Me.MIAnalisis_Propiedades.Visible = CType(resources.GetObject("MIAnalisis_Propiedades.Visible"), Boolean)
        '
        'CM_PuntoTemp
        '
        Me.CM_PuntoTemp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoTemp_Copiar, Me.MIPuntoTemp_CambiarNombre, Me.MIPuntoTemp_Eliminar, Me.MIPuntoTemp_Separador, Me.MIPuntoTemp_Propiedades})
        Me.CM_PuntoTemp.RightToLeft = CType(resources.GetObject("CM_PuntoTemp.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIPuntoTemp_Copiar
        '
        Me.MIPuntoTemp_Copiar.Enabled = CType(resources.GetObject("MIPuntoTemp_Copiar.Enabled"), Boolean)
        Me.MIPuntoTemp_Copiar.Index = 0
        Me.MIPuntoTemp_Copiar.Shortcut = CType(resources.GetObject("MIPuntoTemp_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Copiar.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Copiar.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Copiar.Text = resources.GetString("MIPuntoTemp_Copiar.Text")
        Me.MIPuntoTemp_Copiar.Visible = CType(resources.GetObject("MIPuntoTemp_Copiar.Visible"), Boolean)
        '
        'MIPuntoTemp_CambiarNombre
        '
        Me.MIPuntoTemp_CambiarNombre.Enabled = CType(resources.GetObject("MIPuntoTemp_CambiarNombre.Enabled"), Boolean)
        Me.MIPuntoTemp_CambiarNombre.Index = 1
        Me.MIPuntoTemp_CambiarNombre.Shortcut = CType(resources.GetObject("MIPuntoTemp_CambiarNombre.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_CambiarNombre.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_CambiarNombre.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_CambiarNombre.Text = resources.GetString("MIPuntoTemp_CambiarNombre.Text")
        Me.MIPuntoTemp_CambiarNombre.Visible = CType(resources.GetObject("MIPuntoTemp_CambiarNombre.Visible"), Boolean)
        '
        'MIPuntoTemp_Eliminar
        '
        Me.MIPuntoTemp_Eliminar.Enabled = CType(resources.GetObject("MIPuntoTemp_Eliminar.Enabled"), Boolean)
        Me.MIPuntoTemp_Eliminar.Index = 2
        Me.MIPuntoTemp_Eliminar.Shortcut = CType(resources.GetObject("MIPuntoTemp_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Eliminar.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Eliminar.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Eliminar.Text = resources.GetString("MIPuntoTemp_Eliminar.Text")
        Me.MIPuntoTemp_Eliminar.Visible = CType(resources.GetObject("MIPuntoTemp_Eliminar.Visible"), Boolean)
        '
        'MIPuntoTemp_Separador
        '
        Me.MIPuntoTemp_Separador.Enabled = CType(resources.GetObject("MIPuntoTemp_Separador.Enabled"), Boolean)
        Me.MIPuntoTemp_Separador.Index = 3
        Me.MIPuntoTemp_Separador.Shortcut = CType(resources.GetObject("MIPuntoTemp_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Separador.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Separador.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Separador.Text = resources.GetString("MIPuntoTemp_Separador.Text")
        Me.MIPuntoTemp_Separador.Visible = CType(resources.GetObject("MIPuntoTemp_Separador.Visible"), Boolean)
        '
        'MIPuntoTemp_Propiedades
        '
        Me.MIPuntoTemp_Propiedades.Enabled = CType(resources.GetObject("MIPuntoTemp_Propiedades.Enabled"), Boolean)
        Me.MIPuntoTemp_Propiedades.Index = 4
        Me.MIPuntoTemp_Propiedades.Shortcut = CType(resources.GetObject("MIPuntoTemp_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Propiedades.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Propiedades.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Propiedades.Text = resources.GetString("MIPuntoTemp_Propiedades.Text")
        Me.MIPuntoTemp_Propiedades.Visible = CType(resources.GetObject("MIPuntoTemp_Propiedades.Visible"), Boolean)
        '
        'CB_Filtro
        '
        Me.CB_Filtro.AccessibleDescription = resources.GetString("CB_Filtro.AccessibleDescription")
        Me.CB_Filtro.AccessibleName = resources.GetString("CB_Filtro.AccessibleName")
        Me.CB_Filtro.Anchor = CType(resources.GetObject("CB_Filtro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Filtro.BackgroundImage = CType(resources.GetObject("CB_Filtro.BackgroundImage"), System.Drawing.Image)
        Me.CB_Filtro.Dock = CType(resources.GetObject("CB_Filtro.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Filtro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Filtro.Enabled = CType(resources.GetObject("CB_Filtro.Enabled"), Boolean)
        Me.CB_Filtro.Font = CType(resources.GetObject("CB_Filtro.Font"), System.Drawing.Font)
        Me.CB_Filtro.ImeMode = CType(resources.GetObject("CB_Filtro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Filtro.IntegralHeight = CType(resources.GetObject("CB_Filtro.IntegralHeight"), Boolean)
        Me.CB_Filtro.ItemHeight = CType(resources.GetObject("CB_Filtro.ItemHeight"), Integer)
        Me.CB_Filtro.Items.AddRange(New Object() {resources.GetString("CB_Filtro.Items"), resources.GetString("CB_Filtro.Items1"), resources.GetString("CB_Filtro.Items2"), resources.GetString("CB_Filtro.Items3"), resources.GetString("CB_Filtro.Items4")})
        Me.CB_Filtro.Location = CType(resources.GetObject("CB_Filtro.Location"), System.Drawing.Point)
        Me.CB_Filtro.MaxDropDownItems = CType(resources.GetObject("CB_Filtro.MaxDropDownItems"), Integer)
        Me.CB_Filtro.MaxLength = CType(resources.GetObject("CB_Filtro.MaxLength"), Integer)
        Me.CB_Filtro.Name = "CB_Filtro"
        Me.CB_Filtro.RightToLeft = CType(resources.GetObject("CB_Filtro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Filtro.Size = CType(resources.GetObject("CB_Filtro.Size"), System.Drawing.Size)
        Me.CB_Filtro.TabIndex = CType(resources.GetObject("CB_Filtro.TabIndex"), Integer)
        Me.CB_Filtro.Text = resources.GetString("CB_Filtro.Text")
        Me.CB_Filtro.Visible = CType(resources.GetObject("CB_Filtro.Visible"), Boolean)
        '
        'TV_Filtrado
        '
        Me.TV_Filtrado.AccessibleDescription = resources.GetString("TV_Filtrado.AccessibleDescription")
        Me.TV_Filtrado.AccessibleName = resources.GetString("TV_Filtrado.AccessibleName")
        Me.TV_Filtrado.Anchor = CType(resources.GetObject("TV_Filtrado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TV_Filtrado.BackgroundImage = CType(resources.GetObject("TV_Filtrado.BackgroundImage"), System.Drawing.Image)
        Me.TV_Filtrado.Dock = CType(resources.GetObject("TV_Filtrado.Dock"), System.Windows.Forms.DockStyle)
        Me.TV_Filtrado.Enabled = CType(resources.GetObject("TV_Filtrado.Enabled"), Boolean)
        Me.TV_Filtrado.Font = CType(resources.GetObject("TV_Filtrado.Font"), System.Drawing.Font)
        Me.TV_Filtrado.ImageIndex = CType(resources.GetObject("TV_Filtrado.ImageIndex"), Integer)
        Me.TV_Filtrado.ImageList = Me.IL_Nodos
        Me.TV_Filtrado.ImeMode = CType(resources.GetObject("TV_Filtrado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TV_Filtrado.Indent = CType(resources.GetObject("TV_Filtrado.Indent"), Integer)
        Me.TV_Filtrado.ItemHeight = CType(resources.GetObject("TV_Filtrado.ItemHeight"), Integer)
        Me.TV_Filtrado.Location = CType(resources.GetObject("TV_Filtrado.Location"), System.Drawing.Point)
        Me.TV_Filtrado.Name = "TV_Filtrado"
        Me.TV_Filtrado.RightToLeft = CType(resources.GetObject("TV_Filtrado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TV_Filtrado.SelectedImageIndex = CType(resources.GetObject("TV_Filtrado.SelectedImageIndex"), Integer)
        Me.TV_Filtrado.Size = CType(resources.GetObject("TV_Filtrado.Size"), System.Drawing.Size)
        Me.TV_Filtrado.StateImageList = Me.IL_State
        Me.TV_Filtrado.TabIndex = CType(resources.GetObject("TV_Filtrado.TabIndex"), Integer)
        Me.TV_Filtrado.Text = resources.GetString("TV_Filtrado.Text")
        Me.TV_Filtrado.Visible = CType(resources.GetObject("TV_Filtrado.Visible"), Boolean)
        '
        'P_Filtro
        '
        Me.P_Filtro.AccessibleDescription = resources.GetString("P_Filtro.AccessibleDescription")
        Me.P_Filtro.AccessibleName = resources.GetString("P_Filtro.AccessibleName")
        Me.P_Filtro.Anchor = CType(resources.GetObject("P_Filtro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Filtro.AutoScroll = CType(resources.GetObject("P_Filtro.AutoScroll"), Boolean)
        Me.P_Filtro.AutoScrollMargin = CType(resources.GetObject("P_Filtro.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Filtro.AutoScrollMinSize = CType(resources.GetObject("P_Filtro.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Filtro.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Filtro.BackgroundImage = CType(resources.GetObject("P_Filtro.BackgroundImage"), System.Drawing.Image)
        Me.P_Filtro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Filtro.Controls.Add(Me.P_Arboles)
        Me.P_Filtro.Controls.Add(Me.CB_Filtro)
        Me.P_Filtro.Controls.Add(Me.L_Filtrado)
        Me.P_Filtro.Dock = CType(resources.GetObject("P_Filtro.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Filtro.Enabled = CType(resources.GetObject("P_Filtro.Enabled"), Boolean)
        Me.P_Filtro.Font = CType(resources.GetObject("P_Filtro.Font"), System.Drawing.Font)
        Me.P_Filtro.ImeMode = CType(resources.GetObject("P_Filtro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Filtro.Location = CType(resources.GetObject("P_Filtro.Location"), System.Drawing.Point)
        Me.P_Filtro.Name = "P_Filtro"
        Me.P_Filtro.RightToLeft = CType(resources.GetObject("P_Filtro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Filtro.Size = CType(resources.GetObject("P_Filtro.Size"), System.Drawing.Size)
        Me.P_Filtro.TabIndex = CType(resources.GetObject("P_Filtro.TabIndex"), Integer)
        Me.P_Filtro.Text = resources.GetString("P_Filtro.Text")
        Me.P_Filtro.Visible = CType(resources.GetObject("P_Filtro.Visible"), Boolean)
        '
        'P_Arboles
        '
        Me.P_Arboles.AccessibleDescription = resources.GetString("P_Arboles.AccessibleDescription")
        Me.P_Arboles.AccessibleName = resources.GetString("P_Arboles.AccessibleName")
        Me.P_Arboles.Anchor = CType(resources.GetObject("P_Arboles.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Arboles.AutoScroll = CType(resources.GetObject("P_Arboles.AutoScroll"), Boolean)
        Me.P_Arboles.AutoScrollMargin = CType(resources.GetObject("P_Arboles.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Arboles.AutoScrollMinSize = CType(resources.GetObject("P_Arboles.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Arboles.BackgroundImage = CType(resources.GetObject("P_Arboles.BackgroundImage"), System.Drawing.Image)
        Me.P_Arboles.Controls.Add(Me.TreeView)
        Me.P_Arboles.Controls.Add(Me.TV_Filtrado)
        Me.P_Arboles.Dock = CType(resources.GetObject("P_Arboles.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Arboles.Enabled = CType(resources.GetObject("P_Arboles.Enabled"), Boolean)
        Me.P_Arboles.Font = CType(resources.GetObject("P_Arboles.Font"), System.Drawing.Font)
        Me.P_Arboles.ImeMode = CType(resources.GetObject("P_Arboles.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Arboles.Location = CType(resources.GetObject("P_Arboles.Location"), System.Drawing.Point)
        Me.P_Arboles.Name = "P_Arboles"
        Me.P_Arboles.RightToLeft = CType(resources.GetObject("P_Arboles.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Arboles.Size = CType(resources.GetObject("P_Arboles.Size"), System.Drawing.Size)
        Me.P_Arboles.TabIndex = CType(resources.GetObject("P_Arboles.TabIndex"), Integer)
        Me.P_Arboles.Text = resources.GetString("P_Arboles.Text")
        Me.P_Arboles.Visible = CType(resources.GetObject("P_Arboles.Visible"), Boolean)
        '
        'L_Filtrado
        '
        Me.L_Filtrado.AccessibleDescription = resources.GetString("L_Filtrado.AccessibleDescription")
        Me.L_Filtrado.AccessibleName = resources.GetString("L_Filtrado.AccessibleName")
        Me.L_Filtrado.Anchor = CType(resources.GetObject("L_Filtrado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Filtrado.AutoSize = CType(resources.GetObject("L_Filtrado.AutoSize"), Boolean)
        Me.L_Filtrado.Dock = CType(resources.GetObject("L_Filtrado.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Filtrado.Enabled = CType(resources.GetObject("L_Filtrado.Enabled"), Boolean)
        Me.L_Filtrado.Font = CType(resources.GetObject("L_Filtrado.Font"), System.Drawing.Font)
        Me.L_Filtrado.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Filtrado.Image = CType(resources.GetObject("L_Filtrado.Image"), System.Drawing.Image)
        Me.L_Filtrado.ImageAlign = CType(resources.GetObject("L_Filtrado.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Filtrado.ImageIndex = CType(resources.GetObject("L_Filtrado.ImageIndex"), Integer)
        Me.L_Filtrado.ImeMode = CType(resources.GetObject("L_Filtrado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Filtrado.Location = CType(resources.GetObject("L_Filtrado.Location"), System.Drawing.Point)
        Me.L_Filtrado.Name = "L_Filtrado"
        Me.L_Filtrado.RightToLeft = CType(resources.GetObject("L_Filtrado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Filtrado.Size = CType(resources.GetObject("L_Filtrado.Size"), System.Drawing.Size)
        Me.L_Filtrado.TabIndex = CType(resources.GetObject("L_Filtrado.TabIndex"), Integer)
        Me.L_Filtrado.Text = resources.GetString("L_Filtrado.Text")
        Me.L_Filtrado.TextAlign = CType(resources.GetObject("L_Filtrado.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Filtrado.Visible = CType(resources.GetObject("L_Filtrado.Visible"), Boolean)
        '
        'TreeViewMaquina
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.P_Filtro)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HeaderText = resources.GetString("$this.HeaderText")
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "TreeViewMaquina"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.Controls.SetChildIndex(Me.P_Header, 0)
        Me.Controls.SetChildIndex(Me.P_Filtro, 0)
        Me.P_Filtro.ResumeLayout(False)
        Me.P_Arboles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
