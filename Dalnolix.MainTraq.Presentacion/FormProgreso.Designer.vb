<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProgreso
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents Label As System.Windows.Forms.Label
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents ProgressBar As System.Windows.Forms.ProgressBar


    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormProgreso))
        Me.Label = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label
        '
        Me.Label.AccessibleDescription = resources.GetString("Label.AccessibleDescription")
        Me.Label.AccessibleName = resources.GetString("Label.AccessibleName")
        Me.Label.Anchor = CType(resources.GetObject("Label.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label.AutoSize = CType(resources.GetObject("Label.AutoSize"), Boolean)
        Me.Label.Dock = CType(resources.GetObject("Label.Dock"), System.Windows.Forms.DockStyle)
        Me.Label.Enabled = CType(resources.GetObject("Label.Enabled"), Boolean)
        Me.Label.Font = CType(resources.GetObject("Label.Font"), System.Drawing.Font)
        Me.Label.Image = CType(resources.GetObject("Label.Image"), System.Drawing.Image)
        Me.Label.ImageAlign = CType(resources.GetObject("Label.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label.ImageIndex = CType(resources.GetObject("Label.ImageIndex"), Integer)
        Me.Label.ImeMode = CType(resources.GetObject("Label.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label.Location = CType(resources.GetObject("Label.Location"), System.Drawing.Point)
        Me.Label.Name = "Label"
        Me.Label.RightToLeft = CType(resources.GetObject("Label.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label.Size = CType(resources.GetObject("Label.Size"), System.Drawing.Size)
        Me.Label.TabIndex = CType(resources.GetObject("Label.TabIndex"), Integer)
        Me.Label.Text = resources.GetString("Label.Text")
        Me.Label.TextAlign = CType(resources.GetObject("Label.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label.Visible = CType(resources.GetObject("Label.Visible"), Boolean)
        '
        'ProgressBar
        '
        Me.ProgressBar.AccessibleDescription = resources.GetString("ProgressBar.AccessibleDescription")
        Me.ProgressBar.AccessibleName = resources.GetString("ProgressBar.AccessibleName")
        Me.ProgressBar.Anchor = CType(resources.GetObject("ProgressBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.BackgroundImage = CType(resources.GetObject("ProgressBar.BackgroundImage"), System.Drawing.Image)
        Me.ProgressBar.Dock = CType(resources.GetObject("ProgressBar.Dock"), System.Windows.Forms.DockStyle)
        Me.ProgressBar.Enabled = CType(resources.GetObject("ProgressBar.Enabled"), Boolean)
        Me.ProgressBar.Font = CType(resources.GetObject("ProgressBar.Font"), System.Drawing.Font)
        Me.ProgressBar.ImeMode = CType(resources.GetObject("ProgressBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ProgressBar.Location = CType(resources.GetObject("ProgressBar.Location"), System.Drawing.Point)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.RightToLeft = CType(resources.GetObject("ProgressBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ProgressBar.Size = CType(resources.GetObject("ProgressBar.Size"), System.Drawing.Size)
        Me.ProgressBar.TabIndex = CType(resources.GetObject("ProgressBar.TabIndex"), Integer)
        Me.ProgressBar.Text = resources.GetString("ProgressBar.Text")
        Me.ProgressBar.Visible = CType(resources.GetObject("ProgressBar.Visible"), Boolean)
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
        'FormProgreso
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.Label)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormProgreso"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
