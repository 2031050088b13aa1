Option Explicit On 
Option Strict On

Namespace Presentacion
Partial Class FormConfigurar
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    'No lo modifique usando el editor de código.
    Private WithEvents CM As System.Windows.Forms.ContextMenu
    Private WithEvents MI_CB_Nueva As System.Windows.Forms.MenuItem
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents LV As System.Windows.Forms.ListView
    Private WithEvents C_Codigo As System.Windows.Forms.ColumnHeader
    Private WithEvents C_Falla As System.Windows.Forms.ColumnHeader
    Private WithEvents P_Abajo As System.Windows.Forms.Panel
    Private WithEvents B_Nueva As System.Windows.Forms.Button
    Private WithEvents B_Eliminar As System.Windows.Forms.Button
    Private WithEvents MI_CB_Eliminar As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormConfigurar))
        Me.CM = New System.Windows.Forms.ContextMenu
        Me.MI_CB_Nueva = New System.Windows.Forms.MenuItem
        Me.MI_CB_Eliminar = New System.Windows.Forms.MenuItem
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.LV = New System.Windows.Forms.ListView
        Me.C_Codigo = New System.Windows.Forms.ColumnHeader
        Me.C_Falla = New System.Windows.Forms.ColumnHeader
        Me.P_Abajo = New System.Windows.Forms.Panel
        Me.B_Eliminar = New System.Windows.Forms.Button
        Me.B_Nueva = New System.Windows.Forms.Button
        Me.P_Abajo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CM
        '
        Me.CM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CB_Nueva, Me.MI_CB_Eliminar})
        Me.CM.RightToLeft = CType(resources.GetObject("CM.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_CB_Nueva
        '
        Me.MI_CB_Nueva.Enabled = CType(resources.GetObject("MI_CB_Nueva.Enabled"), Boolean)
        Me.MI_CB_Nueva.Index = 0
        Me.MI_CB_Nueva.Shortcut = CType(resources.GetObject("MI_CB_Nueva.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CB_Nueva.ShowShortcut = CType(resources.GetObject("MI_CB_Nueva.ShowShortcut"), Boolean)
        Me.MI_CB_Nueva.Text = resources.GetString("MI_CB_Nueva.Text")
        Me.MI_CB_Nueva.Visible = CType(resources.GetObject("MI_CB_Nueva.Visible"), Boolean)
        '
        'MI_CB_Eliminar
        '
        Me.MI_CB_Eliminar.Enabled = CType(resources.GetObject("MI_CB_Eliminar.Enabled"), Boolean)
        Me.MI_CB_Eliminar.Index = 1
        Me.MI_CB_Eliminar.Shortcut = CType(resources.GetObject("MI_CB_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_CB_Eliminar.ShowShortcut = CType(resources.GetObject("MI_CB_Eliminar.ShowShortcut"), Boolean)
        Me.MI_CB_Eliminar.Text = resources.GetString("MI_CB_Eliminar.Text")
        Me.MI_CB_Eliminar.Visible = CType(resources.GetObject("MI_CB_Eliminar.Visible"), Boolean)
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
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
        'LV
        '
        Me.LV.AccessibleDescription = resources.GetString("LV.AccessibleDescription")
        Me.LV.AccessibleName = resources.GetString("LV.AccessibleName")
        Me.LV.Alignment = CType(resources.GetObject("LV.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV.Anchor = CType(resources.GetObject("LV.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV.BackgroundImage = CType(resources.GetObject("LV.BackgroundImage"), System.Drawing.Image)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.C_Codigo, Me.C_Falla})
        Me.LV.Dock = CType(resources.GetObject("LV.Dock"), System.Windows.Forms.DockStyle)
        Me.LV.Enabled = CType(resources.GetObject("LV.Enabled"), Boolean)
        Me.LV.Font = CType(resources.GetObject("LV.Font"), System.Drawing.Font)
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.ImeMode = CType(resources.GetObject("LV.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV.LabelWrap = CType(resources.GetObject("LV.LabelWrap"), Boolean)
        Me.LV.Location = CType(resources.GetObject("LV.Location"), System.Drawing.Point)
        Me.LV.Name = "LV"
        Me.LV.RightToLeft = CType(resources.GetObject("LV.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV.Size = CType(resources.GetObject("LV.Size"), System.Drawing.Size)
        Me.LV.TabIndex = CType(resources.GetObject("LV.TabIndex"), Integer)
        Me.LV.Text = resources.GetString("LV.Text")
        Me.LV.View = System.Windows.Forms.View.Details
        Me.LV.Visible = CType(resources.GetObject("LV.Visible"), Boolean)
        '
        'C_Codigo
        '
        Me.C_Codigo.Text = resources.GetString("C_Codigo.Text")
        Me.C_Codigo.TextAlign = CType(resources.GetObject("C_Codigo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C_Codigo.Width = CType(resources.GetObject("C_Codigo.Width"), Integer)
        '
        'C_Falla
        '
        Me.C_Falla.Text = resources.GetString("C_Falla.Text")
        Me.C_Falla.TextAlign = CType(resources.GetObject("C_Falla.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C_Falla.Width = CType(resources.GetObject("C_Falla.Width"), Integer)
        '
        'P_Abajo
        '
        Me.P_Abajo.AccessibleDescription = resources.GetString("P_Abajo.AccessibleDescription")
        Me.P_Abajo.AccessibleName = resources.GetString("P_Abajo.AccessibleName")
        Me.P_Abajo.Anchor = CType(resources.GetObject("P_Abajo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Abajo.AutoScroll = CType(resources.GetObject("P_Abajo.AutoScroll"), Boolean)
        Me.P_Abajo.AutoScrollMargin = CType(resources.GetObject("P_Abajo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Abajo.AutoScrollMinSize = CType(resources.GetObject("P_Abajo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Abajo.BackgroundImage = CType(resources.GetObject("P_Abajo.BackgroundImage"), System.Drawing.Image)
        Me.P_Abajo.Controls.Add(Me.B_Eliminar)
        Me.P_Abajo.Controls.Add(Me.B_Nueva)
        Me.P_Abajo.Controls.Add(Me.B_Cerrar)
        Me.P_Abajo.Dock = CType(resources.GetObject("P_Abajo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Abajo.Enabled = CType(resources.GetObject("P_Abajo.Enabled"), Boolean)
        Me.P_Abajo.Font = CType(resources.GetObject("P_Abajo.Font"), System.Drawing.Font)
        Me.P_Abajo.ImeMode = CType(resources.GetObject("P_Abajo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Abajo.Location = CType(resources.GetObject("P_Abajo.Location"), System.Drawing.Point)
        Me.P_Abajo.Name = "P_Abajo"
        Me.P_Abajo.RightToLeft = CType(resources.GetObject("P_Abajo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Abajo.Size = CType(resources.GetObject("P_Abajo.Size"), System.Drawing.Size)
        Me.P_Abajo.TabIndex = CType(resources.GetObject("P_Abajo.TabIndex"), Integer)
        Me.P_Abajo.Text = resources.GetString("P_Abajo.Text")
        Me.P_Abajo.Visible = CType(resources.GetObject("P_Abajo.Visible"), Boolean)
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
        'B_Nueva
        '
        Me.B_Nueva.AccessibleDescription = resources.GetString("B_Nueva.AccessibleDescription")
        Me.B_Nueva.AccessibleName = resources.GetString("B_Nueva.AccessibleName")
        Me.B_Nueva.Anchor = CType(resources.GetObject("B_Nueva.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Nueva.BackgroundImage = CType(resources.GetObject("B_Nueva.BackgroundImage"), System.Drawing.Image)
        Me.B_Nueva.Dock = CType(resources.GetObject("B_Nueva.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Nueva.Enabled = CType(resources.GetObject("B_Nueva.Enabled"), Boolean)
        Me.B_Nueva.FlatStyle = CType(resources.GetObject("B_Nueva.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Nueva.Font = CType(resources.GetObject("B_Nueva.Font"), System.Drawing.Font)
        Me.B_Nueva.Image = CType(resources.GetObject("B_Nueva.Image"), System.Drawing.Image)
        Me.B_Nueva.ImageAlign = CType(resources.GetObject("B_Nueva.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Nueva.ImageIndex = CType(resources.GetObject("B_Nueva.ImageIndex"), Integer)
        Me.B_Nueva.ImeMode = CType(resources.GetObject("B_Nueva.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Nueva.Location = CType(resources.GetObject("B_Nueva.Location"), System.Drawing.Point)
        Me.B_Nueva.Name = "B_Nueva"
        Me.B_Nueva.RightToLeft = CType(resources.GetObject("B_Nueva.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Nueva.Size = CType(resources.GetObject("B_Nueva.Size"), System.Drawing.Size)
        Me.B_Nueva.TabIndex = CType(resources.GetObject("B_Nueva.TabIndex"), Integer)
        Me.B_Nueva.Text = resources.GetString("B_Nueva.Text")
        Me.B_Nueva.TextAlign = CType(resources.GetObject("B_Nueva.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Nueva.Visible = CType(resources.GetObject("B_Nueva.Visible"), Boolean)
        '
        'FormConfigurar
        '
        Me.AcceptButton = Me.B_Cerrar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.P_Abajo)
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
        Me.P_Abajo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
