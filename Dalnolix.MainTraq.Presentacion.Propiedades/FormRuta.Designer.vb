<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRuta
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents GB_Medicion As System.Windows.Forms.GroupBox
    Private WithEvents P_Ruta As System.Windows.Forms.Panel
    Private WithEvents L_TextProximaInspeccion As System.Windows.Forms.Label
    Private WithEvents L_TextoUltminaInspeccion As System.Windows.Forms.Label
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_TextPeriodo As System.Windows.Forms.Label
    Private WithEvents L_Dias As System.Windows.Forms.Label
    Private WithEvents DTP_Ultima As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_ProximaInspeccion As System.Windows.Forms.DateTimePicker
    Private WithEvents NB_Periodo As NumericUpDownWithNull
    Private WithEvents L_UltimaInspeccion As System.Windows.Forms.Label
    Private WithEvents L_Carpeta As System.Windows.Forms.Label
    Private WithEvents L_PathCompleto As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormRuta))
        Me.GB_Medicion = New System.Windows.Forms.GroupBox
        Me.L_UltimaInspeccion = New System.Windows.Forms.Label
        Me.NB_Periodo = New NumericUpDownWithNull
        Me.DTP_ProximaInspeccion = New System.Windows.Forms.DateTimePicker
        Me.L_Dias = New System.Windows.Forms.Label
        Me.L_TextPeriodo = New System.Windows.Forms.Label
        Me.L_TextProximaInspeccion = New System.Windows.Forms.Label
        Me.L_TextoUltminaInspeccion = New System.Windows.Forms.Label
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Ruta = New System.Windows.Forms.Panel
        Me.L_PathCompleto = New System.Windows.Forms.Label
        Me.L_Carpeta = New System.Windows.Forms.Label
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.DTP_Ultima = New System.Windows.Forms.DateTimePicker
        Me.GB_Medicion.SuspendLayout()
        Me.P_Ruta.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Medicion
        '
        Me.GB_Medicion.AccessibleDescription = resources.GetString("GB_Medicion.AccessibleDescription")
        Me.GB_Medicion.AccessibleName = resources.GetString("GB_Medicion.AccessibleName")
        Me.GB_Medicion.Anchor = CType(resources.GetObject("GB_Medicion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Medicion.BackgroundImage = CType(resources.GetObject("GB_Medicion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Medicion.Controls.Add(Me.L_UltimaInspeccion)
        Me.GB_Medicion.Controls.Add(Me.NB_Periodo)
        Me.GB_Medicion.Controls.Add(Me.DTP_ProximaInspeccion)
        Me.GB_Medicion.Controls.Add(Me.L_Dias)
        Me.GB_Medicion.Controls.Add(Me.L_TextPeriodo)
        Me.GB_Medicion.Controls.Add(Me.L_TextProximaInspeccion)
        Me.GB_Medicion.Controls.Add(Me.L_TextoUltminaInspeccion)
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
        'L_UltimaInspeccion
        '
        Me.L_UltimaInspeccion.AccessibleDescription = resources.GetString("L_UltimaInspeccion.AccessibleDescription")
        Me.L_UltimaInspeccion.AccessibleName = resources.GetString("L_UltimaInspeccion.AccessibleName")
        Me.L_UltimaInspeccion.Anchor = CType(resources.GetObject("L_UltimaInspeccion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UltimaInspeccion.AutoSize = CType(resources.GetObject("L_UltimaInspeccion.AutoSize"), Boolean)
        Me.L_UltimaInspeccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_UltimaInspeccion.Dock = CType(resources.GetObject("L_UltimaInspeccion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UltimaInspeccion.Enabled = CType(resources.GetObject("L_UltimaInspeccion.Enabled"), Boolean)
        Me.L_UltimaInspeccion.Font = CType(resources.GetObject("L_UltimaInspeccion.Font"), System.Drawing.Font)
        Me.L_UltimaInspeccion.Image = CType(resources.GetObject("L_UltimaInspeccion.Image"), System.Drawing.Image)
        Me.L_UltimaInspeccion.ImageAlign = CType(resources.GetObject("L_UltimaInspeccion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UltimaInspeccion.ImageIndex = CType(resources.GetObject("L_UltimaInspeccion.ImageIndex"), Integer)
        Me.L_UltimaInspeccion.ImeMode = CType(resources.GetObject("L_UltimaInspeccion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UltimaInspeccion.Location = CType(resources.GetObject("L_UltimaInspeccion.Location"), System.Drawing.Point)
        Me.L_UltimaInspeccion.Name = "L_UltimaInspeccion"
        Me.L_UltimaInspeccion.RightToLeft = CType(resources.GetObject("L_UltimaInspeccion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UltimaInspeccion.Size = CType(resources.GetObject("L_UltimaInspeccion.Size"), System.Drawing.Size)
        Me.L_UltimaInspeccion.TabIndex = CType(resources.GetObject("L_UltimaInspeccion.TabIndex"), Integer)
        Me.L_UltimaInspeccion.Text = resources.GetString("L_UltimaInspeccion.Text")
        Me.L_UltimaInspeccion.TextAlign = CType(resources.GetObject("L_UltimaInspeccion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UltimaInspeccion.Visible = CType(resources.GetObject("L_UltimaInspeccion.Visible"), Boolean)
        '
        'NB_Periodo
        '
        Me.NB_Periodo.AccessibleDescription = resources.GetString("NB_Periodo.AccessibleDescription")
        Me.NB_Periodo.AccessibleName = resources.GetString("NB_Periodo.AccessibleName")
        Me.NB_Periodo.Anchor = CType(resources.GetObject("NB_Periodo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Periodo.DecimalPlaces = 0
        Me.NB_Periodo.Dock = CType(resources.GetObject("NB_Periodo.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Periodo.Enabled = CType(resources.GetObject("NB_Periodo.Enabled"), Boolean)
        Me.NB_Periodo.Font = CType(resources.GetObject("NB_Periodo.Font"), System.Drawing.Font)
        Me.NB_Periodo.ImeMode = CType(resources.GetObject("NB_Periodo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Periodo.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Periodo.Location = CType(resources.GetObject("NB_Periodo.Location"), System.Drawing.Point)
        Me.NB_Periodo.Maximum = New Decimal(New Integer() {366, 0, 0, 0})
        Me.NB_Periodo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Periodo.Name = "NB_Periodo"
        Me.NB_Periodo.NullText = resources.GetString("NB_Periodo.NullText")
        Me.NB_Periodo.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Periodo.RightToLeft = CType(resources.GetObject("NB_Periodo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Periodo.Size = CType(resources.GetObject("NB_Periodo.Size"), System.Drawing.Size)
        Me.NB_Periodo.TabIndex = CType(resources.GetObject("NB_Periodo.TabIndex"), Integer)
        Me.NB_Periodo.Text = resources.GetString("NB_Periodo.Text")
        Me.NB_Periodo.TextAlign = CType(resources.GetObject("NB_Periodo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Periodo.UpDownAlign = CType(resources.GetObject("NB_Periodo.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Periodo.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Periodo.Visible = CType(resources.GetObject("NB_Periodo.Visible"), Boolean)
        '
        'DTP_ProximaInspeccion
        '
        Me.DTP_ProximaInspeccion.AccessibleDescription = resources.GetString("DTP_ProximaInspeccion.AccessibleDescription")
        Me.DTP_ProximaInspeccion.AccessibleName = resources.GetString("DTP_ProximaInspeccion.AccessibleName")
        Me.DTP_ProximaInspeccion.Anchor = CType(resources.GetObject("DTP_ProximaInspeccion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_ProximaInspeccion.BackgroundImage = CType(resources.GetObject("DTP_ProximaInspeccion.BackgroundImage"), System.Drawing.Image)
        Me.DTP_ProximaInspeccion.CalendarFont = CType(resources.GetObject("DTP_ProximaInspeccion.CalendarFont"), System.Drawing.Font)
        Me.DTP_ProximaInspeccion.Dock = CType(resources.GetObject("DTP_ProximaInspeccion.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_ProximaInspeccion.DropDownAlign = CType(resources.GetObject("DTP_ProximaInspeccion.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_ProximaInspeccion.Enabled = CType(resources.GetObject("DTP_ProximaInspeccion.Enabled"), Boolean)
        Me.DTP_ProximaInspeccion.Font = CType(resources.GetObject("DTP_ProximaInspeccion.Font"), System.Drawing.Font)
        Me.DTP_ProximaInspeccion.ImeMode = CType(resources.GetObject("DTP_ProximaInspeccion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_ProximaInspeccion.Location = CType(resources.GetObject("DTP_ProximaInspeccion.Location"), System.Drawing.Point)
        Me.DTP_ProximaInspeccion.Name = "DTP_ProximaInspeccion"
        Me.DTP_ProximaInspeccion.RightToLeft = CType(resources.GetObject("DTP_ProximaInspeccion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_ProximaInspeccion.Size = CType(resources.GetObject("DTP_ProximaInspeccion.Size"), System.Drawing.Size)
        Me.DTP_ProximaInspeccion.TabIndex = CType(resources.GetObject("DTP_ProximaInspeccion.TabIndex"), Integer)
        Me.DTP_ProximaInspeccion.Visible = CType(resources.GetObject("DTP_ProximaInspeccion.Visible"), Boolean)
        '
        'L_Dias
        '
        Me.L_Dias.AccessibleDescription = resources.GetString("L_Dias.AccessibleDescription")
        Me.L_Dias.AccessibleName = resources.GetString("L_Dias.AccessibleName")
        Me.L_Dias.Anchor = CType(resources.GetObject("L_Dias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Dias.AutoSize = CType(resources.GetObject("L_Dias.AutoSize"), Boolean)
        Me.L_Dias.Dock = CType(resources.GetObject("L_Dias.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Dias.Enabled = CType(resources.GetObject("L_Dias.Enabled"), Boolean)
        Me.L_Dias.Font = CType(resources.GetObject("L_Dias.Font"), System.Drawing.Font)
        Me.L_Dias.Image = CType(resources.GetObject("L_Dias.Image"), System.Drawing.Image)
        Me.L_Dias.ImageAlign = CType(resources.GetObject("L_Dias.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Dias.ImageIndex = CType(resources.GetObject("L_Dias.ImageIndex"), Integer)
        Me.L_Dias.ImeMode = CType(resources.GetObject("L_Dias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Dias.Location = CType(resources.GetObject("L_Dias.Location"), System.Drawing.Point)
        Me.L_Dias.Name = "L_Dias"
        Me.L_Dias.RightToLeft = CType(resources.GetObject("L_Dias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Dias.Size = CType(resources.GetObject("L_Dias.Size"), System.Drawing.Size)
        Me.L_Dias.TabIndex = CType(resources.GetObject("L_Dias.TabIndex"), Integer)
        Me.L_Dias.Text = resources.GetString("L_Dias.Text")
        Me.L_Dias.TextAlign = CType(resources.GetObject("L_Dias.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Dias.Visible = CType(resources.GetObject("L_Dias.Visible"), Boolean)
        '
        'L_TextPeriodo
        '
        Me.L_TextPeriodo.AccessibleDescription = resources.GetString("L_TextPeriodo.AccessibleDescription")
        Me.L_TextPeriodo.AccessibleName = resources.GetString("L_TextPeriodo.AccessibleName")
        Me.L_TextPeriodo.Anchor = CType(resources.GetObject("L_TextPeriodo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextPeriodo.AutoSize = CType(resources.GetObject("L_TextPeriodo.AutoSize"), Boolean)
        Me.L_TextPeriodo.Dock = CType(resources.GetObject("L_TextPeriodo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextPeriodo.Enabled = CType(resources.GetObject("L_TextPeriodo.Enabled"), Boolean)
        Me.L_TextPeriodo.Font = CType(resources.GetObject("L_TextPeriodo.Font"), System.Drawing.Font)
        Me.L_TextPeriodo.Image = CType(resources.GetObject("L_TextPeriodo.Image"), System.Drawing.Image)
        Me.L_TextPeriodo.ImageAlign = CType(resources.GetObject("L_TextPeriodo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextPeriodo.ImageIndex = CType(resources.GetObject("L_TextPeriodo.ImageIndex"), Integer)
        Me.L_TextPeriodo.ImeMode = CType(resources.GetObject("L_TextPeriodo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextPeriodo.Location = CType(resources.GetObject("L_TextPeriodo.Location"), System.Drawing.Point)
        Me.L_TextPeriodo.Name = "L_TextPeriodo"
        Me.L_TextPeriodo.RightToLeft = CType(resources.GetObject("L_TextPeriodo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextPeriodo.Size = CType(resources.GetObject("L_TextPeriodo.Size"), System.Drawing.Size)
        Me.L_TextPeriodo.TabIndex = CType(resources.GetObject("L_TextPeriodo.TabIndex"), Integer)
        Me.L_TextPeriodo.Text = resources.GetString("L_TextPeriodo.Text")
        Me.L_TextPeriodo.TextAlign = CType(resources.GetObject("L_TextPeriodo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextPeriodo.Visible = CType(resources.GetObject("L_TextPeriodo.Visible"), Boolean)
        '
        'L_TextProximaInspeccion
        '
        Me.L_TextProximaInspeccion.AccessibleDescription = resources.GetString("L_TextProximaInspeccion.AccessibleDescription")
        Me.L_TextProximaInspeccion.AccessibleName = resources.GetString("L_TextProximaInspeccion.AccessibleName")
        Me.L_TextProximaInspeccion.Anchor = CType(resources.GetObject("L_TextProximaInspeccion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextProximaInspeccion.AutoSize = CType(resources.GetObject("L_TextProximaInspeccion.AutoSize"), Boolean)
        Me.L_TextProximaInspeccion.Dock = CType(resources.GetObject("L_TextProximaInspeccion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextProximaInspeccion.Enabled = CType(resources.GetObject("L_TextProximaInspeccion.Enabled"), Boolean)
        Me.L_TextProximaInspeccion.Font = CType(resources.GetObject("L_TextProximaInspeccion.Font"), System.Drawing.Font)
        Me.L_TextProximaInspeccion.Image = CType(resources.GetObject("L_TextProximaInspeccion.Image"), System.Drawing.Image)
        Me.L_TextProximaInspeccion.ImageAlign = CType(resources.GetObject("L_TextProximaInspeccion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextProximaInspeccion.ImageIndex = CType(resources.GetObject("L_TextProximaInspeccion.ImageIndex"), Integer)
        Me.L_TextProximaInspeccion.ImeMode = CType(resources.GetObject("L_TextProximaInspeccion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextProximaInspeccion.Location = CType(resources.GetObject("L_TextProximaInspeccion.Location"), System.Drawing.Point)
        Me.L_TextProximaInspeccion.Name = "L_TextProximaInspeccion"
        Me.L_TextProximaInspeccion.RightToLeft = CType(resources.GetObject("L_TextProximaInspeccion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextProximaInspeccion.Size = CType(resources.GetObject("L_TextProximaInspeccion.Size"), System.Drawing.Size)
        Me.L_TextProximaInspeccion.TabIndex = CType(resources.GetObject("L_TextProximaInspeccion.TabIndex"), Integer)
        Me.L_TextProximaInspeccion.Text = resources.GetString("L_TextProximaInspeccion.Text")
        Me.L_TextProximaInspeccion.TextAlign = CType(resources.GetObject("L_TextProximaInspeccion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextProximaInspeccion.Visible = CType(resources.GetObject("L_TextProximaInspeccion.Visible"), Boolean)
        '
        'L_TextoUltminaInspeccion
        '
        Me.L_TextoUltminaInspeccion.AccessibleDescription = resources.GetString("L_TextoUltminaInspeccion.AccessibleDescription")
        Me.L_TextoUltminaInspeccion.AccessibleName = resources.GetString("L_TextoUltminaInspeccion.AccessibleName")
        Me.L_TextoUltminaInspeccion.Anchor = CType(resources.GetObject("L_TextoUltminaInspeccion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoUltminaInspeccion.AutoSize = CType(resources.GetObject("L_TextoUltminaInspeccion.AutoSize"), Boolean)
        Me.L_TextoUltminaInspeccion.Dock = CType(resources.GetObject("L_TextoUltminaInspeccion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoUltminaInspeccion.Enabled = CType(resources.GetObject("L_TextoUltminaInspeccion.Enabled"), Boolean)
        Me.L_TextoUltminaInspeccion.Font = CType(resources.GetObject("L_TextoUltminaInspeccion.Font"), System.Drawing.Font)
        Me.L_TextoUltminaInspeccion.Image = CType(resources.GetObject("L_TextoUltminaInspeccion.Image"), System.Drawing.Image)
        Me.L_TextoUltminaInspeccion.ImageAlign = CType(resources.GetObject("L_TextoUltminaInspeccion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoUltminaInspeccion.ImageIndex = CType(resources.GetObject("L_TextoUltminaInspeccion.ImageIndex"), Integer)
        Me.L_TextoUltminaInspeccion.ImeMode = CType(resources.GetObject("L_TextoUltminaInspeccion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoUltminaInspeccion.Location = CType(resources.GetObject("L_TextoUltminaInspeccion.Location"), System.Drawing.Point)
        Me.L_TextoUltminaInspeccion.Name = "L_TextoUltminaInspeccion"
        Me.L_TextoUltminaInspeccion.RightToLeft = CType(resources.GetObject("L_TextoUltminaInspeccion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoUltminaInspeccion.Size = CType(resources.GetObject("L_TextoUltminaInspeccion.Size"), System.Drawing.Size)
        Me.L_TextoUltminaInspeccion.TabIndex = CType(resources.GetObject("L_TextoUltminaInspeccion.TabIndex"), Integer)
        Me.L_TextoUltminaInspeccion.Text = resources.GetString("L_TextoUltminaInspeccion.Text")
        Me.L_TextoUltminaInspeccion.TextAlign = CType(resources.GetObject("L_TextoUltminaInspeccion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoUltminaInspeccion.Visible = CType(resources.GetObject("L_TextoUltminaInspeccion.Visible"), Boolean)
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
        Me.P_Ruta.Controls.Add(Me.L_PathCompleto)
        Me.P_Ruta.Controls.Add(Me.L_Carpeta)
        Me.P_Ruta.Controls.Add(Me.L_Nombre)
        Me.P_Ruta.Controls.Add(Me.TB_Nombre)
        Me.P_Ruta.Controls.Add(Me.GB_Medicion)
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
        'L_PathCompleto
        '
        Me.L_PathCompleto.AccessibleDescription = resources.GetString("L_PathCompleto.AccessibleDescription")
        Me.L_PathCompleto.AccessibleName = resources.GetString("L_PathCompleto.AccessibleName")
        Me.L_PathCompleto.Anchor = CType(resources.GetObject("L_PathCompleto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_PathCompleto.AutoSize = CType(resources.GetObject("L_PathCompleto.AutoSize"), Boolean)
        Me.L_PathCompleto.Dock = CType(resources.GetObject("L_PathCompleto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_PathCompleto.Enabled = CType(resources.GetObject("L_PathCompleto.Enabled"), Boolean)
        Me.L_PathCompleto.Font = CType(resources.GetObject("L_PathCompleto.Font"), System.Drawing.Font)
        Me.L_PathCompleto.Image = CType(resources.GetObject("L_PathCompleto.Image"), System.Drawing.Image)
        Me.L_PathCompleto.ImageAlign = CType(resources.GetObject("L_PathCompleto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_PathCompleto.ImageIndex = CType(resources.GetObject("L_PathCompleto.ImageIndex"), Integer)
        Me.L_PathCompleto.ImeMode = CType(resources.GetObject("L_PathCompleto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_PathCompleto.Location = CType(resources.GetObject("L_PathCompleto.Location"), System.Drawing.Point)
        Me.L_PathCompleto.Name = "L_PathCompleto"
        Me.L_PathCompleto.RightToLeft = CType(resources.GetObject("L_PathCompleto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_PathCompleto.Size = CType(resources.GetObject("L_PathCompleto.Size"), System.Drawing.Size)
        Me.L_PathCompleto.TabIndex = CType(resources.GetObject("L_PathCompleto.TabIndex"), Integer)
        Me.L_PathCompleto.Text = resources.GetString("L_PathCompleto.Text")
        Me.L_PathCompleto.TextAlign = CType(resources.GetObject("L_PathCompleto.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_PathCompleto.Visible = CType(resources.GetObject("L_PathCompleto.Visible"), Boolean)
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
        'DTP_Ultima
        '
        Me.DTP_Ultima.AccessibleDescription = resources.GetString("DTP_Ultima.AccessibleDescription")
        Me.DTP_Ultima.AccessibleName = resources.GetString("DTP_Ultima.AccessibleName")
        Me.DTP_Ultima.Anchor = CType(resources.GetObject("DTP_Ultima.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Ultima.BackgroundImage = CType(resources.GetObject("DTP_Ultima.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Ultima.CalendarFont = CType(resources.GetObject("DTP_Ultima.CalendarFont"), System.Drawing.Font)
        Me.DTP_Ultima.Dock = CType(resources.GetObject("DTP_Ultima.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Ultima.DropDownAlign = CType(resources.GetObject("DTP_Ultima.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Ultima.Enabled = CType(resources.GetObject("DTP_Ultima.Enabled"), Boolean)
        Me.DTP_Ultima.Font = CType(resources.GetObject("DTP_Ultima.Font"), System.Drawing.Font)
        Me.DTP_Ultima.ImeMode = CType(resources.GetObject("DTP_Ultima.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Ultima.Location = CType(resources.GetObject("DTP_Ultima.Location"), System.Drawing.Point)
        Me.DTP_Ultima.Name = "DTP_Ultima"
        Me.DTP_Ultima.RightToLeft = CType(resources.GetObject("DTP_Ultima.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Ultima.Size = CType(resources.GetObject("DTP_Ultima.Size"), System.Drawing.Size)
        Me.DTP_Ultima.TabIndex = CType(resources.GetObject("DTP_Ultima.TabIndex"), Integer)
        Me.DTP_Ultima.Visible = CType(resources.GetObject("DTP_Ultima.Visible"), Boolean)
        '
        'FormRuta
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
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormRuta"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB_Medicion.ResumeLayout(False)
        Me.P_Ruta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
