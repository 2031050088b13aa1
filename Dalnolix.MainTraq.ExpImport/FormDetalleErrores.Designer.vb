Partial Class FormDetalleErrores
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents RBT As System.Windows.Forms.RichTextBox
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents MM As System.Windows.Forms.MainMenu
    Private WithEvents MI_Arhivo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Copiar As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDetalleErrores))
        Me.RBT = New System.Windows.Forms.RichTextBox()
        Me.B_Cerrar = New System.Windows.Forms.Button()
        Me.MM = New System.Windows.Forms.MainMenu()
        Me.MI_Arhivo = New System.Windows.Forms.MenuItem()
        Me.MI_Copiar = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'RBT
        '
        Me.RBT.AccessibleDescription = resources.GetString("RBT.AccessibleDescription")
        Me.RBT.AccessibleName = resources.GetString("RBT.AccessibleName")
        Me.RBT.Anchor = CType(resources.GetObject("RBT.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RBT.AutoSize = CType(resources.GetObject("RBT.AutoSize"), Boolean)
        Me.RBT.BackgroundImage = CType(resources.GetObject("RBT.BackgroundImage"), System.Drawing.Image)
        Me.RBT.BulletIndent = CType(resources.GetObject("RBT.BulletIndent"), Integer)
        Me.RBT.Dock = CType(resources.GetObject("RBT.Dock"), System.Windows.Forms.DockStyle)
        Me.RBT.Enabled = CType(resources.GetObject("RBT.Enabled"), Boolean)
        Me.RBT.Font = CType(resources.GetObject("RBT.Font"), System.Drawing.Font)
        Me.RBT.ImeMode = CType(resources.GetObject("RBT.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RBT.Location = CType(resources.GetObject("RBT.Location"), System.Drawing.Point)
        Me.RBT.MaxLength = CType(resources.GetObject("RBT.MaxLength"), Integer)
        Me.RBT.Multiline = CType(resources.GetObject("RBT.Multiline"), Boolean)
        Me.RBT.Name = "RBT"
        Me.RBT.ReadOnly = True
        Me.RBT.RightMargin = CType(resources.GetObject("RBT.RightMargin"), Integer)
        Me.RBT.RightToLeft = CType(resources.GetObject("RBT.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RBT.ScrollBars = CType(resources.GetObject("RBT.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        Me.RBT.Size = CType(resources.GetObject("RBT.Size"), System.Drawing.Size)
        Me.RBT.TabIndex = CType(resources.GetObject("RBT.TabIndex"), Integer)
        Me.RBT.Text = resources.GetString("RBT.Text")
        Me.RBT.Visible = CType(resources.GetObject("RBT.Visible"), Boolean)
        Me.RBT.WordWrap = CType(resources.GetObject("RBT.WordWrap"), Boolean)
        Me.RBT.ZoomFactor = CType(resources.GetObject("RBT.ZoomFactor"), Single)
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
        'MM
        '
        Me.MM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Arhivo})
        Me.MM.RightToLeft = CType(resources.GetObject("MM.RightToLeft"), System.Windows.Forms.RightToLeft)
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
        'FormDetalleErrores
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
        Me.Controls.Add(Me.RBT)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MM
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormDetalleErrores"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
