Partial Public Class FormPuntoDeVibracion
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPuntoDeVibracion))
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.GB_Rodamiento = New System.Windows.Forms.GroupBox
        Me.B_BuscarRodamiento = New System.Windows.Forms.Button
        Me.L_Rodamiento = New System.Windows.Forms.Label
        Me.GB_Apoyo = New System.Windows.Forms.GroupBox
        Me.L_TipoApoyo = New System.Windows.Forms.Label
        Me.CB_Lubricante = New System.Windows.Forms.ComboBox
        Me.CB_TipoApoyo = New System.Windows.Forms.ComboBox
        Me.L_Lubricante = New System.Windows.Forms.Label
        Me.NB_Eje = New NumericUpDownWithNull()
        Me.L_Sensor = New System.Windows.Forms.Label
        Me.CB_Sensor = New System.Windows.Forms.ComboBox
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.GB_Rpm = New System.Windows.Forms.GroupBox
        Me.NB_RpmMaxima = New NumericUpDownWithNull()
        Me.NB_RpmMinima = New NumericUpDownWithNull()
        Me.NB_RpmNominal = New NumericUpDownWithNull()
        Me.L_RpmNominal = New System.Windows.Forms.Label
        Me.L_RpmMinima = New System.Windows.Forms.Label
        Me.L_RpmMaxima = New System.Windows.Forms.Label
        Me.L_Eje = New System.Windows.Forms.Label
        Me.L_Dirección = New System.Windows.Forms.Label
        Me.CB_Direccion = New System.Windows.Forms.ComboBox
        Me.NB_Numero = New System.Windows.Forms.NumericUpDown
        Me.CB_Ubicacion = New System.Windows.Forms.ComboBox
        Me.L_Ubicacion = New System.Windows.Forms.Label
        Me.L_Numero = New System.Windows.Forms.Label
        Me.TP_Variables = New System.Windows.Forms.TabPage
        Me.GB_Tobs = New System.Windows.Forms.GroupBox
        Me.L_UnidadTobs = New System.Windows.Forms.Label
        Me.CB_TiempoObs = New System.Windows.Forms.ComboBox
        Me.L_TdeObs = New System.Windows.Forms.Label
        Me.GB_Velocidad = New System.Windows.Forms.GroupBox
        Me.NB_VelocidadH = New System.Windows.Forms.NumericUpDown
        Me.NB_VelocidadHH = New System.Windows.Forms.NumericUpDown
        Me.ChB_Velocidad = New System.Windows.Forms.CheckBox
        Me.L_AlarmaV = New System.Windows.Forms.Label
        Me.L_UnidadVH = New System.Windows.Forms.Label
        Me.L_UnidadVHH = New System.Windows.Forms.Label
        Me.L_PeligroV = New System.Windows.Forms.Label
        Me.B_Iso = New System.Windows.Forms.Button
        Me.GB_Aceleracion = New System.Windows.Forms.GroupBox
        Me.B_ValoresRecomendados = New System.Windows.Forms.Button
        Me.NB_AceleracionH = New System.Windows.Forms.NumericUpDown
        Me.NB_AceleracionHH = New System.Windows.Forms.NumericUpDown
        Me.L_UnidadAHH = New System.Windows.Forms.Label
        Me.L_UnidadAH = New System.Windows.Forms.Label
        Me.L_PeligroA = New System.Windows.Forms.Label
        Me.ChB_Aceleracion = New System.Windows.Forms.CheckBox
        Me.L_AlarmaA = New System.Windows.Forms.Label
        Me.GB_Envolvente = New System.Windows.Forms.GroupBox
        Me.NB_EnvolventeH = New System.Windows.Forms.NumericUpDown
        Me.NB_EnvolventeHH = New System.Windows.Forms.NumericUpDown
        Me.B_EnvolventeConfig = New System.Windows.Forms.Button
        Me.L_PeligroE = New System.Windows.Forms.Label
        Me.L_AlarmaE = New System.Windows.Forms.Label
        Me.ChB_Envolvente = New System.Windows.Forms.CheckBox
        Me.L_UnidadEH = New System.Windows.Forms.Label
        Me.L_UnidadEHH = New System.Windows.Forms.Label
        Me.GB_Desplazamiento = New System.Windows.Forms.GroupBox
        Me.NB_DesplazamientoH = New System.Windows.Forms.NumericUpDown
        Me.NB_DesplazamientoHH = New System.Windows.Forms.NumericUpDown
        Me.L_PeligroD = New System.Windows.Forms.Label
        Me.L_AlarmaD = New System.Windows.Forms.Label
        Me.L_UnidadDHH = New System.Windows.Forms.Label
        Me.L_UnidadDH = New System.Windows.Forms.Label
        Me.ChB_Desplazamiento = New System.Windows.Forms.CheckBox
        Me.TC_Punto = New System.Windows.Forms.TabControl
        Me.TP_General.SuspendLayout()
        Me.GB_Rodamiento.SuspendLayout()
        Me.GB_Apoyo.SuspendLayout()
        Me.GB_Rpm.SuspendLayout()
        CType(Me.NB_Numero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_Variables.SuspendLayout()
        Me.GB_Tobs.SuspendLayout()
        Me.GB_Velocidad.SuspendLayout()
        CType(Me.NB_VelocidadH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_VelocidadHH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Aceleracion.SuspendLayout()
        CType(Me.NB_AceleracionH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_AceleracionHH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Envolvente.SuspendLayout()
        CType(Me.NB_EnvolventeH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_EnvolventeHH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Desplazamiento.SuspendLayout()
        CType(Me.NB_DesplazamientoH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_DesplazamientoHH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC_Punto.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Cancelar
        '
        Me.B_Cancelar.AccessibleDescription = resources.GetString("B_Cancelar.AccessibleDescription")
        Me.B_Cancelar.AccessibleName = resources.GetString("B_Cancelar.AccessibleName")
        Me.B_Cancelar.Anchor = CType(resources.GetObject("B_Cancelar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cancelar.BackgroundImage = CType(resources.GetObject("B_Cancelar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancelar.Dock = CType(resources.GetObject("B_Cancelar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cancelar.Enabled = CType(resources.GetObject("B_Cancelar.Enabled"), Boolean)
        Me.B_Cancelar.FlatStyle = CType(resources.GetObject("B_Cancelar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cancelar.Font = CType(resources.GetObject("B_Cancelar.Font"), System.Drawing.Font)
        Me.B_Cancelar.Image = CType(resources.GetObject("B_Cancelar.Image"), System.Drawing.Image)
        Me.B_Cancelar.ImageAlign = CType(resources.GetObject("B_Cancelar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cancelar.ImageIndex = CType(resources.GetObject("B_Cancelar.ImageIndex"), Integer)
        Me.B_Cancelar.ImeMode = CType(resources.GetObject("B_Cancelar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cancelar.Location = CType(resources.GetObject("B_Cancelar.Location"), System.Drawing.Point)
        Me.B_Cancelar.Name = "B_Cancelar"
        Me.B_Cancelar.RightToLeft = CType(resources.GetObject("B_Cancelar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cancelar.Size = CType(resources.GetObject("B_Cancelar.Size"), System.Drawing.Size)
        Me.B_Cancelar.TabIndex = CType(resources.GetObject("B_Cancelar.TabIndex"), Integer)
        Me.B_Cancelar.Text = resources.GetString("B_Cancelar.Text")
        Me.B_Cancelar.TextAlign = CType(resources.GetObject("B_Cancelar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Cancelar.Visible = CType(resources.GetObject("B_Cancelar.Visible"), Boolean)
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackgroundImage = CType(resources.GetObject("B_Aceptar.BackgroundImage"), System.Drawing.Image)
        Me.B_Aceptar.Dock = CType(resources.GetObject("B_Aceptar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Aceptar.Enabled = CType(resources.GetObject("B_Aceptar.Enabled"), Boolean)
        Me.B_Aceptar.FlatStyle = CType(resources.GetObject("B_Aceptar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Aceptar.Font = CType(resources.GetObject("B_Aceptar.Font"), System.Drawing.Font)
        Me.B_Aceptar.Image = CType(resources.GetObject("B_Aceptar.Image"), System.Drawing.Image)
        Me.B_Aceptar.ImageAlign = CType(resources.GetObject("B_Aceptar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Aceptar.ImageIndex = CType(resources.GetObject("B_Aceptar.ImageIndex"), Integer)
        Me.B_Aceptar.ImeMode = CType(resources.GetObject("B_Aceptar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Aceptar.Location = CType(resources.GetObject("B_Aceptar.Location"), System.Drawing.Point)
        Me.B_Aceptar.Name = "B_Aceptar"
        Me.B_Aceptar.RightToLeft = CType(resources.GetObject("B_Aceptar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Aceptar.Size = CType(resources.GetObject("B_Aceptar.Size"), System.Drawing.Size)
        Me.B_Aceptar.TabIndex = CType(resources.GetObject("B_Aceptar.TabIndex"), Integer)
        Me.B_Aceptar.Text = resources.GetString("B_Aceptar.Text")
        Me.B_Aceptar.TextAlign = CType(resources.GetObject("B_Aceptar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Aceptar.Visible = CType(resources.GetObject("B_Aceptar.Visible"), Boolean)
        '
        'TP_General
        '
        Me.TP_General.AccessibleDescription = resources.GetString("TP_General.AccessibleDescription")
        Me.TP_General.AccessibleName = resources.GetString("TP_General.AccessibleName")
        Me.TP_General.Anchor = CType(resources.GetObject("TP_General.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_General.AutoScroll = CType(resources.GetObject("TP_General.AutoScroll"), Boolean)
        Me.TP_General.AutoScrollMargin = CType(resources.GetObject("TP_General.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_General.AutoScrollMinSize = CType(resources.GetObject("TP_General.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_General.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_General.BackgroundImage = CType(resources.GetObject("TP_General.BackgroundImage"), System.Drawing.Image)
        Me.TP_General.Controls.Add(Me.GB_Rodamiento)
        Me.TP_General.Controls.Add(Me.GB_Apoyo)
        Me.TP_General.Controls.Add(Me.NB_Eje)
        Me.TP_General.Controls.Add(Me.L_Sensor)
        Me.TP_General.Controls.Add(Me.CB_Sensor)
        Me.TP_General.Controls.Add(Me.TB_Nombre)
        Me.TP_General.Controls.Add(Me.L_Nombre)
        Me.TP_General.Controls.Add(Me.GB_Rpm)
        Me.TP_General.Controls.Add(Me.L_Eje)
        Me.TP_General.Controls.Add(Me.L_Dirección)
        Me.TP_General.Controls.Add(Me.CB_Direccion)
        Me.TP_General.Controls.Add(Me.NB_Numero)
        Me.TP_General.Controls.Add(Me.CB_Ubicacion)
        Me.TP_General.Controls.Add(Me.L_Ubicacion)
        Me.TP_General.Controls.Add(Me.L_Numero)
        Me.TP_General.Dock = CType(resources.GetObject("TP_General.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_General.Enabled = CType(resources.GetObject("TP_General.Enabled"), Boolean)
        Me.TP_General.Font = CType(resources.GetObject("TP_General.Font"), System.Drawing.Font)
        Me.TP_General.ImageIndex = CType(resources.GetObject("TP_General.ImageIndex"), Integer)
        Me.TP_General.ImeMode = CType(resources.GetObject("TP_General.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_General.Location = CType(resources.GetObject("TP_General.Location"), System.Drawing.Point)
        Me.TP_General.Name = "TP_General"
        Me.TP_General.RightToLeft = CType(resources.GetObject("TP_General.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_General.Size = CType(resources.GetObject("TP_General.Size"), System.Drawing.Size)
        Me.TP_General.TabIndex = CType(resources.GetObject("TP_General.TabIndex"), Integer)
        Me.TP_General.Text = resources.GetString("TP_General.Text")
        Me.TP_General.ToolTipText = resources.GetString("TP_General.ToolTipText")
        Me.TP_General.Visible = CType(resources.GetObject("TP_General.Visible"), Boolean)
        '
        'GB_Rodamiento
        '
        Me.GB_Rodamiento.AccessibleDescription = resources.GetString("GB_Rodamiento.AccessibleDescription")
        Me.GB_Rodamiento.AccessibleName = resources.GetString("GB_Rodamiento.AccessibleName")
        Me.GB_Rodamiento.Anchor = CType(resources.GetObject("GB_Rodamiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Rodamiento.BackgroundImage = CType(resources.GetObject("GB_Rodamiento.BackgroundImage"), System.Drawing.Image)
        Me.GB_Rodamiento.Controls.Add(Me.B_BuscarRodamiento)
        Me.GB_Rodamiento.Controls.Add(Me.L_Rodamiento)
        Me.GB_Rodamiento.Dock = CType(resources.GetObject("GB_Rodamiento.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Rodamiento.Enabled = CType(resources.GetObject("GB_Rodamiento.Enabled"), Boolean)
        Me.GB_Rodamiento.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Rodamiento.Font = CType(resources.GetObject("GB_Rodamiento.Font"), System.Drawing.Font)
        Me.GB_Rodamiento.ImeMode = CType(resources.GetObject("GB_Rodamiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Rodamiento.Location = CType(resources.GetObject("GB_Rodamiento.Location"), System.Drawing.Point)
        Me.GB_Rodamiento.Name = "GB_Rodamiento"
        Me.GB_Rodamiento.RightToLeft = CType(resources.GetObject("GB_Rodamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Rodamiento.Size = CType(resources.GetObject("GB_Rodamiento.Size"), System.Drawing.Size)
        Me.GB_Rodamiento.TabIndex = CType(resources.GetObject("GB_Rodamiento.TabIndex"), Integer)
        Me.GB_Rodamiento.TabStop = False
        Me.GB_Rodamiento.Text = resources.GetString("GB_Rodamiento.Text")
        Me.GB_Rodamiento.Visible = CType(resources.GetObject("GB_Rodamiento.Visible"), Boolean)
        '
        'B_BuscarRodamiento
        '
        Me.B_BuscarRodamiento.AccessibleDescription = resources.GetString("B_BuscarRodamiento.AccessibleDescription")
        Me.B_BuscarRodamiento.AccessibleName = resources.GetString("B_BuscarRodamiento.AccessibleName")
        Me.B_BuscarRodamiento.Anchor = CType(resources.GetObject("B_BuscarRodamiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_BuscarRodamiento.BackColor = System.Drawing.SystemColors.Control
        Me.B_BuscarRodamiento.BackgroundImage = CType(resources.GetObject("B_BuscarRodamiento.BackgroundImage"), System.Drawing.Image)
        Me.B_BuscarRodamiento.Dock = CType(resources.GetObject("B_BuscarRodamiento.Dock"), System.Windows.Forms.DockStyle)
        Me.B_BuscarRodamiento.Enabled = CType(resources.GetObject("B_BuscarRodamiento.Enabled"), Boolean)
        Me.B_BuscarRodamiento.FlatStyle = CType(resources.GetObject("B_BuscarRodamiento.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_BuscarRodamiento.Font = CType(resources.GetObject("B_BuscarRodamiento.Font"), System.Drawing.Font)
        Me.B_BuscarRodamiento.Image = CType(resources.GetObject("B_BuscarRodamiento.Image"), System.Drawing.Image)
        Me.B_BuscarRodamiento.ImageAlign = CType(resources.GetObject("B_BuscarRodamiento.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_BuscarRodamiento.ImageIndex = CType(resources.GetObject("B_BuscarRodamiento.ImageIndex"), Integer)
        Me.B_BuscarRodamiento.ImeMode = CType(resources.GetObject("B_BuscarRodamiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_BuscarRodamiento.Location = CType(resources.GetObject("B_BuscarRodamiento.Location"), System.Drawing.Point)
        Me.B_BuscarRodamiento.Name = "B_BuscarRodamiento"
        Me.B_BuscarRodamiento.RightToLeft = CType(resources.GetObject("B_BuscarRodamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_BuscarRodamiento.Size = CType(resources.GetObject("B_BuscarRodamiento.Size"), System.Drawing.Size)
        Me.B_BuscarRodamiento.TabIndex = CType(resources.GetObject("B_BuscarRodamiento.TabIndex"), Integer)
        Me.B_BuscarRodamiento.Text = resources.GetString("B_BuscarRodamiento.Text")
        Me.B_BuscarRodamiento.TextAlign = CType(resources.GetObject("B_BuscarRodamiento.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_BuscarRodamiento.Visible = CType(resources.GetObject("B_BuscarRodamiento.Visible"), Boolean)
        '
        'L_Rodamiento
        '
        Me.L_Rodamiento.AccessibleDescription = resources.GetString("L_Rodamiento.AccessibleDescription")
        Me.L_Rodamiento.AccessibleName = resources.GetString("L_Rodamiento.AccessibleName")
        Me.L_Rodamiento.Anchor = CType(resources.GetObject("L_Rodamiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Rodamiento.AutoSize = CType(resources.GetObject("L_Rodamiento.AutoSize"), Boolean)
        Me.L_Rodamiento.BackColor = System.Drawing.Color.White
        Me.L_Rodamiento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Rodamiento.Dock = CType(resources.GetObject("L_Rodamiento.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Rodamiento.Enabled = CType(resources.GetObject("L_Rodamiento.Enabled"), Boolean)
        Me.L_Rodamiento.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Rodamiento.Font = CType(resources.GetObject("L_Rodamiento.Font"), System.Drawing.Font)
        Me.L_Rodamiento.Image = CType(resources.GetObject("L_Rodamiento.Image"), System.Drawing.Image)
        Me.L_Rodamiento.ImageAlign = CType(resources.GetObject("L_Rodamiento.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Rodamiento.ImageIndex = CType(resources.GetObject("L_Rodamiento.ImageIndex"), Integer)
        Me.L_Rodamiento.ImeMode = CType(resources.GetObject("L_Rodamiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Rodamiento.Location = CType(resources.GetObject("L_Rodamiento.Location"), System.Drawing.Point)
        Me.L_Rodamiento.Name = "L_Rodamiento"
        Me.L_Rodamiento.RightToLeft = CType(resources.GetObject("L_Rodamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Rodamiento.Size = CType(resources.GetObject("L_Rodamiento.Size"), System.Drawing.Size)
        Me.L_Rodamiento.TabIndex = CType(resources.GetObject("L_Rodamiento.TabIndex"), Integer)
        Me.L_Rodamiento.Text = resources.GetString("L_Rodamiento.Text")
        Me.L_Rodamiento.TextAlign = CType(resources.GetObject("L_Rodamiento.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Rodamiento.Visible = CType(resources.GetObject("L_Rodamiento.Visible"), Boolean)
        '
        'GB_Apoyo
        '
        Me.GB_Apoyo.AccessibleDescription = resources.GetString("GB_Apoyo.AccessibleDescription")
        Me.GB_Apoyo.AccessibleName = resources.GetString("GB_Apoyo.AccessibleName")
        Me.GB_Apoyo.Anchor = CType(resources.GetObject("GB_Apoyo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Apoyo.BackgroundImage = CType(resources.GetObject("GB_Apoyo.BackgroundImage"), System.Drawing.Image)
        Me.GB_Apoyo.Controls.Add(Me.L_TipoApoyo)
        Me.GB_Apoyo.Controls.Add(Me.CB_Lubricante)
        Me.GB_Apoyo.Controls.Add(Me.CB_TipoApoyo)
        Me.GB_Apoyo.Controls.Add(Me.L_Lubricante)
        Me.GB_Apoyo.Dock = CType(resources.GetObject("GB_Apoyo.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Apoyo.Enabled = CType(resources.GetObject("GB_Apoyo.Enabled"), Boolean)
        Me.GB_Apoyo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Apoyo.Font = CType(resources.GetObject("GB_Apoyo.Font"), System.Drawing.Font)
        Me.GB_Apoyo.ImeMode = CType(resources.GetObject("GB_Apoyo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Apoyo.Location = CType(resources.GetObject("GB_Apoyo.Location"), System.Drawing.Point)
        Me.GB_Apoyo.Name = "GB_Apoyo"
        Me.GB_Apoyo.RightToLeft = CType(resources.GetObject("GB_Apoyo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Apoyo.Size = CType(resources.GetObject("GB_Apoyo.Size"), System.Drawing.Size)
        Me.GB_Apoyo.TabIndex = CType(resources.GetObject("GB_Apoyo.TabIndex"), Integer)
        Me.GB_Apoyo.TabStop = False
        Me.GB_Apoyo.Text = resources.GetString("GB_Apoyo.Text")
        Me.GB_Apoyo.Visible = CType(resources.GetObject("GB_Apoyo.Visible"), Boolean)
        '
        'L_TipoApoyo
        '
        Me.L_TipoApoyo.AccessibleDescription = resources.GetString("L_TipoApoyo.AccessibleDescription")
        Me.L_TipoApoyo.AccessibleName = resources.GetString("L_TipoApoyo.AccessibleName")
        Me.L_TipoApoyo.Anchor = CType(resources.GetObject("L_TipoApoyo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TipoApoyo.AutoSize = CType(resources.GetObject("L_TipoApoyo.AutoSize"), Boolean)
        Me.L_TipoApoyo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_TipoApoyo.Dock = CType(resources.GetObject("L_TipoApoyo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TipoApoyo.Enabled = CType(resources.GetObject("L_TipoApoyo.Enabled"), Boolean)
        Me.L_TipoApoyo.Font = CType(resources.GetObject("L_TipoApoyo.Font"), System.Drawing.Font)
        Me.L_TipoApoyo.Image = CType(resources.GetObject("L_TipoApoyo.Image"), System.Drawing.Image)
        Me.L_TipoApoyo.ImageAlign = CType(resources.GetObject("L_TipoApoyo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TipoApoyo.ImageIndex = CType(resources.GetObject("L_TipoApoyo.ImageIndex"), Integer)
        Me.L_TipoApoyo.ImeMode = CType(resources.GetObject("L_TipoApoyo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TipoApoyo.Location = CType(resources.GetObject("L_TipoApoyo.Location"), System.Drawing.Point)
        Me.L_TipoApoyo.Name = "L_TipoApoyo"
        Me.L_TipoApoyo.RightToLeft = CType(resources.GetObject("L_TipoApoyo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TipoApoyo.Size = CType(resources.GetObject("L_TipoApoyo.Size"), System.Drawing.Size)
        Me.L_TipoApoyo.TabIndex = CType(resources.GetObject("L_TipoApoyo.TabIndex"), Integer)
        Me.L_TipoApoyo.Text = resources.GetString("L_TipoApoyo.Text")
        Me.L_TipoApoyo.TextAlign = CType(resources.GetObject("L_TipoApoyo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TipoApoyo.Visible = CType(resources.GetObject("L_TipoApoyo.Visible"), Boolean)
        '
        'CB_Lubricante
        '
        Me.CB_Lubricante.AccessibleDescription = resources.GetString("CB_Lubricante.AccessibleDescription")
        Me.CB_Lubricante.AccessibleName = resources.GetString("CB_Lubricante.AccessibleName")
        Me.CB_Lubricante.Anchor = CType(resources.GetObject("CB_Lubricante.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Lubricante.BackgroundImage = CType(resources.GetObject("CB_Lubricante.BackgroundImage"), System.Drawing.Image)
        Me.CB_Lubricante.Dock = CType(resources.GetObject("CB_Lubricante.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Lubricante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Lubricante.Enabled = CType(resources.GetObject("CB_Lubricante.Enabled"), Boolean)
        Me.CB_Lubricante.Font = CType(resources.GetObject("CB_Lubricante.Font"), System.Drawing.Font)
        Me.CB_Lubricante.ImeMode = CType(resources.GetObject("CB_Lubricante.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Lubricante.IntegralHeight = CType(resources.GetObject("CB_Lubricante.IntegralHeight"), Boolean)
        Me.CB_Lubricante.ItemHeight = CType(resources.GetObject("CB_Lubricante.ItemHeight"), Integer)
        Me.CB_Lubricante.Items.AddRange(New Object() {resources.GetString("CB_Lubricante.Items"), resources.GetString("CB_Lubricante.Items1"), resources.GetString("CB_Lubricante.Items2")})
        Me.CB_Lubricante.Location = CType(resources.GetObject("CB_Lubricante.Location"), System.Drawing.Point)
        Me.CB_Lubricante.MaxDropDownItems = CType(resources.GetObject("CB_Lubricante.MaxDropDownItems"), Integer)
        Me.CB_Lubricante.MaxLength = CType(resources.GetObject("CB_Lubricante.MaxLength"), Integer)
        Me.CB_Lubricante.Name = "CB_Lubricante"
        Me.CB_Lubricante.RightToLeft = CType(resources.GetObject("CB_Lubricante.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Lubricante.Size = CType(resources.GetObject("CB_Lubricante.Size"), System.Drawing.Size)
        Me.CB_Lubricante.TabIndex = CType(resources.GetObject("CB_Lubricante.TabIndex"), Integer)
        Me.CB_Lubricante.Text = resources.GetString("CB_Lubricante.Text")
        Me.CB_Lubricante.Visible = CType(resources.GetObject("CB_Lubricante.Visible"), Boolean)
        '
        'CB_TipoApoyo
        '
        Me.CB_TipoApoyo.AccessibleDescription = resources.GetString("CB_TipoApoyo.AccessibleDescription")
        Me.CB_TipoApoyo.AccessibleName = resources.GetString("CB_TipoApoyo.AccessibleName")
        Me.CB_TipoApoyo.Anchor = CType(resources.GetObject("CB_TipoApoyo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_TipoApoyo.BackgroundImage = CType(resources.GetObject("CB_TipoApoyo.BackgroundImage"), System.Drawing.Image)
        Me.CB_TipoApoyo.Dock = CType(resources.GetObject("CB_TipoApoyo.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_TipoApoyo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TipoApoyo.Enabled = CType(resources.GetObject("CB_TipoApoyo.Enabled"), Boolean)
        Me.CB_TipoApoyo.Font = CType(resources.GetObject("CB_TipoApoyo.Font"), System.Drawing.Font)
        Me.CB_TipoApoyo.ImeMode = CType(resources.GetObject("CB_TipoApoyo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_TipoApoyo.IntegralHeight = CType(resources.GetObject("CB_TipoApoyo.IntegralHeight"), Boolean)
        Me.CB_TipoApoyo.ItemHeight = CType(resources.GetObject("CB_TipoApoyo.ItemHeight"), Integer)
        Me.CB_TipoApoyo.Items.AddRange(New Object() {resources.GetString("CB_TipoApoyo.Items"), resources.GetString("CB_TipoApoyo.Items1"), resources.GetString("CB_TipoApoyo.Items2")})
        Me.CB_TipoApoyo.Location = CType(resources.GetObject("CB_TipoApoyo.Location"), System.Drawing.Point)
        Me.CB_TipoApoyo.MaxDropDownItems = CType(resources.GetObject("CB_TipoApoyo.MaxDropDownItems"), Integer)
        Me.CB_TipoApoyo.MaxLength = CType(resources.GetObject("CB_TipoApoyo.MaxLength"), Integer)
        Me.CB_TipoApoyo.Name = "CB_TipoApoyo"
        Me.CB_TipoApoyo.RightToLeft = CType(resources.GetObject("CB_TipoApoyo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_TipoApoyo.Size = CType(resources.GetObject("CB_TipoApoyo.Size"), System.Drawing.Size)
        Me.CB_TipoApoyo.TabIndex = CType(resources.GetObject("CB_TipoApoyo.TabIndex"), Integer)
        Me.CB_TipoApoyo.Text = resources.GetString("CB_TipoApoyo.Text")
        Me.CB_TipoApoyo.Visible = CType(resources.GetObject("CB_TipoApoyo.Visible"), Boolean)
        '
        'L_Lubricante
        '
        Me.L_Lubricante.AccessibleDescription = resources.GetString("L_Lubricante.AccessibleDescription")
        Me.L_Lubricante.AccessibleName = resources.GetString("L_Lubricante.AccessibleName")
        Me.L_Lubricante.Anchor = CType(resources.GetObject("L_Lubricante.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Lubricante.AutoSize = CType(resources.GetObject("L_Lubricante.AutoSize"), Boolean)
        Me.L_Lubricante.Dock = CType(resources.GetObject("L_Lubricante.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Lubricante.Enabled = CType(resources.GetObject("L_Lubricante.Enabled"), Boolean)
        Me.L_Lubricante.Font = CType(resources.GetObject("L_Lubricante.Font"), System.Drawing.Font)
        Me.L_Lubricante.Image = CType(resources.GetObject("L_Lubricante.Image"), System.Drawing.Image)
        Me.L_Lubricante.ImageAlign = CType(resources.GetObject("L_Lubricante.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Lubricante.ImageIndex = CType(resources.GetObject("L_Lubricante.ImageIndex"), Integer)
        Me.L_Lubricante.ImeMode = CType(resources.GetObject("L_Lubricante.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Lubricante.Location = CType(resources.GetObject("L_Lubricante.Location"), System.Drawing.Point)
        Me.L_Lubricante.Name = "L_Lubricante"
        Me.L_Lubricante.RightToLeft = CType(resources.GetObject("L_Lubricante.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Lubricante.Size = CType(resources.GetObject("L_Lubricante.Size"), System.Drawing.Size)
        Me.L_Lubricante.TabIndex = CType(resources.GetObject("L_Lubricante.TabIndex"), Integer)
        Me.L_Lubricante.Text = resources.GetString("L_Lubricante.Text")
        Me.L_Lubricante.TextAlign = CType(resources.GetObject("L_Lubricante.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Lubricante.Visible = CType(resources.GetObject("L_Lubricante.Visible"), Boolean)
        '
        'NB_Eje
        '
        Me.NB_Eje.AccessibleDescription = resources.GetString("NB_Eje.AccessibleDescription")
        Me.NB_Eje.AccessibleName = resources.GetString("NB_Eje.AccessibleName")
        Me.NB_Eje.Anchor = CType(resources.GetObject("NB_Eje.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Eje.DecimalPlaces = 0
        Me.NB_Eje.Dock = CType(resources.GetObject("NB_Eje.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Eje.Enabled = CType(resources.GetObject("NB_Eje.Enabled"), Boolean)
        Me.NB_Eje.Font = CType(resources.GetObject("NB_Eje.Font"), System.Drawing.Font)
        Me.NB_Eje.ImeMode = CType(resources.GetObject("NB_Eje.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Eje.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Eje.Location = CType(resources.GetObject("NB_Eje.Location"), System.Drawing.Point)
        Me.NB_Eje.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NB_Eje.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Eje.Name = "NB_Eje"
        Me.NB_Eje.NullText = resources.GetString("NB_Eje.NullText")
        Me.NB_Eje.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Eje.RightToLeft = CType(resources.GetObject("NB_Eje.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Eje.Size = CType(resources.GetObject("NB_Eje.Size"), System.Drawing.Size)
        Me.NB_Eje.TabIndex = CType(resources.GetObject("NB_Eje.TabIndex"), Integer)
        Me.NB_Eje.Text = resources.GetString("NB_Eje.Text")
        Me.NB_Eje.TextAlign = CType(resources.GetObject("NB_Eje.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Eje.UpDownAlign = CType(resources.GetObject("NB_Eje.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Eje.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Eje.Visible = CType(resources.GetObject("NB_Eje.Visible"), Boolean)
        '
        'L_Sensor
        '
        Me.L_Sensor.AccessibleDescription = resources.GetString("L_Sensor.AccessibleDescription")
        Me.L_Sensor.AccessibleName = resources.GetString("L_Sensor.AccessibleName")
        Me.L_Sensor.Anchor = CType(resources.GetObject("L_Sensor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Sensor.AutoSize = CType(resources.GetObject("L_Sensor.AutoSize"), Boolean)
        Me.L_Sensor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_Sensor.Dock = CType(resources.GetObject("L_Sensor.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Sensor.Enabled = CType(resources.GetObject("L_Sensor.Enabled"), Boolean)
        Me.L_Sensor.Font = CType(resources.GetObject("L_Sensor.Font"), System.Drawing.Font)
        Me.L_Sensor.Image = CType(resources.GetObject("L_Sensor.Image"), System.Drawing.Image)
        Me.L_Sensor.ImageAlign = CType(resources.GetObject("L_Sensor.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Sensor.ImageIndex = CType(resources.GetObject("L_Sensor.ImageIndex"), Integer)
        Me.L_Sensor.ImeMode = CType(resources.GetObject("L_Sensor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Sensor.Location = CType(resources.GetObject("L_Sensor.Location"), System.Drawing.Point)
        Me.L_Sensor.Name = "L_Sensor"
        Me.L_Sensor.RightToLeft = CType(resources.GetObject("L_Sensor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Sensor.Size = CType(resources.GetObject("L_Sensor.Size"), System.Drawing.Size)
        Me.L_Sensor.TabIndex = CType(resources.GetObject("L_Sensor.TabIndex"), Integer)
        Me.L_Sensor.Text = resources.GetString("L_Sensor.Text")
        Me.L_Sensor.TextAlign = CType(resources.GetObject("L_Sensor.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Sensor.Visible = CType(resources.GetObject("L_Sensor.Visible"), Boolean)
        '
        'CB_Sensor
        '
        Me.CB_Sensor.AccessibleDescription = resources.GetString("CB_Sensor.AccessibleDescription")
        Me.CB_Sensor.AccessibleName = resources.GetString("CB_Sensor.AccessibleName")
        Me.CB_Sensor.Anchor = CType(resources.GetObject("CB_Sensor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Sensor.BackgroundImage = CType(resources.GetObject("CB_Sensor.BackgroundImage"), System.Drawing.Image)
        Me.CB_Sensor.Dock = CType(resources.GetObject("CB_Sensor.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Sensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Sensor.Enabled = CType(resources.GetObject("CB_Sensor.Enabled"), Boolean)
        Me.CB_Sensor.Font = CType(resources.GetObject("CB_Sensor.Font"), System.Drawing.Font)
        Me.CB_Sensor.ImeMode = CType(resources.GetObject("CB_Sensor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Sensor.IntegralHeight = CType(resources.GetObject("CB_Sensor.IntegralHeight"), Boolean)
        Me.CB_Sensor.ItemHeight = CType(resources.GetObject("CB_Sensor.ItemHeight"), Integer)
        Me.CB_Sensor.Items.AddRange(New Object() {resources.GetString("CB_Sensor.Items"), resources.GetString("CB_Sensor.Items1")})
        Me.CB_Sensor.Location = CType(resources.GetObject("CB_Sensor.Location"), System.Drawing.Point)
        Me.CB_Sensor.MaxDropDownItems = CType(resources.GetObject("CB_Sensor.MaxDropDownItems"), Integer)
        Me.CB_Sensor.MaxLength = CType(resources.GetObject("CB_Sensor.MaxLength"), Integer)
        Me.CB_Sensor.Name = "CB_Sensor"
        Me.CB_Sensor.RightToLeft = CType(resources.GetObject("CB_Sensor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Sensor.Size = CType(resources.GetObject("CB_Sensor.Size"), System.Drawing.Size)
        Me.CB_Sensor.TabIndex = CType(resources.GetObject("CB_Sensor.TabIndex"), Integer)
        Me.CB_Sensor.Text = resources.GetString("CB_Sensor.Text")
        Me.CB_Sensor.Visible = CType(resources.GetObject("CB_Sensor.Visible"), Boolean)
        '
        'TB_Nombre
        '
        Me.TB_Nombre.AccessibleDescription = resources.GetString("TB_Nombre.AccessibleDescription")
        Me.TB_Nombre.AccessibleName = resources.GetString("TB_Nombre.AccessibleName")
        Me.TB_Nombre.Anchor = CType(resources.GetObject("TB_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Nombre.AutoSize = CType(resources.GetObject("TB_Nombre.AutoSize"), Boolean)
        Me.TB_Nombre.BackgroundImage = CType(resources.GetObject("TB_Nombre.BackgroundImage"), System.Drawing.Image)
        Me.TB_Nombre.Dock = CType(resources.GetObject("TB_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Nombre.Enabled = CType(resources.GetObject("TB_Nombre.Enabled"), Boolean)
        Me.TB_Nombre.Font = CType(resources.GetObject("TB_Nombre.Font"), System.Drawing.Font)
        Me.TB_Nombre.ImeMode = CType(resources.GetObject("TB_Nombre.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Nombre.Location = CType(resources.GetObject("TB_Nombre.Location"), System.Drawing.Point)
        Me.TB_Nombre.MaxLength = CType(resources.GetObject("TB_Nombre.MaxLength"), Integer)
        Me.TB_Nombre.Multiline = CType(resources.GetObject("TB_Nombre.Multiline"), Boolean)
        Me.TB_Nombre.Name = "TB_Nombre"
        Me.TB_Nombre.PasswordChar = CType(resources.GetObject("TB_Nombre.PasswordChar"), Char)
        Me.TB_Nombre.RightToLeft = CType(resources.GetObject("TB_Nombre.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Nombre.ScrollBars = CType(resources.GetObject("TB_Nombre.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Nombre.Size = CType(resources.GetObject("TB_Nombre.Size"), System.Drawing.Size)
        Me.TB_Nombre.TabIndex = CType(resources.GetObject("TB_Nombre.TabIndex"), Integer)
        Me.TB_Nombre.Text = resources.GetString("TB_Nombre.Text")
        Me.TB_Nombre.TextAlign = CType(resources.GetObject("TB_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Nombre.Visible = CType(resources.GetObject("TB_Nombre.Visible"), Boolean)
        Me.TB_Nombre.WordWrap = CType(resources.GetObject("TB_Nombre.WordWrap"), Boolean)
        '
        'L_Nombre
        '
        Me.L_Nombre.AccessibleDescription = resources.GetString("L_Nombre.AccessibleDescription")
        Me.L_Nombre.AccessibleName = resources.GetString("L_Nombre.AccessibleName")
        Me.L_Nombre.Anchor = CType(resources.GetObject("L_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Nombre.AutoSize = CType(resources.GetObject("L_Nombre.AutoSize"), Boolean)
        Me.L_Nombre.Dock = CType(resources.GetObject("L_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Nombre.Enabled = CType(resources.GetObject("L_Nombre.Enabled"), Boolean)
        Me.L_Nombre.Font = CType(resources.GetObject("L_Nombre.Font"), System.Drawing.Font)
        Me.L_Nombre.Image = CType(resources.GetObject("L_Nombre.Image"), System.Drawing.Image)
        Me.L_Nombre.ImageAlign = CType(resources.GetObject("L_Nombre.ImageAlign"), System.Drawing.ContentAlignment)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
