Partial Class CtrlMaquina
    Inherits CtrlMAINTraqBase

    Private WithEvents P_Maquina As System.Windows.Forms.Panel
    Private WithEvents PB_Maquina As System.Windows.Forms.PictureBox
    Private WithEvents CM_PuntoTemp As System.Windows.Forms.ContextMenu
    Private WithEvents MIPuntoTemp_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoTemp_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoTemp_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents CM_PuntoCorr As System.Windows.Forms.ContextMenu
    Private WithEvents MIPuntoCorr_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoCorr_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoCorr_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents CM_PuntoVib As System.Windows.Forms.ContextMenu
    Private WithEvents MIPuntoVib_Nuevo As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_NAEsp As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_NAFdo As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_Pegar As System.Windows.Forms.MenuItem
    Private WithEvents CM_Maquina As System.Windows.Forms.ContextMenu
    Private WithEvents MIMaquina_Nuevo As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_NPVibraciones As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_NPTemperatura As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_NPCorriente As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Separador1 As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Evaluar As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Separador2 As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_FrecCarac As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Informes As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Reparaciones As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Separador3 As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Exportar As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Separador4 As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Pegar As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Separador5 As System.Windows.Forms.MenuItem
    Private WithEvents MIMaquina_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents IL_Botones As System.Windows.Forms.ImageList
    Private WithEvents P_Borde As System.Windows.Forms.Panel
    Private WithEvents MIPuntoTemp_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoCorr_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_Separador1 As System.Windows.Forms.MenuItem
    Private WithEvents MIPuntoVib_Separador2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_NuevoPuntoVib As System.Windows.Forms.MenuItem
    Private WithEvents MI_NuevoPuntoCor As System.Windows.Forms.MenuItem

    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CtrlMaquina))
        Me.P_Maquina = New System.Windows.Forms.Panel
        Me.PB_Maquina = New System.Windows.Forms.PictureBox
        Me.CM_Maquina = New System.Windows.Forms.ContextMenu
        Me.MIMaquina_Nuevo = New System.Windows.Forms.MenuItem
        Me.MI_NuevoPuntoVib = New System.Windows.Forms.MenuItem
        Me.MI_NuevoPuntoCor = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador1 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Evaluar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador2 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_FrecCarac = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Informes = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Reparaciones = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador3 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Exportar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador4 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Copiar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Pegar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Separador5 = New System.Windows.Forms.MenuItem
        Me.MIMaquina_Propiedades = New System.Windows.Forms.MenuItem
        Me.MIMaquina_NPVibraciones = New System.Windows.Forms.MenuItem
        Me.MIMaquina_NPTemperatura = New System.Windows.Forms.MenuItem
        Me.MIMaquina_NPCorriente = New System.Windows.Forms.MenuItem
        Me.CM_PuntoTemp = New System.Windows.Forms.ContextMenu
        Me.MIPuntoTemp_Copiar = New System.Windows.Forms.MenuItem
        Me.MIPuntoTemp_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIPuntoTemp_Separador = New System.Windows.Forms.MenuItem
        Me.MIPuntoTemp_Propiedades = New System.Windows.Forms.MenuItem
        Me.IL_Botones = New System.Windows.Forms.ImageList(Me.components)
        Me.CM_PuntoCorr = New System.Windows.Forms.ContextMenu
        Me.MIPuntoCorr_Copiar = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Separador = New System.Windows.Forms.MenuItem
        Me.MIPuntoCorr_Propiedades = New System.Windows.Forms.MenuItem
        Me.CM_PuntoVib = New System.Windows.Forms.ContextMenu
        Me.MIPuntoVib_Nuevo = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_NAEsp = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_NAFdo = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Separador1 = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Copiar = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Pegar = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Eliminar = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Separador2 = New System.Windows.Forms.MenuItem
        Me.MIPuntoVib_Propiedades = New System.Windows.Forms.MenuItem
        Me.P_Borde = New System.Windows.Forms.Panel
        Me.P_Maquina.SuspendLayout()
        Me.P_Borde.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Header
        '
        Me.L_Header.Name = "L_Header"
        '
        'PB_Cruz
        '
        Me.PB_Cruz.Name = "PB_Cruz"
        '
        'PB_CruzPushed
        '
        Me.PB_CruzPushed.Name = "PB_CruzPushed"
        '
        'P_Header
        '
        Me.P_Header.Name = "P_Header"
        '
        'P_Maquina
        '
        Me.P_Maquina.AccessibleDescription = resources.GetString("P_Maquina.AccessibleDescription")
        Me.P_Maquina.AccessibleName = resources.GetString("P_Maquina.AccessibleName")
        Me.P_Maquina.Anchor = CType(resources.GetObject("P_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Maquina.AutoScroll = CType(resources.GetObject("P_Maquina.AutoScroll"), Boolean)
        Me.P_Maquina.AutoScrollMargin = CType(resources.GetObject("P_Maquina.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Maquina.AutoScrollMinSize = CType(resources.GetObject("P_Maquina.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Maquina.BackColor = System.Drawing.Color.White
        Me.P_Maquina.BackgroundImage = CType(resources.GetObject("P_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.P_Maquina.Controls.Add(Me.PB_Maquina)
        Me.P_Maquina.Dock = CType(resources.GetObject("P_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Maquina.Enabled = CType(resources.GetObject("P_Maquina.Enabled"), Boolean)
        Me.P_Maquina.Font = CType(resources.GetObject("P_Maquina.Font"), System.Drawing.Font)
        Me.P_Maquina.ImeMode = CType(resources.GetObject("P_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Maquina.Location = CType(resources.GetObject("P_Maquina.Location"), System.Drawing.Point)
        Me.P_Maquina.Name = "P_Maquina"
        Me.P_Maquina.RightToLeft = CType(resources.GetObject("P_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Maquina.Size = CType(resources.GetObject("P_Maquina.Size"), System.Drawing.Size)
        Me.P_Maquina.TabIndex = CType(resources.GetObject("P_Maquina.TabIndex"), Integer)
        Me.P_Maquina.Text = resources.GetString("P_Maquina.Text")
        Me.P_Maquina.Visible = CType(resources.GetObject("P_Maquina.Visible"), Boolean)
        '
        'PB_Maquina
        '
        Me.PB_Maquina.AccessibleDescription = resources.GetString("PB_Maquina.AccessibleDescription")
        Me.PB_Maquina.AccessibleName = resources.GetString("PB_Maquina.AccessibleName")
        Me.PB_Maquina.Anchor = CType(resources.GetObject("PB_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Maquina.BackColor = System.Drawing.Color.Brown
        Me.PB_Maquina.BackgroundImage = CType(resources.GetObject("PB_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.PB_Maquina.Dock = CType(resources.GetObject("PB_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Maquina.Enabled = CType(resources.GetObject("PB_Maquina.Enabled"), Boolean)
        Me.PB_Maquina.Font = CType(resources.GetObject("PB_Maquina.Font"), System.Drawing.Font)
        Me.PB_Maquina.Image = CType(resources.GetObject("PB_Maquina.Image"), System.Drawing.Image)
        Me.PB_Maquina.ImeMode = CType(resources.GetObject("PB_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Maquina.Location = CType(resources.GetObject("PB_Maquina.Location"), System.Drawing.Point)
        Me.PB_Maquina.Name = "PB_Maquina"
        Me.PB_Maquina.RightToLeft = CType(resources.GetObject("PB_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Maquina.Size = CType(resources.GetObject("PB_Maquina.Size"), System.Drawing.Size)
        Me.PB_Maquina.SizeMode = CType(resources.GetObject("PB_Maquina.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Maquina.TabIndex = CType(resources.GetObject("PB_Maquina.TabIndex"), Integer)
        Me.PB_Maquina.TabStop = False
        Me.PB_Maquina.Text = resources.GetString("PB_Maquina.Text")
        Me.PB_Maquina.Visible = CType(resources.GetObject("PB_Maquina.Visible"), Boolean)
        '
        'CM_Maquina
        '
        Me.CM_Maquina.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIMaquina_Nuevo, Me.MIMaquina_Separador1, Me.MIMaquina_Evaluar, Me.MIMaquina_Separador2, Me.MIMaquina_FrecCarac, Me.MIMaquina_Informes, Me.MIMaquina_Reparaciones, Me.MIMaquina_Separador3, Me.MIMaquina_Exportar, Me.MIMaquina_Separador4, Me.MIMaquina_Copiar, Me.MIMaquina_Pegar, Me.MIMaquina_Eliminar, Me.MIMaquina_Separador5, Me.MIMaquina_Propiedades})
        Me.CM_Maquina.RightToLeft = CType(resources.GetObject("CM_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIMaquina_Nuevo
        '
        Me.MIMaquina_Nuevo.Enabled = CType(resources.GetObject("MIMaquina_Nuevo.Enabled"), Boolean)
        Me.MIMaquina_Nuevo.Index = 0
        Me.MIMaquina_Nuevo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NuevoPuntoVib, Me.MI_NuevoPuntoCor})
        Me.MIMaquina_Nuevo.Shortcut = CType(resources.GetObject("MIMaquina_Nuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Nuevo.ShowShortcut = CType(resources.GetObject("MIMaquina_Nuevo.ShowShortcut"), Boolean)
        Me.MIMaquina_Nuevo.Text = resources.GetString("MIMaquina_Nuevo.Text")
        Me.MIMaquina_Nuevo.Visible = CType(resources.GetObject("MIMaquina_Nuevo.Visible"), Boolean)
        '
        'MI_NuevoPuntoVib
        '
        Me.MI_NuevoPuntoVib.Enabled = CType(resources.GetObject("MI_NuevoPuntoVib.Enabled"), Boolean)
        Me.MI_NuevoPuntoVib.Index = 0
        Me.MI_NuevoPuntoVib.Shortcut = CType(resources.GetObject("MI_NuevoPuntoVib.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuevoPuntoVib.ShowShortcut = CType(resources.GetObject("MI_NuevoPuntoVib.ShowShortcut"), Boolean)
        Me.MI_NuevoPuntoVib.Text = resources.GetString("MI_NuevoPuntoVib.Text")
        Me.MI_NuevoPuntoVib.Visible = CType(resources.GetObject("MI_NuevoPuntoVib.Visible"), Boolean)
        '
        'MI_NuevoPuntoCor
        '
        Me.MI_NuevoPuntoCor.Enabled = CType(resources.GetObject("MI_NuevoPuntoCor.Enabled"), Boolean)
        Me.MI_NuevoPuntoCor.Index = 1
        Me.MI_NuevoPuntoCor.Shortcut = CType(resources.GetObject("MI_NuevoPuntoCor.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NuevoPuntoCor.ShowShortcut = CType(resources.GetObject("MI_NuevoPuntoCor.ShowShortcut"), Boolean)
        Me.MI_NuevoPuntoCor.Text = resources.GetString("MI_NuevoPuntoCor.Text")
        Me.MI_NuevoPuntoCor.Visible = CType(resources.GetObject("MI_NuevoPuntoCor.Visible"), Boolean)
        '
        'MIMaquina_Separador1
        '
        Me.MIMaquina_Separador1.Enabled = CType(resources.GetObject("MIMaquina_Separador1.Enabled"), Boolean)
        Me.MIMaquina_Separador1.Index = 1
        Me.MIMaquina_Separador1.Shortcut = CType(resources.GetObject("MIMaquina_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador1.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador1.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador1.Text = resources.GetString("MIMaquina_Separador1.Text")
        Me.MIMaquina_Separador1.Visible = CType(resources.GetObject("MIMaquina_Separador1.Visible"), Boolean)
        '
        'MIMaquina_Evaluar
        '
        Me.MIMaquina_Evaluar.Enabled = CType(resources.GetObject("MIMaquina_Evaluar.Enabled"), Boolean)
        Me.MIMaquina_Evaluar.Index = 2
        Me.MIMaquina_Evaluar.Shortcut = CType(resources.GetObject("MIMaquina_Evaluar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Evaluar.ShowShortcut = CType(resources.GetObject("MIMaquina_Evaluar.ShowShortcut"), Boolean)
        Me.MIMaquina_Evaluar.Text = resources.GetString("MIMaquina_Evaluar.Text")
        Me.MIMaquina_Evaluar.Visible = CType(resources.GetObject("MIMaquina_Evaluar.Visible"), Boolean)
        '
        'MIMaquina_Separador2
        '
        Me.MIMaquina_Separador2.Enabled = CType(resources.GetObject("MIMaquina_Separador2.Enabled"), Boolean)
        Me.MIMaquina_Separador2.Index = 3
        Me.MIMaquina_Separador2.Shortcut = CType(resources.GetObject("MIMaquina_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador2.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador2.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador2.Text = resources.GetString("MIMaquina_Separador2.Text")
        Me.MIMaquina_Separador2.Visible = CType(resources.GetObject("MIMaquina_Separador2.Visible"), Boolean)
        '
        'MIMaquina_FrecCarac
        '
        Me.MIMaquina_FrecCarac.Enabled = CType(resources.GetObject("MIMaquina_FrecCarac.Enabled"), Boolean)
        Me.MIMaquina_FrecCarac.Index = 4
        Me.MIMaquina_FrecCarac.Shortcut = CType(resources.GetObject("MIMaquina_FrecCarac.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_FrecCarac.ShowShortcut = CType(resources.GetObject("MIMaquina_FrecCarac.ShowShortcut"), Boolean)
        Me.MIMaquina_FrecCarac.Text = resources.GetString("MIMaquina_FrecCarac.Text")
        Me.MIMaquina_FrecCarac.Visible = CType(resources.GetObject("MIMaquina_FrecCarac.Visible"), Boolean)
        '
        'MIMaquina_Informes
        '
        Me.MIMaquina_Informes.Enabled = CType(resources.GetObject("MIMaquina_Informes.Enabled"), Boolean)
        Me.MIMaquina_Informes.Index = 5
        Me.MIMaquina_Informes.Shortcut = CType(resources.GetObject("MIMaquina_Informes.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Informes.ShowShortcut = CType(resources.GetObject("MIMaquina_Informes.ShowShortcut"), Boolean)
        Me.MIMaquina_Informes.Text = resources.GetString("MIMaquina_Informes.Text")
        Me.MIMaquina_Informes.Visible = CType(resources.GetObject("MIMaquina_Informes.Visible"), Boolean)
        '
        'MIMaquina_Reparaciones
        '
        Me.MIMaquina_Reparaciones.Enabled = CType(resources.GetObject("MIMaquina_Reparaciones.Enabled"), Boolean)
        Me.MIMaquina_Reparaciones.Index = 6
        Me.MIMaquina_Reparaciones.Shortcut = CType(resources.GetObject("MIMaquina_Reparaciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Reparaciones.ShowShortcut = CType(resources.GetObject("MIMaquina_Reparaciones.ShowShortcut"), Boolean)
        Me.MIMaquina_Reparaciones.Text = resources.GetString("MIMaquina_Reparaciones.Text")
        Me.MIMaquina_Reparaciones.Visible = CType(resources.GetObject("MIMaquina_Reparaciones.Visible"), Boolean)
        '
        'MIMaquina_Separador3
        '
        Me.MIMaquina_Separador3.Enabled = CType(resources.GetObject("MIMaquina_Separador3.Enabled"), Boolean)
        Me.MIMaquina_Separador3.Index = 7
        Me.MIMaquina_Separador3.Shortcut = CType(resources.GetObject("MIMaquina_Separador3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador3.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador3.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador3.Text = resources.GetString("MIMaquina_Separador3.Text")
        Me.MIMaquina_Separador3.Visible = CType(resources.GetObject("MIMaquina_Separador3.Visible"), Boolean)
        '
        'MIMaquina_Exportar
        '
        Me.MIMaquina_Exportar.Enabled = CType(resources.GetObject("MIMaquina_Exportar.Enabled"), Boolean)
        Me.MIMaquina_Exportar.Index = 8
        Me.MIMaquina_Exportar.Shortcut = CType(resources.GetObject("MIMaquina_Exportar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Exportar.ShowShortcut = CType(resources.GetObject("MIMaquina_Exportar.ShowShortcut"), Boolean)
        Me.MIMaquina_Exportar.Text = resources.GetString("MIMaquina_Exportar.Text")
        Me.MIMaquina_Exportar.Visible = CType(resources.GetObject("MIMaquina_Exportar.Visible"), Boolean)
        '
        'MIMaquina_Separador4
        '
        Me.MIMaquina_Separador4.Enabled = CType(resources.GetObject("MIMaquina_Separador4.Enabled"), Boolean)
        Me.MIMaquina_Separador4.Index = 9
        Me.MIMaquina_Separador4.Shortcut = CType(resources.GetObject("MIMaquina_Separador4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador4.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador4.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador4.Text = resources.GetString("MIMaquina_Separador4.Text")
        Me.MIMaquina_Separador4.Visible = CType(resources.GetObject("MIMaquina_Separador4.Visible"), Boolean)
        '
        'MIMaquina_Copiar
        '
        Me.MIMaquina_Copiar.Enabled = CType(resources.GetObject("MIMaquina_Copiar.Enabled"), Boolean)
        Me.MIMaquina_Copiar.Index = 10
        Me.MIMaquina_Copiar.Shortcut = CType(resources.GetObject("MIMaquina_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Copiar.ShowShortcut = CType(resources.GetObject("MIMaquina_Copiar.ShowShortcut"), Boolean)
        Me.MIMaquina_Copiar.Text = resources.GetString("MIMaquina_Copiar.Text")
        Me.MIMaquina_Copiar.Visible = CType(resources.GetObject("MIMaquina_Copiar.Visible"), Boolean)
        '
        'MIMaquina_Pegar
        '
        Me.MIMaquina_Pegar.Enabled = CType(resources.GetObject("MIMaquina_Pegar.Enabled"), Boolean)
        Me.MIMaquina_Pegar.Index = 11
        Me.MIMaquina_Pegar.Shortcut = CType(resources.GetObject("MIMaquina_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Pegar.ShowShortcut = CType(resources.GetObject("MIMaquina_Pegar.ShowShortcut"), Boolean)
        Me.MIMaquina_Pegar.Text = resources.GetString("MIMaquina_Pegar.Text")
        Me.MIMaquina_Pegar.Visible = CType(resources.GetObject("MIMaquina_Pegar.Visible"), Boolean)
        '
        'MIMaquina_Eliminar
        '
        Me.MIMaquina_Eliminar.Enabled = CType(resources.GetObject("MIMaquina_Eliminar.Enabled"), Boolean)
        Me.MIMaquina_Eliminar.Index = 12
        Me.MIMaquina_Eliminar.Shortcut = CType(resources.GetObject("MIMaquina_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Eliminar.ShowShortcut = CType(resources.GetObject("MIMaquina_Eliminar.ShowShortcut"), Boolean)
        Me.MIMaquina_Eliminar.Text = resources.GetString("MIMaquina_Eliminar.Text")
        Me.MIMaquina_Eliminar.Visible = CType(resources.GetObject("MIMaquina_Eliminar.Visible"), Boolean)
        '
        'MIMaquina_Separador5
        '
        Me.MIMaquina_Separador5.Enabled = CType(resources.GetObject("MIMaquina_Separador5.Enabled"), Boolean)
        Me.MIMaquina_Separador5.Index = 13
        Me.MIMaquina_Separador5.Shortcut = CType(resources.GetObject("MIMaquina_Separador5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Separador5.ShowShortcut = CType(resources.GetObject("MIMaquina_Separador5.ShowShortcut"), Boolean)
        Me.MIMaquina_Separador5.Text = resources.GetString("MIMaquina_Separador5.Text")
        Me.MIMaquina_Separador5.Visible = CType(resources.GetObject("MIMaquina_Separador5.Visible"), Boolean)
        '
        'MIMaquina_Propiedades
        '
        Me.MIMaquina_Propiedades.Enabled = CType(resources.GetObject("MIMaquina_Propiedades.Enabled"), Boolean)
        Me.MIMaquina_Propiedades.Index = 14
        Me.MIMaquina_Propiedades.Shortcut = CType(resources.GetObject("MIMaquina_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_Propiedades.ShowShortcut = CType(resources.GetObject("MIMaquina_Propiedades.ShowShortcut"), Boolean)
        Me.MIMaquina_Propiedades.Text = resources.GetString("MIMaquina_Propiedades.Text")
        Me.MIMaquina_Propiedades.Visible = CType(resources.GetObject("MIMaquina_Propiedades.Visible"), Boolean)
        '
        'MIMaquina_NPVibraciones
        '
        Me.MIMaquina_NPVibraciones.Enabled = CType(resources.GetObject("MIMaquina_NPVibraciones.Enabled"), Boolean)
        Me.MIMaquina_NPVibraciones.Index = -1
        Me.MIMaquina_NPVibraciones.Shortcut = CType(resources.GetObject("MIMaquina_NPVibraciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_NPVibraciones.ShowShortcut = CType(resources.GetObject("MIMaquina_NPVibraciones.ShowShortcut"), Boolean)
        Me.MIMaquina_NPVibraciones.Text = resources.GetString("MIMaquina_NPVibraciones.Text")
        Me.MIMaquina_NPVibraciones.Visible = CType(resources.GetObject("MIMaquina_NPVibraciones.Visible"), Boolean)
        '
        'MIMaquina_NPTemperatura
        '
        Me.MIMaquina_NPTemperatura.Enabled = CType(resources.GetObject("MIMaquina_NPTemperatura.Enabled"), Boolean)
        Me.MIMaquina_NPTemperatura.Index = -1
        Me.MIMaquina_NPTemperatura.Shortcut = CType(resources.GetObject("MIMaquina_NPTemperatura.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_NPTemperatura.ShowShortcut = CType(resources.GetObject("MIMaquina_NPTemperatura.ShowShortcut"), Boolean)
        Me.MIMaquina_NPTemperatura.Text = resources.GetString("MIMaquina_NPTemperatura.Text")
        Me.MIMaquina_NPTemperatura.Visible = CType(resources.GetObject("MIMaquina_NPTemperatura.Visible"), Boolean)
        '
        'MIMaquina_NPCorriente
        '
        Me.MIMaquina_NPCorriente.Enabled = CType(resources.GetObject("MIMaquina_NPCorriente.Enabled"), Boolean)
        Me.MIMaquina_NPCorriente.Index = -1
        Me.MIMaquina_NPCorriente.Shortcut = CType(resources.GetObject("MIMaquina_NPCorriente.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIMaquina_NPCorriente.ShowShortcut = CType(resources.GetObject("MIMaquina_NPCorriente.ShowShortcut"), Boolean)
        Me.MIMaquina_NPCorriente.Text = resources.GetString("MIMaquina_NPCorriente.Text")
        Me.MIMaquina_NPCorriente.Visible = CType(resources.GetObject("MIMaquina_NPCorriente.Visible"), Boolean)
        '
        'CM_PuntoTemp
        '
        Me.CM_PuntoTemp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoTemp_Copiar, Me.MIPuntoTemp_Eliminar, Me.MIPuntoTemp_Separador, Me.MIPuntoTemp_Propiedades})
        Me.CM_PuntoTemp.RightToLeft = CType(resources.GetObject("CM_PuntoTemp.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIPuntoTemp_Copiar
        '
        Me.MIPuntoTemp_Copiar.Enabled = CType(resources.GetObject("MIPuntoTemp_Copiar.Enabled"), Boolean)
        Me.MIPuntoTemp_Copiar.Index = 0
        Me.MIPuntoTemp_Copiar.Shortcut = CType(resources.GetObject("MIPuntoTemp_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Copiar.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Copiar.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Copiar.Text = resources.GetString("MIPuntoTemp_Copiar.Text")
        Me.MIPuntoTemp_Copiar.Visible = CType(resources.GetObject("MIPuntoTemp_Copiar.Visible"), Boolean)
        '
        'MIPuntoTemp_Eliminar
        '
        Me.MIPuntoTemp_Eliminar.Enabled = CType(resources.GetObject("MIPuntoTemp_Eliminar.Enabled"), Boolean)
        Me.MIPuntoTemp_Eliminar.Index = 1
        Me.MIPuntoTemp_Eliminar.Shortcut = CType(resources.GetObject("MIPuntoTemp_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Eliminar.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Eliminar.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Eliminar.Text = resources.GetString("MIPuntoTemp_Eliminar.Text")
        Me.MIPuntoTemp_Eliminar.Visible = CType(resources.GetObject("MIPuntoTemp_Eliminar.Visible"), Boolean)
        '
        'MIPuntoTemp_Separador
        '
        Me.MIPuntoTemp_Separador.Enabled = CType(resources.GetObject("MIPuntoTemp_Separador.Enabled"), Boolean)
        Me.MIPuntoTemp_Separador.Index = 2
        Me.MIPuntoTemp_Separador.Shortcut = CType(resources.GetObject("MIPuntoTemp_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Separador.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Separador.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Separador.Text = resources.GetString("MIPuntoTemp_Separador.Text")
        Me.MIPuntoTemp_Separador.Visible = CType(resources.GetObject("MIPuntoTemp_Separador.Visible"), Boolean)
        '
        'MIPuntoTemp_Propiedades
        '
        Me.MIPuntoTemp_Propiedades.Enabled = CType(resources.GetObject("MIPuntoTemp_Propiedades.Enabled"), Boolean)
        Me.MIPuntoTemp_Propiedades.Index = 3
        Me.MIPuntoTemp_Propiedades.Shortcut = CType(resources.GetObject("MIPuntoTemp_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoTemp_Propiedades.ShowShortcut = CType(resources.GetObject("MIPuntoTemp_Propiedades.ShowShortcut"), Boolean)
        Me.MIPuntoTemp_Propiedades.Text = resources.GetString("MIPuntoTemp_Propiedades.Text")
        Me.MIPuntoTemp_Propiedades.Visible = CType(resources.GetObject("MIPuntoTemp_Propiedades.Visible"), Boolean)
        '
        'IL_Botones
        '
        Me.IL_Botones.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Botones.ImageSize = CType(resources.GetObject("IL_Botones.ImageSize"), System.Drawing.Size)
        Me.IL_Botones.ImageStream = CType(resources.GetObject("IL_Botones.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Botones.TransparentColor = System.Drawing.Color.Transparent
        '
        'CM_PuntoCorr
        '
        Me.CM_PuntoCorr.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoCorr_Copiar, Me.MIPuntoCorr_Eliminar, Me.MIPuntoCorr_Separador, Me.MIPuntoCorr_Propiedades})
        Me.CM_PuntoCorr.RightToLeft = CType(resources.GetObject("CM_PuntoCorr.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIPuntoCorr_Copiar
        '
        Me.MIPuntoCorr_Copiar.Enabled = CType(resources.GetObject("MIPuntoCorr_Copiar.Enabled"), Boolean)
        Me.MIPuntoCorr_Copiar.Index = 0
        Me.MIPuntoCorr_Copiar.Shortcut = CType(resources.GetObject("MIPuntoCorr_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Copiar.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Copiar.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Copiar.Text = resources.GetString("MIPuntoCorr_Copiar.Text")
        Me.MIPuntoCorr_Copiar.Visible = CType(resources.GetObject("MIPuntoCorr_Copiar.Visible"), Boolean)
        '
        'MIPuntoCorr_Eliminar
        '
        Me.MIPuntoCorr_Eliminar.Enabled = CType(resources.GetObject("MIPuntoCorr_Eliminar.Enabled"), Boolean)
        Me.MIPuntoCorr_Eliminar.Index = 1
        Me.MIPuntoCorr_Eliminar.Shortcut = CType(resources.GetObject("MIPuntoCorr_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Eliminar.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Eliminar.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Eliminar.Text = resources.GetString("MIPuntoCorr_Eliminar.Text")
        Me.MIPuntoCorr_Eliminar.Visible = CType(resources.GetObject("MIPuntoCorr_Eliminar.Visible"), Boolean)
        '
        'MIPuntoCorr_Separador
        '
        Me.MIPuntoCorr_Separador.Enabled = CType(resources.GetObject("MIPuntoCorr_Separador.Enabled"), Boolean)
        Me.MIPuntoCorr_Separador.Index = 2
        Me.MIPuntoCorr_Separador.Shortcut = CType(resources.GetObject("MIPuntoCorr_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Separador.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Separador.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Separador.Text = resources.GetString("MIPuntoCorr_Separador.Text")
        Me.MIPuntoCorr_Separador.Visible = CType(resources.GetObject("MIPuntoCorr_Separador.Visible"), Boolean)
        '
        'MIPuntoCorr_Propiedades
        '
        Me.MIPuntoCorr_Propiedades.Enabled = CType(resources.GetObject("MIPuntoCorr_Propiedades.Enabled"), Boolean)
        Me.MIPuntoCorr_Propiedades.Index = 3
        Me.MIPuntoCorr_Propiedades.Shortcut = CType(resources.GetObject("MIPuntoCorr_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoCorr_Propiedades.ShowShortcut = CType(resources.GetObject("MIPuntoCorr_Propiedades.ShowShortcut"), Boolean)
        Me.MIPuntoCorr_Propiedades.Text = resources.GetString("MIPuntoCorr_Propiedades.Text")
        Me.MIPuntoCorr_Propiedades.Visible = CType(resources.GetObject("MIPuntoCorr_Propiedades.Visible"), Boolean)
        '
        'CM_PuntoVib
        '
        Me.CM_PuntoVib.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoVib_Nuevo, Me.MIPuntoVib_Separador1, Me.MIPuntoVib_Copiar, Me.MIPuntoVib_Pegar, Me.MIPuntoVib_Eliminar, Me.MIPuntoVib_Separador2, Me.MIPuntoVib_Propiedades})
        Me.CM_PuntoVib.RightToLeft = CType(resources.GetObject("CM_PuntoVib.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MIPuntoVib_Nuevo
        '
        Me.MIPuntoVib_Nuevo.Enabled = CType(resources.GetObject("MIPuntoVib_Nuevo.Enabled"), Boolean)
        Me.MIPuntoVib_Nuevo.Index = 0
        Me.MIPuntoVib_Nuevo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MIPuntoVib_NAEsp, Me.MIPuntoVib_NAFdo})
        Me.MIPuntoVib_Nuevo.Shortcut = CType(resources.GetObject("MIPuntoVib_Nuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Nuevo.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Nuevo.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Nuevo.Text = resources.GetString("MIPuntoVib_Nuevo.Text")
        Me.MIPuntoVib_Nuevo.Visible = CType(resources.GetObject("MIPuntoVib_Nuevo.Visible"), Boolean)
        '
        'MIPuntoVib_NAEsp
        '
        Me.MIPuntoVib_NAEsp.Enabled = CType(resources.GetObject("MIPuntoVib_NAEsp.Enabled"), Boolean)
        Me.MIPuntoVib_NAEsp.Index = 0
        Me.MIPuntoVib_NAEsp.Shortcut = CType(resources.GetObject("MIPuntoVib_NAEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_NAEsp.ShowShortcut = CType(resources.GetObject("MIPuntoVib_NAEsp.ShowShortcut"), Boolean)
        Me.MIPuntoVib_NAEsp.Text = resources.GetString("MIPuntoVib_NAEsp.Text")
        Me.MIPuntoVib_NAEsp.Visible = CType(resources.GetObject("MIPuntoVib_NAEsp.Visible"), Boolean)
        '
        'MIPuntoVib_NAFdo
        '
        Me.MIPuntoVib_NAFdo.Enabled = CType(resources.GetObject("MIPuntoVib_NAFdo.Enabled"), Boolean)
        Me.MIPuntoVib_NAFdo.Index = 1
        Me.MIPuntoVib_NAFdo.Shortcut = CType(resources.GetObject("MIPuntoVib_NAFdo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_NAFdo.ShowShortcut = CType(resources.GetObject("MIPuntoVib_NAFdo.ShowShortcut"), Boolean)
        Me.MIPuntoVib_NAFdo.Text = resources.GetString("MIPuntoVib_NAFdo.Text")
        Me.MIPuntoVib_NAFdo.Visible = CType(resources.GetObject("MIPuntoVib_NAFdo.Visible"), Boolean)
        '
        'MIPuntoVib_Separador1
        '
        Me.MIPuntoVib_Separador1.Enabled = CType(resources.GetObject("MIPuntoVib_Separador1.Enabled"), Boolean)
        Me.MIPuntoVib_Separador1.Index = 1
        Me.MIPuntoVib_Separador1.Shortcut = CType(resources.GetObject("MIPuntoVib_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Separador1.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Separador1.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Separador1.Text = resources.GetString("MIPuntoVib_Separador1.Text")
        Me.MIPuntoVib_Separador1.Visible = CType(resources.GetObject("MIPuntoVib_Separador1.Visible"), Boolean)
        '
        'MIPuntoVib_Copiar
        '
        Me.MIPuntoVib_Copiar.Enabled = CType(resources.GetObject("MIPuntoVib_Copiar.Enabled"), Boolean)
        Me.MIPuntoVib_Copiar.Index = 2
        Me.MIPuntoVib_Copiar.Shortcut = CType(resources.GetObject("MIPuntoVib_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Copiar.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Copiar.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Copiar.Text = resources.GetString("MIPuntoVib_Copiar.Text")
        Me.MIPuntoVib_Copiar.Visible = CType(resources.GetObject("MIPuntoVib_Copiar.Visible"), Boolean)
        '
        'MIPuntoVib_Pegar
        '
        Me.MIPuntoVib_Pegar.Enabled = CType(resources.GetObject("MIPuntoVib_Pegar.Enabled"), Boolean)
        Me.MIPuntoVib_Pegar.Index = 3
        Me.MIPuntoVib_Pegar.Shortcut = CType(resources.GetObject("MIPuntoVib_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Pegar.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Pegar.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Pegar.Text = resources.GetString("MIPuntoVib_Pegar.Text")
        Me.MIPuntoVib_Pegar.Visible = CType(resources.GetObject("MIPuntoVib_Pegar.Visible"), Boolean)
        '
        'MIPuntoVib_Eliminar
        '
        Me.MIPuntoVib_Eliminar.Enabled = CType(resources.GetObject("MIPuntoVib_Eliminar.Enabled"), Boolean)
        Me.MIPuntoVib_Eliminar.Index = 4
        Me.MIPuntoVib_Eliminar.Shortcut = CType(resources.GetObject("MIPuntoVib_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Eliminar.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Eliminar.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Eliminar.Text = resources.GetString("MIPuntoVib_Eliminar.Text")
        Me.MIPuntoVib_Eliminar.Visible = CType(resources.GetObject("MIPuntoVib_Eliminar.Visible"), Boolean)
        '
        'MIPuntoVib_Separador2
        '
        Me.MIPuntoVib_Separador2.Enabled = CType(resources.GetObject("MIPuntoVib_Separador2.Enabled"), Boolean)
        Me.MIPuntoVib_Separador2.Index = 5
        Me.MIPuntoVib_Separador2.Shortcut = CType(resources.GetObject("MIPuntoVib_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Separador2.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Separador2.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Separador2.Text = resources.GetString("MIPuntoVib_Separador2.Text")
        Me.MIPuntoVib_Separador2.Visible = CType(resources.GetObject("MIPuntoVib_Separador2.Visible"), Boolean)
        '
        'MIPuntoVib_Propiedades
        '
        Me.MIPuntoVib_Propiedades.Enabled = CType(resources.GetObject("MIPuntoVib_Propiedades.Enabled"), Boolean)
        Me.MIPuntoVib_Propiedades.Index = 6
        Me.MIPuntoVib_Propiedades.Shortcut = CType(resources.GetObject("MIPuntoVib_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MIPuntoVib_Propiedades.ShowShortcut = CType(resources.GetObject("MIPuntoVib_Propiedades.ShowShortcut"), Boolean)
        Me.MIPuntoVib_Propiedades.Text = resources.GetString("MIPuntoVib_Propiedades.Text")
        Me.MIPuntoVib_Propiedades.Visible = CType(resources.GetObject("MIPuntoVib_Propiedades.Visible"), Boolean)
        '
        'P_Borde
        '
        Me.P_Borde.AccessibleDescription = resources.GetString("P_Borde.AccessibleDescription")
        Me.P_Borde.AccessibleName = resources.GetString("P_Borde.AccessibleName")
        Me.P_Borde.Anchor = CType(resources.GetObject("P_Borde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Borde.AutoScroll = CType(resources.GetObject("P_Borde.AutoScroll"), Boolean)
        Me.P_Borde.AutoScrollMargin = CType(resources.GetObject("P_Borde.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Borde.AutoScrollMinSize = CType(resources.GetObject("P_Borde.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Borde.BackColor = System.Drawing.Color.White
        Me.P_Borde.BackgroundImage = CType(resources.GetObject("P_Borde.BackgroundImage"), System.Drawing.Image)
        Me.P_Borde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Borde.Controls.Add(Me.P_Maquina)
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
        'CtrlMaquina
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.P_Borde)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "CtrlMaquina"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.Controls.SetChildIndex(Me.P_Header, 0)
        Me.Controls.SetChildIndex(Me.P_Borde, 0)
        Me.P_Maquina.ResumeLayout(False)
        Me.P_Borde.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
