Partial Class FormPuntoDeCorriente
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

    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents GB_Corriente As System.Windows.Forms.GroupBox
    Private WithEvents L_UnidadHH As System.Windows.Forms.Label
    Private WithEvents L_UnidadH As System.Windows.Forms.Label
    Private WithEvents L_Peligro As System.Windows.Forms.Label
    Private WithEvents L_Alarma As System.Windows.Forms.Label
    Private WithEvents P_Corriente As System.Windows.Forms.Panel
    Private WithEvents L_Numero As System.Windows.Forms.Label
    Private WithEvents NB_Numero As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_CorrienteHH As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_CorrienteH As System.Windows.Forms.NumericUpDown
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPuntoDeCorriente))
        Me.GB_Corriente = New System.Windows.Forms.GroupBox
        Me.NB_CorrienteH = New System.Windows.Forms.NumericUpDown
        Me.NB_CorrienteHH = New System.Windows.Forms.NumericUpDown
        Me.L_UnidadHH = New System.Windows.Forms.Label
        Me.L_UnidadH = New System.Windows.Forms.Label
        Me.L_Peligro = New System.Windows.Forms.Label
        Me.L_Alarma = New System.Windows.Forms.Label
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Corriente = New System.Windows.Forms.Panel
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.NB_Numero = New System.Windows.Forms.NumericUpDown
        Me.L_Numero = New System.Windows.Forms.Label
        Me.GB_Corriente.SuspendLayout()
        CType(Me.NB_CorrienteH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_CorrienteHH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_Corriente.SuspendLayout()
        CType(Me.NB_Numero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GB_Corriente
        '
        Me.GB_Corriente.AccessibleDescription = resources.GetString("GB_Corriente.AccessibleDescription")
        Me.GB_Corriente.AccessibleName = resources.GetString("GB_Corriente.AccessibleName")
        Me.GB_Corriente.Anchor = CType(resources.GetObject("GB_Corriente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Corriente.BackgroundImage = CType(resources.GetObject("GB_Corriente.BackgroundImage"), System.Drawing.Image)
        Me.GB_Corriente.Controls.Add(Me.NB_CorrienteH)
        Me.GB_Corriente.Controls.Add(Me.NB_CorrienteHH)
        Me.GB_Corriente.Controls.Add(Me.L_UnidadHH)
        Me.GB_Corriente.Controls.Add(Me.L_UnidadH)
        Me.GB_Corriente.Controls.Add(Me.L_Peligro)
        Me.GB_Corriente.Controls.Add(Me.L_Alarma)
        Me.GB_Corriente.Dock = CType(resources.GetObject("GB_Corriente.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Corriente.Enabled = CType(resources.GetObject("GB_Corriente.Enabled"), Boolean)
        Me.GB_Corriente.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Corriente.Font = CType(resources.GetObject("GB_Corriente.Font"), System.Drawing.Font)
        Me.GB_Corriente.ImeMode = CType(resources.GetObject("GB_Corriente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Corriente.Location = CType(resources.GetObject("GB_Corriente.Location"), System.Drawing.Point)
        Me.GB_Corriente.Name = "GB_Corriente"
        Me.GB_Corriente.RightToLeft = CType(resources.GetObject("GB_Corriente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Corriente.Size = CType(resources.GetObject("GB_Corriente.Size"), System.Drawing.Size)
        Me.GB_Corriente.TabIndex = CType(resources.GetObject("GB_Corriente.TabIndex"), Integer)
        Me.GB_Corriente.TabStop = False
        Me.GB_Corriente.Text = resources.GetString("GB_Corriente.Text")
        Me.GB_Corriente.Visible = CType(resources.GetObject("GB_Corriente.Visible"), Boolean)
        '
        'NB_CorrienteH
        '
        Me.NB_CorrienteH.AccessibleDescription = resources.GetString("NB_CorrienteH.AccessibleDescription")
        Me.NB_CorrienteH.AccessibleName = resources.GetString("NB_CorrienteH.AccessibleName")
        Me.NB_CorrienteH.Anchor = CType(resources.GetObject("NB_CorrienteH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_CorrienteH.DecimalPlaces = 1
        Me.NB_CorrienteH.Dock = CType(resources.GetObject("NB_CorrienteH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_CorrienteH.Enabled = CType(resources.GetObject("NB_CorrienteH.Enabled"), Boolean)
        Me.NB_CorrienteH.Font = CType(resources.GetObject("NB_CorrienteH.Font"), System.Drawing.Font)
        Me.NB_CorrienteH.ImeMode = CType(resources.GetObject("NB_CorrienteH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_CorrienteH.Location = CType(resources.GetObject("NB_CorrienteH.Location"), System.Drawing.Point)
        Me.NB_CorrienteH.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_CorrienteH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_CorrienteH.Name = "NB_CorrienteH"
        Me.NB_CorrienteH.RightToLeft = CType(resources.GetObject("NB_CorrienteH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_CorrienteH.Size = CType(resources.GetObject("NB_CorrienteH.Size"), System.Drawing.Size)
        Me.NB_CorrienteH.TabIndex = CType(resources.GetObject("NB_CorrienteH.TabIndex"), Integer)
        Me.NB_CorrienteH.TextAlign = CType(resources.GetObject("NB_CorrienteH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_CorrienteH.ThousandsSeparator = CType(resources.GetObject("NB_CorrienteH.ThousandsSeparator"), Boolean)
        Me.NB_CorrienteH.UpDownAlign = CType(resources.GetObject("NB_CorrienteH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_CorrienteH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_CorrienteH.Visible = CType(resources.GetObject("NB_CorrienteH.Visible"), Boolean)
        '
        'NB_CorrienteHH
        '
        Me.NB_CorrienteHH.AccessibleDescription = resources.GetString("NB_CorrienteHH.AccessibleDescription")
        Me.NB_CorrienteHH.AccessibleName = resources.GetString("NB_CorrienteHH.AccessibleName")
        Me.NB_CorrienteHH.Anchor = CType(resources.GetObject("NB_CorrienteHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_CorrienteHH.DecimalPlaces = 1
        Me.NB_CorrienteHH.Dock = CType(resources.GetObject("NB_CorrienteHH.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_CorrienteHH.Enabled = CType(resources.GetObject("NB_CorrienteHH.Enabled"), Boolean)
        Me.NB_CorrienteHH.Font = CType(resources.GetObject("NB_CorrienteHH.Font"), System.Drawing.Font)
        Me.NB_CorrienteHH.ImeMode = CType(resources.GetObject("NB_CorrienteHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_CorrienteHH.Location = CType(resources.GetObject("NB_CorrienteHH.Location"), System.Drawing.Point)
        Me.NB_CorrienteHH.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_CorrienteHH.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_CorrienteHH.Name = "NB_CorrienteHH"
        Me.NB_CorrienteHH.RightToLeft = CType(resources.GetObject("NB_CorrienteHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_CorrienteHH.Size = CType(resources.GetObject("NB_CorrienteHH.Size"), System.Drawing.Size)
        Me.NB_CorrienteHH.TabIndex = CType(resources.GetObject("NB_CorrienteHH.TabIndex"), Integer)
        Me.NB_CorrienteHH.TextAlign = CType(resources.GetObject("NB_CorrienteHH.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_CorrienteHH.ThousandsSeparator = CType(resources.GetObject("NB_CorrienteHH.ThousandsSeparator"), Boolean)
        Me.NB_CorrienteHH.UpDownAlign = CType(resources.GetObject("NB_CorrienteHH.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_CorrienteHH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_CorrienteHH.Visible = CType(resources.GetObject("NB_CorrienteHH.Visible"), Boolean)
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
        'P_Corriente
        '
        Me.P_Corriente.AccessibleDescription = resources.GetString("P_Corriente.AccessibleDescription")
        Me.P_Corriente.AccessibleName = resources.GetString("P_Corriente.AccessibleName")
        Me.P_Corriente.Anchor = CType(resources.GetObject("P_Corriente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Corriente.AutoScroll = CType(resources.GetObject("P_Corriente.AutoScroll"), Boolean)
        Me.P_Corriente.AutoScrollMargin = CType(resources.GetObject("P_Corriente.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Corriente.AutoScrollMinSize = CType(resources.GetObject("P_Corriente.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Corriente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Corriente.BackgroundImage = CType(resources.GetObject("P_Corriente.BackgroundImage"), System.Drawing.Image)
        Me.P_Corriente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Corriente.Controls.Add(Me.TB_Nombre)
        Me.P_Corriente.Controls.Add(Me.L_Nombre)
        Me.P_Corriente.Controls.Add(Me.NB_Numero)
        Me.P_Corriente.Controls.Add(Me.L_Numero)
        Me.P_Corriente.Controls.Add(Me.GB_Corriente)
        Me.P_Corriente.Dock = CType(resources.GetObject("P_Corriente.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Corriente.Enabled = CType(resources.GetObject("P_Corriente.Enabled"), Boolean)
        Me.P_Corriente.Font = CType(resources.GetObject("P_Corriente.Font"), System.Drawing.Font)
        Me.P_Corriente.ImeMode = CType(resources.GetObject("P_Corriente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Corriente.Location = CType(resources.GetObject("P_Corriente.Location"), System.Drawing.Point)
        Me.P_Corriente.Name = "P_Corriente"
        Me.P_Corriente.RightToLeft = CType(resources.GetObject("P_Corriente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Corriente.Size = CType(resources.GetObject("P_Corriente.Size"), System.Drawing.Size)
        Me.P_Corriente.TabIndex = CType(resources.GetObject("P_Corriente.TabIndex"), Integer)
        Me.P_Corriente.Text = resources.GetString("P_Corriente.Text")
        Me.P_Corriente.Visible = CType(resources.GetObject("P_Corriente.Visible"), Boolean)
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
        Me.L_Nombre.BackColor = System.Drawing.Color.WhiteSmoke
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
        'FormPuntoDeCorriente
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
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.P_Corriente)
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
        Me.Name = "FormPuntoDeCorriente"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB_Corriente.ResumeLayout(False)
        CType(Me.NB_CorrienteH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_CorrienteHH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_Corriente.ResumeLayout(False)
        CType(Me.NB_Numero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
