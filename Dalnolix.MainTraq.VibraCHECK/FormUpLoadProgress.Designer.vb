<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpLoadProgress
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents PB_Porcentaje As System.Windows.Forms.ProgressBar

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormUpLoadProgress))
Me.B_Cancelar = New System.Windows.Forms.Button
Me.PB_Porcentaje = New System.Windows.Forms.ProgressBar
Me.P_Botones = New System.Windows.Forms.Panel
Me.B_Detalle = New System.Windows.Forms.Button
Me.P_Button2 = New System.Windows.Forms.Panel
Me.P_Button1 = New System.Windows.Forms.Panel
Me.Timer = New System.Windows.Forms.Timer(Me.components)
Me.L_Porcentaje = New System.Windows.Forms.Label
Me.L_Tiempo = New System.Windows.Forms.Label
Me.L_Detalle = New System.Windows.Forms.Label
Me.P_Botones.SuspendLayout()
Me.SuspendLayout()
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
'PB_Porcentaje
'
Me.PB_Porcentaje.AccessibleDescription = resources.GetString("PB_Porcentaje.AccessibleDescription")
Me.PB_Porcentaje.AccessibleName = resources.GetString("PB_Porcentaje.AccessibleName")
Me.PB_Porcentaje.Anchor = CType(resources.GetObject("PB_Porcentaje.Anchor"), System.Windows.Forms.AnchorStyles)
Me.PB_Porcentaje.BackgroundImage = CType(resources.GetObject("PB_Porcentaje.BackgroundImage"), System.Drawing.Image)
Me.PB_Porcentaje.Dock = CType(resources.GetObject("PB_Porcentaje.Dock"), System.Windows.Forms.DockStyle)
Me.PB_Porcentaje.Enabled = CType(resources.GetObject("PB_Porcentaje.Enabled"), Boolean)
Me.PB_Porcentaje.Font = CType(resources.GetObject("PB_Porcentaje.Font"), System.Drawing.Font)
Me.PB_Porcentaje.ImeMode = CType(resources.GetObject("PB_Porcentaje.ImeMode"), System.Windows.Forms.ImeMode)
Me.PB_Porcentaje.Location = CType(resources.GetObject("PB_Porcentaje.Location"), System.Drawing.Point)
Me.PB_Porcentaje.Name = "PB_Porcentaje"
Me.PB_Porcentaje.RightToLeft = CType(resources.GetObject("PB_Porcentaje.RightToLeft"), System.Windows.Forms.RightToLeft)
Me.PB_Porcentaje.Size = CType(resources.GetObject("PB_Porcentaje.Size"), System.Drawing.Size)
Me.PB_Porcentaje.TabIndex = CType(resources.GetObject("PB_Porcentaje.TabIndex"), Integer)
Me.PB_Porcentaje.Text = resources.GetString("PB_Porcentaje.Text")
Me.PB_Porcentaje.Visible = CType(resources.GetObject("PB_Porcentaje.Visible"), Boolean)
'
'P_Botones
'
Me.P_Botones.AccessibleDescription = resources.GetString("P_Botones.AccessibleDescription")
Me.P_Botones.AccessibleName = resources.GetString("P_Botones.AccessibleName")
Me.P_Botones.Anchor = CType(resources.GetObject("P_Botones.Anchor"), System.Windows.Forms.AnchorStyles)
Me.P_Botones.AutoScroll = CType(resources.GetObject("P_Botones.AutoScroll"), Boolean)
Me.P_Botones.AutoScrollMargin = CType(resources.GetObject("P_Botones.AutoScrollMargin"), System.Drawing.Size)
Me.P_Botones.AutoScrollMinSize = CType(resources.GetObject("P_Botones.AutoScrollMinSize"), System.Drawing.Size)
Me.P_Botones.BackgroundImage = CType(resources.GetObject("P_Botones.BackgroundImage"), System.Drawing.Image)
Me.P_Botones.Controls.Add(Me.B_Detalle)
Me.P_Botones.Controls.Add(Me.B_Cancelar)
Me.P_Botones.Controls.Add(Me.P_Button2)
Me.P_Botones.Controls.Add(Me.P_Button1)
Me.P_Botones.Dock = CType(resources.GetObject("P_Botones.Dock"), System.Windows.Forms.DockStyle)
Me.P_Botones.Enabled = CType(resources.GetObject("P_Botones.Enabled"), Boolean)
Me.P_Botones.Font = CType(resources.GetObject("P_Botones.Font"), System.Drawing.Font)
Me.P_Botones.ImeMode = CType(resources.GetObject("P_Botones.ImeMode"), System.Windows.Forms.ImeMode)
Me.P_Botones.Location = CType(resources.GetObject("P_Botones.Location"), System.Drawing.Point)
Me.P_Botones.Name = "P_Botones"
Me.P_Botones.RightToLeft = CType(resources.GetObject("P_Botones.RightToLeft"), System.Windows.Forms.RightToLeft)
Me.P_Botones.Size = CType(resources.GetObject("P_Botones.Size"), System.Drawing.Size)
Me.P_Botones.TabIndex = CType(resources.GetObject("P_Botones.TabIndex"), Integer)
Me.P_Botones.Text = resources.GetString("P_Botones.Text")
Me.P_Botones.Visible = CType(resources.GetObject("P_Botones.Visible"), Boolean)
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
'P_Button2
'
Me.P_Button2.AccessibleDescription = resources.GetString("P_Button2.AccessibleDescription")
Me.P_Button2.AccessibleName = resources.GetString("P_Button2.AccessibleName")
Me.P_Button2.Anchor = CType(resources.GetObject("P_Button2.Anchor"), System.Windows.Forms.AnchorStyles)
Me.P_Button2.AutoScroll = CType(resources.GetObject("P_Button2.AutoScroll"), Boolean)
Me.P_Button2.AutoScrollMargin = CType(resources.GetObject("P_Button2.AutoScrollMargin"), System.Drawing.Size)
Me.P_Button2.AutoScrollMinSize = CType(resources.GetObject("P_Button2.AutoScrollMinSize"), System.Drawing.Size)
Me.P_Button2.BackColor = System.Drawing.SystemColors.Window
Me.P_Button2.BackgroundImage = CType(resources.GetObject("P_Button2.BackgroundImage"), System.Drawing.Image)
Me.P_Button2.Dock = CType(resources.GetObject("P_Button2.Dock"), System.Windows.Forms.DockStyle)
Me.P_Button2.Enabled = CType(resources.GetObject("P_Button2.Enabled"), Boolean)
Me.P_Button2.Font = CType(resources.GetObject("P_Button2.Font"), System.Drawing.Font)
Me.P_Button2.ImeMode = CType(resources.GetObject("P_Button2.ImeMode"), System.Windows.Forms.ImeMode)
Me.P_Button2.Location = CType(resources.GetObject("P_Button2.Location"), System.Drawing.Point)
Me.P_Button2.Name = "P_Button2"
Me.P_Button2.RightToLeft = CType(resources.GetObject("P_Button2.RightToLeft"), System.Windows.Forms.RightToLeft)
Me.P_Button2.Size = CType(resources.GetObject("P_Button2.Size"), System.Drawing.Size)
Me.P_Button2.TabIndex = CType(resources.GetObject("P_Button2.TabIndex"), Integer)
Me.P_Button2.Text = resources.GetString("P_Button2.Text")
Me.P_Button2.Visible = CType(resources.GetObject("P_Button2.Visible"), Boolean)
'
'P_Button1
'
Me.P_Button1.AccessibleDescription = resources.GetString("P_Button1.AccessibleDescription")
Me.P_Button1.AccessibleName = resources.GetString("P_Button1.AccessibleName")
Me.P_Button1.Anchor = CType(resources.GetObject("P_Button1.Anchor"), System.Windows.Forms.AnchorStyles)
Me.P_Button1.AutoScroll = CType(resources.GetObject("P_Button1.AutoScroll"), Boolean)
Me.P_Button1.AutoScrollMargin = CType(resources.GetObject("P_Button1.AutoScrollMargin"), System.Drawing.Size)
Me.P_Button1.AutoScrollMinSize = CType(resources.GetObject("P_Button1.AutoScrollMinSize"), System.Drawing.Size)
Me.P_Button1.BackColor = System.Drawing.SystemColors.ControlDark
Me.P_Button1.BackgroundImage = CType(resources.GetObject("P_Button1.BackgroundImage"), System.Drawing.Image)
Me.P_Button1.Dock = CType(resources.GetObject("P_Button1.Dock"), System.Windows.Forms.DockStyle)
Me.P_Button1.Enabled = CType(resources.GetObject("P_Button1.Enabled"), Boolean)
Me.P_Button1.Font = CType(resources.GetObject("P_Button1.Font"), System.Drawing.Font)
Me.P_Button1.ImeMode = CType(resources.GetObject("P_Button1.ImeMode"), System.Windows.Forms.ImeMode)
Me.P_Button1.Location = CType(resources.GetObject("P_Button1.Location"), System.Drawing.Point)
Me.P_Button1.Name = "P_Button1"
Me.P_Button1.RightToLeft = CType(resources.GetObject("P_Button1.RightToLeft"), System.Windows.Forms.RightToLeft)
Me.P_Button1.Size = CType(resources.GetObject("P_Button1.Size"), System.Drawing.Size)
Me.P_Button1.TabIndex = CType(resources.GetObject("P_Button1.TabIndex"), Integer)
Me.P_Button1.Text = resources.GetString("P_Button1.Text")
Me.P_Button1.Visible = CType(resources.GetObject("P_Button1.Visible"), Boolean)
'
'Timer
'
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
'L_Tiempo
'
Me.L_Tiempo.AccessibleDescription = resources.GetString("L_Tiempo.AccessibleDescription")
Me.L_Tiempo.AccessibleName = resources.GetString("L_Tiempo.AccessibleName")
Me.L_Tiempo.Anchor = CType(resources.GetObject("L_Tiempo.Anchor"), System.Windows.Forms.AnchorStyles)
Me.L_Tiempo.AutoSize = CType(resources.GetObject("L_Tiempo.AutoSize"), Boolean)
Me.L_Tiempo.Dock = CType(resources.GetObject("L_Tiempo.Dock"), System.Windows.Forms.DockStyle)
Me.L_Tiempo.Enabled = CType(resources.GetObject("L_Tiempo.Enabled"), Boolean)
Me.L_Tiempo.Font = CType(resources.GetObject("L_Tiempo.Font"), System.Drawing.Font)
Me.L_Tiempo.Image = CType(resources.GetObject("L_Tiempo.Image"), System.Drawing.Image)
Me.L_Tiempo.ImageAlign = CType(resources.GetObject("L_Tiempo.ImageAlign"), System.Drawing.ContentAlignment)
Me.L_Tiempo.ImageIndex = CType(resources.GetObject("L_Tiempo.ImageIndex"), Integer)
Me.L_Tiempo.ImeMode = CType(resources.GetObject("L_Tiempo.ImeMode"), System.Windows.Forms.ImeMode)
Me.L_Tiempo.Location = CType(resources.GetObject("L_Tiempo.Location"), System.Drawing.Point)
Me.L_Tiempo.Name = "L_Tiempo"
Me.L_Tiempo.RightToLeft = CType(resources.GetObject("L_Tiempo.RightToLeft"), System.Windows.Forms.RightToLeft)
Me.L_Tiempo.Size = CType(resources.GetObject("L_Tiempo.Size"), System.Drawing.Size)
Me.L_Tiempo.TabIndex = CType(resources.GetObject("L_Tiempo.TabIndex"), Integer)
Me.L_Tiempo.Text = resources.GetString("L_Tiempo.Text")
Me.L_Tiempo.TextAlign = CType(resources.GetObject("L_Tiempo.TextAlign"), System.Drawing.ContentAlignment)
Me.L_Tiempo.Visible = CType(resources.GetObject("L_Tiempo.Visible"), Boolean)
'
'L_Detalle
'
Me.L_Detalle.AccessibleDescription = resources.GetString("L_Detalle.AccessibleDescription")
Me.L_Detalle.AccessibleName = resources.GetString("L_Detalle.AccessibleName")
Me.L_Detalle.Anchor = CType(resources.GetObject("L_Detalle.Anchor"), System.Windows.Forms.AnchorStyles)
Me.L_Detalle.AutoSize = CType(resources.GetObject("L_Detalle.AutoSize"), Boolean)
Me.L_Detalle.Dock = CType(resources.GetObject("L_Detalle.Dock"), System.Windows.Forms.DockStyle)
Me.L_Detalle.Enabled = CType(resources.GetObject("L_Detalle.Enabled"), Boolean)
Me.L_Detalle.Font = CType(resources.GetObject("L_Detalle.Font"), System.Drawing.Font)
Me.L_Detalle.Image = CType(resources.GetObject("L_Detalle.Image"), System.Drawing.Image)
Me.L_Detalle.ImageAlign = CType(resources.GetObject("L_Detalle.ImageAlign"), System.Drawing.ContentAlignment)
Me.L_Detalle.ImageIndex = CType(resources.GetObject("L_Detalle.ImageIndex"), Integer)
Me.L_Detalle.ImeMode = CType(resources.GetObject("L_Detalle.ImeMode"), System.Windows.Forms.ImeMode)
Me.L_Detalle.Location = CType(resources.GetObject("L_Detalle.Location"), System.Drawing.Point)
Me.L_Detalle.Name = "L_Detalle"
Me.L_Detalle.RightToLeft = CType(resources.GetObject("L_Detalle.RightToLeft"), System.Windows.Forms.RightToLeft)
Me.L_Detalle.Size = CType(resources.GetObject("L_Detalle.Size"), System.Drawing.Size)
Me.L_Detalle.TabIndex = CType(resources.GetObject("L_Detalle.TabIndex"), Integer)
Me.L_Detalle.Text = resources.GetString("L_Detalle.Text")
Me.L_Detalle.TextAlign = CType(resources.GetObject("L_Detalle.TextAlign"), System.Drawing.ContentAlignment)
Me.L_Detalle.Visible = CType(resources.GetObject("L_Detalle.Visible"), Boolean)
'
'FormUpLoadProgress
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
Me.Controls.Add(Me.L_Detalle)
Me.Controls.Add(Me.L_Porcentaje)
Me.Controls.Add(Me.L_Tiempo)
Me.Controls.Add(Me.P_Botones)
Me.Controls.Add(Me.PB_Porcentaje)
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
Me.Name = "FormUpLoadProgress"
Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
Me.ShowInTaskbar = False
Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
Me.Text = resources.GetString("$this.Text")
Me.P_Botones.ResumeLayout(False)
Me.ResumeLayout(False)

End Sub
    Private WithEvents P_Botones As System.Windows.Forms.Panel
    Private WithEvents P_Button2 As System.Windows.Forms.Panel
    Private WithEvents P_Button1 As System.Windows.Forms.Panel
    Private WithEvents Timer As System.Windows.Forms.Timer
    Private WithEvents L_Porcentaje As System.Windows.Forms.Label
    Private WithEvents L_Tiempo As System.Windows.Forms.Label
    Private WithEvents L_Detalle As System.Windows.Forms.Label
    Private WithEvents B_Detalle As System.Windows.Forms.Button
End Class
