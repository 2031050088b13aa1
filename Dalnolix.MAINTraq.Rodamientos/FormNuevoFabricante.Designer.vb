Partial Class FormNuevoFabricante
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

    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents P_Blanco As System.Windows.Forms.Panel
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents P_Gris As System.Windows.Forms.Panel
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormNuevoFabricante))
        Me.P_Blanco = New System.Windows.Forms.Panel
        Me.P_Gris = New System.Windows.Forms.Panel
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'P_Blanco
        '
        Me.P_Blanco.AccessibleDescription = resources.GetString("P_Blanco.AccessibleDescription")
        Me.P_Blanco.AccessibleName = resources.GetString("P_Blanco.AccessibleName")
        Me.P_Blanco.Anchor = CType(resources.GetObject("P_Blanco.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Blanco.AutoScroll = CType(resources.GetObject("P_Blanco.AutoScroll"), Boolean)
        Me.P_Blanco.AutoScrollMargin = CType(resources.GetObject("P_Blanco.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Blanco.AutoScrollMinSize = CType(resources.GetObject("P_Blanco.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Blanco.BackColor = System.Drawing.SystemColors.Window
        Me.P_Blanco.BackgroundImage = CType(resources.GetObject("P_Blanco.BackgroundImage"), System.Drawing.Image)
        Me.P_Blanco.Dock = CType(resources.GetObject("P_Blanco.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Blanco.Enabled = CType(resources.GetObject("P_Blanco.Enabled"), Boolean)
        Me.P_Blanco.Font = CType(resources.GetObject("P_Blanco.Font"), System.Drawing.Font)
        Me.P_Blanco.ImeMode = CType(resources.GetObject("P_Blanco.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Blanco.Location = CType(resources.GetObject("P_Blanco.Location"), System.Drawing.Point)
        Me.P_Blanco.Name = "P_Blanco"
        Me.P_Blanco.RightToLeft = CType(resources.GetObject("P_Blanco.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Blanco.Size = CType(resources.GetObject("P_Blanco.Size"), System.Drawing.Size)
        Me.P_Blanco.TabIndex = CType(resources.GetObject("P_Blanco.TabIndex"), Integer)
        Me.P_Blanco.Text = resources.GetString("P_Blanco.Text")
        Me.P_Blanco.Visible = CType(resources.GetObject("P_Blanco.Visible"), Boolean)
        '
        'P_Gris
        '
        Me.P_Gris.AccessibleDescription = resources.GetString("P_Gris.AccessibleDescription")
        Me.P_Gris.AccessibleName = resources.GetString("P_Gris.AccessibleName")
        Me.P_Gris.Anchor = CType(resources.GetObject("P_Gris.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Gris.AutoScroll = CType(resources.GetObject("P_Gris.AutoScroll"), Boolean)
        Me.P_Gris.AutoScrollMargin = CType(resources.GetObject("P_Gris.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Gris.AutoScrollMinSize = CType(resources.GetObject("P_Gris.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Gris.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Gris.BackgroundImage = CType(resources.GetObject("P_Gris.BackgroundImage"), System.Drawing.Image)
        Me.P_Gris.Dock = CType(resources.GetObject("P_Gris.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Gris.Enabled = CType(resources.GetObject("P_Gris.Enabled"), Boolean)
        Me.P_Gris.Font = CType(resources.GetObject("P_Gris.Font"), System.Drawing.Font)
        Me.P_Gris.ImeMode = CType(resources.GetObject("P_Gris.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Gris.Location = CType(resources.GetObject("P_Gris.Location"), System.Drawing.Point)
        Me.P_Gris.Name = "P_Gris"
        Me.P_Gris.RightToLeft = CType(resources.GetObject("P_Gris.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Gris.Size = CType(resources.GetObject("P_Gris.Size"), System.Drawing.Size)
        Me.P_Gris.TabIndex = CType(resources.GetObject("P_Gris.TabIndex"), Integer)
        Me.P_Gris.Text = resources.GetString("P_Gris.Text")
        Me.P_Gris.Visible = CType(resources.GetObject("P_Gris.Visible"), Boolean)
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
        'FormNuevoFabricante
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
        Me.Controls.Add(Me.L_Nombre)
        Me.Controls.Add(Me.TB_Nombre)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.P_Blanco)
        Me.Controls.Add(Me.P_Gris)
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
        Me.Name = "FormNuevoFabricante"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
