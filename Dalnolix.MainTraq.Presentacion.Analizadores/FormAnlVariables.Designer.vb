Partial Class FormAnlVariables
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Me.CarpetaEvents = Nothing
        Me.MaquinaEvents = Nothing
        Me.PuntoEvents = Nothing
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents MI_CM_GenerarJPG As System.Windows.Forms.MenuItem
    Private WithEvents MI_Imprimir As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Imprimir As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Sep2 As System.Windows.Forms.ToolBarButton
    Private WithEvents TreeViewVariable As Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable
    Private WithEvents MI_ClipBoard As System.Windows.Forms.MenuItem
    Private WithEvents MI_CM_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Salir As System.Windows.Forms.MenuItem
    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents TB_EscalaT As System.Windows.Forms.ToolBarButton
    Private WithEvents CM_EscalaT As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Año As System.Windows.Forms.MenuItem
    Private WithEvents MI_MostrarAyuda As System.Windows.Forms.MenuItem
    Private WithEvents MI_DesdeHasta As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Sep1 As System.Windows.Forms.ToolBarButton
    Private WithEvents Variables As Dalnolix.Visualizadores.Variables
    Private WithEvents ToolBar As System.Windows.Forms.ToolBar
    Private WithEvents MI_CM_EscalaTmp As System.Windows.Forms.MenuItem
    Private WithEvents MI_Todo As System.Windows.Forms.MenuItem
    Private WithEvents MM_Menu As System.Windows.Forms.MainMenu
    Private WithEvents MI_SepVer1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Fechas As System.Windows.Forms.MenuItem
    Private WithEvents MI_CM_EscalaAmp As System.Windows.Forms.MenuItem
    Private WithEvents MI_Arbol As System.Windows.Forms.MenuItem
    Private WithEvents CM_Variables As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Ayuda As System.Windows.Forms.MenuItem
    Private WithEvents MI_FechasTodo As System.Windows.Forms.MenuItem
    Private WithEvents MI_FechaAño As System.Windows.Forms.MenuItem
    Private WithEvents IL_Toolbar As System.Windows.Forms.ImageList
    Private WithEvents MI_FechaDesdeHasta As System.Windows.Forms.MenuItem
    Private WithEvents MI_Cursor As System.Windows.Forms.MenuItem
    Private WithEvents P_Toolbar As System.Windows.Forms.Panel
    Private WithEvents MI_SepArc1 As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Autoescalar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Adelante As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Atras As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_Archivo As System.Windows.Forms.MenuItem
    Friend WithEvents Separador As System.Windows.Forms.Splitter
    Private WithEvents TBB_Cursor As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_Ver As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Sep3 As System.Windows.Forms.ToolBarButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormAnlVariables))
        Me.ToolBar = New System.Windows.Forms.ToolBar
        Me.TBB_Atras = New System.Windows.Forms.ToolBarButton
        Me.TBB_Adelante = New System.Windows.Forms.ToolBarButton
        Me.TB_EscalaT = New System.Windows.Forms.ToolBarButton
        Me.CM_EscalaT = New System.Windows.Forms.ContextMenu
        Me.MI_Año = New System.Windows.Forms.MenuItem
        Me.MI_Todo = New System.Windows.Forms.MenuItem
        Me.MI_DesdeHasta = New System.Windows.Forms.MenuItem
        Me.TBB_Sep1 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Autoescalar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Sep2 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Cursor = New System.Windows.Forms.ToolBarButton
        Me.TBB_Sep3 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Imprimir = New System.Windows.Forms.ToolBarButton
        Me.IL_Toolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeViewVariable = New Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.Separador = New System.Windows.Forms.Splitter
        Me.Variables = New Dalnolix.Visualizadores.Variables
        Me.CM_Variables = New System.Windows.Forms.ContextMenu
        Me.MI_CM_Copiar = New System.Windows.Forms.MenuItem
        Me.MI_CM_GenerarJPG = New System.Windows.Forms.MenuItem
        Me.MI_CM_EscalaAmp = New System.Windows.Forms.MenuItem
        Me.MI_CM_EscalaTmp = New System.Windows.Forms.MenuItem
        Me.MM_Menu = New System.Windows.Forms.MainMenu
        Me.MI_Archivo = New System.Windows.Forms.MenuItem
        Me.MI_ClipBoard = New System.Windows.Forms.MenuItem
        Me.MI_Imprimir = New System.Windows.Forms.MenuItem
        Me.MI_SepArc1 = New System.Windows.Forms.MenuItem
        Me.MI_Salir = New System.Windows.Forms.MenuItem
        Me.MI_Ver = New System.Windows.Forms.MenuItem
        Me.MI_Arbol = New System.Windows.Forms.MenuItem
        Me.MI_SepVer1 = New System.Windows.Forms.MenuItem
        Me.MI_Cursor = New System.Windows.Forms.MenuItem
        Me.MI_Fechas = New System.Windows.Forms.MenuItem
        Me.MI_FechasTodo = New System.Windows.Forms.MenuItem
        Me.MI_FechaAño = New System.Windows.Forms.MenuItem
        Me.MI_FechaDesdeHasta = New System.Windows.Forms.MenuItem
        Me.MI_Ayuda = New System.Windows.Forms.MenuItem
        Me.MI_MostrarAyuda = New System.Windows.Forms.MenuItem
        Me.P_Toolbar = New System.Windows.Forms.Panel
        Me.P_Fondo.SuspendLayout()
        Me.P_Toolbar.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.AccessibleDescription = resources.GetString("ToolBar.AccessibleDescription")
        Me.ToolBar.AccessibleName = resources.GetString("ToolBar.AccessibleName")
        Me.ToolBar.Anchor = CType(resources.GetObject("ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar.Appearance = CType(resources.GetObject("ToolBar.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar.AutoSize = CType(resources.GetObject("ToolBar.AutoSize"), Boolean)
        Me.ToolBar.BackgroundImage = CType(resources.GetObject("ToolBar.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Atras, Me.TBB_Adelante, Me.TB_EscalaT, Me.TBB_Sep1, Me.TBB_Autoescalar, Me.TBB_Sep2, Me.TBB_Cursor, Me.TBB_Sep3, Me.TBB_Imprimir})
        Me.ToolBar.ButtonSize = CType(resources.GetObject("ToolBar.ButtonSize"), System.Drawing.Size)
        Me.ToolBar.Cursor = System.Windows.Forms.Cursors.Arrow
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
        'TBB_Atras
        '
        Me.TBB_Atras.Enabled = CType(resources.GetObject("TBB_Atras.Enabled"), Boolean)
        Me.TBB_Atras.ImageIndex = CType(resources.GetObject("TBB_Atras.ImageIndex"), Integer)
        Me.TBB_Atras.Text = resources.GetString("TBB_Atras.Text")
        Me.TBB_Atras.ToolTipText = resources.GetString("TBB_Atras.ToolTipText")
        Me.TBB_Atras.Visible = CType(resources.GetObject("TBB_Atras.Visible"), Boolean)
        '
        'TBB_Adelante
        '
        Me.TBB_Adelante.Enabled = CType(resources.GetObject("TBB_Adelante.Enabled"), Boolean)
        Me.TBB_Adelante.ImageIndex = CType(resources.GetObject("TBB_Adelante.ImageIndex"), Integer)
        Me.TBB_Adelante.Text = resources.GetString("TBB_Adelante.Text")
        Me.TBB_Adelante.ToolTipText = resources.GetString("TBB_Adelante.ToolTipText")
        Me.TBB_Adelante.Visible = CType(resources.GetObject("TBB_Adelante.Visible"), Boolean)
        '
        'TB_EscalaT
        '
        Me.TB_EscalaT.DropDownMenu = Me.CM_EscalaT
        Me.TB_EscalaT.Enabled = CType(resources.GetObject("TB_EscalaT.Enabled"), Boolean)
        Me.TB_EscalaT.ImageIndex = CType(resources.GetObject("TB_EscalaT.ImageIndex"), Integer)
        Me.TB_EscalaT.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.TB_EscalaT.Text = resources.GetString("TB_EscalaT.Text")
        Me.TB_EscalaT.ToolTipText = resources.GetString("TB_EscalaT.ToolTipText")
        Me.TB_EscalaT.Visible = CType(resources.GetObject("TB_EscalaT.Visible"), Boolean)
        '
        'CM_EscalaT
        '
        Me.CM_EscalaT.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Año, Me.MI_Todo, Me.MI_DesdeHasta})
        Me.CM_EscalaT.RightToLeft = CType(resources.GetObject("CM_EscalaT.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Año
        '
        Me.MI_Año.Enabled = CType(resources.GetObject("MI_Año.Enabled"), Boolean)
        Me.MI_Año.Index = 0
        Me.MI_Año.Shortcut = CType(resources.GetObject("MI_Año.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Año.ShowShortcut = CType(resources.GetObject("MI_Año.ShowShortcut"), Boolean)
        Me.MI_Año.Text = resources.GetString("MI_Año.Text")
        Me.MI_Año.Visible = CType(resources.GetObject("MI_Año.Visible"), Boolean)
        '
        'MI_Todo
        '
        Me.MI_Todo.Enabled = CType(resources.GetObject("MI_Todo.Enabled"), Boolean)
        Me.MI_Todo.Index = 1
        Me.MI_Todo.Shortcut = CType(resources.GetObject("MI_Todo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Todo.ShowShortcut = CType(resources.GetObject("MI_Todo.ShowShortcut"), Boolean)
        Me.MI_Todo.Text = resources.GetString("MI_Todo.Text")
        Me.MI_Todo.Visible = CType(resources.GetObject("MI_Todo.Visible"), Boolean)
        '
        'MI_DesdeHasta
        '
        Me.MI_DesdeHasta.Enabled = CType(resources.GetObject("MI_DesdeHasta.Enabled"), Boolean)
        Me.MI_DesdeHasta.Index = 2
        Me.MI_DesdeHasta.Shortcut = CType(resources.GetObject("MI_DesdeHasta.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DesdeHasta.ShowShortcut = CType(resources.GetObject("MI_DesdeHasta.ShowShortcut"), Boolean)
        Me.MI_DesdeHasta.Text = resources.GetString("MI_DesdeHasta.Text")
        Me.MI_DesdeHasta.Visible = CType(resources.GetObject("MI_DesdeHasta.Visible"), Boolean)
        '
        'TBB_Sep1
        '
        Me.TBB_Sep1.Enabled = CType(resources.GetObject("TBB_Sep1.Enabled"), Boolean)
        Me.TBB_Sep1.ImageIndex = CType(resources.GetObject("TBB_Sep1.ImageIndex"), Integer)
        Me.TBB_Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep1.Text = resources.GetString("TBB_Sep1.Text")
        Me.TBB_Sep1.ToolTipText = resources.GetString("TBB_Sep1.ToolTipText")
        Me.TBB_Sep1.Visible = CType(resources.GetObject("TBB_Sep1.Visible"), Boolean)
        '
        'TBB_Autoescalar
        '
        Me.TBB_Autoescalar.Enabled = CType(resources.GetObject("TBB_Autoescalar.Enabled"), Boolean)
        Me.TBB_Autoescalar.ImageIndex = CType(resources.GetObject("TBB_Autoescalar.ImageIndex"), Integer)
        Me.TBB_Autoescalar.Text = resources.GetString("TBB_Autoescalar.Text")
        Me.TBB_Autoescalar.ToolTipText = resources.GetString("TBB_Autoescalar.ToolTipText")
        Me.TBB_Autoescalar.Visible = CType(resources.GetObject("TBB_Autoescalar.Visible"), Boolean)
        '
        'TBB_Sep2
        '
        Me.TBB_Sep2.Enabled = CType(resources.GetObject("TBB_Sep2.Enabled"), Boolean)
        Me.TBB_Sep2.ImageIndex = CType(resources.GetObject("TBB_Sep2.ImageIndex"), Integer)
        Me.TBB_Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep2.Text = resources.GetString("TBB_Sep2.Text")
        Me.TBB_Sep2.ToolTipText = resources.GetString("TBB_Sep2.ToolTipText")
        Me.TBB_Sep2.Visible = CType(resources.GetObject("TBB_Sep2.Visible"), Boolean)
        '
        'TBB_Cursor
        '
        Me.TBB_Cursor.Enabled = CType(resources.GetObject("TBB_Cursor.Enabled"), Boolean)
        Me.TBB_Cursor.ImageIndex = CType(resources.GetObject("TBB_Cursor.ImageIndex"), Integer)
        Me.TBB_Cursor.Text = resources.GetString("TBB_Cursor.Text")
        Me.TBB_Cursor.ToolTipText = resources.GetString("TBB_Cursor.ToolTipText")
        Me.TBB_Cursor.Visible = CType(resources.GetObject("TBB_Cursor.Visible"), Boolean)
        '
        'TBB_Sep3
        '
        Me.TBB_Sep3.Enabled = CType(resources.GetObject("TBB_Sep3.Enabled"), Boolean)
        Me.TBB_Sep3.ImageIndex = CType(resources.GetObject("TBB_Sep3.ImageIndex"), Integer)
        Me.TBB_Sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep3.Text = resources.GetString("TBB_Sep3.Text")
        Me.TBB_Sep3.ToolTipText = resources.GetString("TBB_Sep3.ToolTipText")
        Me.TBB_Sep3.Visible = CType(resources.GetObject("TBB_Sep3.Visible"), Boolean)
        '
        'TBB_Imprimir
        '
        Me.TBB_Imprimir.Enabled = CType(resources.GetObject("TBB_Imprimir.Enabled"), Boolean)
        Me.TBB_Imprimir.ImageIndex = CType(resources.GetObject("TBB_Imprimir.ImageIndex"), Integer)
        Me.TBB_Imprimir.Text = resources.GetString("TBB_Imprimir.Text")
        Me.TBB_Imprimir.ToolTipText = resources.GetString("TBB_Imprimir.ToolTipText")
        Me.TBB_Imprimir.Visible = CType(resources.GetObject("TBB_Imprimir.Visible"), Boolean)
        '
        'IL_Toolbar
        '
        Me.IL_Toolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Toolbar.ImageSize = CType(resources.GetObject("IL_Toolbar.ImageSize"), System.Drawing.Size)
        Me.IL_Toolbar.ImageStream = CType(resources.GetObject("IL_Toolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Toolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'TreeViewVariable
        '
        Me.TreeViewVariable.AccessibleDescription = resources.GetString("TreeViewVariable.AccessibleDescription")
        Me.TreeViewVariable.AccessibleName = resources.GetString("TreeViewVariable.AccessibleName")
        Me.TreeViewVariable.Anchor = CType(resources.GetObject("TreeViewVariable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TreeViewVariable.AutoScroll = CType(resources.GetObject("TreeViewVariable.AutoScroll"), Boolean)
        Me.TreeViewVariable.AutoScrollMargin = CType(resources.GetObject("TreeViewVariable.AutoScrollMargin"), System.Drawing.Size)
        Me.TreeViewVariable.AutoScrollMinSize = CType(resources.GetObject("TreeViewVariable.AutoScrollMinSize"), System.Drawing.Size)
        Me.TreeViewVariable.BackgroundImage = CType(resources.GetObject("TreeViewVariable.BackgroundImage"), System.Drawing.Image)
        Me.TreeViewVariable.CruzVisible = True
        Me.TreeViewVariable.Dock = CType(resources.GetObject("TreeViewVariable.Dock"), System.Windows.Forms.DockStyle)
        Me.TreeViewVariable.Enabled = CType(resources.GetObject("TreeViewVariable.Enabled"), Boolean)
        Me.TreeViewVariable.Font = CType(resources.GetObject("TreeViewVariable.Font"), System.Drawing.Font)
        Me.TreeViewVariable.HeaderText = resources.GetString("TreeViewVariable.HeaderText")
        Me.TreeViewVariable.HeaderVisible = True
        Me.TreeViewVariable.ImeMode = CType(resources.GetObject("TreeViewVariable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TreeViewVariable.Location = CType(resources.GetObject("TreeViewVariable.Location"), System.Drawing.Point)
        Me.TreeViewVariable.Name = "TreeViewVariable"
        Me.TreeViewVariable.RightToLeft = CType(resources.GetObject("TreeViewVariable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TreeViewVariable.Size = CType(resources.GetObject("TreeViewVariable.Size"), System.Drawing.Size)
        Me.TreeViewVariable.TabIndex = CType(resources.GetObject("TreeViewVariable.TabIndex"), Integer)
        Me.TreeViewVariable.Visible = CType(resources.GetObject("TreeViewVariable.Visible"), Boolean)
        '
        'P_Fondo
        '
        Me.P_Fondo.AccessibleDescription = resources.GetString("P_Fondo.AccessibleDescription")
        Me.P_Fondo.AccessibleName = resources.GetString("P_Fondo.AccessibleName")
        Me.P_Fondo.Anchor = CType(resources.GetObject("P_Fondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Fondo.AutoScroll = CType(resources.GetObject("P_Fondo.AutoScroll"), Boolean)
        Me.P_Fondo.AutoScrollMargin = CType(resources.GetObject("P_Fondo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Fondo.AutoScrollMinSize = CType(resources.GetObject("P_Fondo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Fondo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Fondo.BackgroundImage = CType(resources.GetObject("P_Fondo.BackgroundImage"), System.Drawing.Image)
        Me.P_Fondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fondo.Controls.Add(Me.Separador)
        Me.P_Fondo.Controls.Add(Me.Variables)
        Me.P_Fondo.Controls.Add(Me.TreeViewVariable)
        Me.P_Fondo.Dock = CType(resources.GetObject("P_Fondo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Fondo.Enabled = CType(resources.GetObject("P_Fondo.Enabled"), Boolean)
        Me.P_Fondo.Font = CType(resources.GetObject("P_Fondo.Font"), System.Drawing.Font)
        Me.P_Fondo.ImeMode = CType(resources.GetObject("P_Fondo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Fondo.Location = CType(resources.GetObject("P_Fondo.Location"), System.Drawing.Point)
        Me.P_Fondo.Name = "P_Fondo"
        Me.P_Fondo.RightToLeft = CType(resources.GetObject("P_Fondo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Fondo.Size = CType(resources.GetObject("P_Fondo.Size"), System.Drawing.Size)
        Me.P_Fondo.TabIndex = CType(resources.GetObject("P_Fondo.TabIndex"), Integer)
        Me.P_Fondo.Text = resources.GetString("P_Fondo.Text")
        Me.P_Fondo.Visible = CType(resources.GetObject("P_Fondo.Visible"), Boolean)
        '
        'Separador
        '
        Me.Separador.AccessibleDescription = resources.GetString("Separador.AccessibleDescription")
        Me.Separador.AccessibleName = resources.GetString("Separador.AccessibleName")
        Me.Separador.Anchor = CType(resources.GetObject("Separador.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Separador.BackColor = System.Drawing.Color.LightSlateGray
        Me.Separador.BackgroundImage = CType(resources.GetObject("Separador.BackgroundImage"), System.Drawing.Image)
        Me.Separador.Dock = CType(resources.GetObject("Separador.Dock"), System.Windows.Forms.DockStyle)
        Me.Separador.Enabled = CType(resources.GetObject("Separador.Enabled"), Boolean)
        Me.Separador.Font = CType(resources.GetObject("Separador.Font"), System.Drawing.Font)
        Me.Separador.ImeMode = CType(resources.GetObject("Separador.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Separador.Location = CType(resources.GetObject("Separador.Location"), System.Drawing.Point)
        Me.Separador.MinExtra = CType(resources.GetObject("Separador.MinExtra"), Integer)
        Me.Separador.MinSize = CType(resources.GetObject("Separador.MinSize"), Integer)
        Me.Separador.Name = "Separador"
        Me.Separador.RightToLeft = CType(resources.GetObject("Separador.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Separador.Size = CType(resources.GetObject("Separador.Size"), System.Drawing.Size)
        Me.Separador.TabIndex = CType(resources.GetObject("Separador.TabIndex"), Integer)
        Me.Separador.TabStop = False
        Me.Separador.Visible = CType(resources.GetObject("Separador.Visible"), Boolean)
        '
        'Variables
        '
        Me.Variables.AccessibleDescription = resources.GetString("Variables.AccessibleDescription")
        Me.Variables.AccessibleName = resources.GetString("Variables.AccessibleName")
        Me.Variables.ActualizarPorRegiones = True
        Me.Variables.Anchor = CType(resources.GetObject("Variables.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Variables.AutoScroll = CType(resources.GetObject("Variables.AutoScroll"), Boolean)
        Me.Variables.AutoScrollMargin = CType(resources.GetObject("Variables.AutoScrollMargin"), System.Drawing.Size)
        Me.Variables.AutoScrollMinSize = CType(resources.GetObject("Variables.AutoScrollMinSize"), System.Drawing.Size)
        Me.Variables.BackgroundImage = CType(resources.GetObject("Variables.BackgroundImage"), System.Drawing.Image)
        Me.Variables.ContextMenu = Me.CM_Variables
        Me.Variables.CursorVisible = False
        Me.Variables.Dock = CType(resources.GetObject("Variables.Dock"), System.Windows.Forms.DockStyle)
        Me.Variables.Enabled = CType(resources.GetObject("Variables.Enabled"), Boolean)
        Me.Variables.FechaCursor = New Date(2010, 2, 24, 0, 0, 0, 0)
        Me.Variables.Font = CType(resources.GetObject("Variables.Font"), System.Drawing.Font)
        Me.Variables.ImeMode = CType(resources.GetObject("Variables.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Variables.LeyendaVariable = resources.GetString("Variables.LeyendaVariable")
        Me.Variables.Location = CType(resources.GetObject("Variables.Location"), System.Drawing.Point)
        Me.Variables.Name = "Variables"
        Me.Variables.RightToLeft = CType(resources.GetObject("Variables.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Variables.Size = CType(resources.GetObject("Variables.Size"), System.Drawing.Size)
        Me.Variables.TabIndex = CType(resources.GetObject("Variables.TabIndex"), Integer)
        Me.Variables.Visible = CType(resources.GetObject("Variables.Visible"), Boolean)
        '
        'CM_Variables
        '
        Me.CM_Variables.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CM_Copiar, Me.MI_CM_GenerarJPG, Me.MI_CM_EscalaAmp, Me.MI_CM_EscalaTmp})
        Me.CM_Variables.RightToLeft = CType(resources.GetObject("CM_Variables.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_CM_Copiar
        '
        Me.MI_CM_Copiar.Enabled = CType(resources.GetObject("MI_CM_Copiar.Enabled"), Boolean)
        Me.MI_CM_Copiar.Index = 0
        Me.MI_CM_Copiar.Shortcut = CType(resources.GetObject("MI_CM_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_Copiar.ShowShortcut = CType(resources.GetObject("MI_CM_Copiar.ShowShortcut"), Boolean)
        Me.MI_CM_Copiar.Text = resources.GetString("MI_CM_Copiar.Text")
        Me.MI_CM_Copiar.Visible = CType(resources.GetObject("MI_CM_Copiar.Visible"), Boolean)
        '
        'MI_CM_GenerarJPG
        '
        Me.MI_CM_GenerarJPG.Enabled = CType(resources.GetObject("MI_CM_GenerarJPG.Enabled"), Boolean)
        Me.MI_CM_GenerarJPG.Index = 1
        Me.MI_CM_GenerarJPG.Shortcut = CType(resources.GetObject("MI_CM_GenerarJPG.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_GenerarJPG.ShowShortcut = CType(resources.GetObject("MI_CM_GenerarJPG.ShowShortcut"), Boolean)
        Me.MI_CM_GenerarJPG.Text = resources.GetString("MI_CM_GenerarJPG.Text")
        Me.MI_CM_GenerarJPG.Visible = CType(resources.GetObject("MI_CM_GenerarJPG.Visible"), Boolean)
        '
        'MI_CM_EscalaAmp
        '
        Me.MI_CM_EscalaAmp.Enabled = CType(resources.GetObject("MI_CM_EscalaAmp.Enabled"), Boolean)
        Me.MI_CM_EscalaAmp.Index = 2
        Me.MI_CM_EscalaAmp.Shortcut = CType(resources.GetObject("MI_CM_EscalaAmp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_EscalaAmp.ShowShortcut = CType(resources.GetObject("MI_CM_EscalaAmp.ShowShortcut"), Boolean)
        Me.MI_CM_EscalaAmp.Text = resources.GetString("MI_CM_EscalaAmp.Text")
        Me.MI_CM_EscalaAmp.Visible = CType(resources.GetObject("MI_CM_EscalaAmp.Visible"), Boolean)
        '
        'MI_CM_EscalaTmp
        '
        Me.MI_CM_EscalaTmp.Enabled = CType(resources.GetObject("MI_CM_EscalaTmp.Enabled"), Boolean)
        Me.MI_CM_EscalaTmp.Index = 3
        Me.MI_CM_EscalaTmp.Shortcut = CType(resources.GetObject("MI_CM_EscalaTmp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_EscalaTmp.ShowShortcut = CType(resources.GetObject("MI_CM_EscalaTmp.ShowShortcut"), Boolean)
        Me.MI_CM_EscalaTmp.Text = resources.GetString("MI_CM_EscalaTmp.Text")
        Me.MI_CM_EscalaTmp.Visible = CType(resources.GetObject("MI_CM_EscalaTmp.Visible"), Boolean)
        '
        'MM_Menu
        '
        Me.MM_Menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Archivo, Me.MI_Ver, Me.MI_Fechas, Me.MI_Ayuda})
        Me.MM_Menu.RightToLeft = CType(resources.GetObject("MM_Menu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Archivo
        '
        Me.MI_Archivo.Enabled = CType(resources.GetObject("MI_Archivo.Enabled"), Boolean)
        Me.MI_Archivo.Index = 0
        Me.MI_Archivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_ClipBoard, Me.MI_Imprimir, Me.MI_SepArc1, Me.MI_Salir})
        Me.MI_Archivo.Shortcut = CType(resources.GetObject("MI_Archivo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Archivo.ShowShortcut = CType(resources.GetObject("MI_Archivo.ShowShortcut"), Boolean)
        Me.MI_Archivo.Text = resources.GetString("MI_Archivo.Text")
        Me.MI_Archivo.Visible = CType(resources.GetObject("MI_Archivo.Visible"), Boolean)
        '
        'MI_ClipBoard
        '
        Me.MI_ClipBoard.Enabled = CType(resources.GetObject("MI_ClipBoard.Enabled"), Boolean)
        Me.MI_ClipBoard.Index = 0
        Me.MI_ClipBoard.Shortcut = CType(resources.GetObject("MI_ClipBoard.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ClipBoard.ShowShortcut = CType(resources.GetObject("MI_ClipBoard.ShowShortcut"), Boolean)
        Me.MI_ClipBoard.Text = resources.GetString("MI_ClipBoard.Text")
        Me.MI_ClipBoard.Visible = CType(resources.GetObject("MI_ClipBoard.Visible"), Boolean)
        '
        'MI_Imprimir
        '
        Me.MI_Imprimir.Enabled = CType(resources.GetObject("MI_Imprimir.Enabled"), Boolean)
        Me.MI_Imprimir.Index = 1
        Me.MI_Imprimir.Shortcut = CType(resources.GetObject("MI_Imprimir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Imprimir.ShowShortcut = CType(resources.GetObject("MI_Imprimir.ShowShortcut"), Boolean)
        Me.MI_Imprimir.Text = resources.GetString("MI_Imprimir.Text")
        Me.MI_Imprimir.Visible = CType(resources.GetObject("MI_Imprimir.Visible"), Boolean)
        '
        'MI_SepArc1
        '
        Me.MI_SepArc1.Enabled = CType(resources.GetObject("MI_SepArc1.Enabled"), Boolean)
        Me.MI_SepArc1.Index = 2
        Me.MI_SepArc1.Shortcut = CType(resources.GetObject("MI_SepArc1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_SepArc1.ShowShortcut = CType(resources.GetObject("MI_SepArc1.ShowShortcut"), Boolean)
        Me.MI_SepArc1.Text = resources.GetString("MI_SepArc1.Text")
        Me.MI_SepArc1.Visible = CType(resources.GetObject("MI_SepArc1.Visible"), Boolean)
        '
        'MI_Salir
        '
        Me.MI_Salir.Enabled = CType(resources.GetObject("MI_Salir.Enabled"), Boolean)
        Me.MI_Salir.Index = 3
        Me.MI_Salir.Shortcut = CType(resources.GetObject("MI_Salir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Salir.ShowShortcut = CType(resources.GetObject("MI_Salir.ShowShortcut"), Boolean)
        Me.MI_Salir.Text = resources.GetString("MI_Salir.Text")
        Me.MI_Salir.Visible = CType(resources.GetObject("MI_Salir.Visible"), Boolean)
        '
        'MI_Ver
        '
        Me.MI_Ver.Enabled = CType(resources.GetObject("MI_Ver.Enabled"), Boolean)
        Me.MI_Ver.Index = 1
        Me.MI_Ver.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Arbol, Me.MI_SepVer1, Me.MI_Cursor})
        Me.MI_Ver.Shortcut = CType(resources.GetObject("MI_Ver.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ver.ShowShortcut = CType(resources.GetObject("MI_Ver.ShowShortcut"), Boolean)
        Me.MI_Ver.Text = resources.GetString("MI_Ver.Text")
        Me.MI_Ver.Visible = CType(resources.GetObject("MI_Ver.Visible"), Boolean)
        '
        'MI_Arbol
        '
        Me.MI_Arbol.Enabled = CType(resources.GetObject("MI_Arbol.Enabled"), Boolean)
        Me.MI_Arbol.Index = 0
        Me.MI_Arbol.Shortcut = CType(resources.GetObject("MI_Arbol.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Arbol.ShowShortcut = CType(resources.GetObject("MI_Arbol.ShowShortcut"), Boolean)
        Me.MI_Arbol.Text = resources.GetString("MI_Arbol.Text")
        Me.MI_Arbol.Visible = CType(resources.GetObject("MI_Arbol.Visible"), Boolean)
        '
        'MI_SepVer1
        '
        Me.MI_SepVer1.Enabled = CType(resources.GetObject("MI_SepVer1.Enabled"), Boolean)
        Me.MI_SepVer1.Index = 1
        Me.MI_SepVer1.Shortcut = CType(resources.GetObject("MI_SepVer1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_SepVer1.ShowShortcut = CType(resources.GetObject("MI_SepVer1.ShowShortcut"), Boolean)
        Me.MI_SepVer1.Text = resources.GetString("MI_SepVer1.Text")
        Me.MI_SepVer1.Visible = CType(resources.GetObject("MI_SepVer1.Visible"), Boolean)
        '
        'MI_Cursor
        '
        Me.MI_Cursor.Enabled = CType(resources.GetObject("MI_Cursor.Enabled"), Boolean)
        Me.MI_Cursor.Index = 2
        Me.MI_Cursor.Shortcut = CType(resources.GetObject("MI_Cursor.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Cursor.ShowShortcut = CType(resources.GetObject("MI_Cursor.ShowShortcut"), Boolean)
        Me.MI_Cursor.Text = resources.GetString("MI_Cursor.Text")
        Me.MI_Cursor.Visible = CType(resources.GetObject("MI_Cursor.Visible"), Boolean)
        '
        'MI_Fechas
        '
        Me.MI_Fechas.Enabled = CType(resources.GetObject("MI_Fechas.Enabled"), Boolean)
        Me.MI_Fechas.Index = 2
        Me.MI_Fechas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_FechasTodo, Me.MI_FechaAño, Me.MI_FechaDesdeHasta})
        Me.MI_Fechas.Shortcut = CType(resources.GetObject("MI_Fechas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Fechas.ShowShortcut = CType(resources.GetObject("MI_Fechas.ShowShortcut"), Boolean)
        Me.MI_Fechas.Text = resources.GetString("MI_Fechas.Text")
        Me.MI_Fechas.Visible = CType(resources.GetObject("MI_Fechas.Visible"), Boolean)
        '
        'MI_FechasTodo
        '
        Me.MI_FechasTodo.Enabled = CType(resources.GetObject("MI_FechasTodo.Enabled"), Boolean)
        Me.MI_FechasTodo.Index = 0
        Me.MI_FechasTodo.Shortcut = CType(resources.GetObject("MI_FechasTodo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_FechasTodo.ShowShortcut = CType(resources.GetObject("MI_FechasTodo.ShowShortcut"), Boolean)
        Me.MI_FechasTodo.Text = resources.GetString("MI_FechasTodo.Text")
        Me.MI_FechasTodo.Visible = CType(resources.GetObject("MI_FechasTodo.Visible"), Boolean)
        '
        'MI_FechaAño
        '
        Me.MI_FechaAño.Enabled = CType(resources.GetObject("MI_FechaAño.Enabled"), Boolean)
        Me.MI_FechaAño.Index = 1
        Me.MI_FechaAño.Shortcut = CType(resources.GetObject("MI_FechaAño.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_FechaAño.ShowShortcut = CType(resources.GetObject("MI_FechaAño.ShowShortcut"), Boolean)
        Me.MI_FechaAño.Text = resources.GetString("MI_FechaAño.Text")
        Me.MI_FechaAño.Visible = CType(resources.GetObject("MI_FechaAño.Visible"), Boolean)
        '
        'MI_FechaDesdeHasta
        '
        Me.MI_FechaDesdeHasta.Enabled = CType(resources.GetObject("MI_FechaDesdeHasta.Enabled"), Boolean)
        Me.MI_FechaDesdeHasta.Index = 2
        Me.MI_FechaDesdeHasta.Shortcut = CType(resources.GetObject("MI_FechaDesdeHasta.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_FechaDesdeHasta.ShowShortcut = CType(resources.GetObject("MI_FechaDesdeHasta.ShowShortcut"), Boolean)
        Me.MI_FechaDesdeHasta.Text = resources.GetString("MI_FechaDesdeHasta.Text")
        Me.MI_FechaDesdeHasta.Visible = CType(resources.GetObject("MI_FechaDesdeHasta.Visible"), Boolean)
        '
        'MI_Ayuda
        '
        Me.MI_Ayuda.Enabled = CType(resources.GetObject("MI_Ayuda.Enabled"), Boolean)
        Me.MI_Ayuda.Index = 3
        Me.MI_Ayuda.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_MostrarAyuda})
        Me.MI_Ayuda.Shortcut = CType(resources.GetObject("MI_Ayuda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ayuda.ShowShortcut = CType(resources.GetObject("MI_Ayuda.ShowShortcut"), Boolean)
        Me.MI_Ayuda.Text = resources.GetString("MI_Ayuda.Text")
        Me.MI_Ayuda.Visible = CType(resources.GetObject("MI_Ayuda.Visible"), Boolean)
        '
        'MI_MostrarAyuda
        '
        Me.MI_MostrarAyuda.Enabled = CType(resources.GetObject("MI_MostrarAyuda.Enabled"), Boolean)
        Me.MI_MostrarAyuda.Index = 0
        Me.MI_MostrarAyuda.Shortcut = CType(resources.GetObject("MI_MostrarAyuda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MostrarAyuda.ShowShortcut = CType(resources.GetObject("MI_MostrarAyuda.ShowShortcut"), Boolean)
        Me.MI_MostrarAyuda.Text = resources.GetString("MI_MostrarAyuda.Text")
        Me.MI_MostrarAyuda.Visible = CType(resources.GetObject("MI_MostrarAyuda.Visible"), Boolean)
        '
        'P_Toolbar
        '
        Me.P_Toolbar.AccessibleDescription = resources.GetString("P_Toolbar.AccessibleDescription")
        Me.P_Toolbar.AccessibleName = resources.GetString("P_Toolbar.AccessibleName")
        Me.P_Toolbar.Anchor = CType(resources.GetObject("P_Toolbar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Toolbar.AutoScroll = CType(resources.GetObject("P_Toolbar.AutoScroll"), Boolean)
        Me.P_Toolbar.AutoScrollMargin = CType(resources.GetObject("P_Toolbar.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Toolbar.AutoScrollMinSize = CType(resources.GetObject("P_Toolbar.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Toolbar.BackgroundImage = CType(resources.GetObject("P_Toolbar.BackgroundImage"), System.Drawing.Image)
        Me.P_Toolbar.Controls.Add(Me.ToolBar)
        Me.P_Toolbar.Dock = CType(resources.GetObject("P_Toolbar.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Toolbar.Enabled = CType(resources.GetObject("P_Toolbar.Enabled"), Boolean)
        Me.P_Toolbar.Font = CType(resources.GetObject("P_Toolbar.Font"), System.Drawing.Font)
        Me.P_Toolbar.ImeMode = CType(resources.GetObject("P_Toolbar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Toolbar.Location = CType(resources.GetObject("P_Toolbar.Location"), System.Drawing.Point)
        Me.P_Toolbar.Name = "P_Toolbar"
        Me.P_Toolbar.RightToLeft = CType(resources.GetObject("P_Toolbar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Toolbar.Size = CType(resources.GetObject("P_Toolbar.Size"), System.Drawing.Size)
        Me.P_Toolbar.TabIndex = CType(resources.GetObject("P_Toolbar.TabIndex"), Integer)
        Me.P_Toolbar.Text = resources.GetString("P_Toolbar.Text")
        Me.P_Toolbar.Visible = CType(resources.GetObject("P_Toolbar.Visible"), Boolean)
        '
        'FormAnlVariables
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
        Me.Controls.Add(Me.P_Fondo)
        Me.Controls.Add(Me.P_Toolbar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MM_Menu
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormAnlVariables"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.P_Fondo.ResumeLayout(False)
        Me.P_Toolbar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
