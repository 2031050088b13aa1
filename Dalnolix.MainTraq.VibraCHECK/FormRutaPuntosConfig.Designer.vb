Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRutaPuntosConfig
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormRutaPuntosConfig))
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.B_AllIzquierda = New System.Windows.Forms.Button
        Me.B_AllDerecha = New System.Windows.Forms.Button
        Me.GB_Puntos = New System.Windows.Forms.GroupBox
        Me.TV_PuntosDeCarpeta = New System.Windows.Forms.TreeView
        Me.IL_Nodos = New System.Windows.Forms.ImageList(Me.components)
        Me.L_Tit_Puntos = New System.Windows.Forms.Label
        Me.GB_Ruta = New System.Windows.Forms.GroupBox
        Me.TB_Secuencia = New System.Windows.Forms.ToolBar
        Me.TBB_Colpasar = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Subir10 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Subir = New System.Windows.Forms.ToolBarButton
        Me.TBB_Bajar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Bajar10 = New System.Windows.Forms.ToolBarButton
        Me.IL_Secuencia = New System.Windows.Forms.ImageList(Me.components)
        Me.TV_PuntosDeRuta = New System.Windows.Forms.TreeView
        Me.L_Tit_Ruta = New System.Windows.Forms.Label
        Me.B_Derecha = New System.Windows.Forms.Button
        Me.B_Izquierda = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Fondo.SuspendLayout()
        Me.GB_Puntos.SuspendLayout()
        Me.GB_Ruta.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_Fondo
        '
        Me.P_Fondo.AccessibleDescription = resources.GetString("P_Fondo.AccessibleDescription")
        Me.P_Fondo.AccessibleName = resources.GetString("P_Fondo.AccessibleName")
        Me.P_Fondo.Anchor = CType(resources.GetObject("P_Fondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Fondo.AutoScroll = CType(resources.GetObject("P_Fondo.AutoScroll"), Boolean)
        Me.P_Fondo.AutoScrollMargin = CType(resources.GetObject("P_Fondo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Fondo.AutoScrollMinSize = CType(resources.GetObject("P_Fondo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Fondo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Fondo.BackgroundImage = CType(resources.GetObject("P_Fondo.BackgroundImage"), System.Drawing.Image)
        Me.P_Fondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fondo.Controls.Add(Me.B_AllIzquierda)
        Me.P_Fondo.Controls.Add(Me.B_AllDerecha)
        Me.P_Fondo.Controls.Add(Me.GB_Puntos)
        Me.P_Fondo.Controls.Add(Me.GB_Ruta)
        Me.P_Fondo.Controls.Add(Me.B_Derecha)
        Me.P_Fondo.Controls.Add(Me.B_Izquierda)
        Me.P_Fondo.Dock = CType(resources.GetObject("P_Fondo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Fondo.Enabled = CType(resources.GetObject("P_Fondo.Enabled"), Boolean)
        Me.P_Fondo.Font = CType(resources.GetObject("P_Fondo.Font"), System.Drawing.Font)
        Me.P_Fondo.ImeMode = CType(resources.GetObject("P_Fondo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Fondo.Location = CType(resources.GetObject("P_Fondo.Location"), System.Drawing.Point)
        Me.P_Fondo.Name = "P_Fondo"
        Me.P_Fondo.RightToLeft = CType(resources.GetObject("P_Fondo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Fondo.Size = CType(resources.GetObject("P_Fondo.Size"), System.Drawing.Size)
        Me.P_Fondo.TabIndex = CType(resources.GetObject("P_Fondo.TabIndex"), Integer)
        Me.P_Fondo.Text = resources.GetString("P_Fondo.Text")
        Me.P_Fondo.Visible = CType(resources.GetObject("P_Fondo.Visible"), Boolean)
        '
        'B_AllIzquierda
        '
        Me.B_AllIzquierda.AccessibleDescription = resources.GetString("B_AllIzquierda.AccessibleDescription")
        Me.B_AllIzquierda.AccessibleName = resources.GetString("B_AllIzquierda.AccessibleName")
        Me.B_AllIzquierda.Anchor = CType(resources.GetObject("B_AllIzquierda.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_AllIzquierda.BackgroundImage = CType(resources.GetObject("B_AllIzquierda.BackgroundImage"), System.Drawing.Image)
        Me.B_AllIzquierda.Dock = CType(resources.GetObject("B_AllIzquierda.Dock"), System.Windows.Forms.DockStyle)
        Me.B_AllIzquierda.Enabled = CType(resources.GetObject("B_AllIzquierda.Enabled"), Boolean)
        Me.B_AllIzquierda.FlatStyle = CType(resources.GetObject("B_AllIzquierda.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_AllIzquierda.Font = CType(resources.GetObject("B_AllIzquierda.Font"), System.Drawing.Font)
        Me.B_AllIzquierda.Image = CType(resources.GetObject("B_AllIzquierda.Image"), System.Drawing.Image)
        Me.B_AllIzquierda.ImageAlign = CType(resources.GetObject("B_AllIzquierda.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_AllIzquierda.ImageIndex = CType(resources.GetObject("B_AllIzquierda.ImageIndex"), Integer)
        Me.B_AllIzquierda.ImeMode = CType(resources.GetObject("B_AllIzquierda.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_AllIzquierda.Location = CType(resources.GetObject("B_AllIzquierda.Location"), System.Drawing.Point)
        Me.B_AllIzquierda.Name = "B_AllIzquierda"
        Me.B_AllIzquierda.RightToLeft = CType(resources.GetObject("B_AllIzquierda.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_AllIzquierda.Size = CType(resources.GetObject("B_AllIzquierda.Size"), System.Drawing.Size)
        Me.B_AllIzquierda.TabIndex = CType(resources.GetObject("B_AllIzquierda.TabIndex"), Integer)
        Me.B_AllIzquierda.Text = resources.GetString("B_AllIzquierda.Text")
        Me.B_AllIzquierda.TextAlign = CType(resources.GetObject("B_AllIzquierda.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_AllIzquierda.Visible = CType(resources.GetObject("B_AllIzquierda.Visible"), Boolean)
        '
        'B_AllDerecha
        '
        Me.B_AllDerecha.AccessibleDescription = resources.GetString("B_AllDerecha.AccessibleDescription")
        Me.B_AllDerecha.AccessibleName = resources.GetString("B_AllDerecha.AccessibleName")
        Me.B_AllDerecha.Anchor = CType(resources.GetObject("B_AllDerecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_AllDerecha.BackgroundImage = CType(resources.GetObject("B_AllDerecha.BackgroundImage"), System.Drawing.Image)
        Me.B_AllDerecha.Dock = CType(resources.GetObject("B_AllDerecha.Dock"), System.Windows.Forms.DockStyle)
        Me.B_AllDerecha.Enabled = CType(resources.GetObject("B_AllDerecha.Enabled"), Boolean)
        Me.B_AllDerecha.FlatStyle = CType(resources.GetObject("B_AllDerecha.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_AllDerecha.Font = CType(resources.GetObject("B_AllDerecha.Font"), System.Drawing.Font)
        Me.B_AllDerecha.Image = CType(resources.GetObject("B_AllDerecha.Image"), System.Drawing.Image)
        Me.B_AllDerecha.ImageAlign = CType(resources.GetObject("B_AllDerecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_AllDerecha.ImageIndex = CType(resources.GetObject("B_AllDerecha.ImageIndex"), Integer)
        Me.B_AllDerecha.ImeMode = CType(resources.GetObject("B_AllDerecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_AllDerecha.Location = CType(resources.GetObject("B_AllDerecha.Location"), System.Drawing.Point)
        Me.B_AllDerecha.Name = "B_AllDerecha"
        Me.B_AllDerecha.RightToLeft = CType(resources.GetObject("B_AllDerecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_AllDerecha.Size = CType(resources.GetObject("B_AllDerecha.Size"), System.Drawing.Size)
        Me.B_AllDerecha.TabIndex = CType(resources.GetObject("B_AllDerecha.TabIndex"), Integer)
        Me.B_AllDerecha.Text = resources.GetString("B_AllDerecha.Text")
        Me.B_AllDerecha.TextAlign = CType(resources.GetObject("B_AllDerecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_AllDerecha.Visible = CType(resources.GetObject("B_AllDerecha.Visible"), Boolean)
        '
        'GB_Puntos
        '
        Me.GB_Puntos.AccessibleDescription = resources.GetString("GB_Puntos.AccessibleDescription")
        Me.GB_Puntos.AccessibleName = resources.GetString("GB_Puntos.AccessibleName")
        Me.GB_Puntos.Anchor = CType(resources.GetObject("GB_Puntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Puntos.BackgroundImage = CType(resources.GetObject("GB_Puntos.BackgroundImage"), System.Drawing.Image)
        Me.GB_Puntos.Controls.Add(Me.TV_PuntosDeCarpeta)
        Me.GB_Puntos.Controls.Add(Me.L_Tit_Puntos)
        Me.GB_Puntos.Dock = CType(resources.GetObject("GB_Puntos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Puntos.Enabled = CType(resources.GetObject("GB_Puntos.Enabled"), Boolean)
        Me.GB_Puntos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Puntos.Font = CType(resources.GetObject("GB_Puntos.Font"), System.Drawing.Font)
        Me.GB_Puntos.ImeMode = CType(resources.GetObject("GB_Puntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Puntos.Location = CType(resources.GetObject("GB_Puntos.Location"), System.Drawing.Point)
        Me.GB_Puntos.Name = "GB_Puntos"
        Me.GB_Puntos.RightToLeft = CType(resources.GetObject("GB_Puntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Puntos.Size = CType(resources.GetObject("GB_Puntos.Size"), System.Drawing.Size)
        Me.GB_Puntos.TabIndex = CType(resources.GetObject("GB_Puntos.TabIndex"), Integer)
        Me.GB_Puntos.TabStop = False
        Me.GB_Puntos.Text = resources.GetString("GB_Puntos.Text")
        Me.GB_Puntos.Visible = CType(resources.GetObject("GB_Puntos.Visible"), Boolean)
        '
        'TV_PuntosDeCarpeta
        '
        Me.TV_PuntosDeCarpeta.AccessibleDescription = resources.GetString("TV_PuntosDeCarpeta.AccessibleDescription")
        Me.TV_PuntosDeCarpeta.AccessibleName = resources.GetString("TV_PuntosDeCarpeta.AccessibleName")
        Me.TV_PuntosDeCarpeta.AllowDrop = True
        Me.TV_PuntosDeCarpeta.Anchor = CType(resources.GetObject("TV_PuntosDeCarpeta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TV_PuntosDeCarpeta.BackgroundImage = CType(resources.GetObject("TV_PuntosDeCarpeta.BackgroundImage"), System.Drawing.Image)
        Me.TV_PuntosDeCarpeta.Dock = CType(resources.GetObject("TV_PuntosDeCarpeta.Dock"), System.Windows.Forms.DockStyle)
        Me.TV_PuntosDeCarpeta.Enabled = CType(resources.GetObject("TV_PuntosDeCarpeta.Enabled"), Boolean)
        Me.TV_PuntosDeCarpeta.Font = CType(resources.GetObject("TV_PuntosDeCarpeta.Font"), System.Drawing.Font)
        Me.TV_PuntosDeCarpeta.ImageIndex = CType(resources.GetObject("TV_PuntosDeCarpeta.ImageIndex"), Integer)
        Me.TV_PuntosDeCarpeta.ImageList = Me.IL_Nodos
        Me.TV_PuntosDeCarpeta.ImeMode = CType(resources.GetObject("TV_PuntosDeCarpeta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TV_PuntosDeCarpeta.Indent = CType(resources.GetObject("TV_PuntosDeCarpeta.Indent"), Integer)
        Me.TV_PuntosDeCarpeta.ItemHeight = CType(resources.GetObject("TV_PuntosDeCarpeta.ItemHeight"), Integer)
        Me.TV_PuntosDeCarpeta.Location = CType(resources.GetObject("TV_PuntosDeCarpeta.Location"), System.Drawing.Point)
        Me.TV_PuntosDeCarpeta.Name = "TV_PuntosDeCarpeta"
        Me.TV_PuntosDeCarpeta.RightToLeft = CType(resources.GetObject("TV_PuntosDeCarpeta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TV_PuntosDeCarpeta.SelectedImageIndex = CType(resources.GetObject("TV_PuntosDeCarpeta.SelectedImageIndex"), Integer)
        Me.TV_PuntosDeCarpeta.Size = CType(resources.GetObject("TV_PuntosDeCarpeta.Size"), System.Drawing.Size)
        Me.TV_PuntosDeCarpeta.TabIndex = CType(resources.GetObject("TV_PuntosDeCarpeta.TabIndex"), Integer)
        Me.TV_PuntosDeCarpeta.Text = resources.GetString("TV_PuntosDeCarpeta.Text")
        Me.TV_PuntosDeCarpeta.Visible = CType(resources.GetObject("TV_PuntosDeCarpeta.Visible"), Boolean)
        '
        'IL_Nodos
        '
        Me.IL_Nodos.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Nodos.ImageSize = CType(resources.GetObject("IL_Nodos.ImageSize"), System.Drawing.Size)
        Me.IL_Nodos.ImageStream = CType(resources.GetObject("IL_Nodos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Nodos.TransparentColor = System.Drawing.Color.White
        '
        'L_Tit_Puntos
        '
        Me.L_Tit_Puntos.AccessibleDescription = resources.GetString("L_Tit_Puntos.AccessibleDescription")
        Me.L_Tit_Puntos.AccessibleName = resources.GetString("L_Tit_Puntos.AccessibleName")
        Me.L_Tit_Puntos.Anchor = CType(resources.GetObject("L_Tit_Puntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Tit_Puntos.AutoSize = CType(resources.GetObject("L_Tit_Puntos.AutoSize"), Boolean)
        Me.L_Tit_Puntos.Dock = CType(resources.GetObject("L_Tit_Puntos.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Tit_Puntos.Enabled = CType(resources.GetObject("L_Tit_Puntos.Enabled"), Boolean)
        Me.L_Tit_Puntos.Font = CType(resources.GetObject("L_Tit_Puntos.Font"), System.Drawing.Font)
        Me.L_Tit_Puntos.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Tit_Puntos.Image = CType(resources.GetObject("L_Tit_Puntos.Image"), System.Drawing.Image)
        Me.L_Tit_Puntos.ImageAlign = CType(resources.GetObject("L_Tit_Puntos.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Tit_Puntos.ImageIndex = CType(resources.GetObject("L_Tit_Puntos.ImageIndex"), Integer)
        Me.L_Tit_Puntos.ImeMode = CType(resources.GetObject("L_Tit_Puntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Tit_Puntos.Location = CType(resources.GetObject("L_Tit_Puntos.Location"), System.Drawing.Point)
        Me.L_Tit_Puntos.Name = "L_Tit_Puntos"
        Me.L_Tit_Puntos.RightToLeft = CType(resources.GetObject("L_Tit_Puntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Tit_Puntos.Size = CType(resources.GetObject("L_Tit_Puntos.Size"), System.Drawing.Size)
        Me.L_Tit_Puntos.TabIndex = CType(resources.GetObject("L_Tit_Puntos.TabIndex"), Integer)
        Me.L_Tit_Puntos.Text = resources.GetString("L_Tit_Puntos.Text")
        Me.L_Tit_Puntos.TextAlign = CType(resources.GetObject("L_Tit_Puntos.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Tit_Puntos.Visible = CType(resources.GetObject("L_Tit_Puntos.Visible"), Boolean)
        '
        'GB_Ruta
        '
        Me.GB_Ruta.AccessibleDescription = resources.GetString("GB_Ruta.AccessibleDescription")
        Me.GB_Ruta.AccessibleName = resources.GetString("GB_Ruta.AccessibleName")
        Me.GB_Ruta.Anchor = CType(resources.GetObject("GB_Ruta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Ruta.BackgroundImage = CType(resources.GetObject("GB_Ruta.BackgroundImage"), System.Drawing.Image)
        Me.GB_Ruta.Controls.Add(Me.TB_Secuencia)
        Me.GB_Ruta.Controls.Add(Me.TV_PuntosDeRuta)
        Me.GB_Ruta.Controls.Add(Me.L_Tit_Ruta)
        Me.GB_Ruta.Dock = CType(resources.GetObject("GB_Ruta.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Ruta.Enabled = CType(resources.GetObject("GB_Ruta.Enabled"), Boolean)
        Me.GB_Ruta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Ruta.Font = CType(resources.GetObject("GB_Ruta.Font"), System.Drawing.Font)
        Me.GB_Ruta.ImeMode = CType(resources.GetObject("GB_Ruta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Ruta.Location = CType(resources.GetObject("GB_Ruta.Location"), System.Drawing.Point)
        Me.GB_Ruta.Name = "GB_Ruta"
        Me.GB_Ruta.RightToLeft = CType(resources.GetObject("GB_Ruta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Ruta.Size = CType(resources.GetObject("GB_Ruta.Size"), System.Drawing.Size)
        Me.GB_Ruta.TabIndex = CType(resources.GetObject("GB_Ruta.TabIndex"), Integer)
        Me.GB_Ruta.TabStop = False
        Me.GB_Ruta.Text = resources.GetString("GB_Ruta.Text")
        Me.GB_Ruta.Visible = CType(resources.GetObject("GB_Ruta.Visible"), Boolean)
        '
        'TB_Secuencia
        '
        Me.TB_Secuencia.AccessibleDescription = resources.GetString("TB_Secuencia.AccessibleDescription")
        Me.TB_Secuencia.AccessibleName = resources.GetString("TB_Secuencia.AccessibleName")
        Me.TB_Secuencia.AllowDrop = True
        Me.TB_Secuencia.Anchor = CType(resources.GetObject("TB_Secuencia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Secuencia.Appearance = CType(resources.GetObject("TB_Secuencia.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Secuencia.AutoSize = CType(resources.GetObject("TB_Secuencia.AutoSize"), Boolean)
        Me.TB_Secuencia.BackgroundImage = CType(resources.GetObject("TB_Secuencia.BackgroundImage"), System.Drawing.Image)
        Me.TB_Secuencia.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Colpasar, Me.ToolBarButton1, Me.TBB_Subir10, Me.TBB_Subir, Me.TBB_Bajar, Me.TBB_Bajar10})
        Me.TB_Secuencia.ButtonSize = CType(resources.GetObject("TB_Secuencia.ButtonSize"), System.Drawing.Size)
        Me.TB_Secuencia.Divider = False
        Me.TB_Secuencia.Dock = CType(resources.GetObject("TB_Secuencia.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Secuencia.DropDownArrows = CType(resources.GetObject("TB_Secuencia.DropDownArrows"), Boolean)
        Me.TB_Secuencia.Enabled = CType(resources.GetObject("TB_Secuencia.Enabled"), Boolean)
        Me.TB_Secuencia.Font = CType(resources.GetObject("TB_Secuencia.Font"), System.Drawing.Font)
        Me.TB_Secuencia.ImageList = Me.IL_Secuencia
        Me.TB_Secuencia.ImeMode = CType(resources.GetObject("TB_Secuencia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Secuencia.Location = CType(resources.GetObject("TB_Secuencia.Location"), System.Drawing.Point)
        Me.TB_Secuencia.Name = "TB_Secuencia"
        Me.TB_Secuencia.RightToLeft = CType(resources.GetObject("TB_Secuencia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Secuencia.ShowToolTips = CType(resources.GetObject("TB_Secuencia.ShowToolTips"), Boolean)
        Me.TB_Secuencia.Size = CType(resources.GetObject("TB_Secuencia.Size"), System.Drawing.Size)
        Me.TB_Secuencia.TabIndex = CType(resources.GetObject("TB_Secuencia.TabIndex"), Integer)
        Me.TB_Secuencia.TextAlign = CType(resources.GetObject("TB_Secuencia.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.TB_Secuencia.Visible = CType(resources.GetObject("TB_Secuencia.Visible"), Boolean)
        Me.TB_Secuencia.Wrappable = CType(resources.GetObject("TB_Secuencia.Wrappable"), Boolean)
        '
        'TBB_Colpasar
        '
        Me.TBB_Colpasar.Enabled = CType(resources.GetObject("TBB_Colpasar.Enabled"), Boolean)
        Me.TBB_Colpasar.ImageIndex = CType(resources.GetObject("TBB_Colpasar.ImageIndex"), Integer)
        Me.TBB_Colpasar.Text = resources.GetString("TBB_Colpasar.Text")
        Me.TBB_Colpasar.ToolTipText = resources.GetString("TBB_Colpasar.ToolTipText")
        Me.TBB_Colpasar.Visible = CType(resources.GetObject("TBB_Colpasar.Visible"), Boolean)
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Enabled = CType(resources.GetObject("ToolBarButton1.Enabled"), Boolean)
        Me.ToolBarButton1.ImageIndex = CType(resources.GetObject("ToolBarButton1.ImageIndex"), Integer)
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton1.Text = resources.GetString("ToolBarButton1.Text")
        Me.ToolBarButton1.ToolTipText = resources.GetString("ToolBarButton1.ToolTipText")
        Me.ToolBarButton1.Visible = CType(resources.GetObject("ToolBarButton1.Visible"), Boolean)
        '
        'TBB_Subir10
        '
        Me.TBB_Subir10.Enabled = CType(resources.GetObject("TBB_Subir10.Enabled"), Boolean)
        Me.TBB_Subir10.ImageIndex = CType(resources.GetObject("TBB_Subir10.ImageIndex"), Integer)
        Me.TBB_Subir10.Text = resources.GetString("TBB_Subir10.Text")
        Me.TBB_Subir10.ToolTipText = resources.GetString("TBB_Subir10.ToolTipText")
        Me.TBB_Subir10.Visible = CType(resources.GetObject("TBB_Subir10.Visible"), Boolean)
        '
        'TBB_Subir
        '
        Me.TBB_Subir.Enabled = CType(resources.GetObject("TBB_Subir.Enabled"), Boolean)
        Me.TBB_Subir.ImageIndex = CType(resources.GetObject("TBB_Subir.ImageIndex"), Integer)
        Me.TBB_Subir.Text = resources.GetString("TBB_Subir.Text")
        Me.TBB_Subir.ToolTipText = resources.GetString("TBB_Subir.ToolTipText")
        Me.TBB_Subir.Visible = CType(resources.GetObject("TBB_Subir.Visible"), Boolean)
        '
        'TBB_Bajar
        '
        Me.TBB_Bajar.Enabled = CType(resources.GetObject("TBB_Bajar.Enabled"), Boolean)
        Me.TBB_Bajar.ImageIndex = CType(resources.GetObject("TBB_Bajar.ImageIndex"), Integer)
        Me.TBB_Bajar.Text = resources.GetString("TBB_Bajar.Text")
        Me.TBB_Bajar.ToolTipText = resources.GetString("TBB_Bajar.ToolTipText")
        Me.TBB_Bajar.Visible = CType(resources.GetObject("TBB_Bajar.Visible"), Boolean)
        '
        'TBB_Bajar10
        '
        Me.TBB_Bajar10.Enabled = CType(resources.GetObject("TBB_Bajar10.Enabled"), Boolean)
        Me.TBB_Bajar10.ImageIndex = CType(resources.GetObject("TBB_Bajar10.ImageIndex"), Integer)
        Me.TBB_Bajar10.Text = resources.GetString("TBB_Bajar10.Text")
        Me.TBB_Bajar10.ToolTipText = resources.GetString("TBB_Bajar10.ToolTipText")
        Me.TBB_Bajar10.Visible = CType(resources.GetObject("TBB_Bajar10.Visible"), Boolean)
        '
        'IL_Secuencia
        '
        Me.IL_Secuencia.ImageSize = CType(resources.GetObject("IL_Secuencia.ImageSize"), System.Drawing.Size)
        Me.IL_Secuencia.ImageStream = CType(resources.GetObject("IL_Secuencia.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Secuencia.TransparentColor = System.Drawing.Color.White
        '
        'TV_PuntosDeRuta
        '
        Me.TV_PuntosDeRuta.AccessibleDescription = resources.GetString("TV_PuntosDeRuta.AccessibleDescription")
        Me.TV_PuntosDeRuta.AccessibleName = resources.GetString("TV_PuntosDeRuta.AccessibleName")
        Me.TV_PuntosDeRuta.AllowDrop = True
        Me.TV_PuntosDeRuta.Anchor = CType(resources.GetObject("TV_PuntosDeRuta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TV_PuntosDeRuta.BackgroundImage = CType(resources.GetObject("TV_PuntosDeRuta.BackgroundImage"), System.Drawing.Image)
        Me.TV_PuntosDeRuta.Dock = CType(resources.GetObject("TV_PuntosDeRuta.Dock"), System.Windows.Forms.DockStyle)
        Me.TV_PuntosDeRuta.Enabled = CType(resources.GetObject("TV_PuntosDeRuta.Enabled"), Boolean)
        Me.TV_PuntosDeRuta.Font = CType(resources.GetObject("TV_PuntosDeRuta.Font"), System.Drawing.Font)
        Me.TV_PuntosDeRuta.ImageIndex = CType(resources.GetObject("TV_PuntosDeRuta.ImageIndex"), Integer)
        Me.TV_PuntosDeRuta.ImageList = Me.IL_Nodos
        Me.TV_PuntosDeRuta.ImeMode = CType(resources.GetObject("TV_PuntosDeRuta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TV_PuntosDeRuta.Indent = CType(resources.GetObject("TV_PuntosDeRuta.Indent"), Integer)
        Me.TV_PuntosDeRuta.ItemHeight = CType(resources.GetObject("TV_PuntosDeRuta.ItemHeight"), Integer)
        Me.TV_PuntosDeRuta.Location = CType(resources.GetObject("TV_PuntosDeRuta.Location"), System.Drawing.Point)
        Me.TV_PuntosDeRuta.Name = "TV_PuntosDeRuta"
        Me.TV_PuntosDeRuta.RightToLeft = CType(resources.GetObject("TV_PuntosDeRuta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TV_PuntosDeRuta.SelectedImageIndex = CType(resources.GetObject("TV_PuntosDeRuta.SelectedImageIndex"), Integer)
        Me.TV_PuntosDeRuta.Size = CType(resources.GetObject("TV_PuntosDeRuta.Size"), System.Drawing.Size)
        Me.TV_PuntosDeRuta.TabIndex = CType(resources.GetObject("TV_PuntosDeRuta.TabIndex"), Integer)
        Me.TV_PuntosDeRuta.Text = resources.GetString("TV_PuntosDeRuta.Text")
        Me.TV_PuntosDeRuta.Visible = CType(resources.GetObject("TV_PuntosDeRuta.Visible"), Boolean)
        '
        'L_Tit_Ruta
        '
        Me.L_Tit_Ruta.AccessibleDescription = resources.GetString("L_Tit_Ruta.AccessibleDescription")
        Me.L_Tit_Ruta.AccessibleName = resources.GetString("L_Tit_Ruta.AccessibleName")
        Me.L_Tit_Ruta.Anchor = CType(resources.GetObject("L_Tit_Ruta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Tit_Ruta.AutoSize = CType(resources.GetObject("L_Tit_Ruta.AutoSize"), Boolean)
        Me.L_Tit_Ruta.Dock = CType(resources.GetObject("L_Tit_Ruta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Tit_Ruta.Enabled = CType(resources.GetObject("L_Tit_Ruta.Enabled"), Boolean)
        Me.L_Tit_Ruta.Font = CType(resources.GetObject("L_Tit_Ruta.Font"), System.Drawing.Font)
        Me.L_Tit_Ruta.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Tit_Ruta.Image = CType(resources.GetObject("L_Tit_Ruta.Image"), System.Drawing.Image)
        Me.L_Tit_Ruta.ImageAlign = CType(resources.GetObject("L_Tit_Ruta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Tit_Ruta.ImageIndex = CType(resources.GetObject("L_Tit_Ruta.ImageIndex"), Integer)
        Me.L_Tit_Ruta.ImeMode = CType(resources.GetObject("L_Tit_Ruta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Tit_Ruta.Location = CType(resources.GetObject("L_Tit_Ruta.Location"), System.Drawing.Point)
        Me.L_Tit_Ruta.Name = "L_Tit_Ruta"
        Me.L_Tit_Ruta.RightToLeft = CType(resources.GetObject("L_Tit_Ruta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Tit_Ruta.Size = CType(resources.GetObject("L_Tit_Ruta.Size"), System.Drawing.Size)
        Me.L_Tit_Ruta.TabIndex = CType(resources.GetObject("L_Tit_Ruta.TabIndex"), Integer)
        Me.L_Tit_Ruta.Text = resources.GetString("L_Tit_Ruta.Text")
        Me.L_Tit_Ruta.TextAlign = CType(resources.GetObject("L_Tit_Ruta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Tit_Ruta.Visible = CType(resources.GetObject("L_Tit_Ruta.Visible"), Boolean)
        '
        'B_Derecha
        '
        Me.B_Derecha.AccessibleDescription = resources.GetString("B_Derecha.AccessibleDescription")
        Me.B_Derecha.AccessibleName = resources.GetString("B_Derecha.AccessibleName")
        Me.B_Derecha.Anchor = CType(resources.GetObject("B_Derecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Derecha.BackgroundImage = CType(resources.GetObject("B_Derecha.BackgroundImage"), System.Drawing.Image)
        Me.B_Derecha.Dock = CType(resources.GetObject("B_Derecha.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Derecha.Enabled = CType(resources.GetObject("B_Derecha.Enabled"), Boolean)
        Me.B_Derecha.FlatStyle = CType(resources.GetObject("B_Derecha.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Derecha.Font = CType(resources.GetObject("B_Derecha.Font"), System.Drawing.Font)
        Me.B_Derecha.Image = CType(resources.GetObject("B_Derecha.Image"), System.Drawing.Image)
        Me.B_Derecha.ImageAlign = CType(resources.GetObject("B_Derecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Derecha.ImageIndex = CType(resources.GetObject("B_Derecha.ImageIndex"), Integer)
        Me.B_Derecha.ImeMode = CType(resources.GetObject("B_Derecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Derecha.Location = CType(resources.GetObject("B_Derecha.Location"), System.Drawing.Point)
        Me.B_Derecha.Name = "B_Derecha"
        Me.B_Derecha.RightToLeft = CType(resources.GetObject("B_Derecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Derecha.Size = CType(resources.GetObject("B_Derecha.Size"), System.Drawing.Size)
        Me.B_Derecha.TabIndex = CType(resources.GetObject("B_Derecha.TabIndex"), Integer)
        Me.B_Derecha.Text = resources.GetString("B_Derecha.Text")
        Me.B_Derecha.TextAlign = CType(resources.GetObject("B_Derecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Derecha.Visible = CType(resources.GetObject("B_Derecha.Visible"), Boolean)
        '
        'B_Izquierda
        '
        Me.B_Izquierda.AccessibleDescription = resources.GetString("B_Izquierda.AccessibleDescription")
        Me.B_Izquierda.AccessibleName = resources.GetString("B_Izquierda.AccessibleName")
        Me.B_Izquierda.Anchor = CType(resources.GetObject("B_Izquierda.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Izquierda.BackgroundImage = CType(resources.GetObject("B_Izquierda.BackgroundImage"), System.Drawing.Image)
        Me.B_Izquierda.Dock = CType(resources.GetObject("B_Izquierda.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Izquierda.Enabled = CType(resources.GetObject("B_Izquierda.Enabled"), Boolean)
        Me.B_Izquierda.FlatStyle = CType(resources.GetObject("B_Izquierda.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Izquierda.Font = CType(resources.GetObject("B_Izquierda.Font"), System.Drawing.Font)
        Me.B_Izquierda.Image = CType(resources.GetObject("B_Izquierda.Image"), System.Drawing.Image)
        Me.B_Izquierda.ImageAlign = CType(resources.GetObject("B_Izquierda.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Izquierda.ImageIndex = CType(resources.GetObject("B_Izquierda.ImageIndex"), Integer)
        Me.B_Izquierda.ImeMode = CType(resources.GetObject("B_Izquierda.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Izquierda.Location = CType(resources.GetObject("B_Izquierda.Location"), System.Drawing.Point)
        Me.B_Izquierda.Name = "B_Izquierda"
        Me.B_Izquierda.RightToLeft = CType(resources.GetObject("B_Izquierda.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Izquierda.Size = CType(resources.GetObject("B_Izquierda.Size"), System.Drawing.Size)
        Me.B_Izquierda.TabIndex = CType(resources.GetObject("B_Izquierda.TabIndex"), Integer)
        Me.B_Izquierda.Text = resources.GetString("B_Izquierda.Text")
        Me.B_Izquierda.TextAlign = CType(resources.GetObject("B_Izquierda.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Izquierda.Visible = CType(resources.GetObject("B_Izquierda.Visible"), Boolean)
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
        'FormRutaPuntosConfig
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.P_Fondo)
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
        Me.Name = "FormRutaPuntosConfig"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Fondo.ResumeLayout(False)
        Me.GB_Puntos.ResumeLayout(False)
        Me.GB_Ruta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents B_Derecha As System.Windows.Forms.Button
    Private WithEvents B_Izquierda As System.Windows.Forms.Button
    Private WithEvents IL_Secuencia As System.Windows.Forms.ImageList
    Private WithEvents TBB_Subir As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Bajar As System.Windows.Forms.ToolBarButton
    Private WithEvents TB_Secuencia As System.Windows.Forms.ToolBar
    Private WithEvents GB_Ruta As System.Windows.Forms.GroupBox
    Private WithEvents GB_Puntos As System.Windows.Forms.GroupBox
    Private WithEvents TV_PuntosDeRuta As System.Windows.Forms.TreeView
    Private WithEvents TV_PuntosDeCarpeta As System.Windows.Forms.TreeView
    Private WithEvents L_Tit_Puntos As System.Windows.Forms.Label
    Private WithEvents L_Tit_Ruta As System.Windows.Forms.Label
    Private WithEvents IL_Nodos As System.Windows.Forms.ImageList
    Private WithEvents TBB_Subir10 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Bajar10 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Colpasar As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Private WithEvents B_AllDerecha As System.Windows.Forms.Button
    Private WithEvents B_AllIzquierda As System.Windows.Forms.Button
End Class
