Partial Class FormEnvolvente
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEnvolvente))
        Me.NB_DuracionImpactos = New System.Windows.Forms.NumericUpDown
        Me.L_Impactosms = New System.Windows.Forms.Label
        Me.L_ImpactosDuracion = New System.Windows.Forms.Label
        Me.NB_FrecMax = New System.Windows.Forms.NumericUpDown
        Me.L_FmaxHz = New System.Windows.Forms.Label
        Me.L_FminHz = New System.Windows.Forms.Label
        Me.L_Fmax = New System.Windows.Forms.Label
        Me.L_Fmin = New System.Windows.Forms.Label
        Me.NB_FrecMin = New System.Windows.Forms.NumericUpDown
        Me.GB_Filtro = New System.Windows.Forms.GroupBox
        Me.GB_Impactos = New System.Windows.Forms.GroupBox
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Envolvente = New System.Windows.Forms.Panel
        Me.GB_Tipos = New System.Windows.Forms.GroupBox
        Me.RB_FiltroB = New System.Windows.Forms.RadioButton
        Me.RB_FiltroD = New System.Windows.Forms.RadioButton
        Me.RB_FiltroA = New System.Windows.Forms.RadioButton
        Me.RB_FiltroC = New System.Windows.Forms.RadioButton
        Me.RB_FiltroP = New System.Windows.Forms.RadioButton
        CType(Me.NB_DuracionImpactos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_FrecMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_FrecMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Filtro.SuspendLayout()
        Me.GB_Impactos.SuspendLayout()
        Me.P_Envolvente.SuspendLayout()
        Me.GB_Tipos.SuspendLayout()
        Me.SuspendLayout()
        '
        'NB_DuracionImpactos
        '
        Me.NB_DuracionImpactos.AccessibleDescription = resources.GetString("NB_DuracionImpactos.AccessibleDescription")
        Me.NB_DuracionImpactos.AccessibleName = resources.GetString("NB_DuracionImpactos.AccessibleName")
        Me.NB_DuracionImpactos.Anchor = CType(resources.GetObject("NB_DuracionImpactos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_DuracionImpactos.Dock = CType(resources.GetObject("NB_DuracionImpactos.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_DuracionImpactos.Enabled = CType(resources.GetObject("NB_DuracionImpactos.Enabled"), Boolean)
        Me.NB_DuracionImpactos.Font = CType(resources.GetObject("NB_DuracionImpactos.Font"), System.Drawing.Font)
        Me.NB_DuracionImpactos.ImeMode = CType(resources.GetObject("NB_DuracionImpactos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_DuracionImpactos.Location = CType(resources.GetObject("NB_DuracionImpactos.Location"), System.Drawing.Point)
        Me.NB_DuracionImpactos.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NB_DuracionImpactos.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_DuracionImpactos.Name = "NB_DuracionImpactos"
        Me.NB_DuracionImpactos.RightToLeft = CType(resources.GetObject("NB_DuracionImpactos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_DuracionImpactos.Size = CType(resources.GetObject("NB_DuracionImpactos.Size"), System.Drawing.Size)
        Me.NB_DuracionImpactos.TabIndex = CType(resources.GetObject("NB_DuracionImpactos.TabIndex"), Integer)
        Me.NB_DuracionImpactos.TextAlign = CType(resources.GetObject("NB_DuracionImpactos.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_DuracionImpactos.ThousandsSeparator = CType(resources.GetObject("NB_DuracionImpactos.ThousandsSeparator"), Boolean)
        Me.NB_DuracionImpactos.UpDownAlign = CType(resources.GetObject("NB_DuracionImpactos.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_DuracionImpactos.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_DuracionImpactos.Visible = CType(resources.GetObject("NB_DuracionImpactos.Visible"), Boolean)
        '
        'L_Impactosms
        '
        Me.L_Impactosms.AccessibleDescription = resources.GetString("L_Impactosms.AccessibleDescription")
        Me.L_Impactosms.AccessibleName = resources.GetString("L_Impactosms.AccessibleName")
        Me.L_Impactosms.Anchor = CType(resources.GetObject("L_Impactosms.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Impactosms.AutoSize = CType(resources.GetObject("L_Impactosms.AutoSize"), Boolean)
        Me.L_Impactosms.Dock = CType(resources.GetObject("L_Impactosms.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Impactosms.Enabled = CType(resources.GetObject("L_Impactosms.Enabled"), Boolean)
        Me.L_Impactosms.Font = CType(resources.GetObject("L_Impactosms.Font"), System.Drawing.Font)
        Me.L_Impactosms.Image = CType(resources.GetObject("L_Impactosms.Image"), System.Drawing.Image)
        Me.L_Impactosms.ImageAlign = CType(resources.GetObject("L_Impactosms.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Impactosms.ImageIndex = CType(resources.GetObject("L_Impactosms.ImageIndex"), Integer)
        Me.L_Impactosms.ImeMode = CType(resources.GetObject("L_Impactosms.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Impactosms.Location = CType(resources.GetObject("L_Impactosms.Location"), System.Drawing.Point)
        Me.L_Impactosms.Name = "L_Impactosms"
        Me.L_Impactosms.RightToLeft = CType(resources.GetObject("L_Impactosms.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Impactosms.Size = CType(resources.GetObject("L_Impactosms.Size"), System.Drawing.Size)
        Me.L_Impactosms.TabIndex = CType(resources.GetObject("L_Impactosms.TabIndex"), Integer)
        Me.L_Impactosms.Text = resources.GetString("L_Impactosms.Text")
        Me.L_Impactosms.TextAlign = CType(resources.GetObject("L_Impactosms.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Impactosms.Visible = CType(resources.GetObject("L_Impactosms.Visible"), Boolean)
        '
        'L_ImpactosDuracion
        '
        Me.L_ImpactosDuracion.AccessibleDescription = resources.GetString("L_ImpactosDuracion.AccessibleDescription")
        Me.L_ImpactosDuracion.AccessibleName = resources.GetString("L_ImpactosDuracion.AccessibleName")
        Me.L_ImpactosDuracion.Anchor = CType(resources.GetObject("L_ImpactosDuracion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ImpactosDuracion.AutoSize = CType(resources.GetObject("L_ImpactosDuracion.AutoSize"), Boolean)
        Me.L_ImpactosDuracion.Dock = CType(resources.GetObject("L_ImpactosDuracion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ImpactosDuracion.Enabled = CType(resources.GetObject("L_ImpactosDuracion.Enabled"), Boolean)
        Me.L_ImpactosDuracion.Font = CType(resources.GetObject("L_ImpactosDuracion.Font"), System.Drawing.Font)
        Me.L_ImpactosDuracion.Image = CType(resources.GetObject("L_ImpactosDuracion.Image"), System.Drawing.Image)
        Me.L_ImpactosDuracion.ImageAlign = CType(resources.GetObject("L_ImpactosDuracion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ImpactosDuracion.ImageIndex = CType(resources.GetObject("L_ImpactosDuracion.ImageIndex"), Integer)
        Me.L_ImpactosDuracion.ImeMode = CType(resources.GetObject("L_ImpactosDuracion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ImpactosDuracion.Location = CType(resources.GetObject("L_ImpactosDuracion.Location"), System.Drawing.Point)
        Me.L_ImpactosDuracion.Name = "L_ImpactosDuracion"
        Me.L_ImpactosDuracion.RightToLeft = CType(resources.GetObject("L_ImpactosDuracion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ImpactosDuracion.Size = CType(resources.GetObject("L_ImpactosDuracion.Size"), System.Drawing.Size)
        Me.L_ImpactosDuracion.TabIndex = CType(resources.GetObject("L_ImpactosDuracion.TabIndex"), Integer)
        Me.L_ImpactosDuracion.Text = resources.GetString("L_ImpactosDuracion.Text")
        Me.L_ImpactosDuracion.TextAlign = CType(resources.GetObject("L_ImpactosDuracion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_ImpactosDuracion.Visible = CType(resources.GetObject("L_ImpactosDuracion.Visible"), Boolean)
        '
        'NB_FrecMax
        '
        Me.NB_FrecMax.AccessibleDescription = resources.GetString("NB_FrecMax.AccessibleDescription")
        Me.NB_FrecMax.AccessibleName = resources.GetString("NB_FrecMax.AccessibleName")
        Me.NB_FrecMax.Anchor = CType(resources.GetObject("NB_FrecMax.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_FrecMax.Dock = CType(resources.GetObject("NB_FrecMax.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_FrecMax.Enabled = CType(resources.GetObject("NB_FrecMax.Enabled"), Boolean)
        Me.NB_FrecMax.Font = CType(resources.GetObject("NB_FrecMax.Font"), System.Drawing.Font)
        Me.NB_FrecMax.ImeMode = CType(resources.GetObject("NB_FrecMax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_FrecMax.Location = CType(resources.GetObject("NB_FrecMax.Location"), System.Drawing.Point)
        Me.NB_FrecMax.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NB_FrecMax.Name = "NB_FrecMax"
        Me.NB_FrecMax.RightToLeft = CType(resources.GetObject("NB_FrecMax.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_FrecMax.Size = CType(resources.GetObject("NB_FrecMax.Size"), System.Drawing.Size)
        Me.NB_FrecMax.TabIndex = CType(resources.GetObject("NB_FrecMax.TabIndex"), Integer)
        Me.NB_FrecMax.TextAlign = CType(resources.GetObject("NB_FrecMax.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_FrecMax.ThousandsSeparator = CType(resources.GetObject("NB_FrecMax.ThousandsSeparator"), Boolean)
        Me.NB_FrecMax.UpDownAlign = CType(resources.GetObject("NB_FrecMax.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_FrecMax.Visible = CType(resources.GetObject("NB_FrecMax.Visible"), Boolean)
        '
        'L_FmaxHz
        '
        Me.L_FmaxHz.AccessibleDescription = resources.GetString("L_FmaxHz.AccessibleDescription")
        Me.L_FmaxHz.AccessibleName = resources.GetString("L_FmaxHz.AccessibleName")
        Me.L_FmaxHz.Anchor = CType(resources.GetObject("L_FmaxHz.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FmaxHz.AutoSize = CType(resources.GetObject("L_FmaxHz.AutoSize"), Boolean)
        Me.L_FmaxHz.Dock = CType(resources.GetObject("L_FmaxHz.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FmaxHz.Enabled = CType(resources.GetObject("L_FmaxHz.Enabled"), Boolean)
        Me.L_FmaxHz.Font = CType(resources.GetObject("L_FmaxHz.Font"), System.Drawing.Font)
        Me.L_FmaxHz.Image = CType(resources.GetObject("L_FmaxHz.Image"), System.Drawing.Image)
        Me.L_FmaxHz.ImageAlign = CType(resources.GetObject("L_FmaxHz.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FmaxHz.ImageIndex = CType(resources.GetObject("L_FmaxHz.ImageIndex"), Integer)
        Me.L_FmaxHz.ImeMode = CType(resources.GetObject("L_FmaxHz.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FmaxHz.Location = CType(resources.GetObject("L_FmaxHz.Location"), System.Drawing.Point)
        Me.L_FmaxHz.Name = "L_FmaxHz"
        Me.L_FmaxHz.RightToLeft = CType(resources.GetObject("L_FmaxHz.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FmaxHz.Size = CType(resources.GetObject("L_FmaxHz.Size"), System.Drawing.Size)
        Me.L_FmaxHz.TabIndex = CType(resources.GetObject("L_FmaxHz.TabIndex"), Integer)
        Me.L_FmaxHz.Text = resources.GetString("L_FmaxHz.Text")
        Me.L_FmaxHz.TextAlign = CType(resources.GetObject("L_FmaxHz.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FmaxHz.Visible = CType(resources.GetObject("L_FmaxHz.Visible"), Boolean)
        '
        'L_FminHz
        '
        Me.L_FminHz.AccessibleDescription = resources.GetString("L_FminHz.AccessibleDescription")
        Me.L_FminHz.AccessibleName = resources.GetString("L_FminHz.AccessibleName")
        Me.L_FminHz.Anchor = CType(resources.GetObject("L_FminHz.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FminHz.AutoSize = CType(resources.GetObject("L_FminHz.AutoSize"), Boolean)
        Me.L_FminHz.Dock = CType(resources.GetObject("L_FminHz.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FminHz.Enabled = CType(resources.GetObject("L_FminHz.Enabled"), Boolean)
        Me.L_FminHz.Font = CType(resources.GetObject("L_FminHz.Font"), System.Drawing.Font)
        Me.L_FminHz.Image = CType(resources.GetObject("L_FminHz.Image"), System.Drawing.Image)
        Me.L_FminHz.ImageAlign = CType(resources.GetObject("L_FminHz.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FminHz.ImageIndex = CType(resources.GetObject("L_FminHz.ImageIndex"), Integer)
        Me.L_FminHz.ImeMode = CType(resources.GetObject("L_FminHz.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FminHz.Location = CType(resources.GetObject("L_FminHz.Location"), System.Drawing.Point)
        Me.L_FminHz.Name = "L_FminHz"
        Me.L_FminHz.RightToLeft = CType(resources.GetObject("L_FminHz.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FminHz.Size = CType(resources.GetObject("L_FminHz.Size"), System.Drawing.Size)
        Me.L_FminHz.TabIndex = CType(resources.GetObject("L_FminHz.TabIndex"), Integer)
        Me.L_FminHz.Text = resources.GetString("L_FminHz.Text")
        Me.L_FminHz.TextAlign = CType(resources.GetObject("L_FminHz.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FminHz.Visible = CType(resources.GetObject("L_FminHz.Visible"), Boolean)
        '
        'L_Fmax
        '
        Me.L_Fmax.AccessibleDescription = resources.GetString("L_Fmax.AccessibleDescription")
        Me.L_Fmax.AccessibleName = resources.GetString("L_Fmax.AccessibleName")
        Me.L_Fmax.Anchor = CType(resources.GetObject("L_Fmax.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fmax.AutoSize = CType(resources.GetObject("L_Fmax.AutoSize"), Boolean)
        Me.L_Fmax.Dock = CType(resources.GetObject("L_Fmax.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fmax.Enabled = CType(resources.GetObject("L_Fmax.Enabled"), Boolean)
        Me.L_Fmax.Font = CType(resources.GetObject("L_Fmax.Font"), System.Drawing.Font)
        Me.L_Fmax.Image = CType(resources.GetObject("L_Fmax.Image"), System.Drawing.Image)
        Me.L_Fmax.ImageAlign = CType(resources.GetObject("L_Fmax.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmax.ImageIndex = CType(resources.GetObject("L_Fmax.ImageIndex"), Integer)
        Me.L_Fmax.ImeMode = CType(resources.GetObject("L_Fmax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fmax.Location = CType(resources.GetObject("L_Fmax.Location"), System.Drawing.Point)
        Me.L_Fmax.Name = "L_Fmax"
        Me.L_Fmax.RightToLeft = CType(resources.GetObject("L_Fmax.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fmax.Size = CType(resources.GetObject("L_Fmax.Size"), System.Drawing.Size)
        Me.L_Fmax.TabIndex = CType(resources.GetObject("L_Fmax.TabIndex"), Integer)
        Me.L_Fmax.Text = resources.GetString("L_Fmax.Text")
        Me.L_Fmax.TextAlign = CType(resources.GetObject("L_Fmax.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmax.Visible = CType(resources.GetObject("L_Fmax.Visible"), Boolean)
        '
        'L_Fmin
        '
        Me.L_Fmin.AccessibleDescription = resources.GetString("L_Fmin.AccessibleDescription")
        Me.L_Fmin.AccessibleName = resources.GetString("L_Fmin.AccessibleName")
        Me.L_Fmin.Anchor = CType(resources.GetObject("L_Fmin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fmin.AutoSize = CType(resources.GetObject("L_Fmin.AutoSize"), Boolean)
        Me.L_Fmin.Dock = CType(resources.GetObject("L_Fmin.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fmin.Enabled = CType(resources.GetObject("L_Fmin.Enabled"), Boolean)
        Me.L_Fmin.Font = CType(resources.GetObject("L_Fmin.Font"), System.Drawing.Font)
        Me.L_Fmin.Image = CType(resources.GetObject("L_Fmin.Image"), System.Drawing.Image)
        Me.L_Fmin.ImageAlign = CType(resources.GetObject("L_Fmin.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmin.ImageIndex = CType(resources.GetObject("L_Fmin.ImageIndex"), Integer)
        Me.L_Fmin.ImeMode = CType(resources.GetObject("L_Fmin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fmin.Location = CType(resources.GetObject("L_Fmin.Location"), System.Drawing.Point)
        Me.L_Fmin.Name = "L_Fmin"
        Me.L_Fmin.RightToLeft = CType(resources.GetObject("L_Fmin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fmin.Size = CType(resources.GetObject("L_Fmin.Size"), System.Drawing.Size)
        Me.L_Fmin.TabIndex = CType(resources.GetObject("L_Fmin.TabIndex"), Integer)
        Me.L_Fmin.Text = resources.GetString("L_Fmin.Text")
        Me.L_Fmin.TextAlign = CType(resources.GetObject("L_Fmin.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmin.Visible = CType(resources.GetObject("L_Fmin.Visible"), Boolean)
        '
        'NB_FrecMin
        '
        Me.NB_FrecMin.AccessibleDescription = resources.GetString("NB_FrecMin.AccessibleDescription")
        Me.NB_FrecMin.AccessibleName = resources.GetString("NB_FrecMin.AccessibleName")
        Me.NB_FrecMin.Anchor = CType(resources.GetObject("NB_FrecMin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_FrecMin.Dock = CType(resources.GetObject("NB_FrecMin.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_FrecMin.Enabled = CType(resources.GetObject("NB_FrecMin.Enabled"), Boolean)
        Me.NB_FrecMin.Font = CType(resources.GetObject("NB_FrecMin.Font"), System.Drawing.Font)
        Me.NB_FrecMin.ImeMode = CType(resources.GetObject("NB_FrecMin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_FrecMin.Location = CType(resources.GetObject("NB_FrecMin.Location"), System.Drawing.Point)
        Me.NB_FrecMin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NB_FrecMin.Name = "NB_FrecMin"
        Me.NB_FrecMin.RightToLeft = CType(resources.GetObject("NB_FrecMin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_FrecMin.Size = CType(resources.GetObject("NB_FrecMin.Size"), System.Drawing.Size)
        Me.NB_FrecMin.TabIndex = CType(resources.GetObject("NB_FrecMin.TabIndex"), Integer)
        Me.NB_FrecMin.TextAlign = CType(resources.GetObject("NB_FrecMin.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_FrecMin.ThousandsSeparator = CType(resources.GetObject("NB_FrecMin.ThousandsSeparator"), Boolean)
        Me.NB_FrecMin.UpDownAlign = CType(resources.GetObject("NB_FrecMin.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_FrecMin.Visible = CType(resources.GetObject("NB_FrecMin.Visible"), Boolean)
        '
        'GB_Filtro
        '
        Me.GB_Filtro.AccessibleDescription = resources.GetString("GB_Filtro.AccessibleDescription")
        Me.GB_Filtro.AccessibleName = resources.GetString("GB_Filtro.AccessibleName")
        Me.GB_Filtro.Anchor = CType(resources.GetObject("GB_Filtro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Filtro.BackgroundImage = CType(resources.GetObject("GB_Filtro.BackgroundImage"), System.Drawing.Image)
        Me.GB_Filtro.Controls.Add(Me.L_Fmin)
        Me.GB_Filtro.Controls.Add(Me.L_Fmax)
        Me.GB_Filtro.Controls.Add(Me.NB_FrecMin)
        Me.GB_Filtro.Controls.Add(Me.NB_FrecMax)
        Me.GB_Filtro.Controls.Add(Me.L_FminHz)
        Me.GB_Filtro.Controls.Add(Me.L_FmaxHz)
        Me.GB_Filtro.Dock = CType(resources.GetObject("GB_Filtro.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Filtro.Enabled = CType(resources.GetObject("GB_Filtro.Enabled"), Boolean)
        Me.GB_Filtro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Filtro.Font = CType(resources.GetObject("GB_Filtro.Font"), System.Drawing.Font)
        Me.GB_Filtro.ImeMode = CType(resources.GetObject("GB_Filtro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Filtro.Location = CType(resources.GetObject("GB_Filtro.Location"), System.Drawing.Point)
        Me.GB_Filtro.Name = "GB_Filtro"
        Me.GB_Filtro.RightToLeft = CType(resources.GetObject("GB_Filtro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Filtro.Size = CType(resources.GetObject("GB_Filtro.Size"), System.Drawing.Size)
        Me.GB_Filtro.TabIndex = CType(resources.GetObject("GB_Filtro.TabIndex"), Integer)
        Me.GB_Filtro.TabStop = False
        Me.GB_Filtro.Text = resources.GetString("GB_Filtro.Text")
        Me.GB_Filtro.Visible = CType(resources.GetObject("GB_Filtro.Visible"), Boolean)
        '
        'GB_Impactos
        '
        Me.GB_Impactos.AccessibleDescription = resources.GetString("GB_Impactos.AccessibleDescription")
        Me.GB_Impactos.AccessibleName = resources.GetString("GB_Impactos.AccessibleName")
        Me.GB_Impactos.Anchor = CType(resources.GetObject("GB_Impactos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Impactos.BackgroundImage = CType(resources.GetObject("GB_Impactos.BackgroundImage"), System.Drawing.Image)
        Me.GB_Impactos.Controls.Add(Me.L_ImpactosDuracion)
        Me.GB_Impactos.Controls.Add(Me.NB_DuracionImpactos)
        Me.GB_Impactos.Controls.Add(Me.L_Impactosms)
        Me.GB_Impactos.Dock = CType(resources.GetObject("GB_Impactos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Impactos.Enabled = CType(resources.GetObject("GB_Impactos.Enabled"), Boolean)
        Me.GB_Impactos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Impactos.Font = CType(resources.GetObject("GB_Impactos.Font"), System.Drawing.Font)
        Me.GB_Impactos.ImeMode = CType(resources.GetObject("GB_Impactos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Impactos.Location = CType(resources.GetObject("GB_Impactos.Location"), System.Drawing.Point)
        Me.GB_Impactos.Name = "GB_Impactos"
        Me.GB_Impactos.RightToLeft = CType(resources.GetObject("GB_Impactos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Impactos.Size = CType(resources.GetObject("GB_Impactos.Size"), System.Drawing.Size)
        Me.GB_Impactos.TabIndex = CType(resources.GetObject("GB_Impactos.TabIndex"), Integer)
        Me.GB_Impactos.TabStop = False
        Me.GB_Impactos.Text = resources.GetString("GB_Impactos.Text")
        Me.GB_Impactos.Visible = CType(resources.GetObject("GB_Impactos.Visible"), Boolean)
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
        'P_Envolvente
        '
        Me.P_Envolvente.AccessibleDescription = resources.GetString("P_Envolvente.AccessibleDescription")
        Me.P_Envolvente.AccessibleName = resources.GetString("P_Envolvente.AccessibleName")
        Me.P_Envolvente.Anchor = CType(resources.GetObject("P_Envolvente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Envolvente.AutoScroll = CType(resources.GetObject("P_Envolvente.AutoScroll"), Boolean)
        Me.P_Envolvente.AutoScrollMargin = CType(resources.GetObject("P_Envolvente.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Envolvente.AutoScrollMinSize = CType(resources.GetObject("P_Envolvente.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Envolvente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Envolvente.BackgroundImage = CType(resources.GetObject("P_Envolvente.BackgroundImage"), System.Drawing.Image)
        Me.P_Envolvente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Envolvente.Controls.Add(Me.GB_Tipos)
        Me.P_Envolvente.Controls.Add(Me.GB_Impactos)
        Me.P_Envolvente.Controls.Add(Me.GB_Filtro)
        Me.P_Envolvente.Dock = CType(resources.GetObject("P_Envolvente.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Envolvente.Enabled = CType(resources.GetObject("P_Envolvente.Enabled"), Boolean)
        Me.P_Envolvente.Font = CType(resources.GetObject("P_Envolvente.Font"), System.Drawing.Font)
        Me.P_Envolvente.ImeMode = CType(resources.GetObject("P_Envolvente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Envolvente.Location = CType(resources.GetObject("P_Envolvente.Location"), System.Drawing.Point)
        Me.P_Envolvente.Name = "P_Envolvente"
        Me.P_Envolvente.RightToLeft = CType(resources.GetObject("P_Envolvente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Envolvente.Size = CType(resources.GetObject("P_Envolvente.Size"), System.Drawing.Size)
        Me.P_Envolvente.TabIndex = CType(resources.GetObject("P_Envolvente.TabIndex"), Integer)
        Me.P_Envolvente.Text = resources.GetString("P_Envolvente.Text")
        Me.P_Envolvente.Visible = CType(resources.GetObject("P_Envolvente.Visible"), Boolean)
        '
        'GB_Tipos
        '
        Me.GB_Tipos.AccessibleDescription = resources.GetString("GB_Tipos.AccessibleDescription")
        Me.GB_Tipos.AccessibleName = resources.GetString("GB_Tipos.AccessibleName")
        Me.GB_Tipos.Anchor = CType(resources.GetObject("GB_Tipos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Tipos.BackgroundImage = CType(resources.GetObject("GB_Tipos.BackgroundImage"), System.Drawing.Image)
        Me.GB_Tipos.Controls.Add(Me.RB_FiltroB)
        Me.GB_Tipos.Controls.Add(Me.RB_FiltroD)
        Me.GB_Tipos.Controls.Add(Me.RB_FiltroA)
        Me.GB_Tipos.Controls.Add(Me.RB_FiltroC)
        Me.GB_Tipos.Controls.Add(Me.RB_FiltroP)
        Me.GB_Tipos.Dock = CType(resources.GetObject("GB_Tipos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Tipos.Enabled = CType(resources.GetObject("GB_Tipos.Enabled"), Boolean)
        Me.GB_Tipos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Tipos.Font = CType(resources.GetObject("GB_Tipos.Font"), System.Drawing.Font)
        Me.GB_Tipos.ImeMode = CType(resources.GetObject("GB_Tipos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Tipos.Location = CType(resources.GetObject("GB_Tipos.Location"), System.Drawing.Point)
        Me.GB_Tipos.Name = "GB_Tipos"
        Me.GB_Tipos.RightToLeft = CType(resources.GetObject("GB_Tipos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Tipos.Size = CType(resources.GetObject("GB_Tipos.Size"), System.Drawing.Size)
        Me.GB_Tipos.TabIndex = CType(resources.GetObject("GB_Tipos.TabIndex"), Integer)
        Me.GB_Tipos.TabStop = False
        Me.GB_Tipos.Text = resources.GetString("GB_Tipos.Text")
        Me.GB_Tipos.Visible = CType(resources.GetObject("GB_Tipos.Visible"), Boolean)
        '
        'RB_FiltroB
        '
        Me.RB_FiltroB.AccessibleDescription = resources.GetString("RB_FiltroB.AccessibleDescription")
        Me.RB_FiltroB.AccessibleName = resources.GetString("RB_FiltroB.AccessibleName")
        Me.RB_FiltroB.Anchor = CType(resources.GetObject("RB_FiltroB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_FiltroB.Appearance = CType(resources.GetObject("RB_FiltroB.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_FiltroB.BackgroundImage = CType(resources.GetObject("RB_FiltroB.BackgroundImage"), System.Drawing.Image)
        Me.RB_FiltroB.CheckAlign = CType(resources.GetObject("RB_FiltroB.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroB.Dock = CType(resources.GetObject("RB_FiltroB.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_FiltroB.Enabled = CType(resources.GetObject("RB_FiltroB.Enabled"), Boolean)
        Me.RB_FiltroB.FlatStyle = CType(resources.GetObject("RB_FiltroB.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_FiltroB.Font = CType(resources.GetObject("RB_FiltroB.Font"), System.Drawing.Font)
        Me.RB_FiltroB.Image = CType(resources.GetObject("RB_FiltroB.Image"), System.Drawing.Image)
        Me.RB_FiltroB.ImageAlign = CType(resources.GetObject("RB_FiltroB.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroB.ImageIndex = CType(resources.GetObject("RB_FiltroB.ImageIndex"), Integer)
        Me.RB_FiltroB.ImeMode = CType(resources.GetObject("RB_FiltroB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_FiltroB.Location = CType(resources.GetObject("RB_FiltroB.Location"), System.Drawing.Point)
        Me.RB_FiltroB.Name = "RB_FiltroB"
        Me.RB_FiltroB.RightToLeft = CType(resources.GetObject("RB_FiltroB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_FiltroB.Size = CType(resources.GetObject("RB_FiltroB.Size"), System.Drawing.Size)
        Me.RB_FiltroB.TabIndex = CType(resources.GetObject("RB_FiltroB.TabIndex"), Integer)
        Me.RB_FiltroB.Text = resources.GetString("RB_FiltroB.Text")
        Me.RB_FiltroB.TextAlign = CType(resources.GetObject("RB_FiltroB.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroB.Visible = CType(resources.GetObject("RB_FiltroB.Visible"), Boolean)
        '
        'RB_FiltroD
        '
        Me.RB_FiltroD.AccessibleDescription = resources.GetString("RB_FiltroD.AccessibleDescription")
        Me.RB_FiltroD.AccessibleName = resources.GetString("RB_FiltroD.AccessibleName")
        Me.RB_FiltroD.Anchor = CType(resources.GetObject("RB_FiltroD.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_FiltroD.Appearance = CType(resources.GetObject("RB_FiltroD.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_FiltroD.BackgroundImage = CType(resources.GetObject("RB_FiltroD.BackgroundImage"), System.Drawing.Image)
        Me.RB_FiltroD.CheckAlign = CType(resources.GetObject("RB_FiltroD.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroD.Dock = CType(resources.GetObject("RB_FiltroD.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_FiltroD.Enabled = CType(resources.GetObject("RB_FiltroD.Enabled"), Boolean)
        Me.RB_FiltroD.FlatStyle = CType(resources.GetObject("RB_FiltroD.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_FiltroD.Font = CType(resources.GetObject("RB_FiltroD.Font"), System.Drawing.Font)
        Me.RB_FiltroD.Image = CType(resources.GetObject("RB_FiltroD.Image"), System.Drawing.Image)
        Me.RB_FiltroD.ImageAlign = CType(resources.GetObject("RB_FiltroD.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroD.ImageIndex = CType(resources.GetObject("RB_FiltroD.ImageIndex"), Integer)
        Me.RB_FiltroD.ImeMode = CType(resources.GetObject("RB_FiltroD.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_FiltroD.Location = CType(resources.GetObject("RB_FiltroD.Location"), System.Drawing.Point)
        Me.RB_FiltroD.Name = "RB_FiltroD"
        Me.RB_FiltroD.RightToLeft = CType(resources.GetObject("RB_FiltroD.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_FiltroD.Size = CType(resources.GetObject("RB_FiltroD.Size"), System.Drawing.Size)
        Me.RB_FiltroD.TabIndex = CType(resources.GetObject("RB_FiltroD.TabIndex"), Integer)
        Me.RB_FiltroD.Text = resources.GetString("RB_FiltroD.Text")
        Me.RB_FiltroD.TextAlign = CType(resources.GetObject("RB_FiltroD.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroD.Visible = CType(resources.GetObject("RB_FiltroD.Visible"), Boolean)
        '
        'RB_FiltroA
        '
        Me.RB_FiltroA.AccessibleDescription = resources.GetString("RB_FiltroA.AccessibleDescription")
        Me.RB_FiltroA.AccessibleName = resources.GetString("RB_FiltroA.AccessibleName")
        Me.RB_FiltroA.Anchor = CType(resources.GetObject("RB_FiltroA.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_FiltroA.Appearance = CType(resources.GetObject("RB_FiltroA.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_FiltroA.BackgroundImage = CType(resources.GetObject("RB_FiltroA.BackgroundImage"), System.Drawing.Image)
        Me.RB_FiltroA.CheckAlign = CType(resources.GetObject("RB_FiltroA.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroA.Dock = CType(resources.GetObject("RB_FiltroA.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_FiltroA.Enabled = CType(resources.GetObject("RB_FiltroA.Enabled"), Boolean)
        Me.RB_FiltroA.FlatStyle = CType(resources.GetObject("RB_FiltroA.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_FiltroA.Font = CType(resources.GetObject("RB_FiltroA.Font"), System.Drawing.Font)
        Me.RB_FiltroA.Image = CType(resources.GetObject("RB_FiltroA.Image"), System.Drawing.Image)
        Me.RB_FiltroA.ImageAlign = CType(resources.GetObject("RB_FiltroA.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroA.ImageIndex = CType(resources.GetObject("RB_FiltroA.ImageIndex"), Integer)
        Me.RB_FiltroA.ImeMode = CType(resources.GetObject("RB_FiltroA.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_FiltroA.Location = CType(resources.GetObject("RB_FiltroA.Location"), System.Drawing.Point)
        Me.RB_FiltroA.Name = "RB_FiltroA"
        Me.RB_FiltroA.RightToLeft = CType(resources.GetObject("RB_FiltroA.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_FiltroA.Size = CType(resources.GetObject("RB_FiltroA.Size"), System.Drawing.Size)
        Me.RB_FiltroA.TabIndex = CType(resources.GetObject("RB_FiltroA.TabIndex"), Integer)
        Me.RB_FiltroA.Text = resources.GetString("RB_FiltroA.Text")
        Me.RB_FiltroA.TextAlign = CType(resources.GetObject("RB_FiltroA.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroA.Visible = CType(resources.GetObject("RB_FiltroA.Visible"), Boolean)
        '
        'RB_FiltroC
        '
        Me.RB_FiltroC.AccessibleDescription = resources.GetString("RB_FiltroC.AccessibleDescription")
        Me.RB_FiltroC.AccessibleName = resources.GetString("RB_FiltroC.AccessibleName")
        Me.RB_FiltroC.Anchor = CType(resources.GetObject("RB_FiltroC.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_FiltroC.Appearance = CType(resources.GetObject("RB_FiltroC.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_FiltroC.BackgroundImage = CType(resources.GetObject("RB_FiltroC.BackgroundImage"), System.Drawing.Image)
        Me.RB_FiltroC.CheckAlign = CType(resources.GetObject("RB_FiltroC.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroC.Dock = CType(resources.GetObject("RB_FiltroC.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_FiltroC.Enabled = CType(resources.GetObject("RB_FiltroC.Enabled"), Boolean)
        Me.RB_FiltroC.FlatStyle = CType(resources.GetObject("RB_FiltroC.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_FiltroC.Font = CType(resources.GetObject("RB_FiltroC.Font"), System.Drawing.Font)
        Me.RB_FiltroC.Image = CType(resources.GetObject("RB_FiltroC.Image"), System.Drawing.Image)
        Me.RB_FiltroC.ImageAlign = CType(resources.GetObject("RB_FiltroC.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroC.ImageIndex = CType(resources.GetObject("RB_FiltroC.ImageIndex"), Integer)
        Me.RB_FiltroC.ImeMode = CType(resources.GetObject("RB_FiltroC.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_FiltroC.Location = CType(resources.GetObject("RB_FiltroC.Location"), System.Drawing.Point)
        Me.RB_FiltroC.Name = "RB_FiltroC"
        Me.RB_FiltroC.RightToLeft = CType(resources.GetObject("RB_FiltroC.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_FiltroC.Size = CType(resources.GetObject("RB_FiltroC.Size"), System.Drawing.Size)
        Me.RB_FiltroC.TabIndex = CType(resources.GetObject("RB_FiltroC.TabIndex"), Integer)
        Me.RB_FiltroC.Text = resources.GetString("RB_FiltroC.Text")
        Me.RB_FiltroC.TextAlign = CType(resources.GetObject("RB_FiltroC.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroC.Visible = CType(resources.GetObject("RB_FiltroC.Visible"), Boolean)
        '
        'RB_FiltroP
        '
        Me.RB_FiltroP.AccessibleDescription = resources.GetString("RB_FiltroP.AccessibleDescription")
        Me.RB_FiltroP.AccessibleName = resources.GetString("RB_FiltroP.AccessibleName")
        Me.RB_FiltroP.Anchor = CType(resources.GetObject("RB_FiltroP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_FiltroP.Appearance = CType(resources.GetObject("RB_FiltroP.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_FiltroP.BackgroundImage = CType(resources.GetObject("RB_FiltroP.BackgroundImage"), System.Drawing.Image)
        Me.RB_FiltroP.CheckAlign = CType(resources.GetObject("RB_FiltroP.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroP.Dock = CType(resources.GetObject("RB_FiltroP.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_FiltroP.Enabled = CType(resources.GetObject("RB_FiltroP.Enabled"), Boolean)
        Me.RB_FiltroP.FlatStyle = CType(resources.GetObject("RB_FiltroP.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_FiltroP.Font = CType(resources.GetObject("RB_FiltroP.Font"), System.Drawing.Font)
        Me.RB_FiltroP.Image = CType(resources.GetObject("RB_FiltroP.Image"), System.Drawing.Image)
        Me.RB_FiltroP.ImageAlign = CType(resources.GetObject("RB_FiltroP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroP.ImageIndex = CType(resources.GetObject("RB_FiltroP.ImageIndex"), Integer)
        Me.RB_FiltroP.ImeMode = CType(resources.GetObject("RB_FiltroP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_FiltroP.Location = CType(resources.GetObject("RB_FiltroP.Location"), System.Drawing.Point)
        Me.RB_FiltroP.Name = "RB_FiltroP"
        Me.RB_FiltroP.RightToLeft = CType(resources.GetObject("RB_FiltroP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_FiltroP.Size = CType(resources.GetObject("RB_FiltroP.Size"), System.Drawing.Size)
        Me.RB_FiltroP.TabIndex = CType(resources.GetObject("RB_FiltroP.TabIndex"), Integer)
        Me.RB_FiltroP.Text = resources.GetString("RB_FiltroP.Text")
        Me.RB_FiltroP.TextAlign = CType(resources.GetObject("RB_FiltroP.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_FiltroP.Visible = CType(resources.GetObject("RB_FiltroP.Visible"), Boolean)
        '
        'FormEnvolvente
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
        Me.Controls.Add(Me.P_Envolvente)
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
        Me.Name = "FormEnvolvente"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.NB_DuracionImpactos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_FrecMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_FrecMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Filtro.ResumeLayout(False)
        Me.GB_Impactos.ResumeLayout(False)
        Me.P_Envolvente.ResumeLayout(False)
        Me.GB_Tipos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents NB_DuracionImpactos As System.Windows.Forms.NumericUpDown
    Private WithEvents L_Impactosms As System.Windows.Forms.Label
    Private WithEvents L_ImpactosDuracion As System.Windows.Forms.Label
    Private WithEvents NB_FrecMax As System.Windows.Forms.NumericUpDown
    Private WithEvents L_FmaxHz As System.Windows.Forms.Label
    Private WithEvents L_FminHz As System.Windows.Forms.Label
    Private WithEvents L_Fmax As System.Windows.Forms.Label
    Private WithEvents L_Fmin As System.Windows.Forms.Label
    Private WithEvents NB_FrecMin As System.Windows.Forms.NumericUpDown
    Private WithEvents GB_Filtro As System.Windows.Forms.GroupBox
    Private WithEvents GB_Impactos As System.Windows.Forms.GroupBox
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents P_Envolvente As System.Windows.Forms.Panel
    Private WithEvents RB_FiltroA As System.Windows.Forms.RadioButton
    Private WithEvents RB_FiltroB As System.Windows.Forms.RadioButton
    Private WithEvents RB_FiltroC As System.Windows.Forms.RadioButton
    Private WithEvents RB_FiltroD As System.Windows.Forms.RadioButton
    Private WithEvents RB_FiltroP As System.Windows.Forms.RadioButton
    Private WithEvents GB_Tipos As System.Windows.Forms.GroupBox
    Private WithEvents B_Aceptar As System.Windows.Forms.Button

End Class
