Partial Friend Class FormBorrarMediciones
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

    Private WithEvents DTP_Mediciones_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents L_DFO_Hasta As System.Windows.Forms.Label
    Private WithEvents L_FDO_Desde As System.Windows.Forms.Label
    Private WithEvents DTP_Mediciones_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents B_EliminarDatos As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents GB_Fechas As System.Windows.Forms.GroupBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormBorrarMediciones))
        Me.GB_Fechas = New System.Windows.Forms.GroupBox
        Me.DTP_Mediciones_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_DFO_Hasta = New System.Windows.Forms.Label
        Me.DTP_Mediciones_Desde = New System.Windows.Forms.DateTimePicker
        Me.L_FDO_Desde = New System.Windows.Forms.Label
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_EliminarDatos = New System.Windows.Forms.Button
        Me.GB_Fechas.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Fechas
        '
        Me.GB_Fechas.AccessibleDescription = resources.GetString("GB_Fechas.AccessibleDescription")
        Me.GB_Fechas.AccessibleName = resources.GetString("GB_Fechas.AccessibleName")
        Me.GB_Fechas.Anchor = CType(resources.GetObject("GB_Fechas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Fechas.BackgroundImage = CType(resources.GetObject("GB_Fechas.BackgroundImage"), System.Drawing.Image)
        Me.GB_Fechas.Controls.Add(Me.DTP_Mediciones_Hasta)
        Me.GB_Fechas.Controls.Add(Me.L_DFO_Hasta)
        Me.GB_Fechas.Controls.Add(Me.DTP_Mediciones_Desde)
        Me.GB_Fechas.Controls.Add(Me.L_FDO_Desde)
        Me.GB_Fechas.Dock = CType(resources.GetObject("GB_Fechas.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Fechas.Enabled = CType(resources.GetObject("GB_Fechas.Enabled"), Boolean)
        Me.GB_Fechas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Fechas.Font = CType(resources.GetObject("GB_Fechas.Font"), System.Drawing.Font)
        Me.GB_Fechas.ImeMode = CType(resources.GetObject("GB_Fechas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Fechas.Location = CType(resources.GetObject("GB_Fechas.Location"), System.Drawing.Point)
        Me.GB_Fechas.Name = "GB_Fechas"
        Me.GB_Fechas.RightToLeft = CType(resources.GetObject("GB_Fechas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Fechas.Size = CType(resources.GetObject("GB_Fechas.Size"), System.Drawing.Size)
        Me.GB_Fechas.TabIndex = CType(resources.GetObject("GB_Fechas.TabIndex"), Integer)
        Me.GB_Fechas.TabStop = False
        Me.GB_Fechas.Text = resources.GetString("GB_Fechas.Text")
        Me.GB_Fechas.Visible = CType(resources.GetObject("GB_Fechas.Visible"), Boolean)
        '
        'DTP_Mediciones_Hasta
        '
        Me.DTP_Mediciones_Hasta.AccessibleDescription = resources.GetString("DTP_Mediciones_Hasta.AccessibleDescription")
        Me.DTP_Mediciones_Hasta.AccessibleName = resources.GetString("DTP_Mediciones_Hasta.AccessibleName")
        Me.DTP_Mediciones_Hasta.Anchor = CType(resources.GetObject("DTP_Mediciones_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Mediciones_Hasta.BackgroundImage = CType(resources.GetObject("DTP_Mediciones_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Mediciones_Hasta.CalendarFont = CType(resources.GetObject("DTP_Mediciones_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_Mediciones_Hasta.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Mediciones_Hasta.Dock = CType(resources.GetObject("DTP_Mediciones_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Mediciones_Hasta.DropDownAlign = CType(resources.GetObject("DTP_Mediciones_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Mediciones_Hasta.Enabled = CType(resources.GetObject("DTP_Mediciones_Hasta.Enabled"), Boolean)
        Me.DTP_Mediciones_Hasta.Font = CType(resources.GetObject("DTP_Mediciones_Hasta.Font"), System.Drawing.Font)
        Me.DTP_Mediciones_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Mediciones_Hasta.ImeMode = CType(resources.GetObject("DTP_Mediciones_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Mediciones_Hasta.Location = CType(resources.GetObject("DTP_Mediciones_Hasta.Location"), System.Drawing.Point)
        Me.DTP_Mediciones_Hasta.Name = "DTP_Mediciones_Hasta"
        Me.DTP_Mediciones_Hasta.RightToLeft = CType(resources.GetObject("DTP_Mediciones_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Mediciones_Hasta.Size = CType(resources.GetObject("DTP_Mediciones_Hasta.Size"), System.Drawing.Size)
        Me.DTP_Mediciones_Hasta.TabIndex = CType(resources.GetObject("DTP_Mediciones_Hasta.TabIndex"), Integer)
        Me.DTP_Mediciones_Hasta.Visible = CType(resources.GetObject("DTP_Mediciones_Hasta.Visible"), Boolean)
        '
        'L_DFO_Hasta
        '
        Me.L_DFO_Hasta.AccessibleDescription = resources.GetString("L_DFO_Hasta.AccessibleDescription")
        Me.L_DFO_Hasta.AccessibleName = resources.GetString("L_DFO_Hasta.AccessibleName")
        Me.L_DFO_Hasta.Anchor = CType(resources.GetObject("L_DFO_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_DFO_Hasta.AutoSize = CType(resources.GetObject("L_DFO_Hasta.AutoSize"), Boolean)
        Me.L_DFO_Hasta.Dock = CType(resources.GetObject("L_DFO_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_DFO_Hasta.Enabled = CType(resources.GetObject("L_DFO_Hasta.Enabled"), Boolean)
        Me.L_DFO_Hasta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_DFO_Hasta.Font = CType(resources.GetObject("L_DFO_Hasta.Font"), System.Drawing.Font)
        Me.L_DFO_Hasta.Image = CType(resources.GetObject("L_DFO_Hasta.Image"), System.Drawing.Image)
        Me.L_DFO_Hasta.ImageAlign = CType(resources.GetObject("L_DFO_Hasta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_DFO_Hasta.ImageIndex = CType(resources.GetObject("L_DFO_Hasta.ImageIndex"), Integer)
        Me.L_DFO_Hasta.ImeMode = CType(resources.GetObject("L_DFO_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_DFO_Hasta.Location = CType(resources.GetObject("L_DFO_Hasta.Location"), System.Drawing.Point)
        Me.L_DFO_Hasta.Name = "L_DFO_Hasta"
        Me.L_DFO_Hasta.RightToLeft = CType(resources.GetObject("L_DFO_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_DFO_Hasta.Size = CType(resources.GetObject("L_DFO_Hasta.Size"), System.Drawing.Size)
        Me.L_DFO_Hasta.TabIndex = CType(resources.GetObject("L_DFO_Hasta.TabIndex"), Integer)
        Me.L_DFO_Hasta.Text = resources.GetString("L_DFO_Hasta.Text")
        Me.L_DFO_Hasta.TextAlign = CType(resources.GetObject("L_DFO_Hasta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_DFO_Hasta.Visible = CType(resources.GetObject("L_DFO_Hasta.Visible"), Boolean)
        '
        'DTP_Mediciones_Desde
        '
        Me.DTP_Mediciones_Desde.AccessibleDescription = resources.GetString("DTP_Mediciones_Desde.AccessibleDescription")
        Me.DTP_Mediciones_Desde.AccessibleName = resources.GetString("DTP_Mediciones_Desde.AccessibleName")
        Me.DTP_Mediciones_Desde.Anchor = CType(resources.GetObject("DTP_Mediciones_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Mediciones_Desde.BackgroundImage = CType(resources.GetObject("DTP_Mediciones_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Mediciones_Desde.CalendarFont = CType(resources.GetObject("DTP_Mediciones_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_Mediciones_Desde.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Mediciones_Desde.Dock = CType(resources.GetObject("DTP_Mediciones_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Mediciones_Desde.DropDownAlign = CType(resources.GetObject("DTP_Mediciones_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Mediciones_Desde.Enabled = CType(resources.GetObject("DTP_Mediciones_Desde.Enabled"), Boolean)
        Me.DTP_Mediciones_Desde.Font = CType(resources.GetObject("DTP_Mediciones_Desde.Font"), System.Drawing.Font)
        Me.DTP_Mediciones_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Mediciones_Desde.ImeMode = CType(resources.GetObject("DTP_Mediciones_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Mediciones_Desde.Location = CType(resources.GetObject("DTP_Mediciones_Desde.Location"), System.Drawing.Point)
        Me.DTP_Mediciones_Desde.Name = "DTP_Mediciones_Desde"
        Me.DTP_Mediciones_Desde.RightToLeft = CType(resources.GetObject("DTP_Mediciones_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Mediciones_Desde.Size = CType(resources.GetObject("DTP_Mediciones_Desde.Size"), System.Drawing.Size)
        Me.DTP_Mediciones_Desde.TabIndex = CType(resources.GetObject("DTP_Mediciones_Desde.TabIndex"), Integer)
        Me.DTP_Mediciones_Desde.Visible = CType(resources.GetObject("DTP_Mediciones_Desde.Visible"), Boolean)
        '
        'L_FDO_Desde
        '
        Me.L_FDO_Desde.AccessibleDescription = resources.GetString("L_FDO_Desde.AccessibleDescription")
        Me.L_FDO_Desde.AccessibleName = resources.GetString("L_FDO_Desde.AccessibleName")
        Me.L_FDO_Desde.Anchor = CType(resources.GetObject("L_FDO_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FDO_Desde.AutoSize = CType(resources.GetObject("L_FDO_Desde.AutoSize"), Boolean)
        Me.L_FDO_Desde.Dock = CType(resources.GetObject("L_FDO_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FDO_Desde.Enabled = CType(resources.GetObject("L_FDO_Desde.Enabled"), Boolean)
        Me.L_FDO_Desde.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_FDO_Desde.Font = CType(resources.GetObject("L_FDO_Desde.Font"), System.Drawing.Font)
        Me.L_FDO_Desde.Image = CType(resources.GetObject("L_FDO_Desde.Image"), System.Drawing.Image)
        Me.L_FDO_Desde.ImageAlign = CType(resources.GetObject("L_FDO_Desde.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FDO_Desde.ImageIndex = CType(resources.GetObject("L_FDO_Desde.ImageIndex"), Integer)
        Me.L_FDO_Desde.ImeMode = CType(resources.GetObject("L_FDO_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FDO_Desde.Location = CType(resources.GetObject("L_FDO_Desde.Location"), System.Drawing.Point)
        Me.L_FDO_Desde.Name = "L_FDO_Desde"
        Me.L_FDO_Desde.RightToLeft = CType(resources.GetObject("L_FDO_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FDO_Desde.Size = CType(resources.GetObject("L_FDO_Desde.Size"), System.Drawing.Size)
        Me.L_FDO_Desde.TabIndex = CType(resources.GetObject("L_FDO_Desde.TabIndex"), Integer)
        Me.L_FDO_Desde.Text = resources.GetString("L_FDO_Desde.Text")
        Me.L_FDO_Desde.TextAlign = CType(resources.GetObject("L_FDO_Desde.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FDO_Desde.Visible = CType(resources.GetObject("L_FDO_Desde.Visible"), Boolean)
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
        'B_EliminarDatos
        '
        Me.B_EliminarDatos.AccessibleDescription = resources.GetString("B_EliminarDatos.AccessibleDescription")
        Me.B_EliminarDatos.AccessibleName = resources.GetString("B_EliminarDatos.AccessibleName")
        Me.B_EliminarDatos.Anchor = CType(resources.GetObject("B_EliminarDatos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_EliminarDatos.BackgroundImage = CType(resources.GetObject("B_EliminarDatos.BackgroundImage"), System.Drawing.Image)
        Me.B_EliminarDatos.Dock = CType(resources.GetObject("B_EliminarDatos.Dock"), System.Windows.Forms.DockStyle)
        Me.B_EliminarDatos.Enabled = CType(resources.GetObject("B_EliminarDatos.Enabled"), Boolean)
        Me.B_EliminarDatos.FlatStyle = CType(resources.GetObject("B_EliminarDatos.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_EliminarDatos.Font = CType(resources.GetObject("B_EliminarDatos.Font"), System.Drawing.Font)
        Me.B_EliminarDatos.Image = CType(resources.GetObject("B_EliminarDatos.Image"), System.Drawing.Image)
        Me.B_EliminarDatos.ImageAlign = CType(resources.GetObject("B_EliminarDatos.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_EliminarDatos.ImageIndex = CType(resources.GetObject("B_EliminarDatos.ImageIndex"), Integer)
        Me.B_EliminarDatos.ImeMode = CType(resources.GetObject("B_EliminarDatos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_EliminarDatos.Location = CType(resources.GetObject("B_EliminarDatos.Location"), System.Drawing.Point)
        Me.B_EliminarDatos.Name = "B_EliminarDatos"
        Me.B_EliminarDatos.RightToLeft = CType(resources.GetObject("B_EliminarDatos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_EliminarDatos.Size = CType(resources.GetObject("B_EliminarDatos.Size"), System.Drawing.Size)
        Me.B_EliminarDatos.TabIndex = CType(resources.GetObject("B_EliminarDatos.TabIndex"), Integer)
        Me.B_EliminarDatos.Text = resources.GetString("B_EliminarDatos.Text")
        Me.B_EliminarDatos.TextAlign = CType(resources.GetObject("B_EliminarDatos.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_EliminarDatos.Visible = CType(resources.GetObject("B_EliminarDatos.Visible"), Boolean)
        '
        'FormBorrarMediciones
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_EliminarDatos)
        Me.Controls.Add(Me.GB_Fechas)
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
        Me.Name = "FormBorrarMediciones"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB_Fechas.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
