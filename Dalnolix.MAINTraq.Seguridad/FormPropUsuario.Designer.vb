Partial Class FormPropUsuario
    Inherits System.Windows.Forms.Form

#Region "Componentes Graficos"
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents TB_NombreCompleto As System.Windows.Forms.TextBox
    Private WithEvents TB_Contraseña As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents L_NombreCompleto As System.Windows.Forms.Label
    Private WithEvents L_Contraseña As System.Windows.Forms.Label
    Private WithEvents TabControl As System.Windows.Forms.TabControl
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Friend WithEvents GB_Datos As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Tipo As System.Windows.Forms.GroupBox
    Private WithEvents CB_Tipo As System.Windows.Forms.ComboBox
    Private WithEvents L_Tipo As System.Windows.Forms.Label
    Private WithEvents TP_Carpetas As System.Windows.Forms.TabPage
    Private WithEvents TV_Seguridad As Dalnolix.MAINTraq.Seguridad.TVSeguridad
    Private WithEvents TP_Modulos As System.Windows.Forms.TabPage
    Private WithEvents AC_Fallas As Dalnolix.MAINTraq.Seguridad.AccesoConfig
    Private WithEvents AC_Rodamientos As Dalnolix.MAINTraq.Seguridad.AccesoConfig
    Private WithEvents AC_ESPyFDO As Dalnolix.MAINTraq.Seguridad.AccesoConfig
    Private WithEvents AC_Inspecciones As Dalnolix.MAINTraq.Seguridad.AccesoConfig
    Private WithEvents AC_Rutas As Dalnolix.MAINTraq.Seguridad.AccesoConfig
    Private WithEvents AC_Maquinas As Dalnolix.MAINTraq.Seguridad.AccesoConfig
    Private WithEvents ImageList As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
