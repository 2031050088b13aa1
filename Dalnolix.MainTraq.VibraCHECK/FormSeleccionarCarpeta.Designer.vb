Partial Public Class FormSeleccionarCarpeta
    Inherits System.Windows.Forms.Form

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
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents P_Ruta As System.Windows.Forms.Panel
    Private WithEvents L_Carpeta As System.Windows.Forms.Label
    Private WithEvents ArbolDeCarpeta1 As Dalnolix.MainTraq.VibraCHECK.ArbolDeCarpeta
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormSeleccionarCarpeta))
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Ruta = New System.Windows.Forms.Panel
        Me.ArbolDeCarpeta1 = New Dalnolix.MainTraq.VibraCHECK.ArbolDeCarpeta
        Me.L_Carpeta = New System.Windows.Forms.Label
        Me.P_Ruta.SuspendLayout()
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
        'P_Ruta
        '
        Me.P_Ruta.AccessibleDescription = resources.GetString("P_Ruta.AccessibleDescription")
        Me.P_Ruta.AccessibleName = resources.GetString("P_Ruta.AccessibleName")
        Me.P_Ruta.Anchor = CType(resources.GetObject("P_Ruta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Ruta.AutoScroll = CType(resources.GetObject("P_Ruta.AutoScroll"), Boolean)
        Me.P_Ruta.AutoScrollMargin = CType(resources.GetObject("P_Ruta.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Ruta.AutoScrollMinSize = CType(resources.GetObject("P_Ruta.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Ruta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Ruta.BackgroundImage = CType(resources.GetObject("P_Ruta.BackgroundImage"), System.Drawing.Image)
        Me.P_Ruta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Ruta.Controls.Add(Me.ArbolDeCarpeta1)
        Me.P_Ruta.Controls.Add(Me.L_Carpeta)
        Me.P_Ruta.Dock = CType(resources.GetObject("P_Ruta.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Ruta.Enabled = CType(resources.GetObject("P_Ruta.Enabled"), Boolean)
        Me.P_Ruta.Font = CType(resources.GetObject("P_Ruta.Font"), System.Drawing.Font)
        Me.P_Ruta.ImeMode = CType(resources.GetObject("P_Ruta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Ruta.Location = CType(resources.GetObject("P_Ruta.Location"), System.Drawing.Point)
        Me.P_Ruta.Name = "P_Ruta"
        Me.P_Ruta.RightToLeft = CType(resources.GetObject("P_Ruta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Ruta.Size = CType(resources.GetObject("P_Ruta.Size"), System.Drawing.Size)
        Me.P_Ruta.TabIndex = CType(resources.GetObject("P_Ruta.TabIndex"), Integer)
        Me.P_Ruta.Text = resources.GetString("P_Ruta.Text")
        Me.P_Ruta.Visible = CType(resources.GetObject("P_Ruta.Visible"), Boolean)
        '
        'ArbolDeCarpeta1
        '
        Me.ArbolDeCarpeta1.AccessibleDescription = resources.GetString("ArbolDeCarpeta1.AccessibleDescription")
        Me.ArbolDeCarpeta1.AccessibleName = resources.GetString("ArbolDeCarpeta1.AccessibleName")
        Me.ArbolDeCarpeta1.Anchor = CType(resources.GetObject("ArbolDeCarpeta1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ArbolDeCarpeta1.AutoScroll = CType(resources.GetObject("ArbolDeCarpeta1.AutoScroll"), Boolean)
        Me.ArbolDeCarpeta1.AutoScrollMargin = CType(resources.GetObject("ArbolDeCarpeta1.AutoScrollMargin"), System.Drawing.Size)
        Me.ArbolDeCarpeta1.AutoScrollMinSize = CType(resources.GetObject("ArbolDeCarpeta1.AutoScrollMinSize"), System.Drawing.Size)
        Me.ArbolDeCarpeta1.BackgroundImage = CType(resources.GetObject("ArbolDeCarpeta1.BackgroundImage"), System.Drawing.Image)
        Me.ArbolDeCarpeta1.Dock = CType(resources.GetObject("ArbolDeCarpeta1.Dock"), System.Windows.Forms.DockStyle)
        Me.ArbolDeCarpeta1.Enabled = CType(resources.GetObject("ArbolDeCarpeta1.Enabled"), Boolean)
        Me.ArbolDeCarpeta1.Font = CType(resources.GetObject("ArbolDeCarpeta1.Font"), System.Drawing.Font)
        Me.ArbolDeCarpeta1.ImeMode = CType(resources.GetObject("ArbolDeCarpeta1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ArbolDeCarpeta1.Location = CType(resources.GetObject("ArbolDeCarpeta1.Location"), System.Drawing.Point)
        Me.ArbolDeCarpeta1.Name = "ArbolDeCarpeta1"
        Me.ArbolDeCarpeta1.RightToLeft = CType(resources.GetObject("ArbolDeCarpeta1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ArbolDeCarpeta1.Size = CType(resources.GetObject("ArbolDeCarpeta1.Size"), System.Drawing.Size)
        Me.ArbolDeCarpeta1.TabIndex = CType(resources.GetObject("ArbolDeCarpeta1.TabIndex"), Integer)
        Me.ArbolDeCarpeta1.Visible = CType(resources.GetObject("ArbolDeCarpeta1.Visible"), Boolean)
        '
        'L_Carpeta
        '
        Me.L_Carpeta.AccessibleDescription = resources.GetString("L_Carpeta.AccessibleDescription")
        Me.L_Carpeta.AccessibleName = resources.GetString("L_Carpeta.AccessibleName")
        Me.L_Carpeta.Anchor = CType(resources.GetObject("L_Carpeta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Carpeta.AutoSize = CType(resources.GetObject("L_Carpeta.AutoSize"), Boolean)
        Me.L_Carpeta.Dock = CType(resources.GetObject("L_Carpeta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Carpeta.Enabled = CType(resources.GetObject("L_Carpeta.Enabled"), Boolean)
        Me.L_Carpeta.Font = CType(resources.GetObject("L_Carpeta.Font"), System.Drawing.Font)
        Me.L_Carpeta.Image = CType(resources.GetObject("L_Carpeta.Image"), System.Drawing.Image)
        Me.L_Carpeta.ImageAlign = CType(resources.GetObject("L_Carpeta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Carpeta.ImageIndex = CType(resources.GetObject("L_Carpeta.ImageIndex"), Integer)
        Me.L_Carpeta.ImeMode = CType(resources.GetObject("L_Carpeta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Carpeta.Location = CType(resources.GetObject("L_Carpeta.Location"), System.Drawing.Point)
        Me.L_Carpeta.Name = "L_Carpeta"
        Me.L_Carpeta.RightToLeft = CType(resources.GetObject("L_Carpeta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Carpeta.Size = CType(resources.GetObject("L_Carpeta.Size"), System.Drawing.Size)
        Me.L_Carpeta.TabIndex = CType(resources.GetObject("L_Carpeta.TabIndex"), Integer)
        Me.L_Carpeta.Text = resources.GetString("L_Carpeta.Text")
        Me.L_Carpeta.TextAlign = CType(resources.GetObject("L_Carpeta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Carpeta.Visible = CType(resources.GetObject("L_Carpeta.Visible"), Boolean)
        '
        'FormSeleccionarCarpeta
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
        Me.Controls.Add(Me.P_Ruta)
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
        Me.Name = "FormSeleccionarCarpeta"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Ruta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
