Partial Public Class ToolBarEspectral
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
    Private components As System.ComponentModel.IContainer

    Private WithEvents ToolBarAmigo As System.Windows.Forms.ToolBar
    Friend WithEvents IL_Espectros As System.Windows.Forms.ImageList
    Private TBB_CursorArmónicas As ToolBarButton
    Private TBB_CursorBandas As ToolBarButton
    Private TBB_CursorPicos As ToolBarButton
    Private TBB_CursorPrincipal As ToolBarButton
    Private TBB_EscalaVertical As ToolBarButton
    Private TBB_Etiquetas As ToolBarButton
    Private TBB_Mascaras As ToolBarButton
    Private TBB_Ordenes As ToolBarButton
    Private TBB_UnidadF As ToolBarButton
    Private TBB_AgregarEtiquetas As ToolBarButton
    Private TBB_Sep1 As ToolBarButton
    Private TBB_Sep2 As ToolBarButton
    Private TBB_Sep3 As ToolBarButton
    Private TBB_Sep4 As ToolBarButton
    Private TBB_AjustarRPM As ToolBarButton
    Private TBB_FrecCar As ToolBarButton
    Private TBB_Selector As ToolBarButton
    Private TBB_ZoomSelector As ToolBarButton
    Private TBB_ZoomMas As ToolBarButton
    Private TBB_ZoomMenos As ToolBarButton
    Private TBB_AutoEscalar As ToolBarButton
    Private WithEvents TBB_BuscarMaximo As ToolBarEspectral.ToolBarButton
    Private WithEvents TBB_FuncionCascada As ToolBarEspectral.ToolBarButton
    Private WithEvents TBB_Sep5 As ToolBarEspectral.ToolBarButton

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ToolBarEspectral))
        Me.ToolBarAmigo = New System.Windows.Forms.ToolBar
        Me.TBB_FuncionCascada = New ToolBarEspectral.ToolBarButton
        Me.TBB_Sep1 = New ToolBarEspectral.ToolBarButton
        Me.TBB_Selector = New ToolBarEspectral.ToolBarButton
        Me.TBB_ZoomSelector = New ToolBarEspectral.ToolBarButton
        Me.TBB_ZoomMenos = New ToolBarEspectral.ToolBarButton
        Me.TBB_ZoomMas = New ToolBarEspectral.ToolBarButton
        Me.TBB_AutoEscalar = New ToolBarEspectral.ToolBarButton
        Me.TBB_Sep2 = New ToolBarEspectral.ToolBarButton
        Me.TBB_CursorPrincipal = New ToolBarEspectral.ToolBarButton
        Me.TBB_CursorArmónicas = New ToolBarEspectral.ToolBarButton
        Me.TBB_CursorBandas = New ToolBarEspectral.ToolBarButton
        Me.TBB_CursorPicos = New ToolBarEspectral.ToolBarButton
        Me.TBB_Sep3 = New ToolBarEspectral.ToolBarButton
        Me.TBB_BuscarMaximo = New ToolBarEspectral.ToolBarButton
        Me.TBB_AgregarEtiquetas = New ToolBarEspectral.ToolBarButton
        Me.TBB_AjustarRPM = New ToolBarEspectral.ToolBarButton
        Me.TBB_Sep4 = New ToolBarEspectral.ToolBarButton
        Me.TBB_Etiquetas = New ToolBarEspectral.ToolBarButton
        Me.TBB_FrecCar = New ToolBarEspectral.ToolBarButton
        Me.TBB_Mascaras = New ToolBarEspectral.ToolBarButton
        Me.TBB_Ordenes = New ToolBarEspectral.ToolBarButton
        Me.TBB_Sep5 = New ToolBarEspectral.ToolBarButton
        Me.TBB_UnidadF = New ToolBarEspectral.ToolBarButton
        Me.TBB_EscalaVertical = New ToolBarEspectral.ToolBarButton
        Me.IL_Espectros = New System.Windows.Forms.ImageList(Me.components)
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
        Me.ToolBarAmigo.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_FuncionCascada, Me.TBB_Sep1, Me.TBB_Selector, Me.TBB_ZoomSelector, Me.TBB_ZoomMenos, Me.TBB_ZoomMas, Me.TBB_AutoEscalar, Me.TBB_Sep2, Me.TBB_CursorPrincipal, Me.TBB_CursorArmónicas, Me.TBB_CursorBandas, Me.TBB_CursorPicos, Me.TBB_Sep3, Me.TBB_BuscarMaximo, Me.TBB_AgregarEtiquetas, Me.TBB_AjustarRPM, Me.TBB_Sep4, Me.TBB_Etiquetas, Me.TBB_FrecCar, Me.TBB_Mascaras, Me.TBB_Ordenes, Me.TBB_Sep5, Me.TBB_UnidadF, Me.TBB_EscalaVertical})
        Me.ToolBarAmigo.ButtonSize = CType(resources.GetObject("ToolBarAmigo.ButtonSize"), System.Drawing.Size)
        Me.ToolBarAmigo.Dock = CType(resources.GetObject("ToolBarAmigo.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBarAmigo.DropDownArrows = CType(resources.GetObject("ToolBarAmigo.DropDownArrows"), Boolean)
        Me.ToolBarAmigo.Enabled = CType(resources.GetObject("ToolBarAmigo.Enabled"), Boolean)
        Me.ToolBarAmigo.Font = CType(resources.GetObject("ToolBarAmigo.Font"), System.Drawing.Font)
        Me.ToolBarAmigo.ImageList = Me.IL_Espectros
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
        'TBB_FuncionCascada
        '
        Me.TBB_FuncionCascada.Enabled = CType(resources.GetObject("TBB_FuncionCascada.Enabled"), Boolean)
        Me.TBB_FuncionCascada.ImageIndex = CType(resources.GetObject("TBB_FuncionCascada.ImageIndex"), Integer)
        Me.TBB_FuncionCascada.Text = resources.GetString("TBB_FuncionCascada.Text")
        Me.TBB_FuncionCascada.ToolTipText = resources.GetString("TBB_FuncionCascada.ToolTipText")
        Me.TBB_FuncionCascada.Visible = CType(resources.GetObject("TBB_FuncionCascada.Visible"), Boolean)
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
        'TBB_Sep2
        '
        Me.TBB_Sep2.Enabled = CType(resources.GetObject("TBB_Sep2.Enabled"), Boolean)
        Me.TBB_Sep2.ImageIndex = CType(resources.GetObject("TBB_Sep2.ImageIndex"), Integer)
        Me.TBB_Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep2.Text = resources.GetString("TBB_Sep2.Text")
        Me.TBB_Sep2.ToolTipText = resources.GetString("TBB_Sep2.ToolTipText")
        Me.TBB_Sep2.Visible = CType(resources.GetObject("TBB_Sep2.Visible"), Boolean)
        '
        'TBB_CursorPrincipal
        '
        Me.TBB_CursorPrincipal.Enabled = CType(resources.GetObject("TBB_CursorPrincipal.Enabled"), Boolean)
        Me.TBB_CursorPrincipal.ImageIndex = CType(resources.GetObject("TBB_CursorPrincipal.ImageIndex"), Integer)
        Me.TBB_CursorPrincipal.Text = resources.GetString("TBB_CursorPrincipal.Text")
        Me.TBB_CursorPrincipal.ToolTipText = resources.GetString("TBB_CursorPrincipal.ToolTipText")
        Me.TBB_CursorPrincipal.Visible = CType(resources.GetObject("TBB_CursorPrincipal.Visible"), Boolean)
        '
        'TBB_CursorArmónicas
        '
        Me.TBB_CursorArmónicas.Enabled = CType(resources.GetObject("TBB_CursorArmónicas.Enabled"), Boolean)
        Me.TBB_CursorArmónicas.ImageIndex = CType(resources.GetObject("TBB_CursorArmónicas.ImageIndex"), Integer)
        Me.TBB_CursorArmónicas.Text = resources.GetString("TBB_CursorArmónicas.Text")
        Me.TBB_CursorArmónicas.ToolTipText = resources.GetString("TBB_CursorArmónicas.ToolTipText")
        Me.TBB_CursorArmónicas.Visible = CType(resources.GetObject("TBB_CursorArmónicas.Visible"), Boolean)
        '
        'TBB_CursorBandas
        '
        Me.TBB_CursorBandas.Enabled = CType(resources.GetObject("TBB_CursorBandas.Enabled"), Boolean)
        Me.TBB_CursorBandas.ImageIndex = CType(resources.GetObject("TBB_CursorBandas.ImageIndex"), Integer)
        Me.TBB_CursorBandas.Text = resources.GetString("TBB_CursorBandas.Text")
        Me.TBB_CursorBandas.ToolTipText = resources.GetString("TBB_CursorBandas.ToolTipText")
        Me.TBB_CursorBandas.Visible = CType(resources.GetObject("TBB_CursorBandas.Visible"), Boolean)
        '
        'TBB_CursorPicos
        '
        Me.TBB_CursorPicos.Enabled = CType(resources.GetObject("TBB_CursorPicos.Enabled"), Boolean)
        Me.TBB_CursorPicos.ImageIndex = CType(resources.GetObject("TBB_CursorPicos.ImageIndex"), Integer)
        Me.TBB_CursorPicos.Text = resources.GetString("TBB_CursorPicos.Text")
        Me.TBB_CursorPicos.ToolTipText = resources.GetString("TBB_CursorPicos.ToolTipText")
        Me.TBB_CursorPicos.Visible = CType(resources.GetObject("TBB_CursorPicos.Visible"), Boolean)
        '
        'TBB_Sep3
        '
        Me.TBB_Sep3.Enabled = CType(resources.GetObject("TBB_Sep3.Enabled"), Boolean)
        Me.TBB_Sep3.ImageIndex = CType(resources.GetObject("TBB_Sep3.ImageIndex"), Integer)
        Me.TBB_Sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep3.Text = resources.GetString("TBB_Sep3.Text")
        Me.TBB_Sep3.ToolTipText = resources.GetString("TBB_Sep3.ToolTipText")
        Me.TBB_Sep3.Visible = CType(resources.GetObject("TBB_Sep3.Visible"), Boolean)
        '
        'TBB_BuscarMaximo
        '
        Me.TBB_BuscarMaximo.Enabled = CType(resources.GetObject("TBB_BuscarMaximo.Enabled"), Boolean)
        Me.TBB_BuscarMaximo.ImageIndex = CType(resources.GetObject("TBB_BuscarMaximo.ImageIndex"), Integer)
        Me.TBB_BuscarMaximo.Text = resources.GetString("TBB_BuscarMaximo.Text")
        Me.TBB_BuscarMaximo.ToolTipText = resources.GetString("TBB_BuscarMaximo.ToolTipText")
        Me.TBB_BuscarMaximo.Visible = CType(resources.GetObject("TBB_BuscarMaximo.Visible"), Boolean)
        '
        'TBB_AgregarEtiquetas
        '
        Me.TBB_AgregarEtiquetas.Enabled = CType(resources.GetObject("TBB_AgregarEtiquetas.Enabled"), Boolean)
        Me.TBB_AgregarEtiquetas.ImageIndex = CType(resources.GetObject("TBB_AgregarEtiquetas.ImageIndex"), Integer)
        Me.TBB_AgregarEtiquetas.Text = resources.GetString("TBB_AgregarEtiquetas.Text")
        Me.TBB_AgregarEtiquetas.ToolTipText = resources.GetString("TBB_AgregarEtiquetas.ToolTipText")
        Me.TBB_AgregarEtiquetas.Visible = CType(resources.GetObject("TBB_AgregarEtiquetas.Visible"), Boolean)
        '
        'TBB_AjustarRPM
        '
        Me.TBB_AjustarRPM.Enabled = CType(resources.GetObject("TBB_AjustarRPM.Enabled"), Boolean)
        Me.TBB_AjustarRPM.ImageIndex = CType(resources.GetObject("TBB_AjustarRPM.ImageIndex"), Integer)
        Me.TBB_AjustarRPM.Text = resources.GetString("TBB_AjustarRPM.Text")
        Me.TBB_AjustarRPM.ToolTipText = resources.GetString("TBB_AjustarRPM.ToolTipText")
        Me.TBB_AjustarRPM.Visible = CType(resources.GetObject("TBB_AjustarRPM.Visible"), Boolean)
        '
        'TBB_Sep4
        '
        Me.TBB_Sep4.Enabled = CType(resources.GetObject("TBB_Sep4.Enabled"), Boolean)
        Me.TBB_Sep4.ImageIndex = CType(resources.GetObject("TBB_Sep4.ImageIndex"), Integer)
        Me.TBB_Sep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep4.Text = resources.GetString("TBB_Sep4.Text")
        Me.TBB_Sep4.ToolTipText = resources.GetString("TBB_Sep4.ToolTipText")
        Me.TBB_Sep4.Visible = CType(resources.GetObject("TBB_Sep4.Visible"), Boolean)
        '
        'TBB_Etiquetas
        '
        Me.TBB_Etiquetas.Enabled = CType(resources.GetObject("TBB_Etiquetas.Enabled"), Boolean)
        Me.TBB_Etiquetas.ImageIndex = CType(resources.GetObject("TBB_Etiquetas.ImageIndex"), Integer)
        Me.TBB_Etiquetas.Text = resources.GetString("TBB_Etiquetas.Text")
        Me.TBB_Etiquetas.ToolTipText = resources.GetString("TBB_Etiquetas.ToolTipText")
        Me.TBB_Etiquetas.Visible = CType(resources.GetObject("TBB_Etiquetas.Visible"), Boolean)
        '
        'TBB_FrecCar
        '
        Me.TBB_FrecCar.Enabled = CType(resources.GetObject("TBB_FrecCar.Enabled"), Boolean)
        Me.TBB_FrecCar.ImageIndex = CType(resources.GetObject("TBB_FrecCar.ImageIndex"), Integer)
        Me.TBB_FrecCar.Text = resources.GetString("TBB_FrecCar.Text")
        Me.TBB_FrecCar.ToolTipText = resources.GetString("TBB_FrecCar.ToolTipText")
        Me.TBB_FrecCar.Visible = CType(resources.GetObject("TBB_FrecCar.Visible"), Boolean)
        '
        'TBB_Mascaras
        '
        Me.TBB_Mascaras.Enabled = CType(resources.GetObject("TBB_Mascaras.Enabled"), Boolean)
        Me.TBB_Mascaras.ImageIndex = CType(resources.GetObject("TBB_Mascaras.ImageIndex"), Integer)
        Me.TBB_Mascaras.Text = resources.GetString("TBB_Mascaras.Text")
        Me.TBB_Mascaras.ToolTipText = resources.GetString("TBB_Mascaras.ToolTipText")
        Me.TBB_Mascaras.Visible = CType(resources.GetObject("TBB_Mascaras.Visible"), Boolean)
        '
        'TBB_Ordenes
        '
        Me.TBB_Ordenes.Enabled = CType(resources.GetObject("TBB_Ordenes.Enabled"), Boolean)
        Me.TBB_Ordenes.ImageIndex = CType(resources.GetObject("TBB_Ordenes.ImageIndex"), Integer)
        Me.TBB_Ordenes.Text = resources.GetString("TBB_Ordenes.Text")
        Me.TBB_Ordenes.ToolTipText = resources.GetString("TBB_Ordenes.ToolTipText")
        Me.TBB_Ordenes.Visible = CType(resources.GetObject("TBB_Ordenes.Visible"), Boolean)
        '
        'TBB_Sep5
        '
        Me.TBB_Sep5.Enabled = CType(resources.GetObject("TBB_Sep5.Enabled"), Boolean)
        Me.TBB_Sep5.ImageIndex = CType(resources.GetObject("TBB_Sep5.ImageIndex"), Integer)
        Me.TBB_Sep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep5.Text = resources.GetString("TBB_Sep5.Text")
        Me.TBB_Sep5.ToolTipText = resources.GetString("TBB_Sep5.ToolTipText")
        Me.TBB_Sep5.Visible = CType(resources.GetObject("TBB_Sep5.Visible"), Boolean)
        '
        'TBB_UnidadF
        '
        Me.TBB_UnidadF.Enabled = CType(resources.GetObject("TBB_UnidadF.Enabled"), Boolean)
        Me.TBB_UnidadF.ImageIndex = CType(resources.GetObject("TBB_UnidadF.ImageIndex"), Integer)
        Me.TBB_UnidadF.Text = resources.GetString("TBB_UnidadF.Text")
        Me.TBB_UnidadF.ToolTipText = resources.GetString("TBB_UnidadF.ToolTipText")
        Me.TBB_UnidadF.Visible = CType(resources.GetObject("TBB_UnidadF.Visible"), Boolean)
        '
        'TBB_EscalaVertical
        '
        Me.TBB_EscalaVertical.Enabled = CType(resources.GetObject("TBB_EscalaVertical.Enabled"), Boolean)
        Me.TBB_EscalaVertical.ImageIndex = CType(resources.GetObject("TBB_EscalaVertical.ImageIndex"), Integer)
        Me.TBB_EscalaVertical.Text = resources.GetString("TBB_EscalaVertical.Text")
        Me.TBB_EscalaVertical.ToolTipText = resources.GetString("TBB_EscalaVertical.ToolTipText")
        Me.TBB_EscalaVertical.Visible = CType(resources.GetObject("TBB_EscalaVertical.Visible"), Boolean)
        '
        'IL_Espectros
        '
        Me.IL_Espectros.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Espectros.ImageSize = CType(resources.GetObject("IL_Espectros.ImageSize"), System.Drawing.Size)
        Me.IL_Espectros.ImageStream = CType(resources.GetObject("IL_Espectros.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Espectros.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBarEspectral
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
        Me.Name = "ToolBarEspectral"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

End Class
