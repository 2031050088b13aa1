<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMascarasConfig
    Inherits System.Windows.Forms.Form

    'Form es reemplazado para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Private WithEvents AnalisisPreview As MainTraq.Preview.AnalisisPreview
    Private WithEvents TBB_NuevaMascara As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_ModificarMascara As System.Windows.Forms.ToolBarButton
    Private WithEvents ToolBar As FixedToolBar
    Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList
    Private WithEvents P_Borde As System.Windows.Forms.Panel
    Private WithEvents TBB_Separador1 As System.Windows.Forms.ToolBarButton
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents TBB_Separador2 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Proximo As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Anterior As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Referencia As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_ZoomMas As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_ZoomMenos As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_BorrarMascara As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Guardar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Cargar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador3 As System.Windows.Forms.ToolBarButton
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents TBB_GenerarMascara As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Escala As System.Windows.Forms.ToolBarButton
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMascarasConfig))
        Me.ToolBar = New FixedToolBar
        Me.TBB_Guardar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Cargar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador1 = New System.Windows.Forms.ToolBarButton
        Me.TBB_NuevaMascara = New System.Windows.Forms.ToolBarButton
        Me.TBB_GenerarMascara = New System.Windows.Forms.ToolBarButton
        Me.TBB_ModificarMascara = New System.Windows.Forms.ToolBarButton
        Me.TBB_BorrarMascara = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador2 = New System.Windows.Forms.ToolBarButton
        Me.TBB_ZoomMas = New System.Windows.Forms.ToolBarButton
        Me.TBB_ZoomMenos = New System.Windows.Forms.ToolBarButton
        Me.TBB_Escala = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador3 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Anterior = New System.Windows.Forms.ToolBarButton
        Me.TBB_Proximo = New System.Windows.Forms.ToolBarButton
        Me.TBB_Referencia = New System.Windows.Forms.ToolBarButton
        Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.AnalisisPreview = New MainTraq.Preview.AnalisisPreview
        Me.P_Borde = New System.Windows.Forms.Panel
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.P_Borde.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.AccessibleDescription = resources.GetString("ToolBar.AccessibleDescription")
        Me.ToolBar.AccessibleName = resources.GetString("ToolBar.AccessibleName")
        Me.ToolBar.Anchor = CType(resources.GetObject("ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar.Appearance = CType(resources.GetObject("ToolBar.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar.AutoSize = CType(resources.GetObject("ToolBar.AutoSize"), Boolean)
        Me.ToolBar.BackgroundImage = CType(resources.GetObject("ToolBar.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Guardar, Me.TBB_Cargar, Me.TBB_Separador1, Me.TBB_NuevaMascara, Me.TBB_GenerarMascara, Me.TBB_ModificarMascara, Me.TBB_BorrarMascara, Me.TBB_Separador2, Me.TBB_ZoomMas, Me.TBB_ZoomMenos, Me.TBB_Escala, Me.TBB_Separador3, Me.TBB_Anterior, Me.TBB_Proximo, Me.TBB_Referencia})
        Me.ToolBar.Dock = CType(resources.GetObject("ToolBar.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar.DropDownArrows = CType(resources.GetObject("ToolBar.DropDownArrows"), Boolean)
        Me.ToolBar.Enabled = CType(resources.GetObject("ToolBar.Enabled"), Boolean)
        Me.ToolBar.Font = CType(resources.GetObject("ToolBar.Font"), System.Drawing.Font)
        Me.ToolBar.ImageList = Me.IL_ToolBar
        Me.ToolBar.ImeMode = CType(resources.GetObject("ToolBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar.Location = CType(resources.GetObject("ToolBar.Location"), System.Drawing.Point)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RightToLeft = CType(resources.GetObject("ToolBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBar.ShowToolTips = CType(resources.GetObject("ToolBar.ShowToolTips"), Boolean)
        Me.ToolBar.Size = CType(resources.GetObject("ToolBar.Size"), System.Drawing.Size)
        Me.ToolBar.TabIndex = CType(resources.GetObject("ToolBar.TabIndex"), Integer)
        Me.ToolBar.TextAlign = CType(resources.GetObject("ToolBar.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolBar.Visible = CType(resources.GetObject("ToolBar.Visible"), Boolean)
        Me.ToolBar.Wrappable = CType(resources.GetObject("ToolBar.Wrappable"), Boolean)
        '
        'TBB_Guardar
        '
        Me.TBB_Guardar.Enabled = CType(resources.GetObject("TBB_Guardar.Enabled"), Boolean)
        Me.TBB_Guardar.ImageIndex = CType(resources.GetObject("TBB_Guardar.ImageIndex"), Integer)
        Me.TBB_Guardar.Text = resources.GetString("TBB_Guardar.Text")
        Me.TBB_Guardar.ToolTipText = resources.GetString("TBB_Guardar.ToolTipText")
        Me.TBB_Guardar.Visible = CType(resources.GetObject("TBB_Guardar.Visible"), Boolean)
        '
        'TBB_Cargar
        '
        Me.TBB_Cargar.Enabled = CType(resources.GetObject("TBB_Cargar.Enabled"), Boolean)
        Me.TBB_Cargar.ImageIndex = CType(resources.GetObject("TBB_Cargar.ImageIndex"), Integer)
        Me.TBB_Cargar.Text = resources.GetString("TBB_Cargar.Text")
        Me.TBB_Cargar.ToolTipText = resources.GetString("TBB_Cargar.ToolTipText")
        Me.TBB_Cargar.Visible = CType(resources.GetObject("TBB_Cargar.Visible"), Boolean)
        '
        'TBB_Separador1
        '
        Me.TBB_Separador1.Enabled = CType(resources.GetObject("TBB_Separador1.Enabled"), Boolean)
        Me.TBB_Separador1.ImageIndex = CType(resources.GetObject("TBB_Separador1.ImageIndex"), Integer)
        Me.TBB_Separador1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador1.Text = resources.GetString("TBB_Separador1.Text")
        Me.TBB_Separador1.ToolTipText = resources.GetString("TBB_Separador1.ToolTipText")
        Me.TBB_Separador1.Visible = CType(resources.GetObject("TBB_Separador1.Visible"), Boolean)
        '
        'TBB_NuevaMascara
        '
        Me.TBB_NuevaMascara.Enabled = CType(resources.GetObject("TBB_NuevaMascara.Enabled"), Boolean)
        Me.TBB_NuevaMascara.ImageIndex = CType(resources.GetObject("TBB_NuevaMascara.ImageIndex"), Integer)
        Me.TBB_NuevaMascara.Text = resources.GetString("TBB_NuevaMascara.Text")
        Me.TBB_NuevaMascara.ToolTipText = resources.GetString("TBB_NuevaMascara.ToolTipText")
        Me.TBB_NuevaMascara.Visible = CType(resources.GetObject("TBB_NuevaMascara.Visible"), Boolean)
        '
        'TBB_GenerarMascara
        '
        Me.TBB_GenerarMascara.Enabled = CType(resources.GetObject("TBB_GenerarMascara.Enabled"), Boolean)
        Me.TBB_GenerarMascara.ImageIndex = CType(resources.GetObject("TBB_GenerarMascara.ImageIndex"), Integer)
        Me.TBB_GenerarMascara.Text = resources.GetString("TBB_GenerarMascara.Text")
        Me.TBB_GenerarMascara.ToolTipText = resources.GetString("TBB_GenerarMascara.ToolTipText")
        Me.TBB_GenerarMascara.Visible = CType(resources.GetObject("TBB_GenerarMascara.Visible"), Boolean)
        '
        'TBB_ModificarMascara
        '
        Me.TBB_ModificarMascara.Enabled = CType(resources.GetObject("TBB_ModificarMascara.Enabled"), Boolean)
        Me.TBB_ModificarMascara.ImageIndex = CType(resources.GetObject("TBB_ModificarMascara.ImageIndex"), Integer)
        Me.TBB_ModificarMascara.Text = resources.GetString("TBB_ModificarMascara.Text")
        Me.TBB_ModificarMascara.ToolTipText = resources.GetString("TBB_ModificarMascara.ToolTipText")
        Me.TBB_ModificarMascara.Visible = CType(resources.GetObject("TBB_ModificarMascara.Visible"), Boolean)
        '
        'TBB_BorrarMascara
        '
        Me.TBB_BorrarMascara.Enabled = CType(resources.GetObject("TBB_BorrarMascara.Enabled"), Boolean)
        Me.TBB_BorrarMascara.ImageIndex = CType(resources.GetObject("TBB_BorrarMascara.ImageIndex"), Integer)
        Me.TBB_BorrarMascara.Text = resources.GetString("TBB_BorrarMascara.Text")
        Me.TBB_BorrarMascara.ToolTipText = resources.GetString("TBB_BorrarMascara.ToolTipText")
        Me.TBB_BorrarMascara.Visible = CType(resources.GetObject("TBB_BorrarMascara.Visible"), Boolean)
        '
        'TBB_Separador2
        '
        Me.TBB_Separador2.Enabled = CType(resources.GetObject("TBB_Separador2.Enabled"), Boolean)
        Me.TBB_Separador2.ImageIndex = CType(resources.GetObject("TBB_Separador2.ImageIndex"), Integer)
        Me.TBB_Separador2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador2.Text = resources.GetString("TBB_Separador2.Text")
        Me.TBB_Separador2.ToolTipText = resources.GetString("TBB_Separador2.ToolTipText")
        Me.TBB_Separador2.Visible = CType(resources.GetObject("TBB_Separador2.Visible"), Boolean)
        '
        'TBB_ZoomMas
        '
        Me.TBB_ZoomMas.Enabled = CType(resources.GetObject("TBB_ZoomMas.Enabled"), Boolean)
        Me.TBB_ZoomMas.ImageIndex = CType(resources.GetObject("TBB_ZoomMas.ImageIndex"), Integer)
        Me.TBB_ZoomMas.Text = resources.GetString("TBB_ZoomMas.Text")
        Me.TBB_ZoomMas.ToolTipText = resources.GetString("TBB_ZoomMas.ToolTipText")
        Me.TBB_ZoomMas.Visible = CType(resources.GetObject("TBB_ZoomMas.Visible"), Boolean)
        '
        'TBB_ZoomMenos
        '
        Me.TBB_ZoomMenos.Enabled = CType(resources.GetObject("TBB_ZoomMenos.Enabled"), Boolean)
        Me.TBB_ZoomMenos.ImageIndex = CType(resources.GetObject("TBB_ZoomMenos.ImageIndex"), Integer)
        Me.TBB_ZoomMenos.Text = resources.GetString("TBB_ZoomMenos.Text")
        Me.TBB_ZoomMenos.ToolTipText = resources.GetString("TBB_ZoomMenos.ToolTipText")
        Me.TBB_ZoomMenos.Visible = CType(resources.GetObject("TBB_ZoomMenos.Visible"), Boolean)
        '
        'TBB_Escala
        '
        Me.TBB_Escala.Enabled = CType(resources.GetObject("TBB_Escala.Enabled"), Boolean)
        Me.TBB_Escala.ImageIndex = CType(resources.GetObject("TBB_Escala.ImageIndex"), Integer)
        Me.TBB_Escala.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.TBB_Escala.Text = resources.GetString("TBB_Escala.Text")
        Me.TBB_Escala.ToolTipText = resources.GetString("TBB_Escala.ToolTipText")
        Me.TBB_Escala.Visible = CType(resources.GetObject("TBB_Escala.Visible"), Boolean)
        '
        'TBB_Separador3
        '
        Me.TBB_Separador3.Enabled = CType(resources.GetObject("TBB_Separador3.Enabled"), Boolean)
        Me.TBB_Separador3.ImageIndex = CType(resources.GetObject("TBB_Separador3.ImageIndex"), Integer)
        Me.TBB_Separador3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador3.Text = resources.GetString("TBB_Separador3.Text")
        Me.TBB_Separador3.ToolTipText = resources.GetString("TBB_Separador3.ToolTipText")
        Me.TBB_Separador3.Visible = CType(resources.GetObject("TBB_Separador3.Visible"), Boolean)
        '
        'TBB_Anterior
        '
        Me.TBB_Anterior.Enabled = CType(resources.GetObject("TBB_Anterior.Enabled"), Boolean)
        Me.TBB_Anterior.ImageIndex = CType(resources.GetObject("TBB_Anterior.ImageIndex"), Integer)
        Me.TBB_Anterior.Text = resources.GetString("TBB_Anterior.Text")
        Me.TBB_Anterior.ToolTipText = resources.GetString("TBB_Anterior.ToolTipText")
        Me.TBB_Anterior.Visible = CType(resources.GetObject("TBB_Anterior.Visible"), Boolean)
        '
        'TBB_Proximo
        '
        Me.TBB_Proximo.Enabled = CType(resources.GetObject("TBB_Proximo.Enabled"), Boolean)
        Me.TBB_Proximo.ImageIndex = CType(resources.GetObject("TBB_Proximo.ImageIndex"), Integer)
        Me.TBB_Proximo.Text = resources.GetString("TBB_Proximo.Text")
        Me.TBB_Proximo.ToolTipText = resources.GetString("TBB_Proximo.ToolTipText")
        Me.TBB_Proximo.Visible = CType(resources.GetObject("TBB_Proximo.Visible"), Boolean)
        '
        'TBB_Referencia
        '
        Me.TBB_Referencia.Enabled = CType(resources.GetObject("TBB_Referencia.Enabled"), Boolean)
        Me.TBB_Referencia.ImageIndex = CType(resources.GetObject("TBB_Referencia.ImageIndex"), Integer)
        Me.TBB_Referencia.Text = resources.GetString("TBB_Referencia.Text")
        Me.TBB_Referencia.ToolTipText = resources.GetString("TBB_Referencia.ToolTipText")
        Me.TBB_Referencia.Visible = CType(resources.GetObject("TBB_Referencia.Visible"), Boolean)
        '
        'IL_ToolBar
        '
        Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_ToolBar.TransparentColor = System.Drawing.Color.White
        '
        'AnalisisPreview
        '
        Me.AnalisisPreview.AccessibleDescription = resources.GetString("AnalisisPreview.AccessibleDescription")
        Me.AnalisisPreview.AccessibleName = resources.GetString("AnalisisPreview.AccessibleName")
        Me.AnalisisPreview.Anchor = CType(resources.GetObject("AnalisisPreview.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AnalisisPreview.AutoScroll = CType(resources.GetObject("AnalisisPreview.AutoScroll"), Boolean)
        Me.AnalisisPreview.AutoScrollMargin = CType(resources.GetObject("AnalisisPreview.AutoScrollMargin"), System.Drawing.Size)
        Me.AnalisisPreview.AutoScrollMinSize = CType(resources.GetObject("AnalisisPreview.AutoScrollMinSize"), System.Drawing.Size)
        Me.AnalisisPreview.BackColor = System.Drawing.Color.WhiteSmoke
        Me.AnalisisPreview.BackgroundImage = CType(resources.GetObject("AnalisisPreview.BackgroundImage"), System.Drawing.Image)
        Me.AnalisisPreview.ColorAlarma = System.Drawing.Color.Peru
        Me.AnalisisPreview.ColorAnalisis = System.Drawing.Color.Blue
        Me.AnalisisPreview.ColorPeligro = System.Drawing.Color.Red
        Me.AnalisisPreview.Dock = CType(resources.GetObject("AnalisisPreview.Dock"), System.Windows.Forms.DockStyle)
        Me.AnalisisPreview.Enabled = CType(resources.GetObject("AnalisisPreview.Enabled"), Boolean)
        Me.AnalisisPreview.Font = CType(resources.GetObject("AnalisisPreview.Font"), System.Drawing.Font)
        Me.AnalisisPreview.Funcionalidad = MainTraq.Preview.AnalisisPreview.EnumFuncionalidad.Normal
        Me.AnalisisPreview.ImeMode = CType(resources.GetObject("AnalisisPreview.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AnalisisPreview.Location = CType(resources.GetObject("AnalisisPreview.Location"), System.Drawing.Point)
        Me.AnalisisPreview.Name = "AnalisisPreview"
        Me.AnalisisPreview.RightToLeft = CType(resources.GetObject("AnalisisPreview.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AnalisisPreview.Size = CType(resources.GetObject("AnalisisPreview.Size"), System.Drawing.Size)
        Me.AnalisisPreview.TabIndex = CType(resources.GetObject("AnalisisPreview.TabIndex"), Integer)
        Me.AnalisisPreview.Visible = CType(resources.GetObject("AnalisisPreview.Visible"), Boolean)
        '
        'P_Borde
        '
        Me.P_Borde.AccessibleDescription = resources.GetString("P_Borde.AccessibleDescription")
        Me.P_Borde.AccessibleName = resources.GetString("P_Borde.AccessibleName")
        Me.P_Borde.Anchor = CType(resources.GetObject("P_Borde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Borde.AutoScroll = CType(resources.GetObject("P_Borde.AutoScroll"), Boolean)
        Me.P_Borde.AutoScrollMargin = CType(resources.GetObject("P_Borde.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Borde.AutoScrollMinSize = CType(resources.GetObject("P_Borde.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Borde.BackgroundImage = CType(resources.GetObject("P_Borde.BackgroundImage"), System.Drawing.Image)
        Me.P_Borde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Borde.Controls.Add(Me.AnalisisPreview)
        Me.P_Borde.Dock = CType(resources.GetObject("P_Borde.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Borde.Enabled = CType(resources.GetObject("P_Borde.Enabled"), Boolean)
        Me.P_Borde.Font = CType(resources.GetObject("P_Borde.Font"), System.Drawing.Font)
        Me.P_Borde.ImeMode = CType(resources.GetObject("P_Borde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Borde.Location = CType(resources.GetObject("P_Borde.Location"), System.Drawing.Point)
        Me.P_Borde.Name = "P_Borde"
        Me.P_Borde.RightToLeft = CType(resources.GetObject("P_Borde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Borde.Size = CType(resources.GetObject("P_Borde.Size"), System.Drawing.Size)
        Me.P_Borde.TabIndex = CType(resources.GetObject("P_Borde.TabIndex"), Integer)
        Me.P_Borde.Text = resources.GetString("P_Borde.Text")
        Me.P_Borde.Visible = CType(resources.GetObject("P_Borde.Visible"), Boolean)
        '
        'B_Cancelar
        '
        Me.B_Cancelar.AccessibleDescription = resources.GetString("B_Cancelar.AccessibleDescription")
        Me.B_Cancelar.AccessibleName = resources.GetString("B_Cancelar.AccessibleName")
        Me.B_Cancelar.Anchor = CType(resources.GetObject("B_Cancelar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cancelar.BackgroundImage = CType(resources.GetObject("B_Cancelar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancelar.Dock = CType(resources.GetObject("B_Cancelar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cancelar.Enabled = CType(resources.GetObject("B_Cancelar.Enabled"), Boolean)
        Me.B_Cancelar.FlatStyle = CType(resources.GetObject("B_Cancelar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cancelar.Font = CType(resources.GetObject("B_Cancelar.Font"), System.Drawing.Font)
        Me.B_Cancelar.Image = CType(resources.GetObject("B_Cancelar.Image"), System.Drawing.Image)
        Me.B_Cancelar.ImageAlign = CType(resources.GetObject("B_Cancelar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cancelar.ImageIndex = CType(resources.GetObject("B_Cancelar.ImageIndex"), Integer)
        Me.B_Cancelar.ImeMode = CType(resources.GetObject("B_Cancelar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cancelar.Location = CType(resources.GetObject("B_Cancelar.Location"), System.Drawing.Point)
        Me.B_Cancelar.Name = "B_Cancelar"
        Me.B_Cancelar.RightToLeft = CType(resources.GetObject("B_Cancelar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cancelar.Size = CType(resources.GetObject("B_Cancelar.Size"), System.Drawing.Size)
        Me.B_Cancelar.TabIndex = CType(resources.GetObject("B_Cancelar.TabIndex"), Integer)
        Me.B_Cancelar.Text = resources.GetString("B_Cancelar.Text")
        Me.B_Cancelar.TextAlign = CType(resources.GetObject("B_Cancelar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Cancelar.Visible = CType(resources.GetObject("B_Cancelar.Visible"), Boolean)
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackgroundImage = CType(resources.GetObject("B_Aceptar.BackgroundImage"), System.Drawing.Image)
        Me.B_Aceptar.DialogResult = System.Windows.Forms.DialogResult.OK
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
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = resources.GetString("OpenFileDialog.Filter")
        Me.OpenFileDialog.Title = resources.GetString("OpenFileDialog.Title")
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = resources.GetString("SaveFileDialog.Filter")
        Me.SaveFileDialog.Title = resources.GetString("SaveFileDialog.Title")
        '
        'FormMascarasConfig
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_Borde)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormMascarasConfig"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Borde.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
