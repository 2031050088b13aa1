<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMaquinaPersonalizada
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GB_Fechas As System.Windows.Forms.GroupBox
    Friend WithEvents DTP_Hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents L_Hasta As System.Windows.Forms.Label
    Friend WithEvents L_Desde As System.Windows.Forms.Label
    Friend WithEvents DTP_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents CB_PorFecha As System.Windows.Forms.CheckBox
    Private WithEvents CB_Estado As System.Windows.Forms.CheckBox
    Private WithEvents GB_Diagnostico As System.Windows.Forms.GroupBox
    Private WithEvents ComboDiagnostico As System.Windows.Forms.ComboBox
    Private WithEvents L_Diagnostico As System.Windows.Forms.Label
    Private WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Private WithEvents L_Estado As System.Windows.Forms.Label
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents GB_Estado As System.Windows.Forms.GroupBox
    Private WithEvents CB_Diagnostico As System.Windows.Forms.CheckBox
    
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMaquinaPersonalizada))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GB_Estado = New System.Windows.Forms.GroupBox
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.L_Estado = New System.Windows.Forms.Label
        Me.GB_Diagnostico = New System.Windows.Forms.GroupBox
        Me.ComboDiagnostico = New System.Windows.Forms.ComboBox
        Me.L_Diagnostico = New System.Windows.Forms.Label
        Me.CB_Diagnostico = New System.Windows.Forms.CheckBox
        Me.CB_Estado = New System.Windows.Forms.CheckBox
        Me.CB_PorFecha = New System.Windows.Forms.CheckBox
        Me.GB_Fechas = New System.Windows.Forms.GroupBox
        Me.DTP_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_Hasta = New System.Windows.Forms.Label
        Me.L_Desde = New System.Windows.Forms.Label
        Me.DTP_Desde = New System.Windows.Forms.DateTimePicker
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GB_Estado.SuspendLayout()
        Me.GB_Diagnostico.SuspendLayout()
        Me.GB_Fechas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GB_Estado)
        Me.Panel1.Controls.Add(Me.GB_Diagnostico)
        Me.Panel1.Controls.Add(Me.CB_Diagnostico)
        Me.Panel1.Controls.Add(Me.CB_Estado)
        Me.Panel1.Controls.Add(Me.CB_PorFecha)
        Me.Panel1.Controls.Add(Me.GB_Fechas)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'GB_Estado
        '
        Me.GB_Estado.AccessibleDescription = resources.GetString("GB_Estado.AccessibleDescription")
        Me.GB_Estado.AccessibleName = resources.GetString("GB_Estado.AccessibleName")
        Me.GB_Estado.Anchor = CType(resources.GetObject("GB_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Estado.BackgroundImage = CType(resources.GetObject("GB_Estado.BackgroundImage"), System.Drawing.Image)
        Me.GB_Estado.Controls.Add(Me.ComboEstado)
        Me.GB_Estado.Controls.Add(Me.L_Estado)
        Me.GB_Estado.Dock = CType(resources.GetObject("GB_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Estado.Enabled = CType(resources.GetObject("GB_Estado.Enabled"), Boolean)
        Me.GB_Estado.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Estado.Font = CType(resources.GetObject("GB_Estado.Font"), System.Drawing.Font)
        Me.GB_Estado.ImeMode = CType(resources.GetObject("GB_Estado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Estado.Location = CType(resources.GetObject("GB_Estado.Location"), System.Drawing.Point)
        Me.GB_Estado.Name = "GB_Estado"
        Me.GB_Estado.RightToLeft = CType(resources.GetObject("GB_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Estado.Size = CType(resources.GetObject("GB_Estado.Size"), System.Drawing.Size)
        Me.GB_Estado.TabIndex = CType(resources.GetObject("GB_Estado.TabIndex"), Integer)
        Me.GB_Estado.TabStop = False
        Me.GB_Estado.Text = resources.GetString("GB_Estado.Text")
        Me.GB_Estado.Visible = CType(resources.GetObject("GB_Estado.Visible"), Boolean)
        '
        'ComboEstado
        '
        Me.ComboEstado.AccessibleDescription = resources.GetString("ComboEstado.AccessibleDescription")
        Me.ComboEstado.AccessibleName = resources.GetString("ComboEstado.AccessibleName")
        Me.ComboEstado.Anchor = CType(resources.GetObject("ComboEstado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ComboEstado.BackgroundImage = CType(resources.GetObject("ComboEstado.BackgroundImage"), System.Drawing.Image)
        Me.ComboEstado.Dock = CType(resources.GetObject("ComboEstado.Dock"), System.Windows.Forms.DockStyle)
        Me.ComboEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstado.Enabled = CType(resources.GetObject("ComboEstado.Enabled"), Boolean)
        Me.ComboEstado.Font = CType(resources.GetObject("ComboEstado.Font"), System.Drawing.Font)
        Me.ComboEstado.ImeMode = CType(resources.GetObject("ComboEstado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ComboEstado.IntegralHeight = CType(resources.GetObject("ComboEstado.IntegralHeight"), Boolean)
        Me.ComboEstado.ItemHeight = CType(resources.GetObject("ComboEstado.ItemHeight"), Integer)
        Me.ComboEstado.Items.AddRange(New Object() {resources.GetString("ComboEstado.Items"), resources.GetString("ComboEstado.Items1"), resources.GetString("ComboEstado.Items2")})
        Me.ComboEstado.Location = CType(resources.GetObject("ComboEstado.Location"), System.Drawing.Point)
        Me.ComboEstado.MaxDropDownItems = CType(resources.GetObject("ComboEstado.MaxDropDownItems"), Integer)
        Me.ComboEstado.MaxLength = CType(resources.GetObject("ComboEstado.MaxLength"), Integer)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.RightToLeft = CType(resources.GetObject("ComboEstado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ComboEstado.Size = CType(resources.GetObject("ComboEstado.Size"), System.Drawing.Size)
        Me.ComboEstado.TabIndex = CType(resources.GetObject("ComboEstado.TabIndex"), Integer)
        Me.ComboEstado.Text = resources.GetString("ComboEstado.Text")
        Me.ComboEstado.Visible = CType(resources.GetObject("ComboEstado.Visible"), Boolean)
        '
        'L_Estado
        '
        Me.L_Estado.AccessibleDescription = resources.GetString("L_Estado.AccessibleDescription")
        Me.L_Estado.AccessibleName = resources.GetString("L_Estado.AccessibleName")
        Me.L_Estado.Anchor = CType(resources.GetObject("L_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Estado.AutoSize = CType(resources.GetObject("L_Estado.AutoSize"), Boolean)
        Me.L_Estado.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_Estado.Dock = CType(resources.GetObject("L_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Estado.Enabled = CType(resources.GetObject("L_Estado.Enabled"), Boolean)
        Me.L_Estado.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Estado.Font = CType(resources.GetObject("L_Estado.Font"), System.Drawing.Font)
        Me.L_Estado.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Estado.Image = CType(resources.GetObject("L_Estado.Image"), System.Drawing.Image)
        Me.L_Estado.ImageAlign = CType(resources.GetObject("L_Estado.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Estado.ImageIndex = CType(resources.GetObject("L_Estado.ImageIndex"), Integer)
        Me.L_Estado.ImeMode = CType(resources.GetObject("L_Estado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Estado.Location = CType(resources.GetObject("L_Estado.Location"), System.Drawing.Point)
        Me.L_Estado.Name = "L_Estado"
        Me.L_Estado.RightToLeft = CType(resources.GetObject("L_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Estado.Size = CType(resources.GetObject("L_Estado.Size"), System.Drawing.Size)
        Me.L_Estado.TabIndex = CType(resources.GetObject("L_Estado.TabIndex"), Integer)
        Me.L_Estado.Text = resources.GetString("L_Estado.Text")
        Me.L_Estado.TextAlign = CType(resources.GetObject("L_Estado.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Estado.Visible = CType(resources.GetObject("L_Estado.Visible"), Boolean)
        '
        'GB_Diagnostico
        '
        Me.GB_Diagnostico.AccessibleDescription = resources.GetString("GB_Diagnostico.AccessibleDescription")
        Me.GB_Diagnostico.AccessibleName = resources.GetString("GB_Diagnostico.AccessibleName")
        Me.GB_Diagnostico.Anchor = CType(resources.GetObject("GB_Diagnostico.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Diagnostico.BackgroundImage = CType(resources.GetObject("GB_Diagnostico.BackgroundImage"), System.Drawing.Image)
        Me.GB_Diagnostico.Controls.Add(Me.ComboDiagnostico)
        Me.GB_Diagnostico.Controls.Add(Me.L_Diagnostico)
        Me.GB_Diagnostico.Dock = CType(resources.GetObject("GB_Diagnostico.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Diagnostico.Enabled = CType(resources.GetObject("GB_Diagnostico.Enabled"), Boolean)
        Me.GB_Diagnostico.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Diagnostico.Font = CType(resources.GetObject("GB_Diagnostico.Font"), System.Drawing.Font)
        Me.GB_Diagnostico.ImeMode = CType(resources.GetObject("GB_Diagnostico.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Diagnostico.Location = CType(resources.GetObject("GB_Diagnostico.Location"), System.Drawing.Point)
        Me.GB_Diagnostico.Name = "GB_Diagnostico"
        Me.GB_Diagnostico.RightToLeft = CType(resources.GetObject("GB_Diagnostico.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Diagnostico.Size = CType(resources.GetObject("GB_Diagnostico.Size"), System.Drawing.Size)
        Me.GB_Diagnostico.TabIndex = CType(resources.GetObject("GB_Diagnostico.TabIndex"), Integer)
        Me.GB_Diagnostico.TabStop = False
        Me.GB_Diagnostico.Text = resources.GetString("GB_Diagnostico.Text")
        Me.GB_Diagnostico.Visible = CType(resources.GetObject("GB_Diagnostico.Visible"), Boolean)
        '
        'ComboDiagnostico
        '
        Me.ComboDiagnostico.AccessibleDescription = resources.GetString("ComboDiagnostico.AccessibleDescription")
        Me.ComboDiagnostico.AccessibleName = resources.GetString("ComboDiagnostico.AccessibleName")
        Me.ComboDiagnostico.Anchor = CType(resources.GetObject("ComboDiagnostico.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ComboDiagnostico.BackgroundImage = CType(resources.GetObject("ComboDiagnostico.BackgroundImage"), System.Drawing.Image)
        Me.ComboDiagnostico.Dock = CType(resources.GetObject("ComboDiagnostico.Dock"), System.Windows.Forms.DockStyle)
        Me.ComboDiagnostico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDiagnostico.Enabled = CType(resources.GetObject("ComboDiagnostico.Enabled"), Boolean)
        Me.ComboDiagnostico.Font = CType(resources.GetObject("ComboDiagnostico.Font"), System.Drawing.Font)
        Me.ComboDiagnostico.ImeMode = CType(resources.GetObject("ComboDiagnostico.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ComboDiagnostico.IntegralHeight = CType(resources.GetObject("ComboDiagnostico.IntegralHeight"), Boolean)
        Me.ComboDiagnostico.ItemHeight = CType(resources.GetObject("ComboDiagnostico.ItemHeight"), Integer)
        Me.ComboDiagnostico.Items.AddRange(New Object() {resources.GetString("ComboDiagnostico.Items"), resources.GetString("ComboDiagnostico.Items1"), resources.GetString("ComboDiagnostico.Items2"), resources.GetString("ComboDiagnostico.Items3")})
        Me.ComboDiagnostico.Location = CType(resources.GetObject("ComboDiagnostico.Location"), System.Drawing.Point)
        Me.ComboDiagnostico.MaxDropDownItems = CType(resources.GetObject("ComboDiagnostico.MaxDropDownItems"), Integer)
        Me.ComboDiagnostico.MaxLength = CType(resources.GetObject("ComboDiagnostico.MaxLength"), Integer)
        Me.ComboDiagnostico.Name = "ComboDiagnostico"
        Me.ComboDiagnostico.RightToLeft = CType(resources.GetObject("ComboDiagnostico.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ComboDiagnostico.Size = CType(resources.GetObject("ComboDiagnostico.Size"), System.Drawing.Size)
        Me.ComboDiagnostico.TabIndex = CType(resources.GetObject("ComboDiagnostico.TabIndex"), Integer)
        Me.ComboDiagnostico.Text = resources.GetString("ComboDiagnostico.Text")
        Me.ComboDiagnostico.Visible = CType(resources.GetObject("ComboDiagnostico.Visible"), Boolean)
        '
        'L_Diagnostico
        '
        Me.L_Diagnostico.AccessibleDescription = resources.GetString("L_Diagnostico.AccessibleDescription")
        Me.L_Diagnostico.AccessibleName = resources.GetString("L_Diagnostico.AccessibleName")
        Me.L_Diagnostico.Anchor = CType(resources.GetObject("L_Diagnostico.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Diagnostico.AutoSize = CType(resources.GetObject("L_Diagnostico.AutoSize"), Boolean)
        Me.L_Diagnostico.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_Diagnostico.Dock = CType(resources.GetObject("L_Diagnostico.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Diagnostico.Enabled = CType(resources.GetObject("L_Diagnostico.Enabled"), Boolean)
        Me.L_Diagnostico.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Diagnostico.Font = CType(resources.GetObject("L_Diagnostico.Font"), System.Drawing.Font)
        Me.L_Diagnostico.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Diagnostico.Image = CType(resources.GetObject("L_Diagnostico.Image"), System.Drawing.Image)
        Me.L_Diagnostico.ImageAlign = CType(resources.GetObject("L_Diagnostico.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Diagnostico.ImageIndex = CType(resources.GetObject("L_Diagnostico.ImageIndex"), Integer)
        Me.L_Diagnostico.ImeMode = CType(resources.GetObject("L_Diagnostico.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Diagnostico.Location = CType(resources.GetObject("L_Diagnostico.Location"), System.Drawing.Point)
        Me.L_Diagnostico.Name = "L_Diagnostico"
        Me.L_Diagnostico.RightToLeft = CType(resources.GetObject("L_Diagnostico.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Diagnostico.Size = CType(resources.GetObject("L_Diagnostico.Size"), System.Drawing.Size)
        Me.L_Diagnostico.TabIndex = CType(resources.GetObject("L_Diagnostico.TabIndex"), Integer)
        Me.L_Diagnostico.Text = resources.GetString("L_Diagnostico.Text")
        Me.L_Diagnostico.TextAlign = CType(resources.GetObject("L_Diagnostico.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Diagnostico.Visible = CType(resources.GetObject("L_Diagnostico.Visible"), Boolean)
        '
        'CB_Diagnostico
        '
        Me.CB_Diagnostico.AccessibleDescription = resources.GetString("CB_Diagnostico.AccessibleDescription")
        Me.CB_Diagnostico.AccessibleName = resources.GetString("CB_Diagnostico.AccessibleName")
        Me.CB_Diagnostico.Anchor = CType(resources.GetObject("CB_Diagnostico.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Diagnostico.Appearance = CType(resources.GetObject("CB_Diagnostico.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Diagnostico.BackgroundImage = CType(resources.GetObject("CB_Diagnostico.BackgroundImage"), System.Drawing.Image)
        Me.CB_Diagnostico.CheckAlign = CType(resources.GetObject("CB_Diagnostico.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Diagnostico.Dock = CType(resources.GetObject("CB_Diagnostico.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Diagnostico.Enabled = CType(resources.GetObject("CB_Diagnostico.Enabled"), Boolean)
        Me.CB_Diagnostico.FlatStyle = CType(resources.GetObject("CB_Diagnostico.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Diagnostico.Font = CType(resources.GetObject("CB_Diagnostico.Font"), System.Drawing.Font)
        Me.CB_Diagnostico.Image = CType(resources.GetObject("CB_Diagnostico.Image"), System.Drawing.Image)
        Me.CB_Diagnostico.ImageAlign = CType(resources.GetObject("CB_Diagnostico.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Diagnostico.ImageIndex = CType(resources.GetObject("CB_Diagnostico.ImageIndex"), Integer)
        Me.CB_Diagnostico.ImeMode = CType(resources.GetObject("CB_Diagnostico.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Diagnostico.Location = CType(resources.GetObject("CB_Diagnostico.Location"), System.Drawing.Point)
        Me.CB_Diagnostico.Name = "CB_Diagnostico"
        Me.CB_Diagnostico.RightToLeft = CType(resources.GetObject("CB_Diagnostico.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Diagnostico.Size = CType(resources.GetObject("CB_Diagnostico.Size"), System.Drawing.Size)
        Me.CB_Diagnostico.TabIndex = CType(resources.GetObject("CB_Diagnostico.TabIndex"), Integer)
        Me.CB_Diagnostico.Text = resources.GetString("CB_Diagnostico.Text")
        Me.CB_Diagnostico.TextAlign = CType(resources.GetObject("CB_Diagnostico.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Diagnostico.Visible = CType(resources.GetObject("CB_Diagnostico.Visible"), Boolean)
        '
        'CB_Estado
        '
        Me.CB_Estado.AccessibleDescription = resources.GetString("CB_Estado.AccessibleDescription")
        Me.CB_Estado.AccessibleName = resources.GetString("CB_Estado.AccessibleName")
        Me.CB_Estado.Anchor = CType(resources.GetObject("CB_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Estado.Appearance = CType(resources.GetObject("CB_Estado.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Estado.BackgroundImage = CType(resources.GetObject("CB_Estado.BackgroundImage"), System.Drawing.Image)
        Me.CB_Estado.CheckAlign = CType(resources.GetObject("CB_Estado.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Estado.Dock = CType(resources.GetObject("CB_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Estado.Enabled = CType(resources.GetObject("CB_Estado.Enabled"), Boolean)
        Me.CB_Estado.FlatStyle = CType(resources.GetObject("CB_Estado.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Estado.Font = CType(resources.GetObject("CB_Estado.Font"), System.Drawing.Font)
        Me.CB_Estado.Image = CType(resources.GetObject("CB_Estado.Image"), System.Drawing.Image)
        Me.CB_Estado.ImageAlign = CType(resources.GetObject("CB_Estado.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Estado.ImageIndex = CType(resources.GetObject("CB_Estado.ImageIndex"), Integer)
        Me.CB_Estado.ImeMode = CType(resources.GetObject("CB_Estado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Estado.Location = CType(resources.GetObject("CB_Estado.Location"), System.Drawing.Point)
        Me.CB_Estado.Name = "CB_Estado"
        Me.CB_Estado.RightToLeft = CType(resources.GetObject("CB_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Estado.Size = CType(resources.GetObject("CB_Estado.Size"), System.Drawing.Size)
        Me.CB_Estado.TabIndex = CType(resources.GetObject("CB_Estado.TabIndex"), Integer)
        Me.CB_Estado.Text = resources.GetString("CB_Estado.Text")
        Me.CB_Estado.TextAlign = CType(resources.GetObject("CB_Estado.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Estado.Visible = CType(resources.GetObject("CB_Estado.Visible"), Boolean)
        '
        'CB_PorFecha
        '
        Me.CB_PorFecha.AccessibleDescription = resources.GetString("CB_PorFecha.AccessibleDescription")
        Me.CB_PorFecha.AccessibleName = resources.GetString("CB_PorFecha.AccessibleName")
        Me.CB_PorFecha.Anchor = CType(resources.GetObject("CB_PorFecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_PorFecha.Appearance = CType(resources.GetObject("CB_PorFecha.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_PorFecha.BackgroundImage = CType(resources.GetObject("CB_PorFecha.BackgroundImage"), System.Drawing.Image)
        Me.CB_PorFecha.CheckAlign = CType(resources.GetObject("CB_PorFecha.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_PorFecha.Checked = True
        Me.CB_PorFecha.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_PorFecha.Dock = CType(resources.GetObject("CB_PorFecha.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_PorFecha.Enabled = CType(resources.GetObject("CB_PorFecha.Enabled"), Boolean)
        Me.CB_PorFecha.FlatStyle = CType(resources.GetObject("CB_PorFecha.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_PorFecha.Font = CType(resources.GetObject("CB_PorFecha.Font"), System.Drawing.Font)
        Me.CB_PorFecha.Image = CType(resources.GetObject("CB_PorFecha.Image"), System.Drawing.Image)
        Me.CB_PorFecha.ImageAlign = CType(resources.GetObject("CB_PorFecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_PorFecha.ImageIndex = CType(resources.GetObject("CB_PorFecha.ImageIndex"), Integer)
        Me.CB_PorFecha.ImeMode = CType(resources.GetObject("CB_PorFecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_PorFecha.Location = CType(resources.GetObject("CB_PorFecha.Location"), System.Drawing.Point)
        Me.CB_PorFecha.Name = "CB_PorFecha"
        Me.CB_PorFecha.RightToLeft = CType(resources.GetObject("CB_PorFecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_PorFecha.Size = CType(resources.GetObject("CB_PorFecha.Size"), System.Drawing.Size)
        Me.CB_PorFecha.TabIndex = CType(resources.GetObject("CB_PorFecha.TabIndex"), Integer)
        Me.CB_PorFecha.Text = resources.GetString("CB_PorFecha.Text")
        Me.CB_PorFecha.TextAlign = CType(resources.GetObject("CB_PorFecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_PorFecha.Visible = CType(resources.GetObject("CB_PorFecha.Visible"), Boolean)
        '
        'GB_Fechas
        '
        Me.GB_Fechas.AccessibleDescription = resources.GetString("GB_Fechas.AccessibleDescription")
        Me.GB_Fechas.AccessibleName = resources.GetString("GB_Fechas.AccessibleName")
        Me.GB_Fechas.Anchor = CType(resources.GetObject("GB_Fechas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Fechas.BackgroundImage = CType(resources.GetObject("GB_Fechas.BackgroundImage"), System.Drawing.Image)
        Me.GB_Fechas.Controls.Add(Me.DTP_Hasta)
        Me.GB_Fechas.Controls.Add(Me.L_Hasta)
        Me.GB_Fechas.Controls.Add(Me.L_Desde)
        Me.GB_Fechas.Controls.Add(Me.DTP_Desde)
        Me.GB_Fechas.Dock = CType(resources.GetObject("GB_Fechas.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Fechas.Enabled = CType(resources.GetObject("GB_Fechas.Enabled"), Boolean)
        Me.GB_Fechas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Fechas.Font = CType(resources.GetObject("GB_Fechas.Font"), System.Drawing.Font)
        Me.GB_Fechas.ImeMode = CType(resources.GetObject("GB_Fechas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Fechas.Location = CType(resources.GetObject("GB_Fechas.Location"), System.Drawing.Point)
        Me.GB_Fechas.Name = "GB_Fechas"
        Me.GB_Fechas.RightToLeft = CType(resources.GetObject("GB_Fechas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Fechas.Size = CType(resources.GetObject("GB_Fechas.Size"), System.Drawing.Size)
        Me.GB_Fechas.TabIndex = CType(resources.GetObject("GB_Fechas.TabIndex"), Integer)
        Me.GB_Fechas.TabStop = False
        Me.GB_Fechas.Text = resources.GetString("GB_Fechas.Text")
        Me.GB_Fechas.Visible = CType(resources.GetObject("GB_Fechas.Visible"), Boolean)
        '
        'DTP_Hasta
        '
        Me.DTP_Hasta.AccessibleDescription = resources.GetString("DTP_Hasta.AccessibleDescription")
        Me.DTP_Hasta.AccessibleName = resources.GetString("DTP_Hasta.AccessibleName")
        Me.DTP_Hasta.Anchor = CType(resources.GetObject("DTP_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Hasta.BackgroundImage = CType(resources.GetObject("DTP_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Hasta.CalendarFont = CType(resources.GetObject("DTP_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_Hasta.CalendarTitleBackColor = System.Drawing.Color.LightSteelBlue
        Me.DTP_Hasta.Dock = CType(resources.GetObject("DTP_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Hasta.DropDownAlign = CType(resources.GetObject("DTP_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Hasta.Enabled = CType(resources.GetObject("DTP_Hasta.Enabled"), Boolean)
        Me.DTP_Hasta.Font = CType(resources.GetObject("DTP_Hasta.Font"), System.Drawing.Font)
        Me.DTP_Hasta.ImeMode = CType(resources.GetObject("DTP_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Hasta.Location = CType(resources.GetObject("DTP_Hasta.Location"), System.Drawing.Point)
        Me.DTP_Hasta.Name = "DTP_Hasta"
        Me.DTP_Hasta.RightToLeft = CType(resources.GetObject("DTP_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Hasta.Size = CType(resources.GetObject("DTP_Hasta.Size"), System.Drawing.Size)
        Me.DTP_Hasta.TabIndex = CType(resources.GetObject("DTP_Hasta.TabIndex"), Integer)
        Me.DTP_Hasta.Visible = CType(resources.GetObject("DTP_Hasta.Visible"), Boolean)
        '
        'L_Hasta
        '
        Me.L_Hasta.AccessibleDescription = resources.GetString("L_Hasta.AccessibleDescription")
        Me.L_Hasta.AccessibleName = resources.GetString("L_Hasta.AccessibleName")
        Me.L_Hasta.Anchor = CType(resources.GetObject("L_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Hasta.AutoSize = CType(resources.GetObject("L_Hasta.AutoSize"), Boolean)
        Me.L_Hasta.Dock = CType(resources.GetObject("L_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Hasta.Enabled = CType(resources.GetObject("L_Hasta.Enabled"), Boolean)
        Me.L_Hasta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Hasta.Font = CType(resources.GetObject("L_Hasta.Font"), System.Drawing.Font)
        Me.L_Hasta.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Hasta.Image = CType(resources.GetObject("L_Hasta.Image"), System.Drawing.Image)
        Me.L_Hasta.ImageAlign = CType(resources.GetObject("L_Hasta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Hasta.ImageIndex = CType(resources.GetObject("L_Hasta.ImageIndex"), Integer)
        Me.L_Hasta.ImeMode = CType(resources.GetObject("L_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Hasta.Location = CType(resources.GetObject("L_Hasta.Location"), System.Drawing.Point)
        Me.L_Hasta.Name = "L_Hasta"
        Me.L_Hasta.RightToLeft = CType(resources.GetObject("L_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Hasta.Size = CType(resources.GetObject("L_Hasta.Size"), System.Drawing.Size)
        Me.L_Hasta.TabIndex = CType(resources.GetObject("L_Hasta.TabIndex"), Integer)
        Me.L_Hasta.Text = resources.GetString("L_Hasta.Text")
        Me.L_Hasta.TextAlign = CType(resources.GetObject("L_Hasta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Hasta.Visible = CType(resources.GetObject("L_Hasta.Visible"), Boolean)
        '
        'L_Desde
        '
        Me.L_Desde.AccessibleDescription = resources.GetString("L_Desde.AccessibleDescription")
        Me.L_Desde.AccessibleName = resources.GetString("L_Desde.AccessibleName")
        Me.L_Desde.Anchor = CType(resources.GetObject("L_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Desde.AutoSize = CType(resources.GetObject("L_Desde.AutoSize"), Boolean)
        Me.L_Desde.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_Desde.Dock = CType(resources.GetObject("L_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Desde.Enabled = CType(resources.GetObject("L_Desde.Enabled"), Boolean)
        Me.L_Desde.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Desde.Font = CType(resources.GetObject("L_Desde.Font"), System.Drawing.Font)
        Me.L_Desde.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Desde.Image = CType(resources.GetObject("L_Desde.Image"), System.Drawing.Image)
        Me.L_Desde.ImageAlign = CType(resources.GetObject("L_Desde.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Desde.ImageIndex = CType(resources.GetObject("L_Desde.ImageIndex"), Integer)
        Me.L_Desde.ImeMode = CType(resources.GetObject("L_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Desde.Location = CType(resources.GetObject("L_Desde.Location"), System.Drawing.Point)
        Me.L_Desde.Name = "L_Desde"
        Me.L_Desde.RightToLeft = CType(resources.GetObject("L_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Desde.Size = CType(resources.GetObject("L_Desde.Size"), System.Drawing.Size)
        Me.L_Desde.TabIndex = CType(resources.GetObject("L_Desde.TabIndex"), Integer)
        Me.L_Desde.Text = resources.GetString("L_Desde.Text")
        Me.L_Desde.TextAlign = CType(resources.GetObject("L_Desde.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Desde.Visible = CType(resources.GetObject("L_Desde.Visible"), Boolean)
        '
        'DTP_Desde
        '
        Me.DTP_Desde.AccessibleDescription = resources.GetString("DTP_Desde.AccessibleDescription")
        Me.DTP_Desde.AccessibleName = resources.GetString("DTP_Desde.AccessibleName")
        Me.DTP_Desde.Anchor = CType(resources.GetObject("DTP_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Desde.BackgroundImage = CType(resources.GetObject("DTP_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Desde.CalendarFont = CType(resources.GetObject("DTP_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_Desde.CalendarTitleBackColor = System.Drawing.Color.LightSteelBlue
        Me.DTP_Desde.Dock = CType(resources.GetObject("DTP_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Desde.DropDownAlign = CType(resources.GetObject("DTP_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Desde.Enabled = CType(resources.GetObject("DTP_Desde.Enabled"), Boolean)
        Me.DTP_Desde.Font = CType(resources.GetObject("DTP_Desde.Font"), System.Drawing.Font)
        Me.DTP_Desde.ImeMode = CType(resources.GetObject("DTP_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Desde.Location = CType(resources.GetObject("DTP_Desde.Location"), System.Drawing.Point)
        Me.DTP_Desde.Name = "DTP_Desde"
        Me.DTP_Desde.RightToLeft = CType(resources.GetObject("DTP_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Desde.Size = CType(resources.GetObject("DTP_Desde.Size"), System.Drawing.Size)
        Me.DTP_Desde.TabIndex = CType(resources.GetObject("DTP_Desde.TabIndex"), Integer)
        Me.DTP_Desde.Value = New Date(2009, 9, 16, 10, 39, 0, 0)
        Me.DTP_Desde.Visible = CType(resources.GetObject("DTP_Desde.Visible"), Boolean)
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
        'FormMaquinaPersonalizada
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
        Me.ControlBox = False
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.Panel1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormMaquinaPersonalizada"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.GB_Estado.ResumeLayout(False)
        Me.GB_Diagnostico.ResumeLayout(False)
        Me.GB_Fechas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
