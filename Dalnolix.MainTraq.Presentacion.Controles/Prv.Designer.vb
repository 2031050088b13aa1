Partial Class Prv
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Prv))
        Me.CtrlMaquina = New CtrlMAINTraqBase
        Me.P_Maquina = New System.Windows.Forms.Panel
        Me.L_Ver = New System.Windows.Forms.Label
        Me.CB_Vib = New System.Windows.Forms.ComboBox
        Me.TC_Maquina = New System.Windows.Forms.TabControl
        Me.TP_Vibraciones = New System.Windows.Forms.TabPage
        Me.ListaDeVibraciones = New Dalnolix.MainTraq.Presentacion.Controles.ListaDePuntos
        Me.EstVib = New Dalnolix.EstadoVibratorio.EstadoVibratorio
        Me.TP_Mantenimientos = New System.Windows.Forms.TabPage
        Me.LV_Mantenimientos = New System.Windows.Forms.ListView
        Me.Col_Mant_Fecha = New System.Windows.Forms.ColumnHeader
        Me.Col_Mant_Titulo = New System.Windows.Forms.ColumnHeader
        Me.IL_AltoItems = New System.Windows.Forms.ImageList(Me.components)
        Me.TP_Corriente = New System.Windows.Forms.TabPage
        Me.ListaDeCorriente = New Dalnolix.MainTraq.Presentacion.Controles.ListaDePuntos
        Me.TP_Imagen = New System.Windows.Forms.TabPage
        Me.PB_Maquina = New System.Windows.Forms.PictureBox
        Me.TP_Diagnosticos = New System.Windows.Forms.TabPage
        Me.LV_Diagnosticos = New System.Windows.Forms.ListView
        Me.Col_Diag_Fecha = New System.Windows.Forms.ColumnHeader
        Me.Col_Diag_Observacion = New System.Windows.Forms.ColumnHeader
        Me.Col_Diag_Prioridad = New System.Windows.Forms.ColumnHeader
        Me.Col_Diag_ObsCumplida = New System.Windows.Forms.ColumnHeader
        Me.Col_Diag_Falla = New System.Windows.Forms.ColumnHeader
        Me.IL_Estado = New System.Windows.Forms.ImageList(Me.components)
        Me.P_Puntos = New System.Windows.Forms.Panel
        Me.TC_Puntos = New System.Windows.Forms.TabControl
        Me.TP_Tendencia = New System.Windows.Forms.TabPage
        Me.PreviewTend = New Dalnolix.Previsualizadores.Variables
        Me.TP_Espectros = New System.Windows.Forms.TabPage
        Me.PreviewEsp = New Dalnolix.Previsualizadores.Espectros
        Me.TP_Fdo = New System.Windows.Forms.TabPage
        Me.PreviewFdo = New Dalnolix.Previsualizadores.FormasDeOnda
        Me.CtrlPuntos = New CtrlMAINTraqBase
        Me.IL_Puntos = New System.Windows.Forms.ImageList(Me.components)
        Me.CM_Diagnóstico = New System.Windows.Forms.ContextMenu
        Me.MI_Diag_Eliminar = New System.Windows.Forms.MenuItem
        Me.MI_Diag_Sep = New System.Windows.Forms.MenuItem
        Me.MI_Diag_Propiedades = New System.Windows.Forms.MenuItem
        Me.CM_Mantenimiento = New System.Windows.Forms.ContextMenu
        Me.MI_Mant_Eliminar = New System.Windows.Forms.MenuItem
        Me.MI_Mant_Sep = New System.Windows.Forms.MenuItem
        Me.MI_Mant_Propiedades = New System.Windows.Forms.MenuItem
        Me.VSplit = New System.Windows.Forms.Splitter
        Me.PB_Fondo = New System.Windows.Forms.PictureBox
        Me.CM = New System.Windows.Forms.ContextMenu
        Me.MI_Abrir = New System.Windows.Forms.MenuItem
        Me.MI_Sep1 = New System.Windows.Forms.MenuItem
        Me.MI_Copiar = New System.Windows.Forms.MenuItem
        Me.MI_GenerarJPG = New System.Windows.Forms.MenuItem
        Me.MI_Sep2 = New System.Windows.Forms.MenuItem
        Me.MI_Propiedades = New System.Windows.Forms.MenuItem
        Me.IL_Botones = New System.Windows.Forms.ImageList(Me.components)
        Me.P_Maquina.SuspendLayout()
        Me.TC_Maquina.SuspendLayout()
        Me.TP_Vibraciones.SuspendLayout()
        Me.TP_Mantenimientos.SuspendLayout()
        Me.TP_Corriente.SuspendLayout()
        Me.TP_Imagen.SuspendLayout()
        Me.TP_Diagnosticos.SuspendLayout()
        Me.P_Puntos.SuspendLayout()
        Me.TC_Puntos.SuspendLayout()
        Me.TP_Tendencia.SuspendLayout()
        Me.TP_Espectros.SuspendLayout()
        Me.TP_Fdo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlMaquina
        '
        Me.CtrlMaquina.AccessibleDescription = resources.GetString("CtrlMaquina.AccessibleDescription")
        Me.CtrlMaquina.AccessibleName = resources.GetString("CtrlMaquina.AccessibleName")
        Me.CtrlMaquina.Anchor = CType(resources.GetObject("CtrlMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlMaquina.AutoScroll = CType(resources.GetObject("CtrlMaquina.AutoScroll"), Boolean)
        Me.CtrlMaquina.AutoScrollMargin = CType(resources.GetObject("CtrlMaquina.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlMaquina.AutoScrollMinSize = CType(resources.GetObject("CtrlMaquina.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlMaquina.BackgroundImage = CType(resources.GetObject("CtrlMaquina.BackgroundImage"), System.Drawing.Image)
        Me.CtrlMaquina.CruzVisible = True
        Me.CtrlMaquina.Dock = CType(resources.GetObject("CtrlMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlMaquina.Enabled = CType(resources.GetObject("CtrlMaquina.Enabled"), Boolean)
        Me.CtrlMaquina.Font = CType(resources.GetObject("CtrlMaquina.Font"), System.Drawing.Font)
        Me.CtrlMaquina.HeaderText = resources.GetString("CtrlMaquina.HeaderText")
        Me.CtrlMaquina.HeaderVisible = True
        Me.CtrlMaquina.ImeMode = CType(resources.GetObject("CtrlMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlMaquina.Location = CType(resources.GetObject("CtrlMaquina.Location"), System.Drawing.Point)
        Me.CtrlMaquina.Name = "CtrlMaquina"
        Me.CtrlMaquina.RightToLeft = CType(resources.GetObject("CtrlMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlMaquina.Size = CType(resources.GetObject("CtrlMaquina.Size"), System.Drawing.Size)
        Me.CtrlMaquina.TabIndex = CType(resources.GetObject("CtrlMaquina.TabIndex"), Integer)
        Me.CtrlMaquina.Visible = CType(resources.GetObject("CtrlMaquina.Visible"), Boolean)
        '
        'P_Maquina
        '
        Me.P_Maquina.AccessibleDescription = resources.GetString("P_Maquina.AccessibleDescription")
        Me.P_Maquina.AccessibleName = resources.GetString("P_Maquina.AccessibleName")
        Me.P_Maquina.Anchor = CType(resources.GetObject("P_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Maquina.AutoScroll = CType(resources.GetObject("P_Maquina.AutoScroll"), Boolean)
        Me.P_Maquina.AutoScrollMargin = CType(resources.GetObject("P_Maquina.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Maquina.AutoScrollMinSize = CType(resources.GetObject("P_Maquina.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Maquina.BackColor = System.Drawing.Color.White
        Me.P_Maquina.BackgroundImage = CType(resources.GetObject("P_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.P_Maquina.Controls.Add(Me.L_Ver)
        Me.P_Maquina.Controls.Add(Me.CB_Vib)
        Me.P_Maquina.Controls.Add(Me.TC_Maquina)
        Me.P_Maquina.Controls.Add(Me.CtrlMaquina)
        Me.P_Maquina.Dock = CType(resources.GetObject("P_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Maquina.Enabled = CType(resources.GetObject("P_Maquina.Enabled"), Boolean)
        Me.P_Maquina.Font = CType(resources.GetObject("P_Maquina.Font"), System.Drawing.Font)
        Me.P_Maquina.ImeMode = CType(resources.GetObject("P_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Maquina.Location = CType(resources.GetObject("P_Maquina.Location"), System.Drawing.Point)
        Me.P_Maquina.Name = "P_Maquina"
        Me.P_Maquina.RightToLeft = CType(resources.GetObject("P_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Maquina.Size = CType(resources.GetObject("P_Maquina.Size"), System.Drawing.Size)
        Me.P_Maquina.TabIndex = CType(resources.GetObject("P_Maquina.TabIndex"), Integer)
        Me.P_Maquina.Text = resources.GetString("P_Maquina.Text")
        Me.P_Maquina.Visible = CType(resources.GetObject("P_Maquina.Visible"), Boolean)
        '
        'L_Ver
        '
        Me.L_Ver.AccessibleDescription = resources.GetString("L_Ver.AccessibleDescription")
        Me.L_Ver.AccessibleName = resources.GetString("L_Ver.AccessibleName")
        Me.L_Ver.Anchor = CType(resources.GetObject("L_Ver.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Ver.AutoSize = CType(resources.GetObject("L_Ver.AutoSize"), Boolean)
        Me.L_Ver.Dock = CType(resources.GetObject("L_Ver.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Ver.Enabled = CType(resources.GetObject("L_Ver.Enabled"), Boolean)
        Me.L_Ver.Font = CType(resources.GetObject("L_Ver.Font"), System.Drawing.Font)
        Me.L_Ver.ForeColor = System.Drawing.Color.Blue
        Me.L_Ver.Image = CType(resources.GetObject("L_Ver.Image"), System.Drawing.Image)
        Me.L_Ver.ImageAlign = CType(resources.GetObject("L_Ver.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Ver.ImageIndex = CType(resources.GetObject("L_Ver.ImageIndex"), Integer)
        Me.L_Ver.ImeMode = CType(resources.GetObject("L_Ver.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Ver.Location = CType(resources.GetObject("L_Ver.Location"), System.Drawing.Point)
        Me.L_Ver.Name = "L_Ver"
        Me.L_Ver.RightToLeft = CType(resources.GetObject("L_Ver.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Ver.Size = CType(resources.GetObject("L_Ver.Size"), System.Drawing.Size)
        Me.L_Ver.TabIndex = CType(resources.GetObject("L_Ver.TabIndex"), Integer)
        Me.L_Ver.Text = resources.GetString("L_Ver.Text")
        Me.L_Ver.TextAlign = CType(resources.GetObject("L_Ver.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Ver.Visible = CType(resources.GetObject("L_Ver.Visible"), Boolean)
        '
        'CB_Vib
        '
        Me.CB_Vib.AccessibleDescription = resources.GetString("CB_Vib.AccessibleDescription")
        Me.CB_Vib.AccessibleName = resources.GetString("CB_Vib.AccessibleName")
        Me.CB_Vib.Anchor = CType(resources.GetObject("CB_Vib.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Vib.BackgroundImage = CType(resources.GetObject("CB_Vib.BackgroundImage"), System.Drawing.Image)
        Me.CB_Vib.DisplayMember = "Nombre"
        Me.CB_Vib.Dock = CType(resources.GetObject("CB_Vib.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Vib.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Vib.Enabled = CType(resources.GetObject("CB_Vib.Enabled"), Boolean)
        Me.CB_Vib.Font = CType(resources.GetObject("CB_Vib.Font"), System.Drawing.Font)
        Me.CB_Vib.ImeMode = CType(resources.GetObject("CB_Vib.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Vib.IntegralHeight = CType(resources.GetObject("CB_Vib.IntegralHeight"), Boolean)
        Me.CB_Vib.ItemHeight = CType(resources.GetObject("CB_Vib.ItemHeight"), Integer)
        Me.CB_Vib.Location = CType(resources.GetObject("CB_Vib.Location"), System.Drawing.Point)
        Me.CB_Vib.MaxDropDownItems = CType(resources.GetObject("CB_Vib.MaxDropDownItems"), Integer)
        Me.CB_Vib.MaxLength = CType(resources.GetObject("CB_Vib.MaxLength"), Integer)
        Me.CB_Vib.Name = "CB_Vib"
        Me.CB_Vib.RightToLeft = CType(resources.GetObject("CB_Vib.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Vib.Size = CType(resources.GetObject("CB_Vib.Size"), System.Drawing.Size)
        Me.CB_Vib.TabIndex = CType(resources.GetObject("CB_Vib.TabIndex"), Integer)
        Me.CB_Vib.Text = resources.GetString("CB_Vib.Text")
        Me.CB_Vib.Visible = CType(resources.GetObject("CB_Vib.Visible"), Boolean)
        '
        'TC_Maquina
        '
        Me.TC_Maquina.AccessibleDescription = resources.GetString("TC_Maquina.AccessibleDescription")
        Me.TC_Maquina.AccessibleName = resources.GetString("TC_Maquina.AccessibleName")
        Me.TC_Maquina.Alignment = CType(resources.GetObject("TC_Maquina.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Maquina.Anchor = CType(resources.GetObject("TC_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Maquina.Appearance = CType(resources.GetObject("TC_Maquina.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Maquina.BackgroundImage = CType(resources.GetObject("TC_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.TC_Maquina.Controls.Add(Me.TP_Vibraciones)
        Me.TC_Maquina.Controls.Add(Me.TP_Mantenimientos)
        Me.TC_Maquina.Controls.Add(Me.TP_Corriente)
        Me.TC_Maquina.Controls.Add(Me.TP_Imagen)
        Me.TC_Maquina.Controls.Add(Me.TP_Diagnosticos)
        Me.TC_Maquina.Dock = CType(resources.GetObject("TC_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Maquina.Enabled = CType(resources.GetObject("TC_Maquina.Enabled"), Boolean)
        Me.TC_Maquina.Font = CType(resources.GetObject("TC_Maquina.Font"), System.Drawing.Font)
        Me.TC_Maquina.ImeMode = CType(resources.GetObject("TC_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Maquina.ItemSize = CType(resources.GetObject("TC_Maquina.ItemSize"), System.Drawing.Size)
        Me.TC_Maquina.Location = CType(resources.GetObject("TC_Maquina.Location"), System.Drawing.Point)
        Me.TC_Maquina.Name = "TC_Maquina"
        Me.TC_Maquina.Padding = CType(resources.GetObject("TC_Maquina.Padding"), System.Drawing.Point)
        Me.TC_Maquina.RightToLeft = CType(resources.GetObject("TC_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Maquina.SelectedIndex = 0
        Me.TC_Maquina.ShowToolTips = CType(resources.GetObject("TC_Maquina.ShowToolTips"), Boolean)
        Me.TC_Maquina.Size = CType(resources.GetObject("TC_Maquina.Size"), System.Drawing.Size)
        Me.TC_Maquina.TabIndex = CType(resources.GetObject("TC_Maquina.TabIndex"), Integer)
        Me.TC_Maquina.Text = resources.GetString("TC_Maquina.Text")
        Me.TC_Maquina.Visible = CType(resources.GetObject("TC_Maquina.Visible"), Boolean)
        '
        'TP_Vibraciones
        '
        Me.TP_Vibraciones.AccessibleDescription = resources.GetString("TP_Vibraciones.AccessibleDescription")
        Me.TP_Vibraciones.AccessibleName = resources.GetString("TP_Vibraciones.AccessibleName")
        Me.TP_Vibraciones.Anchor = CType(resources.GetObject("TP_Vibraciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Vibraciones.AutoScroll = CType(resources.GetObject("TP_Vibraciones.AutoScroll"), Boolean)
        Me.TP_Vibraciones.AutoScrollMargin = CType(resources.GetObject("TP_Vibraciones.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Vibraciones.AutoScrollMinSize = CType(resources.GetObject("TP_Vibraciones.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Vibraciones.BackColor = System.Drawing.Color.White
        Me.TP_Vibraciones.BackgroundImage = CType(resources.GetObject("TP_Vibraciones.BackgroundImage"), System.Drawing.Image)
        Me.TP_Vibraciones.Controls.Add(Me.ListaDeVibraciones)
        Me.TP_Vibraciones.Controls.Add(Me.EstVib)
        Me.TP_Vibraciones.Dock = CType(resources.GetObject("TP_Vibraciones.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Vibraciones.Enabled = CType(resources.GetObject("TP_Vibraciones.Enabled"), Boolean)
        Me.TP_Vibraciones.Font = CType(resources.GetObject("TP_Vibraciones.Font"), System.Drawing.Font)
        Me.TP_Vibraciones.ImageIndex = CType(resources.GetObject("TP_Vibraciones.ImageIndex"), Integer)
        Me.TP_Vibraciones.ImeMode = CType(resources.GetObject("TP_Vibraciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Vibraciones.Location = CType(resources.GetObject("TP_Vibraciones.Location"), System.Drawing.Point)
        Me.TP_Vibraciones.Name = "TP_Vibraciones"
        Me.TP_Vibraciones.RightToLeft = CType(resources.GetObject("TP_Vibraciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Vibraciones.Size = CType(resources.GetObject("TP_Vibraciones.Size"), System.Drawing.Size)
        Me.TP_Vibraciones.TabIndex = CType(resources.GetObject("TP_Vibraciones.TabIndex"), Integer)
        Me.TP_Vibraciones.Text = resources.GetString("TP_Vibraciones.Text")
        Me.TP_Vibraciones.ToolTipText = resources.GetString("TP_Vibraciones.ToolTipText")
        Me.TP_Vibraciones.Visible = CType(resources.GetObject("TP_Vibraciones.Visible"), Boolean)
        '
        'ListaDeVibraciones
        '
        Me.ListaDeVibraciones.AccessibleDescription = resources.GetString("ListaDeVibraciones.AccessibleDescription")
        Me.ListaDeVibraciones.AccessibleName = resources.GetString("ListaDeVibraciones.AccessibleName")
        Me.ListaDeVibraciones.Anchor = CType(resources.GetObject("ListaDeVibraciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ListaDeVibraciones.AutoScroll = CType(resources.GetObject("ListaDeVibraciones.AutoScroll"), Boolean)
        Me.ListaDeVibraciones.AutoScrollMargin = CType(resources.GetObject("ListaDeVibraciones.AutoScrollMargin"), System.Drawing.Size)
        Me.ListaDeVibraciones.AutoScrollMinSize = CType(resources.GetObject("ListaDeVibraciones.AutoScrollMinSize"), System.Drawing.Size)
        Me.ListaDeVibraciones.BackgroundImage = CType(resources.GetObject("ListaDeVibraciones.BackgroundImage"), System.Drawing.Image)
        Me.ListaDeVibraciones.Dock = CType(resources.GetObject("ListaDeVibraciones.Dock"), System.Windows.Forms.DockStyle)
        Me.ListaDeVibraciones.Enabled = CType(resources.GetObject("ListaDeVibraciones.Enabled"), Boolean)
        Me.ListaDeVibraciones.Font = CType(resources.GetObject("ListaDeVibraciones.Font"), System.Drawing.Font)
        Me.ListaDeVibraciones.ImeMode = CType(resources.GetObject("ListaDeVibraciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ListaDeVibraciones.ListaDeVibraciones = True
        Me.ListaDeVibraciones.Location = CType(resources.GetObject("ListaDeVibraciones.Location"), System.Drawing.Point)
        Me.ListaDeVibraciones.Name = "ListaDeVibraciones"
        Me.ListaDeVibraciones.RightToLeft = CType(resources.GetObject("ListaDeVibraciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ListaDeVibraciones.Size = CType(resources.GetObject("ListaDeVibraciones.Size"), System.Drawing.Size)
        Me.ListaDeVibraciones.TabIndex = CType(resources.GetObject("ListaDeVibraciones.TabIndex"), Integer)
        Me.ListaDeVibraciones.Visible = CType(resources.GetObject("ListaDeVibraciones.Visible"), Boolean)
        '
        'EstVib
        '
        Me.EstVib.AccessibleDescription = resources.GetString("EstVib.AccessibleDescription")
        Me.EstVib.AccessibleName = resources.GetString("EstVib.AccessibleName")
        Me.EstVib.Anchor = CType(resources.GetObject("EstVib.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.EstVib.AutoScroll = CType(resources.GetObject("EstVib.AutoScroll"), Boolean)
        Me.EstVib.AutoScrollMargin = CType(resources.GetObject("EstVib.AutoScrollMargin"), System.Drawing.Size)
        Me.EstVib.AutoScrollMinSize = CType(resources.GetObject("EstVib.AutoScrollMinSize"), System.Drawing.Size)
        Me.EstVib.BackColor = System.Drawing.Color.White
        Me.EstVib.BackgroundImage = CType(resources.GetObject("EstVib.BackgroundImage"), System.Drawing.Image)
        Me.EstVib.ColorFondoExterior = System.Drawing.Color.WhiteSmoke
        Me.EstVib.ColorFondoInterior = System.Drawing.Color.White
        Me.EstVib.Dock = CType(resources.GetObject("EstVib.Dock"), System.Windows.Forms.DockStyle)
        Me.EstVib.Enabled = CType(resources.GetObject("EstVib.Enabled"), Boolean)
        Me.EstVib.Font = CType(resources.GetObject("EstVib.Font"), System.Drawing.Font)
        Me.EstVib.Fuente = New System.Drawing.Font("Arial", 9.0!)
        Me.EstVib.ImeMode = CType(resources.GetObject("EstVib.ImeMode"), System.Windows.Forms.ImeMode)
        Me.EstVib.Location = CType(resources.GetObject("EstVib.Location"), System.Drawing.Point)
        Me.EstVib.Name = "EstVib"
        Me.EstVib.RightToLeft = CType(resources.GetObject("EstVib.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.EstVib.Size = CType(resources.GetObject("EstVib.Size"), System.Drawing.Size)
        Me.EstVib.TabIndex = CType(resources.GetObject("EstVib.TabIndex"), Integer)
        Me.EstVib.TextoAxial = resources.GetString("EstVib.TextoAxial")
        Me.EstVib.TextoHorizontal = resources.GetString("EstVib.TextoHorizontal")
        Me.EstVib.TextoSinPuntos = resources.GetString("EstVib.TextoSinPuntos")
        Me.EstVib.TextoVertical = resources.GetString("EstVib.TextoVertical")
        Me.EstVib.Visible = CType(resources.GetObject("EstVib.Visible"), Boolean)
        '
        'TP_Mantenimientos
        '
        Me.TP_Mantenimientos.AccessibleDescription = resources.GetString("TP_Mantenimientos.AccessibleDescription")
        Me.TP_Mantenimientos.AccessibleName = resources.GetString("TP_Mantenimientos.AccessibleName")
        Me.TP_Mantenimientos.Anchor = CType(resources.GetObject("TP_Mantenimientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Mantenimientos.AutoScroll = CType(resources.GetObject("TP_Mantenimientos.AutoScroll"), Boolean)
        Me.TP_Mantenimientos.AutoScrollMargin = CType(resources.GetObject("TP_Mantenimientos.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Mantenimientos.AutoScrollMinSize = CType(resources.GetObject("TP_Mantenimientos.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Mantenimientos.BackgroundImage = CType(resources.GetObject("TP_Mantenimientos.BackgroundImage"), System.Drawing.Image)
        Me.TP_Mantenimientos.Controls.Add(Me.LV_Mantenimientos)
        Me.TP_Mantenimientos.Dock = CType(resources.GetObject("TP_Mantenimientos.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Mantenimientos.Enabled = CType(resources.GetObject("TP_Mantenimientos.Enabled"), Boolean)
        Me.TP_Mantenimientos.Font = CType(resources.GetObject("TP_Mantenimientos.Font"), System.Drawing.Font)
        Me.TP_Mantenimientos.ImageIndex = CType(resources.GetObject("TP_Mantenimientos.ImageIndex"), Integer)
        Me.TP_Mantenimientos.ImeMode = CType(resources.GetObject("TP_Mantenimientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Mantenimientos.Location = CType(resources.GetObject("TP_Mantenimientos.Location"), System.Drawing.Point)
        Me.TP_Mantenimientos.Name = "TP_Mantenimientos"
        Me.TP_Mantenimientos.RightToLeft = CType(resources.GetObject("TP_Mantenimientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Mantenimientos.Size = CType(resources.GetObject("TP_Mantenimientos.Size"), System.Drawing.Size)
        Me.TP_Mantenimientos.TabIndex = CType(resources.GetObject("TP_Mantenimientos.TabIndex"), Integer)
        Me.TP_Mantenimientos.Text = resources.GetString("TP_Mantenimientos.Text")
        Me.TP_Mantenimientos.ToolTipText = resources.GetString("TP_Mantenimientos.ToolTipText")
        Me.TP_Mantenimientos.Visible = CType(resources.GetObject("TP_Mantenimientos.Visible"), Boolean)
        '
        'LV_Mantenimientos
        '
        Me.LV_Mantenimientos.AccessibleDescription = resources.GetString("LV_Mantenimientos.AccessibleDescription")
        Me.LV_Mantenimientos.AccessibleName = resources.GetString("LV_Mantenimientos.AccessibleName")
        Me.LV_Mantenimientos.Alignment = CType(resources.GetObject("LV_Mantenimientos.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Mantenimientos.Anchor = CType(resources.GetObject("LV_Mantenimientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Mantenimientos.BackgroundImage = CType(resources.GetObject("LV_Mantenimientos.BackgroundImage"), System.Drawing.Image)
        Me.LV_Mantenimientos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col_Mant_Fecha, Me.Col_Mant_Titulo})
        Me.LV_Mantenimientos.Dock = CType(resources.GetObject("LV_Mantenimientos.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Mantenimientos.Enabled = CType(resources.GetObject("LV_Mantenimientos.Enabled"), Boolean)
        Me.LV_Mantenimientos.Font = CType(resources.GetObject("LV_Mantenimientos.Font"), System.Drawing.Font)
        Me.LV_Mantenimientos.FullRowSelect = True
        Me.LV_Mantenimientos.ImeMode = CType(resources.GetObject("LV_Mantenimientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Mantenimientos.LabelWrap = CType(resources.GetObject("LV_Mantenimientos.LabelWrap"), Boolean)
        Me.LV_Mantenimientos.Location = CType(resources.GetObject("LV_Mantenimientos.Location"), System.Drawing.Point)
        Me.LV_Mantenimientos.Name = "LV_Mantenimientos"
        Me.LV_Mantenimientos.RightToLeft = CType(resources.GetObject("LV_Mantenimientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Mantenimientos.Size = CType(resources.GetObject("LV_Mantenimientos.Size"), System.Drawing.Size)
        Me.LV_Mantenimientos.SmallImageList = Me.IL_AltoItems
        Me.LV_Mantenimientos.TabIndex = CType(resources.GetObject("LV_Mantenimientos.TabIndex"), Integer)
        Me.LV_Mantenimientos.Text = resources.GetString("LV_Mantenimientos.Text")
        Me.LV_Mantenimientos.View = System.Windows.Forms.View.Details
        Me.LV_Mantenimientos.Visible = CType(resources.GetObject("LV_Mantenimientos.Visible"), Boolean)
        '
        'Col_Mant_Fecha
        '
        Me.Col_Mant_Fecha.Text = resources.GetString("Col_Mant_Fecha.Text")
        Me.Col_Mant_Fecha.TextAlign = CType(resources.GetObject("Col_Mant_Fecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Mant_Fecha.Width = CType(resources.GetObject("Col_Mant_Fecha.Width"), Integer)
        '
        'Col_Mant_Titulo
        '
        Me.Col_Mant_Titulo.Text = resources.GetString("Col_Mant_Titulo.Text")
        Me.Col_Mant_Titulo.TextAlign = CType(resources.GetObject("Col_Mant_Titulo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Mant_Titulo.Width = CType(resources.GetObject("Col_Mant_Titulo.Width"), Integer)
        '
        'IL_AltoItems
        '
        Me.IL_AltoItems.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_AltoItems.ImageSize = CType(resources.GetObject("IL_AltoItems.ImageSize"), System.Drawing.Size)
        Me.IL_AltoItems.ImageStream = CType(resources.GetObject("IL_AltoItems.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_AltoItems.TransparentColor = System.Drawing.Color.White
        '
        'TP_Corriente
        '
        Me.TP_Corriente.AccessibleDescription = resources.GetString("TP_Corriente.AccessibleDescription")
        Me.TP_Corriente.AccessibleName = resources.GetString("TP_Corriente.AccessibleName")
        Me.TP_Corriente.Anchor = CType(resources.GetObject("TP_Corriente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Corriente.AutoScroll = CType(resources.GetObject("TP_Corriente.AutoScroll"), Boolean)
        Me.TP_Corriente.AutoScrollMargin = CType(resources.GetObject("TP_Corriente.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Corriente.AutoScrollMinSize = CType(resources.GetObject("TP_Corriente.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Corriente.BackColor = System.Drawing.Color.White
        Me.TP_Corriente.BackgroundImage = CType(resources.GetObject("TP_Corriente.BackgroundImage"), System.Drawing.Image)
        Me.TP_Corriente.Controls.Add(Me.ListaDeCorriente)
        Me.TP_Corriente.Dock = CType(resources.GetObject("TP_Corriente.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Corriente.Enabled = CType(resources.GetObject("TP_Corriente.Enabled"), Boolean)
        Me.TP_Corriente.Font = CType(resources.GetObject("TP_Corriente.Font"), System.Drawing.Font)
        Me.TP_Corriente.ImageIndex = CType(resources.GetObject("TP_Corriente.ImageIndex"), Integer)
        Me.TP_Corriente.ImeMode = CType(resources.GetObject("TP_Corriente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Corriente.Location = CType(resources.GetObject("TP_Corriente.Location"), System.Drawing.Point)
        Me.TP_Corriente.Name = "TP_Corriente"
        Me.TP_Corriente.RightToLeft = CType(resources.GetObject("TP_Corriente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Corriente.Size = CType(resources.GetObject("TP_Corriente.Size"), System.Drawing.Size)
        Me.TP_Corriente.TabIndex = CType(resources.GetObject("TP_Corriente.TabIndex"), Integer)
        Me.TP_Corriente.Text = resources.GetString("TP_Corriente.Text")
        Me.TP_Corriente.ToolTipText = resources.GetString("TP_Corriente.ToolTipText")
        Me.TP_Corriente.Visible = CType(resources.GetObject("TP_Corriente.Visible"), Boolean)
        '
        'ListaDeCorriente
        '
        Me.ListaDeCorriente.AccessibleDescription = resources.GetString("ListaDeCorriente.AccessibleDescription")
        Me.ListaDeCorriente.AccessibleName = resources.GetString("ListaDeCorriente.AccessibleName")
        Me.ListaDeCorriente.Anchor = CType(resources.GetObject("ListaDeCorriente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ListaDeCorriente.AutoScroll = CType(resources.GetObject("ListaDeCorriente.AutoScroll"), Boolean)
        Me.ListaDeCorriente.AutoScrollMargin = CType(resources.GetObject("ListaDeCorriente.AutoScrollMargin"), System.Drawing.Size)
        Me.ListaDeCorriente.AutoScrollMinSize = CType(resources.GetObject("ListaDeCorriente.AutoScrollMinSize"), System.Drawing.Size)
        Me.ListaDeCorriente.BackgroundImage = CType(resources.GetObject("ListaDeCorriente.BackgroundImage"), System.Drawing.Image)
        Me.ListaDeCorriente.Dock = CType(resources.GetObject("ListaDeCorriente.Dock"), System.Windows.Forms.DockStyle)
        Me.ListaDeCorriente.Enabled = CType(resources.GetObject("ListaDeCorriente.Enabled"), Boolean)
        Me.ListaDeCorriente.Font = CType(resources.GetObject("ListaDeCorriente.Font"), System.Drawing.Font)
        Me.ListaDeCorriente.ImeMode = CType(resources.GetObject("ListaDeCorriente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ListaDeCorriente.ListaDeVibraciones = False
        Me.ListaDeCorriente.Location = CType(resources.GetObject("ListaDeCorriente.Location"), System.Drawing.Point)
        Me.ListaDeCorriente.Name = "ListaDeCorriente"
        Me.ListaDeCorriente.RightToLeft = CType(resources.GetObject("ListaDeCorriente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ListaDeCorriente.Size = CType(resources.GetObject("ListaDeCorriente.Size"), System.Drawing.Size)
        Me.ListaDeCorriente.TabIndex = CType(resources.GetObject("ListaDeCorriente.TabIndex"), Integer)
        Me.ListaDeCorriente.Visible = CType(resources.GetObject("ListaDeCorriente.Visible"), Boolean)
        '
        'TP_Imagen
        '
        Me.TP_Imagen.AccessibleDescription = resources.GetString("TP_Imagen.AccessibleDescription")
        Me.TP_Imagen.AccessibleName = resources.GetString("TP_Imagen.AccessibleName")
        Me.TP_Imagen.Anchor = CType(resources.GetObject("TP_Imagen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Imagen.AutoScroll = CType(resources.GetObject("TP_Imagen.AutoScroll"), Boolean)
        Me.TP_Imagen.AutoScrollMargin = CType(resources.GetObject("TP_Imagen.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Imagen.AutoScrollMinSize = CType(resources.GetObject("TP_Imagen.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Imagen.BackColor = System.Drawing.Color.White
        Me.TP_Imagen.BackgroundImage = CType(resources.GetObject("TP_Imagen.BackgroundImage"), System.Drawing.Image)
        Me.TP_Imagen.Controls.Add(Me.PB_Maquina)
        Me.TP_Imagen.Dock = CType(resources.GetObject("TP_Imagen.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Imagen.Enabled = CType(resources.GetObject("TP_Imagen.Enabled"), Boolean)
        Me.TP_Imagen.Font = CType(resources.GetObject("TP_Imagen.Font"), System.Drawing.Font)
        Me.TP_Imagen.ImageIndex = CType(resources.GetObject("TP_Imagen.ImageIndex"), Integer)
        Me.TP_Imagen.ImeMode = CType(resources.GetObject("TP_Imagen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Imagen.Location = CType(resources.GetObject("TP_Imagen.Location"), System.Drawing.Point)
        Me.TP_Imagen.Name = "TP_Imagen"
        Me.TP_Imagen.RightToLeft = CType(resources.GetObject("TP_Imagen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Imagen.Size = CType(resources.GetObject("TP_Imagen.Size"), System.Drawing.Size)
        Me.TP_Imagen.TabIndex = CType(resources.GetObject("TP_Imagen.TabIndex"), Integer)
        Me.TP_Imagen.Text = resources.GetString("TP_Imagen.Text")
        Me.TP_Imagen.ToolTipText = resources.GetString("TP_Imagen.ToolTipText")
        Me.TP_Imagen.Visible = CType(resources.GetObject("TP_Imagen.Visible"), Boolean)
        '
        'PB_Maquina
        '
        Me.PB_Maquina.AccessibleDescription = resources.GetString("PB_Maquina.AccessibleDescription")
        Me.PB_Maquina.AccessibleName = resources.GetString("PB_Maquina.AccessibleName")
        Me.PB_Maquina.Anchor = CType(resources.GetObject("PB_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Maquina.BackgroundImage = CType(resources.GetObject("PB_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.PB_Maquina.Dock = CType(resources.GetObject("PB_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Maquina.Enabled = CType(resources.GetObject("PB_Maquina.Enabled"), Boolean)
        Me.PB_Maquina.Font = CType(resources.GetObject("PB_Maquina.Font"), System.Drawing.Font)
        Me.PB_Maquina.Image = CType(resources.GetObject("PB_Maquina.Image"), System.Drawing.Image)
        Me.PB_Maquina.ImeMode = CType(resources.GetObject("PB_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Maquina.Location = CType(resources.GetObject("PB_Maquina.Location"), System.Drawing.Point)
        Me.PB_Maquina.Name = "PB_Maquina"
        Me.PB_Maquina.RightToLeft = CType(resources.GetObject("PB_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Maquina.Size = CType(resources.GetObject("PB_Maquina.Size"), System.Drawing.Size)
        Me.PB_Maquina.SizeMode = CType(resources.GetObject("PB_Maquina.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Maquina.TabIndex = CType(resources.GetObject("PB_Maquina.TabIndex"), Integer)
        Me.PB_Maquina.TabStop = False
        Me.PB_Maquina.Text = resources.GetString("PB_Maquina.Text")
        Me.PB_Maquina.Visible = CType(resources.GetObject("PB_Maquina.Visible"), Boolean)
        '
        'TP_Diagnosticos
        '
        Me.TP_Diagnosticos.AccessibleDescription = resources.GetString("TP_Diagnosticos.AccessibleDescription")
        Me.TP_Diagnosticos.AccessibleName = resources.GetString("TP_Diagnosticos.AccessibleName")
        Me.TP_Diagnosticos.Anchor = CType(resources.GetObject("TP_Diagnosticos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Diagnosticos.AutoScroll = CType(resources.GetObject("TP_Diagnosticos.AutoScroll"), Boolean)
        Me.TP_Diagnosticos.AutoScrollMargin = CType(resources.GetObject("TP_Diagnosticos.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Diagnosticos.AutoScrollMinSize = CType(resources.GetObject("TP_Diagnosticos.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Diagnosticos.BackColor = System.Drawing.Color.White
        Me.TP_Diagnosticos.BackgroundImage = CType(resources.GetObject("TP_Diagnosticos.BackgroundImage"), System.Drawing.Image)
        Me.TP_Diagnosticos.Controls.Add(Me.LV_Diagnosticos)
        Me.TP_Diagnosticos.Dock = CType(resources.GetObject("TP_Diagnosticos.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Diagnosticos.Enabled = CType(resources.GetObject("TP_Diagnosticos.Enabled"), Boolean)
        Me.TP_Diagnosticos.Font = CType(resources.GetObject("TP_Diagnosticos.Font"), System.Drawing.Font)
        Me.TP_Diagnosticos.ImageIndex = CType(resources.GetObject("TP_Diagnosticos.ImageIndex"), Integer)
        Me.TP_Diagnosticos.ImeMode = CType(resources.GetObject("TP_Diagnosticos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Diagnosticos.Location = CType(resources.GetObject("TP_Diagnosticos.Location"), System.Drawing.Point)
        Me.TP_Diagnosticos.Name = "TP_Diagnosticos"
        Me.TP_Diagnosticos.RightToLeft = CType(resources.GetObject("TP_Diagnosticos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Diagnosticos.Size = CType(resources.GetObject("TP_Diagnosticos.Size"), System.Drawing.Size)
        Me.TP_Diagnosticos.TabIndex = CType(resources.GetObject("TP_Diagnosticos.TabIndex"), Integer)
        Me.TP_Diagnosticos.Text = resources.GetString("TP_Diagnosticos.Text")
        Me.TP_Diagnosticos.ToolTipText = resources.GetString("TP_Diagnosticos.ToolTipText")
        Me.TP_Diagnosticos.Visible = CType(resources.GetObject("TP_Diagnosticos.Visible"), Boolean)
        '
        'LV_Diagnosticos
        '
        Me.LV_Diagnosticos.AccessibleDescription = resources.GetString("LV_Diagnosticos.AccessibleDescription")
        Me.LV_Diagnosticos.AccessibleName = resources.GetString("LV_Diagnosticos.AccessibleName")
        Me.LV_Diagnosticos.Alignment = CType(resources.GetObject("LV_Diagnosticos.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Diagnosticos.Anchor = CType(resources.GetObject("LV_Diagnosticos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Diagnosticos.BackgroundImage = CType(resources.GetObject("LV_Diagnosticos.BackgroundImage"), System.Drawing.Image)
        Me.LV_Diagnosticos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col_Diag_Fecha, Me.Col_Diag_Observacion, Me.Col_Diag_Prioridad, Me.Col_Diag_ObsCumplida, Me.Col_Diag_Falla})
        Me.LV_Diagnosticos.Dock = CType(resources.GetObject("LV_Diagnosticos.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Diagnosticos.Enabled = CType(resources.GetObject("LV_Diagnosticos.Enabled"), Boolean)
        Me.LV_Diagnosticos.Font = CType(resources.GetObject("LV_Diagnosticos.Font"), System.Drawing.Font)
        Me.LV_Diagnosticos.FullRowSelect = True
        Me.LV_Diagnosticos.ImeMode = CType(resources.GetObject("LV_Diagnosticos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Diagnosticos.LabelWrap = CType(resources.GetObject("LV_Diagnosticos.LabelWrap"), Boolean)
        Me.LV_Diagnosticos.Location = CType(resources.GetObject("LV_Diagnosticos.Location"), System.Drawing.Point)
        Me.LV_Diagnosticos.Name = "LV_Diagnosticos"
        Me.LV_Diagnosticos.RightToLeft = CType(resources.GetObject("LV_Diagnosticos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Diagnosticos.Size = CType(resources.GetObject("LV_Diagnosticos.Size"), System.Drawing.Size)
        Me.LV_Diagnosticos.SmallImageList = Me.IL_AltoItems
        Me.LV_Diagnosticos.TabIndex = CType(resources.GetObject("LV_Diagnosticos.TabIndex"), Integer)
        Me.LV_Diagnosticos.Text = resources.GetString("LV_Diagnosticos.Text")
        Me.LV_Diagnosticos.View = System.Windows.Forms.View.Details
        Me.LV_Diagnosticos.Visible = CType(resources.GetObject("LV_Diagnosticos.Visible"), Boolean)
        '
        'Col_Diag_Fecha
        '
        Me.Col_Diag_Fecha.Text = resources.GetString("Col_Diag_Fecha.Text")
        Me.Col_Diag_Fecha.TextAlign = CType(resources.GetObject("Col_Diag_Fecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Diag_Fecha.Width = CType(resources.GetObject("Col_Diag_Fecha.Width"), Integer)
        '
        'Col_Diag_Observacion
        '
        Me.Col_Diag_Observacion.Text = resources.GetString("Col_Diag_Observacion.Text")
        Me.Col_Diag_Observacion.TextAlign = CType(resources.GetObject("Col_Diag_Observacion.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Diag_Observacion.Width = CType(resources.GetObject("Col_Diag_Observacion.Width"), Integer)
        '
        'Col_Diag_Prioridad
        '
        Me.Col_Diag_Prioridad.Text = resources.GetString("Col_Diag_Prioridad.Text")
        Me.Col_Diag_Prioridad.TextAlign = CType(resources.GetObject("Col_Diag_Prioridad.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Diag_Prioridad.Width = CType(resources.GetObject("Col_Diag_Prioridad.Width"), Integer)
        '
        'Col_Diag_ObsCumplida
        '
        Me.Col_Diag_ObsCumplida.Text = resources.GetString("Col_Diag_ObsCumplida.Text")
        Me.Col_Diag_ObsCumplida.TextAlign = CType(resources.GetObject("Col_Diag_ObsCumplida.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Diag_ObsCumplida.Width = CType(resources.GetObject("Col_Diag_ObsCumplida.Width"), Integer)
        '
        'Col_Diag_Falla
        '
        Me.Col_Diag_Falla.Text = resources.GetString("Col_Diag_Falla.Text")
        Me.Col_Diag_Falla.TextAlign = CType(resources.GetObject("Col_Diag_Falla.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Diag_Falla.Width = CType(resources.GetObject("Col_Diag_Falla.Width"), Integer)
        '
        'IL_Estado
        '
        Me.IL_Estado.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Estado.ImageSize = CType(resources.GetObject("IL_Estado.ImageSize"), System.Drawing.Size)
        Me.IL_Estado.TransparentColor = System.Drawing.Color.White
        '
        'P_Puntos
        '
        Me.P_Puntos.AccessibleDescription = resources.GetString("P_Puntos.AccessibleDescription")
        Me.P_Puntos.AccessibleName = resources.GetString("P_Puntos.AccessibleName")
        Me.P_Puntos.Anchor = CType(resources.GetObject("P_Puntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Puntos.AutoScroll = CType(resources.GetObject("P_Puntos.AutoScroll"), Boolean)
        Me.P_Puntos.AutoScrollMargin = CType(resources.GetObject("P_Puntos.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Puntos.AutoScrollMinSize = CType(resources.GetObject("P_Puntos.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Puntos.BackgroundImage = CType(resources.GetObject("P_Puntos.BackgroundImage"), System.Drawing.Image)
        Me.P_Puntos.Controls.Add(Me.TC_Puntos)
        Me.P_Puntos.Controls.Add(Me.CtrlPuntos)
        Me.P_Puntos.Dock = CType(resources.GetObject("P_Puntos.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Puntos.Enabled = CType(resources.GetObject("P_Puntos.Enabled"), Boolean)
        Me.P_Puntos.Font = CType(resources.GetObject("P_Puntos.Font"), System.Drawing.Font)
        Me.P_Puntos.ImeMode = CType(resources.GetObject("P_Puntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Puntos.Location = CType(resources.GetObject("P_Puntos.Location"), System.Drawing.Point)
        Me.P_Puntos.Name = "P_Puntos"
        Me.P_Puntos.RightToLeft = CType(resources.GetObject("P_Puntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Puntos.Size = CType(resources.GetObject("P_Puntos.Size"), System.Drawing.Size)
        Me.P_Puntos.TabIndex = CType(resources.GetObject("P_Puntos.TabIndex"), Integer)
        Me.P_Puntos.Text = resources.GetString("P_Puntos.Text")
        Me.P_Puntos.Visible = CType(resources.GetObject("P_Puntos.Visible"), Boolean)
        '
        'TC_Puntos
        '
        Me.TC_Puntos.AccessibleDescription = resources.GetString("TC_Puntos.AccessibleDescription")
        Me.TC_Puntos.AccessibleName = resources.GetString("TC_Puntos.AccessibleName")
        Me.TC_Puntos.Alignment = CType(resources.GetObject("TC_Puntos.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Puntos.Anchor = CType(resources.GetObject("TC_Puntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Puntos.Appearance = CType(resources.GetObject("TC_Puntos.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Puntos.BackgroundImage = CType(resources.GetObject("TC_Puntos.BackgroundImage"), System.Drawing.Image)
        Me.TC_Puntos.Controls.Add(Me.TP_Tendencia)
        Me.TC_Puntos.Controls.Add(Me.TP_Espectros)
        Me.TC_Puntos.Controls.Add(Me.TP_Fdo)
        Me.TC_Puntos.Dock = CType(resources.GetObject("TC_Puntos.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Puntos.Enabled = CType(resources.GetObject("TC_Puntos.Enabled"), Boolean)
        Me.TC_Puntos.Font = CType(resources.GetObject("TC_Puntos.Font"), System.Drawing.Font)
        Me.TC_Puntos.ImeMode = CType(resources.GetObject("TC_Puntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Puntos.ItemSize = CType(resources.GetObject("TC_Puntos.ItemSize"), System.Drawing.Size)
        Me.TC_Puntos.Location = CType(resources.GetObject("TC_Puntos.Location"), System.Drawing.Point)
        Me.TC_Puntos.Name = "TC_Puntos"
        Me.TC_Puntos.Padding = CType(resources.GetObject("TC_Puntos.Padding"), System.Drawing.Point)
        Me.TC_Puntos.RightToLeft = CType(resources.GetObject("TC_Puntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Puntos.SelectedIndex = 0
        Me.TC_Puntos.ShowToolTips = CType(resources.GetObject("TC_Puntos.ShowToolTips"), Boolean)
        Me.TC_Puntos.Size = CType(resources.GetObject("TC_Puntos.Size"), System.Drawing.Size)
        Me.TC_Puntos.TabIndex = CType(resources.GetObject("TC_Puntos.TabIndex"), Integer)
        Me.TC_Puntos.Text = resources.GetString("TC_Puntos.Text")
        Me.TC_Puntos.Visible = CType(resources.GetObject("TC_Puntos.Visible"), Boolean)
        '
        'TP_Tendencia
        '
        Me.TP_Tendencia.AccessibleDescription = resources.GetString("TP_Tendencia.AccessibleDescription")
        Me.TP_Tendencia.AccessibleName = resources.GetString("TP_Tendencia.AccessibleName")
        Me.TP_Tendencia.Anchor = CType(resources.GetObject("TP_Tendencia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Tendencia.AutoScroll = CType(resources.GetObject("TP_Tendencia.AutoScroll"), Boolean)
        Me.TP_Tendencia.AutoScrollMargin = CType(resources.GetObject("TP_Tendencia.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Tendencia.AutoScrollMinSize = CType(resources.GetObject("TP_Tendencia.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Tendencia.BackgroundImage = CType(resources.GetObject("TP_Tendencia.BackgroundImage"), System.Drawing.Image)
        Me.TP_Tendencia.Controls.Add(Me.PreviewTend)
        Me.TP_Tendencia.Dock = CType(resources.GetObject("TP_Tendencia.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Tendencia.Enabled = CType(resources.GetObject("TP_Tendencia.Enabled"), Boolean)
        Me.TP_Tendencia.Font = CType(resources.GetObject("TP_Tendencia.Font"), System.Drawing.Font)
        Me.TP_Tendencia.ImageIndex = CType(resources.GetObject("TP_Tendencia.ImageIndex"), Integer)
        Me.TP_Tendencia.ImeMode = CType(resources.GetObject("TP_Tendencia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Tendencia.Location = CType(resources.GetObject("TP_Tendencia.Location"), System.Drawing.Point)
        Me.TP_Tendencia.Name = "TP_Tendencia"
        Me.TP_Tendencia.RightToLeft = CType(resources.GetObject("TP_Tendencia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Tendencia.Size = CType(resources.GetObject("TP_Tendencia.Size"), System.Drawing.Size)
        Me.TP_Tendencia.TabIndex = CType(resources.GetObject("TP_Tendencia.TabIndex"), Integer)
        Me.TP_Tendencia.Text = resources.GetString("TP_Tendencia.Text")
        Me.TP_Tendencia.ToolTipText = resources.GetString("TP_Tendencia.ToolTipText")
        Me.TP_Tendencia.Visible = CType(resources.GetObject("TP_Tendencia.Visible"), Boolean)
        '
        'PreviewTend
        '
        Me.PreviewTend.AccessibleDescription = resources.GetString("PreviewTend.AccessibleDescription")
        Me.PreviewTend.AccessibleName = resources.GetString("PreviewTend.AccessibleName")
        Me.PreviewTend.ActualizarPorRegiones = True
        Me.PreviewTend.Anchor = CType(resources.GetObject("PreviewTend.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PreviewTend.AutoScroll = CType(resources.GetObject("PreviewTend.AutoScroll"), Boolean)
        Me.PreviewTend.AutoScrollMargin = CType(resources.GetObject("PreviewTend.AutoScrollMargin"), System.Drawing.Size)
        Me.PreviewTend.AutoScrollMinSize = CType(resources.GetObject("PreviewTend.AutoScrollMinSize"), System.Drawing.Size)
        Me.PreviewTend.BackgroundImage = CType(resources.GetObject("PreviewTend.BackgroundImage"), System.Drawing.Image)
        Me.PreviewTend.Dock = CType(resources.GetObject("PreviewTend.Dock"), System.Windows.Forms.DockStyle)
        Me.PreviewTend.Enabled = CType(resources.GetObject("PreviewTend.Enabled"), Boolean)
        Me.PreviewTend.Font = CType(resources.GetObject("PreviewTend.Font"), System.Drawing.Font)
        Me.PreviewTend.ImeMode = CType(resources.GetObject("PreviewTend.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PreviewTend.Location = CType(resources.GetObject("PreviewTend.Location"), System.Drawing.Point)
        Me.PreviewTend.Name = "PreviewTend"
        Me.PreviewTend.RightToLeft = CType(resources.GetObject("PreviewTend.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PreviewTend.Size = CType(resources.GetObject("PreviewTend.Size"), System.Drawing.Size)
        Me.PreviewTend.TabIndex = CType(resources.GetObject("PreviewTend.TabIndex"), Integer)
        Me.PreviewTend.Visible = CType(resources.GetObject("PreviewTend.Visible"), Boolean)
        '
        'TP_Espectros
        '
        Me.TP_Espectros.AccessibleDescription = resources.GetString("TP_Espectros.AccessibleDescription")
        Me.TP_Espectros.AccessibleName = resources.GetString("TP_Espectros.AccessibleName")
        Me.TP_Espectros.Anchor = CType(resources.GetObject("TP_Espectros.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Espectros.AutoScroll = CType(resources.GetObject("TP_Espectros.AutoScroll"), Boolean)
        Me.TP_Espectros.AutoScrollMargin = CType(resources.GetObject("TP_Espectros.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Espectros.AutoScrollMinSize = CType(resources.GetObject("TP_Espectros.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Espectros.BackgroundImage = CType(resources.GetObject("TP_Espectros.BackgroundImage"), System.Drawing.Image)
        Me.TP_Espectros.Controls.Add(Me.PreviewEsp)
        Me.TP_Espectros.Dock = CType(resources.GetObject("TP_Espectros.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Espectros.Enabled = CType(resources.GetObject("TP_Espectros.Enabled"), Boolean)
        Me.TP_Espectros.Font = CType(resources.GetObject("TP_Espectros.Font"), System.Drawing.Font)
        Me.TP_Espectros.ImageIndex = CType(resources.GetObject("TP_Espectros.ImageIndex"), Integer)
        Me.TP_Espectros.ImeMode = CType(resources.GetObject("TP_Espectros.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Espectros.Location = CType(resources.GetObject("TP_Espectros.Location"), System.Drawing.Point)
        Me.TP_Espectros.Name = "TP_Espectros"
        Me.TP_Espectros.RightToLeft = CType(resources.GetObject("TP_Espectros.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Espectros.Size = CType(resources.GetObject("TP_Espectros.Size"), System.Drawing.Size)
        Me.TP_Espectros.TabIndex = CType(resources.GetObject("TP_Espectros.TabIndex"), Integer)
        Me.TP_Espectros.Text = resources.GetString("TP_Espectros.Text")
        Me.TP_Espectros.ToolTipText = resources.GetString("TP_Espectros.ToolTipText")
        Me.TP_Espectros.Visible = CType(resources.GetObject("TP_Espectros.Visible"), Boolean)
        '
        'PreviewEsp
        '
        Me.PreviewEsp.AccessibleDescription = resources.GetString("PreviewEsp.AccessibleDescription")
        Me.PreviewEsp.AccessibleName = resources.GetString("PreviewEsp.AccessibleName")
        Me.PreviewEsp.ActualizarPorRegiones = True
        Me.PreviewEsp.Anchor = CType(resources.GetObject("PreviewEsp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PreviewEsp.AutoScroll = CType(resources.GetObject("PreviewEsp.AutoScroll"), Boolean)
        Me.PreviewEsp.AutoScrollMargin = CType(resources.GetObject("PreviewEsp.AutoScrollMargin"), System.Drawing.Size)
        Me.PreviewEsp.AutoScrollMinSize = CType(resources.GetObject("PreviewEsp.AutoScrollMinSize"), System.Drawing.Size)
        Me.PreviewEsp.BackgroundImage = CType(resources.GetObject("PreviewEsp.BackgroundImage"), System.Drawing.Image)
        Me.PreviewEsp.Dock = CType(resources.GetObject("PreviewEsp.Dock"), System.Windows.Forms.DockStyle)
        Me.PreviewEsp.Enabled = CType(resources.GetObject("PreviewEsp.Enabled"), Boolean)
        Me.PreviewEsp.Font = CType(resources.GetObject("PreviewEsp.Font"), System.Drawing.Font)
        Me.PreviewEsp.ImeMode = CType(resources.GetObject("PreviewEsp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PreviewEsp.Location = CType(resources.GetObject("PreviewEsp.Location"), System.Drawing.Point)
        Me.PreviewEsp.Name = "PreviewEsp"
        Me.PreviewEsp.RightToLeft = CType(resources.GetObject("PreviewEsp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PreviewEsp.Size = CType(resources.GetObject("PreviewEsp.Size"), System.Drawing.Size)
        Me.PreviewEsp.TabIndex = CType(resources.GetObject("PreviewEsp.TabIndex"), Integer)
        Me.PreviewEsp.Visible = CType(resources.GetObject("PreviewEsp.Visible"), Boolean)
        '
        'TP_Fdo
        '
        Me.TP_Fdo.AccessibleDescription = resources.GetString("TP_Fdo.AccessibleDescription")
        Me.TP_Fdo.AccessibleName = resources.GetString("TP_Fdo.AccessibleName")
        Me.TP_Fdo.Anchor = CType(resources.GetObject("TP_Fdo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Fdo.AutoScroll = CType(resources.GetObject("TP_Fdo.AutoScroll"), Boolean)
        Me.TP_Fdo.AutoScrollMargin = CType(resources.GetObject("TP_Fdo.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Fdo.AutoScrollMinSize = CType(resources.GetObject("TP_Fdo.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Fdo.BackgroundImage = CType(resources.GetObject("TP_Fdo.BackgroundImage"), System.Drawing.Image)
        Me.TP_Fdo.Controls.Add(Me.PreviewFdo)
        Me.TP_Fdo.Dock = CType(resources.GetObject("TP_Fdo.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Fdo.Enabled = CType(resources.GetObject("TP_Fdo.Enabled"), Boolean)
        Me.TP_Fdo.Font = CType(resources.GetObject("TP_Fdo.Font"), System.Drawing.Font)
        Me.TP_Fdo.ImageIndex = CType(resources.GetObject("TP_Fdo.ImageIndex"), Integer)
        Me.TP_Fdo.ImeMode = CType(resources.GetObject("TP_Fdo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Fdo.Location = CType(resources.GetObject("TP_Fdo.Location"), System.Drawing.Point)
        Me.TP_Fdo.Name = "TP_Fdo"
        Me.TP_Fdo.RightToLeft = CType(resources.GetObject("TP_Fdo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Fdo.Size = CType(resources.GetObject("TP_Fdo.Size"), System.Drawing.Size)
        Me.TP_Fdo.TabIndex = CType(resources.GetObject("TP_Fdo.TabIndex"), Integer)
        Me.TP_Fdo.Text = resources.GetString("TP_Fdo.Text")
        Me.TP_Fdo.ToolTipText = resources.GetString("TP_Fdo.ToolTipText")
        Me.TP_Fdo.Visible = CType(resources.GetObject("TP_Fdo.Visible"), Boolean)
        '
        'PreviewFdo
        '
        Me.PreviewFdo.AccessibleDescription = resources.GetString("PreviewFdo.AccessibleDescription")
        Me.PreviewFdo.AccessibleName = resources.GetString("PreviewFdo.AccessibleName")
        Me.PreviewFdo.ActualizarPorRegiones = True
        Me.PreviewFdo.Anchor = CType(resources.GetObject("PreviewFdo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PreviewFdo.AutoScroll = CType(resources.GetObject("PreviewFdo.AutoScroll"), Boolean)
        Me.PreviewFdo.AutoScrollMargin = CType(resources.GetObject("PreviewFdo.AutoScrollMargin"), System.Drawing.Size)
        Me.PreviewFdo.AutoScrollMinSize = CType(resources.GetObject("PreviewFdo.AutoScrollMinSize"), System.Drawing.Size)
        Me.PreviewFdo.BackgroundImage = CType(resources.GetObject("PreviewFdo.BackgroundImage"), System.Drawing.Image)
        Me.PreviewFdo.Dock = CType(resources.GetObject("PreviewFdo.Dock"), System.Windows.Forms.DockStyle)
        Me.PreviewFdo.Enabled = CType(resources.GetObject("PreviewFdo.Enabled"), Boolean)
        Me.PreviewFdo.Font = CType(resources.GetObject("PreviewFdo.Font"), System.Drawing.Font)
        Me.PreviewFdo.ImeMode = CType(resources.GetObject("PreviewFdo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PreviewFdo.Location = CType(resources.GetObject("PreviewFdo.Location"), System.Drawing.Point)
        Me.PreviewFdo.Name = "PreviewFdo"
        Me.PreviewFdo.RightToLeft = CType(resources.GetObject("PreviewFdo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PreviewFdo.Size = CType(resources.GetObject("PreviewFdo.Size"), System.Drawing.Size)
        Me.PreviewFdo.TabIndex = CType(resources.GetObject("PreviewFdo.TabIndex"), Integer)
        Me.PreviewFdo.Visible = CType(resources.GetObject("PreviewFdo.Visible"), Boolean)
        '
        'CtrlPuntos
        '
        Me.CtrlPuntos.AccessibleDescription = resources.GetString("CtrlPuntos.AccessibleDescription")
        Me.CtrlPuntos.AccessibleName = resources.GetString("CtrlPuntos.AccessibleName")
        Me.CtrlPuntos.Anchor = CType(resources.GetObject("CtrlPuntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlPuntos.AutoScroll = CType(resources.GetObject("CtrlPuntos.AutoScroll"), Boolean)
        Me.CtrlPuntos.AutoScrollMargin = CType(resources.GetObject("CtrlPuntos.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlPuntos.AutoScrollMinSize = CType(resources.GetObject("CtrlPuntos.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlPuntos.BackgroundImage = CType(resources.GetObject("CtrlPuntos.BackgroundImage"), System.Drawing.Image)
        Me.CtrlPuntos.CruzVisible = True
        Me.CtrlPuntos.Dock = CType(resources.GetObject("CtrlPuntos.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlPuntos.Enabled = CType(resources.GetObject("CtrlPuntos.Enabled"), Boolean)
        Me.CtrlPuntos.Font = CType(resources.GetObject("CtrlPuntos.Font"), System.Drawing.Font)
        Me.CtrlPuntos.HeaderText = resources.GetString("CtrlPuntos.HeaderText")
        Me.CtrlPuntos.HeaderVisible = True
        Me.CtrlPuntos.ImeMode = CType(resources.GetObject("CtrlPuntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlPuntos.Location = CType(resources.GetObject("CtrlPuntos.Location"), System.Drawing.Point)
        Me.CtrlPuntos.Name = "CtrlPuntos"
        Me.CtrlPuntos.RightToLeft = CType(resources.GetObject("CtrlPuntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlPuntos.Size = CType(resources.GetObject("CtrlPuntos.Size"), System.Drawing.Size)
        Me.CtrlPuntos.TabIndex = CType(resources.GetObject("CtrlPuntos.TabIndex"), Integer)
        Me.CtrlPuntos.Visible = CType(resources.GetObject("CtrlPuntos.Visible"), Boolean)
        '
        'IL_Puntos
        '
        Me.IL_Puntos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Puntos.ImageSize = CType(resources.GetObject("IL_Puntos.ImageSize"), System.Drawing.Size)
        Me.IL_Puntos.TransparentColor = System.Drawing.Color.White
        '
        'CM_Diagnóstico
        '
        Me.CM_Diagnóstico.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Diag_Eliminar, Me.MI_Diag_Sep, Me.MI_Diag_Propiedades})
        Me.CM_Diagnóstico.RightToLeft = CType(resources.GetObject("CM_Diagnóstico.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Diag_Eliminar
        '
        Me.MI_Diag_Eliminar.Enabled = CType(resources.GetObject("MI_Diag_Eliminar.Enabled"), Boolean)
        Me.MI_Diag_Eliminar.Index = 0
        Me.MI_Diag_Eliminar.Shortcut = CType(resources.GetObject("MI_Diag_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Diag_Eliminar.ShowShortcut = CType(resources.GetObject("MI_Diag_Eliminar.ShowShortcut"), Boolean)
        Me.MI_Diag_Eliminar.Text = resources.GetString("MI_Diag_Eliminar.Text")
        Me.MI_Diag_Eliminar.Visible = CType(resources.GetObject("MI_Diag_Eliminar.Visible"), Boolean)
        '
        'MI_Diag_Sep
        '
        Me.MI_Diag_Sep.Enabled = CType(resources.GetObject("MI_Diag_Sep.Enabled"), Boolean)
        Me.MI_Diag_Sep.Index = 1
        Me.MI_Diag_Sep.Shortcut = CType(resources.GetObject("MI_Diag_Sep.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Diag_Sep.ShowShortcut = CType(resources.GetObject("MI_Diag_Sep.ShowShortcut"), Boolean)
        Me.MI_Diag_Sep.Text = resources.GetString("MI_Diag_Sep.Text")
        Me.MI_Diag_Sep.Visible = CType(resources.GetObject("MI_Diag_Sep.Visible"), Boolean)
        '
        'MI_Diag_Propiedades
        '
        Me.MI_Diag_Propiedades.Enabled = CType(resources.GetObject("MI_Diag_Propiedades.Enabled"), Boolean)
        Me.MI_Diag_Propiedades.Index = 2
        Me.MI_Diag_Propiedades.Shortcut = CType(resources.GetObject("MI_Diag_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Diag_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Diag_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Diag_Propiedades.Text = resources.GetString("MI_Diag_Propiedades.Text")
        Me.MI_Diag_Propiedades.Visible = CType(resources.GetObject("MI_Diag_Propiedades.Visible"), Boolean)
        '
        'CM_Mantenimiento
        '
        Me.CM_Mantenimiento.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Mant_Eliminar, Me.MI_Mant_Sep, Me.MI_Mant_Propiedades})
        Me.CM_Mantenimiento.RightToLeft = CType(resources.GetObject("CM_Mantenimiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Mant_Eliminar
        '
        Me.MI_Mant_Eliminar.Enabled = CType(resources.GetObject("MI_Mant_Eliminar.Enabled"), Boolean)
        Me.MI_Mant_Eliminar.Index = 0
        Me.MI_Mant_Eliminar.Shortcut = CType(resources.GetObject("MI_Mant_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Mant_Eliminar.ShowShortcut = CType(resources.GetObject("MI_Mant_Eliminar.ShowShortcut"), Boolean)
        Me.MI_Mant_Eliminar.Text = resources.GetString("MI_Mant_Eliminar.Text")
        Me.MI_Mant_Eliminar.Visible = CType(resources.GetObject("MI_Mant_Eliminar.Visible"), Boolean)
        '
        'MI_Mant_Sep
        '
        Me.MI_Mant_Sep.Enabled = CType(resources.GetObject("MI_Mant_Sep.Enabled"), Boolean)
        Me.MI_Mant_Sep.Index = 1
        Me.MI_Mant_Sep.Shortcut = CType(resources.GetObject("MI_Mant_Sep.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Mant_Sep.ShowShortcut = CType(resources.GetObject("MI_Mant_Sep.ShowShortcut"), Boolean)
        Me.MI_Mant_Sep.Text = resources.GetString("MI_Mant_Sep.Text")
        Me.MI_Mant_Sep.Visible = CType(resources.GetObject("MI_Mant_Sep.Visible"), Boolean)
        '
        'MI_Mant_Propiedades
        '
        Me.MI_Mant_Propiedades.Enabled = CType(resources.GetObject("MI_Mant_Propiedades.Enabled"), Boolean)
        Me.MI_Mant_Propiedades.Index = 2
        Me.MI_Mant_Propiedades.Shortcut = CType(resources.GetObject("MI_Mant_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Mant_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Mant_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Mant_Propiedades.Text = resources.GetString("MI_Mant_Propiedades.Text")
        Me.MI_Mant_Propiedades.Visible = CType(resources.GetObject("MI_Mant_Propiedades.Visible"), Boolean)
        '
        'VSplit
        '
        Me.VSplit.AccessibleDescription = resources.GetString("VSplit.AccessibleDescription")
        Me.VSplit.AccessibleName = resources.GetString("VSplit.AccessibleName")
        Me.VSplit.Anchor = CType(resources.GetObject("VSplit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.VSplit.BackgroundImage = CType(resources.GetObject("VSplit.BackgroundImage"), System.Drawing.Image)
        Me.VSplit.Dock = CType(resources.GetObject("VSplit.Dock"), System.Windows.Forms.DockStyle)
        Me.VSplit.Enabled = CType(resources.GetObject("VSplit.Enabled"), Boolean)
        Me.VSplit.Font = CType(resources.GetObject("VSplit.Font"), System.Drawing.Font)
        Me.VSplit.ImeMode = CType(resources.GetObject("VSplit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.VSplit.Location = CType(resources.GetObject("VSplit.Location"), System.Drawing.Point)
        Me.VSplit.MinExtra = CType(resources.GetObject("VSplit.MinExtra"), Integer)
        Me.VSplit.MinSize = CType(resources.GetObject("VSplit.MinSize"), Integer)
        Me.VSplit.Name = "VSplit"
        Me.VSplit.RightToLeft = CType(resources.GetObject("VSplit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.VSplit.Size = CType(resources.GetObject("VSplit.Size"), System.Drawing.Size)
        Me.VSplit.TabIndex = CType(resources.GetObject("VSplit.TabIndex"), Integer)
        Me.VSplit.TabStop = False
        Me.VSplit.Visible = CType(resources.GetObject("VSplit.Visible"), Boolean)
        '
        'PB_Fondo
        '
        Me.PB_Fondo.AccessibleDescription = resources.GetString("PB_Fondo.AccessibleDescription")
        Me.PB_Fondo.AccessibleName = resources.GetString("PB_Fondo.AccessibleName")
        Me.PB_Fondo.Anchor = CType(resources.GetObject("PB_Fondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Fondo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PB_Fondo.BackgroundImage = CType(resources.GetObject("PB_Fondo.BackgroundImage"), System.Drawing.Image)
        Me.PB_Fondo.Dock = CType(resources.GetObject("PB_Fondo.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Fondo.Enabled = CType(resources.GetObject("PB_Fondo.Enabled"), Boolean)
        Me.PB_Fondo.Font = CType(resources.GetObject("PB_Fondo.Font"), System.Drawing.Font)
        Me.PB_Fondo.Image = CType(resources.GetObject("PB_Fondo.Image"), System.Drawing.Image)
        Me.PB_Fondo.ImeMode = CType(resources.GetObject("PB_Fondo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Fondo.Location = CType(resources.GetObject("PB_Fondo.Location"), System.Drawing.Point)
        Me.PB_Fondo.Name = "PB_Fondo"
        Me.PB_Fondo.RightToLeft = CType(resources.GetObject("PB_Fondo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Fondo.Size = CType(resources.GetObject("PB_Fondo.Size"), System.Drawing.Size)
        Me.PB_Fondo.SizeMode = CType(resources.GetObject("PB_Fondo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Fondo.TabIndex = CType(resources.GetObject("PB_Fondo.TabIndex"), Integer)
        Me.PB_Fondo.TabStop = False
        Me.PB_Fondo.Text = resources.GetString("PB_Fondo.Text")
        Me.PB_Fondo.Visible = CType(resources.GetObject("PB_Fondo.Visible"), Boolean)
        '
        'CM
        '
        Me.CM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Abrir, Me.MI_Sep1, Me.MI_Copiar, Me.MI_GenerarJPG, Me.MI_Sep2, Me.MI_Propiedades})
        Me.CM.RightToLeft = CType(resources.GetObject("CM.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Abrir
        '
        Me.MI_Abrir.Enabled = CType(resources.GetObject("MI_Abrir.Enabled"), Boolean)
        Me.MI_Abrir.Index = 0
        Me.MI_Abrir.Shortcut = CType(resources.GetObject("MI_Abrir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Abrir.ShowShortcut = CType(resources.GetObject("MI_Abrir.ShowShortcut"), Boolean)
        Me.MI_Abrir.Text = resources.GetString("MI_Abrir.Text")
        Me.MI_Abrir.Visible = CType(resources.GetObject("MI_Abrir.Visible"), Boolean)
        '
        'MI_Sep1
        '
        Me.MI_Sep1.Enabled = CType(resources.GetObject("MI_Sep1.Enabled"), Boolean)
        Me.MI_Sep1.Index = 1
        Me.MI_Sep1.Shortcut = CType(resources.GetObject("MI_Sep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Sep1.ShowShortcut = CType(resources.GetObject("MI_Sep1.ShowShortcut"), Boolean)
        Me.MI_Sep1.Text = resources.GetString("MI_Sep1.Text")
        Me.MI_Sep1.Visible = CType(resources.GetObject("MI_Sep1.Visible"), Boolean)
        '
        'MI_Copiar
        '
        Me.MI_Copiar.Enabled = CType(resources.GetObject("MI_Copiar.Enabled"), Boolean)
        Me.MI_Copiar.Index = 2
        Me.MI_Copiar.Shortcut = CType(resources.GetObject("MI_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Copiar.ShowShortcut = CType(resources.GetObject("MI_Copiar.ShowShortcut"), Boolean)
        Me.MI_Copiar.Text = resources.GetString("MI_Copiar.Text")
        Me.MI_Copiar.Visible = CType(resources.GetObject("MI_Copiar.Visible"), Boolean)
        '
        'MI_GenerarJPG
        '
        Me.MI_GenerarJPG.Enabled = CType(resources.GetObject("MI_GenerarJPG.Enabled"), Boolean)
        Me.MI_GenerarJPG.Index = 3
        Me.MI_GenerarJPG.Shortcut = CType(resources.GetObject("MI_GenerarJPG.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_GenerarJPG.ShowShortcut = CType(resources.GetObject("MI_GenerarJPG.ShowShortcut"), Boolean)
        Me.MI_GenerarJPG.Text = resources.GetString("MI_GenerarJPG.Text")
        Me.MI_GenerarJPG.Visible = CType(resources.GetObject("MI_GenerarJPG.Visible"), Boolean)
        '
        'MI_Sep2
        '
        Me.MI_Sep2.Enabled = CType(resources.GetObject("MI_Sep2.Enabled"), Boolean)
        Me.MI_Sep2.Index = 4
        Me.MI_Sep2.Shortcut = CType(resources.GetObject("MI_Sep2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Sep2.ShowShortcut = CType(resources.GetObject("MI_Sep2.ShowShortcut"), Boolean)
        Me.MI_Sep2.Text = resources.GetString("MI_Sep2.Text")
        Me.MI_Sep2.Visible = CType(resources.GetObject("MI_Sep2.Visible"), Boolean)
        '
        'MI_Propiedades
        '
        Me.MI_Propiedades.Enabled = CType(resources.GetObject("MI_Propiedades.Enabled"), Boolean)
        Me.MI_Propiedades.Index = 5
        Me.MI_Propiedades.Shortcut = CType(resources.GetObject("MI_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Propiedades.Text = resources.GetString("MI_Propiedades.Text")
        Me.MI_Propiedades.Visible = CType(resources.GetObject("MI_Propiedades.Visible"), Boolean)
        '
        'IL_Botones
        '
        Me.IL_Botones.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Botones.ImageSize = CType(resources.GetObject("IL_Botones.ImageSize"), System.Drawing.Size)
        Me.IL_Botones.ImageStream = CType(resources.GetObject("IL_Botones.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Botones.TransparentColor = System.Drawing.Color.Transparent
        '
        'Prv
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.P_Puntos)
        Me.Controls.Add(Me.VSplit)
        Me.Controls.Add(Me.P_Maquina)
        Me.Controls.Add(Me.PB_Fondo)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "Prv"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.P_Maquina.ResumeLayout(False)
        Me.TC_Maquina.ResumeLayout(False)
        Me.TP_Vibraciones.ResumeLayout(False)
        Me.TP_Mantenimientos.ResumeLayout(False)
        Me.TP_Corriente.ResumeLayout(False)
        Me.TP_Imagen.ResumeLayout(False)
        Me.TP_Diagnosticos.ResumeLayout(False)
        Me.P_Puntos.ResumeLayout(False)
        Me.TC_Puntos.ResumeLayout(False)
        Me.TP_Tendencia.ResumeLayout(False)
        Me.TP_Espectros.ResumeLayout(False)
        Me.TP_Fdo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
