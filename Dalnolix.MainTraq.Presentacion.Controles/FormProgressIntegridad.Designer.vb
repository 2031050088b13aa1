Partial Class FormProgressIntegridad
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents GB_Progreso As System.Windows.Forms.GroupBox
    Private WithEvents PB_Carpetas As System.Windows.Forms.ProgressBar
    Private WithEvents L_Info As System.Windows.Forms.Label
    Private WithEvents T_Progreso As System.Windows.Forms.Timer
    Private WithEvents L_Status As System.Windows.Forms.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormProgressIntegridad))
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.GB_Progreso = New System.Windows.Forms.GroupBox
        Me.L_Status = New System.Windows.Forms.Label
        Me.PB_Carpetas = New System.Windows.Forms.ProgressBar
        Me.L_Info = New System.Windows.Forms.Label
        Me.T_Progreso = New System.Windows.Forms.Timer(Me.components)
        Me.P_Fondo.SuspendLayout()
        Me.GB_Progreso.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_Fondo
        '
        Me.P_Fondo.AccessibleDescription = resources.GetString("P_Fondo.AccessibleDescription")
        Me.P_Fondo.AccessibleName = resources.GetString("P_Fondo.AccessibleName")
        Me.P_Fondo.Anchor = CType(resources.GetObject("P_Fondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Fondo.AutoScroll = CType(resources.GetObject("P_Fondo.AutoScroll"), Boolean)
        Me.P_Fondo.AutoScrollMargin = CType(resources.GetObject("P_Fondo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Fondo.AutoScrollMinSize = CType(resources.GetObject("P_Fondo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Fondo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Fondo.BackgroundImage = CType(resources.GetObject("P_Fondo.BackgroundImage"), System.Drawing.Image)
        Me.P_Fondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fondo.Controls.Add(Me.GB_Progreso)
        Me.P_Fondo.Controls.Add(Me.L_Info)
        Me.P_Fondo.Dock = CType(resources.GetObject("P_Fondo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Fondo.Enabled = CType(resources.GetObject("P_Fondo.Enabled"), Boolean)
        Me.P_Fondo.Font = CType(resources.GetObject("P_Fondo.Font"), System.Drawing.Font)
        Me.P_Fondo.ImeMode = CType(resources.GetObject("P_Fondo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Fondo.Location = CType(resources.GetObject("P_Fondo.Location"), System.Drawing.Point)
        Me.P_Fondo.Name = "P_Fondo"
        Me.P_Fondo.RightToLeft = CType(resources.GetObject("P_Fondo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Fondo.Size = CType(resources.GetObject("P_Fondo.Size"), System.Drawing.Size)
        Me.P_Fondo.TabIndex = CType(resources.GetObject("P_Fondo.TabIndex"), Integer)
        Me.P_Fondo.Text = resources.GetString("P_Fondo.Text")
        Me.P_Fondo.Visible = CType(resources.GetObject("P_Fondo.Visible"), Boolean)
        '
        'GB_Progreso
        '
        Me.GB_Progreso.AccessibleDescription = resources.GetString("GB_Progreso.AccessibleDescription")
        Me.GB_Progreso.AccessibleName = resources.GetString("GB_Progreso.AccessibleName")
        Me.GB_Progreso.Anchor = CType(resources.GetObject("GB_Progreso.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Progreso.BackgroundImage = CType(resources.GetObject("GB_Progreso.BackgroundImage"), System.Drawing.Image)
        Me.GB_Progreso.Controls.Add(Me.L_Status)
        Me.GB_Progreso.Controls.Add(Me.PB_Carpetas)
        Me.GB_Progreso.Dock = CType(resources.GetObject("GB_Progreso.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Progreso.Enabled = CType(resources.GetObject("GB_Progreso.Enabled"), Boolean)
        Me.GB_Progreso.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Progreso.Font = CType(resources.GetObject("GB_Progreso.Font"), System.Drawing.Font)
        Me.GB_Progreso.ImeMode = CType(resources.GetObject("GB_Progreso.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Progreso.Location = CType(resources.GetObject("GB_Progreso.Location"), System.Drawing.Point)
        Me.GB_Progreso.Name = "GB_Progreso"
        Me.GB_Progreso.RightToLeft = CType(resources.GetObject("GB_Progreso.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Progreso.Size = CType(resources.GetObject("GB_Progreso.Size"), System.Drawing.Size)
        Me.GB_Progreso.TabIndex = CType(resources.GetObject("GB_Progreso.TabIndex"), Integer)
        Me.GB_Progreso.TabStop = False
        Me.GB_Progreso.Text = resources.GetString("GB_Progreso.Text")
        Me.GB_Progreso.Visible = CType(resources.GetObject("GB_Progreso.Visible"), Boolean)
        '
        'L_Status
        '
        Me.L_Status.AccessibleDescription = resources.GetString("L_Status.AccessibleDescription")
        Me.L_Status.AccessibleName = resources.GetString("L_Status.AccessibleName")
        Me.L_Status.Anchor = CType(resources.GetObject("L_Status.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Status.AutoSize = CType(resources.GetObject("L_Status.AutoSize"), Boolean)
        Me.L_Status.Dock = CType(resources.GetObject("L_Status.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Status.Enabled = CType(resources.GetObject("L_Status.Enabled"), Boolean)
        Me.L_Status.Font = CType(resources.GetObject("L_Status.Font"), System.Drawing.Font)
        Me.L_Status.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Status.Image = CType(resources.GetObject("L_Status.Image"), System.Drawing.Image)
        Me.L_Status.ImageAlign = CType(resources.GetObject("L_Status.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Status.ImageIndex = CType(resources.GetObject("L_Status.ImageIndex"), Integer)
        Me.L_Status.ImeMode = CType(resources.GetObject("L_Status.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Status.Location = CType(resources.GetObject("L_Status.Location"), System.Drawing.Point)
        Me.L_Status.Name = "L_Status"
        Me.L_Status.RightToLeft = CType(resources.GetObject("L_Status.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Status.Size = CType(resources.GetObject("L_Status.Size"), System.Drawing.Size)
        Me.L_Status.TabIndex = CType(resources.GetObject("L_Status.TabIndex"), Integer)
        Me.L_Status.Text = resources.GetString("L_Status.Text")
        Me.L_Status.TextAlign = CType(resources.GetObject("L_Status.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Status.Visible = CType(resources.GetObject("L_Status.Visible"), Boolean)
        '
        'PB_Carpetas
        '
        Me.PB_Carpetas.AccessibleDescription = resources.GetString("PB_Carpetas.AccessibleDescription")
        Me.PB_Carpetas.AccessibleName = resources.GetString("PB_Carpetas.AccessibleName")
        Me.PB_Carpetas.Anchor = CType(resources.GetObject("PB_Carpetas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Carpetas.BackgroundImage = CType(resources.GetObject("PB_Carpetas.BackgroundImage"), System.Drawing.Image)
        Me.PB_Carpetas.Dock = CType(resources.GetObject("PB_Carpetas.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Carpetas.Enabled = CType(resources.GetObject("PB_Carpetas.Enabled"), Boolean)
        Me.PB_Carpetas.Font = CType(resources.GetObject("PB_Carpetas.Font"), System.Drawing.Font)
        Me.PB_Carpetas.ImeMode = CType(resources.GetObject("PB_Carpetas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Carpetas.Location = CType(resources.GetObject("PB_Carpetas.Location"), System.Drawing.Point)
        Me.PB_Carpetas.Name = "PB_Carpetas"
        Me.PB_Carpetas.RightToLeft = CType(resources.GetObject("PB_Carpetas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Carpetas.Size = CType(resources.GetObject("PB_Carpetas.Size"), System.Drawing.Size)
        Me.PB_Carpetas.TabIndex = CType(resources.GetObject("PB_Carpetas.TabIndex"), Integer)
        Me.PB_Carpetas.Text = resources.GetString("PB_Carpetas.Text")
        Me.PB_Carpetas.Visible = CType(resources.GetObject("PB_Carpetas.Visible"), Boolean)
        '
        'L_Info
        '
        Me.L_Info.AccessibleDescription = resources.GetString("L_Info.AccessibleDescription")
        Me.L_Info.AccessibleName = resources.GetString("L_Info.AccessibleName")
        Me.L_Info.Anchor = CType(resources.GetObject("L_Info.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Info.AutoSize = CType(resources.GetObject("L_Info.AutoSize"), Boolean)
        Me.L_Info.Dock = CType(resources.GetObject("L_Info.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Info.Enabled = CType(resources.GetObject("L_Info.Enabled"), Boolean)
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
        Me.L_Info.Visible = CType(resources.GetObject("L_Info.Visible"), Boolean)
        '
        'T_Progreso
        '
        Me.T_Progreso.Enabled = True
        Me.T_Progreso.Interval = 250
        '
        'FormProgressIntegridad
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.P_Fondo)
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
        Me.Name = "FormProgressIntegridad"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.P_Fondo.ResumeLayout(False)
        Me.GB_Progreso.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
