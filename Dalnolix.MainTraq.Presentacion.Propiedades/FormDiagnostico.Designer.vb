Partial Class FormDiagnostico
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents Archivero As Archivero.ArchiveroControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDiagnostico))
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Diagnosticos = New System.Windows.Forms.Panel
        Me.CB_Prioridad = New System.Windows.Forms.ComboBox
        Me.L_Prioridad = New System.Windows.Forms.Label
        Me.CB_Fallas = New System.Windows.Forms.ComboBox
        Me.L_Falla = New System.Windows.Forms.Label
        Me.CB_ObservaciónCumplida = New System.Windows.Forms.CheckBox
        Me.GB_Observación = New System.Windows.Forms.GroupBox
        Me.TB_Observación = New System.Windows.Forms.TextBox
        Me.Archivero = New Archivero.ArchiveroControl
        Me.TC_Diagnosticos = New System.Windows.Forms.TabControl
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.TP_Adjuntos = New System.Windows.Forms.TabPage
        Me.P_Diagnosticos.SuspendLayout()
        Me.GB_Observación.SuspendLayout()
        Me.TC_Diagnosticos.SuspendLayout()
        Me.TP_General.SuspendLayout()
        Me.TP_Adjuntos.SuspendLayout()
        Me.SuspendLayout()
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
        Me.P_Diagnosticos.Controls.Add(Me.CB_Prioridad)
        Me.P_Diagnosticos.Controls.Add(Me.L_Prioridad)
        Me.P_Diagnosticos.Controls.Add(Me.CB_Fallas)
        Me.P_Diagnosticos.Controls.Add(Me.L_Falla)
        Me.P_Diagnosticos.Controls.Add(Me.CB_ObservaciónCumplida)
        Me.P_Diagnosticos.Controls.Add(Me.GB_Observación)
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
        'CB_Prioridad
        '
        Me.CB_Prioridad.AccessibleDescription = resources.GetString("CB_Prioridad.AccessibleDescription")
        Me.CB_Prioridad.AccessibleName = resources.GetString("CB_Prioridad.AccessibleName")
        Me.CB_Prioridad.Anchor = CType(resources.GetObject("CB_Prioridad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Prioridad.BackgroundImage = CType(resources.GetObject("CB_Prioridad.BackgroundImage"), System.Drawing.Image)
        Me.CB_Prioridad.Dock = CType(resources.GetObject("CB_Prioridad.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Prioridad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Prioridad.Enabled = CType(resources.GetObject("CB_Prioridad.Enabled"), Boolean)
        Me.CB_Prioridad.Font = CType(resources.GetObject("CB_Prioridad.Font"), System.Drawing.Font)
        Me.CB_Prioridad.ImeMode = CType(resources.GetObject("CB_Prioridad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Prioridad.IntegralHeight = CType(resources.GetObject("CB_Prioridad.IntegralHeight"), Boolean)
        Me.CB_Prioridad.ItemHeight = CType(resources.GetObject("CB_Prioridad.ItemHeight"), Integer)
        Me.CB_Prioridad.Items.AddRange(New Object() {resources.GetString("CB_Prioridad.Items"), resources.GetString("CB_Prioridad.Items1"), resources.GetString("CB_Prioridad.Items2"), resources.GetString("CB_Prioridad.Items3")})
        Me.CB_Prioridad.Location = CType(resources.GetObject("CB_Prioridad.Location"), System.Drawing.Point)
        Me.CB_Prioridad.MaxDropDownItems = CType(resources.GetObject("CB_Prioridad.MaxDropDownItems"), Integer)
        Me.CB_Prioridad.MaxLength = CType(resources.GetObject("CB_Prioridad.MaxLength"), Integer)
        Me.CB_Prioridad.Name = "CB_Prioridad"
        Me.CB_Prioridad.RightToLeft = CType(resources.GetObject("CB_Prioridad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Prioridad.Size = CType(resources.GetObject("CB_Prioridad.Size"), System.Drawing.Size)
        Me.CB_Prioridad.TabIndex = CType(resources.GetObject("CB_Prioridad.TabIndex"), Integer)
        Me.CB_Prioridad.Text = resources.GetString("CB_Prioridad.Text")
        Me.CB_Prioridad.Visible = CType(resources.GetObject("CB_Prioridad.Visible"), Boolean)
        '
        'L_Prioridad
        '
        Me.L_Prioridad.AccessibleDescription = resources.GetString("L_Prioridad.AccessibleDescription")
        Me.L_Prioridad.AccessibleName = resources.GetString("L_Prioridad.AccessibleName")
        Me.L_Prioridad.Anchor = CType(resources.GetObject("L_Prioridad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Prioridad.AutoSize = CType(resources.GetObject("L_Prioridad.AutoSize"), Boolean)
        Me.L_Prioridad.Dock = CType(resources.GetObject("L_Prioridad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Prioridad.Enabled = CType(resources.GetObject("L_Prioridad.Enabled"), Boolean)
        Me.L_Prioridad.Font = CType(resources.GetObject("L_Prioridad.Font"), System.Drawing.Font)
        Me.L_Prioridad.Image = CType(resources.GetObject("L_Prioridad.Image"), System.Drawing.Image)
        Me.L_Prioridad.ImageAlign = CType(resources.GetObject("L_Prioridad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Prioridad.ImageIndex = CType(resources.GetObject("L_Prioridad.ImageIndex"), Integer)
        Me.L_Prioridad.ImeMode = CType(resources.GetObject("L_Prioridad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Prioridad.Location = CType(resources.GetObject("L_Prioridad.Location"), System.Drawing.Point)
        Me.L_Prioridad.Name = "L_Prioridad"
        Me.L_Prioridad.RightToLeft = CType(resources.GetObject("L_Prioridad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Prioridad.Size = CType(resources.GetObject("L_Prioridad.Size"), System.Drawing.Size)
        Me.L_Prioridad.TabIndex = CType(resources.GetObject("L_Prioridad.TabIndex"), Integer)
        Me.L_Prioridad.Text = resources.GetString("L_Prioridad.Text")
        Me.L_Prioridad.TextAlign = CType(resources.GetObject("L_Prioridad.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Prioridad.Visible = CType(resources.GetObject("L_Prioridad.Visible"), Boolean)
        '
        'CB_Fallas
        '
        Me.CB_Fallas.AccessibleDescription = resources.GetString("CB_Fallas.AccessibleDescription")
        Me.CB_Fallas.AccessibleName = resources.GetString("CB_Fallas.AccessibleName")
        Me.CB_Fallas.Anchor = CType(resources.GetObject("CB_Fallas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fallas.BackgroundImage = CType(resources.GetObject("CB_Fallas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fallas.DisplayMember = "Falla"
        Me.CB_Fallas.Dock = CType(resources.GetObject("CB_Fallas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fallas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fallas.Enabled = CType(resources.GetObject("CB_Fallas.Enabled"), Boolean)
        Me.CB_Fallas.Font = CType(resources.GetObject("CB_Fallas.Font"), System.Drawing.Font)
        Me.CB_Fallas.ImeMode = CType(resources.GetObject("CB_Fallas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fallas.IntegralHeight = CType(resources.GetObject("CB_Fallas.IntegralHeight"), Boolean)
        Me.CB_Fallas.ItemHeight = CType(resources.GetObject("CB_Fallas.ItemHeight"), Integer)
        Me.CB_Fallas.Location = CType(resources.GetObject("CB_Fallas.Location"), System.Drawing.Point)
        Me.CB_Fallas.MaxDropDownItems = CType(resources.GetObject("CB_Fallas.MaxDropDownItems"), Integer)
        Me.CB_Fallas.MaxLength = CType(resources.GetObject("CB_Fallas.MaxLength"), Integer)
        Me.CB_Fallas.Name = "CB_Fallas"
        Me.CB_Fallas.RightToLeft = CType(resources.GetObject("CB_Fallas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fallas.Size = CType(resources.GetObject("CB_Fallas.Size"), System.Drawing.Size)
        Me.CB_Fallas.TabIndex = CType(resources.GetObject("CB_Fallas.TabIndex"), Integer)
        Me.CB_Fallas.Text = resources.GetString("CB_Fallas.Text")
        Me.CB_Fallas.Visible = CType(resources.GetObject("CB_Fallas.Visible"), Boolean)
        '
        'L_Falla
        '
        Me.L_Falla.AccessibleDescription = resources.GetString("L_Falla.AccessibleDescription")
        Me.L_Falla.AccessibleName = resources.GetString("L_Falla.AccessibleName")
        Me.L_Falla.Anchor = CType(resources.GetObject("L_Falla.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Falla.AutoSize = CType(resources.GetObject("L_Falla.AutoSize"), Boolean)
        Me.L_Falla.Dock = CType(resources.GetObject("L_Falla.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Falla.Enabled = CType(resources.GetObject("L_Falla.Enabled"), Boolean)
        Me.L_Falla.Font = CType(resources.GetObject("L_Falla.Font"), System.Drawing.Font)
        Me.L_Falla.Image = CType(resources.GetObject("L_Falla.Image"), System.Drawing.Image)
        Me.L_Falla.ImageAlign = CType(resources.GetObject("L_Falla.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Falla.ImageIndex = CType(resources.GetObject("L_Falla.ImageIndex"), Integer)
        Me.L_Falla.ImeMode = CType(resources.GetObject("L_Falla.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Falla.Location = CType(resources.GetObject("L_Falla.Location"), System.Drawing.Point)
        Me.L_Falla.Name = "L_Falla"
        Me.L_Falla.RightToLeft = CType(resources.GetObject("L_Falla.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Falla.Size = CType(resources.GetObject("L_Falla.Size"), System.Drawing.Size)
        Me.L_Falla.TabIndex = CType(resources.GetObject("L_Falla.TabIndex"), Integer)
        Me.L_Falla.Text = resources.GetString("L_Falla.Text")
        Me.L_Falla.TextAlign = CType(resources.GetObject("L_Falla.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Falla.Visible = CType(resources.GetObject("L_Falla.Visible"), Boolean)
        '
        'CB_ObservaciónCumplida
        '
        Me.CB_ObservaciónCumplida.AccessibleDescription = resources.GetString("CB_ObservaciónCumplida.AccessibleDescription")
        Me.CB_ObservaciónCumplida.AccessibleName = resources.GetString("CB_ObservaciónCumplida.AccessibleName")
        Me.CB_ObservaciónCumplida.Anchor = CType(resources.GetObject("CB_ObservaciónCumplida.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_ObservaciónCumplida.Appearance = CType(resources.GetObject("CB_ObservaciónCumplida.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_ObservaciónCumplida.BackgroundImage = CType(resources.GetObject("CB_ObservaciónCumplida.BackgroundImage"), System.Drawing.Image)
        Me.CB_ObservaciónCumplida.CheckAlign = CType(resources.GetObject("CB_ObservaciónCumplida.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_ObservaciónCumplida.Dock = CType(resources.GetObject("CB_ObservaciónCumplida.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_ObservaciónCumplida.Enabled = CType(resources.GetObject("CB_ObservaciónCumplida.Enabled"), Boolean)
        Me.CB_ObservaciónCumplida.FlatStyle = CType(resources.GetObject("CB_ObservaciónCumplida.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_ObservaciónCumplida.Font = CType(resources.GetObject("CB_ObservaciónCumplida.Font"), System.Drawing.Font)
        Me.CB_ObservaciónCumplida.Image = CType(resources.GetObject("CB_ObservaciónCumplida.Image"), System.Drawing.Image)
        Me.CB_ObservaciónCumplida.ImageAlign = CType(resources.GetObject("CB_ObservaciónCumplida.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_ObservaciónCumplida.ImageIndex = CType(resources.GetObject("CB_ObservaciónCumplida.ImageIndex"), Integer)
        Me.CB_ObservaciónCumplida.ImeMode = CType(resources.GetObject("CB_ObservaciónCumplida.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_ObservaciónCumplida.Location = CType(resources.GetObject("CB_ObservaciónCumplida.Location"), System.Drawing.Point)
        Me.CB_ObservaciónCumplida.Name = "CB_ObservaciónCumplida"
        Me.CB_ObservaciónCumplida.RightToLeft = CType(resources.GetObject("CB_ObservaciónCumplida.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_ObservaciónCumplida.Size = CType(resources.GetObject("CB_ObservaciónCumplida.Size"), System.Drawing.Size)
        Me.CB_ObservaciónCumplida.TabIndex = CType(resources.GetObject("CB_ObservaciónCumplida.TabIndex"), Integer)
        Me.CB_ObservaciónCumplida.Text = resources.GetString("CB_ObservaciónCumplida.Text")
        Me.CB_ObservaciónCumplida.TextAlign = CType(resources.GetObject("CB_ObservaciónCumplida.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_ObservaciónCumplida.Visible = CType(resources.GetObject("CB_ObservaciónCumplida.Visible"), Boolean)
        '
        'GB_Observación
        '
        Me.GB_Observación.AccessibleDescription = resources.GetString("GB_Observación.AccessibleDescription")
        Me.GB_Observación.AccessibleName = resources.GetString("GB_Observación.AccessibleName")
        Me.GB_Observación.Anchor = CType(resources.GetObject("GB_Observación.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Observación.BackgroundImage = CType(resources.GetObject("GB_Observación.BackgroundImage"), System.Drawing.Image)
        Me.GB_Observación.Controls.Add(Me.TB_Observación)
        Me.GB_Observación.Dock = CType(resources.GetObject("GB_Observación.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Observación.Enabled = CType(resources.GetObject("GB_Observación.Enabled"), Boolean)
        Me.GB_Observación.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Observación.Font = CType(resources.GetObject("GB_Observación.Font"), System.Drawing.Font)
        Me.GB_Observación.ImeMode = CType(resources.GetObject("GB_Observación.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Observación.Location = CType(resources.GetObject("GB_Observación.Location"), System.Drawing.Point)
        Me.GB_Observación.Name = "GB_Observación"
        Me.GB_Observación.RightToLeft = CType(resources.GetObject("GB_Observación.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Observación.Size = CType(resources.GetObject("GB_Observación.Size"), System.Drawing.Size)
        Me.GB_Observación.TabIndex = CType(resources.GetObject("GB_Observación.TabIndex"), Integer)
        Me.GB_Observación.TabStop = False
        Me.GB_Observación.Text = resources.GetString("GB_Observación.Text")
        Me.GB_Observación.Visible = CType(resources.GetObject("GB_Observación.Visible"), Boolean)
        '
        'TB_Observación
        '
        Me.TB_Observación.AccessibleDescription = resources.GetString("TB_Observación.AccessibleDescription")
        Me.TB_Observación.AccessibleName = resources.GetString("TB_Observación.AccessibleName")
        Me.TB_Observación.Anchor = CType(resources.GetObject("TB_Observación.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Observación.AutoSize = CType(resources.GetObject("TB_Observación.AutoSize"), Boolean)
        Me.TB_Observación.BackgroundImage = CType(resources.GetObject("TB_Observación.BackgroundImage"), System.Drawing.Image)
        Me.TB_Observación.Dock = CType(resources.GetObject("TB_Observación.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Observación.Enabled = CType(resources.GetObject("TB_Observación.Enabled"), Boolean)
        Me.TB_Observación.Font = CType(resources.GetObject("TB_Observación.Font"), System.Drawing.Font)
        Me.TB_Observación.ImeMode = CType(resources.GetObject("TB_Observación.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Observación.Location = CType(resources.GetObject("TB_Observación.Location"), System.Drawing.Point)
        Me.TB_Observación.MaxLength = CType(resources.GetObject("TB_Observación.MaxLength"), Integer)
        Me.TB_Observación.Multiline = CType(resources.GetObject("TB_Observación.Multiline"), Boolean)
        Me.TB_Observación.Name = "TB_Observación"
        Me.TB_Observación.PasswordChar = CType(resources.GetObject("TB_Observación.PasswordChar"), Char)
        Me.TB_Observación.RightToLeft = CType(resources.GetObject("TB_Observación.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Observación.ScrollBars = CType(resources.GetObject("TB_Observación.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Observación.Size = CType(resources.GetObject("TB_Observación.Size"), System.Drawing.Size)
        Me.TB_Observación.TabIndex = CType(resources.GetObject("TB_Observación.TabIndex"), Integer)
        Me.TB_Observación.Text = resources.GetString("TB_Observación.Text")
        Me.TB_Observación.TextAlign = CType(resources.GetObject("TB_Observación.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Observación.Visible = CType(resources.GetObject("TB_Observación.Visible"), Boolean)
        Me.TB_Observación.WordWrap = CType(resources.GetObject("TB_Observación.WordWrap"), Boolean)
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
        'TC_Diagnosticos
        '
        Me.TC_Diagnosticos.AccessibleDescription = resources.GetString("TC_Diagnosticos.AccessibleDescription")
        Me.TC_Diagnosticos.AccessibleName = resources.GetString("TC_Diagnosticos.AccessibleName")
        Me.TC_Diagnosticos.Alignment = CType(resources.GetObject("TC_Diagnosticos.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Diagnosticos.Anchor = CType(resources.GetObject("TC_Diagnosticos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Diagnosticos.Appearance = CType(resources.GetObject("TC_Diagnosticos.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Diagnosticos.BackgroundImage = CType(resources.GetObject("TC_Diagnosticos.BackgroundImage"), System.Drawing.Image)
        Me.TC_Diagnosticos.Controls.Add(Me.TP_General)
        Me.TC_Diagnosticos.Controls.Add(Me.TP_Adjuntos)
        Me.TC_Diagnosticos.Dock = CType(resources.GetObject("TC_Diagnosticos.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Diagnosticos.Enabled = CType(resources.GetObject("TC_Diagnosticos.Enabled"), Boolean)
        Me.TC_Diagnosticos.Font = CType(resources.GetObject("TC_Diagnosticos.Font"), System.Drawing.Font)
        Me.TC_Diagnosticos.ImeMode = CType(resources.GetObject("TC_Diagnosticos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Diagnosticos.ItemSize = CType(resources.GetObject("TC_Diagnosticos.ItemSize"), System.Drawing.Size)
        Me.TC_Diagnosticos.Location = CType(resources.GetObject("TC_Diagnosticos.Location"), System.Drawing.Point)
        Me.TC_Diagnosticos.Name = "TC_Diagnosticos"
        Me.TC_Diagnosticos.Padding = CType(resources.GetObject("TC_Diagnosticos.Padding"), System.Drawing.Point)
        Me.TC_Diagnosticos.RightToLeft = CType(resources.GetObject("TC_Diagnosticos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Diagnosticos.SelectedIndex = 0
        Me.TC_Diagnosticos.ShowToolTips = CType(resources.GetObject("TC_Diagnosticos.ShowToolTips"), Boolean)
        Me.TC_Diagnosticos.Size = CType(resources.GetObject("TC_Diagnosticos.Size"), System.Drawing.Size)
        Me.TC_Diagnosticos.TabIndex = CType(resources.GetObject("TC_Diagnosticos.TabIndex"), Integer)
        Me.TC_Diagnosticos.Text = resources.GetString("TC_Diagnosticos.Text")
        Me.TC_Diagnosticos.Visible = CType(resources.GetObject("TC_Diagnosticos.Visible"), Boolean)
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
        Me.TP_General.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        Me.TP_Adjuntos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        'FormDiagnostico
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
        Me.Controls.Add(Me.TC_Diagnosticos)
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
        Me.Name = "FormDiagnostico"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Diagnosticos.ResumeLayout(False)
        Me.GB_Observación.ResumeLayout(False)
        Me.TC_Diagnosticos.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.TP_Adjuntos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents P_Diagnosticos As System.Windows.Forms.Panel
    Private WithEvents TC_Diagnosticos As System.Windows.Forms.TabControl
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents TP_Adjuntos As System.Windows.Forms.TabPage
    Private WithEvents GB_Observación As System.Windows.Forms.GroupBox
    Private WithEvents TB_Observación As System.Windows.Forms.TextBox
    Private WithEvents CB_ObservaciónCumplida As System.Windows.Forms.CheckBox
    Friend WithEvents L_Falla As System.Windows.Forms.Label
    Private WithEvents CB_Fallas As System.Windows.Forms.ComboBox
    Private WithEvents CB_Prioridad As System.Windows.Forms.ComboBox
    Private WithEvents L_Prioridad As System.Windows.Forms.Label
End Class
