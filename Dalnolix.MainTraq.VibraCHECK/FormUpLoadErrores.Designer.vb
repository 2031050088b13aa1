Partial Class FormUpLoadErrores
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents MI_Arhivo As System.Windows.Forms.MenuItem
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents MI_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents TB_Errores As System.Windows.Forms.RichTextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormUpLoadErrores))
        Me.TB_Errores = New System.Windows.Forms.RichTextBox
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MI_Arhivo = New System.Windows.Forms.MenuItem
        Me.MI_Copiar = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'TB_Errores
        '
        Me.TB_Errores.AccessibleDescription = resources.GetString("TB_Errores.AccessibleDescription")
        Me.TB_Errores.AccessibleName = resources.GetString("TB_Errores.AccessibleName")
        Me.TB_Errores.Anchor = CType(resources.GetObject("TB_Errores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Errores.AutoSize = CType(resources.GetObject("TB_Errores.AutoSize"), Boolean)
        Me.TB_Errores.BackgroundImage = CType(resources.GetObject("TB_Errores.BackgroundImage"), System.Drawing.Image)
        Me.TB_Errores.BulletIndent = CType(resources.GetObject("TB_Errores.BulletIndent"), Integer)
        Me.TB_Errores.Dock = CType(resources.GetObject("TB_Errores.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Errores.Enabled = CType(resources.GetObject("TB_Errores.Enabled"), Boolean)
        Me.TB_Errores.Font = CType(resources.GetObject("TB_Errores.Font"), System.Drawing.Font)
        Me.TB_Errores.ImeMode = CType(resources.GetObject("TB_Errores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Errores.Location = CType(resources.GetObject("TB_Errores.Location"), System.Drawing.Point)
        Me.TB_Errores.MaxLength = CType(resources.GetObject("TB_Errores.MaxLength"), Integer)
        Me.TB_Errores.Multiline = CType(resources.GetObject("TB_Errores.Multiline"), Boolean)
        Me.TB_Errores.Name = "TB_Errores"
        Me.TB_Errores.ReadOnly = True
        Me.TB_Errores.RightMargin = CType(resources.GetObject("TB_Errores.RightMargin"), Integer)
        Me.TB_Errores.RightToLeft = CType(resources.GetObject("TB_Errores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Errores.ScrollBars = CType(resources.GetObject("TB_Errores.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        Me.TB_Errores.Size = CType(resources.GetObject("TB_Errores.Size"), System.Drawing.Size)
        Me.TB_Errores.TabIndex = CType(resources.GetObject("TB_Errores.TabIndex"), Integer)
        Me.TB_Errores.Text = resources.GetString("TB_Errores.Text")
        Me.TB_Errores.Visible = CType(resources.GetObject("TB_Errores.Visible"), Boolean)
        Me.TB_Errores.WordWrap = CType(resources.GetObject("TB_Errores.WordWrap"), Boolean)
        Me.TB_Errores.ZoomFactor = CType(resources.GetObject("TB_Errores.ZoomFactor"), Single)
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.OK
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
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Arhivo})
        Me.MainMenu.RightToLeft = CType(resources.GetObject("MainMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Arhivo
        '
        Me.MI_Arhivo.Enabled = CType(resources.GetObject("MI_Arhivo.Enabled"), Boolean)
        Me.MI_Arhivo.Index = 0
        Me.MI_Arhivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Copiar})
        Me.MI_Arhivo.Shortcut = CType(resources.GetObject("MI_Arhivo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Arhivo.ShowShortcut = CType(resources.GetObject("MI_Arhivo.ShowShortcut"), Boolean)
        Me.MI_Arhivo.Text = resources.GetString("MI_Arhivo.Text")
        Me.MI_Arhivo.Visible = CType(resources.GetObject("MI_Arhivo.Visible"), Boolean)
        '
        'MI_Copiar
        '
        Me.MI_Copiar.Enabled = CType(resources.GetObject("MI_Copiar.Enabled"), Boolean)
        Me.MI_Copiar.Index = 0
        Me.MI_Copiar.Shortcut = CType(resources.GetObject("MI_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Copiar.ShowShortcut = CType(resources.GetObject("MI_Copiar.ShowShortcut"), Boolean)
        Me.MI_Copiar.Text = resources.GetString("MI_Copiar.Text")
        Me.MI_Copiar.Visible = CType(resources.GetObject("MI_Copiar.Visible"), Boolean)
        '
        'FormUpLoadErrores
        '
        Me.AcceptButton = Me.B_Cerrar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Controls.Add(Me.TB_Errores)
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
        Me.Name = "FormUpLoadErrores"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
