Partial Class EjeTConfig
    Inherits System.Windows.Forms.Form

    Private WithEvents L_Final As System.Windows.Forms.Label
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents MC_Final As System.Windows.Forms.MonthCalendar
    Private WithEvents MC_Inicial As System.Windows.Forms.MonthCalendar
    Private WithEvents L_Inicial As System.Windows.Forms.Label

#Region " Código generado por el Diseñador de Windows Forms "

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

#End Region
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EjeTConfig))
        Me.L_Final = New System.Windows.Forms.Label()
        Me.L_Inicial = New System.Windows.Forms.Label()
        Me.MC_Inicial = New System.Windows.Forms.MonthCalendar()
        Me.MC_Final = New System.Windows.Forms.MonthCalendar()
        Me.B_Aceptar = New System.Windows.Forms.Button()
        Me.B_Cancelar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Final
        '
        Me.L_Final.AccessibleDescription = resources.GetString("L_Final.AccessibleDescription")
        Me.L_Final.AccessibleName = resources.GetString("L_Final.AccessibleName")
        Me.L_Final.Anchor = CType(resources.GetObject("L_Final.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Final.AutoSize = CType(resources.GetObject("L_Final.AutoSize"), Boolean)
        Me.L_Final.Dock = CType(resources.GetObject("L_Final.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Final.Enabled = CType(resources.GetObject("L_Final.Enabled"), Boolean)
        Me.L_Final.Font = CType(resources.GetObject("L_Final.Font"), System.Drawing.Font)
        Me.L_Final.Image = CType(resources.GetObject("L_Final.Image"), System.Drawing.Image)
        Me.L_Final.ImageAlign = CType(resources.GetObject("L_Final.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Final.ImageIndex = CType(resources.GetObject("L_Final.ImageIndex"), Integer)
        Me.L_Final.ImeMode = CType(resources.GetObject("L_Final.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Final.Location = CType(resources.GetObject("L_Final.Location"), System.Drawing.Point)
        Me.L_Final.Name = "L_Final"
        Me.L_Final.RightToLeft = CType(resources.GetObject("L_Final.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Final.Size = CType(resources.GetObject("L_Final.Size"), System.Drawing.Size)
        Me.L_Final.TabIndex = CType(resources.GetObject("L_Final.TabIndex"), Integer)
        Me.L_Final.Text = resources.GetString("L_Final.Text")
        Me.L_Final.TextAlign = CType(resources.GetObject("L_Final.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Final.Visible = CType(resources.GetObject("L_Final.Visible"), Boolean)
        '
        'L_Inicial
        '
        Me.L_Inicial.AccessibleDescription = resources.GetString("L_Inicial.AccessibleDescription")
        Me.L_Inicial.AccessibleName = resources.GetString("L_Inicial.AccessibleName")
        Me.L_Inicial.Anchor = CType(resources.GetObject("L_Inicial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Inicial.AutoSize = CType(resources.GetObject("L_Inicial.AutoSize"), Boolean)
        Me.L_Inicial.Dock = CType(resources.GetObject("L_Inicial.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Inicial.Enabled = CType(resources.GetObject("L_Inicial.Enabled"), Boolean)
        Me.L_Inicial.Font = CType(resources.GetObject("L_Inicial.Font"), System.Drawing.Font)
        Me.L_Inicial.Image = CType(resources.GetObject("L_Inicial.Image"), System.Drawing.Image)
        Me.L_Inicial.ImageAlign = CType(resources.GetObject("L_Inicial.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Inicial.ImageIndex = CType(resources.GetObject("L_Inicial.ImageIndex"), Integer)
        Me.L_Inicial.ImeMode = CType(resources.GetObject("L_Inicial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Inicial.Location = CType(resources.GetObject("L_Inicial.Location"), System.Drawing.Point)
        Me.L_Inicial.Name = "L_Inicial"
        Me.L_Inicial.RightToLeft = CType(resources.GetObject("L_Inicial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Inicial.Size = CType(resources.GetObject("L_Inicial.Size"), System.Drawing.Size)
        Me.L_Inicial.TabIndex = CType(resources.GetObject("L_Inicial.TabIndex"), Integer)
        Me.L_Inicial.Text = resources.GetString("L_Inicial.Text")
        Me.L_Inicial.TextAlign = CType(resources.GetObject("L_Inicial.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Inicial.Visible = CType(resources.GetObject("L_Inicial.Visible"), Boolean)
        '
        'MC_Inicial
        '
        Me.MC_Inicial.AccessibleDescription = resources.GetString("MC_Inicial.AccessibleDescription")
        Me.MC_Inicial.AccessibleName = resources.GetString("MC_Inicial.AccessibleName")
        Me.MC_Inicial.Anchor = CType(resources.GetObject("MC_Inicial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MC_Inicial.AnnuallyBoldedDates = CType(resources.GetObject("MC_Inicial.AnnuallyBoldedDates"), Date())
        Me.MC_Inicial.BackgroundImage = CType(resources.GetObject("MC_Inicial.BackgroundImage"), System.Drawing.Image)
        Me.MC_Inicial.BoldedDates = CType(resources.GetObject("MC_Inicial.BoldedDates"), Date())
        Me.MC_Inicial.CalendarDimensions = CType(resources.GetObject("MC_Inicial.CalendarDimensions"), System.Drawing.Size)
        Me.MC_Inicial.Dock = CType(resources.GetObject("MC_Inicial.Dock"), System.Windows.Forms.DockStyle)
        Me.MC_Inicial.Enabled = CType(resources.GetObject("MC_Inicial.Enabled"), Boolean)
        Me.MC_Inicial.FirstDayOfWeek = CType(resources.GetObject("MC_Inicial.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.MC_Inicial.Font = CType(resources.GetObject("MC_Inicial.Font"), System.Drawing.Font)
        Me.MC_Inicial.ImeMode = CType(resources.GetObject("MC_Inicial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MC_Inicial.Location = CType(resources.GetObject("MC_Inicial.Location"), System.Drawing.Point)
        Me.MC_Inicial.MaxSelectionCount = 1
        Me.MC_Inicial.MonthlyBoldedDates = CType(resources.GetObject("MC_Inicial.MonthlyBoldedDates"), Date())
        Me.MC_Inicial.Name = "MC_Inicial"
        Me.MC_Inicial.RightToLeft = CType(resources.GetObject("MC_Inicial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.MC_Inicial.ShowToday = False
        Me.MC_Inicial.ShowTodayCircle = False
        Me.MC_Inicial.ShowWeekNumbers = CType(resources.GetObject("MC_Inicial.ShowWeekNumbers"), Boolean)
        Me.MC_Inicial.Size = CType(resources.GetObject("MC_Inicial.Size"), System.Drawing.Size)
        Me.MC_Inicial.TabIndex = CType(resources.GetObject("MC_Inicial.TabIndex"), Integer)
        Me.MC_Inicial.TrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MC_Inicial.Visible = CType(resources.GetObject("MC_Inicial.Visible"), Boolean)
        '
        'MC_Final
        '
        Me.MC_Final.AccessibleDescription = resources.GetString("MC_Final.AccessibleDescription")
        Me.MC_Final.AccessibleName = resources.GetString("MC_Final.AccessibleName")
        Me.MC_Final.Anchor = CType(resources.GetObject("MC_Final.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MC_Final.AnnuallyBoldedDates = CType(resources.GetObject("MC_Final.AnnuallyBoldedDates"), Date())
        Me.MC_Final.BackgroundImage = CType(resources.GetObject("MC_Final.BackgroundImage"), System.Drawing.Image)
        Me.MC_Final.BoldedDates = CType(resources.GetObject("MC_Final.BoldedDates"), Date())
        Me.MC_Final.CalendarDimensions = CType(resources.GetObject("MC_Final.CalendarDimensions"), System.Drawing.Size)
        Me.MC_Final.Dock = CType(resources.GetObject("MC_Final.Dock"), System.Windows.Forms.DockStyle)
        Me.MC_Final.Enabled = CType(resources.GetObject("MC_Final.Enabled"), Boolean)
        Me.MC_Final.FirstDayOfWeek = CType(resources.GetObject("MC_Final.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.MC_Final.Font = CType(resources.GetObject("MC_Final.Font"), System.Drawing.Font)
        Me.MC_Final.ImeMode = CType(resources.GetObject("MC_Final.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MC_Final.Location = CType(resources.GetObject("MC_Final.Location"), System.Drawing.Point)
        Me.MC_Final.MaxSelectionCount = 1
        Me.MC_Final.MonthlyBoldedDates = CType(resources.GetObject("MC_Final.MonthlyBoldedDates"), Date())
        Me.MC_Final.Name = "MC_Final"
        Me.MC_Final.RightToLeft = CType(resources.GetObject("MC_Final.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.MC_Final.ShowToday = False
        Me.MC_Final.ShowTodayCircle = False
        Me.MC_Final.ShowWeekNumbers = CType(resources.GetObject("MC_Final.ShowWeekNumbers"), Boolean)
        Me.MC_Final.Size = CType(resources.GetObject("MC_Final.Size"), System.Drawing.Size)
        Me.MC_Final.TabIndex = CType(resources.GetObject("MC_Final.TabIndex"), Integer)
        Me.MC_Final.TodayDate = New Date(2006, 3, 8, 0, 0, 0, 0)
        Me.MC_Final.TrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MC_Final.Visible = CType(resources.GetObject("MC_Final.Visible"), Boolean)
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
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.MC_Inicial)
        Me.Panel1.Controls.Add(Me.L_Inicial)
        Me.Panel1.Controls.Add(Me.MC_Final)
        Me.Panel1.Controls.Add(Me.L_Final)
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
        'EjeTConfig
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.Panel1)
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
        Me.Name = "EjeTConfig"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
