Partial Class FormAcercaDe
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents ButtonSalir As System.Windows.Forms.Button
    Private WithEvents LabelVersion As System.Windows.Forms.Label
    Private WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Private WithEvents L_Descripcion As System.Windows.Forms.Label
    Private WithEvents L_MAINTraq As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormAcercaDe))
        Me.L_Descripcion = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.L_MAINTraq = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'L_Descripcion
        '
        Me.L_Descripcion.AccessibleDescription = resources.GetString("L_Descripcion.AccessibleDescription")
        Me.L_Descripcion.AccessibleName = resources.GetString("L_Descripcion.AccessibleName")
        Me.L_Descripcion.Anchor = CType(resources.GetObject("L_Descripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Descripcion.AutoSize = CType(resources.GetObject("L_Descripcion.AutoSize"), Boolean)
        Me.L_Descripcion.BackColor = System.Drawing.Color.Transparent
        Me.L_Descripcion.Dock = CType(resources.GetObject("L_Descripcion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Descripcion.Enabled = CType(resources.GetObject("L_Descripcion.Enabled"), Boolean)
        Me.L_Descripcion.Font = CType(resources.GetObject("L_Descripcion.Font"), System.Drawing.Font)
        Me.L_Descripcion.ForeColor = System.Drawing.Color.DimGray
        Me.L_Descripcion.Image = CType(resources.GetObject("L_Descripcion.Image"), System.Drawing.Image)
        Me.L_Descripcion.ImageAlign = CType(resources.GetObject("L_Descripcion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Descripcion.ImageIndex = CType(resources.GetObject("L_Descripcion.ImageIndex"), Integer)
        Me.L_Descripcion.ImeMode = CType(resources.GetObject("L_Descripcion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Descripcion.Location = CType(resources.GetObject("L_Descripcion.Location"), System.Drawing.Point)
        Me.L_Descripcion.Name = "L_Descripcion"
        Me.L_Descripcion.RightToLeft = CType(resources.GetObject("L_Descripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Descripcion.Size = CType(resources.GetObject("L_Descripcion.Size"), System.Drawing.Size)
        Me.L_Descripcion.TabIndex = CType(resources.GetObject("L_Descripcion.TabIndex"), Integer)
        Me.L_Descripcion.Text = resources.GetString("L_Descripcion.Text")
        Me.L_Descripcion.TextAlign = CType(resources.GetObject("L_Descripcion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Descripcion.Visible = CType(resources.GetObject("L_Descripcion.Visible"), Boolean)
        '
        'LabelVersion
        '
        Me.LabelVersion.AccessibleDescription = resources.GetString("LabelVersion.AccessibleDescription")
        Me.LabelVersion.AccessibleName = resources.GetString("LabelVersion.AccessibleName")
        Me.LabelVersion.Anchor = CType(resources.GetObject("LabelVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelVersion.AutoSize = CType(resources.GetObject("LabelVersion.AutoSize"), Boolean)
        Me.LabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersion.Dock = CType(resources.GetObject("LabelVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelVersion.Enabled = CType(resources.GetObject("LabelVersion.Enabled"), Boolean)
        Me.LabelVersion.Font = CType(resources.GetObject("LabelVersion.Font"), System.Drawing.Font)
        Me.LabelVersion.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVersion.Image = CType(resources.GetObject("LabelVersion.Image"), System.Drawing.Image)
        Me.LabelVersion.ImageAlign = CType(resources.GetObject("LabelVersion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelVersion.ImageIndex = CType(resources.GetObject("LabelVersion.ImageIndex"), Integer)
        Me.LabelVersion.ImeMode = CType(resources.GetObject("LabelVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelVersion.Location = CType(resources.GetObject("LabelVersion.Location"), System.Drawing.Point)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.RightToLeft = CType(resources.GetObject("LabelVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelVersion.Size = CType(resources.GetObject("LabelVersion.Size"), System.Drawing.Size)
        Me.LabelVersion.TabIndex = CType(resources.GetObject("LabelVersion.TabIndex"), Integer)
        Me.LabelVersion.Text = resources.GetString("LabelVersion.Text")
        Me.LabelVersion.TextAlign = CType(resources.GetObject("LabelVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelVersion.Visible = CType(resources.GetObject("LabelVersion.Visible"), Boolean)
        '
        'ButtonSalir
        '
        Me.ButtonSalir.AccessibleDescription = resources.GetString("ButtonSalir.AccessibleDescription")
        Me.ButtonSalir.AccessibleName = resources.GetString("ButtonSalir.AccessibleName")
        Me.ButtonSalir.Anchor = CType(resources.GetObject("ButtonSalir.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.BackgroundImage = CType(resources.GetObject("ButtonSalir.BackgroundImage"), System.Drawing.Image)
        Me.ButtonSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonSalir.Dock = CType(resources.GetObject("ButtonSalir.Dock"), System.Windows.Forms.DockStyle)
        Me.ButtonSalir.Enabled = CType(resources.GetObject("ButtonSalir.Enabled"), Boolean)
        Me.ButtonSalir.FlatStyle = CType(resources.GetObject("ButtonSalir.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ButtonSalir.Font = CType(resources.GetObject("ButtonSalir.Font"), System.Drawing.Font)
        Me.ButtonSalir.Image = CType(resources.GetObject("ButtonSalir.Image"), System.Drawing.Image)
        Me.ButtonSalir.ImageAlign = CType(resources.GetObject("ButtonSalir.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ButtonSalir.ImageIndex = CType(resources.GetObject("ButtonSalir.ImageIndex"), Integer)
        Me.ButtonSalir.ImeMode = CType(resources.GetObject("ButtonSalir.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ButtonSalir.Location = CType(resources.GetObject("ButtonSalir.Location"), System.Drawing.Point)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.RightToLeft = CType(resources.GetObject("ButtonSalir.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ButtonSalir.Size = CType(resources.GetObject("ButtonSalir.Size"), System.Drawing.Size)
        Me.ButtonSalir.TabIndex = CType(resources.GetObject("ButtonSalir.TabIndex"), Integer)
        Me.ButtonSalir.Text = resources.GetString("ButtonSalir.Text")
        Me.ButtonSalir.TextAlign = CType(resources.GetObject("ButtonSalir.TextAlign"), System.Drawing.ContentAlignment)
        Me.ButtonSalir.Visible = CType(resources.GetObject("ButtonSalir.Visible"), Boolean)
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
        'L_MAINTraq
        '
        Me.L_MAINTraq.AccessibleDescription = resources.GetString("L_MAINTraq.AccessibleDescription")
        Me.L_MAINTraq.AccessibleName = resources.GetString("L_MAINTraq.AccessibleName")
        Me.L_MAINTraq.Anchor = CType(resources.GetObject("L_MAINTraq.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_MAINTraq.AutoSize = CType(resources.GetObject("L_MAINTraq.AutoSize"), Boolean)
        Me.L_MAINTraq.BackColor = System.Drawing.Color.Transparent
        Me.L_MAINTraq.Dock = CType(resources.GetObject("L_MAINTraq.Dock"), System.Windows.Forms.DockStyle)
        Me.L_MAINTraq.Enabled = CType(resources.GetObject("L_MAINTraq.Enabled"), Boolean)
        Me.L_MAINTraq.Font = CType(resources.GetObject("L_MAINTraq.Font"), System.Drawing.Font)
        Me.L_MAINTraq.ForeColor = System.Drawing.Color.DimGray
        Me.L_MAINTraq.Image = CType(resources.GetObject("L_MAINTraq.Image"), System.Drawing.Image)
        Me.L_MAINTraq.ImageAlign = CType(resources.GetObject("L_MAINTraq.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_MAINTraq.ImageIndex = CType(resources.GetObject("L_MAINTraq.ImageIndex"), Integer)
        Me.L_MAINTraq.ImeMode = CType(resources.GetObject("L_MAINTraq.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_MAINTraq.Location = CType(resources.GetObject("L_MAINTraq.Location"), System.Drawing.Point)
        Me.L_MAINTraq.Name = "L_MAINTraq"
        Me.L_MAINTraq.RightToLeft = CType(resources.GetObject("L_MAINTraq.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_MAINTraq.Size = CType(resources.GetObject("L_MAINTraq.Size"), System.Drawing.Size)
        Me.L_MAINTraq.TabIndex = CType(resources.GetObject("L_MAINTraq.TabIndex"), Integer)
        Me.L_MAINTraq.Text = resources.GetString("L_MAINTraq.Text")
        Me.L_MAINTraq.TextAlign = CType(resources.GetObject("L_MAINTraq.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_MAINTraq.Visible = CType(resources.GetObject("L_MAINTraq.Visible"), Boolean)
        '
        'FormAcercaDe
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.ButtonSalir
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.L_MAINTraq)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.L_Descripcion)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormAcercaDe"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
