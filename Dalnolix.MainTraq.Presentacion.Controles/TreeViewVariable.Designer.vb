Partial Class TreeViewVariable
    Inherits CtrlMAINTraqBase

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        CarpetaEvents = Nothing
        MaquinaEvents = Nothing
        For Each n As MTNodo In TreeView.Nodes
            BorrarNodos(n)
        Next

        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents TreeView As Dalnolix.TreeViewStateImages
    Private WithEvents IL_Nodos As System.Windows.Forms.ImageList
    Private WithEvents CM_Variable As System.Windows.Forms.ContextMenu
    Private WithEvents MIVariable As System.Windows.Forms.MenuItem

    Private WithEvents CM_Propiedades As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents IL_State As System.Windows.Forms.ImageList
    Private WithEvents MI_ExportarMediciones As System.Windows.Forms.MenuItem
    Private WithEvents MI_Sep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_ConfigurarMascaras As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TreeViewVariable))
        Me.TreeView = New Dalnolix.TreeViewStateImages
        Me.IL_Nodos = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_State = New System.Windows.Forms.ImageList(Me.components)
        Me.CM_Propiedades = New System.Windows.Forms.ContextMenu
        Me.MI_ConfigurarMascaras = New System.Windows.Forms.MenuItem
        Me.MI_Sep1 = New System.Windows.Forms.MenuItem
        Me.MI_Propiedades = New System.Windows.Forms.MenuItem
        Me.CM_Variable = New System.Windows.Forms.ContextMenu
        Me.MIVariable = New System.Windows.Forms.MenuItem
        Me.MI_ExportarMediciones = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'L_Header
        '
        CType(Me.L_Header, System.Windows.Forms.Control).Name = "L_Header"
        '
        'PB_Cruz
        '
        CType(Me.PB_Cruz, System.Windows.Forms.Control).Name = "PB_Cruz"
        '
        'PB_CruzPushed
        '
        CType(Me.PB_CruzPushed, System.Windows.Forms.Control).Name = "PB_CruzPushed"
        '
        'P_Header
        '
        CType(Me.P_Header, System.Windows.Forms.Control).Name = "P_Header"
        '
        'IL_Nodos
        '
        Me.IL_Nodos.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Nodos.ImageSize = CType(resources.GetObject("IL_Nodos.ImageSize"), System.Drawing.Size)
        Me.IL_Nodos.ImageStream = CType(resources.GetObject("IL_Nodos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Nodos.TransparentColor = System.Drawing.Color.White
        '
        'IL_State
        '
        Me.IL_State.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_State.ImageSize = CType(resources.GetObject("IL_State.ImageSize"), System.Drawing.Size)
        Me.IL_State.ImageStream = CType(resources.GetObject("IL_State.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_State.TransparentColor = System.Drawing.Color.White
        '
        'TreeView
        '
        CType(Me.TreeView, System.Windows.Forms.Control).AccessibleDescription = resources.GetString("TreeView.AccessibleDescription")
        CType(Me.TreeView, System.Windows.Forms.Control).AccessibleName = resources.GetString("TreeView.AccessibleName")
        CType(Me.TreeView, System.Windows.Forms.Control).AllowDrop = True
        CType(Me.TreeView, System.Windows.Forms.Control).Anchor = CType(resources.GetObject("TreeView.Anchor"), System.Windows.Forms.AnchorStyles)
        CType(Me.TreeView, System.Windows.Forms.TreeView).BackgroundImage = CType(resources.GetObject("TreeView.BackgroundImage"), System.Drawing.Image)
        CType(Me.TreeView, System.Windows.Forms.Control).Dock = CType(resources.GetObject("TreeView.Dock"), System.Windows.Forms.DockStyle)
        CType(Me.TreeView, System.Windows.Forms.Control).Enabled = CType(resources.GetObject("TreeView.Enabled"), Boolean)
        CType(Me.TreeView, System.Windows.Forms.Control).Font = CType(resources.GetObject("TreeView.Font"), System.Drawing.Font)
        CType(Me.TreeView, System.Windows.Forms.TreeView).ImageIndex = CType(resources.GetObject("TreeView.ImageIndex"), Integer)
        CType(Me.TreeView, System.Windows.Forms.TreeView).ImageList = Me.IL_Nodos
        CType(Me.TreeView, System.Windows.Forms.Control).ImeMode = CType(resources.GetObject("TreeView.ImeMode"), System.Windows.Forms.ImeMode)
        CType(Me.TreeView, System.Windows.Forms.TreeView).Indent = CType(resources.GetObject("TreeView.Indent"), Integer)
        CType(Me.TreeView, System.Windows.Forms.TreeView).ItemHeight = CType(resources.GetObject("TreeView.ItemHeight"), Integer)
        CType(Me.TreeView, System.Windows.Forms.Control).Location = CType(resources.GetObject("TreeView.Location"), System.Drawing.Point)
        CType(Me.TreeView, System.Windows.Forms.Control).Name = "TreeView"
        CType(Me.TreeView, System.Windows.Forms.Control).RightToLeft = CType(resources.GetObject("TreeView.RightToLeft"), System.Windows.Forms.RightToLeft)
        CType(Me.TreeView, System.Windows.Forms.TreeView).SelectedImageIndex = CType(resources.GetObject("TreeView.SelectedImageIndex"), Integer)
        CType(Me.TreeView, System.Windows.Forms.Control).Size = CType(resources.GetObject("TreeView.Size"), System.Drawing.Size)
        Me.TreeView.StateImageList = Me.IL_State
        CType(Me.TreeView, System.Windows.Forms.Control).TabIndex = CType(resources.GetObject("TreeView.TabIndex"), Integer)
        CType(Me.TreeView, System.Windows.Forms.TreeView).Text = resources.GetString("TreeView.Text")
        CType(Me.TreeView, System.Windows.Forms.Control).Visible = CType(resources.GetObject("TreeView.Visible"), Boolean)
        '
        'CM_Propiedades
        '
        Me.CM_Propiedades.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_ConfigurarMascaras, Me.MI_Sep1, Me.MI_Propiedades})
        Me.CM_Propiedades.RightToLeft = CType(resources.GetObject("CM_Propiedades.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_ConfigurarMascaras
        '
        Me.MI_ConfigurarMascaras.Enabled = CType(resources.GetObject("MI_ConfigurarMascaras.Enabled"), Boolean)
        Me.MI_ConfigurarMascaras.Index = 0
        Me.MI_ConfigurarMascaras.Shortcut = CType(resources.GetObject("MI_ConfigurarMascaras.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ConfigurarMascaras.ShowShortcut = CType(resources.GetObject("MI_ConfigurarMascaras.ShowShortcut"), Boolean)
        Me.MI_ConfigurarMascaras.Text = resources.GetString("MI_ConfigurarMascaras.Text")
        Me.MI_ConfigurarMascaras.Visible = CType(resources.GetObject("MI_ConfigurarMascaras.Visible"), Boolean)
        '
        'MI_Sep1
        '
        Me.MI_Sep1.Enabled = CType(resources.GetObject("MI_Sep1.Enabled"), Boolean)
        Me.MI_Sep1.Index = 1
        Me.MI_Sep1.Shortcut = CType(resources.GetObject("MI_Sep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Sep1.ShowShortcut = CType(resources.GetObject("MI_Sep1.ShowShortcut"), Boolean)
        Me.MI_Sep1.Text = resources.GetString("MI_Sep1.Text")
        Me.MI_Sep1.Visible = CType(resources.GetObject("MI_Sep1.Visible"), Boolean)
        '
        'MI_Propiedades
        '
        Me.MI_Propiedades.Enabled = CType(resources.GetObject("MI_Propiedades.Enabled"), Boolean)
        Me.MI_Propiedades.Index = 2
        Me.MI_Propiedades.Shortcut = CType(resources.GetObject("MI_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Propiedades.Text = resources.GetString("MI_Propiedades.Text")
        Me.MI_Propiedades.Visible = CType(resources.GetObject("MI_Propiedades.Visible"), Boolean)
        '
        'CM_Variable
        '
        Me.CM_Variable.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIVariable, Me.MI_ExportarMediciones})
        Me.CM_Variable.RightToLeft = CType(resources.GetObject("CM_Variable.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIVariable
        '
        Me.MIVariable.Enabled = CType(resources.GetObject("MIVariable.Enabled"), Boolean)
        Me.MIVariable.Index = 0
        Me.MIVariable.Shortcut = CType(resources.GetObject("MIVariable.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIVariable.ShowShortcut = CType(resources.GetObject("MIVariable.ShowShortcut"), Boolean)
        Me.MIVariable.Text = resources.GetString("MIVariable.Text")
        Me.MIVariable.Visible = CType(resources.GetObject("MIVariable.Visible"), Boolean)
        '
        'MI_ExportarMediciones
        '
        Me.MI_ExportarMediciones.Enabled = CType(resources.GetObject("MI_ExportarMediciones.Enabled"), Boolean)
        Me.MI_ExportarMediciones.Index = 1
        Me.MI_ExportarMediciones.Shortcut = CType(resources.GetObject("MI_ExportarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ExportarMediciones.ShowShortcut = CType(resources.GetObject("MI_ExportarMediciones.ShowShortcut"), Boolean)
        Me.MI_ExportarMediciones.Text = resources.GetString("MI_ExportarMediciones.Text")
        Me.MI_ExportarMediciones.Visible = CType(resources.GetObject("MI_ExportarMediciones.Visible"), Boolean)
        '
        'TreeViewVariable
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(CType(Me.TreeView, System.Windows.Forms.Control))
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HeaderText = resources.GetString("$this.HeaderText")
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "TreeViewVariable"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.Controls.SetChildIndex(Me.P_Header, 0)
        Me.Controls.SetChildIndex(Me.TreeView, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
