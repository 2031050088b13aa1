<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrEliminarDatos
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

    Private WithEvents PanelMantenimientos As System.Windows.Forms.Panel
    Private WithEvents GB_Mantenimientos As System.Windows.Forms.GroupBox
    Private WithEvents GB_Datos As System.Windows.Forms.GroupBox
    Private WithEvents GB_Mediciones As System.Windows.Forms.GroupBox
    Private WithEvents L_FDO_Desde As System.Windows.Forms.Label
    Private WithEvents DTP_Mantenimientos_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_Mediciones_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_Mediciones_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_Mantenimientos_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents B_EliminarDatos As System.Windows.Forms.Button
    Private WithEvents L_Espectros_Hasta As System.Windows.Forms.Label
    Private WithEvents PanelEsp_FDO As System.Windows.Forms.Panel
    Private WithEvents L_Espectros_Desde As System.Windows.Forms.Label
    Private WithEvents GB_Esp_FdO As System.Windows.Forms.GroupBox
    Friend WithEvents DTP_EspFdO_Desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP_EspFdO_Hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents GB_Diagnosticos As System.Windows.Forms.GroupBox
    Private WithEvents DTP_Diagnosticos_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents PanelExportar As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents DTP_Diagnosticos_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents CB_Diagnosticos As System.Windows.Forms.CheckBox
    Private WithEvents CB_Mediciones As System.Windows.Forms.CheckBox
    Private WithEvents CB_Mantenimientos As System.Windows.Forms.CheckBox
    Private WithEvents CB_Esp_FdO As System.Windows.Forms.CheckBox
    Friend WithEvents L_Mediciones_Hasta As System.Windows.Forms.Label
    Friend WithEvents L_Mediciones_Desde As System.Windows.Forms.Label
    Private WithEvents L_DFO_Hasta As System.Windows.Forms.Label
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique utilizando el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CtrEliminarDatos))
        Me.PanelMantenimientos = New System.Windows.Forms.Panel
        Me.GB_Diagnosticos = New System.Windows.Forms.GroupBox
        Me.DTP_Diagnosticos_Hasta = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.DTP_Diagnosticos_Desde = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.GB_Mediciones = New System.Windows.Forms.GroupBox
        Me.DTP_Mediciones_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_DFO_Hasta = New System.Windows.Forms.Label
        Me.DTP_Mediciones_Desde = New System.Windows.Forms.DateTimePicker
        Me.L_FDO_Desde = New System.Windows.Forms.Label
        Me.GB_Mantenimientos = New System.Windows.Forms.GroupBox
        Me.DTP_Mantenimientos_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_Espectros_Hasta = New System.Windows.Forms.Label
        Me.DTP_Mantenimientos_Desde = New System.Windows.Forms.DateTimePicker
        Me.L_Espectros_Desde = New System.Windows.Forms.Label
        Me.PanelEsp_FDO = New System.Windows.Forms.Panel
        Me.GB_Esp_FdO = New System.Windows.Forms.GroupBox
        Me.DTP_EspFdO_Desde = New System.Windows.Forms.DateTimePicker
        Me.DTP_EspFdO_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_Mediciones_Hasta = New System.Windows.Forms.Label
        Me.L_Mediciones_Desde = New System.Windows.Forms.Label
        Me.GB_Datos = New System.Windows.Forms.GroupBox
        Me.CB_Diagnosticos = New System.Windows.Forms.CheckBox
        Me.CB_Mediciones = New System.Windows.Forms.CheckBox
        Me.CB_Mantenimientos = New System.Windows.Forms.CheckBox
        Me.CB_Esp_FdO = New System.Windows.Forms.CheckBox
        Me.PanelExportar = New System.Windows.Forms.Panel
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_EliminarDatos = New System.Windows.Forms.Button
        Me.PanelMantenimientos.SuspendLayout()
        Me.GB_Diagnosticos.SuspendLayout()
        Me.GB_Mediciones.SuspendLayout()
        Me.GB_Mantenimientos.SuspendLayout()
        Me.PanelEsp_FDO.SuspendLayout()
        Me.GB_Esp_FdO.SuspendLayout()
        Me.GB_Datos.SuspendLayout()
        Me.PanelExportar.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMantenimientos
        '
        Me.PanelMantenimientos.AccessibleDescription = resources.GetString("PanelMantenimientos.AccessibleDescription")
        Me.PanelMantenimientos.AccessibleName = resources.GetString("PanelMantenimientos.AccessibleName")
        Me.PanelMantenimientos.Anchor = CType(resources.GetObject("PanelMantenimientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelMantenimientos.AutoScroll = CType(resources.GetObject("PanelMantenimientos.AutoScroll"), Boolean)
        Me.PanelMantenimientos.AutoScrollMargin = CType(resources.GetObject("PanelMantenimientos.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelMantenimientos.AutoScrollMinSize = CType(resources.GetObject("PanelMantenimientos.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelMantenimientos.BackgroundImage = CType(resources.GetObject("PanelMantenimientos.BackgroundImage"), System.Drawing.Image)
        Me.PanelMantenimientos.Controls.Add(Me.GB_Diagnosticos)
        Me.PanelMantenimientos.Controls.Add(Me.GB_Mediciones)
        Me.PanelMantenimientos.Dock = CType(resources.GetObject("PanelMantenimientos.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelMantenimientos.Enabled = CType(resources.GetObject("PanelMantenimientos.Enabled"), Boolean)
        Me.PanelMantenimientos.Font = CType(resources.GetObject("PanelMantenimientos.Font"), System.Drawing.Font)
        Me.PanelMantenimientos.ImeMode = CType(resources.GetObject("PanelMantenimientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelMantenimientos.Location = CType(resources.GetObject("PanelMantenimientos.Location"), System.Drawing.Point)
        Me.PanelMantenimientos.Name = "PanelMantenimientos"
        Me.PanelMantenimientos.RightToLeft = CType(resources.GetObject("PanelMantenimientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelMantenimientos.Size = CType(resources.GetObject("PanelMantenimientos.Size"), System.Drawing.Size)
        Me.PanelMantenimientos.TabIndex = CType(resources.GetObject("PanelMantenimientos.TabIndex"), Integer)
        Me.PanelMantenimientos.Text = resources.GetString("PanelMantenimientos.Text")
        Me.PanelMantenimientos.Visible = CType(resources.GetObject("PanelMantenimientos.Visible"), Boolean)
        '
        'GB_Diagnosticos
        '
        Me.GB_Diagnosticos.AccessibleDescription = resources.GetString("GB_Diagnosticos.AccessibleDescription")
        Me.GB_Diagnosticos.AccessibleName = resources.GetString("GB_Diagnosticos.AccessibleName")
        Me.GB_Diagnosticos.Anchor = CType(resources.GetObject("GB_Diagnosticos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Diagnosticos.BackgroundImage = CType(resources.GetObject("GB_Diagnosticos.BackgroundImage"), System.Drawing.Image)
        Me.GB_Diagnosticos.Controls.Add(Me.DTP_Diagnosticos_Hasta)
        Me.GB_Diagnosticos.Controls.Add(Me.Label1)
        Me.GB_Diagnosticos.Controls.Add(Me.DTP_Diagnosticos_Desde)
        Me.GB_Diagnosticos.Controls.Add(Me.Label2)
        Me.GB_Diagnosticos.Dock = CType(resources.GetObject("GB_Diagnosticos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Diagnosticos.Enabled = CType(resources.GetObject("GB_Diagnosticos.Enabled"), Boolean)
        Me.GB_Diagnosticos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Diagnosticos.Font = CType(resources.GetObject("GB_Diagnosticos.Font"), System.Drawing.Font)
        Me.GB_Diagnosticos.ImeMode = CType(resources.GetObject("GB_Diagnosticos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Diagnosticos.Location = CType(resources.GetObject("GB_Diagnosticos.Location"), System.Drawing.Point)
        Me.GB_Diagnosticos.Name = "GB_Diagnosticos"
        Me.GB_Diagnosticos.RightToLeft = CType(resources.GetObject("GB_Diagnosticos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Diagnosticos.Size = CType(resources.GetObject("GB_Diagnosticos.Size"), System.Drawing.Size)
        Me.GB_Diagnosticos.TabIndex = CType(resources.GetObject("GB_Diagnosticos.TabIndex"), Integer)
        Me.GB_Diagnosticos.TabStop = False
        Me.GB_Diagnosticos.Text = resources.GetString("GB_Diagnosticos.Text")
        Me.GB_Diagnosticos.Visible = CType(resources.GetObject("GB_Diagnosticos.Visible"), Boolean)
        '
        'DTP_Diagnosticos_Hasta
        '
        Me.DTP_Diagnosticos_Hasta.AccessibleDescription = resources.GetString("DTP_Diagnosticos_Hasta.AccessibleDescription")
        Me.DTP_Diagnosticos_Hasta.AccessibleName = resources.GetString("DTP_Diagnosticos_Hasta.AccessibleName")
        Me.DTP_Diagnosticos_Hasta.Anchor = CType(resources.GetObject("DTP_Diagnosticos_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Diagnosticos_Hasta.BackgroundImage = CType(resources.GetObject("DTP_Diagnosticos_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Diagnosticos_Hasta.CalendarFont = CType(resources.GetObject("DTP_Diagnosticos_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_Diagnosticos_Hasta.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Diagnosticos_Hasta.Dock = CType(resources.GetObject("DTP_Diagnosticos_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Diagnosticos_Hasta.DropDownAlign = CType(resources.GetObject("DTP_Diagnosticos_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Diagnosticos_Hasta.Enabled = CType(resources.GetObject("DTP_Diagnosticos_Hasta.Enabled"), Boolean)
        Me.DTP_Diagnosticos_Hasta.Font = CType(resources.GetObject("DTP_Diagnosticos_Hasta.Font"), System.Drawing.Font)
        Me.DTP_Diagnosticos_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Diagnosticos_Hasta.ImeMode = CType(resources.GetObject("DTP_Diagnosticos_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Diagnosticos_Hasta.Location = CType(resources.GetObject("DTP_Diagnosticos_Hasta.Location"), System.Drawing.Point)
        Me.DTP_Diagnosticos_Hasta.Name = "DTP_Diagnosticos_Hasta"
        Me.DTP_Diagnosticos_Hasta.RightToLeft = CType(resources.GetObject("DTP_Diagnosticos_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Diagnosticos_Hasta.Size = CType(resources.GetObject("DTP_Diagnosticos_Hasta.Size"), System.Drawing.Size)
        Me.DTP_Diagnosticos_Hasta.TabIndex = CType(resources.GetObject("DTP_Diagnosticos_Hasta.TabIndex"), Integer)
        Me.DTP_Diagnosticos_Hasta.Visible = CType(resources.GetObject("DTP_Diagnosticos_Hasta.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'DTP_Diagnosticos_Desde
        '
        Me.DTP_Diagnosticos_Desde.AccessibleDescription = resources.GetString("DTP_Diagnosticos_Desde.AccessibleDescription")
        Me.DTP_Diagnosticos_Desde.AccessibleName = resources.GetString("DTP_Diagnosticos_Desde.AccessibleName")
        Me.DTP_Diagnosticos_Desde.Anchor = CType(resources.GetObject("DTP_Diagnosticos_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Diagnosticos_Desde.BackgroundImage = CType(resources.GetObject("DTP_Diagnosticos_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Diagnosticos_Desde.CalendarFont = CType(resources.GetObject("DTP_Diagnosticos_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_Diagnosticos_Desde.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Diagnosticos_Desde.Dock = CType(resources.GetObject("DTP_Diagnosticos_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Diagnosticos_Desde.DropDownAlign = CType(resources.GetObject("DTP_Diagnosticos_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Diagnosticos_Desde.Enabled = CType(resources.GetObject("DTP_Diagnosticos_Desde.Enabled"), Boolean)
        Me.DTP_Diagnosticos_Desde.Font = CType(resources.GetObject("DTP_Diagnosticos_Desde.Font"), System.Drawing.Font)
        Me.DTP_Diagnosticos_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Diagnosticos_Desde.ImeMode = CType(resources.GetObject("DTP_Diagnosticos_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Diagnosticos_Desde.Location = CType(resources.GetObject("DTP_Diagnosticos_Desde.Location"), System.Drawing.Point)
        Me.DTP_Diagnosticos_Desde.Name = "DTP_Diagnosticos_Desde"
        Me.DTP_Diagnosticos_Desde.RightToLeft = CType(resources.GetObject("DTP_Diagnosticos_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Diagnosticos_Desde.Size = CType(resources.GetObject("DTP_Diagnosticos_Desde.Size"), System.Drawing.Size)
        Me.DTP_Diagnosticos_Desde.TabIndex = CType(resources.GetObject("DTP_Diagnosticos_Desde.TabIndex"), Integer)
        Me.DTP_Diagnosticos_Desde.Visible = CType(resources.GetObject("DTP_Diagnosticos_Desde.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'GB_Mediciones
        '
        Me.GB_Mediciones.AccessibleDescription = resources.GetString("GB_Mediciones.AccessibleDescription")
        Me.GB_Mediciones.AccessibleName = resources.GetString("GB_Mediciones.AccessibleName")
        Me.GB_Mediciones.Anchor = CType(resources.GetObject("GB_Mediciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Mediciones.BackgroundImage = CType(resources.GetObject("GB_Mediciones.BackgroundImage"), System.Drawing.Image)
        Me.GB_Mediciones.Controls.Add(Me.DTP_Mediciones_Hasta)
        Me.GB_Mediciones.Controls.Add(Me.L_DFO_Hasta)
        Me.GB_Mediciones.Controls.Add(Me.DTP_Mediciones_Desde)
        Me.GB_Mediciones.Controls.Add(Me.L_FDO_Desde)
        Me.GB_Mediciones.Dock = CType(resources.GetObject("GB_Mediciones.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Mediciones.Enabled = CType(resources.GetObject("GB_Mediciones.Enabled"), Boolean)
        Me.GB_Mediciones.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Mediciones.Font = CType(resources.GetObject("GB_Mediciones.Font"), System.Drawing.Font)
        Me.GB_Mediciones.ImeMode = CType(resources.GetObject("GB_Mediciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Mediciones.Location = CType(resources.GetObject("GB_Mediciones.Location"), System.Drawing.Point)
        Me.GB_Mediciones.Name = "GB_Mediciones"
        Me.GB_Mediciones.RightToLeft = CType(resources.GetObject("GB_Mediciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Mediciones.Size = CType(resources.GetObject("GB_Mediciones.Size"), System.Drawing.Size)
        Me.GB_Mediciones.TabIndex = CType(resources.GetObject("GB_Mediciones.TabIndex"), Integer)
        Me.GB_Mediciones.TabStop = False
        Me.GB_Mediciones.Text = resources.GetString("GB_Mediciones.Text")
        Me.GB_Mediciones.Visible = CType(resources.GetObject("GB_Mediciones.Visible"), Boolean)
        '
        'DTP_Mediciones_Hasta
        '
        Me.DTP_Mediciones_Hasta.AccessibleDescription = resources.GetString("DTP_Mediciones_Hasta.AccessibleDescription")
        Me.DTP_Mediciones_Hasta.AccessibleName = resources.GetString("DTP_Mediciones_Hasta.AccessibleName")
        Me.DTP_Mediciones_Hasta.Anchor = CType(resources.GetObject("DTP_Mediciones_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Mediciones_Hasta.BackgroundImage = CType(resources.GetObject("DTP_Mediciones_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Mediciones_Hasta.CalendarFont = CType(resources.GetObject("DTP_Mediciones_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_Mediciones_Hasta.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Mediciones_Hasta.Dock = CType(resources.GetObject("DTP_Mediciones_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Mediciones_Hasta.DropDownAlign = CType(resources.GetObject("DTP_Mediciones_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Mediciones_Hasta.Enabled = CType(resources.GetObject("DTP_Mediciones_Hasta.Enabled"), Boolean)
        Me.DTP_Mediciones_Hasta.Font = CType(resources.GetObject("DTP_Mediciones_Hasta.Font"), System.Drawing.Font)
        Me.DTP_Mediciones_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Mediciones_Hasta.ImeMode = CType(resources.GetObject("DTP_Mediciones_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Mediciones_Hasta.Location = CType(resources.GetObject("DTP_Mediciones_Hasta.Location"), System.Drawing.Point)
        Me.DTP_Mediciones_Hasta.Name = "DTP_Mediciones_Hasta"
        Me.DTP_Mediciones_Hasta.RightToLeft = CType(resources.GetObject("DTP_Mediciones_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Mediciones_Hasta.Size = CType(resources.GetObject("DTP_Mediciones_Hasta.Size"), System.Drawing.Size)
        Me.DTP_Mediciones_Hasta.TabIndex = CType(resources.GetObject("DTP_Mediciones_Hasta.TabIndex"), Integer)
        Me.DTP_Mediciones_Hasta.Visible = CType(resources.GetObject("DTP_Mediciones_Hasta.Visible"), Boolean)
        '
        'L_DFO_Hasta
        '
        Me.L_DFO_Hasta.AccessibleDescription = resources.GetString("L_DFO_Hasta.AccessibleDescription")
        Me.L_DFO_Hasta.AccessibleName = resources.GetString("L_DFO_Hasta.AccessibleName")
        Me.L_DFO_Hasta.Anchor = CType(resources.GetObject("L_DFO_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_DFO_Hasta.AutoSize = CType(resources.GetObject("L_DFO_Hasta.AutoSize"), Boolean)
        Me.L_DFO_Hasta.Dock = CType(resources.GetObject("L_DFO_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_DFO_Hasta.Enabled = CType(resources.GetObject("L_DFO_Hasta.Enabled"), Boolean)
        Me.L_DFO_Hasta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_DFO_Hasta.Font = CType(resources.GetObject("L_DFO_Hasta.Font"), System.Drawing.Font)
        Me.L_DFO_Hasta.Image = CType(resources.GetObject("L_DFO_Hasta.Image"), System.Drawing.Image)
        Me.L_DFO_Hasta.ImageAlign = CType(resources.GetObject("L_DFO_Hasta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_DFO_Hasta.ImageIndex = CType(resources.GetObject("L_DFO_Hasta.ImageIndex"), Integer)
        Me.L_DFO_Hasta.ImeMode = CType(resources.GetObject("L_DFO_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_DFO_Hasta.Location = CType(resources.GetObject("L_DFO_Hasta.Location"), System.Drawing.Point)
        Me.L_DFO_Hasta.Name = "L_DFO_Hasta"
        Me.L_DFO_Hasta.RightToLeft = CType(resources.GetObject("L_DFO_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_DFO_Hasta.Size = CType(resources.GetObject("L_DFO_Hasta.Size"), System.Drawing.Size)
        Me.L_DFO_Hasta.TabIndex = CType(resources.GetObject("L_DFO_Hasta.TabIndex"), Integer)
        Me.L_DFO_Hasta.Text = resources.GetString("L_DFO_Hasta.Text")
        Me.L_DFO_Hasta.TextAlign = CType(resources.GetObject("L_DFO_Hasta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_DFO_Hasta.Visible = CType(resources.GetObject("L_DFO_Hasta.Visible"), Boolean)
        '
        'DTP_Mediciones_Desde
        '
        Me.DTP_Mediciones_Desde.AccessibleDescription = resources.GetString("DTP_Mediciones_Desde.AccessibleDescription")
        Me.DTP_Mediciones_Desde.AccessibleName = resources.GetString("DTP_Mediciones_Desde.AccessibleName")
        Me.DTP_Mediciones_Desde.Anchor = CType(resources.GetObject("DTP_Mediciones_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Mediciones_Desde.BackgroundImage = CType(resources.GetObject("DTP_Mediciones_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Mediciones_Desde.CalendarFont = CType(resources.GetObject("DTP_Mediciones_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_Mediciones_Desde.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Mediciones_Desde.Dock = CType(resources.GetObject("DTP_Mediciones_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Mediciones_Desde.DropDownAlign = CType(resources.GetObject("DTP_Mediciones_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Mediciones_Desde.Enabled = CType(resources.GetObject("DTP_Mediciones_Desde.Enabled"), Boolean)
        Me.DTP_Mediciones_Desde.Font = CType(resources.GetObject("DTP_Mediciones_Desde.Font"), System.Drawing.Font)
        Me.DTP_Mediciones_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Mediciones_Desde.ImeMode = CType(resources.GetObject("DTP_Mediciones_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Mediciones_Desde.Location = CType(resources.GetObject("DTP_Mediciones_Desde.Location"), System.Drawing.Point)
        Me.DTP_Mediciones_Desde.Name = "DTP_Mediciones_Desde"
        Me.DTP_Mediciones_Desde.RightToLeft = CType(resources.GetObject("DTP_Mediciones_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Mediciones_Desde.Size = CType(resources.GetObject("DTP_Mediciones_Desde.Size"), System.Drawing.Size)
        Me.DTP_Mediciones_Desde.TabIndex = CType(resources.GetObject("DTP_Mediciones_Desde.TabIndex"), Integer)
        Me.DTP_Mediciones_Desde.Visible = CType(resources.GetObject("DTP_Mediciones_Desde.Visible"), Boolean)
        '
        'L_FDO_Desde
        '
        Me.L_FDO_Desde.AccessibleDescription = resources.GetString("L_FDO_Desde.AccessibleDescription")
        Me.L_FDO_Desde.AccessibleName = resources.GetString("L_FDO_Desde.AccessibleName")
        Me.L_FDO_Desde.Anchor = CType(resources.GetObject("L_FDO_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FDO_Desde.AutoSize = CType(resources.GetObject("L_FDO_Desde.AutoSize"), Boolean)
        Me.L_FDO_Desde.Dock = CType(resources.GetObject("L_FDO_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FDO_Desde.Enabled = CType(resources.GetObject("L_FDO_Desde.Enabled"), Boolean)
        Me.L_FDO_Desde.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_FDO_Desde.Font = CType(resources.GetObject("L_FDO_Desde.Font"), System.Drawing.Font)
        Me.L_FDO_Desde.Image = CType(resources.GetObject("L_FDO_Desde.Image"), System.Drawing.Image)
        Me.L_FDO_Desde.ImageAlign = CType(resources.GetObject("L_FDO_Desde.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FDO_Desde.ImageIndex = CType(resources.GetObject("L_FDO_Desde.ImageIndex"), Integer)
        Me.L_FDO_Desde.ImeMode = CType(resources.GetObject("L_FDO_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FDO_Desde.Location = CType(resources.GetObject("L_FDO_Desde.Location"), System.Drawing.Point)
        Me.L_FDO_Desde.Name = "L_FDO_Desde"
        Me.L_FDO_Desde.RightToLeft = CType(resources.GetObject("L_FDO_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FDO_Desde.Size = CType(resources.GetObject("L_FDO_Desde.Size"), System.Drawing.Size)
        Me.L_FDO_Desde.TabIndex = CType(resources.GetObject("L_FDO_Desde.TabIndex"), Integer)
        Me.L_FDO_Desde.Text = resources.GetString("L_FDO_Desde.Text")
        Me.L_FDO_Desde.TextAlign = CType(resources.GetObject("L_FDO_Desde.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FDO_Desde.Visible = CType(resources.GetObject("L_FDO_Desde.Visible"), Boolean)
        '
        'GB_Mantenimientos
        '
        Me.GB_Mantenimientos.AccessibleDescription = resources.GetString("GB_Mantenimientos.AccessibleDescription")
        Me.GB_Mantenimientos.AccessibleName = resources.GetString("GB_Mantenimientos.AccessibleName")
        Me.GB_Mantenimientos.Anchor = CType(resources.GetObject("GB_Mantenimientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Mantenimientos.BackgroundImage = CType(resources.GetObject("GB_Mantenimientos.BackgroundImage"), System.Drawing.Image)
        Me.GB_Mantenimientos.Controls.Add(Me.DTP_Mantenimientos_Hasta)
        Me.GB_Mantenimientos.Controls.Add(Me.L_Espectros_Hasta)
        Me.GB_Mantenimientos.Controls.Add(Me.DTP_Mantenimientos_Desde)
        Me.GB_Mantenimientos.Controls.Add(Me.L_Espectros_Desde)
        Me.GB_Mantenimientos.Dock = CType(resources.GetObject("GB_Mantenimientos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Mantenimientos.Enabled = CType(resources.GetObject("GB_Mantenimientos.Enabled"), Boolean)
        Me.GB_Mantenimientos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Mantenimientos.Font = CType(resources.GetObject("GB_Mantenimientos.Font"), System.Drawing.Font)
        Me.GB_Mantenimientos.ImeMode = CType(resources.GetObject("GB_Mantenimientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Mantenimientos.Location = CType(resources.GetObject("GB_Mantenimientos.Location"), System.Drawing.Point)
        Me.GB_Mantenimientos.Name = "GB_Mantenimientos"
        Me.GB_Mantenimientos.RightToLeft = CType(resources.GetObject("GB_Mantenimientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Mantenimientos.Size = CType(resources.GetObject("GB_Mantenimientos.Size"), System.Drawing.Size)
        Me.GB_Mantenimientos.TabIndex = CType(resources.GetObject("GB_Mantenimientos.TabIndex"), Integer)
        Me.GB_Mantenimientos.TabStop = False
        Me.GB_Mantenimientos.Text = resources.GetString("GB_Mantenimientos.Text")
        Me.GB_Mantenimientos.Visible = CType(resources.GetObject("GB_Mantenimientos.Visible"), Boolean)
        '
        'DTP_Mantenimientos_Hasta
        '
        Me.DTP_Mantenimientos_Hasta.AccessibleDescription = resources.GetString("DTP_Mantenimientos_Hasta.AccessibleDescription")
        Me.DTP_Mantenimientos_Hasta.AccessibleName = resources.GetString("DTP_Mantenimientos_Hasta.AccessibleName")
        Me.DTP_Mantenimientos_Hasta.Anchor = CType(resources.GetObject("DTP_Mantenimientos_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Mantenimientos_Hasta.BackgroundImage = CType(resources.GetObject("DTP_Mantenimientos_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Mantenimientos_Hasta.CalendarFont = CType(resources.GetObject("DTP_Mantenimientos_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_Mantenimientos_Hasta.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Mantenimientos_Hasta.Dock = CType(resources.GetObject("DTP_Mantenimientos_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Mantenimientos_Hasta.DropDownAlign = CType(resources.GetObject("DTP_Mantenimientos_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Mantenimientos_Hasta.Enabled = CType(resources.GetObject("DTP_Mantenimientos_Hasta.Enabled"), Boolean)
        Me.DTP_Mantenimientos_Hasta.Font = CType(resources.GetObject("DTP_Mantenimientos_Hasta.Font"), System.Drawing.Font)
        Me.DTP_Mantenimientos_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Mantenimientos_Hasta.ImeMode = CType(resources.GetObject("DTP_Mantenimientos_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Mantenimientos_Hasta.Location = CType(resources.GetObject("DTP_Mantenimientos_Hasta.Location"), System.Drawing.Point)
        Me.DTP_Mantenimientos_Hasta.Name = "DTP_Mantenimientos_Hasta"
        Me.DTP_Mantenimientos_Hasta.RightToLeft = CType(resources.GetObject("DTP_Mantenimientos_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Mantenimientos_Hasta.Size = CType(resources.GetObject("DTP_Mantenimientos_Hasta.Size"), System.Drawing.Size)
        Me.DTP_Mantenimientos_Hasta.TabIndex = CType(resources.GetObject("DTP_Mantenimientos_Hasta.TabIndex"), Integer)
        Me.DTP_Mantenimientos_Hasta.Visible = CType(resources.GetObject("DTP_Mantenimientos_Hasta.Visible"), Boolean)
        '
        'L_Espectros_Hasta
        '
        Me.L_Espectros_Hasta.AccessibleDescription = resources.GetString("L_Espectros_Hasta.AccessibleDescription")
        Me.L_Espectros_Hasta.AccessibleName = resources.GetString("L_Espectros_Hasta.AccessibleName")
        Me.L_Espectros_Hasta.Anchor = CType(resources.GetObject("L_Espectros_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Espectros_Hasta.AutoSize = CType(resources.GetObject("L_Espectros_Hasta.AutoSize"), Boolean)
        Me.L_Espectros_Hasta.Dock = CType(resources.GetObject("L_Espectros_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Espectros_Hasta.Enabled = CType(resources.GetObject("L_Espectros_Hasta.Enabled"), Boolean)
        Me.L_Espectros_Hasta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Espectros_Hasta.Font = CType(resources.GetObject("L_Espectros_Hasta.Font"), System.Drawing.Font)
        Me.L_Espectros_Hasta.Image = CType(resources.GetObject("L_Espectros_Hasta.Image"), System.Drawing.Image)
        Me.L_Espectros_Hasta.ImageAlign = CType(resources.GetObject("L_Espectros_Hasta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Espectros_Hasta.ImageIndex = CType(resources.GetObject("L_Espectros_Hasta.ImageIndex"), Integer)
        Me.L_Espectros_Hasta.ImeMode = CType(resources.GetObject("L_Espectros_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Espectros_Hasta.Location = CType(resources.GetObject("L_Espectros_Hasta.Location"), System.Drawing.Point)
        Me.L_Espectros_Hasta.Name = "L_Espectros_Hasta"
        Me.L_Espectros_Hasta.RightToLeft = CType(resources.GetObject("L_Espectros_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Espectros_Hasta.Size = CType(resources.GetObject("L_Espectros_Hasta.Size"), System.Drawing.Size)
        Me.L_Espectros_Hasta.TabIndex = CType(resources.GetObject("L_Espectros_Hasta.TabIndex"), Integer)
        Me.L_Espectros_Hasta.Text = resources.GetString("L_Espectros_Hasta.Text")
        Me.L_Espectros_Hasta.TextAlign = CType(resources.GetObject("L_Espectros_Hasta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Espectros_Hasta.Visible = CType(resources.GetObject("L_Espectros_Hasta.Visible"), Boolean)
        '
        'DTP_Mantenimientos_Desde
        '
        Me.DTP_Mantenimientos_Desde.AccessibleDescription = resources.GetString("DTP_Mantenimientos_Desde.AccessibleDescription")
        Me.DTP_Mantenimientos_Desde.AccessibleName = resources.GetString("DTP_Mantenimientos_Desde.AccessibleName")
        Me.DTP_Mantenimientos_Desde.Anchor = CType(resources.GetObject("DTP_Mantenimientos_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Mantenimientos_Desde.BackgroundImage = CType(resources.GetObject("DTP_Mantenimientos_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Mantenimientos_Desde.CalendarFont = CType(resources.GetObject("DTP_Mantenimientos_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_Mantenimientos_Desde.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Mantenimientos_Desde.Dock = CType(resources.GetObject("DTP_Mantenimientos_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Mantenimientos_Desde.DropDownAlign = CType(resources.GetObject("DTP_Mantenimientos_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Mantenimientos_Desde.Enabled = CType(resources.GetObject("DTP_Mantenimientos_Desde.Enabled"), Boolean)
        Me.DTP_Mantenimientos_Desde.Font = CType(resources.GetObject("DTP_Mantenimientos_Desde.Font"), System.Drawing.Font)
        Me.DTP_Mantenimientos_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Mantenimientos_Desde.ImeMode = CType(resources.GetObject("DTP_Mantenimientos_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Mantenimientos_Desde.Location = CType(resources.GetObject("DTP_Mantenimientos_Desde.Location"), System.Drawing.Point)
        Me.DTP_Mantenimientos_Desde.Name = "DTP_Mantenimientos_Desde"
        Me.DTP_Mantenimientos_Desde.RightToLeft = CType(resources.GetObject("DTP_Mantenimientos_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Mantenimientos_Desde.Size = CType(resources.GetObject("DTP_Mantenimientos_Desde.Size"), System.Drawing.Size)
        Me.DTP_Mantenimientos_Desde.TabIndex = CType(resources.GetObject("DTP_Mantenimientos_Desde.TabIndex"), Integer)
        Me.DTP_Mantenimientos_Desde.Visible = CType(resources.GetObject("DTP_Mantenimientos_Desde.Visible"), Boolean)
        '
        'L_Espectros_Desde
        '
        Me.L_Espectros_Desde.AccessibleDescription = resources.GetString("L_Espectros_Desde.AccessibleDescription")
        Me.L_Espectros_Desde.AccessibleName = resources.GetString("L_Espectros_Desde.AccessibleName")
        Me.L_Espectros_Desde.Anchor = CType(resources.GetObject("L_Espectros_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Espectros_Desde.AutoSize = CType(resources.GetObject("L_Espectros_Desde.AutoSize"), Boolean)
        Me.L_Espectros_Desde.Dock = CType(resources.GetObject("L_Espectros_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Espectros_Desde.Enabled = CType(resources.GetObject("L_Espectros_Desde.Enabled"), Boolean)
        Me.L_Espectros_Desde.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Espectros_Desde.Font = CType(resources.GetObject("L_Espectros_Desde.Font"), System.Drawing.Font)
        Me.L_Espectros_Desde.Image = CType(resources.GetObject("L_Espectros_Desde.Image"), System.Drawing.Image)
        Me.L_Espectros_Desde.ImageAlign = CType(resources.GetObject("L_Espectros_Desde.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Espectros_Desde.ImageIndex = CType(resources.GetObject("L_Espectros_Desde.ImageIndex"), Integer)
        Me.L_Espectros_Desde.ImeMode = CType(resources.GetObject("L_Espectros_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Espectros_Desde.Location = CType(resources.GetObject("L_Espectros_Desde.Location"), System.Drawing.Point)
        Me.L_Espectros_Desde.Name = "L_Espectros_Desde"
        Me.L_Espectros_Desde.RightToLeft = CType(resources.GetObject("L_Espectros_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Espectros_Desde.Size = CType(resources.GetObject("L_Espectros_Desde.Size"), System.Drawing.Size)
        Me.L_Espectros_Desde.TabIndex = CType(resources.GetObject("L_Espectros_Desde.TabIndex"), Integer)
        Me.L_Espectros_Desde.Text = resources.GetString("L_Espectros_Desde.Text")
        Me.L_Espectros_Desde.TextAlign = CType(resources.GetObject("L_Espectros_Desde.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Espectros_Desde.Visible = CType(resources.GetObject("L_Espectros_Desde.Visible"), Boolean)
        '
        'PanelEsp_FDO
        '
        Me.PanelEsp_FDO.AccessibleDescription = resources.GetString("PanelEsp_FDO.AccessibleDescription")
        Me.PanelEsp_FDO.AccessibleName = resources.GetString("PanelEsp_FDO.AccessibleName")
        Me.PanelEsp_FDO.Anchor = CType(resources.GetObject("PanelEsp_FDO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelEsp_FDO.AutoScroll = CType(resources.GetObject("PanelEsp_FDO.AutoScroll"), Boolean)
        Me.PanelEsp_FDO.AutoScrollMargin = CType(resources.GetObject("PanelEsp_FDO.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelEsp_FDO.AutoScrollMinSize = CType(resources.GetObject("PanelEsp_FDO.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelEsp_FDO.BackgroundImage = CType(resources.GetObject("PanelEsp_FDO.BackgroundImage"), System.Drawing.Image)
        Me.PanelEsp_FDO.Controls.Add(Me.GB_Esp_FdO)
        Me.PanelEsp_FDO.Controls.Add(Me.GB_Mantenimientos)
        Me.PanelEsp_FDO.Dock = CType(resources.GetObject("PanelEsp_FDO.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelEsp_FDO.Enabled = CType(resources.GetObject("PanelEsp_FDO.Enabled"), Boolean)
        Me.PanelEsp_FDO.Font = CType(resources.GetObject("PanelEsp_FDO.Font"), System.Drawing.Font)
        Me.PanelEsp_FDO.ImeMode = CType(resources.GetObject("PanelEsp_FDO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelEsp_FDO.Location = CType(resources.GetObject("PanelEsp_FDO.Location"), System.Drawing.Point)
        Me.PanelEsp_FDO.Name = "PanelEsp_FDO"
        Me.PanelEsp_FDO.RightToLeft = CType(resources.GetObject("PanelEsp_FDO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelEsp_FDO.Size = CType(resources.GetObject("PanelEsp_FDO.Size"), System.Drawing.Size)
        Me.PanelEsp_FDO.TabIndex = CType(resources.GetObject("PanelEsp_FDO.TabIndex"), Integer)
        Me.PanelEsp_FDO.Text = resources.GetString("PanelEsp_FDO.Text")
        Me.PanelEsp_FDO.Visible = CType(resources.GetObject("PanelEsp_FDO.Visible"), Boolean)
        '
        'GB_Esp_FdO
        '
        Me.GB_Esp_FdO.AccessibleDescription = resources.GetString("GB_Esp_FdO.AccessibleDescription")
        Me.GB_Esp_FdO.AccessibleName = resources.GetString("GB_Esp_FdO.AccessibleName")
        Me.GB_Esp_FdO.Anchor = CType(resources.GetObject("GB_Esp_FdO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Esp_FdO.BackgroundImage = CType(resources.GetObject("GB_Esp_FdO.BackgroundImage"), System.Drawing.Image)
        Me.GB_Esp_FdO.Controls.Add(Me.DTP_EspFdO_Desde)
        Me.GB_Esp_FdO.Controls.Add(Me.DTP_EspFdO_Hasta)
        Me.GB_Esp_FdO.Controls.Add(Me.L_Mediciones_Hasta)
        Me.GB_Esp_FdO.Controls.Add(Me.L_Mediciones_Desde)
        Me.GB_Esp_FdO.Dock = CType(resources.GetObject("GB_Esp_FdO.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Esp_FdO.Enabled = CType(resources.GetObject("GB_Esp_FdO.Enabled"), Boolean)
        Me.GB_Esp_FdO.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Esp_FdO.Font = CType(resources.GetObject("GB_Esp_FdO.Font"), System.Drawing.Font)
        Me.GB_Esp_FdO.ImeMode = CType(resources.GetObject("GB_Esp_FdO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Esp_FdO.Location = CType(resources.GetObject("GB_Esp_FdO.Location"), System.Drawing.Point)
        Me.GB_Esp_FdO.Name = "GB_Esp_FdO"
        Me.GB_Esp_FdO.RightToLeft = CType(resources.GetObject("GB_Esp_FdO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Esp_FdO.Size = CType(resources.GetObject("GB_Esp_FdO.Size"), System.Drawing.Size)
        Me.GB_Esp_FdO.TabIndex = CType(resources.GetObject("GB_Esp_FdO.TabIndex"), Integer)
        Me.GB_Esp_FdO.TabStop = False
        Me.GB_Esp_FdO.Text = resources.GetString("GB_Esp_FdO.Text")
        Me.GB_Esp_FdO.Visible = CType(resources.GetObject("GB_Esp_FdO.Visible"), Boolean)
        '
        'DTP_EspFdO_Desde
        '
        Me.DTP_EspFdO_Desde.AccessibleDescription = resources.GetString("DTP_EspFdO_Desde.AccessibleDescription")
        Me.DTP_EspFdO_Desde.AccessibleName = resources.GetString("DTP_EspFdO_Desde.AccessibleName")
        Me.DTP_EspFdO_Desde.Anchor = CType(resources.GetObject("DTP_EspFdO_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_EspFdO_Desde.BackgroundImage = CType(resources.GetObject("DTP_EspFdO_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_EspFdO_Desde.CalendarFont = CType(resources.GetObject("DTP_EspFdO_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_EspFdO_Desde.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_EspFdO_Desde.Dock = CType(resources.GetObject("DTP_EspFdO_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_EspFdO_Desde.DropDownAlign = CType(resources.GetObject("DTP_EspFdO_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_EspFdO_Desde.Enabled = CType(resources.GetObject("DTP_EspFdO_Desde.Enabled"), Boolean)
        Me.DTP_EspFdO_Desde.Font = CType(resources.GetObject("DTP_EspFdO_Desde.Font"), System.Drawing.Font)
        Me.DTP_EspFdO_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_EspFdO_Desde.ImeMode = CType(resources.GetObject("DTP_EspFdO_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_EspFdO_Desde.Location = CType(resources.GetObject("DTP_EspFdO_Desde.Location"), System.Drawing.Point)
        Me.DTP_EspFdO_Desde.Name = "DTP_EspFdO_Desde"
        Me.DTP_EspFdO_Desde.RightToLeft = CType(resources.GetObject("DTP_EspFdO_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_EspFdO_Desde.Size = CType(resources.GetObject("DTP_EspFdO_Desde.Size"), System.Drawing.Size)
        Me.DTP_EspFdO_Desde.TabIndex = CType(resources.GetObject("DTP_EspFdO_Desde.TabIndex"), Integer)
        Me.DTP_EspFdO_Desde.Visible = CType(resources.GetObject("DTP_EspFdO_Desde.Visible"), Boolean)
        '
        'DTP_EspFdO_Hasta
        '
        Me.DTP_EspFdO_Hasta.AccessibleDescription = resources.GetString("DTP_EspFdO_Hasta.AccessibleDescription")
        Me.DTP_EspFdO_Hasta.AccessibleName = resources.GetString("DTP_EspFdO_Hasta.AccessibleName")
        Me.DTP_EspFdO_Hasta.Anchor = CType(resources.GetObject("DTP_EspFdO_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_EspFdO_Hasta.BackgroundImage = CType(resources.GetObject("DTP_EspFdO_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_EspFdO_Hasta.CalendarFont = CType(resources.GetObject("DTP_EspFdO_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_EspFdO_Hasta.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_EspFdO_Hasta.Dock = CType(resources.GetObject("DTP_EspFdO_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_EspFdO_Hasta.DropDownAlign = CType(resources.GetObject("DTP_EspFdO_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_EspFdO_Hasta.Enabled = CType(resources.GetObject("DTP_EspFdO_Hasta.Enabled"), Boolean)
        Me.DTP_EspFdO_Hasta.Font = CType(resources.GetObject("DTP_EspFdO_Hasta.Font"), System.Drawing.Font)
        Me.DTP_EspFdO_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_EspFdO_Hasta.ImeMode = CType(resources.GetObject("DTP_EspFdO_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_EspFdO_Hasta.Location = CType(resources.GetObject("DTP_EspFdO_Hasta.Location"), System.Drawing.Point)
        Me.DTP_EspFdO_Hasta.Name = "DTP_EspFdO_Hasta"
        Me.DTP_EspFdO_Hasta.RightToLeft = CType(resources.GetObject("DTP_EspFdO_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_EspFdO_Hasta.Size = CType(resources.GetObject("DTP_EspFdO_Hasta.Size"), System.Drawing.Size)
        Me.DTP_EspFdO_Hasta.TabIndex = CType(resources.GetObject("DTP_EspFdO_Hasta.TabIndex"), Integer)
        Me.DTP_EspFdO_Hasta.Visible = CType(resources.GetObject("DTP_EspFdO_Hasta.Visible"), Boolean)
        '
        'L_Mediciones_Hasta
        '
        Me.L_Mediciones_Hasta.AccessibleDescription = resources.GetString("L_Mediciones_Hasta.AccessibleDescription")
        Me.L_Mediciones_Hasta.AccessibleName = resources.GetString("L_Mediciones_Hasta.AccessibleName")
        Me.L_Mediciones_Hasta.Anchor = CType(resources.GetObject("L_Mediciones_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Mediciones_Hasta.AutoSize = CType(resources.GetObject("L_Mediciones_Hasta.AutoSize"), Boolean)
        Me.L_Mediciones_Hasta.Dock = CType(resources.GetObject("L_Mediciones_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Mediciones_Hasta.Enabled = CType(resources.GetObject("L_Mediciones_Hasta.Enabled"), Boolean)
        Me.L_Mediciones_Hasta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Mediciones_Hasta.Font = CType(resources.GetObject("L_Mediciones_Hasta.Font"), System.Drawing.Font)
        Me.L_Mediciones_Hasta.Image = CType(resources.GetObject("L_Mediciones_Hasta.Image"), System.Drawing.Image)
        Me.L_Mediciones_Hasta.ImageAlign = CType(resources.GetObject("L_Mediciones_Hasta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Mediciones_Hasta.ImageIndex = CType(resources.GetObject("L_Mediciones_Hasta.ImageIndex"), Integer)
        Me.L_Mediciones_Hasta.ImeMode = CType(resources.GetObject("L_Mediciones_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Mediciones_Hasta.Location = CType(resources.GetObject("L_Mediciones_Hasta.Location"), System.Drawing.Point)
        Me.L_Mediciones_Hasta.Name = "L_Mediciones_Hasta"
        Me.L_Mediciones_Hasta.RightToLeft = CType(resources.GetObject("L_Mediciones_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Mediciones_Hasta.Size = CType(resources.GetObject("L_Mediciones_Hasta.Size"), System.Drawing.Size)
        Me.L_Mediciones_Hasta.TabIndex = CType(resources.GetObject("L_Mediciones_Hasta.TabIndex"), Integer)
        Me.L_Mediciones_Hasta.Text = resources.GetString("L_Mediciones_Hasta.Text")
        Me.L_Mediciones_Hasta.TextAlign = CType(resources.GetObject("L_Mediciones_Hasta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Mediciones_Hasta.Visible = CType(resources.GetObject("L_Mediciones_Hasta.Visible"), Boolean)
        '
        'L_Mediciones_Desde
        '
        Me.L_Mediciones_Desde.AccessibleDescription = resources.GetString("L_Mediciones_Desde.AccessibleDescription")
        Me.L_Mediciones_Desde.AccessibleName = resources.GetString("L_Mediciones_Desde.AccessibleName")
        Me.L_Mediciones_Desde.Anchor = CType(resources.GetObject("L_Mediciones_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Mediciones_Desde.AutoSize = CType(resources.GetObject("L_Mediciones_Desde.AutoSize"), Boolean)
        Me.L_Mediciones_Desde.Dock = CType(resources.GetObject("L_Mediciones_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Mediciones_Desde.Enabled = CType(resources.GetObject("L_Mediciones_Desde.Enabled"), Boolean)
        Me.L_Mediciones_Desde.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Mediciones_Desde.Font = CType(resources.GetObject("L_Mediciones_Desde.Font"), System.Drawing.Font)
        Me.L_Mediciones_Desde.Image = CType(resources.GetObject("L_Mediciones_Desde.Image"), System.Drawing.Image)
        Me.L_Mediciones_Desde.ImageAlign = CType(resources.GetObject("L_Mediciones_Desde.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Mediciones_Desde.ImageIndex = CType(resources.GetObject("L_Mediciones_Desde.ImageIndex"), Integer)
        Me.L_Mediciones_Desde.ImeMode = CType(resources.GetObject("L_Mediciones_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Mediciones_Desde.Location = CType(resources.GetObject("L_Mediciones_Desde.Location"), System.Drawing.Point)
        Me.L_Mediciones_Desde.Name = "L_Mediciones_Desde"
        Me.L_Mediciones_Desde.RightToLeft = CType(resources.GetObject("L_Mediciones_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Mediciones_Desde.Size = CType(resources.GetObject("L_Mediciones_Desde.Size"), System.Drawing.Size)
        Me.L_Mediciones_Desde.TabIndex = CType(resources.GetObject("L_Mediciones_Desde.TabIndex"), Integer)
        Me.L_Mediciones_Desde.Text = resources.GetString("L_Mediciones_Desde.Text")
        Me.L_Mediciones_Desde.TextAlign = CType(resources.GetObject("L_Mediciones_Desde.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Mediciones_Desde.Visible = CType(resources.GetObject("L_Mediciones_Desde.Visible"), Boolean)
        '
        'GB_Datos
        '
        Me.GB_Datos.AccessibleDescription = resources.GetString("GB_Datos.AccessibleDescription")
        Me.GB_Datos.AccessibleName = resources.GetString("GB_Datos.AccessibleName")
        Me.GB_Datos.Anchor = CType(resources.GetObject("GB_Datos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Datos.BackgroundImage = CType(resources.GetObject("GB_Datos.BackgroundImage"), System.Drawing.Image)
        Me.GB_Datos.Controls.Add(Me.CB_Diagnosticos)
        Me.GB_Datos.Controls.Add(Me.CB_Mediciones)
        Me.GB_Datos.Controls.Add(Me.CB_Mantenimientos)
        Me.GB_Datos.Controls.Add(Me.CB_Esp_FdO)
        Me.GB_Datos.Dock = CType(resources.GetObject("GB_Datos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Datos.Enabled = CType(resources.GetObject("GB_Datos.Enabled"), Boolean)
        Me.GB_Datos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Datos.Font = CType(resources.GetObject("GB_Datos.Font"), System.Drawing.Font)
        Me.GB_Datos.ImeMode = CType(resources.GetObject("GB_Datos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Datos.Location = CType(resources.GetObject("GB_Datos.Location"), System.Drawing.Point)
        Me.GB_Datos.Name = "GB_Datos"
        Me.GB_Datos.RightToLeft = CType(resources.GetObject("GB_Datos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Datos.Size = CType(resources.GetObject("GB_Datos.Size"), System.Drawing.Size)
        Me.GB_Datos.TabIndex = CType(resources.GetObject("GB_Datos.TabIndex"), Integer)
        Me.GB_Datos.TabStop = False
        Me.GB_Datos.Text = resources.GetString("GB_Datos.Text")
        Me.GB_Datos.Visible = CType(resources.GetObject("GB_Datos.Visible"), Boolean)
        '
        'CB_Diagnosticos
        '
        Me.CB_Diagnosticos.AccessibleDescription = resources.GetString("CB_Diagnosticos.AccessibleDescription")
        Me.CB_Diagnosticos.AccessibleName = resources.GetString("CB_Diagnosticos.AccessibleName")
        Me.CB_Diagnosticos.Anchor = CType(resources.GetObject("CB_Diagnosticos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Diagnosticos.Appearance = CType(resources.GetObject("CB_Diagnosticos.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Diagnosticos.BackgroundImage = CType(resources.GetObject("CB_Diagnosticos.BackgroundImage"), System.Drawing.Image)
        Me.CB_Diagnosticos.CheckAlign = CType(resources.GetObject("CB_Diagnosticos.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Diagnosticos.Checked = True
        Me.CB_Diagnosticos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Diagnosticos.Dock = CType(resources.GetObject("CB_Diagnosticos.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Diagnosticos.Enabled = CType(resources.GetObject("CB_Diagnosticos.Enabled"), Boolean)
        Me.CB_Diagnosticos.FlatStyle = CType(resources.GetObject("CB_Diagnosticos.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Diagnosticos.Font = CType(resources.GetObject("CB_Diagnosticos.Font"), System.Drawing.Font)
        Me.CB_Diagnosticos.Image = CType(resources.GetObject("CB_Diagnosticos.Image"), System.Drawing.Image)
        Me.CB_Diagnosticos.ImageAlign = CType(resources.GetObject("CB_Diagnosticos.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Diagnosticos.ImageIndex = CType(resources.GetObject("CB_Diagnosticos.ImageIndex"), Integer)
        Me.CB_Diagnosticos.ImeMode = CType(resources.GetObject("CB_Diagnosticos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Diagnosticos.Location = CType(resources.GetObject("CB_Diagnosticos.Location"), System.Drawing.Point)
        Me.CB_Diagnosticos.Name = "CB_Diagnosticos"
        Me.CB_Diagnosticos.RightToLeft = CType(resources.GetObject("CB_Diagnosticos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Diagnosticos.Size = CType(resources.GetObject("CB_Diagnosticos.Size"), System.Drawing.Size)
        Me.CB_Diagnosticos.TabIndex = CType(resources.GetObject("CB_Diagnosticos.TabIndex"), Integer)
        Me.CB_Diagnosticos.Text = resources.GetString("CB_Diagnosticos.Text")
        Me.CB_Diagnosticos.TextAlign = CType(resources.GetObject("CB_Diagnosticos.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Diagnosticos.Visible = CType(resources.GetObject("CB_Diagnosticos.Visible"), Boolean)
        '
        'CB_Mediciones
        '
        Me.CB_Mediciones.AccessibleDescription = resources.GetString("CB_Mediciones.AccessibleDescription")
        Me.CB_Mediciones.AccessibleName = resources.GetString("CB_Mediciones.AccessibleName")
        Me.CB_Mediciones.Anchor = CType(resources.GetObject("CB_Mediciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Mediciones.Appearance = CType(resources.GetObject("CB_Mediciones.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Mediciones.BackgroundImage = CType(resources.GetObject("CB_Mediciones.BackgroundImage"), System.Drawing.Image)
        Me.CB_Mediciones.CheckAlign = CType(resources.GetObject("CB_Mediciones.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Mediciones.Checked = True
        Me.CB_Mediciones.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Mediciones.Dock = CType(resources.GetObject("CB_Mediciones.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Mediciones.Enabled = CType(resources.GetObject("CB_Mediciones.Enabled"), Boolean)
        Me.CB_Mediciones.FlatStyle = CType(resources.GetObject("CB_Mediciones.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Mediciones.Font = CType(resources.GetObject("CB_Mediciones.Font"), System.Drawing.Font)
        Me.CB_Mediciones.Image = CType(resources.GetObject("CB_Mediciones.Image"), System.Drawing.Image)
        Me.CB_Mediciones.ImageAlign = CType(resources.GetObject("CB_Mediciones.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Mediciones.ImageIndex = CType(resources.GetObject("CB_Mediciones.ImageIndex"), Integer)
        Me.CB_Mediciones.ImeMode = CType(resources.GetObject("CB_Mediciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Mediciones.Location = CType(resources.GetObject("CB_Mediciones.Location"), System.Drawing.Point)
        Me.CB_Mediciones.Name = "CB_Mediciones"
        Me.CB_Mediciones.RightToLeft = CType(resources.GetObject("CB_Mediciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Mediciones.Size = CType(resources.GetObject("CB_Mediciones.Size"), System.Drawing.Size)
        Me.CB_Mediciones.TabIndex = CType(resources.GetObject("CB_Mediciones.TabIndex"), Integer)
        Me.CB_Mediciones.Text = resources.GetString("CB_Mediciones.Text")
        Me.CB_Mediciones.TextAlign = CType(resources.GetObject("CB_Mediciones.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Mediciones.Visible = CType(resources.GetObject("CB_Mediciones.Visible"), Boolean)
        '
        'CB_Mantenimientos
        '
        Me.CB_Mantenimientos.AccessibleDescription = resources.GetString("CB_Mantenimientos.AccessibleDescription")
        Me.CB_Mantenimientos.AccessibleName = resources.GetString("CB_Mantenimientos.AccessibleName")
        Me.CB_Mantenimientos.Anchor = CType(resources.GetObject("CB_Mantenimientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Mantenimientos.Appearance = CType(resources.GetObject("CB_Mantenimientos.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Mantenimientos.BackgroundImage = CType(resources.GetObject("CB_Mantenimientos.BackgroundImage"), System.Drawing.Image)
        Me.CB_Mantenimientos.CheckAlign = CType(resources.GetObject("CB_Mantenimientos.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Mantenimientos.Checked = True
        Me.CB_Mantenimientos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Mantenimientos.Dock = CType(resources.GetObject("CB_Mantenimientos.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Mantenimientos.Enabled = CType(resources.GetObject("CB_Mantenimientos.Enabled"), Boolean)
        Me.CB_Mantenimientos.FlatStyle = CType(resources.GetObject("CB_Mantenimientos.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Mantenimientos.Font = CType(resources.GetObject("CB_Mantenimientos.Font"), System.Drawing.Font)
        Me.CB_Mantenimientos.Image = CType(resources.GetObject("CB_Mantenimientos.Image"), System.Drawing.Image)
        Me.CB_Mantenimientos.ImageAlign = CType(resources.GetObject("CB_Mantenimientos.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Mantenimientos.ImageIndex = CType(resources.GetObject("CB_Mantenimientos.ImageIndex"), Integer)
        Me.CB_Mantenimientos.ImeMode = CType(resources.GetObject("CB_Mantenimientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Mantenimientos.Location = CType(resources.GetObject("CB_Mantenimientos.Location"), System.Drawing.Point)
        Me.CB_Mantenimientos.Name = "CB_Mantenimientos"
        Me.CB_Mantenimientos.RightToLeft = CType(resources.GetObject("CB_Mantenimientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Mantenimientos.Size = CType(resources.GetObject("CB_Mantenimientos.Size"), System.Drawing.Size)
        Me.CB_Mantenimientos.TabIndex = CType(resources.GetObject("CB_Mantenimientos.TabIndex"), Integer)
        Me.CB_Mantenimientos.Text = resources.GetString("CB_Mantenimientos.Text")
        Me.CB_Mantenimientos.TextAlign = CType(resources.GetObject("CB_Mantenimientos.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Mantenimientos.Visible = CType(resources.GetObject("CB_Mantenimientos.Visible"), Boolean)
        '
        'CB_Esp_FdO
        '
        Me.CB_Esp_FdO.AccessibleDescription = resources.GetString("CB_Esp_FdO.AccessibleDescription")
        Me.CB_Esp_FdO.AccessibleName = resources.GetString("CB_Esp_FdO.AccessibleName")
        Me.CB_Esp_FdO.Anchor = CType(resources.GetObject("CB_Esp_FdO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Esp_FdO.Appearance = CType(resources.GetObject("CB_Esp_FdO.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Esp_FdO.BackgroundImage = CType(resources.GetObject("CB_Esp_FdO.BackgroundImage"), System.Drawing.Image)
        Me.CB_Esp_FdO.CheckAlign = CType(resources.GetObject("CB_Esp_FdO.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Esp_FdO.Checked = True
        Me.CB_Esp_FdO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Esp_FdO.Dock = CType(resources.GetObject("CB_Esp_FdO.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Esp_FdO.Enabled = CType(resources.GetObject("CB_Esp_FdO.Enabled"), Boolean)
        Me.CB_Esp_FdO.FlatStyle = CType(resources.GetObject("CB_Esp_FdO.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Esp_FdO.Font = CType(resources.GetObject("CB_Esp_FdO.Font"), System.Drawing.Font)
        Me.CB_Esp_FdO.Image = CType(resources.GetObject("CB_Esp_FdO.Image"), System.Drawing.Image)
        Me.CB_Esp_FdO.ImageAlign = CType(resources.GetObject("CB_Esp_FdO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Esp_FdO.ImageIndex = CType(resources.GetObject("CB_Esp_FdO.ImageIndex"), Integer)
        Me.CB_Esp_FdO.ImeMode = CType(resources.GetObject("CB_Esp_FdO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Esp_FdO.Location = CType(resources.GetObject("CB_Esp_FdO.Location"), System.Drawing.Point)
        Me.CB_Esp_FdO.Name = "CB_Esp_FdO"
        Me.CB_Esp_FdO.RightToLeft = CType(resources.GetObject("CB_Esp_FdO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Esp_FdO.Size = CType(resources.GetObject("CB_Esp_FdO.Size"), System.Drawing.Size)
        Me.CB_Esp_FdO.TabIndex = CType(resources.GetObject("CB_Esp_FdO.TabIndex"), Integer)
        Me.CB_Esp_FdO.Text = resources.GetString("CB_Esp_FdO.Text")
        Me.CB_Esp_FdO.TextAlign = CType(resources.GetObject("CB_Esp_FdO.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Esp_FdO.Visible = CType(resources.GetObject("CB_Esp_FdO.Visible"), Boolean)
        '
        'PanelExportar
        '
        Me.PanelExportar.AccessibleDescription = resources.GetString("PanelExportar.AccessibleDescription")
        Me.PanelExportar.AccessibleName = resources.GetString("PanelExportar.AccessibleName")
        Me.PanelExportar.Anchor = CType(resources.GetObject("PanelExportar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelExportar.AutoScroll = CType(resources.GetObject("PanelExportar.AutoScroll"), Boolean)
        Me.PanelExportar.AutoScrollMargin = CType(resources.GetObject("PanelExportar.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelExportar.AutoScrollMinSize = CType(resources.GetObject("PanelExportar.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelExportar.BackgroundImage = CType(resources.GetObject("PanelExportar.BackgroundImage"), System.Drawing.Image)
        Me.PanelExportar.Controls.Add(Me.GB_Datos)
        Me.PanelExportar.Dock = CType(resources.GetObject("PanelExportar.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelExportar.Enabled = CType(resources.GetObject("PanelExportar.Enabled"), Boolean)
        Me.PanelExportar.Font = CType(resources.GetObject("PanelExportar.Font"), System.Drawing.Font)
        Me.PanelExportar.ImeMode = CType(resources.GetObject("PanelExportar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelExportar.Location = CType(resources.GetObject("PanelExportar.Location"), System.Drawing.Point)
        Me.PanelExportar.Name = "PanelExportar"
        Me.PanelExportar.RightToLeft = CType(resources.GetObject("PanelExportar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelExportar.Size = CType(resources.GetObject("PanelExportar.Size"), System.Drawing.Size)
        Me.PanelExportar.TabIndex = CType(resources.GetObject("PanelExportar.TabIndex"), Integer)
        Me.PanelExportar.Text = resources.GetString("PanelExportar.Text")
        Me.PanelExportar.Visible = CType(resources.GetObject("PanelExportar.Visible"), Boolean)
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
        'B_EliminarDatos
        '
        Me.B_EliminarDatos.AccessibleDescription = resources.GetString("B_EliminarDatos.AccessibleDescription")
        Me.B_EliminarDatos.AccessibleName = resources.GetString("B_EliminarDatos.AccessibleName")
        Me.B_EliminarDatos.Anchor = CType(resources.GetObject("B_EliminarDatos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_EliminarDatos.BackgroundImage = CType(resources.GetObject("B_EliminarDatos.BackgroundImage"), System.Drawing.Image)
        Me.B_EliminarDatos.Dock = CType(resources.GetObject("B_EliminarDatos.Dock"), System.Windows.Forms.DockStyle)
        Me.B_EliminarDatos.Enabled = CType(resources.GetObject("B_EliminarDatos.Enabled"), Boolean)
        Me.B_EliminarDatos.FlatStyle = CType(resources.GetObject("B_EliminarDatos.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_EliminarDatos.Font = CType(resources.GetObject("B_EliminarDatos.Font"), System.Drawing.Font)
        Me.B_EliminarDatos.Image = CType(resources.GetObject("B_EliminarDatos.Image"), System.Drawing.Image)
        Me.B_EliminarDatos.ImageAlign = CType(resources.GetObject("B_EliminarDatos.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_EliminarDatos.ImageIndex = CType(resources.GetObject("B_EliminarDatos.ImageIndex"), Integer)
        Me.B_EliminarDatos.ImeMode = CType(resources.GetObject("B_EliminarDatos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_EliminarDatos.Location = CType(resources.GetObject("B_EliminarDatos.Location"), System.Drawing.Point)
        Me.B_EliminarDatos.Name = "B_EliminarDatos"
        Me.B_EliminarDatos.RightToLeft = CType(resources.GetObject("B_EliminarDatos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_EliminarDatos.Size = CType(resources.GetObject("B_EliminarDatos.Size"), System.Drawing.Size)
        Me.B_EliminarDatos.TabIndex = CType(resources.GetObject("B_EliminarDatos.TabIndex"), Integer)
        Me.B_EliminarDatos.Text = resources.GetString("B_EliminarDatos.Text")
        Me.B_EliminarDatos.TextAlign = CType(resources.GetObject("B_EliminarDatos.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_EliminarDatos.Visible = CType(resources.GetObject("B_EliminarDatos.Visible"), Boolean)
        '
        'CtrEliminarDatos
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_EliminarDatos)
        Me.Controls.Add(Me.PanelMantenimientos)
        Me.Controls.Add(Me.PanelEsp_FDO)
        Me.Controls.Add(Me.PanelExportar)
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
        Me.Name = "CtrEliminarDatos"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.PanelMantenimientos.ResumeLayout(False)
        Me.GB_Diagnosticos.ResumeLayout(False)
        Me.GB_Mediciones.ResumeLayout(False)
        Me.GB_Mantenimientos.ResumeLayout(False)
        Me.PanelEsp_FDO.ResumeLayout(False)
        Me.GB_Esp_FdO.ResumeLayout(False)
        Me.GB_Datos.ResumeLayout(False)
        Me.PanelExportar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
