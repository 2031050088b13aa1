Partial Class FormUpLoadDetalle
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
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormUpLoadDetalle))
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.LV_Detalle = New System.Windows.Forms.ListView
        Me.CH_Detalle = New System.Windows.Forms.ColumnHeader
        Me.CH_Punto = New System.Windows.Forms.ColumnHeader
        Me.CH_Espectro = New System.Windows.Forms.ColumnHeader
        Me.CH_Fdo = New System.Windows.Forms.ColumnHeader
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.B_Errores = New System.Windows.Forms.Button
        Me.P_Fondo.SuspendLayout()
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
        Me.P_Fondo.Controls.Add(Me.LV_Detalle)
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
        'LV_Detalle
        '
        Me.LV_Detalle.AccessibleDescription = resources.GetString("LV_Detalle.AccessibleDescription")
        Me.LV_Detalle.AccessibleName = resources.GetString("LV_Detalle.AccessibleName")
        Me.LV_Detalle.Alignment = CType(resources.GetObject("LV_Detalle.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Detalle.Anchor = CType(resources.GetObject("LV_Detalle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Detalle.BackgroundImage = CType(resources.GetObject("LV_Detalle.BackgroundImage"), System.Drawing.Image)
        Me.LV_Detalle.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Detalle, Me.CH_Punto, Me.CH_Espectro, Me.CH_Fdo})
        Me.LV_Detalle.Dock = CType(resources.GetObject("LV_Detalle.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Detalle.Enabled = CType(resources.GetObject("LV_Detalle.Enabled"), Boolean)
        Me.LV_Detalle.Font = CType(resources.GetObject("LV_Detalle.Font"), System.Drawing.Font)
        Me.LV_Detalle.GridLines = True
        Me.LV_Detalle.ImeMode = CType(resources.GetObject("LV_Detalle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Detalle.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("LV_Detalle.Items"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("LV_Detalle.Items1"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("LV_Detalle.Items2"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("LV_Detalle.Items3"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("LV_Detalle.Items4"), System.Windows.Forms.ListViewItem)})
        Me.LV_Detalle.LabelWrap = CType(resources.GetObject("LV_Detalle.LabelWrap"), Boolean)
        Me.LV_Detalle.Location = CType(resources.GetObject("LV_Detalle.Location"), System.Drawing.Point)
        Me.LV_Detalle.Name = "LV_Detalle"
        Me.LV_Detalle.RightToLeft = CType(resources.GetObject("LV_Detalle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Detalle.Size = CType(resources.GetObject("LV_Detalle.Size"), System.Drawing.Size)
        Me.LV_Detalle.TabIndex = CType(resources.GetObject("LV_Detalle.TabIndex"), Integer)
        Me.LV_Detalle.Text = resources.GetString("LV_Detalle.Text")
        Me.LV_Detalle.View = System.Windows.Forms.View.Details
        Me.LV_Detalle.Visible = CType(resources.GetObject("LV_Detalle.Visible"), Boolean)
        '
        'CH_Detalle
        '
        Me.CH_Detalle.Text = resources.GetString("CH_Detalle.Text")
        Me.CH_Detalle.TextAlign = CType(resources.GetObject("CH_Detalle.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Detalle.Width = CType(resources.GetObject("CH_Detalle.Width"), Integer)
        '
        'CH_Punto
        '
        Me.CH_Punto.Text = resources.GetString("CH_Punto.Text")
        Me.CH_Punto.TextAlign = CType(resources.GetObject("CH_Punto.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Punto.Width = CType(resources.GetObject("CH_Punto.Width"), Integer)
        '
        'CH_Espectro
        '
        Me.CH_Espectro.Text = resources.GetString("CH_Espectro.Text")
        Me.CH_Espectro.TextAlign = CType(resources.GetObject("CH_Espectro.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Espectro.Width = CType(resources.GetObject("CH_Espectro.Width"), Integer)
        '
        'CH_Fdo
        '
        Me.CH_Fdo.Text = resources.GetString("CH_Fdo.Text")
        Me.CH_Fdo.TextAlign = CType(resources.GetObject("CH_Fdo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Fdo.Width = CType(resources.GetObject("CH_Fdo.Width"), Integer)
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cerrar.Dock = CType(resources.GetObject("B_Cerrar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cerrar.Enabled = CType(resources.GetObject("B_Cerrar.Enabled"), Boolean)
        Me.B_Cerrar.FlatStyle = CType(resources.GetObject("B_Cerrar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cerrar.Font = CType(resources.GetObject("B_Cerrar.Font"), System.Drawing.Font)
        Me.B_Cerrar.Image = CType(resources.GetObject("B_Cerrar.Image"), System.Drawing.Image)
        Me.B_Cerrar.ImageAlign = CType(resources.GetObject("B_Cerrar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.ImageIndex = CType(resources.GetObject("B_Cerrar.ImageIndex"), Integer)
        Me.B_Cerrar.ImeMode = CType(resources.GetObject("B_Cerrar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cerrar.Location = CType(resources.GetObject("B_Cerrar.Location"), System.Drawing.Point)
        Me.B_Cerrar.Name = "B_Cerrar"
        Me.B_Cerrar.RightToLeft = CType(resources.GetObject("B_Cerrar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cerrar.Size = CType(resources.GetObject("B_Cerrar.Size"), System.Drawing.Size)
        Me.B_Cerrar.TabIndex = CType(resources.GetObject("B_Cerrar.TabIndex"), Integer)
        Me.B_Cerrar.Text = resources.GetString("B_Cerrar.Text")
        Me.B_Cerrar.TextAlign = CType(resources.GetObject("B_Cerrar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.Visible = CType(resources.GetObject("B_Cerrar.Visible"), Boolean)
        '
        'B_Errores
        '
        Me.B_Errores.AccessibleDescription = resources.GetString("B_Errores.AccessibleDescription")
        Me.B_Errores.AccessibleName = resources.GetString("B_Errores.AccessibleName")
        Me.B_Errores.Anchor = CType(resources.GetObject("B_Errores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Errores.BackgroundImage = CType(resources.GetObject("B_Errores.BackgroundImage"), System.Drawing.Image)
        Me.B_Errores.Dock = CType(resources.GetObject("B_Errores.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Errores.Enabled = CType(resources.GetObject("B_Errores.Enabled"), Boolean)
        Me.B_Errores.FlatStyle = CType(resources.GetObject("B_Errores.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Errores.Font = CType(resources.GetObject("B_Errores.Font"), System.Drawing.Font)
        Me.B_Errores.Image = CType(resources.GetObject("B_Errores.Image"), System.Drawing.Image)
        Me.B_Errores.ImageAlign = CType(resources.GetObject("B_Errores.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Errores.ImageIndex = CType(resources.GetObject("B_Errores.ImageIndex"), Integer)
        Me.B_Errores.ImeMode = CType(resources.GetObject("B_Errores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Errores.Location = CType(resources.GetObject("B_Errores.Location"), System.Drawing.Point)
        Me.B_Errores.Name = "B_Errores"
        Me.B_Errores.RightToLeft = CType(resources.GetObject("B_Errores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Errores.Size = CType(resources.GetObject("B_Errores.Size"), System.Drawing.Size)
        Me.B_Errores.TabIndex = CType(resources.GetObject("B_Errores.TabIndex"), Integer)
        Me.B_Errores.Text = resources.GetString("B_Errores.Text")
        Me.B_Errores.TextAlign = CType(resources.GetObject("B_Errores.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Errores.Visible = CType(resources.GetObject("B_Errores.Visible"), Boolean)
        '
        'FormUpLoadDetalle
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cerrar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.B_Errores)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Controls.Add(Me.P_Fondo)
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
        Me.Name = "FormUpLoadDetalle"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Fondo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents LV_Detalle As System.Windows.Forms.ListView
    Private WithEvents CH_Detalle As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Punto As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Fdo As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Espectro As System.Windows.Forms.ColumnHeader
    Private WithEvents B_Errores As System.Windows.Forms.Button
    Private WithEvents P_Fondo As System.Windows.Forms.Panel

End Class
