Partial Class FormUsuariosConfig
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms.
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents CH_Nombre As System.Windows.Forms.ColumnHeader
    Private WithEvents MI_Nuevo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList
    Private WithEvents CM_Vistas As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Detalle As System.Windows.Forms.MenuItem
    Private WithEvents MI_Lista As System.Windows.Forms.MenuItem
    Private WithEvents MI_Icono As System.Windows.Forms.MenuItem
    Private WithEvents MI_Mosaico As System.Windows.Forms.MenuItem
    Private WithEvents LV_Usuarios As System.Windows.Forms.ListView
    Private WithEvents CM_Usuarios As System.Windows.Forms.ContextMenu
    Private WithEvents TBB_Vistas As System.Windows.Forms.ToolBarButton
    Private WithEvents ToolBar As System.Windows.Forms.ToolBar
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents TBB_NuevoUsuario As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador1 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Copiar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Pegar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Eliminar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TBB_Propiedades As System.Windows.Forms.ToolBarButton
    Private WithEvents CH_NombreCompleto As System.Windows.Forms.ColumnHeader
    Private WithEvents IL_Mosaico As System.Windows.Forms.ImageList
    Private WithEvents IL_Iconos As System.Windows.Forms.ImageList
    Private WithEvents IL_Lista As System.Windows.Forms.ImageList
    Private WithEvents MI_Separador1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pegar As System.Windows.Forms.MenuItem
    Friend WithEvents MI_Separador2 As System.Windows.Forms.MenuItem
    Private WithEvents CH_Contraseña As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Tipo As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormUsuariosConfig))
        Me.LV_Usuarios = New System.Windows.Forms.ListView()
        Me.CH_Nombre = New System.Windows.Forms.ColumnHeader()
        Me.CH_NombreCompleto = New System.Windows.Forms.ColumnHeader()
        Me.CH_Contraseña = New System.Windows.Forms.ColumnHeader()
        Me.CH_Tipo = New System.Windows.Forms.ColumnHeader()
        Me.IL_Mosaico = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_Iconos = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_Lista = New System.Windows.Forms.ImageList(Me.components)
        Me.CM_Usuarios = New System.Windows.Forms.ContextMenu()
        Me.MI_Nuevo = New System.Windows.Forms.MenuItem()
        Me.MI_Separador1 = New System.Windows.Forms.MenuItem()
        Me.MI_Copiar = New System.Windows.Forms.MenuItem()
        Me.MI_Pegar = New System.Windows.Forms.MenuItem()
        Me.MI_Eliminar = New System.Windows.Forms.MenuItem()
        Me.MI_Separador2 = New System.Windows.Forms.MenuItem()
        Me.MI_Propiedades = New System.Windows.Forms.MenuItem()
        Me.B_Cerrar = New System.Windows.Forms.Button()
        Me.CM_Vistas = New System.Windows.Forms.ContextMenu()
        Me.MI_Mosaico = New System.Windows.Forms.MenuItem()
        Me.MI_Detalle = New System.Windows.Forms.MenuItem()
        Me.MI_Lista = New System.Windows.Forms.MenuItem()
        Me.MI_Icono = New System.Windows.Forms.MenuItem()
        Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.TBB_Vistas = New System.Windows.Forms.ToolBarButton()
        Me.ToolBar = New System.Windows.Forms.ToolBar()
        Me.TBB_NuevoUsuario = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Propiedades = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Separador1 = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Eliminar = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Copiar = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Pegar = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Separador2 = New System.Windows.Forms.ToolBarButton()
        Me.SuspendLayout()
        '
        'LV_Usuarios
        '
        Me.LV_Usuarios.AccessibleDescription = resources.GetString("LV_Usuarios.AccessibleDescription")
        Me.LV_Usuarios.AccessibleName = resources.GetString("LV_Usuarios.AccessibleName")
        Me.LV_Usuarios.Alignment = CType(resources.GetObject("LV_Usuarios.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Usuarios.Anchor = CType(resources.GetObject("LV_Usuarios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Usuarios.BackgroundImage = CType(resources.GetObject("LV_Usuarios.BackgroundImage"), System.Drawing.Image)
        Me.LV_Usuarios.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Nombre, Me.CH_NombreCompleto, Me.CH_Contraseña, Me.CH_Tipo})
        Me.LV_Usuarios.Dock = CType(resources.GetObject("LV_Usuarios.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Usuarios.Enabled = CType(resources.GetObject("LV_Usuarios.Enabled"), Boolean)
        Me.LV_Usuarios.Font = CType(resources.GetObject("LV_Usuarios.Font"), System.Drawing.Font)
        Me.LV_Usuarios.FullRowSelect = True
        Me.LV_Usuarios.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Usuarios.ImeMode = CType(resources.GetObject("LV_Usuarios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Usuarios.LabelWrap = CType(resources.GetObject("LV_Usuarios.LabelWrap"), Boolean)
        Me.LV_Usuarios.LargeImageList = Me.IL_Mosaico
        Me.LV_Usuarios.Location = CType(resources.GetObject("LV_Usuarios.Location"), System.Drawing.Point)
        Me.LV_Usuarios.Name = "LV_Usuarios"
        Me.LV_Usuarios.RightToLeft = CType(resources.GetObject("LV_Usuarios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Usuarios.Size = CType(resources.GetObject("LV_Usuarios.Size"), System.Drawing.Size)
        Me.LV_Usuarios.SmallImageList = Me.IL_Iconos
        Me.LV_Usuarios.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV_Usuarios.TabIndex = CType(resources.GetObject("LV_Usuarios.TabIndex"), Integer)
        Me.LV_Usuarios.Text = resources.GetString("LV_Usuarios.Text")
        Me.LV_Usuarios.View = System.Windows.Forms.View.Details
        Me.LV_Usuarios.Visible = CType(resources.GetObject("LV_Usuarios.Visible"), Boolean)
        '
        'CH_Nombre
        '
        Me.CH_Nombre.Text = resources.GetString("CH_Nombre.Text")
        Me.CH_Nombre.TextAlign = CType(resources.GetObject("CH_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Nombre.Width = CType(resources.GetObject("CH_Nombre.Width"), Integer)
        '
        'CH_NombreCompleto
        '
        Me.CH_NombreCompleto.Text = resources.GetString("CH_NombreCompleto.Text")
        Me.CH_NombreCompleto.TextAlign = CType(resources.GetObject("CH_NombreCompleto.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_NombreCompleto.Width = CType(resources.GetObject("CH_NombreCompleto.Width"), Integer)
        '
        'CH_Contraseña
        '
        Me.CH_Contraseña.Text = resources.GetString("CH_Contraseña.Text")
        Me.CH_Contraseña.TextAlign = CType(resources.GetObject("CH_Contraseña.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Contraseña.Width = CType(resources.GetObject("CH_Contraseña.Width"), Integer)
        '
        'CH_Tipo
        '
        Me.CH_Tipo.Text = resources.GetString("CH_Tipo.Text")
        Me.CH_Tipo.TextAlign = CType(resources.GetObject("CH_Tipo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Tipo.Width = CType(resources.GetObject("CH_Tipo.Width"), Integer)
        '
        'IL_Mosaico
        '
        Me.IL_Mosaico.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Mosaico.ImageSize = CType(resources.GetObject("IL_Mosaico.ImageSize"), System.Drawing.Size)
        Me.IL_Mosaico.ImageStream = CType(resources.GetObject("IL_Mosaico.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Mosaico.TransparentColor = System.Drawing.Color.White
        '
        'IL_Iconos
        '
        Me.IL_Iconos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Iconos.ImageSize = CType(resources.GetObject("IL_Iconos.ImageSize"), System.Drawing.Size)
        Me.IL_Iconos.ImageStream = CType(resources.GetObject("IL_Iconos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Iconos.TransparentColor = System.Drawing.Color.White
        '
        'IL_Lista
        '
        Me.IL_Lista.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Lista.ImageSize = CType(resources.GetObject("IL_Lista.ImageSize"), System.Drawing.Size)
        Me.IL_Lista.ImageStream = CType(resources.GetObject("IL_Lista.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Lista.TransparentColor = System.Drawing.Color.White
        '
        'CM_Usuarios
        '
        Me.CM_Usuarios.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Nuevo, Me.MI_Separador1, Me.MI_Copiar, Me.MI_Pegar, Me.MI_Eliminar, Me.MI_Separador2, Me.MI_Propiedades})
        Me.CM_Usuarios.RightToLeft = CType(resources.GetObject("CM_Usuarios.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Nuevo
        '
        Me.MI_Nuevo.Enabled = CType(resources.GetObject("MI_Nuevo.Enabled"), Boolean)
        Me.MI_Nuevo.Index = 0
        Me.MI_Nuevo.Shortcut = CType(resources.GetObject("MI_Nuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nuevo.ShowShortcut = CType(resources.GetObject("MI_Nuevo.ShowShortcut"), Boolean)
        Me.MI_Nuevo.Text = resources.GetString("MI_Nuevo.Text")
        Me.MI_Nuevo.Visible = CType(resources.GetObject("MI_Nuevo.Visible"), Boolean)
        '
        'MI_Separador1
        '
        Me.MI_Separador1.Enabled = CType(resources.GetObject("MI_Separador1.Enabled"), Boolean)
        Me.MI_Separador1.Index = 1
        Me.MI_Separador1.Shortcut = CType(resources.GetObject("MI_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador1.ShowShortcut = CType(resources.GetObject("MI_Separador1.ShowShortcut"), Boolean)
        Me.MI_Separador1.Text = resources.GetString("MI_Separador1.Text")
        Me.MI_Separador1.Visible = CType(resources.GetObject("MI_Separador1.Visible"), Boolean)
        '
        'MI_Copiar
        '
        Me.MI_Copiar.Enabled = CType(resources.GetObject("MI_Copiar.Enabled"), Boolean)
        Me.MI_Copiar.Index = 2
        Me.MI_Copiar.Shortcut = CType(resources.GetObject("MI_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Copiar.ShowShortcut = CType(resources.GetObject("MI_Copiar.ShowShortcut"), Boolean)
        Me.MI_Copiar.Text = resources.GetString("MI_Copiar.Text")
        Me.MI_Copiar.Visible = CType(resources.GetObject("MI_Copiar.Visible"), Boolean)
        '
        'MI_Pegar
        '
        Me.MI_Pegar.Enabled = CType(resources.GetObject("MI_Pegar.Enabled"), Boolean)
        Me.MI_Pegar.Index = 3
        Me.MI_Pegar.Shortcut = CType(resources.GetObject("MI_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pegar.ShowShortcut = CType(resources.GetObject("MI_Pegar.ShowShortcut"), Boolean)
        Me.MI_Pegar.Text = resources.GetString("MI_Pegar.Text")
        Me.MI_Pegar.Visible = CType(resources.GetObject("MI_Pegar.Visible"), Boolean)
        '
        'MI_Eliminar
        '
        Me.MI_Eliminar.Enabled = CType(resources.GetObject("MI_Eliminar.Enabled"), Boolean)
        Me.MI_Eliminar.Index = 4
        Me.MI_Eliminar.Shortcut = CType(resources.GetObject("MI_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Eliminar.ShowShortcut = CType(resources.GetObject("MI_Eliminar.ShowShortcut"), Boolean)
        Me.MI_Eliminar.Text = resources.GetString("MI_Eliminar.Text")
        Me.MI_Eliminar.Visible = CType(resources.GetObject("MI_Eliminar.Visible"), Boolean)
        '
        'MI_Separador2
        '
        Me.MI_Separador2.Enabled = CType(resources.GetObject("MI_Separador2.Enabled"), Boolean)
        Me.MI_Separador2.Index = 5
        Me.MI_Separador2.Shortcut = CType(resources.GetObject("MI_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador2.ShowShortcut = CType(resources.GetObject("MI_Separador2.ShowShortcut"), Boolean)
        Me.MI_Separador2.Text = resources.GetString("MI_Separador2.Text")
        Me.MI_Separador2.Visible = CType(resources.GetObject("MI_Separador2.Visible"), Boolean)
        '
        'MI_Propiedades
        '
        Me.MI_Propiedades.Enabled = CType(resources.GetObject("MI_Propiedades.Enabled"), Boolean)
        Me.MI_Propiedades.Index = 6
        Me.MI_Propiedades.Shortcut = CType(resources.GetObject("MI_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Propiedades.Text = resources.GetString("MI_Propiedades.Text")
        Me.MI_Propiedades.Visible = CType(resources.GetObject("MI_Propiedades.Visible"), Boolean)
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
        'CM_Vistas
        '
        Me.CM_Vistas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Mosaico, Me.MI_Detalle, Me.MI_Lista, Me.MI_Icono})
        Me.CM_Vistas.RightToLeft = CType(resources.GetObject("CM_Vistas.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Mosaico
        '
        Me.MI_Mosaico.Enabled = CType(resources.GetObject("MI_Mosaico.Enabled"), Boolean)
        Me.MI_Mosaico.Index = 0
        Me.MI_Mosaico.Shortcut = CType(resources.GetObject("MI_Mosaico.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Mosaico.ShowShortcut = CType(resources.GetObject("MI_Mosaico.ShowShortcut"), Boolean)
        Me.MI_Mosaico.Text = resources.GetString("MI_Mosaico.Text")
        Me.MI_Mosaico.Visible = CType(resources.GetObject("MI_Mosaico.Visible"), Boolean)
        '
        'MI_Detalle
        '
        Me.MI_Detalle.Enabled = CType(resources.GetObject("MI_Detalle.Enabled"), Boolean)
        Me.MI_Detalle.Index = 1
        Me.MI_Detalle.Shortcut = CType(resources.GetObject("MI_Detalle.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Detalle.ShowShortcut = CType(resources.GetObject("MI_Detalle.ShowShortcut"), Boolean)
        Me.MI_Detalle.Text = resources.GetString("MI_Detalle.Text")
        Me.MI_Detalle.Visible = CType(resources.GetObject("MI_Detalle.Visible"), Boolean)
        '
        'MI_Lista
        '
        Me.MI_Lista.Enabled = CType(resources.GetObject("MI_Lista.Enabled"), Boolean)
        Me.MI_Lista.Index = 2
        Me.MI_Lista.Shortcut = CType(resources.GetObject("MI_Lista.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Lista.ShowShortcut = CType(resources.GetObject("MI_Lista.ShowShortcut"), Boolean)
        Me.MI_Lista.Text = resources.GetString("MI_Lista.Text")
        Me.MI_Lista.Visible = CType(resources.GetObject("MI_Lista.Visible"), Boolean)
        '
        'MI_Icono
        '
        Me.MI_Icono.Enabled = CType(resources.GetObject("MI_Icono.Enabled"), Boolean)
        Me.MI_Icono.Index = 3
        Me.MI_Icono.Shortcut = CType(resources.GetObject("MI_Icono.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Icono.ShowShortcut = CType(resources.GetObject("MI_Icono.ShowShortcut"), Boolean)
        Me.MI_Icono.Text = resources.GetString("MI_Icono.Text")
        Me.MI_Icono.Visible = CType(resources.GetObject("MI_Icono.Visible"), Boolean)
        '
        'IL_ToolBar
        '
        Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_ToolBar.TransparentColor = System.Drawing.Color.White
        '
        'TBB_Vistas
        '
        Me.TBB_Vistas.DropDownMenu = Me.CM_Vistas
        Me.TBB_Vistas.Enabled = CType(resources.GetObject("TBB_Vistas.Enabled"), Boolean)
        Me.TBB_Vistas.ImageIndex = CType(resources.GetObject("TBB_Vistas.ImageIndex"), Integer)
        Me.TBB_Vistas.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.TBB_Vistas.Text = resources.GetString("TBB_Vistas.Text")
        Me.TBB_Vistas.ToolTipText = resources.GetString("TBB_Vistas.ToolTipText")
        Me.TBB_Vistas.Visible = CType(resources.GetObject("TBB_Vistas.Visible"), Boolean)
        '
        'ToolBar
        '
        Me.ToolBar.AccessibleDescription = resources.GetString("ToolBar.AccessibleDescription")
        Me.ToolBar.AccessibleName = resources.GetString("ToolBar.AccessibleName")
        Me.ToolBar.Anchor = CType(resources.GetObject("ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar.Appearance = CType(resources.GetObject("ToolBar.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar.AutoSize = CType(resources.GetObject("ToolBar.AutoSize"), Boolean)
        Me.ToolBar.BackgroundImage = CType(resources.GetObject("ToolBar.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_NuevoUsuario, Me.TBB_Propiedades, Me.TBB_Separador1, Me.TBB_Eliminar, Me.TBB_Copiar, Me.TBB_Pegar, Me.TBB_Separador2, Me.TBB_Vistas})
        Me.ToolBar.ButtonSize = CType(resources.GetObject("ToolBar.ButtonSize"), System.Drawing.Size)
        Me.ToolBar.Divider = False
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
        'TBB_NuevoUsuario
        '
        Me.TBB_NuevoUsuario.Enabled = CType(resources.GetObject("TBB_NuevoUsuario.Enabled"), Boolean)
        Me.TBB_NuevoUsuario.ImageIndex = CType(resources.GetObject("TBB_NuevoUsuario.ImageIndex"), Integer)
        Me.TBB_NuevoUsuario.Text = resources.GetString("TBB_NuevoUsuario.Text")
        Me.TBB_NuevoUsuario.ToolTipText = resources.GetString("TBB_NuevoUsuario.ToolTipText")
        Me.TBB_NuevoUsuario.Visible = CType(resources.GetObject("TBB_NuevoUsuario.Visible"), Boolean)
        '
        'TBB_Propiedades
        '
        Me.TBB_Propiedades.Enabled = CType(resources.GetObject("TBB_Propiedades.Enabled"), Boolean)
        Me.TBB_Propiedades.ImageIndex = CType(resources.GetObject("TBB_Propiedades.ImageIndex"), Integer)
        Me.TBB_Propiedades.Text = resources.GetString("TBB_Propiedades.Text")
        Me.TBB_Propiedades.ToolTipText = resources.GetString("TBB_Propiedades.ToolTipText")
        Me.TBB_Propiedades.Visible = CType(resources.GetObject("TBB_Propiedades.Visible"), Boolean)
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
        'TBB_Eliminar
        '
        Me.TBB_Eliminar.Enabled = CType(resources.GetObject("TBB_Eliminar.Enabled"), Boolean)
        Me.TBB_Eliminar.ImageIndex = CType(resources.GetObject("TBB_Eliminar.ImageIndex"), Integer)
        Me.TBB_Eliminar.Text = resources.GetString("TBB_Eliminar.Text")
        Me.TBB_Eliminar.ToolTipText = resources.GetString("TBB_Eliminar.ToolTipText")
        Me.TBB_Eliminar.Visible = CType(resources.GetObject("TBB_Eliminar.Visible"), Boolean)
        '
        'TBB_Copiar
        '
        Me.TBB_Copiar.Enabled = CType(resources.GetObject("TBB_Copiar.Enabled"), Boolean)
        Me.TBB_Copiar.ImageIndex = CType(resources.GetObject("TBB_Copiar.ImageIndex"), Integer)
        Me.TBB_Copiar.Text = resources.GetString("TBB_Copiar.Text")
        Me.TBB_Copiar.ToolTipText = resources.GetString("TBB_Copiar.ToolTipText")
        Me.TBB_Copiar.Visible = CType(resources.GetObject("TBB_Copiar.Visible"), Boolean)
        '
        'TBB_Pegar
        '
        Me.TBB_Pegar.Enabled = CType(resources.GetObject("TBB_Pegar.Enabled"), Boolean)
        Me.TBB_Pegar.ImageIndex = CType(resources.GetObject("TBB_Pegar.ImageIndex"), Integer)
        Me.TBB_Pegar.Text = resources.GetString("TBB_Pegar.Text")
        Me.TBB_Pegar.ToolTipText = resources.GetString("TBB_Pegar.ToolTipText")
        Me.TBB_Pegar.Visible = CType(resources.GetObject("TBB_Pegar.Visible"), Boolean)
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
        'FormUsuariosConfig
        '
        Me.AcceptButton = Me.B_Cerrar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        CType(Me, System.Windows.Forms.ScrollableControl).AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        CType(Me, System.Windows.Forms.ScrollableControl).AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.LV_Usuarios)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormUsuariosConfig"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
