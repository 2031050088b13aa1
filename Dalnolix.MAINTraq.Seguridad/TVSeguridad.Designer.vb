Friend Partial Class TVSeguridad
    Inherits System.Windows.Forms.UserControl

    Private WithEvents TV As System.Windows.Forms.TreeView

    Friend WithEvents IL_TreeView As System.Windows.Forms.ImageList

    Private components As System.ComponentModel.IContainer

    'UserControl esta sustituyendo a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TVSeguridad))
        Me.TV = New System.Windows.Forms.TreeView
        Me.IL_TreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'TV
        '
        Me.TV.AccessibleDescription = resources.GetString("TV.AccessibleDescription")
        Me.TV.AccessibleName = resources.GetString("TV.AccessibleName")
        Me.TV.Anchor = CType(resources.GetObject("TV.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TV.BackgroundImage = CType(resources.GetObject("TV.BackgroundImage"), System.Drawing.Image)
        Me.TV.CheckBoxes = True
        Me.TV.Dock = CType(resources.GetObject("TV.Dock"), System.Windows.Forms.DockStyle)
        Me.TV.Enabled = CType(resources.GetObject("TV.Enabled"), Boolean)
        Me.TV.Font = CType(resources.GetObject("TV.Font"), System.Drawing.Font)
        Me.TV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TV.ImageIndex = CType(resources.GetObject("TV.ImageIndex"), Integer)
        Me.TV.ImageList = Me.IL_TreeView
        Me.TV.ImeMode = CType(resources.GetObject("TV.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TV.Indent = CType(resources.GetObject("TV.Indent"), Integer)
        Me.TV.ItemHeight = CType(resources.GetObject("TV.ItemHeight"), Integer)
        Me.TV.Location = CType(resources.GetObject("TV.Location"), System.Drawing.Point)
        Me.TV.Name = "TV"
        Me.TV.RightToLeft = CType(resources.GetObject("TV.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TV.SelectedImageIndex = CType(resources.GetObject("TV.SelectedImageIndex"), Integer)
        Me.TV.Size = CType(resources.GetObject("TV.Size"), System.Drawing.Size)
        Me.TV.TabIndex = CType(resources.GetObject("TV.TabIndex"), Integer)
        Me.TV.Text = resources.GetString("TV.Text")
        Me.TV.Visible = CType(resources.GetObject("TV.Visible"), Boolean)
        '
        'IL_TreeView
        '
        Me.IL_TreeView.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_TreeView.ImageSize = CType(resources.GetObject("IL_TreeView.ImageSize"), System.Drawing.Size)
        Me.IL_TreeView.ImageStream = CType(resources.GetObject("IL_TreeView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_TreeView.TransparentColor = System.Drawing.Color.Transparent
        '
        'TVSeguridad
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.TV)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "TVSeguridad"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub 'InitializeComponent

#End Region

End Class
