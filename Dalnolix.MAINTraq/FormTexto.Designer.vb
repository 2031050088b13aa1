Partial Friend Class FormTexto
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    Private WithEvents GB_Fechas As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents L_Texto As System.Windows.Forms.Label
    Private WithEvents TB_Texto As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormTexto))
        Me.GB_Fechas = New System.Windows.Forms.GroupBox
        Me.TB_Texto = New System.Windows.Forms.TextBox
        Me.L_Texto = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.GB_Fechas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Fechas
        '
        Me.GB_Fechas.AccessibleDescription = resources.GetString("GB_Fechas.AccessibleDescription")
        Me.GB_Fechas.AccessibleName = resources.GetString("GB_Fechas.AccessibleName")
        Me.GB_Fechas.Anchor = CType(resources.GetObject("GB_Fechas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Fechas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GB_Fechas.BackgroundImage = CType(resources.GetObject("GB_Fechas.BackgroundImage"), System.Drawing.Image)
        Me.GB_Fechas.Controls.Add(Me.TB_Texto)
        Me.GB_Fechas.Controls.Add(Me.L_Texto)
        Me.GB_Fechas.Dock = CType(resources.GetObject("GB_Fechas.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Fechas.Enabled = CType(resources.GetObject("GB_Fechas.Enabled"), Boolean)
        Me.GB_Fechas.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GB_Fechas.Font = CType(resources.GetObject("GB_Fechas.Font"), System.Drawing.Font)
        Me.GB_Fechas.ImeMode = CType(resources.GetObject("GB_Fechas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Fechas.Location = CType(resources.GetObject("GB_Fechas.Location"), System.Drawing.Point)
        Me.GB_Fechas.Name = "GB_Fechas"
        Me.GB_Fechas.RightToLeft = CType(resources.GetObject("GB_Fechas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Fechas.Size = CType(resources.GetObject("GB_Fechas.Size"), System.Drawing.Size)
        Me.GB_Fechas.TabIndex = CType(resources.GetObject("GB_Fechas.TabIndex"), Integer)
        Me.GB_Fechas.TabStop = False
        Me.GB_Fechas.Text = resources.GetString("GB_Fechas.Text")
        Me.GB_Fechas.Visible = CType(resources.GetObject("GB_Fechas.Visible"), Boolean)
        '
        'TB_Texto
        '
        Me.TB_Texto.AccessibleDescription = resources.GetString("TB_Texto.AccessibleDescription")
        Me.TB_Texto.AccessibleName = resources.GetString("TB_Texto.AccessibleName")
        Me.TB_Texto.Anchor = CType(resources.GetObject("TB_Texto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Texto.AutoSize = CType(resources.GetObject("TB_Texto.AutoSize"), Boolean)
        Me.TB_Texto.BackgroundImage = CType(resources.GetObject("TB_Texto.BackgroundImage"), System.Drawing.Image)
        Me.TB_Texto.Dock = CType(resources.GetObject("TB_Texto.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Texto.Enabled = CType(resources.GetObject("TB_Texto.Enabled"), Boolean)
        Me.TB_Texto.Font = CType(resources.GetObject("TB_Texto.Font"), System.Drawing.Font)
        Me.TB_Texto.ImeMode = CType(resources.GetObject("TB_Texto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Texto.Location = CType(resources.GetObject("TB_Texto.Location"), System.Drawing.Point)
        Me.TB_Texto.MaxLength = CType(resources.GetObject("TB_Texto.MaxLength"), Integer)
        Me.TB_Texto.Multiline = CType(resources.GetObject("TB_Texto.Multiline"), Boolean)
        Me.TB_Texto.Name = "TB_Texto"
        Me.TB_Texto.PasswordChar = CType(resources.GetObject("TB_Texto.PasswordChar"), Char)
        Me.TB_Texto.RightToLeft = CType(resources.GetObject("TB_Texto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Texto.ScrollBars = CType(resources.GetObject("TB_Texto.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Texto.Size = CType(resources.GetObject("TB_Texto.Size"), System.Drawing.Size)
        Me.TB_Texto.TabIndex = CType(resources.GetObject("TB_Texto.TabIndex"), Integer)
        Me.TB_Texto.Text = resources.GetString("TB_Texto.Text")
        Me.TB_Texto.TextAlign = CType(resources.GetObject("TB_Texto.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Texto.Visible = CType(resources.GetObject("TB_Texto.Visible"), Boolean)
        Me.TB_Texto.WordWrap = CType(resources.GetObject("TB_Texto.WordWrap"), Boolean)
        '
        'L_Texto
        '
        Me.L_Texto.AccessibleDescription = resources.GetString("L_Texto.AccessibleDescription")
        Me.L_Texto.AccessibleName = resources.GetString("L_Texto.AccessibleName")
        Me.L_Texto.Anchor = CType(resources.GetObject("L_Texto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Texto.AutoSize = CType(resources.GetObject("L_Texto.AutoSize"), Boolean)
        Me.L_Texto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_Texto.Dock = CType(resources.GetObject("L_Texto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Texto.Enabled = CType(resources.GetObject("L_Texto.Enabled"), Boolean)
        Me.L_Texto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.L_Texto.Font = CType(resources.GetObject("L_Texto.Font"), System.Drawing.Font)
        Me.L_Texto.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Texto.Image = CType(resources.GetObject("L_Texto.Image"), System.Drawing.Image)
        Me.L_Texto.ImageAlign = CType(resources.GetObject("L_Texto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Texto.ImageIndex = CType(resources.GetObject("L_Texto.ImageIndex"), Integer)
        Me.L_Texto.ImeMode = CType(resources.GetObject("L_Texto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Texto.Location = CType(resources.GetObject("L_Texto.Location"), System.Drawing.Point)
        Me.L_Texto.Name = "L_Texto"
        Me.L_Texto.RightToLeft = CType(resources.GetObject("L_Texto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Texto.Size = CType(resources.GetObject("L_Texto.Size"), System.Drawing.Size)
        Me.L_Texto.TabIndex = CType(resources.GetObject("L_Texto.TabIndex"), Integer)
        Me.L_Texto.Text = resources.GetString("L_Texto.Text")
        Me.L_Texto.TextAlign = CType(resources.GetObject("L_Texto.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Texto.Visible = CType(resources.GetObject("L_Texto.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.GB_Fechas)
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
        'FormTexto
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
        Me.ControlBox = False
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.Panel1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormTexto"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB_Fechas.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
