Partial Class FormConfigurar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents L_TeResponsable As System.Windows.Forms.Label
    Private WithEvents L_Direccion As System.Windows.Forms.Label
    Private WithEvents L_Web As System.Windows.Forms.Label
    Private WithEvents L_Responsable As System.Windows.Forms.Label
    Private WithEvents L_TeEmpresa As System.Windows.Forms.Label
    Private WithEvents TB_Empresa As System.Windows.Forms.TextBox
    Private WithEvents L_Empresa As System.Windows.Forms.Label
    Private WithEvents L_Logo As System.Windows.Forms.Label
    Private WithEvents PB_Logo As System.Windows.Forms.PictureBox
    Private WithEvents CM_Logo As System.Windows.Forms.ContextMenu
    Private WithEvents MI_LogoCambiar As System.Windows.Forms.MenuItem
    Private WithEvents MI_LogoQuitar As System.Windows.Forms.MenuItem
    Private WithEvents P_Titulo As System.Windows.Forms.Panel
    Private WithEvents P_Button1 As System.Windows.Forms.Panel
    Private WithEvents L_Titulo As System.Windows.Forms.Label
    Private WithEvents P_Button2 As System.Windows.Forms.Panel
    Private WithEvents P_Botones As System.Windows.Forms.Panel
    Private WithEvents P_Top2 As System.Windows.Forms.Panel
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents P_Top1 As System.Windows.Forms.Panel
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents L_EMail As System.Windows.Forms.Label
    Private WithEvents B_Default As System.Windows.Forms.Button
    Private WithEvents P_Logo As System.Windows.Forms.Panel
    Private WithEvents TB_Linea4 As System.Windows.Forms.TextBox
    Private WithEvents TB_Linea2 As System.Windows.Forms.TextBox
    Private WithEvents TB_Linea1 As System.Windows.Forms.TextBox
    Private WithEvents TB_Linea3 As System.Windows.Forms.TextBox
    Private WithEvents TB_Linea6 As System.Windows.Forms.TextBox
    Private WithEvents TB_Linea5 As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormConfigurar))
        Me.P_Titulo = New System.Windows.Forms.Panel()
        Me.P_Button1 = New System.Windows.Forms.Panel()
        Me.L_Titulo = New System.Windows.Forms.Label()
        Me.P_Button2 = New System.Windows.Forms.Panel()
        Me.P_Botones = New System.Windows.Forms.Panel()
        Me.B_Default = New System.Windows.Forms.Button()
        Me.P_Top2 = New System.Windows.Forms.Panel()
        Me.B_Cancelar = New System.Windows.Forms.Button()
        Me.P_Top1 = New System.Windows.Forms.Panel()
        Me.B_Aceptar = New System.Windows.Forms.Button()
        Me.TB_Linea6 = New System.Windows.Forms.TextBox()
        Me.L_TeResponsable = New System.Windows.Forms.Label()
        Me.TB_Linea4 = New System.Windows.Forms.TextBox()
        Me.TB_Linea2 = New System.Windows.Forms.TextBox()
        Me.TB_Linea5 = New System.Windows.Forms.TextBox()
        Me.TB_Linea1 = New System.Windows.Forms.TextBox()
        Me.TB_Linea3 = New System.Windows.Forms.TextBox()
        Me.L_Direccion = New System.Windows.Forms.Label()
        Me.L_Web = New System.Windows.Forms.Label()
        Me.L_Responsable = New System.Windows.Forms.Label()
        Me.L_EMail = New System.Windows.Forms.Label()
        Me.L_TeEmpresa = New System.Windows.Forms.Label()
        Me.TB_Empresa = New System.Windows.Forms.TextBox()
        Me.L_Empresa = New System.Windows.Forms.Label()
        Me.L_Logo = New System.Windows.Forms.Label()
        Me.PB_Logo = New System.Windows.Forms.PictureBox()
        Me.CM_Logo = New System.Windows.Forms.ContextMenu()
        Me.MI_LogoCambiar = New System.Windows.Forms.MenuItem()
        Me.MI_LogoQuitar = New System.Windows.Forms.MenuItem()
        Me.P_Logo = New System.Windows.Forms.Panel()
        Me.P_Titulo.SuspendLayout()
        Me.P_Botones.SuspendLayout()
        Me.P_Logo.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_Titulo
        '
        Me.P_Titulo.AccessibleDescription = resources.GetString("P_Titulo.AccessibleDescription")
        Me.P_Titulo.AccessibleName = resources.GetString("P_Titulo.AccessibleName")
        Me.P_Titulo.Anchor = CType(resources.GetObject("P_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Titulo.AutoScroll = CType(resources.GetObject("P_Titulo.AutoScroll"), Boolean)
        Me.P_Titulo.AutoScrollMargin = CType(resources.GetObject("P_Titulo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Titulo.AutoScrollMinSize = CType(resources.GetObject("P_Titulo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Titulo.BackColor = System.Drawing.SystemColors.Window
        Me.P_Titulo.BackgroundImage = CType(resources.GetObject("P_Titulo.BackgroundImage"), System.Drawing.Image)
        Me.P_Titulo.Controls.Add(Me.P_Button1)
        Me.P_Titulo.Controls.Add(Me.L_Titulo)
        Me.P_Titulo.Controls.Add(Me.P_Button2)
        Me.P_Titulo.Dock = CType(resources.GetObject("P_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Titulo.Enabled = CType(resources.GetObject("P_Titulo.Enabled"), Boolean)
        Me.P_Titulo.Font = CType(resources.GetObject("P_Titulo.Font"), System.Drawing.Font)
        Me.P_Titulo.ImeMode = CType(resources.GetObject("P_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Titulo.Location = CType(resources.GetObject("P_Titulo.Location"), System.Drawing.Point)
        Me.P_Titulo.Name = "P_Titulo"
        Me.P_Titulo.RightToLeft = CType(resources.GetObject("P_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Titulo.Size = CType(resources.GetObject("P_Titulo.Size"), System.Drawing.Size)
        Me.P_Titulo.TabIndex = CType(resources.GetObject("P_Titulo.TabIndex"), Integer)
        Me.P_Titulo.Text = resources.GetString("P_Titulo.Text")
        Me.P_Titulo.Visible = CType(resources.GetObject("P_Titulo.Visible"), Boolean)
        '
        'P_Button1
        '
        Me.P_Button1.AccessibleDescription = resources.GetString("P_Button1.AccessibleDescription")
        Me.P_Button1.AccessibleName = resources.GetString("P_Button1.AccessibleName")
        Me.P_Button1.Anchor = CType(resources.GetObject("P_Button1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Button1.AutoScroll = CType(resources.GetObject("P_Button1.AutoScroll"), Boolean)
        Me.P_Button1.AutoScrollMargin = CType(resources.GetObject("P_Button1.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Button1.AutoScrollMinSize = CType(resources.GetObject("P_Button1.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Button1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Button1.BackgroundImage = CType(resources.GetObject("P_Button1.BackgroundImage"), System.Drawing.Image)
        Me.P_Button1.Dock = CType(resources.GetObject("P_Button1.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Button1.Enabled = CType(resources.GetObject("P_Button1.Enabled"), Boolean)
        Me.P_Button1.Font = CType(resources.GetObject("P_Button1.Font"), System.Drawing.Font)
        Me.P_Button1.ImeMode = CType(resources.GetObject("P_Button1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Button1.Location = CType(resources.GetObject("P_Button1.Location"), System.Drawing.Point)
        Me.P_Button1.Name = "P_Button1"
        Me.P_Button1.RightToLeft = CType(resources.GetObject("P_Button1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Button1.Size = CType(resources.GetObject("P_Button1.Size"), System.Drawing.Size)
        Me.P_Button1.TabIndex = CType(resources.GetObject("P_Button1.TabIndex"), Integer)
        Me.P_Button1.Text = resources.GetString("P_Button1.Text")
        Me.P_Button1.Visible = CType(resources.GetObject("P_Button1.Visible"), Boolean)
        '
        'L_Titulo
        '
        Me.L_Titulo.AccessibleDescription = resources.GetString("L_Titulo.AccessibleDescription")
        Me.L_Titulo.AccessibleName = resources.GetString("L_Titulo.AccessibleName")
        Me.L_Titulo.Anchor = CType(resources.GetObject("L_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Titulo.AutoSize = CType(resources.GetObject("L_Titulo.AutoSize"), Boolean)
        Me.L_Titulo.Dock = CType(resources.GetObject("L_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Titulo.Enabled = CType(resources.GetObject("L_Titulo.Enabled"), Boolean)
        Me.L_Titulo.Font = CType(resources.GetObject("L_Titulo.Font"), System.Drawing.Font)
        Me.L_Titulo.Image = CType(resources.GetObject("L_Titulo.Image"), System.Drawing.Image)
        Me.L_Titulo.ImageAlign = CType(resources.GetObject("L_Titulo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.ImageIndex = CType(resources.GetObject("L_Titulo.ImageIndex"), Integer)
        Me.L_Titulo.ImeMode = CType(resources.GetObject("L_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Titulo.Location = CType(resources.GetObject("L_Titulo.Location"), System.Drawing.Point)
        Me.L_Titulo.Name = "L_Titulo"
        Me.L_Titulo.RightToLeft = CType(resources.GetObject("L_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Titulo.Size = CType(resources.GetObject("L_Titulo.Size"), System.Drawing.Size)
        Me.L_Titulo.TabIndex = CType(resources.GetObject("L_Titulo.TabIndex"), Integer)
        Me.L_Titulo.Text = resources.GetString("L_Titulo.Text")
        Me.L_Titulo.TextAlign = CType(resources.GetObject("L_Titulo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.Visible = CType(resources.GetObject("L_Titulo.Visible"), Boolean)
        '
        'P_Button2
        '
        Me.P_Button2.AccessibleDescription = resources.GetString("P_Button2.AccessibleDescription")
        Me.P_Button2.AccessibleName = resources.GetString("P_Button2.AccessibleName")
        Me.P_Button2.Anchor = CType(resources.GetObject("P_Button2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Button2.AutoScroll = CType(resources.GetObject("P_Button2.AutoScroll"), Boolean)
        Me.P_Button2.AutoScrollMargin = CType(resources.GetObject("P_Button2.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Button2.AutoScrollMinSize = CType(resources.GetObject("P_Button2.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Button2.BackColor = System.Drawing.SystemColors.Window
        Me.P_Button2.BackgroundImage = CType(resources.GetObject("P_Button2.BackgroundImage"), System.Drawing.Image)
        Me.P_Button2.Dock = CType(resources.GetObject("P_Button2.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Button2.Enabled = CType(resources.GetObject("P_Button2.Enabled"), Boolean)
        Me.P_Button2.Font = CType(resources.GetObject("P_Button2.Font"), System.Drawing.Font)
        Me.P_Button2.ImeMode = CType(resources.GetObject("P_Button2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Button2.Location = CType(resources.GetObject("P_Button2.Location"), System.Drawing.Point)
        Me.P_Button2.Name = "P_Button2"
        Me.P_Button2.RightToLeft = CType(resources.GetObject("P_Button2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Button2.Size = CType(resources.GetObject("P_Button2.Size"), System.Drawing.Size)
        Me.P_Button2.TabIndex = CType(resources.GetObject("P_Button2.TabIndex"), Integer)
        Me.P_Button2.Text = resources.GetString("P_Button2.Text")
        Me.P_Button2.Visible = CType(resources.GetObject("P_Button2.Visible"), Boolean)
        '
        'P_Botones
        '
        Me.P_Botones.AccessibleDescription = resources.GetString("P_Botones.AccessibleDescription")
        Me.P_Botones.AccessibleName = resources.GetString("P_Botones.AccessibleName")
        Me.P_Botones.Anchor = CType(resources.GetObject("P_Botones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Botones.AutoScroll = CType(resources.GetObject("P_Botones.AutoScroll"), Boolean)
        Me.P_Botones.AutoScrollMargin = CType(resources.GetObject("P_Botones.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Botones.AutoScrollMinSize = CType(resources.GetObject("P_Botones.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Botones.BackgroundImage = CType(resources.GetObject("P_Botones.BackgroundImage"), System.Drawing.Image)
        Me.P_Botones.Controls.Add(Me.B_Default)
        Me.P_Botones.Controls.Add(Me.P_Top2)
        Me.P_Botones.Controls.Add(Me.B_Cancelar)
        Me.P_Botones.Controls.Add(Me.P_Top1)
        Me.P_Botones.Controls.Add(Me.B_Aceptar)
        Me.P_Botones.Dock = CType(resources.GetObject("P_Botones.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Botones.Enabled = CType(resources.GetObject("P_Botones.Enabled"), Boolean)
        Me.P_Botones.Font = CType(resources.GetObject("P_Botones.Font"), System.Drawing.Font)
        Me.P_Botones.ImeMode = CType(resources.GetObject("P_Botones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Botones.Location = CType(resources.GetObject("P_Botones.Location"), System.Drawing.Point)
        Me.P_Botones.Name = "P_Botones"
        Me.P_Botones.RightToLeft = CType(resources.GetObject("P_Botones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Botones.Size = CType(resources.GetObject("P_Botones.Size"), System.Drawing.Size)
        Me.P_Botones.TabIndex = CType(resources.GetObject("P_Botones.TabIndex"), Integer)
        Me.P_Botones.Text = resources.GetString("P_Botones.Text")
        Me.P_Botones.Visible = CType(resources.GetObject("P_Botones.Visible"), Boolean)
        '
        'B_Default
        '
        Me.B_Default.AccessibleDescription = resources.GetString("B_Default.AccessibleDescription")
        Me.B_Default.AccessibleName = resources.GetString("B_Default.AccessibleName")
        Me.B_Default.Anchor = CType(resources.GetObject("B_Default.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Default.BackgroundImage = CType(resources.GetObject("B_Default.BackgroundImage"), System.Drawing.Image)
        Me.B_Default.Dock = CType(resources.GetObject("B_Default.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Default.Enabled = CType(resources.GetObject("B_Default.Enabled"), Boolean)
        Me.B_Default.FlatStyle = CType(resources.GetObject("B_Default.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Default.Font = CType(resources.GetObject("B_Default.Font"), System.Drawing.Font)
        Me.B_Default.Image = CType(resources.GetObject("B_Default.Image"), System.Drawing.Image)
        Me.B_Default.ImageAlign = CType(resources.GetObject("B_Default.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Default.ImageIndex = CType(resources.GetObject("B_Default.ImageIndex"), Integer)
        Me.B_Default.ImeMode = CType(resources.GetObject("B_Default.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Default.Location = CType(resources.GetObject("B_Default.Location"), System.Drawing.Point)
        Me.B_Default.Name = "B_Default"
        Me.B_Default.RightToLeft = CType(resources.GetObject("B_Default.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Default.Size = CType(resources.GetObject("B_Default.Size"), System.Drawing.Size)
        Me.B_Default.TabIndex = CType(resources.GetObject("B_Default.TabIndex"), Integer)
        Me.B_Default.Text = resources.GetString("B_Default.Text")
        Me.B_Default.TextAlign = CType(resources.GetObject("B_Default.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Default.Visible = CType(resources.GetObject("B_Default.Visible"), Boolean)
        '
        'P_Top2
        '
        Me.P_Top2.AccessibleDescription = resources.GetString("P_Top2.AccessibleDescription")
        Me.P_Top2.AccessibleName = resources.GetString("P_Top2.AccessibleName")
        Me.P_Top2.Anchor = CType(resources.GetObject("P_Top2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Top2.AutoScroll = CType(resources.GetObject("P_Top2.AutoScroll"), Boolean)
        Me.P_Top2.AutoScrollMargin = CType(resources.GetObject("P_Top2.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Top2.AutoScrollMinSize = CType(resources.GetObject("P_Top2.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Top2.BackColor = System.Drawing.SystemColors.Window
        Me.P_Top2.BackgroundImage = CType(resources.GetObject("P_Top2.BackgroundImage"), System.Drawing.Image)
        Me.P_Top2.Dock = CType(resources.GetObject("P_Top2.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Top2.Enabled = CType(resources.GetObject("P_Top2.Enabled"), Boolean)
        Me.P_Top2.Font = CType(resources.GetObject("P_Top2.Font"), System.Drawing.Font)
        Me.P_Top2.ImeMode = CType(resources.GetObject("P_Top2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top2.Location = CType(resources.GetObject("P_Top2.Location"), System.Drawing.Point)
        Me.P_Top2.Name = "P_Top2"
        Me.P_Top2.RightToLeft = CType(resources.GetObject("P_Top2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top2.Size = CType(resources.GetObject("P_Top2.Size"), System.Drawing.Size)
        Me.P_Top2.TabIndex = CType(resources.GetObject("P_Top2.TabIndex"), Integer)
        Me.P_Top2.Text = resources.GetString("P_Top2.Text")
        Me.P_Top2.Visible = CType(resources.GetObject("P_Top2.Visible"), Boolean)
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
        'P_Top1
        '
        Me.P_Top1.AccessibleDescription = resources.GetString("P_Top1.AccessibleDescription")
        Me.P_Top1.AccessibleName = resources.GetString("P_Top1.AccessibleName")
        Me.P_Top1.Anchor = CType(resources.GetObject("P_Top1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Top1.AutoScroll = CType(resources.GetObject("P_Top1.AutoScroll"), Boolean)
        Me.P_Top1.AutoScrollMargin = CType(resources.GetObject("P_Top1.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Top1.AutoScrollMinSize = CType(resources.GetObject("P_Top1.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Top1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Top1.BackgroundImage = CType(resources.GetObject("P_Top1.BackgroundImage"), System.Drawing.Image)
        Me.P_Top1.Dock = CType(resources.GetObject("P_Top1.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Top1.Enabled = CType(resources.GetObject("P_Top1.Enabled"), Boolean)
        Me.P_Top1.Font = CType(resources.GetObject("P_Top1.Font"), System.Drawing.Font)
        Me.P_Top1.ImeMode = CType(resources.GetObject("P_Top1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top1.Location = CType(resources.GetObject("P_Top1.Location"), System.Drawing.Point)
        Me.P_Top1.Name = "P_Top1"
        Me.P_Top1.RightToLeft = CType(resources.GetObject("P_Top1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top1.Size = CType(resources.GetObject("P_Top1.Size"), System.Drawing.Size)
        Me.P_Top1.TabIndex = CType(resources.GetObject("P_Top1.TabIndex"), Integer)
        Me.P_Top1.Text = resources.GetString("P_Top1.Text")
        Me.P_Top1.Visible = CType(resources.GetObject("P_Top1.Visible"), Boolean)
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
        'TB_Linea6
        '
        Me.TB_Linea6.AccessibleDescription = resources.GetString("TB_Linea6.AccessibleDescription")
        Me.TB_Linea6.AccessibleName = resources.GetString("TB_Linea6.AccessibleName")
        Me.TB_Linea6.Anchor = CType(resources.GetObject("TB_Linea6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Linea6.AutoSize = CType(resources.GetObject("TB_Linea6.AutoSize"), Boolean)
        Me.TB_Linea6.BackgroundImage = CType(resources.GetObject("TB_Linea6.BackgroundImage"), System.Drawing.Image)
        Me.TB_Linea6.Dock = CType(resources.GetObject("TB_Linea6.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Linea6.Enabled = CType(resources.GetObject("TB_Linea6.Enabled"), Boolean)
        Me.TB_Linea6.Font = CType(resources.GetObject("TB_Linea6.Font"), System.Drawing.Font)
        Me.TB_Linea6.ImeMode = CType(resources.GetObject("TB_Linea6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Linea6.Location = CType(resources.GetObject("TB_Linea6.Location"), System.Drawing.Point)
        Me.TB_Linea6.MaxLength = CType(resources.GetObject("TB_Linea6.MaxLength"), Integer)
        Me.TB_Linea6.Multiline = CType(resources.GetObject("TB_Linea6.Multiline"), Boolean)
        Me.TB_Linea6.Name = "TB_Linea6"
        Me.TB_Linea6.PasswordChar = CType(resources.GetObject("TB_Linea6.PasswordChar"), Char)
        Me.TB_Linea6.RightToLeft = CType(resources.GetObject("TB_Linea6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Linea6.ScrollBars = CType(resources.GetObject("TB_Linea6.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Linea6.Size = CType(resources.GetObject("TB_Linea6.Size"), System.Drawing.Size)
        Me.TB_Linea6.TabIndex = CType(resources.GetObject("TB_Linea6.TabIndex"), Integer)
        Me.TB_Linea6.Text = resources.GetString("TB_Linea6.Text")
        Me.TB_Linea6.TextAlign = CType(resources.GetObject("TB_Linea6.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Linea6.Visible = CType(resources.GetObject("TB_Linea6.Visible"), Boolean)
        Me.TB_Linea6.WordWrap = CType(resources.GetObject("TB_Linea6.WordWrap"), Boolean)
        '
        'L_TeResponsable
        '
        Me.L_TeResponsable.AccessibleDescription = resources.GetString("L_TeResponsable.AccessibleDescription")
        Me.L_TeResponsable.AccessibleName = resources.GetString("L_TeResponsable.AccessibleName")
        Me.L_TeResponsable.Anchor = CType(resources.GetObject("L_TeResponsable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TeResponsable.AutoSize = CType(resources.GetObject("L_TeResponsable.AutoSize"), Boolean)
        Me.L_TeResponsable.Dock = CType(resources.GetObject("L_TeResponsable.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TeResponsable.Enabled = CType(resources.GetObject("L_TeResponsable.Enabled"), Boolean)
        Me.L_TeResponsable.Font = CType(resources.GetObject("L_TeResponsable.Font"), System.Drawing.Font)
        Me.L_TeResponsable.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TeResponsable.Image = CType(resources.GetObject("L_TeResponsable.Image"), System.Drawing.Image)
        Me.L_TeResponsable.ImageAlign = CType(resources.GetObject("L_TeResponsable.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TeResponsable.ImageIndex = CType(resources.GetObject("L_TeResponsable.ImageIndex"), Integer)
        Me.L_TeResponsable.ImeMode = CType(resources.GetObject("L_TeResponsable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TeResponsable.Location = CType(resources.GetObject("L_TeResponsable.Location"), System.Drawing.Point)
        Me.L_TeResponsable.Name = "L_TeResponsable"
        Me.L_TeResponsable.RightToLeft = CType(resources.GetObject("L_TeResponsable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TeResponsable.Size = CType(resources.GetObject("L_TeResponsable.Size"), System.Drawing.Size)
        Me.L_TeResponsable.TabIndex = CType(resources.GetObject("L_TeResponsable.TabIndex"), Integer)
        Me.L_TeResponsable.Text = resources.GetString("L_TeResponsable.Text")
        Me.L_TeResponsable.TextAlign = CType(resources.GetObject("L_TeResponsable.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TeResponsable.Visible = CType(resources.GetObject("L_TeResponsable.Visible"), Boolean)
        '
        'TB_Linea4
        '
        Me.TB_Linea4.AccessibleDescription = resources.GetString("TB_Linea4.AccessibleDescription")
        Me.TB_Linea4.AccessibleName = resources.GetString("TB_Linea4.AccessibleName")
        Me.TB_Linea4.Anchor = CType(resources.GetObject("TB_Linea4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Linea4.AutoSize = CType(resources.GetObject("TB_Linea4.AutoSize"), Boolean)
        Me.TB_Linea4.BackgroundImage = CType(resources.GetObject("TB_Linea4.BackgroundImage"), System.Drawing.Image)
        Me.TB_Linea4.Dock = CType(resources.GetObject("TB_Linea4.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Linea4.Enabled = CType(resources.GetObject("TB_Linea4.Enabled"), Boolean)
        Me.TB_Linea4.Font = CType(resources.GetObject("TB_Linea4.Font"), System.Drawing.Font)
        Me.TB_Linea4.ImeMode = CType(resources.GetObject("TB_Linea4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Linea4.Location = CType(resources.GetObject("TB_Linea4.Location"), System.Drawing.Point)
        Me.TB_Linea4.MaxLength = CType(resources.GetObject("TB_Linea4.MaxLength"), Integer)
        Me.TB_Linea4.Multiline = CType(resources.GetObject("TB_Linea4.Multiline"), Boolean)
        Me.TB_Linea4.Name = "TB_Linea4"
        Me.TB_Linea4.PasswordChar = CType(resources.GetObject("TB_Linea4.PasswordChar"), Char)
        Me.TB_Linea4.RightToLeft = CType(resources.GetObject("TB_Linea4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Linea4.ScrollBars = CType(resources.GetObject("TB_Linea4.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Linea4.Size = CType(resources.GetObject("TB_Linea4.Size"), System.Drawing.Size)
        Me.TB_Linea4.TabIndex = CType(resources.GetObject("TB_Linea4.TabIndex"), Integer)
        Me.TB_Linea4.Text = resources.GetString("TB_Linea4.Text")
        Me.TB_Linea4.TextAlign = CType(resources.GetObject("TB_Linea4.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Linea4.Visible = CType(resources.GetObject("TB_Linea4.Visible"), Boolean)
        Me.TB_Linea4.WordWrap = CType(resources.GetObject("TB_Linea4.WordWrap"), Boolean)
        '
        'TB_Linea2
        '
        Me.TB_Linea2.AccessibleDescription = resources.GetString("TB_Linea2.AccessibleDescription")
        Me.TB_Linea2.AccessibleName = resources.GetString("TB_Linea2.AccessibleName")
        Me.TB_Linea2.Anchor = CType(resources.GetObject("TB_Linea2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Linea2.AutoSize = CType(resources.GetObject("TB_Linea2.AutoSize"), Boolean)
        Me.TB_Linea2.BackgroundImage = CType(resources.GetObject("TB_Linea2.BackgroundImage"), System.Drawing.Image)
        Me.TB_Linea2.Dock = CType(resources.GetObject("TB_Linea2.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Linea2.Enabled = CType(resources.GetObject("TB_Linea2.Enabled"), Boolean)
        Me.TB_Linea2.Font = CType(resources.GetObject("TB_Linea2.Font"), System.Drawing.Font)
        Me.TB_Linea2.ImeMode = CType(resources.GetObject("TB_Linea2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Linea2.Location = CType(resources.GetObject("TB_Linea2.Location"), System.Drawing.Point)
        Me.TB_Linea2.MaxLength = CType(resources.GetObject("TB_Linea2.MaxLength"), Integer)
        Me.TB_Linea2.Multiline = CType(resources.GetObject("TB_Linea2.Multiline"), Boolean)
        Me.TB_Linea2.Name = "TB_Linea2"
        Me.TB_Linea2.PasswordChar = CType(resources.GetObject("TB_Linea2.PasswordChar"), Char)
        Me.TB_Linea2.RightToLeft = CType(resources.GetObject("TB_Linea2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Linea2.ScrollBars = CType(resources.GetObject("TB_Linea2.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Linea2.Size = CType(resources.GetObject("TB_Linea2.Size"), System.Drawing.Size)
        Me.TB_Linea2.TabIndex = CType(resources.GetObject("TB_Linea2.TabIndex"), Integer)
        Me.TB_Linea2.Text = resources.GetString("TB_Linea2.Text")
        Me.TB_Linea2.TextAlign = CType(resources.GetObject("TB_Linea2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Linea2.Visible = CType(resources.GetObject("TB_Linea2.Visible"), Boolean)
        Me.TB_Linea2.WordWrap = CType(resources.GetObject("TB_Linea2.WordWrap"), Boolean)
        '
        'TB_Linea5
        '
        Me.TB_Linea5.AccessibleDescription = resources.GetString("TB_Linea5.AccessibleDescription")
        Me.TB_Linea5.AccessibleName = resources.GetString("TB_Linea5.AccessibleName")
        Me.TB_Linea5.Anchor = CType(resources.GetObject("TB_Linea5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Linea5.AutoSize = CType(resources.GetObject("TB_Linea5.AutoSize"), Boolean)
        Me.TB_Linea5.BackgroundImage = CType(resources.GetObject("TB_Linea5.BackgroundImage"), System.Drawing.Image)
        Me.TB_Linea5.Dock = CType(resources.GetObject("TB_Linea5.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Linea5.Enabled = CType(resources.GetObject("TB_Linea5.Enabled"), Boolean)
        Me.TB_Linea5.Font = CType(resources.GetObject("TB_Linea5.Font"), System.Drawing.Font)
        Me.TB_Linea5.ImeMode = CType(resources.GetObject("TB_Linea5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Linea5.Location = CType(resources.GetObject("TB_Linea5.Location"), System.Drawing.Point)
        Me.TB_Linea5.MaxLength = CType(resources.GetObject("TB_Linea5.MaxLength"), Integer)
        Me.TB_Linea5.Multiline = CType(resources.GetObject("TB_Linea5.Multiline"), Boolean)
        Me.TB_Linea5.Name = "TB_Linea5"
        Me.TB_Linea5.PasswordChar = CType(resources.GetObject("TB_Linea5.PasswordChar"), Char)
        Me.TB_Linea5.RightToLeft = CType(resources.GetObject("TB_Linea5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Linea5.ScrollBars = CType(resources.GetObject("TB_Linea5.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Linea5.Size = CType(resources.GetObject("TB_Linea5.Size"), System.Drawing.Size)
        Me.TB_Linea5.TabIndex = CType(resources.GetObject("TB_Linea5.TabIndex"), Integer)
        Me.TB_Linea5.Text = resources.GetString("TB_Linea5.Text")
        Me.TB_Linea5.TextAlign = CType(resources.GetObject("TB_Linea5.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Linea5.Visible = CType(resources.GetObject("TB_Linea5.Visible"), Boolean)
        Me.TB_Linea5.WordWrap = CType(resources.GetObject("TB_Linea5.WordWrap"), Boolean)
        '
        'TB_Linea1
        '
        Me.TB_Linea1.AccessibleDescription = resources.GetString("TB_Linea1.AccessibleDescription")
        Me.TB_Linea1.AccessibleName = resources.GetString("TB_Linea1.AccessibleName")
        Me.TB_Linea1.Anchor = CType(resources.GetObject("TB_Linea1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Linea1.AutoSize = CType(resources.GetObject("TB_Linea1.AutoSize"), Boolean)
        Me.TB_Linea1.BackgroundImage = CType(resources.GetObject("TB_Linea1.BackgroundImage"), System.Drawing.Image)
        Me.TB_Linea1.Dock = CType(resources.GetObject("TB_Linea1.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Linea1.Enabled = CType(resources.GetObject("TB_Linea1.Enabled"), Boolean)
        Me.TB_Linea1.Font = CType(resources.GetObject("TB_Linea1.Font"), System.Drawing.Font)
        Me.TB_Linea1.ImeMode = CType(resources.GetObject("TB_Linea1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Linea1.Location = CType(resources.GetObject("TB_Linea1.Location"), System.Drawing.Point)
        Me.TB_Linea1.MaxLength = CType(resources.GetObject("TB_Linea1.MaxLength"), Integer)
        Me.TB_Linea1.Multiline = CType(resources.GetObject("TB_Linea1.Multiline"), Boolean)
        Me.TB_Linea1.Name = "TB_Linea1"
        Me.TB_Linea1.PasswordChar = CType(resources.GetObject("TB_Linea1.PasswordChar"), Char)
        Me.TB_Linea1.RightToLeft = CType(resources.GetObject("TB_Linea1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Linea1.ScrollBars = CType(resources.GetObject("TB_Linea1.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Linea1.Size = CType(resources.GetObject("TB_Linea1.Size"), System.Drawing.Size)
        Me.TB_Linea1.TabIndex = CType(resources.GetObject("TB_Linea1.TabIndex"), Integer)
        Me.TB_Linea1.Text = resources.GetString("TB_Linea1.Text")
        Me.TB_Linea1.TextAlign = CType(resources.GetObject("TB_Linea1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Linea1.Visible = CType(resources.GetObject("TB_Linea1.Visible"), Boolean)
        Me.TB_Linea1.WordWrap = CType(resources.GetObject("TB_Linea1.WordWrap"), Boolean)
        '
        'TB_Linea3
        '
        Me.TB_Linea3.AccessibleDescription = resources.GetString("TB_Linea3.AccessibleDescription")
        Me.TB_Linea3.AccessibleName = resources.GetString("TB_Linea3.AccessibleName")
        Me.TB_Linea3.Anchor = CType(resources.GetObject("TB_Linea3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Linea3.AutoSize = CType(resources.GetObject("TB_Linea3.AutoSize"), Boolean)
        Me.TB_Linea3.BackgroundImage = CType(resources.GetObject("TB_Linea3.BackgroundImage"), System.Drawing.Image)
        Me.TB_Linea3.Dock = CType(resources.GetObject("TB_Linea3.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Linea3.Enabled = CType(resources.GetObject("TB_Linea3.Enabled"), Boolean)
        Me.TB_Linea3.Font = CType(resources.GetObject("TB_Linea3.Font"), System.Drawing.Font)
        Me.TB_Linea3.ImeMode = CType(resources.GetObject("TB_Linea3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Linea3.Location = CType(resources.GetObject("TB_Linea3.Location"), System.Drawing.Point)
        Me.TB_Linea3.MaxLength = CType(resources.GetObject("TB_Linea3.MaxLength"), Integer)
        Me.TB_Linea3.Multiline = CType(resources.GetObject("TB_Linea3.Multiline"), Boolean)
        Me.TB_Linea3.Name = "TB_Linea3"
        Me.TB_Linea3.PasswordChar = CType(resources.GetObject("TB_Linea3.PasswordChar"), Char)
        Me.TB_Linea3.RightToLeft = CType(resources.GetObject("TB_Linea3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Linea3.ScrollBars = CType(resources.GetObject("TB_Linea3.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Linea3.Size = CType(resources.GetObject("TB_Linea3.Size"), System.Drawing.Size)
        Me.TB_Linea3.TabIndex = CType(resources.GetObject("TB_Linea3.TabIndex"), Integer)
        Me.TB_Linea3.Text = resources.GetString("TB_Linea3.Text")
        Me.TB_Linea3.TextAlign = CType(resources.GetObject("TB_Linea3.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Linea3.Visible = CType(resources.GetObject("TB_Linea3.Visible"), Boolean)
        Me.TB_Linea3.WordWrap = CType(resources.GetObject("TB_Linea3.WordWrap"), Boolean)
        '
        'L_Direccion
        '
        Me.L_Direccion.AccessibleDescription = resources.GetString("L_Direccion.AccessibleDescription")
        Me.L_Direccion.AccessibleName = resources.GetString("L_Direccion.AccessibleName")
        Me.L_Direccion.Anchor = CType(resources.GetObject("L_Direccion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Direccion.AutoSize = CType(resources.GetObject("L_Direccion.AutoSize"), Boolean)
        Me.L_Direccion.Dock = CType(resources.GetObject("L_Direccion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Direccion.Enabled = CType(resources.GetObject("L_Direccion.Enabled"), Boolean)
        Me.L_Direccion.Font = CType(resources.GetObject("L_Direccion.Font"), System.Drawing.Font)
        Me.L_Direccion.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Direccion.Image = CType(resources.GetObject("L_Direccion.Image"), System.Drawing.Image)
        Me.L_Direccion.ImageAlign = CType(resources.GetObject("L_Direccion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Direccion.ImageIndex = CType(resources.GetObject("L_Direccion.ImageIndex"), Integer)
        Me.L_Direccion.ImeMode = CType(resources.GetObject("L_Direccion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Direccion.Location = CType(resources.GetObject("L_Direccion.Location"), System.Drawing.Point)
        Me.L_Direccion.Name = "L_Direccion"
        Me.L_Direccion.RightToLeft = CType(resources.GetObject("L_Direccion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Direccion.Size = CType(resources.GetObject("L_Direccion.Size"), System.Drawing.Size)
        Me.L_Direccion.TabIndex = CType(resources.GetObject("L_Direccion.TabIndex"), Integer)
        Me.L_Direccion.Text = resources.GetString("L_Direccion.Text")
        Me.L_Direccion.TextAlign = CType(resources.GetObject("L_Direccion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Direccion.Visible = CType(resources.GetObject("L_Direccion.Visible"), Boolean)
        '
        'L_Web
        '
        Me.L_Web.AccessibleDescription = resources.GetString("L_Web.AccessibleDescription")
        Me.L_Web.AccessibleName = resources.GetString("L_Web.AccessibleName")
        Me.L_Web.Anchor = CType(resources.GetObject("L_Web.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Web.AutoSize = CType(resources.GetObject("L_Web.AutoSize"), Boolean)
        Me.L_Web.Dock = CType(resources.GetObject("L_Web.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Web.Enabled = CType(resources.GetObject("L_Web.Enabled"), Boolean)
        Me.L_Web.Font = CType(resources.GetObject("L_Web.Font"), System.Drawing.Font)
        Me.L_Web.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Web.Image = CType(resources.GetObject("L_Web.Image"), System.Drawing.Image)
        Me.L_Web.ImageAlign = CType(resources.GetObject("L_Web.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Web.ImageIndex = CType(resources.GetObject("L_Web.ImageIndex"), Integer)
        Me.L_Web.ImeMode = CType(resources.GetObject("L_Web.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Web.Location = CType(resources.GetObject("L_Web.Location"), System.Drawing.Point)
        Me.L_Web.Name = "L_Web"
        Me.L_Web.RightToLeft = CType(resources.GetObject("L_Web.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Web.Size = CType(resources.GetObject("L_Web.Size"), System.Drawing.Size)
        Me.L_Web.TabIndex = CType(resources.GetObject("L_Web.TabIndex"), Integer)
        Me.L_Web.Text = resources.GetString("L_Web.Text")
        Me.L_Web.TextAlign = CType(resources.GetObject("L_Web.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Web.Visible = CType(resources.GetObject("L_Web.Visible"), Boolean)
        '
        'L_Responsable
        '
        Me.L_Responsable.AccessibleDescription = resources.GetString("L_Responsable.AccessibleDescription")
        Me.L_Responsable.AccessibleName = resources.GetString("L_Responsable.AccessibleName")
        Me.L_Responsable.Anchor = CType(resources.GetObject("L_Responsable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Responsable.AutoSize = CType(resources.GetObject("L_Responsable.AutoSize"), Boolean)
        Me.L_Responsable.Dock = CType(resources.GetObject("L_Responsable.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Responsable.Enabled = CType(resources.GetObject("L_Responsable.Enabled"), Boolean)
        Me.L_Responsable.Font = CType(resources.GetObject("L_Responsable.Font"), System.Drawing.Font)
        Me.L_Responsable.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Responsable.Image = CType(resources.GetObject("L_Responsable.Image"), System.Drawing.Image)
        Me.L_Responsable.ImageAlign = CType(resources.GetObject("L_Responsable.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Responsable.ImageIndex = CType(resources.GetObject("L_Responsable.ImageIndex"), Integer)
        Me.L_Responsable.ImeMode = CType(resources.GetObject("L_Responsable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Responsable.Location = CType(resources.GetObject("L_Responsable.Location"), System.Drawing.Point)
        Me.L_Responsable.Name = "L_Responsable"
        Me.L_Responsable.RightToLeft = CType(resources.GetObject("L_Responsable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Responsable.Size = CType(resources.GetObject("L_Responsable.Size"), System.Drawing.Size)
        Me.L_Responsable.TabIndex = CType(resources.GetObject("L_Responsable.TabIndex"), Integer)
        Me.L_Responsable.Text = resources.GetString("L_Responsable.Text")
        Me.L_Responsable.TextAlign = CType(resources.GetObject("L_Responsable.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Responsable.Visible = CType(resources.GetObject("L_Responsable.Visible"), Boolean)
        '
        'L_EMail
        '
        Me.L_EMail.AccessibleDescription = resources.GetString("L_EMail.AccessibleDescription")
        Me.L_EMail.AccessibleName = resources.GetString("L_EMail.AccessibleName")
        Me.L_EMail.Anchor = CType(resources.GetObject("L_EMail.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_EMail.AutoSize = CType(resources.GetObject("L_EMail.AutoSize"), Boolean)
        Me.L_EMail.Dock = CType(resources.GetObject("L_EMail.Dock"), System.Windows.Forms.DockStyle)
        Me.L_EMail.Enabled = CType(resources.GetObject("L_EMail.Enabled"), Boolean)
        Me.L_EMail.Font = CType(resources.GetObject("L_EMail.Font"), System.Drawing.Font)
        Me.L_EMail.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_EMail.Image = CType(resources.GetObject("L_EMail.Image"), System.Drawing.Image)
        Me.L_EMail.ImageAlign = CType(resources.GetObject("L_EMail.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_EMail.ImageIndex = CType(resources.GetObject("L_EMail.ImageIndex"), Integer)
        Me.L_EMail.ImeMode = CType(resources.GetObject("L_EMail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_EMail.Location = CType(resources.GetObject("L_EMail.Location"), System.Drawing.Point)
        Me.L_EMail.Name = "L_EMail"
        Me.L_EMail.RightToLeft = CType(resources.GetObject("L_EMail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_EMail.Size = CType(resources.GetObject("L_EMail.Size"), System.Drawing.Size)
        Me.L_EMail.TabIndex = CType(resources.GetObject("L_EMail.TabIndex"), Integer)
        Me.L_EMail.Text = resources.GetString("L_EMail.Text")
        Me.L_EMail.TextAlign = CType(resources.GetObject("L_EMail.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_EMail.Visible = CType(resources.GetObject("L_EMail.Visible"), Boolean)
        '
        'L_TeEmpresa
        '
        Me.L_TeEmpresa.AccessibleDescription = resources.GetString("L_TeEmpresa.AccessibleDescription")
        Me.L_TeEmpresa.AccessibleName = resources.GetString("L_TeEmpresa.AccessibleName")
        Me.L_TeEmpresa.Anchor = CType(resources.GetObject("L_TeEmpresa.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TeEmpresa.AutoSize = CType(resources.GetObject("L_TeEmpresa.AutoSize"), Boolean)
        Me.L_TeEmpresa.Dock = CType(resources.GetObject("L_TeEmpresa.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TeEmpresa.Enabled = CType(resources.GetObject("L_TeEmpresa.Enabled"), Boolean)
        Me.L_TeEmpresa.Font = CType(resources.GetObject("L_TeEmpresa.Font"), System.Drawing.Font)
        Me.L_TeEmpresa.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TeEmpresa.Image = CType(resources.GetObject("L_TeEmpresa.Image"), System.Drawing.Image)
        Me.L_TeEmpresa.ImageAlign = CType(resources.GetObject("L_TeEmpresa.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TeEmpresa.ImageIndex = CType(resources.GetObject("L_TeEmpresa.ImageIndex"), Integer)
        Me.L_TeEmpresa.ImeMode = CType(resources.GetObject("L_TeEmpresa.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TeEmpresa.Location = CType(resources.GetObject("L_TeEmpresa.Location"), System.Drawing.Point)
        Me.L_TeEmpresa.Name = "L_TeEmpresa"
        Me.L_TeEmpresa.RightToLeft = CType(resources.GetObject("L_TeEmpresa.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TeEmpresa.Size = CType(resources.GetObject("L_TeEmpresa.Size"), System.Drawing.Size)
        Me.L_TeEmpresa.TabIndex = CType(resources.GetObject("L_TeEmpresa.TabIndex"), Integer)
        Me.L_TeEmpresa.Text = resources.GetString("L_TeEmpresa.Text")
        Me.L_TeEmpresa.TextAlign = CType(resources.GetObject("L_TeEmpresa.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TeEmpresa.Visible = CType(resources.GetObject("L_TeEmpresa.Visible"), Boolean)
        '
        'TB_Empresa
        '
        Me.TB_Empresa.AccessibleDescription = resources.GetString("TB_Empresa.AccessibleDescription")
        Me.TB_Empresa.AccessibleName = resources.GetString("TB_Empresa.AccessibleName")
        Me.TB_Empresa.Anchor = CType(resources.GetObject("TB_Empresa.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Empresa.AutoSize = CType(resources.GetObject("TB_Empresa.AutoSize"), Boolean)
        Me.TB_Empresa.BackgroundImage = CType(resources.GetObject("TB_Empresa.BackgroundImage"), System.Drawing.Image)
        Me.TB_Empresa.Dock = CType(resources.GetObject("TB_Empresa.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Empresa.Enabled = CType(resources.GetObject("TB_Empresa.Enabled"), Boolean)
        Me.TB_Empresa.Font = CType(resources.GetObject("TB_Empresa.Font"), System.Drawing.Font)
        Me.TB_Empresa.ImeMode = CType(resources.GetObject("TB_Empresa.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Empresa.Location = CType(resources.GetObject("TB_Empresa.Location"), System.Drawing.Point)
        Me.TB_Empresa.MaxLength = CType(resources.GetObject("TB_Empresa.MaxLength"), Integer)
        Me.TB_Empresa.Multiline = CType(resources.GetObject("TB_Empresa.Multiline"), Boolean)
        Me.TB_Empresa.Name = "TB_Empresa"
        Me.TB_Empresa.PasswordChar = CType(resources.GetObject("TB_Empresa.PasswordChar"), Char)
        Me.TB_Empresa.RightToLeft = CType(resources.GetObject("TB_Empresa.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Empresa.ScrollBars = CType(resources.GetObject("TB_Empresa.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Empresa.Size = CType(resources.GetObject("TB_Empresa.Size"), System.Drawing.Size)
        Me.TB_Empresa.TabIndex = CType(resources.GetObject("TB_Empresa.TabIndex"), Integer)
        Me.TB_Empresa.Text = resources.GetString("TB_Empresa.Text")
        Me.TB_Empresa.TextAlign = CType(resources.GetObject("TB_Empresa.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Empresa.Visible = CType(resources.GetObject("TB_Empresa.Visible"), Boolean)
        Me.TB_Empresa.WordWrap = CType(resources.GetObject("TB_Empresa.WordWrap"), Boolean)
        '
        'L_Empresa
        '
        Me.L_Empresa.AccessibleDescription = resources.GetString("L_Empresa.AccessibleDescription")
        Me.L_Empresa.AccessibleName = resources.GetString("L_Empresa.AccessibleName")
        Me.L_Empresa.Anchor = CType(resources.GetObject("L_Empresa.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Empresa.AutoSize = CType(resources.GetObject("L_Empresa.AutoSize"), Boolean)
        Me.L_Empresa.Dock = CType(resources.GetObject("L_Empresa.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Empresa.Enabled = CType(resources.GetObject("L_Empresa.Enabled"), Boolean)
        Me.L_Empresa.Font = CType(resources.GetObject("L_Empresa.Font"), System.Drawing.Font)
        Me.L_Empresa.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Empresa.Image = CType(resources.GetObject("L_Empresa.Image"), System.Drawing.Image)
        Me.L_Empresa.ImageAlign = CType(resources.GetObject("L_Empresa.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Empresa.ImageIndex = CType(resources.GetObject("L_Empresa.ImageIndex"), Integer)
        Me.L_Empresa.ImeMode = CType(resources.GetObject("L_Empresa.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Empresa.Location = CType(resources.GetObject("L_Empresa.Location"), System.Drawing.Point)
        Me.L_Empresa.Name = "L_Empresa"
        Me.L_Empresa.RightToLeft = CType(resources.GetObject("L_Empresa.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Empresa.Size = CType(resources.GetObject("L_Empresa.Size"), System.Drawing.Size)
        Me.L_Empresa.TabIndex = CType(resources.GetObject("L_Empresa.TabIndex"), Integer)
        Me.L_Empresa.Text = resources.GetString("L_Empresa.Text")
        Me.L_Empresa.TextAlign = CType(resources.GetObject("L_Empresa.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Empresa.Visible = CType(resources.GetObject("L_Empresa.Visible"), Boolean)
        '
        'L_Logo
        '
        Me.L_Logo.AccessibleDescription = resources.GetString("L_Logo.AccessibleDescription")
        Me.L_Logo.AccessibleName = resources.GetString("L_Logo.AccessibleName")
        Me.L_Logo.Anchor = CType(resources.GetObject("L_Logo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Logo.AutoSize = CType(resources.GetObject("L_Logo.AutoSize"), Boolean)
        Me.L_Logo.Dock = CType(resources.GetObject("L_Logo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Logo.Enabled = CType(resources.GetObject("L_Logo.Enabled"), Boolean)
        Me.L_Logo.Font = CType(resources.GetObject("L_Logo.Font"), System.Drawing.Font)
        Me.L_Logo.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Logo.Image = CType(resources.GetObject("L_Logo.Image"), System.Drawing.Image)
        Me.L_Logo.ImageAlign = CType(resources.GetObject("L_Logo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Logo.ImageIndex = CType(resources.GetObject("L_Logo.ImageIndex"), Integer)
        Me.L_Logo.ImeMode = CType(resources.GetObject("L_Logo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Logo.Location = CType(resources.GetObject("L_Logo.Location"), System.Drawing.Point)
        Me.L_Logo.Name = "L_Logo"
        Me.L_Logo.RightToLeft = CType(resources.GetObject("L_Logo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Logo.Size = CType(resources.GetObject("L_Logo.Size"), System.Drawing.Size)
        Me.L_Logo.TabIndex = CType(resources.GetObject("L_Logo.TabIndex"), Integer)
        Me.L_Logo.Text = resources.GetString("L_Logo.Text")
        Me.L_Logo.TextAlign = CType(resources.GetObject("L_Logo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Logo.Visible = CType(resources.GetObject("L_Logo.Visible"), Boolean)
        '
        'PB_Logo
        '
        Me.PB_Logo.AccessibleDescription = resources.GetString("PB_Logo.AccessibleDescription")
        Me.PB_Logo.AccessibleName = resources.GetString("PB_Logo.AccessibleName")
        Me.PB_Logo.Anchor = CType(resources.GetObject("PB_Logo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PB_Logo.BackColor = System.Drawing.SystemColors.Window
        Me.PB_Logo.BackgroundImage = CType(resources.GetObject("PB_Logo.BackgroundImage"), System.Drawing.Image)
        Me.PB_Logo.ContextMenu = Me.CM_Logo
        Me.PB_Logo.Dock = CType(resources.GetObject("PB_Logo.Dock"), System.Windows.Forms.DockStyle)
        Me.PB_Logo.Enabled = CType(resources.GetObject("PB_Logo.Enabled"), Boolean)
        Me.PB_Logo.Font = CType(resources.GetObject("PB_Logo.Font"), System.Drawing.Font)
        Me.PB_Logo.Image = CType(resources.GetObject("PB_Logo.Image"), System.Drawing.Image)
        Me.PB_Logo.ImeMode = CType(resources.GetObject("PB_Logo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PB_Logo.Location = CType(resources.GetObject("PB_Logo.Location"), System.Drawing.Point)
        Me.PB_Logo.Name = "PB_Logo"
        Me.PB_Logo.RightToLeft = CType(resources.GetObject("PB_Logo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PB_Logo.Size = CType(resources.GetObject("PB_Logo.Size"), System.Drawing.Size)
        Me.PB_Logo.SizeMode = CType(resources.GetObject("PB_Logo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PB_Logo.TabIndex = CType(resources.GetObject("PB_Logo.TabIndex"), Integer)
        Me.PB_Logo.TabStop = False
        Me.PB_Logo.Text = resources.GetString("PB_Logo.Text")
        Me.PB_Logo.Visible = CType(resources.GetObject("PB_Logo.Visible"), Boolean)
        '
        'CM_Logo
        '
        Me.CM_Logo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_LogoCambiar, Me.MI_LogoQuitar})
        Me.CM_Logo.RightToLeft = CType(resources.GetObject("CM_Logo.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_LogoCambiar
        '
        Me.MI_LogoCambiar.Enabled = CType(resources.GetObject("MI_LogoCambiar.Enabled"), Boolean)
        Me.MI_LogoCambiar.Index = 0
        Me.MI_LogoCambiar.Shortcut = CType(resources.GetObject("MI_LogoCambiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_LogoCambiar.ShowShortcut = CType(resources.GetObject("MI_LogoCambiar.ShowShortcut"), Boolean)
        Me.MI_LogoCambiar.Text = resources.GetString("MI_LogoCambiar.Text")
        Me.MI_LogoCambiar.Visible = CType(resources.GetObject("MI_LogoCambiar.Visible"), Boolean)
        '
        'MI_LogoQuitar
        '
        Me.MI_LogoQuitar.Enabled = CType(resources.GetObject("MI_LogoQuitar.Enabled"), Boolean)
        Me.MI_LogoQuitar.Index = 1
        Me.MI_LogoQuitar.Shortcut = CType(resources.GetObject("MI_LogoQuitar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_LogoQuitar.ShowShortcut = CType(resources.GetObject("MI_LogoQuitar.ShowShortcut"), Boolean)
        Me.MI_LogoQuitar.Text = resources.GetString("MI_LogoQuitar.Text")
        Me.MI_LogoQuitar.Visible = CType(resources.GetObject("MI_LogoQuitar.Visible"), Boolean)
        '
        'P_Logo
        '
        Me.P_Logo.AccessibleDescription = resources.GetString("P_Logo.AccessibleDescription")
        Me.P_Logo.AccessibleName = resources.GetString("P_Logo.AccessibleName")
        Me.P_Logo.Anchor = CType(resources.GetObject("P_Logo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Logo.AutoScroll = CType(resources.GetObject("P_Logo.AutoScroll"), Boolean)
        Me.P_Logo.AutoScrollMargin = CType(resources.GetObject("P_Logo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Logo.AutoScrollMinSize = CType(resources.GetObject("P_Logo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Logo.BackColor = System.Drawing.SystemColors.Window
        Me.P_Logo.BackgroundImage = CType(resources.GetObject("P_Logo.BackgroundImage"), System.Drawing.Image)
        Me.P_Logo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Logo.ContextMenu = Me.CM_Logo
        Me.P_Logo.Controls.Add(Me.PB_Logo)
        Me.P_Logo.Dock = CType(resources.GetObject("P_Logo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Logo.Enabled = CType(resources.GetObject("P_Logo.Enabled"), Boolean)
        Me.P_Logo.Font = CType(resources.GetObject("P_Logo.Font"), System.Drawing.Font)
        Me.P_Logo.ImeMode = CType(resources.GetObject("P_Logo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Logo.Location = CType(resources.GetObject("P_Logo.Location"), System.Drawing.Point)
        Me.P_Logo.Name = "P_Logo"
        Me.P_Logo.RightToLeft = CType(resources.GetObject("P_Logo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Logo.Size = CType(resources.GetObject("P_Logo.Size"), System.Drawing.Size)
        Me.P_Logo.TabIndex = CType(resources.GetObject("P_Logo.TabIndex"), Integer)
        Me.P_Logo.Text = resources.GetString("P_Logo.Text")
        Me.P_Logo.Visible = CType(resources.GetObject("P_Logo.Visible"), Boolean)
        '
        'FormConfigurar
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_Logo)
        Me.Controls.Add(Me.L_Logo)
        Me.Controls.Add(Me.TB_Linea6)
        Me.Controls.Add(Me.TB_Linea4)
        Me.Controls.Add(Me.TB_Linea2)
        Me.Controls.Add(Me.TB_Linea5)
        Me.Controls.Add(Me.TB_Linea1)
        Me.Controls.Add(Me.TB_Linea3)
        Me.Controls.Add(Me.TB_Empresa)
        Me.Controls.Add(Me.L_TeResponsable)
        Me.Controls.Add(Me.L_Direccion)
        Me.Controls.Add(Me.L_Web)
        Me.Controls.Add(Me.L_Responsable)
        Me.Controls.Add(Me.L_EMail)
        Me.Controls.Add(Me.L_TeEmpresa)
        Me.Controls.Add(Me.L_Empresa)
        Me.Controls.Add(Me.P_Botones)
        Me.Controls.Add(Me.P_Titulo)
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
        Me.Name = "FormConfigurar"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Titulo.ResumeLayout(False)
        Me.P_Botones.ResumeLayout(False)
        Me.P_Logo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
