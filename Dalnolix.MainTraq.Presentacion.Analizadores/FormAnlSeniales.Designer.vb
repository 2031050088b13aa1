Partial Class FormAnlSeniales
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormAnlSeniales))
        Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.P_FormaDeOnda = New System.Windows.Forms.Panel()
        Me.VisFdo = New Dalnolix.Visualizadores.FormasDeOnda()
        Me.CM_Visualizador = New System.Windows.Forms.ContextMenu()
        Me.MI_CM_Copiar = New System.Windows.Forms.MenuItem()
        Me.MI_CM_GenerarJPG = New System.Windows.Forms.MenuItem()
        Me.MI_CM_Escala = New System.Windows.Forms.MenuItem()
        Me.P_HeaderFdo = New System.Windows.Forms.Panel()
        Me.L_FDOHeader = New System.Windows.Forms.Label()
        Me.PB_FdoCruz = New System.Windows.Forms.PictureBox()
        Me.PB_FdoCruzPushed = New System.Windows.Forms.PictureBox()
        Me.P_Espectro = New System.Windows.Forms.Panel()
        Me.VisEspectral = New Dalnolix.Visualizadores.Espectral()
        Me.P_SepEspectro = New System.Windows.Forms.Panel()
        Me.TBEspectral = New Dalnolix.Visualizadores.ToolBarEspectral()
        Me.P_HeaderEspectro = New System.Windows.Forms.Panel()
        Me.L_ESPHeader = New System.Windows.Forms.Label()
        Me.L_EspectroRms = New System.Windows.Forms.Label()
        Me.PB_EspectroCruz = New System.Windows.Forms.PictureBox()
        Me.PB_EspectroCruzPushed = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.S_Horizontal = New System.Windows.Forms.Splitter()
        Me.TV_Analisis = New Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable()
        Me.S_Vertical = New System.Windows.Forms.Splitter()
        Me.P_Toolbars = New System.Windows.Forms.Panel()
        Me.ToolBarANL2 = New System.Windows.Forms.ToolBar()
        Me.TBB_Sep = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Imprimir = New System.Windows.Forms.ToolBarButton()
        Me.TBFdo = New Dalnolix.Visualizadores.ToolBarFdo()
        Me.ToolBarANL = New System.Windows.Forms.ToolBar()
        Me.TBB_FdoAnt = New System.Windows.Forms.ToolBarButton()
        Me.TBB_FdoSig = New System.Windows.Forms.ToolBarButton()
        Me.TBB_PuntoAnt = New System.Windows.Forms.ToolBarButton()
        Me.TBB_PuntoSig = New System.Windows.Forms.ToolBarButton()
        Me.TBB_Sep1 = New System.Windows.Forms.ToolBarButton()
        Me.MainMenu = New System.Windows.Forms.MainMenu()
        Me.MI_Archivo = New System.Windows.Forms.MenuItem()
        Me.MI_Copiar = New System.Windows.Forms.MenuItem()
        Me.MI_CopiarFDO = New System.Windows.Forms.MenuItem()
        Me.MI_CopiarFDO_Completo = New System.Windows.Forms.MenuItem()
        Me.MI_CopiarCursoresFDO = New System.Windows.Forms.MenuItem()
        Me.MI_Sep1_Copiar = New System.Windows.Forms.MenuItem()
        Me.MI_CopiarEspectro = New System.Windows.Forms.MenuItem()
        Me.MI_CopiarEspectroCompleto = New System.Windows.Forms.MenuItem()
        Me.MI_CopiarCursoresEspectro = New System.Windows.Forms.MenuItem()
        Me.MI_ArchivoSeperador1 = New System.Windows.Forms.MenuItem()
        Me.MI_Imprimir = New System.Windows.Forms.MenuItem()
        Me.MI_ArchivoSeperador2 = New System.Windows.Forms.MenuItem()
        Me.MI_Salir = New System.Windows.Forms.MenuItem()
        Me.MI_Ver = New System.Windows.Forms.MenuItem()
        Me.MI_VerArbol = New System.Windows.Forms.MenuItem()
        Me.MI_VerFormaDeOnda = New System.Windows.Forms.MenuItem()
        Me.MI_VerEspectro = New System.Windows.Forms.MenuItem()
        Me.MI_Navegar = New System.Windows.Forms.MenuItem()
        Me.MI_NavegarFDO = New System.Windows.Forms.MenuItem()
        Me.MI_Nav_Primera = New System.Windows.Forms.MenuItem()
        Me.MI_Nav_Ant = New System.Windows.Forms.MenuItem()
        Me.MI_Nav_Sig = New System.Windows.Forms.MenuItem()
        Me.MI_Nav_Ultima = New System.Windows.Forms.MenuItem()
        Me.MI_Nav_Fecha = New System.Windows.Forms.MenuItem()
        Me.MI_NavegarPunto = New System.Windows.Forms.MenuItem()
        Me.MI_Nav_AnteriorPunto = New System.Windows.Forms.MenuItem()
        Me.MI_Nav_SigPunto = New System.Windows.Forms.MenuItem()
        Me.MI_Cursores = New System.Windows.Forms.MenuItem()
        Me.MI_CurFdo = New System.Windows.Forms.MenuItem()
        Me.MI_CursorPrincipal_FDO = New System.Windows.Forms.MenuItem()
        Me.MI_CursorSecundario_FDO = New System.Windows.Forms.MenuItem()
        Me.MI_CursorPeriodico_FDO = New System.Windows.Forms.MenuItem()
        Me.MI_CurEsp = New System.Windows.Forms.MenuItem()
        Me.MI_CursorPrincipal_Esp = New System.Windows.Forms.MenuItem()
        Me.MI_CursorArmonicas_Esp = New System.Windows.Forms.MenuItem()
        Me.MI_CursorBL_Esp = New System.Windows.Forms.MenuItem()
        Me.MI_CursorPicos_Esp = New System.Windows.Forms.MenuItem()
        Me.MI_Visualización = New System.Windows.Forms.MenuItem()
        Me.MI_VisFDO = New System.Windows.Forms.MenuItem()
        Me.MI_SelectorFDO = New System.Windows.Forms.MenuItem()
        Me.MI_ZoomSelectorFDO = New System.Windows.Forms.MenuItem()
        Me.MI_VisFDO_Sep1 = New System.Windows.Forms.MenuItem()
        Me.MI_ZoomMenosFdo = New System.Windows.Forms.MenuItem()
        Me.MI_ZoomMas_Fdo = New System.Windows.Forms.MenuItem()
        Me.MI_Autoescalar_Fdo = New System.Windows.Forms.MenuItem()
        Me.MI_VisEsp = New System.Windows.Forms.MenuItem()
        Me.MI_RangoFrec = New System.Windows.Forms.MenuItem()
        Me.MI_VerHz = New System.Windows.Forms.MenuItem()
        Me.MI_VerCPM = New System.Windows.Forms.MenuItem()
        Me.MI_EscVert = New System.Windows.Forms.MenuItem()
        Me.MI_VerLineal = New System.Windows.Forms.MenuItem()
        Me.MI_VerLogaritmico = New System.Windows.Forms.MenuItem()
        Me.MI_VisEsp_Sep1 = New System.Windows.Forms.MenuItem()
        Me.MI_SelectorEsp = New System.Windows.Forms.MenuItem()
        Me.MI_ZoomSelectorEsp = New System.Windows.Forms.MenuItem()
        Me.MI_VisEsp_Separador2 = New System.Windows.Forms.MenuItem()
        Me.MI_ZoomMenosEsp = New System.Windows.Forms.MenuItem()
        Me.MI_ZoomMasEsp = New System.Windows.Forms.MenuItem()
        Me.MI_AutoescalarEsp = New System.Windows.Forms.MenuItem()
        Me.MI_VisEsp_Separador3 = New System.Windows.Forms.MenuItem()
        Me.MI_EjeOrdenes = New System.Windows.Forms.MenuItem()
        Me.MI_FC = New System.Windows.Forms.MenuItem()
        Me.MI_OcultarFc = New System.Windows.Forms.MenuItem()
        Me.MI_1X = New System.Windows.Forms.MenuItem()
        Me.MI_5X = New System.Windows.Forms.MenuItem()
        Me.MI_10X = New System.Windows.Forms.MenuItem()
        Me.MI_VisSeparador1 = New System.Windows.Forms.MenuItem()
        Me.MI_VerPreferencias = New System.Windows.Forms.MenuItem()
        Me.MI_GrabarRpm = New System.Windows.Forms.MenuItem()
        Me.MI_DefinirRpmCursor = New System.Windows.Forms.MenuItem()
        Me.MI_DefinirRpmMano = New System.Windows.Forms.MenuItem()
        Me.MI_Herramientas = New System.Windows.Forms.MenuItem()
        Me.MI_Sonido = New System.Windows.Forms.MenuItem()
        Me.MI_Herramientas_Sep1 = New System.Windows.Forms.MenuItem()
        Me.MI_ExportarFDO = New System.Windows.Forms.MenuItem()
        Me.MI_ExportarEspectro = New System.Windows.Forms.MenuItem()
        Me.MI_Herramientas_Sep2 = New System.Windows.Forms.MenuItem()
        Me.MI_TerciosOctavas = New System.Windows.Forms.MenuItem()
        Me.MI_Promedios = New System.Windows.Forms.MenuItem()
        Me.MI_Pro1 = New System.Windows.Forms.MenuItem()
        Me.MI_Pro2 = New System.Windows.Forms.MenuItem()
        Me.MI_Pro5 = New System.Windows.Forms.MenuItem()
        Me.MI_Pro10 = New System.Windows.Forms.MenuItem()
        Me.MI_Pro20 = New System.Windows.Forms.MenuItem()
        Me.MI_Pro50 = New System.Windows.Forms.MenuItem()
        Me.MI_Ayuda = New System.Windows.Forms.MenuItem()
        Me.MI_MostrarAyuda = New System.Windows.Forms.MenuItem()
        Me.P_FormaDeOnda.SuspendLayout()
        Me.P_HeaderFdo.SuspendLayout()
        Me.P_Espectro.SuspendLayout()
        Me.P_HeaderEspectro.SuspendLayout()
        Me.P_Toolbars.SuspendLayout()
        Me.SuspendLayout()
        '
        'IL_ToolBar
        '
        Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_ToolBar.TransparentColor = System.Drawing.Color.Transparent
        '
        'P_FormaDeOnda
        '
        Me.P_FormaDeOnda.AccessibleDescription = resources.GetString("P_FormaDeOnda.AccessibleDescription")
        Me.P_FormaDeOnda.AccessibleName = resources.GetString("P_FormaDeOnda.AccessibleName")
        Me.P_FormaDeOnda.Anchor = CType(resources.GetObject("P_FormaDeOnda.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_FormaDeOnda.AutoScroll = CType(resources.GetObject("P_FormaDeOnda.AutoScroll"), Boolean)
        Me.P_FormaDeOnda.AutoScrollMargin = CType(resources.GetObject("P_FormaDeOnda.AutoScrollMargin"), System.Drawing.Size)
        Me.P_FormaDeOnda.AutoScrollMinSize = CType(resources.GetObject("P_FormaDeOnda.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_FormaDeOnda.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_FormaDeOnda.BackgroundImage = CType(resources.GetObject("P_FormaDeOnda.BackgroundImage"), System.Drawing.Image)
        Me.P_FormaDeOnda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_FormaDeOnda.Controls.Add(Me.VisFdo)
        Me.P_FormaDeOnda.Controls.Add(Me.P_HeaderFdo)
        Me.P_FormaDeOnda.Dock = CType(resources.GetObject("P_FormaDeOnda.Dock"), System.Windows.Forms.DockStyle)
        Me.P_FormaDeOnda.Enabled = CType(resources.GetObject("P_FormaDeOnda.Enabled"), Boolean)
        Me.P_FormaDeOnda.Font = CType(resources.GetObject("P_FormaDeOnda.Font"), System.Drawing.Font)
        Me.P_FormaDeOnda.ImeMode = CType(resources.GetObject("P_FormaDeOnda.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_FormaDeOnda.Location = CType(resources.GetObject("P_FormaDeOnda.Location"), System.Drawing.Point)
        Me.P_FormaDeOnda.Name = "P_FormaDeOnda"
        Me.P_FormaDeOnda.RightToLeft = CType(resources.GetObject("P_FormaDeOnda.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_FormaDeOnda.Size = CType(resources.GetObject("P_FormaDeOnda.Size"), System.Drawing.Size)
        Me.P_FormaDeOnda.TabIndex = CType(resources.GetObject("P_FormaDeOnda.TabIndex"), Integer)
        Me.P_FormaDeOnda.Text = resources.GetString("P_FormaDeOnda.Text")
        Me.ToolTip.SetToolTip(Me.P_FormaDeOnda, resources.GetString("P_FormaDeOnda.ToolTip"))
        Me.P_FormaDeOnda.Visible = CType(resources.GetObject("P_FormaDeOnda.Visible"), Boolean)
        '
        'VisFdo
        '
        Me.VisFdo.AccessibleDescription = resources.GetString("VisFdo.AccessibleDescription")
        Me.VisFdo.AccessibleName = resources.GetString("VisFdo.AccessibleName")
        Me.VisFdo.ActualizarPorRegiones = True
        Me.VisFdo.AnchoFDO = CType(1.0!, Single)
        Me.VisFdo.Anchor = CType(resources.GetObject("VisFdo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.VisFdo.AutoScroll = CType(resources.GetObject("VisFdo.AutoScroll"), Boolean)
        Me.VisFdo.AutoScrollMargin = CType(resources.GetObject("VisFdo.AutoScrollMargin"), System.Drawing.Size)
        Me.VisFdo.AutoScrollMinSize = CType(resources.GetObject("VisFdo.AutoScrollMinSize"), System.Drawing.Size)
        Me.VisFdo.BackgroundImage = CType(resources.GetObject("VisFdo.BackgroundImage"), System.Drawing.Image)
        Me.VisFdo.ContextMenu = Me.CM_Visualizador
        Me.VisFdo.CursorPeriodico = CType(-1.0!, Single)
        Me.VisFdo.CursorPeriodicoVisible = False
        Me.VisFdo.CursorPrincipal = CType(-1.0!, Single)
        Me.VisFdo.CursorPrincipalVisible = False
        Me.VisFdo.CursorSecundario = CType(-1.0!, Single)
        Me.VisFdo.CursorSecundarioVisible = False
        Me.VisFdo.DibujarLineaPorLinea = True
        Me.VisFdo.Dock = CType(resources.GetObject("VisFdo.Dock"), System.Windows.Forms.DockStyle)
        Me.VisFdo.Enabled = CType(resources.GetObject("VisFdo.Enabled"), Boolean)
        Me.VisFdo.Font = CType(resources.GetObject("VisFdo.Font"), System.Drawing.Font)
        Me.VisFdo.FormaDeOnda = Nothing
        Me.VisFdo.ImeMode = CType(resources.GetObject("VisFdo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.VisFdo.LeyendaCPERIODICO = resources.GetString("VisFdo.LeyendaCPERIODICO")
        Me.VisFdo.LeyendaCURSORES = resources.GetString("VisFdo.LeyendaCURSORES")
        Me.VisFdo.LeyendaDif = resources.GetString("VisFdo.LeyendaDif")
        Me.VisFdo.LeyendaFORMADEONDA = resources.GetString("VisFdo.LeyendaFORMADEONDA")
        Me.VisFdo.LeyendaFrec = resources.GetString("VisFdo.LeyendaFrec")
        Me.VisFdo.LeyendaPpal = resources.GetString("VisFdo.LeyendaPpal")
        Me.VisFdo.LeyendaRMSSELECTOR = resources.GetString("VisFdo.LeyendaRMSSELECTOR")
        Me.VisFdo.LeyendaRMSTOTAL = resources.GetString("VisFdo.LeyendaRMSTOTAL")
        Me.VisFdo.LeyendaSec = resources.GetString("VisFdo.LeyendaSec")
        Me.VisFdo.Leyendaseg = resources.GetString("VisFdo.Leyendaseg")
        Me.VisFdo.LeyendaTmax = resources.GetString("VisFdo.LeyendaTmax")
        Me.VisFdo.LeyendaTmin = resources.GetString("VisFdo.LeyendaTmin")
        Me.VisFdo.LeyendaValor = resources.GetString("VisFdo.LeyendaValor")
        Me.VisFdo.LeyendaX = resources.GetString("VisFdo.LeyendaX")
        Me.VisFdo.LeyendaY = resources.GetString("VisFdo.LeyendaY")
        Me.VisFdo.Location = CType(resources.GetObject("VisFdo.Location"), System.Drawing.Point)
        Me.VisFdo.MaxX = CType(2.0!, Single)
        Me.VisFdo.MaxY = CType(1.0!, Single)
        Me.VisFdo.MinX = CType(0.0!, Single)
        Me.VisFdo.MinY = CType(-1.0!, Single)
        Me.VisFdo.Name = "VisFdo"
        Me.VisFdo.PeriodoCursorPeriodico = CType(-1.0!, Single)
        Me.VisFdo.RightToLeft = CType(resources.GetObject("VisFdo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.VisFdo.SelectorVisible = False
        Me.VisFdo.Size = CType(resources.GetObject("VisFdo.Size"), System.Drawing.Size)
        Me.VisFdo.Smoothing = False
        Me.VisFdo.TabIndex = CType(resources.GetObject("VisFdo.TabIndex"), Integer)
        Me.ToolTip.SetToolTip(Me.VisFdo, resources.GetString("VisFdo.ToolTip"))
        Me.VisFdo.Visible = CType(resources.GetObject("VisFdo.Visible"), Boolean)
        '
        'CM_Visualizador
        '
        Me.CM_Visualizador.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CM_Copiar, Me.MI_CM_GenerarJPG, Me.MI_CM_Escala})
        Me.CM_Visualizador.RightToLeft = CType(resources.GetObject("CM_Visualizador.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_CM_Copiar
        '
        Me.MI_CM_Copiar.Enabled = CType(resources.GetObject("MI_CM_Copiar.Enabled"), Boolean)
        Me.MI_CM_Copiar.Index = 0
        Me.MI_CM_Copiar.Shortcut = CType(resources.GetObject("MI_CM_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_Copiar.ShowShortcut = CType(resources.GetObject("MI_CM_Copiar.ShowShortcut"), Boolean)
        Me.MI_CM_Copiar.Text = resources.GetString("MI_CM_Copiar.Text")
        Me.MI_CM_Copiar.Visible = CType(resources.GetObject("MI_CM_Copiar.Visible"), Boolean)
        '
        'MI_CM_GenerarJPG
        '
        Me.MI_CM_GenerarJPG.Enabled = CType(resources.GetObject("MI_CM_GenerarJPG.Enabled"), Boolean)
        Me.MI_CM_GenerarJPG.Index = 1
        Me.MI_CM_GenerarJPG.Shortcut = CType(resources.GetObject("MI_CM_GenerarJPG.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_GenerarJPG.ShowShortcut = CType(resources.GetObject("MI_CM_GenerarJPG.ShowShortcut"), Boolean)
        Me.MI_CM_GenerarJPG.Text = resources.GetString("MI_CM_GenerarJPG.Text")
        Me.MI_CM_GenerarJPG.Visible = CType(resources.GetObject("MI_CM_GenerarJPG.Visible"), Boolean)
        '
        'MI_CM_Escala
        '
        Me.MI_CM_Escala.Enabled = CType(resources.GetObject("MI_CM_Escala.Enabled"), Boolean)
        Me.MI_CM_Escala.Index = 2
        Me.MI_CM_Escala.Shortcut = CType(resources.GetObject("MI_CM_Escala.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CM_Escala.ShowShortcut = CType(resources.GetObject("MI_CM_Escala.ShowShortcut"), Boolean)
        Me.MI_CM_Escala.Text = resources.GetString("MI_CM_Escala.Text")
        Me.MI_CM_Escala.Visible = CType(resources.GetObject("MI_CM_Escala.Visible"), Boolean)
        '
        'P_HeaderFdo
        '
        Me.P_HeaderFdo.AccessibleDescription = resources.GetString("P_HeaderFdo.AccessibleDescription")
        Me.P_HeaderFdo.AccessibleName = resources.GetString("P_HeaderFdo.AccessibleName")
        Me.P_HeaderFdo.Anchor = CType(resources.GetObject("P_HeaderFdo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_HeaderFdo.AutoScroll = CType(resources.GetObject("P_HeaderFdo.AutoScroll"), Boolean)
        Me.P_HeaderFdo.AutoScrollMargin = CType(resources.GetObject("P_HeaderFdo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_HeaderFdo.AutoScrollMinSize = CType(resources.GetObject("P_HeaderFdo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_HeaderFdo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.P_HeaderFdo.BackgroundImage = CType(resources.GetObject("P_HeaderFdo.BackgroundImage"), System.Drawing.Image)
        Me.P_HeaderFdo.Controls.Add(Me.L_FDOHeader)
        Me.P_HeaderFdo.Controls.Add(Me.PB_FdoCruz)
        Me.P_HeaderFdo.Controls.Add(Me.PB_FdoCruzPushed)
        Me.P_HeaderFdo.Dock = CType(resources.GetObject("P_HeaderFdo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_HeaderFdo.Enabled = CType(resources.GetObject("P_HeaderFdo.Enabled"), Boolean)
        Me.P_HeaderFdo.Font = CType(resources.GetObject("P_HeaderFdo.Font"), System.Drawing.Font)
        Me.P_HeaderFdo.ImeMode = CType(resources.GetObject("P_HeaderFdo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_HeaderFdo.Location = CType(resources.GetObject("P_HeaderFdo.Location"), System.Drawing.Point)
        Me.P_HeaderFdo.Name = "P_HeaderFdo"
        Me.P_HeaderFdo.RightToLeft = CType(resources.GetObject("P_HeaderFdo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_HeaderFdo.Size = CType(resources.GetObject("P_HeaderFdo.Size"), System.Drawing.Size)
        Me.P_HeaderFdo.TabIndex = CType(resources.GetObject("P_HeaderFdo.TabIndex"), Integer)
        Me.P_HeaderFdo.Text = resources.GetString("P_HeaderFdo.Text")
        Me.ToolTip.SetToolTip(Me.P_HeaderFdo, resources.GetString("P_HeaderFdo.ToolTip"))
        Me.P_HeaderFdo.Visible = CType(resources.GetObject("P_HeaderFdo.Visible"), Boolean)
        '
        'L_FDOHeader
        '
        Me.L_FDOHeader.AccessibleDescription = resources.GetString("L_FDOHeader.AccessibleDescription")
        Me.L_FDOHeader.AccessibleName = resources.GetString("L_FDOHeader.AccessibleName")
        Me.L_FDOHeader.Anchor = CType(resources.GetObject("L_FDOHeader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FDOHeader.AutoSize = CType(resources.GetObject("L_FDOHeader.AutoSize"), Boolean)
        Me.L_FDOHeader.Dock = CType(resources.GetObject("L_FDOHeader.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FDOHeader.Enabled = CType(resources.GetObject("L_FDOHeader.Enabled"), Boolean)
        Me.L_FDOHeader.Font = CType(resources.GetObject("L_FDOHeader.Font"), System.Drawing.Font)
        Me.L_FDOHeader.Image = CType(resources.GetObject("L_FDOHeader.Image"), System.Drawing.Image)
        Me.L_FDOHeader.ImageAlign = CType(resources.GetObject("L_FDOHeader.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FDOHeader.ImageIndex = CType(resources.GetObject("L_FDOHeader.ImageIndex"), Integer)
        Me.L_FDOHeader.ImeMode = CType(resources.GetObject("L_FDOHeader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FDOHeader.Location = CType(resources.GetObject("L_FDOHeader.Location"), System.Drawing.Point)
        Me.L_FDOHeader.Name = "L_FDOHeader"
        Me.L_FDOHeader.RightToLeft = CType(resources.GetObject("L_FDOHeader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FDOHeader.Size = CType(resources.GetObject("L_FDOHeader.Size"), System.Drawing.Size)
        Me.L_FDOHeader.TabIndex = CType(resources.GetObject("L_FDOHeader.TabIndex"), Integer)
        Me.L_FDOHeader.Text = resources.GetString("L_FDOHeader.Text")
        Me.L_FDOHeader.TextAlign = CType(resources.GetObject("L_FDOHeader.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.L_FDOHeader, resources.GetString("L_FDOHeader.ToolTip"))
        Me.L_FDOHeader.Visible = CType(resources.GetObject("L_FDOHeader.Visible"), Boolean)
        '
        'PB_FdoCruz
        '
        Me.PB_FdoCruz.AccessibleDescription = resources.GetString("PB_FdoCruz.AccessibleDescription")
        Me.PB_FdoCruz.AccessibleName = resources.GetString("PB_FdoCruz.AccessibleName")
        Me.PB_FdoCruz.Anchor = CType(resources.GetObject("PB_FdoCruz.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_FdoCruz.BackgroundImage = CType(resources.GetObject("PB_FdoCruz.BackgroundImage"), System.Drawing.Image)
        Me.PB_FdoCruz.Dock = CType(resources.GetObject("PB_FdoCruz.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_FdoCruz.Enabled = CType(resources.GetObject("PB_FdoCruz.Enabled"), Boolean)
        Me.PB_FdoCruz.Font = CType(resources.GetObject("PB_FdoCruz.Font"), System.Drawing.Font)
        Me.PB_FdoCruz.Image = CType(resources.GetObject("PB_FdoCruz.Image"), System.Drawing.Image)
        Me.PB_FdoCruz.ImeMode = CType(resources.GetObject("PB_FdoCruz.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_FdoCruz.Location = CType(resources.GetObject("PB_FdoCruz.Location"), System.Drawing.Point)
        Me.PB_FdoCruz.Name = "PB_FdoCruz"
        Me.PB_FdoCruz.RightToLeft = CType(resources.GetObject("PB_FdoCruz.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_FdoCruz.Size = CType(resources.GetObject("PB_FdoCruz.Size"), System.Drawing.Size)
        Me.PB_FdoCruz.SizeMode = CType(resources.GetObject("PB_FdoCruz.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_FdoCruz.TabIndex = CType(resources.GetObject("PB_FdoCruz.TabIndex"), Integer)
        Me.PB_FdoCruz.TabStop = False
        Me.PB_FdoCruz.Text = resources.GetString("PB_FdoCruz.Text")
        Me.ToolTip.SetToolTip(Me.PB_FdoCruz, resources.GetString("PB_FdoCruz.ToolTip"))
        Me.PB_FdoCruz.Visible = CType(resources.GetObject("PB_FdoCruz.Visible"), Boolean)
        '
        'PB_FdoCruzPushed
        '
        Me.PB_FdoCruzPushed.AccessibleDescription = resources.GetString("PB_FdoCruzPushed.AccessibleDescription")
        Me.PB_FdoCruzPushed.AccessibleName = resources.GetString("PB_FdoCruzPushed.AccessibleName")
        Me.PB_FdoCruzPushed.Anchor = CType(resources.GetObject("PB_FdoCruzPushed.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_FdoCruzPushed.BackgroundImage = CType(resources.GetObject("PB_FdoCruzPushed.BackgroundImage"), System.Drawing.Image)
        Me.PB_FdoCruzPushed.Dock = CType(resources.GetObject("PB_FdoCruzPushed.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_FdoCruzPushed.Enabled = CType(resources.GetObject("PB_FdoCruzPushed.Enabled"), Boolean)
        Me.PB_FdoCruzPushed.Font = CType(resources.GetObject("PB_FdoCruzPushed.Font"), System.Drawing.Font)
        Me.PB_FdoCruzPushed.Image = CType(resources.GetObject("PB_FdoCruzPushed.Image"), System.Drawing.Image)
        Me.PB_FdoCruzPushed.ImeMode = CType(resources.GetObject("PB_FdoCruzPushed.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_FdoCruzPushed.Location = CType(resources.GetObject("PB_FdoCruzPushed.Location"), System.Drawing.Point)
        Me.PB_FdoCruzPushed.Name = "PB_FdoCruzPushed"
        Me.PB_FdoCruzPushed.RightToLeft = CType(resources.GetObject("PB_FdoCruzPushed.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_FdoCruzPushed.Size = CType(resources.GetObject("PB_FdoCruzPushed.Size"), System.Drawing.Size)
        Me.PB_FdoCruzPushed.SizeMode = CType(resources.GetObject("PB_FdoCruzPushed.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_FdoCruzPushed.TabIndex = CType(resources.GetObject("PB_FdoCruzPushed.TabIndex"), Integer)
        Me.PB_FdoCruzPushed.TabStop = False
        Me.PB_FdoCruzPushed.Text = resources.GetString("PB_FdoCruzPushed.Text")
        Me.ToolTip.SetToolTip(Me.PB_FdoCruzPushed, resources.GetString("PB_FdoCruzPushed.ToolTip"))
        Me.PB_FdoCruzPushed.Visible = CType(resources.GetObject("PB_FdoCruzPushed.Visible"), Boolean)
        '
        'P_Espectro
        '
        Me.P_Espectro.AccessibleDescription = resources.GetString("P_Espectro.AccessibleDescription")
        Me.P_Espectro.AccessibleName = resources.GetString("P_Espectro.AccessibleName")
        Me.P_Espectro.Anchor = CType(resources.GetObject("P_Espectro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Espectro.AutoScroll = CType(resources.GetObject("P_Espectro.AutoScroll"), Boolean)
        Me.P_Espectro.AutoScrollMargin = CType(resources.GetObject("P_Espectro.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Espectro.AutoScrollMinSize = CType(resources.GetObject("P_Espectro.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Espectro.BackgroundImage = CType(resources.GetObject("P_Espectro.BackgroundImage"), System.Drawing.Image)
        Me.P_Espectro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Espectro.Controls.Add(Me.VisEspectral)
        Me.P_Espectro.Controls.Add(Me.P_SepEspectro)
        Me.P_Espectro.Controls.Add(Me.TBEspectral)
        Me.P_Espectro.Controls.Add(Me.P_HeaderEspectro)
        Me.P_Espectro.Dock = CType(resources.GetObject("P_Espectro.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Espectro.Enabled = CType(resources.GetObject("P_Espectro.Enabled"), Boolean)
        Me.P_Espectro.Font = CType(resources.GetObject("P_Espectro.Font"), System.Drawing.Font)
        Me.P_Espectro.ImeMode = CType(resources.GetObject("P_Espectro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Espectro.Location = CType(resources.GetObject("P_Espectro.Location"), System.Drawing.Point)
        Me.P_Espectro.Name = "P_Espectro"
        Me.P_Espectro.RightToLeft = CType(resources.GetObject("P_Espectro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Espectro.Size = CType(resources.GetObject("P_Espectro.Size"), System.Drawing.Size)
        Me.P_Espectro.TabIndex = CType(resources.GetObject("P_Espectro.TabIndex"), Integer)
        Me.P_Espectro.Text = resources.GetString("P_Espectro.Text")
        Me.ToolTip.SetToolTip(Me.P_Espectro, resources.GetString("P_Espectro.ToolTip"))
        Me.P_Espectro.Visible = CType(resources.GetObject("P_Espectro.Visible"), Boolean)
        '
        'VisEspectral
        '
        Me.VisEspectral.AccessibleDescription = resources.GetString("VisEspectral.AccessibleDescription")
        Me.VisEspectral.AccessibleName = resources.GetString("VisEspectral.AccessibleName")
        Me.VisEspectral.ActualizarPorRegiones = True
        Me.VisEspectral.AnchoEspectros = CType(1.0!, Single)
        Me.VisEspectral.Anchor = CType(resources.GetObject("VisEspectral.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.VisEspectral.AutoScroll = CType(resources.GetObject("VisEspectral.AutoScroll"), Boolean)
        Me.VisEspectral.AutoScrollMargin = CType(resources.GetObject("VisEspectral.AutoScrollMargin"), System.Drawing.Size)
        Me.VisEspectral.AutoScrollMinSize = CType(resources.GetObject("VisEspectral.AutoScrollMinSize"), System.Drawing.Size)
        Me.VisEspectral.BackgroundImage = CType(resources.GetObject("VisEspectral.BackgroundImage"), System.Drawing.Image)
        Me.VisEspectral.ContextMenu = Me.CM_Visualizador
        Me.VisEspectral.CursorArmonicasVisible = False
        Me.VisEspectral.CursorBandasVisible = False
        Me.VisEspectral.CursorPicosVisible = False
        Me.VisEspectral.CursorPrincipalVisible = False
        Me.VisEspectral.DibujarLineaPorLinea = True
        Me.VisEspectral.Dock = CType(resources.GetObject("VisEspectral.Dock"), System.Windows.Forms.DockStyle)
        Me.VisEspectral.Enabled = CType(resources.GetObject("VisEspectral.Enabled"), Boolean)
        Me.VisEspectral.EscalaVertical = Dalnolix.Visualizadores.Espectral.EnumEscala.Lineal
        Me.VisEspectral.EspectroSeleccionado = Nothing
        Me.VisEspectral.EtiquetasVisibles = True
        Me.VisEspectral.Font = CType(resources.GetObject("VisEspectral.Font"), System.Drawing.Font)
        Me.VisEspectral.FrecuenciaCursorArmonicas = CType(-1.0!, Single)
        Me.VisEspectral.FrecuenciaCursorBandas = CType(-1.0!, Single)
        Me.VisEspectral.FrecuenciaCursorPrincipal = CType(-1.0!, Single)
        Me.VisEspectral.FrecuenciaModulanteCursorBandas = CType(-1.0!, Single)
        Me.VisEspectral.FrecuenciasCaracteristicasVisibles = False
        Me.VisEspectral.ImeMode = CType(resources.GetObject("VisEspectral.ImeMode"), System.Windows.Forms.ImeMode)
        Me.VisEspectral.LeyendaARMONICAS = resources.GetString("VisEspectral.LeyendaARMONICAS")
        Me.VisEspectral.LeyendaBANDASLATERALES = resources.GetString("VisEspectral.LeyendaBANDASLATERALES")
        Me.VisEspectral.LeyendaCentral = resources.GetString("VisEspectral.LeyendaCentral")
        Me.VisEspectral.LeyendaCURSOR = resources.GetString("VisEspectral.LeyendaCURSOR")
        Me.VisEspectral.LeyendaDelta = resources.GetString("VisEspectral.LeyendaDelta")
        Me.VisEspectral.LeyendaDeterminante = resources.GetString("VisEspectral.LeyendaDeterminante")
        Me.VisEspectral.LeyendaESPECTRO = resources.GetString("VisEspectral.LeyendaESPECTRO")
        Me.VisEspectral.LeyendaESPECTROS = resources.GetString("VisEspectral.LeyendaESPECTROS")
        Me.VisEspectral.LeyendaEtiqueta = resources.GetString("VisEspectral.LeyendaEtiqueta")
        Me.VisEspectral.LeyendaETIQUETAS = resources.GetString("VisEspectral.LeyendaETIQUETAS")
        Me.VisEspectral.LeyendaFmax = resources.GetString("VisEspectral.LeyendaFmax")
        Me.VisEspectral.LeyendaFmin = resources.GetString("VisEspectral.LeyendaFmin")
        Me.VisEspectral.LeyendaFrec = resources.GetString("VisEspectral.LeyendaFrec")
        Me.VisEspectral.LeyendaFrecuencia = resources.GetString("VisEspectral.LeyendaFrecuencia")
        Me.VisEspectral.LeyendaFRECUENCIASCARACTERISTICAS = resources.GetString("VisEspectral.LeyendaFRECUENCIASCARACTERISTICAS")
        Me.VisEspectral.LeyendaFund = resources.GetString("VisEspectral.LeyendaFund")
        Me.VisEspectral.LeyendaNIVEL = resources.GetString("VisEspectral.LeyendaNIVEL")
        Me.VisEspectral.LeyendaOrden = resources.GetString("VisEspectral.LeyendaOrden")
        Me.VisEspectral.LeyendaPico = resources.GetString("VisEspectral.LeyendaPico")
        Me.VisEspectral.LeyendaPICOS = resources.GetString("VisEspectral.LeyendaPICOS")
        Me.VisEspectral.LeyendaRMSSELECTOR = resources.GetString("VisEspectral.LeyendaRMSSELECTOR")
        Me.VisEspectral.LeyendaRMSTotal = resources.GetString("VisEspectral.LeyendaRMSTotal")
        Me.VisEspectral.LeyendaVariable = resources.GetString("VisEspectral.LeyendaVariable")
        Me.VisEspectral.Location = CType(resources.GetObject("VisEspectral.Location"), System.Drawing.Point)
        Me.VisEspectral.MascarasVisibles = False
        Me.VisEspectral.MaxFrec = 1000.0!
        Me.VisEspectral.MaxVariable = 1000.0!
        Me.VisEspectral.MinFrec = CType(0.0!, Single)
        Me.VisEspectral.MinVariable = CType(1.0!, Single)
        Me.VisEspectral.Name = "VisEspectral"
        Me.VisEspectral.NivelCursorPicos = CType(-1.0!, Single)
        Me.VisEspectral.OrdenesVisibles = False
        Me.VisEspectral.RightToLeft = CType(resources.GetObject("VisEspectral.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.VisEspectral.SelectorVisible = False
        Me.VisEspectral.Size = CType(resources.GetObject("VisEspectral.Size"), System.Drawing.Size)
        Me.VisEspectral.Smoothing = False
        Me.VisEspectral.TabIndex = CType(resources.GetObject("VisEspectral.TabIndex"), Integer)
        Me.ToolTip.SetToolTip(Me.VisEspectral, resources.GetString("VisEspectral.ToolTip"))
        Me.VisEspectral.Unidad = Dalnolix.Visualizadores.Espectral.EnumUnidad.Hz
        Me.VisEspectral.Visible = CType(resources.GetObject("VisEspectral.Visible"), Boolean)
        '
        'P_SepEspectro
        '
        Me.P_SepEspectro.AccessibleDescription = resources.GetString("P_SepEspectro.AccessibleDescription")
        Me.P_SepEspectro.AccessibleName = resources.GetString("P_SepEspectro.AccessibleName")
        Me.P_SepEspectro.Anchor = CType(resources.GetObject("P_SepEspectro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_SepEspectro.AutoScroll = CType(resources.GetObject("P_SepEspectro.AutoScroll"), Boolean)
        Me.P_SepEspectro.AutoScrollMargin = CType(resources.GetObject("P_SepEspectro.AutoScrollMargin"), System.Drawing.Size)
        Me.P_SepEspectro.AutoScrollMinSize = CType(resources.GetObject("P_SepEspectro.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_SepEspectro.BackgroundImage = CType(resources.GetObject("P_SepEspectro.BackgroundImage"), System.Drawing.Image)
        Me.P_SepEspectro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_SepEspectro.Dock = CType(resources.GetObject("P_SepEspectro.Dock"), System.Windows.Forms.DockStyle)
        Me.P_SepEspectro.Enabled = CType(resources.GetObject("P_SepEspectro.Enabled"), Boolean)
        Me.P_SepEspectro.Font = CType(resources.GetObject("P_SepEspectro.Font"), System.Drawing.Font)
        Me.P_SepEspectro.ImeMode = CType(resources.GetObject("P_SepEspectro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_SepEspectro.Location = CType(resources.GetObject("P_SepEspectro.Location"), System.Drawing.Point)
        Me.P_SepEspectro.Name = "P_SepEspectro"
        Me.P_SepEspectro.RightToLeft = CType(resources.GetObject("P_SepEspectro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_SepEspectro.Size = CType(resources.GetObject("P_SepEspectro.Size"), System.Drawing.Size)
        Me.P_SepEspectro.TabIndex = CType(resources.GetObject("P_SepEspectro.TabIndex"), Integer)
        Me.P_SepEspectro.Text = resources.GetString("P_SepEspectro.Text")
        Me.ToolTip.SetToolTip(Me.P_SepEspectro, resources.GetString("P_SepEspectro.ToolTip"))
        Me.P_SepEspectro.Visible = CType(resources.GetObject("P_SepEspectro.Visible"), Boolean)
        '
        'TBEspectral
        '
        Me.TBEspectral.AccessibleDescription = resources.GetString("TBEspectral.AccessibleDescription")
        Me.TBEspectral.AccessibleName = resources.GetString("TBEspectral.AccessibleName")
        Me.TBEspectral.Anchor = CType(resources.GetObject("TBEspectral.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TBEspectral.AutoScroll = CType(resources.GetObject("TBEspectral.AutoScroll"), Boolean)
        Me.TBEspectral.AutoScrollMargin = CType(resources.GetObject("TBEspectral.AutoScrollMargin"), System.Drawing.Size)
        Me.TBEspectral.AutoScrollMinSize = CType(resources.GetObject("TBEspectral.AutoScrollMinSize"), System.Drawing.Size)
        Me.TBEspectral.BackgroundImage = CType(resources.GetObject("TBEspectral.BackgroundImage"), System.Drawing.Image)
        Me.TBEspectral.Dock = CType(resources.GetObject("TBEspectral.Dock"), System.Windows.Forms.DockStyle)
        Me.TBEspectral.Enabled = CType(resources.GetObject("TBEspectral.Enabled"), Boolean)
        Me.TBEspectral.Font = CType(resources.GetObject("TBEspectral.Font"), System.Drawing.Font)
        Me.TBEspectral.ImeMode = CType(resources.GetObject("TBEspectral.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TBEspectral.Location = CType(resources.GetObject("TBEspectral.Location"), System.Drawing.Point)
        Me.TBEspectral.Name = "TBEspectral"
        Me.TBEspectral.RightToLeft = CType(resources.GetObject("TBEspectral.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TBEspectral.Size = CType(resources.GetObject("TBEspectral.Size"), System.Drawing.Size)
        Me.TBEspectral.TabIndex = CType(resources.GetObject("TBEspectral.TabIndex"), Integer)
        Me.ToolTip.SetToolTip(Me.TBEspectral, resources.GetString("TBEspectral.ToolTip"))
        Me.TBEspectral.Visible = CType(resources.GetObject("TBEspectral.Visible"), Boolean)
        '
        'P_HeaderEspectro
        '
        Me.P_HeaderEspectro.AccessibleDescription = resources.GetString("P_HeaderEspectro.AccessibleDescription")
        Me.P_HeaderEspectro.AccessibleName = resources.GetString("P_HeaderEspectro.AccessibleName")
        Me.P_HeaderEspectro.Anchor = CType(resources.GetObject("P_HeaderEspectro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_HeaderEspectro.AutoScroll = CType(resources.GetObject("P_HeaderEspectro.AutoScroll"), Boolean)
        Me.P_HeaderEspectro.AutoScrollMargin = CType(resources.GetObject("P_HeaderEspectro.AutoScrollMargin"), System.Drawing.Size)
        Me.P_HeaderEspectro.AutoScrollMinSize = CType(resources.GetObject("P_HeaderEspectro.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_HeaderEspectro.BackColor = System.Drawing.Color.LightSteelBlue
        Me.P_HeaderEspectro.BackgroundImage = CType(resources.GetObject("P_HeaderEspectro.BackgroundImage"), System.Drawing.Image)
        Me.P_HeaderEspectro.Controls.Add(Me.L_ESPHeader)
        Me.P_HeaderEspectro.Controls.Add(Me.L_EspectroRms)
        Me.P_HeaderEspectro.Controls.Add(Me.PB_EspectroCruz)
        Me.P_HeaderEspectro.Controls.Add(Me.PB_EspectroCruzPushed)
        Me.P_HeaderEspectro.Dock = CType(resources.GetObject("P_HeaderEspectro.Dock"), System.Windows.Forms.DockStyle)
        Me.P_HeaderEspectro.Enabled = CType(resources.GetObject("P_HeaderEspectro.Enabled"), Boolean)
        Me.P_HeaderEspectro.Font = CType(resources.GetObject("P_HeaderEspectro.Font"), System.Drawing.Font)
        Me.P_HeaderEspectro.ImeMode = CType(resources.GetObject("P_HeaderEspectro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_HeaderEspectro.Location = CType(resources.GetObject("P_HeaderEspectro.Location"), System.Drawing.Point)
        Me.P_HeaderEspectro.Name = "P_HeaderEspectro"
        Me.P_HeaderEspectro.RightToLeft = CType(resources.GetObject("P_HeaderEspectro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_HeaderEspectro.Size = CType(resources.GetObject("P_HeaderEspectro.Size"), System.Drawing.Size)
        Me.P_HeaderEspectro.TabIndex = CType(resources.GetObject("P_HeaderEspectro.TabIndex"), Integer)
        Me.P_HeaderEspectro.Text = resources.GetString("P_HeaderEspectro.Text")
        Me.ToolTip.SetToolTip(Me.P_HeaderEspectro, resources.GetString("P_HeaderEspectro.ToolTip"))
        Me.P_HeaderEspectro.Visible = CType(resources.GetObject("P_HeaderEspectro.Visible"), Boolean)
        '
        'L_ESPHeader
        '
        Me.L_ESPHeader.AccessibleDescription = resources.GetString("L_ESPHeader.AccessibleDescription")
        Me.L_ESPHeader.AccessibleName = resources.GetString("L_ESPHeader.AccessibleName")
        Me.L_ESPHeader.Anchor = CType(resources.GetObject("L_ESPHeader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ESPHeader.AutoSize = CType(resources.GetObject("L_ESPHeader.AutoSize"), Boolean)
        Me.L_ESPHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.L_ESPHeader.Dock = CType(resources.GetObject("L_ESPHeader.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ESPHeader.Enabled = CType(resources.GetObject("L_ESPHeader.Enabled"), Boolean)
        Me.L_ESPHeader.Font = CType(resources.GetObject("L_ESPHeader.Font"), System.Drawing.Font)
        Me.L_ESPHeader.Image = CType(resources.GetObject("L_ESPHeader.Image"), System.Drawing.Image)
        Me.L_ESPHeader.ImageAlign = CType(resources.GetObject("L_ESPHeader.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ESPHeader.ImageIndex = CType(resources.GetObject("L_ESPHeader.ImageIndex"), Integer)
        Me.L_ESPHeader.ImeMode = CType(resources.GetObject("L_ESPHeader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ESPHeader.Location = CType(resources.GetObject("L_ESPHeader.Location"), System.Drawing.Point)
        Me.L_ESPHeader.Name = "L_ESPHeader"
        Me.L_ESPHeader.RightToLeft = CType(resources.GetObject("L_ESPHeader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ESPHeader.Size = CType(resources.GetObject("L_ESPHeader.Size"), System.Drawing.Size)
        Me.L_ESPHeader.TabIndex = CType(resources.GetObject("L_ESPHeader.TabIndex"), Integer)
        Me.L_ESPHeader.Text = resources.GetString("L_ESPHeader.Text")
        Me.L_ESPHeader.TextAlign = CType(resources.GetObject("L_ESPHeader.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.L_ESPHeader, resources.GetString("L_ESPHeader.ToolTip"))
        Me.L_ESPHeader.Visible = CType(resources.GetObject("L_ESPHeader.Visible"), Boolean)
        '
        'L_EspectroRms
        '
        Me.L_EspectroRms.AccessibleDescription = resources.GetString("L_EspectroRms.AccessibleDescription")
        Me.L_EspectroRms.AccessibleName = resources.GetString("L_EspectroRms.AccessibleName")
        Me.L_EspectroRms.Anchor = CType(resources.GetObject("L_EspectroRms.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_EspectroRms.AutoSize = CType(resources.GetObject("L_EspectroRms.AutoSize"), Boolean)
        Me.L_EspectroRms.Dock = CType(resources.GetObject("L_EspectroRms.Dock"), System.Windows.Forms.DockStyle)
        Me.L_EspectroRms.Enabled = CType(resources.GetObject("L_EspectroRms.Enabled"), Boolean)
        Me.L_EspectroRms.Font = CType(resources.GetObject("L_EspectroRms.Font"), System.Drawing.Font)
        Me.L_EspectroRms.Image = CType(resources.GetObject("L_EspectroRms.Image"), System.Drawing.Image)
        Me.L_EspectroRms.ImageAlign = CType(resources.GetObject("L_EspectroRms.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_EspectroRms.ImageIndex = CType(resources.GetObject("L_EspectroRms.ImageIndex"), Integer)
        Me.L_EspectroRms.ImeMode = CType(resources.GetObject("L_EspectroRms.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_EspectroRms.Location = CType(resources.GetObject("L_EspectroRms.Location"), System.Drawing.Point)
        Me.L_EspectroRms.Name = "L_EspectroRms"
        Me.L_EspectroRms.RightToLeft = CType(resources.GetObject("L_EspectroRms.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_EspectroRms.Size = CType(resources.GetObject("L_EspectroRms.Size"), System.Drawing.Size)
        Me.L_EspectroRms.TabIndex = CType(resources.GetObject("L_EspectroRms.TabIndex"), Integer)
        Me.L_EspectroRms.Text = resources.GetString("L_EspectroRms.Text")
        Me.L_EspectroRms.TextAlign = CType(resources.GetObject("L_EspectroRms.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.L_EspectroRms, resources.GetString("L_EspectroRms.ToolTip"))
        Me.L_EspectroRms.Visible = CType(resources.GetObject("L_EspectroRms.Visible"), Boolean)
        '
        'PB_EspectroCruz
        '
        Me.PB_EspectroCruz.AccessibleDescription = resources.GetString("PB_EspectroCruz.AccessibleDescription")
        Me.PB_EspectroCruz.AccessibleName = resources.GetString("PB_EspectroCruz.AccessibleName")
        Me.PB_EspectroCruz.Anchor = CType(resources.GetObject("PB_EspectroCruz.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_EspectroCruz.BackgroundImage = CType(resources.GetObject("PB_EspectroCruz.BackgroundImage"), System.Drawing.Image)
        Me.PB_EspectroCruz.Dock = CType(resources.GetObject("PB_EspectroCruz.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_EspectroCruz.Enabled = CType(resources.GetObject("PB_EspectroCruz.Enabled"), Boolean)
        Me.PB_EspectroCruz.Font = CType(resources.GetObject("PB_EspectroCruz.Font"), System.Drawing.Font)
        Me.PB_EspectroCruz.Image = CType(resources.GetObject("PB_EspectroCruz.Image"), System.Drawing.Image)
        Me.PB_EspectroCruz.ImeMode = CType(resources.GetObject("PB_EspectroCruz.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_EspectroCruz.Location = CType(resources.GetObject("PB_EspectroCruz.Location"), System.Drawing.Point)
        Me.PB_EspectroCruz.Name = "PB_EspectroCruz"
        Me.PB_EspectroCruz.RightToLeft = CType(resources.GetObject("PB_EspectroCruz.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_EspectroCruz.Size = CType(resources.GetObject("PB_EspectroCruz.Size"), System.Drawing.Size)
        Me.PB_EspectroCruz.SizeMode = CType(resources.GetObject("PB_EspectroCruz.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_EspectroCruz.TabIndex = CType(resources.GetObject("PB_EspectroCruz.TabIndex"), Integer)
        Me.PB_EspectroCruz.TabStop = False
        Me.PB_EspectroCruz.Text = resources.GetString("PB_EspectroCruz.Text")
        Me.ToolTip.SetToolTip(Me.PB_EspectroCruz, resources.GetString("PB_EspectroCruz.ToolTip"))
        Me.PB_EspectroCruz.Visible = CType(resources.GetObject("PB_EspectroCruz.Visible"), Boolean)
        '
        'PB_EspectroCruzPushed
        '
        Me.PB_EspectroCruzPushed.AccessibleDescription = resources.GetString("PB_EspectroCruzPushed.AccessibleDescription")
        Me.PB_EspectroCruzPushed.AccessibleName = resources.GetString("PB_EspectroCruzPushed.AccessibleName")
        Me.PB_EspectroCruzPushed.Anchor = CType(resources.GetObject("PB_EspectroCruzPushed.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_EspectroCruzPushed.BackgroundImage = CType(resources.GetObject("PB_EspectroCruzPushed.BackgroundImage"), System.Drawing.Image)
        Me.PB_EspectroCruzPushed.Dock = CType(resources.GetObject("PB_EspectroCruzPushed.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_EspectroCruzPushed.Enabled = CType(resources.GetObject("PB_EspectroCruzPushed.Enabled"), Boolean)
        Me.PB_EspectroCruzPushed.Font = CType(resources.GetObject("PB_EspectroCruzPushed.Font"), System.Drawing.Font)
        Me.PB_EspectroCruzPushed.Image = CType(resources.GetObject("PB_EspectroCruzPushed.Image"), System.Drawing.Image)
        Me.PB_EspectroCruzPushed.ImeMode = CType(resources.GetObject("PB_EspectroCruzPushed.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_EspectroCruzPushed.Location = CType(resources.GetObject("PB_EspectroCruzPushed.Location"), System.Drawing.Point)
        Me.PB_EspectroCruzPushed.Name = "PB_EspectroCruzPushed"
        Me.PB_EspectroCruzPushed.RightToLeft = CType(resources.GetObject("PB_EspectroCruzPushed.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_EspectroCruzPushed.Size = CType(resources.GetObject("PB_EspectroCruzPushed.Size"), System.Drawing.Size)
        Me.PB_EspectroCruzPushed.SizeMode = CType(resources.GetObject("PB_EspectroCruzPushed.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_EspectroCruzPushed.TabIndex = CType(resources.GetObject("PB_EspectroCruzPushed.TabIndex"), Integer)
        Me.PB_EspectroCruzPushed.TabStop = False
        Me.PB_EspectroCruzPushed.Text = resources.GetString("PB_EspectroCruzPushed.Text")
        Me.ToolTip.SetToolTip(Me.PB_EspectroCruzPushed, resources.GetString("PB_EspectroCruzPushed.ToolTip"))
        Me.PB_EspectroCruzPushed.Visible = CType(resources.GetObject("PB_EspectroCruzPushed.Visible"), Boolean)
        '
        'S_Horizontal
        '
        Me.S_Horizontal.AccessibleDescription = resources.GetString("S_Horizontal.AccessibleDescription")
        Me.S_Horizontal.AccessibleName = resources.GetString("S_Horizontal.AccessibleName")
        Me.S_Horizontal.Anchor = CType(resources.GetObject("S_Horizontal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.S_Horizontal.BackColor = System.Drawing.Color.LightSlateGray
        Me.S_Horizontal.BackgroundImage = CType(resources.GetObject("S_Horizontal.BackgroundImage"), System.Drawing.Image)
        Me.S_Horizontal.Dock = CType(resources.GetObject("S_Horizontal.Dock"), System.Windows.Forms.DockStyle)
        Me.S_Horizontal.Enabled = CType(resources.GetObject("S_Horizontal.Enabled"), Boolean)
        Me.S_Horizontal.Font = CType(resources.GetObject("S_Horizontal.Font"), System.Drawing.Font)
        Me.S_Horizontal.ImeMode = CType(resources.GetObject("S_Horizontal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.S_Horizontal.Location = CType(resources.GetObject("S_Horizontal.Location"), System.Drawing.Point)
        Me.S_Horizontal.MinExtra = CType(resources.GetObject("S_Horizontal.MinExtra"), Integer)
        Me.S_Horizontal.MinSize = CType(resources.GetObject("S_Horizontal.MinSize"), Integer)
        Me.S_Horizontal.Name = "S_Horizontal"
        Me.S_Horizontal.RightToLeft = CType(resources.GetObject("S_Horizontal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.S_Horizontal.Size = CType(resources.GetObject("S_Horizontal.Size"), System.Drawing.Size)
        Me.S_Horizontal.TabIndex = CType(resources.GetObject("S_Horizontal.TabIndex"), Integer)
        Me.S_Horizontal.TabStop = False
        Me.ToolTip.SetToolTip(Me.S_Horizontal, resources.GetString("S_Horizontal.ToolTip"))
        Me.S_Horizontal.Visible = CType(resources.GetObject("S_Horizontal.Visible"), Boolean)
        '
        'TV_Analisis
        '
        Me.TV_Analisis.AccessibleDescription = resources.GetString("TV_Analisis.AccessibleDescription")
        Me.TV_Analisis.AccessibleName = resources.GetString("TV_Analisis.AccessibleName")
        Me.TV_Analisis.Anchor = CType(resources.GetObject("TV_Analisis.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TV_Analisis.AutoScroll = CType(resources.GetObject("TV_Analisis.AutoScroll"), Boolean)
        Me.TV_Analisis.AutoScrollMargin = CType(resources.GetObject("TV_Analisis.AutoScrollMargin"), System.Drawing.Size)
        Me.TV_Analisis.AutoScrollMinSize = CType(resources.GetObject("TV_Analisis.AutoScrollMinSize"), System.Drawing.Size)
        Me.TV_Analisis.BackgroundImage = CType(resources.GetObject("TV_Analisis.BackgroundImage"), System.Drawing.Image)
        Me.TV_Analisis.CruzVisible = True
        Me.TV_Analisis.Dock = CType(resources.GetObject("TV_Analisis.Dock"), System.Windows.Forms.DockStyle)
        Me.TV_Analisis.Enabled = CType(resources.GetObject("TV_Analisis.Enabled"), Boolean)
        Me.TV_Analisis.Font = CType(resources.GetObject("TV_Analisis.Font"), System.Drawing.Font)
        Me.TV_Analisis.HeaderText = resources.GetString("TV_Analisis.HeaderText")
        Me.TV_Analisis.HeaderVisible = True
        Me.TV_Analisis.ImeMode = CType(resources.GetObject("TV_Analisis.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TV_Analisis.Location = CType(resources.GetObject("TV_Analisis.Location"), System.Drawing.Point)
        Me.TV_Analisis.Name = "TV_Analisis"
        Me.TV_Analisis.RightToLeft = CType(resources.GetObject("TV_Analisis.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TV_Analisis.Size = CType(resources.GetObject("TV_Analisis.Size"), System.Drawing.Size)
        Me.TV_Analisis.TabIndex = CType(resources.GetObject("TV_Analisis.TabIndex"), Integer)
        Me.ToolTip.SetToolTip(Me.TV_Analisis, resources.GetString("TV_Analisis.ToolTip"))
        Me.TV_Analisis.Visible = CType(resources.GetObject("TV_Analisis.Visible"), Boolean)
        '
        'S_Vertical
        '
        Me.S_Vertical.AccessibleDescription = resources.GetString("S_Vertical.AccessibleDescription")
        Me.S_Vertical.AccessibleName = resources.GetString("S_Vertical.AccessibleName")
        Me.S_Vertical.Anchor = CType(resources.GetObject("S_Vertical.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.S_Vertical.BackColor = System.Drawing.Color.LightSlateGray
        Me.S_Vertical.BackgroundImage = CType(resources.GetObject("S_Vertical.BackgroundImage"), System.Drawing.Image)
        Me.S_Vertical.Dock = CType(resources.GetObject("S_Vertical.Dock"), System.Windows.Forms.DockStyle)
        Me.S_Vertical.Enabled = CType(resources.GetObject("S_Vertical.Enabled"), Boolean)
        Me.S_Vertical.Font = CType(resources.GetObject("S_Vertical.Font"), System.Drawing.Font)
        Me.S_Vertical.ImeMode = CType(resources.GetObject("S_Vertical.ImeMode"), System.Windows.Forms.ImeMode)
        Me.S_Vertical.Location = CType(resources.GetObject("S_Vertical.Location"), System.Drawing.Point)
        Me.S_Vertical.MinExtra = CType(resources.GetObject("S_Vertical.MinExtra"), Integer)
        Me.S_Vertical.MinSize = CType(resources.GetObject("S_Vertical.MinSize"), Integer)
        Me.S_Vertical.Name = "S_Vertical"
        Me.S_Vertical.RightToLeft = CType(resources.GetObject("S_Vertical.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.S_Vertical.Size = CType(resources.GetObject("S_Vertical.Size"), System.Drawing.Size)
        Me.S_Vertical.TabIndex = CType(resources.GetObject("S_Vertical.TabIndex"), Integer)
        Me.S_Vertical.TabStop = False
        Me.ToolTip.SetToolTip(Me.S_Vertical, resources.GetString("S_Vertical.ToolTip"))
        Me.S_Vertical.Visible = CType(resources.GetObject("S_Vertical.Visible"), Boolean)
        '
        'P_Toolbars
        '
        Me.P_Toolbars.AccessibleDescription = resources.GetString("P_Toolbars.AccessibleDescription")
        Me.P_Toolbars.AccessibleName = resources.GetString("P_Toolbars.AccessibleName")
        Me.P_Toolbars.Anchor = CType(resources.GetObject("P_Toolbars.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Toolbars.AutoScroll = CType(resources.GetObject("P_Toolbars.AutoScroll"), Boolean)
        Me.P_Toolbars.AutoScrollMargin = CType(resources.GetObject("P_Toolbars.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Toolbars.AutoScrollMinSize = CType(resources.GetObject("P_Toolbars.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Toolbars.BackgroundImage = CType(resources.GetObject("P_Toolbars.BackgroundImage"), System.Drawing.Image)
        Me.P_Toolbars.Controls.Add(Me.ToolBarANL2)
        Me.P_Toolbars.Controls.Add(Me.TBFdo)
        Me.P_Toolbars.Controls.Add(Me.ToolBarANL)
        Me.P_Toolbars.Dock = CType(resources.GetObject("P_Toolbars.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Toolbars.Enabled = CType(resources.GetObject("P_Toolbars.Enabled"), Boolean)
        Me.P_Toolbars.Font = CType(resources.GetObject("P_Toolbars.Font"), System.Drawing.Font)
        Me.P_Toolbars.ImeMode = CType(resources.GetObject("P_Toolbars.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Toolbars.Location = CType(resources.GetObject("P_Toolbars.Location"), System.Drawing.Point)
        Me.P_Toolbars.Name = "P_Toolbars"
        Me.P_Toolbars.RightToLeft = CType(resources.GetObject("P_Toolbars.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Toolbars.Size = CType(resources.GetObject("P_Toolbars.Size"), System.Drawing.Size)
        Me.P_Toolbars.TabIndex = CType(resources.GetObject("P_Toolbars.TabIndex"), Integer)
        Me.P_Toolbars.Text = resources.GetString("P_Toolbars.Text")
        Me.ToolTip.SetToolTip(Me.P_Toolbars, resources.GetString("P_Toolbars.ToolTip"))
        Me.P_Toolbars.Visible = CType(resources.GetObject("P_Toolbars.Visible"), Boolean)
        '
        'ToolBarANL2
        '
        Me.ToolBarANL2.AccessibleDescription = resources.GetString("ToolBarANL2.AccessibleDescription")
        Me.ToolBarANL2.AccessibleName = resources.GetString("ToolBarANL2.AccessibleName")
        Me.ToolBarANL2.Anchor = CType(resources.GetObject("ToolBarANL2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBarANL2.Appearance = CType(resources.GetObject("ToolBarANL2.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBarANL2.AutoSize = CType(resources.GetObject("ToolBarANL2.AutoSize"), Boolean)
        Me.ToolBarANL2.BackgroundImage = CType(resources.GetObject("ToolBarANL2.BackgroundImage"), System.Drawing.Image)
        Me.ToolBarANL2.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Sep, Me.TBB_Imprimir})
        Me.ToolBarANL2.ButtonSize = CType(resources.GetObject("ToolBarANL2.ButtonSize"), System.Drawing.Size)
        Me.ToolBarANL2.Dock = CType(resources.GetObject("ToolBarANL2.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBarANL2.DropDownArrows = CType(resources.GetObject("ToolBarANL2.DropDownArrows"), Boolean)
        Me.ToolBarANL2.Enabled = CType(resources.GetObject("ToolBarANL2.Enabled"), Boolean)
        Me.ToolBarANL2.Font = CType(resources.GetObject("ToolBarANL2.Font"), System.Drawing.Font)
        Me.ToolBarANL2.ImageList = Me.IL_ToolBar
        Me.ToolBarANL2.ImeMode = CType(resources.GetObject("ToolBarANL2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBarANL2.Location = CType(resources.GetObject("ToolBarANL2.Location"), System.Drawing.Point)
        Me.ToolBarANL2.Name = "ToolBarANL2"
        Me.ToolBarANL2.RightToLeft = CType(resources.GetObject("ToolBarANL2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBarANL2.ShowToolTips = CType(resources.GetObject("ToolBarANL2.ShowToolTips"), Boolean)
        Me.ToolBarANL2.Size = CType(resources.GetObject("ToolBarANL2.Size"), System.Drawing.Size)
        Me.ToolBarANL2.TabIndex = CType(resources.GetObject("ToolBarANL2.TabIndex"), Integer)
        Me.ToolBarANL2.TextAlign = CType(resources.GetObject("ToolBarANL2.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolTip.SetToolTip(Me.ToolBarANL2, resources.GetString("ToolBarANL2.ToolTip"))
        Me.ToolBarANL2.Visible = CType(resources.GetObject("ToolBarANL2.Visible"), Boolean)
        Me.ToolBarANL2.Wrappable = CType(resources.GetObject("ToolBarANL2.Wrappable"), Boolean)
        '
        'TBB_Sep
        '
        Me.TBB_Sep.Enabled = CType(resources.GetObject("TBB_Sep.Enabled"), Boolean)
        Me.TBB_Sep.ImageIndex = CType(resources.GetObject("TBB_Sep.ImageIndex"), Integer)
        Me.TBB_Sep.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep.Text = resources.GetString("TBB_Sep.Text")
        Me.TBB_Sep.ToolTipText = resources.GetString("TBB_Sep.ToolTipText")
        Me.TBB_Sep.Visible = CType(resources.GetObject("TBB_Sep.Visible"), Boolean)
        '
        'TBB_Imprimir
        '
        Me.TBB_Imprimir.Enabled = CType(resources.GetObject("TBB_Imprimir.Enabled"), Boolean)
        Me.TBB_Imprimir.ImageIndex = CType(resources.GetObject("TBB_Imprimir.ImageIndex"), Integer)
        Me.TBB_Imprimir.Text = resources.GetString("TBB_Imprimir.Text")
        Me.TBB_Imprimir.ToolTipText = resources.GetString("TBB_Imprimir.ToolTipText")
        Me.TBB_Imprimir.Visible = CType(resources.GetObject("TBB_Imprimir.Visible"), Boolean)
        '
        'TBFdo
        '
        Me.TBFdo.AccessibleDescription = resources.GetString("TBFdo.AccessibleDescription")
        Me.TBFdo.AccessibleName = resources.GetString("TBFdo.AccessibleName")
        Me.TBFdo.Anchor = CType(resources.GetObject("TBFdo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TBFdo.AutoScroll = CType(resources.GetObject("TBFdo.AutoScroll"), Boolean)
        Me.TBFdo.AutoScrollMargin = CType(resources.GetObject("TBFdo.AutoScrollMargin"), System.Drawing.Size)
        Me.TBFdo.AutoScrollMinSize = CType(resources.GetObject("TBFdo.AutoScrollMinSize"), System.Drawing.Size)
        Me.TBFdo.BackgroundImage = CType(resources.GetObject("TBFdo.BackgroundImage"), System.Drawing.Image)
        Me.TBFdo.Dock = CType(resources.GetObject("TBFdo.Dock"), System.Windows.Forms.DockStyle)
        Me.TBFdo.Enabled = CType(resources.GetObject("TBFdo.Enabled"), Boolean)
        Me.TBFdo.Font = CType(resources.GetObject("TBFdo.Font"), System.Drawing.Font)
        Me.TBFdo.ImeMode = CType(resources.GetObject("TBFdo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TBFdo.Location = CType(resources.GetObject("TBFdo.Location"), System.Drawing.Point)
        Me.TBFdo.Name = "TBFdo"
        Me.TBFdo.RightToLeft = CType(resources.GetObject("TBFdo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TBFdo.Size = CType(resources.GetObject("TBFdo.Size"), System.Drawing.Size)
        Me.TBFdo.TabIndex = CType(resources.GetObject("TBFdo.TabIndex"), Integer)
        Me.ToolTip.SetToolTip(Me.TBFdo, resources.GetString("TBFdo.ToolTip"))
        Me.TBFdo.Visible = CType(resources.GetObject("TBFdo.Visible"), Boolean)
        '
        'ToolBarANL
        '
        Me.ToolBarANL.AccessibleDescription = resources.GetString("ToolBarANL.AccessibleDescription")
        Me.ToolBarANL.AccessibleName = resources.GetString("ToolBarANL.AccessibleName")
        Me.ToolBarANL.Anchor = CType(resources.GetObject("ToolBarANL.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBarANL.Appearance = CType(resources.GetObject("ToolBarANL.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBarANL.AutoSize = CType(resources.GetObject("ToolBarANL.AutoSize"), Boolean)
        Me.ToolBarANL.BackgroundImage = CType(resources.GetObject("ToolBarANL.BackgroundImage"), System.Drawing.Image)
        Me.ToolBarANL.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_FdoAnt, Me.TBB_FdoSig, Me.TBB_PuntoAnt, Me.TBB_PuntoSig, Me.TBB_Sep1})
        Me.ToolBarANL.ButtonSize = CType(resources.GetObject("ToolBarANL.ButtonSize"), System.Drawing.Size)
        Me.ToolBarANL.Dock = CType(resources.GetObject("ToolBarANL.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBarANL.DropDownArrows = CType(resources.GetObject("ToolBarANL.DropDownArrows"), Boolean)
        Me.ToolBarANL.Enabled = CType(resources.GetObject("ToolBarANL.Enabled"), Boolean)
        Me.ToolBarANL.Font = CType(resources.GetObject("ToolBarANL.Font"), System.Drawing.Font)
        Me.ToolBarANL.ImageList = Me.IL_ToolBar
        Me.ToolBarANL.ImeMode = CType(resources.GetObject("ToolBarANL.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBarANL.Location = CType(resources.GetObject("ToolBarANL.Location"), System.Drawing.Point)
        Me.ToolBarANL.Name = "ToolBarANL"
        Me.ToolBarANL.RightToLeft = CType(resources.GetObject("ToolBarANL.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBarANL.ShowToolTips = CType(resources.GetObject("ToolBarANL.ShowToolTips"), Boolean)
        Me.ToolBarANL.Size = CType(resources.GetObject("ToolBarANL.Size"), System.Drawing.Size)
        Me.ToolBarANL.TabIndex = CType(resources.GetObject("ToolBarANL.TabIndex"), Integer)
        Me.ToolBarANL.TextAlign = CType(resources.GetObject("ToolBarANL.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolTip.SetToolTip(Me.ToolBarANL, resources.GetString("ToolBarANL.ToolTip"))
        Me.ToolBarANL.Visible = CType(resources.GetObject("ToolBarANL.Visible"), Boolean)
        Me.ToolBarANL.Wrappable = CType(resources.GetObject("ToolBarANL.Wrappable"), Boolean)
        '
        'TBB_FdoAnt
        '
        Me.TBB_FdoAnt.Enabled = CType(resources.GetObject("TBB_FdoAnt.Enabled"), Boolean)
        Me.TBB_FdoAnt.ImageIndex = CType(resources.GetObject("TBB_FdoAnt.ImageIndex"), Integer)
        Me.TBB_FdoAnt.Text = resources.GetString("TBB_FdoAnt.Text")
        Me.TBB_FdoAnt.ToolTipText = resources.GetString("TBB_FdoAnt.ToolTipText")
        Me.TBB_FdoAnt.Visible = CType(resources.GetObject("TBB_FdoAnt.Visible"), Boolean)
        '
        'TBB_FdoSig
        '
        Me.TBB_FdoSig.Enabled = CType(resources.GetObject("TBB_FdoSig.Enabled"), Boolean)
        Me.TBB_FdoSig.ImageIndex = CType(resources.GetObject("TBB_FdoSig.ImageIndex"), Integer)
        Me.TBB_FdoSig.Text = resources.GetString("TBB_FdoSig.Text")
        Me.TBB_FdoSig.ToolTipText = resources.GetString("TBB_FdoSig.ToolTipText")
        Me.TBB_FdoSig.Visible = CType(resources.GetObject("TBB_FdoSig.Visible"), Boolean)
        '
        'TBB_PuntoAnt
        '
        Me.TBB_PuntoAnt.Enabled = CType(resources.GetObject("TBB_PuntoAnt.Enabled"), Boolean)
        Me.TBB_PuntoAnt.ImageIndex = CType(resources.GetObject("TBB_PuntoAnt.ImageIndex"), Integer)
        Me.TBB_PuntoAnt.Text = resources.GetString("TBB_PuntoAnt.Text")
        Me.TBB_PuntoAnt.ToolTipText = resources.GetString("TBB_PuntoAnt.ToolTipText")
        Me.TBB_PuntoAnt.Visible = CType(resources.GetObject("TBB_PuntoAnt.Visible"), Boolean)
        '
        'TBB_PuntoSig
        '
        Me.TBB_PuntoSig.Enabled = CType(resources.GetObject("TBB_PuntoSig.Enabled"), Boolean)
        Me.TBB_PuntoSig.ImageIndex = CType(resources.GetObject("TBB_PuntoSig.ImageIndex"), Integer)
        Me.TBB_PuntoSig.Text = resources.GetString("TBB_PuntoSig.Text")
        Me.TBB_PuntoSig.ToolTipText = resources.GetString("TBB_PuntoSig.ToolTipText")
        Me.TBB_PuntoSig.Visible = CType(resources.GetObject("TBB_PuntoSig.Visible"), Boolean)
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
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Archivo, Me.MI_Ver, Me.MI_Navegar, Me.MI_Cursores, Me.MI_Visualización, Me.MI_GrabarRpm, Me.MI_Herramientas, Me.MI_Promedios, Me.MI_Ayuda})
        Me.MainMenu.RightToLeft = CType(resources.GetObject("MainMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Archivo
        '
        Me.MI_Archivo.Enabled = CType(resources.GetObject("MI_Archivo.Enabled"), Boolean)
        Me.MI_Archivo.Index = 0
        Me.MI_Archivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Copiar, Me.MI_ArchivoSeperador1, Me.MI_Imprimir, Me.MI_ArchivoSeperador2, Me.MI_Salir})
        Me.MI_Archivo.Shortcut = CType(resources.GetObject("MI_Archivo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Archivo.ShowShortcut = CType(resources.GetObject("MI_Archivo.ShowShortcut"), Boolean)
        Me.MI_Archivo.Text = resources.GetString("MI_Archivo.Text")
        Me.MI_Archivo.Visible = CType(resources.GetObject("MI_Archivo.Visible"), Boolean)
        '
        'MI_Copiar
        '
        Me.MI_Copiar.Enabled = CType(resources.GetObject("MI_Copiar.Enabled"), Boolean)
        Me.MI_Copiar.Index = 0
        Me.MI_Copiar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CopiarFDO, Me.MI_CopiarFDO_Completo, Me.MI_CopiarCursoresFDO, Me.MI_Sep1_Copiar, Me.MI_CopiarEspectro, Me.MI_CopiarEspectroCompleto, Me.MI_CopiarCursoresEspectro})
        Me.MI_Copiar.Shortcut = CType(resources.GetObject("MI_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Copiar.ShowShortcut = CType(resources.GetObject("MI_Copiar.ShowShortcut"), Boolean)
        Me.MI_Copiar.Text = resources.GetString("MI_Copiar.Text")
        Me.MI_Copiar.Visible = CType(resources.GetObject("MI_Copiar.Visible"), Boolean)
        '
        'MI_CopiarFDO
        '
        Me.MI_CopiarFDO.Enabled = CType(resources.GetObject("MI_CopiarFDO.Enabled"), Boolean)
        Me.MI_CopiarFDO.Index = 0
        Me.MI_CopiarFDO.Shortcut = CType(resources.GetObject("MI_CopiarFDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CopiarFDO.ShowShortcut = CType(resources.GetObject("MI_CopiarFDO.ShowShortcut"), Boolean)
        Me.MI_CopiarFDO.Text = resources.GetString("MI_CopiarFDO.Text")
        Me.MI_CopiarFDO.Visible = CType(resources.GetObject("MI_CopiarFDO.Visible"), Boolean)
        '
        'MI_CopiarFDO_Completo
        '
        Me.MI_CopiarFDO_Completo.Enabled = CType(resources.GetObject("MI_CopiarFDO_Completo.Enabled"), Boolean)
        Me.MI_CopiarFDO_Completo.Index = 1
        Me.MI_CopiarFDO_Completo.Shortcut = CType(resources.GetObject("MI_CopiarFDO_Completo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CopiarFDO_Completo.ShowShortcut = CType(resources.GetObject("MI_CopiarFDO_Completo.ShowShortcut"), Boolean)
        Me.MI_CopiarFDO_Completo.Text = resources.GetString("MI_CopiarFDO_Completo.Text")
        Me.MI_CopiarFDO_Completo.Visible = CType(resources.GetObject("MI_CopiarFDO_Completo.Visible"), Boolean)
        '
        'MI_CopiarCursoresFDO
        '
        Me.MI_CopiarCursoresFDO.Enabled = CType(resources.GetObject("MI_CopiarCursoresFDO.Enabled"), Boolean)
        Me.MI_CopiarCursoresFDO.Index = 2
        Me.MI_CopiarCursoresFDO.Shortcut = CType(resources.GetObject("MI_CopiarCursoresFDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CopiarCursoresFDO.ShowShortcut = CType(resources.GetObject("MI_CopiarCursoresFDO.ShowShortcut"), Boolean)
        Me.MI_CopiarCursoresFDO.Text = resources.GetString("MI_CopiarCursoresFDO.Text")
        Me.MI_CopiarCursoresFDO.Visible = CType(resources.GetObject("MI_CopiarCursoresFDO.Visible"), Boolean)
        '
        'MI_Sep1_Copiar
        '
        Me.MI_Sep1_Copiar.Enabled = CType(resources.GetObject("MI_Sep1_Copiar.Enabled"), Boolean)
        Me.MI_Sep1_Copiar.Index = 3
        Me.MI_Sep1_Copiar.Shortcut = CType(resources.GetObject("MI_Sep1_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Sep1_Copiar.ShowShortcut = CType(resources.GetObject("MI_Sep1_Copiar.ShowShortcut"), Boolean)
        Me.MI_Sep1_Copiar.Text = resources.GetString("MI_Sep1_Copiar.Text")
        Me.MI_Sep1_Copiar.Visible = CType(resources.GetObject("MI_Sep1_Copiar.Visible"), Boolean)
        '
        'MI_CopiarEspectro
        '
        Me.MI_CopiarEspectro.Enabled = CType(resources.GetObject("MI_CopiarEspectro.Enabled"), Boolean)
        Me.MI_CopiarEspectro.Index = 4
        Me.MI_CopiarEspectro.Shortcut = CType(resources.GetObject("MI_CopiarEspectro.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CopiarEspectro.ShowShortcut = CType(resources.GetObject("MI_CopiarEspectro.ShowShortcut"), Boolean)
        Me.MI_CopiarEspectro.Text = resources.GetString("MI_CopiarEspectro.Text")
        Me.MI_CopiarEspectro.Visible = CType(resources.GetObject("MI_CopiarEspectro.Visible"), Boolean)
        '
        'MI_CopiarEspectroCompleto
        '
        Me.MI_CopiarEspectroCompleto.Enabled = CType(resources.GetObject("MI_CopiarEspectroCompleto.Enabled"), Boolean)
        Me.MI_CopiarEspectroCompleto.Index = 5
        Me.MI_CopiarEspectroCompleto.Shortcut = CType(resources.GetObject("MI_CopiarEspectroCompleto.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CopiarEspectroCompleto.ShowShortcut = CType(resources.GetObject("MI_CopiarEspectroCompleto.ShowShortcut"), Boolean)
        Me.MI_CopiarEspectroCompleto.Text = resources.GetString("MI_CopiarEspectroCompleto.Text")
        Me.MI_CopiarEspectroCompleto.Visible = CType(resources.GetObject("MI_CopiarEspectroCompleto.Visible"), Boolean)
        '
        'MI_CopiarCursoresEspectro
        '
        Me.MI_CopiarCursoresEspectro.Enabled = CType(resources.GetObject("MI_CopiarCursoresEspectro.Enabled"), Boolean)
        Me.MI_CopiarCursoresEspectro.Index = 6
        Me.MI_CopiarCursoresEspectro.Shortcut = CType(resources.GetObject("MI_CopiarCursoresEspectro.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CopiarCursoresEspectro.ShowShortcut = CType(resources.GetObject("MI_CopiarCursoresEspectro.ShowShortcut"), Boolean)
        Me.MI_CopiarCursoresEspectro.Text = resources.GetString("MI_CopiarCursoresEspectro.Text")
        Me.MI_CopiarCursoresEspectro.Visible = CType(resources.GetObject("MI_CopiarCursoresEspectro.Visible"), Boolean)
        '
        'MI_ArchivoSeperador1
        '
        Me.MI_ArchivoSeperador1.Enabled = CType(resources.GetObject("MI_ArchivoSeperador1.Enabled"), Boolean)
        Me.MI_ArchivoSeperador1.Index = 1
        Me.MI_ArchivoSeperador1.Shortcut = CType(resources.GetObject("MI_ArchivoSeperador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ArchivoSeperador1.ShowShortcut = CType(resources.GetObject("MI_ArchivoSeperador1.ShowShortcut"), Boolean)
        Me.MI_ArchivoSeperador1.Text = resources.GetString("MI_ArchivoSeperador1.Text")
        Me.MI_ArchivoSeperador1.Visible = CType(resources.GetObject("MI_ArchivoSeperador1.Visible"), Boolean)
        '
        'MI_Imprimir
        '
        Me.MI_Imprimir.Enabled = CType(resources.GetObject("MI_Imprimir.Enabled"), Boolean)
        Me.MI_Imprimir.Index = 2
        Me.MI_Imprimir.Shortcut = CType(resources.GetObject("MI_Imprimir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Imprimir.ShowShortcut = CType(resources.GetObject("MI_Imprimir.ShowShortcut"), Boolean)
        Me.MI_Imprimir.Text = resources.GetString("MI_Imprimir.Text")
        Me.MI_Imprimir.Visible = CType(resources.GetObject("MI_Imprimir.Visible"), Boolean)
        '
        'MI_ArchivoSeperador2
        '
        Me.MI_ArchivoSeperador2.Enabled = CType(resources.GetObject("MI_ArchivoSeperador2.Enabled"), Boolean)
        Me.MI_ArchivoSeperador2.Index = 3
        Me.MI_ArchivoSeperador2.Shortcut = CType(resources.GetObject("MI_ArchivoSeperador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ArchivoSeperador2.ShowShortcut = CType(resources.GetObject("MI_ArchivoSeperador2.ShowShortcut"), Boolean)
        Me.MI_ArchivoSeperador2.Text = resources.GetString("MI_ArchivoSeperador2.Text")
        Me.MI_ArchivoSeperador2.Visible = CType(resources.GetObject("MI_ArchivoSeperador2.Visible"), Boolean)
        '
        'MI_Salir
        '
        Me.MI_Salir.Enabled = CType(resources.GetObject("MI_Salir.Enabled"), Boolean)
        Me.MI_Salir.Index = 4
        Me.MI_Salir.Shortcut = CType(resources.GetObject("MI_Salir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Salir.ShowShortcut = CType(resources.GetObject("MI_Salir.ShowShortcut"), Boolean)
        Me.MI_Salir.Text = resources.GetString("MI_Salir.Text")
        Me.MI_Salir.Visible = CType(resources.GetObject("MI_Salir.Visible"), Boolean)
        '
        'MI_Ver
        '
        Me.MI_Ver.Enabled = CType(resources.GetObject("MI_Ver.Enabled"), Boolean)
        Me.MI_Ver.Index = 1
        Me.MI_Ver.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_VerArbol, Me.MI_VerFormaDeOnda, Me.MI_VerEspectro})
        Me.MI_Ver.Shortcut = CType(resources.GetObject("MI_Ver.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ver.ShowShortcut = CType(resources.GetObject("MI_Ver.ShowShortcut"), Boolean)
        Me.MI_Ver.Text = resources.GetString("MI_Ver.Text")
        Me.MI_Ver.Visible = CType(resources.GetObject("MI_Ver.Visible"), Boolean)
        '
        'MI_VerArbol
        '
        Me.MI_VerArbol.Enabled = CType(resources.GetObject("MI_VerArbol.Enabled"), Boolean)
        Me.MI_VerArbol.Index = 0
        Me.MI_VerArbol.Shortcut = CType(resources.GetObject("MI_VerArbol.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerArbol.ShowShortcut = CType(resources.GetObject("MI_VerArbol.ShowShortcut"), Boolean)
        Me.MI_VerArbol.Text = resources.GetString("MI_VerArbol.Text")
        Me.MI_VerArbol.Visible = CType(resources.GetObject("MI_VerArbol.Visible"), Boolean)
        '
        'MI_VerFormaDeOnda
        '
        Me.MI_VerFormaDeOnda.Enabled = CType(resources.GetObject("MI_VerFormaDeOnda.Enabled"), Boolean)
        Me.MI_VerFormaDeOnda.Index = 1
        Me.MI_VerFormaDeOnda.Shortcut = CType(resources.GetObject("MI_VerFormaDeOnda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerFormaDeOnda.ShowShortcut = CType(resources.GetObject("MI_VerFormaDeOnda.ShowShortcut"), Boolean)
        Me.MI_VerFormaDeOnda.Text = resources.GetString("MI_VerFormaDeOnda.Text")
        Me.MI_VerFormaDeOnda.Visible = CType(resources.GetObject("MI_VerFormaDeOnda.Visible"), Boolean)
        '
        'MI_VerEspectro
        '
        Me.MI_VerEspectro.Enabled = CType(resources.GetObject("MI_VerEspectro.Enabled"), Boolean)
        Me.MI_VerEspectro.Index = 2
        Me.MI_VerEspectro.Shortcut = CType(resources.GetObject("MI_VerEspectro.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerEspectro.ShowShortcut = CType(resources.GetObject("MI_VerEspectro.ShowShortcut"), Boolean)
        Me.MI_VerEspectro.Text = resources.GetString("MI_VerEspectro.Text")
        Me.MI_VerEspectro.Visible = CType(resources.GetObject("MI_VerEspectro.Visible"), Boolean)
        '
        'MI_Navegar
        '
        Me.MI_Navegar.Enabled = CType(resources.GetObject("MI_Navegar.Enabled"), Boolean)
        Me.MI_Navegar.Index = 2
        Me.MI_Navegar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NavegarFDO, Me.MI_NavegarPunto})
        Me.MI_Navegar.Shortcut = CType(resources.GetObject("MI_Navegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Navegar.ShowShortcut = CType(resources.GetObject("MI_Navegar.ShowShortcut"), Boolean)
        Me.MI_Navegar.Text = resources.GetString("MI_Navegar.Text")
        Me.MI_Navegar.Visible = CType(resources.GetObject("MI_Navegar.Visible"), Boolean)
        '
        'MI_NavegarFDO
        '
        Me.MI_NavegarFDO.Enabled = CType(resources.GetObject("MI_NavegarFDO.Enabled"), Boolean)
        Me.MI_NavegarFDO.Index = 0
        Me.MI_NavegarFDO.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Nav_Primera, Me.MI_Nav_Ant, Me.MI_Nav_Sig, Me.MI_Nav_Ultima, Me.MI_Nav_Fecha})
        Me.MI_NavegarFDO.Shortcut = CType(resources.GetObject("MI_NavegarFDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NavegarFDO.ShowShortcut = CType(resources.GetObject("MI_NavegarFDO.ShowShortcut"), Boolean)
        Me.MI_NavegarFDO.Text = resources.GetString("MI_NavegarFDO.Text")
        Me.MI_NavegarFDO.Visible = CType(resources.GetObject("MI_NavegarFDO.Visible"), Boolean)
        '
        'MI_Nav_Primera
        '
        Me.MI_Nav_Primera.Enabled = CType(resources.GetObject("MI_Nav_Primera.Enabled"), Boolean)
        Me.MI_Nav_Primera.Index = 0
        Me.MI_Nav_Primera.Shortcut = CType(resources.GetObject("MI_Nav_Primera.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nav_Primera.ShowShortcut = CType(resources.GetObject("MI_Nav_Primera.ShowShortcut"), Boolean)
        Me.MI_Nav_Primera.Text = resources.GetString("MI_Nav_Primera.Text")
        Me.MI_Nav_Primera.Visible = CType(resources.GetObject("MI_Nav_Primera.Visible"), Boolean)
        '
        'MI_Nav_Ant
        '
        Me.MI_Nav_Ant.Enabled = CType(resources.GetObject("MI_Nav_Ant.Enabled"), Boolean)
        Me.MI_Nav_Ant.Index = 1
        Me.MI_Nav_Ant.Shortcut = CType(resources.GetObject("MI_Nav_Ant.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nav_Ant.ShowShortcut = CType(resources.GetObject("MI_Nav_Ant.ShowShortcut"), Boolean)
        Me.MI_Nav_Ant.Text = resources.GetString("MI_Nav_Ant.Text")
        Me.MI_Nav_Ant.Visible = CType(resources.GetObject("MI_Nav_Ant.Visible"), Boolean)
        '
        'MI_Nav_Sig
        '
        Me.MI_Nav_Sig.Enabled = CType(resources.GetObject("MI_Nav_Sig.Enabled"), Boolean)
        Me.MI_Nav_Sig.Index = 2
        Me.MI_Nav_Sig.Shortcut = CType(resources.GetObject("MI_Nav_Sig.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nav_Sig.ShowShortcut = CType(resources.GetObject("MI_Nav_Sig.ShowShortcut"), Boolean)
        Me.MI_Nav_Sig.Text = resources.GetString("MI_Nav_Sig.Text")
        Me.MI_Nav_Sig.Visible = CType(resources.GetObject("MI_Nav_Sig.Visible"), Boolean)
        '
        'MI_Nav_Ultima
        '
        Me.MI_Nav_Ultima.Enabled = CType(resources.GetObject("MI_Nav_Ultima.Enabled"), Boolean)
        Me.MI_Nav_Ultima.Index = 3
        Me.MI_Nav_Ultima.Shortcut = CType(resources.GetObject("MI_Nav_Ultima.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nav_Ultima.ShowShortcut = CType(resources.GetObject("MI_Nav_Ultima.ShowShortcut"), Boolean)
        Me.MI_Nav_Ultima.Text = resources.GetString("MI_Nav_Ultima.Text")
        Me.MI_Nav_Ultima.Visible = CType(resources.GetObject("MI_Nav_Ultima.Visible"), Boolean)
        '
        'MI_Nav_Fecha
        '
        Me.MI_Nav_Fecha.Enabled = CType(resources.GetObject("MI_Nav_Fecha.Enabled"), Boolean)
        Me.MI_Nav_Fecha.Index = 4
        Me.MI_Nav_Fecha.Shortcut = CType(resources.GetObject("MI_Nav_Fecha.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nav_Fecha.ShowShortcut = CType(resources.GetObject("MI_Nav_Fecha.ShowShortcut"), Boolean)
        Me.MI_Nav_Fecha.Text = resources.GetString("MI_Nav_Fecha.Text")
        Me.MI_Nav_Fecha.Visible = CType(resources.GetObject("MI_Nav_Fecha.Visible"), Boolean)
        '
        'MI_NavegarPunto
        '
        Me.MI_NavegarPunto.Enabled = CType(resources.GetObject("MI_NavegarPunto.Enabled"), Boolean)
        Me.MI_NavegarPunto.Index = 1
        Me.MI_NavegarPunto.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Nav_AnteriorPunto, Me.MI_Nav_SigPunto})
        Me.MI_NavegarPunto.Shortcut = CType(resources.GetObject("MI_NavegarPunto.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_NavegarPunto.ShowShortcut = CType(resources.GetObject("MI_NavegarPunto.ShowShortcut"), Boolean)
        Me.MI_NavegarPunto.Text = resources.GetString("MI_NavegarPunto.Text")
        Me.MI_NavegarPunto.Visible = CType(resources.GetObject("MI_NavegarPunto.Visible"), Boolean)
        '
        'MI_Nav_AnteriorPunto
        '
        Me.MI_Nav_AnteriorPunto.Enabled = CType(resources.GetObject("MI_Nav_AnteriorPunto.Enabled"), Boolean)
        Me.MI_Nav_AnteriorPunto.Index = 0
        Me.MI_Nav_AnteriorPunto.Shortcut = CType(resources.GetObject("MI_Nav_AnteriorPunto.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nav_AnteriorPunto.ShowShortcut = CType(resources.GetObject("MI_Nav_AnteriorPunto.ShowShortcut"), Boolean)
        Me.MI_Nav_AnteriorPunto.Text = resources.GetString("MI_Nav_AnteriorPunto.Text")
        Me.MI_Nav_AnteriorPunto.Visible = CType(resources.GetObject("MI_Nav_AnteriorPunto.Visible"), Boolean)
        '
        'MI_Nav_SigPunto
        '
        Me.MI_Nav_SigPunto.Enabled = CType(resources.GetObject("MI_Nav_SigPunto.Enabled"), Boolean)
        Me.MI_Nav_SigPunto.Index = 1
        Me.MI_Nav_SigPunto.Shortcut = CType(resources.GetObject("MI_Nav_SigPunto.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nav_SigPunto.ShowShortcut = CType(resources.GetObject("MI_Nav_SigPunto.ShowShortcut"), Boolean)
        Me.MI_Nav_SigPunto.Text = resources.GetString("MI_Nav_SigPunto.Text")
        Me.MI_Nav_SigPunto.Visible = CType(resources.GetObject("MI_Nav_SigPunto.Visible"), Boolean)
        '
        'MI_Cursores
        '
        Me.MI_Cursores.Enabled = CType(resources.GetObject("MI_Cursores.Enabled"), Boolean)
        Me.MI_Cursores.Index = 3
        Me.MI_Cursores.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CurFdo, Me.MI_CurEsp})
        Me.MI_Cursores.Shortcut = CType(resources.GetObject("MI_Cursores.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Cursores.ShowShortcut = CType(resources.GetObject("MI_Cursores.ShowShortcut"), Boolean)
        Me.MI_Cursores.Text = resources.GetString("MI_Cursores.Text")
        Me.MI_Cursores.Visible = CType(resources.GetObject("MI_Cursores.Visible"), Boolean)
        '
        'MI_CurFdo
        '
        Me.MI_CurFdo.Enabled = CType(resources.GetObject("MI_CurFdo.Enabled"), Boolean)
        Me.MI_CurFdo.Index = 0
        Me.MI_CurFdo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CursorPrincipal_FDO, Me.MI_CursorSecundario_FDO, Me.MI_CursorPeriodico_FDO})
        Me.MI_CurFdo.Shortcut = CType(resources.GetObject("MI_CurFdo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CurFdo.ShowShortcut = CType(resources.GetObject("MI_CurFdo.ShowShortcut"), Boolean)
        Me.MI_CurFdo.Text = resources.GetString("MI_CurFdo.Text")
        Me.MI_CurFdo.Visible = CType(resources.GetObject("MI_CurFdo.Visible"), Boolean)
        '
        'MI_CursorPrincipal_FDO
        '
        Me.MI_CursorPrincipal_FDO.Enabled = CType(resources.GetObject("MI_CursorPrincipal_FDO.Enabled"), Boolean)
        Me.MI_CursorPrincipal_FDO.Index = 0
        Me.MI_CursorPrincipal_FDO.Shortcut = CType(resources.GetObject("MI_CursorPrincipal_FDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CursorPrincipal_FDO.ShowShortcut = CType(resources.GetObject("MI_CursorPrincipal_FDO.ShowShortcut"), Boolean)
        Me.MI_CursorPrincipal_FDO.Text = resources.GetString("MI_CursorPrincipal_FDO.Text")
        Me.MI_CursorPrincipal_FDO.Visible = CType(resources.GetObject("MI_CursorPrincipal_FDO.Visible"), Boolean)
        '
        'MI_CursorSecundario_FDO
        '
        Me.MI_CursorSecundario_FDO.Enabled = CType(resources.GetObject("MI_CursorSecundario_FDO.Enabled"), Boolean)
        Me.MI_CursorSecundario_FDO.Index = 1
        Me.MI_CursorSecundario_FDO.Shortcut = CType(resources.GetObject("MI_CursorSecundario_FDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CursorSecundario_FDO.ShowShortcut = CType(resources.GetObject("MI_CursorSecundario_FDO.ShowShortcut"), Boolean)
        Me.MI_CursorSecundario_FDO.Text = resources.GetString("MI_CursorSecundario_FDO.Text")
        Me.MI_CursorSecundario_FDO.Visible = CType(resources.GetObject("MI_CursorSecundario_FDO.Visible"), Boolean)
        '
        'MI_CursorPeriodico_FDO
        '
        Me.MI_CursorPeriodico_FDO.Enabled = CType(resources.GetObject("MI_CursorPeriodico_FDO.Enabled"), Boolean)
        Me.MI_CursorPeriodico_FDO.Index = 2
        Me.MI_CursorPeriodico_FDO.Shortcut = CType(resources.GetObject("MI_CursorPeriodico_FDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CursorPeriodico_FDO.ShowShortcut = CType(resources.GetObject("MI_CursorPeriodico_FDO.ShowShortcut"), Boolean)
        Me.MI_CursorPeriodico_FDO.Text = resources.GetString("MI_CursorPeriodico_FDO.Text")
        Me.MI_CursorPeriodico_FDO.Visible = CType(resources.GetObject("MI_CursorPeriodico_FDO.Visible"), Boolean)
        '
        'MI_CurEsp
        '
        Me.MI_CurEsp.Enabled = CType(resources.GetObject("MI_CurEsp.Enabled"), Boolean)
        Me.MI_CurEsp.Index = 1
        Me.MI_CurEsp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CursorPrincipal_Esp, Me.MI_CursorArmonicas_Esp, Me.MI_CursorBL_Esp, Me.MI_CursorPicos_Esp})
        Me.MI_CurEsp.Shortcut = CType(resources.GetObject("MI_CurEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CurEsp.ShowShortcut = CType(resources.GetObject("MI_CurEsp.ShowShortcut"), Boolean)
        Me.MI_CurEsp.Text = resources.GetString("MI_CurEsp.Text")
        Me.MI_CurEsp.Visible = CType(resources.GetObject("MI_CurEsp.Visible"), Boolean)
        '
        'MI_CursorPrincipal_Esp
        '
        Me.MI_CursorPrincipal_Esp.Enabled = CType(resources.GetObject("MI_CursorPrincipal_Esp.Enabled"), Boolean)
        Me.MI_CursorPrincipal_Esp.Index = 0
        Me.MI_CursorPrincipal_Esp.Shortcut = CType(resources.GetObject("MI_CursorPrincipal_Esp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CursorPrincipal_Esp.ShowShortcut = CType(resources.GetObject("MI_CursorPrincipal_Esp.ShowShortcut"), Boolean)
        Me.MI_CursorPrincipal_Esp.Text = resources.GetString("MI_CursorPrincipal_Esp.Text")
        Me.MI_CursorPrincipal_Esp.Visible = CType(resources.GetObject("MI_CursorPrincipal_Esp.Visible"), Boolean)
        '
        'MI_CursorArmonicas_Esp
        '
        Me.MI_CursorArmonicas_Esp.Enabled = CType(resources.GetObject("MI_CursorArmonicas_Esp.Enabled"), Boolean)
        Me.MI_CursorArmonicas_Esp.Index = 1
        Me.MI_CursorArmonicas_Esp.Shortcut = CType(resources.GetObject("MI_CursorArmonicas_Esp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CursorArmonicas_Esp.ShowShortcut = CType(resources.GetObject("MI_CursorArmonicas_Esp.ShowShortcut"), Boolean)
        Me.MI_CursorArmonicas_Esp.Text = resources.GetString("MI_CursorArmonicas_Esp.Text")
        Me.MI_CursorArmonicas_Esp.Visible = CType(resources.GetObject("MI_CursorArmonicas_Esp.Visible"), Boolean)
        '
        'MI_CursorBL_Esp
        '
        Me.MI_CursorBL_Esp.Enabled = CType(resources.GetObject("MI_CursorBL_Esp.Enabled"), Boolean)
        Me.MI_CursorBL_Esp.Index = 2
        Me.MI_CursorBL_Esp.Shortcut = CType(resources.GetObject("MI_CursorBL_Esp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CursorBL_Esp.ShowShortcut = CType(resources.GetObject("MI_CursorBL_Esp.ShowShortcut"), Boolean)
        Me.MI_CursorBL_Esp.Text = resources.GetString("MI_CursorBL_Esp.Text")
        Me.MI_CursorBL_Esp.Visible = CType(resources.GetObject("MI_CursorBL_Esp.Visible"), Boolean)
        '
        'MI_CursorPicos_Esp
        '
        Me.MI_CursorPicos_Esp.Enabled = CType(resources.GetObject("MI_CursorPicos_Esp.Enabled"), Boolean)
        Me.MI_CursorPicos_Esp.Index = 3
        Me.MI_CursorPicos_Esp.Shortcut = CType(resources.GetObject("MI_CursorPicos_Esp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CursorPicos_Esp.ShowShortcut = CType(resources.GetObject("MI_CursorPicos_Esp.ShowShortcut"), Boolean)
        Me.MI_CursorPicos_Esp.Text = resources.GetString("MI_CursorPicos_Esp.Text")
        Me.MI_CursorPicos_Esp.Visible = CType(resources.GetObject("MI_CursorPicos_Esp.Visible"), Boolean)
        '
        'MI_Visualización
        '
        Me.MI_Visualización.Enabled = CType(resources.GetObject("MI_Visualización.Enabled"), Boolean)
        Me.MI_Visualización.Index = 4
        Me.MI_Visualización.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_VisFDO, Me.MI_VisEsp, Me.MI_VisSeparador1, Me.MI_VerPreferencias})
        Me.MI_Visualización.Shortcut = CType(resources.GetObject("MI_Visualización.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Visualización.ShowShortcut = CType(resources.GetObject("MI_Visualización.ShowShortcut"), Boolean)
        Me.MI_Visualización.Text = resources.GetString("MI_Visualización.Text")
        Me.MI_Visualización.Visible = CType(resources.GetObject("MI_Visualización.Visible"), Boolean)
        '
        'MI_VisFDO
        '
        Me.MI_VisFDO.Enabled = CType(resources.GetObject("MI_VisFDO.Enabled"), Boolean)
        Me.MI_VisFDO.Index = 0
        Me.MI_VisFDO.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_SelectorFDO, Me.MI_ZoomSelectorFDO, Me.MI_VisFDO_Sep1, Me.MI_ZoomMenosFdo, Me.MI_ZoomMas_Fdo, Me.MI_Autoescalar_Fdo})
        Me.MI_VisFDO.Shortcut = CType(resources.GetObject("MI_VisFDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VisFDO.ShowShortcut = CType(resources.GetObject("MI_VisFDO.ShowShortcut"), Boolean)
        Me.MI_VisFDO.Text = resources.GetString("MI_VisFDO.Text")
        Me.MI_VisFDO.Visible = CType(resources.GetObject("MI_VisFDO.Visible"), Boolean)
        '
        'MI_SelectorFDO
        '
        Me.MI_SelectorFDO.Enabled = CType(resources.GetObject("MI_SelectorFDO.Enabled"), Boolean)
        Me.MI_SelectorFDO.Index = 0
        Me.MI_SelectorFDO.Shortcut = CType(resources.GetObject("MI_SelectorFDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_SelectorFDO.ShowShortcut = CType(resources.GetObject("MI_SelectorFDO.ShowShortcut"), Boolean)
        Me.MI_SelectorFDO.Text = resources.GetString("MI_SelectorFDO.Text")
        Me.MI_SelectorFDO.Visible = CType(resources.GetObject("MI_SelectorFDO.Visible"), Boolean)
        '
        'MI_ZoomSelectorFDO
        '
        Me.MI_ZoomSelectorFDO.Enabled = CType(resources.GetObject("MI_ZoomSelectorFDO.Enabled"), Boolean)
        Me.MI_ZoomSelectorFDO.Index = 1
        Me.MI_ZoomSelectorFDO.Shortcut = CType(resources.GetObject("MI_ZoomSelectorFDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ZoomSelectorFDO.ShowShortcut = CType(resources.GetObject("MI_ZoomSelectorFDO.ShowShortcut"), Boolean)
        Me.MI_ZoomSelectorFDO.Text = resources.GetString("MI_ZoomSelectorFDO.Text")
        Me.MI_ZoomSelectorFDO.Visible = CType(resources.GetObject("MI_ZoomSelectorFDO.Visible"), Boolean)
        '
        'MI_VisFDO_Sep1
        '
        Me.MI_VisFDO_Sep1.Enabled = CType(resources.GetObject("MI_VisFDO_Sep1.Enabled"), Boolean)
        Me.MI_VisFDO_Sep1.Index = 2
        Me.MI_VisFDO_Sep1.Shortcut = CType(resources.GetObject("MI_VisFDO_Sep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VisFDO_Sep1.ShowShortcut = CType(resources.GetObject("MI_VisFDO_Sep1.ShowShortcut"), Boolean)
        Me.MI_VisFDO_Sep1.Text = resources.GetString("MI_VisFDO_Sep1.Text")
        Me.MI_VisFDO_Sep1.Visible = CType(resources.GetObject("MI_VisFDO_Sep1.Visible"), Boolean)
        '
        'MI_ZoomMenosFdo
        '
        Me.MI_ZoomMenosFdo.Enabled = CType(resources.GetObject("MI_ZoomMenosFdo.Enabled"), Boolean)
        Me.MI_ZoomMenosFdo.Index = 3
        Me.MI_ZoomMenosFdo.Shortcut = CType(resources.GetObject("MI_ZoomMenosFdo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ZoomMenosFdo.ShowShortcut = CType(resources.GetObject("MI_ZoomMenosFdo.ShowShortcut"), Boolean)
        Me.MI_ZoomMenosFdo.Text = resources.GetString("MI_ZoomMenosFdo.Text")
        Me.MI_ZoomMenosFdo.Visible = CType(resources.GetObject("MI_ZoomMenosFdo.Visible"), Boolean)
        '
        'MI_ZoomMas_Fdo
        '
        Me.MI_ZoomMas_Fdo.Enabled = CType(resources.GetObject("MI_ZoomMas_Fdo.Enabled"), Boolean)
        Me.MI_ZoomMas_Fdo.Index = 4
        Me.MI_ZoomMas_Fdo.Shortcut = CType(resources.GetObject("MI_ZoomMas_Fdo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ZoomMas_Fdo.ShowShortcut = CType(resources.GetObject("MI_ZoomMas_Fdo.ShowShortcut"), Boolean)
        Me.MI_ZoomMas_Fdo.Text = resources.GetString("MI_ZoomMas_Fdo.Text")
        Me.MI_ZoomMas_Fdo.Visible = CType(resources.GetObject("MI_ZoomMas_Fdo.Visible"), Boolean)
        '
        'MI_Autoescalar_Fdo
        '
        Me.MI_Autoescalar_Fdo.Enabled = CType(resources.GetObject("MI_Autoescalar_Fdo.Enabled"), Boolean)
        Me.MI_Autoescalar_Fdo.Index = 5
        Me.MI_Autoescalar_Fdo.Shortcut = CType(resources.GetObject("MI_Autoescalar_Fdo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Autoescalar_Fdo.ShowShortcut = CType(resources.GetObject("MI_Autoescalar_Fdo.ShowShortcut"), Boolean)
        Me.MI_Autoescalar_Fdo.Text = resources.GetString("MI_Autoescalar_Fdo.Text")
        Me.MI_Autoescalar_Fdo.Visible = CType(resources.GetObject("MI_Autoescalar_Fdo.Visible"), Boolean)
        '
        'MI_VisEsp
        '
        Me.MI_VisEsp.Enabled = CType(resources.GetObject("MI_VisEsp.Enabled"), Boolean)
        Me.MI_VisEsp.Index = 1
        Me.MI_VisEsp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_RangoFrec, Me.MI_EscVert, Me.MI_VisEsp_Sep1, Me.MI_SelectorEsp, Me.MI_ZoomSelectorEsp, Me.MI_VisEsp_Separador2, Me.MI_ZoomMenosEsp, Me.MI_ZoomMasEsp, Me.MI_AutoescalarEsp, Me.MI_VisEsp_Separador3, Me.MI_EjeOrdenes, Me.MI_FC})
        Me.MI_VisEsp.Shortcut = CType(resources.GetObject("MI_VisEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VisEsp.ShowShortcut = CType(resources.GetObject("MI_VisEsp.ShowShortcut"), Boolean)
        Me.MI_VisEsp.Text = resources.GetString("MI_VisEsp.Text")
        Me.MI_VisEsp.Visible = CType(resources.GetObject("MI_VisEsp.Visible"), Boolean)
        '
        'MI_RangoFrec
        '
        Me.MI_RangoFrec.Enabled = CType(resources.GetObject("MI_RangoFrec.Enabled"), Boolean)
        Me.MI_RangoFrec.Index = 0
        Me.MI_RangoFrec.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_VerHz, Me.MI_VerCPM})
        Me.MI_RangoFrec.Shortcut = CType(resources.GetObject("MI_RangoFrec.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_RangoFrec.ShowShortcut = CType(resources.GetObject("MI_RangoFrec.ShowShortcut"), Boolean)
        Me.MI_RangoFrec.Text = resources.GetString("MI_RangoFrec.Text")
        Me.MI_RangoFrec.Visible = CType(resources.GetObject("MI_RangoFrec.Visible"), Boolean)
        '
        'MI_VerHz
        '
        Me.MI_VerHz.Enabled = CType(resources.GetObject("MI_VerHz.Enabled"), Boolean)
        Me.MI_VerHz.Index = 0
        Me.MI_VerHz.Shortcut = CType(resources.GetObject("MI_VerHz.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerHz.ShowShortcut = CType(resources.GetObject("MI_VerHz.ShowShortcut"), Boolean)
        Me.MI_VerHz.Text = resources.GetString("MI_VerHz.Text")
        Me.MI_VerHz.Visible = CType(resources.GetObject("MI_VerHz.Visible"), Boolean)
        '
        'MI_VerCPM
        '
        Me.MI_VerCPM.Enabled = CType(resources.GetObject("MI_VerCPM.Enabled"), Boolean)
        Me.MI_VerCPM.Index = 1
        Me.MI_VerCPM.Shortcut = CType(resources.GetObject("MI_VerCPM.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerCPM.ShowShortcut = CType(resources.GetObject("MI_VerCPM.ShowShortcut"), Boolean)
        Me.MI_VerCPM.Text = resources.GetString("MI_VerCPM.Text")
        Me.MI_VerCPM.Visible = CType(resources.GetObject("MI_VerCPM.Visible"), Boolean)
        '
        'MI_EscVert
        '
        Me.MI_EscVert.Enabled = CType(resources.GetObject("MI_EscVert.Enabled"), Boolean)
        Me.MI_EscVert.Index = 1
        Me.MI_EscVert.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_VerLineal, Me.MI_VerLogaritmico})
        Me.MI_EscVert.Shortcut = CType(resources.GetObject("MI_EscVert.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EscVert.ShowShortcut = CType(resources.GetObject("MI_EscVert.ShowShortcut"), Boolean)
        Me.MI_EscVert.Text = resources.GetString("MI_EscVert.Text")
        Me.MI_EscVert.Visible = CType(resources.GetObject("MI_EscVert.Visible"), Boolean)
        '
        'MI_VerLineal
        '
        Me.MI_VerLineal.Enabled = CType(resources.GetObject("MI_VerLineal.Enabled"), Boolean)
        Me.MI_VerLineal.Index = 0
        Me.MI_VerLineal.Shortcut = CType(resources.GetObject("MI_VerLineal.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerLineal.ShowShortcut = CType(resources.GetObject("MI_VerLineal.ShowShortcut"), Boolean)
        Me.MI_VerLineal.Text = resources.GetString("MI_VerLineal.Text")
        Me.MI_VerLineal.Visible = CType(resources.GetObject("MI_VerLineal.Visible"), Boolean)
        '
        'MI_VerLogaritmico
        '
        Me.MI_VerLogaritmico.Enabled = CType(resources.GetObject("MI_VerLogaritmico.Enabled"), Boolean)
        Me.MI_VerLogaritmico.Index = 1
        Me.MI_VerLogaritmico.Shortcut = CType(resources.GetObject("MI_VerLogaritmico.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerLogaritmico.ShowShortcut = CType(resources.GetObject("MI_VerLogaritmico.ShowShortcut"), Boolean)
        Me.MI_VerLogaritmico.Text = resources.GetString("MI_VerLogaritmico.Text")
        Me.MI_VerLogaritmico.Visible = CType(resources.GetObject("MI_VerLogaritmico.Visible"), Boolean)
        '
        'MI_VisEsp_Sep1
        '
        Me.MI_VisEsp_Sep1.Enabled = CType(resources.GetObject("MI_VisEsp_Sep1.Enabled"), Boolean)
        Me.MI_VisEsp_Sep1.Index = 2
        Me.MI_VisEsp_Sep1.Shortcut = CType(resources.GetObject("MI_VisEsp_Sep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VisEsp_Sep1.ShowShortcut = CType(resources.GetObject("MI_VisEsp_Sep1.ShowShortcut"), Boolean)
        Me.MI_VisEsp_Sep1.Text = resources.GetString("MI_VisEsp_Sep1.Text")
        Me.MI_VisEsp_Sep1.Visible = CType(resources.GetObject("MI_VisEsp_Sep1.Visible"), Boolean)
        '
        'MI_SelectorEsp
        '
        Me.MI_SelectorEsp.Enabled = CType(resources.GetObject("MI_SelectorEsp.Enabled"), Boolean)
        Me.MI_SelectorEsp.Index = 3
        Me.MI_SelectorEsp.Shortcut = CType(resources.GetObject("MI_SelectorEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_SelectorEsp.ShowShortcut = CType(resources.GetObject("MI_SelectorEsp.ShowShortcut"), Boolean)
        Me.MI_SelectorEsp.Text = resources.GetString("MI_SelectorEsp.Text")
        Me.MI_SelectorEsp.Visible = CType(resources.GetObject("MI_SelectorEsp.Visible"), Boolean)
        '
        'MI_ZoomSelectorEsp
        '
        Me.MI_ZoomSelectorEsp.Enabled = CType(resources.GetObject("MI_ZoomSelectorEsp.Enabled"), Boolean)
        Me.MI_ZoomSelectorEsp.Index = 4
        Me.MI_ZoomSelectorEsp.Shortcut = CType(resources.GetObject("MI_ZoomSelectorEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ZoomSelectorEsp.ShowShortcut = CType(resources.GetObject("MI_ZoomSelectorEsp.ShowShortcut"), Boolean)
        Me.MI_ZoomSelectorEsp.Text = resources.GetString("MI_ZoomSelectorEsp.Text")
        Me.MI_ZoomSelectorEsp.Visible = CType(resources.GetObject("MI_ZoomSelectorEsp.Visible"), Boolean)
        '
        'MI_VisEsp_Separador2
        '
        Me.MI_VisEsp_Separador2.Enabled = CType(resources.GetObject("MI_VisEsp_Separador2.Enabled"), Boolean)
        Me.MI_VisEsp_Separador2.Index = 5
        Me.MI_VisEsp_Separador2.Shortcut = CType(resources.GetObject("MI_VisEsp_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VisEsp_Separador2.ShowShortcut = CType(resources.GetObject("MI_VisEsp_Separador2.ShowShortcut"), Boolean)
        Me.MI_VisEsp_Separador2.Text = resources.GetString("MI_VisEsp_Separador2.Text")
        Me.MI_VisEsp_Separador2.Visible = CType(resources.GetObject("MI_VisEsp_Separador2.Visible"), Boolean)
        '
        'MI_ZoomMenosEsp
        '
        Me.MI_ZoomMenosEsp.Enabled = CType(resources.GetObject("MI_ZoomMenosEsp.Enabled"), Boolean)
        Me.MI_ZoomMenosEsp.Index = 6
        Me.MI_ZoomMenosEsp.Shortcut = CType(resources.GetObject("MI_ZoomMenosEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ZoomMenosEsp.ShowShortcut = CType(resources.GetObject("MI_ZoomMenosEsp.ShowShortcut"), Boolean)
        Me.MI_ZoomMenosEsp.Text = resources.GetString("MI_ZoomMenosEsp.Text")
        Me.MI_ZoomMenosEsp.Visible = CType(resources.GetObject("MI_ZoomMenosEsp.Visible"), Boolean)
        '
        'MI_ZoomMasEsp
        '
        Me.MI_ZoomMasEsp.Enabled = CType(resources.GetObject("MI_ZoomMasEsp.Enabled"), Boolean)
        Me.MI_ZoomMasEsp.Index = 7
        Me.MI_ZoomMasEsp.Shortcut = CType(resources.GetObject("MI_ZoomMasEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ZoomMasEsp.ShowShortcut = CType(resources.GetObject("MI_ZoomMasEsp.ShowShortcut"), Boolean)
        Me.MI_ZoomMasEsp.Text = resources.GetString("MI_ZoomMasEsp.Text")
        Me.MI_ZoomMasEsp.Visible = CType(resources.GetObject("MI_ZoomMasEsp.Visible"), Boolean)
        '
        'MI_AutoescalarEsp
        '
        Me.MI_AutoescalarEsp.Enabled = CType(resources.GetObject("MI_AutoescalarEsp.Enabled"), Boolean)
        Me.MI_AutoescalarEsp.Index = 8
        Me.MI_AutoescalarEsp.Shortcut = CType(resources.GetObject("MI_AutoescalarEsp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AutoescalarEsp.ShowShortcut = CType(resources.GetObject("MI_AutoescalarEsp.ShowShortcut"), Boolean)
        Me.MI_AutoescalarEsp.Text = resources.GetString("MI_AutoescalarEsp.Text")
        Me.MI_AutoescalarEsp.Visible = CType(resources.GetObject("MI_AutoescalarEsp.Visible"), Boolean)
        '
        'MI_VisEsp_Separador3
        '
        Me.MI_VisEsp_Separador3.Enabled = CType(resources.GetObject("MI_VisEsp_Separador3.Enabled"), Boolean)
        Me.MI_VisEsp_Separador3.Index = 9
        Me.MI_VisEsp_Separador3.Shortcut = CType(resources.GetObject("MI_VisEsp_Separador3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VisEsp_Separador3.ShowShortcut = CType(resources.GetObject("MI_VisEsp_Separador3.ShowShortcut"), Boolean)
        Me.MI_VisEsp_Separador3.Text = resources.GetString("MI_VisEsp_Separador3.Text")
        Me.MI_VisEsp_Separador3.Visible = CType(resources.GetObject("MI_VisEsp_Separador3.Visible"), Boolean)
        '
        'MI_EjeOrdenes
        '
        Me.MI_EjeOrdenes.Enabled = CType(resources.GetObject("MI_EjeOrdenes.Enabled"), Boolean)
        Me.MI_EjeOrdenes.Index = 10
        Me.MI_EjeOrdenes.Shortcut = CType(resources.GetObject("MI_EjeOrdenes.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EjeOrdenes.ShowShortcut = CType(resources.GetObject("MI_EjeOrdenes.ShowShortcut"), Boolean)
        Me.MI_EjeOrdenes.Text = resources.GetString("MI_EjeOrdenes.Text")
        Me.MI_EjeOrdenes.Visible = CType(resources.GetObject("MI_EjeOrdenes.Visible"), Boolean)
        '
        'MI_FC
        '
        Me.MI_FC.Enabled = CType(resources.GetObject("MI_FC.Enabled"), Boolean)
        Me.MI_FC.Index = 11
        Me.MI_FC.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_OcultarFc, Me.MI_1X, Me.MI_5X, Me.MI_10X})
        Me.MI_FC.Shortcut = CType(resources.GetObject("MI_FC.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_FC.ShowShortcut = CType(resources.GetObject("MI_FC.ShowShortcut"), Boolean)
        Me.MI_FC.Text = resources.GetString("MI_FC.Text")
        Me.MI_FC.Visible = CType(resources.GetObject("MI_FC.Visible"), Boolean)
        '
        'MI_OcultarFc
        '
        Me.MI_OcultarFc.Enabled = CType(resources.GetObject("MI_OcultarFc.Enabled"), Boolean)
        Me.MI_OcultarFc.Index = 0
        Me.MI_OcultarFc.Shortcut = CType(resources.GetObject("MI_OcultarFc.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_OcultarFc.ShowShortcut = CType(resources.GetObject("MI_OcultarFc.ShowShortcut"), Boolean)
        Me.MI_OcultarFc.Text = resources.GetString("MI_OcultarFc.Text")
        Me.MI_OcultarFc.Visible = CType(resources.GetObject("MI_OcultarFc.Visible"), Boolean)
        '
        'MI_1X
        '
        Me.MI_1X.Enabled = CType(resources.GetObject("MI_1X.Enabled"), Boolean)
        Me.MI_1X.Index = 1
        Me.MI_1X.Shortcut = CType(resources.GetObject("MI_1X.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_1X.ShowShortcut = CType(resources.GetObject("MI_1X.ShowShortcut"), Boolean)
        Me.MI_1X.Text = resources.GetString("MI_1X.Text")
        Me.MI_1X.Visible = CType(resources.GetObject("MI_1X.Visible"), Boolean)
        '
        'MI_5X
        '
        Me.MI_5X.Enabled = CType(resources.GetObject("MI_5X.Enabled"), Boolean)
        Me.MI_5X.Index = 2
        Me.MI_5X.Shortcut = CType(resources.GetObject("MI_5X.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_5X.ShowShortcut = CType(resources.GetObject("MI_5X.ShowShortcut"), Boolean)
        Me.MI_5X.Text = resources.GetString("MI_5X.Text")
        Me.MI_5X.Visible = CType(resources.GetObject("MI_5X.Visible"), Boolean)
        '
        'MI_10X
        '
        Me.MI_10X.Enabled = CType(resources.GetObject("MI_10X.Enabled"), Boolean)
        Me.MI_10X.Index = 3
        Me.MI_10X.Shortcut = CType(resources.GetObject("MI_10X.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_10X.ShowShortcut = CType(resources.GetObject("MI_10X.ShowShortcut"), Boolean)
        Me.MI_10X.Text = resources.GetString("MI_10X.Text")
        Me.MI_10X.Visible = CType(resources.GetObject("MI_10X.Visible"), Boolean)
        '
        'MI_VisSeparador1
        '
        Me.MI_VisSeparador1.Enabled = CType(resources.GetObject("MI_VisSeparador1.Enabled"), Boolean)
        Me.MI_VisSeparador1.Index = 2
        Me.MI_VisSeparador1.Shortcut = CType(resources.GetObject("MI_VisSeparador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VisSeparador1.ShowShortcut = CType(resources.GetObject("MI_VisSeparador1.ShowShortcut"), Boolean)
        Me.MI_VisSeparador1.Text = resources.GetString("MI_VisSeparador1.Text")
        Me.MI_VisSeparador1.Visible = CType(resources.GetObject("MI_VisSeparador1.Visible"), Boolean)
        '
        'MI_VerPreferencias
        '
        Me.MI_VerPreferencias.Enabled = CType(resources.GetObject("MI_VerPreferencias.Enabled"), Boolean)
        Me.MI_VerPreferencias.Index = 3
        Me.MI_VerPreferencias.Shortcut = CType(resources.GetObject("MI_VerPreferencias.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VerPreferencias.ShowShortcut = CType(resources.GetObject("MI_VerPreferencias.ShowShortcut"), Boolean)
        Me.MI_VerPreferencias.Text = resources.GetString("MI_VerPreferencias.Text")
        Me.MI_VerPreferencias.Visible = CType(resources.GetObject("MI_VerPreferencias.Visible"), Boolean)
        '
        'MI_GrabarRpm
        '
        Me.MI_GrabarRpm.Enabled = CType(resources.GetObject("MI_GrabarRpm.Enabled"), Boolean)
        Me.MI_GrabarRpm.Index = 5
        Me.MI_GrabarRpm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_DefinirRpmCursor, Me.MI_DefinirRpmMano})
        Me.MI_GrabarRpm.Shortcut = CType(resources.GetObject("MI_GrabarRpm.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_GrabarRpm.ShowShortcut = CType(resources.GetObject("MI_GrabarRpm.ShowShortcut"), Boolean)
        Me.MI_GrabarRpm.Text = resources.GetString("MI_GrabarRpm.Text")
        Me.MI_GrabarRpm.Visible = CType(resources.GetObject("MI_GrabarRpm.Visible"), Boolean)
        '
        'MI_DefinirRpmCursor
        '
        Me.MI_DefinirRpmCursor.Enabled = CType(resources.GetObject("MI_DefinirRpmCursor.Enabled"), Boolean)
        Me.MI_DefinirRpmCursor.Index = 0
        Me.MI_DefinirRpmCursor.Shortcut = CType(resources.GetObject("MI_DefinirRpmCursor.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DefinirRpmCursor.ShowShortcut = CType(resources.GetObject("MI_DefinirRpmCursor.ShowShortcut"), Boolean)
        Me.MI_DefinirRpmCursor.Text = resources.GetString("MI_DefinirRpmCursor.Text")
        Me.MI_DefinirRpmCursor.Visible = CType(resources.GetObject("MI_DefinirRpmCursor.Visible"), Boolean)
        '
        'MI_DefinirRpmMano
        '
        Me.MI_DefinirRpmMano.Enabled = CType(resources.GetObject("MI_DefinirRpmMano.Enabled"), Boolean)
        Me.MI_DefinirRpmMano.Index = 1
        Me.MI_DefinirRpmMano.Shortcut = CType(resources.GetObject("MI_DefinirRpmMano.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_DefinirRpmMano.ShowShortcut = CType(resources.GetObject("MI_DefinirRpmMano.ShowShortcut"), Boolean)
        Me.MI_DefinirRpmMano.Text = resources.GetString("MI_DefinirRpmMano.Text")
        Me.MI_DefinirRpmMano.Visible = CType(resources.GetObject("MI_DefinirRpmMano.Visible"), Boolean)
        '
        'MI_Herramientas
        '
        Me.MI_Herramientas.Enabled = CType(resources.GetObject("MI_Herramientas.Enabled"), Boolean)
        Me.MI_Herramientas.Index = 6
        Me.MI_Herramientas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Sonido, Me.MI_Herramientas_Sep1, Me.MI_ExportarFDO, Me.MI_ExportarEspectro, Me.MI_Herramientas_Sep2, Me.MI_TerciosOctavas})
        Me.MI_Herramientas.Shortcut = CType(resources.GetObject("MI_Herramientas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Herramientas.ShowShortcut = CType(resources.GetObject("MI_Herramientas.ShowShortcut"), Boolean)
        Me.MI_Herramientas.Text = resources.GetString("MI_Herramientas.Text")
        Me.MI_Herramientas.Visible = CType(resources.GetObject("MI_Herramientas.Visible"), Boolean)
        '
        'MI_Sonido
        '
        Me.MI_Sonido.Enabled = CType(resources.GetObject("MI_Sonido.Enabled"), Boolean)
        Me.MI_Sonido.Index = 0
        Me.MI_Sonido.Shortcut = CType(resources.GetObject("MI_Sonido.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Sonido.ShowShortcut = CType(resources.GetObject("MI_Sonido.ShowShortcut"), Boolean)
        Me.MI_Sonido.Text = resources.GetString("MI_Sonido.Text")
        Me.MI_Sonido.Visible = CType(resources.GetObject("MI_Sonido.Visible"), Boolean)
        '
        'MI_Herramientas_Sep1
        '
        Me.MI_Herramientas_Sep1.Enabled = CType(resources.GetObject("MI_Herramientas_Sep1.Enabled"), Boolean)
        Me.MI_Herramientas_Sep1.Index = 1
        Me.MI_Herramientas_Sep1.Shortcut = CType(resources.GetObject("MI_Herramientas_Sep1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Herramientas_Sep1.ShowShortcut = CType(resources.GetObject("MI_Herramientas_Sep1.ShowShortcut"), Boolean)
        Me.MI_Herramientas_Sep1.Text = resources.GetString("MI_Herramientas_Sep1.Text")
        Me.MI_Herramientas_Sep1.Visible = CType(resources.GetObject("MI_Herramientas_Sep1.Visible"), Boolean)
        '
        'MI_ExportarFDO
        '
        Me.MI_ExportarFDO.Enabled = CType(resources.GetObject("MI_ExportarFDO.Enabled"), Boolean)
        Me.MI_ExportarFDO.Index = 2
        Me.MI_ExportarFDO.Shortcut = CType(resources.GetObject("MI_ExportarFDO.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ExportarFDO.ShowShortcut = CType(resources.GetObject("MI_ExportarFDO.ShowShortcut"), Boolean)
        Me.MI_ExportarFDO.Text = resources.GetString("MI_ExportarFDO.Text")
        Me.MI_ExportarFDO.Visible = CType(resources.GetObject("MI_ExportarFDO.Visible"), Boolean)
        '
        'MI_ExportarEspectro
        '
        Me.MI_ExportarEspectro.Enabled = CType(resources.GetObject("MI_ExportarEspectro.Enabled"), Boolean)
        Me.MI_ExportarEspectro.Index = 3
        Me.MI_ExportarEspectro.Shortcut = CType(resources.GetObject("MI_ExportarEspectro.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_ExportarEspectro.ShowShortcut = CType(resources.GetObject("MI_ExportarEspectro.ShowShortcut"), Boolean)
        Me.MI_ExportarEspectro.Text = resources.GetString("MI_ExportarEspectro.Text")
        Me.MI_ExportarEspectro.Visible = CType(resources.GetObject("MI_ExportarEspectro.Visible"), Boolean)
        '
        'MI_Herramientas_Sep2
        '
        Me.MI_Herramientas_Sep2.Enabled = CType(resources.GetObject("MI_Herramientas_Sep2.Enabled"), Boolean)
        Me.MI_Herramientas_Sep2.Index = 4
        Me.MI_Herramientas_Sep2.Shortcut = CType(resources.GetObject("MI_Herramientas_Sep2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Herramientas_Sep2.ShowShortcut = CType(resources.GetObject("MI_Herramientas_Sep2.ShowShortcut"), Boolean)
        Me.MI_Herramientas_Sep2.Text = resources.GetString("MI_Herramientas_Sep2.Text")
        Me.MI_Herramientas_Sep2.Visible = CType(resources.GetObject("MI_Herramientas_Sep2.Visible"), Boolean)
        '
        'MI_TerciosOctavas
        '
        Me.MI_TerciosOctavas.Enabled = CType(resources.GetObject("MI_TerciosOctavas.Enabled"), Boolean)
        Me.MI_TerciosOctavas.Index = 5
        Me.MI_TerciosOctavas.Shortcut = CType(resources.GetObject("MI_TerciosOctavas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_TerciosOctavas.ShowShortcut = CType(resources.GetObject("MI_TerciosOctavas.ShowShortcut"), Boolean)
        Me.MI_TerciosOctavas.Text = resources.GetString("MI_TerciosOctavas.Text")
        Me.MI_TerciosOctavas.Visible = CType(resources.GetObject("MI_TerciosOctavas.Visible"), Boolean)
        '
        'MI_Promedios
        '
        Me.MI_Promedios.Enabled = CType(resources.GetObject("MI_Promedios.Enabled"), Boolean)
        Me.MI_Promedios.Index = 7
        Me.MI_Promedios.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Pro1, Me.MI_Pro2, Me.MI_Pro5, Me.MI_Pro10, Me.MI_Pro20, Me.MI_Pro50})
        Me.MI_Promedios.Shortcut = CType(resources.GetObject("MI_Promedios.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Promedios.ShowShortcut = CType(resources.GetObject("MI_Promedios.ShowShortcut"), Boolean)
        Me.MI_Promedios.Text = resources.GetString("MI_Promedios.Text")
        Me.MI_Promedios.Visible = CType(resources.GetObject("MI_Promedios.Visible"), Boolean)
        '
        'MI_Pro1
        '
        Me.MI_Pro1.Enabled = CType(resources.GetObject("MI_Pro1.Enabled"), Boolean)
        Me.MI_Pro1.Index = 0
        Me.MI_Pro1.Shortcut = CType(resources.GetObject("MI_Pro1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pro1.ShowShortcut = CType(resources.GetObject("MI_Pro1.ShowShortcut"), Boolean)
        Me.MI_Pro1.Text = resources.GetString("MI_Pro1.Text")
        Me.MI_Pro1.Visible = CType(resources.GetObject("MI_Pro1.Visible"), Boolean)
        '
        'MI_Pro2
        '
        Me.MI_Pro2.Enabled = CType(resources.GetObject("MI_Pro2.Enabled"), Boolean)
        Me.MI_Pro2.Index = 1
        Me.MI_Pro2.Shortcut = CType(resources.GetObject("MI_Pro2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pro2.ShowShortcut = CType(resources.GetObject("MI_Pro2.ShowShortcut"), Boolean)
        Me.MI_Pro2.Text = resources.GetString("MI_Pro2.Text")
        Me.MI_Pro2.Visible = CType(resources.GetObject("MI_Pro2.Visible"), Boolean)
        '
        'MI_Pro5
        '
        Me.MI_Pro5.Enabled = CType(resources.GetObject("MI_Pro5.Enabled"), Boolean)
        Me.MI_Pro5.Index = 2
        Me.MI_Pro5.Shortcut = CType(resources.GetObject("MI_Pro5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pro5.ShowShortcut = CType(resources.GetObject("MI_Pro5.ShowShortcut"), Boolean)
        Me.MI_Pro5.Text = resources.GetString("MI_Pro5.Text")
        Me.MI_Pro5.Visible = CType(resources.GetObject("MI_Pro5.Visible"), Boolean)
        '
        'MI_Pro10
        '
        Me.MI_Pro10.Enabled = CType(resources.GetObject("MI_Pro10.Enabled"), Boolean)
        Me.MI_Pro10.Index = 3
        Me.MI_Pro10.Shortcut = CType(resources.GetObject("MI_Pro10.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pro10.ShowShortcut = CType(resources.GetObject("MI_Pro10.ShowShortcut"), Boolean)
        Me.MI_Pro10.Text = resources.GetString("MI_Pro10.Text")
        Me.MI_Pro10.Visible = CType(resources.GetObject("MI_Pro10.Visible"), Boolean)
        '
        'MI_Pro20
        '
        Me.MI_Pro20.Enabled = CType(resources.GetObject("MI_Pro20.Enabled"), Boolean)
        Me.MI_Pro20.Index = 4
        Me.MI_Pro20.Shortcut = CType(resources.GetObject("MI_Pro20.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pro20.ShowShortcut = CType(resources.GetObject("MI_Pro20.ShowShortcut"), Boolean)
        Me.MI_Pro20.Text = resources.GetString("MI_Pro20.Text")
        Me.MI_Pro20.Visible = CType(resources.GetObject("MI_Pro20.Visible"), Boolean)
        '
        'MI_Pro50
        '
        Me.MI_Pro50.Enabled = CType(resources.GetObject("MI_Pro50.Enabled"), Boolean)
        Me.MI_Pro50.Index = 5
        Me.MI_Pro50.Shortcut = CType(resources.GetObject("MI_Pro50.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Pro50.ShowShortcut = CType(resources.GetObject("MI_Pro50.ShowShortcut"), Boolean)
        Me.MI_Pro50.Text = resources.GetString("MI_Pro50.Text")
        Me.MI_Pro50.Visible = CType(resources.GetObject("MI_Pro50.Visible"), Boolean)
        '
        'MI_Ayuda
        '
        Me.MI_Ayuda.Enabled = CType(resources.GetObject("MI_Ayuda.Enabled"), Boolean)
        Me.MI_Ayuda.Index = 8
        Me.MI_Ayuda.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_MostrarAyuda})
        Me.MI_Ayuda.Shortcut = CType(resources.GetObject("MI_Ayuda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ayuda.ShowShortcut = CType(resources.GetObject("MI_Ayuda.ShowShortcut"), Boolean)
        Me.MI_Ayuda.Text = resources.GetString("MI_Ayuda.Text")
        Me.MI_Ayuda.Visible = CType(resources.GetObject("MI_Ayuda.Visible"), Boolean)
        '
        'MI_MostrarAyuda
        '
        Me.MI_MostrarAyuda.Enabled = CType(resources.GetObject("MI_MostrarAyuda.Enabled"), Boolean)
        Me.MI_MostrarAyuda.Index = 0
        Me.MI_MostrarAyuda.Shortcut = CType(resources.GetObject("MI_MostrarAyuda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_MostrarAyuda.ShowShortcut = CType(resources.GetObject("MI_MostrarAyuda.ShowShortcut"), Boolean)
        Me.MI_MostrarAyuda.Text = resources.GetString("MI_MostrarAyuda.Text")
        Me.MI_MostrarAyuda.Visible = CType(resources.GetObject("MI_MostrarAyuda.Visible"), Boolean)
        '
        'FormAnlSeniales
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_FormaDeOnda)
        Me.Controls.Add(Me.S_Horizontal)
        Me.Controls.Add(Me.P_Espectro)
        Me.Controls.Add(Me.S_Vertical)
        Me.Controls.Add(Me.TV_Analisis)
        Me.Controls.Add(Me.P_Toolbars)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MainMenu
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormAnlSeniales"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.P_FormaDeOnda.ResumeLayout(False)
        Me.P_HeaderFdo.ResumeLayout(False)
        Me.P_Espectro.ResumeLayout(False)
        Me.P_HeaderEspectro.ResumeLayout(False)
        Me.P_Toolbars.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
