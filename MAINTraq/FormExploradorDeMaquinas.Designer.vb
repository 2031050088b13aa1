Partial Class FormExploradorDeMaquinas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents MI_Archivo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Edicion As System.Windows.Forms.MenuItem
    Private WithEvents MI_Ver As System.Windows.Forms.MenuItem
    Private WithEvents MI_Ayuda As System.Windows.Forms.MenuItem
    Private WithEvents ToolBar As System.Windows.Forms.ToolBar
    Private WithEvents StatusBar As System.Windows.Forms.StatusBar
    Private WithEvents SplitterVerical As System.Windows.Forms.Splitter
    Private WithEvents TreeViewMaquina As Dalnolix.MainTraq.Presentacion.Controles.TreeViewMaquina
    Private WithEvents IL_Toolbar As System.Windows.Forms.ImageList
    Private WithEvents TBB_BaseDeDatos As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Imprimir As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador1 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Cortar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Copiar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Pegar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador2 As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_MaquinaTreeView As System.Windows.Forms.MenuItem
    Private WithEvents MI_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pegar As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Planificador As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_Cortar As System.Windows.Forms.MenuItem
    Private WithEvents MI_AcercaDe As System.Windows.Forms.MenuItem
    Private WithEvents MI_NuevaCarpeta As System.Windows.Forms.MenuItem
    Private WithEvents MI_Salir As System.Windows.Forms.MenuItem
    Private WithEvents CtrlDataBase As Dalnolix.MainTraq.Presentacion.Controles.CtrlDataBase
    Private WithEvents PanelLeft As System.Windows.Forms.Panel
    Private WithEvents MI_CtrlMaquina As System.Windows.Forms.MenuItem
    Private WithEvents MI_CtrlPunto As System.Windows.Forms.MenuItem
    Private WithEvents MI_BaseDeDatos As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Maquina As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_ArbolMaquina As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador3 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Rodamientos As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador4 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Seguridad As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_EliminarDatos As System.Windows.Forms.MenuItem
    Private WithEvents MI_ControlDeVersiones As System.Windows.Forms.MenuItem
    Private WithEvents MI_ManualMAINTraq As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Fallas As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_Encabezado As System.Windows.Forms.MenuItem
    Private WithEvents Prv1 As Dalnolix.MainTraq.Presentacion.Controles.Prv
    Private WithEvents TBB_EnviarDatos As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_RecibirDatos As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador5 As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_ArchivoSeparador1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_ArchivoSeparador3 As System.Windows.Forms.MenuItem
    Private WithEvents MI_ArchivoSeparador2 As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Consultas As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormExploradorDeMaquinas))
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MI_Archivo = New System.Windows.Forms.MenuItem
        Me.MI_BaseDeDatos = New System.Windows.Forms.MenuItem
        Me.MI_NuevaCarpeta = New System.Windows.Forms.MenuItem
        Me.MI_ArchivoSeparador1 = New System.Windows.Forms.MenuItem
        Me.MI_Encabezado = New System.Windows.Forms.MenuItem
        Me.MI_ArchivoSeparador2 = New System.Windows.Forms.MenuItem
        Me.MI_EliminarDatos = New System.Windows.Forms.MenuItem
        Me.MI_ArchivoSeparador3 = New System.Windows.Forms.MenuItem
        Me.MI_Salir = New System.Windows.Forms.MenuItem
        Me.MI_Edicion = New System.Windows.Forms.MenuItem
        Me.MI_Copiar = New System.Windows.Forms.MenuItem
        Me.MI_Pegar = New System.Windows.Forms.MenuItem
        Me.MI_Cortar = New System.Windows.Forms.MenuItem
        Me.MI_Ver = New System.Windows.Forms.MenuItem
        Me.MI_MaquinaTreeView = New System.Windows.Forms.MenuItem
        Me.MI_CtrlMaquina = New System.Windows.Forms.MenuItem
        Me.MI_CtrlPunto = New System.Windows.Forms.MenuItem
        Me.MI_Ayuda = New System.Windows.Forms.MenuItem
        Me.MI_ControlDeVersiones = New System.Windows.Forms.MenuItem
        Me.MI_ManualMAINTraq = New System.Windows.Forms.MenuItem
        Me.MI_AcercaDe = New System.Windows.Forms.MenuItem
        Me.ToolBar = New System.Windows.Forms.ToolBar
        Me.TBB_BaseDeDatos = New System.Windows.Forms.ToolBarButton
        Me.TBB_Imprimir = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador1 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Cortar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Copiar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Pegar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador2 = New System.Windows.Forms.ToolBarButton
        Me.TBB_ArbolMaquina = New System.Windows.Forms.ToolBarButton
        Me.TBB_Maquina = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador3 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Planificador = New System.Windows.Forms.ToolBarButton
        Me.TBB_EnviarDatos = New System.Windows.Forms.ToolBarButton
        Me.TBB_RecibirDatos = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador5 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Consultas = New System.Windows.Forms.ToolBarButton
        Me.TBB_Rodamientos = New System.Windows.Forms.ToolBarButton
        Me.TBB_Fallas = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador4 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Seguridad = New System.Windows.Forms.ToolBarButton
        Me.IL_Toolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusBar
        Me.SplitterVerical = New System.Windows.Forms.Splitter
        Me.TreeViewMaquina = New Dalnolix.MainTraq.Presentacion.Controles.TreeViewMaquina
        Me.CtrlDataBase = New Dalnolix.MainTraq.Presentacion.Controles.CtrlDataBase
        Me.PanelLeft = New System.Windows.Forms.Panel
        Me.Prv1 = New Dalnolix.MainTraq.Presentacion.Controles.Prv
        Me.PanelLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Archivo, Me.MI_Edicion, Me.MI_Ver, Me.MI_Ayuda})
        Me.MainMenu.RightToLeft = CType(resources.GetObject("MainMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Archivo
        '
        Me.MI_Archivo.Enabled = CType(resources.GetObject("MI_Archivo.Enabled"), Boolean)
        Me.MI_Archivo.Index = 0
        Me.MI_Archivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_BaseDeDatos, Me.MI_NuevaCarpeta, Me.MI_ArchivoSeparador1, Me.MI_Encabezado, Me.MI_ArchivoSeparador2, Me.MI_EliminarDatos, Me.MI_ArchivoSeparador3, Me.MI_Salir})
        Me.MI_Archivo.Shortcut = CType(resources.GetObject("MI_Archivo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Archivo.ShowShortcut = CType(resources.GetObject("MI_Archivo.ShowShortcut"), Boolean)
        Me.MI_Archivo.Text = resources.GetString("MI_Archivo.Text")
        Me.MI_Archivo.Visible = CType(resources.GetObject("MI_Archivo.Visible"), Boolean)
        '
        'MI_BaseDeDatos
        '
        Me.MI_BaseDeDatos.Enabled = CType(resources.GetObject("MI_BaseDeDatos.Enabled"), Boolean)
        Me.MI_BaseDeDatos.Index = 0
        Me.MI_BaseDeDatos.Shortcut = CType(resources.GetObject("MI_BaseDeDatos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_BaseDeDatos.ShowShortcut = CType(resources.GetObject("MI_BaseDeDatos.ShowShortcut"), Boolean)
        Me.MI_BaseDeDatos.Text = resources.GetString("MI_BaseDeDatos.Text")
        Me.MI_BaseDeDatos.Visible = CType(resources.GetObject("MI_BaseDeDatos.Visible"), Boolean)
        '
        'MI_NuevaCarpeta
        '
        Me.MI_NuevaCarpeta.Enabled = CType(resources.GetObject("MI_NuevaCarpeta.Enabled"), Boolean)
        Me.MI_NuevaCarpeta.Index = 1
        Me.MI_NuevaCarpeta.Shortcut = CType(resources.GetObject("MI_NuevaCarpeta.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuevaCarpeta.ShowShortcut = CType(resources.GetObject("MI_NuevaCarpeta.ShowShortcut"), Boolean)
        Me.MI_NuevaCarpeta.Text = resources.GetString("MI_NuevaCarpeta.Text")
        Me.MI_NuevaCarpeta.Visible = CType(resources.GetObject("MI_NuevaCarpeta.Visible"), Boolean)
        '
        'MI_ArchivoSeparador1
        '
        Me.MI_ArchivoSeparador1.Enabled = CType(resources.GetObject("MI_ArchivoSeparador1.Enabled"), Boolean)
        Me.MI_ArchivoSeparador1.Index = 2
        Me.MI_ArchivoSeparador1.Shortcut = CType(resources.GetObject("MI_ArchivoSeparador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ArchivoSeparador1.ShowShortcut = CType(resources.GetObject("MI_ArchivoSeparador1.ShowShortcut"), Boolean)
        Me.MI_ArchivoSeparador1.Text = resources.GetString("MI_ArchivoSeparador1.Text")
        Me.MI_ArchivoSeparador1.Visible = CType(resources.GetObject("MI_ArchivoSeparador1.Visible"), Boolean)
        '
        'MI_Encabezado
        '
        Me.MI_Encabezado.Enabled = CType(resources.GetObject("MI_Encabezado.Enabled"), Boolean)
        Me.MI_Encabezado.Index = 3
        Me.MI_Encabezado.Shortcut = CType(resources.GetObject("MI_Encabezado.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Encabezado.ShowShortcut = CType(resources.GetObject("MI_Encabezado.ShowShortcut"), Boolean)
        Me.MI_Encabezado.Text = resources.GetString("MI_Encabezado.Text")
        Me.MI_Encabezado.Visible = CType(resources.GetObject("MI_Encabezado.Visible"), Boolean)
        '
        'MI_ArchivoSeparador2
        '
        Me.MI_ArchivoSeparador2.Enabled = CType(resources.GetObject("MI_ArchivoSeparador2.Enabled"), Boolean)
        Me.MI_ArchivoSeparador2.Index = 4
        Me.MI_ArchivoSeparador2.Shortcut = CType(resources.GetObject("MI_ArchivoSeparador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ArchivoSeparador2.ShowShortcut = CType(resources.GetObject("MI_ArchivoSeparador2.ShowShortcut"), Boolean)
        Me.MI_ArchivoSeparador2.Text = resources.GetString("MI_ArchivoSeparador2.Text")
        Me.MI_ArchivoSeparador2.Visible = CType(resources.GetObject("MI_ArchivoSeparador2.Visible"), Boolean)
        '
        'MI_EliminarDatos
        '
        Me.MI_EliminarDatos.Enabled = CType(resources.GetObject("MI_EliminarDatos.Enabled"), Boolean)
        Me.MI_EliminarDatos.Index = 5
        Me.MI_EliminarDatos.Shortcut = CType(resources.GetObject("MI_EliminarDatos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EliminarDatos.ShowShortcut = CType(resources.GetObject("MI_EliminarDatos.ShowShortcut"), Boolean)
        Me.MI_EliminarDatos.Text = resources.GetString("MI_EliminarDatos.Text")
        Me.MI_EliminarDatos.Visible = CType(resources.GetObject("MI_EliminarDatos.Visible"), Boolean)
        '
        'MI_ArchivoSeparador3
        '
        Me.MI_ArchivoSeparador3.Enabled = CType(resources.GetObject("MI_ArchivoSeparador3.Enabled"), Boolean)
        Me.MI_ArchivoSeparador3.Index = 6
        Me.MI_ArchivoSeparador3.Shortcut = CType(resources.GetObject("MI_ArchivoSeparador3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ArchivoSeparador3.ShowShortcut = CType(resources.GetObject("MI_ArchivoSeparador3.ShowShortcut"), Boolean)
        Me.MI_ArchivoSeparador3.Text = resources.GetString("MI_ArchivoSeparador3.Text")
        Me.MI_ArchivoSeparador3.Visible = CType(resources.GetObject("MI_ArchivoSeparador3.Visible"), Boolean)
        '
        'MI_Salir
        '
        Me.MI_Salir.Enabled = CType(resources.GetObject("MI_Salir.Enabled"), Boolean)
        Me.MI_Salir.Index = 7
        Me.MI_Salir.Shortcut = CType(resources.GetObject("MI_Salir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Salir.ShowShortcut = CType(resources.GetObject("MI_Salir.ShowShortcut"), Boolean)
        Me.MI_Salir.Text = resources.GetString("MI_Salir.Text")
        Me.MI_Salir.Visible = CType(resources.GetObject("MI_Salir.Visible"), Boolean)
        '
        'MI_Edicion
        '
        Me.MI_Edicion.Enabled = CType(resources.GetObject("MI_Edicion.Enabled"), Boolean)
        Me.MI_Edicion.Index = 1
        Me.MI_Edicion.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Copiar, Me.MI_Pegar, Me.MI_Cortar})
        Me.MI_Edicion.Shortcut = CType(resources.GetObject("MI_Edicion.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Edicion.ShowShortcut = CType(resources.GetObject("MI_Edicion.ShowShortcut"), Boolean)
        Me.MI_Edicion.Text = resources.GetString("MI_Edicion.Text")
        Me.MI_Edicion.Visible = CType(resources.GetObject("MI_Edicion.Visible"), Boolean)
        '
        'MI_Copiar
        '
        Me.MI_Copiar.Enabled = CType(resources.GetObject("MI_Copiar.Enabled"), Boolean)
        Me.MI_Copiar.Index = 0
        Me.MI_Copiar.Shortcut = CType(resources.GetObject("MI_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Copiar.ShowShortcut = CType(resources.GetObject("MI_Copiar.ShowShortcut"), Boolean)
        Me.MI_Copiar.Text = resources.GetString("MI_Copiar.Text")
        Me.MI_Copiar.Visible = CType(resources.GetObject("MI_Copiar.Visible"), Boolean)
        '
        'MI_Pegar
        '
        Me.MI_Pegar.Enabled = CType(resources.GetObject("MI_Pegar.Enabled"), Boolean)
        Me.MI_Pegar.Index = 1
        Me.MI_Pegar.Shortcut = CType(resources.GetObject("MI_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pegar.ShowShortcut = CType(resources.GetObject("MI_Pegar.ShowShortcut"), Boolean)
        Me.MI_Pegar.Text = resources.GetString("MI_Pegar.Text")
        Me.MI_Pegar.Visible = CType(resources.GetObject("MI_Pegar.Visible"), Boolean)
        '
        'MI_Cortar
        '
        Me.MI_Cortar.Enabled = CType(resources.GetObject("MI_Cortar.Enabled"), Boolean)
        Me.MI_Cortar.Index = 2
        Me.MI_Cortar.Shortcut = CType(resources.GetObject("MI_Cortar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Cortar.ShowShortcut = CType(resources.GetObject("MI_Cortar.ShowShortcut"), Boolean)
        Me.MI_Cortar.Text = resources.GetString("MI_Cortar.Text")
        Me.MI_Cortar.Visible = CType(resources.GetObject("MI_Cortar.Visible"), Boolean)
        '
        'MI_Ver
        '
        Me.MI_Ver.Enabled = CType(resources.GetObject("MI_Ver.Enabled"), Boolean)
        Me.MI_Ver.Index = 2
        Me.MI_Ver.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_MaquinaTreeView, Me.MI_CtrlMaquina, Me.MI_CtrlPunto})
        Me.MI_Ver.Shortcut = CType(resources.GetObject("MI_Ver.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ver.ShowShortcut = CType(resources.GetObject("MI_Ver.ShowShortcut"), Boolean)
        Me.MI_Ver.Text = resources.GetString("MI_Ver.Text")
        Me.MI_Ver.Visible = CType(resources.GetObject("MI_Ver.Visible"), Boolean)
        '
        'MI_MaquinaTreeView
        '
        Me.MI_MaquinaTreeView.Enabled = CType(resources.GetObject("MI_MaquinaTreeView.Enabled"), Boolean)
        Me.MI_MaquinaTreeView.Index = 0
        Me.MI_MaquinaTreeView.Shortcut = CType(resources.GetObject("MI_MaquinaTreeView.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinaTreeView.ShowShortcut = CType(resources.GetObject("MI_MaquinaTreeView.ShowShortcut"), Boolean)
        Me.MI_MaquinaTreeView.Text = resources.GetString("MI_MaquinaTreeView.Text")
        Me.MI_MaquinaTreeView.Visible = CType(resources.GetObject("MI_MaquinaTreeView.Visible"), Boolean)
        '
        'MI_CtrlMaquina
        '
        Me.MI_CtrlMaquina.Enabled = CType(resources.GetObject("MI_CtrlMaquina.Enabled"), Boolean)
        Me.MI_CtrlMaquina.Index = 1
        Me.MI_CtrlMaquina.Shortcut = CType(resources.GetObject("MI_CtrlMaquina.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CtrlMaquina.ShowShortcut = CType(resources.GetObject("MI_CtrlMaquina.ShowShortcut"), Boolean)
        Me.MI_CtrlMaquina.Text = resources.GetString("MI_CtrlMaquina.Text")
        Me.MI_CtrlMaquina.Visible = CType(resources.GetObject("MI_CtrlMaquina.Visible"), Boolean)
        '
        'MI_CtrlPunto
        '
        Me.MI_CtrlPunto.Enabled = CType(resources.GetObject("MI_CtrlPunto.Enabled"), Boolean)
        Me.MI_CtrlPunto.Index = 2
        Me.MI_CtrlPunto.Shortcut = CType(resources.GetObject("MI_CtrlPunto.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CtrlPunto.ShowShortcut = CType(resources.GetObject("MI_CtrlPunto.ShowShortcut"), Boolean)
        Me.MI_CtrlPunto.Text = resources.GetString("MI_CtrlPunto.Text")
        Me.MI_CtrlPunto.Visible = CType(resources.GetObject("MI_CtrlPunto.Visible"), Boolean)
        '
        'MI_Ayuda
        '
        Me.MI_Ayuda.Enabled = CType(resources.GetObject("MI_Ayuda.Enabled"), Boolean)
        Me.MI_Ayuda.Index = 3
        Me.MI_Ayuda.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_ControlDeVersiones, Me.MI_ManualMAINTraq, Me.MI_AcercaDe})
        Me.MI_Ayuda.Shortcut = CType(resources.GetObject("MI_Ayuda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ayuda.ShowShortcut = CType(resources.GetObject("MI_Ayuda.ShowShortcut"), Boolean)
        Me.MI_Ayuda.Text = resources.GetString("MI_Ayuda.Text")
        Me.MI_Ayuda.Visible = CType(resources.GetObject("MI_Ayuda.Visible"), Boolean)
        '
        'MI_ControlDeVersiones
        '
        Me.MI_ControlDeVersiones.Enabled = CType(resources.GetObject("MI_ControlDeVersiones.Enabled"), Boolean)
        Me.MI_ControlDeVersiones.Index = 0
        Me.MI_ControlDeVersiones.Shortcut = CType(resources.GetObject("MI_ControlDeVersiones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ControlDeVersiones.ShowShortcut = CType(resources.GetObject("MI_ControlDeVersiones.ShowShortcut"), Boolean)
        Me.MI_ControlDeVersiones.Text = resources.GetString("MI_ControlDeVersiones.Text")
        Me.MI_ControlDeVersiones.Visible = CType(resources.GetObject("MI_ControlDeVersiones.Visible"), Boolean)
        '
        'MI_ManualMAINTraq
        '
        Me.MI_ManualMAINTraq.Enabled = CType(resources.GetObject("MI_ManualMAINTraq.Enabled"), Boolean)
        Me.MI_ManualMAINTraq.Index = 1
        Me.MI_ManualMAINTraq.Shortcut = CType(resources.GetObject("MI_ManualMAINTraq.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ManualMAINTraq.ShowShortcut = CType(resources.GetObject("MI_ManualMAINTraq.ShowShortcut"), Boolean)
        Me.MI_ManualMAINTraq.Text = resources.GetString("MI_ManualMAINTraq.Text")
        Me.MI_ManualMAINTraq.Visible = CType(resources.GetObject("MI_ManualMAINTraq.Visible"), Boolean)
        '
        'MI_AcercaDe
        '
        Me.MI_AcercaDe.Enabled = CType(resources.GetObject("MI_AcercaDe.Enabled"), Boolean)
        Me.MI_AcercaDe.Index = 2
        Me.MI_AcercaDe.Shortcut = CType(resources.GetObject("MI_AcercaDe.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AcercaDe.ShowShortcut = CType(resources.GetObject("MI_AcercaDe.ShowShortcut"), Boolean)
        Me.MI_AcercaDe.Text = resources.GetString("MI_AcercaDe.Text")
        Me.MI_AcercaDe.Visible = CType(resources.GetObject("MI_AcercaDe.Visible"), Boolean)
        '
        'ToolBar
        '
        Me.ToolBar.AccessibleDescription = resources.GetString("ToolBar.AccessibleDescription")
        Me.ToolBar.AccessibleName = resources.GetString("ToolBar.AccessibleName")
        Me.ToolBar.Anchor = CType(resources.GetObject("ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar.Appearance = CType(resources.GetObject("ToolBar.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar.AutoSize = CType(resources.GetObject("ToolBar.AutoSize"), Boolean)
        Me.ToolBar.BackgroundImage = CType(resources.GetObject("ToolBar.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_BaseDeDatos, Me.TBB_Imprimir, Me.TBB_Separador1, Me.TBB_Cortar, Me.TBB_Copiar, Me.TBB_Pegar, Me.TBB_Separador2, Me.TBB_ArbolMaquina, Me.TBB_Maquina, Me.TBB_Separador3, Me.TBB_Planificador, Me.TBB_EnviarDatos, Me.TBB_RecibirDatos, Me.TBB_Separador5, Me.TBB_Consultas, Me.TBB_Rodamientos, Me.TBB_Fallas, Me.TBB_Separador4, Me.TBB_Seguridad})
        Me.ToolBar.ButtonSize = CType(resources.GetObject("ToolBar.ButtonSize"), System.Drawing.Size)
        Me.ToolBar.Dock = CType(resources.GetObject("ToolBar.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar.DropDownArrows = CType(resources.GetObject("ToolBar.DropDownArrows"), Boolean)
        Me.ToolBar.Enabled = CType(resources.GetObject("ToolBar.Enabled"), Boolean)
        Me.ToolBar.Font = CType(resources.GetObject("ToolBar.Font"), System.Drawing.Font)
        Me.ToolBar.ImageList = Me.IL_Toolbar
        Me.ToolBar.ImeMode = CType(resources.GetObject("ToolBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar.Location = CType(resources.GetObject("ToolBar.Location"), System.Drawing.Point)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RightToLeft = CType(resources.GetObject("ToolBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBar.ShowToolTips = CType(resources.GetObject("ToolBar.ShowToolTips"), Boolean)
        Me.ToolBar.Size = CType(resources.GetObject("ToolBar.Size"), System.Drawing.Size)
        Me.ToolBar.TabIndex = CType(resources.GetObject("ToolBar.TabIndex"), Integer)
        Me.ToolBar.TextAlign = CType(resources.GetObject("ToolBar.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolBar.Visible = CType(resources.GetObject("ToolBar.Visible"), Boolean)
        Me.ToolBar.Wrappable = CType(resources.GetObject("ToolBar.Wrappable"), Boolean)
        '
        'TBB_BaseDeDatos
        '
        Me.TBB_BaseDeDatos.Enabled = CType(resources.GetObject("TBB_BaseDeDatos.Enabled"), Boolean)
        Me.TBB_BaseDeDatos.ImageIndex = CType(resources.GetObject("TBB_BaseDeDatos.ImageIndex"), Integer)
        Me.TBB_BaseDeDatos.Text = resources.GetString("TBB_BaseDeDatos.Text")
        Me.TBB_BaseDeDatos.ToolTipText = resources.GetString("TBB_BaseDeDatos.ToolTipText")
        Me.TBB_BaseDeDatos.Visible = CType(resources.GetObject("TBB_BaseDeDatos.Visible"), Boolean)
        '
        'TBB_Imprimir
        '
        Me.TBB_Imprimir.Enabled = CType(resources.GetObject("TBB_Imprimir.Enabled"), Boolean)
        Me.TBB_Imprimir.ImageIndex = CType(resources.GetObject("TBB_Imprimir.ImageIndex"), Integer)
        Me.TBB_Imprimir.Text = resources.GetString("TBB_Imprimir.Text")
        Me.TBB_Imprimir.ToolTipText = resources.GetString("TBB_Imprimir.ToolTipText")
        Me.TBB_Imprimir.Visible = CType(resources.GetObject("TBB_Imprimir.Visible"), Boolean)
        '
        'TBB_Separador1
        '
        Me.TBB_Separador1.Enabled = CType(resources.GetObject("TBB_Separador1.Enabled"), Boolean)
        Me.TBB_Separador1.ImageIndex = CType(resources.GetObject("TBB_Separador1.ImageIndex"), Integer)
        Me.TBB_Separador1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador1.Text = resources.GetString("TBB_Separador1.Text")
        Me.TBB_Separador1.ToolTipText = resources.GetString("TBB_Separador1.ToolTipText")
        Me.TBB_Separador1.Visible = CType(resources.GetObject("TBB_Separador1.Visible"), Boolean)
        '
        'TBB_Cortar
        '
        Me.TBB_Cortar.Enabled = CType(resources.GetObject("TBB_Cortar.Enabled"), Boolean)
        Me.TBB_Cortar.ImageIndex = CType(resources.GetObject("TBB_Cortar.ImageIndex"), Integer)
        Me.TBB_Cortar.Text = resources.GetString("TBB_Cortar.Text")
        Me.TBB_Cortar.ToolTipText = resources.GetString("TBB_Cortar.ToolTipText")
        Me.TBB_Cortar.Visible = CType(resources.GetObject("TBB_Cortar.Visible"), Boolean)
        '
        'TBB_Copiar
        '
        Me.TBB_Copiar.Enabled = CType(resources.GetObject("TBB_Copiar.Enabled"), Boolean)
        Me.TBB_Copiar.ImageIndex = CType(resources.GetObject("TBB_Copiar.ImageIndex"), Integer)
        Me.TBB_Copiar.Text = resources.GetString("TBB_Copiar.Text")
        Me.TBB_Copiar.ToolTipText = resources.GetString("TBB_Copiar.ToolTipText")
        Me.TBB_Copiar.Visible = CType(resources.GetObject("TBB_Copiar.Visible"), Boolean)
        '
        'TBB_Pegar
        '
        Me.TBB_Pegar.Enabled = CType(resources.GetObject("TBB_Pegar.Enabled"), Boolean)
        Me.TBB_Pegar.ImageIndex = CType(resources.GetObject("TBB_Pegar.ImageIndex"), Integer)
        Me.TBB_Pegar.Text = resources.GetString("TBB_Pegar.Text")
        Me.TBB_Pegar.ToolTipText = resources.GetString("TBB_Pegar.ToolTipText")
        Me.TBB_Pegar.Visible = CType(resources.GetObject("TBB_Pegar.Visible"), Boolean)
        '
        'TBB_Separador2
        '
        Me.TBB_Separador2.Enabled = CType(resources.GetObject("TBB_Separador2.Enabled"), Boolean)
        Me.TBB_Separador2.ImageIndex = CType(resources.GetObject("TBB_Separador2.ImageIndex"), Integer)
        Me.TBB_Separador2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador2.Text = resources.GetString("TBB_Separador2.Text")
        Me.TBB_Separador2.ToolTipText = resources.GetString("TBB_Separador2.ToolTipText")
        Me.TBB_Separador2.Visible = CType(resources.GetObject("TBB_Separador2.Visible"), Boolean)
        '
        'TBB_ArbolMaquina
        '
        Me.TBB_ArbolMaquina.Enabled = CType(resources.GetObject("TBB_ArbolMaquina.Enabled"), Boolean)
        Me.TBB_ArbolMaquina.ImageIndex = CType(resources.GetObject("TBB_ArbolMaquina.ImageIndex"), Integer)
        Me.TBB_ArbolMaquina.Text = resources.GetString("TBB_ArbolMaquina.Text")
        Me.TBB_ArbolMaquina.ToolTipText = resources.GetString("TBB_ArbolMaquina.ToolTipText")
        Me.TBB_ArbolMaquina.Visible = CType(resources.GetObject("TBB_ArbolMaquina.Visible"), Boolean)
        '
        'TBB_Maquina
        '
        Me.TBB_Maquina.Enabled = CType(resources.GetObject("TBB_Maquina.Enabled"), Boolean)
        Me.TBB_Maquina.ImageIndex = CType(resources.GetObject("TBB_Maquina.ImageIndex"), Integer)
        Me.TBB_Maquina.Text = resources.GetString("TBB_Maquina.Text")
        Me.TBB_Maquina.ToolTipText = resources.GetString("TBB_Maquina.ToolTipText")
        Me.TBB_Maquina.Visible = CType(resources.GetObject("TBB_Maquina.Visible"), Boolean)
        '
        'TBB_Separador3
        '
        Me.TBB_Separador3.Enabled = CType(resources.GetObject("TBB_Separador3.Enabled"), Boolean)
        Me.TBB_Separador3.ImageIndex = CType(resources.GetObject("TBB_Separador3.ImageIndex"), Integer)
        Me.TBB_Separador3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador3.Text = resources.GetString("TBB_Separador3.Text")
        Me.TBB_Separador3.ToolTipText = resources.GetString("TBB_Separador3.ToolTipText")
        Me.TBB_Separador3.Visible = CType(resources.GetObject("TBB_Separador3.Visible"), Boolean)
        '
        'TBB_Planificador
        '
        Me.TBB_Planificador.Enabled = CType(resources.GetObject("TBB_Planificador.Enabled"), Boolean)
        Me.TBB_Planificador.ImageIndex = CType(resources.GetObject("TBB_Planificador.ImageIndex"), Integer)
        Me.TBB_Planificador.Text = resources.GetString("TBB_Planificador.Text")
        Me.TBB_Planificador.ToolTipText = resources.GetString("TBB_Planificador.ToolTipText")
        Me.TBB_Planificador.Visible = CType(resources.GetObject("TBB_Planificador.Visible"), Boolean)
        '
        'TBB_EnviarDatos
        '
        Me.TBB_EnviarDatos.Enabled = CType(resources.GetObject("TBB_EnviarDatos.Enabled"), Boolean)
        Me.TBB_EnviarDatos.ImageIndex = CType(resources.GetObject("TBB_EnviarDatos.ImageIndex"), Integer)
        Me.TBB_EnviarDatos.Text = resources.GetString("TBB_EnviarDatos.Text")
        Me.TBB_EnviarDatos.ToolTipText = resources.GetString("TBB_EnviarDatos.ToolTipText")
        Me.TBB_EnviarDatos.Visible = CType(resources.GetObject("TBB_EnviarDatos.Visible"), Boolean)
        '
        'TBB_RecibirDatos
        '
        Me.TBB_RecibirDatos.Enabled = CType(resources.GetObject("TBB_RecibirDatos.Enabled"), Boolean)
        Me.TBB_RecibirDatos.ImageIndex = CType(resources.GetObject("TBB_RecibirDatos.ImageIndex"), Integer)
        Me.TBB_RecibirDatos.Text = resources.GetString("TBB_RecibirDatos.Text")
        Me.TBB_RecibirDatos.ToolTipText = resources.GetString("TBB_RecibirDatos.ToolTipText")
        Me.TBB_RecibirDatos.Visible = CType(resources.GetObject("TBB_RecibirDatos.Visible"), Boolean)
        '
        'TBB_Separador5
        '
        Me.TBB_Separador5.Enabled = CType(resources.GetObject("TBB_Separador5.Enabled"), Boolean)
        Me.TBB_Separador5.ImageIndex = CType(resources.GetObject("TBB_Separador5.ImageIndex"), Integer)
        Me.TBB_Separador5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador5.Text = resources.GetString("TBB_Separador5.Text")
        Me.TBB_Separador5.ToolTipText = resources.GetString("TBB_Separador5.ToolTipText")
        Me.TBB_Separador5.Visible = CType(resources.GetObject("TBB_Separador5.Visible"), Boolean)
        '
        'TBB_Consultas
        '
        Me.TBB_Consultas.Enabled = CType(resources.GetObject("TBB_Consultas.Enabled"), Boolean)
        Me.TBB_Consultas.ImageIndex = CType(resources.GetObject("TBB_Consultas.ImageIndex"), Integer)
        Me.TBB_Consultas.Text = resources.GetString("TBB_Consultas.Text")
        Me.TBB_Consultas.ToolTipText = resources.GetString("TBB_Consultas.ToolTipText")
        Me.TBB_Consultas.Visible = CType(resources.GetObject("TBB_Consultas.Visible"), Boolean)
        '
        'TBB_Rodamientos
        '
        Me.TBB_Rodamientos.Enabled = CType(resources.GetObject("TBB_Rodamientos.Enabled"), Boolean)
        Me.TBB_Rodamientos.ImageIndex = CType(resources.GetObject("TBB_Rodamientos.ImageIndex"), Integer)
        Me.TBB_Rodamientos.Text = resources.GetString("TBB_Rodamientos.Text")
        Me.TBB_Rodamientos.ToolTipText = resources.GetString("TBB_Rodamientos.ToolTipText")
        Me.TBB_Rodamientos.Visible = CType(resources.GetObject("TBB_Rodamientos.Visible"), Boolean)
        '
        'TBB_Fallas
        '
        Me.TBB_Fallas.Enabled = CType(resources.GetObject("TBB_Fallas.Enabled"), Boolean)
        Me.TBB_Fallas.ImageIndex = CType(resources.GetObject("TBB_Fallas.ImageIndex"), Integer)
        Me.TBB_Fallas.Text = resources.GetString("TBB_Fallas.Text")
        Me.TBB_Fallas.ToolTipText = resources.GetString("TBB_Fallas.ToolTipText")
        Me.TBB_Fallas.Visible = CType(resources.GetObject("TBB_Fallas.Visible"), Boolean)
        '
        'TBB_Separador4
        '
        Me.TBB_Separador4.Enabled = CType(resources.GetObject("TBB_Separador4.Enabled"), Boolean)
        Me.TBB_Separador4.ImageIndex = CType(resources.GetObject("TBB_Separador4.ImageIndex"), Integer)
        Me.TBB_Separador4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador4.Text = resources.GetString("TBB_Separador4.Text")
        Me.TBB_Separador4.ToolTipText = resources.GetString("TBB_Separador4.ToolTipText")
        Me.TBB_Separador4.Visible = CType(resources.GetObject("TBB_Separador4.Visible"), Boolean)
        '
        'TBB_Seguridad
        '
        Me.TBB_Seguridad.Enabled = CType(resources.GetObject("TBB_Seguridad.Enabled"), Boolean)
        Me.TBB_Seguridad.ImageIndex = CType(resources.GetObject("TBB_Seguridad.ImageIndex"), Integer)
        Me.TBB_Seguridad.Text = resources.GetString("TBB_Seguridad.Text")
        Me.TBB_Seguridad.ToolTipText = resources.GetString("TBB_Seguridad.ToolTipText")
        Me.TBB_Seguridad.Visible = CType(resources.GetObject("TBB_Seguridad.Visible"), Boolean)
        '
        'IL_Toolbar
        '
        Me.IL_Toolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Toolbar.ImageSize = CType(resources.GetObject("IL_Toolbar.ImageSize"), System.Drawing.Size)
        Me.IL_Toolbar.ImageStream = CType(resources.GetObject("IL_Toolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Toolbar.TransparentColor = System.Drawing.Color.White
        '
        'StatusBar
        '
        Me.StatusBar.AccessibleDescription = resources.GetString("StatusBar.AccessibleDescription")
        Me.StatusBar.AccessibleName = resources.GetString("StatusBar.AccessibleName")
        Me.StatusBar.Anchor = CType(resources.GetObject("StatusBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.StatusBar.BackgroundImage = CType(resources.GetObject("StatusBar.BackgroundImage"), System.Drawing.Image)
        Me.StatusBar.Dock = CType(resources.GetObject("StatusBar.Dock"), System.Windows.Forms.DockStyle)
        Me.StatusBar.Enabled = CType(resources.GetObject("StatusBar.Enabled"), Boolean)
        Me.StatusBar.Font = CType(resources.GetObject("StatusBar.Font"), System.Drawing.Font)
        Me.StatusBar.ImeMode = CType(resources.GetObject("StatusBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.StatusBar.Location = CType(resources.GetObject("StatusBar.Location"), System.Drawing.Point)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.RightToLeft = CType(resources.GetObject("StatusBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StatusBar.Size = CType(resources.GetObject("StatusBar.Size"), System.Drawing.Size)
        Me.StatusBar.TabIndex = CType(resources.GetObject("StatusBar.TabIndex"), Integer)
        Me.StatusBar.Text = resources.GetString("StatusBar.Text")
        Me.StatusBar.Visible = CType(resources.GetObject("StatusBar.Visible"), Boolean)
        '
        'SplitterVerical
        '
        Me.SplitterVerical.AccessibleDescription = resources.GetString("SplitterVerical.AccessibleDescription")
        Me.SplitterVerical.AccessibleName = resources.GetString("SplitterVerical.AccessibleName")
        Me.SplitterVerical.Anchor = CType(resources.GetObject("SplitterVerical.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SplitterVerical.BackColor = System.Drawing.Color.LightSlateGray
        Me.SplitterVerical.BackgroundImage = CType(resources.GetObject("SplitterVerical.BackgroundImage"), System.Drawing.Image)
        Me.SplitterVerical.Dock = CType(resources.GetObject("SplitterVerical.Dock"), System.Windows.Forms.DockStyle)
        Me.SplitterVerical.Enabled = CType(resources.GetObject("SplitterVerical.Enabled"), Boolean)
        Me.SplitterVerical.Font = CType(resources.GetObject("SplitterVerical.Font"), System.Drawing.Font)
        Me.SplitterVerical.ImeMode = CType(resources.GetObject("SplitterVerical.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SplitterVerical.Location = CType(resources.GetObject("SplitterVerical.Location"), System.Drawing.Point)
        Me.SplitterVerical.MinExtra = CType(resources.GetObject("SplitterVerical.MinExtra"), Integer)
        Me.SplitterVerical.MinSize = CType(resources.GetObject("SplitterVerical.MinSize"), Integer)
        Me.SplitterVerical.Name = "SplitterVerical"
        Me.SplitterVerical.RightToLeft = CType(resources.GetObject("SplitterVerical.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SplitterVerical.Size = CType(resources.GetObject("SplitterVerical.Size"), System.Drawing.Size)
        Me.SplitterVerical.TabIndex = CType(resources.GetObject("SplitterVerical.TabIndex"), Integer)
        Me.SplitterVerical.TabStop = False
        Me.SplitterVerical.Visible = CType(resources.GetObject("SplitterVerical.Visible"), Boolean)
        '
        'TreeViewMaquina
        '
        Me.TreeViewMaquina.AccessibleDescription = resources.GetString("TreeViewMaquina.AccessibleDescription")
        Me.TreeViewMaquina.AccessibleName = resources.GetString("TreeViewMaquina.AccessibleName")
        Me.TreeViewMaquina.Anchor = CType(resources.GetObject("TreeViewMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TreeViewMaquina.AutoScroll = CType(resources.GetObject("TreeViewMaquina.AutoScroll"), Boolean)
        Me.TreeViewMaquina.AutoScrollMargin = CType(resources.GetObject("TreeViewMaquina.AutoScrollMargin"), System.Drawing.Size)
        Me.TreeViewMaquina.AutoScrollMinSize = CType(resources.GetObject("TreeViewMaquina.AutoScrollMinSize"), System.Drawing.Size)
        Me.TreeViewMaquina.BackgroundImage = CType(resources.GetObject("TreeViewMaquina.BackgroundImage"), System.Drawing.Image)
        Me.TreeViewMaquina.CruzVisible = True
        Me.TreeViewMaquina.Dock = CType(resources.GetObject("TreeViewMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.TreeViewMaquina.Enabled = CType(resources.GetObject("TreeViewMaquina.Enabled"), Boolean)
        Me.TreeViewMaquina.Font = CType(resources.GetObject("TreeViewMaquina.Font"), System.Drawing.Font)
        Me.TreeViewMaquina.HeaderText = resources.GetString("TreeViewMaquina.HeaderText")
        Me.TreeViewMaquina.HeaderVisible = False
        Me.TreeViewMaquina.ImeMode = CType(resources.GetObject("TreeViewMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TreeViewMaquina.Location = CType(resources.GetObject("TreeViewMaquina.Location"), System.Drawing.Point)
        Me.TreeViewMaquina.Name = "TreeViewMaquina"
        Me.TreeViewMaquina.RightToLeft = CType(resources.GetObject("TreeViewMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TreeViewMaquina.Size = CType(resources.GetObject("TreeViewMaquina.Size"), System.Drawing.Size)
        Me.TreeViewMaquina.TabIndex = CType(resources.GetObject("TreeViewMaquina.TabIndex"), Integer)
        Me.TreeViewMaquina.Visible = CType(resources.GetObject("TreeViewMaquina.Visible"), Boolean)
        '
        'CtrlDataBase
        '
        Me.CtrlDataBase.AccessibleDescription = resources.GetString("CtrlDataBase.AccessibleDescription")
        Me.CtrlDataBase.AccessibleName = resources.GetString("CtrlDataBase.AccessibleName")
        Me.CtrlDataBase.Anchor = CType(resources.GetObject("CtrlDataBase.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlDataBase.AutoScroll = CType(resources.GetObject("CtrlDataBase.AutoScroll"), Boolean)
        Me.CtrlDataBase.AutoScrollMargin = CType(resources.GetObject("CtrlDataBase.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlDataBase.AutoScrollMinSize = CType(resources.GetObject("CtrlDataBase.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlDataBase.BackgroundImage = CType(resources.GetObject("CtrlDataBase.BackgroundImage"), System.Drawing.Image)
        Me.CtrlDataBase.CruzVisible = True
        Me.CtrlDataBase.Dock = CType(resources.GetObject("CtrlDataBase.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlDataBase.Enabled = CType(resources.GetObject("CtrlDataBase.Enabled"), Boolean)
        Me.CtrlDataBase.Font = CType(resources.GetObject("CtrlDataBase.Font"), System.Drawing.Font)
        Me.CtrlDataBase.HeaderText = resources.GetString("CtrlDataBase.HeaderText")
        Me.CtrlDataBase.HeaderVisible = True
        Me.CtrlDataBase.ImeMode = CType(resources.GetObject("CtrlDataBase.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlDataBase.Location = CType(resources.GetObject("CtrlDataBase.Location"), System.Drawing.Point)
        Me.CtrlDataBase.Name = "CtrlDataBase"
        Me.CtrlDataBase.RightToLeft = CType(resources.GetObject("CtrlDataBase.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlDataBase.Size = CType(resources.GetObject("CtrlDataBase.Size"), System.Drawing.Size)
        Me.CtrlDataBase.TabIndex = CType(resources.GetObject("CtrlDataBase.TabIndex"), Integer)
        Me.CtrlDataBase.TextoHeader = resources.GetString("CtrlDataBase.TextoHeader")
        Me.CtrlDataBase.TextoTabPage = resources.GetString("CtrlDataBase.TextoTabPage")
        Me.CtrlDataBase.TextoTabPageToolTip = resources.GetString("CtrlDataBase.TextoTabPageToolTip")
        Me.CtrlDataBase.Visible = CType(resources.GetObject("CtrlDataBase.Visible"), Boolean)
        '
        'PanelLeft
        '
        Me.PanelLeft.AccessibleDescription = resources.GetString("PanelLeft.AccessibleDescription")
        Me.PanelLeft.AccessibleName = resources.GetString("PanelLeft.AccessibleName")
        Me.PanelLeft.Anchor = CType(resources.GetObject("PanelLeft.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelLeft.AutoScroll = CType(resources.GetObject("PanelLeft.AutoScroll"), Boolean)
        Me.PanelLeft.AutoScrollMargin = CType(resources.GetObject("PanelLeft.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelLeft.AutoScrollMinSize = CType(resources.GetObject("PanelLeft.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelLeft.BackgroundImage = CType(resources.GetObject("PanelLeft.BackgroundImage"), System.Drawing.Image)
        Me.PanelLeft.Controls.Add(Me.TreeViewMaquina)
        Me.PanelLeft.Controls.Add(Me.CtrlDataBase)
        Me.PanelLeft.Dock = CType(resources.GetObject("PanelLeft.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelLeft.Enabled = CType(resources.GetObject("PanelLeft.Enabled"), Boolean)
        Me.PanelLeft.Font = CType(resources.GetObject("PanelLeft.Font"), System.Drawing.Font)
        Me.PanelLeft.ImeMode = CType(resources.GetObject("PanelLeft.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelLeft.Location = CType(resources.GetObject("PanelLeft.Location"), System.Drawing.Point)
        Me.PanelLeft.Name = "PanelLeft"
        Me.PanelLeft.RightToLeft = CType(resources.GetObject("PanelLeft.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelLeft.Size = CType(resources.GetObject("PanelLeft.Size"), System.Drawing.Size)
        Me.PanelLeft.TabIndex = CType(resources.GetObject("PanelLeft.TabIndex"), Integer)
        Me.PanelLeft.Text = resources.GetString("PanelLeft.Text")
        Me.PanelLeft.Visible = CType(resources.GetObject("PanelLeft.Visible"), Boolean)
        '
        'Prv1
        '
        Me.Prv1.AccessibleDescription = resources.GetString("Prv1.AccessibleDescription")
        Me.Prv1.AccessibleName = resources.GetString("Prv1.AccessibleName")
        Me.Prv1.Anchor = CType(resources.GetObject("Prv1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Prv1.AutoScroll = CType(resources.GetObject("Prv1.AutoScroll"), Boolean)
        Me.Prv1.AutoScrollMargin = CType(resources.GetObject("Prv1.AutoScrollMargin"), System.Drawing.Size)
        Me.Prv1.AutoScrollMinSize = CType(resources.GetObject("Prv1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Prv1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Prv1.BackgroundImage = CType(resources.GetObject("Prv1.BackgroundImage"), System.Drawing.Image)
        Me.Prv1.Dock = CType(resources.GetObject("Prv1.Dock"), System.Windows.Forms.DockStyle)
        Me.Prv1.Enabled = CType(resources.GetObject("Prv1.Enabled"), Boolean)
        Me.Prv1.Font = CType(resources.GetObject("Prv1.Font"), System.Drawing.Font)
        Me.Prv1.ImeMode = CType(resources.GetObject("Prv1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Prv1.Location = CType(resources.GetObject("Prv1.Location"), System.Drawing.Point)
        Me.Prv1.Name = "Prv1"
        Me.Prv1.PreviewMaquinaVisible = False
        Me.Prv1.PreviewPuntoVisible = False
        Me.Prv1.RightToLeft = CType(resources.GetObject("Prv1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Prv1.Size = CType(resources.GetObject("Prv1.Size"), System.Drawing.Size)
        Me.Prv1.TabIndex = CType(resources.GetObject("Prv1.TabIndex"), Integer)
        Me.Prv1.Visible = CType(resources.GetObject("Prv1.Visible"), Boolean)
        '
        'FormExploradorDeMaquinas
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Prv1)
        Me.Controls.Add(Me.SplitterVerical)
        Me.Controls.Add(Me.PanelLeft)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.StatusBar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MainMenu
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormExploradorDeMaquinas"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelLeft.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
