Partial Class FormDetalleMantenimiento
    Inherits System.Windows.Forms.Form

    'Form invalida a Disposeo para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents L_Mant As System.Windows.Forms.Label
    Private WithEvents P_GB As System.Windows.Forms.Panel
    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents L_Carpeta As System.Windows.Forms.Label
    Private WithEvents L_Path As System.Windows.Forms.Label
    Private WithEvents L_FechaRealizado As System.Windows.Forms.Label
    Private WithEvents L_Mantenimiento As System.Windows.Forms.Label
    Private WithEvents L_Fecha As System.Windows.Forms.Label
    Private WithEvents GB As System.Windows.Forms.GroupBox
    Private WithEvents TB_Descripcion As System.Windows.Forms.TextBox
    Private WithEvents L_NombreDeMaquina As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents GB_Descripcion As System.Windows.Forms.GroupBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDetalleMantenimiento))
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.GB = New System.Windows.Forms.GroupBox
        Me.L_Mantenimiento = New System.Windows.Forms.Label
        Me.L_Mant = New System.Windows.Forms.Label
        Me.L_NombreDeMaquina = New System.Windows.Forms.Label
        Me.L_FechaRealizado = New System.Windows.Forms.Label
        Me.L_Fecha = New System.Windows.Forms.Label
        Me.L_Maquina = New System.Windows.Forms.Label
        Me.L_Path = New System.Windows.Forms.Label
        Me.L_Carpeta = New System.Windows.Forms.Label
        Me.P_GB = New System.Windows.Forms.Panel
        Me.GB_Descripcion = New System.Windows.Forms.GroupBox
        Me.TB_Descripcion = New System.Windows.Forms.TextBox
        Me.P_Fondo.SuspendLayout()
        Me.GB.SuspendLayout()
        Me.P_GB.SuspendLayout()
        Me.GB_Descripcion.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cerrar.Dock = CType(resources.GetObject("B_Cerrar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cerrar.Enabled = CType(resources.GetObject("B_Cerrar.Enabled"), Boolean)
        Me.B_Cerrar.FlatStyle = CType(resources.GetObject("B_Cerrar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cerrar.Font = CType(resources.GetObject("B_Cerrar.Font"), System.Drawing.Font)
        Me.B_Cerrar.Image = CType(resources.GetObject("B_Cerrar.Image"), System.Drawing.Image)
        Me.B_Cerrar.ImageAlign = CType(resources.GetObject("B_Cerrar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.ImageIndex = CType(resources.GetObject("B_Cerrar.ImageIndex"), Integer)
        Me.B_Cerrar.ImeMode = CType(resources.GetObject("B_Cerrar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cerrar.Location = CType(resources.GetObject("B_Cerrar.Location"), System.Drawing.Point)
        Me.B_Cerrar.Name = "B_Cerrar"
        Me.B_Cerrar.RightToLeft = CType(resources.GetObject("B_Cerrar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cerrar.Size = CType(resources.GetObject("B_Cerrar.Size"), System.Drawing.Size)
        Me.B_Cerrar.TabIndex = CType(resources.GetObject("B_Cerrar.TabIndex"), Integer)
        Me.B_Cerrar.Text = resources.GetString("B_Cerrar.Text")
        Me.B_Cerrar.TextAlign = CType(resources.GetObject("B_Cerrar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.Visible = CType(resources.GetObject("B_Cerrar.Visible"), Boolean)
        '
        'P_Fondo
        '
        Me.P_Fondo.AccessibleDescription = resources.GetString("P_Fondo.AccessibleDescription")
        Me.P_Fondo.AccessibleName = resources.GetString("P_Fondo.AccessibleName")
        Me.P_Fondo.Anchor = CType(resources.GetObject("P_Fondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Fondo.AutoScroll = CType(resources.GetObject("P_Fondo.AutoScroll"), Boolean)
        Me.P_Fondo.AutoScrollMargin = CType(resources.GetObject("P_Fondo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Fondo.AutoScrollMinSize = CType(resources.GetObject("P_Fondo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Fondo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Fondo.BackgroundImage = CType(resources.GetObject("P_Fondo.BackgroundImage"), System.Drawing.Image)
        Me.P_Fondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fondo.Controls.Add(Me.GB)
        Me.P_Fondo.Dock = CType(resources.GetObject("P_Fondo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Fondo.Enabled = CType(resources.GetObject("P_Fondo.Enabled"), Boolean)
        Me.P_Fondo.Font = CType(resources.GetObject("P_Fondo.Font"), System.Drawing.Font)
        Me.P_Fondo.ImeMode = CType(resources.GetObject("P_Fondo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Fondo.Location = CType(resources.GetObject("P_Fondo.Location"), System.Drawing.Point)
        Me.P_Fondo.Name = "P_Fondo"
        Me.P_Fondo.RightToLeft = CType(resources.GetObject("P_Fondo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Fondo.Size = CType(resources.GetObject("P_Fondo.Size"), System.Drawing.Size)
        Me.P_Fondo.TabIndex = CType(resources.GetObject("P_Fondo.TabIndex"), Integer)
        Me.P_Fondo.Text = resources.GetString("P_Fondo.Text")
        Me.P_Fondo.Visible = CType(resources.GetObject("P_Fondo.Visible"), Boolean)
        '
        'GB
        '
        Me.GB.AccessibleDescription = resources.GetString("GB.AccessibleDescription")
        Me.GB.AccessibleName = resources.GetString("GB.AccessibleName")
        Me.GB.Anchor = CType(resources.GetObject("GB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB.BackgroundImage = CType(resources.GetObject("GB.BackgroundImage"), System.Drawing.Image)
        Me.GB.Controls.Add(Me.L_Mantenimiento)
        Me.GB.Controls.Add(Me.L_Mant)
        Me.GB.Controls.Add(Me.L_NombreDeMaquina)
        Me.GB.Controls.Add(Me.L_FechaRealizado)
        Me.GB.Controls.Add(Me.L_Fecha)
        Me.GB.Controls.Add(Me.L_Maquina)
        Me.GB.Controls.Add(Me.L_Path)
        Me.GB.Controls.Add(Me.L_Carpeta)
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
        'L_Mantenimiento
        '
        Me.L_Mantenimiento.AccessibleDescription = resources.GetString("L_Mantenimiento.AccessibleDescription")
        Me.L_Mantenimiento.AccessibleName = resources.GetString("L_Mantenimiento.AccessibleName")
        Me.L_Mantenimiento.Anchor = CType(resources.GetObject("L_Mantenimiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Mantenimiento.AutoSize = CType(resources.GetObject("L_Mantenimiento.AutoSize"), Boolean)
        Me.L_Mantenimiento.Dock = CType(resources.GetObject("L_Mantenimiento.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Mantenimiento.Enabled = CType(resources.GetObject("L_Mantenimiento.Enabled"), Boolean)
        Me.L_Mantenimiento.Font = CType(resources.GetObject("L_Mantenimiento.Font"), System.Drawing.Font)
        Me.L_Mantenimiento.Image = CType(resources.GetObject("L_Mantenimiento.Image"), System.Drawing.Image)
        Me.L_Mantenimiento.ImageAlign = CType(resources.GetObject("L_Mantenimiento.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Mantenimiento.ImageIndex = CType(resources.GetObject("L_Mantenimiento.ImageIndex"), Integer)
        Me.L_Mantenimiento.ImeMode = CType(resources.GetObject("L_Mantenimiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Mantenimiento.Location = CType(resources.GetObject("L_Mantenimiento.Location"), System.Drawing.Point)
        Me.L_Mantenimiento.Name = "L_Mantenimiento"
        Me.L_Mantenimiento.RightToLeft = CType(resources.GetObject("L_Mantenimiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Mantenimiento.Size = CType(resources.GetObject("L_Mantenimiento.Size"), System.Drawing.Size)
        Me.L_Mantenimiento.TabIndex = CType(resources.GetObject("L_Mantenimiento.TabIndex"), Integer)
        Me.L_Mantenimiento.Text = resources.GetString("L_Mantenimiento.Text")
        Me.L_Mantenimiento.TextAlign = CType(resources.GetObject("L_Mantenimiento.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Mantenimiento.Visible = CType(resources.GetObject("L_Mantenimiento.Visible"), Boolean)
        '
        'L_Mant
        '
        Me.L_Mant.AccessibleDescription = resources.GetString("L_Mant.AccessibleDescription")
        Me.L_Mant.AccessibleName = resources.GetString("L_Mant.AccessibleName")
        Me.L_Mant.Anchor = CType(resources.GetObject("L_Mant.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Mant.AutoSize = CType(resources.GetObject("L_Mant.AutoSize"), Boolean)
        Me.L_Mant.Dock = CType(resources.GetObject("L_Mant.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Mant.Enabled = CType(resources.GetObject("L_Mant.Enabled"), Boolean)
        Me.L_Mant.Font = CType(resources.GetObject("L_Mant.Font"), System.Drawing.Font)
        Me.L_Mant.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Mant.Image = CType(resources.GetObject("L_Mant.Image"), System.Drawing.Image)
        Me.L_Mant.ImageAlign = CType(resources.GetObject("L_Mant.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Mant.ImageIndex = CType(resources.GetObject("L_Mant.ImageIndex"), Integer)
        Me.L_Mant.ImeMode = CType(resources.GetObject("L_Mant.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Mant.Location = CType(resources.GetObject("L_Mant.Location"), System.Drawing.Point)
        Me.L_Mant.Name = "L_Mant"
        Me.L_Mant.RightToLeft = CType(resources.GetObject("L_Mant.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Mant.Size = CType(resources.GetObject("L_Mant.Size"), System.Drawing.Size)
        Me.L_Mant.TabIndex = CType(resources.GetObject("L_Mant.TabIndex"), Integer)
        Me.L_Mant.Text = resources.GetString("L_Mant.Text")
        Me.L_Mant.TextAlign = CType(resources.GetObject("L_Mant.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Mant.Visible = CType(resources.GetObject("L_Mant.Visible"), Boolean)
        '
        'L_NombreDeMaquina
        '
        Me.L_NombreDeMaquina.AccessibleDescription = resources.GetString("L_NombreDeMaquina.AccessibleDescription")
        Me.L_NombreDeMaquina.AccessibleName = resources.GetString("L_NombreDeMaquina.AccessibleName")
        Me.L_NombreDeMaquina.Anchor = CType(resources.GetObject("L_NombreDeMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_NombreDeMaquina.AutoSize = CType(resources.GetObject("L_NombreDeMaquina.AutoSize"), Boolean)
        Me.L_NombreDeMaquina.Dock = CType(resources.GetObject("L_NombreDeMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_NombreDeMaquina.Enabled = CType(resources.GetObject("L_NombreDeMaquina.Enabled"), Boolean)
        Me.L_NombreDeMaquina.Font = CType(resources.GetObject("L_NombreDeMaquina.Font"), System.Drawing.Font)
        Me.L_NombreDeMaquina.Image = CType(resources.GetObject("L_NombreDeMaquina.Image"), System.Drawing.Image)
        Me.L_NombreDeMaquina.ImageAlign = CType(resources.GetObject("L_NombreDeMaquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_NombreDeMaquina.ImageIndex = CType(resources.GetObject("L_NombreDeMaquina.ImageIndex"), Integer)
        Me.L_NombreDeMaquina.ImeMode = CType(resources.GetObject("L_NombreDeMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_NombreDeMaquina.Location = CType(resources.GetObject("L_NombreDeMaquina.Location"), System.Drawing.Point)
        Me.L_NombreDeMaquina.Name = "L_NombreDeMaquina"
        Me.L_NombreDeMaquina.RightToLeft = CType(resources.GetObject("L_NombreDeMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_NombreDeMaquina.Size = CType(resources.GetObject("L_NombreDeMaquina.Size"), System.Drawing.Size)
        Me.L_NombreDeMaquina.TabIndex = CType(resources.GetObject("L_NombreDeMaquina.TabIndex"), Integer)
        Me.L_NombreDeMaquina.Text = resources.GetString("L_NombreDeMaquina.Text")
        Me.L_NombreDeMaquina.TextAlign = CType(resources.GetObject("L_NombreDeMaquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_NombreDeMaquina.Visible = CType(resources.GetObject("L_NombreDeMaquina.Visible"), Boolean)
        '
        'L_FechaRealizado
        '
        Me.L_FechaRealizado.AccessibleDescription = resources.GetString("L_FechaRealizado.AccessibleDescription")
        Me.L_FechaRealizado.AccessibleName = resources.GetString("L_FechaRealizado.AccessibleName")
        Me.L_FechaRealizado.Anchor = CType(resources.GetObject("L_FechaRealizado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FechaRealizado.AutoSize = CType(resources.GetObject("L_FechaRealizado.AutoSize"), Boolean)
        Me.L_FechaRealizado.Dock = CType(resources.GetObject("L_FechaRealizado.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FechaRealizado.Enabled = CType(resources.GetObject("L_FechaRealizado.Enabled"), Boolean)
        Me.L_FechaRealizado.Font = CType(resources.GetObject("L_FechaRealizado.Font"), System.Drawing.Font)
        Me.L_FechaRealizado.Image = CType(resources.GetObject("L_FechaRealizado.Image"), System.Drawing.Image)
        Me.L_FechaRealizado.ImageAlign = CType(resources.GetObject("L_FechaRealizado.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FechaRealizado.ImageIndex = CType(resources.GetObject("L_FechaRealizado.ImageIndex"), Integer)
        Me.L_FechaRealizado.ImeMode = CType(resources.GetObject("L_FechaRealizado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FechaRealizado.Location = CType(resources.GetObject("L_FechaRealizado.Location"), System.Drawing.Point)
        Me.L_FechaRealizado.Name = "L_FechaRealizado"
        Me.L_FechaRealizado.RightToLeft = CType(resources.GetObject("L_FechaRealizado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FechaRealizado.Size = CType(resources.GetObject("L_FechaRealizado.Size"), System.Drawing.Size)
        Me.L_FechaRealizado.TabIndex = CType(resources.GetObject("L_FechaRealizado.TabIndex"), Integer)
        Me.L_FechaRealizado.Text = resources.GetString("L_FechaRealizado.Text")
        Me.L_FechaRealizado.TextAlign = CType(resources.GetObject("L_FechaRealizado.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FechaRealizado.Visible = CType(resources.GetObject("L_FechaRealizado.Visible"), Boolean)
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
        Me.L_Fecha.ForeColor = System.Drawing.Color.RoyalBlue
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
        'L_Maquina
        '
        Me.L_Maquina.AccessibleDescription = resources.GetString("L_Maquina.AccessibleDescription")
        Me.L_Maquina.AccessibleName = resources.GetString("L_Maquina.AccessibleName")
        Me.L_Maquina.Anchor = CType(resources.GetObject("L_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maquina.AutoSize = CType(resources.GetObject("L_Maquina.AutoSize"), Boolean)
        Me.L_Maquina.Dock = CType(resources.GetObject("L_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Maquina.Enabled = CType(resources.GetObject("L_Maquina.Enabled"), Boolean)
        Me.L_Maquina.Font = CType(resources.GetObject("L_Maquina.Font"), System.Drawing.Font)
        Me.L_Maquina.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Maquina.Image = CType(resources.GetObject("L_Maquina.Image"), System.Drawing.Image)
        Me.L_Maquina.ImageAlign = CType(resources.GetObject("L_Maquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquina.ImageIndex = CType(resources.GetObject("L_Maquina.ImageIndex"), Integer)
        Me.L_Maquina.ImeMode = CType(resources.GetObject("L_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Maquina.Location = CType(resources.GetObject("L_Maquina.Location"), System.Drawing.Point)
        Me.L_Maquina.Name = "L_Maquina"
        Me.L_Maquina.RightToLeft = CType(resources.GetObject("L_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Maquina.Size = CType(resources.GetObject("L_Maquina.Size"), System.Drawing.Size)
        Me.L_Maquina.TabIndex = CType(resources.GetObject("L_Maquina.TabIndex"), Integer)
        Me.L_Maquina.Text = resources.GetString("L_Maquina.Text")
        Me.L_Maquina.TextAlign = CType(resources.GetObject("L_Maquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquina.Visible = CType(resources.GetObject("L_Maquina.Visible"), Boolean)
        '
        'L_Path
        '
        Me.L_Path.AccessibleDescription = resources.GetString("L_Path.AccessibleDescription")
        Me.L_Path.AccessibleName = resources.GetString("L_Path.AccessibleName")
        Me.L_Path.Anchor = CType(resources.GetObject("L_Path.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Path.AutoSize = CType(resources.GetObject("L_Path.AutoSize"), Boolean)
        Me.L_Path.Dock = CType(resources.GetObject("L_Path.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Path.Enabled = CType(resources.GetObject("L_Path.Enabled"), Boolean)
        Me.L_Path.Font = CType(resources.GetObject("L_Path.Font"), System.Drawing.Font)
        Me.L_Path.Image = CType(resources.GetObject("L_Path.Image"), System.Drawing.Image)
        Me.L_Path.ImageAlign = CType(resources.GetObject("L_Path.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Path.ImageIndex = CType(resources.GetObject("L_Path.ImageIndex"), Integer)
        Me.L_Path.ImeMode = CType(resources.GetObject("L_Path.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Path.Location = CType(resources.GetObject("L_Path.Location"), System.Drawing.Point)
        Me.L_Path.Name = "L_Path"
        Me.L_Path.RightToLeft = CType(resources.GetObject("L_Path.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Path.Size = CType(resources.GetObject("L_Path.Size"), System.Drawing.Size)
        Me.L_Path.TabIndex = CType(resources.GetObject("L_Path.TabIndex"), Integer)
        Me.L_Path.Text = resources.GetString("L_Path.Text")
        Me.L_Path.TextAlign = CType(resources.GetObject("L_Path.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Path.Visible = CType(resources.GetObject("L_Path.Visible"), Boolean)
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
        Me.L_Carpeta.ForeColor = System.Drawing.Color.RoyalBlue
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
        'P_GB
        '
        Me.P_GB.AccessibleDescription = resources.GetString("P_GB.AccessibleDescription")
        Me.P_GB.AccessibleName = resources.GetString("P_GB.AccessibleName")
        Me.P_GB.Anchor = CType(resources.GetObject("P_GB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_GB.AutoScroll = CType(resources.GetObject("P_GB.AutoScroll"), Boolean)
        Me.P_GB.AutoScrollMargin = CType(resources.GetObject("P_GB.AutoScrollMargin"), System.Drawing.Size)
        Me.P_GB.AutoScrollMinSize = CType(resources.GetObject("P_GB.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_GB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_GB.BackgroundImage = CType(resources.GetObject("P_GB.BackgroundImage"), System.Drawing.Image)
        Me.P_GB.Controls.Add(Me.GB_Descripcion)
        Me.P_GB.Dock = CType(resources.GetObject("P_GB.Dock"), System.Windows.Forms.DockStyle)
        Me.P_GB.Enabled = CType(resources.GetObject("P_GB.Enabled"), Boolean)
        Me.P_GB.Font = CType(resources.GetObject("P_GB.Font"), System.Drawing.Font)
        Me.P_GB.ImeMode = CType(resources.GetObject("P_GB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_GB.Location = CType(resources.GetObject("P_GB.Location"), System.Drawing.Point)
        Me.P_GB.Name = "P_GB"
        Me.P_GB.RightToLeft = CType(resources.GetObject("P_GB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_GB.Size = CType(resources.GetObject("P_GB.Size"), System.Drawing.Size)
        Me.P_GB.TabIndex = CType(resources.GetObject("P_GB.TabIndex"), Integer)
        Me.P_GB.Text = resources.GetString("P_GB.Text")
        Me.P_GB.Visible = CType(resources.GetObject("P_GB.Visible"), Boolean)
        '
        'GB_Descripcion
        '
        Me.GB_Descripcion.AccessibleDescription = resources.GetString("GB_Descripcion.AccessibleDescription")
        Me.GB_Descripcion.AccessibleName = resources.GetString("GB_Descripcion.AccessibleName")
        Me.GB_Descripcion.Anchor = CType(resources.GetObject("GB_Descripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Descripcion.BackColor = System.Drawing.Color.WhiteSmoke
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
        Me.TB_Descripcion.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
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
        Me.TB_Descripcion.ReadOnly = True
        Me.TB_Descripcion.RightToLeft = CType(resources.GetObject("TB_Descripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Descripcion.ScrollBars = CType(resources.GetObject("TB_Descripcion.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Descripcion.Size = CType(resources.GetObject("TB_Descripcion.Size"), System.Drawing.Size)
        Me.TB_Descripcion.TabIndex = CType(resources.GetObject("TB_Descripcion.TabIndex"), Integer)
        Me.TB_Descripcion.Text = resources.GetString("TB_Descripcion.Text")
        Me.TB_Descripcion.TextAlign = CType(resources.GetObject("TB_Descripcion.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Descripcion.Visible = CType(resources.GetObject("TB_Descripcion.Visible"), Boolean)
        Me.TB_Descripcion.WordWrap = CType(resources.GetObject("TB_Descripcion.WordWrap"), Boolean)
        '
        'FormDetalleMantenimiento
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.P_GB)
        Me.Controls.Add(Me.P_Fondo)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormDetalleMantenimiento"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Fondo.ResumeLayout(False)
        Me.GB.ResumeLayout(False)
        Me.P_GB.ResumeLayout(False)
        Me.GB_Descripcion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
