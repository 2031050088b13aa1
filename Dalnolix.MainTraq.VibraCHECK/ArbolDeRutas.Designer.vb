Partial Public Class ArbolDeRutas
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ArbolDeRutas))
        Me.TreeView = New TreeViewStateImages
        Me.IL_Nodos = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_State = New System.Windows.Forms.ImageList(Me.components)
        Me.CM_Punto = New System.Windows.Forms.ContextMenu()
        Me.MI_PropiedadesMaquina = New System.Windows.Forms.MenuItem()
        Me.MI_PropiedadesPunto = New System.Windows.Forms.MenuItem()
        Me.CM_Carpeta = New System.Windows.Forms.ContextMenu()
        Me.MI_NuevaRuta = New System.Windows.Forms.MenuItem()
        Me.CM_Ruta = New System.Windows.Forms.ContextMenu()
        Me.MIRuta_ConfigurarPuntos = New System.Windows.Forms.MenuItem()
        Me.MIRuta_Separador = New System.Windows.Forms.MenuItem()
        Me.MIRuta_CambiarNombre = New System.Windows.Forms.MenuItem()
        Me.MIRuta_Eliminar = New System.Windows.Forms.MenuItem()
        Me.MIRuta_Propiedades = New System.Windows.Forms.MenuItem()
        Me.CM_Analisis = New System.Windows.Forms.ContextMenu()
        Me.MI_PropiedadesAnalisis = New System.Windows.Forms.MenuItem()
        Me.P_Header = New System.Windows.Forms.Panel()
        Me.PB_Cruz = New System.Windows.Forms.PictureBox()
        Me.PB_CruzPushed = New System.Windows.Forms.PictureBox()
        Me.L_Header = New System.Windows.Forms.Label()
        Me.CB_Filtro = New System.Windows.Forms.ComboBox()
        Me.L_Filtrado = New System.Windows.Forms.Label()
        Me.P_Cont = New System.Windows.Forms.Panel()
        Me.P_Header.SuspendLayout()
        Me.P_Cont.SuspendLayout()
        Me.SuspendLayout()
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
        'CM_Punto
        '
        Me.CM_Punto.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_PropiedadesMaquina, Me.MI_PropiedadesPunto})
        Me.CM_Punto.RightToLeft = CType(resources.GetObject("CM_Punto.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_PropiedadesMaquina
        '
        Me.MI_PropiedadesMaquina.Enabled = CType(resources.GetObject("MI_PropiedadesMaquina.Enabled"), Boolean)
        Me.MI_PropiedadesMaquina.Index = 0
        Me.MI_PropiedadesMaquina.Shortcut = CType(resources.GetObject("MI_PropiedadesMaquina.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_PropiedadesMaquina.ShowShortcut = CType(resources.GetObject("MI_PropiedadesMaquina.ShowShortcut"), Boolean)
        Me.MI_PropiedadesMaquina.Text = resources.GetString("MI_PropiedadesMaquina.Text")
        Me.MI_PropiedadesMaquina.Visible = CType(resources.GetObject("MI_PropiedadesMaquina.Visible"), Boolean)
        '
        'MI_PropiedadesPunto
        '
        Me.MI_PropiedadesPunto.Enabled = CType(resources.GetObject("MI_PropiedadesPunto.Enabled"), Boolean)
        Me.MI_PropiedadesPunto.Index = 1
        Me.MI_PropiedadesPunto.Shortcut = CType(resources.GetObject("MI_PropiedadesPunto.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_PropiedadesPunto.ShowShortcut = CType(resources.GetObject("MI_PropiedadesPunto.ShowShortcut"), Boolean)
        Me.MI_PropiedadesPunto.Text = resources.GetString("MI_PropiedadesPunto.Text")
        Me.MI_PropiedadesPunto.Visible = CType(resources.GetObject("MI_PropiedadesPunto.Visible"), Boolean)
        '
        'CM_Carpeta
        '
        Me.CM_Carpeta.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NuevaRuta})
        Me.CM_Carpeta.RightToLeft = CType(resources.GetObject("CM_Carpeta.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_NuevaRuta
        '
        Me.MI_NuevaRuta.Enabled = CType(resources.GetObject("MI_NuevaRuta.Enabled"), Boolean)
        Me.MI_NuevaRuta.Index = 0
        Me.MI_NuevaRuta.Shortcut = CType(resources.GetObject("MI_NuevaRuta.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuevaRuta.ShowShortcut = CType(resources.GetObject("MI_NuevaRuta.ShowShortcut"), Boolean)
        Me.MI_NuevaRuta.Text = resources.GetString("MI_NuevaRuta.Text")
        Me.MI_NuevaRuta.Visible = CType(resources.GetObject("MI_NuevaRuta.Visible"), Boolean)
        '
        'CM_Ruta
        '
        Me.CM_Ruta.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIRuta_ConfigurarPuntos, Me.MIRuta_Separador, Me.MIRuta_CambiarNombre, Me.MIRuta_Eliminar, Me.MIRuta_Propiedades})
        Me.CM_Ruta.RightToLeft = CType(resources.GetObject("CM_Ruta.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIRuta_ConfigurarPuntos
        '
        Me.MIRuta_ConfigurarPuntos.Enabled = CType(resources.GetObject("MIRuta_ConfigurarPuntos.Enabled"), Boolean)
        Me.MIRuta_ConfigurarPuntos.Index = 0
        Me.MIRuta_ConfigurarPuntos.Shortcut = CType(resources.GetObject("MIRuta_ConfigurarPuntos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_ConfigurarPuntos.ShowShortcut = CType(resources.GetObject("MIRuta_ConfigurarPuntos.ShowShortcut"), Boolean)
        Me.MIRuta_ConfigurarPuntos.Text = resources.GetString("MIRuta_ConfigurarPuntos.Text")
        Me.MIRuta_ConfigurarPuntos.Visible = CType(resources.GetObject("MIRuta_ConfigurarPuntos.Visible"), Boolean)
        '
        'MIRuta_Separador
        '
        Me.MIRuta_Separador.Enabled = CType(resources.GetObject("MIRuta_Separador.Enabled"), Boolean)
        Me.MIRuta_Separador.Index = 1
        Me.MIRuta_Separador.Shortcut = CType(resources.GetObject("MIRuta_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_Separador.ShowShortcut = CType(resources.GetObject("MIRuta_Separador.ShowShortcut"), Boolean)
        Me.MIRuta_Separador.Text = resources.GetString("MIRuta_Separador.Text")
        Me.MIRuta_Separador.Visible = CType(resources.GetObject("MIRuta_Separador.Visible"), Boolean)
        '
        'MIRuta_CambiarNombre
        '
        Me.MIRuta_CambiarNombre.Enabled = CType(resources.GetObject("MIRuta_CambiarNombre.Enabled"), Boolean)
        Me.MIRuta_CambiarNombre.Index = 2
        Me.MIRuta_CambiarNombre.Shortcut = CType(resources.GetObject("MIRuta_CambiarNombre.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_CambiarNombre.ShowShortcut = CType(resources.GetObject("MIRuta_CambiarNombre.ShowShortcut"), Boolean)
        Me.MIRuta_CambiarNombre.Text = resources.GetString("MIRuta_CambiarNombre.Text")
        Me.MIRuta_CambiarNombre.Visible = CType(resources.GetObject("MIRuta_CambiarNombre.Visible"), Boolean)
        '
        'MIRuta_Eliminar
        '
        Me.MIRuta_Eliminar.Enabled = CType(resources.GetObject("MIRuta_Eliminar.Enabled"), Boolean)
        Me.MIRuta_Eliminar.Index = 3
        Me.MIRuta_Eliminar.Shortcut = CType(resources.GetObject("MIRuta_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_Eliminar.ShowShortcut = CType(resources.GetObject("MIRuta_Eliminar.ShowShortcut"), Boolean)
        Me.MIRuta_Eliminar.Text = resources.GetString("MIRuta_Eliminar.Text")
        Me.MIRuta_Eliminar.Visible = CType(resources.GetObject("MIRuta_Eliminar.Visible"), Boolean)
        '
        'MIRuta_Propiedades
        '
        Me.MIRuta_Propiedades.Enabled = CType(resources.GetObject("MIRuta_Propiedades.Enabled"), Boolean)
        Me.MIRuta_Propiedades.Index = 4
        Me.MIRuta_Propiedades.Shortcut = CType(resources.GetObject("MIRuta_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_Propiedades.ShowShortcut = CType(resources.GetObject("MIRuta_Propiedades.ShowShortcut"), Boolean)
        Me.MIRuta_Propiedades.Text = resources.GetString("MIRuta_Propiedades.Text")
        Me.MIRuta_Propiedades.Visible = CType(resources.GetObject("MIRuta_Propiedades.Visible"), Boolean)
        '
        'CM_Analisis
        '
        Me.CM_Analisis.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_PropiedadesAnalisis})
        Me.CM_Analisis.RightToLeft = CType(resources.GetObject("CM_Analisis.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_PropiedadesAnalisis
        '
        Me.MI_PropiedadesAnalisis.Enabled = CType(resources.GetObject("MI_PropiedadesAnalisis.Enabled"), Boolean)
        Me.MI_PropiedadesAnalisis.Index = 0
        Me.MI_PropiedadesAnalisis.Shortcut = CType(resources.GetObject("MI_PropiedadesAnalisis.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_PropiedadesAnalisis.ShowShortcut = CType(resources.GetObject("MI_PropiedadesAnalisis.ShowShortcut"), Boolean)
        Me.MI_PropiedadesAnalisis.Text = resources.GetString("MI_PropiedadesAnalisis.Text")
        Me.MI_PropiedadesAnalisis.Visible = CType(resources.GetObject("MI_PropiedadesAnalisis.Visible"), Boolean)
        '
        'P_Header
        '
        Me.P_Header.AccessibleDescription = resources.GetString("P_Header.AccessibleDescription")
        Me.P_Header.AccessibleName = resources.GetString("P_Header.AccessibleName")
        Me.P_Header.Anchor = CType(resources.GetObject("P_Header.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Header.AutoScroll = CType(resources.GetObject("P_Header.AutoScroll"), Boolean)
        Me.P_Header.AutoScrollMargin = CType(resources.GetObject("P_Header.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Header.AutoScrollMinSize = CType(resources.GetObject("P_Header.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Header.BackColor = System.Drawing.Color.LightSteelBlue
        Me.P_Header.BackgroundImage = CType(resources.GetObject("P_Header.BackgroundImage"), System.Drawing.Image)
        Me.P_Header.Controls.Add(Me.PB_Cruz)
        Me.P_Header.Controls.Add(Me.PB_CruzPushed)
        Me.P_Header.Controls.Add(Me.L_Header)
        Me.P_Header.Dock = CType(resources.GetObject("P_Header.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Header.Enabled = CType(resources.GetObject("P_Header.Enabled"), Boolean)
        Me.P_Header.Font = CType(resources.GetObject("P_Header.Font"), System.Drawing.Font)
        Me.P_Header.ImeMode = CType(resources.GetObject("P_Header.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Header.Location = CType(resources.GetObject("P_Header.Location"), System.Drawing.Point)
        Me.P_Header.Name = "P_Header"
        Me.P_Header.RightToLeft = CType(resources.GetObject("P_Header.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Header.Size = CType(resources.GetObject("P_Header.Size"), System.Drawing.Size)
        Me.P_Header.TabIndex = CType(resources.GetObject("P_Header.TabIndex"), Integer)
        Me.P_Header.Text = resources.GetString("P_Header.Text")
        Me.P_Header.Visible = CType(resources.GetObject("P_Header.Visible"), Boolean)
        '
        'PB_Cruz
        '
        Me.PB_Cruz.AccessibleDescription = resources.GetString("PB_Cruz.AccessibleDescription")
        Me.PB_Cruz.AccessibleName = resources.GetString("PB_Cruz.AccessibleName")
        Me.PB_Cruz.Anchor = CType(resources.GetObject("PB_Cruz.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Cruz.BackgroundImage = CType(resources.GetObject("PB_Cruz.BackgroundImage"), System.Drawing.Image)
        Me.PB_Cruz.Dock = CType(resources.GetObject("PB_Cruz.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Cruz.Enabled = CType(resources.GetObject("PB_Cruz.Enabled"), Boolean)
        Me.PB_Cruz.Font = CType(resources.GetObject("PB_Cruz.Font"), System.Drawing.Font)
        Me.PB_Cruz.Image = CType(resources.GetObject("PB_Cruz.Image"), System.Drawing.Image)
        Me.PB_Cruz.ImeMode = CType(resources.GetObject("PB_Cruz.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Cruz.Location = CType(resources.GetObject("PB_Cruz.Location"), System.Drawing.Point)
        Me.PB_Cruz.Name = "PB_Cruz"
        Me.PB_Cruz.RightToLeft = CType(resources.GetObject("PB_Cruz.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Cruz.Size = CType(resources.GetObject("PB_Cruz.Size"), System.Drawing.Size)
        Me.PB_Cruz.SizeMode = CType(resources.GetObject("PB_Cruz.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Cruz.TabIndex = CType(resources.GetObject("PB_Cruz.TabIndex"), Integer)
        Me.PB_Cruz.TabStop = False
        Me.PB_Cruz.Text = resources.GetString("PB_Cruz.Text")
        Me.PB_Cruz.Visible = CType(resources.GetObject("PB_Cruz.Visible"), Boolean)
        '
        'PB_CruzPushed
        '
        Me.PB_CruzPushed.AccessibleDescription = resources.GetString("PB_CruzPushed.AccessibleDescription")
        Me.PB_CruzPushed.AccessibleName = resources.GetString("PB_CruzPushed.AccessibleName")
        Me.PB_CruzPushed.Anchor = CType(resources.GetObject("PB_CruzPushed.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_CruzPushed.BackgroundImage = CType(resources.GetObject("PB_CruzPushed.BackgroundImage"), System.Drawing.Image)
        Me.PB_CruzPushed.Dock = CType(resources.GetObject("PB_CruzPushed.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_CruzPushed.Enabled = CType(resources.GetObject("PB_CruzPushed.Enabled"), Boolean)
        Me.PB_CruzPushed.Font = CType(resources.GetObject("PB_CruzPushed.Font"), System.Drawing.Font)
        Me.PB_CruzPushed.Image = CType(resources.GetObject("PB_CruzPushed.Image"), System.Drawing.Image)
        Me.PB_CruzPushed.ImeMode = CType(resources.GetObject("PB_CruzPushed.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_CruzPushed.Location = CType(resources.GetObject("PB_CruzPushed.Location"), System.Drawing.Point)
        Me.PB_CruzPushed.Name = "PB_CruzPushed"
        Me.PB_CruzPushed.RightToLeft = CType(resources.GetObject("PB_CruzPushed.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_CruzPushed.Size = CType(resources.GetObject("PB_CruzPushed.Size"), System.Drawing.Size)
        Me.PB_CruzPushed.SizeMode = CType(resources.GetObject("PB_CruzPushed.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_CruzPushed.TabIndex = CType(resources.GetObject("PB_CruzPushed.TabIndex"), Integer)
        Me.PB_CruzPushed.TabStop = False
        Me.PB_CruzPushed.Text = resources.GetString("PB_CruzPushed.Text")
        Me.PB_CruzPushed.Visible = CType(resources.GetObject("PB_CruzPushed.Visible"), Boolean)
        '
        'L_Header
        '
        Me.L_Header.AccessibleDescription = resources.GetString("L_Header.AccessibleDescription")
        Me.L_Header.AccessibleName = resources.GetString("L_Header.AccessibleName")
        Me.L_Header.Anchor = CType(resources.GetObject("L_Header.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Header.AutoSize = CType(resources.GetObject("L_Header.AutoSize"), Boolean)
        Me.L_Header.Dock = CType(resources.GetObject("L_Header.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Header.Enabled = CType(resources.GetObject("L_Header.Enabled"), Boolean)
        Me.L_Header.Font = CType(resources.GetObject("L_Header.Font"), System.Drawing.Font)
        Me.L_Header.Image = CType(resources.GetObject("L_Header.Image"), System.Drawing.Image)
        Me.L_Header.ImageAlign = CType(resources.GetObject("L_Header.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Header.ImageIndex = CType(resources.GetObject("L_Header.ImageIndex"), Integer)
        Me.L_Header.ImeMode = CType(resources.GetObject("L_Header.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Header.Location = CType(resources.GetObject("L_Header.Location"), System.Drawing.Point)
        Me.L_Header.Name = "L_Header"
        Me.L_Header.RightToLeft = CType(resources.GetObject("L_Header.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Header.Size = CType(resources.GetObject("L_Header.Size"), System.Drawing.Size)
        Me.L_Header.TabIndex = CType(resources.GetObject("L_Header.TabIndex"), Integer)
        Me.L_Header.Text = resources.GetString("L_Header.Text")
        Me.L_Header.TextAlign = CType(resources.GetObject("L_Header.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Header.Visible = CType(resources.GetObject("L_Header.Visible"), Boolean)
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
        Me.CB_Filtro.Items.AddRange(New Object() {resources.GetString("CB_Filtro.Items"), resources.GetString("CB_Filtro.Items1"), resources.GetString("CB_Filtro.Items2")})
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
        'P_Cont
        '
        Me.P_Cont.AccessibleDescription = resources.GetString("P_Cont.AccessibleDescription")
        Me.P_Cont.AccessibleName = resources.GetString("P_Cont.AccessibleName")
        Me.P_Cont.Anchor = CType(resources.GetObject("P_Cont.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Cont.AutoScroll = CType(resources.GetObject("P_Cont.AutoScroll"), Boolean)
        Me.P_Cont.AutoScrollMargin = CType(resources.GetObject("P_Cont.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Cont.AutoScrollMinSize = CType(resources.GetObject("P_Cont.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Cont.BackgroundImage = CType(resources.GetObject("P_Cont.BackgroundImage"), System.Drawing.Image)
        Me.P_Cont.Controls.Add(Me.CB_Filtro)
        Me.P_Cont.Controls.Add(Me.L_Filtrado)
        Me.P_Cont.Dock = CType(resources.GetObject("P_Cont.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Cont.Enabled = CType(resources.GetObject("P_Cont.Enabled"), Boolean)
        Me.P_Cont.Font = CType(resources.GetObject("P_Cont.Font"), System.Drawing.Font)
        Me.P_Cont.ImeMode = CType(resources.GetObject("P_Cont.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Cont.Location = CType(resources.GetObject("P_Cont.Location"), System.Drawing.Point)
        Me.P_Cont.Name = "P_Cont"
        Me.P_Cont.RightToLeft = CType(resources.GetObject("P_Cont.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Cont.Size = CType(resources.GetObject("P_Cont.Size"), System.Drawing.Size)
        Me.P_Cont.TabIndex = CType(resources.GetObject("P_Cont.TabIndex"), Integer)
        Me.P_Cont.Text = resources.GetString("P_Cont.Text")
        Me.P_Cont.Visible = CType(resources.GetObject("P_Cont.Visible"), Boolean)
        '
        'ArbolDeRutas
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.TreeView)
        Me.Controls.Add(Me.P_Cont)
        Me.Controls.Add(Me.P_Header)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ArbolDeRutas"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.P_Header.ResumeLayout(False)
        Me.P_Cont.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#Region " Declaraciones "
    Private WithEvents TreeView As TreeViewStateImages
    Private WithEvents CM_Ruta As System.Windows.Forms.ContextMenu
    Private WithEvents MIRuta_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MIRuta_CambiarNombre As System.Windows.Forms.MenuItem
    Private WithEvents MIRuta_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents CM_Punto As System.Windows.Forms.ContextMenu
    Private WithEvents MI_PropiedadesMaquina As System.Windows.Forms.MenuItem
    Private WithEvents MI_PropiedadesPunto As System.Windows.Forms.MenuItem
    Private WithEvents CM_Carpeta As System.Windows.Forms.ContextMenu
    Private WithEvents MI_NuevaRuta As System.Windows.Forms.MenuItem
    Private WithEvents IL_Nodos As System.Windows.Forms.ImageList
    Private WithEvents CM_Analisis As System.Windows.Forms.ContextMenu
    Private WithEvents MI_PropiedadesAnalisis As System.Windows.Forms.MenuItem
    Private WithEvents P_Header As System.Windows.Forms.Panel
    Private WithEvents PB_Cruz As System.Windows.Forms.PictureBox
    Private WithEvents PB_CruzPushed As System.Windows.Forms.PictureBox
    Private WithEvents L_Header As System.Windows.Forms.Label
    Private WithEvents MIRuta_ConfigurarPuntos As System.Windows.Forms.MenuItem
    Private WithEvents MIRuta_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents L_Filtrado As System.Windows.Forms.Label
    Private WithEvents CB_Filtro As System.Windows.Forms.ComboBox
    Private WithEvents IL_State As System.Windows.Forms.ImageList
    Private WithEvents P_Cont As System.Windows.Forms.Panel
#End Region

End Class
