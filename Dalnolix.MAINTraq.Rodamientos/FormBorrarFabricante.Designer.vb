Imports System.ComponentModel
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBorrarFabricante
	Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ResourceManager = New ResourceManager(GetType(FormBorrarFabricante))
        Me.CB_Fabricantes = New System.Windows.Forms.ComboBox()
        Me.L_TextoFabricante = New System.Windows.Forms.Label()
        Me.B_Cancelar = New System.Windows.Forms.Button()
        Me.B_Eliminar = New System.Windows.Forms.Button()
        Me.P_Blanco = New System.Windows.Forms.Panel()
        Me.P_Gris = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'CB_Fabricantes
        '
        Me.CB_Fabricantes.AccessibleDescription = resources.GetString("CB_Fabricantes.AccessibleDescription")
        Me.CB_Fabricantes.AccessibleName = resources.GetString("CB_Fabricantes.AccessibleName")
        Me.CB_Fabricantes.Anchor = CType(resources.GetObject("CB_Fabricantes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fabricantes.BackgroundImage = CType(resources.GetObject("CB_Fabricantes.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fabricantes.DisplayMember = "Nombre"
        Me.CB_Fabricantes.Dock = CType(resources.GetObject("CB_Fabricantes.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fabricantes.Enabled = CType(resources.GetObject("CB_Fabricantes.Enabled"), Boolean)
        Me.CB_Fabricantes.Font = CType(resources.GetObject("CB_Fabricantes.Font"), System.Drawing.Font)
        Me.CB_Fabricantes.ImeMode = CType(resources.GetObject("CB_Fabricantes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fabricantes.IntegralHeight = CType(resources.GetObject("CB_Fabricantes.IntegralHeight"), Boolean)
        Me.CB_Fabricantes.ItemHeight = CType(resources.GetObject("CB_Fabricantes.ItemHeight"), Integer)
        Me.CB_Fabricantes.Location = CType(resources.GetObject("CB_Fabricantes.Location"), System.Drawing.Point)
        Me.CB_Fabricantes.MaxDropDownItems = CType(resources.GetObject("CB_Fabricantes.MaxDropDownItems"), Integer)
        Me.CB_Fabricantes.MaxLength = CType(resources.GetObject("CB_Fabricantes.MaxLength"), Integer)
        Me.CB_Fabricantes.Name = "CB_Fabricantes"
        Me.CB_Fabricantes.RightToLeft = CType(resources.GetObject("CB_Fabricantes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fabricantes.Size = CType(resources.GetObject("CB_Fabricantes.Size"), System.Drawing.Size)
        Me.CB_Fabricantes.TabIndex = CType(resources.GetObject("CB_Fabricantes.TabIndex"), Integer)
        Me.CB_Fabricantes.Text = resources.GetString("CB_Fabricantes.Text")
        Me.CB_Fabricantes.Visible = CType(resources.GetObject("CB_Fabricantes.Visible"), Boolean)
        '
        'L_TextoFabricante
        '
        Me.L_TextoFabricante.AccessibleDescription = resources.GetString("L_TextoFabricante.AccessibleDescription")
        Me.L_TextoFabricante.AccessibleName = resources.GetString("L_TextoFabricante.AccessibleName")
        Me.L_TextoFabricante.Anchor = CType(resources.GetObject("L_TextoFabricante.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoFabricante.AutoSize = CType(resources.GetObject("L_TextoFabricante.AutoSize"), Boolean)
        Me.L_TextoFabricante.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_TextoFabricante.Dock = CType(resources.GetObject("L_TextoFabricante.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoFabricante.Enabled = CType(resources.GetObject("L_TextoFabricante.Enabled"), Boolean)
        Me.L_TextoFabricante.Font = CType(resources.GetObject("L_TextoFabricante.Font"), System.Drawing.Font)
        Me.L_TextoFabricante.Image = CType(resources.GetObject("L_TextoFabricante.Image"), System.Drawing.Image)
        Me.L_TextoFabricante.ImageAlign = CType(resources.GetObject("L_TextoFabricante.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoFabricante.ImageIndex = CType(resources.GetObject("L_TextoFabricante.ImageIndex"), Integer)
        Me.L_TextoFabricante.ImeMode = CType(resources.GetObject("L_TextoFabricante.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoFabricante.Location = CType(resources.GetObject("L_TextoFabricante.Location"), System.Drawing.Point)
        Me.L_TextoFabricante.Name = "L_TextoFabricante"
        Me.L_TextoFabricante.RightToLeft = CType(resources.GetObject("L_TextoFabricante.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoFabricante.Size = CType(resources.GetObject("L_TextoFabricante.Size"), System.Drawing.Size)
        Me.L_TextoFabricante.TabIndex = CType(resources.GetObject("L_TextoFabricante.TabIndex"), Integer)
        Me.L_TextoFabricante.Text = resources.GetString("L_TextoFabricante.Text")
        Me.L_TextoFabricante.TextAlign = CType(resources.GetObject("L_TextoFabricante.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoFabricante.Visible = CType(resources.GetObject("L_TextoFabricante.Visible"), Boolean)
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
        'P_Blanco
        '
        Me.P_Blanco.AccessibleDescription = resources.GetString("P_Blanco.AccessibleDescription")
        Me.P_Blanco.AccessibleName = resources.GetString("P_Blanco.AccessibleName")
        Me.P_Blanco.Anchor = CType(resources.GetObject("P_Blanco.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Blanco.AutoScroll = CType(resources.GetObject("P_Blanco.AutoScroll"), Boolean)
        Me.P_Blanco.AutoScrollMargin = CType(resources.GetObject("P_Blanco.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Blanco.AutoScrollMinSize = CType(resources.GetObject("P_Blanco.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Blanco.BackColor = System.Drawing.SystemColors.Window
        Me.P_Blanco.BackgroundImage = CType(resources.GetObject("P_Blanco.BackgroundImage"), System.Drawing.Image)
        Me.P_Blanco.Dock = CType(resources.GetObject("P_Blanco.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Blanco.Enabled = CType(resources.GetObject("P_Blanco.Enabled"), Boolean)
        Me.P_Blanco.Font = CType(resources.GetObject("P_Blanco.Font"), System.Drawing.Font)
        Me.P_Blanco.ImeMode = CType(resources.GetObject("P_Blanco.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Blanco.Location = CType(resources.GetObject("P_Blanco.Location"), System.Drawing.Point)
        Me.P_Blanco.Name = "P_Blanco"
        Me.P_Blanco.RightToLeft = CType(resources.GetObject("P_Blanco.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Blanco.Size = CType(resources.GetObject("P_Blanco.Size"), System.Drawing.Size)
        Me.P_Blanco.TabIndex = CType(resources.GetObject("P_Blanco.TabIndex"), Integer)
        Me.P_Blanco.Text = resources.GetString("P_Blanco.Text")
        Me.P_Blanco.Visible = CType(resources.GetObject("P_Blanco.Visible"), Boolean)
        '
        'P_Gris
        '
        Me.P_Gris.AccessibleDescription = resources.GetString("P_Gris.AccessibleDescription")
        Me.P_Gris.AccessibleName = resources.GetString("P_Gris.AccessibleName")
        Me.P_Gris.Anchor = CType(resources.GetObject("P_Gris.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Gris.AutoScroll = CType(resources.GetObject("P_Gris.AutoScroll"), Boolean)
        Me.P_Gris.AutoScrollMargin = CType(resources.GetObject("P_Gris.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Gris.AutoScrollMinSize = CType(resources.GetObject("P_Gris.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Gris.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Gris.BackgroundImage = CType(resources.GetObject("P_Gris.BackgroundImage"), System.Drawing.Image)
        Me.P_Gris.Dock = CType(resources.GetObject("P_Gris.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Gris.Enabled = CType(resources.GetObject("P_Gris.Enabled"), Boolean)
        Me.P_Gris.Font = CType(resources.GetObject("P_Gris.Font"), System.Drawing.Font)
        Me.P_Gris.ImeMode = CType(resources.GetObject("P_Gris.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Gris.Location = CType(resources.GetObject("P_Gris.Location"), System.Drawing.Point)
        Me.P_Gris.Name = "P_Gris"
        Me.P_Gris.RightToLeft = CType(resources.GetObject("P_Gris.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Gris.Size = CType(resources.GetObject("P_Gris.Size"), System.Drawing.Size)
        Me.P_Gris.TabIndex = CType(resources.GetObject("P_Gris.TabIndex"), Integer)
        Me.P_Gris.Text = resources.GetString("P_Gris.Text")
        Me.P_Gris.Visible = CType(resources.GetObject("P_Gris.Visible"), Boolean)
        '
        'FormBorrarFabricante
        '
        Me.AcceptButton = Me.B_Eliminar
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
        Me.Controls.Add(Me.P_Blanco)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Eliminar)
        Me.Controls.Add(Me.CB_Fabricantes)
        Me.Controls.Add(Me.L_TextoFabricante)
        Me.Controls.Add(Me.P_Gris)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormBorrarFabricante"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents B_Cancelar As Button
    Private WithEvents B_Eliminar As Button
    Private WithEvents CB_Fabricantes As ComboBox
    Private WithEvents L_TextoFabricante As Label
    Private WithEvents P_Blanco As Panel
    Private WithEvents P_Gris As Panel

End Class
