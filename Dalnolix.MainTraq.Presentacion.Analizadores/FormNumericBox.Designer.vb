Partial Class FormNumericBox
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

    Private WithEvents L_Eje As System.Windows.Forms.Label
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents NB_Valor As System.Windows.Forms.NumericUpDown
    Private WithEvents L_Unidad As System.Windows.Forms.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormNumericBox))
        Me.NB_Valor = New System.Windows.Forms.NumericUpDown
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.L_Eje = New System.Windows.Forms.Label
        Me.L_Unidad = New System.Windows.Forms.Label
        CType(Me.NB_Valor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NB_Valor
        '
        Me.NB_Valor.AccessibleDescription = resources.GetString("NB_Valor.AccessibleDescription")
        Me.NB_Valor.AccessibleName = resources.GetString("NB_Valor.AccessibleName")
        Me.NB_Valor.Anchor = CType(resources.GetObject("NB_Valor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Valor.DecimalPlaces = 2
        Me.NB_Valor.Dock = CType(resources.GetObject("NB_Valor.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Valor.Enabled = CType(resources.GetObject("NB_Valor.Enabled"), Boolean)
        Me.NB_Valor.Font = CType(resources.GetObject("NB_Valor.Font"), System.Drawing.Font)
        Me.NB_Valor.ImeMode = CType(resources.GetObject("NB_Valor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Valor.Location = CType(resources.GetObject("NB_Valor.Location"), System.Drawing.Point)
        Me.NB_Valor.Name = "NB_Valor"
        Me.NB_Valor.RightToLeft = CType(resources.GetObject("NB_Valor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Valor.Size = CType(resources.GetObject("NB_Valor.Size"), System.Drawing.Size)
        Me.NB_Valor.TabIndex = CType(resources.GetObject("NB_Valor.TabIndex"), Integer)
        Me.NB_Valor.TextAlign = CType(resources.GetObject("NB_Valor.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Valor.ThousandsSeparator = CType(resources.GetObject("NB_Valor.ThousandsSeparator"), Boolean)
        Me.NB_Valor.UpDownAlign = CType(resources.GetObject("NB_Valor.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Valor.Visible = CType(resources.GetObject("NB_Valor.Visible"), Boolean)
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
        'L_Eje
        '
        Me.L_Eje.AccessibleDescription = resources.GetString("L_Eje.AccessibleDescription")
        Me.L_Eje.AccessibleName = resources.GetString("L_Eje.AccessibleName")
        Me.L_Eje.Anchor = CType(resources.GetObject("L_Eje.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Eje.AutoSize = CType(resources.GetObject("L_Eje.AutoSize"), Boolean)
        Me.L_Eje.Dock = CType(resources.GetObject("L_Eje.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Eje.Enabled = CType(resources.GetObject("L_Eje.Enabled"), Boolean)
        Me.L_Eje.Font = CType(resources.GetObject("L_Eje.Font"), System.Drawing.Font)
        Me.L_Eje.Image = CType(resources.GetObject("L_Eje.Image"), System.Drawing.Image)
        Me.L_Eje.ImageAlign = CType(resources.GetObject("L_Eje.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Eje.ImageIndex = CType(resources.GetObject("L_Eje.ImageIndex"), Integer)
        Me.L_Eje.ImeMode = CType(resources.GetObject("L_Eje.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Eje.Location = CType(resources.GetObject("L_Eje.Location"), System.Drawing.Point)
        Me.L_Eje.Name = "L_Eje"
        Me.L_Eje.RightToLeft = CType(resources.GetObject("L_Eje.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Eje.Size = CType(resources.GetObject("L_Eje.Size"), System.Drawing.Size)
        Me.L_Eje.TabIndex = CType(resources.GetObject("L_Eje.TabIndex"), Integer)
        Me.L_Eje.Text = resources.GetString("L_Eje.Text")
        Me.L_Eje.TextAlign = CType(resources.GetObject("L_Eje.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Eje.Visible = CType(resources.GetObject("L_Eje.Visible"), Boolean)
        '
        'L_Unidad
        '
        Me.L_Unidad.AccessibleDescription = resources.GetString("L_Unidad.AccessibleDescription")
        Me.L_Unidad.AccessibleName = resources.GetString("L_Unidad.AccessibleName")
        Me.L_Unidad.Anchor = CType(resources.GetObject("L_Unidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Unidad.AutoSize = CType(resources.GetObject("L_Unidad.AutoSize"), Boolean)
        Me.L_Unidad.Dock = CType(resources.GetObject("L_Unidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Unidad.Enabled = CType(resources.GetObject("L_Unidad.Enabled"), Boolean)
        Me.L_Unidad.Font = CType(resources.GetObject("L_Unidad.Font"), System.Drawing.Font)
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
        'FormNumericBox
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
        Me.Controls.Add(Me.L_Unidad)
        Me.Controls.Add(Me.L_Eje)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.NB_Valor)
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
        Me.Name = "FormNumericBox"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.NB_Valor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
