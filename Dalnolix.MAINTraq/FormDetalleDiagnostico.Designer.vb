Option Strict On
Option Explicit On
Partial Class FormDetalleDiagnostico
#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

#Region "Dispose"
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDetalleDiagnostico))
        Me.B_Cerrar = New System.Windows.Forms.Button()
        Me.P_Fondo = New System.Windows.Forms.Panel()
        Me.GB = New System.Windows.Forms.GroupBox()
        Me.L_PrioridadDelDiag = New System.Windows.Forms.Label()
        Me.L_Prioridad = New System.Windows.Forms.Label()
        Me.L_NombreFalla = New System.Windows.Forms.Label()
        Me.L_Falla = New System.Windows.Forms.Label()
        Me.L_NombreDeMaquina = New System.Windows.Forms.Label()
        Me.L_FechaRealizado = New System.Windows.Forms.Label()
        Me.L_Fecha = New System.Windows.Forms.Label()
        Me.L_Maquina = New System.Windows.Forms.Label()
        Me.L_Path = New System.Windows.Forms.Label()
        Me.L_Carpeta = New System.Windows.Forms.Label()
        Me.L_Observacion = New System.Windows.Forms.Label()
        Me.CB_ObservacionCumplida = New System.Windows.Forms.CheckBox()
        Me.P_GB = New System.Windows.Forms.Panel()
        Me.GB_Observacion = New System.Windows.Forms.GroupBox()
        Me.P_Fondo.SuspendLayout()
        Me.GB.SuspendLayout()
        Me.P_GB.SuspendLayout()
        Me.GB_Observacion.SuspendLayout()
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
        Me.GB.Controls.Add(Me.L_PrioridadDelDiag)
        Me.GB.Controls.Add(Me.L_Prioridad)
        Me.GB.Controls.Add(Me.L_NombreFalla)
        Me.GB.Controls.Add(Me.L_Falla)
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
        'L_PrioridadDelDiag
        '
        Me.L_PrioridadDelDiag.AccessibleDescription = resources.GetString("L_PrioridadDelDiag.AccessibleDescription")
        Me.L_PrioridadDelDiag.AccessibleName = resources.GetString("L_PrioridadDelDiag.AccessibleName")
        Me.L_PrioridadDelDiag.Anchor = CType(resources.GetObject("L_PrioridadDelDiag.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_PrioridadDelDiag.AutoSize = CType(resources.GetObject("L_PrioridadDelDiag.AutoSize"), Boolean)
        Me.L_PrioridadDelDiag.Dock = CType(resources.GetObject("L_PrioridadDelDiag.Dock"), System.Windows.Forms.DockStyle)
        Me.L_PrioridadDelDiag.Enabled = CType(resources.GetObject("L_PrioridadDelDiag.Enabled"), Boolean)
        Me.L_PrioridadDelDiag.Font = CType(resources.GetObject("L_PrioridadDelDiag.Font"), System.Drawing.Font)
        Me.L_PrioridadDelDiag.Image = CType(resources.GetObject("L_PrioridadDelDiag.Image"), System.Drawing.Image)
        Me.L_PrioridadDelDiag.ImageAlign = CType(resources.GetObject("L_PrioridadDelDiag.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_PrioridadDelDiag.ImageIndex = CType(resources.GetObject("L_PrioridadDelDiag.ImageIndex"), Integer)
        Me.L_PrioridadDelDiag.ImeMode = CType(resources.GetObject("L_PrioridadDelDiag.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_PrioridadDelDiag.Location = CType(resources.GetObject("L_PrioridadDelDiag.Location"), System.Drawing.Point)
        Me.L_PrioridadDelDiag.Name = "L_PrioridadDelDiag"
        Me.L_PrioridadDelDiag.RightToLeft = CType(resources.GetObject("L_PrioridadDelDiag.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_PrioridadDelDiag.Size = CType(resources.GetObject("L_PrioridadDelDiag.Size"), System.Drawing.Size)
        Me.L_PrioridadDelDiag.TabIndex = CType(resources.GetObject("L_PrioridadDelDiag.TabIndex"), Integer)
        Me.L_PrioridadDelDiag.Text = resources.GetString("L_PrioridadDelDiag.Text")
        Me.L_PrioridadDelDiag.TextAlign = CType(resources.GetObject("L_PrioridadDelDiag.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_PrioridadDelDiag.Visible = CType(resources.GetObject("L_PrioridadDelDiag.Visible"), Boolean)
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
        Me.L_Prioridad.ForeColor = System.Drawing.Color.RoyalBlue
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
        'L_NombreFalla
        '
        Me.L_NombreFalla.AccessibleDescription = resources.GetString("L_NombreFalla.AccessibleDescription")
        Me.L_NombreFalla.AccessibleName = resources.GetString("L_NombreFalla.AccessibleName")
        Me.L_NombreFalla.Anchor = CType(resources.GetObject("L_NombreFalla.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_NombreFalla.AutoSize = CType(resources.GetObject("L_NombreFalla.AutoSize"), Boolean)
        Me.L_NombreFalla.Dock = CType(resources.GetObject("L_NombreFalla.Dock"), System.Windows.Forms.DockStyle)
        Me.L_NombreFalla.Enabled = CType(resources.GetObject("L_NombreFalla.Enabled"), Boolean)
        Me.L_NombreFalla.Font = CType(resources.GetObject("L_NombreFalla.Font"), System.Drawing.Font)
        Me.L_NombreFalla.Image = CType(resources.GetObject("L_NombreFalla.Image"), System.Drawing.Image)
        Me.L_NombreFalla.ImageAlign = CType(resources.GetObject("L_NombreFalla.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_NombreFalla.ImageIndex = CType(resources.GetObject("L_NombreFalla.ImageIndex"), Integer)
        Me.L_NombreFalla.ImeMode = CType(resources.GetObject("L_NombreFalla.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_NombreFalla.Location = CType(resources.GetObject("L_NombreFalla.Location"), System.Drawing.Point)
        Me.L_NombreFalla.Name = "L_NombreFalla"
        Me.L_NombreFalla.RightToLeft = CType(resources.GetObject("L_NombreFalla.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_NombreFalla.Size = CType(resources.GetObject("L_NombreFalla.Size"), System.Drawing.Size)
        Me.L_NombreFalla.TabIndex = CType(resources.GetObject("L_NombreFalla.TabIndex"), Integer)
        Me.L_NombreFalla.Text = resources.GetString("L_NombreFalla.Text")
        Me.L_NombreFalla.TextAlign = CType(resources.GetObject("L_NombreFalla.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_NombreFalla.Visible = CType(resources.GetObject("L_NombreFalla.Visible"), Boolean)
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
        Me.L_Falla.ForeColor = System.Drawing.Color.RoyalBlue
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
        'L_Observacion
        '
        Me.L_Observacion.AccessibleDescription = resources.GetString("L_Observacion.AccessibleDescription")
        Me.L_Observacion.AccessibleName = resources.GetString("L_Observacion.AccessibleName")
        Me.L_Observacion.Anchor = CType(resources.GetObject("L_Observacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Observacion.AutoSize = CType(resources.GetObject("L_Observacion.AutoSize"), Boolean)
        Me.L_Observacion.BackColor = System.Drawing.Color.White
        Me.L_Observacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Observacion.Dock = CType(resources.GetObject("L_Observacion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Observacion.Enabled = CType(resources.GetObject("L_Observacion.Enabled"), Boolean)
        Me.L_Observacion.Font = CType(resources.GetObject("L_Observacion.Font"), System.Drawing.Font)
        Me.L_Observacion.Image = CType(resources.GetObject("L_Observacion.Image"), System.Drawing.Image)
        Me.L_Observacion.ImageAlign = CType(resources.GetObject("L_Observacion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Observacion.ImageIndex = CType(resources.GetObject("L_Observacion.ImageIndex"), Integer)
        Me.L_Observacion.ImeMode = CType(resources.GetObject("L_Observacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Observacion.Location = CType(resources.GetObject("L_Observacion.Location"), System.Drawing.Point)
        Me.L_Observacion.Name = "L_Observacion"
        Me.L_Observacion.RightToLeft = CType(resources.GetObject("L_Observacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Observacion.Size = CType(resources.GetObject("L_Observacion.Size"), System.Drawing.Size)
        Me.L_Observacion.TabIndex = CType(resources.GetObject("L_Observacion.TabIndex"), Integer)
        Me.L_Observacion.Text = resources.GetString("L_Observacion.Text")
        Me.L_Observacion.TextAlign = CType(resources.GetObject("L_Observacion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Observacion.Visible = CType(resources.GetObject("L_Observacion.Visible"), Boolean)
        '
        'CB_ObservacionCumplida
        '
        Me.CB_ObservacionCumplida.AccessibleDescription = resources.GetString("CB_ObservacionCumplida.AccessibleDescription")
        Me.CB_ObservacionCumplida.AccessibleName = resources.GetString("CB_ObservacionCumplida.AccessibleName")
        Me.CB_ObservacionCumplida.Anchor = CType(resources.GetObject("CB_ObservacionCumplida.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_ObservacionCumplida.Appearance = CType(resources.GetObject("CB_ObservacionCumplida.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_ObservacionCumplida.BackgroundImage = CType(resources.GetObject("CB_ObservacionCumplida.BackgroundImage"), System.Drawing.Image)
        Me.CB_ObservacionCumplida.CheckAlign = CType(resources.GetObject("CB_ObservacionCumplida.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_ObservacionCumplida.Dock = CType(resources.GetObject("CB_ObservacionCumplida.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_ObservacionCumplida.Enabled = CType(resources.GetObject("CB_ObservacionCumplida.Enabled"), Boolean)
        Me.CB_ObservacionCumplida.FlatStyle = CType(resources.GetObject("CB_ObservacionCumplida.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_ObservacionCumplida.Font = CType(resources.GetObject("CB_ObservacionCumplida.Font"), System.Drawing.Font)
        Me.CB_ObservacionCumplida.Image = CType(resources.GetObject("CB_ObservacionCumplida.Image"), System.Drawing.Image)
        Me.CB_ObservacionCumplida.ImageAlign = CType(resources.GetObject("CB_ObservacionCumplida.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_ObservacionCumplida.ImageIndex = CType(resources.GetObject("CB_ObservacionCumplida.ImageIndex"), Integer)
        Me.CB_ObservacionCumplida.ImeMode = CType(resources.GetObject("CB_ObservacionCumplida.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_ObservacionCumplida.Location = CType(resources.GetObject("CB_ObservacionCumplida.Location"), System.Drawing.Point)
        Me.CB_ObservacionCumplida.Name = "CB_ObservacionCumplida"
        Me.CB_ObservacionCumplida.RightToLeft = CType(resources.GetObject("CB_ObservacionCumplida.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_ObservacionCumplida.Size = CType(resources.GetObject("CB_ObservacionCumplida.Size"), System.Drawing.Size)
        Me.CB_ObservacionCumplida.TabIndex = CType(resources.GetObject("CB_ObservacionCumplida.TabIndex"), Integer)
        Me.CB_ObservacionCumplida.Text = resources.GetString("CB_ObservacionCumplida.Text")
        Me.CB_ObservacionCumplida.TextAlign = CType(resources.GetObject("CB_ObservacionCumplida.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_ObservacionCumplida.Visible = CType(resources.GetObject("CB_ObservacionCumplida.Visible"), Boolean)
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
        Me.P_GB.Controls.Add(Me.GB_Observacion)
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
        'GB_Observacion
        '
        Me.GB_Observacion.AccessibleDescription = resources.GetString("GB_Observacion.AccessibleDescription")
        Me.GB_Observacion.AccessibleName = resources.GetString("GB_Observacion.AccessibleName")
        Me.GB_Observacion.Anchor = CType(resources.GetObject("GB_Observacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Observacion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GB_Observacion.BackgroundImage = CType(resources.GetObject("GB_Observacion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Observacion.Controls.Add(Me.CB_ObservacionCumplida)
        Me.GB_Observacion.Controls.Add(Me.L_Observacion)
        Me.GB_Observacion.Dock = CType(resources.GetObject("GB_Observacion.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Observacion.Enabled = CType(resources.GetObject("GB_Observacion.Enabled"), Boolean)
        Me.GB_Observacion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Observacion.Font = CType(resources.GetObject("GB_Observacion.Font"), System.Drawing.Font)
        Me.GB_Observacion.ImeMode = CType(resources.GetObject("GB_Observacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Observacion.Location = CType(resources.GetObject("GB_Observacion.Location"), System.Drawing.Point)
        Me.GB_Observacion.Name = "GB_Observacion"
        Me.GB_Observacion.RightToLeft = CType(resources.GetObject("GB_Observacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Observacion.Size = CType(resources.GetObject("GB_Observacion.Size"), System.Drawing.Size)
        Me.GB_Observacion.TabIndex = CType(resources.GetObject("GB_Observacion.TabIndex"), Integer)
        Me.GB_Observacion.TabStop = False
        Me.GB_Observacion.Text = resources.GetString("GB_Observacion.Text")
        Me.GB_Observacion.Visible = CType(resources.GetObject("GB_Observacion.Visible"), Boolean)
        '
        'FormDetalleDiagnostico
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
        Me.Name = "FormDetalleDiagnostico"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Fondo.ResumeLayout(False)
        Me.GB.ResumeLayout(False)
        Me.P_GB.ResumeLayout(False)
        Me.GB_Observacion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region "ZONA DE FORMULARIO"
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents L_Carpeta As System.Windows.Forms.Label
    Private WithEvents L_Path As System.Windows.Forms.Label
    Private WithEvents L_FechaRealizado As System.Windows.Forms.Label
    Private WithEvents L_Fecha As System.Windows.Forms.Label
    Private WithEvents GB As System.Windows.Forms.GroupBox
    Private WithEvents L_NombreDeMaquina As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents L_Observacion As System.Windows.Forms.Label
    Private WithEvents CB_ObservacionCumplida As System.Windows.Forms.CheckBox
    Private WithEvents L_NombreFalla As System.Windows.Forms.Label
    Private WithEvents L_Falla As System.Windows.Forms.Label
    Private WithEvents P_GB As System.Windows.Forms.Panel
    Private WithEvents GB_Observacion As System.Windows.Forms.GroupBox
    Private WithEvents L_PrioridadDelDiag As System.Windows.Forms.Label
    Private WithEvents L_Prioridad As System.Windows.Forms.Label
#End Region

End Class
