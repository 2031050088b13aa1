Partial Class FormPuntoDeVibracion
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPuntoDeVibracion))
        '
        'CB_TiempoObs
        '
        Me.CB_TiempoObs.IntegralHeight = CType(resources.GetObject("CB_TiempoObs.IntegralHeight"), Boolean)
        Me.CB_TiempoObs.ItemHeight = CType(resources.GetObject("CB_TiempoObs.ItemHeight"), Integer)
        Me.CB_TiempoObs.Items.AddRange(New Object() {resources.GetString("CB_TiempoObs.Items"), resources.GetString("CB_TiempoObs.Items1"), resources.GetString("CB_TiempoObs.Items2"), resources.GetString("CB_TiempoObs.Items3"), resources.GetString("CB_TiempoObs.Items4")})
        Me.CB_TiempoObs.Location = CType(resources.GetObject("CB_TiempoObs.Location"), System.Drawing.Point)
        Me.CB_TiempoObs.MaxDropDownItems = CType(resources.GetObject("CB_TiempoObs.MaxDropDownItems"), Integer)
        Me.CB_TiempoObs.MaxLength = CType(resources.GetObject("CB_TiempoObs.MaxLength"), Integer)
        Me.CB_TiempoObs.Name = "CB_TiempoObs"
        Me.CB_TiempoObs.RightToLeft = CType(resources.GetObject("CB_TiempoObs.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_TiempoObs.Size = CType(resources.GetObject("CB_TiempoObs.Size"), System.Drawing.Size)
        Me.CB_TiempoObs.TabIndex = CType(resources.GetObject("CB_TiempoObs.TabIndex"), Integer)
        Me.CB_TiempoObs.Text = resources.GetString("CB_TiempoObs.Text")
        Me.CB_TiempoObs.Visible = CType(resources.GetObject("CB_TiempoObs.Visible"), Boolean)
        '
        'L_TdeObs
        '
        Me.L_TdeObs.AccessibleDescription = resources.GetString("L_TdeObs.AccessibleDescription")
        Me.L_TdeObs.AccessibleName = resources.GetString("L_TdeObs.AccessibleName")
        Me.L_TdeObs.Anchor = CType(resources.GetObject("L_TdeObs.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TdeObs.AutoSize = CType(resources.GetObject("L_TdeObs.AutoSize"), Boolean)
        Me.L_TdeObs.Dock = CType(resources.GetObject("L_TdeObs.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TdeObs.Enabled = CType(resources.GetObject("L_TdeObs.Enabled"), Boolean)
        Me.L_TdeObs.Font = CType(resources.GetObject("L_TdeObs.Font"), System.Drawing.Font)
        Me.L_TdeObs.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TdeObs.Image = CType(resources.GetObject("L_TdeObs.Image"), System.Drawing.Image)
        Me.L_TdeObs.ImageAlign = CType(resources.GetObject("L_TdeObs.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TdeObs.ImageIndex = CType(resources.GetObject("L_TdeObs.ImageIndex"), Integer)
        Me.L_TdeObs.ImeMode = CType(resources.GetObject("L_TdeObs.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TdeObs.Location = CType(resources.GetObject("L_TdeObs.Location"), System.Drawing.Point)
        Me.L_TdeObs.Name = "L_TdeObs"
        Me.L_TdeObs.RightToLeft = CType(resources.GetObject("L_TdeObs.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TdeObs.Size = CType(resources.GetObject("L_TdeObs.Size"), System.Drawing.Size)
        Me.L_TdeObs.TabIndex = CType(resources.GetObject("L_TdeObs.TabIndex"), Integer)
        Me.L_TdeObs.Text = resources.GetString("L_TdeObs.Text")
        Me.L_TdeObs.TextAlign = CType(resources.GetObject("L_TdeObs.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TdeObs.Visible = CType(resources.GetObject("L_TdeObs.Visible"), Boolean)
        '
        'GB_Velocidad
        '
        Me.GB_Velocidad.AccessibleDescription = resources.GetString("GB_Velocidad.AccessibleDescription")
        Me.GB_Velocidad.AccessibleName = resources.GetString("GB_Velocidad.AccessibleName")
        Me.GB_Velocidad.Anchor = CType(resources.GetObject("GB_Velocidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Velocidad.BackgroundImage = CType(resources.GetObject("GB_Velocidad.BackgroundImage"), System.Drawing.Image)
        Me.GB_Velocidad.Controls.Add(Me.NB_VelocidadH)
        Me.GB_Velocidad.Controls.Add(Me.NB_VelocidadHH)
        Me.GB_Velocidad.Controls.Add(Me.ChB_Velocidad)
        Me.GB_Velocidad.Controls.Add(Me.L_AlarmaV)
        Me.GB_Velocidad.Controls.Add(Me.L_UnidadVH)
        Me.GB_Velocidad.Controls.Add(Me.L_UnidadVHH)
        Me.GB_Velocidad.Controls.Add(Me.L_PeligroV)
        Me.GB_Velocidad.Controls.Add(Me.B_Iso)
        Me.GB_Velocidad.Dock = CType(resources.GetObject("GB_Velocidad.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Velocidad.Enabled = CType(resources.GetObject("GB_Velocidad.Enabled"), Boolean)
        Me.GB_Velocidad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Velocidad.Font = CType(resources.GetObject("GB_Velocidad.Font"), System.Drawing.Font)
        Me.GB_Velocidad.ImeMode = CType(resources.GetObject("GB_Velocidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Velocidad.Location = CType(resources.GetObject("GB_Velocidad.Location"), System.Drawing.Point)
        Me.GB_Velocidad.Name = "GB_Velocidad"
        Me.GB_Velocidad.RightToLeft = CType(resources.GetObject("GB_Velocidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Velocidad.Size = CType(resources.GetObject("GB_Velocidad.Size"), System.Drawing.Size)
        Me.GB_Velocidad.TabIndex = CType(resources.GetObject("GB_Velocidad.TabIndex"), Integer)
        Me.GB_Velocidad.TabStop = False
        Me.GB_Velocidad.Text = resources.GetString("GB_Velocidad.Text")
        Me.GB_Velocidad.Visible = CType(resources.GetObject("GB_Velocidad.Visible"), Boolean)
        '
        'NB_VelocidadH
        '
        Me.NB_VelocidadH.AccessibleDescription = resources.GetString("NB_VelocidadH.AccessibleDescription")
        Me.NB_VelocidadH.AccessibleName = resources.GetString("NB_VelocidadH.AccessibleName")
        Me.NB_VelocidadH.Anchor = CType(resources.GetObject("NB_VelocidadH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_VelocidadH.DecimalPlaces = 2
        Me.NB_VelocidadH.Dock = CType(resources.GetObject("NB_VelocidadH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_VelocidadH.Enabled = CType(resources.GetObject("NB_VelocidadH.Enabled"), Boolean)
        Me.NB_VelocidadH.Font = CType(resources.GetObject("NB_VelocidadH.Font"), System.Drawing.Font)
        Me.NB_VelocidadH.ImeMode = CType(resources.GetObject("NB_VelocidadH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_VelocidadH.Location = CType(resources.GetObject("NB_VelocidadH.Location"), System.Drawing.Point)
        Me.NB_VelocidadH.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NB_VelocidadH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_VelocidadH.Name = "NB_VelocidadH"
        Me.NB_VelocidadH.RightToLeft = CType(resources.GetObject("NB_VelocidadH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_VelocidadH.Size = CType(resources.GetObject("NB_VelocidadH.Size"), System.Drawing.Size)
        Me.NB_VelocidadH.TabIndex = CType(resources.GetObject("NB_VelocidadH.TabIndex"), Integer)
        Me.NB_VelocidadH.TextAlign = CType(resources.GetObject("NB_VelocidadH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_VelocidadH.ThousandsSeparator = CType(resources.GetObject("NB_VelocidadH.ThousandsSeparator"), Boolean)
        Me.NB_VelocidadH.UpDownAlign = CType(resources.GetObject("NB_VelocidadH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_VelocidadH.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NB_VelocidadH.Visible = CType(resources.GetObject("NB_VelocidadH.Visible"), Boolean)
        '
        'NB_VelocidadHH
        '
        Me.NB_VelocidadHH.AccessibleDescription = resources.GetString("NB_VelocidadHH.AccessibleDescription")
        Me.NB_VelocidadHH.AccessibleName = resources.GetString("NB_VelocidadHH.AccessibleName")
        Me.NB_VelocidadHH.Anchor = CType(resources.GetObject("NB_VelocidadHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_VelocidadHH.DecimalPlaces = 2
        Me.NB_VelocidadHH.Dock = CType(resources.GetObject("NB_VelocidadHH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_VelocidadHH.Enabled = CType(resources.GetObject("NB_VelocidadHH.Enabled"), Boolean)
        Me.NB_VelocidadHH.Font = CType(resources.GetObject("NB_VelocidadHH.Font"), System.Drawing.Font)
        Me.NB_VelocidadHH.ImeMode = CType(resources.GetObject("NB_VelocidadHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_VelocidadHH.Location = CType(resources.GetObject("NB_VelocidadHH.Location"), System.Drawing.Point)
        Me.NB_VelocidadHH.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NB_VelocidadHH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_VelocidadHH.Name = "NB_VelocidadHH"
        Me.NB_VelocidadHH.RightToLeft = CType(resources.GetObject("NB_VelocidadHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_VelocidadHH.Size = CType(resources.GetObject("NB_VelocidadHH.Size"), System.Drawing.Size)
        Me.NB_VelocidadHH.TabIndex = CType(resources.GetObject("NB_VelocidadHH.TabIndex"), Integer)
        Me.NB_VelocidadHH.TextAlign = CType(resources.GetObject("NB_VelocidadHH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_VelocidadHH.ThousandsSeparator = CType(resources.GetObject("NB_VelocidadHH.ThousandsSeparator"), Boolean)
        Me.NB_VelocidadHH.UpDownAlign = CType(resources.GetObject("NB_VelocidadHH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_VelocidadHH.Value = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NB_VelocidadHH.Visible = CType(resources.GetObject("NB_VelocidadHH.Visible"), Boolean)
        '
        'ChB_Velocidad
        '
        Me.ChB_Velocidad.AccessibleDescription = resources.GetString("ChB_Velocidad.AccessibleDescription")
        Me.ChB_Velocidad.AccessibleName = resources.GetString("ChB_Velocidad.AccessibleName")
        Me.ChB_Velocidad.Anchor = CType(resources.GetObject("ChB_Velocidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_Velocidad.Appearance = CType(resources.GetObject("ChB_Velocidad.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_Velocidad.BackgroundImage = CType(resources.GetObject("ChB_Velocidad.BackgroundImage"), System.Drawing.Image)
        Me.ChB_Velocidad.CheckAlign = CType(resources.GetObject("ChB_Velocidad.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Velocidad.Checked = True
        Me.ChB_Velocidad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChB_Velocidad.Dock = CType(resources.GetObject("ChB_Velocidad.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_Velocidad.Enabled = CType(resources.GetObject("ChB_Velocidad.Enabled"), Boolean)
        Me.ChB_Velocidad.FlatStyle = CType(resources.GetObject("ChB_Velocidad.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_Velocidad.Font = CType(resources.GetObject("ChB_Velocidad.Font"), System.Drawing.Font)
        Me.ChB_Velocidad.Image = CType(resources.GetObject("ChB_Velocidad.Image"), System.Drawing.Image)
        Me.ChB_Velocidad.ImageAlign = CType(resources.GetObject("ChB_Velocidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Velocidad.ImageIndex = CType(resources.GetObject("ChB_Velocidad.ImageIndex"), Integer)
        Me.ChB_Velocidad.ImeMode = CType(resources.GetObject("ChB_Velocidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_Velocidad.Location = CType(resources.GetObject("ChB_Velocidad.Location"), System.Drawing.Point)
        Me.ChB_Velocidad.Name = "ChB_Velocidad"
        Me.ChB_Velocidad.RightToLeft = CType(resources.GetObject("ChB_Velocidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_Velocidad.Size = CType(resources.GetObject("ChB_Velocidad.Size"), System.Drawing.Size)
        Me.ChB_Velocidad.TabIndex = CType(resources.GetObject("ChB_Velocidad.TabIndex"), Integer)
        Me.ChB_Velocidad.Text = resources.GetString("ChB_Velocidad.Text")
        Me.ChB_Velocidad.TextAlign = CType(resources.GetObject("ChB_Velocidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Velocidad.Visible = CType(resources.GetObject("ChB_Velocidad.Visible"), Boolean)
        '
        'L_AlarmaV
        '
        Me.L_AlarmaV.AccessibleDescription = resources.GetString("L_AlarmaV.AccessibleDescription")
        Me.L_AlarmaV.AccessibleName = resources.GetString("L_AlarmaV.AccessibleName")
        Me.L_AlarmaV.Anchor = CType(resources.GetObject("L_AlarmaV.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlarmaV.AutoSize = CType(resources.GetObject("L_AlarmaV.AutoSize"), Boolean)
        Me.L_AlarmaV.Dock = CType(resources.GetObject("L_AlarmaV.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlarmaV.Enabled = CType(resources.GetObject("L_AlarmaV.Enabled"), Boolean)
        Me.L_AlarmaV.Font = CType(resources.GetObject("L_AlarmaV.Font"), System.Drawing.Font)
        Me.L_AlarmaV.Image = CType(resources.GetObject("L_AlarmaV.Image"), System.Drawing.Image)
        Me.L_AlarmaV.ImageAlign = CType(resources.GetObject("L_AlarmaV.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlarmaV.ImageIndex = CType(resources.GetObject("L_AlarmaV.ImageIndex"), Integer)
        Me.L_AlarmaV.ImeMode = CType(resources.GetObject("L_AlarmaV.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlarmaV.Location = CType(resources.GetObject("L_AlarmaV.Location"), System.Drawing.Point)
        Me.L_AlarmaV.Name = "L_AlarmaV"
        Me.L_AlarmaV.RightToLeft = CType(resources.GetObject("L_AlarmaV.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlarmaV.Size = CType(resources.GetObject("L_AlarmaV.Size"), System.Drawing.Size)
        Me.L_AlarmaV.TabIndex = CType(resources.GetObject("L_AlarmaV.TabIndex"), Integer)
        Me.L_AlarmaV.Text = resources.GetString("L_AlarmaV.Text")
        Me.L_AlarmaV.TextAlign = CType(resources.GetObject("L_AlarmaV.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlarmaV.Visible = CType(resources.GetObject("L_AlarmaV.Visible"), Boolean)
        '
        'L_UnidadVH
        '
        Me.L_UnidadVH.AccessibleDescription = resources.GetString("L_UnidadVH.AccessibleDescription")
        Me.L_UnidadVH.AccessibleName = resources.GetString("L_UnidadVH.AccessibleName")
        Me.L_UnidadVH.Anchor = CType(resources.GetObject("L_UnidadVH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadVH.AutoSize = CType(resources.GetObject("L_UnidadVH.AutoSize"), Boolean)
        Me.L_UnidadVH.Dock = CType(resources.GetObject("L_UnidadVH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadVH.Enabled = CType(resources.GetObject("L_UnidadVH.Enabled"), Boolean)
        Me.L_UnidadVH.Font = CType(resources.GetObject("L_UnidadVH.Font"), System.Drawing.Font)
        Me.L_UnidadVH.Image = CType(resources.GetObject("L_UnidadVH.Image"), System.Drawing.Image)
        Me.L_UnidadVH.ImageAlign = CType(resources.GetObject("L_UnidadVH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadVH.ImageIndex = CType(resources.GetObject("L_UnidadVH.ImageIndex"), Integer)
        Me.L_UnidadVH.ImeMode = CType(resources.GetObject("L_UnidadVH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadVH.Location = CType(resources.GetObject("L_UnidadVH.Location"), System.Drawing.Point)
        Me.L_UnidadVH.Name = "L_UnidadVH"
        Me.L_UnidadVH.RightToLeft = CType(resources.GetObject("L_UnidadVH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadVH.Size = CType(resources.GetObject("L_UnidadVH.Size"), System.Drawing.Size)
        Me.L_UnidadVH.TabIndex = CType(resources.GetObject("L_UnidadVH.TabIndex"), Integer)
        Me.L_UnidadVH.Text = resources.GetString("L_UnidadVH.Text")
        Me.L_UnidadVH.TextAlign = CType(resources.GetObject("L_UnidadVH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadVH.Visible = CType(resources.GetObject("L_UnidadVH.Visible"), Boolean)
        '
        'L_UnidadVHH
        '
        Me.L_UnidadVHH.AccessibleDescription = resources.GetString("L_UnidadVHH.AccessibleDescription")
        Me.L_UnidadVHH.AccessibleName = resources.GetString("L_UnidadVHH.AccessibleName")
        Me.L_UnidadVHH.Anchor = CType(resources.GetObject("L_UnidadVHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadVHH.AutoSize = CType(resources.GetObject("L_UnidadVHH.AutoSize"), Boolean)
        Me.L_UnidadVHH.Dock = CType(resources.GetObject("L_UnidadVHH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadVHH.Enabled = CType(resources.GetObject("L_UnidadVHH.Enabled"), Boolean)
        Me.L_UnidadVHH.Font = CType(resources.GetObject("L_UnidadVHH.Font"), System.Drawing.Font)
        Me.L_UnidadVHH.Image = CType(resources.GetObject("L_UnidadVHH.Image"), System.Drawing.Image)
        Me.L_UnidadVHH.ImageAlign = CType(resources.GetObject("L_UnidadVHH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadVHH.ImageIndex = CType(resources.GetObject("L_UnidadVHH.ImageIndex"), Integer)
        Me.L_UnidadVHH.ImeMode = CType(resources.GetObject("L_UnidadVHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadVHH.Location = CType(resources.GetObject("L_UnidadVHH.Location"), System.Drawing.Point)
        Me.L_UnidadVHH.Name = "L_UnidadVHH"
        Me.L_UnidadVHH.RightToLeft = CType(resources.GetObject("L_UnidadVHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadVHH.Size = CType(resources.GetObject("L_UnidadVHH.Size"), System.Drawing.Size)
        Me.L_UnidadVHH.TabIndex = CType(resources.GetObject("L_UnidadVHH.TabIndex"), Integer)
        Me.L_UnidadVHH.Text = resources.GetString("L_UnidadVHH.Text")
        Me.L_UnidadVHH.TextAlign = CType(resources.GetObject("L_UnidadVHH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadVHH.Visible = CType(resources.GetObject("L_UnidadVHH.Visible"), Boolean)
        '
        'L_PeligroV
        '
        Me.L_PeligroV.AccessibleDescription = resources.GetString("L_PeligroV.AccessibleDescription")
        Me.L_PeligroV.AccessibleName = resources.GetString("L_PeligroV.AccessibleName")
        Me.L_PeligroV.Anchor = CType(resources.GetObject("L_PeligroV.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_PeligroV.AutoSize = CType(resources.GetObject("L_PeligroV.AutoSize"), Boolean)
        Me.L_PeligroV.Dock = CType(resources.GetObject("L_PeligroV.Dock"), System.Windows.Forms.DockStyle)
        Me.L_PeligroV.Enabled = CType(resources.GetObject("L_PeligroV.Enabled"), Boolean)
        Me.L_PeligroV.Font = CType(resources.GetObject("L_PeligroV.Font"), System.Drawing.Font)
        Me.L_PeligroV.Image = CType(resources.GetObject("L_PeligroV.Image"), System.Drawing.Image)
        Me.L_PeligroV.ImageAlign = CType(resources.GetObject("L_PeligroV.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_PeligroV.ImageIndex = CType(resources.GetObject("L_PeligroV.ImageIndex"), Integer)
        Me.L_PeligroV.ImeMode = CType(resources.GetObject("L_PeligroV.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_PeligroV.Location = CType(resources.GetObject("L_PeligroV.Location"), System.Drawing.Point)
        Me.L_PeligroV.Name = "L_PeligroV"
        Me.L_PeligroV.RightToLeft = CType(resources.GetObject("L_PeligroV.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_PeligroV.Size = CType(resources.GetObject("L_PeligroV.Size"), System.Drawing.Size)
        Me.L_PeligroV.TabIndex = CType(resources.GetObject("L_PeligroV.TabIndex"), Integer)
        Me.L_PeligroV.Text = resources.GetString("L_PeligroV.Text")
        Me.L_PeligroV.TextAlign = CType(resources.GetObject("L_PeligroV.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_PeligroV.Visible = CType(resources.GetObject("L_PeligroV.Visible"), Boolean)
        '
        'B_Iso
        '
        Me.B_Iso.AccessibleDescription = resources.GetString("B_Iso.AccessibleDescription")
        Me.B_Iso.AccessibleName = resources.GetString("B_Iso.AccessibleName")
        Me.B_Iso.Anchor = CType(resources.GetObject("B_Iso.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Iso.BackgroundImage = CType(resources.GetObject("B_Iso.BackgroundImage"), System.Drawing.Image)
        Me.B_Iso.Dock = CType(resources.GetObject("B_Iso.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Iso.Enabled = CType(resources.GetObject("B_Iso.Enabled"), Boolean)
        Me.B_Iso.FlatStyle = CType(resources.GetObject("B_Iso.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Iso.Font = CType(resources.GetObject("B_Iso.Font"), System.Drawing.Font)
        Me.B_Iso.Image = CType(resources.GetObject("B_Iso.Image"), System.Drawing.Image)
        Me.B_Iso.ImageAlign = CType(resources.GetObject("B_Iso.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Iso.ImageIndex = CType(resources.GetObject("B_Iso.ImageIndex"), Integer)
        Me.B_Iso.ImeMode = CType(resources.GetObject("B_Iso.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Iso.Location = CType(resources.GetObject("B_Iso.Location"), System.Drawing.Point)
        Me.B_Iso.Name = "B_Iso"
        Me.B_Iso.RightToLeft = CType(resources.GetObject("B_Iso.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Iso.Size = CType(resources.GetObject("B_Iso.Size"), System.Drawing.Size)
        Me.B_Iso.TabIndex = CType(resources.GetObject("B_Iso.TabIndex"), Integer)
        Me.B_Iso.Text = resources.GetString("B_Iso.Text")
        Me.B_Iso.TextAlign = CType(resources.GetObject("B_Iso.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Iso.Visible = CType(resources.GetObject("B_Iso.Visible"), Boolean)
        '
        'GB_Aceleracion
        '
        Me.GB_Aceleracion.AccessibleDescription = resources.GetString("GB_Aceleracion.AccessibleDescription")
        Me.GB_Aceleracion.AccessibleName = resources.GetString("GB_Aceleracion.AccessibleName")
        Me.GB_Aceleracion.Anchor = CType(resources.GetObject("GB_Aceleracion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Aceleracion.BackgroundImage = CType(resources.GetObject("GB_Aceleracion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Aceleracion.Controls.Add(Me.B_ValoresRecomendados)
        Me.GB_Aceleracion.Controls.Add(Me.NB_AceleracionH)
        Me.GB_Aceleracion.Controls.Add(Me.NB_AceleracionHH)
        Me.GB_Aceleracion.Controls.Add(Me.L_UnidadAHH)
        Me.GB_Aceleracion.Controls.Add(Me.L_UnidadAH)
        Me.GB_Aceleracion.Controls.Add(Me.L_PeligroA)
        Me.GB_Aceleracion.Controls.Add(Me.ChB_Aceleracion)
        Me.GB_Aceleracion.Controls.Add(Me.L_AlarmaA)
        Me.GB_Aceleracion.Dock = CType(resources.GetObject("GB_Aceleracion.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Aceleracion.Enabled = CType(resources.GetObject("GB_Aceleracion.Enabled"), Boolean)
        Me.GB_Aceleracion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Aceleracion.Font = CType(resources.GetObject("GB_Aceleracion.Font"), System.Drawing.Font)
        Me.GB_Aceleracion.ImeMode = CType(resources.GetObject("GB_Aceleracion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Aceleracion.Location = CType(resources.GetObject("GB_Aceleracion.Location"), System.Drawing.Point)
        Me.GB_Aceleracion.Name = "GB_Aceleracion"
        Me.GB_Aceleracion.RightToLeft = CType(resources.GetObject("GB_Aceleracion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Aceleracion.Size = CType(resources.GetObject("GB_Aceleracion.Size"), System.Drawing.Size)
        Me.GB_Aceleracion.TabIndex = CType(resources.GetObject("GB_Aceleracion.TabIndex"), Integer)
        Me.GB_Aceleracion.TabStop = False
        Me.GB_Aceleracion.Text = resources.GetString("GB_Aceleracion.Text")
        Me.GB_Aceleracion.Visible = CType(resources.GetObject("GB_Aceleracion.Visible"), Boolean)
        '
        'B_ValoresRecomendados
        '
        Me.B_ValoresRecomendados.AccessibleDescription = resources.GetString("B_ValoresRecomendados.AccessibleDescription")
        Me.B_ValoresRecomendados.AccessibleName = resources.GetString("B_ValoresRecomendados.AccessibleName")
        Me.B_ValoresRecomendados.Anchor = CType(resources.GetObject("B_ValoresRecomendados.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_ValoresRecomendados.BackgroundImage = CType(resources.GetObject("B_ValoresRecomendados.BackgroundImage"), System.Drawing.Image)
        Me.B_ValoresRecomendados.Dock = CType(resources.GetObject("B_ValoresRecomendados.Dock"), System.Windows.Forms.DockStyle)
        Me.B_ValoresRecomendados.Enabled = CType(resources.GetObject("B_ValoresRecomendados.Enabled"), Boolean)
        Me.B_ValoresRecomendados.FlatStyle = CType(resources.GetObject("B_ValoresRecomendados.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_ValoresRecomendados.Font = CType(resources.GetObject("B_ValoresRecomendados.Font"), System.Drawing.Font)
        Me.B_ValoresRecomendados.Image = CType(resources.GetObject("B_ValoresRecomendados.Image"), System.Drawing.Image)
        Me.B_ValoresRecomendados.ImageAlign = CType(resources.GetObject("B_ValoresRecomendados.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_ValoresRecomendados.ImageIndex = CType(resources.GetObject("B_ValoresRecomendados.ImageIndex"), Integer)
        Me.B_ValoresRecomendados.ImeMode = CType(resources.GetObject("B_ValoresRecomendados.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_ValoresRecomendados.Location = CType(resources.GetObject("B_ValoresRecomendados.Location"), System.Drawing.Point)
        Me.B_ValoresRecomendados.Name = "B_ValoresRecomendados"
        Me.B_ValoresRecomendados.RightToLeft = CType(resources.GetObject("B_ValoresRecomendados.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_ValoresRecomendados.Size = CType(resources.GetObject("B_ValoresRecomendados.Size"), System.Drawing.Size)
        Me.B_ValoresRecomendados.TabIndex = CType(resources.GetObject("B_ValoresRecomendados.TabIndex"), Integer)
        Me.B_ValoresRecomendados.Text = resources.GetString("B_ValoresRecomendados.Text")
        Me.B_ValoresRecomendados.TextAlign = CType(resources.GetObject("B_ValoresRecomendados.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_ValoresRecomendados.Visible = CType(resources.GetObject("B_ValoresRecomendados.Visible"), Boolean)
        '
        'NB_AceleracionH
        '
        Me.NB_AceleracionH.AccessibleDescription = resources.GetString("NB_AceleracionH.AccessibleDescription")
        Me.NB_AceleracionH.AccessibleName = resources.GetString("NB_AceleracionH.AccessibleName")
        Me.NB_AceleracionH.Anchor = CType(resources.GetObject("NB_AceleracionH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_AceleracionH.DecimalPlaces = 2
        Me.NB_AceleracionH.Dock = CType(resources.GetObject("NB_AceleracionH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_AceleracionH.Enabled = CType(resources.GetObject("NB_AceleracionH.Enabled"), Boolean)
        Me.NB_AceleracionH.Font = CType(resources.GetObject("NB_AceleracionH.Font"), System.Drawing.Font)
        Me.NB_AceleracionH.ImeMode = CType(resources.GetObject("NB_AceleracionH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_AceleracionH.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NB_AceleracionH.Location = CType(resources.GetObject("NB_AceleracionH.Location"), System.Drawing.Point)
        Me.NB_AceleracionH.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NB_AceleracionH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_AceleracionH.Name = "NB_AceleracionH"
        Me.NB_AceleracionH.RightToLeft = CType(resources.GetObject("NB_AceleracionH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_AceleracionH.Size = CType(resources.GetObject("NB_AceleracionH.Size"), System.Drawing.Size)
        Me.NB_AceleracionH.TabIndex = CType(resources.GetObject("NB_AceleracionH.TabIndex"), Integer)
        Me.NB_AceleracionH.TextAlign = CType(resources.GetObject("NB_AceleracionH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_AceleracionH.ThousandsSeparator = CType(resources.GetObject("NB_AceleracionH.ThousandsSeparator"), Boolean)
        Me.NB_AceleracionH.UpDownAlign = CType(resources.GetObject("NB_AceleracionH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_AceleracionH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_AceleracionH.Visible = CType(resources.GetObject("NB_AceleracionH.Visible"), Boolean)
        '
        'NB_AceleracionHH
        '
        Me.NB_AceleracionHH.AccessibleDescription = resources.GetString("NB_AceleracionHH.AccessibleDescription")
        Me.NB_AceleracionHH.AccessibleName = resources.GetString("NB_AceleracionHH.AccessibleName")
        Me.NB_AceleracionHH.Anchor = CType(resources.GetObject("NB_AceleracionHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_AceleracionHH.DecimalPlaces = 2
        Me.NB_AceleracionHH.Dock = CType(resources.GetObject("NB_AceleracionHH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_AceleracionHH.Enabled = CType(resources.GetObject("NB_AceleracionHH.Enabled"), Boolean)
        Me.NB_AceleracionHH.Font = CType(resources.GetObject("NB_AceleracionHH.Font"), System.Drawing.Font)
        Me.NB_AceleracionHH.ImeMode = CType(resources.GetObject("NB_AceleracionHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_AceleracionHH.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NB_AceleracionHH.Location = CType(resources.GetObject("NB_AceleracionHH.Location"), System.Drawing.Point)
        Me.NB_AceleracionHH.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NB_AceleracionHH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_AceleracionHH.Name = "NB_AceleracionHH"
        Me.NB_AceleracionHH.RightToLeft = CType(resources.GetObject("NB_AceleracionHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_AceleracionHH.Size = CType(resources.GetObject("NB_AceleracionHH.Size"), System.Drawing.Size)
        Me.NB_AceleracionHH.TabIndex = CType(resources.GetObject("NB_AceleracionHH.TabIndex"), Integer)
        Me.NB_AceleracionHH.TextAlign = CType(resources.GetObject("NB_AceleracionHH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_AceleracionHH.ThousandsSeparator = CType(resources.GetObject("NB_AceleracionHH.ThousandsSeparator"), Boolean)
        Me.NB_AceleracionHH.UpDownAlign = CType(resources.GetObject("NB_AceleracionHH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_AceleracionHH.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NB_AceleracionHH.Visible = CType(resources.GetObject("NB_AceleracionHH.Visible"), Boolean)
        '
        'L_UnidadAHH
        '
        Me.L_UnidadAHH.AccessibleDescription = resources.GetString("L_UnidadAHH.AccessibleDescription")
        Me.L_UnidadAHH.AccessibleName = resources.GetString("L_UnidadAHH.AccessibleName")
        Me.L_UnidadAHH.Anchor = CType(resources.GetObject("L_UnidadAHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadAHH.AutoSize = CType(resources.GetObject("L_UnidadAHH.AutoSize"), Boolean)
        Me.L_UnidadAHH.Dock = CType(resources.GetObject("L_UnidadAHH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadAHH.Enabled = CType(resources.GetObject("L_UnidadAHH.Enabled"), Boolean)
        Me.L_UnidadAHH.Font = CType(resources.GetObject("L_UnidadAHH.Font"), System.Drawing.Font)
        Me.L_UnidadAHH.Image = CType(resources.GetObject("L_UnidadAHH.Image"), System.Drawing.Image)
        Me.L_UnidadAHH.ImageAlign = CType(resources.GetObject("L_UnidadAHH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAHH.ImageIndex = CType(resources.GetObject("L_UnidadAHH.ImageIndex"), Integer)
        Me.L_UnidadAHH.ImeMode = CType(resources.GetObject("L_UnidadAHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadAHH.Location = CType(resources.GetObject("L_UnidadAHH.Location"), System.Drawing.Point)
        Me.L_UnidadAHH.Name = "L_UnidadAHH"
        Me.L_UnidadAHH.RightToLeft = CType(resources.GetObject("L_UnidadAHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadAHH.Size = CType(resources.GetObject("L_UnidadAHH.Size"), System.Drawing.Size)
        Me.L_UnidadAHH.TabIndex = CType(resources.GetObject("L_UnidadAHH.TabIndex"), Integer)
        Me.L_UnidadAHH.Text = resources.GetString("L_UnidadAHH.Text")
        Me.L_UnidadAHH.TextAlign = CType(resources.GetObject("L_UnidadAHH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAHH.Visible = CType(resources.GetObject("L_UnidadAHH.Visible"), Boolean)
        '
        'L_UnidadAH
        '
        Me.L_UnidadAH.AccessibleDescription = resources.GetString("L_UnidadAH.AccessibleDescription")
        Me.L_UnidadAH.AccessibleName = resources.GetString("L_UnidadAH.AccessibleName")
        Me.L_UnidadAH.Anchor = CType(resources.GetObject("L_UnidadAH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadAH.AutoSize = CType(resources.GetObject("L_UnidadAH.AutoSize"), Boolean)
        Me.L_UnidadAH.Dock = CType(resources.GetObject("L_UnidadAH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadAH.Enabled = CType(resources.GetObject("L_UnidadAH.Enabled"), Boolean)
        Me.L_UnidadAH.Font = CType(resources.GetObject("L_UnidadAH.Font"), System.Drawing.Font)
        Me.L_UnidadAH.Image = CType(resources.GetObject("L_UnidadAH.Image"), System.Drawing.Image)
        Me.L_UnidadAH.ImageAlign = CType(resources.GetObject("L_UnidadAH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAH.ImageIndex = CType(resources.GetObject("L_UnidadAH.ImageIndex"), Integer)
        Me.L_UnidadAH.ImeMode = CType(resources.GetObject("L_UnidadAH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadAH.Location = CType(resources.GetObject("L_UnidadAH.Location"), System.Drawing.Point)
        Me.L_UnidadAH.Name = "L_UnidadAH"
        Me.L_UnidadAH.RightToLeft = CType(resources.GetObject("L_UnidadAH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadAH.Size = CType(resources.GetObject("L_UnidadAH.Size"), System.Drawing.Size)
        Me.L_UnidadAH.TabIndex = CType(resources.GetObject("L_UnidadAH.TabIndex"), Integer)
        Me.L_UnidadAH.Text = resources.GetString("L_UnidadAH.Text")
        Me.L_UnidadAH.TextAlign = CType(resources.GetObject("L_UnidadAH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAH.Visible = CType(resources.GetObject("L_UnidadAH.Visible"), Boolean)
        '
        'L_PeligroA
        '
        Me.L_PeligroA.AccessibleDescription = resources.GetString("L_PeligroA.AccessibleDescription")
        Me.L_PeligroA.AccessibleName = resources.GetString("L_PeligroA.AccessibleName")
        Me.L_PeligroA.Anchor = CType(resources.GetObject("L_PeligroA.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_PeligroA.AutoSize = CType(resources.GetObject("L_PeligroA.AutoSize"), Boolean)
        Me.L_PeligroA.Dock = CType(resources.GetObject("L_PeligroA.Dock"), System.Windows.Forms.DockStyle)
        Me.L_PeligroA.Enabled = CType(resources.GetObject("L_PeligroA.Enabled"), Boolean)
        Me.L_PeligroA.Font = CType(resources.GetObject("L_PeligroA.Font"), System.Drawing.Font)
        Me.L_PeligroA.Image = CType(resources.GetObject("L_PeligroA.Image"), System.Drawing.Image)
        Me.L_PeligroA.ImageAlign = CType(resources.GetObject("L_PeligroA.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_PeligroA.ImageIndex = CType(resources.GetObject("L_PeligroA.ImageIndex"), Integer)
        Me.L_PeligroA.ImeMode = CType(resources.GetObject("L_PeligroA.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_PeligroA.Location = CType(resources.GetObject("L_PeligroA.Location"), System.Drawing.Point)
        Me.L_PeligroA.Name = "L_PeligroA"
        Me.L_PeligroA.RightToLeft = CType(resources.GetObject("L_PeligroA.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_PeligroA.Size = CType(resources.GetObject("L_PeligroA.Size"), System.Drawing.Size)

    End Sub


End Class
