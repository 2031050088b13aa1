Partial Class FormProgressActualizacion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents GB_Progreso As System.Windows.Forms.GroupBox
    Private WithEvents PB_Carpetas As System.Windows.Forms.ProgressBar
    Private WithEvents L_Carpetas As System.Windows.Forms.Label
    Private WithEvents L_Maquinas As System.Windows.Forms.Label
    Private WithEvents PB_Maquinas As System.Windows.Forms.ProgressBar
    Private WithEvents L_Puntos As System.Windows.Forms.Label
    Private WithEvents PB_Puntos As System.Windows.Forms.ProgressBar
    Private WithEvents B_Cancelar As System.Windows.Forms.Button

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormProgressActualizacion))
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.GB_Progreso = New System.Windows.Forms.GroupBox
        Me.L_Puntos = New System.Windows.Forms.Label
        Me.PB_Puntos = New System.Windows.Forms.ProgressBar
        Me.L_Maquinas = New System.Windows.Forms.Label
        Me.PB_Maquinas = New System.Windows.Forms.ProgressBar
        Me.L_Carpetas = New System.Windows.Forms.Label
        Me.PB_Carpetas = New System.Windows.Forms.ProgressBar
        Me.B_Cancelar = New System.Windows.Forms.Button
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
        Me.P_Fondo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Fondo.Controls.Add(Me.GB_Progreso)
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
        Me.GB_Progreso.Controls.Add(Me.L_Puntos)
        Me.GB_Progreso.Controls.Add(Me.PB_Puntos)
        Me.GB_Progreso.Controls.Add(Me.L_Maquinas)
        Me.GB_Progreso.Controls.Add(Me.PB_Maquinas)
        Me.GB_Progreso.Controls.Add(Me.L_Carpetas)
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
        'L_Puntos
        '
        Me.L_Puntos.AccessibleDescription = resources.GetString("L_Puntos.AccessibleDescription")
        Me.L_Puntos.AccessibleName = resources.GetString("L_Puntos.AccessibleName")
        Me.L_Puntos.Anchor = CType(resources.GetObject("L_Puntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Puntos.AutoSize = CType(resources.GetObject("L_Puntos.AutoSize"), Boolean)
        Me.L_Puntos.Dock = CType(resources.GetObject("L_Puntos.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Puntos.Enabled = CType(resources.GetObject("L_Puntos.Enabled"), Boolean)
        Me.L_Puntos.Font = CType(resources.GetObject("L_Puntos.Font"), System.Drawing.Font)
        Me.L_Puntos.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Puntos.Image = CType(resources.GetObject("L_Puntos.Image"), System.Drawing.Image)
        Me.L_Puntos.ImageAlign = CType(resources.GetObject("L_Puntos.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Puntos.ImageIndex = CType(resources.GetObject("L_Puntos.ImageIndex"), Integer)
        Me.L_Puntos.ImeMode = CType(resources.GetObject("L_Puntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Puntos.Location = CType(resources.GetObject("L_Puntos.Location"), System.Drawing.Point)
        Me.L_Puntos.Name = "L_Puntos"
        Me.L_Puntos.RightToLeft = CType(resources.GetObject("L_Puntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Puntos.Size = CType(resources.GetObject("L_Puntos.Size"), System.Drawing.Size)
        Me.L_Puntos.TabIndex = CType(resources.GetObject("L_Puntos.TabIndex"), Integer)
        Me.L_Puntos.Text = resources.GetString("L_Puntos.Text")
        Me.L_Puntos.TextAlign = CType(resources.GetObject("L_Puntos.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Puntos.Visible = CType(resources.GetObject("L_Puntos.Visible"), Boolean)
        '
        'PB_Puntos
        '
        Me.PB_Puntos.AccessibleDescription = resources.GetString("PB_Puntos.AccessibleDescription")
        Me.PB_Puntos.AccessibleName = resources.GetString("PB_Puntos.AccessibleName")
        Me.PB_Puntos.Anchor = CType(resources.GetObject("PB_Puntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Puntos.BackgroundImage = CType(resources.GetObject("PB_Puntos.BackgroundImage"), System.Drawing.Image)
        Me.PB_Puntos.Dock = CType(resources.GetObject("PB_Puntos.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Puntos.Enabled = CType(resources.GetObject("PB_Puntos.Enabled"), Boolean)
        Me.PB_Puntos.Font = CType(resources.GetObject("PB_Puntos.Font"), System.Drawing.Font)
        Me.PB_Puntos.ImeMode = CType(resources.GetObject("PB_Puntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Puntos.Location = CType(resources.GetObject("PB_Puntos.Location"), System.Drawing.Point)
        Me.PB_Puntos.Name = "PB_Puntos"
        Me.PB_Puntos.RightToLeft = CType(resources.GetObject("PB_Puntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Puntos.Size = CType(resources.GetObject("PB_Puntos.Size"), System.Drawing.Size)
        Me.PB_Puntos.TabIndex = CType(resources.GetObject("PB_Puntos.TabIndex"), Integer)
        Me.PB_Puntos.Text = resources.GetString("PB_Puntos.Text")
        Me.PB_Puntos.Visible = CType(resources.GetObject("PB_Puntos.Visible"), Boolean)
        '
        'L_Maquinas
        '
        Me.L_Maquinas.AccessibleDescription = resources.GetString("L_Maquinas.AccessibleDescription")
        Me.L_Maquinas.AccessibleName = resources.GetString("L_Maquinas.AccessibleName")
        Me.L_Maquinas.Anchor = CType(resources.GetObject("L_Maquinas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maquinas.AutoSize = CType(resources.GetObject("L_Maquinas.AutoSize"), Boolean)
        Me.L_Maquinas.Dock = CType(resources.GetObject("L_Maquinas.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Maquinas.Enabled = CType(resources.GetObject("L_Maquinas.Enabled"), Boolean)
        Me.L_Maquinas.Font = CType(resources.GetObject("L_Maquinas.Font"), System.Drawing.Font)
        Me.L_Maquinas.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Maquinas.Image = CType(resources.GetObject("L_Maquinas.Image"), System.Drawing.Image)
        Me.L_Maquinas.ImageAlign = CType(resources.GetObject("L_Maquinas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquinas.ImageIndex = CType(resources.GetObject("L_Maquinas.ImageIndex"), Integer)
        Me.L_Maquinas.ImeMode = CType(resources.GetObject("L_Maquinas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Maquinas.Location = CType(resources.GetObject("L_Maquinas.Location"), System.Drawing.Point)
        Me.L_Maquinas.Name = "L_Maquinas"
        Me.L_Maquinas.RightToLeft = CType(resources.GetObject("L_Maquinas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Maquinas.Size = CType(resources.GetObject("L_Maquinas.Size"), System.Drawing.Size)
        Me.L_Maquinas.TabIndex = CType(resources.GetObject("L_Maquinas.TabIndex"), Integer)
        Me.L_Maquinas.Text = resources.GetString("L_Maquinas.Text")
        Me.L_Maquinas.TextAlign = CType(resources.GetObject("L_Maquinas.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquinas.Visible = CType(resources.GetObject("L_Maquinas.Visible"), Boolean)
        '
        'PB_Maquinas
        '
        Me.PB_Maquinas.AccessibleDescription = resources.GetString("PB_Maquinas.AccessibleDescription")
        Me.PB_Maquinas.AccessibleName = resources.GetString("PB_Maquinas.AccessibleName")
        Me.PB_Maquinas.Anchor = CType(resources.GetObject("PB_Maquinas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Maquinas.BackgroundImage = CType(resources.GetObject("PB_Maquinas.BackgroundImage"), System.Drawing.Image)
        Me.PB_Maquinas.Dock = CType(resources.GetObject("PB_Maquinas.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Maquinas.Enabled = CType(resources.GetObject("PB_Maquinas.Enabled"), Boolean)
        Me.PB_Maquinas.Font = CType(resources.GetObject("PB_Maquinas.Font"), System.Drawing.Font)
        Me.PB_Maquinas.ImeMode = CType(resources.GetObject("PB_Maquinas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Maquinas.Location = CType(resources.GetObject("PB_Maquinas.Location"), System.Drawing.Point)
        Me.PB_Maquinas.Name = "PB_Maquinas"
        Me.PB_Maquinas.RightToLeft = CType(resources.GetObject("PB_Maquinas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Maquinas.Size = CType(resources.GetObject("PB_Maquinas.Size"), System.Drawing.Size)
        Me.PB_Maquinas.TabIndex = CType(resources.GetObject("PB_Maquinas.TabIndex"), Integer)
        Me.PB_Maquinas.Text = resources.GetString("PB_Maquinas.Text")
        Me.PB_Maquinas.Visible = CType(resources.GetObject("PB_Maquinas.Visible"), Boolean)
        '
        'L_Carpetas
        '
        Me.L_Carpetas.AccessibleDescription = resources.GetString("L_Carpetas.AccessibleDescription")
        Me.L_Carpetas.AccessibleName = resources.GetString("L_Carpetas.AccessibleName")
        Me.L_Carpetas.Anchor = CType(resources.GetObject("L_Carpetas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Carpetas.AutoSize = CType(resources.GetObject("L_Carpetas.AutoSize"), Boolean)
        Me.L_Carpetas.Dock = CType(resources.GetObject("L_Carpetas.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Carpetas.Enabled = CType(resources.GetObject("L_Carpetas.Enabled"), Boolean)
        Me.L_Carpetas.Font = CType(resources.GetObject("L_Carpetas.Font"), System.Drawing.Font)
        Me.L_Carpetas.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Carpetas.Image = CType(resources.GetObject("L_Carpetas.Image"), System.Drawing.Image)
        Me.L_Carpetas.ImageAlign = CType(resources.GetObject("L_Carpetas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Carpetas.ImageIndex = CType(resources.GetObject("L_Carpetas.ImageIndex"), Integer)
        Me.L_Carpetas.ImeMode = CType(resources.GetObject("L_Carpetas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Carpetas.Location = CType(resources.GetObject("L_Carpetas.Location"), System.Drawing.Point)
        Me.L_Carpetas.Name = "L_Carpetas"
        Me.L_Carpetas.RightToLeft = CType(resources.GetObject("L_Carpetas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Carpetas.Size = CType(resources.GetObject("L_Carpetas.Size"), System.Drawing.Size)
        Me.L_Carpetas.TabIndex = CType(resources.GetObject("L_Carpetas.TabIndex"), Integer)
        Me.L_Carpetas.Text = resources.GetString("L_Carpetas.Text")
        Me.L_Carpetas.TextAlign = CType(resources.GetObject("L_Carpetas.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Carpetas.Visible = CType(resources.GetObject("L_Carpetas.Visible"), Boolean)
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
        'FormProgressActualizacion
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
        Me.Controls.Add(Me.P_Fondo)
        Me.Controls.Add(Me.B_Cancelar)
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
        Me.Name = "FormProgressActualizacion"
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
