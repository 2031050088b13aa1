Partial Class FormMascaraCreate
    Inherits System.Windows.Forms.Form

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

    Private WithEvents NB_NivelMinimo As System.Windows.Forms.NumericUpDown
    Private WithEvents L_NivelMinimo As System.Windows.Forms.Label
    Private WithEvents L_Descripcion3 As System.Windows.Forms.Label
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents B_Finalizar As System.Windows.Forms.Button
    Private WithEvents L_Unidad As System.Windows.Forms.Label
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents P_Button1 As System.Windows.Forms.Panel
    Private WithEvents L_CantidadDeBandas As System.Windows.Forms.Label
    Private WithEvents L_Peligro As System.Windows.Forms.Label
    Private WithEvents L_PeligroPercent As System.Windows.Forms.Label
    Private WithEvents P_Button2 As System.Windows.Forms.Panel
    Private WithEvents P_Botones As System.Windows.Forms.Panel
    Private WithEvents P_Top2 As System.Windows.Forms.Panel
    Private WithEvents P_Top1 As System.Windows.Forms.Panel
    Private WithEvents L_Alarma As System.Windows.Forms.Label
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents L_AlarmaPercent As System.Windows.Forms.Label
    Private WithEvents NB_CantidadBandas As System.Windows.Forms.NumericUpDown
    Private WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Private WithEvents NB_PorcentajeAlarma As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_PorcentajePeligro As System.Windows.Forms.NumericUpDown
    Private WithEvents L_UnidadFrecInf As System.Windows.Forms.Label
    Private WithEvents NB_FecuenciaInferior As System.Windows.Forms.NumericUpDown
    Private WithEvents L_FrecuenciaInferior As System.Windows.Forms.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMascaraCreate))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.L_Descripcion3 = New System.Windows.Forms.Label()
        Me.L_UnidadFrecInf = New System.Windows.Forms.Label()
        Me.L_FrecuenciaInferior = New System.Windows.Forms.Label()
        Me.NB_FecuenciaInferior = New System.Windows.Forms.NumericUpDown()
        Me.L_CantidadDeBandas = New System.Windows.Forms.Label()
        Me.NB_CantidadBandas = New System.Windows.Forms.NumericUpDown()
        Me.NB_PorcentajeAlarma = New System.Windows.Forms.NumericUpDown()
        Me.L_AlarmaPercent = New System.Windows.Forms.Label()
        Me.NB_PorcentajePeligro = New System.Windows.Forms.NumericUpDown()
        Me.L_Peligro = New System.Windows.Forms.Label()
        Me.L_PeligroPercent = New System.Windows.Forms.Label()
        Me.L_Unidad = New System.Windows.Forms.Label()
        Me.NB_NivelMinimo = New System.Windows.Forms.NumericUpDown()
        Me.L_NivelMinimo = New System.Windows.Forms.Label()
        Me.L_Alarma = New System.Windows.Forms.Label()
        Me.P_Top1 = New System.Windows.Forms.Panel()
        Me.P_Top2 = New System.Windows.Forms.Panel()
        Me.P_Botones = New System.Windows.Forms.Panel()
        Me.B_Cancelar = New System.Windows.Forms.Button()
        Me.B_Finalizar = New System.Windows.Forms.Button()
        Me.P_Button2 = New System.Windows.Forms.Panel()
        Me.P_Button1 = New System.Windows.Forms.Panel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider()
        Me.Panel3.SuspendLayout()
        CType(Me.NB_FecuenciaInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_CantidadBandas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_PorcentajeAlarma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_PorcentajePeligro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_NivelMinimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_Botones.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.AccessibleDescription = resources.GetString("Panel3.AccessibleDescription")
        Me.Panel3.AccessibleName = resources.GetString("Panel3.AccessibleName")
        Me.Panel3.Anchor = CType(resources.GetObject("Panel3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoScroll = CType(resources.GetObject("Panel3.AutoScroll"), Boolean)
        Me.Panel3.AutoScrollMargin = CType(resources.GetObject("Panel3.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel3.AutoScrollMinSize = CType(resources.GetObject("Panel3.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.Controls.Add(Me.L_Descripcion3)
        Me.Panel3.Controls.Add(Me.L_UnidadFrecInf)
        Me.Panel3.Controls.Add(Me.L_FrecuenciaInferior)
        Me.Panel3.Controls.Add(Me.NB_FecuenciaInferior)
        Me.Panel3.Controls.Add(Me.L_CantidadDeBandas)
        Me.Panel3.Controls.Add(Me.NB_CantidadBandas)
        Me.Panel3.Controls.Add(Me.NB_PorcentajeAlarma)
        Me.Panel3.Controls.Add(Me.L_AlarmaPercent)
        Me.Panel3.Controls.Add(Me.NB_PorcentajePeligro)
        Me.Panel3.Controls.Add(Me.L_Peligro)
        Me.Panel3.Controls.Add(Me.L_PeligroPercent)
        Me.Panel3.Controls.Add(Me.L_Unidad)
        Me.Panel3.Controls.Add(Me.NB_NivelMinimo)
        Me.Panel3.Controls.Add(Me.L_NivelMinimo)
        Me.Panel3.Controls.Add(Me.L_Alarma)
        Me.Panel3.Dock = CType(resources.GetObject("Panel3.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel3.Enabled = CType(resources.GetObject("Panel3.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.Panel3, resources.GetString("Panel3.Error"))
        Me.Panel3.Font = CType(resources.GetObject("Panel3.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.Panel3, CType(resources.GetObject("Panel3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.Panel3, CType(resources.GetObject("Panel3.IconPadding"), Integer))
        Me.Panel3.ImeMode = CType(resources.GetObject("Panel3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel3.Location = CType(resources.GetObject("Panel3.Location"), System.Drawing.Point)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = CType(resources.GetObject("Panel3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel3.Size = CType(resources.GetObject("Panel3.Size"), System.Drawing.Size)
        Me.Panel3.TabIndex = CType(resources.GetObject("Panel3.TabIndex"), Integer)
        Me.Panel3.Text = resources.GetString("Panel3.Text")
        Me.Panel3.Visible = CType(resources.GetObject("Panel3.Visible"), Boolean)
        '
        'L_Descripcion3
        '
        Me.L_Descripcion3.AccessibleDescription = resources.GetString("L_Descripcion3.AccessibleDescription")
        Me.L_Descripcion3.AccessibleName = resources.GetString("L_Descripcion3.AccessibleName")
        Me.L_Descripcion3.Anchor = CType(resources.GetObject("L_Descripcion3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Descripcion3.AutoSize = CType(resources.GetObject("L_Descripcion3.AutoSize"), Boolean)
        Me.L_Descripcion3.Dock = CType(resources.GetObject("L_Descripcion3.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Descripcion3.Enabled = CType(resources.GetObject("L_Descripcion3.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_Descripcion3, resources.GetString("L_Descripcion3.Error"))
        Me.L_Descripcion3.Font = CType(resources.GetObject("L_Descripcion3.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_Descripcion3, CType(resources.GetObject("L_Descripcion3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_Descripcion3, CType(resources.GetObject("L_Descripcion3.IconPadding"), Integer))
        Me.L_Descripcion3.Image = CType(resources.GetObject("L_Descripcion3.Image"), System.Drawing.Image)
        Me.L_Descripcion3.ImageAlign = CType(resources.GetObject("L_Descripcion3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Descripcion3.ImageIndex = CType(resources.GetObject("L_Descripcion3.ImageIndex"), Integer)
        Me.L_Descripcion3.ImeMode = CType(resources.GetObject("L_Descripcion3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Descripcion3.Location = CType(resources.GetObject("L_Descripcion3.Location"), System.Drawing.Point)
        Me.L_Descripcion3.Name = "L_Descripcion3"
        Me.L_Descripcion3.RightToLeft = CType(resources.GetObject("L_Descripcion3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Descripcion3.Size = CType(resources.GetObject("L_Descripcion3.Size"), System.Drawing.Size)
        Me.L_Descripcion3.TabIndex = CType(resources.GetObject("L_Descripcion3.TabIndex"), Integer)
        Me.L_Descripcion3.Text = resources.GetString("L_Descripcion3.Text")
        Me.L_Descripcion3.TextAlign = CType(resources.GetObject("L_Descripcion3.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Descripcion3.Visible = CType(resources.GetObject("L_Descripcion3.Visible"), Boolean)
        '
        'L_UnidadFrecInf
        '
        Me.L_UnidadFrecInf.AccessibleDescription = resources.GetString("L_UnidadFrecInf.AccessibleDescription")
        Me.L_UnidadFrecInf.AccessibleName = resources.GetString("L_UnidadFrecInf.AccessibleName")
        Me.L_UnidadFrecInf.Anchor = CType(resources.GetObject("L_UnidadFrecInf.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadFrecInf.AutoSize = CType(resources.GetObject("L_UnidadFrecInf.AutoSize"), Boolean)
        Me.L_UnidadFrecInf.Dock = CType(resources.GetObject("L_UnidadFrecInf.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadFrecInf.Enabled = CType(resources.GetObject("L_UnidadFrecInf.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_UnidadFrecInf, resources.GetString("L_UnidadFrecInf.Error"))
        Me.L_UnidadFrecInf.Font = CType(resources.GetObject("L_UnidadFrecInf.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_UnidadFrecInf, CType(resources.GetObject("L_UnidadFrecInf.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_UnidadFrecInf, CType(resources.GetObject("L_UnidadFrecInf.IconPadding"), Integer))
        Me.L_UnidadFrecInf.Image = CType(resources.GetObject("L_UnidadFrecInf.Image"), System.Drawing.Image)
        Me.L_UnidadFrecInf.ImageAlign = CType(resources.GetObject("L_UnidadFrecInf.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadFrecInf.ImageIndex = CType(resources.GetObject("L_UnidadFrecInf.ImageIndex"), Integer)
        Me.L_UnidadFrecInf.ImeMode = CType(resources.GetObject("L_UnidadFrecInf.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadFrecInf.Location = CType(resources.GetObject("L_UnidadFrecInf.Location"), System.Drawing.Point)
        Me.L_UnidadFrecInf.Name = "L_UnidadFrecInf"
        Me.L_UnidadFrecInf.RightToLeft = CType(resources.GetObject("L_UnidadFrecInf.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadFrecInf.Size = CType(resources.GetObject("L_UnidadFrecInf.Size"), System.Drawing.Size)
        Me.L_UnidadFrecInf.TabIndex = CType(resources.GetObject("L_UnidadFrecInf.TabIndex"), Integer)
        Me.L_UnidadFrecInf.Text = resources.GetString("L_UnidadFrecInf.Text")
        Me.L_UnidadFrecInf.TextAlign = CType(resources.GetObject("L_UnidadFrecInf.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadFrecInf.Visible = CType(resources.GetObject("L_UnidadFrecInf.Visible"), Boolean)
        '
        'L_FrecuenciaInferior
        '
        Me.L_FrecuenciaInferior.AccessibleDescription = resources.GetString("L_FrecuenciaInferior.AccessibleDescription")
        Me.L_FrecuenciaInferior.AccessibleName = resources.GetString("L_FrecuenciaInferior.AccessibleName")
        Me.L_FrecuenciaInferior.Anchor = CType(resources.GetObject("L_FrecuenciaInferior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FrecuenciaInferior.AutoSize = CType(resources.GetObject("L_FrecuenciaInferior.AutoSize"), Boolean)
        Me.L_FrecuenciaInferior.Dock = CType(resources.GetObject("L_FrecuenciaInferior.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FrecuenciaInferior.Enabled = CType(resources.GetObject("L_FrecuenciaInferior.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_FrecuenciaInferior, resources.GetString("L_FrecuenciaInferior.Error"))
        Me.L_FrecuenciaInferior.Font = CType(resources.GetObject("L_FrecuenciaInferior.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_FrecuenciaInferior, CType(resources.GetObject("L_FrecuenciaInferior.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_FrecuenciaInferior, CType(resources.GetObject("L_FrecuenciaInferior.IconPadding"), Integer))
        Me.L_FrecuenciaInferior.Image = CType(resources.GetObject("L_FrecuenciaInferior.Image"), System.Drawing.Image)
        Me.L_FrecuenciaInferior.ImageAlign = CType(resources.GetObject("L_FrecuenciaInferior.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FrecuenciaInferior.ImageIndex = CType(resources.GetObject("L_FrecuenciaInferior.ImageIndex"), Integer)
        Me.L_FrecuenciaInferior.ImeMode = CType(resources.GetObject("L_FrecuenciaInferior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FrecuenciaInferior.Location = CType(resources.GetObject("L_FrecuenciaInferior.Location"), System.Drawing.Point)
        Me.L_FrecuenciaInferior.Name = "L_FrecuenciaInferior"
        Me.L_FrecuenciaInferior.RightToLeft = CType(resources.GetObject("L_FrecuenciaInferior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FrecuenciaInferior.Size = CType(resources.GetObject("L_FrecuenciaInferior.Size"), System.Drawing.Size)
        Me.L_FrecuenciaInferior.TabIndex = CType(resources.GetObject("L_FrecuenciaInferior.TabIndex"), Integer)
        Me.L_FrecuenciaInferior.Text = resources.GetString("L_FrecuenciaInferior.Text")
        Me.L_FrecuenciaInferior.TextAlign = CType(resources.GetObject("L_FrecuenciaInferior.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FrecuenciaInferior.Visible = CType(resources.GetObject("L_FrecuenciaInferior.Visible"), Boolean)
        '
        'NB_FecuenciaInferior
        '
        Me.NB_FecuenciaInferior.AccessibleDescription = resources.GetString("NB_FecuenciaInferior.AccessibleDescription")
        Me.NB_FecuenciaInferior.AccessibleName = resources.GetString("NB_FecuenciaInferior.AccessibleName")
        Me.NB_FecuenciaInferior.Anchor = CType(resources.GetObject("NB_FecuenciaInferior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_FecuenciaInferior.Dock = CType(resources.GetObject("NB_FecuenciaInferior.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_FecuenciaInferior.Enabled = CType(resources.GetObject("NB_FecuenciaInferior.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.NB_FecuenciaInferior, resources.GetString("NB_FecuenciaInferior.Error"))
        Me.NB_FecuenciaInferior.Font = CType(resources.GetObject("NB_FecuenciaInferior.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.NB_FecuenciaInferior, CType(resources.GetObject("NB_FecuenciaInferior.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.NB_FecuenciaInferior, CType(resources.GetObject("NB_FecuenciaInferior.IconPadding"), Integer))
        Me.NB_FecuenciaInferior.ImeMode = CType(resources.GetObject("NB_FecuenciaInferior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_FecuenciaInferior.Location = CType(resources.GetObject("NB_FecuenciaInferior.Location"), System.Drawing.Point)
        Me.NB_FecuenciaInferior.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.NB_FecuenciaInferior.Name = "NB_FecuenciaInferior"
        Me.NB_FecuenciaInferior.RightToLeft = CType(resources.GetObject("NB_FecuenciaInferior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_FecuenciaInferior.Size = CType(resources.GetObject("NB_FecuenciaInferior.Size"), System.Drawing.Size)
        Me.NB_FecuenciaInferior.TabIndex = CType(resources.GetObject("NB_FecuenciaInferior.TabIndex"), Integer)
        Me.NB_FecuenciaInferior.TextAlign = CType(resources.GetObject("NB_FecuenciaInferior.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_FecuenciaInferior.ThousandsSeparator = CType(resources.GetObject("NB_FecuenciaInferior.ThousandsSeparator"), Boolean)
        Me.NB_FecuenciaInferior.UpDownAlign = CType(resources.GetObject("NB_FecuenciaInferior.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_FecuenciaInferior.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NB_FecuenciaInferior.Visible = CType(resources.GetObject("NB_FecuenciaInferior.Visible"), Boolean)
        '
        'L_CantidadDeBandas
        '
        Me.L_CantidadDeBandas.AccessibleDescription = resources.GetString("L_CantidadDeBandas.AccessibleDescription")
        Me.L_CantidadDeBandas.AccessibleName = resources.GetString("L_CantidadDeBandas.AccessibleName")
        Me.L_CantidadDeBandas.Anchor = CType(resources.GetObject("L_CantidadDeBandas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_CantidadDeBandas.AutoSize = CType(resources.GetObject("L_CantidadDeBandas.AutoSize"), Boolean)
        Me.L_CantidadDeBandas.Dock = CType(resources.GetObject("L_CantidadDeBandas.Dock"), System.Windows.Forms.DockStyle)
        Me.L_CantidadDeBandas.Enabled = CType(resources.GetObject("L_CantidadDeBandas.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_CantidadDeBandas, resources.GetString("L_CantidadDeBandas.Error"))
        Me.L_CantidadDeBandas.Font = CType(resources.GetObject("L_CantidadDeBandas.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_CantidadDeBandas, CType(resources.GetObject("L_CantidadDeBandas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_CantidadDeBandas, CType(resources.GetObject("L_CantidadDeBandas.IconPadding"), Integer))
        Me.L_CantidadDeBandas.Image = CType(resources.GetObject("L_CantidadDeBandas.Image"), System.Drawing.Image)
        Me.L_CantidadDeBandas.ImageAlign = CType(resources.GetObject("L_CantidadDeBandas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_CantidadDeBandas.ImageIndex = CType(resources.GetObject("L_CantidadDeBandas.ImageIndex"), Integer)
        Me.L_CantidadDeBandas.ImeMode = CType(resources.GetObject("L_CantidadDeBandas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_CantidadDeBandas.Location = CType(resources.GetObject("L_CantidadDeBandas.Location"), System.Drawing.Point)
        Me.L_CantidadDeBandas.Name = "L_CantidadDeBandas"
        Me.L_CantidadDeBandas.RightToLeft = CType(resources.GetObject("L_CantidadDeBandas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_CantidadDeBandas.Size = CType(resources.GetObject("L_CantidadDeBandas.Size"), System.Drawing.Size)
        Me.L_CantidadDeBandas.TabIndex = CType(resources.GetObject("L_CantidadDeBandas.TabIndex"), Integer)
        Me.L_CantidadDeBandas.Text = resources.GetString("L_CantidadDeBandas.Text")
        Me.L_CantidadDeBandas.TextAlign = CType(resources.GetObject("L_CantidadDeBandas.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_CantidadDeBandas.Visible = CType(resources.GetObject("L_CantidadDeBandas.Visible"), Boolean)
        '
        'NB_CantidadBandas
        '
        Me.NB_CantidadBandas.AccessibleDescription = resources.GetString("NB_CantidadBandas.AccessibleDescription")
        Me.NB_CantidadBandas.AccessibleName = resources.GetString("NB_CantidadBandas.AccessibleName")
        Me.NB_CantidadBandas.Anchor = CType(resources.GetObject("NB_CantidadBandas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_CantidadBandas.Dock = CType(resources.GetObject("NB_CantidadBandas.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_CantidadBandas.Enabled = CType(resources.GetObject("NB_CantidadBandas.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.NB_CantidadBandas, resources.GetString("NB_CantidadBandas.Error"))
        Me.NB_CantidadBandas.Font = CType(resources.GetObject("NB_CantidadBandas.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.NB_CantidadBandas, CType(resources.GetObject("NB_CantidadBandas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.NB_CantidadBandas, CType(resources.GetObject("NB_CantidadBandas.IconPadding"), Integer))
        Me.NB_CantidadBandas.ImeMode = CType(resources.GetObject("NB_CantidadBandas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_CantidadBandas.Location = CType(resources.GetObject("NB_CantidadBandas.Location"), System.Drawing.Point)
        Me.NB_CantidadBandas.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NB_CantidadBandas.Name = "NB_CantidadBandas"
        Me.NB_CantidadBandas.RightToLeft = CType(resources.GetObject("NB_CantidadBandas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_CantidadBandas.Size = CType(resources.GetObject("NB_CantidadBandas.Size"), System.Drawing.Size)
        Me.NB_CantidadBandas.TabIndex = CType(resources.GetObject("NB_CantidadBandas.TabIndex"), Integer)
        Me.NB_CantidadBandas.TextAlign = CType(resources.GetObject("NB_CantidadBandas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_CantidadBandas.ThousandsSeparator = CType(resources.GetObject("NB_CantidadBandas.ThousandsSeparator"), Boolean)
        Me.NB_CantidadBandas.UpDownAlign = CType(resources.GetObject("NB_CantidadBandas.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_CantidadBandas.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NB_CantidadBandas.Visible = CType(resources.GetObject("NB_CantidadBandas.Visible"), Boolean)
        '
        'NB_PorcentajeAlarma
        '
        Me.NB_PorcentajeAlarma.AccessibleDescription = resources.GetString("NB_PorcentajeAlarma.AccessibleDescription")
        Me.NB_PorcentajeAlarma.AccessibleName = resources.GetString("NB_PorcentajeAlarma.AccessibleName")
        Me.NB_PorcentajeAlarma.Anchor = CType(resources.GetObject("NB_PorcentajeAlarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_PorcentajeAlarma.Dock = CType(resources.GetObject("NB_PorcentajeAlarma.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_PorcentajeAlarma.Enabled = CType(resources.GetObject("NB_PorcentajeAlarma.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.NB_PorcentajeAlarma, resources.GetString("NB_PorcentajeAlarma.Error"))
        Me.NB_PorcentajeAlarma.Font = CType(resources.GetObject("NB_PorcentajeAlarma.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.NB_PorcentajeAlarma, CType(resources.GetObject("NB_PorcentajeAlarma.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.NB_PorcentajeAlarma, CType(resources.GetObject("NB_PorcentajeAlarma.IconPadding"), Integer))
        Me.NB_PorcentajeAlarma.ImeMode = CType(resources.GetObject("NB_PorcentajeAlarma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_PorcentajeAlarma.Location = CType(resources.GetObject("NB_PorcentajeAlarma.Location"), System.Drawing.Point)
        Me.NB_PorcentajeAlarma.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NB_PorcentajeAlarma.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_PorcentajeAlarma.Name = "NB_PorcentajeAlarma"
        Me.NB_PorcentajeAlarma.RightToLeft = CType(resources.GetObject("NB_PorcentajeAlarma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_PorcentajeAlarma.Size = CType(resources.GetObject("NB_PorcentajeAlarma.Size"), System.Drawing.Size)
        Me.NB_PorcentajeAlarma.TabIndex = CType(resources.GetObject("NB_PorcentajeAlarma.TabIndex"), Integer)
        Me.NB_PorcentajeAlarma.TextAlign = CType(resources.GetObject("NB_PorcentajeAlarma.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_PorcentajeAlarma.ThousandsSeparator = CType(resources.GetObject("NB_PorcentajeAlarma.ThousandsSeparator"), Boolean)
        Me.NB_PorcentajeAlarma.UpDownAlign = CType(resources.GetObject("NB_PorcentajeAlarma.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_PorcentajeAlarma.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NB_PorcentajeAlarma.Visible = CType(resources.GetObject("NB_PorcentajeAlarma.Visible"), Boolean)
        '
        'L_AlarmaPercent
        '
        Me.L_AlarmaPercent.AccessibleDescription = resources.GetString("L_AlarmaPercent.AccessibleDescription")
        Me.L_AlarmaPercent.AccessibleName = resources.GetString("L_AlarmaPercent.AccessibleName")
        Me.L_AlarmaPercent.Anchor = CType(resources.GetObject("L_AlarmaPercent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlarmaPercent.AutoSize = CType(resources.GetObject("L_AlarmaPercent.AutoSize"), Boolean)
        Me.L_AlarmaPercent.Dock = CType(resources.GetObject("L_AlarmaPercent.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlarmaPercent.Enabled = CType(resources.GetObject("L_AlarmaPercent.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_AlarmaPercent, resources.GetString("L_AlarmaPercent.Error"))
        Me.L_AlarmaPercent.Font = CType(resources.GetObject("L_AlarmaPercent.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_AlarmaPercent, CType(resources.GetObject("L_AlarmaPercent.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_AlarmaPercent, CType(resources.GetObject("L_AlarmaPercent.IconPadding"), Integer))
        Me.L_AlarmaPercent.Image = CType(resources.GetObject("L_AlarmaPercent.Image"), System.Drawing.Image)
        Me.L_AlarmaPercent.ImageAlign = CType(resources.GetObject("L_AlarmaPercent.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlarmaPercent.ImageIndex = CType(resources.GetObject("L_AlarmaPercent.ImageIndex"), Integer)
        Me.L_AlarmaPercent.ImeMode = CType(resources.GetObject("L_AlarmaPercent.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlarmaPercent.Location = CType(resources.GetObject("L_AlarmaPercent.Location"), System.Drawing.Point)
        Me.L_AlarmaPercent.Name = "L_AlarmaPercent"
        Me.L_AlarmaPercent.RightToLeft = CType(resources.GetObject("L_AlarmaPercent.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlarmaPercent.Size = CType(resources.GetObject("L_AlarmaPercent.Size"), System.Drawing.Size)
        Me.L_AlarmaPercent.TabIndex = CType(resources.GetObject("L_AlarmaPercent.TabIndex"), Integer)
        Me.L_AlarmaPercent.Text = resources.GetString("L_AlarmaPercent.Text")
        Me.L_AlarmaPercent.TextAlign = CType(resources.GetObject("L_AlarmaPercent.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlarmaPercent.Visible = CType(resources.GetObject("L_AlarmaPercent.Visible"), Boolean)
        '
        'NB_PorcentajePeligro
        '
        Me.NB_PorcentajePeligro.AccessibleDescription = resources.GetString("NB_PorcentajePeligro.AccessibleDescription")
        Me.NB_PorcentajePeligro.AccessibleName = resources.GetString("NB_PorcentajePeligro.AccessibleName")
        Me.NB_PorcentajePeligro.Anchor = CType(resources.GetObject("NB_PorcentajePeligro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_PorcentajePeligro.Dock = CType(resources.GetObject("NB_PorcentajePeligro.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_PorcentajePeligro.Enabled = CType(resources.GetObject("NB_PorcentajePeligro.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.NB_PorcentajePeligro, resources.GetString("NB_PorcentajePeligro.Error"))
        Me.NB_PorcentajePeligro.Font = CType(resources.GetObject("NB_PorcentajePeligro.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.NB_PorcentajePeligro, CType(resources.GetObject("NB_PorcentajePeligro.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.NB_PorcentajePeligro, CType(resources.GetObject("NB_PorcentajePeligro.IconPadding"), Integer))
        Me.NB_PorcentajePeligro.ImeMode = CType(resources.GetObject("NB_PorcentajePeligro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_PorcentajePeligro.Location = CType(resources.GetObject("NB_PorcentajePeligro.Location"), System.Drawing.Point)
        Me.NB_PorcentajePeligro.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NB_PorcentajePeligro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_PorcentajePeligro.Name = "NB_PorcentajePeligro"
        Me.NB_PorcentajePeligro.RightToLeft = CType(resources.GetObject("NB_PorcentajePeligro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_PorcentajePeligro.Size = CType(resources.GetObject("NB_PorcentajePeligro.Size"), System.Drawing.Size)
        Me.NB_PorcentajePeligro.TabIndex = CType(resources.GetObject("NB_PorcentajePeligro.TabIndex"), Integer)
        Me.NB_PorcentajePeligro.TextAlign = CType(resources.GetObject("NB_PorcentajePeligro.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_PorcentajePeligro.ThousandsSeparator = CType(resources.GetObject("NB_PorcentajePeligro.ThousandsSeparator"), Boolean)
        Me.NB_PorcentajePeligro.UpDownAlign = CType(resources.GetObject("NB_PorcentajePeligro.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_PorcentajePeligro.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NB_PorcentajePeligro.Visible = CType(resources.GetObject("NB_PorcentajePeligro.Visible"), Boolean)
        '
        'L_Peligro
        '
        Me.L_Peligro.AccessibleDescription = resources.GetString("L_Peligro.AccessibleDescription")
        Me.L_Peligro.AccessibleName = resources.GetString("L_Peligro.AccessibleName")
        Me.L_Peligro.Anchor = CType(resources.GetObject("L_Peligro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Peligro.AutoSize = CType(resources.GetObject("L_Peligro.AutoSize"), Boolean)
        Me.L_Peligro.Dock = CType(resources.GetObject("L_Peligro.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Peligro.Enabled = CType(resources.GetObject("L_Peligro.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_Peligro, resources.GetString("L_Peligro.Error"))
        Me.L_Peligro.Font = CType(resources.GetObject("L_Peligro.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_Peligro, CType(resources.GetObject("L_Peligro.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_Peligro, CType(resources.GetObject("L_Peligro.IconPadding"), Integer))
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
        'L_PeligroPercent
        '
        Me.L_PeligroPercent.AccessibleDescription = resources.GetString("L_PeligroPercent.AccessibleDescription")
        Me.L_PeligroPercent.AccessibleName = resources.GetString("L_PeligroPercent.AccessibleName")
        Me.L_PeligroPercent.Anchor = CType(resources.GetObject("L_PeligroPercent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_PeligroPercent.AutoSize = CType(resources.GetObject("L_PeligroPercent.AutoSize"), Boolean)
        Me.L_PeligroPercent.Dock = CType(resources.GetObject("L_PeligroPercent.Dock"), System.Windows.Forms.DockStyle)
        Me.L_PeligroPercent.Enabled = CType(resources.GetObject("L_PeligroPercent.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_PeligroPercent, resources.GetString("L_PeligroPercent.Error"))
        Me.L_PeligroPercent.Font = CType(resources.GetObject("L_PeligroPercent.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_PeligroPercent, CType(resources.GetObject("L_PeligroPercent.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_PeligroPercent, CType(resources.GetObject("L_PeligroPercent.IconPadding"), Integer))
        Me.L_PeligroPercent.Image = CType(resources.GetObject("L_PeligroPercent.Image"), System.Drawing.Image)
        Me.L_PeligroPercent.ImageAlign = CType(resources.GetObject("L_PeligroPercent.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_PeligroPercent.ImageIndex = CType(resources.GetObject("L_PeligroPercent.ImageIndex"), Integer)
        Me.L_PeligroPercent.ImeMode = CType(resources.GetObject("L_PeligroPercent.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_PeligroPercent.Location = CType(resources.GetObject("L_PeligroPercent.Location"), System.Drawing.Point)
        Me.L_PeligroPercent.Name = "L_PeligroPercent"
        Me.L_PeligroPercent.RightToLeft = CType(resources.GetObject("L_PeligroPercent.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_PeligroPercent.Size = CType(resources.GetObject("L_PeligroPercent.Size"), System.Drawing.Size)
        Me.L_PeligroPercent.TabIndex = CType(resources.GetObject("L_PeligroPercent.TabIndex"), Integer)
        Me.L_PeligroPercent.Text = resources.GetString("L_PeligroPercent.Text")
        Me.L_PeligroPercent.TextAlign = CType(resources.GetObject("L_PeligroPercent.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_PeligroPercent.Visible = CType(resources.GetObject("L_PeligroPercent.Visible"), Boolean)
        '
        'L_Unidad
        '
        Me.L_Unidad.AccessibleDescription = resources.GetString("L_Unidad.AccessibleDescription")
        Me.L_Unidad.AccessibleName = resources.GetString("L_Unidad.AccessibleName")
        Me.L_Unidad.Anchor = CType(resources.GetObject("L_Unidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Unidad.AutoSize = CType(resources.GetObject("L_Unidad.AutoSize"), Boolean)
        Me.L_Unidad.Dock = CType(resources.GetObject("L_Unidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Unidad.Enabled = CType(resources.GetObject("L_Unidad.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_Unidad, resources.GetString("L_Unidad.Error"))
        Me.L_Unidad.Font = CType(resources.GetObject("L_Unidad.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_Unidad, CType(resources.GetObject("L_Unidad.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_Unidad, CType(resources.GetObject("L_Unidad.IconPadding"), Integer))
        Me.L_Unidad.Image = CType(resources.GetObject("L_Unidad.Image"), System.Drawing.Image)
        Me.L_Unidad.ImageAlign = CType(resources.GetObject("L_Unidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Unidad.ImageIndex = CType(resources.GetObject("L_Unidad.ImageIndex"), Integer)
        Me.L_Unidad.ImeMode = CType(resources.GetObject("L_Unidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Unidad.Location = CType(resources.GetObject("L_Unidad.Location"), System.Drawing.Point)
        Me.L_Unidad.Name = "L_Unidad"
        Me.L_Unidad.RightToLeft = CType(resources.GetObject("L_Unidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Unidad.Size = CType(resources.GetObject("L_Unidad.Size"), System.Drawing.Size)
        Me.L_Unidad.TabIndex = CType(resources.GetObject("L_Unidad.TabIndex"), Integer)
        Me.L_Unidad.Text = resources.GetString("L_Unidad.Text")
        Me.L_Unidad.TextAlign = CType(resources.GetObject("L_Unidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Unidad.Visible = CType(resources.GetObject("L_Unidad.Visible"), Boolean)
        '
        'NB_NivelMinimo
        '
        Me.NB_NivelMinimo.AccessibleDescription = resources.GetString("NB_NivelMinimo.AccessibleDescription")
        Me.NB_NivelMinimo.AccessibleName = resources.GetString("NB_NivelMinimo.AccessibleName")
        Me.NB_NivelMinimo.Anchor = CType(resources.GetObject("NB_NivelMinimo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_NivelMinimo.DecimalPlaces = 2
        Me.NB_NivelMinimo.Dock = CType(resources.GetObject("NB_NivelMinimo.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_NivelMinimo.Enabled = CType(resources.GetObject("NB_NivelMinimo.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.NB_NivelMinimo, resources.GetString("NB_NivelMinimo.Error"))
        Me.NB_NivelMinimo.Font = CType(resources.GetObject("NB_NivelMinimo.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.NB_NivelMinimo, CType(resources.GetObject("NB_NivelMinimo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.NB_NivelMinimo, CType(resources.GetObject("NB_NivelMinimo.IconPadding"), Integer))
        Me.NB_NivelMinimo.ImeMode = CType(resources.GetObject("NB_NivelMinimo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_NivelMinimo.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NB_NivelMinimo.Location = CType(resources.GetObject("NB_NivelMinimo.Location"), System.Drawing.Point)
        Me.NB_NivelMinimo.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NB_NivelMinimo.Name = "NB_NivelMinimo"
        Me.NB_NivelMinimo.RightToLeft = CType(resources.GetObject("NB_NivelMinimo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_NivelMinimo.Size = CType(resources.GetObject("NB_NivelMinimo.Size"), System.Drawing.Size)
        Me.NB_NivelMinimo.TabIndex = CType(resources.GetObject("NB_NivelMinimo.TabIndex"), Integer)
        Me.NB_NivelMinimo.TextAlign = CType(resources.GetObject("NB_NivelMinimo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_NivelMinimo.ThousandsSeparator = CType(resources.GetObject("NB_NivelMinimo.ThousandsSeparator"), Boolean)
        Me.NB_NivelMinimo.UpDownAlign = CType(resources.GetObject("NB_NivelMinimo.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_NivelMinimo.Visible = CType(resources.GetObject("NB_NivelMinimo.Visible"), Boolean)
        '
        'L_NivelMinimo
        '
        Me.L_NivelMinimo.AccessibleDescription = resources.GetString("L_NivelMinimo.AccessibleDescription")
        Me.L_NivelMinimo.AccessibleName = resources.GetString("L_NivelMinimo.AccessibleName")
        Me.L_NivelMinimo.Anchor = CType(resources.GetObject("L_NivelMinimo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_NivelMinimo.AutoSize = CType(resources.GetObject("L_NivelMinimo.AutoSize"), Boolean)
        Me.L_NivelMinimo.Dock = CType(resources.GetObject("L_NivelMinimo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_NivelMinimo.Enabled = CType(resources.GetObject("L_NivelMinimo.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_NivelMinimo, resources.GetString("L_NivelMinimo.Error"))
        Me.L_NivelMinimo.Font = CType(resources.GetObject("L_NivelMinimo.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_NivelMinimo, CType(resources.GetObject("L_NivelMinimo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_NivelMinimo, CType(resources.GetObject("L_NivelMinimo.IconPadding"), Integer))
        Me.L_NivelMinimo.Image = CType(resources.GetObject("L_NivelMinimo.Image"), System.Drawing.Image)
        Me.L_NivelMinimo.ImageAlign = CType(resources.GetObject("L_NivelMinimo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_NivelMinimo.ImageIndex = CType(resources.GetObject("L_NivelMinimo.ImageIndex"), Integer)
        Me.L_NivelMinimo.ImeMode = CType(resources.GetObject("L_NivelMinimo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_NivelMinimo.Location = CType(resources.GetObject("L_NivelMinimo.Location"), System.Drawing.Point)
        Me.L_NivelMinimo.Name = "L_NivelMinimo"
        Me.L_NivelMinimo.RightToLeft = CType(resources.GetObject("L_NivelMinimo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_NivelMinimo.Size = CType(resources.GetObject("L_NivelMinimo.Size"), System.Drawing.Size)
        Me.L_NivelMinimo.TabIndex = CType(resources.GetObject("L_NivelMinimo.TabIndex"), Integer)
        Me.L_NivelMinimo.Text = resources.GetString("L_NivelMinimo.Text")
        Me.L_NivelMinimo.TextAlign = CType(resources.GetObject("L_NivelMinimo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_NivelMinimo.Visible = CType(resources.GetObject("L_NivelMinimo.Visible"), Boolean)
        '
        'L_Alarma
        '
        Me.L_Alarma.AccessibleDescription = resources.GetString("L_Alarma.AccessibleDescription")
        Me.L_Alarma.AccessibleName = resources.GetString("L_Alarma.AccessibleName")
        Me.L_Alarma.Anchor = CType(resources.GetObject("L_Alarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Alarma.AutoSize = CType(resources.GetObject("L_Alarma.AutoSize"), Boolean)
        Me.L_Alarma.Dock = CType(resources.GetObject("L_Alarma.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Alarma.Enabled = CType(resources.GetObject("L_Alarma.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.L_Alarma, resources.GetString("L_Alarma.Error"))
        Me.L_Alarma.Font = CType(resources.GetObject("L_Alarma.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.L_Alarma, CType(resources.GetObject("L_Alarma.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.L_Alarma, CType(resources.GetObject("L_Alarma.IconPadding"), Integer))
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
        'P_Top1
        '
        Me.P_Top1.AccessibleDescription = resources.GetString("P_Top1.AccessibleDescription")
        Me.P_Top1.AccessibleName = resources.GetString("P_Top1.AccessibleName")
        Me.P_Top1.Anchor = CType(resources.GetObject("P_Top1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Top1.AutoScroll = CType(resources.GetObject("P_Top1.AutoScroll"), Boolean)
        Me.P_Top1.AutoScrollMargin = CType(resources.GetObject("P_Top1.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Top1.AutoScrollMinSize = CType(resources.GetObject("P_Top1.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Top1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Top1.BackgroundImage = CType(resources.GetObject("P_Top1.BackgroundImage"), System.Drawing.Image)
        Me.P_Top1.Dock = CType(resources.GetObject("P_Top1.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Top1.DockPadding.Left = 2
        Me.P_Top1.DockPadding.Right = 2
        Me.P_Top1.Enabled = CType(resources.GetObject("P_Top1.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.P_Top1, resources.GetString("P_Top1.Error"))
        Me.P_Top1.Font = CType(resources.GetObject("P_Top1.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.P_Top1, CType(resources.GetObject("P_Top1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.P_Top1, CType(resources.GetObject("P_Top1.IconPadding"), Integer))
        Me.P_Top1.ImeMode = CType(resources.GetObject("P_Top1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top1.Location = CType(resources.GetObject("P_Top1.Location"), System.Drawing.Point)
        Me.P_Top1.Name = "P_Top1"
        Me.P_Top1.RightToLeft = CType(resources.GetObject("P_Top1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top1.Size = CType(resources.GetObject("P_Top1.Size"), System.Drawing.Size)
        Me.P_Top1.TabIndex = CType(resources.GetObject("P_Top1.TabIndex"), Integer)
        Me.P_Top1.Text = resources.GetString("P_Top1.Text")
        Me.P_Top1.Visible = CType(resources.GetObject("P_Top1.Visible"), Boolean)
        '
        'P_Top2
        '
        Me.P_Top2.AccessibleDescription = resources.GetString("P_Top2.AccessibleDescription")
        Me.P_Top2.AccessibleName = resources.GetString("P_Top2.AccessibleName")
        Me.P_Top2.Anchor = CType(resources.GetObject("P_Top2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Top2.AutoScroll = CType(resources.GetObject("P_Top2.AutoScroll"), Boolean)
        Me.P_Top2.AutoScrollMargin = CType(resources.GetObject("P_Top2.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Top2.AutoScrollMinSize = CType(resources.GetObject("P_Top2.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Top2.BackColor = System.Drawing.SystemColors.Window
        Me.P_Top2.BackgroundImage = CType(resources.GetObject("P_Top2.BackgroundImage"), System.Drawing.Image)
        Me.P_Top2.Dock = CType(resources.GetObject("P_Top2.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Top2.Enabled = CType(resources.GetObject("P_Top2.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.P_Top2, resources.GetString("P_Top2.Error"))
        Me.P_Top2.Font = CType(resources.GetObject("P_Top2.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.P_Top2, CType(resources.GetObject("P_Top2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.P_Top2, CType(resources.GetObject("P_Top2.IconPadding"), Integer))
        Me.P_Top2.ImeMode = CType(resources.GetObject("P_Top2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top2.Location = CType(resources.GetObject("P_Top2.Location"), System.Drawing.Point)
        Me.P_Top2.Name = "P_Top2"
        Me.P_Top2.RightToLeft = CType(resources.GetObject("P_Top2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top2.Size = CType(resources.GetObject("P_Top2.Size"), System.Drawing.Size)
        Me.P_Top2.TabIndex = CType(resources.GetObject("P_Top2.TabIndex"), Integer)
        Me.P_Top2.Text = resources.GetString("P_Top2.Text")
        Me.P_Top2.Visible = CType(resources.GetObject("P_Top2.Visible"), Boolean)
        '
        'P_Botones
        '
        Me.P_Botones.AccessibleDescription = resources.GetString("P_Botones.AccessibleDescription")
        Me.P_Botones.AccessibleName = resources.GetString("P_Botones.AccessibleName")
        Me.P_Botones.Anchor = CType(resources.GetObject("P_Botones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Botones.AutoScroll = CType(resources.GetObject("P_Botones.AutoScroll"), Boolean)
        Me.P_Botones.AutoScrollMargin = CType(resources.GetObject("P_Botones.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Botones.AutoScrollMinSize = CType(resources.GetObject("P_Botones.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Botones.BackgroundImage = CType(resources.GetObject("P_Botones.BackgroundImage"), System.Drawing.Image)
        Me.P_Botones.Controls.Add(Me.B_Cancelar)
        Me.P_Botones.Controls.Add(Me.B_Finalizar)
        Me.P_Botones.Dock = CType(resources.GetObject("P_Botones.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Botones.Enabled = CType(resources.GetObject("P_Botones.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.P_Botones, resources.GetString("P_Botones.Error"))
        Me.P_Botones.Font = CType(resources.GetObject("P_Botones.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.P_Botones, CType(resources.GetObject("P_Botones.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.P_Botones, CType(resources.GetObject("P_Botones.IconPadding"), Integer))
        Me.P_Botones.ImeMode = CType(resources.GetObject("P_Botones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Botones.Location = CType(resources.GetObject("P_Botones.Location"), System.Drawing.Point)
        Me.P_Botones.Name = "P_Botones"
        Me.P_Botones.RightToLeft = CType(resources.GetObject("P_Botones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Botones.Size = CType(resources.GetObject("P_Botones.Size"), System.Drawing.Size)
        Me.P_Botones.TabIndex = CType(resources.GetObject("P_Botones.TabIndex"), Integer)
        Me.P_Botones.Text = resources.GetString("P_Botones.Text")
        Me.P_Botones.Visible = CType(resources.GetObject("P_Botones.Visible"), Boolean)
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
        Me.ErrorProvider.SetError(Me.B_Cancelar, resources.GetString("B_Cancelar.Error"))
        Me.B_Cancelar.FlatStyle = CType(resources.GetObject("B_Cancelar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cancelar.Font = CType(resources.GetObject("B_Cancelar.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.B_Cancelar, CType(resources.GetObject("B_Cancelar.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.B_Cancelar, CType(resources.GetObject("B_Cancelar.IconPadding"), Integer))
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
        'B_Finalizar
        '
        Me.B_Finalizar.AccessibleDescription = resources.GetString("B_Finalizar.AccessibleDescription")
        Me.B_Finalizar.AccessibleName = resources.GetString("B_Finalizar.AccessibleName")
        Me.B_Finalizar.Anchor = CType(resources.GetObject("B_Finalizar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Finalizar.BackgroundImage = CType(resources.GetObject("B_Finalizar.BackgroundImage"), System.Drawing.Image)
        Me.B_Finalizar.Dock = CType(resources.GetObject("B_Finalizar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Finalizar.Enabled = CType(resources.GetObject("B_Finalizar.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.B_Finalizar, resources.GetString("B_Finalizar.Error"))
        Me.B_Finalizar.FlatStyle = CType(resources.GetObject("B_Finalizar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Finalizar.Font = CType(resources.GetObject("B_Finalizar.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.B_Finalizar, CType(resources.GetObject("B_Finalizar.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.B_Finalizar, CType(resources.GetObject("B_Finalizar.IconPadding"), Integer))
        Me.B_Finalizar.Image = CType(resources.GetObject("B_Finalizar.Image"), System.Drawing.Image)
        Me.B_Finalizar.ImageAlign = CType(resources.GetObject("B_Finalizar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Finalizar.ImageIndex = CType(resources.GetObject("B_Finalizar.ImageIndex"), Integer)
        Me.B_Finalizar.ImeMode = CType(resources.GetObject("B_Finalizar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Finalizar.Location = CType(resources.GetObject("B_Finalizar.Location"), System.Drawing.Point)
        Me.B_Finalizar.Name = "B_Finalizar"
        Me.B_Finalizar.RightToLeft = CType(resources.GetObject("B_Finalizar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Finalizar.Size = CType(resources.GetObject("B_Finalizar.Size"), System.Drawing.Size)
        Me.B_Finalizar.TabIndex = CType(resources.GetObject("B_Finalizar.TabIndex"), Integer)
        Me.B_Finalizar.Text = resources.GetString("B_Finalizar.Text")
        Me.B_Finalizar.TextAlign = CType(resources.GetObject("B_Finalizar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Finalizar.Visible = CType(resources.GetObject("B_Finalizar.Visible"), Boolean)
        '
        'P_Button2
        '
        Me.P_Button2.AccessibleDescription = resources.GetString("P_Button2.AccessibleDescription")
        Me.P_Button2.AccessibleName = resources.GetString("P_Button2.AccessibleName")
        Me.P_Button2.Anchor = CType(resources.GetObject("P_Button2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Button2.AutoScroll = CType(resources.GetObject("P_Button2.AutoScroll"), Boolean)
        Me.P_Button2.AutoScrollMargin = CType(resources.GetObject("P_Button2.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Button2.AutoScrollMinSize = CType(resources.GetObject("P_Button2.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Button2.BackColor = System.Drawing.SystemColors.Window
        Me.P_Button2.BackgroundImage = CType(resources.GetObject("P_Button2.BackgroundImage"), System.Drawing.Image)
        Me.P_Button2.Dock = CType(resources.GetObject("P_Button2.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Button2.Enabled = CType(resources.GetObject("P_Button2.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.P_Button2, resources.GetString("P_Button2.Error"))
        Me.P_Button2.Font = CType(resources.GetObject("P_Button2.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.P_Button2, CType(resources.GetObject("P_Button2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.P_Button2, CType(resources.GetObject("P_Button2.IconPadding"), Integer))
        Me.P_Button2.ImeMode = CType(resources.GetObject("P_Button2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Button2.Location = CType(resources.GetObject("P_Button2.Location"), System.Drawing.Point)
        Me.P_Button2.Name = "P_Button2"
        Me.P_Button2.RightToLeft = CType(resources.GetObject("P_Button2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Button2.Size = CType(resources.GetObject("P_Button2.Size"), System.Drawing.Size)
        Me.P_Button2.TabIndex = CType(resources.GetObject("P_Button2.TabIndex"), Integer)
        Me.P_Button2.Text = resources.GetString("P_Button2.Text")
        Me.P_Button2.Visible = CType(resources.GetObject("P_Button2.Visible"), Boolean)
        '
        'P_Button1
        '
        Me.P_Button1.AccessibleDescription = resources.GetString("P_Button1.AccessibleDescription")
        Me.P_Button1.AccessibleName = resources.GetString("P_Button1.AccessibleName")
        Me.P_Button1.Anchor = CType(resources.GetObject("P_Button1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Button1.AutoScroll = CType(resources.GetObject("P_Button1.AutoScroll"), Boolean)
        Me.P_Button1.AutoScrollMargin = CType(resources.GetObject("P_Button1.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Button1.AutoScrollMinSize = CType(resources.GetObject("P_Button1.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Button1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Button1.BackgroundImage = CType(resources.GetObject("P_Button1.BackgroundImage"), System.Drawing.Image)
        Me.P_Button1.Dock = CType(resources.GetObject("P_Button1.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Button1.Enabled = CType(resources.GetObject("P_Button1.Enabled"), Boolean)
        Me.ErrorProvider.SetError(Me.P_Button1, resources.GetString("P_Button1.Error"))
        Me.P_Button1.Font = CType(resources.GetObject("P_Button1.Font"), System.Drawing.Font)
        Me.ErrorProvider.SetIconAlignment(Me.P_Button1, CType(resources.GetObject("P_Button1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider.SetIconPadding(Me.P_Button1, CType(resources.GetObject("P_Button1.IconPadding"), Integer))
        Me.P_Button1.ImeMode = CType(resources.GetObject("P_Button1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Button1.Location = CType(resources.GetObject("P_Button1.Location"), System.Drawing.Point)
        Me.P_Button1.Name = "P_Button1"
        Me.P_Button1.RightToLeft = CType(resources.GetObject("P_Button1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Button1.Size = CType(resources.GetObject("P_Button1.Size"), System.Drawing.Size)
        Me.P_Button1.TabIndex = CType(resources.GetObject("P_Button1.TabIndex"), Integer)
        Me.P_Button1.Text = resources.GetString("P_Button1.Text")
        Me.P_Button1.Visible = CType(resources.GetObject("P_Button1.Visible"), Boolean)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = resources.GetString("OpenFileDialog.Filter")
        Me.OpenFileDialog.Title = resources.GetString("OpenFileDialog.Title")
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        Me.ErrorProvider.Icon = CType(resources.GetObject("ErrorProvider.Icon"), System.Drawing.Icon)
        '
        'FormMascaraCreate
        '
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
        Me.Controls.Add(Me.P_Button1)
        Me.Controls.Add(Me.P_Button2)
        Me.Controls.Add(Me.P_Botones)
        Me.Controls.Add(Me.P_Top2)
        Me.Controls.Add(Me.P_Top1)
        Me.Controls.Add(Me.Panel3)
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
        Me.Name = "FormMascaraCreate"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel3.ResumeLayout(False)
        CType(Me.NB_FecuenciaInferior, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_CantidadBandas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_PorcentajeAlarma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_PorcentajePeligro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_NivelMinimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_Botones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
