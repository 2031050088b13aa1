Partial Class AnalisisPreview
    Inherits System.Windows.Forms.UserControl

    'UserControl1 reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents PB_Grafico As System.Windows.Forms.PictureBox
    Friend WithEvents PB_X As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Y As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Titulo As System.Windows.Forms.PictureBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AnalisisPreview))
        Me.PB_Grafico = New System.Windows.Forms.PictureBox
        Me.PB_X = New System.Windows.Forms.PictureBox
        Me.PB_Y = New System.Windows.Forms.PictureBox
        Me.PB_Titulo = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'PB_Grafico
        '
        Me.PB_Grafico.AccessibleDescription = resources.GetString("PB_Grafico.AccessibleDescription")
        Me.PB_Grafico.AccessibleName = resources.GetString("PB_Grafico.AccessibleName")
        Me.PB_Grafico.Anchor = CType(resources.GetObject("PB_Grafico.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Grafico.BackgroundImage = CType(resources.GetObject("PB_Grafico.BackgroundImage"), System.Drawing.Image)
        Me.PB_Grafico.Dock = CType(resources.GetObject("PB_Grafico.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Grafico.Enabled = CType(resources.GetObject("PB_Grafico.Enabled"), Boolean)
        Me.PB_Grafico.Font = CType(resources.GetObject("PB_Grafico.Font"), System.Drawing.Font)
        Me.PB_Grafico.Image = CType(resources.GetObject("PB_Grafico.Image"), System.Drawing.Image)
        Me.PB_Grafico.ImeMode = CType(resources.GetObject("PB_Grafico.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Grafico.Location = CType(resources.GetObject("PB_Grafico.Location"), System.Drawing.Point)
        Me.PB_Grafico.Name = "PB_Grafico"
        Me.PB_Grafico.RightToLeft = CType(resources.GetObject("PB_Grafico.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Grafico.Size = CType(resources.GetObject("PB_Grafico.Size"), System.Drawing.Size)
        Me.PB_Grafico.SizeMode = CType(resources.GetObject("PB_Grafico.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Grafico.TabIndex = CType(resources.GetObject("PB_Grafico.TabIndex"), Integer)
        Me.PB_Grafico.TabStop = False
        Me.PB_Grafico.Text = resources.GetString("PB_Grafico.Text")
        Me.PB_Grafico.Visible = CType(resources.GetObject("PB_Grafico.Visible"), Boolean)
        '
        'PB_X
        '
        Me.PB_X.AccessibleDescription = resources.GetString("PB_X.AccessibleDescription")
        Me.PB_X.AccessibleName = resources.GetString("PB_X.AccessibleName")
        Me.PB_X.Anchor = CType(resources.GetObject("PB_X.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_X.BackgroundImage = CType(resources.GetObject("PB_X.BackgroundImage"), System.Drawing.Image)
        Me.PB_X.Dock = CType(resources.GetObject("PB_X.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_X.Enabled = CType(resources.GetObject("PB_X.Enabled"), Boolean)
        Me.PB_X.Font = CType(resources.GetObject("PB_X.Font"), System.Drawing.Font)
        Me.PB_X.Image = CType(resources.GetObject("PB_X.Image"), System.Drawing.Image)
        Me.PB_X.ImeMode = CType(resources.GetObject("PB_X.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_X.Location = CType(resources.GetObject("PB_X.Location"), System.Drawing.Point)
        Me.PB_X.Name = "PB_X"
        Me.PB_X.RightToLeft = CType(resources.GetObject("PB_X.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_X.Size = CType(resources.GetObject("PB_X.Size"), System.Drawing.Size)
        Me.PB_X.SizeMode = CType(resources.GetObject("PB_X.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_X.TabIndex = CType(resources.GetObject("PB_X.TabIndex"), Integer)
        Me.PB_X.TabStop = False
        Me.PB_X.Text = resources.GetString("PB_X.Text")
        Me.PB_X.Visible = CType(resources.GetObject("PB_X.Visible"), Boolean)
        '
        'PB_Y
        '
        Me.PB_Y.AccessibleDescription = resources.GetString("PB_Y.AccessibleDescription")
        Me.PB_Y.AccessibleName = resources.GetString("PB_Y.AccessibleName")
        Me.PB_Y.Anchor = CType(resources.GetObject("PB_Y.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Y.BackgroundImage = CType(resources.GetObject("PB_Y.BackgroundImage"), System.Drawing.Image)
        Me.PB_Y.Dock = CType(resources.GetObject("PB_Y.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Y.Enabled = CType(resources.GetObject("PB_Y.Enabled"), Boolean)
        Me.PB_Y.Font = CType(resources.GetObject("PB_Y.Font"), System.Drawing.Font)
        Me.PB_Y.Image = CType(resources.GetObject("PB_Y.Image"), System.Drawing.Image)
        Me.PB_Y.ImeMode = CType(resources.GetObject("PB_Y.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Y.Location = CType(resources.GetObject("PB_Y.Location"), System.Drawing.Point)
        Me.PB_Y.Name = "PB_Y"
        Me.PB_Y.RightToLeft = CType(resources.GetObject("PB_Y.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Y.Size = CType(resources.GetObject("PB_Y.Size"), System.Drawing.Size)
        Me.PB_Y.SizeMode = CType(resources.GetObject("PB_Y.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Y.TabIndex = CType(resources.GetObject("PB_Y.TabIndex"), Integer)
        Me.PB_Y.TabStop = False
        Me.PB_Y.Text = resources.GetString("PB_Y.Text")
        Me.PB_Y.Visible = CType(resources.GetObject("PB_Y.Visible"), Boolean)
        '
        'PB_Titulo
        '
        Me.PB_Titulo.AccessibleDescription = resources.GetString("PB_Titulo.AccessibleDescription")
        Me.PB_Titulo.AccessibleName = resources.GetString("PB_Titulo.AccessibleName")
        Me.PB_Titulo.Anchor = CType(resources.GetObject("PB_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Titulo.BackgroundImage = CType(resources.GetObject("PB_Titulo.BackgroundImage"), System.Drawing.Image)
        Me.PB_Titulo.Dock = CType(resources.GetObject("PB_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Titulo.Enabled = CType(resources.GetObject("PB_Titulo.Enabled"), Boolean)
        Me.PB_Titulo.Font = CType(resources.GetObject("PB_Titulo.Font"), System.Drawing.Font)
        Me.PB_Titulo.Image = CType(resources.GetObject("PB_Titulo.Image"), System.Drawing.Image)
        Me.PB_Titulo.ImeMode = CType(resources.GetObject("PB_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Titulo.Location = CType(resources.GetObject("PB_Titulo.Location"), System.Drawing.Point)
        Me.PB_Titulo.Name = "PB_Titulo"
        Me.PB_Titulo.RightToLeft = CType(resources.GetObject("PB_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Titulo.Size = CType(resources.GetObject("PB_Titulo.Size"), System.Drawing.Size)
        Me.PB_Titulo.SizeMode = CType(resources.GetObject("PB_Titulo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Titulo.TabIndex = CType(resources.GetObject("PB_Titulo.TabIndex"), Integer)
        Me.PB_Titulo.TabStop = False
        Me.PB_Titulo.Text = resources.GetString("PB_Titulo.Text")
        Me.PB_Titulo.Visible = CType(resources.GetObject("PB_Titulo.Visible"), Boolean)
        '
        'AnalisisPreview
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.PB_Titulo)
        Me.Controls.Add(Me.PB_Grafico)
        Me.Controls.Add(Me.PB_Y)
        Me.Controls.Add(Me.PB_X)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "AnalisisPreview"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

End Class
