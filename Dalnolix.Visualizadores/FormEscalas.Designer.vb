Partial Class FormEscalas
	Inherits System.Windows.Forms.Form

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	Private WithEvents L_Minimo As System.Windows.Forms.Label
	Private WithEvents L_Maximo As System.Windows.Forms.Label
	Private WithEvents B_Aceptar As System.Windows.Forms.Button
	Private WithEvents B_Cancelar As System.Windows.Forms.Button
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Private WithEvents GB2 As System.Windows.Forms.GroupBox
	Private WithEvents NUD_Minimo As System.Windows.Forms.NumericUpDown
	Private WithEvents NUD_Maximo As System.Windows.Forms.NumericUpDown
	Private WithEvents L_UnidadMaximo As System.Windows.Forms.Label
	Private WithEvents L_UnidadMinimo As System.Windows.Forms.Label

	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
           Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEscalas))
           Me.L_Minimo = New System.Windows.Forms.Label
           Me.L_Maximo = New System.Windows.Forms.Label
           Me.NUD_Minimo = New System.Windows.Forms.NumericUpDown
           Me.NUD_Maximo = New System.Windows.Forms.NumericUpDown
           Me.B_Aceptar = New System.Windows.Forms.Button
           Me.B_Cancelar = New System.Windows.Forms.Button
           Me.Panel1 = New System.Windows.Forms.Panel
           Me.GB2 = New System.Windows.Forms.GroupBox
           Me.L_UnidadMinimo = New System.Windows.Forms.Label
           Me.L_UnidadMaximo = New System.Windows.Forms.Label
           CType(Me.NUD_Minimo, System.ComponentModel.ISupportInitialize).BeginInit()
           CType(Me.NUD_Maximo, System.ComponentModel.ISupportInitialize).BeginInit()
           Me.Panel1.SuspendLayout()
           Me.GB2.SuspendLayout()
           Me.SuspendLayout()
           '
           'L_Minimo
           '
           Me.L_Minimo.AccessibleDescription = resources.GetString("L_Minimo.AccessibleDescription")
           Me.L_Minimo.AccessibleName = resources.GetString("L_Minimo.AccessibleName")
           Me.L_Minimo.Anchor = CType(resources.GetObject("L_Minimo.Anchor"), System.Windows.Forms.AnchorStyles)
           Me.L_Minimo.AutoSize = CType(resources.GetObject("L_Minimo.AutoSize"), Boolean)
           Me.L_Minimo.Dock = CType(resources.GetObject("L_Minimo.Dock"), System.Windows.Forms.DockStyle)
           Me.L_Minimo.Enabled = CType(resources.GetObject("L_Minimo.Enabled"), Boolean)
           Me.L_Minimo.Font = CType(resources.GetObject("L_Minimo.Font"), System.Drawing.Font)
           Me.L_Minimo.ForeColor = System.Drawing.Color.RoyalBlue
           Me.L_Minimo.Image = CType(resources.GetObject("L_Minimo.Image"), System.Drawing.Image)
           Me.L_Minimo.ImageAlign = CType(resources.GetObject("L_Minimo.ImageAlign"), System.Drawing.ContentAlignment)
           Me.L_Minimo.ImageIndex = CType(resources.GetObject("L_Minimo.ImageIndex"), Integer)
           Me.L_Minimo.ImeMode = CType(resources.GetObject("L_Minimo.ImeMode"), System.Windows.Forms.ImeMode)
           Me.L_Minimo.Location = CType(resources.GetObject("L_Minimo.Location"), System.Drawing.Point)
           Me.L_Minimo.Name = "L_Minimo"
           Me.L_Minimo.RightToLeft = CType(resources.GetObject("L_Minimo.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.L_Minimo.Size = CType(resources.GetObject("L_Minimo.Size"), System.Drawing.Size)
           Me.L_Minimo.TabIndex = CType(resources.GetObject("L_Minimo.TabIndex"), Integer)
           Me.L_Minimo.Text = resources.GetString("L_Minimo.Text")
           Me.L_Minimo.TextAlign = CType(resources.GetObject("L_Minimo.TextAlign"), System.Drawing.ContentAlignment)
           Me.L_Minimo.Visible = CType(resources.GetObject("L_Minimo.Visible"), Boolean)
           '
           'L_Maximo
           '
           Me.L_Maximo.AccessibleDescription = resources.GetString("L_Maximo.AccessibleDescription")
           Me.L_Maximo.AccessibleName = resources.GetString("L_Maximo.AccessibleName")
           Me.L_Maximo.Anchor = CType(resources.GetObject("L_Maximo.Anchor"), System.Windows.Forms.AnchorStyles)
           Me.L_Maximo.AutoSize = CType(resources.GetObject("L_Maximo.AutoSize"), Boolean)
           Me.L_Maximo.Dock = CType(resources.GetObject("L_Maximo.Dock"), System.Windows.Forms.DockStyle)
           Me.L_Maximo.Enabled = CType(resources.GetObject("L_Maximo.Enabled"), Boolean)
           Me.L_Maximo.Font = CType(resources.GetObject("L_Maximo.Font"), System.Drawing.Font)
           Me.L_Maximo.ForeColor = System.Drawing.Color.RoyalBlue
           Me.L_Maximo.Image = CType(resources.GetObject("L_Maximo.Image"), System.Drawing.Image)
           Me.L_Maximo.ImageAlign = CType(resources.GetObject("L_Maximo.ImageAlign"), System.Drawing.ContentAlignment)
           Me.L_Maximo.ImageIndex = CType(resources.GetObject("L_Maximo.ImageIndex"), Integer)
           Me.L_Maximo.ImeMode = CType(resources.GetObject("L_Maximo.ImeMode"), System.Windows.Forms.ImeMode)
           Me.L_Maximo.Location = CType(resources.GetObject("L_Maximo.Location"), System.Drawing.Point)
           Me.L_Maximo.Name = "L_Maximo"
           Me.L_Maximo.RightToLeft = CType(resources.GetObject("L_Maximo.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.L_Maximo.Size = CType(resources.GetObject("L_Maximo.Size"), System.Drawing.Size)
           Me.L_Maximo.TabIndex = CType(resources.GetObject("L_Maximo.TabIndex"), Integer)
           Me.L_Maximo.Text = resources.GetString("L_Maximo.Text")
           Me.L_Maximo.TextAlign = CType(resources.GetObject("L_Maximo.TextAlign"), System.Drawing.ContentAlignment)
           Me.L_Maximo.Visible = CType(resources.GetObject("L_Maximo.Visible"), Boolean)
           '
           'NUD_Minimo
           '
           Me.NUD_Minimo.AccessibleDescription = resources.GetString("NUD_Minimo.AccessibleDescription")
           Me.NUD_Minimo.AccessibleName = resources.GetString("NUD_Minimo.AccessibleName")
           Me.NUD_Minimo.Anchor = CType(resources.GetObject("NUD_Minimo.Anchor"), System.Windows.Forms.AnchorStyles)
           Me.NUD_Minimo.DecimalPlaces = 2
           Me.NUD_Minimo.Dock = CType(resources.GetObject("NUD_Minimo.Dock"), System.Windows.Forms.DockStyle)
           Me.NUD_Minimo.Enabled = CType(resources.GetObject("NUD_Minimo.Enabled"), Boolean)
           Me.NUD_Minimo.Font = CType(resources.GetObject("NUD_Minimo.Font"), System.Drawing.Font)
           Me.NUD_Minimo.ImeMode = CType(resources.GetObject("NUD_Minimo.ImeMode"), System.Windows.Forms.ImeMode)
           Me.NUD_Minimo.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
           Me.NUD_Minimo.Location = CType(resources.GetObject("NUD_Minimo.Location"), System.Drawing.Point)
           Me.NUD_Minimo.Name = "NUD_Minimo"
           Me.NUD_Minimo.RightToLeft = CType(resources.GetObject("NUD_Minimo.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.NUD_Minimo.Size = CType(resources.GetObject("NUD_Minimo.Size"), System.Drawing.Size)
           Me.NUD_Minimo.TabIndex = CType(resources.GetObject("NUD_Minimo.TabIndex"), Integer)
           Me.NUD_Minimo.TextAlign = CType(resources.GetObject("NUD_Minimo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
           Me.NUD_Minimo.ThousandsSeparator = CType(resources.GetObject("NUD_Minimo.ThousandsSeparator"), Boolean)
           Me.NUD_Minimo.UpDownAlign = CType(resources.GetObject("NUD_Minimo.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
           Me.NUD_Minimo.Visible = CType(resources.GetObject("NUD_Minimo.Visible"), Boolean)
           '
           'NUD_Maximo
           '
           Me.NUD_Maximo.AccessibleDescription = resources.GetString("NUD_Maximo.AccessibleDescription")
           Me.NUD_Maximo.AccessibleName = resources.GetString("NUD_Maximo.AccessibleName")
           Me.NUD_Maximo.Anchor = CType(resources.GetObject("NUD_Maximo.Anchor"), System.Windows.Forms.AnchorStyles)
           Me.NUD_Maximo.DecimalPlaces = 2
           Me.NUD_Maximo.Dock = CType(resources.GetObject("NUD_Maximo.Dock"), System.Windows.Forms.DockStyle)
           Me.NUD_Maximo.Enabled = CType(resources.GetObject("NUD_Maximo.Enabled"), Boolean)
           Me.NUD_Maximo.Font = CType(resources.GetObject("NUD_Maximo.Font"), System.Drawing.Font)
           Me.NUD_Maximo.ImeMode = CType(resources.GetObject("NUD_Maximo.ImeMode"), System.Windows.Forms.ImeMode)
           Me.NUD_Maximo.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
           Me.NUD_Maximo.Location = CType(resources.GetObject("NUD_Maximo.Location"), System.Drawing.Point)
           Me.NUD_Maximo.Name = "NUD_Maximo"
           Me.NUD_Maximo.RightToLeft = CType(resources.GetObject("NUD_Maximo.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.NUD_Maximo.Size = CType(resources.GetObject("NUD_Maximo.Size"), System.Drawing.Size)
           Me.NUD_Maximo.TabIndex = CType(resources.GetObject("NUD_Maximo.TabIndex"), Integer)
           Me.NUD_Maximo.TextAlign = CType(resources.GetObject("NUD_Maximo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
           Me.NUD_Maximo.ThousandsSeparator = CType(resources.GetObject("NUD_Maximo.ThousandsSeparator"), Boolean)
           Me.NUD_Maximo.UpDownAlign = CType(resources.GetObject("NUD_Maximo.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
           Me.NUD_Maximo.Value = New Decimal(New Integer() {100, 0, 0, 0})
           Me.NUD_Maximo.Visible = CType(resources.GetObject("NUD_Maximo.Visible"), Boolean)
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
           Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
           Me.Panel1.Controls.Add(Me.GB2)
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
           Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
           '
           'GB2
           '
           Me.GB2.AccessibleDescription = resources.GetString("GB2.AccessibleDescription")
           Me.GB2.AccessibleName = resources.GetString("GB2.AccessibleName")
           Me.GB2.Anchor = CType(resources.GetObject("GB2.Anchor"), System.Windows.Forms.AnchorStyles)
           Me.GB2.BackgroundImage = CType(resources.GetObject("GB2.BackgroundImage"), System.Drawing.Image)
           Me.GB2.Controls.Add(Me.L_UnidadMinimo)
           Me.GB2.Controls.Add(Me.L_UnidadMaximo)
           Me.GB2.Controls.Add(Me.NUD_Minimo)
           Me.GB2.Controls.Add(Me.NUD_Maximo)
           Me.GB2.Controls.Add(Me.L_Minimo)
           Me.GB2.Controls.Add(Me.L_Maximo)
           Me.GB2.Dock = CType(resources.GetObject("GB2.Dock"), System.Windows.Forms.DockStyle)
           Me.GB2.Enabled = CType(resources.GetObject("GB2.Enabled"), Boolean)
           Me.GB2.FlatStyle = System.Windows.Forms.FlatStyle.System
           Me.GB2.Font = CType(resources.GetObject("GB2.Font"), System.Drawing.Font)
           Me.GB2.ImeMode = CType(resources.GetObject("GB2.ImeMode"), System.Windows.Forms.ImeMode)
           Me.GB2.Location = CType(resources.GetObject("GB2.Location"), System.Drawing.Point)
           Me.GB2.Name = "GB2"
           Me.GB2.RightToLeft = CType(resources.GetObject("GB2.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.GB2.Size = CType(resources.GetObject("GB2.Size"), System.Drawing.Size)
           Me.GB2.TabIndex = CType(resources.GetObject("GB2.TabIndex"), Integer)
           Me.GB2.TabStop = False
           Me.GB2.Text = resources.GetString("GB2.Text")
           Me.GB2.Visible = CType(resources.GetObject("GB2.Visible"), Boolean)
           '
           'L_UnidadMinimo
           '
           Me.L_UnidadMinimo.AccessibleDescription = resources.GetString("L_UnidadMinimo.AccessibleDescription")
           Me.L_UnidadMinimo.AccessibleName = resources.GetString("L_UnidadMinimo.AccessibleName")
           Me.L_UnidadMinimo.Anchor = CType(resources.GetObject("L_UnidadMinimo.Anchor"), System.Windows.Forms.AnchorStyles)
           Me.L_UnidadMinimo.AutoSize = CType(resources.GetObject("L_UnidadMinimo.AutoSize"), Boolean)
           Me.L_UnidadMinimo.Dock = CType(resources.GetObject("L_UnidadMinimo.Dock"), System.Windows.Forms.DockStyle)
           Me.L_UnidadMinimo.Enabled = CType(resources.GetObject("L_UnidadMinimo.Enabled"), Boolean)
           Me.L_UnidadMinimo.Font = CType(resources.GetObject("L_UnidadMinimo.Font"), System.Drawing.Font)
           Me.L_UnidadMinimo.ForeColor = System.Drawing.Color.RoyalBlue
           Me.L_UnidadMinimo.Image = CType(resources.GetObject("L_UnidadMinimo.Image"), System.Drawing.Image)
           Me.L_UnidadMinimo.ImageAlign = CType(resources.GetObject("L_UnidadMinimo.ImageAlign"), System.Drawing.ContentAlignment)
           Me.L_UnidadMinimo.ImageIndex = CType(resources.GetObject("L_UnidadMinimo.ImageIndex"), Integer)
           Me.L_UnidadMinimo.ImeMode = CType(resources.GetObject("L_UnidadMinimo.ImeMode"), System.Windows.Forms.ImeMode)
           Me.L_UnidadMinimo.Location = CType(resources.GetObject("L_UnidadMinimo.Location"), System.Drawing.Point)
           Me.L_UnidadMinimo.Name = "L_UnidadMinimo"
           Me.L_UnidadMinimo.RightToLeft = CType(resources.GetObject("L_UnidadMinimo.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.L_UnidadMinimo.Size = CType(resources.GetObject("L_UnidadMinimo.Size"), System.Drawing.Size)
           Me.L_UnidadMinimo.TabIndex = CType(resources.GetObject("L_UnidadMinimo.TabIndex"), Integer)
           Me.L_UnidadMinimo.Text = resources.GetString("L_UnidadMinimo.Text")
           Me.L_UnidadMinimo.TextAlign = CType(resources.GetObject("L_UnidadMinimo.TextAlign"), System.Drawing.ContentAlignment)
           Me.L_UnidadMinimo.Visible = CType(resources.GetObject("L_UnidadMinimo.Visible"), Boolean)
           '
           'L_UnidadMaximo
           '
           Me.L_UnidadMaximo.AccessibleDescription = resources.GetString("L_UnidadMaximo.AccessibleDescription")
           Me.L_UnidadMaximo.AccessibleName = resources.GetString("L_UnidadMaximo.AccessibleName")
           Me.L_UnidadMaximo.Anchor = CType(resources.GetObject("L_UnidadMaximo.Anchor"), System.Windows.Forms.AnchorStyles)
           Me.L_UnidadMaximo.AutoSize = CType(resources.GetObject("L_UnidadMaximo.AutoSize"), Boolean)
           Me.L_UnidadMaximo.Dock = CType(resources.GetObject("L_UnidadMaximo.Dock"), System.Windows.Forms.DockStyle)
           Me.L_UnidadMaximo.Enabled = CType(resources.GetObject("L_UnidadMaximo.Enabled"), Boolean)
           Me.L_UnidadMaximo.Font = CType(resources.GetObject("L_UnidadMaximo.Font"), System.Drawing.Font)
           Me.L_UnidadMaximo.ForeColor = System.Drawing.Color.RoyalBlue
           Me.L_UnidadMaximo.Image = CType(resources.GetObject("L_UnidadMaximo.Image"), System.Drawing.Image)
           Me.L_UnidadMaximo.ImageAlign = CType(resources.GetObject("L_UnidadMaximo.ImageAlign"), System.Drawing.ContentAlignment)
           Me.L_UnidadMaximo.ImageIndex = CType(resources.GetObject("L_UnidadMaximo.ImageIndex"), Integer)
           Me.L_UnidadMaximo.ImeMode = CType(resources.GetObject("L_UnidadMaximo.ImeMode"), System.Windows.Forms.ImeMode)
           Me.L_UnidadMaximo.Location = CType(resources.GetObject("L_UnidadMaximo.Location"), System.Drawing.Point)
           Me.L_UnidadMaximo.Name = "L_UnidadMaximo"
           Me.L_UnidadMaximo.RightToLeft = CType(resources.GetObject("L_UnidadMaximo.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.L_UnidadMaximo.Size = CType(resources.GetObject("L_UnidadMaximo.Size"), System.Drawing.Size)
           Me.L_UnidadMaximo.TabIndex = CType(resources.GetObject("L_UnidadMaximo.TabIndex"), Integer)
           Me.L_UnidadMaximo.Text = resources.GetString("L_UnidadMaximo.Text")
           Me.L_UnidadMaximo.TextAlign = CType(resources.GetObject("L_UnidadMaximo.TextAlign"), System.Drawing.ContentAlignment)
           Me.L_UnidadMaximo.Visible = CType(resources.GetObject("L_UnidadMaximo.Visible"), Boolean)
           '
           'FormEscalas
           '
           Me.AcceptButton = Me.B_Aceptar
           Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
           Me.AccessibleName = resources.GetString("$this.AccessibleName")
           Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
           Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
           Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
           Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
           Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
           Me.CancelButton = Me.B_Cancelar
           Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
           Me.Controls.Add(Me.Panel1)
           Me.Controls.Add(Me.B_Cancelar)
           Me.Controls.Add(Me.B_Aceptar)
           Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
           Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
           Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
           Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
           Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
           Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
           Me.MaximizeBox = False
           Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
           Me.MinimizeBox = False
           Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
           Me.Name = "FormEscalas"
           Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
           Me.ShowInTaskbar = False
           Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
           Me.Text = resources.GetString("$this.Text")
           Me.TopMost = True
           CType(Me.NUD_Minimo, System.ComponentModel.ISupportInitialize).EndInit()
           CType(Me.NUD_Maximo, System.ComponentModel.ISupportInitialize).EndInit()
           Me.Panel1.ResumeLayout(False)
           Me.GB2.ResumeLayout(False)
           Me.ResumeLayout(False)

       End Sub

End Class
