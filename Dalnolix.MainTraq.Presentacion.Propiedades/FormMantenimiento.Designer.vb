<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMantenimiento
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
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents DTP_Fecha As System.Windows.Forms.DateTimePicker
    Private WithEvents L_Fecha As System.Windows.Forms.Label
    Private WithEvents TB_Titulo As System.Windows.Forms.TextBox
    Friend WithEvents GB_Descripcion As System.Windows.Forms.GroupBox
    Private WithEvents TB_Descripcion As System.Windows.Forms.TextBox
    Private WithEvents Archivero As Archivero.ArchiveroControl
    Private WithEvents P_Diagnosticos As System.Windows.Forms.Panel
    Private WithEvents TC_Mantenimientos As System.Windows.Forms.TabControl
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents TP_Adjuntos As System.Windows.Forms.TabPage
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMantenimiento))
        Me.DTP_Fecha = New System.Windows.Forms.DateTimePicker
        Me.L_Fecha = New System.Windows.Forms.Label
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Diagnosticos = New System.Windows.Forms.Panel
        Me.GB_Descripcion = New System.Windows.Forms.GroupBox
        Me.TB_Descripcion = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.TB_Titulo = New System.Windows.Forms.TextBox
        Me.Archivero = New Archivero.ArchiveroControl
        Me.TC_Mantenimientos = New System.Windows.Forms.TabControl
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.TP_Adjuntos = New System.Windows.Forms.TabPage
        Me.P_Diagnosticos.SuspendLayout()
        Me.GB_Descripcion.SuspendLayout()
        Me.TC_Mantenimientos.SuspendLayout()
        Me.TP_General.SuspendLayout()
        Me.TP_Adjuntos.SuspendLayout()
        Me.SuspendLayout()
        '
        'DTP_Fecha
        '
        Me.DTP_Fecha.AccessibleDescription = resources.GetString("DTP_Fecha.AccessibleDescription")
        Me.DTP_Fecha.AccessibleName = resources.GetString("DTP_Fecha.AccessibleName")
        Me.DTP_Fecha.Anchor = CType(resources.GetObject("DTP_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Fecha.BackgroundImage = CType(resources.GetObject("DTP_Fecha.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Fecha.CalendarFont = CType(resources.GetObject("DTP_Fecha.CalendarFont"), System.Drawing.Font)
        Me.DTP_Fecha.Dock = CType(resources.GetObject("DTP_Fecha.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Fecha.DropDownAlign = CType(resources.GetObject("DTP_Fecha.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Fecha.Enabled = CType(resources.GetObject("DTP_Fecha.Enabled"), Boolean)
        Me.DTP_Fecha.Font = CType(resources.GetObject("DTP_Fecha.Font"), System.Drawing.Font)
        Me.DTP_Fecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP_Fecha.ImeMode = CType(resources.GetObject("DTP_Fecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Fecha.Location = CType(resources.GetObject("DTP_Fecha.Location"), System.Drawing.Point)
        Me.DTP_Fecha.Name = "DTP_Fecha"
        Me.DTP_Fecha.RightToLeft = CType(resources.GetObject("DTP_Fecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Fecha.Size = CType(resources.GetObject("DTP_Fecha.Size"), System.Drawing.Size)
        Me.DTP_Fecha.TabIndex = CType(resources.GetObject("DTP_Fecha.TabIndex"), Integer)
        Me.DTP_Fecha.Visible = CType(resources.GetObject("DTP_Fecha.Visible"), Boolean)
        '
        'L_Fecha
        '
        Me.L_Fecha.AccessibleDescription = resources.GetString("L_Fecha.AccessibleDescription")
        Me.L_Fecha.AccessibleName = resources.GetString("L_Fecha.AccessibleName")
        Me.L_Fecha.Anchor = CType(resources.GetObject("L_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fecha.AutoSize = CType(resources.GetObject("L_Fecha.AutoSize"), Boolean)
        Me.L_Fecha.Dock = CType(resources.GetObject("L_Fecha.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fecha.Enabled = CType(resources.GetObject("L_Fecha.Enabled"), Boolean)
        Me.L_Fecha.Font = CType(resources.GetObject("L_Fecha.Font"), System.Drawing.Font)
        Me.L_Fecha.Image = CType(resources.GetObject("L_Fecha.Image"), System.Drawing.Image)
        Me.L_Fecha.ImageAlign = CType(resources.GetObject("L_Fecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fecha.ImageIndex = CType(resources.GetObject("L_Fecha.ImageIndex"), Integer)
        Me.L_Fecha.ImeMode = CType(resources.GetObject("L_Fecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fecha.Location = CType(resources.GetObject("L_Fecha.Location"), System.Drawing.Point)
        Me.L_Fecha.Name = "L_Fecha"
        Me.L_Fecha.RightToLeft = CType(resources.GetObject("L_Fecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fecha.Size = CType(resources.GetObject("L_Fecha.Size"), System.Drawing.Size)
        Me.L_Fecha.TabIndex = CType(resources.GetObject("L_Fecha.TabIndex"), Integer)
        Me.L_Fecha.Text = resources.GetString("L_Fecha.Text")
        Me.L_Fecha.TextAlign = CType(resources.GetObject("L_Fecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fecha.Visible = CType(resources.GetObject("L_Fecha.Visible"), Boolean)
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
        'P_Diagnosticos
        '
        Me.P_Diagnosticos.AccessibleDescription = resources.GetString("P_Diagnosticos.AccessibleDescription")
        Me.P_Diagnosticos.AccessibleName = resources.GetString("P_Diagnosticos.AccessibleName")
        Me.P_Diagnosticos.Anchor = CType(resources.GetObject("P_Diagnosticos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Diagnosticos.AutoScroll = CType(resources.GetObject("P_Diagnosticos.AutoScroll"), Boolean)
        Me.P_Diagnosticos.AutoScrollMargin = CType(resources.GetObject("P_Diagnosticos.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Diagnosticos.AutoScrollMinSize = CType(resources.GetObject("P_Diagnosticos.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Diagnosticos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Diagnosticos.BackgroundImage = CType(resources.GetObject("P_Diagnosticos.BackgroundImage"), System.Drawing.Image)
        Me.P_Diagnosticos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Diagnosticos.Controls.Add(Me.GB_Descripcion)
        Me.P_Diagnosticos.Controls.Add(Me.L_Fecha)
        Me.P_Diagnosticos.Controls.Add(Me.L_Nombre)
        Me.P_Diagnosticos.Controls.Add(Me.TB_Titulo)
        Me.P_Diagnosticos.Controls.Add(Me.DTP_Fecha)
        Me.P_Diagnosticos.Dock = CType(resources.GetObject("P_Diagnosticos.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Diagnosticos.Enabled = CType(resources.GetObject("P_Diagnosticos.Enabled"), Boolean)
        Me.P_Diagnosticos.Font = CType(resources.GetObject("P_Diagnosticos.Font"), System.Drawing.Font)
        Me.P_Diagnosticos.ImeMode = CType(resources.GetObject("P_Diagnosticos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Diagnosticos.Location = CType(resources.GetObject("P_Diagnosticos.Location"), System.Drawing.Point)
        Me.P_Diagnosticos.Name = "P_Diagnosticos"
        Me.P_Diagnosticos.RightToLeft = CType(resources.GetObject("P_Diagnosticos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Diagnosticos.Size = CType(resources.GetObject("P_Diagnosticos.Size"), System.Drawing.Size)
        Me.P_Diagnosticos.TabIndex = CType(resources.GetObject("P_Diagnosticos.TabIndex"), Integer)
        Me.P_Diagnosticos.Text = resources.GetString("P_Diagnosticos.Text")
        Me.P_Diagnosticos.Visible = CType(resources.GetObject("P_Diagnosticos.Visible"), Boolean)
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
        'TB_Titulo
        '
        Me.TB_Titulo.AccessibleDescription = resources.GetString("TB_Titulo.AccessibleDescription")
        Me.TB_Titulo.AccessibleName = resources.GetString("TB_Titulo.AccessibleName")
        Me.TB_Titulo.Anchor = CType(resources.GetObject("TB_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Titulo.AutoSize = CType(resources.GetObject("TB_Titulo.AutoSize"), Boolean)
        Me.TB_Titulo.BackgroundImage = CType(resources.GetObject("TB_Titulo.BackgroundImage"), System.Drawing.Image)
        Me.TB_Titulo.Dock = CType(resources.GetObject("TB_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Titulo.Enabled = CType(resources.GetObject("TB_Titulo.Enabled"), Boolean)
        Me.TB_Titulo.Font = CType(resources.GetObject("TB_Titulo.Font"), System.Drawing.Font)
        Me.TB_Titulo.ImeMode = CType(resources.GetObject("TB_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Titulo.Location = CType(resources.GetObject("TB_Titulo.Location"), System.Drawing.Point)
        Me.TB_Titulo.MaxLength = CType(resources.GetObject("TB_Titulo.MaxLength"), Integer)
        Me.TB_Titulo.Multiline = CType(resources.GetObject("TB_Titulo.Multiline"), Boolean)
        Me.TB_Titulo.Name = "TB_Titulo"
        Me.TB_Titulo.PasswordChar = CType(resources.GetObject("TB_Titulo.PasswordChar"), Char)
        Me.TB_Titulo.RightToLeft = CType(resources.GetObject("TB_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Titulo.ScrollBars = CType(resources.GetObject("TB_Titulo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Titulo.Size = CType(resources.GetObject("TB_Titulo.Size"), System.Drawing.Size)
        Me.TB_Titulo.TabIndex = CType(resources.GetObject("TB_Titulo.TabIndex"), Integer)
        Me.TB_Titulo.Text = resources.GetString("TB_Titulo.Text")
        Me.TB_Titulo.TextAlign = CType(resources.GetObject("TB_Titulo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Titulo.Visible = CType(resources.GetObject("TB_Titulo.Visible"), Boolean)
        Me.TB_Titulo.WordWrap = CType(resources.GetObject("TB_Titulo.WordWrap"), Boolean)
        '
        'Archivero
        '
        Me.Archivero.AccessibleDescription = resources.GetString("Archivero.AccessibleDescription")
        Me.Archivero.AccessibleName = resources.GetString("Archivero.AccessibleName")
        Me.Archivero.Anchor = CType(resources.GetObject("Archivero.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Archivero.AutoScroll = CType(resources.GetObject("Archivero.AutoScroll"), Boolean)
        Me.Archivero.AutoScrollMargin = CType(resources.GetObject("Archivero.AutoScrollMargin"), System.Drawing.Size)
        Me.Archivero.AutoScrollMinSize = CType(resources.GetObject("Archivero.AutoScrollMinSize"), System.Drawing.Size)
        Me.Archivero.BackgroundImage = CType(resources.GetObject("Archivero.BackgroundImage"), System.Drawing.Image)
        Me.Archivero.Cajon = Nothing
        Me.Archivero.Carpeta = Nothing
        Me.Archivero.CarpetaRaiz = Nothing
        Me.Archivero.Dock = CType(resources.GetObject("Archivero.Dock"), System.Windows.Forms.DockStyle)
        Me.Archivero.Enabled = CType(resources.GetObject("Archivero.Enabled"), Boolean)
        Me.Archivero.Font = CType(resources.GetObject("Archivero.Font"), System.Drawing.Font)
        Me.Archivero.ImeMode = CType(resources.GetObject("Archivero.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Archivero.Location = CType(resources.GetObject("Archivero.Location"), System.Drawing.Point)
        Me.Archivero.Name = "Archivero"
        Me.Archivero.Path = Nothing
        Me.Archivero.RightToLeft = CType(resources.GetObject("Archivero.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Archivero.Size = CType(resources.GetObject("Archivero.Size"), System.Drawing.Size)
        Me.Archivero.SoloLectura = False
        Me.Archivero.TabIndex = CType(resources.GetObject("Archivero.TabIndex"), Integer)
        Me.Archivero.Visible = CType(resources.GetObject("Archivero.Visible"), Boolean)
        '
        'TC_Mantenimientos
        '
        Me.TC_Mantenimientos.AccessibleDescription = resources.GetString("TC_Mantenimientos.AccessibleDescription")
        Me.TC_Mantenimientos.AccessibleName = resources.GetString("TC_Mantenimientos.AccessibleName")
        Me.TC_Mantenimientos.Alignment = CType(resources.GetObject("TC_Mantenimientos.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Mantenimientos.Anchor = CType(resources.GetObject("TC_Mantenimientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Mantenimientos.Appearance = CType(resources.GetObject("TC_Mantenimientos.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Mantenimientos.BackgroundImage = CType(resources.GetObject("TC_Mantenimientos.BackgroundImage"), System.Drawing.Image)
        Me.TC_Mantenimientos.Controls.Add(Me.TP_General)
        Me.TC_Mantenimientos.Controls.Add(Me.TP_Adjuntos)
        Me.TC_Mantenimientos.Dock = CType(resources.GetObject("TC_Mantenimientos.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Mantenimientos.Enabled = CType(resources.GetObject("TC_Mantenimientos.Enabled"), Boolean)
        Me.TC_Mantenimientos.Font = CType(resources.GetObject("TC_Mantenimientos.Font"), System.Drawing.Font)
        Me.TC_Mantenimientos.ImeMode = CType(resources.GetObject("TC_Mantenimientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Mantenimientos.ItemSize = CType(resources.GetObject("TC_Mantenimientos.ItemSize"), System.Drawing.Size)
        Me.TC_Mantenimientos.Location = CType(resources.GetObject("TC_Mantenimientos.Location"), System.Drawing.Point)
        Me.TC_Mantenimientos.Name = "TC_Mantenimientos"
        Me.TC_Mantenimientos.Padding = CType(resources.GetObject("TC_Mantenimientos.Padding"), System.Drawing.Point)
        Me.TC_Mantenimientos.RightToLeft = CType(resources.GetObject("TC_Mantenimientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Mantenimientos.SelectedIndex = 0
        Me.TC_Mantenimientos.ShowToolTips = CType(resources.GetObject("TC_Mantenimientos.ShowToolTips"), Boolean)
        Me.TC_Mantenimientos.Size = CType(resources.GetObject("TC_Mantenimientos.Size"), System.Drawing.Size)
        Me.TC_Mantenimientos.TabIndex = CType(resources.GetObject("TC_Mantenimientos.TabIndex"), Integer)
        Me.TC_Mantenimientos.Text = resources.GetString("TC_Mantenimientos.Text")
        Me.TC_Mantenimientos.Visible = CType(resources.GetObject("TC_Mantenimientos.Visible"), Boolean)
        '
        'TP_General
        '
        Me.TP_General.AccessibleDescription = resources.GetString("TP_General.AccessibleDescription")
        Me.TP_General.AccessibleName = resources.GetString("TP_General.AccessibleName")
        Me.TP_General.Anchor = CType(resources.GetObject("TP_General.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_General.AutoScroll = CType(resources.GetObject("TP_General.AutoScroll"), Boolean)
        Me.TP_General.AutoScrollMargin = CType(resources.GetObject("TP_General.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_General.AutoScrollMinSize = CType(resources.GetObject("TP_General.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_General.BackgroundImage = CType(resources.GetObject("TP_General.BackgroundImage"), System.Drawing.Image)
        Me.TP_General.Controls.Add(Me.P_Diagnosticos)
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
        'TP_Adjuntos
        '
        Me.TP_Adjuntos.AccessibleDescription = resources.GetString("TP_Adjuntos.AccessibleDescription")
        Me.TP_Adjuntos.AccessibleName = resources.GetString("TP_Adjuntos.AccessibleName")
        Me.TP_Adjuntos.Anchor = CType(resources.GetObject("TP_Adjuntos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Adjuntos.AutoScroll = CType(resources.GetObject("TP_Adjuntos.AutoScroll"), Boolean)
        Me.TP_Adjuntos.AutoScrollMargin = CType(resources.GetObject("TP_Adjuntos.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Adjuntos.AutoScrollMinSize = CType(resources.GetObject("TP_Adjuntos.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Adjuntos.BackgroundImage = CType(resources.GetObject("TP_Adjuntos.BackgroundImage"), System.Drawing.Image)
        Me.TP_Adjuntos.Controls.Add(Me.Archivero)
        Me.TP_Adjuntos.Dock = CType(resources.GetObject("TP_Adjuntos.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Adjuntos.Enabled = CType(resources.GetObject("TP_Adjuntos.Enabled"), Boolean)
        Me.TP_Adjuntos.Font = CType(resources.GetObject("TP_Adjuntos.Font"), System.Drawing.Font)
        Me.TP_Adjuntos.ImageIndex = CType(resources.GetObject("TP_Adjuntos.ImageIndex"), Integer)
        Me.TP_Adjuntos.ImeMode = CType(resources.GetObject("TP_Adjuntos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Adjuntos.Location = CType(resources.GetObject("TP_Adjuntos.Location"), System.Drawing.Point)
        Me.TP_Adjuntos.Name = "TP_Adjuntos"
        Me.TP_Adjuntos.RightToLeft = CType(resources.GetObject("TP_Adjuntos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Adjuntos.Size = CType(resources.GetObject("TP_Adjuntos.Size"), System.Drawing.Size)
        Me.TP_Adjuntos.TabIndex = CType(resources.GetObject("TP_Adjuntos.TabIndex"), Integer)
        Me.TP_Adjuntos.Text = resources.GetString("TP_Adjuntos.Text")
        Me.TP_Adjuntos.ToolTipText = resources.GetString("TP_Adjuntos.ToolTipText")
        Me.TP_Adjuntos.Visible = CType(resources.GetObject("TP_Adjuntos.Visible"), Boolean)
        '
        'FormMantenimiento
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
        Me.Controls.Add(Me.TC_Mantenimientos)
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
        Me.Name = "FormMantenimiento"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Diagnosticos.ResumeLayout(False)
        Me.GB_Descripcion.ResumeLayout(False)
        Me.TC_Mantenimientos.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.TP_Adjuntos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
