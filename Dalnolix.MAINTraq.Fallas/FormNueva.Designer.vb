Partial Public Class FormNueva
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form Designer required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents L_Codigo As System.Windows.Forms.Label
    Private WithEvents L_Falla As System.Windows.Forms.Label
    Private WithEvents GB As System.Windows.Forms.GroupBox
    Private WithEvents TB_Codigo As System.Windows.Forms.TextBox
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents TB_Falla As System.Windows.Forms.TextBox
    Private WithEvents B_Cancelar As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormNueva))
        Me.L_Codigo = New System.Windows.Forms.Label
        Me.L_Falla = New System.Windows.Forms.Label
        Me.GB = New System.Windows.Forms.GroupBox
        Me.TB_Falla = New System.Windows.Forms.TextBox
        Me.TB_Codigo = New System.Windows.Forms.TextBox
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Codigo
        '
        Me.L_Codigo.AccessibleDescription = resources.GetString("L_Codigo.AccessibleDescription")
        Me.L_Codigo.AccessibleName = resources.GetString("L_Codigo.AccessibleName")
        Me.L_Codigo.Anchor = CType(resources.GetObject("L_Codigo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Codigo.AutoSize = CType(resources.GetObject("L_Codigo.AutoSize"), Boolean)
        Me.L_Codigo.Dock = CType(resources.GetObject("L_Codigo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Codigo.Enabled = CType(resources.GetObject("L_Codigo.Enabled"), Boolean)
        Me.L_Codigo.Font = CType(resources.GetObject("L_Codigo.Font"), System.Drawing.Font)
        Me.L_Codigo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Codigo.Image = CType(resources.GetObject("L_Codigo.Image"), System.Drawing.Image)
        Me.L_Codigo.ImageAlign = CType(resources.GetObject("L_Codigo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Codigo.ImageIndex = CType(resources.GetObject("L_Codigo.ImageIndex"), Integer)
        Me.L_Codigo.ImeMode = CType(resources.GetObject("L_Codigo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Codigo.Location = CType(resources.GetObject("L_Codigo.Location"), System.Drawing.Point)
        Me.L_Codigo.Name = "L_Codigo"
        Me.L_Codigo.RightToLeft = CType(resources.GetObject("L_Codigo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Codigo.Size = CType(resources.GetObject("L_Codigo.Size"), System.Drawing.Size)
        Me.L_Codigo.TabIndex = CType(resources.GetObject("L_Codigo.TabIndex"), Integer)
        Me.L_Codigo.Text = resources.GetString("L_Codigo.Text")
        Me.L_Codigo.TextAlign = CType(resources.GetObject("L_Codigo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Codigo.Visible = CType(resources.GetObject("L_Codigo.Visible"), Boolean)
        '
        'L_Falla
        '
        Me.L_Falla.AccessibleDescription = resources.GetString("L_Falla.AccessibleDescription")
        Me.L_Falla.AccessibleName = resources.GetString("L_Falla.AccessibleName")
        Me.L_Falla.Anchor = CType(resources.GetObject("L_Falla.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Falla.AutoSize = CType(resources.GetObject("L_Falla.AutoSize"), Boolean)
        Me.L_Falla.Dock = CType(resources.GetObject("L_Falla.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Falla.Enabled = CType(resources.GetObject("L_Falla.Enabled"), Boolean)
        Me.L_Falla.Font = CType(resources.GetObject("L_Falla.Font"), System.Drawing.Font)
        Me.L_Falla.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Falla.Image = CType(resources.GetObject("L_Falla.Image"), System.Drawing.Image)
        Me.L_Falla.ImageAlign = CType(resources.GetObject("L_Falla.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Falla.ImageIndex = CType(resources.GetObject("L_Falla.ImageIndex"), Integer)
        Me.L_Falla.ImeMode = CType(resources.GetObject("L_Falla.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Falla.Location = CType(resources.GetObject("L_Falla.Location"), System.Drawing.Point)
        Me.L_Falla.Name = "L_Falla"
        Me.L_Falla.RightToLeft = CType(resources.GetObject("L_Falla.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Falla.Size = CType(resources.GetObject("L_Falla.Size"), System.Drawing.Size)
        Me.L_Falla.TabIndex = CType(resources.GetObject("L_Falla.TabIndex"), Integer)
        Me.L_Falla.Text = resources.GetString("L_Falla.Text")
        Me.L_Falla.TextAlign = CType(resources.GetObject("L_Falla.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Falla.Visible = CType(resources.GetObject("L_Falla.Visible"), Boolean)
        '
        'GB
        '
        Me.GB.AccessibleDescription = resources.GetString("GB.AccessibleDescription")
        Me.GB.AccessibleName = resources.GetString("GB.AccessibleName")
        Me.GB.Anchor = CType(resources.GetObject("GB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB.BackgroundImage = CType(resources.GetObject("GB.BackgroundImage"), System.Drawing.Image)
        Me.GB.Controls.Add(Me.TB_Falla)
        Me.GB.Controls.Add(Me.TB_Codigo)
        Me.GB.Controls.Add(Me.L_Codigo)
        Me.GB.Controls.Add(Me.L_Falla)
        Me.GB.Dock = CType(resources.GetObject("GB.Dock"), System.Windows.Forms.DockStyle)
        Me.GB.Enabled = CType(resources.GetObject("GB.Enabled"), Boolean)
        Me.GB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB.Font = CType(resources.GetObject("GB.Font"), System.Drawing.Font)
        Me.GB.ImeMode = CType(resources.GetObject("GB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB.Location = CType(resources.GetObject("GB.Location"), System.Drawing.Point)
        Me.GB.Name = "GB"
        Me.GB.RightToLeft = CType(resources.GetObject("GB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB.Size = CType(resources.GetObject("GB.Size"), System.Drawing.Size)
        Me.GB.TabIndex = CType(resources.GetObject("GB.TabIndex"), Integer)
        Me.GB.TabStop = False
        Me.GB.Text = resources.GetString("GB.Text")
        Me.GB.Visible = CType(resources.GetObject("GB.Visible"), Boolean)
        '
        'TB_Falla
        '
        Me.TB_Falla.AccessibleDescription = resources.GetString("TB_Falla.AccessibleDescription")
        Me.TB_Falla.AccessibleName = resources.GetString("TB_Falla.AccessibleName")
        Me.TB_Falla.Anchor = CType(resources.GetObject("TB_Falla.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Falla.AutoSize = CType(resources.GetObject("TB_Falla.AutoSize"), Boolean)
        Me.TB_Falla.BackgroundImage = CType(resources.GetObject("TB_Falla.BackgroundImage"), System.Drawing.Image)
        Me.TB_Falla.Dock = CType(resources.GetObject("TB_Falla.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Falla.Enabled = CType(resources.GetObject("TB_Falla.Enabled"), Boolean)
        Me.TB_Falla.Font = CType(resources.GetObject("TB_Falla.Font"), System.Drawing.Font)
        Me.TB_Falla.ImeMode = CType(resources.GetObject("TB_Falla.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Falla.Location = CType(resources.GetObject("TB_Falla.Location"), System.Drawing.Point)
        Me.TB_Falla.MaxLength = CType(resources.GetObject("TB_Falla.MaxLength"), Integer)
        Me.TB_Falla.Multiline = CType(resources.GetObject("TB_Falla.Multiline"), Boolean)
        Me.TB_Falla.Name = "TB_Falla"
        Me.TB_Falla.PasswordChar = CType(resources.GetObject("TB_Falla.PasswordChar"), Char)
        Me.TB_Falla.RightToLeft = CType(resources.GetObject("TB_Falla.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Falla.ScrollBars = CType(resources.GetObject("TB_Falla.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Falla.Size = CType(resources.GetObject("TB_Falla.Size"), System.Drawing.Size)
        Me.TB_Falla.TabIndex = CType(resources.GetObject("TB_Falla.TabIndex"), Integer)
        Me.TB_Falla.Text = resources.GetString("TB_Falla.Text")
        Me.TB_Falla.TextAlign = CType(resources.GetObject("TB_Falla.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Falla.Visible = CType(resources.GetObject("TB_Falla.Visible"), Boolean)
        Me.TB_Falla.WordWrap = CType(resources.GetObject("TB_Falla.WordWrap"), Boolean)
        '
        'TB_Codigo
        '
        Me.TB_Codigo.AccessibleDescription = resources.GetString("TB_Codigo.AccessibleDescription")
        Me.TB_Codigo.AccessibleName = resources.GetString("TB_Codigo.AccessibleName")
        Me.TB_Codigo.Anchor = CType(resources.GetObject("TB_Codigo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Codigo.AutoSize = CType(resources.GetObject("TB_Codigo.AutoSize"), Boolean)
        Me.TB_Codigo.BackgroundImage = CType(resources.GetObject("TB_Codigo.BackgroundImage"), System.Drawing.Image)
        Me.TB_Codigo.Dock = CType(resources.GetObject("TB_Codigo.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Codigo.Enabled = CType(resources.GetObject("TB_Codigo.Enabled"), Boolean)
        Me.TB_Codigo.Font = CType(resources.GetObject("TB_Codigo.Font"), System.Drawing.Font)
        Me.TB_Codigo.ImeMode = CType(resources.GetObject("TB_Codigo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Codigo.Location = CType(resources.GetObject("TB_Codigo.Location"), System.Drawing.Point)
        Me.TB_Codigo.MaxLength = CType(resources.GetObject("TB_Codigo.MaxLength"), Integer)
        Me.TB_Codigo.Multiline = CType(resources.GetObject("TB_Codigo.Multiline"), Boolean)
        Me.TB_Codigo.Name = "TB_Codigo"
        Me.TB_Codigo.PasswordChar = CType(resources.GetObject("TB_Codigo.PasswordChar"), Char)
        Me.TB_Codigo.RightToLeft = CType(resources.GetObject("TB_Codigo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Codigo.ScrollBars = CType(resources.GetObject("TB_Codigo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Codigo.Size = CType(resources.GetObject("TB_Codigo.Size"), System.Drawing.Size)
        Me.TB_Codigo.TabIndex = CType(resources.GetObject("TB_Codigo.TabIndex"), Integer)
        Me.TB_Codigo.Text = resources.GetString("TB_Codigo.Text")
        Me.TB_Codigo.TextAlign = CType(resources.GetObject("TB_Codigo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Codigo.Visible = CType(resources.GetObject("TB_Codigo.Visible"), Boolean)
        Me.TB_Codigo.WordWrap = CType(resources.GetObject("TB_Codigo.WordWrap"), Boolean)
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
        'FormNueva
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
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.GB)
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
        Me.Name = "FormNueva"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
