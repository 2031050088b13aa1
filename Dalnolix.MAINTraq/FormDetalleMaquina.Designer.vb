Partial Class FormDetalleMaquina

#Region " Designer "

#Region " Variables " '###################################################################

  Private WithEvents B_Cerrar As Button
  Private WithEvents P_Fondo As System.Windows.Forms.Panel
  Private WithEvents L_Carpeta As System.Windows.Forms.Label
  Private WithEvents L_Path As System.Windows.Forms.Label
  Private WithEvents L_FechaRealizado As System.Windows.Forms.Label
  Private WithEvents L_Fecha As System.Windows.Forms.Label
  Private WithEvents GB As System.Windows.Forms.GroupBox
  Private WithEvents L_NombreDeMaquina As System.Windows.Forms.Label
  Private WithEvents L_Maquina As System.Windows.Forms.Label
  Private WithEvents L_Diag As System.Windows.Forms.Label
  Private WithEvents L_Estado As System.Windows.Forms.Label
  Private WithEvents L_Est As System.Windows.Forms.Label
  Private WithEvents L_Diagnostico As System.Windows.Forms.Label

  Private components As System.ComponentModel.IContainer

#End Region

#Region " Init " '########################################################################

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDetalleMaquina))
    Me.B_Cerrar = New System.Windows.Forms.Button
    Me.P_Fondo = New System.Windows.Forms.Panel
    Me.GB = New System.Windows.Forms.GroupBox
    Me.L_Estado = New System.Windows.Forms.Label
    Me.L_Est = New System.Windows.Forms.Label
    Me.L_Diagnostico = New System.Windows.Forms.Label
    Me.L_Diag = New System.Windows.Forms.Label
    Me.L_NombreDeMaquina = New System.Windows.Forms.Label
    Me.L_FechaRealizado = New System.Windows.Forms.Label
    Me.L_Fecha = New System.Windows.Forms.Label
    Me.L_Maquina = New System.Windows.Forms.Label
    Me.L_Path = New System.Windows.Forms.Label
    Me.L_Carpeta = New System.Windows.Forms.Label
    Me.P_Fondo.SuspendLayout()
    Me.GB.SuspendLayout()
    Me.SuspendLayout()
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
    Me.B_Cerrar.Visible = CType(resources.GetObject("B_Cerrar.Visible"), Boolean)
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
    Me.P_Fondo.Controls.Add(Me.GB)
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
    'GB
    '
    Me.GB.AccessibleDescription = resources.GetString("GB.AccessibleDescription")
    Me.GB.AccessibleName = resources.GetString("GB.AccessibleName")
    Me.GB.Anchor = CType(resources.GetObject("GB.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.GB.BackgroundImage = CType(resources.GetObject("GB.BackgroundImage"), System.Drawing.Image)
    Me.GB.Controls.Add(Me.L_Estado)
    Me.GB.Controls.Add(Me.L_Est)
    Me.GB.Controls.Add(Me.L_Diagnostico)
    Me.GB.Controls.Add(Me.L_Diag)
    Me.GB.Controls.Add(Me.L_NombreDeMaquina)
    Me.GB.Controls.Add(Me.L_FechaRealizado)
    Me.GB.Controls.Add(Me.L_Fecha)
    Me.GB.Controls.Add(Me.L_Maquina)
    Me.GB.Controls.Add(Me.L_Path)
    Me.GB.Controls.Add(Me.L_Carpeta)
    Me.GB.Dock = CType(resources.GetObject("GB.Dock"), System.Windows.Forms.DockStyle)
    Me.GB.Enabled = CType(resources.GetObject("GB.Enabled"), Boolean)
    Me.GB.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GB.Font = CType(resources.GetObject("GB.Font"), System.Drawing.Font)
    Me.GB.ImeMode = CType(resources.GetObject("GB.ImeMode"), System.Windows.Forms.ImeMode)
    Me.GB.Location = CType(resources.GetObject("GB.Location"), System.Drawing.Point)
    Me.GB.Name = "GB"
    Me.GB.RightToLeft = CType(resources.GetObject("GB.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.GB.Size = CType(resources.GetObject("GB.Size"), System.Drawing.Size)
    Me.GB.TabIndex = CType(resources.GetObject("GB.TabIndex"), Integer)
    Me.GB.TabStop = False
    Me.GB.Text = resources.GetString("GB.Text")
    Me.GB.Visible = CType(resources.GetObject("GB.Visible"), Boolean)
    '
    'L_Estado
    '
    Me.L_Estado.AccessibleDescription = resources.GetString("L_Estado.AccessibleDescription")
    Me.L_Estado.AccessibleName = resources.GetString("L_Estado.AccessibleName")
    Me.L_Estado.Anchor = CType(resources.GetObject("L_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Estado.AutoSize = CType(resources.GetObject("L_Estado.AutoSize"), Boolean)
    Me.L_Estado.Dock = CType(resources.GetObject("L_Estado.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Estado.Enabled = CType(resources.GetObject("L_Estado.Enabled"), Boolean)
    Me.L_Estado.Font = CType(resources.GetObject("L_Estado.Font"), System.Drawing.Font)
    Me.L_Estado.Image = CType(resources.GetObject("L_Estado.Image"), System.Drawing.Image)
    Me.L_Estado.ImageAlign = CType(resources.GetObject("L_Estado.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Estado.ImageIndex = CType(resources.GetObject("L_Estado.ImageIndex"), Integer)
    Me.L_Estado.ImeMode = CType(resources.GetObject("L_Estado.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Estado.Location = CType(resources.GetObject("L_Estado.Location"), System.Drawing.Point)
    Me.L_Estado.Name = "L_Estado"
    Me.L_Estado.RightToLeft = CType(resources.GetObject("L_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Estado.Size = CType(resources.GetObject("L_Estado.Size"), System.Drawing.Size)
    Me.L_Estado.TabIndex = CType(resources.GetObject("L_Estado.TabIndex"), Integer)
    Me.L_Estado.Text = resources.GetString("L_Estado.Text")
    Me.L_Estado.TextAlign = CType(resources.GetObject("L_Estado.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Estado.Visible = CType(resources.GetObject("L_Estado.Visible"), Boolean)
    '
    'L_Est
    '
    Me.L_Est.AccessibleDescription = resources.GetString("L_Est.AccessibleDescription")
    Me.L_Est.AccessibleName = resources.GetString("L_Est.AccessibleName")
    Me.L_Est.Anchor = CType(resources.GetObject("L_Est.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Est.AutoSize = CType(resources.GetObject("L_Est.AutoSize"), Boolean)
    Me.L_Est.Dock = CType(resources.GetObject("L_Est.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Est.Enabled = CType(resources.GetObject("L_Est.Enabled"), Boolean)
    Me.L_Est.Font = CType(resources.GetObject("L_Est.Font"), System.Drawing.Font)
    Me.L_Est.ForeColor = System.Drawing.Color.RoyalBlue
    Me.L_Est.Image = CType(resources.GetObject("L_Est.Image"), System.Drawing.Image)
    Me.L_Est.ImageAlign = CType(resources.GetObject("L_Est.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Est.ImageIndex = CType(resources.GetObject("L_Est.ImageIndex"), Integer)
    Me.L_Est.ImeMode = CType(resources.GetObject("L_Est.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Est.Location = CType(resources.GetObject("L_Est.Location"), System.Drawing.Point)
    Me.L_Est.Name = "L_Est"
    Me.L_Est.RightToLeft = CType(resources.GetObject("L_Est.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Est.Size = CType(resources.GetObject("L_Est.Size"), System.Drawing.Size)
    Me.L_Est.TabIndex = CType(resources.GetObject("L_Est.TabIndex"), Integer)
    Me.L_Est.Text = resources.GetString("L_Est.Text")
    Me.L_Est.TextAlign = CType(resources.GetObject("L_Est.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Est.Visible = CType(resources.GetObject("L_Est.Visible"), Boolean)
    '
    'L_Diagnostico
    '
    Me.L_Diagnostico.AccessibleDescription = resources.GetString("L_Diagnostico.AccessibleDescription")
    Me.L_Diagnostico.AccessibleName = resources.GetString("L_Diagnostico.AccessibleName")
    Me.L_Diagnostico.Anchor = CType(resources.GetObject("L_Diagnostico.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Diagnostico.AutoSize = CType(resources.GetObject("L_Diagnostico.AutoSize"), Boolean)
    Me.L_Diagnostico.Dock = CType(resources.GetObject("L_Diagnostico.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Diagnostico.Enabled = CType(resources.GetObject("L_Diagnostico.Enabled"), Boolean)
    Me.L_Diagnostico.Font = CType(resources.GetObject("L_Diagnostico.Font"), System.Drawing.Font)
    Me.L_Diagnostico.Image = CType(resources.GetObject("L_Diagnostico.Image"), System.Drawing.Image)
    Me.L_Diagnostico.ImageAlign = CType(resources.GetObject("L_Diagnostico.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Diagnostico.ImageIndex = CType(resources.GetObject("L_Diagnostico.ImageIndex"), Integer)
    Me.L_Diagnostico.ImeMode = CType(resources.GetObject("L_Diagnostico.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Diagnostico.Location = CType(resources.GetObject("L_Diagnostico.Location"), System.Drawing.Point)
    Me.L_Diagnostico.Name = "L_Diagnostico"
    Me.L_Diagnostico.RightToLeft = CType(resources.GetObject("L_Diagnostico.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Diagnostico.Size = CType(resources.GetObject("L_Diagnostico.Size"), System.Drawing.Size)
    Me.L_Diagnostico.TabIndex = CType(resources.GetObject("L_Diagnostico.TabIndex"), Integer)
    Me.L_Diagnostico.Text = resources.GetString("L_Diagnostico.Text")
    Me.L_Diagnostico.TextAlign = CType(resources.GetObject("L_Diagnostico.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Diagnostico.Visible = CType(resources.GetObject("L_Diagnostico.Visible"), Boolean)
    '
    'L_Diag
    '
    Me.L_Diag.AccessibleDescription = resources.GetString("L_Diag.AccessibleDescription")
    Me.L_Diag.AccessibleName = resources.GetString("L_Diag.AccessibleName")
    Me.L_Diag.Anchor = CType(resources.GetObject("L_Diag.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Diag.AutoSize = CType(resources.GetObject("L_Diag.AutoSize"), Boolean)
    Me.L_Diag.Dock = CType(resources.GetObject("L_Diag.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Diag.Enabled = CType(resources.GetObject("L_Diag.Enabled"), Boolean)
    Me.L_Diag.Font = CType(resources.GetObject("L_Diag.Font"), System.Drawing.Font)
    Me.L_Diag.ForeColor = System.Drawing.Color.RoyalBlue
    Me.L_Diag.Image = CType(resources.GetObject("L_Diag.Image"), System.Drawing.Image)
    Me.L_Diag.ImageAlign = CType(resources.GetObject("L_Diag.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Diag.ImageIndex = CType(resources.GetObject("L_Diag.ImageIndex"), Integer)
    Me.L_Diag.ImeMode = CType(resources.GetObject("L_Diag.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Diag.Location = CType(resources.GetObject("L_Diag.Location"), System.Drawing.Point)
    Me.L_Diag.Name = "L_Diag"
    Me.L_Diag.RightToLeft = CType(resources.GetObject("L_Diag.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Diag.Size = CType(resources.GetObject("L_Diag.Size"), System.Drawing.Size)
    Me.L_Diag.TabIndex = CType(resources.GetObject("L_Diag.TabIndex"), Integer)
    Me.L_Diag.Text = resources.GetString("L_Diag.Text")
    Me.L_Diag.TextAlign = CType(resources.GetObject("L_Diag.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Diag.Visible = CType(resources.GetObject("L_Diag.Visible"), Boolean)
    '
    'L_NombreDeMaquina
    '
    Me.L_NombreDeMaquina.AccessibleDescription = resources.GetString("L_NombreDeMaquina.AccessibleDescription")
    Me.L_NombreDeMaquina.AccessibleName = resources.GetString("L_NombreDeMaquina.AccessibleName")
    Me.L_NombreDeMaquina.Anchor = CType(resources.GetObject("L_NombreDeMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_NombreDeMaquina.AutoSize = CType(resources.GetObject("L_NombreDeMaquina.AutoSize"), Boolean)
    Me.L_NombreDeMaquina.Dock = CType(resources.GetObject("L_NombreDeMaquina.Dock"), System.Windows.Forms.DockStyle)
    Me.L_NombreDeMaquina.Enabled = CType(resources.GetObject("L_NombreDeMaquina.Enabled"), Boolean)
    Me.L_NombreDeMaquina.Font = CType(resources.GetObject("L_NombreDeMaquina.Font"), System.Drawing.Font)
    Me.L_NombreDeMaquina.Image = CType(resources.GetObject("L_NombreDeMaquina.Image"), System.Drawing.Image)
    Me.L_NombreDeMaquina.ImageAlign = CType(resources.GetObject("L_NombreDeMaquina.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_NombreDeMaquina.ImageIndex = CType(resources.GetObject("L_NombreDeMaquina.ImageIndex"), Integer)
    Me.L_NombreDeMaquina.ImeMode = CType(resources.GetObject("L_NombreDeMaquina.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_NombreDeMaquina.Location = CType(resources.GetObject("L_NombreDeMaquina.Location"), System.Drawing.Point)
    Me.L_NombreDeMaquina.Name = "L_NombreDeMaquina"
    Me.L_NombreDeMaquina.RightToLeft = CType(resources.GetObject("L_NombreDeMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_NombreDeMaquina.Size = CType(resources.GetObject("L_NombreDeMaquina.Size"), System.Drawing.Size)
    Me.L_NombreDeMaquina.TabIndex = CType(resources.GetObject("L_NombreDeMaquina.TabIndex"), Integer)
    Me.L_NombreDeMaquina.Text = resources.GetString("L_NombreDeMaquina.Text")
    Me.L_NombreDeMaquina.TextAlign = CType(resources.GetObject("L_NombreDeMaquina.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_NombreDeMaquina.Visible = CType(resources.GetObject("L_NombreDeMaquina.Visible"), Boolean)
    '
    'L_FechaRealizado
    '
    Me.L_FechaRealizado.AccessibleDescription = resources.GetString("L_FechaRealizado.AccessibleDescription")
    Me.L_FechaRealizado.AccessibleName = resources.GetString("L_FechaRealizado.AccessibleName")
    Me.L_FechaRealizado.Anchor = CType(resources.GetObject("L_FechaRealizado.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_FechaRealizado.AutoSize = CType(resources.GetObject("L_FechaRealizado.AutoSize"), Boolean)
    Me.L_FechaRealizado.Dock = CType(resources.GetObject("L_FechaRealizado.Dock"), System.Windows.Forms.DockStyle)
    Me.L_FechaRealizado.Enabled = CType(resources.GetObject("L_FechaRealizado.Enabled"), Boolean)
    Me.L_FechaRealizado.Font = CType(resources.GetObject("L_FechaRealizado.Font"), System.Drawing.Font)
    Me.L_FechaRealizado.Image = CType(resources.GetObject("L_FechaRealizado.Image"), System.Drawing.Image)
    Me.L_FechaRealizado.ImageAlign = CType(resources.GetObject("L_FechaRealizado.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_FechaRealizado.ImageIndex = CType(resources.GetObject("L_FechaRealizado.ImageIndex"), Integer)
    Me.L_FechaRealizado.ImeMode = CType(resources.GetObject("L_FechaRealizado.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_FechaRealizado.Location = CType(resources.GetObject("L_FechaRealizado.Location"), System.Drawing.Point)
    Me.L_FechaRealizado.Name = "L_FechaRealizado"
    Me.L_FechaRealizado.RightToLeft = CType(resources.GetObject("L_FechaRealizado.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_FechaRealizado.Size = CType(resources.GetObject("L_FechaRealizado.Size"), System.Drawing.Size)
    Me.L_FechaRealizado.TabIndex = CType(resources.GetObject("L_FechaRealizado.TabIndex"), Integer)
    Me.L_FechaRealizado.Text = resources.GetString("L_FechaRealizado.Text")
    Me.L_FechaRealizado.TextAlign = CType(resources.GetObject("L_FechaRealizado.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_FechaRealizado.Visible = CType(resources.GetObject("L_FechaRealizado.Visible"), Boolean)
    '
    'L_Fecha
    '
    Me.L_Fecha.AccessibleDescription = resources.GetString("L_Fecha.AccessibleDescription")
    Me.L_Fecha.AccessibleName = resources.GetString("L_Fecha.AccessibleName")
    Me.L_Fecha.Anchor = CType(resources.GetObject("L_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Fecha.AutoSize = CType(resources.GetObject("L_Fecha.AutoSize"), Boolean)
    Me.L_Fecha.Dock = CType(resources.GetObject("L_Fecha.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Fecha.Enabled = CType(resources.GetObject("L_Fecha.Enabled"), Boolean)
    Me.L_Fecha.Font = CType(resources.GetObject("L_Fecha.Font"), System.Drawing.Font)
    Me.L_Fecha.ForeColor = System.Drawing.Color.RoyalBlue
    Me.L_Fecha.Image = CType(resources.GetObject("L_Fecha.Image"), System.Drawing.Image)
    Me.L_Fecha.ImageAlign = CType(resources.GetObject("L_Fecha.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Fecha.ImageIndex = CType(resources.GetObject("L_Fecha.ImageIndex"), Integer)
    Me.L_Fecha.ImeMode = CType(resources.GetObject("L_Fecha.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Fecha.Location = CType(resources.GetObject("L_Fecha.Location"), System.Drawing.Point)
    Me.L_Fecha.Name = "L_Fecha"
    Me.L_Fecha.RightToLeft = CType(resources.GetObject("L_Fecha.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Fecha.Size = CType(resources.GetObject("L_Fecha.Size"), System.Drawing.Size)
    Me.L_Fecha.TabIndex = CType(resources.GetObject("L_Fecha.TabIndex"), Integer)
    Me.L_Fecha.Text = resources.GetString("L_Fecha.Text")
    Me.L_Fecha.TextAlign = CType(resources.GetObject("L_Fecha.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Fecha.Visible = CType(resources.GetObject("L_Fecha.Visible"), Boolean)
    '
    'L_Maquina
    '
    Me.L_Maquina.AccessibleDescription = resources.GetString("L_Maquina.AccessibleDescription")
    Me.L_Maquina.AccessibleName = resources.GetString("L_Maquina.AccessibleName")
    Me.L_Maquina.Anchor = CType(resources.GetObject("L_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Maquina.AutoSize = CType(resources.GetObject("L_Maquina.AutoSize"), Boolean)
    Me.L_Maquina.Dock = CType(resources.GetObject("L_Maquina.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Maquina.Enabled = CType(resources.GetObject("L_Maquina.Enabled"), Boolean)
    Me.L_Maquina.Font = CType(resources.GetObject("L_Maquina.Font"), System.Drawing.Font)
    Me.L_Maquina.ForeColor = System.Drawing.Color.RoyalBlue
    Me.L_Maquina.Image = CType(resources.GetObject("L_Maquina.Image"), System.Drawing.Image)
    Me.L_Maquina.ImageAlign = CType(resources.GetObject("L_Maquina.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Maquina.ImageIndex = CType(resources.GetObject("L_Maquina.ImageIndex"), Integer)
    Me.L_Maquina.ImeMode = CType(resources.GetObject("L_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Maquina.Location = CType(resources.GetObject("L_Maquina.Location"), System.Drawing.Point)
    Me.L_Maquina.Name = "L_Maquina"
    Me.L_Maquina.RightToLeft = CType(resources.GetObject("L_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Maquina.Size = CType(resources.GetObject("L_Maquina.Size"), System.Drawing.Size)
    Me.L_Maquina.TabIndex = CType(resources.GetObject("L_Maquina.TabIndex"), Integer)
    Me.L_Maquina.Text = resources.GetString("L_Maquina.Text")
    Me.L_Maquina.TextAlign = CType(resources.GetObject("L_Maquina.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Maquina.Visible = CType(resources.GetObject("L_Maquina.Visible"), Boolean)
    '
    'L_Path
    '
    Me.L_Path.AccessibleDescription = resources.GetString("L_Path.AccessibleDescription")
    Me.L_Path.AccessibleName = resources.GetString("L_Path.AccessibleName")
    Me.L_Path.Anchor = CType(resources.GetObject("L_Path.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Path.AutoSize = CType(resources.GetObject("L_Path.AutoSize"), Boolean)
    Me.L_Path.Dock = CType(resources.GetObject("L_Path.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Path.Enabled = CType(resources.GetObject("L_Path.Enabled"), Boolean)
    Me.L_Path.Font = CType(resources.GetObject("L_Path.Font"), System.Drawing.Font)
    Me.L_Path.Image = CType(resources.GetObject("L_Path.Image"), System.Drawing.Image)
    Me.L_Path.ImageAlign = CType(resources.GetObject("L_Path.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Path.ImageIndex = CType(resources.GetObject("L_Path.ImageIndex"), Integer)
    Me.L_Path.ImeMode = CType(resources.GetObject("L_Path.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Path.Location = CType(resources.GetObject("L_Path.Location"), System.Drawing.Point)
    Me.L_Path.Name = "L_Path"
    Me.L_Path.RightToLeft = CType(resources.GetObject("L_Path.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Path.Size = CType(resources.GetObject("L_Path.Size"), System.Drawing.Size)
    Me.L_Path.TabIndex = CType(resources.GetObject("L_Path.TabIndex"), Integer)
    Me.L_Path.Text = resources.GetString("L_Path.Text")
    Me.L_Path.TextAlign = CType(resources.GetObject("L_Path.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Path.Visible = CType(resources.GetObject("L_Path.Visible"), Boolean)
    '
    'L_Carpeta
    '
    Me.L_Carpeta.AccessibleDescription = resources.GetString("L_Carpeta.AccessibleDescription")
    Me.L_Carpeta.AccessibleName = resources.GetString("L_Carpeta.AccessibleName")
    Me.L_Carpeta.Anchor = CType(resources.GetObject("L_Carpeta.Anchor"), System.Windows.Forms.AnchorStyles)
    Me.L_Carpeta.AutoSize = CType(resources.GetObject("L_Carpeta.AutoSize"), Boolean)
    Me.L_Carpeta.Dock = CType(resources.GetObject("L_Carpeta.Dock"), System.Windows.Forms.DockStyle)
    Me.L_Carpeta.Enabled = CType(resources.GetObject("L_Carpeta.Enabled"), Boolean)
    Me.L_Carpeta.Font = CType(resources.GetObject("L_Carpeta.Font"), System.Drawing.Font)
    Me.L_Carpeta.ForeColor = System.Drawing.Color.RoyalBlue
    Me.L_Carpeta.Image = CType(resources.GetObject("L_Carpeta.Image"), System.Drawing.Image)
    Me.L_Carpeta.ImageAlign = CType(resources.GetObject("L_Carpeta.ImageAlign"), System.Drawing.ContentAlignment)
    Me.L_Carpeta.ImageIndex = CType(resources.GetObject("L_Carpeta.ImageIndex"), Integer)
    Me.L_Carpeta.ImeMode = CType(resources.GetObject("L_Carpeta.ImeMode"), System.Windows.Forms.ImeMode)
    Me.L_Carpeta.Location = CType(resources.GetObject("L_Carpeta.Location"), System.Drawing.Point)
    Me.L_Carpeta.Name = "L_Carpeta"
    Me.L_Carpeta.RightToLeft = CType(resources.GetObject("L_Carpeta.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.L_Carpeta.Size = CType(resources.GetObject("L_Carpeta.Size"), System.Drawing.Size)
    Me.L_Carpeta.TabIndex = CType(resources.GetObject("L_Carpeta.TabIndex"), Integer)
    Me.L_Carpeta.Text = resources.GetString("L_Carpeta.Text")
    Me.L_Carpeta.TextAlign = CType(resources.GetObject("L_Carpeta.TextAlign"), System.Drawing.ContentAlignment)
    Me.L_Carpeta.Visible = CType(resources.GetObject("L_Carpeta.Visible"), Boolean)
    '
    'FormDetalleMaquina
    '
    Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
    Me.AccessibleName = resources.GetString("$this.AccessibleName")
    Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
    Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
    Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
    Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
    Me.ControlBox = False
    Me.Controls.Add(Me.P_Fondo)
    Me.Controls.Add(Me.B_Cerrar)
    Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
    Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
    Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
    Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
    Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
    Me.Name = "FormDetalleMaquina"
    Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
    Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
    Me.Text = resources.GetString("$this.Text")
    Me.P_Fondo.ResumeLayout(False)
    Me.GB.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

#End Region

#End Region

#Region " Methods "

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

#End Region

End Class
