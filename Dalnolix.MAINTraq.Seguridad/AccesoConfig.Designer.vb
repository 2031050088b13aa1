Partial Class AccesoConfig
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents IL_Accesos As System.Windows.Forms.ImageList
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents ComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AccesoConfig))
        Me.Panel = New System.Windows.Forms.Panel
        Me.ComboBox = New System.Windows.Forms.ComboBox
        Me.Label = New System.Windows.Forms.Label
        Me.IL_Accesos = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.AccessibleDescription = resources.GetString("Panel.AccessibleDescription")
        Me.Panel.AccessibleName = resources.GetString("Panel.AccessibleName")
        Me.Panel.Anchor = CType(resources.GetObject("Panel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel.AutoScroll = CType(resources.GetObject("Panel.AutoScroll"), Boolean)
        Me.Panel.AutoScrollMargin = CType(resources.GetObject("Panel.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel.AutoScrollMinSize = CType(resources.GetObject("Panel.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel.BackgroundImage = CType(resources.GetObject("Panel.BackgroundImage"), System.Drawing.Image)
        Me.Panel.Dock = CType(resources.GetObject("Panel.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel.Enabled = CType(resources.GetObject("Panel.Enabled"), Boolean)
        Me.Panel.Font = CType(resources.GetObject("Panel.Font"), System.Drawing.Font)
        Me.Panel.ImeMode = CType(resources.GetObject("Panel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel.Location = CType(resources.GetObject("Panel.Location"), System.Drawing.Point)
        Me.Panel.Name = "Panel"
        Me.Panel.RightToLeft = CType(resources.GetObject("Panel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel.Size = CType(resources.GetObject("Panel.Size"), System.Drawing.Size)
        Me.Panel.TabIndex = CType(resources.GetObject("Panel.TabIndex"), Integer)
        Me.Panel.Text = resources.GetString("Panel.Text")
        Me.Panel.Visible = CType(resources.GetObject("Panel.Visible"), Boolean)
        '
        'ComboBox
        '
        Me.ComboBox.AccessibleDescription = resources.GetString("ComboBox.AccessibleDescription")
        Me.ComboBox.AccessibleName = resources.GetString("ComboBox.AccessibleName")
        Me.ComboBox.Anchor = CType(resources.GetObject("ComboBox.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ComboBox.BackgroundImage = CType(resources.GetObject("ComboBox.BackgroundImage"), System.Drawing.Image)
        Me.ComboBox.DisplayMember = "1"
        Me.ComboBox.Dock = CType(resources.GetObject("ComboBox.Dock"), System.Windows.Forms.DockStyle)
        Me.ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox.Enabled = CType(resources.GetObject("ComboBox.Enabled"), Boolean)
        Me.ComboBox.Font = CType(resources.GetObject("ComboBox.Font"), System.Drawing.Font)
        Me.ComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox.ImeMode = CType(resources.GetObject("ComboBox.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ComboBox.IntegralHeight = CType(resources.GetObject("ComboBox.IntegralHeight"), Boolean)
        Me.ComboBox.ItemHeight = CType(resources.GetObject("ComboBox.ItemHeight"), Integer)
        Me.ComboBox.Items.AddRange(New Object() {resources.GetString("ComboBox.Items"), resources.GetString("ComboBox.Items1"), resources.GetString("ComboBox.Items2")})
        Me.ComboBox.Location = CType(resources.GetObject("ComboBox.Location"), System.Drawing.Point)
        Me.ComboBox.MaxDropDownItems = CType(resources.GetObject("ComboBox.MaxDropDownItems"), Integer)
        Me.ComboBox.MaxLength = CType(resources.GetObject("ComboBox.MaxLength"), Integer)
        Me.ComboBox.Name = "ComboBox"
        Me.ComboBox.RightToLeft = CType(resources.GetObject("ComboBox.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ComboBox.Size = CType(resources.GetObject("ComboBox.Size"), System.Drawing.Size)
        Me.ComboBox.TabIndex = CType(resources.GetObject("ComboBox.TabIndex"), Integer)
        Me.ComboBox.Text = resources.GetString("ComboBox.Text")
        Me.ComboBox.Visible = CType(resources.GetObject("ComboBox.Visible"), Boolean)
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
        Me.Label.ForeColor = System.Drawing.Color.RoyalBlue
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
        'IL_Accesos
        '
        Me.IL_Accesos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Accesos.ImageSize = CType(resources.GetObject("IL_Accesos.ImageSize"), System.Drawing.Size)
        Me.IL_Accesos.ImageStream = CType(resources.GetObject("IL_Accesos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Accesos.TransparentColor = System.Drawing.Color.White
        '
        'AccesoConfig
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.ComboBox)
        Me.Controls.Add(Me.Label)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "AccesoConfig"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

End Class
