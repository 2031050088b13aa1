Imports System.ComponentModel
Imports Dalnolix.MAINTraq.Rodamientos.Service
Imports Dalnolix.MAINTraq.Rodamientos.Controles


Partial Public Class FormPropiedades
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPropiedades))
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.NB_Cantidad = New Dalnolix.MAINTraq.Rodamientos.Controles.NumericUpDownWithNull
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.TC_Caracteristicas = New System.Windows.Forms.TabControl
        Me.TP_Frecuencias = New System.Windows.Forms.TabPage
        Me.GB_Unidad = New System.Windows.Forms.GroupBox
        Me.RB_Hz = New System.Windows.Forms.RadioButton
        Me.RB_CPM = New System.Windows.Forms.RadioButton
        Me.NB_RPM = New System.Windows.Forms.NumericUpDown
        Me.L_TextoRPM = New System.Windows.Forms.Label
        Me.GB_Frecuencias = New System.Windows.Forms.GroupBox
        Me.NB_FTF = New System.Windows.Forms.NumericUpDown
        Me.NB_BSP = New System.Windows.Forms.NumericUpDown
        Me.NB_BPFI = New System.Windows.Forms.NumericUpDown
        Me.NB_BPFO = New System.Windows.Forms.NumericUpDown
        Me.L_UnidadFTF = New System.Windows.Forms.Label
        Me.L_UnidadBSP = New System.Windows.Forms.Label
        Me.L_UnidadBPFO = New System.Windows.Forms.Label
        Me.L_UnidadBPFI = New System.Windows.Forms.Label
        Me.L_TextoFTF = New System.Windows.Forms.Label
        Me.L_TextoBSP = New System.Windows.Forms.Label
        Me.L_TextoBPFO = New System.Windows.Forms.Label
        Me.L_TextoBPFI = New System.Windows.Forms.Label
        Me.TP_Mecanica = New System.Windows.Forms.TabPage
        Me.GB_Label = New System.Windows.Forms.GroupBox
        Me.L_Info = New System.Windows.Forms.Label
        Me.B_CalcularFrecCarac = New System.Windows.Forms.Button
        Me.NB_DiametroBola = New Dalnolix.MAINTraq.Rodamientos.Controles.NumericUpDownWithNull
        Me.L_UnidadDiametroBola = New System.Windows.Forms.Label
        Me.L_TextoDiametroBola = New System.Windows.Forms.Label
        Me.L_UnidadDiametroInterior = New System.Windows.Forms.Label
        Me.L_UnidadDiametroExterior = New System.Windows.Forms.Label
        Me.L_UnidadAnguloContacto = New System.Windows.Forms.Label
        Me.L_TextoDiametroInterior = New System.Windows.Forms.Label
        Me.L_TextoDiámetroExterior = New System.Windows.Forms.Label
        Me.L_TextoCantidad = New System.Windows.Forms.Label
        Me.L_TextoAnguloContacto = New System.Windows.Forms.Label
        Me.NB_DiametroInterior = New Dalnolix.MAINTraq.Rodamientos.Controles.NumericUpDownWithNull
        Me.NB_DiametroExterior = New Dalnolix.MAINTraq.Rodamientos.Controles.NumericUpDownWithNull
        Me.NB_AnguloContacto = New Dalnolix.MAINTraq.Rodamientos.Controles.NumericUpDownWithNull
        Me.L_TextoModelo = New System.Windows.Forms.Label
        Me.L_TextoFabricante = New System.Windows.Forms.Label
        Me.ToolBar2 = New System.Windows.Forms.ToolBar
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.L_Fabricante = New System.Windows.Forms.Label
        Me.TB_Modelo = New System.Windows.Forms.TextBox
        Me.Panel = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CB_Fabricantes = New System.Windows.Forms.ComboBox
        Me.TC_Caracteristicas.SuspendLayout()
        Me.TP_Frecuencias.SuspendLayout()
        Me.GB_Unidad.SuspendLayout()
        CType(Me.NB_RPM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Frecuencias.SuspendLayout()
        CType(Me.NB_FTF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_BSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_BPFI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_BPFO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_Mecanica.SuspendLayout()
        Me.GB_Label.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.SuspendLayout()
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
        Me.ToolTip1.SetToolTip(Me.B_Cancelar, resources.GetString("B_Cancelar.ToolTip"))
        Me.B_Cancelar.Visible = CType(resources.GetObject("B_Cancelar.Visible"), Boolean)
        '
        'NB_Cantidad
        '
        Me.NB_Cantidad.AccessibleDescription = resources.GetString("NB_Cantidad.AccessibleDescription")
        Me.NB_Cantidad.AccessibleName = resources.GetString("NB_Cantidad.AccessibleName")
        Me.NB_Cantidad.Anchor = CType(resources.GetObject("NB_Cantidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Cantidad.DecimalPlaces = 0
        Me.NB_Cantidad.Dock = CType(resources.GetObject("NB_Cantidad.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Cantidad.Enabled = CType(resources.GetObject("NB_Cantidad.Enabled"), Boolean)
        Me.NB_Cantidad.Font = CType(resources.GetObject("NB_Cantidad.Font"), System.Drawing.Font)
        Me.NB_Cantidad.ImeMode = CType(resources.GetObject("NB_Cantidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Cantidad.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Cantidad.Location = CType(resources.GetObject("NB_Cantidad.Location"), System.Drawing.Point)
        Me.NB_Cantidad.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_Cantidad.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Cantidad.Name = "NB_Cantidad"
        Me.NB_Cantidad.NullText = ""
        Me.NB_Cantidad.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Cantidad.RightToLeft = CType(resources.GetObject("NB_Cantidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Cantidad.Size = CType(resources.GetObject("NB_Cantidad.Size"), System.Drawing.Size)
        Me.NB_Cantidad.TabIndex = CType(resources.GetObject("NB_Cantidad.TabIndex"), Integer)
        Me.NB_Cantidad.text = "1"
        Me.NB_Cantidad.text = resources.GetString("NB_Cantidad.Text")
        Me.NB_Cantidad.TextAlign = CType(resources.GetObject("NB_Cantidad.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.NB_Cantidad, resources.GetString("NB_Cantidad.ToolTip"))
        Me.NB_Cantidad.UpDownAlign = CType(resources.GetObject("NB_Cantidad.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Cantidad.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Cantidad.Visible = CType(resources.GetObject("NB_Cantidad.Visible"), Boolean)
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
        Me.ToolTip1.SetToolTip(Me.B_Aceptar, resources.GetString("B_Aceptar.ToolTip"))
        Me.B_Aceptar.Visible = CType(resources.GetObject("B_Aceptar.Visible"), Boolean)
        '
        'TC_Caracteristicas
        '
        Me.TC_Caracteristicas.AccessibleDescription = resources.GetString("TC_Caracteristicas.AccessibleDescription")
        Me.TC_Caracteristicas.AccessibleName = resources.GetString("TC_Caracteristicas.AccessibleName")
        Me.TC_Caracteristicas.Alignment = CType(resources.GetObject("TC_Caracteristicas.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Caracteristicas.Anchor = CType(resources.GetObject("TC_Caracteristicas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Caracteristicas.Appearance = CType(resources.GetObject("TC_Caracteristicas.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Caracteristicas.BackgroundImage = CType(resources.GetObject("TC_Caracteristicas.BackgroundImage"), System.Drawing.Image)
        Me.TC_Caracteristicas.Controls.Add(Me.TP_Frecuencias)
        Me.TC_Caracteristicas.Controls.Add(Me.TP_Mecanica)
        Me.TC_Caracteristicas.Dock = CType(resources.GetObject("TC_Caracteristicas.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Caracteristicas.Enabled = CType(resources.GetObject("TC_Caracteristicas.Enabled"), Boolean)
        Me.TC_Caracteristicas.Font = CType(resources.GetObject("TC_Caracteristicas.Font"), System.Drawing.Font)
        Me.TC_Caracteristicas.ImeMode = CType(resources.GetObject("TC_Caracteristicas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Caracteristicas.ItemSize = CType(resources.GetObject("TC_Caracteristicas.ItemSize"), System.Drawing.Size)
        Me.TC_Caracteristicas.Location = CType(resources.GetObject("TC_Caracteristicas.Location"), System.Drawing.Point)
        Me.TC_Caracteristicas.Name = "TC_Caracteristicas"
        Me.TC_Caracteristicas.Padding = CType(resources.GetObject("TC_Caracteristicas.Padding"), System.Drawing.Point)
        Me.TC_Caracteristicas.RightToLeft = CType(resources.GetObject("TC_Caracteristicas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Caracteristicas.SelectedIndex = 0
        Me.TC_Caracteristicas.ShowToolTips = CType(resources.GetObject("TC_Caracteristicas.ShowToolTips"), Boolean)
        Me.TC_Caracteristicas.Size = CType(resources.GetObject("TC_Caracteristicas.Size"), System.Drawing.Size)
        Me.TC_Caracteristicas.TabIndex = CType(resources.GetObject("TC_Caracteristicas.TabIndex"), Integer)
        Me.TC_Caracteristicas.Text = resources.GetString("TC_Caracteristicas.Text")
        Me.ToolTip1.SetToolTip(Me.TC_Caracteristicas, resources.GetString("TC_Caracteristicas.ToolTip"))
        Me.TC_Caracteristicas.Visible = CType(resources.GetObject("TC_Caracteristicas.Visible"), Boolean)
        '
        'TP_Frecuencias
        '
        Me.TP_Frecuencias.AccessibleDescription = resources.GetString("TP_Frecuencias.AccessibleDescription")
        Me.TP_Frecuencias.AccessibleName = resources.GetString("TP_Frecuencias.AccessibleName")
        Me.TP_Frecuencias.Anchor = CType(resources.GetObject("TP_Frecuencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Frecuencias.AutoScroll = CType(resources.GetObject("TP_Frecuencias.AutoScroll"), Boolean)
        Me.TP_Frecuencias.AutoScrollMargin = CType(resources.GetObject("TP_Frecuencias.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Frecuencias.AutoScrollMinSize = CType(resources.GetObject("TP_Frecuencias.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Frecuencias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Frecuencias.BackgroundImage = CType(resources.GetObject("TP_Frecuencias.BackgroundImage"), System.Drawing.Image)
        Me.TP_Frecuencias.Controls.Add(Me.GB_Unidad)
        Me.TP_Frecuencias.Controls.Add(Me.NB_RPM)
        Me.TP_Frecuencias.Controls.Add(Me.L_TextoRPM)
        Me.TP_Frecuencias.Controls.Add(Me.GB_Frecuencias)
        Me.TP_Frecuencias.Dock = CType(resources.GetObject("TP_Frecuencias.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Frecuencias.Enabled = CType(resources.GetObject("TP_Frecuencias.Enabled"), Boolean)
        Me.TP_Frecuencias.Font = CType(resources.GetObject("TP_Frecuencias.Font"), System.Drawing.Font)
        Me.TP_Frecuencias.ImageIndex = CType(resources.GetObject("TP_Frecuencias.ImageIndex"), Integer)
        Me.TP_Frecuencias.ImeMode = CType(resources.GetObject("TP_Frecuencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Frecuencias.Location = CType(resources.GetObject("TP_Frecuencias.Location"), System.Drawing.Point)
        Me.TP_Frecuencias.Name = "TP_Frecuencias"
        Me.TP_Frecuencias.RightToLeft = CType(resources.GetObject("TP_Frecuencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Frecuencias.Size = CType(resources.GetObject("TP_Frecuencias.Size"), System.Drawing.Size)
        Me.TP_Frecuencias.TabIndex = CType(resources.GetObject("TP_Frecuencias.TabIndex"), Integer)
        Me.TP_Frecuencias.Text = resources.GetString("TP_Frecuencias.Text")
        Me.ToolTip1.SetToolTip(Me.TP_Frecuencias, resources.GetString("TP_Frecuencias.ToolTip"))
        Me.TP_Frecuencias.ToolTipText = resources.GetString("TP_Frecuencias.ToolTipText")
        Me.TP_Frecuencias.Visible = CType(resources.GetObject("TP_Frecuencias.Visible"), Boolean)
        '
        'GB_Unidad
        '
        Me.GB_Unidad.AccessibleDescription = resources.GetString("GB_Unidad.AccessibleDescription")
        Me.GB_Unidad.AccessibleName = resources.GetString("GB_Unidad.AccessibleName")
        Me.GB_Unidad.Anchor = CType(resources.GetObject("GB_Unidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Unidad.BackgroundImage = CType(resources.GetObject("GB_Unidad.BackgroundImage"), System.Drawing.Image)
        Me.GB_Unidad.Controls.Add(Me.RB_Hz)
        Me.GB_Unidad.Controls.Add(Me.RB_CPM)
        Me.GB_Unidad.Dock = CType(resources.GetObject("GB_Unidad.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Unidad.Enabled = CType(resources.GetObject("GB_Unidad.Enabled"), Boolean)
        Me.GB_Unidad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Unidad.Font = CType(resources.GetObject("GB_Unidad.Font"), System.Drawing.Font)
        Me.GB_Unidad.ImeMode = CType(resources.GetObject("GB_Unidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Unidad.Location = CType(resources.GetObject("GB_Unidad.Location"), System.Drawing.Point)
        Me.GB_Unidad.Name = "GB_Unidad"
        Me.GB_Unidad.RightToLeft = CType(resources.GetObject("GB_Unidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Unidad.Size = CType(resources.GetObject("GB_Unidad.Size"), System.Drawing.Size)
        Me.GB_Unidad.TabIndex = CType(resources.GetObject("GB_Unidad.TabIndex"), Integer)
        Me.GB_Unidad.TabStop = False
        Me.GB_Unidad.Text = resources.GetString("GB_Unidad.Text")
        Me.ToolTip1.SetToolTip(Me.GB_Unidad, resources.GetString("GB_Unidad.ToolTip"))
        Me.GB_Unidad.Visible = CType(resources.GetObject("GB_Unidad.Visible"), Boolean)
        '
        'RB_Hz
        '
        Me.RB_Hz.AccessibleDescription = resources.GetString("RB_Hz.AccessibleDescription")
        Me.RB_Hz.AccessibleName = resources.GetString("RB_Hz.AccessibleName")
        Me.RB_Hz.Anchor = CType(resources.GetObject("RB_Hz.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Hz.Appearance = CType(resources.GetObject("RB_Hz.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Hz.BackgroundImage = CType(resources.GetObject("RB_Hz.BackgroundImage"), System.Drawing.Image)
        Me.RB_Hz.CheckAlign = CType(resources.GetObject("RB_Hz.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Hz.Dock = CType(resources.GetObject("RB_Hz.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Hz.Enabled = CType(resources.GetObject("RB_Hz.Enabled"), Boolean)
        Me.RB_Hz.FlatStyle = CType(resources.GetObject("RB_Hz.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Hz.Font = CType(resources.GetObject("RB_Hz.Font"), System.Drawing.Font)
        Me.RB_Hz.ForeColor = System.Drawing.Color.SteelBlue
        Me.RB_Hz.Image = CType(resources.GetObject("RB_Hz.Image"), System.Drawing.Image)
        Me.RB_Hz.ImageAlign = CType(resources.GetObject("RB_Hz.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Hz.ImageIndex = CType(resources.GetObject("RB_Hz.ImageIndex"), Integer)
        Me.RB_Hz.ImeMode = CType(resources.GetObject("RB_Hz.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Hz.Location = CType(resources.GetObject("RB_Hz.Location"), System.Drawing.Point)
        Me.RB_Hz.Name = "RB_Hz"
        Me.RB_Hz.RightToLeft = CType(resources.GetObject("RB_Hz.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Hz.Size = CType(resources.GetObject("RB_Hz.Size"), System.Drawing.Size)
        Me.RB_Hz.TabIndex = CType(resources.GetObject("RB_Hz.TabIndex"), Integer)
        Me.RB_Hz.Text = resources.GetString("RB_Hz.Text")
        Me.RB_Hz.TextAlign = CType(resources.GetObject("RB_Hz.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.RB_Hz, resources.GetString("RB_Hz.ToolTip"))
        Me.RB_Hz.Visible = CType(resources.GetObject("RB_Hz.Visible"), Boolean)
        '
        'RB_CPM
        '
        Me.RB_CPM.AccessibleDescription = resources.GetString("RB_CPM.AccessibleDescription")
        Me.RB_CPM.AccessibleName = resources.GetString("RB_CPM.AccessibleName")
        Me.RB_CPM.Anchor = CType(resources.GetObject("RB_CPM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_CPM.Appearance = CType(resources.GetObject("RB_CPM.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_CPM.BackgroundImage = CType(resources.GetObject("RB_CPM.BackgroundImage"), System.Drawing.Image)
        Me.RB_CPM.CheckAlign = CType(resources.GetObject("RB_CPM.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_CPM.Checked = True
        Me.RB_CPM.Dock = CType(resources.GetObject("RB_CPM.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_CPM.Enabled = CType(resources.GetObject("RB_CPM.Enabled"), Boolean)
        Me.RB_CPM.FlatStyle = CType(resources.GetObject("RB_CPM.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_CPM.Font = CType(resources.GetObject("RB_CPM.Font"), System.Drawing.Font)
        Me.RB_CPM.ForeColor = System.Drawing.Color.SteelBlue
        Me.RB_CPM.Image = CType(resources.GetObject("RB_CPM.Image"), System.Drawing.Image)
        Me.RB_CPM.ImageAlign = CType(resources.GetObject("RB_CPM.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_CPM.ImageIndex = CType(resources.GetObject("RB_CPM.ImageIndex"), Integer)
        Me.RB_CPM.ImeMode = CType(resources.GetObject("RB_CPM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_CPM.Location = CType(resources.GetObject("RB_CPM.Location"), System.Drawing.Point)
        Me.RB_CPM.Name = "RB_CPM"
        Me.RB_CPM.RightToLeft = CType(resources.GetObject("RB_CPM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_CPM.Size = CType(resources.GetObject("RB_CPM.Size"), System.Drawing.Size)
        Me.RB_CPM.TabIndex = CType(resources.GetObject("RB_CPM.TabIndex"), Integer)
        Me.RB_CPM.TabStop = True
        Me.RB_CPM.Text = resources.GetString("RB_CPM.Text")
        Me.RB_CPM.TextAlign = CType(resources.GetObject("RB_CPM.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.RB_CPM, resources.GetString("RB_CPM.ToolTip"))
        Me.RB_CPM.Visible = CType(resources.GetObject("RB_CPM.Visible"), Boolean)
        '
        'NB_RPM
        '
        Me.NB_RPM.AccessibleDescription = resources.GetString("NB_RPM.AccessibleDescription")
        Me.NB_RPM.AccessibleName = resources.GetString("NB_RPM.AccessibleName")
        Me.NB_RPM.Anchor = CType(resources.GetObject("NB_RPM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RPM.Dock = CType(resources.GetObject("NB_RPM.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RPM.Enabled = CType(resources.GetObject("NB_RPM.Enabled"), Boolean)
        Me.NB_RPM.Font = CType(resources.GetObject("NB_RPM.Font"), System.Drawing.Font)
        Me.NB_RPM.ImeMode = CType(resources.GetObject("NB_RPM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RPM.Location = CType(resources.GetObject("NB_RPM.Location"), System.Drawing.Point)
        Me.NB_RPM.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NB_RPM.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RPM.Name = "NB_RPM"
        Me.NB_RPM.RightToLeft = CType(resources.GetObject("NB_RPM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RPM.Size = CType(resources.GetObject("NB_RPM.Size"), System.Drawing.Size)
        Me.NB_RPM.TabIndex = CType(resources.GetObject("NB_RPM.TabIndex"), Integer)
        Me.NB_RPM.TextAlign = CType(resources.GetObject("NB_RPM.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RPM.ThousandsSeparator = CType(resources.GetObject("NB_RPM.ThousandsSeparator"), Boolean)
        Me.ToolTip1.SetToolTip(Me.NB_RPM, resources.GetString("NB_RPM.ToolTip"))
        Me.NB_RPM.UpDownAlign = CType(resources.GetObject("NB_RPM.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_RPM.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RPM.Visible = CType(resources.GetObject("NB_RPM.Visible"), Boolean)
        '
        'L_TextoRPM
        '
        Me.L_TextoRPM.AccessibleDescription = resources.GetString("L_TextoRPM.AccessibleDescription")
        Me.L_TextoRPM.AccessibleName = resources.GetString("L_TextoRPM.AccessibleName")
        Me.L_TextoRPM.Anchor = CType(resources.GetObject("L_TextoRPM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoRPM.AutoSize = CType(resources.GetObject("L_TextoRPM.AutoSize"), Boolean)
        Me.L_TextoRPM.Dock = CType(resources.GetObject("L_TextoRPM.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoRPM.Enabled = CType(resources.GetObject("L_TextoRPM.Enabled"), Boolean)
        Me.L_TextoRPM.Font = CType(resources.GetObject("L_TextoRPM.Font"), System.Drawing.Font)
        Me.L_TextoRPM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoRPM.Image = CType(resources.GetObject("L_TextoRPM.Image"), System.Drawing.Image)
        Me.L_TextoRPM.ImageAlign = CType(resources.GetObject("L_TextoRPM.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoRPM.ImageIndex = CType(resources.GetObject("L_TextoRPM.ImageIndex"), Integer)
        Me.L_TextoRPM.ImeMode = CType(resources.GetObject("L_TextoRPM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoRPM.Location = CType(resources.GetObject("L_TextoRPM.Location"), System.Drawing.Point)
        Me.L_TextoRPM.Name = "L_TextoRPM"
        Me.L_TextoRPM.RightToLeft = CType(resources.GetObject("L_TextoRPM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoRPM.Size = CType(resources.GetObject("L_TextoRPM.Size"), System.Drawing.Size)
        Me.L_TextoRPM.TabIndex = CType(resources.GetObject("L_TextoRPM.TabIndex"), Integer)
        Me.L_TextoRPM.Text = resources.GetString("L_TextoRPM.Text")
        Me.L_TextoRPM.TextAlign = CType(resources.GetObject("L_TextoRPM.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoRPM, resources.GetString("L_TextoRPM.ToolTip"))
        Me.L_TextoRPM.Visible = CType(resources.GetObject("L_TextoRPM.Visible"), Boolean)
        '
        'GB_Frecuencias
        '
        Me.GB_Frecuencias.AccessibleDescription = resources.GetString("GB_Frecuencias.AccessibleDescription")
        Me.GB_Frecuencias.AccessibleName = resources.GetString("GB_Frecuencias.AccessibleName")
        Me.GB_Frecuencias.Anchor = CType(resources.GetObject("GB_Frecuencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Frecuencias.BackgroundImage = CType(resources.GetObject("GB_Frecuencias.BackgroundImage"), System.Drawing.Image)
        Me.GB_Frecuencias.Controls.Add(Me.NB_FTF)
        Me.GB_Frecuencias.Controls.Add(Me.NB_BSP)
        Me.GB_Frecuencias.Controls.Add(Me.NB_BPFI)
        Me.GB_Frecuencias.Controls.Add(Me.NB_BPFO)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadFTF)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadBSP)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadBPFO)
        Me.GB_Frecuencias.Controls.Add(Me.L_UnidadBPFI)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoFTF)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoBSP)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoBPFO)
        Me.GB_Frecuencias.Controls.Add(Me.L_TextoBPFI)
        Me.GB_Frecuencias.Dock = CType(resources.GetObject("GB_Frecuencias.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Frecuencias.Enabled = CType(resources.GetObject("GB_Frecuencias.Enabled"), Boolean)
        Me.GB_Frecuencias.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Frecuencias.Font = CType(resources.GetObject("GB_Frecuencias.Font"), System.Drawing.Font)
        Me.GB_Frecuencias.ImeMode = CType(resources.GetObject("GB_Frecuencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Frecuencias.Location = CType(resources.GetObject("GB_Frecuencias.Location"), System.Drawing.Point)
        Me.GB_Frecuencias.Name = "GB_Frecuencias"
        Me.GB_Frecuencias.RightToLeft = CType(resources.GetObject("GB_Frecuencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Frecuencias.Size = CType(resources.GetObject("GB_Frecuencias.Size"), System.Drawing.Size)
        Me.GB_Frecuencias.TabIndex = CType(resources.GetObject("GB_Frecuencias.TabIndex"), Integer)
        Me.GB_Frecuencias.TabStop = False
        Me.GB_Frecuencias.Text = resources.GetString("GB_Frecuencias.Text")
        Me.ToolTip1.SetToolTip(Me.GB_Frecuencias, resources.GetString("GB_Frecuencias.ToolTip"))
        Me.GB_Frecuencias.Visible = CType(resources.GetObject("GB_Frecuencias.Visible"), Boolean)
        '
        'NB_FTF
        '
        Me.NB_FTF.AccessibleDescription = resources.GetString("NB_FTF.AccessibleDescription")
        Me.NB_FTF.AccessibleName = resources.GetString("NB_FTF.AccessibleName")
        Me.NB_FTF.Anchor = CType(resources.GetObject("NB_FTF.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_FTF.DecimalPlaces = 3
        Me.NB_FTF.Dock = CType(resources.GetObject("NB_FTF.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_FTF.Enabled = CType(resources.GetObject("NB_FTF.Enabled"), Boolean)
        Me.NB_FTF.Font = CType(resources.GetObject("NB_FTF.Font"), System.Drawing.Font)
        Me.NB_FTF.ImeMode = CType(resources.GetObject("NB_FTF.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_FTF.Location = CType(resources.GetObject("NB_FTF.Location"), System.Drawing.Point)
        Me.NB_FTF.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_FTF.Name = "NB_FTF"
        Me.NB_FTF.RightToLeft = CType(resources.GetObject("NB_FTF.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_FTF.Size = CType(resources.GetObject("NB_FTF.Size"), System.Drawing.Size)
        Me.NB_FTF.TabIndex = CType(resources.GetObject("NB_FTF.TabIndex"), Integer)
        Me.NB_FTF.TextAlign = CType(resources.GetObject("NB_FTF.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_FTF.ThousandsSeparator = CType(resources.GetObject("NB_FTF.ThousandsSeparator"), Boolean)
        Me.ToolTip1.SetToolTip(Me.NB_FTF, resources.GetString("NB_FTF.ToolTip"))
        Me.NB_FTF.UpDownAlign = CType(resources.GetObject("NB_FTF.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_FTF.Value = New Decimal(New Integer() {1000, 0, 0, 196608})
        Me.NB_FTF.Visible = CType(resources.GetObject("NB_FTF.Visible"), Boolean)
        '
        'NB_BSP
        '
        Me.NB_BSP.AccessibleDescription = resources.GetString("NB_BSP.AccessibleDescription")
        Me.NB_BSP.AccessibleName = resources.GetString("NB_BSP.AccessibleName")
        Me.NB_BSP.Anchor = CType(resources.GetObject("NB_BSP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_BSP.DecimalPlaces = 3
        Me.NB_BSP.Dock = CType(resources.GetObject("NB_BSP.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_BSP.Enabled = CType(resources.GetObject("NB_BSP.Enabled"), Boolean)
        Me.NB_BSP.Font = CType(resources.GetObject("NB_BSP.Font"), System.Drawing.Font)
        Me.NB_BSP.ImeMode = CType(resources.GetObject("NB_BSP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_BSP.Location = CType(resources.GetObject("NB_BSP.Location"), System.Drawing.Point)
        Me.NB_BSP.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_BSP.Name = "NB_BSP"
        Me.NB_BSP.RightToLeft = CType(resources.GetObject("NB_BSP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_BSP.Size = CType(resources.GetObject("NB_BSP.Size"), System.Drawing.Size)
        Me.NB_BSP.TabIndex = CType(resources.GetObject("NB_BSP.TabIndex"), Integer)
        Me.NB_BSP.TextAlign = CType(resources.GetObject("NB_BSP.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_BSP.ThousandsSeparator = CType(resources.GetObject("NB_BSP.ThousandsSeparator"), Boolean)
        Me.ToolTip1.SetToolTip(Me.NB_BSP, resources.GetString("NB_BSP.ToolTip"))
        Me.NB_BSP.UpDownAlign = CType(resources.GetObject("NB_BSP.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_BSP.Value = New Decimal(New Integer() {1000, 0, 0, 196608})
        Me.NB_BSP.Visible = CType(resources.GetObject("NB_BSP.Visible"), Boolean)
        '
        'NB_BPFI
        '
        Me.NB_BPFI.AccessibleDescription = resources.GetString("NB_BPFI.AccessibleDescription")
        Me.NB_BPFI.AccessibleName = resources.GetString("NB_BPFI.AccessibleName")
        Me.NB_BPFI.Anchor = CType(resources.GetObject("NB_BPFI.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_BPFI.DecimalPlaces = 3
        Me.NB_BPFI.Dock = CType(resources.GetObject("NB_BPFI.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_BPFI.Enabled = CType(resources.GetObject("NB_BPFI.Enabled"), Boolean)
        Me.NB_BPFI.Font = CType(resources.GetObject("NB_BPFI.Font"), System.Drawing.Font)
        Me.NB_BPFI.ImeMode = CType(resources.GetObject("NB_BPFI.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_BPFI.Location = CType(resources.GetObject("NB_BPFI.Location"), System.Drawing.Point)
        Me.NB_BPFI.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_BPFI.Name = "NB_BPFI"
        Me.NB_BPFI.RightToLeft = CType(resources.GetObject("NB_BPFI.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_BPFI.Size = CType(resources.GetObject("NB_BPFI.Size"), System.Drawing.Size)
        Me.NB_BPFI.TabIndex = CType(resources.GetObject("NB_BPFI.TabIndex"), Integer)
        Me.NB_BPFI.TextAlign = CType(resources.GetObject("NB_BPFI.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_BPFI.ThousandsSeparator = CType(resources.GetObject("NB_BPFI.ThousandsSeparator"), Boolean)
        Me.ToolTip1.SetToolTip(Me.NB_BPFI, resources.GetString("NB_BPFI.ToolTip"))
        Me.NB_BPFI.UpDownAlign = CType(resources.GetObject("NB_BPFI.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_BPFI.Value = New Decimal(New Integer() {1000, 0, 0, 196608})
        Me.NB_BPFI.Visible = CType(resources.GetObject("NB_BPFI.Visible"), Boolean)
        '
        'NB_BPFO
        '
        Me.NB_BPFO.AccessibleDescription = resources.GetString("NB_BPFO.AccessibleDescription")
        Me.NB_BPFO.AccessibleName = resources.GetString("NB_BPFO.AccessibleName")
        Me.NB_BPFO.Anchor = CType(resources.GetObject("NB_BPFO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_BPFO.DecimalPlaces = 3
        Me.NB_BPFO.Dock = CType(resources.GetObject("NB_BPFO.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_BPFO.Enabled = CType(resources.GetObject("NB_BPFO.Enabled"), Boolean)
        Me.NB_BPFO.Font = CType(resources.GetObject("NB_BPFO.Font"), System.Drawing.Font)
        Me.NB_BPFO.ImeMode = CType(resources.GetObject("NB_BPFO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_BPFO.Location = CType(resources.GetObject("NB_BPFO.Location"), System.Drawing.Point)
        Me.NB_BPFO.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_BPFO.Name = "NB_BPFO"
        Me.NB_BPFO.RightToLeft = CType(resources.GetObject("NB_BPFO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_BPFO.Size = CType(resources.GetObject("NB_BPFO.Size"), System.Drawing.Size)
        Me.NB_BPFO.TabIndex = CType(resources.GetObject("NB_BPFO.TabIndex"), Integer)
        Me.NB_BPFO.TextAlign = CType(resources.GetObject("NB_BPFO.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_BPFO.ThousandsSeparator = CType(resources.GetObject("NB_BPFO.ThousandsSeparator"), Boolean)
        Me.ToolTip1.SetToolTip(Me.NB_BPFO, resources.GetString("NB_BPFO.ToolTip"))
        Me.NB_BPFO.UpDownAlign = CType(resources.GetObject("NB_BPFO.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_BPFO.Value = New Decimal(New Integer() {1000, 0, 0, 196608})
        Me.NB_BPFO.Visible = CType(resources.GetObject("NB_BPFO.Visible"), Boolean)
        '
        'L_UnidadFTF
        '
        Me.L_UnidadFTF.AccessibleDescription = resources.GetString("L_UnidadFTF.AccessibleDescription")
        Me.L_UnidadFTF.AccessibleName = resources.GetString("L_UnidadFTF.AccessibleName")
        Me.L_UnidadFTF.Anchor = CType(resources.GetObject("L_UnidadFTF.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadFTF.AutoSize = CType(resources.GetObject("L_UnidadFTF.AutoSize"), Boolean)
        Me.L_UnidadFTF.Dock = CType(resources.GetObject("L_UnidadFTF.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadFTF.Enabled = CType(resources.GetObject("L_UnidadFTF.Enabled"), Boolean)
        Me.L_UnidadFTF.Font = CType(resources.GetObject("L_UnidadFTF.Font"), System.Drawing.Font)
        Me.L_UnidadFTF.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadFTF.Image = CType(resources.GetObject("L_UnidadFTF.Image"), System.Drawing.Image)
        Me.L_UnidadFTF.ImageAlign = CType(resources.GetObject("L_UnidadFTF.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadFTF.ImageIndex = CType(resources.GetObject("L_UnidadFTF.ImageIndex"), Integer)
        Me.L_UnidadFTF.ImeMode = CType(resources.GetObject("L_UnidadFTF.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadFTF.Location = CType(resources.GetObject("L_UnidadFTF.Location"), System.Drawing.Point)
        Me.L_UnidadFTF.Name = "L_UnidadFTF"
        Me.L_UnidadFTF.RightToLeft = CType(resources.GetObject("L_UnidadFTF.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadFTF.Size = CType(resources.GetObject("L_UnidadFTF.Size"), System.Drawing.Size)
        Me.L_UnidadFTF.TabIndex = CType(resources.GetObject("L_UnidadFTF.TabIndex"), Integer)
        Me.L_UnidadFTF.Text = resources.GetString("L_UnidadFTF.Text")
        Me.L_UnidadFTF.TextAlign = CType(resources.GetObject("L_UnidadFTF.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadFTF, resources.GetString("L_UnidadFTF.ToolTip"))
        Me.L_UnidadFTF.Visible = CType(resources.GetObject("L_UnidadFTF.Visible"), Boolean)
        '
        'L_UnidadBSP
        '
        Me.L_UnidadBSP.AccessibleDescription = resources.GetString("L_UnidadBSP.AccessibleDescription")
        Me.L_UnidadBSP.AccessibleName = resources.GetString("L_UnidadBSP.AccessibleName")
        Me.L_UnidadBSP.Anchor = CType(resources.GetObject("L_UnidadBSP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadBSP.AutoSize = CType(resources.GetObject("L_UnidadBSP.AutoSize"), Boolean)
        Me.L_UnidadBSP.Dock = CType(resources.GetObject("L_UnidadBSP.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadBSP.Enabled = CType(resources.GetObject("L_UnidadBSP.Enabled"), Boolean)
        Me.L_UnidadBSP.Font = CType(resources.GetObject("L_UnidadBSP.Font"), System.Drawing.Font)
        Me.L_UnidadBSP.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadBSP.Image = CType(resources.GetObject("L_UnidadBSP.Image"), System.Drawing.Image)
        Me.L_UnidadBSP.ImageAlign = CType(resources.GetObject("L_UnidadBSP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadBSP.ImageIndex = CType(resources.GetObject("L_UnidadBSP.ImageIndex"), Integer)
        Me.L_UnidadBSP.ImeMode = CType(resources.GetObject("L_UnidadBSP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadBSP.Location = CType(resources.GetObject("L_UnidadBSP.Location"), System.Drawing.Point)
        Me.L_UnidadBSP.Name = "L_UnidadBSP"
        Me.L_UnidadBSP.RightToLeft = CType(resources.GetObject("L_UnidadBSP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadBSP.Size = CType(resources.GetObject("L_UnidadBSP.Size"), System.Drawing.Size)
        Me.L_UnidadBSP.TabIndex = CType(resources.GetObject("L_UnidadBSP.TabIndex"), Integer)
        Me.L_UnidadBSP.Text = resources.GetString("L_UnidadBSP.Text")
        Me.L_UnidadBSP.TextAlign = CType(resources.GetObject("L_UnidadBSP.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadBSP, resources.GetString("L_UnidadBSP.ToolTip"))
        Me.L_UnidadBSP.Visible = CType(resources.GetObject("L_UnidadBSP.Visible"), Boolean)
        '
        'L_UnidadBPFO
        '
        Me.L_UnidadBPFO.AccessibleDescription = resources.GetString("L_UnidadBPFO.AccessibleDescription")
        Me.L_UnidadBPFO.AccessibleName = resources.GetString("L_UnidadBPFO.AccessibleName")
        Me.L_UnidadBPFO.Anchor = CType(resources.GetObject("L_UnidadBPFO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadBPFO.AutoSize = CType(resources.GetObject("L_UnidadBPFO.AutoSize"), Boolean)
        Me.L_UnidadBPFO.Dock = CType(resources.GetObject("L_UnidadBPFO.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadBPFO.Enabled = CType(resources.GetObject("L_UnidadBPFO.Enabled"), Boolean)
        Me.L_UnidadBPFO.Font = CType(resources.GetObject("L_UnidadBPFO.Font"), System.Drawing.Font)
        Me.L_UnidadBPFO.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadBPFO.Image = CType(resources.GetObject("L_UnidadBPFO.Image"), System.Drawing.Image)
        Me.L_UnidadBPFO.ImageAlign = CType(resources.GetObject("L_UnidadBPFO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadBPFO.ImageIndex = CType(resources.GetObject("L_UnidadBPFO.ImageIndex"), Integer)
        Me.L_UnidadBPFO.ImeMode = CType(resources.GetObject("L_UnidadBPFO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadBPFO.Location = CType(resources.GetObject("L_UnidadBPFO.Location"), System.Drawing.Point)
        Me.L_UnidadBPFO.Name = "L_UnidadBPFO"
        Me.L_UnidadBPFO.RightToLeft = CType(resources.GetObject("L_UnidadBPFO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadBPFO.Size = CType(resources.GetObject("L_UnidadBPFO.Size"), System.Drawing.Size)
        Me.L_UnidadBPFO.TabIndex = CType(resources.GetObject("L_UnidadBPFO.TabIndex"), Integer)
        Me.L_UnidadBPFO.Text = resources.GetString("L_UnidadBPFO.Text")
        Me.L_UnidadBPFO.TextAlign = CType(resources.GetObject("L_UnidadBPFO.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadBPFO, resources.GetString("L_UnidadBPFO.ToolTip"))
        Me.L_UnidadBPFO.Visible = CType(resources.GetObject("L_UnidadBPFO.Visible"), Boolean)
        '
        'L_UnidadBPFI
        '
        Me.L_UnidadBPFI.AccessibleDescription = resources.GetString("L_UnidadBPFI.AccessibleDescription")
        Me.L_UnidadBPFI.AccessibleName = resources.GetString("L_UnidadBPFI.AccessibleName")
        Me.L_UnidadBPFI.Anchor = CType(resources.GetObject("L_UnidadBPFI.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadBPFI.AutoSize = CType(resources.GetObject("L_UnidadBPFI.AutoSize"), Boolean)
        Me.L_UnidadBPFI.Dock = CType(resources.GetObject("L_UnidadBPFI.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadBPFI.Enabled = CType(resources.GetObject("L_UnidadBPFI.Enabled"), Boolean)
        Me.L_UnidadBPFI.Font = CType(resources.GetObject("L_UnidadBPFI.Font"), System.Drawing.Font)
        Me.L_UnidadBPFI.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadBPFI.Image = CType(resources.GetObject("L_UnidadBPFI.Image"), System.Drawing.Image)
        Me.L_UnidadBPFI.ImageAlign = CType(resources.GetObject("L_UnidadBPFI.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadBPFI.ImageIndex = CType(resources.GetObject("L_UnidadBPFI.ImageIndex"), Integer)
        Me.L_UnidadBPFI.ImeMode = CType(resources.GetObject("L_UnidadBPFI.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadBPFI.Location = CType(resources.GetObject("L_UnidadBPFI.Location"), System.Drawing.Point)
        Me.L_UnidadBPFI.Name = "L_UnidadBPFI"
        Me.L_UnidadBPFI.RightToLeft = CType(resources.GetObject("L_UnidadBPFI.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadBPFI.Size = CType(resources.GetObject("L_UnidadBPFI.Size"), System.Drawing.Size)
        Me.L_UnidadBPFI.TabIndex = CType(resources.GetObject("L_UnidadBPFI.TabIndex"), Integer)
        Me.L_UnidadBPFI.Text = resources.GetString("L_UnidadBPFI.Text")
        Me.L_UnidadBPFI.TextAlign = CType(resources.GetObject("L_UnidadBPFI.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadBPFI, resources.GetString("L_UnidadBPFI.ToolTip"))
        Me.L_UnidadBPFI.Visible = CType(resources.GetObject("L_UnidadBPFI.Visible"), Boolean)
        '
        'L_TextoFTF
        '
        Me.L_TextoFTF.AccessibleDescription = resources.GetString("L_TextoFTF.AccessibleDescription")
        Me.L_TextoFTF.AccessibleName = resources.GetString("L_TextoFTF.AccessibleName")
        Me.L_TextoFTF.Anchor = CType(resources.GetObject("L_TextoFTF.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoFTF.AutoSize = CType(resources.GetObject("L_TextoFTF.AutoSize"), Boolean)
        Me.L_TextoFTF.Dock = CType(resources.GetObject("L_TextoFTF.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoFTF.Enabled = CType(resources.GetObject("L_TextoFTF.Enabled"), Boolean)
        Me.L_TextoFTF.Font = CType(resources.GetObject("L_TextoFTF.Font"), System.Drawing.Font)
        Me.L_TextoFTF.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoFTF.Image = CType(resources.GetObject("L_TextoFTF.Image"), System.Drawing.Image)
        Me.L_TextoFTF.ImageAlign = CType(resources.GetObject("L_TextoFTF.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoFTF.ImageIndex = CType(resources.GetObject("L_TextoFTF.ImageIndex"), Integer)
        Me.L_TextoFTF.ImeMode = CType(resources.GetObject("L_TextoFTF.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoFTF.Location = CType(resources.GetObject("L_TextoFTF.Location"), System.Drawing.Point)
        Me.L_TextoFTF.Name = "L_TextoFTF"
        Me.L_TextoFTF.RightToLeft = CType(resources.GetObject("L_TextoFTF.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoFTF.Size = CType(resources.GetObject("L_TextoFTF.Size"), System.Drawing.Size)
        Me.L_TextoFTF.TabIndex = CType(resources.GetObject("L_TextoFTF.TabIndex"), Integer)
        Me.L_TextoFTF.Text = resources.GetString("L_TextoFTF.Text")
        Me.L_TextoFTF.TextAlign = CType(resources.GetObject("L_TextoFTF.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoFTF, resources.GetString("L_TextoFTF.ToolTip"))
        Me.L_TextoFTF.Visible = CType(resources.GetObject("L_TextoFTF.Visible"), Boolean)
        '
        'L_TextoBSP
        '
        Me.L_TextoBSP.AccessibleDescription = resources.GetString("L_TextoBSP.AccessibleDescription")
        Me.L_TextoBSP.AccessibleName = resources.GetString("L_TextoBSP.AccessibleName")
        Me.L_TextoBSP.Anchor = CType(resources.GetObject("L_TextoBSP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoBSP.AutoSize = CType(resources.GetObject("L_TextoBSP.AutoSize"), Boolean)
        Me.L_TextoBSP.Dock = CType(resources.GetObject("L_TextoBSP.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoBSP.Enabled = CType(resources.GetObject("L_TextoBSP.Enabled"), Boolean)
        Me.L_TextoBSP.Font = CType(resources.GetObject("L_TextoBSP.Font"), System.Drawing.Font)
        Me.L_TextoBSP.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoBSP.Image = CType(resources.GetObject("L_TextoBSP.Image"), System.Drawing.Image)
        Me.L_TextoBSP.ImageAlign = CType(resources.GetObject("L_TextoBSP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoBSP.ImageIndex = CType(resources.GetObject("L_TextoBSP.ImageIndex"), Integer)
        Me.L_TextoBSP.ImeMode = CType(resources.GetObject("L_TextoBSP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoBSP.Location = CType(resources.GetObject("L_TextoBSP.Location"), System.Drawing.Point)
        Me.L_TextoBSP.Name = "L_TextoBSP"
        Me.L_TextoBSP.RightToLeft = CType(resources.GetObject("L_TextoBSP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoBSP.Size = CType(resources.GetObject("L_TextoBSP.Size"), System.Drawing.Size)
        Me.L_TextoBSP.TabIndex = CType(resources.GetObject("L_TextoBSP.TabIndex"), Integer)
        Me.L_TextoBSP.Text = resources.GetString("L_TextoBSP.Text")
        Me.L_TextoBSP.TextAlign = CType(resources.GetObject("L_TextoBSP.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoBSP, resources.GetString("L_TextoBSP.ToolTip"))
        Me.L_TextoBSP.Visible = CType(resources.GetObject("L_TextoBSP.Visible"), Boolean)
        '
        'L_TextoBPFO
        '
        Me.L_TextoBPFO.AccessibleDescription = resources.GetString("L_TextoBPFO.AccessibleDescription")
        Me.L_TextoBPFO.AccessibleName = resources.GetString("L_TextoBPFO.AccessibleName")
        Me.L_TextoBPFO.Anchor = CType(resources.GetObject("L_TextoBPFO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoBPFO.AutoSize = CType(resources.GetObject("L_TextoBPFO.AutoSize"), Boolean)
        Me.L_TextoBPFO.Dock = CType(resources.GetObject("L_TextoBPFO.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoBPFO.Enabled = CType(resources.GetObject("L_TextoBPFO.Enabled"), Boolean)
        Me.L_TextoBPFO.Font = CType(resources.GetObject("L_TextoBPFO.Font"), System.Drawing.Font)
        Me.L_TextoBPFO.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoBPFO.Image = CType(resources.GetObject("L_TextoBPFO.Image"), System.Drawing.Image)
        Me.L_TextoBPFO.ImageAlign = CType(resources.GetObject("L_TextoBPFO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoBPFO.ImageIndex = CType(resources.GetObject("L_TextoBPFO.ImageIndex"), Integer)
        Me.L_TextoBPFO.ImeMode = CType(resources.GetObject("L_TextoBPFO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoBPFO.Location = CType(resources.GetObject("L_TextoBPFO.Location"), System.Drawing.Point)
        Me.L_TextoBPFO.Name = "L_TextoBPFO"
        Me.L_TextoBPFO.RightToLeft = CType(resources.GetObject("L_TextoBPFO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoBPFO.Size = CType(resources.GetObject("L_TextoBPFO.Size"), System.Drawing.Size)
        Me.L_TextoBPFO.TabIndex = CType(resources.GetObject("L_TextoBPFO.TabIndex"), Integer)
        Me.L_TextoBPFO.Text = resources.GetString("L_TextoBPFO.Text")
        Me.L_TextoBPFO.TextAlign = CType(resources.GetObject("L_TextoBPFO.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoBPFO, resources.GetString("L_TextoBPFO.ToolTip"))
        Me.L_TextoBPFO.Visible = CType(resources.GetObject("L_TextoBPFO.Visible"), Boolean)
        '
        'L_TextoBPFI
        '
        Me.L_TextoBPFI.AccessibleDescription = resources.GetString("L_TextoBPFI.AccessibleDescription")
        Me.L_TextoBPFI.AccessibleName = resources.GetString("L_TextoBPFI.AccessibleName")
        Me.L_TextoBPFI.Anchor = CType(resources.GetObject("L_TextoBPFI.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoBPFI.AutoSize = CType(resources.GetObject("L_TextoBPFI.AutoSize"), Boolean)
        Me.L_TextoBPFI.Dock = CType(resources.GetObject("L_TextoBPFI.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoBPFI.Enabled = CType(resources.GetObject("L_TextoBPFI.Enabled"), Boolean)
        Me.L_TextoBPFI.Font = CType(resources.GetObject("L_TextoBPFI.Font"), System.Drawing.Font)
        Me.L_TextoBPFI.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoBPFI.Image = CType(resources.GetObject("L_TextoBPFI.Image"), System.Drawing.Image)
        Me.L_TextoBPFI.ImageAlign = CType(resources.GetObject("L_TextoBPFI.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoBPFI.ImageIndex = CType(resources.GetObject("L_TextoBPFI.ImageIndex"), Integer)
        Me.L_TextoBPFI.ImeMode = CType(resources.GetObject("L_TextoBPFI.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoBPFI.Location = CType(resources.GetObject("L_TextoBPFI.Location"), System.Drawing.Point)
        Me.L_TextoBPFI.Name = "L_TextoBPFI"
        Me.L_TextoBPFI.RightToLeft = CType(resources.GetObject("L_TextoBPFI.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoBPFI.Size = CType(resources.GetObject("L_TextoBPFI.Size"), System.Drawing.Size)
        Me.L_TextoBPFI.TabIndex = CType(resources.GetObject("L_TextoBPFI.TabIndex"), Integer)
        Me.L_TextoBPFI.Text = resources.GetString("L_TextoBPFI.Text")
        Me.L_TextoBPFI.TextAlign = CType(resources.GetObject("L_TextoBPFI.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoBPFI, resources.GetString("L_TextoBPFI.ToolTip"))
        Me.L_TextoBPFI.Visible = CType(resources.GetObject("L_TextoBPFI.Visible"), Boolean)
        '
        'TP_Mecanica
        '
        Me.TP_Mecanica.AccessibleDescription = resources.GetString("TP_Mecanica.AccessibleDescription")
        Me.TP_Mecanica.AccessibleName = resources.GetString("TP_Mecanica.AccessibleName")
        Me.TP_Mecanica.Anchor = CType(resources.GetObject("TP_Mecanica.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Mecanica.AutoScroll = CType(resources.GetObject("TP_Mecanica.AutoScroll"), Boolean)
        Me.TP_Mecanica.AutoScrollMargin = CType(resources.GetObject("TP_Mecanica.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Mecanica.AutoScrollMinSize = CType(resources.GetObject("TP_Mecanica.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Mecanica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Mecanica.BackgroundImage = CType(resources.GetObject("TP_Mecanica.BackgroundImage"), System.Drawing.Image)
        Me.TP_Mecanica.Controls.Add(Me.GB_Label)
        Me.TP_Mecanica.Controls.Add(Me.B_CalcularFrecCarac)
        Me.TP_Mecanica.Controls.Add(Me.NB_DiametroBola)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadDiametroBola)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoDiametroBola)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadDiametroInterior)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadDiametroExterior)
        Me.TP_Mecanica.Controls.Add(Me.L_UnidadAnguloContacto)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoDiametroInterior)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoDiámetroExterior)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoCantidad)
        Me.TP_Mecanica.Controls.Add(Me.L_TextoAnguloContacto)
        Me.TP_Mecanica.Controls.Add(Me.NB_Cantidad)
        Me.TP_Mecanica.Controls.Add(Me.NB_DiametroInterior)
        Me.TP_Mecanica.Controls.Add(Me.NB_DiametroExterior)
        Me.TP_Mecanica.Controls.Add(Me.NB_AnguloContacto)
        Me.TP_Mecanica.Dock = CType(resources.GetObject("TP_Mecanica.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Mecanica.Enabled = CType(resources.GetObject("TP_Mecanica.Enabled"), Boolean)
        Me.TP_Mecanica.Font = CType(resources.GetObject("TP_Mecanica.Font"), System.Drawing.Font)
        Me.TP_Mecanica.ImageIndex = CType(resources.GetObject("TP_Mecanica.ImageIndex"), Integer)
        Me.TP_Mecanica.ImeMode = CType(resources.GetObject("TP_Mecanica.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Mecanica.Location = CType(resources.GetObject("TP_Mecanica.Location"), System.Drawing.Point)
        Me.TP_Mecanica.Name = "TP_Mecanica"
        Me.TP_Mecanica.RightToLeft = CType(resources.GetObject("TP_Mecanica.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Mecanica.Size = CType(resources.GetObject("TP_Mecanica.Size"), System.Drawing.Size)
        Me.TP_Mecanica.TabIndex = CType(resources.GetObject("TP_Mecanica.TabIndex"), Integer)
        Me.TP_Mecanica.Text = resources.GetString("TP_Mecanica.Text")
        Me.ToolTip1.SetToolTip(Me.TP_Mecanica, resources.GetString("TP_Mecanica.ToolTip"))
        Me.TP_Mecanica.ToolTipText = resources.GetString("TP_Mecanica.ToolTipText")
        Me.TP_Mecanica.Visible = CType(resources.GetObject("TP_Mecanica.Visible"), Boolean)
        '
        'GB_Label
        '
        Me.GB_Label.AccessibleDescription = resources.GetString("GB_Label.AccessibleDescription")
        Me.GB_Label.AccessibleName = resources.GetString("GB_Label.AccessibleName")
        Me.GB_Label.Anchor = CType(resources.GetObject("GB_Label.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Label.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GB_Label.BackgroundImage = CType(resources.GetObject("GB_Label.BackgroundImage"), System.Drawing.Image)
        Me.GB_Label.Controls.Add(Me.L_Info)
        Me.GB_Label.Dock = CType(resources.GetObject("GB_Label.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Label.Enabled = CType(resources.GetObject("GB_Label.Enabled"), Boolean)
        Me.GB_Label.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Label.Font = CType(resources.GetObject("GB_Label.Font"), System.Drawing.Font)
        Me.GB_Label.ImeMode = CType(resources.GetObject("GB_Label.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Label.Location = CType(resources.GetObject("GB_Label.Location"), System.Drawing.Point)
        Me.GB_Label.Name = "GB_Label"
        Me.GB_Label.RightToLeft = CType(resources.GetObject("GB_Label.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Label.Size = CType(resources.GetObject("GB_Label.Size"), System.Drawing.Size)
        Me.GB_Label.TabIndex = CType(resources.GetObject("GB_Label.TabIndex"), Integer)
        Me.GB_Label.TabStop = False
        Me.GB_Label.Text = resources.GetString("GB_Label.Text")
        Me.ToolTip1.SetToolTip(Me.GB_Label, resources.GetString("GB_Label.ToolTip"))
        Me.GB_Label.Visible = CType(resources.GetObject("GB_Label.Visible"), Boolean)
        '
        'L_Info
        '
        Me.L_Info.AccessibleDescription = resources.GetString("L_Info.AccessibleDescription")
        Me.L_Info.AccessibleName = resources.GetString("L_Info.AccessibleName")
        Me.L_Info.Anchor = CType(resources.GetObject("L_Info.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Info.AutoSize = CType(resources.GetObject("L_Info.AutoSize"), Boolean)
        Me.L_Info.BackColor = System.Drawing.Color.LightYellow
        Me.L_Info.Dock = CType(resources.GetObject("L_Info.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Info.Enabled = CType(resources.GetObject("L_Info.Enabled"), Boolean)
        Me.L_Info.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Info.Font = CType(resources.GetObject("L_Info.Font"), System.Drawing.Font)
        Me.L_Info.ForeColor = System.Drawing.Color.Black
        Me.L_Info.Image = CType(resources.GetObject("L_Info.Image"), System.Drawing.Image)
        Me.L_Info.ImageAlign = CType(resources.GetObject("L_Info.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Info.ImageIndex = CType(resources.GetObject("L_Info.ImageIndex"), Integer)
        Me.L_Info.ImeMode = CType(resources.GetObject("L_Info.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Info.Location = CType(resources.GetObject("L_Info.Location"), System.Drawing.Point)
        Me.L_Info.Name = "L_Info"
        Me.L_Info.RightToLeft = CType(resources.GetObject("L_Info.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Info.Size = CType(resources.GetObject("L_Info.Size"), System.Drawing.Size)
        Me.L_Info.TabIndex = CType(resources.GetObject("L_Info.TabIndex"), Integer)
        Me.L_Info.Text = resources.GetString("L_Info.Text")
        Me.L_Info.TextAlign = CType(resources.GetObject("L_Info.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_Info, resources.GetString("L_Info.ToolTip"))
        Me.L_Info.Visible = CType(resources.GetObject("L_Info.Visible"), Boolean)
        '
        'B_CalcularFrecCarac
        '
        Me.B_CalcularFrecCarac.AccessibleDescription = resources.GetString("B_CalcularFrecCarac.AccessibleDescription")
        Me.B_CalcularFrecCarac.AccessibleName = resources.GetString("B_CalcularFrecCarac.AccessibleName")
        Me.B_CalcularFrecCarac.Anchor = CType(resources.GetObject("B_CalcularFrecCarac.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_CalcularFrecCarac.BackgroundImage = CType(resources.GetObject("B_CalcularFrecCarac.BackgroundImage"), System.Drawing.Image)
        Me.B_CalcularFrecCarac.Dock = CType(resources.GetObject("B_CalcularFrecCarac.Dock"), System.Windows.Forms.DockStyle)
        Me.B_CalcularFrecCarac.Enabled = CType(resources.GetObject("B_CalcularFrecCarac.Enabled"), Boolean)
        Me.B_CalcularFrecCarac.FlatStyle = CType(resources.GetObject("B_CalcularFrecCarac.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_CalcularFrecCarac.Font = CType(resources.GetObject("B_CalcularFrecCarac.Font"), System.Drawing.Font)
        Me.B_CalcularFrecCarac.Image = CType(resources.GetObject("B_CalcularFrecCarac.Image"), System.Drawing.Image)
        Me.B_CalcularFrecCarac.ImageAlign = CType(resources.GetObject("B_CalcularFrecCarac.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_CalcularFrecCarac.ImageIndex = CType(resources.GetObject("B_CalcularFrecCarac.ImageIndex"), Integer)
        Me.B_CalcularFrecCarac.ImeMode = CType(resources.GetObject("B_CalcularFrecCarac.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_CalcularFrecCarac.Location = CType(resources.GetObject("B_CalcularFrecCarac.Location"), System.Drawing.Point)
        Me.B_CalcularFrecCarac.Name = "B_CalcularFrecCarac"
        Me.B_CalcularFrecCarac.RightToLeft = CType(resources.GetObject("B_CalcularFrecCarac.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_CalcularFrecCarac.Size = CType(resources.GetObject("B_CalcularFrecCarac.Size"), System.Drawing.Size)
        Me.B_CalcularFrecCarac.TabIndex = CType(resources.GetObject("B_CalcularFrecCarac.TabIndex"), Integer)
        Me.B_CalcularFrecCarac.Text = resources.GetString("B_CalcularFrecCarac.Text")
        Me.B_CalcularFrecCarac.TextAlign = CType(resources.GetObject("B_CalcularFrecCarac.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.B_CalcularFrecCarac, resources.GetString("B_CalcularFrecCarac.ToolTip"))
        Me.B_CalcularFrecCarac.Visible = CType(resources.GetObject("B_CalcularFrecCarac.Visible"), Boolean)
        '
        'NB_DiametroBola
        '
        Me.NB_DiametroBola.AccessibleDescription = resources.GetString("NB_DiametroBola.AccessibleDescription")
        Me.NB_DiametroBola.AccessibleName = resources.GetString("NB_DiametroBola.AccessibleName")
        Me.NB_DiametroBola.Anchor = CType(resources.GetObject("NB_DiametroBola.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_DiametroBola.DecimalPlaces = 2
        Me.NB_DiametroBola.Dock = CType(resources.GetObject("NB_DiametroBola.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_DiametroBola.Enabled = CType(resources.GetObject("NB_DiametroBola.Enabled"), Boolean)
        Me.NB_DiametroBola.Font = CType(resources.GetObject("NB_DiametroBola.Font"), System.Drawing.Font)
        Me.NB_DiametroBola.ImeMode = CType(resources.GetObject("NB_DiametroBola.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_DiametroBola.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_DiametroBola.Location = CType(resources.GetObject("NB_DiametroBola.Location"), System.Drawing.Point)
        Me.NB_DiametroBola.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_DiametroBola.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NB_DiametroBola.Name = "NB_DiametroBola"
        Me.NB_DiametroBola.NullText = ""
        Me.NB_DiametroBola.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_DiametroBola.RightToLeft = CType(resources.GetObject("NB_DiametroBola.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_DiametroBola.Size = CType(resources.GetObject("NB_DiametroBola.Size"), System.Drawing.Size)
        Me.NB_DiametroBola.TabIndex = CType(resources.GetObject("NB_DiametroBola.TabIndex"), Integer)
        Me.NB_DiametroBola.text = "1,00"
        Me.NB_DiametroBola.text = resources.GetString("NB_DiametroBola.Text")
        Me.NB_DiametroBola.TextAlign = CType(resources.GetObject("NB_DiametroBola.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.NB_DiametroBola, resources.GetString("NB_DiametroBola.ToolTip"))
        Me.NB_DiametroBola.UpDownAlign = CType(resources.GetObject("NB_DiametroBola.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_DiametroBola.Value = New Decimal(New Integer() {100, 0, 0, 131072})
        Me.NB_DiametroBola.Visible = CType(resources.GetObject("NB_DiametroBola.Visible"), Boolean)
        '
        'L_UnidadDiametroBola
        '
        Me.L_UnidadDiametroBola.AccessibleDescription = resources.GetString("L_UnidadDiametroBola.AccessibleDescription")
        Me.L_UnidadDiametroBola.AccessibleName = resources.GetString("L_UnidadDiametroBola.AccessibleName")
        Me.L_UnidadDiametroBola.Anchor = CType(resources.GetObject("L_UnidadDiametroBola.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadDiametroBola.AutoSize = CType(resources.GetObject("L_UnidadDiametroBola.AutoSize"), Boolean)
        Me.L_UnidadDiametroBola.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_UnidadDiametroBola.Dock = CType(resources.GetObject("L_UnidadDiametroBola.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadDiametroBola.Enabled = CType(resources.GetObject("L_UnidadDiametroBola.Enabled"), Boolean)
        Me.L_UnidadDiametroBola.Font = CType(resources.GetObject("L_UnidadDiametroBola.Font"), System.Drawing.Font)
        Me.L_UnidadDiametroBola.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadDiametroBola.Image = CType(resources.GetObject("L_UnidadDiametroBola.Image"), System.Drawing.Image)
        Me.L_UnidadDiametroBola.ImageAlign = CType(resources.GetObject("L_UnidadDiametroBola.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadDiametroBola.ImageIndex = CType(resources.GetObject("L_UnidadDiametroBola.ImageIndex"), Integer)
        Me.L_UnidadDiametroBola.ImeMode = CType(resources.GetObject("L_UnidadDiametroBola.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadDiametroBola.Location = CType(resources.GetObject("L_UnidadDiametroBola.Location"), System.Drawing.Point)
        Me.L_UnidadDiametroBola.Name = "L_UnidadDiametroBola"
        Me.L_UnidadDiametroBola.RightToLeft = CType(resources.GetObject("L_UnidadDiametroBola.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadDiametroBola.Size = CType(resources.GetObject("L_UnidadDiametroBola.Size"), System.Drawing.Size)
        Me.L_UnidadDiametroBola.TabIndex = CType(resources.GetObject("L_UnidadDiametroBola.TabIndex"), Integer)
        Me.L_UnidadDiametroBola.Text = resources.GetString("L_UnidadDiametroBola.Text")
        Me.L_UnidadDiametroBola.TextAlign = CType(resources.GetObject("L_UnidadDiametroBola.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadDiametroBola, resources.GetString("L_UnidadDiametroBola.ToolTip"))
        Me.L_UnidadDiametroBola.Visible = CType(resources.GetObject("L_UnidadDiametroBola.Visible"), Boolean)
        '
        'L_TextoDiametroBola
        '
        Me.L_TextoDiametroBola.AccessibleDescription = resources.GetString("L_TextoDiametroBola.AccessibleDescription")
        Me.L_TextoDiametroBola.AccessibleName = resources.GetString("L_TextoDiametroBola.AccessibleName")
        Me.L_TextoDiametroBola.Anchor = CType(resources.GetObject("L_TextoDiametroBola.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoDiametroBola.AutoSize = CType(resources.GetObject("L_TextoDiametroBola.AutoSize"), Boolean)
        Me.L_TextoDiametroBola.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_TextoDiametroBola.Dock = CType(resources.GetObject("L_TextoDiametroBola.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoDiametroBola.Enabled = CType(resources.GetObject("L_TextoDiametroBola.Enabled"), Boolean)
        Me.L_TextoDiametroBola.Font = CType(resources.GetObject("L_TextoDiametroBola.Font"), System.Drawing.Font)
        Me.L_TextoDiametroBola.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoDiametroBola.Image = CType(resources.GetObject("L_TextoDiametroBola.Image"), System.Drawing.Image)
        Me.L_TextoDiametroBola.ImageAlign = CType(resources.GetObject("L_TextoDiametroBola.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDiametroBola.ImageIndex = CType(resources.GetObject("L_TextoDiametroBola.ImageIndex"), Integer)
        Me.L_TextoDiametroBola.ImeMode = CType(resources.GetObject("L_TextoDiametroBola.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoDiametroBola.Location = CType(resources.GetObject("L_TextoDiametroBola.Location"), System.Drawing.Point)
        Me.L_TextoDiametroBola.Name = "L_TextoDiametroBola"
        Me.L_TextoDiametroBola.RightToLeft = CType(resources.GetObject("L_TextoDiametroBola.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoDiametroBola.Size = CType(resources.GetObject("L_TextoDiametroBola.Size"), System.Drawing.Size)
        Me.L_TextoDiametroBola.TabIndex = CType(resources.GetObject("L_TextoDiametroBola.TabIndex"), Integer)
        Me.L_TextoDiametroBola.Text = resources.GetString("L_TextoDiametroBola.Text")
        Me.L_TextoDiametroBola.TextAlign = CType(resources.GetObject("L_TextoDiametroBola.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoDiametroBola, resources.GetString("L_TextoDiametroBola.ToolTip"))
        Me.L_TextoDiametroBola.Visible = CType(resources.GetObject("L_TextoDiametroBola.Visible"), Boolean)
        '
        'L_UnidadDiametroInterior
        '
        Me.L_UnidadDiametroInterior.AccessibleDescription = resources.GetString("L_UnidadDiametroInterior.AccessibleDescription")
        Me.L_UnidadDiametroInterior.AccessibleName = resources.GetString("L_UnidadDiametroInterior.AccessibleName")
        Me.L_UnidadDiametroInterior.Anchor = CType(resources.GetObject("L_UnidadDiametroInterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadDiametroInterior.AutoSize = CType(resources.GetObject("L_UnidadDiametroInterior.AutoSize"), Boolean)
        Me.L_UnidadDiametroInterior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_UnidadDiametroInterior.Dock = CType(resources.GetObject("L_UnidadDiametroInterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadDiametroInterior.Enabled = CType(resources.GetObject("L_UnidadDiametroInterior.Enabled"), Boolean)
        Me.L_UnidadDiametroInterior.Font = CType(resources.GetObject("L_UnidadDiametroInterior.Font"), System.Drawing.Font)
        Me.L_UnidadDiametroInterior.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadDiametroInterior.Image = CType(resources.GetObject("L_UnidadDiametroInterior.Image"), System.Drawing.Image)
        Me.L_UnidadDiametroInterior.ImageAlign = CType(resources.GetObject("L_UnidadDiametroInterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadDiametroInterior.ImageIndex = CType(resources.GetObject("L_UnidadDiametroInterior.ImageIndex"), Integer)
        Me.L_UnidadDiametroInterior.ImeMode = CType(resources.GetObject("L_UnidadDiametroInterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadDiametroInterior.Location = CType(resources.GetObject("L_UnidadDiametroInterior.Location"), System.Drawing.Point)
        Me.L_UnidadDiametroInterior.Name = "L_UnidadDiametroInterior"
        Me.L_UnidadDiametroInterior.RightToLeft = CType(resources.GetObject("L_UnidadDiametroInterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadDiametroInterior.Size = CType(resources.GetObject("L_UnidadDiametroInterior.Size"), System.Drawing.Size)
        Me.L_UnidadDiametroInterior.TabIndex = CType(resources.GetObject("L_UnidadDiametroInterior.TabIndex"), Integer)
        Me.L_UnidadDiametroInterior.Text = resources.GetString("L_UnidadDiametroInterior.Text")
        Me.L_UnidadDiametroInterior.TextAlign = CType(resources.GetObject("L_UnidadDiametroInterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadDiametroInterior, resources.GetString("L_UnidadDiametroInterior.ToolTip"))
        Me.L_UnidadDiametroInterior.Visible = CType(resources.GetObject("L_UnidadDiametroInterior.Visible"), Boolean)
        '
        'L_UnidadDiametroExterior
        '
        Me.L_UnidadDiametroExterior.AccessibleDescription = resources.GetString("L_UnidadDiametroExterior.AccessibleDescription")
        Me.L_UnidadDiametroExterior.AccessibleName = resources.GetString("L_UnidadDiametroExterior.AccessibleName")
        Me.L_UnidadDiametroExterior.Anchor = CType(resources.GetObject("L_UnidadDiametroExterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadDiametroExterior.AutoSize = CType(resources.GetObject("L_UnidadDiametroExterior.AutoSize"), Boolean)
        Me.L_UnidadDiametroExterior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_UnidadDiametroExterior.Dock = CType(resources.GetObject("L_UnidadDiametroExterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadDiametroExterior.Enabled = CType(resources.GetObject("L_UnidadDiametroExterior.Enabled"), Boolean)
        Me.L_UnidadDiametroExterior.Font = CType(resources.GetObject("L_UnidadDiametroExterior.Font"), System.Drawing.Font)
        Me.L_UnidadDiametroExterior.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadDiametroExterior.Image = CType(resources.GetObject("L_UnidadDiametroExterior.Image"), System.Drawing.Image)
        Me.L_UnidadDiametroExterior.ImageAlign = CType(resources.GetObject("L_UnidadDiametroExterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadDiametroExterior.ImageIndex = CType(resources.GetObject("L_UnidadDiametroExterior.ImageIndex"), Integer)
        Me.L_UnidadDiametroExterior.ImeMode = CType(resources.GetObject("L_UnidadDiametroExterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadDiametroExterior.Location = CType(resources.GetObject("L_UnidadDiametroExterior.Location"), System.Drawing.Point)
        Me.L_UnidadDiametroExterior.Name = "L_UnidadDiametroExterior"
        Me.L_UnidadDiametroExterior.RightToLeft = CType(resources.GetObject("L_UnidadDiametroExterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadDiametroExterior.Size = CType(resources.GetObject("L_UnidadDiametroExterior.Size"), System.Drawing.Size)
        Me.L_UnidadDiametroExterior.TabIndex = CType(resources.GetObject("L_UnidadDiametroExterior.TabIndex"), Integer)
        Me.L_UnidadDiametroExterior.Text = resources.GetString("L_UnidadDiametroExterior.Text")
        Me.L_UnidadDiametroExterior.TextAlign = CType(resources.GetObject("L_UnidadDiametroExterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadDiametroExterior, resources.GetString("L_UnidadDiametroExterior.ToolTip"))
        Me.L_UnidadDiametroExterior.Visible = CType(resources.GetObject("L_UnidadDiametroExterior.Visible"), Boolean)
        '
        'L_UnidadAnguloContacto
        '
        Me.L_UnidadAnguloContacto.AccessibleDescription = resources.GetString("L_UnidadAnguloContacto.AccessibleDescription")
        Me.L_UnidadAnguloContacto.AccessibleName = resources.GetString("L_UnidadAnguloContacto.AccessibleName")
        Me.L_UnidadAnguloContacto.Anchor = CType(resources.GetObject("L_UnidadAnguloContacto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadAnguloContacto.AutoSize = CType(resources.GetObject("L_UnidadAnguloContacto.AutoSize"), Boolean)
        Me.L_UnidadAnguloContacto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_UnidadAnguloContacto.Dock = CType(resources.GetObject("L_UnidadAnguloContacto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadAnguloContacto.Enabled = CType(resources.GetObject("L_UnidadAnguloContacto.Enabled"), Boolean)
        Me.L_UnidadAnguloContacto.Font = CType(resources.GetObject("L_UnidadAnguloContacto.Font"), System.Drawing.Font)
        Me.L_UnidadAnguloContacto.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_UnidadAnguloContacto.Image = CType(resources.GetObject("L_UnidadAnguloContacto.Image"), System.Drawing.Image)
        Me.L_UnidadAnguloContacto.ImageAlign = CType(resources.GetObject("L_UnidadAnguloContacto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAnguloContacto.ImageIndex = CType(resources.GetObject("L_UnidadAnguloContacto.ImageIndex"), Integer)
        Me.L_UnidadAnguloContacto.ImeMode = CType(resources.GetObject("L_UnidadAnguloContacto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadAnguloContacto.Location = CType(resources.GetObject("L_UnidadAnguloContacto.Location"), System.Drawing.Point)
        Me.L_UnidadAnguloContacto.Name = "L_UnidadAnguloContacto"
        Me.L_UnidadAnguloContacto.RightToLeft = CType(resources.GetObject("L_UnidadAnguloContacto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadAnguloContacto.Size = CType(resources.GetObject("L_UnidadAnguloContacto.Size"), System.Drawing.Size)
        Me.L_UnidadAnguloContacto.TabIndex = CType(resources.GetObject("L_UnidadAnguloContacto.TabIndex"), Integer)
        Me.L_UnidadAnguloContacto.Text = resources.GetString("L_UnidadAnguloContacto.Text")
        Me.L_UnidadAnguloContacto.TextAlign = CType(resources.GetObject("L_UnidadAnguloContacto.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_UnidadAnguloContacto, resources.GetString("L_UnidadAnguloContacto.ToolTip"))
        Me.L_UnidadAnguloContacto.Visible = CType(resources.GetObject("L_UnidadAnguloContacto.Visible"), Boolean)
        '
        'L_TextoDiametroInterior
        '
        Me.L_TextoDiametroInterior.AccessibleDescription = resources.GetString("L_TextoDiametroInterior.AccessibleDescription")
        Me.L_TextoDiametroInterior.AccessibleName = resources.GetString("L_TextoDiametroInterior.AccessibleName")
        Me.L_TextoDiametroInterior.Anchor = CType(resources.GetObject("L_TextoDiametroInterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoDiametroInterior.AutoSize = CType(resources.GetObject("L_TextoDiametroInterior.AutoSize"), Boolean)
        Me.L_TextoDiametroInterior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_TextoDiametroInterior.Dock = CType(resources.GetObject("L_TextoDiametroInterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoDiametroInterior.Enabled = CType(resources.GetObject("L_TextoDiametroInterior.Enabled"), Boolean)
        Me.L_TextoDiametroInterior.Font = CType(resources.GetObject("L_TextoDiametroInterior.Font"), System.Drawing.Font)
        Me.L_TextoDiametroInterior.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoDiametroInterior.Image = CType(resources.GetObject("L_TextoDiametroInterior.Image"), System.Drawing.Image)
        Me.L_TextoDiametroInterior.ImageAlign = CType(resources.GetObject("L_TextoDiametroInterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDiametroInterior.ImageIndex = CType(resources.GetObject("L_TextoDiametroInterior.ImageIndex"), Integer)
        Me.L_TextoDiametroInterior.ImeMode = CType(resources.GetObject("L_TextoDiametroInterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoDiametroInterior.Location = CType(resources.GetObject("L_TextoDiametroInterior.Location"), System.Drawing.Point)
        Me.L_TextoDiametroInterior.Name = "L_TextoDiametroInterior"
        Me.L_TextoDiametroInterior.RightToLeft = CType(resources.GetObject("L_TextoDiametroInterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoDiametroInterior.Size = CType(resources.GetObject("L_TextoDiametroInterior.Size"), System.Drawing.Size)
        Me.L_TextoDiametroInterior.TabIndex = CType(resources.GetObject("L_TextoDiametroInterior.TabIndex"), Integer)
        Me.L_TextoDiametroInterior.Text = resources.GetString("L_TextoDiametroInterior.Text")
        Me.L_TextoDiametroInterior.TextAlign = CType(resources.GetObject("L_TextoDiametroInterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoDiametroInterior, resources.GetString("L_TextoDiametroInterior.ToolTip"))
        Me.L_TextoDiametroInterior.Visible = CType(resources.GetObject("L_TextoDiametroInterior.Visible"), Boolean)
        '
        'L_TextoDiámetroExterior
        '
        Me.L_TextoDiámetroExterior.AccessibleDescription = resources.GetString("L_TextoDiámetroExterior.AccessibleDescription")
        Me.L_TextoDiámetroExterior.AccessibleName = resources.GetString("L_TextoDiámetroExterior.AccessibleName")
        Me.L_TextoDiámetroExterior.Anchor = CType(resources.GetObject("L_TextoDiámetroExterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoDiámetroExterior.AutoSize = CType(resources.GetObject("L_TextoDiámetroExterior.AutoSize"), Boolean)
        Me.L_TextoDiámetroExterior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_TextoDiámetroExterior.Dock = CType(resources.GetObject("L_TextoDiámetroExterior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoDiámetroExterior.Enabled = CType(resources.GetObject("L_TextoDiámetroExterior.Enabled"), Boolean)
        Me.L_TextoDiámetroExterior.Font = CType(resources.GetObject("L_TextoDiámetroExterior.Font"), System.Drawing.Font)
        Me.L_TextoDiámetroExterior.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoDiámetroExterior.Image = CType(resources.GetObject("L_TextoDiámetroExterior.Image"), System.Drawing.Image)
        Me.L_TextoDiámetroExterior.ImageAlign = CType(resources.GetObject("L_TextoDiámetroExterior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDiámetroExterior.ImageIndex = CType(resources.GetObject("L_TextoDiámetroExterior.ImageIndex"), Integer)
        Me.L_TextoDiámetroExterior.ImeMode = CType(resources.GetObject("L_TextoDiámetroExterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoDiámetroExterior.Location = CType(resources.GetObject("L_TextoDiámetroExterior.Location"), System.Drawing.Point)
        Me.L_TextoDiámetroExterior.Name = "L_TextoDiámetroExterior"
        Me.L_TextoDiámetroExterior.RightToLeft = CType(resources.GetObject("L_TextoDiámetroExterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoDiámetroExterior.Size = CType(resources.GetObject("L_TextoDiámetroExterior.Size"), System.Drawing.Size)
        Me.L_TextoDiámetroExterior.TabIndex = CType(resources.GetObject("L_TextoDiámetroExterior.TabIndex"), Integer)
        Me.L_TextoDiámetroExterior.Text = resources.GetString("L_TextoDiámetroExterior.Text")
        Me.L_TextoDiámetroExterior.TextAlign = CType(resources.GetObject("L_TextoDiámetroExterior.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoDiámetroExterior, resources.GetString("L_TextoDiámetroExterior.ToolTip"))
        Me.L_TextoDiámetroExterior.Visible = CType(resources.GetObject("L_TextoDiámetroExterior.Visible"), Boolean)
        '
        'L_TextoCantidad
        '
        Me.L_TextoCantidad.AccessibleDescription = resources.GetString("L_TextoCantidad.AccessibleDescription")
        Me.L_TextoCantidad.AccessibleName = resources.GetString("L_TextoCantidad.AccessibleName")
        Me.L_TextoCantidad.Anchor = CType(resources.GetObject("L_TextoCantidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoCantidad.AutoSize = CType(resources.GetObject("L_TextoCantidad.AutoSize"), Boolean)
        Me.L_TextoCantidad.Dock = CType(resources.GetObject("L_TextoCantidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoCantidad.Enabled = CType(resources.GetObject("L_TextoCantidad.Enabled"), Boolean)
        Me.L_TextoCantidad.Font = CType(resources.GetObject("L_TextoCantidad.Font"), System.Drawing.Font)
        Me.L_TextoCantidad.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoCantidad.Image = CType(resources.GetObject("L_TextoCantidad.Image"), System.Drawing.Image)
        Me.L_TextoCantidad.ImageAlign = CType(resources.GetObject("L_TextoCantidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoCantidad.ImageIndex = CType(resources.GetObject("L_TextoCantidad.ImageIndex"), Integer)
        Me.L_TextoCantidad.ImeMode = CType(resources.GetObject("L_TextoCantidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoCantidad.Location = CType(resources.GetObject("L_TextoCantidad.Location"), System.Drawing.Point)
        Me.L_TextoCantidad.Name = "L_TextoCantidad"
        Me.L_TextoCantidad.RightToLeft = CType(resources.GetObject("L_TextoCantidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoCantidad.Size = CType(resources.GetObject("L_TextoCantidad.Size"), System.Drawing.Size)
        Me.L_TextoCantidad.TabIndex = CType(resources.GetObject("L_TextoCantidad.TabIndex"), Integer)
        Me.L_TextoCantidad.Text = resources.GetString("L_TextoCantidad.Text")
        Me.L_TextoCantidad.TextAlign = CType(resources.GetObject("L_TextoCantidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoCantidad, resources.GetString("L_TextoCantidad.ToolTip"))
        Me.L_TextoCantidad.Visible = CType(resources.GetObject("L_TextoCantidad.Visible"), Boolean)
        '
        'L_TextoAnguloContacto
        '
        Me.L_TextoAnguloContacto.AccessibleDescription = resources.GetString("L_TextoAnguloContacto.AccessibleDescription")
        Me.L_TextoAnguloContacto.AccessibleName = resources.GetString("L_TextoAnguloContacto.AccessibleName")
        Me.L_TextoAnguloContacto.Anchor = CType(resources.GetObject("L_TextoAnguloContacto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoAnguloContacto.AutoSize = CType(resources.GetObject("L_TextoAnguloContacto.AutoSize"), Boolean)
        Me.L_TextoAnguloContacto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_TextoAnguloContacto.Dock = CType(resources.GetObject("L_TextoAnguloContacto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoAnguloContacto.Enabled = CType(resources.GetObject("L_TextoAnguloContacto.Enabled"), Boolean)
        Me.L_TextoAnguloContacto.Font = CType(resources.GetObject("L_TextoAnguloContacto.Font"), System.Drawing.Font)
        Me.L_TextoAnguloContacto.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_TextoAnguloContacto.Image = CType(resources.GetObject("L_TextoAnguloContacto.Image"), System.Drawing.Image)
        Me.L_TextoAnguloContacto.ImageAlign = CType(resources.GetObject("L_TextoAnguloContacto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoAnguloContacto.ImageIndex = CType(resources.GetObject("L_TextoAnguloContacto.ImageIndex"), Integer)
        Me.L_TextoAnguloContacto.ImeMode = CType(resources.GetObject("L_TextoAnguloContacto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoAnguloContacto.Location = CType(resources.GetObject("L_TextoAnguloContacto.Location"), System.Drawing.Point)
        Me.L_TextoAnguloContacto.Name = "L_TextoAnguloContacto"
        Me.L_TextoAnguloContacto.RightToLeft = CType(resources.GetObject("L_TextoAnguloContacto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoAnguloContacto.Size = CType(resources.GetObject("L_TextoAnguloContacto.Size"), System.Drawing.Size)
        Me.L_TextoAnguloContacto.TabIndex = CType(resources.GetObject("L_TextoAnguloContacto.TabIndex"), Integer)
        Me.L_TextoAnguloContacto.Text = resources.GetString("L_TextoAnguloContacto.Text")
        Me.L_TextoAnguloContacto.TextAlign = CType(resources.GetObject("L_TextoAnguloContacto.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoAnguloContacto, resources.GetString("L_TextoAnguloContacto.ToolTip"))
        Me.L_TextoAnguloContacto.Visible = CType(resources.GetObject("L_TextoAnguloContacto.Visible"), Boolean)
        '
        'NB_DiametroInterior
        '
        Me.NB_DiametroInterior.AccessibleDescription = resources.GetString("NB_DiametroInterior.AccessibleDescription")
        Me.NB_DiametroInterior.AccessibleName = resources.GetString("NB_DiametroInterior.AccessibleName")
        Me.NB_DiametroInterior.Anchor = CType(resources.GetObject("NB_DiametroInterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_DiametroInterior.DecimalPlaces = 2
        Me.NB_DiametroInterior.Dock = CType(resources.GetObject("NB_DiametroInterior.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_DiametroInterior.Enabled = CType(resources.GetObject("NB_DiametroInterior.Enabled"), Boolean)
        Me.NB_DiametroInterior.Font = CType(resources.GetObject("NB_DiametroInterior.Font"), System.Drawing.Font)
        Me.NB_DiametroInterior.ImeMode = CType(resources.GetObject("NB_DiametroInterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_DiametroInterior.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_DiametroInterior.Location = CType(resources.GetObject("NB_DiametroInterior.Location"), System.Drawing.Point)
        Me.NB_DiametroInterior.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_DiametroInterior.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NB_DiametroInterior.Name = "NB_DiametroInterior"
        Me.NB_DiametroInterior.NullText = ""
        Me.NB_DiametroInterior.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_DiametroInterior.RightToLeft = CType(resources.GetObject("NB_DiametroInterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_DiametroInterior.Size = CType(resources.GetObject("NB_DiametroInterior.Size"), System.Drawing.Size)
        Me.NB_DiametroInterior.TabIndex = CType(resources.GetObject("NB_DiametroInterior.TabIndex"), Integer)
        Me.NB_DiametroInterior.text = "1,00"
        Me.NB_DiametroInterior.text = resources.GetString("NB_DiametroInterior.Text")
        Me.NB_DiametroInterior.TextAlign = CType(resources.GetObject("NB_DiametroInterior.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.NB_DiametroInterior, resources.GetString("NB_DiametroInterior.ToolTip"))
        Me.NB_DiametroInterior.UpDownAlign = CType(resources.GetObject("NB_DiametroInterior.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_DiametroInterior.Value = New Decimal(New Integer() {100, 0, 0, 131072})
        Me.NB_DiametroInterior.Visible = CType(resources.GetObject("NB_DiametroInterior.Visible"), Boolean)
        '
        'NB_DiametroExterior
        '
        Me.NB_DiametroExterior.AccessibleDescription = resources.GetString("NB_DiametroExterior.AccessibleDescription")
        Me.NB_DiametroExterior.AccessibleName = resources.GetString("NB_DiametroExterior.AccessibleName")
        Me.NB_DiametroExterior.Anchor = CType(resources.GetObject("NB_DiametroExterior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_DiametroExterior.DecimalPlaces = 2
        Me.NB_DiametroExterior.Dock = CType(resources.GetObject("NB_DiametroExterior.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_DiametroExterior.Enabled = CType(resources.GetObject("NB_DiametroExterior.Enabled"), Boolean)
        Me.NB_DiametroExterior.Font = CType(resources.GetObject("NB_DiametroExterior.Font"), System.Drawing.Font)
        Me.NB_DiametroExterior.ImeMode = CType(resources.GetObject("NB_DiametroExterior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_DiametroExterior.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_DiametroExterior.Location = CType(resources.GetObject("NB_DiametroExterior.Location"), System.Drawing.Point)
        Me.NB_DiametroExterior.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_DiametroExterior.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NB_DiametroExterior.Name = "NB_DiametroExterior"
        Me.NB_DiametroExterior.NullText = ""
        Me.NB_DiametroExterior.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_DiametroExterior.RightToLeft = CType(resources.GetObject("NB_DiametroExterior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_DiametroExterior.Size = CType(resources.GetObject("NB_DiametroExterior.Size"), System.Drawing.Size)
        Me.NB_DiametroExterior.TabIndex = CType(resources.GetObject("NB_DiametroExterior.TabIndex"), Integer)
        Me.NB_DiametroExterior.text = "1,00"
        Me.NB_DiametroExterior.text = resources.GetString("NB_DiametroExterior.Text")
        Me.NB_DiametroExterior.TextAlign = CType(resources.GetObject("NB_DiametroExterior.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.NB_DiametroExterior, resources.GetString("NB_DiametroExterior.ToolTip"))
        Me.NB_DiametroExterior.UpDownAlign = CType(resources.GetObject("NB_DiametroExterior.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_DiametroExterior.Value = New Decimal(New Integer() {100, 0, 0, 131072})
        Me.NB_DiametroExterior.Visible = CType(resources.GetObject("NB_DiametroExterior.Visible"), Boolean)
        '
        'NB_AnguloContacto
        '
        Me.NB_AnguloContacto.AccessibleDescription = resources.GetString("NB_AnguloContacto.AccessibleDescription")
        Me.NB_AnguloContacto.AccessibleName = resources.GetString("NB_AnguloContacto.AccessibleName")
        Me.NB_AnguloContacto.Anchor = CType(resources.GetObject("NB_AnguloContacto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_AnguloContacto.DecimalPlaces = 2
        Me.NB_AnguloContacto.Dock = CType(resources.GetObject("NB_AnguloContacto.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_AnguloContacto.Enabled = CType(resources.GetObject("NB_AnguloContacto.Enabled"), Boolean)
        Me.NB_AnguloContacto.Font = CType(resources.GetObject("NB_AnguloContacto.Font"), System.Drawing.Font)
        Me.NB_AnguloContacto.ImeMode = CType(resources.GetObject("NB_AnguloContacto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_AnguloContacto.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_AnguloContacto.Location = CType(resources.GetObject("NB_AnguloContacto.Location"), System.Drawing.Point)
        Me.NB_AnguloContacto.Maximum = New Decimal(New Integer() {35959, 0, 0, 131072})
        Me.NB_AnguloContacto.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NB_AnguloContacto.Name = "NB_AnguloContacto"
        Me.NB_AnguloContacto.NullText = ""
        Me.NB_AnguloContacto.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_AnguloContacto.RightToLeft = CType(resources.GetObject("NB_AnguloContacto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_AnguloContacto.Size = CType(resources.GetObject("NB_AnguloContacto.Size"), System.Drawing.Size)
        Me.NB_AnguloContacto.TabIndex = CType(resources.GetObject("NB_AnguloContacto.TabIndex"), Integer)
        Me.NB_AnguloContacto.text = "1,00"
        Me.NB_AnguloContacto.text = resources.GetString("NB_AnguloContacto.Text")
        Me.NB_AnguloContacto.TextAlign = CType(resources.GetObject("NB_AnguloContacto.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.NB_AnguloContacto, resources.GetString("NB_AnguloContacto.ToolTip"))
        Me.NB_AnguloContacto.UpDownAlign = CType(resources.GetObject("NB_AnguloContacto.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_AnguloContacto.Value = New Decimal(New Integer() {100, 0, 0, 131072})
        Me.NB_AnguloContacto.Visible = CType(resources.GetObject("NB_AnguloContacto.Visible"), Boolean)
        '
        'L_TextoModelo
        '
        Me.L_TextoModelo.AccessibleDescription = resources.GetString("L_TextoModelo.AccessibleDescription")
        Me.L_TextoModelo.AccessibleName = resources.GetString("L_TextoModelo.AccessibleName")
        Me.L_TextoModelo.Anchor = CType(resources.GetObject("L_TextoModelo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoModelo.AutoSize = CType(resources.GetObject("L_TextoModelo.AutoSize"), Boolean)
        Me.L_TextoModelo.BackColor = System.Drawing.SystemColors.Control
        Me.L_TextoModelo.Dock = CType(resources.GetObject("L_TextoModelo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoModelo.Enabled = CType(resources.GetObject("L_TextoModelo.Enabled"), Boolean)
        Me.L_TextoModelo.Font = CType(resources.GetObject("L_TextoModelo.Font"), System.Drawing.Font)
        Me.L_TextoModelo.Image = CType(resources.GetObject("L_TextoModelo.Image"), System.Drawing.Image)
        Me.L_TextoModelo.ImageAlign = CType(resources.GetObject("L_TextoModelo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoModelo.ImageIndex = CType(resources.GetObject("L_TextoModelo.ImageIndex"), Integer)
        Me.L_TextoModelo.ImeMode = CType(resources.GetObject("L_TextoModelo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoModelo.Location = CType(resources.GetObject("L_TextoModelo.Location"), System.Drawing.Point)
        Me.L_TextoModelo.Name = "L_TextoModelo"
        Me.L_TextoModelo.RightToLeft = CType(resources.GetObject("L_TextoModelo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoModelo.Size = CType(resources.GetObject("L_TextoModelo.Size"), System.Drawing.Size)
        Me.L_TextoModelo.TabIndex = CType(resources.GetObject("L_TextoModelo.TabIndex"), Integer)
        Me.L_TextoModelo.Text = resources.GetString("L_TextoModelo.Text")
        Me.L_TextoModelo.TextAlign = CType(resources.GetObject("L_TextoModelo.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoModelo, resources.GetString("L_TextoModelo.ToolTip"))
        Me.L_TextoModelo.Visible = CType(resources.GetObject("L_TextoModelo.Visible"), Boolean)
        '
        'L_TextoFabricante
        '
        Me.L_TextoFabricante.AccessibleDescription = resources.GetString("L_TextoFabricante.AccessibleDescription")
        Me.L_TextoFabricante.AccessibleName = resources.GetString("L_TextoFabricante.AccessibleName")
        Me.L_TextoFabricante.Anchor = CType(resources.GetObject("L_TextoFabricante.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoFabricante.AutoSize = CType(resources.GetObject("L_TextoFabricante.AutoSize"), Boolean)
        Me.L_TextoFabricante.BackColor = System.Drawing.SystemColors.Control
        Me.L_TextoFabricante.Dock = CType(resources.GetObject("L_TextoFabricante.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoFabricante.Enabled = CType(resources.GetObject("L_TextoFabricante.Enabled"), Boolean)
        Me.L_TextoFabricante.Font = CType(resources.GetObject("L_TextoFabricante.Font"), System.Drawing.Font)
        Me.L_TextoFabricante.Image = CType(resources.GetObject("L_TextoFabricante.Image"), System.Drawing.Image)
        Me.L_TextoFabricante.ImageAlign = CType(resources.GetObject("L_TextoFabricante.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoFabricante.ImageIndex = CType(resources.GetObject("L_TextoFabricante.ImageIndex"), Integer)
        Me.L_TextoFabricante.ImeMode = CType(resources.GetObject("L_TextoFabricante.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoFabricante.Location = CType(resources.GetObject("L_TextoFabricante.Location"), System.Drawing.Point)
        Me.L_TextoFabricante.Name = "L_TextoFabricante"
        Me.L_TextoFabricante.RightToLeft = CType(resources.GetObject("L_TextoFabricante.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoFabricante.Size = CType(resources.GetObject("L_TextoFabricante.Size"), System.Drawing.Size)
        Me.L_TextoFabricante.TabIndex = CType(resources.GetObject("L_TextoFabricante.TabIndex"), Integer)
        Me.L_TextoFabricante.Text = resources.GetString("L_TextoFabricante.Text")
        Me.L_TextoFabricante.TextAlign = CType(resources.GetObject("L_TextoFabricante.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_TextoFabricante, resources.GetString("L_TextoFabricante.ToolTip"))
        Me.L_TextoFabricante.Visible = CType(resources.GetObject("L_TextoFabricante.Visible"), Boolean)
        '
        'ToolBar2
        '
        Me.ToolBar2.AccessibleDescription = resources.GetString("ToolBar2.AccessibleDescription")
        Me.ToolBar2.AccessibleName = resources.GetString("ToolBar2.AccessibleName")
        Me.ToolBar2.Anchor = CType(resources.GetObject("ToolBar2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar2.Appearance = CType(resources.GetObject("ToolBar2.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar2.AutoSize = CType(resources.GetObject("ToolBar2.AutoSize"), Boolean)
        Me.ToolBar2.BackgroundImage = CType(resources.GetObject("ToolBar2.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar2.ButtonSize = CType(resources.GetObject("ToolBar2.ButtonSize"), System.Drawing.Size)
        Me.ToolBar2.Dock = CType(resources.GetObject("ToolBar2.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar2.DropDownArrows = CType(resources.GetObject("ToolBar2.DropDownArrows"), Boolean)
        Me.ToolBar2.Enabled = CType(resources.GetObject("ToolBar2.Enabled"), Boolean)
        Me.ToolBar2.Font = CType(resources.GetObject("ToolBar2.Font"), System.Drawing.Font)
        Me.ToolBar2.ImeMode = CType(resources.GetObject("ToolBar2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar2.Location = CType(resources.GetObject("ToolBar2.Location"), System.Drawing.Point)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.RightToLeft = CType(resources.GetObject("ToolBar2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBar2.ShowToolTips = CType(resources.GetObject("ToolBar2.ShowToolTips"), Boolean)
        Me.ToolBar2.Size = CType(resources.GetObject("ToolBar2.Size"), System.Drawing.Size)
        Me.ToolBar2.TabIndex = CType(resources.GetObject("ToolBar2.TabIndex"), Integer)
        Me.ToolBar2.TextAlign = CType(resources.GetObject("ToolBar2.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolTip1.SetToolTip(Me.ToolBar2, resources.GetString("ToolBar2.ToolTip"))
        Me.ToolBar2.Visible = CType(resources.GetObject("ToolBar2.Visible"), Boolean)
        Me.ToolBar2.Wrappable = CType(resources.GetObject("ToolBar2.Wrappable"), Boolean)
        '
        'ToolBar1
        '
        Me.ToolBar1.AccessibleDescription = resources.GetString("ToolBar1.AccessibleDescription")
        Me.ToolBar1.AccessibleName = resources.GetString("ToolBar1.AccessibleName")
        Me.ToolBar1.Anchor = CType(resources.GetObject("ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar1.Appearance = CType(resources.GetObject("ToolBar1.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar1.AutoSize = CType(resources.GetObject("ToolBar1.AutoSize"), Boolean)
        Me.ToolBar1.BackgroundImage = CType(resources.GetObject("ToolBar1.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar1.ButtonSize = CType(resources.GetObject("ToolBar1.ButtonSize"), System.Drawing.Size)
        Me.ToolBar1.Dock = CType(resources.GetObject("ToolBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar1.DropDownArrows = CType(resources.GetObject("ToolBar1.DropDownArrows"), Boolean)
        Me.ToolBar1.Enabled = CType(resources.GetObject("ToolBar1.Enabled"), Boolean)
        Me.ToolBar1.Font = CType(resources.GetObject("ToolBar1.Font"), System.Drawing.Font)
        Me.ToolBar1.ImeMode = CType(resources.GetObject("ToolBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar1.Location = CType(resources.GetObject("ToolBar1.Location"), System.Drawing.Point)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.RightToLeft = CType(resources.GetObject("ToolBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBar1.ShowToolTips = CType(resources.GetObject("ToolBar1.ShowToolTips"), Boolean)
        Me.ToolBar1.Size = CType(resources.GetObject("ToolBar1.Size"), System.Drawing.Size)
        Me.ToolBar1.TabIndex = CType(resources.GetObject("ToolBar1.TabIndex"), Integer)
        Me.ToolBar1.TextAlign = CType(resources.GetObject("ToolBar1.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolTip1.SetToolTip(Me.ToolBar1, resources.GetString("ToolBar1.ToolTip"))
        Me.ToolBar1.Visible = CType(resources.GetObject("ToolBar1.Visible"), Boolean)
        Me.ToolBar1.Wrappable = CType(resources.GetObject("ToolBar1.Wrappable"), Boolean)
        '
        'L_Fabricante
        '
        Me.L_Fabricante.AccessibleDescription = resources.GetString("L_Fabricante.AccessibleDescription")
        Me.L_Fabricante.AccessibleName = resources.GetString("L_Fabricante.AccessibleName")
        Me.L_Fabricante.Anchor = CType(resources.GetObject("L_Fabricante.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fabricante.AutoSize = CType(resources.GetObject("L_Fabricante.AutoSize"), Boolean)
        Me.L_Fabricante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Fabricante.Dock = CType(resources.GetObject("L_Fabricante.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fabricante.Enabled = CType(resources.GetObject("L_Fabricante.Enabled"), Boolean)
        Me.L_Fabricante.Font = CType(resources.GetObject("L_Fabricante.Font"), System.Drawing.Font)
        Me.L_Fabricante.Image = CType(resources.GetObject("L_Fabricante.Image"), System.Drawing.Image)
        Me.L_Fabricante.ImageAlign = CType(resources.GetObject("L_Fabricante.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fabricante.ImageIndex = CType(resources.GetObject("L_Fabricante.ImageIndex"), Integer)
        Me.L_Fabricante.ImeMode = CType(resources.GetObject("L_Fabricante.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fabricante.Location = CType(resources.GetObject("L_Fabricante.Location"), System.Drawing.Point)
        Me.L_Fabricante.Name = "L_Fabricante"
        Me.L_Fabricante.RightToLeft = CType(resources.GetObject("L_Fabricante.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fabricante.Size = CType(resources.GetObject("L_Fabricante.Size"), System.Drawing.Size)
        Me.L_Fabricante.TabIndex = CType(resources.GetObject("L_Fabricante.TabIndex"), Integer)
        Me.L_Fabricante.Text = resources.GetString("L_Fabricante.Text")
        Me.L_Fabricante.TextAlign = CType(resources.GetObject("L_Fabricante.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_Fabricante, resources.GetString("L_Fabricante.ToolTip"))
        Me.L_Fabricante.Visible = CType(resources.GetObject("L_Fabricante.Visible"), Boolean)
        '
        'TB_Modelo
        '
        Me.TB_Modelo.AccessibleDescription = resources.GetString("TB_Modelo.AccessibleDescription")
        Me.TB_Modelo.AccessibleName = resources.GetString("TB_Modelo.AccessibleName")
        Me.TB_Modelo.Anchor = CType(resources.GetObject("TB_Modelo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Modelo.AutoSize = CType(resources.GetObject("TB_Modelo.AutoSize"), Boolean)
        Me.TB_Modelo.BackgroundImage = CType(resources.GetObject("TB_Modelo.BackgroundImage"), System.Drawing.Image)
        Me.TB_Modelo.Dock = CType(resources.GetObject("TB_Modelo.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Modelo.Enabled = CType(resources.GetObject("TB_Modelo.Enabled"), Boolean)
        Me.TB_Modelo.Font = CType(resources.GetObject("TB_Modelo.Font"), System.Drawing.Font)
        Me.TB_Modelo.ImeMode = CType(resources.GetObject("TB_Modelo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Modelo.Location = CType(resources.GetObject("TB_Modelo.Location"), System.Drawing.Point)
        Me.TB_Modelo.MaxLength = CType(resources.GetObject("TB_Modelo.MaxLength"), Integer)
        Me.TB_Modelo.Multiline = CType(resources.GetObject("TB_Modelo.Multiline"), Boolean)
        Me.TB_Modelo.Name = "TB_Modelo"
        Me.TB_Modelo.PasswordChar = CType(resources.GetObject("TB_Modelo.PasswordChar"), Char)
        Me.TB_Modelo.RightToLeft = CType(resources.GetObject("TB_Modelo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Modelo.ScrollBars = CType(resources.GetObject("TB_Modelo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Modelo.Size = CType(resources.GetObject("TB_Modelo.Size"), System.Drawing.Size)
        Me.TB_Modelo.TabIndex = CType(resources.GetObject("TB_Modelo.TabIndex"), Integer)
        Me.TB_Modelo.Text = resources.GetString("TB_Modelo.Text")
        Me.TB_Modelo.TextAlign = CType(resources.GetObject("TB_Modelo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.TB_Modelo, resources.GetString("TB_Modelo.ToolTip"))
        Me.TB_Modelo.Visible = CType(resources.GetObject("TB_Modelo.Visible"), Boolean)
        Me.TB_Modelo.WordWrap = CType(resources.GetObject("TB_Modelo.WordWrap"), Boolean)
        '
        'Panel
        '
        Me.Panel.AccessibleDescription = resources.GetString("Panel.AccessibleDescription")
        Me.Panel.AccessibleName = resources.GetString("Panel.AccessibleName")
        Me.Panel.Anchor = CType(resources.GetObject("Panel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel.AutoScroll = CType(resources.GetObject("Panel.AutoScroll"), Boolean)
        Me.Panel.AutoScrollMargin = CType(resources.GetObject("Panel.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel.AutoScrollMinSize = CType(resources.GetObject("Panel.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel.BackgroundImage = CType(resources.GetObject("Panel.BackgroundImage"), System.Drawing.Image)
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel.Controls.Add(Me.TC_Caracteristicas)
        Me.Panel.Dock = CType(resources.GetObject("Panel.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel.Enabled = CType(resources.GetObject("Panel.Enabled"), Boolean)
        Me.Panel.Font = CType(resources.GetObject("Panel.Font"), System.Drawing.Font)
        Me.Panel.ImeMode = CType(resources.GetObject("Panel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel.Location = CType(resources.GetObject("Panel.Location"), System.Drawing.Point)
        Me.Panel.Name = "Panel"
        Me.Panel.RightToLeft = CType(resources.GetObject("Panel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel.Size = CType(resources.GetObject("Panel.Size"), System.Drawing.Size)
        Me.Panel.TabIndex = CType(resources.GetObject("Panel.TabIndex"), Integer)
        Me.Panel.Text = resources.GetString("Panel.Text")
        Me.ToolTip1.SetToolTip(Me.Panel, resources.GetString("Panel.ToolTip"))
        Me.Panel.Visible = CType(resources.GetObject("Panel.Visible"), Boolean)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 2500
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'CB_Fabricantes
        '
        Me.CB_Fabricantes.AccessibleDescription = resources.GetString("CB_Fabricantes.AccessibleDescription")
        Me.CB_Fabricantes.AccessibleName = resources.GetString("CB_Fabricantes.AccessibleName")
        Me.CB_Fabricantes.Anchor = CType(resources.GetObject("CB_Fabricantes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fabricantes.BackgroundImage = CType(resources.GetObject("CB_Fabricantes.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fabricantes.DisplayMember = "Nombre"
        Me.CB_Fabricantes.Dock = CType(resources.GetObject("CB_Fabricantes.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fabricantes.Enabled = CType(resources.GetObject("CB_Fabricantes.Enabled"), Boolean)
        Me.CB_Fabricantes.Font = CType(resources.GetObject("CB_Fabricantes.Font"), System.Drawing.Font)
        Me.CB_Fabricantes.ImeMode = CType(resources.GetObject("CB_Fabricantes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fabricantes.IntegralHeight = CType(resources.GetObject("CB_Fabricantes.IntegralHeight"), Boolean)
        Me.CB_Fabricantes.ItemHeight = CType(resources.GetObject("CB_Fabricantes.ItemHeight"), Integer)
        Me.CB_Fabricantes.Location = CType(resources.GetObject("CB_Fabricantes.Location"), System.Drawing.Point)
        Me.CB_Fabricantes.MaxDropDownItems = CType(resources.GetObject("CB_Fabricantes.MaxDropDownItems"), Integer)
        Me.CB_Fabricantes.MaxLength = CType(resources.GetObject("CB_Fabricantes.MaxLength"), Integer)
        Me.CB_Fabricantes.Name = "CB_Fabricantes"
        Me.CB_Fabricantes.RightToLeft = CType(resources.GetObject("CB_Fabricantes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fabricantes.Size = CType(resources.GetObject("CB_Fabricantes.Size"), System.Drawing.Size)
        Me.CB_Fabricantes.TabIndex = CType(resources.GetObject("CB_Fabricantes.TabIndex"), Integer)
        Me.CB_Fabricantes.Text = resources.GetString("CB_Fabricantes.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Fabricantes, resources.GetString("CB_Fabricantes.ToolTip"))
        Me.CB_Fabricantes.Visible = CType(resources.GetObject("CB_Fabricantes.Visible"), Boolean)
        '
        'FormPropiedades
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
        Me.Controls.Add(Me.CB_Fabricantes)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.TB_Modelo)
        Me.Controls.Add(Me.L_Fabricante)
        Me.Controls.Add(Me.L_TextoModelo)
        Me.Controls.Add(Me.L_TextoFabricante)
        Me.Controls.Add(Me.ToolBar2)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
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
        Me.Name = "FormPropiedades"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TC_Caracteristicas.ResumeLayout(False)
        Me.TP_Frecuencias.ResumeLayout(False)
        Me.GB_Unidad.ResumeLayout(False)
        CType(Me.NB_RPM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Frecuencias.ResumeLayout(False)
        CType(Me.NB_FTF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_BSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_BPFI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_BPFO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_Mecanica.ResumeLayout(False)
        Me.GB_Label.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
