Partial Class ArbolDeCarpeta
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents TreeView As TreeViewStateImages
    Private WithEvents CM_Ruta As System.Windows.Forms.ContextMenu
    Private WithEvents MIRuta_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MIRuta_CambiarNombre As System.Windows.Forms.MenuItem
    Private WithEvents MIRuta_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MIRuta_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents MIRuta_ConfigurarPuntos As System.Windows.Forms.MenuItem
    Private WithEvents CM_Punto As System.Windows.Forms.ContextMenu
    Private WithEvents MI_PropiedadesMaquina As System.Windows.Forms.MenuItem
    Private WithEvents MI_PropiedadesPunto As System.Windows.Forms.MenuItem
    Private WithEvents CM_Carpeta As System.Windows.Forms.ContextMenu
    Private WithEvents MI_NuevaRuta As System.Windows.Forms.MenuItem
    Private WithEvents IL_Nodos As System.Windows.Forms.ImageList
    Private WithEvents CM_Analisis As System.Windows.Forms.ContextMenu
    Private WithEvents MI_PropiedadesAnalisis As System.Windows.Forms.MenuItem
    Private WithEvents IL_State As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ArbolDeCarpeta))
        Me.TreeView = New TreeViewStateImages()
        Me.IL_Nodos = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_State = New System.Windows.Forms.ImageList(Me.components)
        Me.CM_Punto = New System.Windows.Forms.ContextMenu()
        Me.MI_PropiedadesMaquina = New System.Windows.Forms.MenuItem()
        Me.MI_PropiedadesPunto = New System.Windows.Forms.MenuItem()
        Me.CM_Carpeta = New System.Windows.Forms.ContextMenu()
        Me.MI_NuevaRuta = New System.Windows.Forms.MenuItem()
        Me.CM_Ruta = New System.Windows.Forms.ContextMenu()
        Me.MIRuta_ConfigurarPuntos = New System.Windows.Forms.MenuItem()
        Me.MIRuta_Separador = New System.Windows.Forms.MenuItem()
        Me.MIRuta_CambiarNombre = New System.Windows.Forms.MenuItem()
        Me.MIRuta_Eliminar = New System.Windows.Forms.MenuItem()
        Me.MIRuta_Propiedades = New System.Windows.Forms.MenuItem()
        Me.CM_Analisis = New System.Windows.Forms.ContextMenu()
        Me.MI_PropiedadesAnalisis = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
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
        Me.TreeView.AccessibleDescription = resources.GetString("TreeView.AccessibleDescription")
        Me.TreeView.AccessibleName = resources.GetString("TreeView.AccessibleName")
        Me.TreeView.AllowDrop = True
        Me.TreeView.Anchor = CType(resources.GetObject("TreeView.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TreeView.BackgroundImage = CType(resources.GetObject("TreeView.BackgroundImage"), System.Drawing.Image)
        Me.TreeView.Dock = CType(resources.GetObject("TreeView.Dock"), System.Windows.Forms.DockStyle)
        Me.TreeView.Enabled = CType(resources.GetObject("TreeView.Enabled"), Boolean)
        Me.TreeView.Font = CType(resources.GetObject("TreeView.Font"), System.Drawing.Font)
        Me.TreeView.HideSelection = False
        Me.TreeView.ImageIndex = CType(resources.GetObject("TreeView.ImageIndex"), Integer)
        Me.TreeView.ImageList = Me.IL_Nodos
        Me.TreeView.ImeMode = CType(resources.GetObject("TreeView.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TreeView.Indent = CType(resources.GetObject("TreeView.Indent"), Integer)
        Me.TreeView.ItemHeight = CType(resources.GetObject("TreeView.ItemHeight"), Integer)
        Me.TreeView.LabelEdit = True
        Me.TreeView.Location = CType(resources.GetObject("TreeView.Location"), System.Drawing.Point)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.RightToLeft = CType(resources.GetObject("TreeView.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TreeView.SelectedImageIndex = CType(resources.GetObject("TreeView.SelectedImageIndex"), Integer)
        Me.TreeView.Size = CType(resources.GetObject("TreeView.Size"), System.Drawing.Size)
        Me.TreeView.StateImageList = Me.IL_State
        Me.TreeView.TabIndex = CType(resources.GetObject("TreeView.TabIndex"), Integer)
        Me.TreeView.Text = resources.GetString("TreeView.Text")
        Me.TreeView.Visible = CType(resources.GetObject("TreeView.Visible"), Boolean)
        '
        'CM_Punto
        '
        Me.CM_Punto.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_PropiedadesMaquina, Me.MI_PropiedadesPunto})
        Me.CM_Punto.RightToLeft = CType(resources.GetObject("CM_Punto.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_PropiedadesMaquina
        '
        Me.MI_PropiedadesMaquina.Enabled = CType(resources.GetObject("MI_PropiedadesMaquina.Enabled"), Boolean)
        Me.MI_PropiedadesMaquina.Index = 0
        Me.MI_PropiedadesMaquina.Shortcut = CType(resources.GetObject("MI_PropiedadesMaquina.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_PropiedadesMaquina.ShowShortcut = CType(resources.GetObject("MI_PropiedadesMaquina.ShowShortcut"), Boolean)
        Me.MI_PropiedadesMaquina.Text = resources.GetString("MI_PropiedadesMaquina.Text")
        Me.MI_PropiedadesMaquina.Visible = CType(resources.GetObject("MI_PropiedadesMaquina.Visible"), Boolean)
        '
        'MI_PropiedadesPunto
        '
        Me.MI_PropiedadesPunto.Enabled = CType(resources.GetObject("MI_PropiedadesPunto.Enabled"), Boolean)
        Me.MI_PropiedadesPunto.Index = 1
        Me.MI_PropiedadesPunto.Shortcut = CType(resources.GetObject("MI_PropiedadesPunto.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_PropiedadesPunto.ShowShortcut = CType(resources.GetObject("MI_PropiedadesPunto.ShowShortcut"), Boolean)
        Me.MI_PropiedadesPunto.Text = resources.GetString("MI_PropiedadesPunto.Text")
        Me.MI_PropiedadesPunto.Visible = CType(resources.GetObject("MI_PropiedadesPunto.Visible"), Boolean)
        '
        'CM_Carpeta
        '
        Me.CM_Carpeta.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NuevaRuta})
        Me.CM_Carpeta.RightToLeft = CType(resources.GetObject("CM_Carpeta.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_NuevaRuta
        '
        Me.MI_NuevaRuta.Enabled = CType(resources.GetObject("MI_NuevaRuta.Enabled"), Boolean)
        Me.MI_NuevaRuta.Index = 0
        Me.MI_NuevaRuta.Shortcut = CType(resources.GetObject("MI_NuevaRuta.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuevaRuta.ShowShortcut = CType(resources.GetObject("MI_NuevaRuta.ShowShortcut"), Boolean)
        Me.MI_NuevaRuta.Text = resources.GetString("MI_NuevaRuta.Text")
        Me.MI_NuevaRuta.Visible = CType(resources.GetObject("MI_NuevaRuta.Visible"), Boolean)
        '
        'CM_Ruta
        '
        Me.CM_Ruta.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIRuta_ConfigurarPuntos, Me.MIRuta_Separador, Me.MIRuta_CambiarNombre, Me.MIRuta_Eliminar, Me.MIRuta_Propiedades})
        Me.CM_Ruta.RightToLeft = CType(resources.GetObject("CM_Ruta.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIRuta_ConfigurarPuntos
        '
        Me.MIRuta_ConfigurarPuntos.Enabled = CType(resources.GetObject("MIRuta_ConfigurarPuntos.Enabled"), Boolean)
        Me.MIRuta_ConfigurarPuntos.Index = 0
        Me.MIRuta_ConfigurarPuntos.Shortcut = CType(resources.GetObject("MIRuta_ConfigurarPuntos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_ConfigurarPuntos.ShowShortcut = CType(resources.GetObject("MIRuta_ConfigurarPuntos.ShowShortcut"), Boolean)
        Me.MIRuta_ConfigurarPuntos.Text = resources.GetString("MIRuta_ConfigurarPuntos.Text")
        Me.MIRuta_ConfigurarPuntos.Visible = CType(resources.GetObject("MIRuta_ConfigurarPuntos.Visible"), Boolean)
        '
        'MIRuta_Separador
        '
        Me.MIRuta_Separador.Enabled = CType(resources.GetObject("MIRuta_Separador.Enabled"), Boolean)
        Me.MIRuta_Separador.Index = 1
        Me.MIRuta_Separador.Shortcut = CType(resources.GetObject("MIRuta_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_Separador.ShowShortcut = CType(resources.GetObject("MIRuta_Separador.ShowShortcut"), Boolean)
        Me.MIRuta_Separador.Text = resources.GetString("MIRuta_Separador.Text")
        Me.MIRuta_Separador.Visible = CType(resources.GetObject("MIRuta_Separador.Visible"), Boolean)
        '
        'MIRuta_CambiarNombre
        '
        Me.MIRuta_CambiarNombre.Enabled = CType(resources.GetObject("MIRuta_CambiarNombre.Enabled"), Boolean)
        Me.MIRuta_CambiarNombre.Index = 2
        Me.MIRuta_CambiarNombre.Shortcut = CType(resources.GetObject("MIRuta_CambiarNombre.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_CambiarNombre.ShowShortcut = CType(resources.GetObject("MIRuta_CambiarNombre.ShowShortcut"), Boolean)
        Me.MIRuta_CambiarNombre.Text = resources.GetString("MIRuta_CambiarNombre.Text")
        Me.MIRuta_CambiarNombre.Visible = CType(resources.GetObject("MIRuta_CambiarNombre.Visible"), Boolean)
        '
        'MIRuta_Eliminar
        '
        Me.MIRuta_Eliminar.Enabled = CType(resources.GetObject("MIRuta_Eliminar.Enabled"), Boolean)
        Me.MIRuta_Eliminar.Index = 3
        Me.MIRuta_Eliminar.Shortcut = CType(resources.GetObject("MIRuta_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_Eliminar.ShowShortcut = CType(resources.GetObject("MIRuta_Eliminar.ShowShortcut"), Boolean)
        Me.MIRuta_Eliminar.Text = resources.GetString("MIRuta_Eliminar.Text")
        Me.MIRuta_Eliminar.Visible = CType(resources.GetObject("MIRuta_Eliminar.Visible"), Boolean)
        '
        'MIRuta_Propiedades
        '
        Me.MIRuta_Propiedades.Enabled = CType(resources.GetObject("MIRuta_Propiedades.Enabled"), Boolean)
        Me.MIRuta_Propiedades.Index = 4
        Me.MIRuta_Propiedades.Shortcut = CType(resources.GetObject("MIRuta_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIRuta_Propiedades.ShowShortcut = CType(resources.GetObject("MIRuta_Propiedades.ShowShortcut"), Boolean)
        Me.MIRuta_Propiedades.Text = resources.GetString("MIRuta_Propiedades.Text")
        Me.MIRuta_Propiedades.Visible = CType(resources.GetObject("MIRuta_Propiedades.Visible"), Boolean)
        '
        'CM_Analisis
        '
        Me.CM_Analisis.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_PropiedadesAnalisis})
        Me.CM_Analisis.RightToLeft = CType(resources.GetObject("CM_Analisis.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_PropiedadesAnalisis
        '
        Me.MI_PropiedadesAnalisis.Enabled = CType(resources.GetObject("MI_PropiedadesAnalisis.Enabled"), Boolean)
        Me.MI_PropiedadesAnalisis.Index = 0
        Me.MI_PropiedadesAnalisis.Shortcut = CType(resources.GetObject("MI_PropiedadesAnalisis.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_PropiedadesAnalisis.ShowShortcut = CType(resources.GetObject("MI_PropiedadesAnalisis.ShowShortcut"), Boolean)
        Me.MI_PropiedadesAnalisis.Text = resources.GetString("MI_PropiedadesAnalisis.Text")
        Me.MI_PropiedadesAnalisis.Visible = CType(resources.GetObject("MI_PropiedadesAnalisis.Visible"), Boolean)
        '
        'ArbolDeCarpeta
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.TreeView)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ArbolDeCarpeta"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

End Class
