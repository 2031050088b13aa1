Partial Friend Class FormLogin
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

    Friend WithEvents TB_Usuario As System.Windows.Forms.TextBox
    Friend WithEvents TB_Contraseña As System.Windows.Forms.TextBox
    Friend WithEvents L_Usuario As System.Windows.Forms.Label
    Friend WithEvents L_Contraseña As System.Windows.Forms.Label
    Friend WithEvents B_Aceptar As System.Windows.Forms.Button
    Friend WithEvents B_Salir As System.Windows.Forms.Button
    Private WithEvents L_Titulo As System.Windows.Forms.Label
    Private WithEvents L_Apendice As System.Windows.Forms.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormLogin))
        Me.TB_Usuario = New System.Windows.Forms.TextBox
        Me.TB_Contraseña = New System.Windows.Forms.TextBox
        Me.L_Usuario = New System.Windows.Forms.Label
        Me.L_Contraseña = New System.Windows.Forms.Label
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Salir = New System.Windows.Forms.Button
        Me.L_Titulo = New System.Windows.Forms.Label
        Me.L_Apendice = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'TB_Usuario
        '
        Me.TB_Usuario.AccessibleDescription = resources.GetString("TB_Usuario.AccessibleDescription")
        Me.TB_Usuario.AccessibleName = resources.GetString("TB_Usuario.AccessibleName")
        Me.TB_Usuario.Anchor = CType(resources.GetObject("TB_Usuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Usuario.AutoSize = CType(resources.GetObject("TB_Usuario.AutoSize"), Boolean)
        Me.TB_Usuario.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB_Usuario.BackgroundImage = CType(resources.GetObject("TB_Usuario.BackgroundImage"), System.Drawing.Image)
        Me.TB_Usuario.Dock = CType(resources.GetObject("TB_Usuario.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Usuario.Enabled = CType(resources.GetObject("TB_Usuario.Enabled"), Boolean)
        Me.TB_Usuario.Font = CType(resources.GetObject("TB_Usuario.Font"), System.Drawing.Font)
        Me.TB_Usuario.ImeMode = CType(resources.GetObject("TB_Usuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Usuario.Location = CType(resources.GetObject("TB_Usuario.Location"), System.Drawing.Point)
        Me.TB_Usuario.MaxLength = CType(resources.GetObject("TB_Usuario.MaxLength"), Integer)
        Me.TB_Usuario.Multiline = CType(resources.GetObject("TB_Usuario.Multiline"), Boolean)
        Me.TB_Usuario.Name = "TB_Usuario"
        Me.TB_Usuario.PasswordChar = CType(resources.GetObject("TB_Usuario.PasswordChar"), Char)
        Me.TB_Usuario.RightToLeft = CType(resources.GetObject("TB_Usuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Usuario.ScrollBars = CType(resources.GetObject("TB_Usuario.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Usuario.Size = CType(resources.GetObject("TB_Usuario.Size"), System.Drawing.Size)
        Me.TB_Usuario.TabIndex = CType(resources.GetObject("TB_Usuario.TabIndex"), Integer)
        Me.TB_Usuario.Text = resources.GetString("TB_Usuario.Text")
        Me.TB_Usuario.TextAlign = CType(resources.GetObject("TB_Usuario.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Usuario.Visible = CType(resources.GetObject("TB_Usuario.Visible"), Boolean)
        Me.TB_Usuario.WordWrap = CType(resources.GetObject("TB_Usuario.WordWrap"), Boolean)
        '
        'TB_Contraseña
        '
        Me.TB_Contraseña.AcceptsReturn = True
        Me.TB_Contraseña.AccessibleDescription = resources.GetString("TB_Contraseña.AccessibleDescription")
        Me.TB_Contraseña.AccessibleName = resources.GetString("TB_Contraseña.AccessibleName")
        Me.TB_Contraseña.Anchor = CType(resources.GetObject("TB_Contraseña.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Contraseña.AutoSize = CType(resources.GetObject("TB_Contraseña.AutoSize"), Boolean)
        Me.TB_Contraseña.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB_Contraseña.BackgroundImage = CType(resources.GetObject("TB_Contraseña.BackgroundImage"), System.Drawing.Image)
        Me.TB_Contraseña.Dock = CType(resources.GetObject("TB_Contraseña.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Contraseña.Enabled = CType(resources.GetObject("TB_Contraseña.Enabled"), Boolean)
        Me.TB_Contraseña.Font = CType(resources.GetObject("TB_Contraseña.Font"), System.Drawing.Font)
        Me.TB_Contraseña.ImeMode = CType(resources.GetObject("TB_Contraseña.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Contraseña.Location = CType(resources.GetObject("TB_Contraseña.Location"), System.Drawing.Point)
        Me.TB_Contraseña.MaxLength = CType(resources.GetObject("TB_Contraseña.MaxLength"), Integer)
        Me.TB_Contraseña.Multiline = CType(resources.GetObject("TB_Contraseña.Multiline"), Boolean)
        Me.TB_Contraseña.Name = "TB_Contraseña"
        Me.TB_Contraseña.PasswordChar = CType(resources.GetObject("TB_Contraseña.PasswordChar"), Char)
        Me.TB_Contraseña.RightToLeft = CType(resources.GetObject("TB_Contraseña.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Contraseña.ScrollBars = CType(resources.GetObject("TB_Contraseña.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Contraseña.Size = CType(resources.GetObject("TB_Contraseña.Size"), System.Drawing.Size)
        Me.TB_Contraseña.TabIndex = CType(resources.GetObject("TB_Contraseña.TabIndex"), Integer)
        Me.TB_Contraseña.Text = resources.GetString("TB_Contraseña.Text")
        Me.TB_Contraseña.TextAlign = CType(resources.GetObject("TB_Contraseña.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Contraseña.Visible = CType(resources.GetObject("TB_Contraseña.Visible"), Boolean)
        Me.TB_Contraseña.WordWrap = CType(resources.GetObject("TB_Contraseña.WordWrap"), Boolean)
        '
        'L_Usuario
        '
        Me.L_Usuario.AccessibleDescription = resources.GetString("L_Usuario.AccessibleDescription")
        Me.L_Usuario.AccessibleName = resources.GetString("L_Usuario.AccessibleName")
        Me.L_Usuario.Anchor = CType(resources.GetObject("L_Usuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Usuario.AutoSize = CType(resources.GetObject("L_Usuario.AutoSize"), Boolean)
        Me.L_Usuario.BackColor = System.Drawing.Color.Transparent
        Me.L_Usuario.Dock = CType(resources.GetObject("L_Usuario.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Usuario.Enabled = CType(resources.GetObject("L_Usuario.Enabled"), Boolean)
        Me.L_Usuario.Font = CType(resources.GetObject("L_Usuario.Font"), System.Drawing.Font)
        Me.L_Usuario.ForeColor = System.Drawing.Color.SlateGray
        Me.L_Usuario.Image = CType(resources.GetObject("L_Usuario.Image"), System.Drawing.Image)
        Me.L_Usuario.ImageAlign = CType(resources.GetObject("L_Usuario.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Usuario.ImageIndex = CType(resources.GetObject("L_Usuario.ImageIndex"), Integer)
        Me.L_Usuario.ImeMode = CType(resources.GetObject("L_Usuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Usuario.Location = CType(resources.GetObject("L_Usuario.Location"), System.Drawing.Point)
        Me.L_Usuario.Name = "L_Usuario"
        Me.L_Usuario.RightToLeft = CType(resources.GetObject("L_Usuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Usuario.Size = CType(resources.GetObject("L_Usuario.Size"), System.Drawing.Size)
        Me.L_Usuario.TabIndex = CType(resources.GetObject("L_Usuario.TabIndex"), Integer)
        Me.L_Usuario.Text = resources.GetString("L_Usuario.Text")
        Me.L_Usuario.TextAlign = CType(resources.GetObject("L_Usuario.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Usuario.Visible = CType(resources.GetObject("L_Usuario.Visible"), Boolean)
        '
        'L_Contraseña
        '
        Me.L_Contraseña.AccessibleDescription = resources.GetString("L_Contraseña.AccessibleDescription")
        Me.L_Contraseña.AccessibleName = resources.GetString("L_Contraseña.AccessibleName")
        Me.L_Contraseña.Anchor = CType(resources.GetObject("L_Contraseña.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Contraseña.AutoSize = CType(resources.GetObject("L_Contraseña.AutoSize"), Boolean)
        Me.L_Contraseña.BackColor = System.Drawing.Color.Transparent
        Me.L_Contraseña.Dock = CType(resources.GetObject("L_Contraseña.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Contraseña.Enabled = CType(resources.GetObject("L_Contraseña.Enabled"), Boolean)
        Me.L_Contraseña.Font = CType(resources.GetObject("L_Contraseña.Font"), System.Drawing.Font)
        Me.L_Contraseña.ForeColor = System.Drawing.Color.SlateGray
        Me.L_Contraseña.Image = CType(resources.GetObject("L_Contraseña.Image"), System.Drawing.Image)
        Me.L_Contraseña.ImageAlign = CType(resources.GetObject("L_Contraseña.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Contraseña.ImageIndex = CType(resources.GetObject("L_Contraseña.ImageIndex"), Integer)
        Me.L_Contraseña.ImeMode = CType(resources.GetObject("L_Contraseña.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Contraseña.Location = CType(resources.GetObject("L_Contraseña.Location"), System.Drawing.Point)
        Me.L_Contraseña.Name = "L_Contraseña"
        Me.L_Contraseña.RightToLeft = CType(resources.GetObject("L_Contraseña.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Contraseña.Size = CType(resources.GetObject("L_Contraseña.Size"), System.Drawing.Size)
        Me.L_Contraseña.TabIndex = CType(resources.GetObject("L_Contraseña.TabIndex"), Integer)
        Me.L_Contraseña.Text = resources.GetString("L_Contraseña.Text")
        Me.L_Contraseña.TextAlign = CType(resources.GetObject("L_Contraseña.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Contraseña.Visible = CType(resources.GetObject("L_Contraseña.Visible"), Boolean)
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.B_Aceptar.BackgroundImage = CType(resources.GetObject("B_Aceptar.BackgroundImage"), System.Drawing.Image)
        Me.B_Aceptar.Dock = CType(resources.GetObject("B_Aceptar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Aceptar.Enabled = CType(resources.GetObject("B_Aceptar.Enabled"), Boolean)
        Me.B_Aceptar.FlatStyle = CType(resources.GetObject("B_Aceptar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Aceptar.Font = CType(resources.GetObject("B_Aceptar.Font"), System.Drawing.Font)
        Me.B_Aceptar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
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
        'B_Salir
        '
        Me.B_Salir.AccessibleDescription = resources.GetString("B_Salir.AccessibleDescription")
        Me.B_Salir.AccessibleName = resources.GetString("B_Salir.AccessibleName")
        Me.B_Salir.Anchor = CType(resources.GetObject("B_Salir.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Salir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.B_Salir.BackgroundImage = CType(resources.GetObject("B_Salir.BackgroundImage"), System.Drawing.Image)
        Me.B_Salir.Dock = CType(resources.GetObject("B_Salir.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Salir.Enabled = CType(resources.GetObject("B_Salir.Enabled"), Boolean)
        Me.B_Salir.FlatStyle = CType(resources.GetObject("B_Salir.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Salir.Font = CType(resources.GetObject("B_Salir.Font"), System.Drawing.Font)
        Me.B_Salir.Image = CType(resources.GetObject("B_Salir.Image"), System.Drawing.Image)
        Me.B_Salir.ImageAlign = CType(resources.GetObject("B_Salir.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Salir.ImageIndex = CType(resources.GetObject("B_Salir.ImageIndex"), Integer)
        Me.B_Salir.ImeMode = CType(resources.GetObject("B_Salir.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Salir.Location = CType(resources.GetObject("B_Salir.Location"), System.Drawing.Point)
        Me.B_Salir.Name = "B_Salir"
        Me.B_Salir.RightToLeft = CType(resources.GetObject("B_Salir.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Salir.Size = CType(resources.GetObject("B_Salir.Size"), System.Drawing.Size)
        Me.B_Salir.TabIndex = CType(resources.GetObject("B_Salir.TabIndex"), Integer)
        Me.B_Salir.Text = resources.GetString("B_Salir.Text")
        Me.B_Salir.TextAlign = CType(resources.GetObject("B_Salir.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Salir.Visible = CType(resources.GetObject("B_Salir.Visible"), Boolean)
        '
        'L_Titulo
        '
        Me.L_Titulo.AccessibleDescription = resources.GetString("L_Titulo.AccessibleDescription")
        Me.L_Titulo.AccessibleName = resources.GetString("L_Titulo.AccessibleName")
        Me.L_Titulo.Anchor = CType(resources.GetObject("L_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Titulo.AutoSize = CType(resources.GetObject("L_Titulo.AutoSize"), Boolean)
        Me.L_Titulo.BackColor = System.Drawing.Color.Transparent
        Me.L_Titulo.Dock = CType(resources.GetObject("L_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Titulo.Enabled = CType(resources.GetObject("L_Titulo.Enabled"), Boolean)
        Me.L_Titulo.Font = CType(resources.GetObject("L_Titulo.Font"), System.Drawing.Font)
        Me.L_Titulo.Image = CType(resources.GetObject("L_Titulo.Image"), System.Drawing.Image)
        Me.L_Titulo.ImageAlign = CType(resources.GetObject("L_Titulo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.ImageIndex = CType(resources.GetObject("L_Titulo.ImageIndex"), Integer)
        Me.L_Titulo.ImeMode = CType(resources.GetObject("L_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Titulo.Location = CType(resources.GetObject("L_Titulo.Location"), System.Drawing.Point)
        Me.L_Titulo.Name = "L_Titulo"
        Me.L_Titulo.RightToLeft = CType(resources.GetObject("L_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Titulo.Size = CType(resources.GetObject("L_Titulo.Size"), System.Drawing.Size)
        Me.L_Titulo.TabIndex = CType(resources.GetObject("L_Titulo.TabIndex"), Integer)
        Me.L_Titulo.Text = resources.GetString("L_Titulo.Text")
        Me.L_Titulo.TextAlign = CType(resources.GetObject("L_Titulo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.Visible = CType(resources.GetObject("L_Titulo.Visible"), Boolean)
        '
        'L_Apendice
        '
        Me.L_Apendice.AccessibleDescription = resources.GetString("L_Apendice.AccessibleDescription")
        Me.L_Apendice.AccessibleName = resources.GetString("L_Apendice.AccessibleName")
        Me.L_Apendice.Anchor = CType(resources.GetObject("L_Apendice.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Apendice.AutoSize = CType(resources.GetObject("L_Apendice.AutoSize"), Boolean)
        Me.L_Apendice.BackColor = System.Drawing.Color.Transparent
        Me.L_Apendice.Dock = CType(resources.GetObject("L_Apendice.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Apendice.Enabled = CType(resources.GetObject("L_Apendice.Enabled"), Boolean)
        Me.L_Apendice.Font = CType(resources.GetObject("L_Apendice.Font"), System.Drawing.Font)
        Me.L_Apendice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.L_Apendice.Image = CType(resources.GetObject("L_Apendice.Image"), System.Drawing.Image)
        Me.L_Apendice.ImageAlign = CType(resources.GetObject("L_Apendice.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Apendice.ImageIndex = CType(resources.GetObject("L_Apendice.ImageIndex"), Integer)
        Me.L_Apendice.ImeMode = CType(resources.GetObject("L_Apendice.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Apendice.Location = CType(resources.GetObject("L_Apendice.Location"), System.Drawing.Point)
        Me.L_Apendice.Name = "L_Apendice"
        Me.L_Apendice.RightToLeft = CType(resources.GetObject("L_Apendice.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Apendice.Size = CType(resources.GetObject("L_Apendice.Size"), System.Drawing.Size)
        Me.L_Apendice.TabIndex = CType(resources.GetObject("L_Apendice.TabIndex"), Integer)
        Me.L_Apendice.Text = resources.GetString("L_Apendice.Text")
        Me.L_Apendice.TextAlign = CType(resources.GetObject("L_Apendice.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Apendice.Visible = CType(resources.GetObject("L_Apendice.Visible"), Boolean)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AccessibleDescription = resources.GetString("LinkLabel1.AccessibleDescription")
        Me.LinkLabel1.AccessibleName = resources.GetString("LinkLabel1.AccessibleName")
        Me.LinkLabel1.Anchor = CType(resources.GetObject("LinkLabel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = CType(resources.GetObject("LinkLabel1.AutoSize"), Boolean)
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Dock = CType(resources.GetObject("LinkLabel1.Dock"), System.Windows.Forms.DockStyle)
        Me.LinkLabel1.Enabled = CType(resources.GetObject("LinkLabel1.Enabled"), Boolean)
        Me.LinkLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LinkLabel1.Font = CType(resources.GetObject("LinkLabel1.Font"), System.Drawing.Font)
        Me.LinkLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = CType(resources.GetObject("LinkLabel1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LinkLabel1.ImageIndex = CType(resources.GetObject("LinkLabel1.ImageIndex"), Integer)
        Me.LinkLabel1.ImeMode = CType(resources.GetObject("LinkLabel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LinkLabel1.LinkArea = CType(resources.GetObject("LinkLabel1.LinkArea"), System.Windows.Forms.LinkArea)
        Me.LinkLabel1.Location = CType(resources.GetObject("LinkLabel1.Location"), System.Drawing.Point)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.RightToLeft = CType(resources.GetObject("LinkLabel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LinkLabel1.Size = CType(resources.GetObject("LinkLabel1.Size"), System.Drawing.Size)
        Me.LinkLabel1.TabIndex = CType(resources.GetObject("LinkLabel1.TabIndex"), Integer)
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = resources.GetString("LinkLabel1.Text")
        Me.LinkLabel1.TextAlign = CType(resources.GetObject("LinkLabel1.TextAlign"), System.Drawing.ContentAlignment)
        Me.LinkLabel1.Visible = CType(resources.GetObject("LinkLabel1.Visible"), Boolean)
        '
        'FormLogin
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
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.L_Apendice)
        Me.Controls.Add(Me.L_Titulo)
        Me.Controls.Add(Me.B_Salir)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.L_Contraseña)
        Me.Controls.Add(Me.L_Usuario)
        Me.Controls.Add(Me.TB_Contraseña)
        Me.Controls.Add(Me.TB_Usuario)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormLogin"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

#End Region


End Class
