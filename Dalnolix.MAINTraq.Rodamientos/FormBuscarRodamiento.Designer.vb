Partial Public Class FormBuscarRodamiento
	Inherits System.Windows.Forms.Form

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private WithEvents LV_Resultado As System.Windows.Forms.ListView
	Private WithEvents C_Fabricante As System.Windows.Forms.ColumnHeader
	Private WithEvents B_Aceptar As System.Windows.Forms.Button
	Private WithEvents B_Cancelar As System.Windows.Forms.Button
	Private WithEvents TB_Rodamiento As System.Windows.Forms.TextBox
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Private WithEvents C_Rodamiento As System.Windows.Forms.ColumnHeader
	Private WithEvents L_Codigo As System.Windows.Forms.Label

	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Puede modificarse utilizando el Diseñador de Windows Forms.
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormBuscarRodamiento))
		Me.LV_Resultado = New System.Windows.Forms.ListView
		Me.C_Rodamiento = New System.Windows.Forms.ColumnHeader
		Me.C_Fabricante = New System.Windows.Forms.ColumnHeader
		Me.TB_Rodamiento = New System.Windows.Forms.TextBox
		Me.L_Codigo = New System.Windows.Forms.Label
		Me.B_Cancelar = New System.Windows.Forms.Button
		Me.B_Aceptar = New System.Windows.Forms.Button
		Me.SuspendLayout()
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
		Me.L_Codigo.Visible = CType(resources.GetObject("L_Codigo.Visible"), Boolean)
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
		Me.B_Aceptar.DialogResult = System.Windows.Forms.DialogResult.OK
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
		'FormBuscarRodamiento
		'
		Me.AcceptButton = Me.B_Aceptar
		Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
		Me.AccessibleName = resources.GetString("$this.AccessibleName")
		Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
		Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
		Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
		Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.CancelButton = Me.B_Cancelar
		Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
		Me.Controls.Add(Me.TB_Rodamiento)
		Me.Controls.Add(Me.B_Cancelar)
		Me.Controls.Add(Me.B_Aceptar)
		Me.Controls.Add(Me.L_Codigo)
		Me.Controls.Add(Me.LV_Resultado)
		Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
		Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
		Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
		Me.MaximizeBox = False
		Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
		Me.MinimizeBox = False
		Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
		Me.Name = "FormBuscarRodamiento"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.ShowInTaskbar = False
		Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
		Me.Text = resources.GetString("$this.Text")
		Me.ResumeLayout(False)

	End Sub

End Class
