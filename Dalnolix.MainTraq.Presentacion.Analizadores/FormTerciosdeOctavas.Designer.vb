Partial Class FormTerciosdeOctavas
    Inherits System.Windows.Forms.Form

    'Descartar las substituciones de Dispose de formulario para limpiar la lista de componentes.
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Private WithEvents MI_Ayuda As System.Windows.Forms.MenuItem
    Private WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents MI_Cerrar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Exportar As System.Windows.Forms.MenuItem
    Private WithEvents AxChartSpace As AxOWC.AxChartSpace
    Private WithEvents MI_Archivo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Imprimir As System.Windows.Forms.MenuItem
    Private WithEvents MI_VistaPrevia As System.Windows.Forms.MenuItem
    Private WithEvents MI_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MI_Edicion As System.Windows.Forms.MenuItem
    Private WithEvents MI_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormTerciosdeOctavas))
        Me.AxChartSpace = New AxOWC.AxChartSpace
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MI_Archivo = New System.Windows.Forms.MenuItem
        Me.MI_Imprimir = New System.Windows.Forms.MenuItem
        Me.MI_VistaPrevia = New System.Windows.Forms.MenuItem
        Me.MI_Separador = New System.Windows.Forms.MenuItem
        Me.MI_Cerrar = New System.Windows.Forms.MenuItem
        Me.MI_Edicion = New System.Windows.Forms.MenuItem
        Me.MI_Copiar = New System.Windows.Forms.MenuItem
        Me.MI_Exportar = New System.Windows.Forms.MenuItem
        Me.MI_Ayuda = New System.Windows.Forms.MenuItem
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        CType(Me.AxChartSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxChartSpace
        '
        Me.AxChartSpace.AccessibleDescription = resources.GetString("AxChartSpace.AccessibleDescription")
        Me.AxChartSpace.AccessibleName = resources.GetString("AxChartSpace.AccessibleName")
        Me.AxChartSpace.Anchor = CType(resources.GetObject("AxChartSpace.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AxChartSpace.BackgroundImage = CType(resources.GetObject("AxChartSpace.BackgroundImage"), System.Drawing.Image)
        Me.AxChartSpace.DataSource = Nothing
        Me.AxChartSpace.Dock = CType(resources.GetObject("AxChartSpace.Dock"), System.Windows.Forms.DockStyle)
        Me.AxChartSpace.Enabled = CType(resources.GetObject("AxChartSpace.Enabled"), Boolean)
        Me.AxChartSpace.Font = CType(resources.GetObject("AxChartSpace.Font"), System.Drawing.Font)
        Me.AxChartSpace.ImeMode = CType(resources.GetObject("AxChartSpace.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AxChartSpace.Location = CType(resources.GetObject("AxChartSpace.Location"), System.Drawing.Point)
        Me.AxChartSpace.Name = "AxChartSpace"
        Me.AxChartSpace.OcxState = CType(resources.GetObject("AxChartSpace.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartSpace.RightToLeft = CType(resources.GetObject("AxChartSpace.RightToLeft"), Boolean)
        Me.AxChartSpace.Size = CType(resources.GetObject("AxChartSpace.Size"), System.Drawing.Size)
        Me.AxChartSpace.TabIndex = CType(resources.GetObject("AxChartSpace.TabIndex"), Integer)
        Me.AxChartSpace.Text = resources.GetString("AxChartSpace.Text")
        Me.AxChartSpace.Visible = CType(resources.GetObject("AxChartSpace.Visible"), Boolean)
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Archivo, Me.MI_Edicion, Me.MI_Ayuda})
        Me.MainMenu.RightToLeft = CType(resources.GetObject("MainMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Archivo
        '
        Me.MI_Archivo.Enabled = CType(resources.GetObject("MI_Archivo.Enabled"), Boolean)
        Me.MI_Archivo.Index = 0
        Me.MI_Archivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Imprimir, Me.MI_VistaPrevia, Me.MI_Separador, Me.MI_Cerrar})
        Me.MI_Archivo.Shortcut = CType(resources.GetObject("MI_Archivo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Archivo.ShowShortcut = CType(resources.GetObject("MI_Archivo.ShowShortcut"), Boolean)
        Me.MI_Archivo.Text = resources.GetString("MI_Archivo.Text")
        Me.MI_Archivo.Visible = CType(resources.GetObject("MI_Archivo.Visible"), Boolean)
        '
        'MI_Imprimir
        '
        Me.MI_Imprimir.Enabled = CType(resources.GetObject("MI_Imprimir.Enabled"), Boolean)
        Me.MI_Imprimir.Index = 0
        Me.MI_Imprimir.Shortcut = CType(resources.GetObject("MI_Imprimir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Imprimir.ShowShortcut = CType(resources.GetObject("MI_Imprimir.ShowShortcut"), Boolean)
        Me.MI_Imprimir.Text = resources.GetString("MI_Imprimir.Text")
        Me.MI_Imprimir.Visible = CType(resources.GetObject("MI_Imprimir.Visible"), Boolean)
        '
        'MI_VistaPrevia
        '
        Me.MI_VistaPrevia.Enabled = CType(resources.GetObject("MI_VistaPrevia.Enabled"), Boolean)
        Me.MI_VistaPrevia.Index = 1
        Me.MI_VistaPrevia.Shortcut = CType(resources.GetObject("MI_VistaPrevia.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VistaPrevia.ShowShortcut = CType(resources.GetObject("MI_VistaPrevia.ShowShortcut"), Boolean)
        Me.MI_VistaPrevia.Text = resources.GetString("MI_VistaPrevia.Text")
        Me.MI_VistaPrevia.Visible = CType(resources.GetObject("MI_VistaPrevia.Visible"), Boolean)
        '
        'MI_Separador
        '
        Me.MI_Separador.Enabled = CType(resources.GetObject("MI_Separador.Enabled"), Boolean)
        Me.MI_Separador.Index = 2
        Me.MI_Separador.Shortcut = CType(resources.GetObject("MI_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador.ShowShortcut = CType(resources.GetObject("MI_Separador.ShowShortcut"), Boolean)
        Me.MI_Separador.Text = resources.GetString("MI_Separador.Text")
        Me.MI_Separador.Visible = CType(resources.GetObject("MI_Separador.Visible"), Boolean)
        '
        'MI_Cerrar
        '
        Me.MI_Cerrar.Enabled = CType(resources.GetObject("MI_Cerrar.Enabled"), Boolean)
        Me.MI_Cerrar.Index = 3
        Me.MI_Cerrar.Shortcut = CType(resources.GetObject("MI_Cerrar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Cerrar.ShowShortcut = CType(resources.GetObject("MI_Cerrar.ShowShortcut"), Boolean)
        Me.MI_Cerrar.Text = resources.GetString("MI_Cerrar.Text")
        Me.MI_Cerrar.Visible = CType(resources.GetObject("MI_Cerrar.Visible"), Boolean)
        '
        'MI_Edicion
        '
        Me.MI_Edicion.Enabled = CType(resources.GetObject("MI_Edicion.Enabled"), Boolean)
        Me.MI_Edicion.Index = 1
        Me.MI_Edicion.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Copiar, Me.MI_Exportar})
        Me.MI_Edicion.Shortcut = CType(resources.GetObject("MI_Edicion.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Edicion.ShowShortcut = CType(resources.GetObject("MI_Edicion.ShowShortcut"), Boolean)
        Me.MI_Edicion.Text = resources.GetString("MI_Edicion.Text")
        Me.MI_Edicion.Visible = CType(resources.GetObject("MI_Edicion.Visible"), Boolean)
        '
        'MI_Copiar
        '
        Me.MI_Copiar.Enabled = CType(resources.GetObject("MI_Copiar.Enabled"), Boolean)
        Me.MI_Copiar.Index = 0
        Me.MI_Copiar.Shortcut = CType(resources.GetObject("MI_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Copiar.ShowShortcut = CType(resources.GetObject("MI_Copiar.ShowShortcut"), Boolean)
        Me.MI_Copiar.Text = resources.GetString("MI_Copiar.Text")
        Me.MI_Copiar.Visible = CType(resources.GetObject("MI_Copiar.Visible"), Boolean)
        '
        'MI_Exportar
        '
        Me.MI_Exportar.Enabled = CType(resources.GetObject("MI_Exportar.Enabled"), Boolean)
        Me.MI_Exportar.Index = 1
        Me.MI_Exportar.Shortcut = CType(resources.GetObject("MI_Exportar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Exportar.ShowShortcut = CType(resources.GetObject("MI_Exportar.ShowShortcut"), Boolean)
        Me.MI_Exportar.Text = resources.GetString("MI_Exportar.Text")
        Me.MI_Exportar.Visible = CType(resources.GetObject("MI_Exportar.Visible"), Boolean)
        '
        'MI_Ayuda
        '
        Me.MI_Ayuda.Enabled = CType(resources.GetObject("MI_Ayuda.Enabled"), Boolean)
        Me.MI_Ayuda.Index = 2
        Me.MI_Ayuda.Shortcut = CType(resources.GetObject("MI_Ayuda.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ayuda.ShowShortcut = CType(resources.GetObject("MI_Ayuda.ShowShortcut"), Boolean)
        Me.MI_Ayuda.Text = resources.GetString("MI_Ayuda.Text")
        Me.MI_Ayuda.Visible = CType(resources.GetObject("MI_Ayuda.Visible"), Boolean)
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AccessibleDescription = resources.GetString("PrintPreviewDialog.AccessibleDescription")
        Me.PrintPreviewDialog.AccessibleName = resources.GetString("PrintPreviewDialog.AccessibleName")
        Me.PrintPreviewDialog.Anchor = CType(resources.GetObject("PrintPreviewDialog.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PrintPreviewDialog.AutoScaleBaseSize = CType(resources.GetObject("PrintPreviewDialog.AutoScaleBaseSize"), System.Drawing.Size)
        Me.PrintPreviewDialog.AutoScroll = CType(resources.GetObject("PrintPreviewDialog.AutoScroll"), Boolean)
        Me.PrintPreviewDialog.AutoScrollMargin = CType(resources.GetObject("PrintPreviewDialog.AutoScrollMargin"), System.Drawing.Size)
        Me.PrintPreviewDialog.AutoScrollMinSize = CType(resources.GetObject("PrintPreviewDialog.AutoScrollMinSize"), System.Drawing.Size)
        Me.PrintPreviewDialog.BackgroundImage = CType(resources.GetObject("PrintPreviewDialog.BackgroundImage"), System.Drawing.Image)
        Me.PrintPreviewDialog.ClientSize = CType(resources.GetObject("PrintPreviewDialog.ClientSize"), System.Drawing.Size)
        Me.PrintPreviewDialog.Dock = CType(resources.GetObject("PrintPreviewDialog.Dock"), System.Windows.Forms.DockStyle)
        Me.PrintPreviewDialog.Enabled = CType(resources.GetObject("PrintPreviewDialog.Enabled"), Boolean)
        Me.PrintPreviewDialog.Font = CType(resources.GetObject("PrintPreviewDialog.Font"), System.Drawing.Font)
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.ImeMode = CType(resources.GetObject("PrintPreviewDialog.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PrintPreviewDialog.Location = CType(resources.GetObject("PrintPreviewDialog.Location1"), System.Drawing.Point)
        Me.PrintPreviewDialog.MaximumSize = CType(resources.GetObject("PrintPreviewDialog.MaximumSize"), System.Drawing.Size)
        Me.PrintPreviewDialog.MinimumSize = CType(resources.GetObject("PrintPreviewDialog.MinimumSize"), System.Drawing.Size)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.RightToLeft = CType(resources.GetObject("PrintPreviewDialog.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PrintPreviewDialog.StartPosition = CType(resources.GetObject("PrintPreviewDialog.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.PrintPreviewDialog.Text = resources.GetString("PrintPreviewDialog.Text")
        Me.PrintPreviewDialog.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog.Visible = CType(resources.GetObject("PrintPreviewDialog.Visible"), Boolean)
        '
        'FormTerciosdeOctavas
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.AxChartSpace)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MainMenu
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormTerciosdeOctavas"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.AxChartSpace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