#End Region

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Codigo generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPropUsuario))
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.TB_NombreCompleto = New System.Windows.Forms.TextBox
        Me.TB_Contraseña = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.L_NombreCompleto = New System.Windows.Forms.Label
        Me.L_Contraseña = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.GB_Datos = New System.Windows.Forms.GroupBox
        Me.GB_Tipo = New System.Windows.Forms.GroupBox
        Me.CB_Tipo = New System.Windows.Forms.ComboBox
        Me.L_Tipo = New System.Windows.Forms.Label
        Me.TP_Carpetas = New System.Windows.Forms.TabPage
        Me.TV_Seguridad = New Dalnolix.MAINTraq.Seguridad.TVSeguridad
        Me.TP_Modulos = New System.Windows.Forms.TabPage
        Me.AC_Fallas = New Dalnolix.MAINTraq.Seguridad.AccesoConfig
        Me.AC_Rodamientos = New Dalnolix.MAINTraq.Seguridad.AccesoConfig
        Me.AC_ESPyFDO = New Dalnolix.MAINTraq.Seguridad.AccesoConfig
        Me.AC_Inspecciones = New Dalnolix.MAINTraq.Seguridad.AccesoConfig
        Me.AC_Rutas = New Dalnolix.MAINTraq.Seguridad.AccesoConfig
        Me.AC_Maquinas = New Dalnolix.MAINTraq.Seguridad.AccesoConfig
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl.SuspendLayout()
        Me.TP_General.SuspendLayout()
        Me.GB_Datos.SuspendLayout()
        Me.GB_Tipo.SuspendLayout()
        Me.TP_Carpetas.SuspendLayout()
        Me.TP_Modulos.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackColor = System.Drawing.Color.WhiteSmoke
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
        Me.TB_Nombre.ForeColor = System.Drawing.SystemColors.WindowText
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
        'TB_NombreCompleto
        '
        Me.TB_NombreCompleto.AccessibleDescription = resources.GetString("TB_NombreCompleto.AccessibleDescription")
        Me.TB_NombreCompleto.AccessibleName = resources.GetString("TB_NombreCompleto.AccessibleName")
        Me.TB_NombreCompleto.Anchor = CType(resources.GetObject("TB_NombreCompleto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_NombreCompleto.AutoSize = CType(resources.GetObject("TB_NombreCompleto.AutoSize"), Boolean)
        Me.TB_NombreCompleto.BackgroundImage = CType(resources.GetObject("TB_NombreCompleto.BackgroundImage"), System.Drawing.Image)
        Me.TB_NombreCompleto.Dock = CType(resources.GetObject("TB_NombreCompleto.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_NombreCompleto.Enabled = CType(resources.GetObject("TB_NombreCompleto.Enabled"), Boolean)
        Me.TB_NombreCompleto.Font = CType(resources.GetObject("TB_NombreCompleto.Font"), System.Drawing.Font)
        Me.TB_NombreCompleto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TB_NombreCompleto.ImeMode = CType(resources.GetObject("TB_NombreCompleto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_NombreCompleto.Location = CType(resources.GetObject("TB_NombreCompleto.Location"), System.Drawing.Point)
        Me.TB_NombreCompleto.MaxLength = CType(resources.GetObject("TB_NombreCompleto.MaxLength"), Integer)
        Me.TB_NombreCompleto.Multiline = CType(resources.GetObject("TB_NombreCompleto.Multiline"), Boolean)
        Me.TB_NombreCompleto.Name = "TB_NombreCompleto"
        Me.TB_NombreCompleto.PasswordChar = CType(resources.GetObject("TB_NombreCompleto.PasswordChar"), Char)
        Me.TB_NombreCompleto.RightToLeft = CType(resources.GetObject("TB_NombreCompleto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_NombreCompleto.ScrollBars = CType(resources.GetObject("TB_NombreCompleto.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_NombreCompleto.Size = CType(resources.GetObject("TB_NombreCompleto.Size"), System.Drawing.Size)
        Me.TB_NombreCompleto.TabIndex = CType(resources.GetObject("TB_NombreCompleto.TabIndex"), Integer)
        Me.TB_NombreCompleto.Text = resources.GetString("TB_NombreCompleto.Text")
        Me.TB_NombreCompleto.TextAlign = CType(resources.GetObject("TB_NombreCompleto.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_NombreCompleto.Visible = CType(resources.GetObject("TB_NombreCompleto.Visible"), Boolean)
        Me.TB_NombreCompleto.WordWrap = CType(resources.GetObject("TB_NombreCompleto.WordWrap"), Boolean)
        '
        'TB_Contraseña
        '
        Me.TB_Contraseña.AccessibleDescription = resources.GetString("TB_Contraseña.AccessibleDescription")
        Me.TB_Contraseña.AccessibleName = resources.GetString("TB_Contraseña.AccessibleName")
        Me.TB_Contraseña.Anchor = CType(resources.GetObject("TB_Contraseña.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Contraseña.AutoSize = CType(resources.GetObject("TB_Contraseña.AutoSize"), Boolean)
        Me.TB_Contraseña.BackgroundImage = CType(resources.GetObject("TB_Contraseña.BackgroundImage"), System.Drawing.Image)
        Me.TB_Contraseña.Dock = CType(resources.GetObject("TB_Contraseña.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Contraseña.Enabled = CType(resources.GetObject("TB_Contraseña.Enabled"), Boolean)
        Me.TB_Contraseña.Font = CType(resources.GetObject("TB_Contraseña.Font"), System.Drawing.Font)
        Me.TB_Contraseña.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TB_Contraseña.ImeMode = CType(resources.GetObject("TB_Contraseña.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Contraseña.Location = CType(resources.GetObject("TB_Contraseña.Location"), System.Drawing.Point)
        Me.TB_Contraseña.MaxLength = CType(resources.GetObject("TB_Contraseña.MaxLength"), Integer)
        Me.TB_Contraseña.Multiline = CType(resources.GetObject("TB_Contraseña.Multiline"), Boolean)
        Me.TB_Contraseña.Name = "TB_Contraseña"
        Me.TB_Contraseña.PasswordChar = CType(resources.GetObject("TB_Contraseña.PasswordChar"), Char)
        Me.TB_Contraseña.RightToLeft = CType(resources.GetObject("TB_Contraseña.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Contraseña.ScrollBars = CType(resources.GetObject("TB_Contraseña.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Contraseña.Size = CType(resources.GetObject("TB_Contraseña.Size"), System.Drawing.Size)
        Me.TB_Contraseña.TabIndex = CType(resources.GetObject("TB_Contraseña.TabIndex"), Integer)
        Me.TB_Contraseña.Text = resources.GetString("TB_Contraseña.Text")
        Me.TB_Contraseña.TextAlign = CType(resources.GetObject("TB_Contraseña.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Contraseña.Visible = CType(resources.GetObject("TB_Contraseña.Visible"), Boolean)
        Me.TB_Contraseña.WordWrap = CType(resources.GetObject("TB_Contraseña.WordWrap"), Boolean)
        '
        'L_Nombre
        '
        Me.L_Nombre.AccessibleDescription = resources.GetString("L_Nombre.AccessibleDescription")
        Me.L_Nombre.AccessibleName = resources.GetString("L_Nombre.AccessibleName")
        Me.L_Nombre.Anchor = CType(resources.GetObject("L_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Nombre.AutoSize = CType(resources.GetObject("L_Nombre.AutoSize"), Boolean)
        Me.L_Nombre.Dock = CType(resources.GetObject("L_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Nombre.Enabled = CType(resources.GetObject("L_Nombre.Enabled"), Boolean)
        Me.L_Nombre.FlatStyle = System.Windows.Forms.FlatStyle.System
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
        'L_NombreCompleto
        '
        Me.L_NombreCompleto.AccessibleDescription = resources.GetString("L_NombreCompleto.AccessibleDescription")
        Me.L_NombreCompleto.AccessibleName = resources.GetString("L_NombreCompleto.AccessibleName")
        Me.L_NombreCompleto.Anchor = CType(resources.GetObject("L_NombreCompleto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_NombreCompleto.AutoSize = CType(resources.GetObject("L_NombreCompleto.AutoSize"), Boolean)
        Me.L_NombreCompleto.Dock = CType(resources.GetObject("L_NombreCompleto.Dock"), System.Windows.Forms.DockStyle)
        Me.L_NombreCompleto.Enabled = CType(resources.GetObject("L_NombreCompleto.Enabled"), Boolean)
        Me.L_NombreCompleto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_NombreCompleto.Font = CType(resources.GetObject("L_NombreCompleto.Font"), System.Drawing.Font)
        Me.L_NombreCompleto.Image = CType(resources.GetObject("L_NombreCompleto.Image"), System.Drawing.Image)
        Me.L_NombreCompleto.ImageAlign = CType(resources.GetObject("L_NombreCompleto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_NombreCompleto.ImageIndex = CType(resources.GetObject("L_NombreCompleto.ImageIndex"), Integer)
        Me.L_NombreCompleto.ImeMode = CType(resources.GetObject("L_NombreCompleto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_NombreCompleto.Location = CType(resources.GetObject("L_NombreCompleto.Location"), System.Drawing.Point)
        Me.L_NombreCompleto.Name = "L_NombreCompleto"
        Me.L_NombreCompleto.RightToLeft = CType(resources.GetObject("L_NombreCompleto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_NombreCompleto.Size = CType(resources.GetObject("L_NombreCompleto.Size"), System.Drawing.Size)
        Me.L_NombreCompleto.TabIndex = CType(resources.GetObject("L_NombreCompleto.TabIndex"), Integer)
        Me.L_NombreCompleto.Text = resources.GetString("L_NombreCompleto.Text")
        Me.L_NombreCompleto.TextAlign = CType(resources.GetObject("L_NombreCompleto.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_NombreCompleto.Visible = CType(resources.GetObject("L_NombreCompleto.Visible"), Boolean)
        '
        'L_Contraseña
        '
        Me.L_Contraseña.AccessibleDescription = resources.GetString("L_Contraseña.AccessibleDescription")
        Me.L_Contraseña.AccessibleName = resources.GetString("L_Contraseña.AccessibleName")
        Me.L_Contraseña.Anchor = CType(resources.GetObject("L_Contraseña.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Contraseña.AutoSize = CType(resources.GetObject("L_Contraseña.AutoSize"), Boolean)
        Me.L_Contraseña.Dock = CType(resources.GetObject("L_Contraseña.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Contraseña.Enabled = CType(resources.GetObject("L_Contraseña.Enabled"), Boolean)
        Me.L_Contraseña.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Contraseña.Font = CType(resources.GetObject("L_Contraseña.Font"), System.Drawing.Font)
        Me.L_Contraseña.Image = CType(resources.GetObject("L_Contraseña.Image"), System.Drawing.Image)
        Me.L_Contraseña.ImageAlign = CType(resources.GetObject("L_Contraseña.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Contraseña.ImageIndex = CType(resources.GetObject("L_Contraseña.ImageIndex"), Integer)
        Me.L_Contraseña.ImeMode = CType(resources.GetObject("L_Contraseña.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Contraseña.Location = CType(resources.GetObject("L_Contraseña.Location"), System.Drawing.Point)
        Me.L_Contraseña.Name = "L_Contraseña"
        Me.L_Contraseña.RightToLeft = CType(resources.GetObject("L_Contraseña.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Contraseña.Size = CType(resources.GetObject("L_Contraseña.Size"), System.Drawing.Size)
        Me.L_Contraseña.TabIndex = CType(resources.GetObject("L_Contraseña.TabIndex"), Integer)
        Me.L_Contraseña.Text = resources.GetString("L_Contraseña.Text")
        Me.L_Contraseña.TextAlign = CType(resources.GetObject("L_Contraseña.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Contraseña.Visible = CType(resources.GetObject("L_Contraseña.Visible"), Boolean)
        '
        'TabControl
        '
        Me.TabControl.AccessibleDescription = resources.GetString("TabControl.AccessibleDescription")
        Me.TabControl.AccessibleName = resources.GetString("TabControl.AccessibleName")
        Me.TabControl.Alignment = CType(resources.GetObject("TabControl.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TabControl.Anchor = CType(resources.GetObject("TabControl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = CType(resources.GetObject("TabControl.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TabControl.BackgroundImage = CType(resources.GetObject("TabControl.BackgroundImage"), System.Drawing.Image)
        Me.TabControl.Controls.Add(Me.TP_General)
        Me.TabControl.Controls.Add(Me.TP_Carpetas)
        Me.TabControl.Controls.Add(Me.TP_Modulos)
        Me.TabControl.Dock = CType(resources.GetObject("TabControl.Dock"), System.Windows.Forms.DockStyle)
        Me.TabControl.Enabled = CType(resources.GetObject("TabControl.Enabled"), Boolean)
        Me.TabControl.Font = CType(resources.GetObject("TabControl.Font"), System.Drawing.Font)
        Me.TabControl.ImeMode = CType(resources.GetObject("TabControl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabControl.ItemSize = CType(resources.GetObject("TabControl.ItemSize"), System.Drawing.Size)
        Me.TabControl.Location = CType(resources.GetObject("TabControl.Location"), System.Drawing.Point)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Padding = CType(resources.GetObject("TabControl.Padding"), System.Drawing.Point)
        Me.TabControl.RightToLeft = CType(resources.GetObject("TabControl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.ShowToolTips = CType(resources.GetObject("TabControl.ShowToolTips"), Boolean)
        Me.TabControl.Size = CType(resources.GetObject("TabControl.Size"), System.Drawing.Size)
        Me.TabControl.TabIndex = CType(resources.GetObject("TabControl.TabIndex"), Integer)
        Me.TabControl.Text = resources.GetString("TabControl.Text")
        Me.TabControl.Visible = CType(resources.GetObject("TabControl.Visible"), Boolean)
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
        Me.TP_General.Controls.Add(Me.GB_Datos)
        Me.TP_General.Controls.Add(Me.GB_Tipo)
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
        'GB_Datos
        '
        Me.GB_Datos.AccessibleDescription = resources.GetString("GB_Datos.AccessibleDescription")
        Me.GB_Datos.AccessibleName = resources.GetString("GB_Datos.AccessibleName")
        Me.GB_Datos.Anchor = CType(resources.GetObject("GB_Datos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Datos.BackgroundImage = CType(resources.GetObject("GB_Datos.BackgroundImage"), System.Drawing.Image)
        Me.GB_Datos.Controls.Add(Me.TB_Contraseña)
        Me.GB_Datos.Controls.Add(Me.L_Nombre)
        Me.GB_Datos.Controls.Add(Me.TB_Nombre)
        Me.GB_Datos.Controls.Add(Me.L_Contraseña)
        Me.GB_Datos.Controls.Add(Me.TB_NombreCompleto)
        Me.GB_Datos.Controls.Add(Me.L_NombreCompleto)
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
        'GB_Tipo
        '
        Me.GB_Tipo.AccessibleDescription = resources.GetString("GB_Tipo.AccessibleDescription")
        Me.GB_Tipo.AccessibleName = resources.GetString("GB_Tipo.AccessibleName")
        Me.GB_Tipo.Anchor = CType(resources.GetObject("GB_Tipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Tipo.BackgroundImage = CType(resources.GetObject("GB_Tipo.BackgroundImage"), System.Drawing.Image)
        Me.GB_Tipo.Controls.Add(Me.CB_Tipo)
        Me.GB_Tipo.Controls.Add(Me.L_Tipo)
        Me.GB_Tipo.Dock = CType(resources.GetObject("GB_Tipo.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Tipo.Enabled = CType(resources.GetObject("GB_Tipo.Enabled"), Boolean)
        Me.GB_Tipo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Tipo.Font = CType(resources.GetObject("GB_Tipo.Font"), System.Drawing.Font)
        Me.GB_Tipo.ImeMode = CType(resources.GetObject("GB_Tipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Tipo.Location = CType(resources.GetObject("GB_Tipo.Location"), System.Drawing.Point)
        Me.GB_Tipo.Name = "GB_Tipo"
        Me.GB_Tipo.RightToLeft = CType(resources.GetObject("GB_Tipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Tipo.Size = CType(resources.GetObject("GB_Tipo.Size"), System.Drawing.Size)
        Me.GB_Tipo.TabIndex = CType(resources.GetObject("GB_Tipo.TabIndex"), Integer)
        Me.GB_Tipo.TabStop = False
        Me.GB_Tipo.Text = resources.GetString("GB_Tipo.Text")
        Me.GB_Tipo.Visible = CType(resources.GetObject("GB_Tipo.Visible"), Boolean)
        '
        'CB_Tipo
        '
        Me.CB_Tipo.AccessibleDescription = resources.GetString("CB_Tipo.AccessibleDescription")
        Me.CB_Tipo.AccessibleName = resources.GetString("CB_Tipo.AccessibleName")
        Me.CB_Tipo.Anchor = CType(resources.GetObject("CB_Tipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Tipo.BackgroundImage = CType(resources.GetObject("CB_Tipo.BackgroundImage"), System.Drawing.Image)
        Me.CB_Tipo.DisplayMember = "Usuario.tipo"
        Me.CB_Tipo.Dock = CType(resources.GetObject("CB_Tipo.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Tipo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CB_Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Tipo.Enabled = CType(resources.GetObject("CB_Tipo.Enabled"), Boolean)
        Me.CB_Tipo.Font = CType(resources.GetObject("CB_Tipo.Font"), System.Drawing.Font)
        Me.CB_Tipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CB_Tipo.ImeMode = CType(resources.GetObject("CB_Tipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Tipo.IntegralHeight = CType(resources.GetObject("CB_Tipo.IntegralHeight"), Boolean)
        Me.CB_Tipo.ItemHeight = CType(resources.GetObject("CB_Tipo.ItemHeight"), Integer)
        Me.CB_Tipo.Items.AddRange(New Object() {resources.GetString("CB_Tipo.Items"), resources.GetString("CB_Tipo.Items1"), resources.GetString("CB_Tipo.Items2"), resources.GetString("CB_Tipo.Items3"), resources.GetString("CB_Tipo.Items4")})
        Me.CB_Tipo.Location = CType(resources.GetObject("CB_Tipo.Location"), System.Drawing.Point)
        Me.CB_Tipo.MaxDropDownItems = CType(resources.GetObject("CB_Tipo.MaxDropDownItems"), Integer)
        Me.CB_Tipo.MaxLength = CType(resources.GetObject("CB_Tipo.MaxLength"), Integer)
        Me.CB_Tipo.Name = "CB_Tipo"
        Me.CB_Tipo.RightToLeft = CType(resources.GetObject("CB_Tipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Tipo.Size = CType(resources.GetObject("CB_Tipo.Size"), System.Drawing.Size)
        Me.CB_Tipo.Sorted = True
        Me.CB_Tipo.TabIndex = CType(resources.GetObject("CB_Tipo.TabIndex"), Integer)
        Me.CB_Tipo.Text = resources.GetString("CB_Tipo.Text")
        Me.CB_Tipo.Visible = CType(resources.GetObject("CB_Tipo.Visible"), Boolean)
        '
        'L_Tipo
        '
        Me.L_Tipo.AccessibleDescription = resources.GetString("L_Tipo.AccessibleDescription")
        Me.L_Tipo.AccessibleName = resources.GetString("L_Tipo.AccessibleName")
        Me.L_Tipo.Anchor = CType(resources.GetObject("L_Tipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Tipo.AutoSize = CType(resources.GetObject("L_Tipo.AutoSize"), Boolean)
        Me.L_Tipo.Dock = CType(resources.GetObject("L_Tipo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Tipo.Enabled = CType(resources.GetObject("L_Tipo.Enabled"), Boolean)
        Me.L_Tipo.Font = CType(resources.GetObject("L_Tipo.Font"), System.Drawing.Font)
        Me.L_Tipo.Image = CType(resources.GetObject("L_Tipo.Image"), System.Drawing.Image)
        Me.L_Tipo.ImageAlign = CType(resources.GetObject("L_Tipo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Tipo.ImageIndex = CType(resources.GetObject("L_Tipo.ImageIndex"), Integer)
        Me.L_Tipo.ImeMode = CType(resources.GetObject("L_Tipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Tipo.Location = CType(resources.GetObject("L_Tipo.Location"), System.Drawing.Point)
        Me.L_Tipo.Name = "L_Tipo"
        Me.L_Tipo.RightToLeft = CType(resources.GetObject("L_Tipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Tipo.Size = CType(resources.GetObject("L_Tipo.Size"), System.Drawing.Size)
        Me.L_Tipo.TabIndex = CType(resources.GetObject("L_Tipo.TabIndex"), Integer)
        Me.L_Tipo.Text = resources.GetString("L_Tipo.Text")
        Me.L_Tipo.TextAlign = CType(resources.GetObject("L_Tipo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Tipo.Visible = CType(resources.GetObject("L_Tipo.Visible"), Boolean)
        '
        'TP_Carpetas
        '
        Me.TP_Carpetas.AccessibleDescription = resources.GetString("TP_Carpetas.AccessibleDescription")
        Me.TP_Carpetas.AccessibleName = resources.GetString("TP_Carpetas.AccessibleName")
        Me.TP_Carpetas.Anchor = CType(resources.GetObject("TP_Carpetas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Carpetas.AutoScroll = CType(resources.GetObject("TP_Carpetas.AutoScroll"), Boolean)
        Me.TP_Carpetas.AutoScrollMargin = CType(resources.GetObject("TP_Carpetas.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Carpetas.AutoScrollMinSize = CType(resources.GetObject("TP_Carpetas.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Carpetas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Carpetas.BackgroundImage = CType(resources.GetObject("TP_Carpetas.BackgroundImage"), System.Drawing.Image)
        Me.TP_Carpetas.Controls.Add(Me.TV_Seguridad)
        Me.TP_Carpetas.Dock = CType(resources.GetObject("TP_Carpetas.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Carpetas.Enabled = CType(resources.GetObject("TP_Carpetas.Enabled"), Boolean)
        Me.TP_Carpetas.Font = CType(resources.GetObject("TP_Carpetas.Font"), System.Drawing.Font)
        Me.TP_Carpetas.ImageIndex = CType(resources.GetObject("TP_Carpetas.ImageIndex"), Integer)
        Me.TP_Carpetas.ImeMode = CType(resources.GetObject("TP_Carpetas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Carpetas.Location = CType(resources.GetObject("TP_Carpetas.Location"), System.Drawing.Point)
        Me.TP_Carpetas.Name = "TP_Carpetas"
        Me.TP_Carpetas.RightToLeft = CType(resources.GetObject("TP_Carpetas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Carpetas.Size = CType(resources.GetObject("TP_Carpetas.Size"), System.Drawing.Size)
        Me.TP_Carpetas.TabIndex = CType(resources.GetObject("TP_Carpetas.TabIndex"), Integer)
        Me.TP_Carpetas.Text = resources.GetString("TP_Carpetas.Text")
        Me.TP_Carpetas.ToolTipText = resources.GetString("TP_Carpetas.ToolTipText")
        Me.TP_Carpetas.Visible = CType(resources.GetObject("TP_Carpetas.Visible"), Boolean)
        '
        'TvSeguridad
        '
        Me.TV_Seguridad.AccessibleDescription = resources.GetString("TvSeguridad.AccessibleDescription")
        Me.TV_Seguridad.AccessibleName = resources.GetString("TvSeguridad.AccessibleName")
        Me.TV_Seguridad.Anchor = CType(resources.GetObject("TvSeguridad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TV_Seguridad.AutoScroll = CType(resources.GetObject("TvSeguridad.AutoScroll"), Boolean)
        Me.TV_Seguridad.AutoScrollMargin = CType(resources.GetObject("TvSeguridad.AutoScrollMargin"), System.Drawing.Size)
        Me.TV_Seguridad.AutoScrollMinSize = CType(resources.GetObject("TvSeguridad.AutoScrollMinSize"), System.Drawing.Size)
        Me.TV_Seguridad.BackgroundImage = CType(resources.GetObject("TvSeguridad.BackgroundImage"), System.Drawing.Image)
        Me.TV_Seguridad.Dock = CType(resources.GetObject("TvSeguridad.Dock"), System.Windows.Forms.DockStyle)
        Me.TV_Seguridad.Enabled = CType(resources.GetObject("TvSeguridad.Enabled"), Boolean)
        Me.TV_Seguridad.Font = CType(resources.GetObject("TvSeguridad.Font"), System.Drawing.Font)
        Me.TV_Seguridad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TV_Seguridad.ImeMode = CType(resources.GetObject("TvSeguridad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TV_Seguridad.Location = CType(resources.GetObject("TvSeguridad.Location"), System.Drawing.Point)
        Me.TV_Seguridad.Name = "TvSeguridad"
        Me.TV_Seguridad.RightToLeft = CType(resources.GetObject("TvSeguridad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TV_Seguridad.Size = CType(resources.GetObject("TvSeguridad.Size"), System.Drawing.Size)
        Me.TV_Seguridad.TabIndex = CType(resources.GetObject("TvSeguridad.TabIndex"), Integer)
        Me.TV_Seguridad.Visible = CType(resources.GetObject("TvSeguridad.Visible"), Boolean)
        '
        'TP_Modulos
        '
        Me.TP_Modulos.AccessibleDescription = resources.GetString("TP_Modulos.AccessibleDescription")
        Me.TP_Modulos.AccessibleName = resources.GetString("TP_Modulos.AccessibleName")
        Me.TP_Modulos.Anchor = CType(resources.GetObject("TP_Modulos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Modulos.AutoScroll = CType(resources.GetObject("TP_Modulos.AutoScroll"), Boolean)
        Me.TP_Modulos.AutoScrollMargin = CType(resources.GetObject("TP_Modulos.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Modulos.AutoScrollMinSize = CType(resources.GetObject("TP_Modulos.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Modulos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Modulos.BackgroundImage = CType(resources.GetObject("TP_Modulos.BackgroundImage"), System.Drawing.Image)
        Me.TP_Modulos.Controls.Add(Me.AC_Fallas)
        Me.TP_Modulos.Controls.Add(Me.AC_Rodamientos)
        Me.TP_Modulos.Controls.Add(Me.AC_ESPyFDO)
        Me.TP_Modulos.Controls.Add(Me.AC_Inspecciones)
        Me.TP_Modulos.Controls.Add(Me.AC_Rutas)
        Me.TP_Modulos.Controls.Add(Me.AC_Maquinas)
        Me.TP_Modulos.Dock = CType(resources.GetObject("TP_Modulos.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Modulos.Enabled = CType(resources.GetObject("TP_Modulos.Enabled"), Boolean)
        Me.TP_Modulos.Font = CType(resources.GetObject("TP_Modulos.Font"), System.Drawing.Font)
        Me.TP_Modulos.ImageIndex = CType(resources.GetObject("TP_Modulos.ImageIndex"), Integer)
        Me.TP_Modulos.ImeMode = CType(resources.GetObject("TP_Modulos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Modulos.Location = CType(resources.GetObject("TP_Modulos.Location"), System.Drawing.Point)
        Me.TP_Modulos.Name = "TP_Modulos"
        Me.TP_Modulos.RightToLeft = CType(resources.GetObject("TP_Modulos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Modulos.Size = CType(resources.GetObject("TP_Modulos.Size"), System.Drawing.Size)
        Me.TP_Modulos.TabIndex = CType(resources.GetObject("TP_Modulos.TabIndex"), Integer)
        Me.TP_Modulos.Text = resources.GetString("TP_Modulos.Text")
        Me.TP_Modulos.ToolTipText = resources.GetString("TP_Modulos.ToolTipText")
        Me.TP_Modulos.Visible = CType(resources.GetObject("TP_Modulos.Visible"), Boolean)
        '
        'AC_Fallas
        '
        Me.AC_Fallas.Acceso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
        Me.AC_Fallas.AccessibleDescription = resources.GetString("AC_Fallas.AccessibleDescription")
        Me.AC_Fallas.AccessibleName = resources.GetString("AC_Fallas.AccessibleName")
        Me.AC_Fallas.Anchor = CType(resources.GetObject("AC_Fallas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AC_Fallas.AutoScroll = CType(resources.GetObject("AC_Fallas.AutoScroll"), Boolean)
        Me.AC_Fallas.AutoScrollMargin = CType(resources.GetObject("AC_Fallas.AutoScrollMargin"), System.Drawing.Size)
        Me.AC_Fallas.AutoScrollMinSize = CType(resources.GetObject("AC_Fallas.AutoScrollMinSize"), System.Drawing.Size)
        Me.AC_Fallas.BackgroundImage = CType(resources.GetObject("AC_Fallas.BackgroundImage"), System.Drawing.Image)
        Me.AC_Fallas.Dock = CType(resources.GetObject("AC_Fallas.Dock"), System.Windows.Forms.DockStyle)
        Me.AC_Fallas.Enabled = CType(resources.GetObject("AC_Fallas.Enabled"), Boolean)
        Me.AC_Fallas.Font = CType(resources.GetObject("AC_Fallas.Font"), System.Drawing.Font)
        Me.AC_Fallas.ImeMode = CType(resources.GetObject("AC_Fallas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AC_Fallas.Location = CType(resources.GetObject("AC_Fallas.Location"), System.Drawing.Point)
        Me.AC_Fallas.Name = "AC_Fallas"
        Me.AC_Fallas.RightToLeft = CType(resources.GetObject("AC_Fallas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AC_Fallas.Size = CType(resources.GetObject("AC_Fallas.Size"), System.Drawing.Size)
        Me.AC_Fallas.TabIndex = CType(resources.GetObject("AC_Fallas.TabIndex"), Integer)
        Me.AC_Fallas.Texto = resources.GetString("AC_Fallas.Texto")
        Me.AC_Fallas.Visible = CType(resources.GetObject("AC_Fallas.Visible"), Boolean)
        '
        'AC_Rodamientos
        '
        Me.AC_Rodamientos.Acceso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
        Me.AC_Rodamientos.AccessibleDescription = resources.GetString("AC_Rodamientos.AccessibleDescription")
        Me.AC_Rodamientos.AccessibleName = resources.GetString("AC_Rodamientos.AccessibleName")
        Me.AC_Rodamientos.Anchor = CType(resources.GetObject("AC_Rodamientos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AC_Rodamientos.AutoScroll = CType(resources.GetObject("AC_Rodamientos.AutoScroll"), Boolean)
        Me.AC_Rodamientos.AutoScrollMargin = CType(resources.GetObject("AC_Rodamientos.AutoScrollMargin"), System.Drawing.Size)
        Me.AC_Rodamientos.AutoScrollMinSize = CType(resources.GetObject("AC_Rodamientos.AutoScrollMinSize"), System.Drawing.Size)
        Me.AC_Rodamientos.BackgroundImage = CType(resources.GetObject("AC_Rodamientos.BackgroundImage"), System.Drawing.Image)
        Me.AC_Rodamientos.Dock = CType(resources.GetObject("AC_Rodamientos.Dock"), System.Windows.Forms.DockStyle)
        Me.AC_Rodamientos.Enabled = CType(resources.GetObject("AC_Rodamientos.Enabled"), Boolean)
        Me.AC_Rodamientos.Font = CType(resources.GetObject("AC_Rodamientos.Font"), System.Drawing.Font)
        Me.AC_Rodamientos.ImeMode = CType(resources.GetObject("AC_Rodamientos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AC_Rodamientos.Location = CType(resources.GetObject("AC_Rodamientos.Location"), System.Drawing.Point)
        Me.AC_Rodamientos.Name = "AC_Rodamientos"
        Me.AC_Rodamientos.RightToLeft = CType(resources.GetObject("AC_Rodamientos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AC_Rodamientos.Size = CType(resources.GetObject("AC_Rodamientos.Size"), System.Drawing.Size)
        Me.AC_Rodamientos.TabIndex = CType(resources.GetObject("AC_Rodamientos.TabIndex"), Integer)
        Me.AC_Rodamientos.Texto = resources.GetString("AC_Rodamientos.Texto")
        Me.AC_Rodamientos.Visible = CType(resources.GetObject("AC_Rodamientos.Visible"), Boolean)
        '
        'AC_ESPyFDO
        '
        Me.AC_ESPyFDO.Acceso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
        Me.AC_ESPyFDO.AccessibleDescription = resources.GetString("AC_ESPyFDO.AccessibleDescription")
        Me.AC_ESPyFDO.AccessibleName = resources.GetString("AC_ESPyFDO.AccessibleName")
        Me.AC_ESPyFDO.Anchor = CType(resources.GetObject("AC_ESPyFDO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AC_ESPyFDO.AutoScroll = CType(resources.GetObject("AC_ESPyFDO.AutoScroll"), Boolean)
        Me.AC_ESPyFDO.AutoScrollMargin = CType(resources.GetObject("AC_ESPyFDO.AutoScrollMargin"), System.Drawing.Size)
        Me.AC_ESPyFDO.AutoScrollMinSize = CType(resources.GetObject("AC_ESPyFDO.AutoScrollMinSize"), System.Drawing.Size)
        Me.AC_ESPyFDO.BackgroundImage = CType(resources.GetObject("AC_ESPyFDO.BackgroundImage"), System.Drawing.Image)
        Me.AC_ESPyFDO.Dock = CType(resources.GetObject("AC_ESPyFDO.Dock"), System.Windows.Forms.DockStyle)
        Me.AC_ESPyFDO.Enabled = CType(resources.GetObject("AC_ESPyFDO.Enabled"), Boolean)
        Me.AC_ESPyFDO.Font = CType(resources.GetObject("AC_ESPyFDO.Font"), System.Drawing.Font)
        Me.AC_ESPyFDO.ImeMode = CType(resources.GetObject("AC_ESPyFDO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AC_ESPyFDO.Location = CType(resources.GetObject("AC_ESPyFDO.Location"), System.Drawing.Point)
        Me.AC_ESPyFDO.Name = "AC_ESPyFDO"
        Me.AC_ESPyFDO.RightToLeft = CType(resources.GetObject("AC_ESPyFDO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AC_ESPyFDO.Size = CType(resources.GetObject("AC_ESPyFDO.Size"), System.Drawing.Size)
        Me.AC_ESPyFDO.TabIndex = CType(resources.GetObject("AC_ESPyFDO.TabIndex"), Integer)
        Me.AC_ESPyFDO.Texto = resources.GetString("AC_ESPyFDO.Texto")
        Me.AC_ESPyFDO.Visible = CType(resources.GetObject("AC_ESPyFDO.Visible"), Boolean)
        '
        'AC_Inspecciones
        '
        Me.AC_Inspecciones.Acceso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
        Me.AC_Inspecciones.AccessibleDescription = resources.GetString("AC_Inspecciones.AccessibleDescription")
        Me.AC_Inspecciones.AccessibleName = resources.GetString("AC_Inspecciones.AccessibleName")
        Me.AC_Inspecciones.Anchor = CType(resources.GetObject("AC_Inspecciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AC_Inspecciones.AutoScroll = CType(resources.GetObject("AC_Inspecciones.AutoScroll"), Boolean)
        Me.AC_Inspecciones.AutoScrollMargin = CType(resources.GetObject("AC_Inspecciones.AutoScrollMargin"), System.Drawing.Size)
        Me.AC_Inspecciones.AutoScrollMinSize = CType(resources.GetObject("AC_Inspecciones.AutoScrollMinSize"), System.Drawing.Size)
        Me.AC_Inspecciones.BackgroundImage = CType(resources.GetObject("AC_Inspecciones.BackgroundImage"), System.Drawing.Image)
        Me.AC_Inspecciones.Dock = CType(resources.GetObject("AC_Inspecciones.Dock"), System.Windows.Forms.DockStyle)
        Me.AC_Inspecciones.Enabled = CType(resources.GetObject("AC_Inspecciones.Enabled"), Boolean)
        Me.AC_Inspecciones.Font = CType(resources.GetObject("AC_Inspecciones.Font"), System.Drawing.Font)
        Me.AC_Inspecciones.ImeMode = CType(resources.GetObject("AC_Inspecciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AC_Inspecciones.Location = CType(resources.GetObject("AC_Inspecciones.Location"), System.Drawing.Point)
        Me.AC_Inspecciones.Name = "AC_Inspecciones"
        Me.AC_Inspecciones.RightToLeft = CType(resources.GetObject("AC_Inspecciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AC_Inspecciones.Size = CType(resources.GetObject("AC_Inspecciones.Size"), System.Drawing.Size)
        Me.AC_Inspecciones.TabIndex = CType(resources.GetObject("AC_Inspecciones.TabIndex"), Integer)
        Me.AC_Inspecciones.Texto = resources.GetString("AC_Inspecciones.Texto")
        Me.AC_Inspecciones.Visible = CType(resources.GetObject("AC_Inspecciones.Visible"), Boolean)
        '
        'AC_Rutas
        '
        Me.AC_Rutas.Acceso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
        Me.AC_Rutas.AccessibleDescription = resources.GetString("AC_Rutas.AccessibleDescription")
        Me.AC_Rutas.AccessibleName = resources.GetString("AC_Rutas.AccessibleName")
        Me.AC_Rutas.Anchor = CType(resources.GetObject("AC_Rutas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AC_Rutas.AutoScroll = CType(resources.GetObject("AC_Rutas.AutoScroll"), Boolean)
        Me.AC_Rutas.AutoScrollMargin = CType(resources.GetObject("AC_Rutas.AutoScrollMargin"), System.Drawing.Size)
        Me.AC_Rutas.AutoScrollMinSize = CType(resources.GetObject("AC_Rutas.AutoScrollMinSize"), System.Drawing.Size)
        Me.AC_Rutas.BackgroundImage = CType(resources.GetObject("AC_Rutas.BackgroundImage"), System.Drawing.Image)
        Me.AC_Rutas.Dock = CType(resources.GetObject("AC_Rutas.Dock"), System.Windows.Forms.DockStyle)
        Me.AC_Rutas.Enabled = CType(resources.GetObject("AC_Rutas.Enabled"), Boolean)
        Me.AC_Rutas.Font = CType(resources.GetObject("AC_Rutas.Font"), System.Drawing.Font)
        Me.AC_Rutas.ImeMode = CType(resources.GetObject("AC_Rutas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AC_Rutas.Location = CType(resources.GetObject("AC_Rutas.Location"), System.Drawing.Point)
        Me.AC_Rutas.Name = "AC_Rutas"
        Me.AC_Rutas.RightToLeft = CType(resources.GetObject("AC_Rutas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AC_Rutas.Size = CType(resources.GetObject("AC_Rutas.Size"), System.Drawing.Size)
        Me.AC_Rutas.TabIndex = CType(resources.GetObject("AC_Rutas.TabIndex"), Integer)
        Me.AC_Rutas.Texto = resources.GetString("AC_Rutas.Texto")
        Me.AC_Rutas.Visible = CType(resources.GetObject("AC_Rutas.Visible"), Boolean)
        '
        'AC_Maquinas
        '
        Me.AC_Maquinas.Acceso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos.Denegado
        Me.AC_Maquinas.AccessibleDescription = resources.GetString("AC_Maquinas.AccessibleDescription")
        Me.AC_Maquinas.AccessibleName = resources.GetString("AC_Maquinas.AccessibleName")
        Me.AC_Maquinas.Anchor = CType(resources.GetObject("AC_Maquinas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AC_Maquinas.AutoScroll = CType(resources.GetObject("AC_Maquinas.AutoScroll"), Boolean)
        Me.AC_Maquinas.AutoScrollMargin = CType(resources.GetObject("AC_Maquinas.AutoScrollMargin"), System.Drawing.Size)
        Me.AC_Maquinas.AutoScrollMinSize = CType(resources.GetObject("AC_Maquinas.AutoScrollMinSize"), System.Drawing.Size)
        Me.AC_Maquinas.BackgroundImage = CType(resources.GetObject("AC_Maquinas.BackgroundImage"), System.Drawing.Image)
        Me.AC_Maquinas.Dock = CType(resources.GetObject("AC_Maquinas.Dock"), System.Windows.Forms.DockStyle)
        Me.AC_Maquinas.Enabled = CType(resources.GetObject("AC_Maquinas.Enabled"), Boolean)
        Me.AC_Maquinas.Font = CType(resources.GetObject("AC_Maquinas.Font"), System.Drawing.Font)
        Me.AC_Maquinas.ImeMode = CType(resources.GetObject("AC_Maquinas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AC_Maquinas.Location = CType(resources.GetObject("AC_Maquinas.Location"), System.Drawing.Point)
        Me.AC_Maquinas.Name = "AC_Maquinas"
        Me.AC_Maquinas.RightToLeft = CType(resources.GetObject("AC_Maquinas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AC_Maquinas.Size = CType(resources.GetObject("AC_Maquinas.Size"), System.Drawing.Size)
        Me.AC_Maquinas.TabIndex = CType(resources.GetObject("AC_Maquinas.TabIndex"), Integer)
        Me.AC_Maquinas.Texto = resources.GetString("AC_Maquinas.Texto")
        Me.AC_Maquinas.Visible = CType(resources.GetObject("AC_Maquinas.Visible"), Boolean)
        '
        'ImageList
        '
        Me.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList.ImageSize = CType(resources.GetObject("ImageList.ImageSize"), System.Drawing.Size)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.White
        '
        'FormPropUsuario
        '
        Me.AcceptButton = Me.B_Aceptar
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
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormPropUsuario"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.TabControl.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.GB_Datos.ResumeLayout(False)
        Me.GB_Tipo.ResumeLayout(False)
        Me.TP_Carpetas.ResumeLayout(False)
        Me.TP_Modulos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
