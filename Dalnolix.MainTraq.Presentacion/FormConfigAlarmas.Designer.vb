<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfigAlarmas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents L_Alarma As System.Windows.Forms.Label
    Private WithEvents L_Peligro As System.Windows.Forms.Label
    Private WithEvents NUD_Alarma As System.Windows.Forms.NumericUpDown
    Private WithEvents NUD_Peligro As System.Windows.Forms.NumericUpDown
    Private WithEvents L1 As System.Windows.Forms.Label
    Private WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents L_Presentacion As System.Windows.Forms.Label
    Private WithEvents P_Top1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents P_Top2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormConfigAlarmas))
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.L_Alarma = New System.Windows.Forms.Label
        Me.L_Peligro = New System.Windows.Forms.Label
        Me.NUD_Alarma = New System.Windows.Forms.NumericUpDown
        Me.NUD_Peligro = New System.Windows.Forms.NumericUpDown
        Me.L1 = New System.Windows.Forms.Label
        Me.L2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.P_Top2 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.L_Presentacion = New System.Windows.Forms.Label
        Me.P_Top1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        CType(Me.NUD_Alarma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Peligro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackgroundImage = CType(resources.GetObject("B_Aceptar.BackgroundImage"), System.Drawing.Image)
        Me.B_Aceptar.DialogResult = System.Windows.Forms.DialogResult.OK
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
        'NUD_Alarma
        '
        Me.NUD_Alarma.AccessibleDescription = resources.GetString("NUD_Alarma.AccessibleDescription")
        Me.NUD_Alarma.AccessibleName = resources.GetString("NUD_Alarma.AccessibleName")
        Me.NUD_Alarma.Anchor = CType(resources.GetObject("NUD_Alarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NUD_Alarma.DecimalPlaces = 1
        Me.NUD_Alarma.Dock = CType(resources.GetObject("NUD_Alarma.Dock"), System.Windows.Forms.DockStyle)
        Me.NUD_Alarma.Enabled = CType(resources.GetObject("NUD_Alarma.Enabled"), Boolean)
        Me.NUD_Alarma.Font = CType(resources.GetObject("NUD_Alarma.Font"), System.Drawing.Font)
        Me.NUD_Alarma.ImeMode = CType(resources.GetObject("NUD_Alarma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NUD_Alarma.Location = CType(resources.GetObject("NUD_Alarma.Location"), System.Drawing.Point)
        Me.NUD_Alarma.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.NUD_Alarma.Name = "NUD_Alarma"
        Me.NUD_Alarma.RightToLeft = CType(resources.GetObject("NUD_Alarma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NUD_Alarma.Size = CType(resources.GetObject("NUD_Alarma.Size"), System.Drawing.Size)
        Me.NUD_Alarma.TabIndex = CType(resources.GetObject("NUD_Alarma.TabIndex"), Integer)
        Me.NUD_Alarma.TextAlign = CType(resources.GetObject("NUD_Alarma.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NUD_Alarma.ThousandsSeparator = CType(resources.GetObject("NUD_Alarma.ThousandsSeparator"), Boolean)
        Me.NUD_Alarma.UpDownAlign = CType(resources.GetObject("NUD_Alarma.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NUD_Alarma.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NUD_Alarma.Visible = CType(resources.GetObject("NUD_Alarma.Visible"), Boolean)
        '
        'NUD_Peligro
        '
        Me.NUD_Peligro.AccessibleDescription = resources.GetString("NUD_Peligro.AccessibleDescription")
        Me.NUD_Peligro.AccessibleName = resources.GetString("NUD_Peligro.AccessibleName")
        Me.NUD_Peligro.Anchor = CType(resources.GetObject("NUD_Peligro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NUD_Peligro.DecimalPlaces = 1
        Me.NUD_Peligro.Dock = CType(resources.GetObject("NUD_Peligro.Dock"), System.Windows.Forms.DockStyle)
        Me.NUD_Peligro.Enabled = CType(resources.GetObject("NUD_Peligro.Enabled"), Boolean)
        Me.NUD_Peligro.Font = CType(resources.GetObject("NUD_Peligro.Font"), System.Drawing.Font)
        Me.NUD_Peligro.ImeMode = CType(resources.GetObject("NUD_Peligro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NUD_Peligro.Location = CType(resources.GetObject("NUD_Peligro.Location"), System.Drawing.Point)
        Me.NUD_Peligro.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.NUD_Peligro.Name = "NUD_Peligro"
        Me.NUD_Peligro.RightToLeft = CType(resources.GetObject("NUD_Peligro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NUD_Peligro.Size = CType(resources.GetObject("NUD_Peligro.Size"), System.Drawing.Size)
        Me.NUD_Peligro.TabIndex = CType(resources.GetObject("NUD_Peligro.TabIndex"), Integer)
        Me.NUD_Peligro.TextAlign = CType(resources.GetObject("NUD_Peligro.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NUD_Peligro.ThousandsSeparator = CType(resources.GetObject("NUD_Peligro.ThousandsSeparator"), Boolean)
        Me.NUD_Peligro.UpDownAlign = CType(resources.GetObject("NUD_Peligro.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NUD_Peligro.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUD_Peligro.Visible = CType(resources.GetObject("NUD_Peligro.Visible"), Boolean)
        '
        'L1
        '
        Me.L1.AccessibleDescription = resources.GetString("L1.AccessibleDescription")
        Me.L1.AccessibleName = resources.GetString("L1.AccessibleName")
        Me.L1.Anchor = CType(resources.GetObject("L1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L1.AutoSize = CType(resources.GetObject("L1.AutoSize"), Boolean)
        Me.L1.Dock = CType(resources.GetObject("L1.Dock"), System.Windows.Forms.DockStyle)
        Me.L1.Enabled = CType(resources.GetObject("L1.Enabled"), Boolean)
        Me.L1.Font = CType(resources.GetObject("L1.Font"), System.Drawing.Font)
        Me.L1.Image = CType(resources.GetObject("L1.Image"), System.Drawing.Image)
        Me.L1.ImageAlign = CType(resources.GetObject("L1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L1.ImageIndex = CType(resources.GetObject("L1.ImageIndex"), Integer)
        Me.L1.ImeMode = CType(resources.GetObject("L1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L1.Location = CType(resources.GetObject("L1.Location"), System.Drawing.Point)
        Me.L1.Name = "L1"
        Me.L1.RightToLeft = CType(resources.GetObject("L1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L1.Size = CType(resources.GetObject("L1.Size"), System.Drawing.Size)
        Me.L1.TabIndex = CType(resources.GetObject("L1.TabIndex"), Integer)
        Me.L1.Text = resources.GetString("L1.Text")
        Me.L1.TextAlign = CType(resources.GetObject("L1.TextAlign"), System.Drawing.ContentAlignment)
        Me.L1.Visible = CType(resources.GetObject("L1.Visible"), Boolean)
        '
        'L2
        '
        Me.L2.AccessibleDescription = resources.GetString("L2.AccessibleDescription")
        Me.L2.AccessibleName = resources.GetString("L2.AccessibleName")
        Me.L2.Anchor = CType(resources.GetObject("L2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L2.AutoSize = CType(resources.GetObject("L2.AutoSize"), Boolean)
        Me.L2.Dock = CType(resources.GetObject("L2.Dock"), System.Windows.Forms.DockStyle)
        Me.L2.Enabled = CType(resources.GetObject("L2.Enabled"), Boolean)
        Me.L2.Font = CType(resources.GetObject("L2.Font"), System.Drawing.Font)
        Me.L2.Image = CType(resources.GetObject("L2.Image"), System.Drawing.Image)
        Me.L2.ImageAlign = CType(resources.GetObject("L2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L2.ImageIndex = CType(resources.GetObject("L2.ImageIndex"), Integer)
        Me.L2.ImeMode = CType(resources.GetObject("L2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L2.Location = CType(resources.GetObject("L2.Location"), System.Drawing.Point)
        Me.L2.Name = "L2"
        Me.L2.RightToLeft = CType(resources.GetObject("L2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L2.Size = CType(resources.GetObject("L2.Size"), System.Drawing.Size)
        Me.L2.TabIndex = CType(resources.GetObject("L2.TabIndex"), Integer)
        Me.L2.Text = resources.GetString("L2.Text")
        Me.L2.TextAlign = CType(resources.GetObject("L2.TextAlign"), System.Drawing.ContentAlignment)
        Me.L2.Visible = CType(resources.GetObject("L2.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.P_Top2)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.L_Alarma)
        Me.Panel1.Controls.Add(Me.L_Peligro)
        Me.Panel1.Controls.Add(Me.L2)
        Me.Panel1.Controls.Add(Me.NUD_Alarma)
        Me.Panel1.Controls.Add(Me.NUD_Peligro)
        Me.Panel1.Controls.Add(Me.L1)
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
        Me.P_Top2.Font = CType(resources.GetObject("P_Top2.Font"), System.Drawing.Font)
        Me.P_Top2.ImeMode = CType(resources.GetObject("P_Top2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top2.Location = CType(resources.GetObject("P_Top2.Location"), System.Drawing.Point)
        Me.P_Top2.Name = "P_Top2"
        Me.P_Top2.RightToLeft = CType(resources.GetObject("P_Top2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top2.Size = CType(resources.GetObject("P_Top2.Size"), System.Drawing.Size)
        Me.P_Top2.TabIndex = CType(resources.GetObject("P_Top2.TabIndex"), Integer)
        Me.P_Top2.Text = resources.GetString("P_Top2.Text")
        Me.P_Top2.Visible = CType(resources.GetObject("P_Top2.Visible"), Boolean)
        '
        'Panel2
        '
        Me.Panel2.AccessibleDescription = resources.GetString("Panel2.AccessibleDescription")
        Me.Panel2.AccessibleName = resources.GetString("Panel2.AccessibleName")
        Me.Panel2.Anchor = CType(resources.GetObject("Panel2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = CType(resources.GetObject("Panel2.AutoScroll"), Boolean)
        Me.Panel2.AutoScrollMargin = CType(resources.GetObject("Panel2.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel2.AutoScrollMinSize = CType(resources.GetObject("Panel2.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Dock = CType(resources.GetObject("Panel2.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel2.DockPadding.Left = 2
        Me.Panel2.DockPadding.Right = 2
        Me.Panel2.Enabled = CType(resources.GetObject("Panel2.Enabled"), Boolean)
        Me.Panel2.Font = CType(resources.GetObject("Panel2.Font"), System.Drawing.Font)
        Me.Panel2.ImeMode = CType(resources.GetObject("Panel2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel2.Location = CType(resources.GetObject("Panel2.Location"), System.Drawing.Point)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.RightToLeft = CType(resources.GetObject("Panel2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel2.Size = CType(resources.GetObject("Panel2.Size"), System.Drawing.Size)
        Me.Panel2.TabIndex = CType(resources.GetObject("Panel2.TabIndex"), Integer)
        Me.Panel2.Text = resources.GetString("Panel2.Text")
        Me.Panel2.Visible = CType(resources.GetObject("Panel2.Visible"), Boolean)
        '
        'L_Presentacion
        '
        Me.L_Presentacion.AccessibleDescription = resources.GetString("L_Presentacion.AccessibleDescription")
        Me.L_Presentacion.AccessibleName = resources.GetString("L_Presentacion.AccessibleName")
        Me.L_Presentacion.Anchor = CType(resources.GetObject("L_Presentacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Presentacion.AutoSize = CType(resources.GetObject("L_Presentacion.AutoSize"), Boolean)
        Me.L_Presentacion.BackColor = System.Drawing.Color.White
        Me.L_Presentacion.Dock = CType(resources.GetObject("L_Presentacion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Presentacion.Enabled = CType(resources.GetObject("L_Presentacion.Enabled"), Boolean)
        Me.L_Presentacion.Font = CType(resources.GetObject("L_Presentacion.Font"), System.Drawing.Font)
        Me.L_Presentacion.Image = CType(resources.GetObject("L_Presentacion.Image"), System.Drawing.Image)
        Me.L_Presentacion.ImageAlign = CType(resources.GetObject("L_Presentacion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Presentacion.ImageIndex = CType(resources.GetObject("L_Presentacion.ImageIndex"), Integer)
        Me.L_Presentacion.ImeMode = CType(resources.GetObject("L_Presentacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Presentacion.Location = CType(resources.GetObject("L_Presentacion.Location"), System.Drawing.Point)
        Me.L_Presentacion.Name = "L_Presentacion"
        Me.L_Presentacion.RightToLeft = CType(resources.GetObject("L_Presentacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Presentacion.Size = CType(resources.GetObject("L_Presentacion.Size"), System.Drawing.Size)
        Me.L_Presentacion.TabIndex = CType(resources.GetObject("L_Presentacion.TabIndex"), Integer)
        Me.L_Presentacion.Text = resources.GetString("L_Presentacion.Text")
        Me.L_Presentacion.TextAlign = CType(resources.GetObject("L_Presentacion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Presentacion.Visible = CType(resources.GetObject("L_Presentacion.Visible"), Boolean)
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
        Me.P_Top1.Font = CType(resources.GetObject("P_Top1.Font"), System.Drawing.Font)
        Me.P_Top1.ImeMode = CType(resources.GetObject("P_Top1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top1.Location = CType(resources.GetObject("P_Top1.Location"), System.Drawing.Point)
        Me.P_Top1.Name = "P_Top1"
        Me.P_Top1.RightToLeft = CType(resources.GetObject("P_Top1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top1.Size = CType(resources.GetObject("P_Top1.Size"), System.Drawing.Size)
        Me.P_Top1.TabIndex = CType(resources.GetObject("P_Top1.TabIndex"), Integer)
        Me.P_Top1.Text = resources.GetString("P_Top1.Text")
        Me.P_Top1.Visible = CType(resources.GetObject("P_Top1.Visible"), Boolean)
        '
        'Panel3
        '
        Me.Panel3.AccessibleDescription = resources.GetString("Panel3.AccessibleDescription")
        Me.Panel3.AccessibleName = resources.GetString("Panel3.AccessibleName")
        Me.Panel3.Anchor = CType(resources.GetObject("Panel3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoScroll = CType(resources.GetObject("Panel3.AutoScroll"), Boolean)
        Me.Panel3.AutoScrollMargin = CType(resources.GetObject("Panel3.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel3.AutoScrollMinSize = CType(resources.GetObject("Panel3.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.Dock = CType(resources.GetObject("Panel3.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel3.Enabled = CType(resources.GetObject("Panel3.Enabled"), Boolean)
        Me.Panel3.Font = CType(resources.GetObject("Panel3.Font"), System.Drawing.Font)
        Me.Panel3.ImeMode = CType(resources.GetObject("Panel3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel3.Location = CType(resources.GetObject("Panel3.Location"), System.Drawing.Point)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = CType(resources.GetObject("Panel3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel3.Size = CType(resources.GetObject("Panel3.Size"), System.Drawing.Size)
        Me.Panel3.TabIndex = CType(resources.GetObject("Panel3.TabIndex"), Integer)
        Me.Panel3.Text = resources.GetString("Panel3.Text")
        Me.Panel3.Visible = CType(resources.GetObject("Panel3.Visible"), Boolean)
        '
        'FormConfigAlarmas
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
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.P_Top1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.L_Presentacion)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormConfigAlarmas"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        CType(Me.NUD_Alarma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Peligro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
