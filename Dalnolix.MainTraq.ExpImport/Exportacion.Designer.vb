Partial Class Exportacion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents GB_Mediciones As System.Windows.Forms.GroupBox
    Private WithEvents GB_Datos As System.Windows.Forms.GroupBox
    Private WithEvents CB_Imagen As System.Windows.Forms.CheckBox
    Private WithEvents L_FDO_Desde As System.Windows.Forms.Label
    Private WithEvents CB_Mediciones As System.Windows.Forms.CheckBox
    Friend WithEvents PanelMediciones As System.Windows.Forms.Panel
    Private WithEvents CB_FdO As System.Windows.Forms.CheckBox
    Private WithEvents CB_Espectros As System.Windows.Forms.CheckBox
    Private WithEvents L_Mediciones_Desde As System.Windows.Forms.Label
    Private WithEvents L_Mediciones_Hasta As System.Windows.Forms.Label
    Private WithEvents DTP_Mediciones_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents GB_FDO As System.Windows.Forms.GroupBox
    Private WithEvents DTP_FDO_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents L_DFO_Hasta As System.Windows.Forms.Label
    Private WithEvents DTP_FDO_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents GB_Espectros As System.Windows.Forms.GroupBox
    Private WithEvents L_Espectros_Hasta As System.Windows.Forms.Label
    Private WithEvents L_Espectros_Desde As System.Windows.Forms.Label
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents DTP_Espectros_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents SFD_Exportar As System.Windows.Forms.SaveFileDialog
    Private WithEvents DTP_Espectros_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents B_GuardarComo As System.Windows.Forms.Button
    Private WithEvents DTP_Mediciones_Desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents PanelExportar As System.Windows.Forms.Panel
    Friend WithEvents PanelFdO As System.Windows.Forms.Panel
    Friend WithEvents PanelEspectros As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Exportacion))
        Me.GB_Mediciones = New System.Windows.Forms.GroupBox
        Me.DTP_Mediciones_Desde = New System.Windows.Forms.DateTimePicker
        Me.DTP_Mediciones_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_Mediciones_Hasta = New System.Windows.Forms.Label
        Me.L_Mediciones_Desde = New System.Windows.Forms.Label
        Me.GB_Datos = New System.Windows.Forms.GroupBox
        Me.CB_Espectros = New System.Windows.Forms.CheckBox
        Me.CB_FdO = New System.Windows.Forms.CheckBox
        Me.CB_Mediciones = New System.Windows.Forms.CheckBox
        Me.CB_Imagen = New System.Windows.Forms.CheckBox
        Me.GB_FDO = New System.Windows.Forms.GroupBox
        Me.DTP_FDO_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_DFO_Hasta = New System.Windows.Forms.Label
        Me.L_FDO_Desde = New System.Windows.Forms.Label
        Me.DTP_FDO_Desde = New System.Windows.Forms.DateTimePicker
        Me.GB_Espectros = New System.Windows.Forms.GroupBox
        Me.DTP_Espectros_Hasta = New System.Windows.Forms.DateTimePicker
        Me.L_Espectros_Hasta = New System.Windows.Forms.Label
        Me.L_Espectros_Desde = New System.Windows.Forms.Label
        Me.DTP_Espectros_Desde = New System.Windows.Forms.DateTimePicker
        Me.B_GuardarComo = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.SFD_Exportar = New System.Windows.Forms.SaveFileDialog
        Me.PanelExportar = New System.Windows.Forms.Panel
        Me.PanelMediciones = New System.Windows.Forms.Panel
        Me.PanelFdO = New System.Windows.Forms.Panel
        Me.PanelEspectros = New System.Windows.Forms.Panel
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.GB_Mediciones.SuspendLayout()
        Me.GB_Datos.SuspendLayout()
        Me.GB_FDO.SuspendLayout()
        Me.GB_Espectros.SuspendLayout()
        Me.PanelExportar.SuspendLayout()
        Me.PanelMediciones.SuspendLayout()
        Me.PanelFdO.SuspendLayout()
        Me.PanelEspectros.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Mediciones
        '
        Me.GB_Mediciones.AccessibleDescription = resources.GetString("GB_Mediciones.AccessibleDescription")
        Me.GB_Mediciones.AccessibleName = resources.GetString("GB_Mediciones.AccessibleName")
        Me.GB_Mediciones.Anchor = CType(resources.GetObject("GB_Mediciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Mediciones.BackgroundImage = CType(resources.GetObject("GB_Mediciones.BackgroundImage"), System.Drawing.Image)
        Me.GB_Mediciones.Controls.Add(Me.DTP_Mediciones_Desde)
        Me.GB_Mediciones.Controls.Add(Me.DTP_Mediciones_Hasta)
        Me.GB_Mediciones.Controls.Add(Me.L_Mediciones_Hasta)
        Me.GB_Mediciones.Controls.Add(Me.L_Mediciones_Desde)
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
        Me.GB_Datos.Controls.Add(Me.CB_Espectros)
        Me.GB_Datos.Controls.Add(Me.CB_FdO)
        Me.GB_Datos.Controls.Add(Me.CB_Mediciones)
        Me.GB_Datos.Controls.Add(Me.CB_Imagen)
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
        'CB_Espectros
        '
        Me.CB_Espectros.AccessibleDescription = resources.GetString("CB_Espectros.AccessibleDescription")
        Me.CB_Espectros.AccessibleName = resources.GetString("CB_Espectros.AccessibleName")
        Me.CB_Espectros.Anchor = CType(resources.GetObject("CB_Espectros.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Espectros.Appearance = CType(resources.GetObject("CB_Espectros.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Espectros.BackgroundImage = CType(resources.GetObject("CB_Espectros.BackgroundImage"), System.Drawing.Image)
        Me.CB_Espectros.CheckAlign = CType(resources.GetObject("CB_Espectros.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Espectros.Checked = True
        Me.CB_Espectros.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Espectros.Dock = CType(resources.GetObject("CB_Espectros.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Espectros.Enabled = CType(resources.GetObject("CB_Espectros.Enabled"), Boolean)
        Me.CB_Espectros.FlatStyle = CType(resources.GetObject("CB_Espectros.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Espectros.Font = CType(resources.GetObject("CB_Espectros.Font"), System.Drawing.Font)
        Me.CB_Espectros.Image = CType(resources.GetObject("CB_Espectros.Image"), System.Drawing.Image)
        Me.CB_Espectros.ImageAlign = CType(resources.GetObject("CB_Espectros.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Espectros.ImageIndex = CType(resources.GetObject("CB_Espectros.ImageIndex"), Integer)
        Me.CB_Espectros.ImeMode = CType(resources.GetObject("CB_Espectros.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Espectros.Location = CType(resources.GetObject("CB_Espectros.Location"), System.Drawing.Point)
        Me.CB_Espectros.Name = "CB_Espectros"
        Me.CB_Espectros.RightToLeft = CType(resources.GetObject("CB_Espectros.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Espectros.Size = CType(resources.GetObject("CB_Espectros.Size"), System.Drawing.Size)
        Me.CB_Espectros.TabIndex = CType(resources.GetObject("CB_Espectros.TabIndex"), Integer)
        Me.CB_Espectros.Text = resources.GetString("CB_Espectros.Text")
        Me.CB_Espectros.TextAlign = CType(resources.GetObject("CB_Espectros.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Espectros.Visible = CType(resources.GetObject("CB_Espectros.Visible"), Boolean)
        '
        'CB_FdO
        '
        Me.CB_FdO.AccessibleDescription = resources.GetString("CB_FdO.AccessibleDescription")
        Me.CB_FdO.AccessibleName = resources.GetString("CB_FdO.AccessibleName")
        Me.CB_FdO.Anchor = CType(resources.GetObject("CB_FdO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_FdO.Appearance = CType(resources.GetObject("CB_FdO.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_FdO.BackgroundImage = CType(resources.GetObject("CB_FdO.BackgroundImage"), System.Drawing.Image)
        Me.CB_FdO.CheckAlign = CType(resources.GetObject("CB_FdO.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_FdO.Checked = True
        Me.CB_FdO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_FdO.Dock = CType(resources.GetObject("CB_FdO.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_FdO.Enabled = CType(resources.GetObject("CB_FdO.Enabled"), Boolean)
        Me.CB_FdO.FlatStyle = CType(resources.GetObject("CB_FdO.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_FdO.Font = CType(resources.GetObject("CB_FdO.Font"), System.Drawing.Font)
        Me.CB_FdO.Image = CType(resources.GetObject("CB_FdO.Image"), System.Drawing.Image)
        Me.CB_FdO.ImageAlign = CType(resources.GetObject("CB_FdO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_FdO.ImageIndex = CType(resources.GetObject("CB_FdO.ImageIndex"), Integer)
        Me.CB_FdO.ImeMode = CType(resources.GetObject("CB_FdO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_FdO.Location = CType(resources.GetObject("CB_FdO.Location"), System.Drawing.Point)
        Me.CB_FdO.Name = "CB_FdO"
        Me.CB_FdO.RightToLeft = CType(resources.GetObject("CB_FdO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_FdO.Size = CType(resources.GetObject("CB_FdO.Size"), System.Drawing.Size)
        Me.CB_FdO.TabIndex = CType(resources.GetObject("CB_FdO.TabIndex"), Integer)
        Me.CB_FdO.Text = resources.GetString("CB_FdO.Text")
        Me.CB_FdO.TextAlign = CType(resources.GetObject("CB_FdO.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_FdO.Visible = CType(resources.GetObject("CB_FdO.Visible"), Boolean)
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
        'CB_Imagen
        '
        Me.CB_Imagen.AccessibleDescription = resources.GetString("CB_Imagen.AccessibleDescription")
        Me.CB_Imagen.AccessibleName = resources.GetString("CB_Imagen.AccessibleName")
        Me.CB_Imagen.Anchor = CType(resources.GetObject("CB_Imagen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Imagen.Appearance = CType(resources.GetObject("CB_Imagen.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Imagen.BackgroundImage = CType(resources.GetObject("CB_Imagen.BackgroundImage"), System.Drawing.Image)
        Me.CB_Imagen.CheckAlign = CType(resources.GetObject("CB_Imagen.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Imagen.Checked = True
        Me.CB_Imagen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Imagen.Dock = CType(resources.GetObject("CB_Imagen.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Imagen.Enabled = CType(resources.GetObject("CB_Imagen.Enabled"), Boolean)
        Me.CB_Imagen.FlatStyle = CType(resources.GetObject("CB_Imagen.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Imagen.Font = CType(resources.GetObject("CB_Imagen.Font"), System.Drawing.Font)
        Me.CB_Imagen.Image = CType(resources.GetObject("CB_Imagen.Image"), System.Drawing.Image)
        Me.CB_Imagen.ImageAlign = CType(resources.GetObject("CB_Imagen.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Imagen.ImageIndex = CType(resources.GetObject("CB_Imagen.ImageIndex"), Integer)
        Me.CB_Imagen.ImeMode = CType(resources.GetObject("CB_Imagen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Imagen.Location = CType(resources.GetObject("CB_Imagen.Location"), System.Drawing.Point)
        Me.CB_Imagen.Name = "CB_Imagen"
        Me.CB_Imagen.RightToLeft = CType(resources.GetObject("CB_Imagen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Imagen.Size = CType(resources.GetObject("CB_Imagen.Size"), System.Drawing.Size)
        Me.CB_Imagen.TabIndex = CType(resources.GetObject("CB_Imagen.TabIndex"), Integer)
        Me.CB_Imagen.Text = resources.GetString("CB_Imagen.Text")
        Me.CB_Imagen.TextAlign = CType(resources.GetObject("CB_Imagen.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_Imagen.Visible = CType(resources.GetObject("CB_Imagen.Visible"), Boolean)
        '
        'GB_FDO
        '
        Me.GB_FDO.AccessibleDescription = resources.GetString("GB_FDO.AccessibleDescription")
        Me.GB_FDO.AccessibleName = resources.GetString("GB_FDO.AccessibleName")
        Me.GB_FDO.Anchor = CType(resources.GetObject("GB_FDO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_FDO.BackgroundImage = CType(resources.GetObject("GB_FDO.BackgroundImage"), System.Drawing.Image)
        Me.GB_FDO.Controls.Add(Me.DTP_FDO_Hasta)
        Me.GB_FDO.Controls.Add(Me.L_DFO_Hasta)
        Me.GB_FDO.Controls.Add(Me.L_FDO_Desde)
        Me.GB_FDO.Controls.Add(Me.DTP_FDO_Desde)
        Me.GB_FDO.Dock = CType(resources.GetObject("GB_FDO.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_FDO.Enabled = CType(resources.GetObject("GB_FDO.Enabled"), Boolean)
        Me.GB_FDO.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_FDO.Font = CType(resources.GetObject("GB_FDO.Font"), System.Drawing.Font)
        Me.GB_FDO.ImeMode = CType(resources.GetObject("GB_FDO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_FDO.Location = CType(resources.GetObject("GB_FDO.Location"), System.Drawing.Point)
        Me.GB_FDO.Name = "GB_FDO"
        Me.GB_FDO.RightToLeft = CType(resources.GetObject("GB_FDO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_FDO.Size = CType(resources.GetObject("GB_FDO.Size"), System.Drawing.Size)
        Me.GB_FDO.TabIndex = CType(resources.GetObject("GB_FDO.TabIndex"), Integer)
        Me.GB_FDO.TabStop = False
        Me.GB_FDO.Text = resources.GetString("GB_FDO.Text")
        Me.GB_FDO.Visible = CType(resources.GetObject("GB_FDO.Visible"), Boolean)
        '
        'DTP_FDO_Hasta
        '
        Me.DTP_FDO_Hasta.AccessibleDescription = resources.GetString("DTP_FDO_Hasta.AccessibleDescription")
        Me.DTP_FDO_Hasta.AccessibleName = resources.GetString("DTP_FDO_Hasta.AccessibleName")
        Me.DTP_FDO_Hasta.Anchor = CType(resources.GetObject("DTP_FDO_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_FDO_Hasta.BackgroundImage = CType(resources.GetObject("DTP_FDO_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_FDO_Hasta.CalendarFont = CType(resources.GetObject("DTP_FDO_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_FDO_Hasta.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_FDO_Hasta.Dock = CType(resources.GetObject("DTP_FDO_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_FDO_Hasta.DropDownAlign = CType(resources.GetObject("DTP_FDO_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_FDO_Hasta.Enabled = CType(resources.GetObject("DTP_FDO_Hasta.Enabled"), Boolean)
        Me.DTP_FDO_Hasta.Font = CType(resources.GetObject("DTP_FDO_Hasta.Font"), System.Drawing.Font)
        Me.DTP_FDO_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_FDO_Hasta.ImeMode = CType(resources.GetObject("DTP_FDO_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_FDO_Hasta.Location = CType(resources.GetObject("DTP_FDO_Hasta.Location"), System.Drawing.Point)
        Me.DTP_FDO_Hasta.Name = "DTP_FDO_Hasta"
        Me.DTP_FDO_Hasta.RightToLeft = CType(resources.GetObject("DTP_FDO_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_FDO_Hasta.Size = CType(resources.GetObject("DTP_FDO_Hasta.Size"), System.Drawing.Size)
        Me.DTP_FDO_Hasta.TabIndex = CType(resources.GetObject("DTP_FDO_Hasta.TabIndex"), Integer)
        Me.DTP_FDO_Hasta.Visible = CType(resources.GetObject("DTP_FDO_Hasta.Visible"), Boolean)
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
        'DTP_FDO_Desde
        '
        Me.DTP_FDO_Desde.AccessibleDescription = resources.GetString("DTP_FDO_Desde.AccessibleDescription")
        Me.DTP_FDO_Desde.AccessibleName = resources.GetString("DTP_FDO_Desde.AccessibleName")
        Me.DTP_FDO_Desde.Anchor = CType(resources.GetObject("DTP_FDO_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_FDO_Desde.BackgroundImage = CType(resources.GetObject("DTP_FDO_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_FDO_Desde.CalendarFont = CType(resources.GetObject("DTP_FDO_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_FDO_Desde.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_FDO_Desde.Dock = CType(resources.GetObject("DTP_FDO_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_FDO_Desde.DropDownAlign = CType(resources.GetObject("DTP_FDO_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_FDO_Desde.Enabled = CType(resources.GetObject("DTP_FDO_Desde.Enabled"), Boolean)
        Me.DTP_FDO_Desde.Font = CType(resources.GetObject("DTP_FDO_Desde.Font"), System.Drawing.Font)
        Me.DTP_FDO_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_FDO_Desde.ImeMode = CType(resources.GetObject("DTP_FDO_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_FDO_Desde.Location = CType(resources.GetObject("DTP_FDO_Desde.Location"), System.Drawing.Point)
        Me.DTP_FDO_Desde.Name = "DTP_FDO_Desde"
        Me.DTP_FDO_Desde.RightToLeft = CType(resources.GetObject("DTP_FDO_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_FDO_Desde.Size = CType(resources.GetObject("DTP_FDO_Desde.Size"), System.Drawing.Size)
        Me.DTP_FDO_Desde.TabIndex = CType(resources.GetObject("DTP_FDO_Desde.TabIndex"), Integer)
        Me.DTP_FDO_Desde.Visible = CType(resources.GetObject("DTP_FDO_Desde.Visible"), Boolean)
        '
        'GB_Espectros
        '
        Me.GB_Espectros.AccessibleDescription = resources.GetString("GB_Espectros.AccessibleDescription")
        Me.GB_Espectros.AccessibleName = resources.GetString("GB_Espectros.AccessibleName")
        Me.GB_Espectros.Anchor = CType(resources.GetObject("GB_Espectros.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Espectros.BackgroundImage = CType(resources.GetObject("GB_Espectros.BackgroundImage"), System.Drawing.Image)
        Me.GB_Espectros.Controls.Add(Me.DTP_Espectros_Hasta)
        Me.GB_Espectros.Controls.Add(Me.L_Espectros_Hasta)
        Me.GB_Espectros.Controls.Add(Me.L_Espectros_Desde)
        Me.GB_Espectros.Controls.Add(Me.DTP_Espectros_Desde)
        Me.GB_Espectros.Dock = CType(resources.GetObject("GB_Espectros.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Espectros.Enabled = CType(resources.GetObject("GB_Espectros.Enabled"), Boolean)
        Me.GB_Espectros.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Espectros.Font = CType(resources.GetObject("GB_Espectros.Font"), System.Drawing.Font)
        Me.GB_Espectros.ImeMode = CType(resources.GetObject("GB_Espectros.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Espectros.Location = CType(resources.GetObject("GB_Espectros.Location"), System.Drawing.Point)
        Me.GB_Espectros.Name = "GB_Espectros"
        Me.GB_Espectros.RightToLeft = CType(resources.GetObject("GB_Espectros.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Espectros.Size = CType(resources.GetObject("GB_Espectros.Size"), System.Drawing.Size)
        Me.GB_Espectros.TabIndex = CType(resources.GetObject("GB_Espectros.TabIndex"), Integer)
        Me.GB_Espectros.TabStop = False
        Me.GB_Espectros.Text = resources.GetString("GB_Espectros.Text")
        Me.GB_Espectros.Visible = CType(resources.GetObject("GB_Espectros.Visible"), Boolean)
        '
        'DTP_Espectros_Hasta
        '
        Me.DTP_Espectros_Hasta.AccessibleDescription = resources.GetString("DTP_Espectros_Hasta.AccessibleDescription")
        Me.DTP_Espectros_Hasta.AccessibleName = resources.GetString("DTP_Espectros_Hasta.AccessibleName")
        Me.DTP_Espectros_Hasta.Anchor = CType(resources.GetObject("DTP_Espectros_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Espectros_Hasta.BackgroundImage = CType(resources.GetObject("DTP_Espectros_Hasta.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Espectros_Hasta.CalendarFont = CType(resources.GetObject("DTP_Espectros_Hasta.CalendarFont"), System.Drawing.Font)
        Me.DTP_Espectros_Hasta.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Espectros_Hasta.Dock = CType(resources.GetObject("DTP_Espectros_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Espectros_Hasta.DropDownAlign = CType(resources.GetObject("DTP_Espectros_Hasta.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Espectros_Hasta.Enabled = CType(resources.GetObject("DTP_Espectros_Hasta.Enabled"), Boolean)
        Me.DTP_Espectros_Hasta.Font = CType(resources.GetObject("DTP_Espectros_Hasta.Font"), System.Drawing.Font)
        Me.DTP_Espectros_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Espectros_Hasta.ImeMode = CType(resources.GetObject("DTP_Espectros_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Espectros_Hasta.Location = CType(resources.GetObject("DTP_Espectros_Hasta.Location"), System.Drawing.Point)
        Me.DTP_Espectros_Hasta.Name = "DTP_Espectros_Hasta"
        Me.DTP_Espectros_Hasta.RightToLeft = CType(resources.GetObject("DTP_Espectros_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Espectros_Hasta.Size = CType(resources.GetObject("DTP_Espectros_Hasta.Size"), System.Drawing.Size)
        Me.DTP_Espectros_Hasta.TabIndex = CType(resources.GetObject("DTP_Espectros_Hasta.TabIndex"), Integer)
        Me.DTP_Espectros_Hasta.Visible = CType(resources.GetObject("DTP_Espectros_Hasta.Visible"), Boolean)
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
        'DTP_Espectros_Desde
        '
        Me.DTP_Espectros_Desde.AccessibleDescription = resources.GetString("DTP_Espectros_Desde.AccessibleDescription")
        Me.DTP_Espectros_Desde.AccessibleName = resources.GetString("DTP_Espectros_Desde.AccessibleName")
        Me.DTP_Espectros_Desde.Anchor = CType(resources.GetObject("DTP_Espectros_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Espectros_Desde.BackgroundImage = CType(resources.GetObject("DTP_Espectros_Desde.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Espectros_Desde.CalendarFont = CType(resources.GetObject("DTP_Espectros_Desde.CalendarFont"), System.Drawing.Font)
        Me.DTP_Espectros_Desde.CustomFormat = "dd 'de' MMMM 'de' yyyy"
        Me.DTP_Espectros_Desde.Dock = CType(resources.GetObject("DTP_Espectros_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Espectros_Desde.DropDownAlign = CType(resources.GetObject("DTP_Espectros_Desde.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Espectros_Desde.Enabled = CType(resources.GetObject("DTP_Espectros_Desde.Enabled"), Boolean)
        Me.DTP_Espectros_Desde.Font = CType(resources.GetObject("DTP_Espectros_Desde.Font"), System.Drawing.Font)
        Me.DTP_Espectros_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Espectros_Desde.ImeMode = CType(resources.GetObject("DTP_Espectros_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Espectros_Desde.Location = CType(resources.GetObject("DTP_Espectros_Desde.Location"), System.Drawing.Point)
        Me.DTP_Espectros_Desde.Name = "DTP_Espectros_Desde"
        Me.DTP_Espectros_Desde.RightToLeft = CType(resources.GetObject("DTP_Espectros_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Espectros_Desde.Size = CType(resources.GetObject("DTP_Espectros_Desde.Size"), System.Drawing.Size)
        Me.DTP_Espectros_Desde.TabIndex = CType(resources.GetObject("DTP_Espectros_Desde.TabIndex"), Integer)
        Me.DTP_Espectros_Desde.Visible = CType(resources.GetObject("DTP_Espectros_Desde.Visible"), Boolean)
        '
        'B_GuardarComo
        '
        Me.B_GuardarComo.AccessibleDescription = resources.GetString("B_GuardarComo.AccessibleDescription")
        Me.B_GuardarComo.AccessibleName = resources.GetString("B_GuardarComo.AccessibleName")
        Me.B_GuardarComo.Anchor = CType(resources.GetObject("B_GuardarComo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_GuardarComo.BackgroundImage = CType(resources.GetObject("B_GuardarComo.BackgroundImage"), System.Drawing.Image)
        Me.B_GuardarComo.Dock = CType(resources.GetObject("B_GuardarComo.Dock"), System.Windows.Forms.DockStyle)
        Me.B_GuardarComo.Enabled = CType(resources.GetObject("B_GuardarComo.Enabled"), Boolean)
        Me.B_GuardarComo.FlatStyle = CType(resources.GetObject("B_GuardarComo.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_GuardarComo.Font = CType(resources.GetObject("B_GuardarComo.Font"), System.Drawing.Font)
        Me.B_GuardarComo.Image = CType(resources.GetObject("B_GuardarComo.Image"), System.Drawing.Image)
        Me.B_GuardarComo.ImageAlign = CType(resources.GetObject("B_GuardarComo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_GuardarComo.ImageIndex = CType(resources.GetObject("B_GuardarComo.ImageIndex"), Integer)
        Me.B_GuardarComo.ImeMode = CType(resources.GetObject("B_GuardarComo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_GuardarComo.Location = CType(resources.GetObject("B_GuardarComo.Location"), System.Drawing.Point)
        Me.B_GuardarComo.Name = "B_GuardarComo"
        Me.B_GuardarComo.RightToLeft = CType(resources.GetObject("B_GuardarComo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_GuardarComo.Size = CType(resources.GetObject("B_GuardarComo.Size"), System.Drawing.Size)
        Me.B_GuardarComo.TabIndex = CType(resources.GetObject("B_GuardarComo.TabIndex"), Integer)
        Me.B_GuardarComo.Text = resources.GetString("B_GuardarComo.Text")
        Me.B_GuardarComo.TextAlign = CType(resources.GetObject("B_GuardarComo.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_GuardarComo.Visible = CType(resources.GetObject("B_GuardarComo.Visible"), Boolean)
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
        'SFD_Exportar
        '
        Me.SFD_Exportar.DefaultExt = "mdb"
        Me.SFD_Exportar.Filter = resources.GetString("SFD_Exportar.Filter")
        Me.SFD_Exportar.Title = resources.GetString("SFD_Exportar.Title")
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
        'PanelMediciones
        '
        Me.PanelMediciones.AccessibleDescription = resources.GetString("PanelMediciones.AccessibleDescription")
        Me.PanelMediciones.AccessibleName = resources.GetString("PanelMediciones.AccessibleName")
        Me.PanelMediciones.Anchor = CType(resources.GetObject("PanelMediciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelMediciones.AutoScroll = CType(resources.GetObject("PanelMediciones.AutoScroll"), Boolean)
        Me.PanelMediciones.AutoScrollMargin = CType(resources.GetObject("PanelMediciones.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelMediciones.AutoScrollMinSize = CType(resources.GetObject("PanelMediciones.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelMediciones.BackgroundImage = CType(resources.GetObject("PanelMediciones.BackgroundImage"), System.Drawing.Image)
        Me.PanelMediciones.Controls.Add(Me.GB_Mediciones)
        Me.PanelMediciones.Dock = CType(resources.GetObject("PanelMediciones.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelMediciones.Enabled = CType(resources.GetObject("PanelMediciones.Enabled"), Boolean)
        Me.PanelMediciones.Font = CType(resources.GetObject("PanelMediciones.Font"), System.Drawing.Font)
        Me.PanelMediciones.ImeMode = CType(resources.GetObject("PanelMediciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelMediciones.Location = CType(resources.GetObject("PanelMediciones.Location"), System.Drawing.Point)
        Me.PanelMediciones.Name = "PanelMediciones"
        Me.PanelMediciones.RightToLeft = CType(resources.GetObject("PanelMediciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelMediciones.Size = CType(resources.GetObject("PanelMediciones.Size"), System.Drawing.Size)
        Me.PanelMediciones.TabIndex = CType(resources.GetObject("PanelMediciones.TabIndex"), Integer)
        Me.PanelMediciones.Text = resources.GetString("PanelMediciones.Text")
        Me.PanelMediciones.Visible = CType(resources.GetObject("PanelMediciones.Visible"), Boolean)
        '
        'PanelFdO
        '
        Me.PanelFdO.AccessibleDescription = resources.GetString("PanelFdO.AccessibleDescription")
        Me.PanelFdO.AccessibleName = resources.GetString("PanelFdO.AccessibleName")
        Me.PanelFdO.Anchor = CType(resources.GetObject("PanelFdO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelFdO.AutoScroll = CType(resources.GetObject("PanelFdO.AutoScroll"), Boolean)
        Me.PanelFdO.AutoScrollMargin = CType(resources.GetObject("PanelFdO.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelFdO.AutoScrollMinSize = CType(resources.GetObject("PanelFdO.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelFdO.BackgroundImage = CType(resources.GetObject("PanelFdO.BackgroundImage"), System.Drawing.Image)
        Me.PanelFdO.Controls.Add(Me.GB_FDO)
        Me.PanelFdO.Dock = CType(resources.GetObject("PanelFdO.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelFdO.Enabled = CType(resources.GetObject("PanelFdO.Enabled"), Boolean)
        Me.PanelFdO.Font = CType(resources.GetObject("PanelFdO.Font"), System.Drawing.Font)
        Me.PanelFdO.ImeMode = CType(resources.GetObject("PanelFdO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelFdO.Location = CType(resources.GetObject("PanelFdO.Location"), System.Drawing.Point)
        Me.PanelFdO.Name = "PanelFdO"
        Me.PanelFdO.RightToLeft = CType(resources.GetObject("PanelFdO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelFdO.Size = CType(resources.GetObject("PanelFdO.Size"), System.Drawing.Size)
        Me.PanelFdO.TabIndex = CType(resources.GetObject("PanelFdO.TabIndex"), Integer)
        Me.PanelFdO.Text = resources.GetString("PanelFdO.Text")
        Me.PanelFdO.Visible = CType(resources.GetObject("PanelFdO.Visible"), Boolean)
        '
        'PanelEspectros
        '
        Me.PanelEspectros.AccessibleDescription = resources.GetString("PanelEspectros.AccessibleDescription")
        Me.PanelEspectros.AccessibleName = resources.GetString("PanelEspectros.AccessibleName")
        Me.PanelEspectros.Anchor = CType(resources.GetObject("PanelEspectros.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelEspectros.AutoScroll = CType(resources.GetObject("PanelEspectros.AutoScroll"), Boolean)
        Me.PanelEspectros.AutoScrollMargin = CType(resources.GetObject("PanelEspectros.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelEspectros.AutoScrollMinSize = CType(resources.GetObject("PanelEspectros.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelEspectros.BackgroundImage = CType(resources.GetObject("PanelEspectros.BackgroundImage"), System.Drawing.Image)
        Me.PanelEspectros.Controls.Add(Me.GB_Espectros)
        Me.PanelEspectros.Dock = CType(resources.GetObject("PanelEspectros.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelEspectros.Enabled = CType(resources.GetObject("PanelEspectros.Enabled"), Boolean)
        Me.PanelEspectros.Font = CType(resources.GetObject("PanelEspectros.Font"), System.Drawing.Font)
        Me.PanelEspectros.ImeMode = CType(resources.GetObject("PanelEspectros.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelEspectros.Location = CType(resources.GetObject("PanelEspectros.Location"), System.Drawing.Point)
        Me.PanelEspectros.Name = "PanelEspectros"
        Me.PanelEspectros.RightToLeft = CType(resources.GetObject("PanelEspectros.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelEspectros.Size = CType(resources.GetObject("PanelEspectros.Size"), System.Drawing.Size)
        Me.PanelEspectros.TabIndex = CType(resources.GetObject("PanelEspectros.TabIndex"), Integer)
        Me.PanelEspectros.Text = resources.GetString("PanelEspectros.Text")
        Me.PanelEspectros.Visible = CType(resources.GetObject("PanelEspectros.Visible"), Boolean)
        '
        'PanelBotones
        '
        Me.PanelBotones.AccessibleDescription = resources.GetString("PanelBotones.AccessibleDescription")
        Me.PanelBotones.AccessibleName = resources.GetString("PanelBotones.AccessibleName")
        Me.PanelBotones.Anchor = CType(resources.GetObject("PanelBotones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelBotones.AutoScroll = CType(resources.GetObject("PanelBotones.AutoScroll"), Boolean)
        Me.PanelBotones.AutoScrollMargin = CType(resources.GetObject("PanelBotones.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelBotones.AutoScrollMinSize = CType(resources.GetObject("PanelBotones.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelBotones.BackgroundImage = CType(resources.GetObject("PanelBotones.BackgroundImage"), System.Drawing.Image)
        Me.PanelBotones.Controls.Add(Me.B_Cancelar)
        Me.PanelBotones.Controls.Add(Me.B_GuardarComo)
        Me.PanelBotones.Dock = CType(resources.GetObject("PanelBotones.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelBotones.Enabled = CType(resources.GetObject("PanelBotones.Enabled"), Boolean)
        Me.PanelBotones.Font = CType(resources.GetObject("PanelBotones.Font"), System.Drawing.Font)
        Me.PanelBotones.ImeMode = CType(resources.GetObject("PanelBotones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelBotones.Location = CType(resources.GetObject("PanelBotones.Location"), System.Drawing.Point)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.RightToLeft = CType(resources.GetObject("PanelBotones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelBotones.Size = CType(resources.GetObject("PanelBotones.Size"), System.Drawing.Size)
        Me.PanelBotones.TabIndex = CType(resources.GetObject("PanelBotones.TabIndex"), Integer)
        Me.PanelBotones.Text = resources.GetString("PanelBotones.Text")
        Me.PanelBotones.Visible = CType(resources.GetObject("PanelBotones.Visible"), Boolean)
        '
        'Exportacion
        '
        Me.AcceptButton = Me.B_GuardarComo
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
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelEspectros)
        Me.Controls.Add(Me.PanelFdO)
        Me.Controls.Add(Me.PanelMediciones)
        Me.Controls.Add(Me.PanelExportar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "Exportacion"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.GB_Mediciones.ResumeLayout(False)
        Me.GB_Datos.ResumeLayout(False)
        Me.GB_FDO.ResumeLayout(False)
        Me.GB_Espectros.ResumeLayout(False)
        Me.PanelExportar.ResumeLayout(False)
        Me.PanelMediciones.ResumeLayout(False)
        Me.PanelFdO.ResumeLayout(False)
        Me.PanelEspectros.ResumeLayout(False)
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
