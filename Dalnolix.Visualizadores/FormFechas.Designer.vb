Partial Class FormFechas

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Private WithEvents L_Minimo As System.Windows.Forms.Label
    Private WithEvents L_Maximo As System.Windows.Forms.Label
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents GB2 As System.Windows.Forms.GroupBox
    Private WithEvents DTP_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_Hasta As System.Windows.Forms.DateTimePicker
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormFechas))
        Me.L_Minimo = New System.Windows.Forms.Label
        Me.L_Maximo = New System.Windows.Forms.Label
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.DTP_Hasta = New System.Windows.Forms.DateTimePicker
        Me.DTP_Desde = New System.Windows.Forms.DateTimePicker
        Me.Panel1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Minimo
        '
        Me.L_Minimo.AccessibleDescription = resources.GetString("L_Minimo.AccessibleDescription")
        Me.L_Minimo.AccessibleName = resources.GetString("L_Minimo.AccessibleName")
        Me.L_Minimo.Anchor = CType(resources.GetObject("L_Minimo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Minimo.AutoSize = CType(resources.GetObject("L_Minimo.AutoSize"), Boolean)
        Me.L_Minimo.Dock = CType(resources.GetObject("L_Minimo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Minimo.Enabled = CType(resources.GetObject("L_Minimo.Enabled"), Boolean)
        Me.L_Minimo.Font = CType(resources.GetObject("L_Minimo.Font"), System.Drawing.Font)
        Me.L_Minimo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Minimo.Image = CType(resources.GetObject("L_Minimo.Image"), System.Drawing.Image)
        Me.L_Minimo.ImageAlign = CType(resources.GetObject("L_Minimo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Minimo.ImageIndex = CType(resources.GetObject("L_Minimo.ImageIndex"), Integer)
        Me.L_Minimo.ImeMode = CType(resources.GetObject("L_Minimo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Minimo.Location = CType(resources.GetObject("L_Minimo.Location"), System.Drawing.Point)
        Me.L_Minimo.Name = "L_Minimo"
        Me.L_Minimo.RightToLeft = CType(resources.GetObject("L_Minimo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Minimo.Size = CType(resources.GetObject("L_Minimo.Size"), System.Drawing.Size)
        Me.L_Minimo.TabIndex = CType(resources.GetObject("L_Minimo.TabIndex"), Integer)
        Me.L_Minimo.Text = resources.GetString("L_Minimo.Text")
        Me.L_Minimo.TextAlign = CType(resources.GetObject("L_Minimo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Minimo.Visible = CType(resources.GetObject("L_Minimo.Visible"), Boolean)
        '
        'L_Maximo
        '
        Me.L_Maximo.AccessibleDescription = resources.GetString("L_Maximo.AccessibleDescription")
        Me.L_Maximo.AccessibleName = resources.GetString("L_Maximo.AccessibleName")
        Me.L_Maximo.Anchor = CType(resources.GetObject("L_Maximo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maximo.AutoSize = CType(resources.GetObject("L_Maximo.AutoSize"), Boolean)
        Me.L_Maximo.Dock = CType(resources.GetObject("L_Maximo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Maximo.Enabled = CType(resources.GetObject("L_Maximo.Enabled"), Boolean)
        Me.L_Maximo.Font = CType(resources.GetObject("L_Maximo.Font"), System.Drawing.Font)
        Me.L_Maximo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Maximo.Image = CType(resources.GetObject("L_Maximo.Image"), System.Drawing.Image)
        Me.L_Maximo.ImageAlign = CType(resources.GetObject("L_Maximo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Maximo.ImageIndex = CType(resources.GetObject("L_Maximo.ImageIndex"), Integer)
        Me.L_Maximo.ImeMode = CType(resources.GetObject("L_Maximo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Maximo.Location = CType(resources.GetObject("L_Maximo.Location"), System.Drawing.Point)
        Me.L_Maximo.Name = "L_Maximo"
        Me.L_Maximo.RightToLeft = CType(resources.GetObject("L_Maximo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Maximo.Size = CType(resources.GetObject("L_Maximo.Size"), System.Drawing.Size)
        Me.L_Maximo.TabIndex = CType(resources.GetObject("L_Maximo.TabIndex"), Integer)
        Me.L_Maximo.Text = resources.GetString("L_Maximo.Text")
        Me.L_Maximo.TextAlign = CType(resources.GetObject("L_Maximo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Maximo.Visible = CType(resources.GetObject("L_Maximo.Visible"), Boolean)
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
        Me.Panel1.Controls.Add(Me.GB2)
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
        'GB2
        '
        Me.GB2.AccessibleDescription = resources.GetString("GB2.AccessibleDescription")
        Me.GB2.AccessibleName = resources.GetString("GB2.AccessibleName")
        Me.GB2.Anchor = CType(resources.GetObject("GB2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB2.BackgroundImage = CType(resources.GetObject("GB2.BackgroundImage"), System.Drawing.Image)
        Me.GB2.Controls.Add(Me.DTP_Hasta)
        Me.GB2.Controls.Add(Me.DTP_Desde)
        Me.GB2.Controls.Add(Me.L_Minimo)
        Me.GB2.Controls.Add(Me.L_Maximo)
        Me.GB2.Dock = CType(resources.GetObject("GB2.Dock"), System.Windows.Forms.DockStyle)
        Me.GB2.Enabled = CType(resources.GetObject("GB2.Enabled"), Boolean)
        Me.GB2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB2.Font = CType(resources.GetObject("GB2.Font"), System.Drawing.Font)
        Me.GB2.ImeMode = CType(resources.GetObject("GB2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB2.Location = CType(resources.GetObject("GB2.Location"), System.Drawing.Point)
        Me.GB2.Name = "GB2"
        Me.GB2.RightToLeft = CType(resources.GetObject("GB2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB2.Size = CType(resources.GetObject("GB2.Size"), System.Drawing.Size)
        Me.GB2.TabIndex = CType(resources.GetObject("GB2.TabIndex"), Integer)
        Me.GB2.TabStop = False
        Me.GB2.Text = resources.GetString("GB2.Text")
        Me.GB2.Visible = CType(resources.GetObject("GB2.Visible"), Boolean)
        '
        'DTP_Hasta
        '
        Me.DTP_Hasta.AccessibleDescription = resources.GetString("DTP_Hasta.AccessibleDescription")
        Me.DTP_Hasta.AccessibleName = resources.GetString("DTP_Hasta.AccessibleName")
        Me.DTP_Hasta.Anchor = CType(resources.GetObject("DTP_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Hasta.BackgroundImage = CType(resources.GetObject("DTP_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Hasta.CalendarFont = CType(resources.GetObject("DTP_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_Hasta.CustomFormat = "d t"
        Me.DTP_Hasta.Dock = CType(resources.GetObject("DTP_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Hasta.DropDownAlign = CType(resources.GetObject("DTP_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Hasta.Enabled = CType(resources.GetObject("DTP_Hasta.Enabled"), Boolean)
        Me.DTP_Hasta.Font = CType(resources.GetObject("DTP_Hasta.Font"), System.Drawing.Font)
        Me.DTP_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP_Hasta.ImeMode = CType(resources.GetObject("DTP_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Hasta.Location = CType(resources.GetObject("DTP_Hasta.Location"), System.Drawing.Point)
        Me.DTP_Hasta.Name = "DTP_Hasta"
        Me.DTP_Hasta.RightToLeft = CType(resources.GetObject("DTP_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Hasta.Size = CType(resources.GetObject("DTP_Hasta.Size"), System.Drawing.Size)
        Me.DTP_Hasta.TabIndex = CType(resources.GetObject("DTP_Hasta.TabIndex"), Integer)
        Me.DTP_Hasta.Visible = CType(resources.GetObject("DTP_Hasta.Visible"), Boolean)
        '
        'DTP_Desde
        '
        Me.DTP_Desde.AccessibleDescription = resources.GetString("DTP_Desde.AccessibleDescription")
        Me.DTP_Desde.AccessibleName = resources.GetString("DTP_Desde.AccessibleName")
        Me.DTP_Desde.Anchor = CType(resources.GetObject("DTP_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Desde.BackgroundImage = CType(resources.GetObject("DTP_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Desde.CalendarFont = CType(resources.GetObject("DTP_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_Desde.CustomFormat = ""
        Me.DTP_Desde.Dock = CType(resources.GetObject("DTP_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Desde.DropDownAlign = CType(resources.GetObject("DTP_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Desde.Enabled = CType(resources.GetObject("DTP_Desde.Enabled"), Boolean)
        Me.DTP_Desde.Font = CType(resources.GetObject("DTP_Desde.Font"), System.Drawing.Font)
        Me.DTP_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP_Desde.ImeMode = CType(resources.GetObject("DTP_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Desde.Location = CType(resources.GetObject("DTP_Desde.Location"), System.Drawing.Point)
        Me.DTP_Desde.Name = "DTP_Desde"
        Me.DTP_Desde.RightToLeft = CType(resources.GetObject("DTP_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Desde.Size = CType(resources.GetObject("DTP_Desde.Size"), System.Drawing.Size)
        Me.DTP_Desde.TabIndex = CType(resources.GetObject("DTP_Desde.TabIndex"), Integer)
        Me.DTP_Desde.Visible = CType(resources.GetObject("DTP_Desde.Visible"), Boolean)
        '
        'FormFechas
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
        Me.Controls.Add(Me.Panel1)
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
        Me.Name = "FormFechas"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.GB2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
