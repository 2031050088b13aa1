Partial Class ToolBarFdo
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private WithEvents ToolBarAmigo As System.Windows.Forms.ToolBar
    Private WithEvents IL_Fdo As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer
    Private TBB_CursorPrincipal As ToolBarButton
    Private TBB_Selector As ToolBarButton
    Private TBB_ZoomSelector As ToolBarButton
    Private TBB_ZoomMas As ToolBarButton
    Private TBB_ZoomMenos As ToolBarButton
    Private TBB_Sep1 As ToolBarButton
    Private TBB_CursorSecundario As ToolBarButton
    Private TBB_CursorPeriodico As ToolBarButton
    Private TBB_Sep2 As ToolBarButton
    Private TBB_Escuchar As ToolBarButton
    Private TBB_AutoEscalar As ToolBarButton

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ToolBarFdo))
        Me.ToolBarAmigo = New System.Windows.Forms.ToolBar
        Me.TBB_Selector = New ToolBarButton
        Me.TBB_ZoomSelector = New ToolBarButton
        Me.TBB_ZoomMenos = New ToolBarButton
        Me.TBB_ZoomMas = New ToolBarButton
        Me.TBB_AutoEscalar = New ToolBarButton
        Me.TBB_Sep1 = New ToolBarButton
        Me.TBB_CursorPrincipal = New ToolBarButton
        Me.TBB_CursorSecundario = New ToolBarButton
        Me.TBB_CursorPeriodico = New ToolBarButton
        Me.TBB_Sep2 = New ToolBarButton
        Me.TBB_Escuchar = New ToolBarButton
        Me.IL_Fdo = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'ToolBarAmigo
        '
        Me.ToolBarAmigo.AccessibleDescription = resources.GetString("ToolBarAmigo.AccessibleDescription")
        Me.ToolBarAmigo.AccessibleName = resources.GetString("ToolBarAmigo.AccessibleName")
        Me.ToolBarAmigo.Anchor = CType(resources.GetObject("ToolBarAmigo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBarAmigo.Appearance = CType(resources.GetObject("ToolBarAmigo.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBarAmigo.AutoSize = CType(resources.GetObject("ToolBarAmigo.AutoSize"), Boolean)
        Me.ToolBarAmigo.BackgroundImage = CType(resources.GetObject("ToolBarAmigo.BackgroundImage"), System.Drawing.Image)
        Me.ToolBarAmigo.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Selector, Me.TBB_ZoomSelector, Me.TBB_ZoomMenos, Me.TBB_ZoomMas, Me.TBB_AutoEscalar, Me.TBB_Sep1, Me.TBB_CursorPrincipal, Me.TBB_CursorSecundario, Me.TBB_CursorPeriodico, Me.TBB_Sep2, Me.TBB_Escuchar})
        Me.ToolBarAmigo.ButtonSize = CType(resources.GetObject("ToolBarAmigo.ButtonSize"), System.Drawing.Size)
        Me.ToolBarAmigo.Dock = CType(resources.GetObject("ToolBarAmigo.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBarAmigo.DropDownArrows = CType(resources.GetObject("ToolBarAmigo.DropDownArrows"), Boolean)
        Me.ToolBarAmigo.Enabled = CType(resources.GetObject("ToolBarAmigo.Enabled"), Boolean)
        Me.ToolBarAmigo.Font = CType(resources.GetObject("ToolBarAmigo.Font"), System.Drawing.Font)
        Me.ToolBarAmigo.ImageList = Me.IL_Fdo
        Me.ToolBarAmigo.ImeMode = CType(resources.GetObject("ToolBarAmigo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBarAmigo.Location = CType(resources.GetObject("ToolBarAmigo.Location"), System.Drawing.Point)
        Me.ToolBarAmigo.Name = "ToolBarAmigo"
        Me.ToolBarAmigo.RightToLeft = CType(resources.GetObject("ToolBarAmigo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBarAmigo.ShowToolTips = CType(resources.GetObject("ToolBarAmigo.ShowToolTips"), Boolean)
        Me.ToolBarAmigo.Size = CType(resources.GetObject("ToolBarAmigo.Size"), System.Drawing.Size)
        Me.ToolBarAmigo.TabIndex = CType(resources.GetObject("ToolBarAmigo.TabIndex"), Integer)
        Me.ToolBarAmigo.TextAlign = CType(resources.GetObject("ToolBarAmigo.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolBarAmigo.Visible = CType(resources.GetObject("ToolBarAmigo.Visible"), Boolean)
        Me.ToolBarAmigo.Wrappable = CType(resources.GetObject("ToolBarAmigo.Wrappable"), Boolean)
        '
        'TBB_Selector
        '
        Me.TBB_Selector.Enabled = CType(resources.GetObject("TBB_Selector.Enabled"), Boolean)
        Me.TBB_Selector.ImageIndex = CType(resources.GetObject("TBB_Selector.ImageIndex"), Integer)
        Me.TBB_Selector.Text = resources.GetString("TBB_Selector.Text")
        Me.TBB_Selector.ToolTipText = resources.GetString("TBB_Selector.ToolTipText")
        Me.TBB_Selector.Visible = CType(resources.GetObject("TBB_Selector.Visible"), Boolean)
        '
        'TBB_ZoomSelector
        '
        Me.TBB_ZoomSelector.Enabled = CType(resources.GetObject("TBB_ZoomSelector.Enabled"), Boolean)
        Me.TBB_ZoomSelector.ImageIndex = CType(resources.GetObject("TBB_ZoomSelector.ImageIndex"), Integer)
        Me.TBB_ZoomSelector.Text = resources.GetString("TBB_ZoomSelector.Text")
        Me.TBB_ZoomSelector.ToolTipText = resources.GetString("TBB_ZoomSelector.ToolTipText")
        Me.TBB_ZoomSelector.Visible = CType(resources.GetObject("TBB_ZoomSelector.Visible"), Boolean)
        '
        'TBB_ZoomMenos
        '
        Me.TBB_ZoomMenos.Enabled = CType(resources.GetObject("TBB_ZoomMenos.Enabled"), Boolean)
        Me.TBB_ZoomMenos.ImageIndex = CType(resources.GetObject("TBB_ZoomMenos.ImageIndex"), Integer)
        Me.TBB_ZoomMenos.Text = resources.GetString("TBB_ZoomMenos.Text")
        Me.TBB_ZoomMenos.ToolTipText = resources.GetString("TBB_ZoomMenos.ToolTipText")
        Me.TBB_ZoomMenos.Visible = CType(resources.GetObject("TBB_ZoomMenos.Visible"), Boolean)
        '
        'TBB_ZoomMas
        '
        Me.TBB_ZoomMas.Enabled = CType(resources.GetObject("TBB_ZoomMas.Enabled"), Boolean)
        Me.TBB_ZoomMas.ImageIndex = CType(resources.GetObject("TBB_ZoomMas.ImageIndex"), Integer)
        Me.TBB_ZoomMas.Text = resources.GetString("TBB_ZoomMas.Text")
        Me.TBB_ZoomMas.ToolTipText = resources.GetString("TBB_ZoomMas.ToolTipText")
        Me.TBB_ZoomMas.Visible = CType(resources.GetObject("TBB_ZoomMas.Visible"), Boolean)
        '
        'TBB_AutoEscalar
        '
        Me.TBB_AutoEscalar.Enabled = CType(resources.GetObject("TBB_AutoEscalar.Enabled"), Boolean)
        Me.TBB_AutoEscalar.ImageIndex = CType(resources.GetObject("TBB_AutoEscalar.ImageIndex"), Integer)
        Me.TBB_AutoEscalar.Text = resources.GetString("TBB_AutoEscalar.Text")
        Me.TBB_AutoEscalar.ToolTipText = resources.GetString("TBB_AutoEscalar.ToolTipText")
        Me.TBB_AutoEscalar.Visible = CType(resources.GetObject("TBB_AutoEscalar.Visible"), Boolean)
        '
        'TBB_Sep1
        '
        Me.TBB_Sep1.Enabled = CType(resources.GetObject("TBB_Sep1.Enabled"), Boolean)
        Me.TBB_Sep1.ImageIndex = CType(resources.GetObject("TBB_Sep1.ImageIndex"), Integer)
        Me.TBB_Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep1.Text = resources.GetString("TBB_Sep1.Text")
        Me.TBB_Sep1.ToolTipText = resources.GetString("TBB_Sep1.ToolTipText")
        Me.TBB_Sep1.Visible = CType(resources.GetObject("TBB_Sep1.Visible"), Boolean)
        '
        'TBB_CursorPrincipal
        '
        Me.TBB_CursorPrincipal.Enabled = CType(resources.GetObject("TBB_CursorPrincipal.Enabled"), Boolean)
        Me.TBB_CursorPrincipal.ImageIndex = CType(resources.GetObject("TBB_CursorPrincipal.ImageIndex"), Integer)
        Me.TBB_CursorPrincipal.Text = resources.GetString("TBB_CursorPrincipal.Text")
        Me.TBB_CursorPrincipal.ToolTipText = resources.GetString("TBB_CursorPrincipal.ToolTipText")
        Me.TBB_CursorPrincipal.Visible = CType(resources.GetObject("TBB_CursorPrincipal.Visible"), Boolean)
        '
        'TBB_CursorSecundario
        '
        Me.TBB_CursorSecundario.Enabled = CType(resources.GetObject("TBB_CursorSecundario.Enabled"), Boolean)
        Me.TBB_CursorSecundario.ImageIndex = CType(resources.GetObject("TBB_CursorSecundario.ImageIndex"), Integer)
        Me.TBB_CursorSecundario.Text = resources.GetString("TBB_CursorSecundario.Text")
        Me.TBB_CursorSecundario.ToolTipText = resources.GetString("TBB_CursorSecundario.ToolTipText")
        Me.TBB_CursorSecundario.Visible = CType(resources.GetObject("TBB_CursorSecundario.Visible"), Boolean)
        '
        'TBB_CursorPeriodico
        '
        Me.TBB_CursorPeriodico.Enabled = CType(resources.GetObject("TBB_CursorPeriodico.Enabled"), Boolean)
        Me.TBB_CursorPeriodico.ImageIndex = CType(resources.GetObject("TBB_CursorPeriodico.ImageIndex"), Integer)
        Me.TBB_CursorPeriodico.Text = resources.GetString("TBB_CursorPeriodico.Text")
        Me.TBB_CursorPeriodico.ToolTipText = resources.GetString("TBB_CursorPeriodico.ToolTipText")
        Me.TBB_CursorPeriodico.Visible = CType(resources.GetObject("TBB_CursorPeriodico.Visible"), Boolean)
        '
        'TBB_Sep2
        '
        Me.TBB_Sep2.Enabled = CType(resources.GetObject("TBB_Sep2.Enabled"), Boolean)
        Me.TBB_Sep2.ImageIndex = CType(resources.GetObject("TBB_Sep2.ImageIndex"), Integer)
        Me.TBB_Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep2.Text = resources.GetString("TBB_Sep2.Text")
        Me.TBB_Sep2.ToolTipText = resources.GetString("TBB_Sep2.ToolTipText")
        Me.TBB_Sep2.Visible = CType(resources.GetObject("TBB_Sep2.Visible"), Boolean)
        '
        'TBB_Escuchar
        '
        Me.TBB_Escuchar.Enabled = CType(resources.GetObject("TBB_Escuchar.Enabled"), Boolean)
        Me.TBB_Escuchar.ImageIndex = CType(resources.GetObject("TBB_Escuchar.ImageIndex"), Integer)
        Me.TBB_Escuchar.Text = resources.GetString("TBB_Escuchar.Text")
        Me.TBB_Escuchar.ToolTipText = resources.GetString("TBB_Escuchar.ToolTipText")
        Me.TBB_Escuchar.Visible = CType(resources.GetObject("TBB_Escuchar.Visible"), Boolean)
        '
        'IL_Fdo
        '
        Me.IL_Fdo.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Fdo.ImageSize = CType(resources.GetObject("IL_Fdo.ImageSize"), System.Drawing.Size)
        Me.IL_Fdo.ImageStream = CType(resources.GetObject("IL_Fdo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Fdo.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBarFdo
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.ToolBarAmigo)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ToolBarFdo"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

End Class
