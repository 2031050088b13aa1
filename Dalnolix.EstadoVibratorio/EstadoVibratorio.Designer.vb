Partial Class EstadoVibratorio
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PB_Grafico As System.Windows.Forms.PictureBox
    Private WithEvents PB_Puntos As System.Windows.Forms.PictureBox
    Private WithEvents PB_Orientaciones As System.Windows.Forms.PictureBox
    Private WithEvents PB_Relleno As System.Windows.Forms.PictureBox
    Private WithEvents P_Cont As System.Windows.Forms.Panel
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EstadoVibratorio))
        Me.PB_Grafico = New System.Windows.Forms.PictureBox
        Me.PB_Puntos = New System.Windows.Forms.PictureBox
        Me.PB_Orientaciones = New System.Windows.Forms.PictureBox
        Me.PB_Relleno = New System.Windows.Forms.PictureBox
        Me.P_Cont = New System.Windows.Forms.Panel
        Me.P_Cont.SuspendLayout()
        Me.SuspendLayout()
        '
        'PB_Grafico
        '
        Me.PB_Grafico.AccessibleDescription = resources.GetString("PB_Grafico.AccessibleDescription")
        Me.PB_Grafico.AccessibleName = resources.GetString("PB_Grafico.AccessibleName")
        Me.PB_Grafico.Anchor = CType(resources.GetObject("PB_Grafico.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Grafico.BackColor = System.Drawing.Color.White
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
        'PB_Puntos
        '
        Me.PB_Puntos.AccessibleDescription = resources.GetString("PB_Puntos.AccessibleDescription")
        Me.PB_Puntos.AccessibleName = resources.GetString("PB_Puntos.AccessibleName")
        Me.PB_Puntos.Anchor = CType(resources.GetObject("PB_Puntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Puntos.BackColor = System.Drawing.Color.White
        Me.PB_Puntos.BackgroundImage = CType(resources.GetObject("PB_Puntos.BackgroundImage"), System.Drawing.Image)
        Me.PB_Puntos.Dock = CType(resources.GetObject("PB_Puntos.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Puntos.Enabled = CType(resources.GetObject("PB_Puntos.Enabled"), Boolean)
        Me.PB_Puntos.Font = CType(resources.GetObject("PB_Puntos.Font"), System.Drawing.Font)
        Me.PB_Puntos.Image = CType(resources.GetObject("PB_Puntos.Image"), System.Drawing.Image)
        Me.PB_Puntos.ImeMode = CType(resources.GetObject("PB_Puntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Puntos.Location = CType(resources.GetObject("PB_Puntos.Location"), System.Drawing.Point)
        Me.PB_Puntos.Name = "PB_Puntos"
        Me.PB_Puntos.RightToLeft = CType(resources.GetObject("PB_Puntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Puntos.Size = CType(resources.GetObject("PB_Puntos.Size"), System.Drawing.Size)
        Me.PB_Puntos.SizeMode = CType(resources.GetObject("PB_Puntos.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Puntos.TabIndex = CType(resources.GetObject("PB_Puntos.TabIndex"), Integer)
        Me.PB_Puntos.TabStop = False
        Me.PB_Puntos.Text = resources.GetString("PB_Puntos.Text")
        Me.PB_Puntos.Visible = CType(resources.GetObject("PB_Puntos.Visible"), Boolean)
        '
        'PB_Orientaciones
        '
        Me.PB_Orientaciones.AccessibleDescription = resources.GetString("PB_Orientaciones.AccessibleDescription")
        Me.PB_Orientaciones.AccessibleName = resources.GetString("PB_Orientaciones.AccessibleName")
        Me.PB_Orientaciones.Anchor = CType(resources.GetObject("PB_Orientaciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Orientaciones.BackColor = System.Drawing.Color.White
        Me.PB_Orientaciones.BackgroundImage = CType(resources.GetObject("PB_Orientaciones.BackgroundImage"), System.Drawing.Image)
        Me.PB_Orientaciones.Dock = CType(resources.GetObject("PB_Orientaciones.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Orientaciones.Enabled = CType(resources.GetObject("PB_Orientaciones.Enabled"), Boolean)
        Me.PB_Orientaciones.Font = CType(resources.GetObject("PB_Orientaciones.Font"), System.Drawing.Font)
        Me.PB_Orientaciones.Image = CType(resources.GetObject("PB_Orientaciones.Image"), System.Drawing.Image)
        Me.PB_Orientaciones.ImeMode = CType(resources.GetObject("PB_Orientaciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Orientaciones.Location = CType(resources.GetObject("PB_Orientaciones.Location"), System.Drawing.Point)
        Me.PB_Orientaciones.Name = "PB_Orientaciones"
        Me.PB_Orientaciones.RightToLeft = CType(resources.GetObject("PB_Orientaciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Orientaciones.Size = CType(resources.GetObject("PB_Orientaciones.Size"), System.Drawing.Size)
        Me.PB_Orientaciones.SizeMode = CType(resources.GetObject("PB_Orientaciones.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Orientaciones.TabIndex = CType(resources.GetObject("PB_Orientaciones.TabIndex"), Integer)
        Me.PB_Orientaciones.TabStop = False
        Me.PB_Orientaciones.Text = resources.GetString("PB_Orientaciones.Text")
        Me.PB_Orientaciones.Visible = CType(resources.GetObject("PB_Orientaciones.Visible"), Boolean)
        '
        'PB_Relleno
        '
        Me.PB_Relleno.AccessibleDescription = resources.GetString("PB_Relleno.AccessibleDescription")
        Me.PB_Relleno.AccessibleName = resources.GetString("PB_Relleno.AccessibleName")
        Me.PB_Relleno.Anchor = CType(resources.GetObject("PB_Relleno.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Relleno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PB_Relleno.BackgroundImage = CType(resources.GetObject("PB_Relleno.BackgroundImage"), System.Drawing.Image)
        Me.PB_Relleno.Dock = CType(resources.GetObject("PB_Relleno.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Relleno.Enabled = CType(resources.GetObject("PB_Relleno.Enabled"), Boolean)
        Me.PB_Relleno.Font = CType(resources.GetObject("PB_Relleno.Font"), System.Drawing.Font)
        Me.PB_Relleno.Image = CType(resources.GetObject("PB_Relleno.Image"), System.Drawing.Image)
        Me.PB_Relleno.ImeMode = CType(resources.GetObject("PB_Relleno.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Relleno.Location = CType(resources.GetObject("PB_Relleno.Location"), System.Drawing.Point)
        Me.PB_Relleno.Name = "PB_Relleno"
        Me.PB_Relleno.RightToLeft = CType(resources.GetObject("PB_Relleno.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Relleno.Size = CType(resources.GetObject("PB_Relleno.Size"), System.Drawing.Size)
        Me.PB_Relleno.SizeMode = CType(resources.GetObject("PB_Relleno.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Relleno.TabIndex = CType(resources.GetObject("PB_Relleno.TabIndex"), Integer)
        Me.PB_Relleno.TabStop = False
        Me.PB_Relleno.Text = resources.GetString("PB_Relleno.Text")
        Me.PB_Relleno.Visible = CType(resources.GetObject("PB_Relleno.Visible"), Boolean)
        '
        'P_Cont
        '
        Me.P_Cont.AccessibleDescription = resources.GetString("P_Cont.AccessibleDescription")
        Me.P_Cont.AccessibleName = resources.GetString("P_Cont.AccessibleName")
        Me.P_Cont.Anchor = CType(resources.GetObject("P_Cont.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Cont.AutoScroll = CType(resources.GetObject("P_Cont.AutoScroll"), Boolean)
        Me.P_Cont.AutoScrollMargin = CType(resources.GetObject("P_Cont.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Cont.AutoScrollMinSize = CType(resources.GetObject("P_Cont.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Cont.BackgroundImage = CType(resources.GetObject("P_Cont.BackgroundImage"), System.Drawing.Image)
        Me.P_Cont.Controls.Add(Me.PB_Orientaciones)
        Me.P_Cont.Controls.Add(Me.PB_Relleno)
        Me.P_Cont.Dock = CType(resources.GetObject("P_Cont.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Cont.Enabled = CType(resources.GetObject("P_Cont.Enabled"), Boolean)
        Me.P_Cont.Font = CType(resources.GetObject("P_Cont.Font"), System.Drawing.Font)
        Me.P_Cont.ImeMode = CType(resources.GetObject("P_Cont.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Cont.Location = CType(resources.GetObject("P_Cont.Location"), System.Drawing.Point)
        Me.P_Cont.Name = "P_Cont"
        Me.P_Cont.RightToLeft = CType(resources.GetObject("P_Cont.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Cont.Size = CType(resources.GetObject("P_Cont.Size"), System.Drawing.Size)
        Me.P_Cont.TabIndex = CType(resources.GetObject("P_Cont.TabIndex"), Integer)
        Me.P_Cont.Text = resources.GetString("P_Cont.Text")
        Me.P_Cont.Visible = CType(resources.GetObject("P_Cont.Visible"), Boolean)
        '
        'EstadoVibratorio
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.PB_Grafico)
        Me.Controls.Add(Me.PB_Puntos)
        Me.Controls.Add(Me.P_Cont)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "EstadoVibratorio"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.P_Cont.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
