Partial Class FormProgress
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents GB_Progreso As System.Windows.Forms.GroupBox
    Private WithEvents L_Porcentaje As System.Windows.Forms.Label
    Private WithEvents PB_Estado As System.Windows.Forms.PictureBox
    Private WithEvents L_Descripcion As System.Windows.Forms.Label
    Private WithEvents PB_Parcial As System.Windows.Forms.ProgressBar
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents IL_EspFdo As System.Windows.Forms.ImageList
    Private WithEvents IL_Estado As System.Windows.Forms.ImageList
    Private WithEvents B_Detalle As System.Windows.Forms.Button

    'Requerido por el Diseñador de Windows Forms
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormProgress))
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.GB_Progreso = New System.Windows.Forms.GroupBox
        Me.B_Detalle = New System.Windows.Forms.Button
        Me.PB_Parcial = New System.Windows.Forms.ProgressBar
        Me.L_Descripcion = New System.Windows.Forms.Label
        Me.L_Porcentaje = New System.Windows.Forms.Label
        Me.PB_Estado = New System.Windows.Forms.PictureBox
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.IL_EspFdo = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_Estado = New System.Windows.Forms.ImageList(Me.components)
        Me.P_Fondo.SuspendLayout()
        Me.GB_Progreso.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Cancelar
        '
        Me.B_Cancelar.AccessibleDescription = resources.GetString("B_Cancelar.AccessibleDescription")
        Me.B_Cancelar.AccessibleName = resources.GetString("B_Cancelar.AccessibleName")
        Me.B_Cancelar.Anchor = CType(resources.GetObject("B_Cancelar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cancelar.BackgroundImage = CType(resources.GetObject("B_Cancelar.BackgroundImage"), System.Drawing.Image)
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
        Me.GB_Progreso.Controls.Add(Me.B_Detalle)
        Me.GB_Progreso.Controls.Add(Me.PB_Parcial)
        Me.GB_Progreso.Controls.Add(Me.L_Descripcion)
        Me.GB_Progreso.Controls.Add(Me.L_Porcentaje)
        Me.GB_Progreso.Controls.Add(Me.PB_Estado)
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
        'B_Detalle
        '
        Me.B_Detalle.AccessibleDescription = resources.GetString("B_Detalle.AccessibleDescription")
        Me.B_Detalle.AccessibleName = resources.GetString("B_Detalle.AccessibleName")
        Me.B_Detalle.Anchor = CType(resources.GetObject("B_Detalle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Detalle.BackgroundImage = CType(resources.GetObject("B_Detalle.BackgroundImage"), System.Drawing.Image)
        Me.B_Detalle.Dock = CType(resources.GetObject("B_Detalle.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Detalle.Enabled = CType(resources.GetObject("B_Detalle.Enabled"), Boolean)
        Me.B_Detalle.FlatStyle = CType(resources.GetObject("B_Detalle.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Detalle.Font = CType(resources.GetObject("B_Detalle.Font"), System.Drawing.Font)
        Me.B_Detalle.Image = CType(resources.GetObject("B_Detalle.Image"), System.Drawing.Image)
        Me.B_Detalle.ImageAlign = CType(resources.GetObject("B_Detalle.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Detalle.ImageIndex = CType(resources.GetObject("B_Detalle.ImageIndex"), Integer)
        Me.B_Detalle.ImeMode = CType(resources.GetObject("B_Detalle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Detalle.Location = CType(resources.GetObject("B_Detalle.Location"), System.Drawing.Point)
        Me.B_Detalle.Name = "B_Detalle"
        Me.B_Detalle.RightToLeft = CType(resources.GetObject("B_Detalle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Detalle.Size = CType(resources.GetObject("B_Detalle.Size"), System.Drawing.Size)
        Me.B_Detalle.TabIndex = CType(resources.GetObject("B_Detalle.TabIndex"), Integer)
        Me.B_Detalle.Text = resources.GetString("B_Detalle.Text")
        Me.B_Detalle.TextAlign = CType(resources.GetObject("B_Detalle.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Detalle.Visible = CType(resources.GetObject("B_Detalle.Visible"), Boolean)
        '
        'PB_Parcial
        '
        Me.PB_Parcial.AccessibleDescription = resources.GetString("PB_Parcial.AccessibleDescription")
        Me.PB_Parcial.AccessibleName = resources.GetString("PB_Parcial.AccessibleName")
        Me.PB_Parcial.Anchor = CType(resources.GetObject("PB_Parcial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Parcial.BackgroundImage = CType(resources.GetObject("PB_Parcial.BackgroundImage"), System.Drawing.Image)
        Me.PB_Parcial.Dock = CType(resources.GetObject("PB_Parcial.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Parcial.Enabled = CType(resources.GetObject("PB_Parcial.Enabled"), Boolean)
        Me.PB_Parcial.Font = CType(resources.GetObject("PB_Parcial.Font"), System.Drawing.Font)
        Me.PB_Parcial.ImeMode = CType(resources.GetObject("PB_Parcial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Parcial.Location = CType(resources.GetObject("PB_Parcial.Location"), System.Drawing.Point)
        Me.PB_Parcial.Name = "PB_Parcial"
        Me.PB_Parcial.RightToLeft = CType(resources.GetObject("PB_Parcial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Parcial.Size = CType(resources.GetObject("PB_Parcial.Size"), System.Drawing.Size)
        Me.PB_Parcial.TabIndex = CType(resources.GetObject("PB_Parcial.TabIndex"), Integer)
        Me.PB_Parcial.Text = resources.GetString("PB_Parcial.Text")
        Me.PB_Parcial.Visible = CType(resources.GetObject("PB_Parcial.Visible"), Boolean)
        '
        'L_Descripcion
        '
        Me.L_Descripcion.AccessibleDescription = resources.GetString("L_Descripcion.AccessibleDescription")
        Me.L_Descripcion.AccessibleName = resources.GetString("L_Descripcion.AccessibleName")
        Me.L_Descripcion.Anchor = CType(resources.GetObject("L_Descripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Descripcion.AutoSize = CType(resources.GetObject("L_Descripcion.AutoSize"), Boolean)
        Me.L_Descripcion.Dock = CType(resources.GetObject("L_Descripcion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Descripcion.Enabled = CType(resources.GetObject("L_Descripcion.Enabled"), Boolean)
        Me.L_Descripcion.Font = CType(resources.GetObject("L_Descripcion.Font"), System.Drawing.Font)
        Me.L_Descripcion.Image = CType(resources.GetObject("L_Descripcion.Image"), System.Drawing.Image)
        Me.L_Descripcion.ImageAlign = CType(resources.GetObject("L_Descripcion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Descripcion.ImageIndex = CType(resources.GetObject("L_Descripcion.ImageIndex"), Integer)
        Me.L_Descripcion.ImeMode = CType(resources.GetObject("L_Descripcion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Descripcion.Location = CType(resources.GetObject("L_Descripcion.Location"), System.Drawing.Point)
        Me.L_Descripcion.Name = "L_Descripcion"
        Me.L_Descripcion.RightToLeft = CType(resources.GetObject("L_Descripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Descripcion.Size = CType(resources.GetObject("L_Descripcion.Size"), System.Drawing.Size)
        Me.L_Descripcion.TabIndex = CType(resources.GetObject("L_Descripcion.TabIndex"), Integer)
        Me.L_Descripcion.Text = resources.GetString("L_Descripcion.Text")
        Me.L_Descripcion.TextAlign = CType(resources.GetObject("L_Descripcion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Descripcion.Visible = CType(resources.GetObject("L_Descripcion.Visible"), Boolean)
        '
        'L_Porcentaje
        '
        Me.L_Porcentaje.AccessibleDescription = resources.GetString("L_Porcentaje.AccessibleDescription")
        Me.L_Porcentaje.AccessibleName = resources.GetString("L_Porcentaje.AccessibleName")
        Me.L_Porcentaje.Anchor = CType(resources.GetObject("L_Porcentaje.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Porcentaje.AutoSize = CType(resources.GetObject("L_Porcentaje.AutoSize"), Boolean)
        Me.L_Porcentaje.Dock = CType(resources.GetObject("L_Porcentaje.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Porcentaje.Enabled = CType(resources.GetObject("L_Porcentaje.Enabled"), Boolean)
        Me.L_Porcentaje.Font = CType(resources.GetObject("L_Porcentaje.Font"), System.Drawing.Font)
        Me.L_Porcentaje.Image = CType(resources.GetObject("L_Porcentaje.Image"), System.Drawing.Image)
        Me.L_Porcentaje.ImageAlign = CType(resources.GetObject("L_Porcentaje.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Porcentaje.ImageIndex = CType(resources.GetObject("L_Porcentaje.ImageIndex"), Integer)
        Me.L_Porcentaje.ImeMode = CType(resources.GetObject("L_Porcentaje.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Porcentaje.Location = CType(resources.GetObject("L_Porcentaje.Location"), System.Drawing.Point)
        Me.L_Porcentaje.Name = "L_Porcentaje"
        Me.L_Porcentaje.RightToLeft = CType(resources.GetObject("L_Porcentaje.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Porcentaje.Size = CType(resources.GetObject("L_Porcentaje.Size"), System.Drawing.Size)
        Me.L_Porcentaje.TabIndex = CType(resources.GetObject("L_Porcentaje.TabIndex"), Integer)
        Me.L_Porcentaje.Text = resources.GetString("L_Porcentaje.Text")
        Me.L_Porcentaje.TextAlign = CType(resources.GetObject("L_Porcentaje.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Porcentaje.Visible = CType(resources.GetObject("L_Porcentaje.Visible"), Boolean)
        '
        'PB_Estado
        '
        Me.PB_Estado.AccessibleDescription = resources.GetString("PB_Estado.AccessibleDescription")
        Me.PB_Estado.AccessibleName = resources.GetString("PB_Estado.AccessibleName")
        Me.PB_Estado.Anchor = CType(resources.GetObject("PB_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Estado.BackgroundImage = CType(resources.GetObject("PB_Estado.BackgroundImage"), System.Drawing.Image)
        Me.PB_Estado.Dock = CType(resources.GetObject("PB_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Estado.Enabled = CType(resources.GetObject("PB_Estado.Enabled"), Boolean)
        Me.PB_Estado.Font = CType(resources.GetObject("PB_Estado.Font"), System.Drawing.Font)
        Me.PB_Estado.Image = CType(resources.GetObject("PB_Estado.Image"), System.Drawing.Image)
        Me.PB_Estado.ImeMode = CType(resources.GetObject("PB_Estado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Estado.Location = CType(resources.GetObject("PB_Estado.Location"), System.Drawing.Point)
        Me.PB_Estado.Name = "PB_Estado"
        Me.PB_Estado.RightToLeft = CType(resources.GetObject("PB_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Estado.Size = CType(resources.GetObject("PB_Estado.Size"), System.Drawing.Size)
        Me.PB_Estado.SizeMode = CType(resources.GetObject("PB_Estado.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Estado.TabIndex = CType(resources.GetObject("PB_Estado.TabIndex"), Integer)
        Me.PB_Estado.TabStop = False
        Me.PB_Estado.Text = resources.GetString("PB_Estado.Text")
        Me.PB_Estado.Visible = CType(resources.GetObject("PB_Estado.Visible"), Boolean)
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
        'IL_EspFdo
        '
        Me.IL_EspFdo.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_EspFdo.ImageSize = CType(resources.GetObject("IL_EspFdo.ImageSize"), System.Drawing.Size)
        Me.IL_EspFdo.ImageStream = CType(resources.GetObject("IL_EspFdo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_EspFdo.TransparentColor = System.Drawing.Color.White
        '
        'IL_Estado
        '
        Me.IL_Estado.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Estado.ImageSize = CType(resources.GetObject("IL_Estado.ImageSize"), System.Drawing.Size)
        Me.IL_Estado.ImageStream = CType(resources.GetObject("IL_Estado.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Estado.TransparentColor = System.Drawing.Color.White
        '
        'FormProgress
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_Fondo)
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
        Me.Name = "FormProgress"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.P_Fondo.ResumeLayout(False)
        Me.GB_Progreso.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
