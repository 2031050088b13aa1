Partial Class FormMaquina
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents L_Potencia As System.Windows.Forms.Label
    Private WithEvents CB_Fundacion As System.Windows.Forms.ComboBox
    Private WithEvents CB_Criticidad As System.Windows.Forms.ComboBox
    Private WithEvents L_Fundacion As System.Windows.Forms.Label
    Private WithEvents L_Criticidad As System.Windows.Forms.Label
    Private WithEvents CB_RpmVariable As System.Windows.Forms.CheckBox
    Private WithEvents L_RpmMaxima As System.Windows.Forms.Label
    Private WithEvents L_RpmMinima As System.Windows.Forms.Label
    Private WithEvents L_RpmNominal As System.Windows.Forms.Label
    Private WithEvents TB_DatosTecnicos As System.Windows.Forms.TextBox
    Private WithEvents GB_Descripcion As System.Windows.Forms.GroupBox
    Private WithEvents GB_DatosTecnicos As System.Windows.Forms.GroupBox
    Private WithEvents GB_Rpm As System.Windows.Forms.GroupBox
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents L_RpmVariable As System.Windows.Forms.Label
    Private WithEvents NB_RpmNominal As NumericUpDownWithNull
    Private WithEvents NB_RpmMinima As NumericUpDownWithNull
    Private WithEvents NB_RpmMaxima As NumericUpDownWithNull
    Private WithEvents NB_Potencia As NumericUpDownWithNull
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents TP_Imagen As System.Windows.Forms.TabPage
    Private WithEvents IL_Imagenes As System.Windows.Forms.ImageList
    Private WithEvents PB_Imagen As System.Windows.Forms.PictureBox
    Private WithEvents B_Examinar As System.Windows.Forms.Button
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents TC_Maquina As System.Windows.Forms.TabControl
    Private WithEvents P_Muestra As System.Windows.Forms.Panel
    Private WithEvents B_QuitarImagen As System.Windows.Forms.Button
    Private WithEvents IL_TV As System.Windows.Forms.ImageList
    Private WithEvents TB_Descripcion As System.Windows.Forms.TextBox
    Private WithEvents TP_Frecuencias As System.Windows.Forms.TabPage
    Private WithEvents LV_Frecuencias As System.Windows.Forms.ListView
    Private WithEvents C_Nombre As System.Windows.Forms.ColumnHeader
    Private WithEvents C_RpmDep As System.Windows.Forms.ColumnHeader
    Private WithEvents C_Valor As System.Windows.Forms.ColumnHeader
    Private WithEvents B_NuevaFrecuencia As System.Windows.Forms.Button
    Private WithEvents B_Eliminar As System.Windows.Forms.Button
    Private WithEvents CM_Frecuencias As System.Windows.Forms.ContextMenu
    Private WithEvents MI_EliminarFrec As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMaquina))
        Me.L_Potencia = New System.Windows.Forms.Label
        Me.CB_Fundacion = New System.Windows.Forms.ComboBox
        Me.CB_Criticidad = New System.Windows.Forms.ComboBox
        Me.L_Fundacion = New System.Windows.Forms.Label
        Me.L_Criticidad = New System.Windows.Forms.Label
        Me.CB_RpmVariable = New System.Windows.Forms.CheckBox
        Me.L_RpmMaxima = New System.Windows.Forms.Label
        Me.L_RpmMinima = New System.Windows.Forms.Label
        Me.L_RpmNominal = New System.Windows.Forms.Label
        Me.TB_DatosTecnicos = New System.Windows.Forms.TextBox
        Me.TB_Descripcion = New System.Windows.Forms.TextBox
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.IL_TV = New System.Windows.Forms.ImageList(Me.components)
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.NB_Potencia = New Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.GB_Rpm = New System.Windows.Forms.GroupBox
        Me.NB_RpmMaxima = New Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull
        Me.NB_RpmMinima = New Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull
        Me.NB_RpmNominal = New Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull
        Me.L_RpmVariable = New System.Windows.Forms.Label
        Me.GB_DatosTecnicos = New System.Windows.Forms.GroupBox
        Me.GB_Descripcion = New System.Windows.Forms.GroupBox
        Me.TC_Maquina = New System.Windows.Forms.TabControl
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.TP_Frecuencias = New System.Windows.Forms.TabPage
        Me.B_Eliminar = New System.Windows.Forms.Button
        Me.B_NuevaFrecuencia = New System.Windows.Forms.Button
        Me.LV_Frecuencias = New System.Windows.Forms.ListView
        Me.C_Nombre = New System.Windows.Forms.ColumnHeader
        Me.C_RpmDep = New System.Windows.Forms.ColumnHeader
        Me.C_Valor = New System.Windows.Forms.ColumnHeader
        Me.TP_Imagen = New System.Windows.Forms.TabPage
        Me.B_QuitarImagen = New System.Windows.Forms.Button
        Me.P_Muestra = New System.Windows.Forms.Panel
        Me.PB_Imagen = New System.Windows.Forms.PictureBox
        Me.B_Examinar = New System.Windows.Forms.Button
        Me.IL_Imagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.CM_Frecuencias = New System.Windows.Forms.ContextMenu
        Me.MI_EliminarFrec = New System.Windows.Forms.MenuItem
        Me.GB_Rpm.SuspendLayout()
        Me.GB_DatosTecnicos.SuspendLayout()
        Me.GB_Descripcion.SuspendLayout()
        Me.TC_Maquina.SuspendLayout()
        Me.TP_General.SuspendLayout()
        Me.TP_Frecuencias.SuspendLayout()
        Me.TP_Imagen.SuspendLayout()
        Me.P_Muestra.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Potencia
        '
        Me.L_Potencia.AccessibleDescription = resources.GetString("L_Potencia.AccessibleDescription")
        Me.L_Potencia.AccessibleName = resources.GetString("L_Potencia.AccessibleName")
        Me.L_Potencia.Anchor = CType(resources.GetObject("L_Potencia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Potencia.AutoSize = CType(resources.GetObject("L_Potencia.AutoSize"), Boolean)
        Me.L_Potencia.Dock = CType(resources.GetObject("L_Potencia.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Potencia.Enabled = CType(resources.GetObject("L_Potencia.Enabled"), Boolean)
        Me.L_Potencia.Font = CType(resources.GetObject("L_Potencia.Font"), System.Drawing.Font)
        Me.L_Potencia.Image = CType(resources.GetObject("L_Potencia.Image"), System.Drawing.Image)
        Me.L_Potencia.ImageAlign = CType(resources.GetObject("L_Potencia.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Potencia.ImageIndex = CType(resources.GetObject("L_Potencia.ImageIndex"), Integer)
        Me.L_Potencia.ImeMode = CType(resources.GetObject("L_Potencia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Potencia.Location = CType(resources.GetObject("L_Potencia.Location"), System.Drawing.Point)
        Me.L_Potencia.Name = "L_Potencia"
        Me.L_Potencia.RightToLeft = CType(resources.GetObject("L_Potencia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Potencia.Size = CType(resources.GetObject("L_Potencia.Size"), System.Drawing.Size)
        Me.L_Potencia.TabIndex = CType(resources.GetObject("L_Potencia.TabIndex"), Integer)
        Me.L_Potencia.Text = resources.GetString("L_Potencia.Text")
        Me.L_Potencia.TextAlign = CType(resources.GetObject("L_Potencia.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Potencia.Visible = CType(resources.GetObject("L_Potencia.Visible"), Boolean)
        '
        'CB_Fundacion
        '
        Me.CB_Fundacion.AccessibleDescription = resources.GetString("CB_Fundacion.AccessibleDescription")
        Me.CB_Fundacion.AccessibleName = resources.GetString("CB_Fundacion.AccessibleName")
        Me.CB_Fundacion.Anchor = CType(resources.GetObject("CB_Fundacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fundacion.BackgroundImage = CType(resources.GetObject("CB_Fundacion.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fundacion.Dock = CType(resources.GetObject("CB_Fundacion.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fundacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fundacion.Enabled = CType(resources.GetObject("CB_Fundacion.Enabled"), Boolean)
        Me.CB_Fundacion.Font = CType(resources.GetObject("CB_Fundacion.Font"), System.Drawing.Font)
        Me.CB_Fundacion.ImeMode = CType(resources.GetObject("CB_Fundacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fundacion.IntegralHeight = CType(resources.GetObject("CB_Fundacion.IntegralHeight"), Boolean)
        Me.CB_Fundacion.ItemHeight = CType(resources.GetObject("CB_Fundacion.ItemHeight"), Integer)
        Me.CB_Fundacion.Items.AddRange(New Object() {resources.GetString("CB_Fundacion.Items"), resources.GetString("CB_Fundacion.Items1"), resources.GetString("CB_Fundacion.Items2")})
        Me.CB_Fundacion.Location = CType(resources.GetObject("CB_Fundacion.Location"), System.Drawing.Point)
        Me.CB_Fundacion.MaxDropDownItems = CType(resources.GetObject("CB_Fundacion.MaxDropDownItems"), Integer)
        Me.CB_Fundacion.MaxLength = CType(resources.GetObject("CB_Fundacion.MaxLength"), Integer)
        Me.CB_Fundacion.Name = "CB_Fundacion"
        Me.CB_Fundacion.RightToLeft = CType(resources.GetObject("CB_Fundacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fundacion.Size = CType(resources.GetObject("CB_Fundacion.Size"), System.Drawing.Size)
        Me.CB_Fundacion.TabIndex = CType(resources.GetObject("CB_Fundacion.TabIndex"), Integer)
        Me.CB_Fundacion.Text = resources.GetString("CB_Fundacion.Text")
        Me.CB_Fundacion.Visible = CType(resources.GetObject("CB_Fundacion.Visible"), Boolean)
        '
        'CB_Criticidad
        '
        Me.CB_Criticidad.AccessibleDescription = resources.GetString("CB_Criticidad.AccessibleDescription")
        Me.CB_Criticidad.AccessibleName = resources.GetString("CB_Criticidad.AccessibleName")
        Me.CB_Criticidad.Anchor = CType(resources.GetObject("CB_Criticidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Criticidad.BackgroundImage = CType(resources.GetObject("CB_Criticidad.BackgroundImage"), System.Drawing.Image)
        Me.CB_Criticidad.Dock = CType(resources.GetObject("CB_Criticidad.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Criticidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Criticidad.Enabled = CType(resources.GetObject("CB_Criticidad.Enabled"), Boolean)
        Me.CB_Criticidad.Font = CType(resources.GetObject("CB_Criticidad.Font"), System.Drawing.Font)
        Me.CB_Criticidad.ImeMode = CType(resources.GetObject("CB_Criticidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Criticidad.IntegralHeight = CType(resources.GetObject("CB_Criticidad.IntegralHeight"), Boolean)
        Me.CB_Criticidad.ItemHeight = CType(resources.GetObject("CB_Criticidad.ItemHeight"), Integer)
        Me.CB_Criticidad.Items.AddRange(New Object() {resources.GetString("CB_Criticidad.Items"), resources.GetString("CB_Criticidad.Items1"), resources.GetString("CB_Criticidad.Items2"), resources.GetString("CB_Criticidad.Items3")})
        Me.CB_Criticidad.Location = CType(resources.GetObject("CB_Criticidad.Location"), System.Drawing.Point)
        Me.CB_Criticidad.MaxDropDownItems = CType(resources.GetObject("CB_Criticidad.MaxDropDownItems"), Integer)
        Me.CB_Criticidad.MaxLength = CType(resources.GetObject("CB_Criticidad.MaxLength"), Integer)
        Me.CB_Criticidad.Name = "CB_Criticidad"
        Me.CB_Criticidad.RightToLeft = CType(resources.GetObject("CB_Criticidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Criticidad.Size = CType(resources.GetObject("CB_Criticidad.Size"), System.Drawing.Size)
        Me.CB_Criticidad.TabIndex = CType(resources.GetObject("CB_Criticidad.TabIndex"), Integer)
        Me.CB_Criticidad.Text = resources.GetString("CB_Criticidad.Text")
        Me.CB_Criticidad.Visible = CType(resources.GetObject("CB_Criticidad.Visible"), Boolean)
        '
        'L_Fundacion
        '
        Me.L_Fundacion.AccessibleDescription = resources.GetString("L_Fundacion.AccessibleDescription")
        Me.L_Fundacion.AccessibleName = resources.GetString("L_Fundacion.AccessibleName")
        Me.L_Fundacion.Anchor = CType(resources.GetObject("L_Fundacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fundacion.AutoSize = CType(resources.GetObject("L_Fundacion.AutoSize"), Boolean)
        Me.L_Fundacion.Dock = CType(resources.GetObject("L_Fundacion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fundacion.Enabled = CType(resources.GetObject("L_Fundacion.Enabled"), Boolean)
        Me.L_Fundacion.Font = CType(resources.GetObject("L_Fundacion.Font"), System.Drawing.Font)
        Me.L_Fundacion.Image = CType(resources.GetObject("L_Fundacion.Image"), System.Drawing.Image)
        Me.L_Fundacion.ImageAlign = CType(resources.GetObject("L_Fundacion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fundacion.ImageIndex = CType(resources.GetObject("L_Fundacion.ImageIndex"), Integer)
        Me.L_Fundacion.ImeMode = CType(resources.GetObject("L_Fundacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fundacion.Location = CType(resources.GetObject("L_Fundacion.Location"), System.Drawing.Point)
        Me.L_Fundacion.Name = "L_Fundacion"
        Me.L_Fundacion.RightToLeft = CType(resources.GetObject("L_Fundacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fundacion.Size = CType(resources.GetObject("L_Fundacion.Size"), System.Drawing.Size)
        Me.L_Fundacion.TabIndex = CType(resources.GetObject("L_Fundacion.TabIndex"), Integer)
        Me.L_Fundacion.Text = resources.GetString("L_Fundacion.Text")
        Me.L_Fundacion.TextAlign = CType(resources.GetObject("L_Fundacion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fundacion.Visible = CType(resources.GetObject("L_Fundacion.Visible"), Boolean)
        '
        'L_Criticidad
        '
        Me.L_Criticidad.AccessibleDescription = resources.GetString("L_Criticidad.AccessibleDescription")
        Me.L_Criticidad.AccessibleName = resources.GetString("L_Criticidad.AccessibleName")
        Me.L_Criticidad.Anchor = CType(resources.GetObject("L_Criticidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Criticidad.AutoSize = CType(resources.GetObject("L_Criticidad.AutoSize"), Boolean)
        Me.L_Criticidad.Dock = CType(resources.GetObject("L_Criticidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Criticidad.Enabled = CType(resources.GetObject("L_Criticidad.Enabled"), Boolean)
        Me.L_Criticidad.Font = CType(resources.GetObject("L_Criticidad.Font"), System.Drawing.Font)
        Me.L_Criticidad.Image = CType(resources.GetObject("L_Criticidad.Image"), System.Drawing.Image)
        Me.L_Criticidad.ImageAlign = CType(resources.GetObject("L_Criticidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Criticidad.ImageIndex = CType(resources.GetObject("L_Criticidad.ImageIndex"), Integer)
        Me.L_Criticidad.ImeMode = CType(resources.GetObject("L_Criticidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Criticidad.Location = CType(resources.GetObject("L_Criticidad.Location"), System.Drawing.Point)
        Me.L_Criticidad.Name = "L_Criticidad"
        Me.L_Criticidad.RightToLeft = CType(resources.GetObject("L_Criticidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Criticidad.Size = CType(resources.GetObject("L_Criticidad.Size"), System.Drawing.Size)
        Me.L_Criticidad.TabIndex = CType(resources.GetObject("L_Criticidad.TabIndex"), Integer)
        Me.L_Criticidad.Text = resources.GetString("L_Criticidad.Text")
        Me.L_Criticidad.TextAlign = CType(resources.GetObject("L_Criticidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Criticidad.Visible = CType(resources.GetObject("L_Criticidad.Visible"), Boolean)
        '
        'CB_RpmVariable
        '
        Me.CB_RpmVariable.AccessibleDescription = resources.GetString("CB_RpmVariable.AccessibleDescription")
        Me.CB_RpmVariable.AccessibleName = resources.GetString("CB_RpmVariable.AccessibleName")
        Me.CB_RpmVariable.Anchor = CType(resources.GetObject("CB_RpmVariable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_RpmVariable.Appearance = CType(resources.GetObject("CB_RpmVariable.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_RpmVariable.BackgroundImage = CType(resources.GetObject("CB_RpmVariable.BackgroundImage"), System.Drawing.Image)
        Me.CB_RpmVariable.CheckAlign = CType(resources.GetObject("CB_RpmVariable.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_RpmVariable.Checked = True
        Me.CB_RpmVariable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_RpmVariable.Dock = CType(resources.GetObject("CB_RpmVariable.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_RpmVariable.Enabled = CType(resources.GetObject("CB_RpmVariable.Enabled"), Boolean)
        Me.CB_RpmVariable.FlatStyle = CType(resources.GetObject("CB_RpmVariable.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_RpmVariable.Font = CType(resources.GetObject("CB_RpmVariable.Font"), System.Drawing.Font)
        Me.CB_RpmVariable.Image = CType(resources.GetObject("CB_RpmVariable.Image"), System.Drawing.Image)
        Me.CB_RpmVariable.ImageAlign = CType(resources.GetObject("CB_RpmVariable.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_RpmVariable.ImageIndex = CType(resources.GetObject("CB_RpmVariable.ImageIndex"), Integer)
        Me.CB_RpmVariable.ImeMode = CType(resources.GetObject("CB_RpmVariable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_RpmVariable.Location = CType(resources.GetObject("CB_RpmVariable.Location"), System.Drawing.Point)
        Me.CB_RpmVariable.Name = "CB_RpmVariable"
        Me.CB_RpmVariable.RightToLeft = CType(resources.GetObject("CB_RpmVariable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_RpmVariable.Size = CType(resources.GetObject("CB_RpmVariable.Size"), System.Drawing.Size)
        Me.CB_RpmVariable.TabIndex = CType(resources.GetObject("CB_RpmVariable.TabIndex"), Integer)
        Me.CB_RpmVariable.Text = resources.GetString("CB_RpmVariable.Text")
        Me.CB_RpmVariable.TextAlign = CType(resources.GetObject("CB_RpmVariable.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_RpmVariable.Visible = CType(resources.GetObject("CB_RpmVariable.Visible"), Boolean)
        '
        'L_RpmMaxima
        '
        Me.L_RpmMaxima.AccessibleDescription = resources.GetString("L_RpmMaxima.AccessibleDescription")
        Me.L_RpmMaxima.AccessibleName = resources.GetString("L_RpmMaxima.AccessibleName")
        Me.L_RpmMaxima.Anchor = CType(resources.GetObject("L_RpmMaxima.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RpmMaxima.AutoSize = CType(resources.GetObject("L_RpmMaxima.AutoSize"), Boolean)
        Me.L_RpmMaxima.Dock = CType(resources.GetObject("L_RpmMaxima.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RpmMaxima.Enabled = CType(resources.GetObject("L_RpmMaxima.Enabled"), Boolean)
        Me.L_RpmMaxima.Font = CType(resources.GetObject("L_RpmMaxima.Font"), System.Drawing.Font)
        Me.L_RpmMaxima.Image = CType(resources.GetObject("L_RpmMaxima.Image"), System.Drawing.Image)
        Me.L_RpmMaxima.ImageAlign = CType(resources.GetObject("L_RpmMaxima.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmMaxima.ImageIndex = CType(resources.GetObject("L_RpmMaxima.ImageIndex"), Integer)
        Me.L_RpmMaxima.ImeMode = CType(resources.GetObject("L_RpmMaxima.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RpmMaxima.Location = CType(resources.GetObject("L_RpmMaxima.Location"), System.Drawing.Point)
        Me.L_RpmMaxima.Name = "L_RpmMaxima"
        Me.L_RpmMaxima.RightToLeft = CType(resources.GetObject("L_RpmMaxima.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RpmMaxima.Size = CType(resources.GetObject("L_RpmMaxima.Size"), System.Drawing.Size)
        Me.L_RpmMaxima.TabIndex = CType(resources.GetObject("L_RpmMaxima.TabIndex"), Integer)
        Me.L_RpmMaxima.Text = resources.GetString("L_RpmMaxima.Text")
        Me.L_RpmMaxima.TextAlign = CType(resources.GetObject("L_RpmMaxima.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmMaxima.Visible = CType(resources.GetObject("L_RpmMaxima.Visible"), Boolean)
        '
        'L_RpmMinima
        '
        Me.L_RpmMinima.AccessibleDescription = resources.GetString("L_RpmMinima.AccessibleDescription")
        Me.L_RpmMinima.AccessibleName = resources.GetString("L_RpmMinima.AccessibleName")
        Me.L_RpmMinima.Anchor = CType(resources.GetObject("L_RpmMinima.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RpmMinima.AutoSize = CType(resources.GetObject("L_RpmMinima.AutoSize"), Boolean)
        Me.L_RpmMinima.Dock = CType(resources.GetObject("L_RpmMinima.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RpmMinima.Enabled = CType(resources.GetObject("L_RpmMinima.Enabled"), Boolean)
        Me.L_RpmMinima.Font = CType(resources.GetObject("L_RpmMinima.Font"), System.Drawing.Font)
        Me.L_RpmMinima.Image = CType(resources.GetObject("L_RpmMinima.Image"), System.Drawing.Image)
        Me.L_RpmMinima.ImageAlign = CType(resources.GetObject("L_RpmMinima.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmMinima.ImageIndex = CType(resources.GetObject("L_RpmMinima.ImageIndex"), Integer)
        Me.L_RpmMinima.ImeMode = CType(resources.GetObject("L_RpmMinima.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RpmMinima.Location = CType(resources.GetObject("L_RpmMinima.Location"), System.Drawing.Point)
        Me.L_RpmMinima.Name = "L_RpmMinima"
        Me.L_RpmMinima.RightToLeft = CType(resources.GetObject("L_RpmMinima.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RpmMinima.Size = CType(resources.GetObject("L_RpmMinima.Size"), System.Drawing.Size)
        Me.L_RpmMinima.TabIndex = CType(resources.GetObject("L_RpmMinima.TabIndex"), Integer)
        Me.L_RpmMinima.Text = resources.GetString("L_RpmMinima.Text")
        Me.L_RpmMinima.TextAlign = CType(resources.GetObject("L_RpmMinima.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmMinima.Visible = CType(resources.GetObject("L_RpmMinima.Visible"), Boolean)
        '
        'L_RpmNominal
        '
        Me.L_RpmNominal.AccessibleDescription = resources.GetString("L_RpmNominal.AccessibleDescription")
        Me.L_RpmNominal.AccessibleName = resources.GetString("L_RpmNominal.AccessibleName")
        Me.L_RpmNominal.Anchor = CType(resources.GetObject("L_RpmNominal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RpmNominal.AutoSize = CType(resources.GetObject("L_RpmNominal.AutoSize"), Boolean)
        Me.L_RpmNominal.Dock = CType(resources.GetObject("L_RpmNominal.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RpmNominal.Enabled = CType(resources.GetObject("L_RpmNominal.Enabled"), Boolean)
        Me.L_RpmNominal.Font = CType(resources.GetObject("L_RpmNominal.Font"), System.Drawing.Font)
        Me.L_RpmNominal.Image = CType(resources.GetObject("L_RpmNominal.Image"), System.Drawing.Image)
        Me.L_RpmNominal.ImageAlign = CType(resources.GetObject("L_RpmNominal.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmNominal.ImageIndex = CType(resources.GetObject("L_RpmNominal.ImageIndex"), Integer)
        Me.L_RpmNominal.ImeMode = CType(resources.GetObject("L_RpmNominal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RpmNominal.Location = CType(resources.GetObject("L_RpmNominal.Location"), System.Drawing.Point)
        Me.L_RpmNominal.Name = "L_RpmNominal"
        Me.L_RpmNominal.RightToLeft = CType(resources.GetObject("L_RpmNominal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RpmNominal.Size = CType(resources.GetObject("L_RpmNominal.Size"), System.Drawing.Size)
        Me.L_RpmNominal.TabIndex = CType(resources.GetObject("L_RpmNominal.TabIndex"), Integer)
        Me.L_RpmNominal.Text = resources.GetString("L_RpmNominal.Text")
        Me.L_RpmNominal.TextAlign = CType(resources.GetObject("L_RpmNominal.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmNominal.Visible = CType(resources.GetObject("L_RpmNominal.Visible"), Boolean)
        '
        'TB_DatosTecnicos
        '
        Me.TB_DatosTecnicos.AcceptsReturn = True
        Me.TB_DatosTecnicos.AccessibleDescription = resources.GetString("TB_DatosTecnicos.AccessibleDescription")
        Me.TB_DatosTecnicos.AccessibleName = resources.GetString("TB_DatosTecnicos.AccessibleName")
        Me.TB_DatosTecnicos.Anchor = CType(resources.GetObject("TB_DatosTecnicos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_DatosTecnicos.AutoSize = CType(resources.GetObject("TB_DatosTecnicos.AutoSize"), Boolean)
        Me.TB_DatosTecnicos.BackgroundImage = CType(resources.GetObject("TB_DatosTecnicos.BackgroundImage"), System.Drawing.Image)
        Me.TB_DatosTecnicos.Dock = CType(resources.GetObject("TB_DatosTecnicos.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_DatosTecnicos.Enabled = CType(resources.GetObject("TB_DatosTecnicos.Enabled"), Boolean)
        Me.TB_DatosTecnicos.Font = CType(resources.GetObject("TB_DatosTecnicos.Font"), System.Drawing.Font)
        Me.TB_DatosTecnicos.ImeMode = CType(resources.GetObject("TB_DatosTecnicos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_DatosTecnicos.Location = CType(resources.GetObject("TB_DatosTecnicos.Location"), System.Drawing.Point)
        Me.TB_DatosTecnicos.MaxLength = CType(resources.GetObject("TB_DatosTecnicos.MaxLength"), Integer)
        Me.TB_DatosTecnicos.Multiline = CType(resources.GetObject("TB_DatosTecnicos.Multiline"), Boolean)
        Me.TB_DatosTecnicos.Name = "TB_DatosTecnicos"
        Me.TB_DatosTecnicos.PasswordChar = CType(resources.GetObject("TB_DatosTecnicos.PasswordChar"), Char)
        Me.TB_DatosTecnicos.RightToLeft = CType(resources.GetObject("TB_DatosTecnicos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_DatosTecnicos.ScrollBars = CType(resources.GetObject("TB_DatosTecnicos.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_DatosTecnicos.Size = CType(resources.GetObject("TB_DatosTecnicos.Size"), System.Drawing.Size)
        Me.TB_DatosTecnicos.TabIndex = CType(resources.GetObject("TB_DatosTecnicos.TabIndex"), Integer)
        Me.TB_DatosTecnicos.Text = resources.GetString("TB_DatosTecnicos.Text")
        Me.TB_DatosTecnicos.TextAlign = CType(resources.GetObject("TB_DatosTecnicos.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_DatosTecnicos.Visible = CType(resources.GetObject("TB_DatosTecnicos.Visible"), Boolean)
        Me.TB_DatosTecnicos.WordWrap = CType(resources.GetObject("TB_DatosTecnicos.WordWrap"), Boolean)
        '
        'TB_Descripcion
        '
        Me.TB_Descripcion.AcceptsReturn = True
        Me.TB_Descripcion.AccessibleDescription = resources.GetString("TB_Descripcion.AccessibleDescription")
        Me.TB_Descripcion.AccessibleName = resources.GetString("TB_Descripcion.AccessibleName")
        Me.TB_Descripcion.Anchor = CType(resources.GetObject("TB_Descripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Descripcion.AutoSize = CType(resources.GetObject("TB_Descripcion.AutoSize"), Boolean)
        Me.TB_Descripcion.BackgroundImage = CType(resources.GetObject("TB_Descripcion.BackgroundImage"), System.Drawing.Image)
        Me.TB_Descripcion.Dock = CType(resources.GetObject("TB_Descripcion.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Descripcion.Enabled = CType(resources.GetObject("TB_Descripcion.Enabled"), Boolean)
        Me.TB_Descripcion.Font = CType(resources.GetObject("TB_Descripcion.Font"), System.Drawing.Font)
        Me.TB_Descripcion.ImeMode = CType(resources.GetObject("TB_Descripcion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Descripcion.Location = CType(resources.GetObject("TB_Descripcion.Location"), System.Drawing.Point)
        Me.TB_Descripcion.MaxLength = CType(resources.GetObject("TB_Descripcion.MaxLength"), Integer)
        Me.TB_Descripcion.Multiline = CType(resources.GetObject("TB_Descripcion.Multiline"), Boolean)
        Me.TB_Descripcion.Name = "TB_Descripcion"
        Me.TB_Descripcion.PasswordChar = CType(resources.GetObject("TB_Descripcion.PasswordChar"), Char)
        Me.TB_Descripcion.RightToLeft = CType(resources.GetObject("TB_Descripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Descripcion.ScrollBars = CType(resources.GetObject("TB_Descripcion.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Descripcion.Size = CType(resources.GetObject("TB_Descripcion.Size"), System.Drawing.Size)
        Me.TB_Descripcion.TabIndex = CType(resources.GetObject("TB_Descripcion.TabIndex"), Integer)
        Me.TB_Descripcion.Text = resources.GetString("TB_Descripcion.Text")
        Me.TB_Descripcion.TextAlign = CType(resources.GetObject("TB_Descripcion.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Descripcion.Visible = CType(resources.GetObject("TB_Descripcion.Visible"), Boolean)
        Me.TB_Descripcion.WordWrap = CType(resources.GetObject("TB_Descripcion.WordWrap"), Boolean)
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackColor = System.Drawing.Color.Transparent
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
        'IL_TV
        '
        Me.IL_TV.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_TV.ImageSize = CType(resources.GetObject("IL_TV.ImageSize"), System.Drawing.Size)
        Me.IL_TV.ImageStream = CType(resources.GetObject("IL_TV.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_TV.TransparentColor = System.Drawing.Color.White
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
        'NB_Potencia
        '
        Me.NB_Potencia.AccessibleDescription = resources.GetString("NB_Potencia.AccessibleDescription")
        Me.NB_Potencia.AccessibleName = resources.GetString("NB_Potencia.AccessibleName")
        Me.NB_Potencia.Anchor = CType(resources.GetObject("NB_Potencia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Potencia.DecimalPlaces = 2
        Me.NB_Potencia.Dock = CType(resources.GetObject("NB_Potencia.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Potencia.Enabled = CType(resources.GetObject("NB_Potencia.Enabled"), Boolean)
        Me.NB_Potencia.Font = CType(resources.GetObject("NB_Potencia.Font"), System.Drawing.Font)
        Me.NB_Potencia.ImeMode = CType(resources.GetObject("NB_Potencia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Potencia.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Potencia.Location = CType(resources.GetObject("NB_Potencia.Location"), System.Drawing.Point)
        Me.NB_Potencia.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_Potencia.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NB_Potencia.Name = "NB_Potencia"
        Me.NB_Potencia.NullText = resources.GetString("NB_Potencia.NullText")
        Me.NB_Potencia.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Potencia.RightToLeft = CType(resources.GetObject("NB_Potencia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Potencia.Size = CType(resources.GetObject("NB_Potencia.Size"), System.Drawing.Size)
        Me.NB_Potencia.TabIndex = CType(resources.GetObject("NB_Potencia.TabIndex"), Integer)
        Me.NB_Potencia.Text = resources.GetString("NB_Potencia.Text")
        Me.NB_Potencia.TextAlign = CType(resources.GetObject("NB_Potencia.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Potencia.UpDownAlign = CType(resources.GetObject("NB_Potencia.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_Potencia.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Potencia.Visible = CType(resources.GetObject("NB_Potencia.Visible"), Boolean)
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
        'GB_Rpm
        '
        Me.GB_Rpm.AccessibleDescription = resources.GetString("GB_Rpm.AccessibleDescription")
        Me.GB_Rpm.AccessibleName = resources.GetString("GB_Rpm.AccessibleName")
        Me.GB_Rpm.Anchor = CType(resources.GetObject("GB_Rpm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Rpm.BackgroundImage = CType(resources.GetObject("GB_Rpm.BackgroundImage"), System.Drawing.Image)
        Me.GB_Rpm.Controls.Add(Me.NB_RpmMaxima)
        Me.GB_Rpm.Controls.Add(Me.NB_RpmMinima)
        Me.GB_Rpm.Controls.Add(Me.NB_RpmNominal)
        Me.GB_Rpm.Controls.Add(Me.L_RpmNominal)
        Me.GB_Rpm.Controls.Add(Me.CB_RpmVariable)
        Me.GB_Rpm.Controls.Add(Me.L_RpmMinima)
        Me.GB_Rpm.Controls.Add(Me.L_RpmMaxima)
        Me.GB_Rpm.Controls.Add(Me.L_RpmVariable)
        Me.GB_Rpm.Dock = CType(resources.GetObject("GB_Rpm.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Rpm.Enabled = CType(resources.GetObject("GB_Rpm.Enabled"), Boolean)
        Me.GB_Rpm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Rpm.Font = CType(resources.GetObject("GB_Rpm.Font"), System.Drawing.Font)
        Me.GB_Rpm.ImeMode = CType(resources.GetObject("GB_Rpm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Rpm.Location = CType(resources.GetObject("GB_Rpm.Location"), System.Drawing.Point)
        Me.GB_Rpm.Name = "GB_Rpm"
        Me.GB_Rpm.RightToLeft = CType(resources.GetObject("GB_Rpm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Rpm.Size = CType(resources.GetObject("GB_Rpm.Size"), System.Drawing.Size)
        Me.GB_Rpm.TabIndex = CType(resources.GetObject("GB_Rpm.TabIndex"), Integer)
        Me.GB_Rpm.TabStop = False
        Me.GB_Rpm.Text = resources.GetString("GB_Rpm.Text")
        Me.GB_Rpm.Visible = CType(resources.GetObject("GB_Rpm.Visible"), Boolean)
        '
        'NB_RpmMaxima
        '
        Me.NB_RpmMaxima.AccessibleDescription = resources.GetString("NB_RpmMaxima.AccessibleDescription")
        Me.NB_RpmMaxima.AccessibleName = resources.GetString("NB_RpmMaxima.AccessibleName")
        Me.NB_RpmMaxima.Anchor = CType(resources.GetObject("NB_RpmMaxima.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RpmMaxima.DecimalPlaces = 0
        Me.NB_RpmMaxima.Dock = CType(resources.GetObject("NB_RpmMaxima.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RpmMaxima.Enabled = CType(resources.GetObject("NB_RpmMaxima.Enabled"), Boolean)
        Me.NB_RpmMaxima.Font = CType(resources.GetObject("NB_RpmMaxima.Font"), System.Drawing.Font)
        Me.NB_RpmMaxima.ImeMode = CType(resources.GetObject("NB_RpmMaxima.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RpmMaxima.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmMaxima.Location = CType(resources.GetObject("NB_RpmMaxima.Location"), System.Drawing.Point)
        Me.NB_RpmMaxima.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.NB_RpmMaxima.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmMaxima.Name = "NB_RpmMaxima"
        Me.NB_RpmMaxima.NullText = resources.GetString("NB_RpmMaxima.NullText")
        Me.NB_RpmMaxima.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RpmMaxima.RightToLeft = CType(resources.GetObject("NB_RpmMaxima.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RpmMaxima.Size = CType(resources.GetObject("NB_RpmMaxima.Size"), System.Drawing.Size)
        Me.NB_RpmMaxima.TabIndex = CType(resources.GetObject("NB_RpmMaxima.TabIndex"), Integer)
        Me.NB_RpmMaxima.Text = resources.GetString("NB_RpmMaxima.Text")
        Me.NB_RpmMaxima.TextAlign = CType(resources.GetObject("NB_RpmMaxima.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RpmMaxima.UpDownAlign = CType(resources.GetObject("NB_RpmMaxima.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_RpmMaxima.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RpmMaxima.Visible = CType(resources.GetObject("NB_RpmMaxima.Visible"), Boolean)
        '
        'NB_RpmMinima
        '
        Me.NB_RpmMinima.AccessibleDescription = resources.GetString("NB_RpmMinima.AccessibleDescription")
        Me.NB_RpmMinima.AccessibleName = resources.GetString("NB_RpmMinima.AccessibleName")
        Me.NB_RpmMinima.Anchor = CType(resources.GetObject("NB_RpmMinima.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RpmMinima.DecimalPlaces = 0
        Me.NB_RpmMinima.Dock = CType(resources.GetObject("NB_RpmMinima.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RpmMinima.Enabled = CType(resources.GetObject("NB_RpmMinima.Enabled"), Boolean)
        Me.NB_RpmMinima.Font = CType(resources.GetObject("NB_RpmMinima.Font"), System.Drawing.Font)
        Me.NB_RpmMinima.ImeMode = CType(resources.GetObject("NB_RpmMinima.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RpmMinima.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmMinima.Location = CType(resources.GetObject("NB_RpmMinima.Location"), System.Drawing.Point)
        Me.NB_RpmMinima.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.NB_RpmMinima.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmMinima.Name = "NB_RpmMinima"
        Me.NB_RpmMinima.NullText = resources.GetString("NB_RpmMinima.NullText")
        Me.NB_RpmMinima.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RpmMinima.RightToLeft = CType(resources.GetObject("NB_RpmMinima.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RpmMinima.Size = CType(resources.GetObject("NB_RpmMinima.Size"), System.Drawing.Size)
        Me.NB_RpmMinima.TabIndex = CType(resources.GetObject("NB_RpmMinima.TabIndex"), Integer)
        Me.NB_RpmMinima.Text = resources.GetString("NB_RpmMinima.Text")
        Me.NB_RpmMinima.TextAlign = CType(resources.GetObject("NB_RpmMinima.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RpmMinima.UpDownAlign = CType(resources.GetObject("NB_RpmMinima.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_RpmMinima.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RpmMinima.Visible = CType(resources.GetObject("NB_RpmMinima.Visible"), Boolean)
        '
        'NB_RpmNominal
        '
        Me.NB_RpmNominal.AccessibleDescription = resources.GetString("NB_RpmNominal.AccessibleDescription")
        Me.NB_RpmNominal.AccessibleName = resources.GetString("NB_RpmNominal.AccessibleName")
        Me.NB_RpmNominal.Anchor = CType(resources.GetObject("NB_RpmNominal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RpmNominal.DecimalPlaces = 3
        Me.NB_RpmNominal.Dock = CType(resources.GetObject("NB_RpmNominal.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RpmNominal.Enabled = CType(resources.GetObject("NB_RpmNominal.Enabled"), Boolean)
        Me.NB_RpmNominal.Font = CType(resources.GetObject("NB_RpmNominal.Font"), System.Drawing.Font)
        Me.NB_RpmNominal.ImeMode = CType(resources.GetObject("NB_RpmNominal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RpmNominal.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmNominal.Location = CType(resources.GetObject("NB_RpmNominal.Location"), System.Drawing.Point)
        Me.NB_RpmNominal.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.NB_RpmNominal.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmNominal.Name = "NB_RpmNominal"
        Me.NB_RpmNominal.NullText = resources.GetString("NB_RpmNominal.NullText")
        Me.NB_RpmNominal.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RpmNominal.RightToLeft = CType(resources.GetObject("NB_RpmNominal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RpmNominal.Size = CType(resources.GetObject("NB_RpmNominal.Size"), System.Drawing.Size)
        Me.NB_RpmNominal.TabIndex = CType(resources.GetObject("NB_RpmNominal.TabIndex"), Integer)
        Me.NB_RpmNominal.Text = resources.GetString("NB_RpmNominal.Text")
        Me.NB_RpmNominal.TextAlign = CType(resources.GetObject("NB_RpmNominal.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RpmNominal.UpDownAlign = CType(resources.GetObject("NB_RpmNominal.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_RpmNominal.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RpmNominal.Visible = CType(resources.GetObject("NB_RpmNominal.Visible"), Boolean)
        '
        'L_RpmVariable
        '
        Me.L_RpmVariable.AccessibleDescription = resources.GetString("L_RpmVariable.AccessibleDescription")
        Me.L_RpmVariable.AccessibleName = resources.GetString("L_RpmVariable.AccessibleName")
        Me.L_RpmVariable.Anchor = CType(resources.GetObject("L_RpmVariable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RpmVariable.AutoSize = CType(resources.GetObject("L_RpmVariable.AutoSize"), Boolean)
        Me.L_RpmVariable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_RpmVariable.Dock = CType(resources.GetObject("L_RpmVariable.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RpmVariable.Enabled = CType(resources.GetObject("L_RpmVariable.Enabled"), Boolean)
        Me.L_RpmVariable.Font = CType(resources.GetObject("L_RpmVariable.Font"), System.Drawing.Font)
        Me.L_RpmVariable.Image = CType(resources.GetObject("L_RpmVariable.Image"), System.Drawing.Image)
        Me.L_RpmVariable.ImageAlign = CType(resources.GetObject("L_RpmVariable.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmVariable.ImageIndex = CType(resources.GetObject("L_RpmVariable.ImageIndex"), Integer)
        Me.L_RpmVariable.ImeMode = CType(resources.GetObject("L_RpmVariable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RpmVariable.Location = CType(resources.GetObject("L_RpmVariable.Location"), System.Drawing.Point)
        Me.L_RpmVariable.Name = "L_RpmVariable"
        Me.L_RpmVariable.RightToLeft = CType(resources.GetObject("L_RpmVariable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RpmVariable.Size = CType(resources.GetObject("L_RpmVariable.Size"), System.Drawing.Size)
        Me.L_RpmVariable.TabIndex = CType(resources.GetObject("L_RpmVariable.TabIndex"), Integer)
        Me.L_RpmVariable.Text = resources.GetString("L_RpmVariable.Text")
        Me.L_RpmVariable.TextAlign = CType(resources.GetObject("L_RpmVariable.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmVariable.Visible = CType(resources.GetObject("L_RpmVariable.Visible"), Boolean)
        '
        'GB_DatosTecnicos
        '
        Me.GB_DatosTecnicos.AccessibleDescription = resources.GetString("GB_DatosTecnicos.AccessibleDescription")
        Me.GB_DatosTecnicos.AccessibleName = resources.GetString("GB_DatosTecnicos.AccessibleName")
        Me.GB_DatosTecnicos.Anchor = CType(resources.GetObject("GB_DatosTecnicos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_DatosTecnicos.BackgroundImage = CType(resources.GetObject("GB_DatosTecnicos.BackgroundImage"), System.Drawing.Image)
        Me.GB_DatosTecnicos.Controls.Add(Me.TB_DatosTecnicos)
        Me.GB_DatosTecnicos.Dock = CType(resources.GetObject("GB_DatosTecnicos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_DatosTecnicos.Enabled = CType(resources.GetObject("GB_DatosTecnicos.Enabled"), Boolean)
        Me.GB_DatosTecnicos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_DatosTecnicos.Font = CType(resources.GetObject("GB_DatosTecnicos.Font"), System.Drawing.Font)
        Me.GB_DatosTecnicos.ImeMode = CType(resources.GetObject("GB_DatosTecnicos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_DatosTecnicos.Location = CType(resources.GetObject("GB_DatosTecnicos.Location"), System.Drawing.Point)
        Me.GB_DatosTecnicos.Name = "GB_DatosTecnicos"
        Me.GB_DatosTecnicos.RightToLeft = CType(resources.GetObject("GB_DatosTecnicos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_DatosTecnicos.Size = CType(resources.GetObject("GB_DatosTecnicos.Size"), System.Drawing.Size)
        Me.GB_DatosTecnicos.TabIndex = CType(resources.GetObject("GB_DatosTecnicos.TabIndex"), Integer)
        Me.GB_DatosTecnicos.TabStop = False
        Me.GB_DatosTecnicos.Text = resources.GetString("GB_DatosTecnicos.Text")
        Me.GB_DatosTecnicos.Visible = CType(resources.GetObject("GB_DatosTecnicos.Visible"), Boolean)
        '
        'GB_Descripcion
        '
        Me.GB_Descripcion.AccessibleDescription = resources.GetString("GB_Descripcion.AccessibleDescription")
        Me.GB_Descripcion.AccessibleName = resources.GetString("GB_Descripcion.AccessibleName")
        Me.GB_Descripcion.Anchor = CType(resources.GetObject("GB_Descripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Descripcion.BackgroundImage = CType(resources.GetObject("GB_Descripcion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Descripcion.Controls.Add(Me.TB_Descripcion)
        Me.GB_Descripcion.Dock = CType(resources.GetObject("GB_Descripcion.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Descripcion.Enabled = CType(resources.GetObject("GB_Descripcion.Enabled"), Boolean)
        Me.GB_Descripcion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Descripcion.Font = CType(resources.GetObject("GB_Descripcion.Font"), System.Drawing.Font)
        Me.GB_Descripcion.ImeMode = CType(resources.GetObject("GB_Descripcion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Descripcion.Location = CType(resources.GetObject("GB_Descripcion.Location"), System.Drawing.Point)
        Me.GB_Descripcion.Name = "GB_Descripcion"
        Me.GB_Descripcion.RightToLeft = CType(resources.GetObject("GB_Descripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Descripcion.Size = CType(resources.GetObject("GB_Descripcion.Size"), System.Drawing.Size)
        Me.GB_Descripcion.TabIndex = CType(resources.GetObject("GB_Descripcion.TabIndex"), Integer)
        Me.GB_Descripcion.TabStop = False
        Me.GB_Descripcion.Text = resources.GetString("GB_Descripcion.Text")
        Me.GB_Descripcion.Visible = CType(resources.GetObject("GB_Descripcion.Visible"), Boolean)
        '
        'TC_Maquina
        '
        Me.TC_Maquina.AccessibleDescription = resources.GetString("TC_Maquina.AccessibleDescription")
        Me.TC_Maquina.AccessibleName = resources.GetString("TC_Maquina.AccessibleName")
        Me.TC_Maquina.Alignment = CType(resources.GetObject("TC_Maquina.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Maquina.Anchor = CType(resources.GetObject("TC_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Maquina.Appearance = CType(resources.GetObject("TC_Maquina.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Maquina.BackgroundImage = CType(resources.GetObject("TC_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.TC_Maquina.Controls.Add(Me.TP_General)
        Me.TC_Maquina.Controls.Add(Me.TP_Frecuencias)
        Me.TC_Maquina.Controls.Add(Me.TP_Imagen)
        Me.TC_Maquina.Dock = CType(resources.GetObject("TC_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Maquina.Enabled = CType(resources.GetObject("TC_Maquina.Enabled"), Boolean)
        Me.TC_Maquina.Font = CType(resources.GetObject("TC_Maquina.Font"), System.Drawing.Font)
        Me.TC_Maquina.ImeMode = CType(resources.GetObject("TC_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Maquina.ItemSize = CType(resources.GetObject("TC_Maquina.ItemSize"), System.Drawing.Size)
        Me.TC_Maquina.Location = CType(resources.GetObject("TC_Maquina.Location"), System.Drawing.Point)
        Me.TC_Maquina.Name = "TC_Maquina"
        Me.TC_Maquina.Padding = CType(resources.GetObject("TC_Maquina.Padding"), System.Drawing.Point)
        Me.TC_Maquina.RightToLeft = CType(resources.GetObject("TC_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Maquina.SelectedIndex = 0
        Me.TC_Maquina.ShowToolTips = CType(resources.GetObject("TC_Maquina.ShowToolTips"), Boolean)
        Me.TC_Maquina.Size = CType(resources.GetObject("TC_Maquina.Size"), System.Drawing.Size)
        Me.TC_Maquina.TabIndex = CType(resources.GetObject("TC_Maquina.TabIndex"), Integer)
        Me.TC_Maquina.Text = resources.GetString("TC_Maquina.Text")
        Me.TC_Maquina.Visible = CType(resources.GetObject("TC_Maquina.Visible"), Boolean)
        '
        'TP_General
        '
        Me.TP_General.AccessibleDescription = resources.GetString("TP_General.AccessibleDescription")
        Me.TP_General.AccessibleName = resources.GetString("TP_General.AccessibleName")
        Me.TP_General.Anchor = CType(resources.GetObject("TP_General.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_General.AutoScroll = CType(resources.GetObject("TP_General.AutoScroll"), Boolean)
        Me.TP_General.AutoScrollMargin = CType(resources.GetObject("TP_General.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_General.AutoScrollMinSize = CType(resources.GetObject("TP_General.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_General.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_General.BackgroundImage = CType(resources.GetObject("TP_General.BackgroundImage"), System.Drawing.Image)
        Me.TP_General.Controls.Add(Me.GB_Descripcion)
        Me.TP_General.Controls.Add(Me.GB_DatosTecnicos)
        Me.TP_General.Controls.Add(Me.L_Fundacion)
        Me.TP_General.Controls.Add(Me.CB_Criticidad)
        Me.TP_General.Controls.Add(Me.CB_Fundacion)
        Me.TP_General.Controls.Add(Me.L_Criticidad)
        Me.TP_General.Controls.Add(Me.L_Potencia)
        Me.TP_General.Controls.Add(Me.GB_Rpm)
        Me.TP_General.Controls.Add(Me.TB_Nombre)
        Me.TP_General.Controls.Add(Me.L_Nombre)
        Me.TP_General.Controls.Add(Me.NB_Potencia)
        Me.TP_General.Dock = CType(resources.GetObject("TP_General.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_General.Enabled = CType(resources.GetObject("TP_General.Enabled"), Boolean)
        Me.TP_General.Font = CType(resources.GetObject("TP_General.Font"), System.Drawing.Font)
        Me.TP_General.ImageIndex = CType(resources.GetObject("TP_General.ImageIndex"), Integer)
        Me.TP_General.ImeMode = CType(resources.GetObject("TP_General.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_General.Location = CType(resources.GetObject("TP_General.Location"), System.Drawing.Point)
        Me.TP_General.Name = "TP_General"
        Me.TP_General.RightToLeft = CType(resources.GetObject("TP_General.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_General.Size = CType(resources.GetObject("TP_General.Size"), System.Drawing.Size)
        Me.TP_General.TabIndex = CType(resources.GetObject("TP_General.TabIndex"), Integer)
        Me.TP_General.Text = resources.GetString("TP_General.Text")
        Me.TP_General.ToolTipText = resources.GetString("TP_General.ToolTipText")
        Me.TP_General.Visible = CType(resources.GetObject("TP_General.Visible"), Boolean)
        '
        'TP_Frecuencias
        '
        Me.TP_Frecuencias.AccessibleDescription = resources.GetString("TP_Frecuencias.AccessibleDescription")
        Me.TP_Frecuencias.AccessibleName = resources.GetString("TP_Frecuencias.AccessibleName")
        Me.TP_Frecuencias.Anchor = CType(resources.GetObject("TP_Frecuencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Frecuencias.AutoScroll = CType(resources.GetObject("TP_Frecuencias.AutoScroll"), Boolean)
        Me.TP_Frecuencias.AutoScrollMargin = CType(resources.GetObject("TP_Frecuencias.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Frecuencias.AutoScrollMinSize = CType(resources.GetObject("TP_Frecuencias.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Frecuencias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Frecuencias.BackgroundImage = CType(resources.GetObject("TP_Frecuencias.BackgroundImage"), System.Drawing.Image)
        Me.TP_Frecuencias.Controls.Add(Me.B_Eliminar)
        Me.TP_Frecuencias.Controls.Add(Me.B_NuevaFrecuencia)
        Me.TP_Frecuencias.Controls.Add(Me.LV_Frecuencias)
        Me.TP_Frecuencias.Dock = CType(resources.GetObject("TP_Frecuencias.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Frecuencias.Enabled = CType(resources.GetObject("TP_Frecuencias.Enabled"), Boolean)
        Me.TP_Frecuencias.Font = CType(resources.GetObject("TP_Frecuencias.Font"), System.Drawing.Font)
        Me.TP_Frecuencias.ImageIndex = CType(resources.GetObject("TP_Frecuencias.ImageIndex"), Integer)
        Me.TP_Frecuencias.ImeMode = CType(resources.GetObject("TP_Frecuencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Frecuencias.Location = CType(resources.GetObject("TP_Frecuencias.Location"), System.Drawing.Point)
        Me.TP_Frecuencias.Name = "TP_Frecuencias"
        Me.TP_Frecuencias.RightToLeft = CType(resources.GetObject("TP_Frecuencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Frecuencias.Size = CType(resources.GetObject("TP_Frecuencias.Size"), System.Drawing.Size)
        Me.TP_Frecuencias.TabIndex = CType(resources.GetObject("TP_Frecuencias.TabIndex"), Integer)
        Me.TP_Frecuencias.Text = resources.GetString("TP_Frecuencias.Text")
        Me.TP_Frecuencias.ToolTipText = resources.GetString("TP_Frecuencias.ToolTipText")
        Me.TP_Frecuencias.Visible = CType(resources.GetObject("TP_Frecuencias.Visible"), Boolean)
        '
        'B_Eliminar
        '
        Me.B_Eliminar.AccessibleDescription = resources.GetString("B_Eliminar.AccessibleDescription")
        Me.B_Eliminar.AccessibleName = resources.GetString("B_Eliminar.AccessibleName")
        Me.B_Eliminar.Anchor = CType(resources.GetObject("B_Eliminar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Eliminar.BackgroundImage = CType(resources.GetObject("B_Eliminar.BackgroundImage"), System.Drawing.Image)
        Me.B_Eliminar.Dock = CType(resources.GetObject("B_Eliminar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Eliminar.Enabled = CType(resources.GetObject("B_Eliminar.Enabled"), Boolean)
        Me.B_Eliminar.FlatStyle = CType(resources.GetObject("B_Eliminar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Eliminar.Font = CType(resources.GetObject("B_Eliminar.Font"), System.Drawing.Font)
        Me.B_Eliminar.Image = CType(resources.GetObject("B_Eliminar.Image"), System.Drawing.Image)
        Me.B_Eliminar.ImageAlign = CType(resources.GetObject("B_Eliminar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Eliminar.ImageIndex = CType(resources.GetObject("B_Eliminar.ImageIndex"), Integer)
        Me.B_Eliminar.ImeMode = CType(resources.GetObject("B_Eliminar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Eliminar.Location = CType(resources.GetObject("B_Eliminar.Location"), System.Drawing.Point)
        Me.B_Eliminar.Name = "B_Eliminar"
        Me.B_Eliminar.RightToLeft = CType(resources.GetObject("B_Eliminar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Eliminar.Size = CType(resources.GetObject("B_Eliminar.Size"), System.Drawing.Size)
        Me.B_Eliminar.TabIndex = CType(resources.GetObject("B_Eliminar.TabIndex"), Integer)
        Me.B_Eliminar.Text = resources.GetString("B_Eliminar.Text")
        Me.B_Eliminar.TextAlign = CType(resources.GetObject("B_Eliminar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Eliminar.Visible = CType(resources.GetObject("B_Eliminar.Visible"), Boolean)
        '
        'B_NuevaFrecuencia
        '
        Me.B_NuevaFrecuencia.AccessibleDescription = resources.GetString("B_NuevaFrecuencia.AccessibleDescription")
        Me.B_NuevaFrecuencia.AccessibleName = resources.GetString("B_NuevaFrecuencia.AccessibleName")
        Me.B_NuevaFrecuencia.Anchor = CType(resources.GetObject("B_NuevaFrecuencia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_NuevaFrecuencia.BackgroundImage = CType(resources.GetObject("B_NuevaFrecuencia.BackgroundImage"), System.Drawing.Image)
        Me.B_NuevaFrecuencia.Dock = CType(resources.GetObject("B_NuevaFrecuencia.Dock"), System.Windows.Forms.DockStyle)
        Me.B_NuevaFrecuencia.Enabled = CType(resources.GetObject("B_NuevaFrecuencia.Enabled"), Boolean)
        Me.B_NuevaFrecuencia.FlatStyle = CType(resources.GetObject("B_NuevaFrecuencia.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_NuevaFrecuencia.Font = CType(resources.GetObject("B_NuevaFrecuencia.Font"), System.Drawing.Font)
        Me.B_NuevaFrecuencia.Image = CType(resources.GetObject("B_NuevaFrecuencia.Image"), System.Drawing.Image)
        Me.B_NuevaFrecuencia.ImageAlign = CType(resources.GetObject("B_NuevaFrecuencia.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_NuevaFrecuencia.ImageIndex = CType(resources.GetObject("B_NuevaFrecuencia.ImageIndex"), Integer)
        Me.B_NuevaFrecuencia.ImeMode = CType(resources.GetObject("B_NuevaFrecuencia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_NuevaFrecuencia.Location = CType(resources.GetObject("B_NuevaFrecuencia.Location"), System.Drawing.Point)
        Me.B_NuevaFrecuencia.Name = "B_NuevaFrecuencia"
        Me.B_NuevaFrecuencia.RightToLeft = CType(resources.GetObject("B_NuevaFrecuencia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_NuevaFrecuencia.Size = CType(resources.GetObject("B_NuevaFrecuencia.Size"), System.Drawing.Size)
        Me.B_NuevaFrecuencia.TabIndex = CType(resources.GetObject("B_NuevaFrecuencia.TabIndex"), Integer)
        Me.B_NuevaFrecuencia.Text = resources.GetString("B_NuevaFrecuencia.Text")
        Me.B_NuevaFrecuencia.TextAlign = CType(resources.GetObject("B_NuevaFrecuencia.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_NuevaFrecuencia.Visible = CType(resources.GetObject("B_NuevaFrecuencia.Visible"), Boolean)
        '
        'LV_Frecuencias
        '
        Me.LV_Frecuencias.AccessibleDescription = resources.GetString("LV_Frecuencias.AccessibleDescription")
        Me.LV_Frecuencias.AccessibleName = resources.GetString("LV_Frecuencias.AccessibleName")
        Me.LV_Frecuencias.Alignment = CType(resources.GetObject("LV_Frecuencias.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Frecuencias.Anchor = CType(resources.GetObject("LV_Frecuencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Frecuencias.BackgroundImage = CType(resources.GetObject("LV_Frecuencias.BackgroundImage"), System.Drawing.Image)
        Me.LV_Frecuencias.ContextMenu = Me.CM_Frecuencias
        Me.LV_Frecuencias.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.C_Nombre, Me.C_RpmDep, Me.C_Valor})
        Me.LV_Frecuencias.Dock = CType(resources.GetObject("LV_Frecuencias.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Frecuencias.Enabled = CType(resources.GetObject("LV_Frecuencias.Enabled"), Boolean)
        Me.LV_Frecuencias.Font = CType(resources.GetObject("LV_Frecuencias.Font"), System.Drawing.Font)
        Me.LV_Frecuencias.FullRowSelect = True
        Me.LV_Frecuencias.ImeMode = CType(resources.GetObject("LV_Frecuencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Frecuencias.LabelWrap = CType(resources.GetObject("LV_Frecuencias.LabelWrap"), Boolean)
        Me.LV_Frecuencias.Location = CType(resources.GetObject("LV_Frecuencias.Location"), System.Drawing.Point)
        Me.LV_Frecuencias.Name = "LV_Frecuencias"
        Me.LV_Frecuencias.RightToLeft = CType(resources.GetObject("LV_Frecuencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Frecuencias.Size = CType(resources.GetObject("LV_Frecuencias.Size"), System.Drawing.Size)
        Me.LV_Frecuencias.TabIndex = CType(resources.GetObject("LV_Frecuencias.TabIndex"), Integer)
        Me.LV_Frecuencias.Text = resources.GetString("LV_Frecuencias.Text")
        Me.LV_Frecuencias.View = System.Windows.Forms.View.Details
        Me.LV_Frecuencias.Visible = CType(resources.GetObject("LV_Frecuencias.Visible"), Boolean)
        '
        'C_Nombre
        '
        Me.C_Nombre.Text = resources.GetString("C_Nombre.Text")
        Me.C_Nombre.TextAlign = CType(resources.GetObject("C_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C_Nombre.Width = CType(resources.GetObject("C_Nombre.Width"), Integer)
        '
        'C_RpmDep
        '
        Me.C_RpmDep.Text = resources.GetString("C_RpmDep.Text")
        Me.C_RpmDep.TextAlign = CType(resources.GetObject("C_RpmDep.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C_RpmDep.Width = CType(resources.GetObject("C_RpmDep.Width"), Integer)
        '
        'C_Valor
        '
        Me.C_Valor.Text = resources.GetString("C_Valor.Text")
        Me.C_Valor.TextAlign = CType(resources.GetObject("C_Valor.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C_Valor.Width = CType(resources.GetObject("C_Valor.Width"), Integer)
        '
        'TP_Imagen
        '
        Me.TP_Imagen.AccessibleDescription = resources.GetString("TP_Imagen.AccessibleDescription")
        Me.TP_Imagen.AccessibleName = resources.GetString("TP_Imagen.AccessibleName")
        Me.TP_Imagen.Anchor = CType(resources.GetObject("TP_Imagen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Imagen.AutoScroll = CType(resources.GetObject("TP_Imagen.AutoScroll"), Boolean)
        Me.TP_Imagen.AutoScrollMargin = CType(resources.GetObject("TP_Imagen.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Imagen.AutoScrollMinSize = CType(resources.GetObject("TP_Imagen.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Imagen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Imagen.BackgroundImage = CType(resources.GetObject("TP_Imagen.BackgroundImage"), System.Drawing.Image)
        Me.TP_Imagen.Controls.Add(Me.B_QuitarImagen)
        Me.TP_Imagen.Controls.Add(Me.P_Muestra)
        Me.TP_Imagen.Controls.Add(Me.B_Examinar)
        Me.TP_Imagen.Dock = CType(resources.GetObject("TP_Imagen.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Imagen.Enabled = CType(resources.GetObject("TP_Imagen.Enabled"), Boolean)
        Me.TP_Imagen.Font = CType(resources.GetObject("TP_Imagen.Font"), System.Drawing.Font)
        Me.TP_Imagen.ImageIndex = CType(resources.GetObject("TP_Imagen.ImageIndex"), Integer)
        Me.TP_Imagen.ImeMode = CType(resources.GetObject("TP_Imagen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Imagen.Location = CType(resources.GetObject("TP_Imagen.Location"), System.Drawing.Point)
        Me.TP_Imagen.Name = "TP_Imagen"
        Me.TP_Imagen.RightToLeft = CType(resources.GetObject("TP_Imagen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Imagen.Size = CType(resources.GetObject("TP_Imagen.Size"), System.Drawing.Size)
        Me.TP_Imagen.TabIndex = CType(resources.GetObject("TP_Imagen.TabIndex"), Integer)
        Me.TP_Imagen.Text = resources.GetString("TP_Imagen.Text")
        Me.TP_Imagen.ToolTipText = resources.GetString("TP_Imagen.ToolTipText")
        Me.TP_Imagen.Visible = CType(resources.GetObject("TP_Imagen.Visible"), Boolean)
        '
        'B_QuitarImagen
        '
        Me.B_QuitarImagen.AccessibleDescription = resources.GetString("B_QuitarImagen.AccessibleDescription")
        Me.B_QuitarImagen.AccessibleName = resources.GetString("B_QuitarImagen.AccessibleName")
        Me.B_QuitarImagen.Anchor = CType(resources.GetObject("B_QuitarImagen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_QuitarImagen.BackgroundImage = CType(resources.GetObject("B_QuitarImagen.BackgroundImage"), System.Drawing.Image)
        Me.B_QuitarImagen.Dock = CType(resources.GetObject("B_QuitarImagen.Dock"), System.Windows.Forms.DockStyle)
        Me.B_QuitarImagen.Enabled = CType(resources.GetObject("B_QuitarImagen.Enabled"), Boolean)
        Me.B_QuitarImagen.FlatStyle = CType(resources.GetObject("B_QuitarImagen.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_QuitarImagen.Font = CType(resources.GetObject("B_QuitarImagen.Font"), System.Drawing.Font)
        Me.B_QuitarImagen.Image = CType(resources.GetObject("B_QuitarImagen.Image"), System.Drawing.Image)
        Me.B_QuitarImagen.ImageAlign = CType(resources.GetObject("B_QuitarImagen.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_QuitarImagen.ImageIndex = CType(resources.GetObject("B_QuitarImagen.ImageIndex"), Integer)
        Me.B_QuitarImagen.ImeMode = CType(resources.GetObject("B_QuitarImagen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_QuitarImagen.Location = CType(resources.GetObject("B_QuitarImagen.Location"), System.Drawing.Point)
        Me.B_QuitarImagen.Name = "B_QuitarImagen"
        Me.B_QuitarImagen.RightToLeft = CType(resources.GetObject("B_QuitarImagen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_QuitarImagen.Size = CType(resources.GetObject("B_QuitarImagen.Size"), System.Drawing.Size)
        Me.B_QuitarImagen.TabIndex = CType(resources.GetObject("B_QuitarImagen.TabIndex"), Integer)
        Me.B_QuitarImagen.Text = resources.GetString("B_QuitarImagen.Text")
        Me.B_QuitarImagen.TextAlign = CType(resources.GetObject("B_QuitarImagen.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_QuitarImagen.Visible = CType(resources.GetObject("B_QuitarImagen.Visible"), Boolean)
        '
        'P_Muestra
        '
        Me.P_Muestra.AccessibleDescription = resources.GetString("P_Muestra.AccessibleDescription")
        Me.P_Muestra.AccessibleName = resources.GetString("P_Muestra.AccessibleName")
        Me.P_Muestra.AllowDrop = True
        Me.P_Muestra.Anchor = CType(resources.GetObject("P_Muestra.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Muestra.AutoScroll = CType(resources.GetObject("P_Muestra.AutoScroll"), Boolean)
        Me.P_Muestra.AutoScrollMargin = CType(resources.GetObject("P_Muestra.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Muestra.AutoScrollMinSize = CType(resources.GetObject("P_Muestra.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Muestra.BackgroundImage = CType(resources.GetObject("P_Muestra.BackgroundImage"), System.Drawing.Image)
        Me.P_Muestra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Muestra.Controls.Add(Me.PB_Imagen)
        Me.P_Muestra.Dock = CType(resources.GetObject("P_Muestra.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Muestra.Enabled = CType(resources.GetObject("P_Muestra.Enabled"), Boolean)
        Me.P_Muestra.Font = CType(resources.GetObject("P_Muestra.Font"), System.Drawing.Font)
        Me.P_Muestra.ImeMode = CType(resources.GetObject("P_Muestra.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Muestra.Location = CType(resources.GetObject("P_Muestra.Location"), System.Drawing.Point)
        Me.P_Muestra.Name = "P_Muestra"
        Me.P_Muestra.RightToLeft = CType(resources.GetObject("P_Muestra.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Muestra.Size = CType(resources.GetObject("P_Muestra.Size"), System.Drawing.Size)
        Me.P_Muestra.TabIndex = CType(resources.GetObject("P_Muestra.TabIndex"), Integer)
        Me.P_Muestra.Text = resources.GetString("P_Muestra.Text")
        Me.P_Muestra.Visible = CType(resources.GetObject("P_Muestra.Visible"), Boolean)
        '
        'PB_Imagen
        '
        Me.PB_Imagen.AccessibleDescription = resources.GetString("PB_Imagen.AccessibleDescription")
        Me.PB_Imagen.AccessibleName = resources.GetString("PB_Imagen.AccessibleName")
        Me.PB_Imagen.Anchor = CType(resources.GetObject("PB_Imagen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Imagen.BackgroundImage = CType(resources.GetObject("PB_Imagen.BackgroundImage"), System.Drawing.Image)
        Me.PB_Imagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_Imagen.Dock = CType(resources.GetObject("PB_Imagen.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Imagen.Enabled = CType(resources.GetObject("PB_Imagen.Enabled"), Boolean)
        Me.PB_Imagen.Font = CType(resources.GetObject("PB_Imagen.Font"), System.Drawing.Font)
        Me.PB_Imagen.Image = CType(resources.GetObject("PB_Imagen.Image"), System.Drawing.Image)
        Me.PB_Imagen.ImeMode = CType(resources.GetObject("PB_Imagen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Imagen.Location = CType(resources.GetObject("PB_Imagen.Location"), System.Drawing.Point)
        Me.PB_Imagen.Name = "PB_Imagen"
        Me.PB_Imagen.RightToLeft = CType(resources.GetObject("PB_Imagen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Imagen.Size = CType(resources.GetObject("PB_Imagen.Size"), System.Drawing.Size)
        Me.PB_Imagen.SizeMode = CType(resources.GetObject("PB_Imagen.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Imagen.TabIndex = CType(resources.GetObject("PB_Imagen.TabIndex"), Integer)
        Me.PB_Imagen.TabStop = False
        Me.PB_Imagen.Text = resources.GetString("PB_Imagen.Text")
        Me.PB_Imagen.Visible = CType(resources.GetObject("PB_Imagen.Visible"), Boolean)
        '
        'B_Examinar
        '
        Me.B_Examinar.AccessibleDescription = resources.GetString("B_Examinar.AccessibleDescription")
        Me.B_Examinar.AccessibleName = resources.GetString("B_Examinar.AccessibleName")
        Me.B_Examinar.Anchor = CType(resources.GetObject("B_Examinar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Examinar.BackgroundImage = CType(resources.GetObject("B_Examinar.BackgroundImage"), System.Drawing.Image)
        Me.B_Examinar.Dock = CType(resources.GetObject("B_Examinar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Examinar.Enabled = CType(resources.GetObject("B_Examinar.Enabled"), Boolean)
        Me.B_Examinar.FlatStyle = CType(resources.GetObject("B_Examinar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Examinar.Font = CType(resources.GetObject("B_Examinar.Font"), System.Drawing.Font)
        Me.B_Examinar.Image = CType(resources.GetObject("B_Examinar.Image"), System.Drawing.Image)
        Me.B_Examinar.ImageAlign = CType(resources.GetObject("B_Examinar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Examinar.ImageIndex = CType(resources.GetObject("B_Examinar.ImageIndex"), Integer)
        Me.B_Examinar.ImeMode = CType(resources.GetObject("B_Examinar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Examinar.Location = CType(resources.GetObject("B_Examinar.Location"), System.Drawing.Point)
        Me.B_Examinar.Name = "B_Examinar"
        Me.B_Examinar.RightToLeft = CType(resources.GetObject("B_Examinar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Examinar.Size = CType(resources.GetObject("B_Examinar.Size"), System.Drawing.Size)
        Me.B_Examinar.TabIndex = CType(resources.GetObject("B_Examinar.TabIndex"), Integer)
        Me.B_Examinar.Text = resources.GetString("B_Examinar.Text")
        Me.B_Examinar.TextAlign = CType(resources.GetObject("B_Examinar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Examinar.Visible = CType(resources.GetObject("B_Examinar.Visible"), Boolean)
        '
        'IL_Imagenes
        '
        Me.IL_Imagenes.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Imagenes.ImageSize = CType(resources.GetObject("IL_Imagenes.ImageSize"), System.Drawing.Size)
        Me.IL_Imagenes.ImageStream = CType(resources.GetObject("IL_Imagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Imagenes.TransparentColor = System.Drawing.Color.White
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = resources.GetString("OpenFileDialog.Filter")
        Me.OpenFileDialog.Title = resources.GetString("OpenFileDialog.Title")
        '
        'CM_Frecuencias
        '
        Me.CM_Frecuencias.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_EliminarFrec})
        Me.CM_Frecuencias.RightToLeft = CType(resources.GetObject("CM_Frecuencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_EliminarFrec
        '
        Me.MI_EliminarFrec.Enabled = CType(resources.GetObject("MI_EliminarFrec.Enabled"), Boolean)
        Me.MI_EliminarFrec.Index = 0
        Me.MI_EliminarFrec.Shortcut = CType(resources.GetObject("MI_EliminarFrec.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EliminarFrec.ShowShortcut = CType(resources.GetObject("MI_EliminarFrec.ShowShortcut"), Boolean)
        Me.MI_EliminarFrec.Text = resources.GetString("MI_EliminarFrec.Text")
        Me.MI_EliminarFrec.Visible = CType(resources.GetObject("MI_EliminarFrec.Visible"), Boolean)
        '
        'FormMaquina
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.TC_Maquina)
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
        Me.Name = "FormMaquina"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB_Rpm.ResumeLayout(False)
        Me.GB_DatosTecnicos.ResumeLayout(False)
        Me.GB_Descripcion.ResumeLayout(False)
        Me.TC_Maquina.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.TP_Frecuencias.ResumeLayout(False)
        Me.TP_Imagen.ResumeLayout(False)
        Me.P_Muestra.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
