Partial Class FormAnlEspectral
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormAnlEspectral))
		Me.ToolBarANL = New System.Windows.Forms.ToolBar()
		Me.TBB_EspAnt = New System.Windows.Forms.ToolBarButton()
		Me.TBB_EspSig = New System.Windows.Forms.ToolBarButton()
		Me.TBB_PuntoAnt = New System.Windows.Forms.ToolBarButton()
		Me.TBB_PuntoSig = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Sep1 = New System.Windows.Forms.ToolBarButton()
		Me.IL_Espectros = New System.Windows.Forms.ImageList(Me.components)
		Me.P_Espectro = New System.Windows.Forms.Panel()
		Me.VisEspectro = New Dalnolix.Visualizadores.Espectral()
		Me.CM_Espectro = New System.Windows.Forms.ContextMenu()
		Me.MI_Esp_EtqNombre = New System.Windows.Forms.MenuItem()
		Me.MI_Esp_EtqFrec = New System.Windows.Forms.MenuItem()
		Me.MI_Esp_Separador = New System.Windows.Forms.MenuItem()
		Me.MI_Esp_EtqQuitar = New System.Windows.Forms.MenuItem()
		Me.MI_Esp_Copiar = New System.Windows.Forms.MenuItem()
		Me.MI_Esp_GenerarJpg = New System.Windows.Forms.MenuItem()
		Me.MI_Esp_Escala = New System.Windows.Forms.MenuItem()
		Me.P_HeaderEspectro = New System.Windows.Forms.Panel()
		Me.L_EspectroHeader = New System.Windows.Forms.Label()
		Me.L_Espacio = New System.Windows.Forms.Label()
		Me.PB_EspectroCruz = New System.Windows.Forms.PictureBox()
		Me.PB_EspectroCruzPushed = New System.Windows.Forms.PictureBox()
		Me.P_Cascada = New System.Windows.Forms.Panel()
		Me.VisCascada = New Dalnolix.Visualizadores.Cascada()
		Me.CM_Cascada = New System.Windows.Forms.ContextMenu()
		Me.MI_Cas_Copiar = New System.Windows.Forms.MenuItem()
		Me.MI_Cas_GenerarJPG = New System.Windows.Forms.MenuItem()
		Me.MI_Cas_Escala = New System.Windows.Forms.MenuItem()
		Me.P_HeaderCascada = New System.Windows.Forms.Panel()
		Me.L_CascadaHeader = New System.Windows.Forms.Label()
		Me.PB_CascadaCruz = New System.Windows.Forms.PictureBox()
		Me.PB_CascadaCruzPushed = New System.Windows.Forms.PictureBox()
		Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.TV_Analisis = New Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable()
		Me.P_Toolbars = New System.Windows.Forms.Panel()
		Me.ToolBarANL2 = New System.Windows.Forms.ToolBar()
		Me.TBB_Sep2 = New System.Windows.Forms.ToolBarButton()
		Me.TBB_CargarVisualizacion = New System.Windows.Forms.ToolBarButton()
		Me.TBB_GuardarVisualizacion = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Imprimir = New System.Windows.Forms.ToolBarButton()
		Me.TB_Control = New Dalnolix.Visualizadores.ToolBarEspectral()
		Me.S_Vertical = New System.Windows.Forms.Splitter()
		Me.S_Horizontal = New System.Windows.Forms.Splitter()
		Me.MainMenu = New System.Windows.Forms.MainMenu()
		Me.MI_Archivo = New System.Windows.Forms.MenuItem()
		Me.MI_CargarVisualizacion = New System.Windows.Forms.MenuItem()
		Me.MI_GuardarVisualizacion = New System.Windows.Forms.MenuItem()
		Me.MI_SepArchivo10 = New System.Windows.Forms.MenuItem()
		Me.MI_Clipboard = New System.Windows.Forms.MenuItem()
		Me.MI_CopiarEspectros = New System.Windows.Forms.MenuItem()
		Me.MI_CopiarGraficoEntero = New System.Windows.Forms.MenuItem()
		Me.MI_CopiarTablas = New System.Windows.Forms.MenuItem()
		Me.MI_SepArchivo1 = New System.Windows.Forms.MenuItem()
		Me.MI_CopiarCascada = New System.Windows.Forms.MenuItem()
		Me.MI_SepArchivo11 = New System.Windows.Forms.MenuItem()
		Me.MI_Imprimir = New System.Windows.Forms.MenuItem()
		Me.MI_SepArchivo13 = New System.Windows.Forms.MenuItem()
		Me.MI_Salir = New System.Windows.Forms.MenuItem()
		Me.MI_Ver = New System.Windows.Forms.MenuItem()
		Me.MI_VerArbol = New System.Windows.Forms.MenuItem()
		Me.MI_VerEvolucion = New System.Windows.Forms.MenuItem()
		Me.MI_VerEspectro = New System.Windows.Forms.MenuItem()
		Me.MI_SepVer1 = New System.Windows.Forms.MenuItem()
		Me.MI_VerEvol = New System.Windows.Forms.MenuItem()
		Me.MI_VerCascada = New System.Windows.Forms.MenuItem()
		Me.MI_VerRms = New System.Windows.Forms.MenuItem()
		Me.MI_SepVer2 = New System.Windows.Forms.MenuItem()
		Me.MI_VerMascaras = New System.Windows.Forms.MenuItem()
		Me.MI_VerEjeOrdenes = New System.Windows.Forms.MenuItem()
		Me.MI_VerEtiquetas = New System.Windows.Forms.MenuItem()
		Me.MI_VerFC = New System.Windows.Forms.MenuItem()
		Me.MI_OcultarFc = New System.Windows.Forms.MenuItem()
		Me.MI_FC1X = New System.Windows.Forms.MenuItem()
		Me.MI_FC5X = New System.Windows.Forms.MenuItem()
		Me.MI_FC10X = New System.Windows.Forms.MenuItem()
		Me.MI_Navegar = New System.Windows.Forms.MenuItem()
		Me.MI_NavEspectro = New System.Windows.Forms.MenuItem()
		Me.MI_NavPrimerEsp = New System.Windows.Forms.MenuItem()
		Me.MI_NavEspAnterior = New System.Windows.Forms.MenuItem()
		Me.MI_NavEspSig = New System.Windows.Forms.MenuItem()
		Me.MI_NavUltimoEsp = New System.Windows.Forms.MenuItem()
		Me.MI_NavOtroEsp = New System.Windows.Forms.MenuItem()
		Me.MI_NavEspRef = New System.Windows.Forms.MenuItem()
		Me.MI_NavPunto = New System.Windows.Forms.MenuItem()
		Me.MI_NavPuntoAnt = New System.Windows.Forms.MenuItem()
		Me.MI_NavPuntoSig = New System.Windows.Forms.MenuItem()
		Me.MI_Comparar = New System.Windows.Forms.MenuItem()
		Me.MI_SetearReferencia = New System.Windows.Forms.MenuItem()
		Me.MI_CompSep1 = New System.Windows.Forms.MenuItem()
		Me.MI_CompPrimero = New System.Windows.Forms.MenuItem()
		Me.MI_CompRef = New System.Windows.Forms.MenuItem()
		Me.MI_CompAnterior = New System.Windows.Forms.MenuItem()
		Me.MI_CompSep2 = New System.Windows.Forms.MenuItem()
		Me.MI_Memorizar = New System.Windows.Forms.MenuItem()
		Me.MI_MostrarMemorizado = New System.Windows.Forms.MenuItem()
		Me.MI_Cursores = New System.Windows.Forms.MenuItem()
		Me.MI_CursorEspectro = New System.Windows.Forms.MenuItem()
		Me.MI_CursorArmonicas = New System.Windows.Forms.MenuItem()
		Me.MI_CursorBL = New System.Windows.Forms.MenuItem()
		Me.MI_CursorPicos = New System.Windows.Forms.MenuItem()
		Me.MI_SepCursores1 = New System.Windows.Forms.MenuItem()
		Me.MI_AgregarEtiqueta = New System.Windows.Forms.MenuItem()
		Me.MI_CurBuscarMaximo = New System.Windows.Forms.MenuItem()
		Me.MI_Visualizacion = New System.Windows.Forms.MenuItem()
		Me.MI_CambiarEscF = New System.Windows.Forms.MenuItem()
		Me.MI_CambiarEscHz = New System.Windows.Forms.MenuItem()
		Me.MI_CambiarEscCMP = New System.Windows.Forms.MenuItem()
		Me.MI_CambiarEscVer = New System.Windows.Forms.MenuItem()
		Me.MI_CambiarEscLin = New System.Windows.Forms.MenuItem()
		Me.MI_CambiarEscLog = New System.Windows.Forms.MenuItem()
		Me.MI_SepVis1 = New System.Windows.Forms.MenuItem()
		Me.MI_MostrarSelector = New System.Windows.Forms.MenuItem()
		Me.MI_ZoomEnSelector = New System.Windows.Forms.MenuItem()
		Me.MI_SepVis2 = New System.Windows.Forms.MenuItem()
		Me.MI_ZoomMenos = New System.Windows.Forms.MenuItem()
		Me.MI_ZoomMas = New System.Windows.Forms.MenuItem()
		Me.MI_Autoescalar = New System.Windows.Forms.MenuItem()
		Me.MI_SepVis3 = New System.Windows.Forms.MenuItem()
		Me.MI_VerPreferencias = New System.Windows.Forms.MenuItem()
		Me.MI_Rpm = New System.Windows.Forms.MenuItem()
		Me.MI_RpmConCursor = New System.Windows.Forms.MenuItem()
		Me.MI_IngresarRpm = New System.Windows.Forms.MenuItem()
		Me.MI_Herramientas = New System.Windows.Forms.MenuItem()
		Me.MI_Exportar = New System.Windows.Forms.MenuItem()
		Me.MI_TerciosDeOctava = New System.Windows.Forms.MenuItem()
		Me.MI_Ayuda = New System.Windows.Forms.MenuItem()
		Me.MI_MostrarAyuda = New System.Windows.Forms.MenuItem()
		Me.P_Espectro.SuspendLayout()
		Me.P_HeaderEspectro.SuspendLayout()
		Me.P_Cascada.SuspendLayout()
		Me.P_HeaderCascada.SuspendLayout()
		Me.P_Toolbars.SuspendLayout()
		Me.SuspendLayout()
		'
		'ToolBarANL
		'
		Me.ToolBarANL.AccessibleDescription = resources.GetString("ToolBarANL.AccessibleDescription")
		Me.ToolBarANL.AccessibleName = resources.GetString("ToolBarANL.AccessibleName")
		Me.ToolBarANL.Anchor = CType(resources.GetObject("ToolBarANL.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.ToolBarANL.Appearance = CType(resources.GetObject("ToolBarANL.Appearance"), System.Windows.Forms.ToolBarAppearance)
		Me.ToolBarANL.AutoSize = CType(resources.GetObject("ToolBarANL.AutoSize"), Boolean)
		Me.ToolBarANL.BackgroundImage = CType(resources.GetObject("ToolBarANL.BackgroundImage"), System.Drawing.Image)
		Me.ToolBarANL.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_EspAnt, Me.TBB_EspSig, Me.TBB_PuntoAnt, Me.TBB_PuntoSig, Me.TBB_Sep1})
		Me.ToolBarANL.ButtonSize = CType(resources.GetObject("ToolBarANL.ButtonSize"), System.Drawing.Size)
		Me.ToolBarANL.Dock = CType(resources.GetObject("ToolBarANL.Dock"), System.Windows.Forms.DockStyle)
		Me.ToolBarANL.DropDownArrows = CType(resources.GetObject("ToolBarANL.DropDownArrows"), Boolean)
		Me.ToolBarANL.Enabled = CType(resources.GetObject("ToolBarANL.Enabled"), Boolean)
		Me.ToolBarANL.Font = CType(resources.GetObject("ToolBarANL.Font"), System.Drawing.Font)
		Me.ToolBarANL.ImageList = Me.IL_Espectros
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
		'TBB_EspAnt
		'
		Me.TBB_EspAnt.Enabled = CType(resources.GetObject("TBB_EspAnt.Enabled"), Boolean)
		Me.TBB_EspAnt.ImageIndex = CType(resources.GetObject("TBB_EspAnt.ImageIndex"), Integer)
		Me.TBB_EspAnt.Text = resources.GetString("TBB_EspAnt.Text")
		Me.TBB_EspAnt.ToolTipText = resources.GetString("TBB_EspAnt.ToolTipText")
		Me.TBB_EspAnt.Visible = CType(resources.GetObject("TBB_EspAnt.Visible"), Boolean)
		'
		'TBB_EspSig
		'
		Me.TBB_EspSig.Enabled = CType(resources.GetObject("TBB_EspSig.Enabled"), Boolean)
		Me.TBB_EspSig.ImageIndex = CType(resources.GetObject("TBB_EspSig.ImageIndex"), Integer)
		Me.TBB_EspSig.Text = resources.GetString("TBB_EspSig.Text")
		Me.TBB_EspSig.ToolTipText = resources.GetString("TBB_EspSig.ToolTipText")
		Me.TBB_EspSig.Visible = CType(resources.GetObject("TBB_EspSig.Visible"), Boolean)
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
		'IL_Espectros
		'
		Me.IL_Espectros.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.IL_Espectros.ImageSize = CType(resources.GetObject("IL_Espectros.ImageSize"), System.Drawing.Size)
		Me.IL_Espectros.ImageStream = CType(resources.GetObject("IL_Espectros.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.IL_Espectros.TransparentColor = System.Drawing.Color.Transparent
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
		Me.P_Espectro.Controls.Add(Me.VisEspectro)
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
		'VisEspectro
		'
		Me.VisEspectro.AccessibleDescription = resources.GetString("VisEspectro.AccessibleDescription")
		Me.VisEspectro.AccessibleName = resources.GetString("VisEspectro.AccessibleName")
		Me.VisEspectro.ActualizarPorRegiones = False
		Me.VisEspectro.AnchoEspectros = 0.1!
		Me.VisEspectro.Anchor = CType(resources.GetObject("VisEspectro.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.VisEspectro.AutoScroll = CType(resources.GetObject("VisEspectro.AutoScroll"), Boolean)
		Me.VisEspectro.AutoScrollMargin = CType(resources.GetObject("VisEspectro.AutoScrollMargin"), System.Drawing.Size)
		Me.VisEspectro.AutoScrollMinSize = CType(resources.GetObject("VisEspectro.AutoScrollMinSize"), System.Drawing.Size)
		Me.VisEspectro.BackgroundImage = CType(resources.GetObject("VisEspectro.BackgroundImage"), System.Drawing.Image)
		Me.VisEspectro.ContextMenu = Me.CM_Espectro
		Me.VisEspectro.CursorArmonicasVisible = False
		Me.VisEspectro.CursorBandasVisible = False
		Me.VisEspectro.CursorPicosVisible = False
		Me.VisEspectro.CursorPrincipalVisible = False
		Me.VisEspectro.DibujarLineaPorLinea = True
		Me.VisEspectro.Dock = CType(resources.GetObject("VisEspectro.Dock"), System.Windows.Forms.DockStyle)
		Me.VisEspectro.Enabled = CType(resources.GetObject("VisEspectro.Enabled"), Boolean)
		Me.VisEspectro.EscalaVertical = Dalnolix.Visualizadores.Espectral.EnumEscala.lineal
		Me.VisEspectro.EspectroSeleccionado = Nothing
		Me.VisEspectro.EtiquetasVisibles = True
		Me.VisEspectro.Font = CType(resources.GetObject("VisEspectro.Font"), System.Drawing.Font)
		Me.VisEspectro.FrecuenciaCursorArmonicas = -1.0!
		Me.VisEspectro.FrecuenciaCursorBandas = -1.0!
		Me.VisEspectro.FrecuenciaCursorPrincipal = -1.0!
		Me.VisEspectro.FrecuenciaModulanteCursorBandas = -1.0!
		Me.VisEspectro.FrecuenciasCaracteristicasVisibles = False
		Me.VisEspectro.ImeMode = CType(resources.GetObject("VisEspectro.ImeMode"), System.Windows.Forms.ImeMode)
		Me.VisEspectro.LeyendaARMONICAS = resources.GetString("VisEspectro.LeyendaARMONICAS")
		Me.VisEspectro.LeyendaBANDASLATERALES = resources.GetString("VisEspectro.LeyendaBANDASLATERALES")
		Me.VisEspectro.LeyendaCentral = resources.GetString("VisEspectro.LeyendaCentral")
		Me.VisEspectro.LeyendaCURSOR = resources.GetString("VisEspectro.LeyendaCURSOR")
		Me.VisEspectro.LeyendaDelta = resources.GetString("VisEspectro.LeyendaDelta")
		Me.VisEspectro.LeyendaDeterminante = resources.GetString("VisEspectro.LeyendaDeterminante")
		Me.VisEspectro.LeyendaESPECTRO = resources.GetString("VisEspectro.LeyendaESPECTRO")
		Me.VisEspectro.LeyendaESPECTROS = resources.GetString("VisEspectro.LeyendaESPECTROS")
		Me.VisEspectro.LeyendaEtiqueta = resources.GetString("VisEspectro.LeyendaEtiqueta")
		Me.VisEspectro.LeyendaETIQUETAS = resources.GetString("VisEspectro.LeyendaETIQUETAS")
		Me.VisEspectro.LeyendaFmax = resources.GetString("VisEspectro.LeyendaFmax")
		Me.VisEspectro.LeyendaFmin = resources.GetString("VisEspectro.LeyendaFmin")
		Me.VisEspectro.LeyendaFrec = resources.GetString("VisEspectro.LeyendaFrec")
		Me.VisEspectro.LeyendaFrecuencia = resources.GetString("VisEspectro.LeyendaFrecuencia")
		Me.VisEspectro.LeyendaFRECUENCIASCARACTERISTICAS = resources.GetString("VisEspectro.LeyendaFRECUENCIASCARACTERISTICAS")
		Me.VisEspectro.LeyendaFund = resources.GetString("VisEspectro.LeyendaFund")
		Me.VisEspectro.LeyendaNIVEL = resources.GetString("VisEspectro.LeyendaNIVEL")
		Me.VisEspectro.LeyendaOrden = resources.GetString("VisEspectro.LeyendaOrden")
		Me.VisEspectro.LeyendaPico = resources.GetString("VisEspectro.LeyendaPico")
		Me.VisEspectro.LeyendaPICOS = resources.GetString("VisEspectro.LeyendaPICOS")
		Me.VisEspectro.LeyendaRMSSELECTOR = resources.GetString("VisEspectro.LeyendaRMSSELECTOR")
		Me.VisEspectro.LeyendaRMSTotal = resources.GetString("VisEspectro.LeyendaRMSTotal")
		Me.VisEspectro.LeyendaVariable = resources.GetString("VisEspectro.LeyendaVariable")
		Me.VisEspectro.Location = CType(resources.GetObject("VisEspectro.Location"), System.Drawing.Point)
		Me.VisEspectro.MascarasVisibles = False
		Me.VisEspectro.MaxFrec = 1000.0!
		Me.VisEspectro.MaxVariable = 1000.0!
		Me.VisEspectro.MinFrec = 0.0!
		Me.VisEspectro.MinVariable = 1.0!
		Me.VisEspectro.Name = "VisEspectro"
		Me.VisEspectro.NivelCursorPicos = -1.0!
		Me.VisEspectro.OrdenesVisibles = False
		Me.VisEspectro.RightToLeft = CType(resources.GetObject("VisEspectro.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.VisEspectro.SelectorVisible = False
		Me.VisEspectro.Size = CType(resources.GetObject("VisEspectro.Size"), System.Drawing.Size)
		Me.VisEspectro.Smoothing = False
		Me.VisEspectro.TabIndex = CType(resources.GetObject("VisEspectro.TabIndex"), Integer)
		Me.ToolTip.SetToolTip(Me.VisEspectro, resources.GetString("VisEspectro.ToolTip"))
		Me.VisEspectro.Unidad = Dalnolix.Visualizadores.Espectral.EnumUnidad.Hz
		Me.VisEspectro.Visible = CType(resources.GetObject("VisEspectro.Visible"), Boolean)
		'
		'CM_Espectro
		'
		Me.CM_Espectro.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Esp_EtqNombre, Me.MI_Esp_EtqFrec, Me.MI_Esp_Separador, Me.MI_Esp_EtqQuitar, Me.MI_Esp_Copiar, Me.MI_Esp_GenerarJpg, Me.MI_Esp_Escala})
		Me.CM_Espectro.RightToLeft = CType(resources.GetObject("CM_Espectro.RightToLeft"), System.Windows.Forms.RightToLeft)
		'
		'MI_Esp_EtqNombre
		'
		Me.MI_Esp_EtqNombre.Enabled = CType(resources.GetObject("MI_Esp_EtqNombre.Enabled"), Boolean)
		Me.MI_Esp_EtqNombre.Index = 0
		Me.MI_Esp_EtqNombre.Shortcut = CType(resources.GetObject("MI_Esp_EtqNombre.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Esp_EtqNombre.ShowShortcut = CType(resources.GetObject("MI_Esp_EtqNombre.ShowShortcut"), Boolean)
		Me.MI_Esp_EtqNombre.Text = resources.GetString("MI_Esp_EtqNombre.Text")
		Me.MI_Esp_EtqNombre.Visible = CType(resources.GetObject("MI_Esp_EtqNombre.Visible"), Boolean)
		'
		'MI_Esp_EtqFrec
		'
		Me.MI_Esp_EtqFrec.Enabled = CType(resources.GetObject("MI_Esp_EtqFrec.Enabled"), Boolean)
		Me.MI_Esp_EtqFrec.Index = 1
		Me.MI_Esp_EtqFrec.Shortcut = CType(resources.GetObject("MI_Esp_EtqFrec.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Esp_EtqFrec.ShowShortcut = CType(resources.GetObject("MI_Esp_EtqFrec.ShowShortcut"), Boolean)
		Me.MI_Esp_EtqFrec.Text = resources.GetString("MI_Esp_EtqFrec.Text")
		Me.MI_Esp_EtqFrec.Visible = CType(resources.GetObject("MI_Esp_EtqFrec.Visible"), Boolean)
		'
		'MI_Esp_Separador
		'
		Me.MI_Esp_Separador.Enabled = CType(resources.GetObject("MI_Esp_Separador.Enabled"), Boolean)
		Me.MI_Esp_Separador.Index = 2
		Me.MI_Esp_Separador.Shortcut = CType(resources.GetObject("MI_Esp_Separador.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Esp_Separador.ShowShortcut = CType(resources.GetObject("MI_Esp_Separador.ShowShortcut"), Boolean)
		Me.MI_Esp_Separador.Text = resources.GetString("MI_Esp_Separador.Text")
		Me.MI_Esp_Separador.Visible = CType(resources.GetObject("MI_Esp_Separador.Visible"), Boolean)
		'
		'MI_Esp_EtqQuitar
		'
		Me.MI_Esp_EtqQuitar.Enabled = CType(resources.GetObject("MI_Esp_EtqQuitar.Enabled"), Boolean)
		Me.MI_Esp_EtqQuitar.Index = 3
		Me.MI_Esp_EtqQuitar.Shortcut = CType(resources.GetObject("MI_Esp_EtqQuitar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Esp_EtqQuitar.ShowShortcut = CType(resources.GetObject("MI_Esp_EtqQuitar.ShowShortcut"), Boolean)
		Me.MI_Esp_EtqQuitar.Text = resources.GetString("MI_Esp_EtqQuitar.Text")
		Me.MI_Esp_EtqQuitar.Visible = CType(resources.GetObject("MI_Esp_EtqQuitar.Visible"), Boolean)
		'
		'MI_Esp_Copiar
		'
		Me.MI_Esp_Copiar.Enabled = CType(resources.GetObject("MI_Esp_Copiar.Enabled"), Boolean)
		Me.MI_Esp_Copiar.Index = 4
		Me.MI_Esp_Copiar.Shortcut = CType(resources.GetObject("MI_Esp_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Esp_Copiar.ShowShortcut = CType(resources.GetObject("MI_Esp_Copiar.ShowShortcut"), Boolean)
		Me.MI_Esp_Copiar.Text = resources.GetString("MI_Esp_Copiar.Text")
		Me.MI_Esp_Copiar.Visible = CType(resources.GetObject("MI_Esp_Copiar.Visible"), Boolean)
		'
		'MI_Esp_GenerarJpg
		'
		Me.MI_Esp_GenerarJpg.Enabled = CType(resources.GetObject("MI_Esp_GenerarJpg.Enabled"), Boolean)
		Me.MI_Esp_GenerarJpg.Index = 5
		Me.MI_Esp_GenerarJpg.Shortcut = CType(resources.GetObject("MI_Esp_GenerarJpg.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Esp_GenerarJpg.ShowShortcut = CType(resources.GetObject("MI_Esp_GenerarJpg.ShowShortcut"), Boolean)
		Me.MI_Esp_GenerarJpg.Text = resources.GetString("MI_Esp_GenerarJpg.Text")
		Me.MI_Esp_GenerarJpg.Visible = CType(resources.GetObject("MI_Esp_GenerarJpg.Visible"), Boolean)
		'
		'MI_Esp_Escala
		'
		Me.MI_Esp_Escala.Enabled = CType(resources.GetObject("MI_Esp_Escala.Enabled"), Boolean)
		Me.MI_Esp_Escala.Index = 6
		Me.MI_Esp_Escala.Shortcut = CType(resources.GetObject("MI_Esp_Escala.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Esp_Escala.ShowShortcut = CType(resources.GetObject("MI_Esp_Escala.ShowShortcut"), Boolean)
		Me.MI_Esp_Escala.Text = resources.GetString("MI_Esp_Escala.Text")
		Me.MI_Esp_Escala.Visible = CType(resources.GetObject("MI_Esp_Escala.Visible"), Boolean)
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
		Me.P_HeaderEspectro.Controls.Add(Me.L_EspectroHeader)
		Me.P_HeaderEspectro.Controls.Add(Me.L_Espacio)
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
		'L_EspectroHeader
		'
		Me.L_EspectroHeader.AccessibleDescription = resources.GetString("L_EspectroHeader.AccessibleDescription")
		Me.L_EspectroHeader.AccessibleName = resources.GetString("L_EspectroHeader.AccessibleName")
		Me.L_EspectroHeader.Anchor = CType(resources.GetObject("L_EspectroHeader.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.L_EspectroHeader.AutoSize = CType(resources.GetObject("L_EspectroHeader.AutoSize"), Boolean)
		Me.L_EspectroHeader.BackColor = System.Drawing.Color.LightSteelBlue
		Me.L_EspectroHeader.Dock = CType(resources.GetObject("L_EspectroHeader.Dock"), System.Windows.Forms.DockStyle)
		Me.L_EspectroHeader.Enabled = CType(resources.GetObject("L_EspectroHeader.Enabled"), Boolean)
		Me.L_EspectroHeader.Font = CType(resources.GetObject("L_EspectroHeader.Font"), System.Drawing.Font)
		Me.L_EspectroHeader.Image = CType(resources.GetObject("L_EspectroHeader.Image"), System.Drawing.Image)
		Me.L_EspectroHeader.ImageAlign = CType(resources.GetObject("L_EspectroHeader.ImageAlign"), System.Drawing.ContentAlignment)
		Me.L_EspectroHeader.ImageIndex = CType(resources.GetObject("L_EspectroHeader.ImageIndex"), Integer)
		Me.L_EspectroHeader.ImeMode = CType(resources.GetObject("L_EspectroHeader.ImeMode"), System.Windows.Forms.ImeMode)
		Me.L_EspectroHeader.Location = CType(resources.GetObject("L_EspectroHeader.Location"), System.Drawing.Point)
		Me.L_EspectroHeader.Name = "L_EspectroHeader"
		Me.L_EspectroHeader.RightToLeft = CType(resources.GetObject("L_EspectroHeader.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.L_EspectroHeader.Size = CType(resources.GetObject("L_EspectroHeader.Size"), System.Drawing.Size)
		Me.L_EspectroHeader.TabIndex = CType(resources.GetObject("L_EspectroHeader.TabIndex"), Integer)
		Me.L_EspectroHeader.Text = resources.GetString("L_EspectroHeader.Text")
		Me.L_EspectroHeader.TextAlign = CType(resources.GetObject("L_EspectroHeader.TextAlign"), System.Drawing.ContentAlignment)
		Me.ToolTip.SetToolTip(Me.L_EspectroHeader, resources.GetString("L_EspectroHeader.ToolTip"))
		Me.L_EspectroHeader.Visible = CType(resources.GetObject("L_EspectroHeader.Visible"), Boolean)
		'
		'L_Espacio
		'
		Me.L_Espacio.AccessibleDescription = resources.GetString("L_Espacio.AccessibleDescription")
		Me.L_Espacio.AccessibleName = resources.GetString("L_Espacio.AccessibleName")
		Me.L_Espacio.Anchor = CType(resources.GetObject("L_Espacio.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.L_Espacio.AutoSize = CType(resources.GetObject("L_Espacio.AutoSize"), Boolean)
		Me.L_Espacio.BackColor = System.Drawing.Color.LightSteelBlue
		Me.L_Espacio.Dock = CType(resources.GetObject("L_Espacio.Dock"), System.Windows.Forms.DockStyle)
		Me.L_Espacio.Enabled = CType(resources.GetObject("L_Espacio.Enabled"), Boolean)
		Me.L_Espacio.Font = CType(resources.GetObject("L_Espacio.Font"), System.Drawing.Font)
		Me.L_Espacio.Image = CType(resources.GetObject("L_Espacio.Image"), System.Drawing.Image)
		Me.L_Espacio.ImageAlign = CType(resources.GetObject("L_Espacio.ImageAlign"), System.Drawing.ContentAlignment)
		Me.L_Espacio.ImageIndex = CType(resources.GetObject("L_Espacio.ImageIndex"), Integer)
		Me.L_Espacio.ImeMode = CType(resources.GetObject("L_Espacio.ImeMode"), System.Windows.Forms.ImeMode)
		Me.L_Espacio.Location = CType(resources.GetObject("L_Espacio.Location"), System.Drawing.Point)
		Me.L_Espacio.Name = "L_Espacio"
		Me.L_Espacio.RightToLeft = CType(resources.GetObject("L_Espacio.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.L_Espacio.Size = CType(resources.GetObject("L_Espacio.Size"), System.Drawing.Size)
		Me.L_Espacio.TabIndex = CType(resources.GetObject("L_Espacio.TabIndex"), Integer)
		Me.L_Espacio.Text = resources.GetString("L_Espacio.Text")
		Me.L_Espacio.TextAlign = CType(resources.GetObject("L_Espacio.TextAlign"), System.Drawing.ContentAlignment)
		Me.ToolTip.SetToolTip(Me.L_Espacio, resources.GetString("L_Espacio.ToolTip"))
		Me.L_Espacio.Visible = CType(resources.GetObject("L_Espacio.Visible"), Boolean)
		'
		'PB_EspectroCruz
		'
		Me.PB_EspectroCruz.AccessibleDescription = resources.GetString("PB_EspectroCruz.AccessibleDescription")
		Me.PB_EspectroCruz.AccessibleName = resources.GetString("PB_EspectroCruz.AccessibleName")
		Me.PB_EspectroCruz.Anchor = CType(resources.GetObject("PB_EspectroCruz.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.PB_EspectroCruz.BackColor = System.Drawing.Color.LightSteelBlue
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
		Me.PB_EspectroCruzPushed.BackColor = System.Drawing.Color.LightSteelBlue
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
		'P_Cascada
		'
		Me.P_Cascada.AccessibleDescription = resources.GetString("P_Cascada.AccessibleDescription")
		Me.P_Cascada.AccessibleName = resources.GetString("P_Cascada.AccessibleName")
		Me.P_Cascada.Anchor = CType(resources.GetObject("P_Cascada.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.P_Cascada.AutoScroll = CType(resources.GetObject("P_Cascada.AutoScroll"), Boolean)
		Me.P_Cascada.AutoScrollMargin = CType(resources.GetObject("P_Cascada.AutoScrollMargin"), System.Drawing.Size)
		Me.P_Cascada.AutoScrollMinSize = CType(resources.GetObject("P_Cascada.AutoScrollMinSize"), System.Drawing.Size)
		Me.P_Cascada.BackgroundImage = CType(resources.GetObject("P_Cascada.BackgroundImage"), System.Drawing.Image)
		Me.P_Cascada.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.P_Cascada.Controls.Add(Me.VisCascada)
		Me.P_Cascada.Controls.Add(Me.P_HeaderCascada)
		Me.P_Cascada.Dock = CType(resources.GetObject("P_Cascada.Dock"), System.Windows.Forms.DockStyle)
		Me.P_Cascada.Enabled = CType(resources.GetObject("P_Cascada.Enabled"), Boolean)
		Me.P_Cascada.Font = CType(resources.GetObject("P_Cascada.Font"), System.Drawing.Font)
		Me.P_Cascada.ImeMode = CType(resources.GetObject("P_Cascada.ImeMode"), System.Windows.Forms.ImeMode)
		Me.P_Cascada.Location = CType(resources.GetObject("P_Cascada.Location"), System.Drawing.Point)
		Me.P_Cascada.Name = "P_Cascada"
		Me.P_Cascada.RightToLeft = CType(resources.GetObject("P_Cascada.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.P_Cascada.Size = CType(resources.GetObject("P_Cascada.Size"), System.Drawing.Size)
		Me.P_Cascada.TabIndex = CType(resources.GetObject("P_Cascada.TabIndex"), Integer)
		Me.P_Cascada.Text = resources.GetString("P_Cascada.Text")
		Me.ToolTip.SetToolTip(Me.P_Cascada, resources.GetString("P_Cascada.ToolTip"))
		Me.P_Cascada.Visible = CType(resources.GetObject("P_Cascada.Visible"), Boolean)
		'
		'VisCascada
		'
		Me.VisCascada.AccessibleDescription = resources.GetString("VisCascada.AccessibleDescription")
		Me.VisCascada.AccessibleName = resources.GetString("VisCascada.AccessibleName")
		Me.VisCascada.ActualizarPorRegiones = True
		Me.VisCascada.Anchor = CType(resources.GetObject("VisCascada.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.VisCascada.AutoScroll = CType(resources.GetObject("VisCascada.AutoScroll"), Boolean)
		Me.VisCascada.AutoScrollMargin = CType(resources.GetObject("VisCascada.AutoScrollMargin"), System.Drawing.Size)
		Me.VisCascada.AutoScrollMinSize = CType(resources.GetObject("VisCascada.AutoScrollMinSize"), System.Drawing.Size)
		Me.VisCascada.BackgroundImage = CType(resources.GetObject("VisCascada.BackgroundImage"), System.Drawing.Image)
		Me.VisCascada.ContextMenu = Me.CM_Cascada
		Me.VisCascada.CursorVisible = False
		Me.VisCascada.Dock = CType(resources.GetObject("VisCascada.Dock"), System.Windows.Forms.DockStyle)
		Me.VisCascada.Enabled = CType(resources.GetObject("VisCascada.Enabled"), Boolean)
		Me.VisCascada.EspectroSeleccionado = Nothing
		Me.VisCascada.Font = CType(resources.GetObject("VisCascada.Font"), System.Drawing.Font)
		Me.VisCascada.FrecuenciaCursor = 500.0!
		Me.VisCascada.Funcion = Dalnolix.Visualizadores.Cascada.EnumFuncionalidad.Cascada
		Me.VisCascada.ImeMode = CType(resources.GetObject("VisCascada.ImeMode"), System.Windows.Forms.ImeMode)
		Me.VisCascada.Inclinacion = Dalnolix.Visualizadores.Cascada.EnumInclinacion.Derecha
		Me.VisCascada.LeyendaCursor = resources.GetString("VisCascada.LeyendaCursor")
		Me.VisCascada.LeyendaEjeX = resources.GetString("VisCascada.LeyendaEjeX")
		Me.VisCascada.LeyendaEjeY = resources.GetString("VisCascada.LeyendaEjeY")
		Me.VisCascada.Location = CType(resources.GetObject("VisCascada.Location"), System.Drawing.Point)
		Me.VisCascada.MaxFrec = 1000.0!
		Me.VisCascada.MaxY = 10.0!
		Me.VisCascada.MinFrec = 0.0!
		Me.VisCascada.MinY = 0.0!
		Me.VisCascada.Name = "VisCascada"
		Me.VisCascada.OrdenesVisibles = False
		Me.VisCascada.RightToLeft = CType(resources.GetObject("VisCascada.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.VisCascada.SelectorVisible = False
		Me.VisCascada.Size = CType(resources.GetObject("VisCascada.Size"), System.Drawing.Size)
		Me.VisCascada.TabIndex = CType(resources.GetObject("VisCascada.TabIndex"), Integer)
		Me.ToolTip.SetToolTip(Me.VisCascada, resources.GetString("VisCascada.ToolTip"))
		Me.VisCascada.Unidad = Dalnolix.Visualizadores.Cascada.EnumUnidad.Hz
		Me.VisCascada.Visible = CType(resources.GetObject("VisCascada.Visible"), Boolean)
		'
		'CM_Cascada
		'
		Me.CM_Cascada.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Cas_Copiar, Me.MI_Cas_GenerarJPG, Me.MI_Cas_Escala})
		Me.CM_Cascada.RightToLeft = CType(resources.GetObject("CM_Cascada.RightToLeft"), System.Windows.Forms.RightToLeft)
		'
		'MI_Cas_Copiar
		'
		Me.MI_Cas_Copiar.Enabled = CType(resources.GetObject("MI_Cas_Copiar.Enabled"), Boolean)
		Me.MI_Cas_Copiar.Index = 0
		Me.MI_Cas_Copiar.Shortcut = CType(resources.GetObject("MI_Cas_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Cas_Copiar.ShowShortcut = CType(resources.GetObject("MI_Cas_Copiar.ShowShortcut"), Boolean)
		Me.MI_Cas_Copiar.Text = resources.GetString("MI_Cas_Copiar.Text")
		Me.MI_Cas_Copiar.Visible = CType(resources.GetObject("MI_Cas_Copiar.Visible"), Boolean)
		'
		'MI_Cas_GenerarJPG
		'
		Me.MI_Cas_GenerarJPG.Enabled = CType(resources.GetObject("MI_Cas_GenerarJPG.Enabled"), Boolean)
		Me.MI_Cas_GenerarJPG.Index = 1
		Me.MI_Cas_GenerarJPG.Shortcut = CType(resources.GetObject("MI_Cas_GenerarJPG.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Cas_GenerarJPG.ShowShortcut = CType(resources.GetObject("MI_Cas_GenerarJPG.ShowShortcut"), Boolean)
		Me.MI_Cas_GenerarJPG.Text = resources.GetString("MI_Cas_GenerarJPG.Text")
		Me.MI_Cas_GenerarJPG.Visible = CType(resources.GetObject("MI_Cas_GenerarJPG.Visible"), Boolean)
		'
		'MI_Cas_Escala
		'
		Me.MI_Cas_Escala.Enabled = CType(resources.GetObject("MI_Cas_Escala.Enabled"), Boolean)
		Me.MI_Cas_Escala.Index = 2
		Me.MI_Cas_Escala.Shortcut = CType(resources.GetObject("MI_Cas_Escala.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Cas_Escala.ShowShortcut = CType(resources.GetObject("MI_Cas_Escala.ShowShortcut"), Boolean)
		Me.MI_Cas_Escala.Text = resources.GetString("MI_Cas_Escala.Text")
		Me.MI_Cas_Escala.Visible = CType(resources.GetObject("MI_Cas_Escala.Visible"), Boolean)
		'
		'P_HeaderCascada
		'
		Me.P_HeaderCascada.AccessibleDescription = resources.GetString("P_HeaderCascada.AccessibleDescription")
		Me.P_HeaderCascada.AccessibleName = resources.GetString("P_HeaderCascada.AccessibleName")
		Me.P_HeaderCascada.Anchor = CType(resources.GetObject("P_HeaderCascada.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.P_HeaderCascada.AutoScroll = CType(resources.GetObject("P_HeaderCascada.AutoScroll"), Boolean)
		Me.P_HeaderCascada.AutoScrollMargin = CType(resources.GetObject("P_HeaderCascada.AutoScrollMargin"), System.Drawing.Size)
		Me.P_HeaderCascada.AutoScrollMinSize = CType(resources.GetObject("P_HeaderCascada.AutoScrollMinSize"), System.Drawing.Size)
		Me.P_HeaderCascada.BackColor = System.Drawing.Color.LightSteelBlue
		Me.P_HeaderCascada.BackgroundImage = CType(resources.GetObject("P_HeaderCascada.BackgroundImage"), System.Drawing.Image)
		Me.P_HeaderCascada.Controls.Add(Me.L_CascadaHeader)
		Me.P_HeaderCascada.Controls.Add(Me.PB_CascadaCruz)
		Me.P_HeaderCascada.Controls.Add(Me.PB_CascadaCruzPushed)
		Me.P_HeaderCascada.Dock = CType(resources.GetObject("P_HeaderCascada.Dock"), System.Windows.Forms.DockStyle)
		Me.P_HeaderCascada.Enabled = CType(resources.GetObject("P_HeaderCascada.Enabled"), Boolean)
		Me.P_HeaderCascada.Font = CType(resources.GetObject("P_HeaderCascada.Font"), System.Drawing.Font)
		Me.P_HeaderCascada.ImeMode = CType(resources.GetObject("P_HeaderCascada.ImeMode"), System.Windows.Forms.ImeMode)
		Me.P_HeaderCascada.Location = CType(resources.GetObject("P_HeaderCascada.Location"), System.Drawing.Point)
		Me.P_HeaderCascada.Name = "P_HeaderCascada"
		Me.P_HeaderCascada.RightToLeft = CType(resources.GetObject("P_HeaderCascada.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.P_HeaderCascada.Size = CType(resources.GetObject("P_HeaderCascada.Size"), System.Drawing.Size)
		Me.P_HeaderCascada.TabIndex = CType(resources.GetObject("P_HeaderCascada.TabIndex"), Integer)
		Me.P_HeaderCascada.Text = resources.GetString("P_HeaderCascada.Text")
		Me.ToolTip.SetToolTip(Me.P_HeaderCascada, resources.GetString("P_HeaderCascada.ToolTip"))
		Me.P_HeaderCascada.Visible = CType(resources.GetObject("P_HeaderCascada.Visible"), Boolean)
		'
		'L_CascadaHeader
		'
		Me.L_CascadaHeader.AccessibleDescription = resources.GetString("L_CascadaHeader.AccessibleDescription")
		Me.L_CascadaHeader.AccessibleName = resources.GetString("L_CascadaHeader.AccessibleName")
		Me.L_CascadaHeader.Anchor = CType(resources.GetObject("L_CascadaHeader.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.L_CascadaHeader.AutoSize = CType(resources.GetObject("L_CascadaHeader.AutoSize"), Boolean)
		Me.L_CascadaHeader.Dock = CType(resources.GetObject("L_CascadaHeader.Dock"), System.Windows.Forms.DockStyle)
		Me.L_CascadaHeader.Enabled = CType(resources.GetObject("L_CascadaHeader.Enabled"), Boolean)
		Me.L_CascadaHeader.Font = CType(resources.GetObject("L_CascadaHeader.Font"), System.Drawing.Font)
		Me.L_CascadaHeader.Image = CType(resources.GetObject("L_CascadaHeader.Image"), System.Drawing.Image)
		Me.L_CascadaHeader.ImageAlign = CType(resources.GetObject("L_CascadaHeader.ImageAlign"), System.Drawing.ContentAlignment)
		Me.L_CascadaHeader.ImageIndex = CType(resources.GetObject("L_CascadaHeader.ImageIndex"), Integer)
		Me.L_CascadaHeader.ImeMode = CType(resources.GetObject("L_CascadaHeader.ImeMode"), System.Windows.Forms.ImeMode)
		Me.L_CascadaHeader.Location = CType(resources.GetObject("L_CascadaHeader.Location"), System.Drawing.Point)
		Me.L_CascadaHeader.Name = "L_CascadaHeader"
		Me.L_CascadaHeader.RightToLeft = CType(resources.GetObject("L_CascadaHeader.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.L_CascadaHeader.Size = CType(resources.GetObject("L_CascadaHeader.Size"), System.Drawing.Size)
		Me.L_CascadaHeader.TabIndex = CType(resources.GetObject("L_CascadaHeader.TabIndex"), Integer)
		Me.L_CascadaHeader.Text = resources.GetString("L_CascadaHeader.Text")
		Me.L_CascadaHeader.TextAlign = CType(resources.GetObject("L_CascadaHeader.TextAlign"), System.Drawing.ContentAlignment)
		Me.ToolTip.SetToolTip(Me.L_CascadaHeader, resources.GetString("L_CascadaHeader.ToolTip"))
		Me.L_CascadaHeader.Visible = CType(resources.GetObject("L_CascadaHeader.Visible"), Boolean)
		'
		'PB_CascadaCruz
		'
		Me.PB_CascadaCruz.AccessibleDescription = resources.GetString("PB_CascadaCruz.AccessibleDescription")
		Me.PB_CascadaCruz.AccessibleName = resources.GetString("PB_CascadaCruz.AccessibleName")
		Me.PB_CascadaCruz.Anchor = CType(resources.GetObject("PB_CascadaCruz.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.PB_CascadaCruz.BackgroundImage = CType(resources.GetObject("PB_CascadaCruz.BackgroundImage"), System.Drawing.Image)
		Me.PB_CascadaCruz.Dock = CType(resources.GetObject("PB_CascadaCruz.Dock"), System.Windows.Forms.DockStyle)
		Me.PB_CascadaCruz.Enabled = CType(resources.GetObject("PB_CascadaCruz.Enabled"), Boolean)
		Me.PB_CascadaCruz.Font = CType(resources.GetObject("PB_CascadaCruz.Font"), System.Drawing.Font)
		Me.PB_CascadaCruz.Image = CType(resources.GetObject("PB_CascadaCruz.Image"), System.Drawing.Image)
		Me.PB_CascadaCruz.ImeMode = CType(resources.GetObject("PB_CascadaCruz.ImeMode"), System.Windows.Forms.ImeMode)
		Me.PB_CascadaCruz.Location = CType(resources.GetObject("PB_CascadaCruz.Location"), System.Drawing.Point)
		Me.PB_CascadaCruz.Name = "PB_CascadaCruz"
		Me.PB_CascadaCruz.RightToLeft = CType(resources.GetObject("PB_CascadaCruz.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.PB_CascadaCruz.Size = CType(resources.GetObject("PB_CascadaCruz.Size"), System.Drawing.Size)
		Me.PB_CascadaCruz.SizeMode = CType(resources.GetObject("PB_CascadaCruz.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
		Me.PB_CascadaCruz.TabIndex = CType(resources.GetObject("PB_CascadaCruz.TabIndex"), Integer)
		Me.PB_CascadaCruz.TabStop = False
		Me.PB_CascadaCruz.Text = resources.GetString("PB_CascadaCruz.Text")
		Me.ToolTip.SetToolTip(Me.PB_CascadaCruz, resources.GetString("PB_CascadaCruz.ToolTip"))
		Me.PB_CascadaCruz.Visible = CType(resources.GetObject("PB_CascadaCruz.Visible"), Boolean)
		'
		'PB_CascadaCruzPushed
		'
		Me.PB_CascadaCruzPushed.AccessibleDescription = resources.GetString("PB_CascadaCruzPushed.AccessibleDescription")
		Me.PB_CascadaCruzPushed.AccessibleName = resources.GetString("PB_CascadaCruzPushed.AccessibleName")
		Me.PB_CascadaCruzPushed.Anchor = CType(resources.GetObject("PB_CascadaCruzPushed.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.PB_CascadaCruzPushed.BackgroundImage = CType(resources.GetObject("PB_CascadaCruzPushed.BackgroundImage"), System.Drawing.Image)
		Me.PB_CascadaCruzPushed.Dock = CType(resources.GetObject("PB_CascadaCruzPushed.Dock"), System.Windows.Forms.DockStyle)
		Me.PB_CascadaCruzPushed.Enabled = CType(resources.GetObject("PB_CascadaCruzPushed.Enabled"), Boolean)
		Me.PB_CascadaCruzPushed.Font = CType(resources.GetObject("PB_CascadaCruzPushed.Font"), System.Drawing.Font)
		Me.PB_CascadaCruzPushed.Image = CType(resources.GetObject("PB_CascadaCruzPushed.Image"), System.Drawing.Image)
		Me.PB_CascadaCruzPushed.ImeMode = CType(resources.GetObject("PB_CascadaCruzPushed.ImeMode"), System.Windows.Forms.ImeMode)
		Me.PB_CascadaCruzPushed.Location = CType(resources.GetObject("PB_CascadaCruzPushed.Location"), System.Drawing.Point)
		Me.PB_CascadaCruzPushed.Name = "PB_CascadaCruzPushed"
		Me.PB_CascadaCruzPushed.RightToLeft = CType(resources.GetObject("PB_CascadaCruzPushed.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.PB_CascadaCruzPushed.Size = CType(resources.GetObject("PB_CascadaCruzPushed.Size"), System.Drawing.Size)
		Me.PB_CascadaCruzPushed.SizeMode = CType(resources.GetObject("PB_CascadaCruzPushed.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
		Me.PB_CascadaCruzPushed.TabIndex = CType(resources.GetObject("PB_CascadaCruzPushed.TabIndex"), Integer)
		Me.PB_CascadaCruzPushed.TabStop = False
		Me.PB_CascadaCruzPushed.Text = resources.GetString("PB_CascadaCruzPushed.Text")
		Me.ToolTip.SetToolTip(Me.PB_CascadaCruzPushed, resources.GetString("PB_CascadaCruzPushed.ToolTip"))
		Me.PB_CascadaCruzPushed.Visible = CType(resources.GetObject("PB_CascadaCruzPushed.Visible"), Boolean)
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
		Me.P_Toolbars.Controls.Add(Me.TB_Control)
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
		Me.ToolBarANL2.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Sep2, Me.TBB_CargarVisualizacion, Me.TBB_GuardarVisualizacion, Me.TBB_Imprimir})
		Me.ToolBarANL2.ButtonSize = CType(resources.GetObject("ToolBarANL2.ButtonSize"), System.Drawing.Size)
		Me.ToolBarANL2.Dock = CType(resources.GetObject("ToolBarANL2.Dock"), System.Windows.Forms.DockStyle)
		Me.ToolBarANL2.DropDownArrows = CType(resources.GetObject("ToolBarANL2.DropDownArrows"), Boolean)
		Me.ToolBarANL2.Enabled = CType(resources.GetObject("ToolBarANL2.Enabled"), Boolean)
		Me.ToolBarANL2.Font = CType(resources.GetObject("ToolBarANL2.Font"), System.Drawing.Font)
		Me.ToolBarANL2.ImageList = Me.IL_Espectros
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
		'TBB_Sep2
		'
		Me.TBB_Sep2.Enabled = CType(resources.GetObject("TBB_Sep2.Enabled"), Boolean)
		Me.TBB_Sep2.ImageIndex = CType(resources.GetObject("TBB_Sep2.ImageIndex"), Integer)
		Me.TBB_Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		Me.TBB_Sep2.Text = resources.GetString("TBB_Sep2.Text")
		Me.TBB_Sep2.ToolTipText = resources.GetString("TBB_Sep2.ToolTipText")
		Me.TBB_Sep2.Visible = CType(resources.GetObject("TBB_Sep2.Visible"), Boolean)
		'
		'TBB_CargarVisualizacion
		'
		Me.TBB_CargarVisualizacion.Enabled = CType(resources.GetObject("TBB_CargarVisualizacion.Enabled"), Boolean)
		Me.TBB_CargarVisualizacion.ImageIndex = CType(resources.GetObject("TBB_CargarVisualizacion.ImageIndex"), Integer)
		Me.TBB_CargarVisualizacion.Text = resources.GetString("TBB_CargarVisualizacion.Text")
		Me.TBB_CargarVisualizacion.ToolTipText = resources.GetString("TBB_CargarVisualizacion.ToolTipText")
		Me.TBB_CargarVisualizacion.Visible = CType(resources.GetObject("TBB_CargarVisualizacion.Visible"), Boolean)
		'
		'TBB_GuardarVisualizacion
		'
		Me.TBB_GuardarVisualizacion.Enabled = CType(resources.GetObject("TBB_GuardarVisualizacion.Enabled"), Boolean)
		Me.TBB_GuardarVisualizacion.ImageIndex = CType(resources.GetObject("TBB_GuardarVisualizacion.ImageIndex"), Integer)
		Me.TBB_GuardarVisualizacion.Text = resources.GetString("TBB_GuardarVisualizacion.Text")
		Me.TBB_GuardarVisualizacion.ToolTipText = resources.GetString("TBB_GuardarVisualizacion.ToolTipText")
		Me.TBB_GuardarVisualizacion.Visible = CType(resources.GetObject("TBB_GuardarVisualizacion.Visible"), Boolean)
		'
		'TBB_Imprimir
		'
		Me.TBB_Imprimir.Enabled = CType(resources.GetObject("TBB_Imprimir.Enabled"), Boolean)
		Me.TBB_Imprimir.ImageIndex = CType(resources.GetObject("TBB_Imprimir.ImageIndex"), Integer)
		Me.TBB_Imprimir.Text = resources.GetString("TBB_Imprimir.Text")
		Me.TBB_Imprimir.ToolTipText = resources.GetString("TBB_Imprimir.ToolTipText")
		Me.TBB_Imprimir.Visible = CType(resources.GetObject("TBB_Imprimir.Visible"), Boolean)
		'
		'TB_Control
		'
		Me.TB_Control.AccessibleDescription = resources.GetString("TB_Control.AccessibleDescription")
		Me.TB_Control.AccessibleName = resources.GetString("TB_Control.AccessibleName")
		Me.TB_Control.Anchor = CType(resources.GetObject("TB_Control.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TB_Control.AutoScroll = CType(resources.GetObject("TB_Control.AutoScroll"), Boolean)
		Me.TB_Control.AutoScrollMargin = CType(resources.GetObject("TB_Control.AutoScrollMargin"), System.Drawing.Size)
		Me.TB_Control.AutoScrollMinSize = CType(resources.GetObject("TB_Control.AutoScrollMinSize"), System.Drawing.Size)
		Me.TB_Control.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TB_Control.BackgroundImage = CType(resources.GetObject("TB_Control.BackgroundImage"), System.Drawing.Image)
		Me.TB_Control.Dock = CType(resources.GetObject("TB_Control.Dock"), System.Windows.Forms.DockStyle)
		Me.TB_Control.Enabled = CType(resources.GetObject("TB_Control.Enabled"), Boolean)
		Me.TB_Control.Font = CType(resources.GetObject("TB_Control.Font"), System.Drawing.Font)
		Me.TB_Control.ImeMode = CType(resources.GetObject("TB_Control.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TB_Control.Location = CType(resources.GetObject("TB_Control.Location"), System.Drawing.Point)
		Me.TB_Control.Name = "TB_Control"
		Me.TB_Control.RightToLeft = CType(resources.GetObject("TB_Control.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TB_Control.Size = CType(resources.GetObject("TB_Control.Size"), System.Drawing.Size)
		Me.TB_Control.TabIndex = CType(resources.GetObject("TB_Control.TabIndex"), Integer)
		Me.ToolTip.SetToolTip(Me.TB_Control, resources.GetString("TB_Control.ToolTip"))
		Me.TB_Control.Visible = CType(resources.GetObject("TB_Control.Visible"), Boolean)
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
		'MainMenu
		'
		Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Archivo, Me.MI_Ver, Me.MI_Navegar, Me.MI_Comparar, Me.MI_Cursores, Me.MI_Visualizacion, Me.MI_Rpm, Me.MI_Herramientas, Me.MI_Ayuda})
		Me.MainMenu.RightToLeft = CType(resources.GetObject("MainMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
		'
		'MI_Archivo
		'
		Me.MI_Archivo.Enabled = CType(resources.GetObject("MI_Archivo.Enabled"), Boolean)
		Me.MI_Archivo.Index = 0
		Me.MI_Archivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CargarVisualizacion, Me.MI_GuardarVisualizacion, Me.MI_SepArchivo10, Me.MI_Clipboard, Me.MI_SepArchivo11, Me.MI_Imprimir, Me.MI_SepArchivo13, Me.MI_Salir})
		Me.MI_Archivo.Shortcut = CType(resources.GetObject("MI_Archivo.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Archivo.ShowShortcut = CType(resources.GetObject("MI_Archivo.ShowShortcut"), Boolean)
		Me.MI_Archivo.Text = resources.GetString("MI_Archivo.Text")
		Me.MI_Archivo.Visible = CType(resources.GetObject("MI_Archivo.Visible"), Boolean)
		'
		'MI_CargarVisualizacion
		'
		Me.MI_CargarVisualizacion.Enabled = CType(resources.GetObject("MI_CargarVisualizacion.Enabled"), Boolean)
		Me.MI_CargarVisualizacion.Index = 0
		Me.MI_CargarVisualizacion.Shortcut = CType(resources.GetObject("MI_CargarVisualizacion.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CargarVisualizacion.ShowShortcut = CType(resources.GetObject("MI_CargarVisualizacion.ShowShortcut"), Boolean)
		Me.MI_CargarVisualizacion.Text = resources.GetString("MI_CargarVisualizacion.Text")
		Me.MI_CargarVisualizacion.Visible = CType(resources.GetObject("MI_CargarVisualizacion.Visible"), Boolean)
		'
		'MI_GuardarVisualizacion
		'
		Me.MI_GuardarVisualizacion.Enabled = CType(resources.GetObject("MI_GuardarVisualizacion.Enabled"), Boolean)
		Me.MI_GuardarVisualizacion.Index = 1
		Me.MI_GuardarVisualizacion.Shortcut = CType(resources.GetObject("MI_GuardarVisualizacion.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_GuardarVisualizacion.ShowShortcut = CType(resources.GetObject("MI_GuardarVisualizacion.ShowShortcut"), Boolean)
		Me.MI_GuardarVisualizacion.Text = resources.GetString("MI_GuardarVisualizacion.Text")
		Me.MI_GuardarVisualizacion.Visible = CType(resources.GetObject("MI_GuardarVisualizacion.Visible"), Boolean)
		'
		'MI_SepArchivo10
		'
		Me.MI_SepArchivo10.Enabled = CType(resources.GetObject("MI_SepArchivo10.Enabled"), Boolean)
		Me.MI_SepArchivo10.Index = 2
		Me.MI_SepArchivo10.Shortcut = CType(resources.GetObject("MI_SepArchivo10.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepArchivo10.ShowShortcut = CType(resources.GetObject("MI_SepArchivo10.ShowShortcut"), Boolean)
		Me.MI_SepArchivo10.Text = resources.GetString("MI_SepArchivo10.Text")
		Me.MI_SepArchivo10.Visible = CType(resources.GetObject("MI_SepArchivo10.Visible"), Boolean)
		'
		'MI_Clipboard
		'
		Me.MI_Clipboard.Enabled = CType(resources.GetObject("MI_Clipboard.Enabled"), Boolean)
		Me.MI_Clipboard.Index = 3
		Me.MI_Clipboard.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CopiarEspectros, Me.MI_CopiarGraficoEntero, Me.MI_CopiarTablas, Me.MI_SepArchivo1, Me.MI_CopiarCascada})
		Me.MI_Clipboard.Shortcut = CType(resources.GetObject("MI_Clipboard.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Clipboard.ShowShortcut = CType(resources.GetObject("MI_Clipboard.ShowShortcut"), Boolean)
		Me.MI_Clipboard.Text = resources.GetString("MI_Clipboard.Text")
		Me.MI_Clipboard.Visible = CType(resources.GetObject("MI_Clipboard.Visible"), Boolean)
		'
		'MI_CopiarEspectros
		'
		Me.MI_CopiarEspectros.Enabled = CType(resources.GetObject("MI_CopiarEspectros.Enabled"), Boolean)
		Me.MI_CopiarEspectros.Index = 0
		Me.MI_CopiarEspectros.Shortcut = CType(resources.GetObject("MI_CopiarEspectros.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CopiarEspectros.ShowShortcut = CType(resources.GetObject("MI_CopiarEspectros.ShowShortcut"), Boolean)
		Me.MI_CopiarEspectros.Text = resources.GetString("MI_CopiarEspectros.Text")
		Me.MI_CopiarEspectros.Visible = CType(resources.GetObject("MI_CopiarEspectros.Visible"), Boolean)
		'
		'MI_CopiarGraficoEntero
		'
		Me.MI_CopiarGraficoEntero.Enabled = CType(resources.GetObject("MI_CopiarGraficoEntero.Enabled"), Boolean)
		Me.MI_CopiarGraficoEntero.Index = 1
		Me.MI_CopiarGraficoEntero.Shortcut = CType(resources.GetObject("MI_CopiarGraficoEntero.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CopiarGraficoEntero.ShowShortcut = CType(resources.GetObject("MI_CopiarGraficoEntero.ShowShortcut"), Boolean)
		Me.MI_CopiarGraficoEntero.Text = resources.GetString("MI_CopiarGraficoEntero.Text")
		Me.MI_CopiarGraficoEntero.Visible = CType(resources.GetObject("MI_CopiarGraficoEntero.Visible"), Boolean)
		'
		'MI_CopiarTablas
		'
		Me.MI_CopiarTablas.Enabled = CType(resources.GetObject("MI_CopiarTablas.Enabled"), Boolean)
		Me.MI_CopiarTablas.Index = 2
		Me.MI_CopiarTablas.Shortcut = CType(resources.GetObject("MI_CopiarTablas.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CopiarTablas.ShowShortcut = CType(resources.GetObject("MI_CopiarTablas.ShowShortcut"), Boolean)
		Me.MI_CopiarTablas.Text = resources.GetString("MI_CopiarTablas.Text")
		Me.MI_CopiarTablas.Visible = CType(resources.GetObject("MI_CopiarTablas.Visible"), Boolean)
		'
		'MI_SepArchivo1
		'
		Me.MI_SepArchivo1.Enabled = CType(resources.GetObject("MI_SepArchivo1.Enabled"), Boolean)
		Me.MI_SepArchivo1.Index = 3
		Me.MI_SepArchivo1.Shortcut = CType(resources.GetObject("MI_SepArchivo1.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepArchivo1.ShowShortcut = CType(resources.GetObject("MI_SepArchivo1.ShowShortcut"), Boolean)
		Me.MI_SepArchivo1.Text = resources.GetString("MI_SepArchivo1.Text")
		Me.MI_SepArchivo1.Visible = CType(resources.GetObject("MI_SepArchivo1.Visible"), Boolean)
		'
		'MI_CopiarCascada
		'
		Me.MI_CopiarCascada.Enabled = CType(resources.GetObject("MI_CopiarCascada.Enabled"), Boolean)
		Me.MI_CopiarCascada.Index = 4
		Me.MI_CopiarCascada.Shortcut = CType(resources.GetObject("MI_CopiarCascada.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CopiarCascada.ShowShortcut = CType(resources.GetObject("MI_CopiarCascada.ShowShortcut"), Boolean)
		Me.MI_CopiarCascada.Text = resources.GetString("MI_CopiarCascada.Text")
		Me.MI_CopiarCascada.Visible = CType(resources.GetObject("MI_CopiarCascada.Visible"), Boolean)
		'
		'MI_SepArchivo11
		'
		Me.MI_SepArchivo11.Enabled = CType(resources.GetObject("MI_SepArchivo11.Enabled"), Boolean)
		Me.MI_SepArchivo11.Index = 4
		Me.MI_SepArchivo11.Shortcut = CType(resources.GetObject("MI_SepArchivo11.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepArchivo11.ShowShortcut = CType(resources.GetObject("MI_SepArchivo11.ShowShortcut"), Boolean)
		Me.MI_SepArchivo11.Text = resources.GetString("MI_SepArchivo11.Text")
		Me.MI_SepArchivo11.Visible = CType(resources.GetObject("MI_SepArchivo11.Visible"), Boolean)
		'
		'MI_Imprimir
		'
		Me.MI_Imprimir.Enabled = CType(resources.GetObject("MI_Imprimir.Enabled"), Boolean)
		Me.MI_Imprimir.Index = 5
		Me.MI_Imprimir.Shortcut = CType(resources.GetObject("MI_Imprimir.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Imprimir.ShowShortcut = CType(resources.GetObject("MI_Imprimir.ShowShortcut"), Boolean)
		Me.MI_Imprimir.Text = resources.GetString("MI_Imprimir.Text")
		Me.MI_Imprimir.Visible = CType(resources.GetObject("MI_Imprimir.Visible"), Boolean)
		'
		'MI_SepArchivo13
		'
		Me.MI_SepArchivo13.Enabled = CType(resources.GetObject("MI_SepArchivo13.Enabled"), Boolean)
		Me.MI_SepArchivo13.Index = 6
		Me.MI_SepArchivo13.Shortcut = CType(resources.GetObject("MI_SepArchivo13.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepArchivo13.ShowShortcut = CType(resources.GetObject("MI_SepArchivo13.ShowShortcut"), Boolean)
		Me.MI_SepArchivo13.Text = resources.GetString("MI_SepArchivo13.Text")
		Me.MI_SepArchivo13.Visible = CType(resources.GetObject("MI_SepArchivo13.Visible"), Boolean)
		'
		'MI_Salir
		'
		Me.MI_Salir.Enabled = CType(resources.GetObject("MI_Salir.Enabled"), Boolean)
		Me.MI_Salir.Index = 7
		Me.MI_Salir.Shortcut = CType(resources.GetObject("MI_Salir.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Salir.ShowShortcut = CType(resources.GetObject("MI_Salir.ShowShortcut"), Boolean)
		Me.MI_Salir.Text = resources.GetString("MI_Salir.Text")
		Me.MI_Salir.Visible = CType(resources.GetObject("MI_Salir.Visible"), Boolean)
		'
		'MI_Ver
		'
		Me.MI_Ver.Enabled = CType(resources.GetObject("MI_Ver.Enabled"), Boolean)
		Me.MI_Ver.Index = 1
		Me.MI_Ver.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_VerArbol, Me.MI_VerEvolucion, Me.MI_VerEspectro, Me.MI_SepVer1, Me.MI_VerEvol, Me.MI_SepVer2, Me.MI_VerMascaras, Me.MI_VerEjeOrdenes, Me.MI_VerEtiquetas, Me.MI_VerFC})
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
		'MI_VerEvolucion
		'
		Me.MI_VerEvolucion.Enabled = CType(resources.GetObject("MI_VerEvolucion.Enabled"), Boolean)
		Me.MI_VerEvolucion.Index = 1
		Me.MI_VerEvolucion.Shortcut = CType(resources.GetObject("MI_VerEvolucion.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerEvolucion.ShowShortcut = CType(resources.GetObject("MI_VerEvolucion.ShowShortcut"), Boolean)
		Me.MI_VerEvolucion.Text = resources.GetString("MI_VerEvolucion.Text")
		Me.MI_VerEvolucion.Visible = CType(resources.GetObject("MI_VerEvolucion.Visible"), Boolean)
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
		'MI_SepVer1
		'
		Me.MI_SepVer1.Enabled = CType(resources.GetObject("MI_SepVer1.Enabled"), Boolean)
		Me.MI_SepVer1.Index = 3
		Me.MI_SepVer1.Shortcut = CType(resources.GetObject("MI_SepVer1.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepVer1.ShowShortcut = CType(resources.GetObject("MI_SepVer1.ShowShortcut"), Boolean)
		Me.MI_SepVer1.Text = resources.GetString("MI_SepVer1.Text")
		Me.MI_SepVer1.Visible = CType(resources.GetObject("MI_SepVer1.Visible"), Boolean)
		'
		'MI_VerEvol
		'
		Me.MI_VerEvol.Enabled = CType(resources.GetObject("MI_VerEvol.Enabled"), Boolean)
		Me.MI_VerEvol.Index = 4
		Me.MI_VerEvol.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_VerCascada, Me.MI_VerRms})
		Me.MI_VerEvol.Shortcut = CType(resources.GetObject("MI_VerEvol.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerEvol.ShowShortcut = CType(resources.GetObject("MI_VerEvol.ShowShortcut"), Boolean)
		Me.MI_VerEvol.Text = resources.GetString("MI_VerEvol.Text")
		Me.MI_VerEvol.Visible = CType(resources.GetObject("MI_VerEvol.Visible"), Boolean)
		'
		'MI_VerCascada
		'
		Me.MI_VerCascada.Enabled = CType(resources.GetObject("MI_VerCascada.Enabled"), Boolean)
		Me.MI_VerCascada.Index = 0
		Me.MI_VerCascada.Shortcut = CType(resources.GetObject("MI_VerCascada.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerCascada.ShowShortcut = CType(resources.GetObject("MI_VerCascada.ShowShortcut"), Boolean)
		Me.MI_VerCascada.Text = resources.GetString("MI_VerCascada.Text")
		Me.MI_VerCascada.Visible = CType(resources.GetObject("MI_VerCascada.Visible"), Boolean)
		'
		'MI_VerRms
		'
		Me.MI_VerRms.Enabled = CType(resources.GetObject("MI_VerRms.Enabled"), Boolean)
		Me.MI_VerRms.Index = 1
		Me.MI_VerRms.Shortcut = CType(resources.GetObject("MI_VerRms.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerRms.ShowShortcut = CType(resources.GetObject("MI_VerRms.ShowShortcut"), Boolean)
		Me.MI_VerRms.Text = resources.GetString("MI_VerRms.Text")
		Me.MI_VerRms.Visible = CType(resources.GetObject("MI_VerRms.Visible"), Boolean)
		'
		'MI_SepVer2
		'
		Me.MI_SepVer2.Enabled = CType(resources.GetObject("MI_SepVer2.Enabled"), Boolean)
		Me.MI_SepVer2.Index = 5
		Me.MI_SepVer2.Shortcut = CType(resources.GetObject("MI_SepVer2.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepVer2.ShowShortcut = CType(resources.GetObject("MI_SepVer2.ShowShortcut"), Boolean)
		Me.MI_SepVer2.Text = resources.GetString("MI_SepVer2.Text")
		Me.MI_SepVer2.Visible = CType(resources.GetObject("MI_SepVer2.Visible"), Boolean)
		'
		'MI_VerMascaras
		'
		Me.MI_VerMascaras.Enabled = CType(resources.GetObject("MI_VerMascaras.Enabled"), Boolean)
		Me.MI_VerMascaras.Index = 6
		Me.MI_VerMascaras.Shortcut = CType(resources.GetObject("MI_VerMascaras.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerMascaras.ShowShortcut = CType(resources.GetObject("MI_VerMascaras.ShowShortcut"), Boolean)
		Me.MI_VerMascaras.Text = resources.GetString("MI_VerMascaras.Text")
		Me.MI_VerMascaras.Visible = CType(resources.GetObject("MI_VerMascaras.Visible"), Boolean)
		'
		'MI_VerEjeOrdenes
		'
		Me.MI_VerEjeOrdenes.Enabled = CType(resources.GetObject("MI_VerEjeOrdenes.Enabled"), Boolean)
		Me.MI_VerEjeOrdenes.Index = 7
		Me.MI_VerEjeOrdenes.Shortcut = CType(resources.GetObject("MI_VerEjeOrdenes.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerEjeOrdenes.ShowShortcut = CType(resources.GetObject("MI_VerEjeOrdenes.ShowShortcut"), Boolean)
		Me.MI_VerEjeOrdenes.Text = resources.GetString("MI_VerEjeOrdenes.Text")
		Me.MI_VerEjeOrdenes.Visible = CType(resources.GetObject("MI_VerEjeOrdenes.Visible"), Boolean)
		'
		'MI_VerEtiquetas
		'
		Me.MI_VerEtiquetas.Enabled = CType(resources.GetObject("MI_VerEtiquetas.Enabled"), Boolean)
		Me.MI_VerEtiquetas.Index = 8
		Me.MI_VerEtiquetas.Shortcut = CType(resources.GetObject("MI_VerEtiquetas.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerEtiquetas.ShowShortcut = CType(resources.GetObject("MI_VerEtiquetas.ShowShortcut"), Boolean)
		Me.MI_VerEtiquetas.Text = resources.GetString("MI_VerEtiquetas.Text")
		Me.MI_VerEtiquetas.Visible = CType(resources.GetObject("MI_VerEtiquetas.Visible"), Boolean)
		'
		'MI_VerFC
		'
		Me.MI_VerFC.Enabled = CType(resources.GetObject("MI_VerFC.Enabled"), Boolean)
		Me.MI_VerFC.Index = 9
		Me.MI_VerFC.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_OcultarFc, Me.MI_FC1X, Me.MI_FC5X, Me.MI_FC10X})
		Me.MI_VerFC.Shortcut = CType(resources.GetObject("MI_VerFC.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerFC.ShowShortcut = CType(resources.GetObject("MI_VerFC.ShowShortcut"), Boolean)
		Me.MI_VerFC.Text = resources.GetString("MI_VerFC.Text")
		Me.MI_VerFC.Visible = CType(resources.GetObject("MI_VerFC.Visible"), Boolean)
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
		'MI_FC1X
		'
		Me.MI_FC1X.Enabled = CType(resources.GetObject("MI_FC1X.Enabled"), Boolean)
		Me.MI_FC1X.Index = 1
		Me.MI_FC1X.Shortcut = CType(resources.GetObject("MI_FC1X.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_FC1X.ShowShortcut = CType(resources.GetObject("MI_FC1X.ShowShortcut"), Boolean)
		Me.MI_FC1X.Text = resources.GetString("MI_FC1X.Text")
		Me.MI_FC1X.Visible = CType(resources.GetObject("MI_FC1X.Visible"), Boolean)
		'
		'MI_FC5X
		'
		Me.MI_FC5X.Enabled = CType(resources.GetObject("MI_FC5X.Enabled"), Boolean)
		Me.MI_FC5X.Index = 2
		Me.MI_FC5X.Shortcut = CType(resources.GetObject("MI_FC5X.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_FC5X.ShowShortcut = CType(resources.GetObject("MI_FC5X.ShowShortcut"), Boolean)
		Me.MI_FC5X.Text = resources.GetString("MI_FC5X.Text")
		Me.MI_FC5X.Visible = CType(resources.GetObject("MI_FC5X.Visible"), Boolean)
		'
		'MI_FC10X
		'
		Me.MI_FC10X.Enabled = CType(resources.GetObject("MI_FC10X.Enabled"), Boolean)
		Me.MI_FC10X.Index = 3
		Me.MI_FC10X.Shortcut = CType(resources.GetObject("MI_FC10X.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_FC10X.ShowShortcut = CType(resources.GetObject("MI_FC10X.ShowShortcut"), Boolean)
		Me.MI_FC10X.Text = resources.GetString("MI_FC10X.Text")
		Me.MI_FC10X.Visible = CType(resources.GetObject("MI_FC10X.Visible"), Boolean)
		'
		'MI_Navegar
		'
		Me.MI_Navegar.Enabled = CType(resources.GetObject("MI_Navegar.Enabled"), Boolean)
		Me.MI_Navegar.Index = 2
		Me.MI_Navegar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NavEspectro, Me.MI_NavPunto})
		Me.MI_Navegar.Shortcut = CType(resources.GetObject("MI_Navegar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Navegar.ShowShortcut = CType(resources.GetObject("MI_Navegar.ShowShortcut"), Boolean)
		Me.MI_Navegar.Text = resources.GetString("MI_Navegar.Text")
		Me.MI_Navegar.Visible = CType(resources.GetObject("MI_Navegar.Visible"), Boolean)
		'
		'MI_NavEspectro
		'
		Me.MI_NavEspectro.Enabled = CType(resources.GetObject("MI_NavEspectro.Enabled"), Boolean)
		Me.MI_NavEspectro.Index = 0
		Me.MI_NavEspectro.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NavPrimerEsp, Me.MI_NavEspAnterior, Me.MI_NavEspSig, Me.MI_NavUltimoEsp, Me.MI_NavOtroEsp, Me.MI_NavEspRef})
		Me.MI_NavEspectro.Shortcut = CType(resources.GetObject("MI_NavEspectro.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavEspectro.ShowShortcut = CType(resources.GetObject("MI_NavEspectro.ShowShortcut"), Boolean)
		Me.MI_NavEspectro.Text = resources.GetString("MI_NavEspectro.Text")
		Me.MI_NavEspectro.Visible = CType(resources.GetObject("MI_NavEspectro.Visible"), Boolean)
		'
		'MI_NavPrimerEsp
		'
		Me.MI_NavPrimerEsp.Enabled = CType(resources.GetObject("MI_NavPrimerEsp.Enabled"), Boolean)
		Me.MI_NavPrimerEsp.Index = 0
		Me.MI_NavPrimerEsp.Shortcut = CType(resources.GetObject("MI_NavPrimerEsp.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavPrimerEsp.ShowShortcut = CType(resources.GetObject("MI_NavPrimerEsp.ShowShortcut"), Boolean)
		Me.MI_NavPrimerEsp.Text = resources.GetString("MI_NavPrimerEsp.Text")
		Me.MI_NavPrimerEsp.Visible = CType(resources.GetObject("MI_NavPrimerEsp.Visible"), Boolean)
		'
		'MI_NavEspAnterior
		'
		Me.MI_NavEspAnterior.Enabled = CType(resources.GetObject("MI_NavEspAnterior.Enabled"), Boolean)
		Me.MI_NavEspAnterior.Index = 1
		Me.MI_NavEspAnterior.Shortcut = CType(resources.GetObject("MI_NavEspAnterior.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavEspAnterior.ShowShortcut = CType(resources.GetObject("MI_NavEspAnterior.ShowShortcut"), Boolean)
		Me.MI_NavEspAnterior.Text = resources.GetString("MI_NavEspAnterior.Text")
		Me.MI_NavEspAnterior.Visible = CType(resources.GetObject("MI_NavEspAnterior.Visible"), Boolean)
		'
		'MI_NavEspSig
		'
		Me.MI_NavEspSig.Enabled = CType(resources.GetObject("MI_NavEspSig.Enabled"), Boolean)
		Me.MI_NavEspSig.Index = 2
		Me.MI_NavEspSig.Shortcut = CType(resources.GetObject("MI_NavEspSig.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavEspSig.ShowShortcut = CType(resources.GetObject("MI_NavEspSig.ShowShortcut"), Boolean)
		Me.MI_NavEspSig.Text = resources.GetString("MI_NavEspSig.Text")
		Me.MI_NavEspSig.Visible = CType(resources.GetObject("MI_NavEspSig.Visible"), Boolean)
		'
		'MI_NavUltimoEsp
		'
		Me.MI_NavUltimoEsp.Enabled = CType(resources.GetObject("MI_NavUltimoEsp.Enabled"), Boolean)
		Me.MI_NavUltimoEsp.Index = 3
		Me.MI_NavUltimoEsp.Shortcut = CType(resources.GetObject("MI_NavUltimoEsp.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavUltimoEsp.ShowShortcut = CType(resources.GetObject("MI_NavUltimoEsp.ShowShortcut"), Boolean)
		Me.MI_NavUltimoEsp.Text = resources.GetString("MI_NavUltimoEsp.Text")
		Me.MI_NavUltimoEsp.Visible = CType(resources.GetObject("MI_NavUltimoEsp.Visible"), Boolean)
		'
		'MI_NavOtroEsp
		'
		Me.MI_NavOtroEsp.Enabled = CType(resources.GetObject("MI_NavOtroEsp.Enabled"), Boolean)
		Me.MI_NavOtroEsp.Index = 4
		Me.MI_NavOtroEsp.Shortcut = CType(resources.GetObject("MI_NavOtroEsp.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavOtroEsp.ShowShortcut = CType(resources.GetObject("MI_NavOtroEsp.ShowShortcut"), Boolean)
		Me.MI_NavOtroEsp.Text = resources.GetString("MI_NavOtroEsp.Text")
		Me.MI_NavOtroEsp.Visible = CType(resources.GetObject("MI_NavOtroEsp.Visible"), Boolean)
		'
		'MI_NavEspRef
		'
		Me.MI_NavEspRef.Enabled = CType(resources.GetObject("MI_NavEspRef.Enabled"), Boolean)
		Me.MI_NavEspRef.Index = 5
		Me.MI_NavEspRef.Shortcut = CType(resources.GetObject("MI_NavEspRef.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavEspRef.ShowShortcut = CType(resources.GetObject("MI_NavEspRef.ShowShortcut"), Boolean)
		Me.MI_NavEspRef.Text = resources.GetString("MI_NavEspRef.Text")
		Me.MI_NavEspRef.Visible = CType(resources.GetObject("MI_NavEspRef.Visible"), Boolean)
		'
		'MI_NavPunto
		'
		Me.MI_NavPunto.Enabled = CType(resources.GetObject("MI_NavPunto.Enabled"), Boolean)
		Me.MI_NavPunto.Index = 1
		Me.MI_NavPunto.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_NavPuntoAnt, Me.MI_NavPuntoSig})
		Me.MI_NavPunto.Shortcut = CType(resources.GetObject("MI_NavPunto.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavPunto.ShowShortcut = CType(resources.GetObject("MI_NavPunto.ShowShortcut"), Boolean)
		Me.MI_NavPunto.Text = resources.GetString("MI_NavPunto.Text")
		Me.MI_NavPunto.Visible = CType(resources.GetObject("MI_NavPunto.Visible"), Boolean)
		'
		'MI_NavPuntoAnt
		'
		Me.MI_NavPuntoAnt.Enabled = CType(resources.GetObject("MI_NavPuntoAnt.Enabled"), Boolean)
		Me.MI_NavPuntoAnt.Index = 0
		Me.MI_NavPuntoAnt.Shortcut = CType(resources.GetObject("MI_NavPuntoAnt.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavPuntoAnt.ShowShortcut = CType(resources.GetObject("MI_NavPuntoAnt.ShowShortcut"), Boolean)
		Me.MI_NavPuntoAnt.Text = resources.GetString("MI_NavPuntoAnt.Text")
		Me.MI_NavPuntoAnt.Visible = CType(resources.GetObject("MI_NavPuntoAnt.Visible"), Boolean)
		'
		'MI_NavPuntoSig
		'
		Me.MI_NavPuntoSig.Enabled = CType(resources.GetObject("MI_NavPuntoSig.Enabled"), Boolean)
		Me.MI_NavPuntoSig.Index = 1
		Me.MI_NavPuntoSig.Shortcut = CType(resources.GetObject("MI_NavPuntoSig.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_NavPuntoSig.ShowShortcut = CType(resources.GetObject("MI_NavPuntoSig.ShowShortcut"), Boolean)
		Me.MI_NavPuntoSig.Text = resources.GetString("MI_NavPuntoSig.Text")
		Me.MI_NavPuntoSig.Visible = CType(resources.GetObject("MI_NavPuntoSig.Visible"), Boolean)
		'
		'MI_Comparar
		'
		Me.MI_Comparar.Enabled = CType(resources.GetObject("MI_Comparar.Enabled"), Boolean)
		Me.MI_Comparar.Index = 3
		Me.MI_Comparar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_SetearReferencia, Me.MI_CompSep1, Me.MI_CompPrimero, Me.MI_CompRef, Me.MI_CompAnterior, Me.MI_CompSep2, Me.MI_Memorizar, Me.MI_MostrarMemorizado})
		Me.MI_Comparar.Shortcut = CType(resources.GetObject("MI_Comparar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Comparar.ShowShortcut = CType(resources.GetObject("MI_Comparar.ShowShortcut"), Boolean)
		Me.MI_Comparar.Text = resources.GetString("MI_Comparar.Text")
		Me.MI_Comparar.Visible = CType(resources.GetObject("MI_Comparar.Visible"), Boolean)
		'
		'MI_SetearReferencia
		'
		Me.MI_SetearReferencia.Enabled = CType(resources.GetObject("MI_SetearReferencia.Enabled"), Boolean)
		Me.MI_SetearReferencia.Index = 0
		Me.MI_SetearReferencia.Shortcut = CType(resources.GetObject("MI_SetearReferencia.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SetearReferencia.ShowShortcut = CType(resources.GetObject("MI_SetearReferencia.ShowShortcut"), Boolean)
		Me.MI_SetearReferencia.Text = resources.GetString("MI_SetearReferencia.Text")
		Me.MI_SetearReferencia.Visible = CType(resources.GetObject("MI_SetearReferencia.Visible"), Boolean)
		'
		'MI_CompSep1
		'
		Me.MI_CompSep1.Enabled = CType(resources.GetObject("MI_CompSep1.Enabled"), Boolean)
		Me.MI_CompSep1.Index = 1
		Me.MI_CompSep1.Shortcut = CType(resources.GetObject("MI_CompSep1.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CompSep1.ShowShortcut = CType(resources.GetObject("MI_CompSep1.ShowShortcut"), Boolean)
		Me.MI_CompSep1.Text = resources.GetString("MI_CompSep1.Text")
		Me.MI_CompSep1.Visible = CType(resources.GetObject("MI_CompSep1.Visible"), Boolean)
		'
		'MI_CompPrimero
		'
		Me.MI_CompPrimero.Enabled = CType(resources.GetObject("MI_CompPrimero.Enabled"), Boolean)
		Me.MI_CompPrimero.Index = 2
		Me.MI_CompPrimero.Shortcut = CType(resources.GetObject("MI_CompPrimero.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CompPrimero.ShowShortcut = CType(resources.GetObject("MI_CompPrimero.ShowShortcut"), Boolean)
		Me.MI_CompPrimero.Text = resources.GetString("MI_CompPrimero.Text")
		Me.MI_CompPrimero.Visible = CType(resources.GetObject("MI_CompPrimero.Visible"), Boolean)
		'
		'MI_CompRef
		'
		Me.MI_CompRef.Enabled = CType(resources.GetObject("MI_CompRef.Enabled"), Boolean)
		Me.MI_CompRef.Index = 3
		Me.MI_CompRef.Shortcut = CType(resources.GetObject("MI_CompRef.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CompRef.ShowShortcut = CType(resources.GetObject("MI_CompRef.ShowShortcut"), Boolean)
		Me.MI_CompRef.Text = resources.GetString("MI_CompRef.Text")
		Me.MI_CompRef.Visible = CType(resources.GetObject("MI_CompRef.Visible"), Boolean)
		'
		'MI_CompAnterior
		'
		Me.MI_CompAnterior.Enabled = CType(resources.GetObject("MI_CompAnterior.Enabled"), Boolean)
		Me.MI_CompAnterior.Index = 4
		Me.MI_CompAnterior.Shortcut = CType(resources.GetObject("MI_CompAnterior.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CompAnterior.ShowShortcut = CType(resources.GetObject("MI_CompAnterior.ShowShortcut"), Boolean)
		Me.MI_CompAnterior.Text = resources.GetString("MI_CompAnterior.Text")
		Me.MI_CompAnterior.Visible = CType(resources.GetObject("MI_CompAnterior.Visible"), Boolean)
		'
		'MI_CompSep2
		'
		Me.MI_CompSep2.Enabled = CType(resources.GetObject("MI_CompSep2.Enabled"), Boolean)
		Me.MI_CompSep2.Index = 5
		Me.MI_CompSep2.Shortcut = CType(resources.GetObject("MI_CompSep2.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CompSep2.ShowShortcut = CType(resources.GetObject("MI_CompSep2.ShowShortcut"), Boolean)
		Me.MI_CompSep2.Text = resources.GetString("MI_CompSep2.Text")
		Me.MI_CompSep2.Visible = CType(resources.GetObject("MI_CompSep2.Visible"), Boolean)
		'
		'MI_Memorizar
		'
		Me.MI_Memorizar.Enabled = CType(resources.GetObject("MI_Memorizar.Enabled"), Boolean)
		Me.MI_Memorizar.Index = 6
		Me.MI_Memorizar.Shortcut = CType(resources.GetObject("MI_Memorizar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Memorizar.ShowShortcut = CType(resources.GetObject("MI_Memorizar.ShowShortcut"), Boolean)
		Me.MI_Memorizar.Text = resources.GetString("MI_Memorizar.Text")
		Me.MI_Memorizar.Visible = CType(resources.GetObject("MI_Memorizar.Visible"), Boolean)
		'
		'MI_MostrarMemorizado
		'
		Me.MI_MostrarMemorizado.Enabled = CType(resources.GetObject("MI_MostrarMemorizado.Enabled"), Boolean)
		Me.MI_MostrarMemorizado.Index = 7
		Me.MI_MostrarMemorizado.Shortcut = CType(resources.GetObject("MI_MostrarMemorizado.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_MostrarMemorizado.ShowShortcut = CType(resources.GetObject("MI_MostrarMemorizado.ShowShortcut"), Boolean)
		Me.MI_MostrarMemorizado.Text = resources.GetString("MI_MostrarMemorizado.Text")
		Me.MI_MostrarMemorizado.Visible = CType(resources.GetObject("MI_MostrarMemorizado.Visible"), Boolean)
		'
		'MI_Cursores
		'
		Me.MI_Cursores.Enabled = CType(resources.GetObject("MI_Cursores.Enabled"), Boolean)
		Me.MI_Cursores.Index = 4
		Me.MI_Cursores.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CursorEspectro, Me.MI_CursorArmonicas, Me.MI_CursorBL, Me.MI_CursorPicos, Me.MI_SepCursores1, Me.MI_AgregarEtiqueta, Me.MI_CurBuscarMaximo})
		Me.MI_Cursores.Shortcut = CType(resources.GetObject("MI_Cursores.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Cursores.ShowShortcut = CType(resources.GetObject("MI_Cursores.ShowShortcut"), Boolean)
		Me.MI_Cursores.Text = resources.GetString("MI_Cursores.Text")
		Me.MI_Cursores.Visible = CType(resources.GetObject("MI_Cursores.Visible"), Boolean)
		'
		'MI_CursorEspectro
		'
		Me.MI_CursorEspectro.Enabled = CType(resources.GetObject("MI_CursorEspectro.Enabled"), Boolean)
		Me.MI_CursorEspectro.Index = 0
		Me.MI_CursorEspectro.Shortcut = CType(resources.GetObject("MI_CursorEspectro.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CursorEspectro.ShowShortcut = CType(resources.GetObject("MI_CursorEspectro.ShowShortcut"), Boolean)
		Me.MI_CursorEspectro.Text = resources.GetString("MI_CursorEspectro.Text")
		Me.MI_CursorEspectro.Visible = CType(resources.GetObject("MI_CursorEspectro.Visible"), Boolean)
		'
		'MI_CursorArmonicas
		'
		Me.MI_CursorArmonicas.Enabled = CType(resources.GetObject("MI_CursorArmonicas.Enabled"), Boolean)
		Me.MI_CursorArmonicas.Index = 1
		Me.MI_CursorArmonicas.Shortcut = CType(resources.GetObject("MI_CursorArmonicas.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CursorArmonicas.ShowShortcut = CType(resources.GetObject("MI_CursorArmonicas.ShowShortcut"), Boolean)
		Me.MI_CursorArmonicas.Text = resources.GetString("MI_CursorArmonicas.Text")
		Me.MI_CursorArmonicas.Visible = CType(resources.GetObject("MI_CursorArmonicas.Visible"), Boolean)
		'
		'MI_CursorBL
		'
		Me.MI_CursorBL.Enabled = CType(resources.GetObject("MI_CursorBL.Enabled"), Boolean)
		Me.MI_CursorBL.Index = 2
		Me.MI_CursorBL.Shortcut = CType(resources.GetObject("MI_CursorBL.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CursorBL.ShowShortcut = CType(resources.GetObject("MI_CursorBL.ShowShortcut"), Boolean)
		Me.MI_CursorBL.Text = resources.GetString("MI_CursorBL.Text")
		Me.MI_CursorBL.Visible = CType(resources.GetObject("MI_CursorBL.Visible"), Boolean)
		'
		'MI_CursorPicos
		'
		Me.MI_CursorPicos.Enabled = CType(resources.GetObject("MI_CursorPicos.Enabled"), Boolean)
		Me.MI_CursorPicos.Index = 3
		Me.MI_CursorPicos.Shortcut = CType(resources.GetObject("MI_CursorPicos.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CursorPicos.ShowShortcut = CType(resources.GetObject("MI_CursorPicos.ShowShortcut"), Boolean)
		Me.MI_CursorPicos.Text = resources.GetString("MI_CursorPicos.Text")
		Me.MI_CursorPicos.Visible = CType(resources.GetObject("MI_CursorPicos.Visible"), Boolean)
		'
		'MI_SepCursores1
		'
		Me.MI_SepCursores1.Enabled = CType(resources.GetObject("MI_SepCursores1.Enabled"), Boolean)
		Me.MI_SepCursores1.Index = 4
		Me.MI_SepCursores1.Shortcut = CType(resources.GetObject("MI_SepCursores1.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepCursores1.ShowShortcut = CType(resources.GetObject("MI_SepCursores1.ShowShortcut"), Boolean)
		Me.MI_SepCursores1.Text = resources.GetString("MI_SepCursores1.Text")
		Me.MI_SepCursores1.Visible = CType(resources.GetObject("MI_SepCursores1.Visible"), Boolean)
		'
		'MI_AgregarEtiqueta
		'
		Me.MI_AgregarEtiqueta.Enabled = CType(resources.GetObject("MI_AgregarEtiqueta.Enabled"), Boolean)
		Me.MI_AgregarEtiqueta.Index = 5
		Me.MI_AgregarEtiqueta.Shortcut = CType(resources.GetObject("MI_AgregarEtiqueta.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_AgregarEtiqueta.ShowShortcut = CType(resources.GetObject("MI_AgregarEtiqueta.ShowShortcut"), Boolean)
		Me.MI_AgregarEtiqueta.Text = resources.GetString("MI_AgregarEtiqueta.Text")
		Me.MI_AgregarEtiqueta.Visible = CType(resources.GetObject("MI_AgregarEtiqueta.Visible"), Boolean)
		'
		'MI_CurBuscarMaximo
		'
		Me.MI_CurBuscarMaximo.Enabled = CType(resources.GetObject("MI_CurBuscarMaximo.Enabled"), Boolean)
		Me.MI_CurBuscarMaximo.Index = 6
		Me.MI_CurBuscarMaximo.Shortcut = CType(resources.GetObject("MI_CurBuscarMaximo.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CurBuscarMaximo.ShowShortcut = CType(resources.GetObject("MI_CurBuscarMaximo.ShowShortcut"), Boolean)
		Me.MI_CurBuscarMaximo.Text = resources.GetString("MI_CurBuscarMaximo.Text")
		Me.MI_CurBuscarMaximo.Visible = CType(resources.GetObject("MI_CurBuscarMaximo.Visible"), Boolean)
		'
		'MI_Visualizacion
		'
		Me.MI_Visualizacion.Enabled = CType(resources.GetObject("MI_Visualizacion.Enabled"), Boolean)
		Me.MI_Visualizacion.Index = 5
		Me.MI_Visualizacion.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CambiarEscF, Me.MI_CambiarEscVer, Me.MI_SepVis1, Me.MI_MostrarSelector, Me.MI_ZoomEnSelector, Me.MI_SepVis2, Me.MI_ZoomMenos, Me.MI_ZoomMas, Me.MI_Autoescalar, Me.MI_SepVis3, Me.MI_VerPreferencias})
		Me.MI_Visualizacion.Shortcut = CType(resources.GetObject("MI_Visualizacion.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Visualizacion.ShowShortcut = CType(resources.GetObject("MI_Visualizacion.ShowShortcut"), Boolean)
		Me.MI_Visualizacion.Text = resources.GetString("MI_Visualizacion.Text")
		Me.MI_Visualizacion.Visible = CType(resources.GetObject("MI_Visualizacion.Visible"), Boolean)
		'
		'MI_CambiarEscF
		'
		Me.MI_CambiarEscF.Enabled = CType(resources.GetObject("MI_CambiarEscF.Enabled"), Boolean)
		Me.MI_CambiarEscF.Index = 0
		Me.MI_CambiarEscF.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CambiarEscHz, Me.MI_CambiarEscCMP})
		Me.MI_CambiarEscF.Shortcut = CType(resources.GetObject("MI_CambiarEscF.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarEscF.ShowShortcut = CType(resources.GetObject("MI_CambiarEscF.ShowShortcut"), Boolean)
		Me.MI_CambiarEscF.Text = resources.GetString("MI_CambiarEscF.Text")
		Me.MI_CambiarEscF.Visible = CType(resources.GetObject("MI_CambiarEscF.Visible"), Boolean)
		'
		'MI_CambiarEscHz
		'
		Me.MI_CambiarEscHz.Enabled = CType(resources.GetObject("MI_CambiarEscHz.Enabled"), Boolean)
		Me.MI_CambiarEscHz.Index = 0
		Me.MI_CambiarEscHz.Shortcut = CType(resources.GetObject("MI_CambiarEscHz.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarEscHz.ShowShortcut = CType(resources.GetObject("MI_CambiarEscHz.ShowShortcut"), Boolean)
		Me.MI_CambiarEscHz.Text = resources.GetString("MI_CambiarEscHz.Text")
		Me.MI_CambiarEscHz.Visible = CType(resources.GetObject("MI_CambiarEscHz.Visible"), Boolean)
		'
		'MI_CambiarEscCMP
		'
		Me.MI_CambiarEscCMP.Enabled = CType(resources.GetObject("MI_CambiarEscCMP.Enabled"), Boolean)
		Me.MI_CambiarEscCMP.Index = 1
		Me.MI_CambiarEscCMP.Shortcut = CType(resources.GetObject("MI_CambiarEscCMP.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarEscCMP.ShowShortcut = CType(resources.GetObject("MI_CambiarEscCMP.ShowShortcut"), Boolean)
		Me.MI_CambiarEscCMP.Text = resources.GetString("MI_CambiarEscCMP.Text")
		Me.MI_CambiarEscCMP.Visible = CType(resources.GetObject("MI_CambiarEscCMP.Visible"), Boolean)
		'
		'MI_CambiarEscVer
		'
		Me.MI_CambiarEscVer.Enabled = CType(resources.GetObject("MI_CambiarEscVer.Enabled"), Boolean)
		Me.MI_CambiarEscVer.Index = 1
		Me.MI_CambiarEscVer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CambiarEscLin, Me.MI_CambiarEscLog})
		Me.MI_CambiarEscVer.Shortcut = CType(resources.GetObject("MI_CambiarEscVer.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarEscVer.ShowShortcut = CType(resources.GetObject("MI_CambiarEscVer.ShowShortcut"), Boolean)
		Me.MI_CambiarEscVer.Text = resources.GetString("MI_CambiarEscVer.Text")
		Me.MI_CambiarEscVer.Visible = CType(resources.GetObject("MI_CambiarEscVer.Visible"), Boolean)
		'
		'MI_CambiarEscLin
		'
		Me.MI_CambiarEscLin.Enabled = CType(resources.GetObject("MI_CambiarEscLin.Enabled"), Boolean)
		Me.MI_CambiarEscLin.Index = 0
		Me.MI_CambiarEscLin.Shortcut = CType(resources.GetObject("MI_CambiarEscLin.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarEscLin.ShowShortcut = CType(resources.GetObject("MI_CambiarEscLin.ShowShortcut"), Boolean)
		Me.MI_CambiarEscLin.Text = resources.GetString("MI_CambiarEscLin.Text")
		Me.MI_CambiarEscLin.Visible = CType(resources.GetObject("MI_CambiarEscLin.Visible"), Boolean)
		'
		'MI_CambiarEscLog
		'
		Me.MI_CambiarEscLog.Enabled = CType(resources.GetObject("MI_CambiarEscLog.Enabled"), Boolean)
		Me.MI_CambiarEscLog.Index = 1
		Me.MI_CambiarEscLog.Shortcut = CType(resources.GetObject("MI_CambiarEscLog.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarEscLog.ShowShortcut = CType(resources.GetObject("MI_CambiarEscLog.ShowShortcut"), Boolean)
		Me.MI_CambiarEscLog.Text = resources.GetString("MI_CambiarEscLog.Text")
		Me.MI_CambiarEscLog.Visible = CType(resources.GetObject("MI_CambiarEscLog.Visible"), Boolean)
		'
		'MI_SepVis1
		'
		Me.MI_SepVis1.Enabled = CType(resources.GetObject("MI_SepVis1.Enabled"), Boolean)
		Me.MI_SepVis1.Index = 2
		Me.MI_SepVis1.Shortcut = CType(resources.GetObject("MI_SepVis1.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepVis1.ShowShortcut = CType(resources.GetObject("MI_SepVis1.ShowShortcut"), Boolean)
		Me.MI_SepVis1.Text = resources.GetString("MI_SepVis1.Text")
		Me.MI_SepVis1.Visible = CType(resources.GetObject("MI_SepVis1.Visible"), Boolean)
		'
		'MI_MostrarSelector
		'
		Me.MI_MostrarSelector.Enabled = CType(resources.GetObject("MI_MostrarSelector.Enabled"), Boolean)
		Me.MI_MostrarSelector.Index = 3
		Me.MI_MostrarSelector.Shortcut = CType(resources.GetObject("MI_MostrarSelector.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_MostrarSelector.ShowShortcut = CType(resources.GetObject("MI_MostrarSelector.ShowShortcut"), Boolean)
		Me.MI_MostrarSelector.Text = resources.GetString("MI_MostrarSelector.Text")
		Me.MI_MostrarSelector.Visible = CType(resources.GetObject("MI_MostrarSelector.Visible"), Boolean)
		'
		'MI_ZoomEnSelector
		'
		Me.MI_ZoomEnSelector.Enabled = CType(resources.GetObject("MI_ZoomEnSelector.Enabled"), Boolean)
		Me.MI_ZoomEnSelector.Index = 4
		Me.MI_ZoomEnSelector.Shortcut = CType(resources.GetObject("MI_ZoomEnSelector.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_ZoomEnSelector.ShowShortcut = CType(resources.GetObject("MI_ZoomEnSelector.ShowShortcut"), Boolean)
		Me.MI_ZoomEnSelector.Text = resources.GetString("MI_ZoomEnSelector.Text")
		Me.MI_ZoomEnSelector.Visible = CType(resources.GetObject("MI_ZoomEnSelector.Visible"), Boolean)
		'
		'MI_SepVis2
		'
		Me.MI_SepVis2.Enabled = CType(resources.GetObject("MI_SepVis2.Enabled"), Boolean)
		Me.MI_SepVis2.Index = 5
		Me.MI_SepVis2.Shortcut = CType(resources.GetObject("MI_SepVis2.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepVis2.ShowShortcut = CType(resources.GetObject("MI_SepVis2.ShowShortcut"), Boolean)
		Me.MI_SepVis2.Text = resources.GetString("MI_SepVis2.Text")
		Me.MI_SepVis2.Visible = CType(resources.GetObject("MI_SepVis2.Visible"), Boolean)
		'
		'MI_ZoomMenos
		'
		Me.MI_ZoomMenos.Enabled = CType(resources.GetObject("MI_ZoomMenos.Enabled"), Boolean)
		Me.MI_ZoomMenos.Index = 6
		Me.MI_ZoomMenos.Shortcut = CType(resources.GetObject("MI_ZoomMenos.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_ZoomMenos.ShowShortcut = CType(resources.GetObject("MI_ZoomMenos.ShowShortcut"), Boolean)
		Me.MI_ZoomMenos.Text = resources.GetString("MI_ZoomMenos.Text")
		Me.MI_ZoomMenos.Visible = CType(resources.GetObject("MI_ZoomMenos.Visible"), Boolean)
		'
		'MI_ZoomMas
		'
		Me.MI_ZoomMas.Enabled = CType(resources.GetObject("MI_ZoomMas.Enabled"), Boolean)
		Me.MI_ZoomMas.Index = 7
		Me.MI_ZoomMas.Shortcut = CType(resources.GetObject("MI_ZoomMas.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_ZoomMas.ShowShortcut = CType(resources.GetObject("MI_ZoomMas.ShowShortcut"), Boolean)
		Me.MI_ZoomMas.Text = resources.GetString("MI_ZoomMas.Text")
		Me.MI_ZoomMas.Visible = CType(resources.GetObject("MI_ZoomMas.Visible"), Boolean)
		'
		'MI_Autoescalar
		'
		Me.MI_Autoescalar.Enabled = CType(resources.GetObject("MI_Autoescalar.Enabled"), Boolean)
		Me.MI_Autoescalar.Index = 8
		Me.MI_Autoescalar.Shortcut = CType(resources.GetObject("MI_Autoescalar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Autoescalar.ShowShortcut = CType(resources.GetObject("MI_Autoescalar.ShowShortcut"), Boolean)
		Me.MI_Autoescalar.Text = resources.GetString("MI_Autoescalar.Text")
		Me.MI_Autoescalar.Visible = CType(resources.GetObject("MI_Autoescalar.Visible"), Boolean)
		'
		'MI_SepVis3
		'
		Me.MI_SepVis3.Enabled = CType(resources.GetObject("MI_SepVis3.Enabled"), Boolean)
		Me.MI_SepVis3.Index = 9
		Me.MI_SepVis3.Shortcut = CType(resources.GetObject("MI_SepVis3.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_SepVis3.ShowShortcut = CType(resources.GetObject("MI_SepVis3.ShowShortcut"), Boolean)
		Me.MI_SepVis3.Text = resources.GetString("MI_SepVis3.Text")
		Me.MI_SepVis3.Visible = CType(resources.GetObject("MI_SepVis3.Visible"), Boolean)
		'
		'MI_VerPreferencias
		'
		Me.MI_VerPreferencias.Enabled = CType(resources.GetObject("MI_VerPreferencias.Enabled"), Boolean)
		Me.MI_VerPreferencias.Index = 10
		Me.MI_VerPreferencias.Shortcut = CType(resources.GetObject("MI_VerPreferencias.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_VerPreferencias.ShowShortcut = CType(resources.GetObject("MI_VerPreferencias.ShowShortcut"), Boolean)
		Me.MI_VerPreferencias.Text = resources.GetString("MI_VerPreferencias.Text")
		Me.MI_VerPreferencias.Visible = CType(resources.GetObject("MI_VerPreferencias.Visible"), Boolean)
		'
		'MI_Rpm
		'
		Me.MI_Rpm.Enabled = CType(resources.GetObject("MI_Rpm.Enabled"), Boolean)
		Me.MI_Rpm.Index = 6
		Me.MI_Rpm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_RpmConCursor, Me.MI_IngresarRpm})
		Me.MI_Rpm.Shortcut = CType(resources.GetObject("MI_Rpm.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Rpm.ShowShortcut = CType(resources.GetObject("MI_Rpm.ShowShortcut"), Boolean)
		Me.MI_Rpm.Text = resources.GetString("MI_Rpm.Text")
		Me.MI_Rpm.Visible = CType(resources.GetObject("MI_Rpm.Visible"), Boolean)
		'
		'MI_RpmConCursor
		'
		Me.MI_RpmConCursor.Enabled = CType(resources.GetObject("MI_RpmConCursor.Enabled"), Boolean)
		Me.MI_RpmConCursor.Index = 0
		Me.MI_RpmConCursor.Shortcut = CType(resources.GetObject("MI_RpmConCursor.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_RpmConCursor.ShowShortcut = CType(resources.GetObject("MI_RpmConCursor.ShowShortcut"), Boolean)
		Me.MI_RpmConCursor.Text = resources.GetString("MI_RpmConCursor.Text")
		Me.MI_RpmConCursor.Visible = CType(resources.GetObject("MI_RpmConCursor.Visible"), Boolean)
		'
		'MI_IngresarRpm
		'
		Me.MI_IngresarRpm.Enabled = CType(resources.GetObject("MI_IngresarRpm.Enabled"), Boolean)
		Me.MI_IngresarRpm.Index = 1
		Me.MI_IngresarRpm.Shortcut = CType(resources.GetObject("MI_IngresarRpm.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_IngresarRpm.ShowShortcut = CType(resources.GetObject("MI_IngresarRpm.ShowShortcut"), Boolean)
		Me.MI_IngresarRpm.Text = resources.GetString("MI_IngresarRpm.Text")
		Me.MI_IngresarRpm.Visible = CType(resources.GetObject("MI_IngresarRpm.Visible"), Boolean)
		'
		'MI_Herramientas
		'
		Me.MI_Herramientas.Enabled = CType(resources.GetObject("MI_Herramientas.Enabled"), Boolean)
		Me.MI_Herramientas.Index = 7
		Me.MI_Herramientas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Exportar, Me.MI_TerciosDeOctava})
		Me.MI_Herramientas.Shortcut = CType(resources.GetObject("MI_Herramientas.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Herramientas.ShowShortcut = CType(resources.GetObject("MI_Herramientas.ShowShortcut"), Boolean)
		Me.MI_Herramientas.Text = resources.GetString("MI_Herramientas.Text")
		Me.MI_Herramientas.Visible = CType(resources.GetObject("MI_Herramientas.Visible"), Boolean)
		'
		'MI_Exportar
		'
		Me.MI_Exportar.Enabled = CType(resources.GetObject("MI_Exportar.Enabled"), Boolean)
		Me.MI_Exportar.Index = 0
		Me.MI_Exportar.Shortcut = CType(resources.GetObject("MI_Exportar.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_Exportar.ShowShortcut = CType(resources.GetObject("MI_Exportar.ShowShortcut"), Boolean)
		Me.MI_Exportar.Text = resources.GetString("MI_Exportar.Text")
		Me.MI_Exportar.Visible = CType(resources.GetObject("MI_Exportar.Visible"), Boolean)
		'
		'MI_TerciosDeOctava
		'
		Me.MI_TerciosDeOctava.Enabled = CType(resources.GetObject("MI_TerciosDeOctava.Enabled"), Boolean)
		Me.MI_TerciosDeOctava.Index = 1
		Me.MI_TerciosDeOctava.Shortcut = CType(resources.GetObject("MI_TerciosDeOctava.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_TerciosDeOctava.ShowShortcut = CType(resources.GetObject("MI_TerciosDeOctava.ShowShortcut"), Boolean)
		Me.MI_TerciosDeOctava.Text = resources.GetString("MI_TerciosDeOctava.Text")
		Me.MI_TerciosDeOctava.Visible = CType(resources.GetObject("MI_TerciosDeOctava.Visible"), Boolean)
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
		'FormAnlEspectral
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
		Me.Controls.Add(Me.P_Espectro)
		Me.Controls.Add(Me.S_Horizontal)
		Me.Controls.Add(Me.P_Cascada)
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
		Me.Name = "FormAnlEspectral"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
		Me.Text = resources.GetString("$this.Text")
		Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.P_Espectro.ResumeLayout(False)
		Me.P_HeaderEspectro.ResumeLayout(False)
		Me.P_Cascada.ResumeLayout(False)
		Me.P_HeaderCascada.ResumeLayout(False)
		Me.P_Toolbars.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
