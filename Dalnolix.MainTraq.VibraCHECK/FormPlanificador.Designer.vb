Partial Class FormPlanificador
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPlanificador))
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.LV_Rutas = New System.Windows.Forms.ListView
        Me.Col_Carpeta = New System.Windows.Forms.ColumnHeader
        Me.Col_Ruta = New System.Windows.Forms.ColumnHeader
        Me.Col_Periodo = New System.Windows.Forms.ColumnHeader
        Me.Col_Ultima = New System.Windows.Forms.ColumnHeader
        Me.Col_Proxima = New System.Windows.Forms.ColumnHeader
        Me.Col_Maquinas = New System.Windows.Forms.ColumnHeader
        Me.Col_Puntos = New System.Windows.Forms.ColumnHeader
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.CM_Rutas = New System.Windows.Forms.ContextMenu
        Me.MI_CM_Eliminar = New System.Windows.Forms.MenuItem
        Me.MI_CM_Sep1 = New System.Windows.Forms.MenuItem
        Me.MI_CM_ConfigurarPuntos = New System.Windows.Forms.MenuItem
        Me.MI_CM_Propiedades = New System.Windows.Forms.MenuItem
        Me.SB = New System.Windows.Forms.StatusBar
        Me.B_Nueva = New System.Windows.Forms.Button
        Me.B_Eliminar = New System.Windows.Forms.Button
        Me.B_Configurar = New System.Windows.Forms.Button
        Me.B_Propiedades = New System.Windows.Forms.Button
        Me.L_Rutas = New System.Windows.Forms.Label
        Me.CB_Rutas = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'ImageList
        '
        Me.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList.ImageSize = CType(resources.GetObject("ImageList.ImageSize"), System.Drawing.Size)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.White
        '
        'LV_Rutas
        '
        Me.LV_Rutas.AccessibleDescription = resources.GetString("LV_Rutas.AccessibleDescription")
        Me.LV_Rutas.AccessibleName = resources.GetString("LV_Rutas.AccessibleName")
        Me.LV_Rutas.Alignment = CType(resources.GetObject("LV_Rutas.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Rutas.Anchor = CType(resources.GetObject("LV_Rutas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Rutas.BackgroundImage = CType(resources.GetObject("LV_Rutas.BackgroundImage"), System.Drawing.Image)
        Me.LV_Rutas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col_Carpeta, Me.Col_Ruta, Me.Col_Periodo, Me.Col_Ultima, Me.Col_Proxima, Me.Col_Maquinas, Me.Col_Puntos})
        Me.LV_Rutas.Dock = CType(resources.GetObject("LV_Rutas.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Rutas.Enabled = CType(resources.GetObject("LV_Rutas.Enabled"), Boolean)
        Me.LV_Rutas.Font = CType(resources.GetObject("LV_Rutas.Font"), System.Drawing.Font)
        Me.LV_Rutas.FullRowSelect = True
        Me.LV_Rutas.GridLines = True
        Me.LV_Rutas.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Rutas.ImeMode = CType(resources.GetObject("LV_Rutas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Rutas.LabelWrap = CType(resources.GetObject("LV_Rutas.LabelWrap"), Boolean)
        Me.LV_Rutas.LargeImageList = Me.ImageList
        Me.LV_Rutas.Location = CType(resources.GetObject("LV_Rutas.Location"), System.Drawing.Point)
        Me.LV_Rutas.MultiSelect = False
        Me.LV_Rutas.Name = "LV_Rutas"
        Me.LV_Rutas.RightToLeft = CType(resources.GetObject("LV_Rutas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Rutas.Size = CType(resources.GetObject("LV_Rutas.Size"), System.Drawing.Size)
        Me.LV_Rutas.SmallImageList = Me.ImageList
        Me.LV_Rutas.TabIndex = CType(resources.GetObject("LV_Rutas.TabIndex"), Integer)
        Me.LV_Rutas.Text = resources.GetString("LV_Rutas.Text")
        Me.LV_Rutas.View = System.Windows.Forms.View.Details
        Me.LV_Rutas.Visible = CType(resources.GetObject("LV_Rutas.Visible"), Boolean)
        '
        'Col_Carpeta
        '
        Me.Col_Carpeta.Text = resources.GetString("Col_Carpeta.Text")
        Me.Col_Carpeta.TextAlign = CType(resources.GetObject("Col_Carpeta.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Carpeta.Width = CType(resources.GetObject("Col_Carpeta.Width"), Integer)
        '
        'Col_Ruta
        '
        Me.Col_Ruta.Text = resources.GetString("Col_Ruta.Text")
        Me.Col_Ruta.TextAlign = CType(resources.GetObject("Col_Ruta.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Ruta.Width = CType(resources.GetObject("Col_Ruta.Width"), Integer)
        '
        'Col_Periodo
        '
        Me.Col_Periodo.Text = resources.GetString("Col_Periodo.Text")
        Me.Col_Periodo.TextAlign = CType(resources.GetObject("Col_Periodo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Periodo.Width = CType(resources.GetObject("Col_Periodo.Width"), Integer)
        '
        'Col_Ultima
        '
        Me.Col_Ultima.Text = resources.GetString("Col_Ultima.Text")
        Me.Col_Ultima.TextAlign = CType(resources.GetObject("Col_Ultima.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Ultima.Width = CType(resources.GetObject("Col_Ultima.Width"), Integer)
        '
        'Col_Proxima
        '
        Me.Col_Proxima.Text = resources.GetString("Col_Proxima.Text")
        Me.Col_Proxima.TextAlign = CType(resources.GetObject("Col_Proxima.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Proxima.Width = CType(resources.GetObject("Col_Proxima.Width"), Integer)
        '
        'Col_Maquinas
        '
        Me.Col_Maquinas.Text = resources.GetString("Col_Maquinas.Text")
        Me.Col_Maquinas.TextAlign = CType(resources.GetObject("Col_Maquinas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Maquinas.Width = CType(resources.GetObject("Col_Maquinas.Width"), Integer)
        '
        'Col_Puntos
        '
        Me.Col_Puntos.Text = resources.GetString("Col_Puntos.Text")
        Me.Col_Puntos.TextAlign = CType(resources.GetObject("Col_Puntos.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.Col_Puntos.Width = CType(resources.GetObject("Col_Puntos.Width"), Integer)
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'CM_Rutas
        '
        Me.CM_Rutas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CM_Eliminar, Me.MI_CM_Sep1, Me.MI_CM_ConfigurarPuntos, Me.MI_CM_Propiedades})
        Me.CM_Rutas.RightToLeft = CType(resources.GetObject("CM_Rutas.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_CM_Eliminar
        '
        Me.MI_CM_Eliminar.Enabled = CType(resources.GetObject("MI_CM_Eliminar.Enabled"), Boolean)
        Me.MI_CM_Eliminar.Index = 0
        Me.MI_CM_Eliminar.Shortcut = CType(resources.GetObject("MI_CM_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_Eliminar.ShowShortcut = CType(resources.GetObject("MI_CM_Eliminar.ShowShortcut"), Boolean)
        Me.MI_CM_Eliminar.Text = resources.GetString("MI_CM_Eliminar.Text")
        Me.MI_CM_Eliminar.Visible = CType(resources.GetObject("MI_CM_Eliminar.Visible"), Boolean)
        '
        'MI_CM_Sep1
        '
        Me.MI_CM_Sep1.Enabled = CType(resources.GetObject("MI_CM_Sep1.Enabled"), Boolean)
        Me.MI_CM_Sep1.Index = 1
        Me.MI_CM_Sep1.Shortcut = CType(resources.GetObject("MI_CM_Sep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_Sep1.ShowShortcut = CType(resources.GetObject("MI_CM_Sep1.ShowShortcut"), Boolean)
        Me.MI_CM_Sep1.Text = resources.GetString("MI_CM_Sep1.Text")
        Me.MI_CM_Sep1.Visible = CType(resources.GetObject("MI_CM_Sep1.Visible"), Boolean)
        '
        'MI_CM_ConfigurarPuntos
        '
        Me.MI_CM_ConfigurarPuntos.Enabled = CType(resources.GetObject("MI_CM_ConfigurarPuntos.Enabled"), Boolean)
        Me.MI_CM_ConfigurarPuntos.Index = 2
        Me.MI_CM_ConfigurarPuntos.Shortcut = CType(resources.GetObject("MI_CM_ConfigurarPuntos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_ConfigurarPuntos.ShowShortcut = CType(resources.GetObject("MI_CM_ConfigurarPuntos.ShowShortcut"), Boolean)
        Me.MI_CM_ConfigurarPuntos.Text = resources.GetString("MI_CM_ConfigurarPuntos.Text")
        Me.MI_CM_ConfigurarPuntos.Visible = CType(resources.GetObject("MI_CM_ConfigurarPuntos.Visible"), Boolean)
        '
        'MI_CM_Propiedades
        '
        Me.MI_CM_Propiedades.Enabled = CType(resources.GetObject("MI_CM_Propiedades.Enabled"), Boolean)
        Me.MI_CM_Propiedades.Index = 3
        Me.MI_CM_Propiedades.Shortcut = CType(resources.GetObject("MI_CM_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_Propiedades.ShowShortcut = CType(resources.GetObject("MI_CM_Propiedades.ShowShortcut"), Boolean)
        Me.MI_CM_Propiedades.Text = resources.GetString("MI_CM_Propiedades.Text")
        Me.MI_CM_Propiedades.Visible = CType(resources.GetObject("MI_CM_Propiedades.Visible"), Boolean)
        '
        'SB
        '
        Me.SB.AccessibleDescription = resources.GetString("SB.AccessibleDescription")
        Me.SB.AccessibleName = resources.GetString("SB.AccessibleName")
        Me.SB.Anchor = CType(resources.GetObject("SB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SB.BackgroundImage = CType(resources.GetObject("SB.BackgroundImage"), System.Drawing.Image)
        Me.SB.Dock = CType(resources.GetObject("SB.Dock"), System.Windows.Forms.DockStyle)
        Me.SB.Enabled = CType(resources.GetObject("SB.Enabled"), Boolean)
        Me.SB.Font = CType(resources.GetObject("SB.Font"), System.Drawing.Font)
        Me.SB.ImeMode = CType(resources.GetObject("SB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SB.Location = CType(resources.GetObject("SB.Location"), System.Drawing.Point)
        Me.SB.Name = "SB"
        Me.SB.RightToLeft = CType(resources.GetObject("SB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SB.Size = CType(resources.GetObject("SB.Size"), System.Drawing.Size)
        Me.SB.TabIndex = CType(resources.GetObject("SB.TabIndex"), Integer)
        Me.SB.Text = resources.GetString("SB.Text")
        Me.SB.Visible = CType(resources.GetObject("SB.Visible"), Boolean)
        '
        'B_Nueva
        '
        Me.B_Nueva.AccessibleDescription = resources.GetString("B_Nueva.AccessibleDescription")
        Me.B_Nueva.AccessibleName = resources.GetString("B_Nueva.AccessibleName")
        Me.B_Nueva.Anchor = CType(resources.GetObject("B_Nueva.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Nueva.BackgroundImage = CType(resources.GetObject("B_Nueva.BackgroundImage"), System.Drawing.Image)
        Me.B_Nueva.Dock = CType(resources.GetObject("B_Nueva.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Nueva.Enabled = CType(resources.GetObject("B_Nueva.Enabled"), Boolean)
        Me.B_Nueva.FlatStyle = CType(resources.GetObject("B_Nueva.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Nueva.Font = CType(resources.GetObject("B_Nueva.Font"), System.Drawing.Font)
        Me.B_Nueva.Image = CType(resources.GetObject("B_Nueva.Image"), System.Drawing.Image)
        Me.B_Nueva.ImageAlign = CType(resources.GetObject("B_Nueva.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Nueva.ImageIndex = CType(resources.GetObject("B_Nueva.ImageIndex"), Integer)
        Me.B_Nueva.ImeMode = CType(resources.GetObject("B_Nueva.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Nueva.Location = CType(resources.GetObject("B_Nueva.Location"), System.Drawing.Point)
        Me.B_Nueva.Name = "B_Nueva"
        Me.B_Nueva.RightToLeft = CType(resources.GetObject("B_Nueva.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Nueva.Size = CType(resources.GetObject("B_Nueva.Size"), System.Drawing.Size)
        Me.B_Nueva.TabIndex = CType(resources.GetObject("B_Nueva.TabIndex"), Integer)
        Me.B_Nueva.Text = resources.GetString("B_Nueva.Text")
        Me.B_Nueva.TextAlign = CType(resources.GetObject("B_Nueva.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Nueva.Visible = CType(resources.GetObject("B_Nueva.Visible"), Boolean)
        '
        'B_Eliminar
        '
        Me.B_Eliminar.AccessibleDescription = resources.GetString("B_Eliminar.AccessibleDescription")
        Me.B_Eliminar.AccessibleName = resources.GetString("B_Eliminar.AccessibleName")
        Me.B_Eliminar.Anchor = CType(resources.GetObject("B_Eliminar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Eliminar.BackgroundImage = CType(resources.GetObject("B_Eliminar.BackgroundImage"), System.Drawing.Image)
        Me.B_Eliminar.Dock = CType(resources.GetObject("B_Eliminar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Eliminar.Enabled = CType(resources.GetObject("B_Eliminar.Enabled"), Boolean)
        Me.B_Eliminar.FlatStyle = CType(resources.GetObject("B_Eliminar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Eliminar.Font = CType(resources.GetObject("B_Eliminar.Font"), System.Drawing.Font)
        Me.B_Eliminar.Image = CType(resources.GetObject("B_Eliminar.Image"), System.Drawing.Image)
        Me.B_Eliminar.ImageAlign = CType(resources.GetObject("B_Eliminar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Eliminar.ImageIndex = CType(resources.GetObject("B_Eliminar.ImageIndex"), Integer)
        Me.B_Eliminar.ImeMode = CType(resources.GetObject("B_Eliminar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Eliminar.Location = CType(resources.GetObject("B_Eliminar.Location"), System.Drawing.Point)
        Me.B_Eliminar.Name = "B_Eliminar"
        Me.B_Eliminar.RightToLeft = CType(resources.GetObject("B_Eliminar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Eliminar.Size = CType(resources.GetObject("B_Eliminar.Size"), System.Drawing.Size)
        Me.B_Eliminar.TabIndex = CType(resources.GetObject("B_Eliminar.TabIndex"), Integer)
        Me.B_Eliminar.Text = resources.GetString("B_Eliminar.Text")
        Me.B_Eliminar.TextAlign = CType(resources.GetObject("B_Eliminar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Eliminar.Visible = CType(resources.GetObject("B_Eliminar.Visible"), Boolean)
        '
        'B_Configurar
        '
        Me.B_Configurar.AccessibleDescription = resources.GetString("B_Configurar.AccessibleDescription")
        Me.B_Configurar.AccessibleName = resources.GetString("B_Configurar.AccessibleName")
        Me.B_Configurar.Anchor = CType(resources.GetObject("B_Configurar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Configurar.BackgroundImage = CType(resources.GetObject("B_Configurar.BackgroundImage"), System.Drawing.Image)
        Me.B_Configurar.Dock = CType(resources.GetObject("B_Configurar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Configurar.Enabled = CType(resources.GetObject("B_Configurar.Enabled"), Boolean)
        Me.B_Configurar.FlatStyle = CType(resources.GetObject("B_Configurar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Configurar.Font = CType(resources.GetObject("B_Configurar.Font"), System.Drawing.Font)
        Me.B_Configurar.Image = CType(resources.GetObject("B_Configurar.Image"), System.Drawing.Image)
        Me.B_Configurar.ImageAlign = CType(resources.GetObject("B_Configurar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Configurar.ImageIndex = CType(resources.GetObject("B_Configurar.ImageIndex"), Integer)
        Me.B_Configurar.ImeMode = CType(resources.GetObject("B_Configurar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Configurar.Location = CType(resources.GetObject("B_Configurar.Location"), System.Drawing.Point)
        Me.B_Configurar.Name = "B_Configurar"
        Me.B_Configurar.RightToLeft = CType(resources.GetObject("B_Configurar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Configurar.Size = CType(resources.GetObject("B_Configurar.Size"), System.Drawing.Size)
        Me.B_Configurar.TabIndex = CType(resources.GetObject("B_Configurar.TabIndex"), Integer)
        Me.B_Configurar.Text = resources.GetString("B_Configurar.Text")
        Me.B_Configurar.TextAlign = CType(resources.GetObject("B_Configurar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Configurar.Visible = CType(resources.GetObject("B_Configurar.Visible"), Boolean)
        '
        'B_Propiedades
        '
        Me.B_Propiedades.AccessibleDescription = resources.GetString("B_Propiedades.AccessibleDescription")
        Me.B_Propiedades.AccessibleName = resources.GetString("B_Propiedades.AccessibleName")
        Me.B_Propiedades.Anchor = CType(resources.GetObject("B_Propiedades.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Propiedades.BackgroundImage = CType(resources.GetObject("B_Propiedades.BackgroundImage"), System.Drawing.Image)
        Me.B_Propiedades.Dock = CType(resources.GetObject("B_Propiedades.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Propiedades.Enabled = CType(resources.GetObject("B_Propiedades.Enabled"), Boolean)
        Me.B_Propiedades.FlatStyle = CType(resources.GetObject("B_Propiedades.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Propiedades.Font = CType(resources.GetObject("B_Propiedades.Font"), System.Drawing.Font)
        Me.B_Propiedades.Image = CType(resources.GetObject("B_Propiedades.Image"), System.Drawing.Image)
        Me.B_Propiedades.ImageAlign = CType(resources.GetObject("B_Propiedades.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Propiedades.ImageIndex = CType(resources.GetObject("B_Propiedades.ImageIndex"), Integer)
        Me.B_Propiedades.ImeMode = CType(resources.GetObject("B_Propiedades.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Propiedades.Location = CType(resources.GetObject("B_Propiedades.Location"), System.Drawing.Point)
        Me.B_Propiedades.Name = "B_Propiedades"
        Me.B_Propiedades.RightToLeft = CType(resources.GetObject("B_Propiedades.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Propiedades.Size = CType(resources.GetObject("B_Propiedades.Size"), System.Drawing.Size)
        Me.B_Propiedades.TabIndex = CType(resources.GetObject("B_Propiedades.TabIndex"), Integer)
        Me.B_Propiedades.Text = resources.GetString("B_Propiedades.Text")
        Me.B_Propiedades.TextAlign = CType(resources.GetObject("B_Propiedades.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Propiedades.Visible = CType(resources.GetObject("B_Propiedades.Visible"), Boolean)
        '
        'L_Rutas
        '
        Me.L_Rutas.AccessibleDescription = resources.GetString("L_Rutas.AccessibleDescription")
        Me.L_Rutas.AccessibleName = resources.GetString("L_Rutas.AccessibleName")
        Me.L_Rutas.Anchor = CType(resources.GetObject("L_Rutas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Rutas.AutoSize = CType(resources.GetObject("L_Rutas.AutoSize"), Boolean)
        Me.L_Rutas.Dock = CType(resources.GetObject("L_Rutas.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Rutas.Enabled = CType(resources.GetObject("L_Rutas.Enabled"), Boolean)
        Me.L_Rutas.Font = CType(resources.GetObject("L_Rutas.Font"), System.Drawing.Font)
        Me.L_Rutas.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Rutas.Image = CType(resources.GetObject("L_Rutas.Image"), System.Drawing.Image)
        Me.L_Rutas.ImageAlign = CType(resources.GetObject("L_Rutas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Rutas.ImageIndex = CType(resources.GetObject("L_Rutas.ImageIndex"), Integer)
        Me.L_Rutas.ImeMode = CType(resources.GetObject("L_Rutas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Rutas.Location = CType(resources.GetObject("L_Rutas.Location"), System.Drawing.Point)
        Me.L_Rutas.Name = "L_Rutas"
        Me.L_Rutas.RightToLeft = CType(resources.GetObject("L_Rutas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Rutas.Size = CType(resources.GetObject("L_Rutas.Size"), System.Drawing.Size)
        Me.L_Rutas.TabIndex = CType(resources.GetObject("L_Rutas.TabIndex"), Integer)
        Me.L_Rutas.Text = resources.GetString("L_Rutas.Text")
        Me.L_Rutas.TextAlign = CType(resources.GetObject("L_Rutas.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Rutas.Visible = CType(resources.GetObject("L_Rutas.Visible"), Boolean)
        '
        'CB_Rutas
        '
        Me.CB_Rutas.AccessibleDescription = resources.GetString("CB_Rutas.AccessibleDescription")
        Me.CB_Rutas.AccessibleName = resources.GetString("CB_Rutas.AccessibleName")
        Me.CB_Rutas.Anchor = CType(resources.GetObject("CB_Rutas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Rutas.BackgroundImage = CType(resources.GetObject("CB_Rutas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Rutas.Dock = CType(resources.GetObject("CB_Rutas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Rutas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Rutas.Enabled = CType(resources.GetObject("CB_Rutas.Enabled"), Boolean)
        Me.CB_Rutas.Font = CType(resources.GetObject("CB_Rutas.Font"), System.Drawing.Font)
        Me.CB_Rutas.ImeMode = CType(resources.GetObject("CB_Rutas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Rutas.IntegralHeight = CType(resources.GetObject("CB_Rutas.IntegralHeight"), Boolean)
        Me.CB_Rutas.ItemHeight = CType(resources.GetObject("CB_Rutas.ItemHeight"), Integer)
        Me.CB_Rutas.Items.AddRange(New Object() {resources.GetString("CB_Rutas.Items"), resources.GetString("CB_Rutas.Items1"), resources.GetString("CB_Rutas.Items2"), resources.GetString("CB_Rutas.Items3")})
        Me.CB_Rutas.Location = CType(resources.GetObject("CB_Rutas.Location"), System.Drawing.Point)
        Me.CB_Rutas.MaxDropDownItems = CType(resources.GetObject("CB_Rutas.MaxDropDownItems"), Integer)
        Me.CB_Rutas.MaxLength = CType(resources.GetObject("CB_Rutas.MaxLength"), Integer)
        Me.CB_Rutas.Name = "CB_Rutas"
        Me.CB_Rutas.RightToLeft = CType(resources.GetObject("CB_Rutas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Rutas.Size = CType(resources.GetObject("CB_Rutas.Size"), System.Drawing.Size)
        Me.CB_Rutas.TabIndex = CType(resources.GetObject("CB_Rutas.TabIndex"), Integer)
        Me.CB_Rutas.Text = resources.GetString("CB_Rutas.Text")
        Me.CB_Rutas.Visible = CType(resources.GetObject("CB_Rutas.Visible"), Boolean)
        '
        'FormPlanificador
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cerrar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.CB_Rutas)
        Me.Controls.Add(Me.L_Rutas)
        Me.Controls.Add(Me.B_Propiedades)
        Me.Controls.Add(Me.B_Configurar)
        Me.Controls.Add(Me.B_Eliminar)
        Me.Controls.Add(Me.B_Nueva)
        Me.Controls.Add(Me.SB)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Controls.Add(Me.LV_Rutas)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormPlanificador"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents Col_Carpeta As System.Windows.Forms.ColumnHeader
    Private WithEvents LV_Rutas As System.Windows.Forms.ListView
    Private WithEvents MI_CM_ConfigurarPuntos As System.Windows.Forms.MenuItem
    Private WithEvents Col_Periodo As System.Windows.Forms.ColumnHeader
    Private WithEvents MI_CM_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents Col_Ultima As System.Windows.Forms.ColumnHeader
    Private WithEvents MI_CM_Sep1 As System.Windows.Forms.MenuItem
    Private WithEvents CM_Rutas As System.Windows.Forms.ContextMenu
    Private WithEvents Col_Proxima As System.Windows.Forms.ColumnHeader
    Private WithEvents B_Eliminar As System.Windows.Forms.Button
    Private WithEvents Col_Ruta As System.Windows.Forms.ColumnHeader
    Private WithEvents MI_CM_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents Col_Maquinas As System.Windows.Forms.ColumnHeader
    Private WithEvents SB As System.Windows.Forms.StatusBar
    Private WithEvents B_Nueva As System.Windows.Forms.Button
    Private WithEvents CB_Rutas As System.Windows.Forms.ComboBox
    Private WithEvents L_Rutas As System.Windows.Forms.Label
    Private WithEvents B_Propiedades As System.Windows.Forms.Button
    Private WithEvents Col_Puntos As System.Windows.Forms.ColumnHeader
    Private WithEvents B_Configurar As System.Windows.Forms.Button
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
End Class
