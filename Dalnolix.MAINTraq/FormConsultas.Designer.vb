Partial Friend Class FormConsultas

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents MP As System.Windows.Forms.MainMenu
    Private WithEvents MI_MaquinasEnAlarma As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasConObs As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasSinDiag As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasParadas As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasMedidasUltSem As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasNoMedidasMes As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasPersonalizada As System.Windows.Forms.MenuItem
    Private WithEvents MI_DiagSinCumplir As System.Windows.Forms.MenuItem
    Private WithEvents MI_DiagUltSem As System.Windows.Forms.MenuItem
    Private WithEvents MI_DiagDeMaqObs As System.Windows.Forms.MenuItem
    Private WithEvents MI_DiagDeMaq As System.Windows.Forms.MenuItem
    Private WithEvents MI_DiagPersonalizada As System.Windows.Forms.MenuItem
    Private WithEvents MI_MantenimientosFecha As System.Windows.Forms.MenuItem
    Private WithEvents MI_MantenimientosMaquina As System.Windows.Forms.MenuItem
    Private WithEvents MI_MantenimientosBuscar As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasSep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasSep2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_MaquinasSep3 As System.Windows.Forms.MenuItem
    Private WithEvents MI_DiagSep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_DiagSep2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_MantenimientosSep1 As System.Windows.Forms.MenuItem
    Private WithEvents PanelFondo As System.Windows.Forms.Panel
    Private WithEvents MI_DiagDeFalla As System.Windows.Forms.MenuItem
    Private WithEvents LV_Maquinas As System.Windows.Forms.ListView
    Private WithEvents P_ListViews As System.Windows.Forms.Panel
    Private WithEvents CM_Nombre As System.Windows.Forms.ColumnHeader
    Private WithEvents CM_Carpeta As System.Windows.Forms.ColumnHeader
    Private WithEvents CM_Fecha As System.Windows.Forms.ColumnHeader
    Private WithEvents CM_Diagnostico As System.Windows.Forms.ColumnHeader
    Private WithEvents LV_Diagnosticos As System.Windows.Forms.ListView
    Private WithEvents CD_Carpeta As System.Windows.Forms.ColumnHeader
    Private WithEvents CD_Fecha As System.Windows.Forms.ColumnHeader
    Private WithEvents CD_Diagnostico As System.Windows.Forms.ColumnHeader
    Private WithEvents CD_Maquina As System.Windows.Forms.ColumnHeader
    Private WithEvents CD_Falla As System.Windows.Forms.ColumnHeader
    Private WithEvents MI_NuncaMedidas As System.Windows.Forms.MenuItem
    Private WithEvents PDocument As System.Drawing.Printing.PrintDocument
    Private WithEvents PB_Dalnolix As System.Windows.Forms.PictureBox
    Private WithEvents IL_Maquinas As System.Windows.Forms.ImageList
    Private WithEvents CM_Detalle As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Detalle As System.Windows.Forms.MenuItem
    Private WithEvents IL_Diag As System.Windows.Forms.ImageList
    Private WithEvents CD_Prioridad As System.Windows.Forms.ColumnHeader
    Private WithEvents MI_Prioridad As System.Windows.Forms.MenuItem
    Private WithEvents MI_AltaPrioridad As System.Windows.Forms.MenuItem
    Private WithEvents MI_MediaPrioridad As System.Windows.Forms.MenuItem
    Private WithEvents MI_BajaPrioridad As System.Windows.Forms.MenuItem
    Private WithEvents MI_SinPrioridad As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Private WithEvents B_Imprimir As System.Windows.Forms.Button
    Private WithEvents SB As System.Windows.Forms.StatusBar
    Private WithEvents CMant_Carpeta As System.Windows.Forms.ColumnHeader
    Private WithEvents CMant_Maquina As System.Windows.Forms.ColumnHeader
    Private WithEvents CMant_Mantenimiento As System.Windows.Forms.ColumnHeader
    Private WithEvents CMant_Fecha As System.Windows.Forms.ColumnHeader
    Private WithEvents CMant_Descripcion As System.Windows.Forms.ColumnHeader
    Private WithEvents LV_Mantenimientos As System.Windows.Forms.ListView

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormConsultas))
        Me.LV_Maquinas = New System.Windows.Forms.ListView
        Me.CM_Carpeta = New System.Windows.Forms.ColumnHeader
        Me.CM_Nombre = New System.Windows.Forms.ColumnHeader
        Me.CM_Fecha = New System.Windows.Forms.ColumnHeader
        Me.CM_Diagnostico = New System.Windows.Forms.ColumnHeader
        Me.IL_Maquinas = New System.Windows.Forms.ImageList(Me.components)
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.MP = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasEnAlarma = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasSep1 = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasSinDiag = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasConObs = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasParadas = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasSep2 = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasMedidasUltSem = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasNoMedidasMes = New System.Windows.Forms.MenuItem
        Me.MI_NuncaMedidas = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasSep3 = New System.Windows.Forms.MenuItem
        Me.MI_MaquinasPersonalizada = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MI_DiagSinCumplir = New System.Windows.Forms.MenuItem
        Me.MI_DiagUltSem = New System.Windows.Forms.MenuItem
        Me.MI_DiagDeMaqObs = New System.Windows.Forms.MenuItem
        Me.MI_DiagSep1 = New System.Windows.Forms.MenuItem
        Me.MI_DiagDeMaq = New System.Windows.Forms.MenuItem
        Me.MI_DiagDeFalla = New System.Windows.Forms.MenuItem
        Me.MI_Prioridad = New System.Windows.Forms.MenuItem
        Me.MI_AltaPrioridad = New System.Windows.Forms.MenuItem
        Me.MI_MediaPrioridad = New System.Windows.Forms.MenuItem
        Me.MI_BajaPrioridad = New System.Windows.Forms.MenuItem
        Me.MI_SinPrioridad = New System.Windows.Forms.MenuItem
        Me.MI_DiagSep2 = New System.Windows.Forms.MenuItem
        Me.MI_DiagPersonalizada = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MI_MantenimientosFecha = New System.Windows.Forms.MenuItem
        Me.MI_MantenimientosMaquina = New System.Windows.Forms.MenuItem
        Me.MI_MantenimientosSep1 = New System.Windows.Forms.MenuItem
        Me.MI_MantenimientosBuscar = New System.Windows.Forms.MenuItem
        Me.P_ListViews = New System.Windows.Forms.Panel
        Me.LV_Diagnosticos = New System.Windows.Forms.ListView
        Me.CD_Carpeta = New System.Windows.Forms.ColumnHeader
        Me.CD_Maquina = New System.Windows.Forms.ColumnHeader
        Me.CD_Diagnostico = New System.Windows.Forms.ColumnHeader
        Me.CD_Prioridad = New System.Windows.Forms.ColumnHeader
        Me.CD_Fecha = New System.Windows.Forms.ColumnHeader
        Me.CD_Falla = New System.Windows.Forms.ColumnHeader
        Me.IL_Diag = New System.Windows.Forms.ImageList(Me.components)
        Me.LV_Mantenimientos = New System.Windows.Forms.ListView
        Me.CMant_Carpeta = New System.Windows.Forms.ColumnHeader
        Me.CMant_Maquina = New System.Windows.Forms.ColumnHeader
        Me.CMant_Mantenimiento = New System.Windows.Forms.ColumnHeader
        Me.CMant_Fecha = New System.Windows.Forms.ColumnHeader
        Me.CMant_Descripcion = New System.Windows.Forms.ColumnHeader
        Me.PanelFondo = New System.Windows.Forms.Panel
        Me.PDocument = New System.Drawing.Printing.PrintDocument
        Me.PB_Dalnolix = New System.Windows.Forms.PictureBox
        Me.CM_Detalle = New System.Windows.Forms.ContextMenu
        Me.MI_Detalle = New System.Windows.Forms.MenuItem
        Me.B_Imprimir = New System.Windows.Forms.Button
        Me.SB = New System.Windows.Forms.StatusBar
        Me.P_ListViews.SuspendLayout()
        Me.PanelFondo.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV_Maquinas
        '
        Me.LV_Maquinas.AccessibleDescription = resources.GetString("LV_Maquinas.AccessibleDescription")
        Me.LV_Maquinas.AccessibleName = resources.GetString("LV_Maquinas.AccessibleName")
        Me.LV_Maquinas.Alignment = CType(resources.GetObject("LV_Maquinas.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Maquinas.Anchor = CType(resources.GetObject("LV_Maquinas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Maquinas.AutoArrange = False
        Me.LV_Maquinas.BackgroundImage = CType(resources.GetObject("LV_Maquinas.BackgroundImage"), System.Drawing.Image)
        Me.LV_Maquinas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CM_Carpeta, Me.CM_Nombre, Me.CM_Fecha, Me.CM_Diagnostico})
        Me.LV_Maquinas.Dock = CType(resources.GetObject("LV_Maquinas.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Maquinas.Enabled = CType(resources.GetObject("LV_Maquinas.Enabled"), Boolean)
        Me.LV_Maquinas.Font = CType(resources.GetObject("LV_Maquinas.Font"), System.Drawing.Font)
        Me.LV_Maquinas.FullRowSelect = True
        Me.LV_Maquinas.ImeMode = CType(resources.GetObject("LV_Maquinas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Maquinas.LabelWrap = CType(resources.GetObject("LV_Maquinas.LabelWrap"), Boolean)
        Me.LV_Maquinas.Location = CType(resources.GetObject("LV_Maquinas.Location"), System.Drawing.Point)
        Me.LV_Maquinas.MultiSelect = False
        Me.LV_Maquinas.Name = "LV_Maquinas"
        Me.LV_Maquinas.RightToLeft = CType(resources.GetObject("LV_Maquinas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Maquinas.Size = CType(resources.GetObject("LV_Maquinas.Size"), System.Drawing.Size)
        Me.LV_Maquinas.SmallImageList = Me.IL_Maquinas
        Me.LV_Maquinas.TabIndex = CType(resources.GetObject("LV_Maquinas.TabIndex"), Integer)
        Me.LV_Maquinas.Text = resources.GetString("LV_Maquinas.Text")
        Me.LV_Maquinas.View = System.Windows.Forms.View.Details
        Me.LV_Maquinas.Visible = CType(resources.GetObject("LV_Maquinas.Visible"), Boolean)
        '
        'CM_Carpeta
        '
        Me.CM_Carpeta.Text = resources.GetString("CM_Carpeta.Text")
        Me.CM_Carpeta.TextAlign = CType(resources.GetObject("CM_Carpeta.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CM_Carpeta.Width = CType(resources.GetObject("CM_Carpeta.Width"), Integer)
        '
        'CM_Nombre
        '
        Me.CM_Nombre.Text = resources.GetString("CM_Nombre.Text")
        Me.CM_Nombre.TextAlign = CType(resources.GetObject("CM_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CM_Nombre.Width = CType(resources.GetObject("CM_Nombre.Width"), Integer)
        '
        'CM_Fecha
        '
        Me.CM_Fecha.Text = resources.GetString("CM_Fecha.Text")
        Me.CM_Fecha.TextAlign = CType(resources.GetObject("CM_Fecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CM_Fecha.Width = CType(resources.GetObject("CM_Fecha.Width"), Integer)
        '
        'CM_Diagnostico
        '
        Me.CM_Diagnostico.Text = resources.GetString("CM_Diagnostico.Text")
        Me.CM_Diagnostico.TextAlign = CType(resources.GetObject("CM_Diagnostico.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CM_Diagnostico.Width = CType(resources.GetObject("CM_Diagnostico.Width"), Integer)
        '
        'IL_Maquinas
        '
        Me.IL_Maquinas.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Maquinas.ImageSize = CType(resources.GetObject("IL_Maquinas.ImageSize"), System.Drawing.Size)
        Me.IL_Maquinas.ImageStream = CType(resources.GetObject("IL_Maquinas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Maquinas.TransparentColor = System.Drawing.Color.White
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
        'MP
        '
        Me.MP.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        Me.MP.RightToLeft = CType(resources.GetObject("MP.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_MaquinasEnAlarma, Me.MI_MaquinasSep1, Me.MI_MaquinasSinDiag, Me.MI_MaquinasConObs, Me.MI_MaquinasParadas, Me.MI_MaquinasSep2, Me.MI_MaquinasMedidasUltSem, Me.MI_MaquinasNoMedidasMes, Me.MI_NuncaMedidas, Me.MI_MaquinasSep3, Me.MI_MaquinasPersonalizada})
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'MI_MaquinasEnAlarma
        '
        Me.MI_MaquinasEnAlarma.Enabled = CType(resources.GetObject("MI_MaquinasEnAlarma.Enabled"), Boolean)
        Me.MI_MaquinasEnAlarma.Index = 0
        Me.MI_MaquinasEnAlarma.Shortcut = CType(resources.GetObject("MI_MaquinasEnAlarma.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasEnAlarma.ShowShortcut = CType(resources.GetObject("MI_MaquinasEnAlarma.ShowShortcut"), Boolean)
        Me.MI_MaquinasEnAlarma.Text = resources.GetString("MI_MaquinasEnAlarma.Text")
        Me.MI_MaquinasEnAlarma.Visible = CType(resources.GetObject("MI_MaquinasEnAlarma.Visible"), Boolean)
        '
        'MI_MaquinasSep1
        '
        Me.MI_MaquinasSep1.Enabled = CType(resources.GetObject("MI_MaquinasSep1.Enabled"), Boolean)
        Me.MI_MaquinasSep1.Index = 1
        Me.MI_MaquinasSep1.Shortcut = CType(resources.GetObject("MI_MaquinasSep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasSep1.ShowShortcut = CType(resources.GetObject("MI_MaquinasSep1.ShowShortcut"), Boolean)
        Me.MI_MaquinasSep1.Text = resources.GetString("MI_MaquinasSep1.Text")
        Me.MI_MaquinasSep1.Visible = CType(resources.GetObject("MI_MaquinasSep1.Visible"), Boolean)
        '
        'MI_MaquinasSinDiag
        '
        Me.MI_MaquinasSinDiag.Enabled = CType(resources.GetObject("MI_MaquinasSinDiag.Enabled"), Boolean)
        Me.MI_MaquinasSinDiag.Index = 2
        Me.MI_MaquinasSinDiag.Shortcut = CType(resources.GetObject("MI_MaquinasSinDiag.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasSinDiag.ShowShortcut = CType(resources.GetObject("MI_MaquinasSinDiag.ShowShortcut"), Boolean)
        Me.MI_MaquinasSinDiag.Text = resources.GetString("MI_MaquinasSinDiag.Text")
        Me.MI_MaquinasSinDiag.Visible = CType(resources.GetObject("MI_MaquinasSinDiag.Visible"), Boolean)
        '
        'MI_MaquinasConObs
        '
        Me.MI_MaquinasConObs.Enabled = CType(resources.GetObject("MI_MaquinasConObs.Enabled"), Boolean)
        Me.MI_MaquinasConObs.Index = 3
        Me.MI_MaquinasConObs.Shortcut = CType(resources.GetObject("MI_MaquinasConObs.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasConObs.ShowShortcut = CType(resources.GetObject("MI_MaquinasConObs.ShowShortcut"), Boolean)
        Me.MI_MaquinasConObs.Text = resources.GetString("MI_MaquinasConObs.Text")
        Me.MI_MaquinasConObs.Visible = CType(resources.GetObject("MI_MaquinasConObs.Visible"), Boolean)
        '
        'MI_MaquinasParadas
        '
        Me.MI_MaquinasParadas.Enabled = CType(resources.GetObject("MI_MaquinasParadas.Enabled"), Boolean)
        Me.MI_MaquinasParadas.Index = 4
        Me.MI_MaquinasParadas.Shortcut = CType(resources.GetObject("MI_MaquinasParadas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasParadas.ShowShortcut = CType(resources.GetObject("MI_MaquinasParadas.ShowShortcut"), Boolean)
        Me.MI_MaquinasParadas.Text = resources.GetString("MI_MaquinasParadas.Text")
        Me.MI_MaquinasParadas.Visible = CType(resources.GetObject("MI_MaquinasParadas.Visible"), Boolean)
        '
        'MI_MaquinasSep2
        '
        Me.MI_MaquinasSep2.Enabled = CType(resources.GetObject("MI_MaquinasSep2.Enabled"), Boolean)
        Me.MI_MaquinasSep2.Index = 5
        Me.MI_MaquinasSep2.Shortcut = CType(resources.GetObject("MI_MaquinasSep2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasSep2.ShowShortcut = CType(resources.GetObject("MI_MaquinasSep2.ShowShortcut"), Boolean)
        Me.MI_MaquinasSep2.Text = resources.GetString("MI_MaquinasSep2.Text")
        Me.MI_MaquinasSep2.Visible = CType(resources.GetObject("MI_MaquinasSep2.Visible"), Boolean)
        '
        'MI_MaquinasMedidasUltSem
        '
        Me.MI_MaquinasMedidasUltSem.Enabled = CType(resources.GetObject("MI_MaquinasMedidasUltSem.Enabled"), Boolean)
        Me.MI_MaquinasMedidasUltSem.Index = 6
        Me.MI_MaquinasMedidasUltSem.Shortcut = CType(resources.GetObject("MI_MaquinasMedidasUltSem.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasMedidasUltSem.ShowShortcut = CType(resources.GetObject("MI_MaquinasMedidasUltSem.ShowShortcut"), Boolean)
        Me.MI_MaquinasMedidasUltSem.Text = resources.GetString("MI_MaquinasMedidasUltSem.Text")
        Me.MI_MaquinasMedidasUltSem.Visible = CType(resources.GetObject("MI_MaquinasMedidasUltSem.Visible"), Boolean)
        '
        'MI_MaquinasNoMedidasMes
        '
        Me.MI_MaquinasNoMedidasMes.Enabled = CType(resources.GetObject("MI_MaquinasNoMedidasMes.Enabled"), Boolean)
        Me.MI_MaquinasNoMedidasMes.Index = 7
        Me.MI_MaquinasNoMedidasMes.Shortcut = CType(resources.GetObject("MI_MaquinasNoMedidasMes.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasNoMedidasMes.ShowShortcut = CType(resources.GetObject("MI_MaquinasNoMedidasMes.ShowShortcut"), Boolean)
        Me.MI_MaquinasNoMedidasMes.Text = resources.GetString("MI_MaquinasNoMedidasMes.Text")
        Me.MI_MaquinasNoMedidasMes.Visible = CType(resources.GetObject("MI_MaquinasNoMedidasMes.Visible"), Boolean)
        '
        'MI_NuncaMedidas
        '
        Me.MI_NuncaMedidas.Enabled = CType(resources.GetObject("MI_NuncaMedidas.Enabled"), Boolean)
        Me.MI_NuncaMedidas.Index = 8
        Me.MI_NuncaMedidas.Shortcut = CType(resources.GetObject("MI_NuncaMedidas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuncaMedidas.ShowShortcut = CType(resources.GetObject("MI_NuncaMedidas.ShowShortcut"), Boolean)
        Me.MI_NuncaMedidas.Text = resources.GetString("MI_NuncaMedidas.Text")
        Me.MI_NuncaMedidas.Visible = CType(resources.GetObject("MI_NuncaMedidas.Visible"), Boolean)
        '
        'MI_MaquinasSep3
        '
        Me.MI_MaquinasSep3.Enabled = CType(resources.GetObject("MI_MaquinasSep3.Enabled"), Boolean)
        Me.MI_MaquinasSep3.Index = 9
        Me.MI_MaquinasSep3.Shortcut = CType(resources.GetObject("MI_MaquinasSep3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasSep3.ShowShortcut = CType(resources.GetObject("MI_MaquinasSep3.ShowShortcut"), Boolean)
        Me.MI_MaquinasSep3.Text = resources.GetString("MI_MaquinasSep3.Text")
        Me.MI_MaquinasSep3.Visible = CType(resources.GetObject("MI_MaquinasSep3.Visible"), Boolean)
        '
        'MI_MaquinasPersonalizada
        '
        Me.MI_MaquinasPersonalizada.Enabled = CType(resources.GetObject("MI_MaquinasPersonalizada.Enabled"), Boolean)
        Me.MI_MaquinasPersonalizada.Index = 10
        Me.MI_MaquinasPersonalizada.Shortcut = CType(resources.GetObject("MI_MaquinasPersonalizada.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MaquinasPersonalizada.ShowShortcut = CType(resources.GetObject("MI_MaquinasPersonalizada.ShowShortcut"), Boolean)
        Me.MI_MaquinasPersonalizada.Text = resources.GetString("MI_MaquinasPersonalizada.Text")
        Me.MI_MaquinasPersonalizada.Visible = CType(resources.GetObject("MI_MaquinasPersonalizada.Visible"), Boolean)
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = CType(resources.GetObject("MenuItem2.Enabled"), Boolean)
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_DiagSinCumplir, Me.MI_DiagUltSem, Me.MI_DiagDeMaqObs, Me.MI_DiagSep1, Me.MI_DiagDeMaq, Me.MI_DiagDeFalla, Me.MI_Prioridad, Me.MI_DiagSep2, Me.MI_DiagPersonalizada})
        Me.MenuItem2.Shortcut = CType(resources.GetObject("MenuItem2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem2.ShowShortcut = CType(resources.GetObject("MenuItem2.ShowShortcut"), Boolean)
        Me.MenuItem2.Text = resources.GetString("MenuItem2.Text")
        Me.MenuItem2.Visible = CType(resources.GetObject("MenuItem2.Visible"), Boolean)
        '
        'MI_DiagSinCumplir
        '
        Me.MI_DiagSinCumplir.Enabled = CType(resources.GetObject("MI_DiagSinCumplir.Enabled"), Boolean)
        Me.MI_DiagSinCumplir.Index = 0
        Me.MI_DiagSinCumplir.Shortcut = CType(resources.GetObject("MI_DiagSinCumplir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagSinCumplir.ShowShortcut = CType(resources.GetObject("MI_DiagSinCumplir.ShowShortcut"), Boolean)
        Me.MI_DiagSinCumplir.Text = resources.GetString("MI_DiagSinCumplir.Text")
        Me.MI_DiagSinCumplir.Visible = CType(resources.GetObject("MI_DiagSinCumplir.Visible"), Boolean)
        '
        'MI_DiagUltSem
        '
        Me.MI_DiagUltSem.Enabled = CType(resources.GetObject("MI_DiagUltSem.Enabled"), Boolean)
        Me.MI_DiagUltSem.Index = 1
        Me.MI_DiagUltSem.Shortcut = CType(resources.GetObject("MI_DiagUltSem.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagUltSem.ShowShortcut = CType(resources.GetObject("MI_DiagUltSem.ShowShortcut"), Boolean)
        Me.MI_DiagUltSem.Text = resources.GetString("MI_DiagUltSem.Text")
        Me.MI_DiagUltSem.Visible = CType(resources.GetObject("MI_DiagUltSem.Visible"), Boolean)
        '
        'MI_DiagDeMaqObs
        '
        Me.MI_DiagDeMaqObs.Enabled = CType(resources.GetObject("MI_DiagDeMaqObs.Enabled"), Boolean)
        Me.MI_DiagDeMaqObs.Index = 2
        Me.MI_DiagDeMaqObs.Shortcut = CType(resources.GetObject("MI_DiagDeMaqObs.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagDeMaqObs.ShowShortcut = CType(resources.GetObject("MI_DiagDeMaqObs.ShowShortcut"), Boolean)
        Me.MI_DiagDeMaqObs.Text = resources.GetString("MI_DiagDeMaqObs.Text")
        Me.MI_DiagDeMaqObs.Visible = CType(resources.GetObject("MI_DiagDeMaqObs.Visible"), Boolean)
        '
        'MI_DiagSep1
        '
        Me.MI_DiagSep1.Enabled = CType(resources.GetObject("MI_DiagSep1.Enabled"), Boolean)
        Me.MI_DiagSep1.Index = 3
        Me.MI_DiagSep1.Shortcut = CType(resources.GetObject("MI_DiagSep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagSep1.ShowShortcut = CType(resources.GetObject("MI_DiagSep1.ShowShortcut"), Boolean)
        Me.MI_DiagSep1.Text = resources.GetString("MI_DiagSep1.Text")
        Me.MI_DiagSep1.Visible = CType(resources.GetObject("MI_DiagSep1.Visible"), Boolean)
        '
        'MI_DiagDeMaq
        '
        Me.MI_DiagDeMaq.Enabled = CType(resources.GetObject("MI_DiagDeMaq.Enabled"), Boolean)
        Me.MI_DiagDeMaq.Index = 4
        Me.MI_DiagDeMaq.Shortcut = CType(resources.GetObject("MI_DiagDeMaq.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagDeMaq.ShowShortcut = CType(resources.GetObject("MI_DiagDeMaq.ShowShortcut"), Boolean)
        Me.MI_DiagDeMaq.Text = resources.GetString("MI_DiagDeMaq.Text")
        Me.MI_DiagDeMaq.Visible = CType(resources.GetObject("MI_DiagDeMaq.Visible"), Boolean)
        '
        'MI_DiagDeFalla
        '
        Me.MI_DiagDeFalla.Enabled = CType(resources.GetObject("MI_DiagDeFalla.Enabled"), Boolean)
        Me.MI_DiagDeFalla.Index = 5
        Me.MI_DiagDeFalla.Shortcut = CType(resources.GetObject("MI_DiagDeFalla.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagDeFalla.ShowShortcut = CType(resources.GetObject("MI_DiagDeFalla.ShowShortcut"), Boolean)
        Me.MI_DiagDeFalla.Text = resources.GetString("MI_DiagDeFalla.Text")
        Me.MI_DiagDeFalla.Visible = CType(resources.GetObject("MI_DiagDeFalla.Visible"), Boolean)
        '
        'MI_Prioridad
        '
        Me.MI_Prioridad.Enabled = CType(resources.GetObject("MI_Prioridad.Enabled"), Boolean)
        Me.MI_Prioridad.Index = 6
        Me.MI_Prioridad.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AltaPrioridad, Me.MI_MediaPrioridad, Me.MI_BajaPrioridad, Me.MI_SinPrioridad})
        Me.MI_Prioridad.Shortcut = CType(resources.GetObject("MI_Prioridad.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Prioridad.ShowShortcut = CType(resources.GetObject("MI_Prioridad.ShowShortcut"), Boolean)
        Me.MI_Prioridad.Text = resources.GetString("MI_Prioridad.Text")
        Me.MI_Prioridad.Visible = CType(resources.GetObject("MI_Prioridad.Visible"), Boolean)
        '
        'MI_AltaPrioridad
        '
        Me.MI_AltaPrioridad.Enabled = CType(resources.GetObject("MI_AltaPrioridad.Enabled"), Boolean)
        Me.MI_AltaPrioridad.Index = 0
        Me.MI_AltaPrioridad.Shortcut = CType(resources.GetObject("MI_AltaPrioridad.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AltaPrioridad.ShowShortcut = CType(resources.GetObject("MI_AltaPrioridad.ShowShortcut"), Boolean)
        Me.MI_AltaPrioridad.Text = resources.GetString("MI_AltaPrioridad.Text")
        Me.MI_AltaPrioridad.Visible = CType(resources.GetObject("MI_AltaPrioridad.Visible"), Boolean)
        '
        'MI_MediaPrioridad
        '
        Me.MI_MediaPrioridad.Enabled = CType(resources.GetObject("MI_MediaPrioridad.Enabled"), Boolean)
        Me.MI_MediaPrioridad.Index = 1
        Me.MI_MediaPrioridad.Shortcut = CType(resources.GetObject("MI_MediaPrioridad.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MediaPrioridad.ShowShortcut = CType(resources.GetObject("MI_MediaPrioridad.ShowShortcut"), Boolean)
        Me.MI_MediaPrioridad.Text = resources.GetString("MI_MediaPrioridad.Text")
        Me.MI_MediaPrioridad.Visible = CType(resources.GetObject("MI_MediaPrioridad.Visible"), Boolean)
        '
        'MI_BajaPrioridad
        '
        Me.MI_BajaPrioridad.Enabled = CType(resources.GetObject("MI_BajaPrioridad.Enabled"), Boolean)
        Me.MI_BajaPrioridad.Index = 2
        Me.MI_BajaPrioridad.Shortcut = CType(resources.GetObject("MI_BajaPrioridad.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_BajaPrioridad.ShowShortcut = CType(resources.GetObject("MI_BajaPrioridad.ShowShortcut"), Boolean)
        Me.MI_BajaPrioridad.Text = resources.GetString("MI_BajaPrioridad.Text")
        Me.MI_BajaPrioridad.Visible = CType(resources.GetObject("MI_BajaPrioridad.Visible"), Boolean)
        '
        'MI_SinPrioridad
        '
        Me.MI_SinPrioridad.Enabled = CType(resources.GetObject("MI_SinPrioridad.Enabled"), Boolean)
        Me.MI_SinPrioridad.Index = 3
        Me.MI_SinPrioridad.Shortcut = CType(resources.GetObject("MI_SinPrioridad.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_SinPrioridad.ShowShortcut = CType(resources.GetObject("MI_SinPrioridad.ShowShortcut"), Boolean)
        Me.MI_SinPrioridad.Text = resources.GetString("MI_SinPrioridad.Text")
        Me.MI_SinPrioridad.Visible = CType(resources.GetObject("MI_SinPrioridad.Visible"), Boolean)
        '
        'MI_DiagSep2
        '
        Me.MI_DiagSep2.Enabled = CType(resources.GetObject("MI_DiagSep2.Enabled"), Boolean)
        Me.MI_DiagSep2.Index = 7
        Me.MI_DiagSep2.Shortcut = CType(resources.GetObject("MI_DiagSep2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagSep2.ShowShortcut = CType(resources.GetObject("MI_DiagSep2.ShowShortcut"), Boolean)
        Me.MI_DiagSep2.Text = resources.GetString("MI_DiagSep2.Text")
        Me.MI_DiagSep2.Visible = CType(resources.GetObject("MI_DiagSep2.Visible"), Boolean)
        '
        'MI_DiagPersonalizada
        '
        Me.MI_DiagPersonalizada.Enabled = CType(resources.GetObject("MI_DiagPersonalizada.Enabled"), Boolean)
        Me.MI_DiagPersonalizada.Index = 8
        Me.MI_DiagPersonalizada.Shortcut = CType(resources.GetObject("MI_DiagPersonalizada.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DiagPersonalizada.ShowShortcut = CType(resources.GetObject("MI_DiagPersonalizada.ShowShortcut"), Boolean)
        Me.MI_DiagPersonalizada.Text = resources.GetString("MI_DiagPersonalizada.Text")
        Me.MI_DiagPersonalizada.Visible = CType(resources.GetObject("MI_DiagPersonalizada.Visible"), Boolean)
        '
        'MenuItem3
        '
        Me.MenuItem3.Enabled = CType(resources.GetObject("MenuItem3.Enabled"), Boolean)
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_MantenimientosFecha, Me.MI_MantenimientosMaquina, Me.MI_MantenimientosSep1, Me.MI_MantenimientosBuscar})
        Me.MenuItem3.Shortcut = CType(resources.GetObject("MenuItem3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem3.ShowShortcut = CType(resources.GetObject("MenuItem3.ShowShortcut"), Boolean)
        Me.MenuItem3.Text = resources.GetString("MenuItem3.Text")
        Me.MenuItem3.Visible = CType(resources.GetObject("MenuItem3.Visible"), Boolean)
        '
        'MI_MantenimientosFecha
        '
        Me.MI_MantenimientosFecha.Enabled = CType(resources.GetObject("MI_MantenimientosFecha.Enabled"), Boolean)
        Me.MI_MantenimientosFecha.Index = 0
        Me.MI_MantenimientosFecha.Shortcut = CType(resources.GetObject("MI_MantenimientosFecha.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MantenimientosFecha.ShowShortcut = CType(resources.GetObject("MI_MantenimientosFecha.ShowShortcut"), Boolean)
        Me.MI_MantenimientosFecha.Text = resources.GetString("MI_MantenimientosFecha.Text")
        Me.MI_MantenimientosFecha.Visible = CType(resources.GetObject("MI_MantenimientosFecha.Visible"), Boolean)
        '
        'MI_MantenimientosMaquina
        '
        Me.MI_MantenimientosMaquina.Enabled = CType(resources.GetObject("MI_MantenimientosMaquina.Enabled"), Boolean)
        Me.MI_MantenimientosMaquina.Index = 1
        Me.MI_MantenimientosMaquina.Shortcut = CType(resources.GetObject("MI_MantenimientosMaquina.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MantenimientosMaquina.ShowShortcut = CType(resources.GetObject("MI_MantenimientosMaquina.ShowShortcut"), Boolean)
        Me.MI_MantenimientosMaquina.Text = resources.GetString("MI_MantenimientosMaquina.Text")
        Me.MI_MantenimientosMaquina.Visible = CType(resources.GetObject("MI_MantenimientosMaquina.Visible"), Boolean)
        '
        'MI_MantenimientosSep1
        '
        Me.MI_MantenimientosSep1.Enabled = CType(resources.GetObject("MI_MantenimientosSep1.Enabled"), Boolean)
        Me.MI_MantenimientosSep1.Index = 2
        Me.MI_MantenimientosSep1.Shortcut = CType(resources.GetObject("MI_MantenimientosSep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MantenimientosSep1.ShowShortcut = CType(resources.GetObject("MI_MantenimientosSep1.ShowShortcut"), Boolean)
        Me.MI_MantenimientosSep1.Text = resources.GetString("MI_MantenimientosSep1.Text")
        Me.MI_MantenimientosSep1.Visible = CType(resources.GetObject("MI_MantenimientosSep1.Visible"), Boolean)
        '
        'MI_MantenimientosBuscar
        '
        Me.MI_MantenimientosBuscar.Enabled = CType(resources.GetObject("MI_MantenimientosBuscar.Enabled"), Boolean)
        Me.MI_MantenimientosBuscar.Index = 3
        Me.MI_MantenimientosBuscar.Shortcut = CType(resources.GetObject("MI_MantenimientosBuscar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MantenimientosBuscar.ShowShortcut = CType(resources.GetObject("MI_MantenimientosBuscar.ShowShortcut"), Boolean)
        Me.MI_MantenimientosBuscar.Text = resources.GetString("MI_MantenimientosBuscar.Text")
        Me.MI_MantenimientosBuscar.Visible = CType(resources.GetObject("MI_MantenimientosBuscar.Visible"), Boolean)
        '
        'P_ListViews
        '
        Me.P_ListViews.AccessibleDescription = resources.GetString("P_ListViews.AccessibleDescription")
        Me.P_ListViews.AccessibleName = resources.GetString("P_ListViews.AccessibleName")
        Me.P_ListViews.Anchor = CType(resources.GetObject("P_ListViews.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_ListViews.AutoScroll = CType(resources.GetObject("P_ListViews.AutoScroll"), Boolean)
        Me.P_ListViews.AutoScrollMargin = CType(resources.GetObject("P_ListViews.AutoScrollMargin"), System.Drawing.Size)
        Me.P_ListViews.AutoScrollMinSize = CType(resources.GetObject("P_ListViews.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_ListViews.BackgroundImage = CType(resources.GetObject("P_ListViews.BackgroundImage"), System.Drawing.Image)
        Me.P_ListViews.Controls.Add(Me.LV_Diagnosticos)
        Me.P_ListViews.Controls.Add(Me.LV_Maquinas)
        Me.P_ListViews.Controls.Add(Me.LV_Mantenimientos)
        Me.P_ListViews.Dock = CType(resources.GetObject("P_ListViews.Dock"), System.Windows.Forms.DockStyle)
        Me.P_ListViews.Enabled = CType(resources.GetObject("P_ListViews.Enabled"), Boolean)
        Me.P_ListViews.Font = CType(resources.GetObject("P_ListViews.Font"), System.Drawing.Font)
        Me.P_ListViews.ImeMode = CType(resources.GetObject("P_ListViews.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_ListViews.Location = CType(resources.GetObject("P_ListViews.Location"), System.Drawing.Point)
        Me.P_ListViews.Name = "P_ListViews"
        Me.P_ListViews.RightToLeft = CType(resources.GetObject("P_ListViews.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_ListViews.Size = CType(resources.GetObject("P_ListViews.Size"), System.Drawing.Size)
        Me.P_ListViews.TabIndex = CType(resources.GetObject("P_ListViews.TabIndex"), Integer)
        Me.P_ListViews.Text = resources.GetString("P_ListViews.Text")
        Me.P_ListViews.Visible = CType(resources.GetObject("P_ListViews.Visible"), Boolean)
        '
        'LV_Diagnosticos
        '
        Me.LV_Diagnosticos.AccessibleDescription = resources.GetString("LV_Diagnosticos.AccessibleDescription")
        Me.LV_Diagnosticos.AccessibleName = resources.GetString("LV_Diagnosticos.AccessibleName")
        Me.LV_Diagnosticos.Alignment = CType(resources.GetObject("LV_Diagnosticos.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Diagnosticos.Anchor = CType(resources.GetObject("LV_Diagnosticos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Diagnosticos.BackgroundImage = CType(resources.GetObject("LV_Diagnosticos.BackgroundImage"), System.Drawing.Image)
        Me.LV_Diagnosticos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CD_Carpeta, Me.CD_Maquina, Me.CD_Diagnostico, Me.CD_Prioridad, Me.CD_Fecha, Me.CD_Falla})
        Me.LV_Diagnosticos.Dock = CType(resources.GetObject("LV_Diagnosticos.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Diagnosticos.Enabled = CType(resources.GetObject("LV_Diagnosticos.Enabled"), Boolean)
        Me.LV_Diagnosticos.Font = CType(resources.GetObject("LV_Diagnosticos.Font"), System.Drawing.Font)
        Me.LV_Diagnosticos.FullRowSelect = True
        Me.LV_Diagnosticos.ImeMode = CType(resources.GetObject("LV_Diagnosticos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Diagnosticos.LabelWrap = CType(resources.GetObject("LV_Diagnosticos.LabelWrap"), Boolean)
        Me.LV_Diagnosticos.Location = CType(resources.GetObject("LV_Diagnosticos.Location"), System.Drawing.Point)
        Me.LV_Diagnosticos.MultiSelect = False
        Me.LV_Diagnosticos.Name = "LV_Diagnosticos"
        Me.LV_Diagnosticos.RightToLeft = CType(resources.GetObject("LV_Diagnosticos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Diagnosticos.Size = CType(resources.GetObject("LV_Diagnosticos.Size"), System.Drawing.Size)
        Me.LV_Diagnosticos.SmallImageList = Me.IL_Diag
        Me.LV_Diagnosticos.TabIndex = CType(resources.GetObject("LV_Diagnosticos.TabIndex"), Integer)
        Me.LV_Diagnosticos.Text = resources.GetString("LV_Diagnosticos.Text")
        Me.LV_Diagnosticos.View = System.Windows.Forms.View.Details
        Me.LV_Diagnosticos.Visible = CType(resources.GetObject("LV_Diagnosticos.Visible"), Boolean)
        '
        'CD_Carpeta
        '
        Me.CD_Carpeta.Text = resources.GetString("CD_Carpeta.Text")
        Me.CD_Carpeta.TextAlign = CType(resources.GetObject("CD_Carpeta.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CD_Carpeta.Width = CType(resources.GetObject("CD_Carpeta.Width"), Integer)
        '
        'CD_Maquina
        '
        Me.CD_Maquina.Text = resources.GetString("CD_Maquina.Text")
        Me.CD_Maquina.TextAlign = CType(resources.GetObject("CD_Maquina.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CD_Maquina.Width = CType(resources.GetObject("CD_Maquina.Width"), Integer)
        '
        'CD_Diagnostico
        '
        Me.CD_Diagnostico.Text = resources.GetString("CD_Diagnostico.Text")
        Me.CD_Diagnostico.TextAlign = CType(resources.GetObject("CD_Diagnostico.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CD_Diagnostico.Width = CType(resources.GetObject("CD_Diagnostico.Width"), Integer)
        '
        'CD_Prioridad
        '
        Me.CD_Prioridad.Text = resources.GetString("CD_Prioridad.Text")
        Me.CD_Prioridad.TextAlign = CType(resources.GetObject("CD_Prioridad.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CD_Prioridad.Width = CType(resources.GetObject("CD_Prioridad.Width"), Integer)
        '
        'CD_Fecha
        '
        Me.CD_Fecha.Text = resources.GetString("CD_Fecha.Text")
        Me.CD_Fecha.TextAlign = CType(resources.GetObject("CD_Fecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CD_Fecha.Width = CType(resources.GetObject("CD_Fecha.Width"), Integer)
        '
        'CD_Falla
        '
        Me.CD_Falla.Text = resources.GetString("CD_Falla.Text")
        Me.CD_Falla.TextAlign = CType(resources.GetObject("CD_Falla.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CD_Falla.Width = CType(resources.GetObject("CD_Falla.Width"), Integer)
        '
        'IL_Diag
        '
        Me.IL_Diag.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Diag.ImageSize = CType(resources.GetObject("IL_Diag.ImageSize"), System.Drawing.Size)
        Me.IL_Diag.TransparentColor = System.Drawing.Color.White
        '
        'LV_Mantenimientos
        '
        Me.LV_Mantenimientos.AccessibleDescription = resources.GetString("LV_Mantenimientos.AccessibleDescription")
        Me.LV_Mantenimientos.AccessibleName = resources.GetString("LV_Mantenimientos.AccessibleName")
        Me.LV_Mantenimientos.Alignment = CType(resources.GetObject("LV_Mantenimientos.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Mantenimientos.Anchor = CType(resources.GetObject("LV_Mantenimientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Mantenimientos.BackgroundImage = CType(resources.GetObject("LV_Mantenimientos.BackgroundImage"), System.Drawing.Image)
        Me.LV_Mantenimientos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CMant_Carpeta, Me.CMant_Maquina, Me.CMant_Mantenimiento, Me.CMant_Fecha, Me.CMant_Descripcion})
        Me.LV_Mantenimientos.Dock = CType(resources.GetObject("LV_Mantenimientos.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Mantenimientos.Enabled = CType(resources.GetObject("LV_Mantenimientos.Enabled"), Boolean)
        Me.LV_Mantenimientos.Font = CType(resources.GetObject("LV_Mantenimientos.Font"), System.Drawing.Font)
        Me.LV_Mantenimientos.FullRowSelect = True
        Me.LV_Mantenimientos.ImeMode = CType(resources.GetObject("LV_Mantenimientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Mantenimientos.LabelWrap = CType(resources.GetObject("LV_Mantenimientos.LabelWrap"), Boolean)
        Me.LV_Mantenimientos.Location = CType(resources.GetObject("LV_Mantenimientos.Location"), System.Drawing.Point)
        Me.LV_Mantenimientos.MultiSelect = False
        Me.LV_Mantenimientos.Name = "LV_Mantenimientos"
        Me.LV_Mantenimientos.RightToLeft = CType(resources.GetObject("LV_Mantenimientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Mantenimientos.Size = CType(resources.GetObject("LV_Mantenimientos.Size"), System.Drawing.Size)
        Me.LV_Mantenimientos.SmallImageList = Me.IL_Diag
        Me.LV_Mantenimientos.TabIndex = CType(resources.GetObject("LV_Mantenimientos.TabIndex"), Integer)
        Me.LV_Mantenimientos.Text = resources.GetString("LV_Mantenimientos.Text")
        Me.LV_Mantenimientos.View = System.Windows.Forms.View.Details
        Me.LV_Mantenimientos.Visible = CType(resources.GetObject("LV_Mantenimientos.Visible"), Boolean)
        '
        'CMant_Carpeta
        '
        Me.CMant_Carpeta.Text = resources.GetString("CMant_Carpeta.Text")
        Me.CMant_Carpeta.TextAlign = CType(resources.GetObject("CMant_Carpeta.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CMant_Carpeta.Width = CType(resources.GetObject("CMant_Carpeta.Width"), Integer)
        '
        'CMant_Maquina
        '
        Me.CMant_Maquina.Text = resources.GetString("CMant_Maquina.Text")
        Me.CMant_Maquina.TextAlign = CType(resources.GetObject("CMant_Maquina.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CMant_Maquina.Width = CType(resources.GetObject("CMant_Maquina.Width"), Integer)
        '
        'CMant_Mantenimiento
        '
        Me.CMant_Mantenimiento.Text = resources.GetString("CMant_Mantenimiento.Text")
        Me.CMant_Mantenimiento.TextAlign = CType(resources.GetObject("CMant_Mantenimiento.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CMant_Mantenimiento.Width = CType(resources.GetObject("CMant_Mantenimiento.Width"), Integer)
        '
        'CMant_Fecha
        '
        Me.CMant_Fecha.Text = resources.GetString("CMant_Fecha.Text")
        Me.CMant_Fecha.TextAlign = CType(resources.GetObject("CMant_Fecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CMant_Fecha.Width = CType(resources.GetObject("CMant_Fecha.Width"), Integer)
        '
        'CMant_Descripcion
        '
        Me.CMant_Descripcion.Text = resources.GetString("CMant_Descripcion.Text")
        Me.CMant_Descripcion.TextAlign = CType(resources.GetObject("CMant_Descripcion.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CMant_Descripcion.Width = CType(resources.GetObject("CMant_Descripcion.Width"), Integer)
        '
        'PanelFondo
        '
        Me.PanelFondo.AccessibleDescription = resources.GetString("PanelFondo.AccessibleDescription")
        Me.PanelFondo.AccessibleName = resources.GetString("PanelFondo.AccessibleName")
        Me.PanelFondo.Anchor = CType(resources.GetObject("PanelFondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelFondo.AutoScroll = CType(resources.GetObject("PanelFondo.AutoScroll"), Boolean)
        Me.PanelFondo.AutoScrollMargin = CType(resources.GetObject("PanelFondo.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelFondo.AutoScrollMinSize = CType(resources.GetObject("PanelFondo.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelFondo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelFondo.BackgroundImage = CType(resources.GetObject("PanelFondo.BackgroundImage"), System.Drawing.Image)
        Me.PanelFondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFondo.Controls.Add(Me.P_ListViews)
        Me.PanelFondo.Dock = CType(resources.GetObject("PanelFondo.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelFondo.Enabled = CType(resources.GetObject("PanelFondo.Enabled"), Boolean)
        Me.PanelFondo.Font = CType(resources.GetObject("PanelFondo.Font"), System.Drawing.Font)
        Me.PanelFondo.ImeMode = CType(resources.GetObject("PanelFondo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelFondo.Location = CType(resources.GetObject("PanelFondo.Location"), System.Drawing.Point)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.RightToLeft = CType(resources.GetObject("PanelFondo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelFondo.Size = CType(resources.GetObject("PanelFondo.Size"), System.Drawing.Size)
        Me.PanelFondo.TabIndex = CType(resources.GetObject("PanelFondo.TabIndex"), Integer)
        Me.PanelFondo.Text = resources.GetString("PanelFondo.Text")
        Me.PanelFondo.Visible = CType(resources.GetObject("PanelFondo.Visible"), Boolean)
        '
        'PDocument
        '
        Me.PDocument.DocumentName = "Consultas"
        '
        'PB_Dalnolix
        '
        Me.PB_Dalnolix.AccessibleDescription = resources.GetString("PB_Dalnolix.AccessibleDescription")
        Me.PB_Dalnolix.AccessibleName = resources.GetString("PB_Dalnolix.AccessibleName")
        Me.PB_Dalnolix.Anchor = CType(resources.GetObject("PB_Dalnolix.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Dalnolix.BackgroundImage = CType(resources.GetObject("PB_Dalnolix.BackgroundImage"), System.Drawing.Image)
        Me.PB_Dalnolix.Dock = CType(resources.GetObject("PB_Dalnolix.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Dalnolix.Enabled = CType(resources.GetObject("PB_Dalnolix.Enabled"), Boolean)
        Me.PB_Dalnolix.Font = CType(resources.GetObject("PB_Dalnolix.Font"), System.Drawing.Font)
        Me.PB_Dalnolix.Image = CType(resources.GetObject("PB_Dalnolix.Image"), System.Drawing.Image)
        Me.PB_Dalnolix.ImeMode = CType(resources.GetObject("PB_Dalnolix.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Dalnolix.Location = CType(resources.GetObject("PB_Dalnolix.Location"), System.Drawing.Point)
        Me.PB_Dalnolix.Name = "PB_Dalnolix"
        Me.PB_Dalnolix.RightToLeft = CType(resources.GetObject("PB_Dalnolix.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Dalnolix.Size = CType(resources.GetObject("PB_Dalnolix.Size"), System.Drawing.Size)
        Me.PB_Dalnolix.SizeMode = CType(resources.GetObject("PB_Dalnolix.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Dalnolix.TabIndex = CType(resources.GetObject("PB_Dalnolix.TabIndex"), Integer)
        Me.PB_Dalnolix.TabStop = False
        Me.PB_Dalnolix.Text = resources.GetString("PB_Dalnolix.Text")
        Me.PB_Dalnolix.Visible = CType(resources.GetObject("PB_Dalnolix.Visible"), Boolean)
        '
        'CM_Detalle
        '
        Me.CM_Detalle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Detalle})
        Me.CM_Detalle.RightToLeft = CType(resources.GetObject("CM_Detalle.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Detalle
        '
        Me.MI_Detalle.Enabled = CType(resources.GetObject("MI_Detalle.Enabled"), Boolean)
        Me.MI_Detalle.Index = 0
        Me.MI_Detalle.Shortcut = CType(resources.GetObject("MI_Detalle.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Detalle.ShowShortcut = CType(resources.GetObject("MI_Detalle.ShowShortcut"), Boolean)
        Me.MI_Detalle.Text = resources.GetString("MI_Detalle.Text")
        Me.MI_Detalle.Visible = CType(resources.GetObject("MI_Detalle.Visible"), Boolean)
        '
        'B_Imprimir
        '
        Me.B_Imprimir.AccessibleDescription = resources.GetString("B_Imprimir.AccessibleDescription")
        Me.B_Imprimir.AccessibleName = resources.GetString("B_Imprimir.AccessibleName")
        Me.B_Imprimir.Anchor = CType(resources.GetObject("B_Imprimir.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Imprimir.BackgroundImage = CType(resources.GetObject("B_Imprimir.BackgroundImage"), System.Drawing.Image)
        Me.B_Imprimir.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Imprimir.Dock = CType(resources.GetObject("B_Imprimir.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Imprimir.Enabled = CType(resources.GetObject("B_Imprimir.Enabled"), Boolean)
        Me.B_Imprimir.FlatStyle = CType(resources.GetObject("B_Imprimir.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Imprimir.Font = CType(resources.GetObject("B_Imprimir.Font"), System.Drawing.Font)
        Me.B_Imprimir.Image = CType(resources.GetObject("B_Imprimir.Image"), System.Drawing.Image)
        Me.B_Imprimir.ImageAlign = CType(resources.GetObject("B_Imprimir.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Imprimir.ImageIndex = CType(resources.GetObject("B_Imprimir.ImageIndex"), Integer)
        Me.B_Imprimir.ImeMode = CType(resources.GetObject("B_Imprimir.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Imprimir.Location = CType(resources.GetObject("B_Imprimir.Location"), System.Drawing.Point)
        Me.B_Imprimir.Name = "B_Imprimir"
        Me.B_Imprimir.RightToLeft = CType(resources.GetObject("B_Imprimir.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Imprimir.Size = CType(resources.GetObject("B_Imprimir.Size"), System.Drawing.Size)
        Me.B_Imprimir.TabIndex = CType(resources.GetObject("B_Imprimir.TabIndex"), Integer)
        Me.B_Imprimir.Text = resources.GetString("B_Imprimir.Text")
        Me.B_Imprimir.TextAlign = CType(resources.GetObject("B_Imprimir.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Imprimir.Visible = CType(resources.GetObject("B_Imprimir.Visible"), Boolean)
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
        'FormConsultas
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
        Me.Controls.Add(Me.SB)
        Me.Controls.Add(Me.B_Imprimir)
        Me.Controls.Add(Me.PanelFondo)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Controls.Add(Me.PB_Dalnolix)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MP
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormConsultas"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_ListViews.ResumeLayout(False)
        Me.PanelFondo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
