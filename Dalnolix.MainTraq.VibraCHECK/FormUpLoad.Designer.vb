<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpLoad
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents ToolTip As System.Windows.Forms.ToolTip
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Private WithEvents IL_DescargarAEquipo As System.Windows.Forms.ImageList
    Private WithEvents IL_DescargarDeArchivo As System.Windows.Forms.ImageList
    Private WithEvents Err_CargaArchivo As System.Windows.Forms.ErrorProvider
    Private WithEvents Err_CargaVCK As System.Windows.Forms.ErrorProvider
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormUpLoad))
        Me.IL_DescargarDeArchivo = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_DescargarAEquipo = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.B_Archivo = New System.Windows.Forms.Button
        Me.B_Colector = New System.Windows.Forms.Button
        Me.Err_CargaArchivo = New System.Windows.Forms.ErrorProvider
        Me.Err_CargaVCK = New System.Windows.Forms.ErrorProvider
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'IL_DescargarDeArchivo
        '
        Me.IL_DescargarDeArchivo.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_DescargarDeArchivo.ImageSize = CType(resources.GetObject("IL_DescargarDeArchivo.ImageSize"), System.Drawing.Size)
        Me.IL_DescargarDeArchivo.ImageStream = CType(resources.GetObject("IL_DescargarDeArchivo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_DescargarDeArchivo.TransparentColor = System.Drawing.Color.White
        '
        'IL_DescargarAEquipo
        '
        Me.IL_DescargarAEquipo.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_DescargarAEquipo.ImageSize = CType(resources.GetObject("IL_DescargarAEquipo.ImageSize"), System.Drawing.Size)
        Me.IL_DescargarAEquipo.ImageStream = CType(resources.GetObject("IL_DescargarAEquipo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_DescargarAEquipo.TransparentColor = System.Drawing.Color.White
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Cerrar.Dock = CType(resources.GetObject("B_Cerrar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cerrar.Enabled = CType(resources.GetObject("B_Cerrar.Enabled"), Boolean)
        Me.Err_CargaVCK.SetError(Me.B_Cerrar, resources.GetString("B_Cerrar.Error"))
        Me.Err_CargaArchivo.SetError(Me.B_Cerrar, resources.GetString("B_Cerrar.Error1"))
        Me.B_Cerrar.FlatStyle = CType(resources.GetObject("B_Cerrar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cerrar.Font = CType(resources.GetObject("B_Cerrar.Font"), System.Drawing.Font)
        Me.Err_CargaVCK.SetIconAlignment(Me.B_Cerrar, CType(resources.GetObject("B_Cerrar.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.Err_CargaArchivo.SetIconAlignment(Me.B_Cerrar, CType(resources.GetObject("B_Cerrar.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.Err_CargaArchivo.SetIconPadding(Me.B_Cerrar, CType(resources.GetObject("B_Cerrar.IconPadding"), Integer))
        Me.Err_CargaVCK.SetIconPadding(Me.B_Cerrar, CType(resources.GetObject("B_Cerrar.IconPadding1"), Integer))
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
        Me.ToolTip.SetToolTip(Me.B_Cerrar, resources.GetString("B_Cerrar.ToolTip"))
        Me.B_Cerrar.Visible = CType(resources.GetObject("B_Cerrar.Visible"), Boolean)
        '
        'B_Archivo
        '
        Me.B_Archivo.AccessibleDescription = resources.GetString("B_Archivo.AccessibleDescription")
        Me.B_Archivo.AccessibleName = resources.GetString("B_Archivo.AccessibleName")
        Me.B_Archivo.Anchor = CType(resources.GetObject("B_Archivo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Archivo.BackgroundImage = CType(resources.GetObject("B_Archivo.BackgroundImage"), System.Drawing.Image)
        Me.B_Archivo.Dock = CType(resources.GetObject("B_Archivo.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Archivo.Enabled = CType(resources.GetObject("B_Archivo.Enabled"), Boolean)
        Me.Err_CargaVCK.SetError(Me.B_Archivo, resources.GetString("B_Archivo.Error"))
        Me.Err_CargaArchivo.SetError(Me.B_Archivo, resources.GetString("B_Archivo.Error1"))
        Me.B_Archivo.FlatStyle = CType(resources.GetObject("B_Archivo.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Archivo.Font = CType(resources.GetObject("B_Archivo.Font"), System.Drawing.Font)
        Me.Err_CargaVCK.SetIconAlignment(Me.B_Archivo, CType(resources.GetObject("B_Archivo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.Err_CargaArchivo.SetIconAlignment(Me.B_Archivo, CType(resources.GetObject("B_Archivo.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.Err_CargaArchivo.SetIconPadding(Me.B_Archivo, CType(resources.GetObject("B_Archivo.IconPadding"), Integer))
        Me.Err_CargaVCK.SetIconPadding(Me.B_Archivo, CType(resources.GetObject("B_Archivo.IconPadding1"), Integer))
        Me.B_Archivo.Image = CType(resources.GetObject("B_Archivo.Image"), System.Drawing.Image)
        Me.B_Archivo.ImageAlign = CType(resources.GetObject("B_Archivo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Archivo.ImageIndex = CType(resources.GetObject("B_Archivo.ImageIndex"), Integer)
        Me.B_Archivo.ImeMode = CType(resources.GetObject("B_Archivo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Archivo.Location = CType(resources.GetObject("B_Archivo.Location"), System.Drawing.Point)
        Me.B_Archivo.Name = "B_Archivo"
        Me.B_Archivo.RightToLeft = CType(resources.GetObject("B_Archivo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Archivo.Size = CType(resources.GetObject("B_Archivo.Size"), System.Drawing.Size)
        Me.B_Archivo.TabIndex = CType(resources.GetObject("B_Archivo.TabIndex"), Integer)
        Me.B_Archivo.Text = resources.GetString("B_Archivo.Text")
        Me.B_Archivo.TextAlign = CType(resources.GetObject("B_Archivo.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.B_Archivo, resources.GetString("B_Archivo.ToolTip"))
        Me.B_Archivo.Visible = CType(resources.GetObject("B_Archivo.Visible"), Boolean)
        '
        'B_Colector
        '
        Me.B_Colector.AccessibleDescription = resources.GetString("B_Colector.AccessibleDescription")
        Me.B_Colector.AccessibleName = resources.GetString("B_Colector.AccessibleName")
        Me.B_Colector.Anchor = CType(resources.GetObject("B_Colector.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Colector.BackgroundImage = CType(resources.GetObject("B_Colector.BackgroundImage"), System.Drawing.Image)
        Me.B_Colector.Dock = CType(resources.GetObject("B_Colector.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Colector.Enabled = CType(resources.GetObject("B_Colector.Enabled"), Boolean)
        Me.Err_CargaVCK.SetError(Me.B_Colector, resources.GetString("B_Colector.Error"))
        Me.Err_CargaArchivo.SetError(Me.B_Colector, resources.GetString("B_Colector.Error1"))
        Me.B_Colector.FlatStyle = CType(resources.GetObject("B_Colector.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Colector.Font = CType(resources.GetObject("B_Colector.Font"), System.Drawing.Font)
        Me.Err_CargaVCK.SetIconAlignment(Me.B_Colector, CType(resources.GetObject("B_Colector.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.Err_CargaArchivo.SetIconAlignment(Me.B_Colector, CType(resources.GetObject("B_Colector.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.Err_CargaArchivo.SetIconPadding(Me.B_Colector, CType(resources.GetObject("B_Colector.IconPadding"), Integer))
        Me.Err_CargaVCK.SetIconPadding(Me.B_Colector, CType(resources.GetObject("B_Colector.IconPadding1"), Integer))
        Me.B_Colector.Image = CType(resources.GetObject("B_Colector.Image"), System.Drawing.Image)
        Me.B_Colector.ImageAlign = CType(resources.GetObject("B_Colector.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Colector.ImageIndex = CType(resources.GetObject("B_Colector.ImageIndex"), Integer)
        Me.B_Colector.ImeMode = CType(resources.GetObject("B_Colector.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Colector.Location = CType(resources.GetObject("B_Colector.Location"), System.Drawing.Point)
        Me.B_Colector.Name = "B_Colector"
        Me.B_Colector.RightToLeft = CType(resources.GetObject("B_Colector.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Colector.Size = CType(resources.GetObject("B_Colector.Size"), System.Drawing.Size)
        Me.B_Colector.TabIndex = CType(resources.GetObject("B_Colector.TabIndex"), Integer)
        Me.B_Colector.Text = resources.GetString("B_Colector.Text")
        Me.B_Colector.TextAlign = CType(resources.GetObject("B_Colector.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.B_Colector, resources.GetString("B_Colector.ToolTip"))
        Me.B_Colector.Visible = CType(resources.GetObject("B_Colector.Visible"), Boolean)
        '
        'Err_CargaArchivo
        '
        Me.Err_CargaArchivo.BlinkRate = 140
        Me.Err_CargaArchivo.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.Err_CargaArchivo.ContainerControl = Me
        Me.Err_CargaArchivo.Icon = CType(resources.GetObject("Err_CargaArchivo.Icon"), System.Drawing.Icon)
        '
        'Err_CargaVCK
        '
        Me.Err_CargaVCK.BlinkRate = 140
        Me.Err_CargaVCK.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.Err_CargaVCK.ContainerControl = Me
        Me.Err_CargaVCK.Icon = CType(resources.GetObject("Err_CargaVCK.Icon"), System.Drawing.Icon)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = resources.GetString("OpenFileDialog.Filter")
        Me.OpenFileDialog.Title = resources.GetString("OpenFileDialog.Title")
        '
        'FormUpLoad
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cerrar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.B_Colector)
        Me.Controls.Add(Me.B_Archivo)
        Me.Controls.Add(Me.B_Cerrar)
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
        Me.Name = "FormUpLoad"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents B_Colector As System.Windows.Forms.Button
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents B_Archivo As System.Windows.Forms.Button

End Class
