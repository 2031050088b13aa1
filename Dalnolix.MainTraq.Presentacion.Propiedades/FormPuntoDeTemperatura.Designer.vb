Partial Class FormPuntoDeTemperatura
    Inherits System.Windows.Forms.Form

#Region "Components"

    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "Windows Form Designer generated code"

    Private WithEvents CB_Ubicacion As System.Windows.Forms.ComboBox
    Private WithEvents NB_Numero As System.Windows.Forms.NumericUpDown
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents L_Ubicacion As System.Windows.Forms.Label
    Private WithEvents GB_Medicion As System.Windows.Forms.GroupBox
    Private WithEvents L_UnidadHH As System.Windows.Forms.Label
    Private WithEvents L_UnidadH As System.Windows.Forms.Label
    Private WithEvents L_Peligro As System.Windows.Forms.Label
    Private WithEvents L_Alarma As System.Windows.Forms.Label
    Private WithEvents P_Temperatura As System.Windows.Forms.Panel
    Private WithEvents L_Numero As System.Windows.Forms.Label
    Private WithEvents NB_TemperaturaH As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_TemperaturaHH As System.Windows.Forms.NumericUpDown
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPuntoDeTemperatura))
        Me.NB_Numero = New System.Windows.Forms.NumericUpDown
        Me.CB_Ubicacion = New System.Windows.Forms.ComboBox
        Me.L_Numero = New System.Windows.Forms.Label
        Me.GB_Medicion = New System.Windows.Forms.GroupBox
        Me.NB_TemperaturaHH = New System.Windows.Forms.NumericUpDown
        Me.NB_TemperaturaH = New System.Windows.Forms.NumericUpDown
        Me.L_UnidadHH = New System.Windows.Forms.Label
        Me.L_UnidadH = New System.Windows.Forms.Label
        Me.L_Peligro = New System.Windows.Forms.Label
        Me.L_Alarma = New System.Windows.Forms.Label
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Temperatura = New System.Windows.Forms.Panel
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.L_Ubicacion = New System.Windows.Forms.Label
        CType(Me.NB_Numero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Medicion.SuspendLayout()
        CType(Me.NB_TemperaturaHH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_TemperaturaH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_Temperatura.SuspendLayout()
        Me.SuspendLayout()
        '
        'NB_Numero
        '
        Me.NB_Numero.AccessibleDescription = resources.GetString("NB_Numero.AccessibleDescription")
        Me.NB_Numero.AccessibleName = resources.GetString("NB_Numero.AccessibleName")
        Me.NB_Numero.Anchor = CType(resources.GetObject("NB_Numero.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Numero.Dock = CType(resources.GetObject("NB_Numero.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Numero.Enabled = CType(resources.GetObject("NB_Numero.Enabled"), Boolean)
        Me.NB_Numero.Font = CType(resources.GetObject("NB_Numero.Font"), System.Drawing.Font)
        Me.NB_Numero.ImeMode = CType(resources.GetObject("NB_Numero.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Numero.Location = CType(resources.GetObject("NB_Numero.Location"), System.Drawing.Point)
        Me.NB_Numero.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Numero.Name = "NB_Numero"
        Me.NB_Numero.RightToLeft = CType(resources.GetObject("NB_Numero.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Numero.Size = CType(resources.GetObject("NB_Numero.Size"), System.Drawing.Size)
        Me.NB_Numero.TabIndex = CType(resources.GetObject("NB_Numero.TabIndex"), Integer)
        Me.NB_Numero.TextAlign = CType(resources.GetObject("NB_Numero.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Numero.ThousandsSeparator = CType(resources.GetObject("NB_Numero.ThousandsSeparator"), Boolean)
        Me.NB_Numero.UpDownAlign = CType(resources.GetObject("NB_Numero.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Numero.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Numero.Visible = CType(resources.GetObject("NB_Numero.Visible"), Boolean)
        '
        'CB_Ubicacion
        '
        Me.CB_Ubicacion.AccessibleDescription = resources.GetString("CB_Ubicacion.AccessibleDescription")
        Me.CB_Ubicacion.AccessibleName = resources.GetString("CB_Ubicacion.AccessibleName")
        Me.CB_Ubicacion.Anchor = CType(resources.GetObject("CB_Ubicacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Ubicacion.BackgroundImage = CType(resources.GetObject("CB_Ubicacion.BackgroundImage"), System.Drawing.Image)
        Me.CB_Ubicacion.Dock = CType(resources.GetObject("CB_Ubicacion.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Ubicacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Ubicacion.Enabled = CType(resources.GetObject("CB_Ubicacion.Enabled"), Boolean)
        Me.CB_Ubicacion.Font = CType(resources.GetObject("CB_Ubicacion.Font"), System.Drawing.Font)
        Me.CB_Ubicacion.ImeMode = CType(resources.GetObject("CB_Ubicacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Ubicacion.IntegralHeight = CType(resources.GetObject("CB_Ubicacion.IntegralHeight"), Boolean)
        Me.CB_Ubicacion.ItemHeight = CType(resources.GetObject("CB_Ubicacion.ItemHeight"), Integer)
        Me.CB_Ubicacion.Items.AddRange(New Object() {resources.GetString("CB_Ubicacion.Items"), resources.GetString("CB_Ubicacion.Items1"), resources.GetString("CB_Ubicacion.Items2")})
        Me.CB_Ubicacion.Location = CType(resources.GetObject("CB_Ubicacion.Location"), System.Drawing.Point)
        Me.CB_Ubicacion.MaxDropDownItems = CType(resources.GetObject("CB_Ubicacion.MaxDropDownItems"), Integer)
        Me.CB_Ubicacion.MaxLength = CType(resources.GetObject("CB_Ubicacion.MaxLength"), Integer)
        Me.CB_Ubicacion.Name = "CB_Ubicacion"
        Me.CB_Ubicacion.RightToLeft = CType(resources.GetObject("CB_Ubicacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Ubicacion.Size = CType(resources.GetObject("CB_Ubicacion.Size"), System.Drawing.Size)
        Me.CB_Ubicacion.TabIndex = CType(resources.GetObject("CB_Ubicacion.TabIndex"), Integer)
        Me.CB_Ubicacion.Text = resources.GetString("CB_Ubicacion.Text")
        Me.CB_Ubicacion.Visible = CType(resources.GetObject("CB_Ubicacion.Visible"), Boolean)
        '
        'L_Numero
        '
        Me.L_Numero.AccessibleDescription = resources.GetString("L_Numero.AccessibleDescription")
        Me.L_Numero.AccessibleName = resources.GetString("L_Numero.AccessibleName")
        Me.L_Numero.Anchor = CType(resources.GetObject("L_Numero.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Numero.AutoSize = CType(resources.GetObject("L_Numero.AutoSize"), Boolean)
        Me.L_Numero.Dock = CType(resources.GetObject("L_Numero.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Numero.Enabled = CType(resources.GetObject("L_Numero.Enabled"), Boolean)
        Me.L_Numero.Font = CType(resources.GetObject("L_Numero.Font"), System.Drawing.Font)
        Me.L_Numero.Image = CType(resources.GetObject("L_Numero.Image"), System.Drawing.Image)
        Me.L_Numero.ImageAlign = CType(resources.GetObject("L_Numero.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Numero.ImageIndex = CType(resources.GetObject("L_Numero.ImageIndex"), Integer)
        Me.L_Numero.ImeMode = CType(resources.GetObject("L_Numero.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Numero.Location = CType(resources.GetObject("L_Numero.Location"), System.Drawing.Point)
        Me.L_Numero.Name = "L_Numero"
        Me.L_Numero.RightToLeft = CType(resources.GetObject("L_Numero.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Numero.Size = CType(resources.GetObject("L_Numero.Size"), System.Drawing.Size)
        Me.L_Numero.TabIndex = CType(resources.GetObject("L_Numero.TabIndex"), Integer)
        Me.L_Numero.Text = resources.GetString("L_Numero.Text")
        Me.L_Numero.TextAlign = CType(resources.GetObject("L_Numero.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Numero.Visible = CType(resources.GetObject("L_Numero.Visible"), Boolean)
        '
        'GB_Medicion
        '
        Me.GB_Medicion.AccessibleDescription = resources.GetString("GB_Medicion.AccessibleDescription")
        Me.GB_Medicion.AccessibleName = resources.GetString("GB_Medicion.AccessibleName")
        Me.GB_Medicion.Anchor = CType(resources.GetObject("GB_Medicion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Medicion.BackgroundImage = CType(resources.GetObject("GB_Medicion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Medicion.Controls.Add(Me.NB_TemperaturaHH)
        Me.GB_Medicion.Controls.Add(Me.NB_TemperaturaH)
        Me.GB_Medicion.Controls.Add(Me.L_UnidadHH)
        Me.GB_Medicion.Controls.Add(Me.L_UnidadH)
        Me.GB_Medicion.Controls.Add(Me.L_Peligro)
        Me.GB_Medicion.Controls.Add(Me.L_Alarma)
        Me.GB_Medicion.Dock = CType(resources.GetObject("GB_Medicion.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Medicion.Enabled = CType(resources.GetObject("GB_Medicion.Enabled"), Boolean)
        Me.GB_Medicion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Medicion.Font = CType(resources.GetObject("GB_Medicion.Font"), System.Drawing.Font)
        Me.GB_Medicion.ImeMode = CType(resources.GetObject("GB_Medicion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Medicion.Location = CType(resources.GetObject("GB_Medicion.Location"), System.Drawing.Point)
        Me.GB_Medicion.Name = "GB_Medicion"
        Me.GB_Medicion.RightToLeft = CType(resources.GetObject("GB_Medicion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Medicion.Size = CType(resources.GetObject("GB_Medicion.Size"), System.Drawing.Size)
        Me.GB_Medicion.TabIndex = CType(resources.GetObject("GB_Medicion.TabIndex"), Integer)
        Me.GB_Medicion.TabStop = False
        Me.GB_Medicion.Text = resources.GetString("GB_Medicion.Text")
        Me.GB_Medicion.Visible = CType(resources.GetObject("GB_Medicion.Visible"), Boolean)
        '
        'NB_TemperaturaHH
        '
        Me.NB_TemperaturaHH.AccessibleDescription = resources.GetString("NB_TemperaturaHH.AccessibleDescription")
        Me.NB_TemperaturaHH.AccessibleName = resources.GetString("NB_TemperaturaHH.AccessibleName")
        Me.NB_TemperaturaHH.Anchor = CType(resources.GetObject("NB_TemperaturaHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_TemperaturaHH.DecimalPlaces = 1
        Me.NB_TemperaturaHH.Dock = CType(resources.GetObject("NB_TemperaturaHH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_TemperaturaHH.Enabled = CType(resources.GetObject("NB_TemperaturaHH.Enabled"), Boolean)
        Me.NB_TemperaturaHH.Font = CType(resources.GetObject("NB_TemperaturaHH.Font"), System.Drawing.Font)
        Me.NB_TemperaturaHH.ImeMode = CType(resources.GetObject("NB_TemperaturaHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_TemperaturaHH.Location = CType(resources.GetObject("NB_TemperaturaHH.Location"), System.Drawing.Point)
        Me.NB_TemperaturaHH.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_TemperaturaHH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_TemperaturaHH.Name = "NB_TemperaturaHH"
        Me.NB_TemperaturaHH.RightToLeft = CType(resources.GetObject("NB_TemperaturaHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_TemperaturaHH.Size = CType(resources.GetObject("NB_TemperaturaHH.Size"), System.Drawing.Size)
        Me.NB_TemperaturaHH.TabIndex = CType(resources.GetObject("NB_TemperaturaHH.TabIndex"), Integer)
        Me.NB_TemperaturaHH.TextAlign = CType(resources.GetObject("NB_TemperaturaHH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_TemperaturaHH.ThousandsSeparator = CType(resources.GetObject("NB_TemperaturaHH.ThousandsSeparator"), Boolean)
        Me.NB_TemperaturaHH.UpDownAlign = CType(resources.GetObject("NB_TemperaturaHH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_TemperaturaHH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_TemperaturaHH.Visible = CType(resources.GetObject("NB_TemperaturaHH.Visible"), Boolean)
        '
        'NB_TemperaturaH
        '
        Me.NB_TemperaturaH.AccessibleDescription = resources.GetString("NB_TemperaturaH.AccessibleDescription")
        Me.NB_TemperaturaH.AccessibleName = resources.GetString("NB_TemperaturaH.AccessibleName")
        Me.NB_TemperaturaH.Anchor = CType(resources.GetObject("NB_TemperaturaH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_TemperaturaH.DecimalPlaces = 1
        Me.NB_TemperaturaH.Dock = CType(resources.GetObject("NB_TemperaturaH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_TemperaturaH.Enabled = CType(resources.GetObject("NB_TemperaturaH.Enabled"), Boolean)
        Me.NB_TemperaturaH.Font = CType(resources.GetObject("NB_TemperaturaH.Font"), System.Drawing.Font)
        Me.NB_TemperaturaH.ImeMode = CType(resources.GetObject("NB_TemperaturaH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_TemperaturaH.Location = CType(resources.GetObject("NB_TemperaturaH.Location"), System.Drawing.Point)
        Me.NB_TemperaturaH.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_TemperaturaH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_TemperaturaH.Name = "NB_TemperaturaH"
        Me.NB_TemperaturaH.RightToLeft = CType(resources.GetObject("NB_TemperaturaH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_TemperaturaH.Size = CType(resources.GetObject("NB_TemperaturaH.Size"), System.Drawing.Size)
        Me.NB_TemperaturaH.TabIndex = CType(resources.GetObject("NB_TemperaturaH.TabIndex"), Integer)
        Me.NB_TemperaturaH.TextAlign = CType(resources.GetObject("NB_TemperaturaH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_TemperaturaH.ThousandsSeparator = CType(resources.GetObject("NB_TemperaturaH.ThousandsSeparator"), Boolean)
        Me.NB_TemperaturaH.UpDownAlign = CType(resources.GetObject("NB_TemperaturaH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_TemperaturaH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_TemperaturaH.Visible = CType(resources.GetObject("NB_TemperaturaH.Visible"), Boolean)
        '
        'L_UnidadHH
        '
        Me.L_UnidadHH.AccessibleDescription = resources.GetString("L_UnidadHH.AccessibleDescription")
        Me.L_UnidadHH.AccessibleName = resources.GetString("L_UnidadHH.AccessibleName")
        Me.L_UnidadHH.Anchor = CType(resources.GetObject("L_UnidadHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadHH.AutoSize = CType(resources.GetObject("L_UnidadHH.AutoSize"), Boolean)
        Me.L_UnidadHH.Dock = CType(resources.GetObject("L_UnidadHH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadHH.Enabled = CType(resources.GetObject("L_UnidadHH.Enabled"), Boolean)
        Me.L_UnidadHH.Font = CType(resources.GetObject("L_UnidadHH.Font"), System.Drawing.Font)
        Me.L_UnidadHH.Image = CType(resources.GetObject("L_UnidadHH.Image"), System.Drawing.Image)
        Me.L_UnidadHH.ImageAlign = CType(resources.GetObject("L_UnidadHH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadHH.ImageIndex = CType(resources.GetObject("L_UnidadHH.ImageIndex"), Integer)
        Me.L_UnidadHH.ImeMode = CType(resources.GetObject("L_UnidadHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadHH.Location = CType(resources.GetObject("L_UnidadHH.Location"), System.Drawing.Point)
        Me.L_UnidadHH.Name = "L_UnidadHH"
        Me.L_UnidadHH.RightToLeft = CType(resources.GetObject("L_UnidadHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadHH.Size = CType(resources.GetObject("L_UnidadHH.Size"), System.Drawing.Size)
        Me.L_UnidadHH.TabIndex = CType(resources.GetObject("L_UnidadHH.TabIndex"), Integer)
        Me.L_UnidadHH.Text = resources.GetString("L_UnidadHH.Text")
        Me.L_UnidadHH.TextAlign = CType(resources.GetObject("L_UnidadHH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadHH.Visible = CType(resources.GetObject("L_UnidadHH.Visible"), Boolean)
        '
        'L_UnidadH
        '
        Me.L_UnidadH.AccessibleDescription = resources.GetString("L_UnidadH.AccessibleDescription")
        Me.L_UnidadH.AccessibleName = resources.GetString("L_UnidadH.AccessibleName")
        Me.L_UnidadH.Anchor = CType(resources.GetObject("L_UnidadH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadH.AutoSize = CType(resources.GetObject("L_UnidadH.AutoSize"), Boolean)
        Me.L_UnidadH.Dock = CType(resources.GetObject("L_UnidadH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadH.Enabled = CType(resources.GetObject("L_UnidadH.Enabled"), Boolean)
        Me.L_UnidadH.Font = CType(resources.GetObject("L_UnidadH.Font"), System.Drawing.Font)
        Me.L_UnidadH.Image = CType(resources.GetObject("L_UnidadH.Image"), System.Drawing.Image)
        Me.L_UnidadH.ImageAlign = CType(resources.GetObject("L_UnidadH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadH.ImageIndex = CType(resources.GetObject("L_UnidadH.ImageIndex"), Integer)
        Me.L_UnidadH.ImeMode = CType(resources.GetObject("L_UnidadH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadH.Location = CType(resources.GetObject("L_UnidadH.Location"), System.Drawing.Point)
        Me.L_UnidadH.Name = "L_UnidadH"
        Me.L_UnidadH.RightToLeft = CType(resources.GetObject("L_UnidadH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadH.Size = CType(resources.GetObject("L_UnidadH.Size"), System.Drawing.Size)
        Me.L_UnidadH.TabIndex = CType(resources.GetObject("L_UnidadH.TabIndex"), Integer)
        Me.L_UnidadH.Text = resources.GetString("L_UnidadH.Text")
        Me.L_UnidadH.TextAlign = CType(resources.GetObject("L_UnidadH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadH.Visible = CType(resources.GetObject("L_UnidadH.Visible"), Boolean)
        '
        'L_Peligro
        '
        Me.L_Peligro.AccessibleDescription = resources.GetString("L_Peligro.AccessibleDescription")
        Me.L_Peligro.AccessibleName = resources.GetString("L_Peligro.AccessibleName")
        Me.L_Peligro.Anchor = CType(resources.GetObject("L_Peligro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Peligro.AutoSize = CType(resources.GetObject("L_Peligro.AutoSize"), Boolean)
        Me.L_Peligro.Dock = CType(resources.GetObject("L_Peligro.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Peligro.Enabled = CType(resources.GetObject("L_Peligro.Enabled"), Boolean)
        Me.L_Peligro.Font = CType(resources.GetObject("L_Peligro.Font"), System.Drawing.Font)
        Me.L_Peligro.Image = CType(resources.GetObject("L_Peligro.Image"), System.Drawing.Image)
        Me.L_Peligro.ImageAlign = CType(resources.GetObject("L_Peligro.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Peligro.ImageIndex = CType(resources.GetObject("L_Peligro.ImageIndex"), Integer)
        Me.L_Peligro.ImeMode = CType(resources.GetObject("L_Peligro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Peligro.Location = CType(resources.GetObject("L_Peligro.Location"), System.Drawing.Point)
        Me.L_Peligro.Name = "L_Peligro"
        Me.L_Peligro.RightToLeft = CType(resources.GetObject("L_Peligro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Peligro.Size = CType(resources.GetObject("L_Peligro.Size"), System.Drawing.Size)
        Me.L_Peligro.TabIndex = CType(resources.GetObject("L_Peligro.TabIndex"), Integer)
        Me.L_Peligro.Text = resources.GetString("L_Peligro.Text")
        Me.L_Peligro.TextAlign = CType(resources.GetObject("L_Peligro.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Peligro.Visible = CType(resources.GetObject("L_Peligro.Visible"), Boolean)
        '
        'L_Alarma
        '
        Me.L_Alarma.AccessibleDescription = resources.GetString("L_Alarma.AccessibleDescription")
        Me.L_Alarma.AccessibleName = resources.GetString("L_Alarma.AccessibleName")
        Me.L_Alarma.Anchor = CType(resources.GetObject("L_Alarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Alarma.AutoSize = CType(resources.GetObject("L_Alarma.AutoSize"), Boolean)
        Me.L_Alarma.Dock = CType(resources.GetObject("L_Alarma.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Alarma.Enabled = CType(resources.GetObject("L_Alarma.Enabled"), Boolean)
        Me.L_Alarma.Font = CType(resources.GetObject("L_Alarma.Font"), System.Drawing.Font)
        Me.L_Alarma.Image = CType(resources.GetObject("L_Alarma.Image"), System.Drawing.Image)
        Me.L_Alarma.ImageAlign = CType(resources.GetObject("L_Alarma.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Alarma.ImageIndex = CType(resources.GetObject("L_Alarma.ImageIndex"), Integer)
        Me.L_Alarma.ImeMode = CType(resources.GetObject("L_Alarma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Alarma.Location = CType(resources.GetObject("L_Alarma.Location"), System.Drawing.Point)
        Me.L_Alarma.Name = "L_Alarma"
        Me.L_Alarma.RightToLeft = CType(resources.GetObject("L_Alarma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Alarma.Size = CType(resources.GetObject("L_Alarma.Size"), System.Drawing.Size)
        Me.L_Alarma.TabIndex = CType(resources.GetObject("L_Alarma.TabIndex"), Integer)
        Me.L_Alarma.Text = resources.GetString("L_Alarma.Text")
        Me.L_Alarma.TextAlign = CType(resources.GetObject("L_Alarma.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Alarma.Visible = CType(resources.GetObject("L_Alarma.Visible"), Boolean)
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
        'P_Temperatura
        '
        Me.P_Temperatura.AccessibleDescription = resources.GetString("P_Temperatura.AccessibleDescription")
        Me.P_Temperatura.AccessibleName = resources.GetString("P_Temperatura.AccessibleName")
        Me.P_Temperatura.Anchor = CType(resources.GetObject("P_Temperatura.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Temperatura.AutoScroll = CType(resources.GetObject("P_Temperatura.AutoScroll"), Boolean)
        Me.P_Temperatura.AutoScrollMargin = CType(resources.GetObject("P_Temperatura.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Temperatura.AutoScrollMinSize = CType(resources.GetObject("P_Temperatura.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Temperatura.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Temperatura.BackgroundImage = CType(resources.GetObject("P_Temperatura.BackgroundImage"), System.Drawing.Image)
        Me.P_Temperatura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Temperatura.Controls.Add(Me.TB_Nombre)
        Me.P_Temperatura.Controls.Add(Me.L_Nombre)
        Me.P_Temperatura.Controls.Add(Me.GB_Medicion)
        Me.P_Temperatura.Controls.Add(Me.NB_Numero)
        Me.P_Temperatura.Controls.Add(Me.L_Ubicacion)
        Me.P_Temperatura.Controls.Add(Me.CB_Ubicacion)
        Me.P_Temperatura.Controls.Add(Me.L_Numero)
        Me.P_Temperatura.Dock = CType(resources.GetObject("P_Temperatura.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Temperatura.Enabled = CType(resources.GetObject("P_Temperatura.Enabled"), Boolean)
        Me.P_Temperatura.Font = CType(resources.GetObject("P_Temperatura.Font"), System.Drawing.Font)
        Me.P_Temperatura.ImeMode = CType(resources.GetObject("P_Temperatura.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Temperatura.Location = CType(resources.GetObject("P_Temperatura.Location"), System.Drawing.Point)
        Me.P_Temperatura.Name = "P_Temperatura"
        Me.P_Temperatura.RightToLeft = CType(resources.GetObject("P_Temperatura.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Temperatura.Size = CType(resources.GetObject("P_Temperatura.Size"), System.Drawing.Size)
        Me.P_Temperatura.TabIndex = CType(resources.GetObject("P_Temperatura.TabIndex"), Integer)
        Me.P_Temperatura.Text = resources.GetString("P_Temperatura.Text")
        Me.P_Temperatura.Visible = CType(resources.GetObject("P_Temperatura.Visible"), Boolean)
        '
        'TB_Nombre
        '
        Me.TB_Nombre.AccessibleDescription = resources.GetString("TB_Nombre.AccessibleDescription")
        Me.TB_Nombre.AccessibleName = resources.GetString("TB_Nombre.AccessibleName")
        Me.TB_Nombre.Anchor = CType(resources.GetObject("TB_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Nombre.AutoSize = CType(resources.GetObject("TB_Nombre.AutoSize"), Boolean)
        Me.TB_Nombre.BackgroundImage = CType(resources.GetObject("TB_Nombre.BackgroundImage"), System.Drawing.Image)
        Me.TB_Nombre.Dock = CType(resources.GetObject("TB_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Nombre.Enabled = CType(resources.GetObject("TB_Nombre.Enabled"), Boolean)
        Me.TB_Nombre.Font = CType(resources.GetObject("TB_Nombre.Font"), System.Drawing.Font)
        Me.TB_Nombre.ImeMode = CType(resources.GetObject("TB_Nombre.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Nombre.Location = CType(resources.GetObject("TB_Nombre.Location"), System.Drawing.Point)
        Me.TB_Nombre.MaxLength = CType(resources.GetObject("TB_Nombre.MaxLength"), Integer)
        Me.TB_Nombre.Multiline = CType(resources.GetObject("TB_Nombre.Multiline"), Boolean)
        Me.TB_Nombre.Name = "TB_Nombre"
        Me.TB_Nombre.PasswordChar = CType(resources.GetObject("TB_Nombre.PasswordChar"), Char)
        Me.TB_Nombre.RightToLeft = CType(resources.GetObject("TB_Nombre.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Nombre.ScrollBars = CType(resources.GetObject("TB_Nombre.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Nombre.Size = CType(resources.GetObject("TB_Nombre.Size"), System.Drawing.Size)
        Me.TB_Nombre.TabIndex = CType(resources.GetObject("TB_Nombre.TabIndex"), Integer)
        Me.TB_Nombre.Text = resources.GetString("TB_Nombre.Text")
        Me.TB_Nombre.TextAlign = CType(resources.GetObject("TB_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Nombre.Visible = CType(resources.GetObject("TB_Nombre.Visible"), Boolean)
        Me.TB_Nombre.WordWrap = CType(resources.GetObject("TB_Nombre.WordWrap"), Boolean)
        '
        'L_Nombre
        '
        Me.L_Nombre.AccessibleDescription = resources.GetString("L_Nombre.AccessibleDescription")
        Me.L_Nombre.AccessibleName = resources.GetString("L_Nombre.AccessibleName")
        Me.L_Nombre.Anchor = CType(resources.GetObject("L_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Nombre.AutoSize = CType(resources.GetObject("L_Nombre.AutoSize"), Boolean)
        Me.L_Nombre.Dock = CType(resources.GetObject("L_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Nombre.Enabled = CType(resources.GetObject("L_Nombre.Enabled"), Boolean)
        Me.L_Nombre.Font = CType(resources.GetObject("L_Nombre.Font"), System.Drawing.Font)
        Me.L_Nombre.Image = CType(resources.GetObject("L_Nombre.Image"), System.Drawing.Image)
        Me.L_Nombre.ImageAlign = CType(resources.GetObject("L_Nombre.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Nombre.ImageIndex = CType(resources.GetObject("L_Nombre.ImageIndex"), Integer)
        Me.L_Nombre.ImeMode = CType(resources.GetObject("L_Nombre.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Nombre.Location = CType(resources.GetObject("L_Nombre.Location"), System.Drawing.Point)
        Me.L_Nombre.Name = "L_Nombre"
        Me.L_Nombre.RightToLeft = CType(resources.GetObject("L_Nombre.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Nombre.Size = CType(resources.GetObject("L_Nombre.Size"), System.Drawing.Size)
        Me.L_Nombre.TabIndex = CType(resources.GetObject("L_Nombre.TabIndex"), Integer)
        Me.L_Nombre.Text = resources.GetString("L_Nombre.Text")
        Me.L_Nombre.TextAlign = CType(resources.GetObject("L_Nombre.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Nombre.Visible = CType(resources.GetObject("L_Nombre.Visible"), Boolean)
        '
        'L_Ubicacion
        '
        Me.L_Ubicacion.AccessibleDescription = resources.GetString("L_Ubicacion.AccessibleDescription")
        Me.L_Ubicacion.AccessibleName = resources.GetString("L_Ubicacion.AccessibleName")
        Me.L_Ubicacion.Anchor = CType(resources.GetObject("L_Ubicacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Ubicacion.AutoSize = CType(resources.GetObject("L_Ubicacion.AutoSize"), Boolean)
        Me.L_Ubicacion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_Ubicacion.Dock = CType(resources.GetObject("L_Ubicacion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Ubicacion.Enabled = CType(resources.GetObject("L_Ubicacion.Enabled"), Boolean)
        Me.L_Ubicacion.Font = CType(resources.GetObject("L_Ubicacion.Font"), System.Drawing.Font)
        Me.L_Ubicacion.Image = CType(resources.GetObject("L_Ubicacion.Image"), System.Drawing.Image)
        Me.L_Ubicacion.ImageAlign = CType(resources.GetObject("L_Ubicacion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Ubicacion.ImageIndex = CType(resources.GetObject("L_Ubicacion.ImageIndex"), Integer)
        Me.L_Ubicacion.ImeMode = CType(resources.GetObject("L_Ubicacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Ubicacion.Location = CType(resources.GetObject("L_Ubicacion.Location"), System.Drawing.Point)
        Me.L_Ubicacion.Name = "L_Ubicacion"
        Me.L_Ubicacion.RightToLeft = CType(resources.GetObject("L_Ubicacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Ubicacion.Size = CType(resources.GetObject("L_Ubicacion.Size"), System.Drawing.Size)
        Me.L_Ubicacion.TabIndex = CType(resources.GetObject("L_Ubicacion.TabIndex"), Integer)
        Me.L_Ubicacion.Text = resources.GetString("L_Ubicacion.Text")
        Me.L_Ubicacion.TextAlign = CType(resources.GetObject("L_Ubicacion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Ubicacion.Visible = CType(resources.GetObject("L_Ubicacion.Visible"), Boolean)
        '
        'FormPuntoDeTemperatura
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
        Me.Controls.Add(Me.P_Temperatura)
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
        Me.Name = "FormPuntoDeTemperatura"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.NB_Numero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Medicion.ResumeLayout(False)
        CType(Me.NB_TemperaturaHH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_TemperaturaH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_Temperatura.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
