Partial Class FormEspectro
    Inherits System.Windows.Forms.Form

    'Descartar reemplazos de formulario para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents RB_Desplazamiento As System.Windows.Forms.RadioButton
    Private WithEvents RB_Aceleracion As System.Windows.Forms.RadioButton
    Private WithEvents RB_Envolvente As System.Windows.Forms.RadioButton
    Private WithEvents RB_Velocidad As System.Windows.Forms.RadioButton
    Private WithEvents GB_Variable As System.Windows.Forms.GroupBox
    Private WithEvents GB_Medicion As System.Windows.Forms.GroupBox
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents P_Fdo As System.Windows.Forms.Panel
    Private WithEvents L_Lineas As System.Windows.Forms.Label
    Private WithEvents L_Fmax As System.Windows.Forms.Label
    Private WithEvents CB_Fmax As System.Windows.Forms.ComboBox
    Private WithEvents B_Alarmas As System.Windows.Forms.Button
    Private WithEvents L_Fmin As System.Windows.Forms.Label
    Private WithEvents CB_Fmin As System.Windows.Forms.ComboBox
    Private WithEvents CB_Lineas As System.Windows.Forms.ComboBox
    Private WithEvents L_Info As System.Windows.Forms.Label
    Private WithEvents L_Tiempo As System.Windows.Forms.Label
    Private WithEvents L_Promedios As System.Windows.Forms.Label
    Private WithEvents NB_Promedios As NumericUpDownWithNull

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEspectro))
        Me.GB_Variable = New System.Windows.Forms.GroupBox
        Me.RB_Velocidad = New System.Windows.Forms.RadioButton
        Me.RB_Envolvente = New System.Windows.Forms.RadioButton
        Me.RB_Desplazamiento = New System.Windows.Forms.RadioButton
        Me.RB_Aceleracion = New System.Windows.Forms.RadioButton
        Me.GB_Medicion = New System.Windows.Forms.GroupBox
        Me.NB_Promedios = New NumericUpDownWithNull
        Me.L_Tiempo = New System.Windows.Forms.Label
        Me.L_Info = New System.Windows.Forms.Label
        Me.L_Promedios = New System.Windows.Forms.Label
        Me.L_Fmin = New System.Windows.Forms.Label
        Me.CB_Fmin = New System.Windows.Forms.ComboBox
        Me.L_Fmax = New System.Windows.Forms.Label
        Me.L_Lineas = New System.Windows.Forms.Label
        Me.CB_Fmax = New System.Windows.Forms.ComboBox
        Me.CB_Lineas = New System.Windows.Forms.ComboBox
        Me.B_Alarmas = New System.Windows.Forms.Button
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
        Me.GB_Variable.Controls.Add(Me.RB_Velocidad)
        Me.GB_Variable.Controls.Add(Me.RB_Envolvente)
        Me.GB_Variable.Controls.Add(Me.RB_Desplazamiento)
        Me.GB_Variable.Controls.Add(Me.RB_Aceleracion)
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
        'RB_Velocidad
        '
        Me.RB_Velocidad.AccessibleDescription = resources.GetString("RB_Velocidad.AccessibleDescription")
        Me.RB_Velocidad.AccessibleName = resources.GetString("RB_Velocidad.AccessibleName")
        Me.RB_Velocidad.Anchor = CType(resources.GetObject("RB_Velocidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Velocidad.Appearance = CType(resources.GetObject("RB_Velocidad.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Velocidad.BackgroundImage = CType(resources.GetObject("RB_Velocidad.BackgroundImage"), System.Drawing.Image)
        Me.RB_Velocidad.CheckAlign = CType(resources.GetObject("RB_Velocidad.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Velocidad.Dock = CType(resources.GetObject("RB_Velocidad.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Velocidad.Enabled = CType(resources.GetObject("RB_Velocidad.Enabled"), Boolean)
        Me.RB_Velocidad.FlatStyle = CType(resources.GetObject("RB_Velocidad.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Velocidad.Font = CType(resources.GetObject("RB_Velocidad.Font"), System.Drawing.Font)
        Me.RB_Velocidad.Image = CType(resources.GetObject("RB_Velocidad.Image"), System.Drawing.Image)
        Me.RB_Velocidad.ImageAlign = CType(resources.GetObject("RB_Velocidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Velocidad.ImageIndex = CType(resources.GetObject("RB_Velocidad.ImageIndex"), Integer)
        Me.RB_Velocidad.ImeMode = CType(resources.GetObject("RB_Velocidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Velocidad.Location = CType(resources.GetObject("RB_Velocidad.Location"), System.Drawing.Point)
        Me.RB_Velocidad.Name = "RB_Velocidad"
        Me.RB_Velocidad.RightToLeft = CType(resources.GetObject("RB_Velocidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Velocidad.Size = CType(resources.GetObject("RB_Velocidad.Size"), System.Drawing.Size)
        Me.RB_Velocidad.TabIndex = CType(resources.GetObject("RB_Velocidad.TabIndex"), Integer)
        Me.RB_Velocidad.Text = resources.GetString("RB_Velocidad.Text")
        Me.RB_Velocidad.TextAlign = CType(resources.GetObject("RB_Velocidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_Velocidad.Visible = CType(resources.GetObject("RB_Velocidad.Visible"), Boolean)
        '
        'RB_Envolvente
        '
        Me.RB_Envolvente.AccessibleDescription = resources.GetString("RB_Envolvente.AccessibleDescription")
        Me.RB_Envolvente.AccessibleName = resources.GetString("RB_Envolvente.AccessibleName")
        Me.RB_Envolvente.Anchor = CType(resources.GetObject("RB_Envolvente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Envolvente.Appearance = CType(resources.GetObject("RB_Envolvente.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Envolvente.BackgroundImage = CType(resources.GetObject("RB_Envolvente.BackgroundImage"), System.Drawing.Image)
        Me.RB_Envolvente.CheckAlign = CType(resources.GetObject("RB_Envolvente.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Envolvente.Dock = CType(resources.GetObject("RB_Envolvente.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Envolvente.Enabled = CType(resources.GetObject("RB_Envolvente.Enabled"), Boolean)
        Me.RB_Envolvente.FlatStyle = CType(resources.GetObject("RB_Envolvente.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Envolvente.Font = CType(resources.GetObject("RB_Envolvente.Font"), System.Drawing.Font)
        Me.RB_Envolvente.Image = CType(resources.GetObject("RB_Envolvente.Image"), System.Drawing.Image)
        Me.RB_Envolvente.ImageAlign = CType(resources.GetObject("RB_Envolvente.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Envolvente.ImageIndex = CType(resources.GetObject("RB_Envolvente.ImageIndex"), Integer)
        Me.RB_Envolvente.ImeMode = CType(resources.GetObject("RB_Envolvente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Envolvente.Location = CType(resources.GetObject("RB_Envolvente.Location"), System.Drawing.Point)
        Me.RB_Envolvente.Name = "RB_Envolvente"
        Me.RB_Envolvente.RightToLeft = CType(resources.GetObject("RB_Envolvente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Envolvente.Size = CType(resources.GetObject("RB_Envolvente.Size"), System.Drawing.Size)
        Me.RB_Envolvente.TabIndex = CType(resources.GetObject("RB_Envolvente.TabIndex"), Integer)
        Me.RB_Envolvente.Text = resources.GetString("RB_Envolvente.Text")
        Me.RB_Envolvente.TextAlign = CType(resources.GetObject("RB_Envolvente.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_Envolvente.Visible = CType(resources.GetObject("RB_Envolvente.Visible"), Boolean)
        '
        'RB_Desplazamiento
        '
        Me.RB_Desplazamiento.AccessibleDescription = resources.GetString("RB_Desplazamiento.AccessibleDescription")
        Me.RB_Desplazamiento.AccessibleName = resources.GetString("RB_Desplazamiento.AccessibleName")
        Me.RB_Desplazamiento.Anchor = CType(resources.GetObject("RB_Desplazamiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Desplazamiento.Appearance = CType(resources.GetObject("RB_Desplazamiento.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Desplazamiento.BackgroundImage = CType(resources.GetObject("RB_Desplazamiento.BackgroundImage"), System.Drawing.Image)
        Me.RB_Desplazamiento.CheckAlign = CType(resources.GetObject("RB_Desplazamiento.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Desplazamiento.Dock = CType(resources.GetObject("RB_Desplazamiento.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Desplazamiento.Enabled = CType(resources.GetObject("RB_Desplazamiento.Enabled"), Boolean)
        Me.RB_Desplazamiento.FlatStyle = CType(resources.GetObject("RB_Desplazamiento.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Desplazamiento.Font = CType(resources.GetObject("RB_Desplazamiento.Font"), System.Drawing.Font)
        Me.RB_Desplazamiento.Image = CType(resources.GetObject("RB_Desplazamiento.Image"), System.Drawing.Image)
        Me.RB_Desplazamiento.ImageAlign = CType(resources.GetObject("RB_Desplazamiento.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Desplazamiento.ImageIndex = CType(resources.GetObject("RB_Desplazamiento.ImageIndex"), Integer)
        Me.RB_Desplazamiento.ImeMode = CType(resources.GetObject("RB_Desplazamiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Desplazamiento.Location = CType(resources.GetObject("RB_Desplazamiento.Location"), System.Drawing.Point)
        Me.RB_Desplazamiento.Name = "RB_Desplazamiento"
        Me.RB_Desplazamiento.RightToLeft = CType(resources.GetObject("RB_Desplazamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Desplazamiento.Size = CType(resources.GetObject("RB_Desplazamiento.Size"), System.Drawing.Size)
        Me.RB_Desplazamiento.TabIndex = CType(resources.GetObject("RB_Desplazamiento.TabIndex"), Integer)
        Me.RB_Desplazamiento.Text = resources.GetString("RB_Desplazamiento.Text")
        Me.RB_Desplazamiento.TextAlign = CType(resources.GetObject("RB_Desplazamiento.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_Desplazamiento.Visible = CType(resources.GetObject("RB_Desplazamiento.Visible"), Boolean)
        '
        'RB_Aceleracion
        '
        Me.RB_Aceleracion.AccessibleDescription = resources.GetString("RB_Aceleracion.AccessibleDescription")
        Me.RB_Aceleracion.AccessibleName = resources.GetString("RB_Aceleracion.AccessibleName")
        Me.RB_Aceleracion.Anchor = CType(resources.GetObject("RB_Aceleracion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Aceleracion.Appearance = CType(resources.GetObject("RB_Aceleracion.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Aceleracion.BackgroundImage = CType(resources.GetObject("RB_Aceleracion.BackgroundImage"), System.Drawing.Image)
        Me.RB_Aceleracion.CheckAlign = CType(resources.GetObject("RB_Aceleracion.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Aceleracion.Dock = CType(resources.GetObject("RB_Aceleracion.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Aceleracion.Enabled = CType(resources.GetObject("RB_Aceleracion.Enabled"), Boolean)
        Me.RB_Aceleracion.FlatStyle = CType(resources.GetObject("RB_Aceleracion.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Aceleracion.Font = CType(resources.GetObject("RB_Aceleracion.Font"), System.Drawing.Font)
        Me.RB_Aceleracion.Image = CType(resources.GetObject("RB_Aceleracion.Image"), System.Drawing.Image)
        Me.RB_Aceleracion.ImageAlign = CType(resources.GetObject("RB_Aceleracion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Aceleracion.ImageIndex = CType(resources.GetObject("RB_Aceleracion.ImageIndex"), Integer)
        Me.RB_Aceleracion.ImeMode = CType(resources.GetObject("RB_Aceleracion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Aceleracion.Location = CType(resources.GetObject("RB_Aceleracion.Location"), System.Drawing.Point)
        Me.RB_Aceleracion.Name = "RB_Aceleracion"
        Me.RB_Aceleracion.RightToLeft = CType(resources.GetObject("RB_Aceleracion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Aceleracion.Size = CType(resources.GetObject("RB_Aceleracion.Size"), System.Drawing.Size)
        Me.RB_Aceleracion.TabIndex = CType(resources.GetObject("RB_Aceleracion.TabIndex"), Integer)
        Me.RB_Aceleracion.TabStop = True
        Me.RB_Aceleracion.Text = resources.GetString("RB_Aceleracion.Text")
        Me.RB_Aceleracion.TextAlign = CType(resources.GetObject("RB_Aceleracion.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_Aceleracion.Visible = CType(resources.GetObject("RB_Aceleracion.Visible"), Boolean)
        '
        'GB_Medicion
        '
        Me.GB_Medicion.AccessibleDescription = resources.GetString("GB_Medicion.AccessibleDescription")
        Me.GB_Medicion.AccessibleName = resources.GetString("GB_Medicion.AccessibleName")
        Me.GB_Medicion.Anchor = CType(resources.GetObject("GB_Medicion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Medicion.BackgroundImage = CType(resources.GetObject("GB_Medicion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Medicion.Controls.Add(Me.NB_Promedios)
        Me.GB_Medicion.Controls.Add(Me.L_Tiempo)
        Me.GB_Medicion.Controls.Add(Me.L_Info)
        Me.GB_Medicion.Controls.Add(Me.L_Promedios)
        Me.GB_Medicion.Controls.Add(Me.L_Fmin)
        Me.GB_Medicion.Controls.Add(Me.CB_Fmin)
        Me.GB_Medicion.Controls.Add(Me.L_Fmax)
        Me.GB_Medicion.Controls.Add(Me.L_Lineas)
        Me.GB_Medicion.Controls.Add(Me.CB_Fmax)
        Me.GB_Medicion.Controls.Add(Me.CB_Lineas)
        Me.GB_Medicion.Controls.Add(Me.B_Alarmas)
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
        'NB_Promedios
        '
        Me.NB_Promedios.AccessibleDescription = resources.GetString("NB_Promedios.AccessibleDescription")
        Me.NB_Promedios.AccessibleName = resources.GetString("NB_Promedios.AccessibleName")
        Me.NB_Promedios.Anchor = CType(resources.GetObject("NB_Promedios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Promedios.DecimalPlaces = 0
        Me.NB_Promedios.Dock = CType(resources.GetObject("NB_Promedios.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Promedios.Enabled = CType(resources.GetObject("NB_Promedios.Enabled"), Boolean)
        Me.NB_Promedios.Font = CType(resources.GetObject("NB_Promedios.Font"), System.Drawing.Font)
        Me.NB_Promedios.ImeMode = CType(resources.GetObject("NB_Promedios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Promedios.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Promedios.Location = CType(resources.GetObject("NB_Promedios.Location"), System.Drawing.Point)
        Me.NB_Promedios.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NB_Promedios.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NB_Promedios.Name = "NB_Promedios"
        Me.NB_Promedios.NullText = resources.GetString("NB_Promedios.NullText")
        Me.NB_Promedios.NullValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Promedios.RightToLeft = CType(resources.GetObject("NB_Promedios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Promedios.Size = CType(resources.GetObject("NB_Promedios.Size"), System.Drawing.Size)
        Me.NB_Promedios.TabIndex = CType(resources.GetObject("NB_Promedios.TabIndex"), Integer)
        Me.NB_Promedios.Text = resources.GetString("NB_Promedios.Text")
        Me.NB_Promedios.TextAlign = CType(resources.GetObject("NB_Promedios.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Promedios.UpDownAlign = CType(resources.GetObject("NB_Promedios.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Promedios.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Promedios.Visible = CType(resources.GetObject("NB_Promedios.Visible"), Boolean)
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
        'L_Info
        '
        Me.L_Info.AccessibleDescription = resources.GetString("L_Info.AccessibleDescription")
        Me.L_Info.AccessibleName = resources.GetString("L_Info.AccessibleName")
        Me.L_Info.Anchor = CType(resources.GetObject("L_Info.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Info.AutoSize = CType(resources.GetObject("L_Info.AutoSize"), Boolean)
        Me.L_Info.Dock = CType(resources.GetObject("L_Info.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Info.Enabled = CType(resources.GetObject("L_Info.Enabled"), Boolean)
        Me.L_Info.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Info.Font = CType(resources.GetObject("L_Info.Font"), System.Drawing.Font)
        Me.L_Info.ForeColor = System.Drawing.Color.Blue
        Me.L_Info.Image = CType(resources.GetObject("L_Info.Image"), System.Drawing.Image)
        Me.L_Info.ImageAlign = CType(resources.GetObject("L_Info.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Info.ImageIndex = CType(resources.GetObject("L_Info.ImageIndex"), Integer)
        Me.L_Info.ImeMode = CType(resources.GetObject("L_Info.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Info.Location = CType(resources.GetObject("L_Info.Location"), System.Drawing.Point)
        Me.L_Info.Name = "L_Info"
        Me.L_Info.RightToLeft = CType(resources.GetObject("L_Info.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Info.Size = CType(resources.GetObject("L_Info.Size"), System.Drawing.Size)
        Me.L_Info.TabIndex = CType(resources.GetObject("L_Info.TabIndex"), Integer)
        Me.L_Info.Text = resources.GetString("L_Info.Text")
        Me.L_Info.TextAlign = CType(resources.GetObject("L_Info.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Info.Visible = CType(resources.GetObject("L_Info.Visible"), Boolean)
        '
        'L_Promedios
        '
        Me.L_Promedios.AccessibleDescription = resources.GetString("L_Promedios.AccessibleDescription")
        Me.L_Promedios.AccessibleName = resources.GetString("L_Promedios.AccessibleName")
        Me.L_Promedios.Anchor = CType(resources.GetObject("L_Promedios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Promedios.AutoSize = CType(resources.GetObject("L_Promedios.AutoSize"), Boolean)
        Me.L_Promedios.Dock = CType(resources.GetObject("L_Promedios.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Promedios.Enabled = CType(resources.GetObject("L_Promedios.Enabled"), Boolean)
        Me.L_Promedios.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Promedios.Font = CType(resources.GetObject("L_Promedios.Font"), System.Drawing.Font)
        Me.L_Promedios.Image = CType(resources.GetObject("L_Promedios.Image"), System.Drawing.Image)
        Me.L_Promedios.ImageAlign = CType(resources.GetObject("L_Promedios.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Promedios.ImageIndex = CType(resources.GetObject("L_Promedios.ImageIndex"), Integer)
        Me.L_Promedios.ImeMode = CType(resources.GetObject("L_Promedios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Promedios.Location = CType(resources.GetObject("L_Promedios.Location"), System.Drawing.Point)
        Me.L_Promedios.Name = "L_Promedios"
        Me.L_Promedios.RightToLeft = CType(resources.GetObject("L_Promedios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Promedios.Size = CType(resources.GetObject("L_Promedios.Size"), System.Drawing.Size)
        Me.L_Promedios.TabIndex = CType(resources.GetObject("L_Promedios.TabIndex"), Integer)
        Me.L_Promedios.Text = resources.GetString("L_Promedios.Text")
        Me.L_Promedios.TextAlign = CType(resources.GetObject("L_Promedios.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Promedios.Visible = CType(resources.GetObject("L_Promedios.Visible"), Boolean)
        '
        'L_Fmin
        '
        Me.L_Fmin.AccessibleDescription = resources.GetString("L_Fmin.AccessibleDescription")
        Me.L_Fmin.AccessibleName = resources.GetString("L_Fmin.AccessibleName")
        Me.L_Fmin.Anchor = CType(resources.GetObject("L_Fmin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fmin.AutoSize = CType(resources.GetObject("L_Fmin.AutoSize"), Boolean)
        Me.L_Fmin.Dock = CType(resources.GetObject("L_Fmin.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fmin.Enabled = CType(resources.GetObject("L_Fmin.Enabled"), Boolean)
        Me.L_Fmin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Fmin.Font = CType(resources.GetObject("L_Fmin.Font"), System.Drawing.Font)
        Me.L_Fmin.Image = CType(resources.GetObject("L_Fmin.Image"), System.Drawing.Image)
        Me.L_Fmin.ImageAlign = CType(resources.GetObject("L_Fmin.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmin.ImageIndex = CType(resources.GetObject("L_Fmin.ImageIndex"), Integer)
        Me.L_Fmin.ImeMode = CType(resources.GetObject("L_Fmin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fmin.Location = CType(resources.GetObject("L_Fmin.Location"), System.Drawing.Point)
        Me.L_Fmin.Name = "L_Fmin"
        Me.L_Fmin.RightToLeft = CType(resources.GetObject("L_Fmin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fmin.Size = CType(resources.GetObject("L_Fmin.Size"), System.Drawing.Size)
        Me.L_Fmin.TabIndex = CType(resources.GetObject("L_Fmin.TabIndex"), Integer)
        Me.L_Fmin.Text = resources.GetString("L_Fmin.Text")
        Me.L_Fmin.TextAlign = CType(resources.GetObject("L_Fmin.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmin.Visible = CType(resources.GetObject("L_Fmin.Visible"), Boolean)
        '
        'CB_Fmin
        '
        Me.CB_Fmin.AccessibleDescription = resources.GetString("CB_Fmin.AccessibleDescription")
        Me.CB_Fmin.AccessibleName = resources.GetString("CB_Fmin.AccessibleName")
        Me.CB_Fmin.Anchor = CType(resources.GetObject("CB_Fmin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fmin.BackgroundImage = CType(resources.GetObject("CB_Fmin.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fmin.Dock = CType(resources.GetObject("CB_Fmin.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fmin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fmin.Enabled = CType(resources.GetObject("CB_Fmin.Enabled"), Boolean)
        Me.CB_Fmin.Font = CType(resources.GetObject("CB_Fmin.Font"), System.Drawing.Font)
        Me.CB_Fmin.ImeMode = CType(resources.GetObject("CB_Fmin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fmin.IntegralHeight = CType(resources.GetObject("CB_Fmin.IntegralHeight"), Boolean)
        Me.CB_Fmin.ItemHeight = CType(resources.GetObject("CB_Fmin.ItemHeight"), Integer)
        Me.CB_Fmin.Items.AddRange(New Object() {resources.GetString("CB_Fmin.Items")})
        Me.CB_Fmin.Location = CType(resources.GetObject("CB_Fmin.Location"), System.Drawing.Point)
        Me.CB_Fmin.MaxDropDownItems = CType(resources.GetObject("CB_Fmin.MaxDropDownItems"), Integer)
        Me.CB_Fmin.MaxLength = CType(resources.GetObject("CB_Fmin.MaxLength"), Integer)
        Me.CB_Fmin.Name = "CB_Fmin"
        Me.CB_Fmin.RightToLeft = CType(resources.GetObject("CB_Fmin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fmin.Size = CType(resources.GetObject("CB_Fmin.Size"), System.Drawing.Size)
        Me.CB_Fmin.TabIndex = CType(resources.GetObject("CB_Fmin.TabIndex"), Integer)
        Me.CB_Fmin.Text = resources.GetString("CB_Fmin.Text")
        Me.CB_Fmin.Visible = CType(resources.GetObject("CB_Fmin.Visible"), Boolean)
        '
        'L_Fmax
        '
        Me.L_Fmax.AccessibleDescription = resources.GetString("L_Fmax.AccessibleDescription")
        Me.L_Fmax.AccessibleName = resources.GetString("L_Fmax.AccessibleName")
        Me.L_Fmax.Anchor = CType(resources.GetObject("L_Fmax.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fmax.AutoSize = CType(resources.GetObject("L_Fmax.AutoSize"), Boolean)
        Me.L_Fmax.Dock = CType(resources.GetObject("L_Fmax.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fmax.Enabled = CType(resources.GetObject("L_Fmax.Enabled"), Boolean)
        Me.L_Fmax.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Fmax.Font = CType(resources.GetObject("L_Fmax.Font"), System.Drawing.Font)
        Me.L_Fmax.Image = CType(resources.GetObject("L_Fmax.Image"), System.Drawing.Image)
        Me.L_Fmax.ImageAlign = CType(resources.GetObject("L_Fmax.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmax.ImageIndex = CType(resources.GetObject("L_Fmax.ImageIndex"), Integer)
        Me.L_Fmax.ImeMode = CType(resources.GetObject("L_Fmax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fmax.Location = CType(resources.GetObject("L_Fmax.Location"), System.Drawing.Point)
        Me.L_Fmax.Name = "L_Fmax"
        Me.L_Fmax.RightToLeft = CType(resources.GetObject("L_Fmax.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fmax.Size = CType(resources.GetObject("L_Fmax.Size"), System.Drawing.Size)
        Me.L_Fmax.TabIndex = CType(resources.GetObject("L_Fmax.TabIndex"), Integer)
        Me.L_Fmax.Text = resources.GetString("L_Fmax.Text")
        Me.L_Fmax.TextAlign = CType(resources.GetObject("L_Fmax.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fmax.Visible = CType(resources.GetObject("L_Fmax.Visible"), Boolean)
        '
        'L_Lineas
        '
        Me.L_Lineas.AccessibleDescription = resources.GetString("L_Lineas.AccessibleDescription")
        Me.L_Lineas.AccessibleName = resources.GetString("L_Lineas.AccessibleName")
        Me.L_Lineas.Anchor = CType(resources.GetObject("L_Lineas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Lineas.AutoSize = CType(resources.GetObject("L_Lineas.AutoSize"), Boolean)
        Me.L_Lineas.Dock = CType(resources.GetObject("L_Lineas.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Lineas.Enabled = CType(resources.GetObject("L_Lineas.Enabled"), Boolean)
        Me.L_Lineas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Lineas.Font = CType(resources.GetObject("L_Lineas.Font"), System.Drawing.Font)
        Me.L_Lineas.Image = CType(resources.GetObject("L_Lineas.Image"), System.Drawing.Image)
        Me.L_Lineas.ImageAlign = CType(resources.GetObject("L_Lineas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Lineas.ImageIndex = CType(resources.GetObject("L_Lineas.ImageIndex"), Integer)
        Me.L_Lineas.ImeMode = CType(resources.GetObject("L_Lineas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Lineas.Location = CType(resources.GetObject("L_Lineas.Location"), System.Drawing.Point)
        Me.L_Lineas.Name = "L_Lineas"
        Me.L_Lineas.RightToLeft = CType(resources.GetObject("L_Lineas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Lineas.Size = CType(resources.GetObject("L_Lineas.Size"), System.Drawing.Size)
        Me.L_Lineas.TabIndex = CType(resources.GetObject("L_Lineas.TabIndex"), Integer)
        Me.L_Lineas.Text = resources.GetString("L_Lineas.Text")
        Me.L_Lineas.TextAlign = CType(resources.GetObject("L_Lineas.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Lineas.Visible = CType(resources.GetObject("L_Lineas.Visible"), Boolean)
        '
        'CB_Fmax
        '
        Me.CB_Fmax.AccessibleDescription = resources.GetString("CB_Fmax.AccessibleDescription")
        Me.CB_Fmax.AccessibleName = resources.GetString("CB_Fmax.AccessibleName")
        Me.CB_Fmax.Anchor = CType(resources.GetObject("CB_Fmax.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fmax.BackgroundImage = CType(resources.GetObject("CB_Fmax.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fmax.Dock = CType(resources.GetObject("CB_Fmax.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fmax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fmax.Enabled = CType(resources.GetObject("CB_Fmax.Enabled"), Boolean)
        Me.CB_Fmax.Font = CType(resources.GetObject("CB_Fmax.Font"), System.Drawing.Font)
        Me.CB_Fmax.ImeMode = CType(resources.GetObject("CB_Fmax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fmax.IntegralHeight = CType(resources.GetObject("CB_Fmax.IntegralHeight"), Boolean)
        Me.CB_Fmax.ItemHeight = CType(resources.GetObject("CB_Fmax.ItemHeight"), Integer)
        Me.CB_Fmax.Location = CType(resources.GetObject("CB_Fmax.Location"), System.Drawing.Point)
        Me.CB_Fmax.MaxDropDownItems = CType(resources.GetObject("CB_Fmax.MaxDropDownItems"), Integer)
        Me.CB_Fmax.MaxLength = CType(resources.GetObject("CB_Fmax.MaxLength"), Integer)
        Me.CB_Fmax.Name = "CB_Fmax"
        Me.CB_Fmax.RightToLeft = CType(resources.GetObject("CB_Fmax.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fmax.Size = CType(resources.GetObject("CB_Fmax.Size"), System.Drawing.Size)
        Me.CB_Fmax.TabIndex = CType(resources.GetObject("CB_Fmax.TabIndex"), Integer)
        Me.CB_Fmax.Text = resources.GetString("CB_Fmax.Text")
        Me.CB_Fmax.Visible = CType(resources.GetObject("CB_Fmax.Visible"), Boolean)
        '
        'CB_Lineas
        '
        Me.CB_Lineas.AccessibleDescription = resources.GetString("CB_Lineas.AccessibleDescription")
        Me.CB_Lineas.AccessibleName = resources.GetString("CB_Lineas.AccessibleName")
        Me.CB_Lineas.Anchor = CType(resources.GetObject("CB_Lineas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Lineas.BackgroundImage = CType(resources.GetObject("CB_Lineas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Lineas.Dock = CType(resources.GetObject("CB_Lineas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Lineas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Lineas.Enabled = CType(resources.GetObject("CB_Lineas.Enabled"), Boolean)
        Me.CB_Lineas.Font = CType(resources.GetObject("CB_Lineas.Font"), System.Drawing.Font)
        Me.CB_Lineas.ImeMode = CType(resources.GetObject("CB_Lineas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Lineas.IntegralHeight = CType(resources.GetObject("CB_Lineas.IntegralHeight"), Boolean)
        Me.CB_Lineas.ItemHeight = CType(resources.GetObject("CB_Lineas.ItemHeight"), Integer)
        Me.CB_Lineas.Items.AddRange(New Object() {resources.GetString("CB_Lineas.Items"), resources.GetString("CB_Lineas.Items1"), resources.GetString("CB_Lineas.Items2"), resources.GetString("CB_Lineas.Items3"), resources.GetString("CB_Lineas.Items4")})
        Me.CB_Lineas.Location = CType(resources.GetObject("CB_Lineas.Location"), System.Drawing.Point)
        Me.CB_Lineas.MaxDropDownItems = CType(resources.GetObject("CB_Lineas.MaxDropDownItems"), Integer)
        Me.CB_Lineas.MaxLength = CType(resources.GetObject("CB_Lineas.MaxLength"), Integer)
        Me.CB_Lineas.Name = "CB_Lineas"
        Me.CB_Lineas.RightToLeft = CType(resources.GetObject("CB_Lineas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Lineas.Size = CType(resources.GetObject("CB_Lineas.Size"), System.Drawing.Size)
        Me.CB_Lineas.TabIndex = CType(resources.GetObject("CB_Lineas.TabIndex"), Integer)
        Me.CB_Lineas.Text = resources.GetString("CB_Lineas.Text")
        Me.CB_Lineas.Visible = CType(resources.GetObject("CB_Lineas.Visible"), Boolean)
        '
        'B_Alarmas
        '
        Me.B_Alarmas.AccessibleDescription = resources.GetString("B_Alarmas.AccessibleDescription")
        Me.B_Alarmas.AccessibleName = resources.GetString("B_Alarmas.AccessibleName")
        Me.B_Alarmas.Anchor = CType(resources.GetObject("B_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Alarmas.BackgroundImage = CType(resources.GetObject("B_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.B_Alarmas.Dock = CType(resources.GetObject("B_Alarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Alarmas.Enabled = CType(resources.GetObject("B_Alarmas.Enabled"), Boolean)
        Me.B_Alarmas.FlatStyle = CType(resources.GetObject("B_Alarmas.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Alarmas.Font = CType(resources.GetObject("B_Alarmas.Font"), System.Drawing.Font)
        Me.B_Alarmas.Image = CType(resources.GetObject("B_Alarmas.Image"), System.Drawing.Image)
        Me.B_Alarmas.ImageAlign = CType(resources.GetObject("B_Alarmas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Alarmas.ImageIndex = CType(resources.GetObject("B_Alarmas.ImageIndex"), Integer)
        Me.B_Alarmas.ImeMode = CType(resources.GetObject("B_Alarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Alarmas.Location = CType(resources.GetObject("B_Alarmas.Location"), System.Drawing.Point)
        Me.B_Alarmas.Name = "B_Alarmas"
        Me.B_Alarmas.RightToLeft = CType(resources.GetObject("B_Alarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Alarmas.Size = CType(resources.GetObject("B_Alarmas.Size"), System.Drawing.Size)
        Me.B_Alarmas.TabIndex = CType(resources.GetObject("B_Alarmas.TabIndex"), Integer)
        Me.B_Alarmas.Text = resources.GetString("B_Alarmas.Text")
        Me.B_Alarmas.TextAlign = CType(resources.GetObject("B_Alarmas.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Alarmas.Visible = CType(resources.GetObject("B_Alarmas.Visible"), Boolean)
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
        'FormEspectro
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
        Me.Name = "FormEspectro"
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
