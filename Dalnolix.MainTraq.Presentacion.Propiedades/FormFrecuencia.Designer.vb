Imports System.ComponentModel
Imports System.Windows.Forms

Partial Class FormFrecuencia
    Inherits System.Windows.Forms.Form

    'Dispose reemplaza a Dispose del formulario para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents B_Aceptar As System.Windows.Forms.Button

    Private WithEvents B_Cancelar As System.Windows.Forms.Button

    Private WithEvents L_Nombre As System.Windows.Forms.Label

    Private WithEvents L_Orden As System.Windows.Forms.Label
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Unidad As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents NB_Valor As NumericUpDownWithNull
    Private WithEvents CB_DepRPM As System.Windows.Forms.CheckBox


    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormFrecuencia))
        Me.B_Aceptar = New System.Windows.Forms.Button()
        Me.B_Cancelar = New System.Windows.Forms.Button()
        Me.L_Nombre = New System.Windows.Forms.Label()
        Me.L_Orden = New System.Windows.Forms.Label()
        Me.CB_DepRPM = New System.Windows.Forms.CheckBox()
        Me.NB_Valor = New MainTraq.Presentacion.Propiedades.NumericUpDownWithNull()
        Me.TB_Nombre = New System.Windows.Forms.TextBox()
        Me.L_Unidad = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        'L_Nombre
        '
        Me.L_Nombre.AccessibleDescription = resources.GetString("L_Nombre.AccessibleDescription")
        Me.L_Nombre.AccessibleName = resources.GetString("L_Nombre.AccessibleName")
        Me.L_Nombre.Anchor = CType(resources.GetObject("L_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Nombre.AutoSize = CType(resources.GetObject("L_Nombre.AutoSize"), Boolean)
        Me.L_Nombre.Dock = CType(resources.GetObject("L_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Nombre.Enabled = CType(resources.GetObject("L_Nombre.Enabled"), Boolean)
        Me.L_Nombre.Font = CType(resources.GetObject("L_Nombre.Font"), System.Drawing.Font)
        Me.L_Nombre.ForeColor = System.Drawing.Color.RoyalBlue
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
        'L_Orden
        '
        Me.L_Orden.AccessibleDescription = resources.GetString("L_Orden.AccessibleDescription")
        Me.L_Orden.AccessibleName = resources.GetString("L_Orden.AccessibleName")
        Me.L_Orden.Anchor = CType(resources.GetObject("L_Orden.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Orden.AutoSize = CType(resources.GetObject("L_Orden.AutoSize"), Boolean)
        Me.L_Orden.Dock = CType(resources.GetObject("L_Orden.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Orden.Enabled = CType(resources.GetObject("L_Orden.Enabled"), Boolean)
        Me.L_Orden.Font = CType(resources.GetObject("L_Orden.Font"), System.Drawing.Font)
        Me.L_Orden.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Orden.Image = CType(resources.GetObject("L_Orden.Image"), System.Drawing.Image)
        Me.L_Orden.ImageAlign = CType(resources.GetObject("L_Orden.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Orden.ImageIndex = CType(resources.GetObject("L_Orden.ImageIndex"), Integer)
        Me.L_Orden.ImeMode = CType(resources.GetObject("L_Orden.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Orden.Location = CType(resources.GetObject("L_Orden.Location"), System.Drawing.Point)
        Me.L_Orden.Name = "L_Orden"
        Me.L_Orden.RightToLeft = CType(resources.GetObject("L_Orden.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Orden.Size = CType(resources.GetObject("L_Orden.Size"), System.Drawing.Size)
        Me.L_Orden.TabIndex = CType(resources.GetObject("L_Orden.TabIndex"), Integer)
        Me.L_Orden.Text = resources.GetString("L_Orden.Text")
        Me.L_Orden.TextAlign = CType(resources.GetObject("L_Orden.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Orden.Visible = CType(resources.GetObject("L_Orden.Visible"), Boolean)
        '
        'CB_DepRPM
        '
        Me.CB_DepRPM.AccessibleDescription = resources.GetString("CB_DepRPM.AccessibleDescription")
        Me.CB_DepRPM.AccessibleName = resources.GetString("CB_DepRPM.AccessibleName")
        Me.CB_DepRPM.Anchor = CType(resources.GetObject("CB_DepRPM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_DepRPM.Appearance = CType(resources.GetObject("CB_DepRPM.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_DepRPM.BackgroundImage = CType(resources.GetObject("CB_DepRPM.BackgroundImage"), System.Drawing.Image)
        Me.CB_DepRPM.CheckAlign = CType(resources.GetObject("CB_DepRPM.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_DepRPM.Checked = True
        Me.CB_DepRPM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_DepRPM.Dock = CType(resources.GetObject("CB_DepRPM.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_DepRPM.Enabled = CType(resources.GetObject("CB_DepRPM.Enabled"), Boolean)
        Me.CB_DepRPM.FlatStyle = CType(resources.GetObject("CB_DepRPM.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_DepRPM.Font = CType(resources.GetObject("CB_DepRPM.Font"), System.Drawing.Font)
        Me.CB_DepRPM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CB_DepRPM.Image = CType(resources.GetObject("CB_DepRPM.Image"), System.Drawing.Image)
        Me.CB_DepRPM.ImageAlign = CType(resources.GetObject("CB_DepRPM.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_DepRPM.ImageIndex = CType(resources.GetObject("CB_DepRPM.ImageIndex"), Integer)
        Me.CB_DepRPM.ImeMode = CType(resources.GetObject("CB_DepRPM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_DepRPM.Location = CType(resources.GetObject("CB_DepRPM.Location"), System.Drawing.Point)
        Me.CB_DepRPM.Name = "CB_DepRPM"
        Me.CB_DepRPM.RightToLeft = CType(resources.GetObject("CB_DepRPM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_DepRPM.Size = CType(resources.GetObject("CB_DepRPM.Size"), System.Drawing.Size)
        Me.CB_DepRPM.TabIndex = CType(resources.GetObject("CB_DepRPM.TabIndex"), Integer)
        Me.CB_DepRPM.Text = resources.GetString("CB_DepRPM.Text")
        Me.CB_DepRPM.TextAlign = CType(resources.GetObject("CB_DepRPM.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_DepRPM.Visible = CType(resources.GetObject("CB_DepRPM.Visible"), Boolean)
        '
        'NB_Valor
        '
        Me.NB_Valor.AccessibleDescription = resources.GetString("NB_Valor.AccessibleDescription")
        Me.NB_Valor.AccessibleName = resources.GetString("NB_Valor.AccessibleName")
        Me.NB_Valor.Anchor = CType(resources.GetObject("NB_Valor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Valor.DecimalPlaces = 3
        Me.NB_Valor.Dock = CType(resources.GetObject("NB_Valor.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Valor.Enabled = CType(resources.GetObject("NB_Valor.Enabled"), Boolean)
        Me.NB_Valor.Font = CType(resources.GetObject("NB_Valor.Font"), System.Drawing.Font)
        Me.NB_Valor.ImeMode = CType(resources.GetObject("NB_Valor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Valor.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Valor.Location = CType(resources.GetObject("NB_Valor.Location"), System.Drawing.Point)
        Me.NB_Valor.Maximum = New Decimal(New Integer() {3000000, 0, 0, 0})
        Me.NB_Valor.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NB_Valor.Name = "NB_Valor"
      Me.NB_Valor.NullText = resources.GetString("NB_Valor.NullText")
      Me.NB_Valor.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Valor.RightToLeft = CType(resources.GetObject("NB_Valor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Valor.Size = CType(resources.GetObject("NB_Valor.Size"), System.Drawing.Size)
        Me.NB_Valor.TabIndex = CType(resources.GetObject("NB_Valor.TabIndex"), Integer)
        Me.NB_Valor.Text = resources.GetString("NB_Valor.Text")
        Me.NB_Valor.TextAlign = CType(resources.GetObject("NB_Valor.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Valor.UpDownAlign = CType(resources.GetObject("NB_Valor.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Valor.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Valor.Visible = CType(resources.GetObject("NB_Valor.Visible"), Boolean)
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
        'L_Unidad
        '
        Me.L_Unidad.AccessibleDescription = resources.GetString("L_Unidad.AccessibleDescription")
        Me.L_Unidad.AccessibleName = resources.GetString("L_Unidad.AccessibleName")
        Me.L_Unidad.Anchor = CType(resources.GetObject("L_Unidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Unidad.AutoSize = CType(resources.GetObject("L_Unidad.AutoSize"), Boolean)
        Me.L_Unidad.Dock = CType(resources.GetObject("L_Unidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Unidad.Enabled = CType(resources.GetObject("L_Unidad.Enabled"), Boolean)
        Me.L_Unidad.Font = CType(resources.GetObject("L_Unidad.Font"), System.Drawing.Font)
        Me.L_Unidad.ForeColor = System.Drawing.Color.RoyalBlue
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
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.L_Nombre)
        Me.Panel1.Controls.Add(Me.L_Orden)
        Me.Panel1.Controls.Add(Me.NB_Valor)
        Me.Panel1.Controls.Add(Me.L_Unidad)
        Me.Panel1.Controls.Add(Me.CB_DepRPM)
        Me.Panel1.Controls.Add(Me.TB_Nombre)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'FormFrecuencia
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
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormFrecuencia"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
