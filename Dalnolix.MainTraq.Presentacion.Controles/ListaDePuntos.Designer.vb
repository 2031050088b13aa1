Partial Class ListaDePuntos
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents IM_Puntos As System.Windows.Forms.ImageList
    Private WithEvents IM_Estado As System.Windows.Forms.ImageList
    Private WithEvents P_Fondo As System.Windows.Forms.Panel
    Private WithEvents L_AnchoMinimo As System.Windows.Forms.Label
    Private WithEvents Lista As ListaConKeys
    Private WithEvents CM As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Private WithEvents MI_AbrirNavegadorVariables As System.Windows.Forms.MenuItem
    Private WithEvents MI_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MI_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarMediciones As System.Windows.Forms.MenuItem
    Private WithEvents MI_EliminarMediciones As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ListaDePuntos))
        Me.IM_Puntos = New System.Windows.Forms.ImageList(Me.components)
        Me.IM_Estado = New System.Windows.Forms.ImageList(Me.components)
        Me.P_Fondo = New System.Windows.Forms.Panel
        Me.Lista = New ListaDePuntos.ListaConKeys
        Me.L_AnchoMinimo = New System.Windows.Forms.Label
        Me.CM = New System.Windows.Forms.ContextMenu
        Me.MI_CopiarMediciones = New System.Windows.Forms.MenuItem
        Me.MI_EliminarMediciones = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MI_AbrirNavegadorVariables = New System.Windows.Forms.MenuItem
        Me.MI_Separador = New System.Windows.Forms.MenuItem
        Me.MI_Propiedades = New System.Windows.Forms.MenuItem
        Me.P_Fondo.SuspendLayout()
        Me.SuspendLayout()
        '
        'IM_Puntos
        '
        Me.IM_Puntos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IM_Puntos.ImageSize = CType(resources.GetObject("IM_Puntos.ImageSize"), System.Drawing.Size)
        Me.IM_Puntos.ImageStream = CType(resources.GetObject("IM_Puntos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IM_Puntos.TransparentColor = System.Drawing.Color.White
        '
        'IM_Estado
        '
        Me.IM_Estado.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IM_Estado.ImageSize = CType(resources.GetObject("IM_Estado.ImageSize"), System.Drawing.Size)
        Me.IM_Estado.ImageStream = CType(resources.GetObject("IM_Estado.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IM_Estado.TransparentColor = System.Drawing.Color.White
        '
        'P_Fondo
        '
        Me.P_Fondo.AccessibleDescription = resources.GetString("P_Fondo.AccessibleDescription")
        Me.P_Fondo.AccessibleName = resources.GetString("P_Fondo.AccessibleName")
        Me.P_Fondo.Anchor = CType(resources.GetObject("P_Fondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Fondo.AutoScroll = CType(resources.GetObject("P_Fondo.AutoScroll"), Boolean)
        Me.P_Fondo.AutoScrollMargin = CType(resources.GetObject("P_Fondo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Fondo.AutoScrollMinSize = CType(resources.GetObject("P_Fondo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Fondo.BackgroundImage = CType(resources.GetObject("P_Fondo.BackgroundImage"), System.Drawing.Image)
        Me.P_Fondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fondo.Controls.Add(Me.Lista)
        Me.P_Fondo.Controls.Add(Me.L_AnchoMinimo)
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
        'Lista
        '
        Me.Lista.AccessibleDescription = resources.GetString("Lista.AccessibleDescription")
        Me.Lista.AccessibleName = resources.GetString("Lista.AccessibleName")
        Me.Lista.Anchor = CType(resources.GetObject("Lista.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Lista.AutoScroll = CType(resources.GetObject("Lista.AutoScroll"), Boolean)
        Me.Lista.AutoScrollMargin = CType(resources.GetObject("Lista.AutoScrollMargin"), System.Drawing.Size)
        Me.Lista.AutoScrollMinSize = CType(resources.GetObject("Lista.AutoScrollMinSize"), System.Drawing.Size)
        Me.Lista.BackgroundImage = CType(resources.GetObject("Lista.BackgroundImage"), System.Drawing.Image)
        Me.Lista.Dock = CType(resources.GetObject("Lista.Dock"), System.Windows.Forms.DockStyle)
        Me.Lista.Enabled = CType(resources.GetObject("Lista.Enabled"), Boolean)
        Me.Lista.Font = CType(resources.GetObject("Lista.Font"), System.Drawing.Font)
        Me.Lista.ImeMode = CType(resources.GetObject("Lista.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Lista.Location = CType(resources.GetObject("Lista.Location"), System.Drawing.Point)
        Me.Lista.Name = "Lista"
        Me.Lista.RightToLeft = CType(resources.GetObject("Lista.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Lista.Size = CType(resources.GetObject("Lista.Size"), System.Drawing.Size)
        Me.Lista.TabIndex = CType(resources.GetObject("Lista.TabIndex"), Integer)
        Me.Lista.TabStop = False
        Me.Lista.Visible = CType(resources.GetObject("Lista.Visible"), Boolean)
        '
        'L_AnchoMinimo
        '
        Me.L_AnchoMinimo.AccessibleDescription = resources.GetString("L_AnchoMinimo.AccessibleDescription")
        Me.L_AnchoMinimo.AccessibleName = resources.GetString("L_AnchoMinimo.AccessibleName")
        Me.L_AnchoMinimo.Anchor = CType(resources.GetObject("L_AnchoMinimo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AnchoMinimo.AutoSize = CType(resources.GetObject("L_AnchoMinimo.AutoSize"), Boolean)
        Me.L_AnchoMinimo.Dock = CType(resources.GetObject("L_AnchoMinimo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AnchoMinimo.Enabled = CType(resources.GetObject("L_AnchoMinimo.Enabled"), Boolean)
        Me.L_AnchoMinimo.Font = CType(resources.GetObject("L_AnchoMinimo.Font"), System.Drawing.Font)
        Me.L_AnchoMinimo.Image = CType(resources.GetObject("L_AnchoMinimo.Image"), System.Drawing.Image)
        Me.L_AnchoMinimo.ImageAlign = CType(resources.GetObject("L_AnchoMinimo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AnchoMinimo.ImageIndex = CType(resources.GetObject("L_AnchoMinimo.ImageIndex"), Integer)
        Me.L_AnchoMinimo.ImeMode = CType(resources.GetObject("L_AnchoMinimo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AnchoMinimo.Location = CType(resources.GetObject("L_AnchoMinimo.Location"), System.Drawing.Point)
        Me.L_AnchoMinimo.Name = "L_AnchoMinimo"
        Me.L_AnchoMinimo.RightToLeft = CType(resources.GetObject("L_AnchoMinimo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AnchoMinimo.Size = CType(resources.GetObject("L_AnchoMinimo.Size"), System.Drawing.Size)
        Me.L_AnchoMinimo.TabIndex = CType(resources.GetObject("L_AnchoMinimo.TabIndex"), Integer)
        Me.L_AnchoMinimo.Text = resources.GetString("L_AnchoMinimo.Text")
        Me.L_AnchoMinimo.TextAlign = CType(resources.GetObject("L_AnchoMinimo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AnchoMinimo.Visible = CType(resources.GetObject("L_AnchoMinimo.Visible"), Boolean)
        '
        'CM
        '
        Me.CM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CopiarMediciones, Me.MI_EliminarMediciones, Me.MenuItem3, Me.MI_AbrirNavegadorVariables, Me.MI_Separador, Me.MI_Propiedades})
        Me.CM.RightToLeft = CType(resources.GetObject("CM.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_CopiarMediciones
        '
        Me.MI_CopiarMediciones.Enabled = CType(resources.GetObject("MI_CopiarMediciones.Enabled"), Boolean)
        Me.MI_CopiarMediciones.Index = 0
        Me.MI_CopiarMediciones.Shortcut = CType(resources.GetObject("MI_CopiarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CopiarMediciones.ShowShortcut = CType(resources.GetObject("MI_CopiarMediciones.ShowShortcut"), Boolean)
        Me.MI_CopiarMediciones.Text = resources.GetString("MI_CopiarMediciones.Text")
        Me.MI_CopiarMediciones.Visible = CType(resources.GetObject("MI_CopiarMediciones.Visible"), Boolean)
        '
        'MI_EliminarMediciones
        '
        Me.MI_EliminarMediciones.Enabled = CType(resources.GetObject("MI_EliminarMediciones.Enabled"), Boolean)
        Me.MI_EliminarMediciones.Index = 1
        Me.MI_EliminarMediciones.Shortcut = CType(resources.GetObject("MI_EliminarMediciones.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EliminarMediciones.ShowShortcut = CType(resources.GetObject("MI_EliminarMediciones.ShowShortcut"), Boolean)
        Me.MI_EliminarMediciones.Text = resources.GetString("MI_EliminarMediciones.Text")
        Me.MI_EliminarMediciones.Visible = CType(resources.GetObject("MI_EliminarMediciones.Visible"), Boolean)
        '
        'MenuItem3
        '
        Me.MenuItem3.Enabled = CType(resources.GetObject("MenuItem3.Enabled"), Boolean)
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Shortcut = CType(resources.GetObject("MenuItem3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem3.ShowShortcut = CType(resources.GetObject("MenuItem3.ShowShortcut"), Boolean)
        Me.MenuItem3.Text = resources.GetString("MenuItem3.Text")
        Me.MenuItem3.Visible = CType(resources.GetObject("MenuItem3.Visible"), Boolean)
        '
        'MI_AbrirNavegadorVariables
        '
        Me.MI_AbrirNavegadorVariables.Enabled = CType(resources.GetObject("MI_AbrirNavegadorVariables.Enabled"), Boolean)
        Me.MI_AbrirNavegadorVariables.Index = 3
        Me.MI_AbrirNavegadorVariables.Shortcut = CType(resources.GetObject("MI_AbrirNavegadorVariables.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_AbrirNavegadorVariables.ShowShortcut = CType(resources.GetObject("MI_AbrirNavegadorVariables.ShowShortcut"), Boolean)
        Me.MI_AbrirNavegadorVariables.Text = resources.GetString("MI_AbrirNavegadorVariables.Text")
        Me.MI_AbrirNavegadorVariables.Visible = CType(resources.GetObject("MI_AbrirNavegadorVariables.Visible"), Boolean)
        '
        'MI_Separador
        '
        Me.MI_Separador.Enabled = CType(resources.GetObject("MI_Separador.Enabled"), Boolean)
        Me.MI_Separador.Index = 4
        Me.MI_Separador.Shortcut = CType(resources.GetObject("MI_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador.ShowShortcut = CType(resources.GetObject("MI_Separador.ShowShortcut"), Boolean)
        Me.MI_Separador.Text = resources.GetString("MI_Separador.Text")
        Me.MI_Separador.Visible = CType(resources.GetObject("MI_Separador.Visible"), Boolean)
        '
        'MI_Propiedades
        '
        Me.MI_Propiedades.Enabled = CType(resources.GetObject("MI_Propiedades.Enabled"), Boolean)
        Me.MI_Propiedades.Index = 5
        Me.MI_Propiedades.Shortcut = CType(resources.GetObject("MI_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Propiedades.Text = resources.GetString("MI_Propiedades.Text")
        Me.MI_Propiedades.Visible = CType(resources.GetObject("MI_Propiedades.Visible"), Boolean)
        '
        'ListaDePuntos
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.P_Fondo)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ListaDePuntos"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.P_Fondo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
