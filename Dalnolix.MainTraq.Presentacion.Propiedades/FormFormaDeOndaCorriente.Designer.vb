<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormFormaDeOndaCorriente
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents CB_Muestras As System.Windows.Forms.ComboBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Private WithEvents L_Fs As System.Windows.Forms.Label
    Private WithEvents GB_Variable As System.Windows.Forms.GroupBox
    Private WithEvents GB_Medicion As System.Windows.Forms.GroupBox
    Private WithEvents L_Muestras As System.Windows.Forms.Label
    Private WithEvents CB_Fs As System.Windows.Forms.ComboBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents P_Fdo As System.Windows.Forms.Panel
    Private WithEvents L_Duracion As System.Windows.Forms.Label
    Private WithEvents L_Tiempo As System.Windows.Forms.Label
    Private WithEvents RB_Corriente As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormFormaDeOndaCorriente))
        Me.GB_Variable = New System.Windows.Forms.GroupBox
        Me.RB_Corriente = New System.Windows.Forms.RadioButton
        Me.GB_Medicion = New System.Windows.Forms.GroupBox
        Me.L_Tiempo = New System.Windows.Forms.Label
        Me.L_Duracion = New System.Windows.Forms.Label
        Me.L_Fs = New System.Windows.Forms.Label
        Me.L_Muestras = New System.Windows.Forms.Label
        Me.CB_Fs = New System.Windows.Forms.ComboBox
        Me.CB_Muestras = New System.Windows.Forms.ComboBox
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Fdo = New System.Windows.Forms.Panel
        Me.GB_Variable.SuspendLayout()
        Me.GB_Medicion.SuspendLayout()
        Me.P_Fdo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Variable
        '
        Me.GB_Variable.AccessibleDescription = resources.GetString("GB_Variable.AccessibleDescription")
        Me.GB_Variable.AccessibleName = resources.GetString("GB_Variable.AccessibleName")
        Me.GB_Variable.Anchor = CType(resources.GetObject("GB_Variable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Variable.BackgroundImage = CType(resources.GetObject("GB_Variable.BackgroundImage"), System.Drawing.Image)
        Me.GB_Variable.Controls.Add(Me.RB_Corriente)
        Me.GB_Variable.Dock = CType(resources.GetObject("GB_Variable.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Variable.Enabled = CType(resources.GetObject("GB_Variable.Enabled"), Boolean)
        Me.GB_Variable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Variable.Font = CType(resources.GetObject("GB_Variable.Font"), System.Drawing.Font)
        Me.GB_Variable.ImeMode = CType(resources.GetObject("GB_Variable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Variable.Location = CType(resources.GetObject("GB_Variable.Location"), System.Drawing.Point)
        Me.GB_Variable.Name = "GB_Variable"
        Me.GB_Variable.RightToLeft = CType(resources.GetObject("GB_Variable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Variable.Size = CType(resources.GetObject("GB_Variable.Size"), System.Drawing.Size)
        Me.GB_Variable.TabIndex = CType(resources.GetObject("GB_Variable.TabIndex"), Integer)
        Me.GB_Variable.TabStop = False
        Me.GB_Variable.Text = resources.GetString("GB_Variable.Text")
        Me.GB_Variable.Visible = CType(resources.GetObject("GB_Variable.Visible"), Boolean)
        '
        'RB_Corriente
        '
        Me.RB_Corriente.AccessibleDescription = resources.GetString("RB_Corriente.AccessibleDescription")
        Me.RB_Corriente.AccessibleName = resources.GetString("RB_Corriente.AccessibleName")
        Me.RB_Corriente.Anchor = CType(resources.GetObject("RB_Corriente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Corriente.Appearance = CType(resources.GetObject("RB_Corriente.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Corriente.BackgroundImage = CType(resources.GetObject("RB_Corriente.BackgroundImage"), System.Drawing.Image)
        Me.RB_Corriente.CheckAlign = CType(resources.GetObject("RB_Corriente.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Corriente.Checked = True
        Me.RB_Corriente.Dock = CType(resources.GetObject("RB_Corriente.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Corriente.Enabled = CType(resources.GetObject("RB_Corriente.Enabled"), Boolean)
        Me.RB_Corriente.FlatStyle = CType(resources.GetObject("RB_Corriente.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Corriente.Font = CType(resources.GetObject("RB_Corriente.Font"), System.Drawing.Font)
        Me.RB_Corriente.Image = CType(resources.GetObject("RB_Corriente.Image"), System.Drawing.Image)
        Me.RB_Corriente.ImageAlign = CType(resources.GetObject("RB_Corriente.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Corriente.ImageIndex = CType(resources.GetObject("RB_Corriente.ImageIndex"), Integer)
        Me.RB_Corriente.ImeMode = CType(resources.GetObject("RB_Corriente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Corriente.Location = CType(resources.GetObject("RB_Corriente.Location"), System.Drawing.Point)
        Me.RB_Corriente.Name = "RB_Corriente"
        Me.RB_Corriente.RightToLeft = CType(resources.GetObject("RB_Corriente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Corriente.Size = CType(resources.GetObject("RB_Corriente.Size"), System.Drawing.Size)
        Me.RB_Corriente.TabIndex = CType(resources.GetObject("RB_Corriente.TabIndex"), Integer)
        Me.RB_Corriente.TabStop = True
        Me.RB_Corriente.Text = resources.GetString("RB_Corriente.Text")
        Me.RB_Corriente.TextAlign = CType(resources.GetObject("RB_Corriente.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_Corriente.Visible = CType(resources.GetObject("RB_Corriente.Visible"), Boolean)
        '
        'GB_Medicion
        '
        Me.GB_Medicion.AccessibleDescription = resources.GetString("GB_Medicion.AccessibleDescription")
        Me.GB_Medicion.AccessibleName = resources.GetString("GB_Medicion.AccessibleName")
        Me.GB_Medicion.Anchor = CType(resources.GetObject("GB_Medicion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Medicion.BackgroundImage = CType(resources.GetObject("GB_Medicion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Medicion.Controls.Add(Me.L_Tiempo)
        Me.GB_Medicion.Controls.Add(Me.L_Duracion)
        Me.GB_Medicion.Controls.Add(Me.L_Fs)
        Me.GB_Medicion.Controls.Add(Me.L_Muestras)
        Me.GB_Medicion.Controls.Add(Me.CB_Fs)
        Me.GB_Medicion.Controls.Add(Me.CB_Muestras)
        Me.GB_Medicion.Dock = CType(resources.GetObject("GB_Medicion.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Medicion.Enabled = CType(resources.GetObject("GB_Medicion.Enabled"), Boolean)
        Me.GB_Medicion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Medicion.Font = CType(resources.GetObject("GB_Medicion.Font"), System.Drawing.Font)
        Me.GB_Medicion.ImeMode = CType(resources.GetObject("GB_Medicion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Medicion.Location = CType(resources.GetObject("GB_Medicion.Location"), System.Drawing.Point)
        Me.GB_Medicion.Name = "GB_Medicion"
        Me.GB_Medicion.RightToLeft = CType(resources.GetObject("GB_Medicion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Medicion.Size = CType(resources.GetObject("GB_Medicion.Size"), System.Drawing.Size)
        Me.GB_Medicion.TabIndex = CType(resources.GetObject("GB_Medicion.TabIndex"), Integer)
        Me.GB_Medicion.TabStop = False
        Me.GB_Medicion.Text = resources.GetString("GB_Medicion.Text")
        Me.GB_Medicion.Visible = CType(resources.GetObject("GB_Medicion.Visible"), Boolean)
        '
        'L_Tiempo
        '
        Me.L_Tiempo.AccessibleDescription = resources.GetString("L_Tiempo.AccessibleDescription")
        Me.L_Tiempo.AccessibleName = resources.GetString("L_Tiempo.AccessibleName")
        Me.L_Tiempo.Anchor = CType(resources.GetObject("L_Tiempo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Tiempo.AutoSize = CType(resources.GetObject("L_Tiempo.AutoSize"), Boolean)
        Me.L_Tiempo.Dock = CType(resources.GetObject("L_Tiempo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Tiempo.Enabled = CType(resources.GetObject("L_Tiempo.Enabled"), Boolean)
        Me.L_Tiempo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Tiempo.Font = CType(resources.GetObject("L_Tiempo.Font"), System.Drawing.Font)
        Me.L_Tiempo.ForeColor = System.Drawing.Color.Blue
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
        'L_Duracion
        '
        Me.L_Duracion.AccessibleDescription = resources.GetString("L_Duracion.AccessibleDescription")
        Me.L_Duracion.AccessibleName = resources.GetString("L_Duracion.AccessibleName")
        Me.L_Duracion.Anchor = CType(resources.GetObject("L_Duracion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Duracion.AutoSize = CType(resources.GetObject("L_Duracion.AutoSize"), Boolean)
        Me.L_Duracion.Dock = CType(resources.GetObject("L_Duracion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Duracion.Enabled = CType(resources.GetObject("L_Duracion.Enabled"), Boolean)
        Me.L_Duracion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Duracion.Font = CType(resources.GetObject("L_Duracion.Font"), System.Drawing.Font)
        Me.L_Duracion.ForeColor = System.Drawing.Color.Blue
        Me.L_Duracion.Image = CType(resources.GetObject("L_Duracion.Image"), System.Drawing.Image)
        Me.L_Duracion.ImageAlign = CType(resources.GetObject("L_Duracion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Duracion.ImageIndex = CType(resources.GetObject("L_Duracion.ImageIndex"), Integer)
        Me.L_Duracion.ImeMode = CType(resources.GetObject("L_Duracion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Duracion.Location = CType(resources.GetObject("L_Duracion.Location"), System.Drawing.Point)
        Me.L_Duracion.Name = "L_Duracion"
        Me.L_Duracion.RightToLeft = CType(resources.GetObject("L_Duracion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Duracion.Size = CType(resources.GetObject("L_Duracion.Size"), System.Drawing.Size)
        Me.L_Duracion.TabIndex = CType(resources.GetObject("L_Duracion.TabIndex"), Integer)
        Me.L_Duracion.Text = resources.GetString("L_Duracion.Text")
        Me.L_Duracion.TextAlign = CType(resources.GetObject("L_Duracion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Duracion.Visible = CType(resources.GetObject("L_Duracion.Visible"), Boolean)
        '
        'L_Fs
        '
        Me.L_Fs.AccessibleDescription = resources.GetString("L_Fs.AccessibleDescription")
        Me.L_Fs.AccessibleName = resources.GetString("L_Fs.AccessibleName")
        Me.L_Fs.Anchor = CType(resources.GetObject("L_Fs.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fs.AutoSize = CType(resources.GetObject("L_Fs.AutoSize"), Boolean)
        Me.L_Fs.Dock = CType(resources.GetObject("L_Fs.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fs.Enabled = CType(resources.GetObject("L_Fs.Enabled"), Boolean)
        Me.L_Fs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Fs.Font = CType(resources.GetObject("L_Fs.Font"), System.Drawing.Font)
        Me.L_Fs.Image = CType(resources.GetObject("L_Fs.Image"), System.Drawing.Image)
        Me.L_Fs.ImageAlign = CType(resources.GetObject("L_Fs.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fs.ImageIndex = CType(resources.GetObject("L_Fs.ImageIndex"), Integer)
        Me.L_Fs.ImeMode = CType(resources.GetObject("L_Fs.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fs.Location = CType(resources.GetObject("L_Fs.Location"), System.Drawing.Point)
        Me.L_Fs.Name = "L_Fs"
        Me.L_Fs.RightToLeft = CType(resources.GetObject("L_Fs.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fs.Size = CType(resources.GetObject("L_Fs.Size"), System.Drawing.Size)
        Me.L_Fs.TabIndex = CType(resources.GetObject("L_Fs.TabIndex"), Integer)
        Me.L_Fs.Text = resources.GetString("L_Fs.Text")
        Me.L_Fs.TextAlign = CType(resources.GetObject("L_Fs.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fs.Visible = CType(resources.GetObject("L_Fs.Visible"), Boolean)
        '
        'L_Muestras
        '
        Me.L_Muestras.AccessibleDescription = resources.GetString("L_Muestras.AccessibleDescription")
        Me.L_Muestras.AccessibleName = resources.GetString("L_Muestras.AccessibleName")
        Me.L_Muestras.Anchor = CType(resources.GetObject("L_Muestras.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Muestras.AutoSize = CType(resources.GetObject("L_Muestras.AutoSize"), Boolean)
        Me.L_Muestras.Dock = CType(resources.GetObject("L_Muestras.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Muestras.Enabled = CType(resources.GetObject("L_Muestras.Enabled"), Boolean)
        Me.L_Muestras.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Muestras.Font = CType(resources.GetObject("L_Muestras.Font"), System.Drawing.Font)
        Me.L_Muestras.Image = CType(resources.GetObject("L_Muestras.Image"), System.Drawing.Image)
        Me.L_Muestras.ImageAlign = CType(resources.GetObject("L_Muestras.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Muestras.ImageIndex = CType(resources.GetObject("L_Muestras.ImageIndex"), Integer)
        Me.L_Muestras.ImeMode = CType(resources.GetObject("L_Muestras.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Muestras.Location = CType(resources.GetObject("L_Muestras.Location"), System.Drawing.Point)
        Me.L_Muestras.Name = "L_Muestras"
        Me.L_Muestras.RightToLeft = CType(resources.GetObject("L_Muestras.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Muestras.Size = CType(resources.GetObject("L_Muestras.Size"), System.Drawing.Size)
        Me.L_Muestras.TabIndex = CType(resources.GetObject("L_Muestras.TabIndex"), Integer)
        Me.L_Muestras.Text = resources.GetString("L_Muestras.Text")
        Me.L_Muestras.TextAlign = CType(resources.GetObject("L_Muestras.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Muestras.Visible = CType(resources.GetObject("L_Muestras.Visible"), Boolean)
        '
        'CB_Fs
        '
        Me.CB_Fs.AccessibleDescription = resources.GetString("CB_Fs.AccessibleDescription")
        Me.CB_Fs.AccessibleName = resources.GetString("CB_Fs.AccessibleName")
        Me.CB_Fs.Anchor = CType(resources.GetObject("CB_Fs.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fs.BackgroundImage = CType(resources.GetObject("CB_Fs.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fs.Dock = CType(resources.GetObject("CB_Fs.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fs.Enabled = CType(resources.GetObject("CB_Fs.Enabled"), Boolean)
        Me.CB_Fs.Font = CType(resources.GetObject("CB_Fs.Font"), System.Drawing.Font)
        Me.CB_Fs.ImeMode = CType(resources.GetObject("CB_Fs.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fs.IntegralHeight = CType(resources.GetObject("CB_Fs.IntegralHeight"), Boolean)
        Me.CB_Fs.ItemHeight = CType(resources.GetObject("CB_Fs.ItemHeight"), Integer)
        Me.CB_Fs.Location = CType(resources.GetObject("CB_Fs.Location"), System.Drawing.Point)
        Me.CB_Fs.MaxDropDownItems = CType(resources.GetObject("CB_Fs.MaxDropDownItems"), Integer)
        Me.CB_Fs.MaxLength = CType(resources.GetObject("CB_Fs.MaxLength"), Integer)
        Me.CB_Fs.Name = "CB_Fs"
        Me.CB_Fs.RightToLeft = CType(resources.GetObject("CB_Fs.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fs.Size = CType(resources.GetObject("CB_Fs.Size"), System.Drawing.Size)
        Me.CB_Fs.TabIndex = CType(resources.GetObject("CB_Fs.TabIndex"), Integer)
        Me.CB_Fs.Text = resources.GetString("CB_Fs.Text")
        Me.CB_Fs.Visible = CType(resources.GetObject("CB_Fs.Visible"), Boolean)
        '
        'CB_Muestras
        '
        Me.CB_Muestras.AccessibleDescription = resources.GetString("CB_Muestras.AccessibleDescription")
        Me.CB_Muestras.AccessibleName = resources.GetString("CB_Muestras.AccessibleName")
        Me.CB_Muestras.Anchor = CType(resources.GetObject("CB_Muestras.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Muestras.BackgroundImage = CType(resources.GetObject("CB_Muestras.BackgroundImage"), System.Drawing.Image)
        Me.CB_Muestras.Dock = CType(resources.GetObject("CB_Muestras.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Muestras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Muestras.Enabled = CType(resources.GetObject("CB_Muestras.Enabled"), Boolean)
        Me.CB_Muestras.Font = CType(resources.GetObject("CB_Muestras.Font"), System.Drawing.Font)
        Me.CB_Muestras.ImeMode = CType(resources.GetObject("CB_Muestras.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Muestras.IntegralHeight = CType(resources.GetObject("CB_Muestras.IntegralHeight"), Boolean)
        Me.CB_Muestras.ItemHeight = CType(resources.GetObject("CB_Muestras.ItemHeight"), Integer)
        Me.CB_Muestras.Items.AddRange(New Object() {resources.GetString("CB_Muestras.Items"), resources.GetString("CB_Muestras.Items1"), resources.GetString("CB_Muestras.Items2"), resources.GetString("CB_Muestras.Items3"), resources.GetString("CB_Muestras.Items4")})
        Me.CB_Muestras.Location = CType(resources.GetObject("CB_Muestras.Location"), System.Drawing.Point)
        Me.CB_Muestras.MaxDropDownItems = CType(resources.GetObject("CB_Muestras.MaxDropDownItems"), Integer)
        Me.CB_Muestras.MaxLength = CType(resources.GetObject("CB_Muestras.MaxLength"), Integer)
        Me.CB_Muestras.Name = "CB_Muestras"
        Me.CB_Muestras.RightToLeft = CType(resources.GetObject("CB_Muestras.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Muestras.Size = CType(resources.GetObject("CB_Muestras.Size"), System.Drawing.Size)
        Me.CB_Muestras.TabIndex = CType(resources.GetObject("CB_Muestras.TabIndex"), Integer)
        Me.CB_Muestras.Text = resources.GetString("CB_Muestras.Text")
        Me.CB_Muestras.Visible = CType(resources.GetObject("CB_Muestras.Visible"), Boolean)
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
        'P_Fdo
        '
        Me.P_Fdo.AccessibleDescription = resources.GetString("P_Fdo.AccessibleDescription")
        Me.P_Fdo.AccessibleName = resources.GetString("P_Fdo.AccessibleName")
        Me.P_Fdo.Anchor = CType(resources.GetObject("P_Fdo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Fdo.AutoScroll = CType(resources.GetObject("P_Fdo.AutoScroll"), Boolean)
        Me.P_Fdo.AutoScrollMargin = CType(resources.GetObject("P_Fdo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Fdo.AutoScrollMinSize = CType(resources.GetObject("P_Fdo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Fdo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Fdo.BackgroundImage = CType(resources.GetObject("P_Fdo.BackgroundImage"), System.Drawing.Image)
        Me.P_Fdo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fdo.Controls.Add(Me.GB_Variable)
        Me.P_Fdo.Controls.Add(Me.GB_Medicion)
        Me.P_Fdo.Dock = CType(resources.GetObject("P_Fdo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Fdo.Enabled = CType(resources.GetObject("P_Fdo.Enabled"), Boolean)
        Me.P_Fdo.Font = CType(resources.GetObject("P_Fdo.Font"), System.Drawing.Font)
        Me.P_Fdo.ImeMode = CType(resources.GetObject("P_Fdo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Fdo.Location = CType(resources.GetObject("P_Fdo.Location"), System.Drawing.Point)
        Me.P_Fdo.Name = "P_Fdo"
        Me.P_Fdo.RightToLeft = CType(resources.GetObject("P_Fdo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Fdo.Size = CType(resources.GetObject("P_Fdo.Size"), System.Drawing.Size)
        Me.P_Fdo.TabIndex = CType(resources.GetObject("P_Fdo.TabIndex"), Integer)
        Me.P_Fdo.Text = resources.GetString("P_Fdo.Text")
        Me.P_Fdo.Visible = CType(resources.GetObject("P_Fdo.Visible"), Boolean)
        '
        'FormFormaDeOndaCorriente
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
        Me.Controls.Add(Me.P_Fdo)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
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
        Me.Name = "FormFormaDeOndaCorriente"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB_Variable.ResumeLayout(False)
        Me.GB_Medicion.ResumeLayout(False)
        Me.P_Fdo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
