Partial Public Class FormConfigurarRodamientos
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormConfigurarRodamientos))
        Me.CM_Rodamiento = New System.Windows.Forms.ContextMenu()
        Me.MI_RodamientoNuevo = New System.Windows.Forms.MenuItem()
        Me.MI_RodamientoModificar = New System.Windows.Forms.MenuItem()
        Me.MI_Rod_Sep1 = New System.Windows.Forms.MenuItem()
        Me.MI_RodamientoEliminar = New System.Windows.Forms.MenuItem()
        Me.L_AnguloContacto = New System.Windows.Forms.Label()
        Me.L_DiametroExterior = New System.Windows.Forms.Label()
        Me.L_DiametroInterior = New System.Windows.Forms.Label()
        Me.L_Cantidad = New System.Windows.Forms.Label()
        Me.L_TextoAnguloContacto = New System.Windows.Forms.Label()
        Me.L_TextoDiámetroExterior = New System.Windows.Forms.Label()
        Me.L_TextoDiametroInterior = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TC_Caracteristicas = New System.Windows.Forms.TabControl()
        Me.TP_Frecuencias = New System.Windows.Forms.TabPage()
        Me.GB_Unidad = New System.Windows.Forms.GroupBox()
        Me.RB_Hz = New System.Windows.Forms.RadioButton()
        Me.RB_CPM = New System.Windows.Forms.RadioButton()
        Me.NB_RPM = New System.Windows.Forms.NumericUpDown()
        Me.L_TextoRPM = New System.Windows.Forms.Label()
        Me.GB_Frecuencias = New System.Windows.Forms.GroupBox()
        Me.L_UnidadFTF = New System.Windows.Forms.Label()
        Me.L_UnidadBSP = New System.Windows.Forms.Label()
        Me.L_UnidadBPFO = New System.Windows.Forms.Label()
        Me.L_UnidadBPFI = New System.Windows.Forms.Label()
        Me.L_FTF = New System.Windows.Forms.Label()
        Me.L_BSP = New System.Windows.Forms.Label()
        Me.L_BPFO = New System.Windows.Forms.Label()
        Me.L_BPFI = New System.Windows.Forms.Label()
        Me.L_TextoFTF = New System.Windows.Forms.Label()
        Me.L_TextoBSP = New System.Windows.Forms.Label()
        Me.L_TextoBPFO = New System.Windows.Forms.Label()
        Me.L_TextoBPFI = New System.Windows.Forms.Label()
        Me.TP_Mecanica = New System.Windows.Forms.TabPage()
        Me.L_UnidadDiametroBola = New System.Windows.Forms.Label()
        Me.L_TextoDiametroBola = New System.Windows.Forms.Label()
        Me.L_DiametroBola = New System.Windows.Forms.Label()
        Me.L_UnidadDiametroInterior = New System.Windows.Forms.Label()
        Me.L_UnidadDiametroExterior = New System.Windows.Forms.Label()
        Me.L_UnidadAnguloContacto = New System.Windows.Forms.Label()
        Me.L_TextoCantidad = New System.Windows.Forms.Label()
        Me.B_Cerrar = New System.Windows.Forms.Button()
        Me.MainMenu = New System.Windows.Forms.MainMenu()
        Me.MI_Fabricantes = New System.Windows.Forms.MenuItem()
        Me.MI_NuevoFabricante = New System.Windows.Forms.MenuItem()
        Me.MI_ElimiarFabricante = New System.Windows.Forms.MenuItem()
        Me.MI_Rodamientos = New System.Windows.Forms.MenuItem()
        Me.MI_NuevoRodamiento = New System.Windows.Forms.MenuItem()
        Me.MI_ModificarRodamiento = New System.Windows.Forms.MenuItem()
        Me.MI_EliminarRodamiento = New System.Windows.Forms.MenuItem()
        Me.MI_Ayuda = New System.Windows.Forms.MenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TB_Rodamiento = New System.Windows.Forms.TextBox()
        Me.L_Codigo = New System.Windows.Forms.Label()
        Me.LV_Resultado = New System.Windows.Forms.ListView()
        Me.C_Rodamiento = New System.Windows.Forms.ColumnHeader()
        Me.C_Fabricante = New System.Windows.Forms.ColumnHeader()
        Me.PTop = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.TC_Caracteristicas.SuspendLayout()
        Me.TP_Frecuencias.SuspendLayout()
        Me.GB_Unidad.SuspendLayout()
        CType(Me.NB_RPM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Frecuencias.SuspendLayout()
        Me.TP_Mecanica.SuspendLayout()
        Me.PTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'CM_Rodamiento
        '
        Me.CM_Rodamiento.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_RodamientoNuevo, Me.MI_RodamientoModificar, Me.MI_Rod_Sep1, Me.MI_RodamientoEliminar})
        Me.CM_Rodamiento.RightToLeft = CType(resources.GetObject("CM_Rodamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_RodamientoNuevo
        '
        Me.MI_RodamientoNuevo.Enabled = CType(resources.GetObject("MI_RodamientoNuevo.Enabled"), Boolean)
        Me.MI_RodamientoNuevo.Index = 0
        Me.MI_RodamientoNuevo.Shortcut = CType(resources.GetObject("MI_RodamientoNuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_RodamientoNuevo.ShowShortcut = CType(resources.GetObject("MI_RodamientoNuevo.ShowShortcut"), Boolean)
        Me.MI_RodamientoNuevo.Text = resources.GetString("MI_RodamientoNuevo.Text")
        Me.MI_RodamientoNuevo.Visible = CType(resources.GetObject("MI_RodamientoNuevo.Visible"), Boolean)
        '
        'MI_RodamientoModificar
        '
        Me.MI_RodamientoModificar.Enabled = CType(resources.GetObject("MI_RodamientoModificar.Enabled"), Boolean)
        Me.MI_RodamientoModificar.Index = 1
        Me.MI_RodamientoModificar.Shortcut = CType(resources.GetObject("MI_RodamientoModificar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_RodamientoModificar.ShowShortcut = CType(resources.GetObject("MI_RodamientoModificar.ShowShortcut"), Boolean)
        Me.MI_RodamientoModificar.Text = resources.GetString("MI_RodamientoModificar.Text")
        Me.MI_RodamientoModificar.Visible = CType(resources.GetObject("MI_RodamientoModificar.Visible"), Boolean)
        '
        'MI_Rod_Sep1
        '
        Me.MI_Rod_Sep1.Enabled = CType(resources.GetObject("MI_Rod_Sep1.Enabled"), Boolean)
        Me.MI_Rod_Sep1.Index = 2
        Me.MI_Rod_Sep1.Shortcut = CType(resources.GetObject("MI_Rod_Sep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Rod_Sep1.ShowShortcut = CType(resources.GetObject("MI_Rod_Sep1.ShowShortcut"), Boolean)
        Me.MI_Rod_Sep1.Text = resources.GetString("MI_Rod_Sep1.Text")
        Me.MI_Rod_Sep1.Visible = CType(resources.GetObject("MI_Rod_Sep1.Visible"), Boolean)
        '
        'MI_RodamientoEliminar
        '
        Me.MI_RodamientoEliminar.Enabled = CType(resources.GetObject("MI_RodamientoEliminar.Enabled"), Boolean)
        Me.MI_RodamientoEliminar.Index = 3
        Me.MI_RodamientoEliminar.Shortcut = CType(resources.GetObject("MI_RodamientoEliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_RodamientoEliminar.ShowShortcut = CType(resources.GetObject("MI_RodamientoEliminar.ShowShortcut"), Boolean)
        Me.MI_RodamientoEliminar.Text = resources.GetString("MI_RodamientoEliminar.Text")
        Me.MI_RodamientoEliminar.Visible = CType(resources.GetObject("MI_RodamientoEliminar.Visible"), Boolean)
        '
        'L_AnguloContacto
        '
        Me.L_AnguloContacto.AccessibleDescription = resources.GetString("L_AnguloContacto.AccessibleDescription")
        Me.L_AnguloContacto.AccessibleName = resources.GetString("L_AnguloContacto.AccessibleName")
        Me.L_AnguloContacto.Anchor = CType(resources.GetObject("L_AnguloContacto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AnguloContacto.AutoSize = CType(resources.GetObject("L_AnguloContacto.AutoSize"), Boolean)
        Me.L_AnguloContacto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_AnguloContacto.Dock = CType(resources.GetObject("L_AnguloContacto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AnguloContacto.Enabled = CType(resources.GetObject("L_AnguloContacto.Enabled"), Boolean)
        Me.L_AnguloContacto.Font = CType(resources.GetObject("L_AnguloContacto.Font"), System.Drawing.Font)
        Me.L_AnguloContacto.Image = CType(resources.GetObject("L_AnguloContacto.Image"), System.Drawing.Image)
        Me.L_AnguloContacto.ImageAlign = CType(resources.GetObject("L_AnguloContacto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AnguloContacto.ImageIndex = CType(resources.GetObject("L_AnguloContacto.ImageIndex"), Integer)
        Me.L_AnguloContacto.ImeMode = CType(resources.GetObject("L_AnguloContacto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AnguloContacto.Location = CType(resources.GetObject("L_AnguloContacto.Location"), System.Drawing.Point)
        Me.L_AnguloContacto.Name = "L_AnguloContacto"
        Me.L_AnguloContacto.RightToLeft = CType(resources.GetObject("L_AnguloContacto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AnguloContacto.Size = CType(resources.GetObject("L_AnguloContacto.Size"), System.Drawing.Size)
        Me.L_AnguloContacto.TabIndex = CType(resources.GetObject("L_AnguloContacto.TabIndex"), Integer)
        Me.L_AnguloContacto.Text = resources.GetString("L_AnguloContacto.Text")
        Me.L_AnguloContacto.TextAlign = CType(resources.GetObject("L_AnguloContacto.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_AnguloContacto, resources.GetString("L_AnguloContacto.ToolTip"))
        Me.L_AnguloContacto.Visible = CType(resources.GetObject("L_AnguloContacto.Visible"), Boolean)
        '
        'L_DiametroExterior
        '
        Me.L_DiametroExterior.AccessibleDescription = resources.GetString("L_DiametroExterior.AccessibleDescription")
        Me.L_DiametroExterior.AccessibleName = resources.GetString("L_DiametroExterior.AccessibleName")
        Me.L_DiametroExterior.Anchor = CType(resources.GetObject("L_DiametroExterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_DiametroExterior.AutoSize = CType(resources.GetObject("L_DiametroExterior.AutoSize"), Boolean)
        Me.L_DiametroExterior.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_DiametroExterior.Dock = CType(resources.GetObject("L_DiametroExterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_DiametroExterior.Enabled = CType(resources.GetObject("L_DiametroExterior.Enabled"), Boolean)
        Me.L_DiametroExterior.Font = CType(resources.GetObject("L_DiametroExterior.Font"), System.Drawing.Font)
        Me.L_DiametroExterior.Image = CType(resources.GetObject("L_DiametroExterior.Image"), System.Drawing.Image)
        Me.L_DiametroExterior.ImageAlign = CType(resources.GetObject("L_DiametroExterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_DiametroExterior.ImageIndex = CType(resources.GetObject("L_DiametroExterior.ImageIndex"), Integer)
        Me.L_DiametroExterior.ImeMode = CType(resources.GetObject("L_DiametroExterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_DiametroExterior.Location = CType(resources.GetObject("L_DiametroExterior.Location"), System.Drawing.Point)
        Me.L_DiametroExterior.Name = "L_DiametroExterior"
        Me.L_DiametroExterior.RightToLeft = CType(resources.GetObject("L_DiametroExterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_DiametroExterior.Size = CType(resources.GetObject("L_DiametroExterior.Size"), System.Drawing.Size)
        Me.L_DiametroExterior.TabIndex = CType(resources.GetObject("L_DiametroExterior.TabIndex"), Integer)
        Me.L_DiametroExterior.Text = resources.GetString("L_DiametroExterior.Text")
        Me.L_DiametroExterior.TextAlign = CType(resources.GetObject("L_DiametroExterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_DiametroExterior, resources.GetString("L_DiametroExterior.ToolTip"))
        Me.L_DiametroExterior.Visible = CType(resources.GetObject("L_DiametroExterior.Visible"), Boolean)
        '
        'L_DiametroInterior
        '
        Me.L_DiametroInterior.AccessibleDescription = resources.GetString("L_DiametroInterior.AccessibleDescription")
        Me.L_DiametroInterior.AccessibleName = resources.GetString("L_DiametroInterior.AccessibleName")
        Me.L_DiametroInterior.Anchor = CType(resources.GetObject("L_DiametroInterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_DiametroInterior.AutoSize = CType(resources.GetObject("L_DiametroInterior.AutoSize"), Boolean)
        Me.L_DiametroInterior.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_DiametroInterior.Dock = CType(resources.GetObject("L_DiametroInterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_DiametroInterior.Enabled = CType(resources.GetObject("L_DiametroInterior.Enabled"), Boolean)
        Me.L_DiametroInterior.Font = CType(resources.GetObject("L_DiametroInterior.Font"), System.Drawing.Font)
        Me.L_DiametroInterior.Image = CType(resources.GetObject("L_DiametroInterior.Image"), System.Drawing.Image)
        Me.L_DiametroInterior.ImageAlign = CType(resources.GetObject("L_DiametroInterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_DiametroInterior.ImageIndex = CType(resources.GetObject("L_DiametroInterior.ImageIndex"), Integer)
        Me.L_DiametroInterior.ImeMode = CType(resources.GetObject("L_DiametroInterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_DiametroInterior.Location = CType(resources.GetObject("L_DiametroInterior.Location"), System.Drawing.Point)
        Me.L_DiametroInterior.Name = "L_DiametroInterior"
        Me.L_DiametroInterior.RightToLeft = CType(resources.GetObject("L_DiametroInterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_DiametroInterior.Size = CType(resources.GetObject("L_DiametroInterior.Size"), System.Drawing.Size)
        Me.L_DiametroInterior.TabIndex = CType(resources.GetObject("L_DiametroInterior.TabIndex"), Integer)
        Me.L_DiametroInterior.Text = resources.GetString("L_DiametroInterior.Text")
        Me.L_DiametroInterior.TextAlign = CType(resources.GetObject("L_DiametroInterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_DiametroInterior, resources.GetString("L_DiametroInterior.ToolTip"))
        Me.L_DiametroInterior.Visible = CType(resources.GetObject("L_DiametroInterior.Visible"), Boolean)
        '
        'L_Cantidad
        '
        Me.L_Cantidad.AccessibleDescription = resources.GetString("L_Cantidad.AccessibleDescription")
        Me.L_Cantidad.AccessibleName = resources.GetString("L_Cantidad.AccessibleName")
        Me.L_Cantidad.Anchor = CType(resources.GetObject("L_Cantidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Cantidad.AutoSize = CType(resources.GetObject("L_Cantidad.AutoSize"), Boolean)
        Me.L_Cantidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Cantidad.Dock = CType(resources.GetObject("L_Cantidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Cantidad.Enabled = CType(resources.GetObject("L_Cantidad.Enabled"), Boolean)
        Me.L_Cantidad.Font = CType(resources.GetObject("L_Cantidad.Font"), System.Drawing.Font)
        Me.L_Cantidad.Image = CType(resources.GetObject("L_Cantidad.Image"), System.Drawing.Image)
        Me.L_Cantidad.ImageAlign = CType(resources.GetObject("L_Cantidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Cantidad.ImageIndex = CType(resources.GetObject("L_Cantidad.ImageIndex"), Integer)
        Me.L_Cantidad.ImeMode = CType(resources.GetObject("L_Cantidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Cantidad.Location = CType(resources.GetObject("L_Cantidad.Location"), System.Drawing.Point)
        Me.L_Cantidad.Name = "L_Cantidad"
        Me.L_Cantidad.RightToLeft = CType(resources.GetObject("L_Cantidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Cantidad.Size = CType(resources.GetObject("L_Cantidad.Size"), System.Drawing.Size)
        Me.L_Cantidad.TabIndex = CType(resources.GetObject("L_Cantidad.TabIndex"), Integer)
        Me.L_Cantidad.Text = resources.GetString("L_Cantidad.Text")
        Me.L_Cantidad.TextAlign = CType(resources.GetObject("L_Cantidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_Cantidad, resources.GetString("L_Cantidad.ToolTip"))
        Me.L_Cantidad.Visible = CType(resources.GetObject("L_Cantidad.Visible"), Boolean)
        '
        'L_TextoAnguloContacto
        '
        Me.L_TextoAnguloContacto.AccessibleDescription = resources.GetString("L_TextoAnguloContacto.AccessibleDescription")
        Me.L_TextoAnguloContacto.AccessibleName = resources.GetString("L_TextoAnguloContacto.AccessibleName")
        Me.L_TextoAnguloContacto.Anchor = CType(resources.GetObject("L_TextoAnguloContacto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoAnguloContacto.AutoSize = CType(resources.GetObject("L_TextoAnguloContacto.AutoSize"), Boolean)
        Me.L_TextoAnguloContacto.Dock = CType(resources.GetObject("L_TextoAnguloContacto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoAnguloContacto.Enabled = CType(resources.GetObject("L_TextoAnguloContacto.Enabled"), Boolean)
        Me.L_TextoAnguloContacto.Font = CType(resources.GetObject("L_TextoAnguloContacto.Font"), System.Drawing.Font)
        Me.L_TextoAnguloContacto.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoAnguloContacto.Image = CType(resources.GetObject("L_TextoAnguloContacto.Image"), System.Drawing.Image)
        Me.L_TextoAnguloContacto.ImageAlign = CType(resources.GetObject("L_TextoAnguloContacto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoAnguloContacto.ImageIndex = CType(resources.GetObject("L_TextoAnguloContacto.ImageIndex"), Integer)
        Me.L_TextoAnguloContacto.ImeMode = CType(resources.GetObject("L_TextoAnguloContacto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoAnguloContacto.Location = CType(resources.GetObject("L_TextoAnguloContacto.Location"), System.Drawing.Point)
        Me.L_TextoAnguloContacto.Name = "L_TextoAnguloContacto"
        Me.L_TextoAnguloContacto.RightToLeft = CType(resources.GetObject("L_TextoAnguloContacto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoAnguloContacto.Size = CType(resources.GetObject("L_TextoAnguloContacto.Size"), System.Drawing.Size)
        Me.L_TextoAnguloContacto.TabIndex = CType(resources.GetObject("L_TextoAnguloContacto.TabIndex"), Integer)
        Me.L_TextoAnguloContacto.Text = resources.GetString("L_TextoAnguloContacto.Text")
        Me.L_TextoAnguloContacto.TextAlign = CType(resources.GetObject("L_TextoAnguloContacto.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoAnguloContacto, resources.GetString("L_TextoAnguloContacto.ToolTip"))
        Me.L_TextoAnguloContacto.Visible = CType(resources.GetObject("L_TextoAnguloContacto.Visible"), Boolean)
        '
        'L_TextoDiámetroExterior
        '
        Me.L_TextoDiámetroExterior.AccessibleDescription = resources.GetString("L_TextoDiámetroExterior.AccessibleDescription")
        Me.L_TextoDiámetroExterior.AccessibleName = resources.GetString("L_TextoDiámetroExterior.AccessibleName")
        Me.L_TextoDiámetroExterior.Anchor = CType(resources.GetObject("L_TextoDiámetroExterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoDiámetroExterior.AutoSize = CType(resources.GetObject("L_TextoDiámetroExterior.AutoSize"), Boolean)
        Me.L_TextoDiámetroExterior.Dock = CType(resources.GetObject("L_TextoDiámetroExterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoDiámetroExterior.Enabled = CType(resources.GetObject("L_TextoDiámetroExterior.Enabled"), Boolean)
        Me.L_TextoDiámetroExterior.Font = CType(resources.GetObject("L_TextoDiámetroExterior.Font"), System.Drawing.Font)
        Me.L_TextoDiámetroExterior.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoDiámetroExterior.Image = CType(resources.GetObject("L_TextoDiámetroExterior.Image"), System.Drawing.Image)
        Me.L_TextoDiámetroExterior.ImageAlign = CType(resources.GetObject("L_TextoDiámetroExterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDiámetroExterior.ImageIndex = CType(resources.GetObject("L_TextoDiámetroExterior.ImageIndex"), Integer)
        Me.L_TextoDiámetroExterior.ImeMode = CType(resources.GetObject("L_TextoDiámetroExterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoDiámetroExterior.Location = CType(resources.GetObject("L_TextoDiámetroExterior.Location"), System.Drawing.Point)
        Me.L_TextoDiámetroExterior.Name = "L_TextoDiámetroExterior"
        Me.L_TextoDiámetroExterior.RightToLeft = CType(resources.GetObject("L_TextoDiámetroExterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoDiámetroExterior.Size = CType(resources.GetObject("L_TextoDiámetroExterior.Size"), System.Drawing.Size)
        Me.L_TextoDiámetroExterior.TabIndex = CType(resources.GetObject("L_TextoDiámetroExterior.TabIndex"), Integer)
        Me.L_TextoDiámetroExterior.Text = resources.GetString("L_TextoDiámetroExterior.Text")
        Me.L_TextoDiámetroExterior.TextAlign = CType(resources.GetObject("L_TextoDiámetroExterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoDiámetroExterior, resources.GetString("L_TextoDiámetroExterior.ToolTip"))
        Me.L_TextoDiámetroExterior.Visible = CType(resources.GetObject("L_TextoDiámetroExterior.Visible"), Boolean)
        '
        'L_TextoDiametroInterior
        '
        Me.L_TextoDiametroInterior.AccessibleDescription = resources.GetString("L_TextoDiametroInterior.AccessibleDescription")
        Me.L_TextoDiametroInterior.AccessibleName = resources.GetString("L_TextoDiametroInterior.AccessibleName")
        Me.L_TextoDiametroInterior.Anchor = CType(resources.GetObject("L_TextoDiametroInterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoDiametroInterior.AutoSize = CType(resources.GetObject("L_TextoDiametroInterior.AutoSize"), Boolean)
        Me.L_TextoDiametroInterior.Dock = CType(resources.GetObject("L_TextoDiametroInterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoDiametroInterior.Enabled = CType(resources.GetObject("L_TextoDiametroInterior.Enabled"), Boolean)
        Me.L_TextoDiametroInterior.Font = CType(resources.GetObject("L_TextoDiametroInterior.Font"), System.Drawing.Font)
        Me.L_TextoDiametroInterior.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoDiametroInterior.Image = CType(resources.GetObject("L_TextoDiametroInterior.Image"), System.Drawing.Image)
        Me.L_TextoDiametroInterior.ImageAlign = CType(resources.GetObject("L_TextoDiametroInterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDiametroInterior.ImageIndex = CType(resources.GetObject("L_TextoDiametroInterior.ImageIndex"), Integer)
        Me.L_TextoDiametroInterior.ImeMode = CType(resources.GetObject("L_TextoDiametroInterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoDiametroInterior.Location = CType(resources.GetObject("L_TextoDiametroInterior.Location"), System.Drawing.Point)
        Me.L_TextoDiametroInterior.Name = "L_TextoDiametroInterior"
        Me.L_TextoDiametroInterior.RightToLeft = CType(resources.GetObject("L_TextoDiametroInterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoDiametroInterior.Size = CType(resources.GetObject("L_TextoDiametroInterior.Size"), System.Drawing.Size)
        Me.L_TextoDiametroInterior.TabIndex = CType(resources.GetObject("L_TextoDiametroInterior.TabIndex"), Integer)
        Me.L_TextoDiametroInterior.Text = resources.GetString("L_TextoDiametroInterior.Text")
        Me.L_TextoDiametroInterior.TextAlign = CType(resources.GetObject("L_TextoDiametroInterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoDiametroInterior, resources.GetString("L_TextoDiametroInterior.ToolTip"))
        Me.L_TextoDiametroInterior.Visible = CType(resources.GetObject("L_TextoDiametroInterior.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TC_Caracteristicas)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'TC_Caracteristicas
        '
        Me.TC_Caracteristicas.AccessibleDescription = resources.GetString("TC_Caracteristicas.AccessibleDescription")
        Me.TC_Caracteristicas.AccessibleName = resources.GetString("TC_Caracteristicas.AccessibleName")
        Me.TC_Caracteristicas.Alignment = CType(resources.GetObject("TC_Caracteristicas.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Caracteristicas.Anchor = CType(resources.GetObject("TC_Caracteristicas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Caracteristicas.Appearance = CType(resources.GetObject("TC_Caracteristicas.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Caracteristicas.BackgroundImage = CType(resources.GetObject("TC_Caracteristicas.BackgroundImage"), System.Drawing.Image)
        Me.TC_Caracteristicas.Controls.Add(Me.TP_Frecuencias)
        Me.TC_Caracteristicas.Controls.Add(Me.TP_Mecanica)
        Me.TC_Caracteristicas.Dock = CType(resources.GetObject("TC_Caracteristicas.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Caracteristicas.Enabled = CType(resources.GetObject("TC_Caracteristicas.Enabled"), Boolean)
        Me.TC_Caracteristicas.Font = CType(resources.GetObject("TC_Caracteristicas.Font"), System.Drawing.Font)
        Me.TC_Caracteristicas.ImeMode = CType(resources.GetObject("TC_Caracteristicas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Caracteristicas.ItemSize = CType(resources.GetObject("TC_Caracteristicas.ItemSize"), System.Drawing.Size)
        Me.TC_Caracteristicas.Location = CType(resources.GetObject("TC_Caracteristicas.Location"), System.Drawing.Point)
        Me.TC_Caracteristicas.Name = "TC_Caracteristicas"
        Me.TC_Caracteristicas.Padding = CType(resources.GetObject("TC_Caracteristicas.Padding"), System.Drawing.Point)
        Me.TC_Caracteristicas.RightToLeft = CType(resources.GetObject("TC_Caracteristicas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Caracteristicas.SelectedIndex = 0
        Me.TC_Caracteristicas.ShowToolTips = CType(resources.GetObject("TC_Caracteristicas.ShowToolTips"), Boolean)
        Me.TC_Caracteristicas.Size = CType(resources.GetObject("TC_Caracteristicas.Size"), System.Drawing.Size)
        Me.TC_Caracteristicas.TabIndex = CType(resources.GetObject("TC_Caracteristicas.TabIndex"), Integer)
        Me.TC_Caracteristicas.Text = resources.GetString("TC_Caracteristicas.Text")
        Me.ToolTip1.SetToolTip(Me.TC_Caracteristicas, resources.GetString("TC_Caracteristicas.ToolTip"))
        Me.TC_Caracteristicas.Visible = CType(resources.GetObject("TC_Caracteristicas.Visible"), Boolean)
        '
        'TP_Frecuencias
        '
        Me.TP_Frecuencias.AccessibleDescription = resources.GetString("TP_Frecuencias.AccessibleDescription")
        Me.TP_Frecuencias.AccessibleName = resources.GetString("TP_Frecuencias.AccessibleName")
        Me.TP_Frecuencias.Anchor = CType(resources.GetObject("TP_Frecuencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Frecuencias.AutoScroll = CType(resources.GetObject("TP_Frecuencias.AutoScroll"), Boolean)
        Me.TP_Frecuencias.AutoScrollMargin = CType(resources.GetObject("TP_Frecuencias.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Frecuencias.AutoScrollMinSize = CType(resources.GetObject("TP_Frecuencias.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Frecuencias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Frecuencias.BackgroundImage = CType(resources.GetObject("TP_Frecuencias.BackgroundImage"), System.Drawing.Image)
        Me.TP_Frecuencias.Controls.Add(Me.GB_Unidad)
        Me.TP_Frecuencias.Controls.Add(Me.NB_RPM)
        Me.TP_Frecuencias.Controls.Add(Me.L_TextoRPM)
        Me.TP_Frecuencias.Controls.Add(Me.GB_Frecuencias)
        Me.TP_Frecuencias.Dock = CType(resources.GetObject("TP_Frecuencias.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Frecuencias.Enabled = CType(resources.GetObject("TP_Frecuencias.Enabled"), Boolean)
        Me.TP_Frecuencias.Font = CType(resources.GetObject("TP_Frecuencias.Font"), System.Drawing.Font)
        Me.TP_Frecuencias.ImageIndex = CType(resources.GetObject("TP_Frecuencias.ImageIndex"), Integer)
        Me.TP_Frecuencias.ImeMode = CType(resources.GetObject("TP_Frecuencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Frecuencias.Location = CType(resources.GetObject("TP_Frecuencias.Location"), System.Drawing.Point)
        Me.TP_Frecuencias.Name = "TP_Frecuencias"
        Me.TP_Frecuencias.RightToLeft = CType(resources.GetObject("TP_Frecuencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Frecuencias.Size = CType(resources.GetObject("TP_Frecuencias.Size"), System.Drawing.Size)
        Me.TP_Frecuencias.TabIndex = CType(resources.GetObject("TP_Frecuencias.TabIndex"), Integer)
        Me.TP_Frecuencias.Text = resources.GetString("TP_Frecuencias.Text")
        Me.ToolTip1.SetToolTip(Me.TP_Frecuencias, resources.GetString("TP_Frecuencias.ToolTip"))
        Me.TP_Frecuencias.ToolTipText = resources.GetString("TP_Frecuencias.ToolTipText")
        Me.TP_Frecuencias.Visible = CType(resources.GetObject("TP_Frecuencias.Visible"), Boolean)
        '
        'GB_Unidad
        '
        Me.GB_Unidad.AccessibleDescription = resources.GetString("GB_Unidad.AccessibleDescription")
        Me.GB_Unidad.AccessibleName = resources.GetString("GB_Unidad.AccessibleName")
        Me.GB_Unidad.Anchor = CType(resources.GetObject("GB_Unidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Unidad.BackgroundImage = CType(resources.GetObject("GB_Unidad.BackgroundImage"), System.Drawing.Image)
        Me.GB_Unidad.Controls.Add(Me.RB_Hz)
        Me.GB_Unidad.Controls.Add(Me.RB_CPM)
        Me.GB_Unidad.Dock = CType(resources.GetObject("GB_Unidad.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Unidad.Enabled = CType(resources.GetObject("GB_Unidad.Enabled"), Boolean)
        Me.GB_Unidad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Unidad.Font = CType(resources.GetObject("GB_Unidad.Font"), System.Drawing.Font)
        Me.GB_Unidad.ImeMode = CType(resources.GetObject("GB_Unidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Unidad.Location = CType(resources.GetObject("GB_Unidad.Location"), System.Drawing.Point)
        Me.GB_Unidad.Name = "GB_Unidad"
        Me.GB_Unidad.RightToLeft = CType(resources.GetObject("GB_Unidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Unidad.Size = CType(resources.GetObject("GB_Unidad.Size"), System.Drawing.Size)
        Me.GB_Unidad.TabIndex = CType(resources.GetObject("GB_Unidad.TabIndex"), Integer)
        Me.GB_Unidad.TabStop = False
        Me.GB_Unidad.Text = resources.GetString("GB_Unidad.Text")
        Me.ToolTip1.SetToolTip(Me.GB_Unidad, resources.GetString("GB_Unidad.ToolTip"))
        Me.GB_Unidad.Visible = CType(resources.GetObject("GB_Unidad.Visible"), Boolean)
        '
        'RB_Hz
        '
        Me.RB_Hz.AccessibleDescription = resources.GetString("RB_Hz.AccessibleDescription")
        Me.RB_Hz.AccessibleName = resources.GetString("RB_Hz.AccessibleName")
        Me.RB_Hz.Anchor = CType(resources.GetObject("RB_Hz.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Hz.Appearance = CType(resources.GetObject("RB_Hz.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Hz.BackgroundImage = CType(resources.GetObject("RB_Hz.BackgroundImage"), System.Drawing.Image)
        Me.RB_Hz.CheckAlign = CType(resources.GetObject("RB_Hz.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Hz.Dock = CType(resources.GetObject("RB_Hz.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Hz.Enabled = CType(resources.GetObject("RB_Hz.Enabled"), Boolean)
        Me.RB_Hz.FlatStyle = CType(resources.GetObject("RB_Hz.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Hz.Font = CType(resources.GetObject("RB_Hz.Font"), System.Drawing.Font)
        Me.RB_Hz.ForeColor = System.Drawing.Color.SteelBlue
        Me.RB_Hz.Image = CType(resources.GetObject("RB_Hz.Image"), System.Drawing.Image)
        Me.RB_Hz.ImageAlign = CType(resources.GetObject("RB_Hz.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Hz.ImageIndex = CType(resources.GetObject("RB_Hz.ImageIndex"), Integer)
        Me.RB_Hz.ImeMode = CType(resources.GetObject("RB_Hz.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Hz.Location = CType(resources.GetObject("RB_Hz.Location"), System.Drawing.Point)
        Me.RB_Hz.Name = "RB_Hz"
        Me.RB_Hz.RightToLeft = CType(resources.GetObject("RB_Hz.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Hz.Size = CType(resources.GetObject("RB_Hz.Size"), System.Drawing.Size)
        Me.RB_Hz.TabIndex = CType(resources.GetObject("RB_Hz.TabIndex"), Integer)
        Me.RB_Hz.Text = resources.GetString("RB_Hz.Text")
        Me.RB_Hz.TextAlign = CType(resources.GetObject("RB_Hz.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.RB_Hz, resources.GetString("RB_Hz.ToolTip"))
        Me.RB_Hz.Visible = CType(resources.GetObject("RB_Hz.Visible"), Boolean)
        '
        'RB_CPM
        '
        Me.RB_CPM.AccessibleDescription = resources.GetString("RB_CPM.AccessibleDescription")
        Me.RB_CPM.AccessibleName = resources.GetString("RB_CPM.AccessibleName")
        Me.RB_CPM.Anchor = CType(resources.GetObject("RB_CPM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_CPM.Appearance = CType(resources.GetObject("RB_CPM.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_CPM.BackgroundImage = CType(resources.GetObject("RB_CPM.BackgroundImage"), System.Drawing.Image)
        Me.RB_CPM.CheckAlign = CType(resources.GetObject("RB_CPM.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_CPM.Checked = True
        Me.RB_CPM.Dock = CType(resources.GetObject("RB_CPM.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_CPM.Enabled = CType(resources.GetObject("RB_CPM.Enabled"), Boolean)
        Me.RB_CPM.FlatStyle = CType(resources.GetObject("RB_CPM.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_CPM.Font = CType(resources.GetObject("RB_CPM.Font"), System.Drawing.Font)
        Me.RB_CPM.ForeColor = System.Drawing.Color.SteelBlue
        Me.RB_CPM.Image = CType(resources.GetObject("RB_CPM.Image"), System.Drawing.Image)
        Me.RB_CPM.ImageAlign = CType(resources.GetObject("RB_CPM.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_CPM.ImageIndex = CType(resources.GetObject("RB_CPM.ImageIndex"), Integer)
        Me.RB_CPM.ImeMode = CType(resources.GetObject("RB_CPM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_CPM.Location = CType(resources.GetObject("RB_CPM.Location"), System.Drawing.Point)
        Me.RB_CPM.Name = "RB_CPM"
        Me.RB_CPM.RightToLeft = CType(resources.GetObject("RB_CPM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_CPM.Size = CType(resources.GetObject("RB_CPM.Size"), System.Drawing.Size)
        Me.RB_CPM.TabIndex = CType(resources.GetObject("RB_CPM.TabIndex"), Integer)
        Me.RB_CPM.TabStop = True
        Me.RB_CPM.Text = resources.GetString("RB_CPM.Text")
        Me.RB_CPM.TextAlign = CType(resources.GetObject("RB_CPM.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.RB_CPM, resources.GetString("RB_CPM.ToolTip"))
        Me.RB_CPM.Visible = CType(resources.GetObject("RB_CPM.Visible"), Boolean)
        '
        'NB_RPM
        '
        Me.NB_RPM.AccessibleDescription = resources.GetString("NB_RPM.AccessibleDescription")
        Me.NB_RPM.AccessibleName = resources.GetString("NB_RPM.AccessibleName")
        Me.NB_RPM.Anchor = CType(resources.GetObject("NB_RPM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RPM.Dock = CType(resources.GetObject("NB_RPM.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RPM.Enabled = CType(resources.GetObject("NB_RPM.Enabled"), Boolean)
        Me.NB_RPM.Font = CType(resources.GetObject("NB_RPM.Font"), System.Drawing.Font)
        Me.NB_RPM.ImeMode = CType(resources.GetObject("NB_RPM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RPM.Location = CType(resources.GetObject("NB_RPM.Location"), System.Drawing.Point)
        Me.NB_RPM.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NB_RPM.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RPM.Name = "NB_RPM"
        Me.NB_RPM.RightToLeft = CType(resources.GetObject("NB_RPM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RPM.Size = CType(resources.GetObject("NB_RPM.Size"), System.Drawing.Size)
        Me.NB_RPM.TabIndex = CType(resources.GetObject("NB_RPM.TabIndex"), Integer)
        Me.NB_RPM.TextAlign = CType(resources.GetObject("NB_RPM.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RPM.ThousandsSeparator = CType(resources.GetObject("NB_RPM.ThousandsSeparator"), Boolean)
        Me.ToolTip1.SetToolTip(Me.NB_RPM, resources.GetString("NB_RPM.ToolTip"))
        Me.NB_RPM.UpDownAlign = CType(resources.GetObject("NB_RPM.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_RPM.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RPM.Visible = CType(resources.GetObject("NB_RPM.Visible"), Boolean)
        '
        'L_TextoRPM
        '
        Me.L_TextoRPM.AccessibleDescription = resources.GetString("L_TextoRPM.AccessibleDescription")
        Me.L_TextoRPM.AccessibleName = resources.GetString("L_TextoRPM.AccessibleName")
        Me.L_TextoRPM.Anchor = CType(resources.GetObject("L_TextoRPM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoRPM.AutoSize = CType(resources.GetObject("L_TextoRPM.AutoSize"), Boolean)
        Me.L_TextoRPM.Dock = CType(resources.GetObject("L_TextoRPM.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoRPM.Enabled = CType(resources.GetObject("L_TextoRPM.Enabled"), Boolean)
        Me.L_TextoRPM.Font = CType(resources.GetObject("L_TextoRPM.Font"), System.Drawing.Font)
        Me.L_TextoRPM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoRPM.Image = CType(resources.GetObject("L_TextoRPM.Image"), System.Drawing.Image)
        Me.L_TextoRPM.ImageAlign = CType(resources.GetObject("L_TextoRPM.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoRPM.ImageIndex = CType(resources.GetObject("L_TextoRPM.ImageIndex"), Integer)
        Me.L_TextoRPM.ImeMode = CType(resources.GetObject("L_TextoRPM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoRPM.Location = CType(resources.GetObject("L_TextoRPM.Location"), System.Drawing.Point)
        Me.L_TextoRPM.Name = "L_TextoRPM"
        Me.L_TextoRPM.RightToLeft = CType(resources.GetObject("L_TextoRPM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoRPM.Size = CType(resources.GetObject("L_TextoRPM.Size"), System.Drawing.Size)
        Me.L_TextoRPM.TabIndex = CType(resources.GetObject("L_TextoRPM.TabIndex"), Integer)
        Me.L_TextoRPM.Text = resources.GetString("L_TextoRPM.Text")
        Me.L_TextoRPM.TextAlign = CType(resources.GetObject("L_TextoRPM.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoRPM, resources.GetString("L_TextoRPM.ToolTip"))
        Me.L_TextoRPM.Visible = CType(resources.GetObject("L_TextoRPM.Visible"), Boolean)
        '
        'GB_Frecuencias
        '
        Me.GB_Frecuencias.AccessibleDescription = resources.GetString("GB_Frecuencias.AccessibleDescription")
        Me.GB_Frecuencias.AccessibleName = resources.GetString("GB_Frecuencias.AccessibleName")
        Me.GB_Frecuencias.Anchor = CType(resources.GetObject("GB_Frecuencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Frecuencias.BackgroundImage = CType(resources.GetObject("GB_Frecuencias.BackgroundImage"), System.Drawing.Image)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadFTF)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadBSP)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadBPFO)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadBPFI)
        Me.GB_Frecuencias.Controls.Add(Me.L_FTF)
        Me.GB_Frecuencias.Controls.Add(Me.L_BSP)
        Me.GB_Frecuencias.Controls.Add(Me.L_BPFO)
        Me.GB_Frecuencias.Controls.Add(Me.L_BPFI)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoFTF)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoBSP)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoBPFO)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoBPFI)
        Me.GB_Frecuencias.Dock = CType(resources.GetObject("GB_Frecuencias.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Frecuencias.Enabled = CType(resources.GetObject("GB_Frecuencias.Enabled"), Boolean)
        Me.GB_Frecuencias.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Frecuencias.Font = CType(resources.GetObject("GB_Frecuencias.Font"), System.Drawing.Font)
        Me.GB_Frecuencias.ImeMode = CType(resources.GetObject("GB_Frecuencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Frecuencias.Location = CType(resources.GetObject("GB_Frecuencias.Location"), System.Drawing.Point)
        Me.GB_Frecuencias.Name = "GB_Frecuencias"
        Me.GB_Frecuencias.RightToLeft = CType(resources.GetObject("GB_Frecuencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Frecuencias.Size = CType(resources.GetObject("GB_Frecuencias.Size"), System.Drawing.Size)
        Me.GB_Frecuencias.TabIndex = CType(resources.GetObject("GB_Frecuencias.TabIndex"), Integer)
        Me.GB_Frecuencias.TabStop = False
        Me.GB_Frecuencias.Text = resources.GetString("GB_Frecuencias.Text")
        Me.ToolTip1.SetToolTip(Me.GB_Frecuencias, resources.GetString("GB_Frecuencias.ToolTip"))
        Me.GB_Frecuencias.Visible = CType(resources.GetObject("GB_Frecuencias.Visible"), Boolean)
        '
        'L_UnidadFTF
        '
        Me.L_UnidadFTF.AccessibleDescription = resources.GetString("L_UnidadFTF.AccessibleDescription")
        Me.L_UnidadFTF.AccessibleName = resources.GetString("L_UnidadFTF.AccessibleName")
        Me.L_UnidadFTF.Anchor = CType(resources.GetObject("L_UnidadFTF.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadFTF.AutoSize = CType(resources.GetObject("L_UnidadFTF.AutoSize"), Boolean)
        Me.L_UnidadFTF.Dock = CType(resources.GetObject("L_UnidadFTF.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadFTF.Enabled = CType(resources.GetObject("L_UnidadFTF.Enabled"), Boolean)
        Me.L_UnidadFTF.Font = CType(resources.GetObject("L_UnidadFTF.Font"), System.Drawing.Font)
        Me.L_UnidadFTF.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadFTF.Image = CType(resources.GetObject("L_UnidadFTF.Image"), System.Drawing.Image)
        Me.L_UnidadFTF.ImageAlign = CType(resources.GetObject("L_UnidadFTF.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadFTF.ImageIndex = CType(resources.GetObject("L_UnidadFTF.ImageIndex"), Integer)
        Me.L_UnidadFTF.ImeMode = CType(resources.GetObject("L_UnidadFTF.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadFTF.Location = CType(resources.GetObject("L_UnidadFTF.Location"), System.Drawing.Point)
        Me.L_UnidadFTF.Name = "L_UnidadFTF"
        Me.L_UnidadFTF.RightToLeft = CType(resources.GetObject("L_UnidadFTF.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadFTF.Size = CType(resources.GetObject("L_UnidadFTF.Size"), System.Drawing.Size)
        Me.L_UnidadFTF.TabIndex = CType(resources.GetObject("L_UnidadFTF.TabIndex"), Integer)
        Me.L_UnidadFTF.Text = resources.GetString("L_UnidadFTF.Text")
        Me.L_UnidadFTF.TextAlign = CType(resources.GetObject("L_UnidadFTF.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadFTF, resources.GetString("L_UnidadFTF.ToolTip"))
        Me.L_UnidadFTF.Visible = CType(resources.GetObject("L_UnidadFTF.Visible"), Boolean)
        '
        'L_UnidadBSP
        '
        Me.L_UnidadBSP.AccessibleDescription = resources.GetString("L_UnidadBSP.AccessibleDescription")
        Me.L_UnidadBSP.AccessibleName = resources.GetString("L_UnidadBSP.AccessibleName")
        Me.L_UnidadBSP.Anchor = CType(resources.GetObject("L_UnidadBSP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadBSP.AutoSize = CType(resources.GetObject("L_UnidadBSP.AutoSize"), Boolean)
        Me.L_UnidadBSP.Dock = CType(resources.GetObject("L_UnidadBSP.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadBSP.Enabled = CType(resources.GetObject("L_UnidadBSP.Enabled"), Boolean)
        Me.L_UnidadBSP.Font = CType(resources.GetObject("L_UnidadBSP.Font"), System.Drawing.Font)
        Me.L_UnidadBSP.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadBSP.Image = CType(resources.GetObject("L_UnidadBSP.Image"), System.Drawing.Image)
        Me.L_UnidadBSP.ImageAlign = CType(resources.GetObject("L_UnidadBSP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadBSP.ImageIndex = CType(resources.GetObject("L_UnidadBSP.ImageIndex"), Integer)
        Me.L_UnidadBSP.ImeMode = CType(resources.GetObject("L_UnidadBSP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadBSP.Location = CType(resources.GetObject("L_UnidadBSP.Location"), System.Drawing.Point)
        Me.L_UnidadBSP.Name = "L_UnidadBSP"
        Me.L_UnidadBSP.RightToLeft = CType(resources.GetObject("L_UnidadBSP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadBSP.Size = CType(resources.GetObject("L_UnidadBSP.Size"), System.Drawing.Size)
        Me.L_UnidadBSP.TabIndex = CType(resources.GetObject("L_UnidadBSP.TabIndex"), Integer)
        Me.L_UnidadBSP.Text = resources.GetString("L_UnidadBSP.Text")
        Me.L_UnidadBSP.TextAlign = CType(resources.GetObject("L_UnidadBSP.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadBSP, resources.GetString("L_UnidadBSP.ToolTip"))
        Me.L_UnidadBSP.Visible = CType(resources.GetObject("L_UnidadBSP.Visible"), Boolean)
        '
        'L_UnidadBPFO
        '
        Me.L_UnidadBPFO.AccessibleDescription = resources.GetString("L_UnidadBPFO.AccessibleDescription")
        Me.L_UnidadBPFO.AccessibleName = resources.GetString("L_UnidadBPFO.AccessibleName")
        Me.L_UnidadBPFO.Anchor = CType(resources.GetObject("L_UnidadBPFO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadBPFO.AutoSize = CType(resources.GetObject("L_UnidadBPFO.AutoSize"), Boolean)
        Me.L_UnidadBPFO.Dock = CType(resources.GetObject("L_UnidadBPFO.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadBPFO.Enabled = CType(resources.GetObject("L_UnidadBPFO.Enabled"), Boolean)
        Me.L_UnidadBPFO.Font = CType(resources.GetObject("L_UnidadBPFO.Font"), System.Drawing.Font)
        Me.L_UnidadBPFO.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadBPFO.Image = CType(resources.GetObject("L_UnidadBPFO.Image"), System.Drawing.Image)
        Me.L_UnidadBPFO.ImageAlign = CType(resources.GetObject("L_UnidadBPFO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadBPFO.ImageIndex = CType(resources.GetObject("L_UnidadBPFO.ImageIndex"), Integer)
        Me.L_UnidadBPFO.ImeMode = CType(resources.GetObject("L_UnidadBPFO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadBPFO.Location = CType(resources.GetObject("L_UnidadBPFO.Location"), System.Drawing.Point)
        Me.L_UnidadBPFO.Name = "L_UnidadBPFO"
        Me.L_UnidadBPFO.RightToLeft = CType(resources.GetObject("L_UnidadBPFO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadBPFO.Size = CType(resources.GetObject("L_UnidadBPFO.Size"), System.Drawing.Size)
        Me.L_UnidadBPFO.TabIndex = CType(resources.GetObject("L_UnidadBPFO.TabIndex"), Integer)
        Me.L_UnidadBPFO.Text = resources.GetString("L_UnidadBPFO.Text")
        Me.L_UnidadBPFO.TextAlign = CType(resources.GetObject("L_UnidadBPFO.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadBPFO, resources.GetString("L_UnidadBPFO.ToolTip"))
        Me.L_UnidadBPFO.Visible = CType(resources.GetObject("L_UnidadBPFO.Visible"), Boolean)
        '
        'L_UnidadBPFI
        '
        Me.L_UnidadBPFI.AccessibleDescription = resources.GetString("L_UnidadBPFI.AccessibleDescription")
        Me.L_UnidadBPFI.AccessibleName = resources.GetString("L_UnidadBPFI.AccessibleName")
        Me.L_UnidadBPFI.Anchor = CType(resources.GetObject("L_UnidadBPFI.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadBPFI.AutoSize = CType(resources.GetObject("L_UnidadBPFI.AutoSize"), Boolean)
        Me.L_UnidadBPFI.Dock = CType(resources.GetObject("L_UnidadBPFI.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadBPFI.Enabled = CType(resources.GetObject("L_UnidadBPFI.Enabled"), Boolean)
        Me.L_UnidadBPFI.Font = CType(resources.GetObject("L_UnidadBPFI.Font"), System.Drawing.Font)
        Me.L_UnidadBPFI.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadBPFI.Image = CType(resources.GetObject("L_UnidadBPFI.Image"), System.Drawing.Image)
        Me.L_UnidadBPFI.ImageAlign = CType(resources.GetObject("L_UnidadBPFI.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadBPFI.ImageIndex = CType(resources.GetObject("L_UnidadBPFI.ImageIndex"), Integer)
        Me.L_UnidadBPFI.ImeMode = CType(resources.GetObject("L_UnidadBPFI.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadBPFI.Location = CType(resources.GetObject("L_UnidadBPFI.Location"), System.Drawing.Point)
        Me.L_UnidadBPFI.Name = "L_UnidadBPFI"
        Me.L_UnidadBPFI.RightToLeft = CType(resources.GetObject("L_UnidadBPFI.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadBPFI.Size = CType(resources.GetObject("L_UnidadBPFI.Size"), System.Drawing.Size)
        Me.L_UnidadBPFI.TabIndex = CType(resources.GetObject("L_UnidadBPFI.TabIndex"), Integer)
        Me.L_UnidadBPFI.Text = resources.GetString("L_UnidadBPFI.Text")
        Me.L_UnidadBPFI.TextAlign = CType(resources.GetObject("L_UnidadBPFI.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadBPFI, resources.GetString("L_UnidadBPFI.ToolTip"))
        Me.L_UnidadBPFI.Visible = CType(resources.GetObject("L_UnidadBPFI.Visible"), Boolean)
        '
        'L_FTF
        '
        Me.L_FTF.AccessibleDescription = resources.GetString("L_FTF.AccessibleDescription")
        Me.L_FTF.AccessibleName = resources.GetString("L_FTF.AccessibleName")
        Me.L_FTF.Anchor = CType(resources.GetObject("L_FTF.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FTF.AutoSize = CType(resources.GetObject("L_FTF.AutoSize"), Boolean)
        Me.L_FTF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_FTF.Dock = CType(resources.GetObject("L_FTF.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FTF.Enabled = CType(resources.GetObject("L_FTF.Enabled"), Boolean)
        Me.L_FTF.Font = CType(resources.GetObject("L_FTF.Font"), System.Drawing.Font)
        Me.L_FTF.Image = CType(resources.GetObject("L_FTF.Image"), System.Drawing.Image)
        Me.L_FTF.ImageAlign = CType(resources.GetObject("L_FTF.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FTF.ImageIndex = CType(resources.GetObject("L_FTF.ImageIndex"), Integer)
        Me.L_FTF.ImeMode = CType(resources.GetObject("L_FTF.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FTF.Location = CType(resources.GetObject("L_FTF.Location"), System.Drawing.Point)
        Me.L_FTF.Name = "L_FTF"
        Me.L_FTF.RightToLeft = CType(resources.GetObject("L_FTF.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FTF.Size = CType(resources.GetObject("L_FTF.Size"), System.Drawing.Size)
        Me.L_FTF.TabIndex = CType(resources.GetObject("L_FTF.TabIndex"), Integer)
        Me.L_FTF.Text = resources.GetString("L_FTF.Text")
        Me.L_FTF.TextAlign = CType(resources.GetObject("L_FTF.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_FTF, resources.GetString("L_FTF.ToolTip"))
        Me.L_FTF.Visible = CType(resources.GetObject("L_FTF.Visible"), Boolean)
        '
        'L_BSP
        '
        Me.L_BSP.AccessibleDescription = resources.GetString("L_BSP.AccessibleDescription")
        Me.L_BSP.AccessibleName = resources.GetString("L_BSP.AccessibleName")
        Me.L_BSP.Anchor = CType(resources.GetObject("L_BSP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_BSP.AutoSize = CType(resources.GetObject("L_BSP.AutoSize"), Boolean)
        Me.L_BSP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_BSP.Dock = CType(resources.GetObject("L_BSP.Dock"), System.Windows.Forms.DockStyle)
        Me.L_BSP.Enabled = CType(resources.GetObject("L_BSP.Enabled"), Boolean)
        Me.L_BSP.Font = CType(resources.GetObject("L_BSP.Font"), System.Drawing.Font)
        Me.L_BSP.Image = CType(resources.GetObject("L_BSP.Image"), System.Drawing.Image)
        Me.L_BSP.ImageAlign = CType(resources.GetObject("L_BSP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_BSP.ImageIndex = CType(resources.GetObject("L_BSP.ImageIndex"), Integer)
        Me.L_BSP.ImeMode = CType(resources.GetObject("L_BSP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_BSP.Location = CType(resources.GetObject("L_BSP.Location"), System.Drawing.Point)
        Me.L_BSP.Name = "L_BSP"
        Me.L_BSP.RightToLeft = CType(resources.GetObject("L_BSP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_BSP.Size = CType(resources.GetObject("L_BSP.Size"), System.Drawing.Size)
        Me.L_BSP.TabIndex = CType(resources.GetObject("L_BSP.TabIndex"), Integer)
        Me.L_BSP.Text = resources.GetString("L_BSP.Text")
        Me.L_BSP.TextAlign = CType(resources.GetObject("L_BSP.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_BSP, resources.GetString("L_BSP.ToolTip"))
        Me.L_BSP.Visible = CType(resources.GetObject("L_BSP.Visible"), Boolean)
        '
        'L_BPFO
        '
        Me.L_BPFO.AccessibleDescription = resources.GetString("L_BPFO.AccessibleDescription")
        Me.L_BPFO.AccessibleName = resources.GetString("L_BPFO.AccessibleName")
        Me.L_BPFO.Anchor = CType(resources.GetObject("L_BPFO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_BPFO.AutoSize = CType(resources.GetObject("L_BPFO.AutoSize"), Boolean)
        Me.L_BPFO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_BPFO.Dock = CType(resources.GetObject("L_BPFO.Dock"), System.Windows.Forms.DockStyle)
        Me.L_BPFO.Enabled = CType(resources.GetObject("L_BPFO.Enabled"), Boolean)
        Me.L_BPFO.Font = CType(resources.GetObject("L_BPFO.Font"), System.Drawing.Font)
        Me.L_BPFO.Image = CType(resources.GetObject("L_BPFO.Image"), System.Drawing.Image)
        Me.L_BPFO.ImageAlign = CType(resources.GetObject("L_BPFO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_BPFO.ImageIndex = CType(resources.GetObject("L_BPFO.ImageIndex"), Integer)
        Me.L_BPFO.ImeMode = CType(resources.GetObject("L_BPFO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_BPFO.Location = CType(resources.GetObject("L_BPFO.Location"), System.Drawing.Point)
        Me.L_BPFO.Name = "L_BPFO"
        Me.L_BPFO.RightToLeft = CType(resources.GetObject("L_BPFO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_BPFO.Size = CType(resources.GetObject("L_BPFO.Size"), System.Drawing.Size)
        Me.L_BPFO.TabIndex = CType(resources.GetObject("L_BPFO.TabIndex"), Integer)
        Me.L_BPFO.Text = resources.GetString("L_BPFO.Text")
        Me.L_BPFO.TextAlign = CType(resources.GetObject("L_BPFO.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_BPFO, resources.GetString("L_BPFO.ToolTip"))
        Me.L_BPFO.Visible = CType(resources.GetObject("L_BPFO.Visible"), Boolean)
        '
        'L_BPFI
        '
        Me.L_BPFI.AccessibleDescription = resources.GetString("L_BPFI.AccessibleDescription")
        Me.L_BPFI.AccessibleName = resources.GetString("L_BPFI.AccessibleName")
        Me.L_BPFI.Anchor = CType(resources.GetObject("L_BPFI.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_BPFI.AutoSize = CType(resources.GetObject("L_BPFI.AutoSize"), Boolean)
        Me.L_BPFI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_BPFI.Dock = CType(resources.GetObject("L_BPFI.Dock"), System.Windows.Forms.DockStyle)
        Me.L_BPFI.Enabled = CType(resources.GetObject("L_BPFI.Enabled"), Boolean)
        Me.L_BPFI.Font = CType(resources.GetObject("L_BPFI.Font"), System.Drawing.Font)
        Me.L_BPFI.Image = CType(resources.GetObject("L_BPFI.Image"), System.Drawing.Image)
        Me.L_BPFI.ImageAlign = CType(resources.GetObject("L_BPFI.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_BPFI.ImageIndex = CType(resources.GetObject("L_BPFI.ImageIndex"), Integer)
        Me.L_BPFI.ImeMode = CType(resources.GetObject("L_BPFI.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_BPFI.Location = CType(resources.GetObject("L_BPFI.Location"), System.Drawing.Point)
        Me.L_BPFI.Name = "L_BPFI"
        Me.L_BPFI.RightToLeft = CType(resources.GetObject("L_BPFI.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_BPFI.Size = CType(resources.GetObject("L_BPFI.Size"), System.Drawing.Size)
        Me.L_BPFI.TabIndex = CType(resources.GetObject("L_BPFI.TabIndex"), Integer)
        Me.L_BPFI.Text = resources.GetString("L_BPFI.Text")
        Me.L_BPFI.TextAlign = CType(resources.GetObject("L_BPFI.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_BPFI, resources.GetString("L_BPFI.ToolTip"))
        Me.L_BPFI.Visible = CType(resources.GetObject("L_BPFI.Visible"), Boolean)
        '
        'L_TextoFTF
        '
        Me.L_TextoFTF.AccessibleDescription = resources.GetString("L_TextoFTF.AccessibleDescription")
        Me.L_TextoFTF.AccessibleName = resources.GetString("L_TextoFTF.AccessibleName")
        Me.L_TextoFTF.Anchor = CType(resources.GetObject("L_TextoFTF.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoFTF.AutoSize = CType(resources.GetObject("L_TextoFTF.AutoSize"), Boolean)
        Me.L_TextoFTF.Dock = CType(resources.GetObject("L_TextoFTF.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoFTF.Enabled = CType(resources.GetObject("L_TextoFTF.Enabled"), Boolean)
        Me.L_TextoFTF.Font = CType(resources.GetObject("L_TextoFTF.Font"), System.Drawing.Font)
        Me.L_TextoFTF.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoFTF.Image = CType(resources.GetObject("L_TextoFTF.Image"), System.Drawing.Image)
        Me.L_TextoFTF.ImageAlign = CType(resources.GetObject("L_TextoFTF.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoFTF.ImageIndex = CType(resources.GetObject("L_TextoFTF.ImageIndex"), Integer)
        Me.L_TextoFTF.ImeMode = CType(resources.GetObject("L_TextoFTF.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoFTF.Location = CType(resources.GetObject("L_TextoFTF.Location"), System.Drawing.Point)
        Me.L_TextoFTF.Name = "L_TextoFTF"
        Me.L_TextoFTF.RightToLeft = CType(resources.GetObject("L_TextoFTF.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoFTF.Size = CType(resources.GetObject("L_TextoFTF.Size"), System.Drawing.Size)
        Me.L_TextoFTF.TabIndex = CType(resources.GetObject("L_TextoFTF.TabIndex"), Integer)
        Me.L_TextoFTF.Text = resources.GetString("L_TextoFTF.Text")
        Me.L_TextoFTF.TextAlign = CType(resources.GetObject("L_TextoFTF.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoFTF, resources.GetString("L_TextoFTF.ToolTip"))
        Me.L_TextoFTF.Visible = CType(resources.GetObject("L_TextoFTF.Visible"), Boolean)
        '
        'L_TextoBSP
        '
        Me.L_TextoBSP.AccessibleDescription = resources.GetString("L_TextoBSP.AccessibleDescription")
        Me.L_TextoBSP.AccessibleName = resources.GetString("L_TextoBSP.AccessibleName")
        Me.L_TextoBSP.Anchor = CType(resources.GetObject("L_TextoBSP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoBSP.AutoSize = CType(resources.GetObject("L_TextoBSP.AutoSize"), Boolean)
        Me.L_TextoBSP.Dock = CType(resources.GetObject("L_TextoBSP.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoBSP.Enabled = CType(resources.GetObject("L_TextoBSP.Enabled"), Boolean)
        Me.L_TextoBSP.Font = CType(resources.GetObject("L_TextoBSP.Font"), System.Drawing.Font)
        Me.L_TextoBSP.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoBSP.Image = CType(resources.GetObject("L_TextoBSP.Image"), System.Drawing.Image)
        Me.L_TextoBSP.ImageAlign = CType(resources.GetObject("L_TextoBSP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoBSP.ImageIndex = CType(resources.GetObject("L_TextoBSP.ImageIndex"), Integer)
        Me.L_TextoBSP.ImeMode = CType(resources.GetObject("L_TextoBSP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoBSP.Location = CType(resources.GetObject("L_TextoBSP.Location"), System.Drawing.Point)
        Me.L_TextoBSP.Name = "L_TextoBSP"
        Me.L_TextoBSP.RightToLeft = CType(resources.GetObject("L_TextoBSP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoBSP.Size = CType(resources.GetObject("L_TextoBSP.Size"), System.Drawing.Size)
        Me.L_TextoBSP.TabIndex = CType(resources.GetObject("L_TextoBSP.TabIndex"), Integer)
        Me.L_TextoBSP.Text = resources.GetString("L_TextoBSP.Text")
        Me.L_TextoBSP.TextAlign = CType(resources.GetObject("L_TextoBSP.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoBSP, resources.GetString("L_TextoBSP.ToolTip"))
        Me.L_TextoBSP.Visible = CType(resources.GetObject("L_TextoBSP.Visible"), Boolean)
        '
        'L_TextoBPFO
        '
        Me.L_TextoBPFO.AccessibleDescription = resources.GetString("L_TextoBPFO.AccessibleDescription")
        Me.L_TextoBPFO.AccessibleName = resources.GetString("L_TextoBPFO.AccessibleName")
        Me.L_TextoBPFO.Anchor = CType(resources.GetObject("L_TextoBPFO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoBPFO.AutoSize = CType(resources.GetObject("L_TextoBPFO.AutoSize"), Boolean)
        Me.L_TextoBPFO.Dock = CType(resources.GetObject("L_TextoBPFO.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoBPFO.Enabled = CType(resources.GetObject("L_TextoBPFO.Enabled"), Boolean)
        Me.L_TextoBPFO.Font = CType(resources.GetObject("L_TextoBPFO.Font"), System.Drawing.Font)
        Me.L_TextoBPFO.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoBPFO.Image = CType(resources.GetObject("L_TextoBPFO.Image"), System.Drawing.Image)
        Me.L_TextoBPFO.ImageAlign = CType(resources.GetObject("L_TextoBPFO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoBPFO.ImageIndex = CType(resources.GetObject("L_TextoBPFO.ImageIndex"), Integer)
        Me.L_TextoBPFO.ImeMode = CType(resources.GetObject("L_TextoBPFO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoBPFO.Location = CType(resources.GetObject("L_TextoBPFO.Location"), System.Drawing.Point)
        Me.L_TextoBPFO.Name = "L_TextoBPFO"
        Me.L_TextoBPFO.RightToLeft = CType(resources.GetObject("L_TextoBPFO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoBPFO.Size = CType(resources.GetObject("L_TextoBPFO.Size"), System.Drawing.Size)
        Me.L_TextoBPFO.TabIndex = CType(resources.GetObject("L_TextoBPFO.TabIndex"), Integer)
        Me.L_TextoBPFO.Text = resources.GetString("L_TextoBPFO.Text")
        Me.L_TextoBPFO.TextAlign = CType(resources.GetObject("L_TextoBPFO.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoBPFO, resources.GetString("L_TextoBPFO.ToolTip"))
        Me.L_TextoBPFO.Visible = CType(resources.GetObject("L_TextoBPFO.Visible"), Boolean)
        '
        'L_TextoBPFI
        '
        Me.L_TextoBPFI.AccessibleDescription = resources.GetString("L_TextoBPFI.AccessibleDescription")
        Me.L_TextoBPFI.AccessibleName = resources.GetString("L_TextoBPFI.AccessibleName")
        Me.L_TextoBPFI.Anchor = CType(resources.GetObject("L_TextoBPFI.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoBPFI.AutoSize = CType(resources.GetObject("L_TextoBPFI.AutoSize"), Boolean)
        Me.L_TextoBPFI.Dock = CType(resources.GetObject("L_TextoBPFI.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoBPFI.Enabled = CType(resources.GetObject("L_TextoBPFI.Enabled"), Boolean)
        Me.L_TextoBPFI.Font = CType(resources.GetObject("L_TextoBPFI.Font"), System.Drawing.Font)
        Me.L_TextoBPFI.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoBPFI.Image = CType(resources.GetObject("L_TextoBPFI.Image"), System.Drawing.Image)
        Me.L_TextoBPFI.ImageAlign = CType(resources.GetObject("L_TextoBPFI.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoBPFI.ImageIndex = CType(resources.GetObject("L_TextoBPFI.ImageIndex"), Integer)
        Me.L_TextoBPFI.ImeMode = CType(resources.GetObject("L_TextoBPFI.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoBPFI.Location = CType(resources.GetObject("L_TextoBPFI.Location"), System.Drawing.Point)
        Me.L_TextoBPFI.Name = "L_TextoBPFI"
        Me.L_TextoBPFI.RightToLeft = CType(resources.GetObject("L_TextoBPFI.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoBPFI.Size = CType(resources.GetObject("L_TextoBPFI.Size"), System.Drawing.Size)
        Me.L_TextoBPFI.TabIndex = CType(resources.GetObject("L_TextoBPFI.TabIndex"), Integer)
        Me.L_TextoBPFI.Text = resources.GetString("L_TextoBPFI.Text")
        Me.L_TextoBPFI.TextAlign = CType(resources.GetObject("L_TextoBPFI.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoBPFI, resources.GetString("L_TextoBPFI.ToolTip"))
        Me.L_TextoBPFI.Visible = CType(resources.GetObject("L_TextoBPFI.Visible"), Boolean)
        '
        'TP_Mecanica
        '
        Me.TP_Mecanica.AccessibleDescription = resources.GetString("TP_Mecanica.AccessibleDescription")
        Me.TP_Mecanica.AccessibleName = resources.GetString("TP_Mecanica.AccessibleName")
        Me.TP_Mecanica.Anchor = CType(resources.GetObject("TP_Mecanica.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Mecanica.AutoScroll = CType(resources.GetObject("TP_Mecanica.AutoScroll"), Boolean)
        Me.TP_Mecanica.AutoScrollMargin = CType(resources.GetObject("TP_Mecanica.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Mecanica.AutoScrollMinSize = CType(resources.GetObject("TP_Mecanica.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Mecanica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Mecanica.BackgroundImage = CType(resources.GetObject("TP_Mecanica.BackgroundImage"), System.Drawing.Image)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadDiametroBola)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoDiametroBola)
        Me.TP_Mecanica.Controls.Add(Me.L_DiametroBola)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadDiametroInterior)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadDiametroExterior)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadAnguloContacto)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoDiametroInterior)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoDiámetroExterior)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoCantidad)
        Me.TP_Mecanica.Controls.Add(Me.L_AnguloContacto)
        Me.TP_Mecanica.Controls.Add(Me.L_DiametroExterior)
        Me.TP_Mecanica.Controls.Add(Me.L_DiametroInterior)
        Me.TP_Mecanica.Controls.Add(Me.L_Cantidad)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoAnguloContacto)
        Me.TP_Mecanica.Dock = CType(resources.GetObject("TP_Mecanica.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Mecanica.Enabled = CType(resources.GetObject("TP_Mecanica.Enabled"), Boolean)
        Me.TP_Mecanica.Font = CType(resources.GetObject("TP_Mecanica.Font"), System.Drawing.Font)
        Me.TP_Mecanica.ImageIndex = CType(resources.GetObject("TP_Mecanica.ImageIndex"), Integer)
        Me.TP_Mecanica.ImeMode = CType(resources.GetObject("TP_Mecanica.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Mecanica.Location = CType(resources.GetObject("TP_Mecanica.Location"), System.Drawing.Point)
        Me.TP_Mecanica.Name = "TP_Mecanica"
        Me.TP_Mecanica.RightToLeft = CType(resources.GetObject("TP_Mecanica.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Mecanica.Size = CType(resources.GetObject("TP_Mecanica.Size"), System.Drawing.Size)
        Me.TP_Mecanica.TabIndex = CType(resources.GetObject("TP_Mecanica.TabIndex"), Integer)
        Me.TP_Mecanica.Text = resources.GetString("TP_Mecanica.Text")
        Me.ToolTip1.SetToolTip(Me.TP_Mecanica, resources.GetString("TP_Mecanica.ToolTip"))
        Me.TP_Mecanica.ToolTipText = resources.GetString("TP_Mecanica.ToolTipText")
        Me.TP_Mecanica.Visible = CType(resources.GetObject("TP_Mecanica.Visible"), Boolean)
        '
        'L_UnidadDiametroBola
        '
        Me.L_UnidadDiametroBola.AccessibleDescription = resources.GetString("L_UnidadDiametroBola.AccessibleDescription")
        Me.L_UnidadDiametroBola.AccessibleName = resources.GetString("L_UnidadDiametroBola.AccessibleName")
        Me.L_UnidadDiametroBola.Anchor = CType(resources.GetObject("L_UnidadDiametroBola.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadDiametroBola.AutoSize = CType(resources.GetObject("L_UnidadDiametroBola.AutoSize"), Boolean)
        Me.L_UnidadDiametroBola.Dock = CType(resources.GetObject("L_UnidadDiametroBola.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadDiametroBola.Enabled = CType(resources.GetObject("L_UnidadDiametroBola.Enabled"), Boolean)
        Me.L_UnidadDiametroBola.Font = CType(resources.GetObject("L_UnidadDiametroBola.Font"), System.Drawing.Font)
        Me.L_UnidadDiametroBola.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadDiametroBola.Image = CType(resources.GetObject("L_UnidadDiametroBola.Image"), System.Drawing.Image)
        Me.L_UnidadDiametroBola.ImageAlign = CType(resources.GetObject("L_UnidadDiametroBola.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadDiametroBola.ImageIndex = CType(resources.GetObject("L_UnidadDiametroBola.ImageIndex"), Integer)
        Me.L_UnidadDiametroBola.ImeMode = CType(resources.GetObject("L_UnidadDiametroBola.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadDiametroBola.Location = CType(resources.GetObject("L_UnidadDiametroBola.Location"), System.Drawing.Point)
        Me.L_UnidadDiametroBola.Name = "L_UnidadDiametroBola"
        Me.L_UnidadDiametroBola.RightToLeft = CType(resources.GetObject("L_UnidadDiametroBola.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadDiametroBola.Size = CType(resources.GetObject("L_UnidadDiametroBola.Size"), System.Drawing.Size)
        Me.L_UnidadDiametroBola.TabIndex = CType(resources.GetObject("L_UnidadDiametroBola.TabIndex"), Integer)
        Me.L_UnidadDiametroBola.Text = resources.GetString("L_UnidadDiametroBola.Text")
        Me.L_UnidadDiametroBola.TextAlign = CType(resources.GetObject("L_UnidadDiametroBola.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadDiametroBola, resources.GetString("L_UnidadDiametroBola.ToolTip"))
        Me.L_UnidadDiametroBola.Visible = CType(resources.GetObject("L_UnidadDiametroBola.Visible"), Boolean)
        '
        'L_TextoDiametroBola
        '
        Me.L_TextoDiametroBola.AccessibleDescription = resources.GetString("L_TextoDiametroBola.AccessibleDescription")
        Me.L_TextoDiametroBola.AccessibleName = resources.GetString("L_TextoDiametroBola.AccessibleName")
        Me.L_TextoDiametroBola.Anchor = CType(resources.GetObject("L_TextoDiametroBola.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoDiametroBola.AutoSize = CType(resources.GetObject("L_TextoDiametroBola.AutoSize"), Boolean)
        Me.L_TextoDiametroBola.Dock = CType(resources.GetObject("L_TextoDiametroBola.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoDiametroBola.Enabled = CType(resources.GetObject("L_TextoDiametroBola.Enabled"), Boolean)
        Me.L_TextoDiametroBola.Font = CType(resources.GetObject("L_TextoDiametroBola.Font"), System.Drawing.Font)
        Me.L_TextoDiametroBola.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoDiametroBola.Image = CType(resources.GetObject("L_TextoDiametroBola.Image"), System.Drawing.Image)
        Me.L_TextoDiametroBola.ImageAlign = CType(resources.GetObject("L_TextoDiametroBola.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDiametroBola.ImageIndex = CType(resources.GetObject("L_TextoDiametroBola.ImageIndex"), Integer)
        Me.L_TextoDiametroBola.ImeMode = CType(resources.GetObject("L_TextoDiametroBola.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoDiametroBola.Location = CType(resources.GetObject("L_TextoDiametroBola.Location"), System.Drawing.Point)
        Me.L_TextoDiametroBola.Name = "L_TextoDiametroBola"
        Me.L_TextoDiametroBola.RightToLeft = CType(resources.GetObject("L_TextoDiametroBola.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoDiametroBola.Size = CType(resources.GetObject("L_TextoDiametroBola.Size"), System.Drawing.Size)
        Me.L_TextoDiametroBola.TabIndex = CType(resources.GetObject("L_TextoDiametroBola.TabIndex"), Integer)
        Me.L_TextoDiametroBola.Text = resources.GetString("L_TextoDiametroBola.Text")
        Me.L_TextoDiametroBola.TextAlign = CType(resources.GetObject("L_TextoDiametroBola.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoDiametroBola, resources.GetString("L_TextoDiametroBola.ToolTip"))
        Me.L_TextoDiametroBola.Visible = CType(resources.GetObject("L_TextoDiametroBola.Visible"), Boolean)
        '
        'L_DiametroBola
        '
        Me.L_DiametroBola.AccessibleDescription = resources.GetString("L_DiametroBola.AccessibleDescription")
        Me.L_DiametroBola.AccessibleName = resources.GetString("L_DiametroBola.AccessibleName")
        Me.L_DiametroBola.Anchor = CType(resources.GetObject("L_DiametroBola.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_DiametroBola.AutoSize = CType(resources.GetObject("L_DiametroBola.AutoSize"), Boolean)
        Me.L_DiametroBola.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_DiametroBola.Dock = CType(resources.GetObject("L_DiametroBola.Dock"), System.Windows.Forms.DockStyle)
        Me.L_DiametroBola.Enabled = CType(resources.GetObject("L_DiametroBola.Enabled"), Boolean)
        Me.L_DiametroBola.Font = CType(resources.GetObject("L_DiametroBola.Font"), System.Drawing.Font)
        Me.L_DiametroBola.Image = CType(resources.GetObject("L_DiametroBola.Image"), System.Drawing.Image)
        Me.L_DiametroBola.ImageAlign = CType(resources.GetObject("L_DiametroBola.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_DiametroBola.ImageIndex = CType(resources.GetObject("L_DiametroBola.ImageIndex"), Integer)
        Me.L_DiametroBola.ImeMode = CType(resources.GetObject("L_DiametroBola.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_DiametroBola.Location = CType(resources.GetObject("L_DiametroBola.Location"), System.Drawing.Point)
        Me.L_DiametroBola.Name = "L_DiametroBola"
        Me.L_DiametroBola.RightToLeft = CType(resources.GetObject("L_DiametroBola.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_DiametroBola.Size = CType(resources.GetObject("L_DiametroBola.Size"), System.Drawing.Size)
        Me.L_DiametroBola.TabIndex = CType(resources.GetObject("L_DiametroBola.TabIndex"), Integer)
        Me.L_DiametroBola.Text = resources.GetString("L_DiametroBola.Text")
        Me.L_DiametroBola.TextAlign = CType(resources.GetObject("L_DiametroBola.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_DiametroBola, resources.GetString("L_DiametroBola.ToolTip"))
        Me.L_DiametroBola.Visible = CType(resources.GetObject("L_DiametroBola.Visible"), Boolean)
        '
        'L_UnidadDiametroInterior
        '
        Me.L_UnidadDiametroInterior.AccessibleDescription = resources.GetString("L_UnidadDiametroInterior.AccessibleDescription")
        Me.L_UnidadDiametroInterior.AccessibleName = resources.GetString("L_UnidadDiametroInterior.AccessibleName")
        Me.L_UnidadDiametroInterior.Anchor = CType(resources.GetObject("L_UnidadDiametroInterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadDiametroInterior.AutoSize = CType(resources.GetObject("L_UnidadDiametroInterior.AutoSize"), Boolean)
        Me.L_UnidadDiametroInterior.Dock = CType(resources.GetObject("L_UnidadDiametroInterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadDiametroInterior.Enabled = CType(resources.GetObject("L_UnidadDiametroInterior.Enabled"), Boolean)
        Me.L_UnidadDiametroInterior.Font = CType(resources.GetObject("L_UnidadDiametroInterior.Font"), System.Drawing.Font)
        Me.L_UnidadDiametroInterior.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadDiametroInterior.Image = CType(resources.GetObject("L_UnidadDiametroInterior.Image"), System.Drawing.Image)
        Me.L_UnidadDiametroInterior.ImageAlign = CType(resources.GetObject("L_UnidadDiametroInterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadDiametroInterior.ImageIndex = CType(resources.GetObject("L_UnidadDiametroInterior.ImageIndex"), Integer)
        Me.L_UnidadDiametroInterior.ImeMode = CType(resources.GetObject("L_UnidadDiametroInterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadDiametroInterior.Location = CType(resources.GetObject("L_UnidadDiametroInterior.Location"), System.Drawing.Point)
        Me.L_UnidadDiametroInterior.Name = "L_UnidadDiametroInterior"
        Me.L_UnidadDiametroInterior.RightToLeft = CType(resources.GetObject("L_UnidadDiametroInterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadDiametroInterior.Size = CType(resources.GetObject("L_UnidadDiametroInterior.Size"), System.Drawing.Size)
        Me.L_UnidadDiametroInterior.TabIndex = CType(resources.GetObject("L_UnidadDiametroInterior.TabIndex"), Integer)
        Me.L_UnidadDiametroInterior.Text = resources.GetString("L_UnidadDiametroInterior.Text")
        Me.L_UnidadDiametroInterior.TextAlign = CType(resources.GetObject("L_UnidadDiametroInterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadDiametroInterior, resources.GetString("L_UnidadDiametroInterior.ToolTip"))
        Me.L_UnidadDiametroInterior.Visible = CType(resources.GetObject("L_UnidadDiametroInterior.Visible"), Boolean)
        '
        'L_UnidadDiametroExterior
        '
        Me.L_UnidadDiametroExterior.AccessibleDescription = resources.GetString("L_UnidadDiametroExterior.AccessibleDescription")
        Me.L_UnidadDiametroExterior.AccessibleName = resources.GetString("L_UnidadDiametroExterior.AccessibleName")
        Me.L_UnidadDiametroExterior.Anchor = CType(resources.GetObject("L_UnidadDiametroExterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadDiametroExterior.AutoSize = CType(resources.GetObject("L_UnidadDiametroExterior.AutoSize"), Boolean)
        Me.L_UnidadDiametroExterior.Dock = CType(resources.GetObject("L_UnidadDiametroExterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadDiametroExterior.Enabled = CType(resources.GetObject("L_UnidadDiametroExterior.Enabled"), Boolean)
        Me.L_UnidadDiametroExterior.Font = CType(resources.GetObject("L_UnidadDiametroExterior.Font"), System.Drawing.Font)
        Me.L_UnidadDiametroExterior.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadDiametroExterior.Image = CType(resources.GetObject("L_UnidadDiametroExterior.Image"), System.Drawing.Image)
        Me.L_UnidadDiametroExterior.ImageAlign = CType(resources.GetObject("L_UnidadDiametroExterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadDiametroExterior.ImageIndex = CType(resources.GetObject("L_UnidadDiametroExterior.ImageIndex"), Integer)
        Me.L_UnidadDiametroExterior.ImeMode = CType(resources.GetObject("L_UnidadDiametroExterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadDiametroExterior.Location = CType(resources.GetObject("L_UnidadDiametroExterior.Location"), System.Drawing.Point)
        Me.L_UnidadDiametroExterior.Name = "L_UnidadDiametroExterior"
        Me.L_UnidadDiametroExterior.RightToLeft = CType(resources.GetObject("L_UnidadDiametroExterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadDiametroExterior.Size = CType(resources.GetObject("L_UnidadDiametroExterior.Size"), System.Drawing.Size)
        Me.L_UnidadDiametroExterior.TabIndex = CType(resources.GetObject("L_UnidadDiametroExterior.TabIndex"), Integer)
        Me.L_UnidadDiametroExterior.Text = resources.GetString("L_UnidadDiametroExterior.Text")
        Me.L_UnidadDiametroExterior.TextAlign = CType(resources.GetObject("L_UnidadDiametroExterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadDiametroExterior, resources.GetString("L_UnidadDiametroExterior.ToolTip"))
        Me.L_UnidadDiametroExterior.Visible = CType(resources.GetObject("L_UnidadDiametroExterior.Visible"), Boolean)
        '
        'L_UnidadAnguloContacto
        '
        Me.L_UnidadAnguloContacto.AccessibleDescription = resources.GetString("L_UnidadAnguloContacto.AccessibleDescription")
        Me.L_UnidadAnguloContacto.AccessibleName = resources.GetString("L_UnidadAnguloContacto.AccessibleName")
        Me.L_UnidadAnguloContacto.Anchor = CType(resources.GetObject("L_UnidadAnguloContacto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadAnguloContacto.AutoSize = CType(resources.GetObject("L_UnidadAnguloContacto.AutoSize"), Boolean)
        Me.L_UnidadAnguloContacto.Dock = CType(resources.GetObject("L_UnidadAnguloContacto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadAnguloContacto.Enabled = CType(resources.GetObject("L_UnidadAnguloContacto.Enabled"), Boolean)
        Me.L_UnidadAnguloContacto.Font = CType(resources.GetObject("L_UnidadAnguloContacto.Font"), System.Drawing.Font)
        Me.L_UnidadAnguloContacto.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadAnguloContacto.Image = CType(resources.GetObject("L_UnidadAnguloContacto.Image"), System.Drawing.Image)
        Me.L_UnidadAnguloContacto.ImageAlign = CType(resources.GetObject("L_UnidadAnguloContacto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAnguloContacto.ImageIndex = CType(resources.GetObject("L_UnidadAnguloContacto.ImageIndex"), Integer)
        Me.L_UnidadAnguloContacto.ImeMode = CType(resources.GetObject("L_UnidadAnguloContacto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadAnguloContacto.Location = CType(resources.GetObject("L_UnidadAnguloContacto.Location"), System.Drawing.Point)
        Me.L_UnidadAnguloContacto.Name = "L_UnidadAnguloContacto"
        Me.L_UnidadAnguloContacto.RightToLeft = CType(resources.GetObject("L_UnidadAnguloContacto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadAnguloContacto.Size = CType(resources.GetObject("L_UnidadAnguloContacto.Size"), System.Drawing.Size)
        Me.L_UnidadAnguloContacto.TabIndex = CType(resources.GetObject("L_UnidadAnguloContacto.TabIndex"), Integer)
        Me.L_UnidadAnguloContacto.Text = resources.GetString("L_UnidadAnguloContacto.Text")
        Me.L_UnidadAnguloContacto.TextAlign = CType(resources.GetObject("L_UnidadAnguloContacto.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadAnguloContacto, resources.GetString("L_UnidadAnguloContacto.ToolTip"))
        Me.L_UnidadAnguloContacto.Visible = CType(resources.GetObject("L_UnidadAnguloContacto.Visible"), Boolean)
        '
        'L_TextoCantidad
        '
        Me.L_TextoCantidad.AccessibleDescription = resources.GetString("L_TextoCantidad.AccessibleDescription")
        Me.L_TextoCantidad.AccessibleName = resources.GetString("L_TextoCantidad.AccessibleName")
        Me.L_TextoCantidad.Anchor = CType(resources.GetObject("L_TextoCantidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoCantidad.AutoSize = CType(resources.GetObject("L_TextoCantidad.AutoSize"), Boolean)
        Me.L_TextoCantidad.Dock = CType(resources.GetObject("L_TextoCantidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoCantidad.Enabled = CType(resources.GetObject("L_TextoCantidad.Enabled"), Boolean)
        Me.L_TextoCantidad.Font = CType(resources.GetObject("L_TextoCantidad.Font"), System.Drawing.Font)
        Me.L_TextoCantidad.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoCantidad.Image = CType(resources.GetObject("L_TextoCantidad.Image"), System.Drawing.Image)
        Me.L_TextoCantidad.ImageAlign = CType(resources.GetObject("L_TextoCantidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoCantidad.ImageIndex = CType(resources.GetObject("L_TextoCantidad.ImageIndex"), Integer)
        Me.L_TextoCantidad.ImeMode = CType(resources.GetObject("L_TextoCantidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoCantidad.Location = CType(resources.GetObject("L_TextoCantidad.Location"), System.Drawing.Point)
        Me.L_TextoCantidad.Name = "L_TextoCantidad"
        Me.L_TextoCantidad.RightToLeft = CType(resources.GetObject("L_TextoCantidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoCantidad.Size = CType(resources.GetObject("L_TextoCantidad.Size"), System.Drawing.Size)
        Me.L_TextoCantidad.TabIndex = CType(resources.GetObject("L_TextoCantidad.TabIndex"), Integer)
        Me.L_TextoCantidad.Text = resources.GetString("L_TextoCantidad.Text")
        Me.L_TextoCantidad.TextAlign = CType(resources.GetObject("L_TextoCantidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoCantidad, resources.GetString("L_TextoCantidad.ToolTip"))
        Me.L_TextoCantidad.Visible = CType(resources.GetObject("L_TextoCantidad.Visible"), Boolean)
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cerrar.Dock = CType(resources.GetObject("B_Cerrar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cerrar.Enabled = CType(resources.GetObject("B_Cerrar.Enabled"), Boolean)
        Me.B_Cerrar.FlatStyle = CType(resources.GetObject("B_Cerrar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cerrar.Font = CType(resources.GetObject("B_Cerrar.Font"), System.Drawing.Font)
        Me.B_Cerrar.Image = CType(resources.GetObject("B_Cerrar.Image"), System.Drawing.Image)
        Me.B_Cerrar.ImageAlign = CType(resources.GetObject("B_Cerrar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.ImageIndex = CType(resources.GetObject("B_Cerrar.ImageIndex"), Integer)
        Me.B_Cerrar.ImeMode = CType(resources.GetObject("B_Cerrar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cerrar.Location = CType(resources.GetObject("B_Cerrar.Location"), System.Drawing.Point)
        Me.B_Cerrar.Name = "B_Cerrar"
        Me.B_Cerrar.RightToLeft = CType(resources.GetObject("B_Cerrar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cerrar.Size = CType(resources.GetObject("B_Cerrar.Size"), System.Drawing.Size)
        Me.B_Cerrar.TabIndex = CType(resources.GetObject("B_Cerrar.TabIndex"), Integer)
        Me.B_Cerrar.Text = resources.GetString("B_Cerrar.Text")
        Me.B_Cerrar.TextAlign = CType(resources.GetObject("B_Cerrar.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.B_Cerrar, resources.GetString("B_Cerrar.ToolTip"))
        Me.B_Cerrar.Visible = CType(resources.GetObject("B_Cerrar.Visible"), Boolean)
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Fabricantes, Me.MI_Rodamientos, Me.MI_Ayuda})
        Me.MainMenu.RightToLeft = CType(resources.GetObject("MainMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Fabricantes
        '
        Me.MI_Fabricantes.Enabled = CType(resources.GetObject("MI_Fabricantes.Enabled"), Boolean)
        Me.MI_Fabricantes.Index = 0
        Me.MI_Fabricantes.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NuevoFabricante, Me.MI_ElimiarFabricante})
        Me.MI_Fabricantes.Shortcut = CType(resources.GetObject("MI_Fabricantes.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Fabricantes.ShowShortcut = CType(resources.GetObject("MI_Fabricantes.ShowShortcut"), Boolean)
        Me.MI_Fabricantes.Text = resources.GetString("MI_Fabricantes.Text")
        Me.MI_Fabricantes.Visible = CType(resources.GetObject("MI_Fabricantes.Visible"), Boolean)
        '
        'MI_NuevoFabricante
        '
        Me.MI_NuevoFabricante.Enabled = CType(resources.GetObject("MI_NuevoFabricante.Enabled"), Boolean)
        Me.MI_NuevoFabricante.Index = 0
        Me.MI_NuevoFabricante.Shortcut = CType(resources.GetObject("MI_NuevoFabricante.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuevoFabricante.ShowShortcut = CType(resources.GetObject("MI_NuevoFabricante.ShowShortcut"), Boolean)
        Me.MI_NuevoFabricante.Text = resources.GetString("MI_NuevoFabricante.Text")
        Me.MI_NuevoFabricante.Visible = CType(resources.GetObject("MI_NuevoFabricante.Visible"), Boolean)
        '
        'MI_ElimiarFabricante
        '
        Me.MI_ElimiarFabricante.Enabled = CType(resources.GetObject("MI_ElimiarFabricante.Enabled"), Boolean)
        Me.MI_ElimiarFabricante.Index = 1
        Me.MI_ElimiarFabricante.Shortcut = CType(resources.GetObject("MI_ElimiarFabricante.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ElimiarFabricante.ShowShortcut = CType(resources.GetObject("MI_ElimiarFabricante.ShowShortcut"), Boolean)
        Me.MI_ElimiarFabricante.Text = resources.GetString("MI_ElimiarFabricante.Text")
        Me.MI_ElimiarFabricante.Visible = CType(resources.GetObject("MI_ElimiarFabricante.Visible"), Boolean)
        '
        'MI_Rodamientos
        '
        Me.MI_Rodamientos.Enabled = CType(resources.GetObject("MI_Rodamientos.Enabled"), Boolean)
        Me.MI_Rodamientos.Index = 1
        Me.MI_Rodamientos.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NuevoRodamiento, Me.MI_ModificarRodamiento, Me.MI_EliminarRodamiento})
        Me.MI_Rodamientos.Shortcut = CType(resources.GetObject("MI_Rodamientos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Rodamientos.ShowShortcut = CType(resources.GetObject("MI_Rodamientos.ShowShortcut"), Boolean)
        Me.MI_Rodamientos.Text = resources.GetString("MI_Rodamientos.Text")
        Me.MI_Rodamientos.Visible = CType(resources.GetObject("MI_Rodamientos.Visible"), Boolean)
        '
        'MI_NuevoRodamiento
        '
        Me.MI_NuevoRodamiento.Enabled = CType(resources.GetObject("MI_NuevoRodamiento.Enabled"), Boolean)
        Me.MI_NuevoRodamiento.Index = 0
        Me.MI_NuevoRodamiento.Shortcut = CType(resources.GetObject("MI_NuevoRodamiento.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuevoRodamiento.ShowShortcut = CType(resources.GetObject("MI_NuevoRodamiento.ShowShortcut"), Boolean)
        Me.MI_NuevoRodamiento.Text = resources.GetString("MI_NuevoRodamiento.Text")
        Me.MI_NuevoRodamiento.Visible = CType(resources.GetObject("MI_NuevoRodamiento.Visible"), Boolean)
        '
        'MI_ModificarRodamiento
        '
        Me.MI_ModificarRodamiento.Enabled = CType(resources.GetObject("MI_ModificarRodamiento.Enabled"), Boolean)
        Me.MI_ModificarRodamiento.Index = 1
        Me.MI_ModificarRodamiento.Shortcut = CType(resources.GetObject("MI_ModificarRodamiento.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ModificarRodamiento.ShowShortcut = CType(resources.GetObject("MI_ModificarRodamiento.ShowShortcut"), Boolean)
        Me.MI_ModificarRodamiento.Text = resources.GetString("MI_ModificarRodamiento.Text")
        Me.MI_ModificarRodamiento.Visible = CType(resources.GetObject("MI_ModificarRodamiento.Visible"), Boolean)
        '
        'MI_EliminarRodamiento
        '
        Me.MI_EliminarRodamiento.Enabled = CType(resources.GetObject("MI_EliminarRodamiento.Enabled"), Boolean)
        Me.MI_EliminarRodamiento.Index = 2
        Me.MI_EliminarRodamiento.Shortcut = CType(resources.GetObject("MI_EliminarRodamiento.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EliminarRodamiento.ShowShortcut = CType(resources.GetObject("MI_EliminarRodamiento.ShowShortcut"), Boolean)
        Me.MI_EliminarRodamiento.Text = resources.GetString("MI_EliminarRodamiento.Text")
        Me.MI_EliminarRodamiento.Visible = CType(resources.GetObject("MI_EliminarRodamiento.Visible"), Boolean)
        '
        'MI_Ayuda
        '
        Me.MI_Ayuda.Enabled = CType(resources.GetObject("MI_Ayuda.Enabled"), Boolean)
        Me.MI_Ayuda.Index = 2
        Me.MI_Ayuda.Shortcut = CType(resources.GetObject("MI_Ayuda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ayuda.ShowShortcut = CType(resources.GetObject("MI_Ayuda.ShowShortcut"), Boolean)
        Me.MI_Ayuda.Text = resources.GetString("MI_Ayuda.Text")
        Me.MI_Ayuda.Visible = CType(resources.GetObject("MI_Ayuda.Visible"), Boolean)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 2500
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'TB_Rodamiento
        '
        Me.TB_Rodamiento.AccessibleDescription = resources.GetString("TB_Rodamiento.AccessibleDescription")
        Me.TB_Rodamiento.AccessibleName = resources.GetString("TB_Rodamiento.AccessibleName")
        Me.TB_Rodamiento.Anchor = CType(resources.GetObject("TB_Rodamiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Rodamiento.AutoSize = CType(resources.GetObject("TB_Rodamiento.AutoSize"), Boolean)
        Me.TB_Rodamiento.BackgroundImage = CType(resources.GetObject("TB_Rodamiento.BackgroundImage"), System.Drawing.Image)
        Me.TB_Rodamiento.Dock = CType(resources.GetObject("TB_Rodamiento.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Rodamiento.Enabled = CType(resources.GetObject("TB_Rodamiento.Enabled"), Boolean)
        Me.TB_Rodamiento.Font = CType(resources.GetObject("TB_Rodamiento.Font"), System.Drawing.Font)
        Me.TB_Rodamiento.ImeMode = CType(resources.GetObject("TB_Rodamiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Rodamiento.Location = CType(resources.GetObject("TB_Rodamiento.Location"), System.Drawing.Point)
        Me.TB_Rodamiento.MaxLength = CType(resources.GetObject("TB_Rodamiento.MaxLength"), Integer)
        Me.TB_Rodamiento.Multiline = CType(resources.GetObject("TB_Rodamiento.Multiline"), Boolean)
        Me.TB_Rodamiento.Name = "TB_Rodamiento"
        Me.TB_Rodamiento.PasswordChar = CType(resources.GetObject("TB_Rodamiento.PasswordChar"), Char)
        Me.TB_Rodamiento.RightToLeft = CType(resources.GetObject("TB_Rodamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Rodamiento.ScrollBars = CType(resources.GetObject("TB_Rodamiento.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Rodamiento.Size = CType(resources.GetObject("TB_Rodamiento.Size"), System.Drawing.Size)
        Me.TB_Rodamiento.TabIndex = CType(resources.GetObject("TB_Rodamiento.TabIndex"), Integer)
        Me.TB_Rodamiento.Text = resources.GetString("TB_Rodamiento.Text")
        Me.TB_Rodamiento.TextAlign = CType(resources.GetObject("TB_Rodamiento.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.TB_Rodamiento, resources.GetString("TB_Rodamiento.ToolTip"))
        Me.TB_Rodamiento.Visible = CType(resources.GetObject("TB_Rodamiento.Visible"), Boolean)
        Me.TB_Rodamiento.WordWrap = CType(resources.GetObject("TB_Rodamiento.WordWrap"), Boolean)
        '
        'L_Codigo
        '
        Me.L_Codigo.AccessibleDescription = resources.GetString("L_Codigo.AccessibleDescription")
        Me.L_Codigo.AccessibleName = resources.GetString("L_Codigo.AccessibleName")
        Me.L_Codigo.Anchor = CType(resources.GetObject("L_Codigo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Codigo.AutoSize = CType(resources.GetObject("L_Codigo.AutoSize"), Boolean)
        Me.L_Codigo.Dock = CType(resources.GetObject("L_Codigo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Codigo.Enabled = CType(resources.GetObject("L_Codigo.Enabled"), Boolean)
        Me.L_Codigo.Font = CType(resources.GetObject("L_Codigo.Font"), System.Drawing.Font)
        Me.L_Codigo.Image = CType(resources.GetObject("L_Codigo.Image"), System.Drawing.Image)
        Me.L_Codigo.ImageAlign = CType(resources.GetObject("L_Codigo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Codigo.ImageIndex = CType(resources.GetObject("L_Codigo.ImageIndex"), Integer)
        Me.L_Codigo.ImeMode = CType(resources.GetObject("L_Codigo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Codigo.Location = CType(resources.GetObject("L_Codigo.Location"), System.Drawing.Point)
        Me.L_Codigo.Name = "L_Codigo"
        Me.L_Codigo.RightToLeft = CType(resources.GetObject("L_Codigo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Codigo.Size = CType(resources.GetObject("L_Codigo.Size"), System.Drawing.Size)
        Me.L_Codigo.TabIndex = CType(resources.GetObject("L_Codigo.TabIndex"), Integer)
        Me.L_Codigo.Text = resources.GetString("L_Codigo.Text")
        Me.L_Codigo.TextAlign = CType(resources.GetObject("L_Codigo.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_Codigo, resources.GetString("L_Codigo.ToolTip"))
        Me.L_Codigo.Visible = CType(resources.GetObject("L_Codigo.Visible"), Boolean)
        '
        'LV_Resultado
        '
        Me.LV_Resultado.AccessibleDescription = resources.GetString("LV_Resultado.AccessibleDescription")
        Me.LV_Resultado.AccessibleName = resources.GetString("LV_Resultado.AccessibleName")
        Me.LV_Resultado.Alignment = CType(resources.GetObject("LV_Resultado.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Resultado.Anchor = CType(resources.GetObject("LV_Resultado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Resultado.BackColor = System.Drawing.Color.White
        Me.LV_Resultado.BackgroundImage = CType(resources.GetObject("LV_Resultado.BackgroundImage"), System.Drawing.Image)
        Me.LV_Resultado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.C_Rodamiento, Me.C_Fabricante})
        Me.LV_Resultado.Dock = CType(resources.GetObject("LV_Resultado.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Resultado.Enabled = CType(resources.GetObject("LV_Resultado.Enabled"), Boolean)
        Me.LV_Resultado.Font = CType(resources.GetObject("LV_Resultado.Font"), System.Drawing.Font)
        Me.LV_Resultado.FullRowSelect = True
        Me.LV_Resultado.ImeMode = CType(resources.GetObject("LV_Resultado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Resultado.LabelWrap = CType(resources.GetObject("LV_Resultado.LabelWrap"), Boolean)
        Me.LV_Resultado.Location = CType(resources.GetObject("LV_Resultado.Location"), System.Drawing.Point)
        Me.LV_Resultado.MultiSelect = False
        Me.LV_Resultado.Name = "LV_Resultado"
        Me.LV_Resultado.RightToLeft = CType(resources.GetObject("LV_Resultado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Resultado.Size = CType(resources.GetObject("LV_Resultado.Size"), System.Drawing.Size)
        Me.LV_Resultado.TabIndex = CType(resources.GetObject("LV_Resultado.TabIndex"), Integer)
        Me.LV_Resultado.Text = resources.GetString("LV_Resultado.Text")
        Me.ToolTip1.SetToolTip(Me.LV_Resultado, resources.GetString("LV_Resultado.ToolTip"))
        Me.LV_Resultado.View = System.Windows.Forms.View.Details
        Me.LV_Resultado.Visible = CType(resources.GetObject("LV_Resultado.Visible"), Boolean)
        '
        'C_Rodamiento
        '
        Me.C_Rodamiento.Text = resources.GetString("C_Rodamiento.Text")
        Me.C_Rodamiento.TextAlign = CType(resources.GetObject("C_Rodamiento.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C_Rodamiento.Width = CType(resources.GetObject("C_Rodamiento.Width"), Integer)
        '
        'C_Fabricante
        '
        Me.C_Fabricante.Text = resources.GetString("C_Fabricante.Text")
        Me.C_Fabricante.TextAlign = CType(resources.GetObject("C_Fabricante.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C_Fabricante.Width = CType(resources.GetObject("C_Fabricante.Width"), Integer)
        '
        'PTop
        '
        Me.PTop.AccessibleDescription = resources.GetString("PTop.AccessibleDescription")
        Me.PTop.AccessibleName = resources.GetString("PTop.AccessibleName")
        Me.PTop.Anchor = CType(resources.GetObject("PTop.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PTop.AutoScroll = CType(resources.GetObject("PTop.AutoScroll"), Boolean)
        Me.PTop.AutoScrollMargin = CType(resources.GetObject("PTop.AutoScrollMargin"), System.Drawing.Size)
        Me.PTop.AutoScrollMinSize = CType(resources.GetObject("PTop.AutoScrollMinSize"), System.Drawing.Size)
        Me.PTop.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PTop.BackgroundImage = CType(resources.GetObject("PTop.BackgroundImage"), System.Drawing.Image)
        Me.PTop.Controls.Add(Me.TB_Rodamiento)
        Me.PTop.Controls.Add(Me.L_Codigo)
        Me.PTop.Dock = CType(resources.GetObject("PTop.Dock"), System.Windows.Forms.DockStyle)
        Me.PTop.Enabled = CType(resources.GetObject("PTop.Enabled"), Boolean)
        Me.PTop.Font = CType(resources.GetObject("PTop.Font"), System.Drawing.Font)
        Me.PTop.ImeMode = CType(resources.GetObject("PTop.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PTop.Location = CType(resources.GetObject("PTop.Location"), System.Drawing.Point)
        Me.PTop.Name = "PTop"
        Me.PTop.RightToLeft = CType(resources.GetObject("PTop.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PTop.Size = CType(resources.GetObject("PTop.Size"), System.Drawing.Size)
        Me.PTop.TabIndex = CType(resources.GetObject("PTop.TabIndex"), Integer)
        Me.PTop.Text = resources.GetString("PTop.Text")
        Me.ToolTip1.SetToolTip(Me.PTop, resources.GetString("PTop.ToolTip"))
        Me.PTop.Visible = CType(resources.GetObject("PTop.Visible"), Boolean)
        '
        'FormConfigurarRodamientos
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LV_Resultado)
        Me.Controls.Add(Me.PTop)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MainMenu
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormConfigurarRodamientos"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Panel1.ResumeLayout(False)
        Me.TC_Caracteristicas.ResumeLayout(False)
        Me.TP_Frecuencias.ResumeLayout(False)
        Me.GB_Unidad.ResumeLayout(False)
        CType(Me.NB_RPM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Frecuencias.ResumeLayout(False)
        Me.TP_Mecanica.ResumeLayout(False)
        Me.PTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
