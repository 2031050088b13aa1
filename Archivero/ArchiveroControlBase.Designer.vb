Partial Public Class ArchiveroControlBase
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents Lista As System.Windows.Forms.ListView
    Friend WithEvents CtxtMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents CM_Adjuntar As System.Windows.Forms.MenuItem
    Friend WithEvents CM_Abrir As System.Windows.Forms.MenuItem
    Friend WithEvents CM_Copiar As System.Windows.Forms.MenuItem
    Friend WithEvents AdjuntarOpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CM_Pegar As System.Windows.Forms.MenuItem
    Friend WithEvents CM_Eliminar As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ArchiveroControlBase))
        Me.Lista = New System.Windows.Forms.ListView
        Me.CtxtMenu = New System.Windows.Forms.ContextMenu
        Me.CM_Adjuntar = New System.Windows.Forms.MenuItem
        Me.CM_Abrir = New System.Windows.Forms.MenuItem
        Me.CM_Copiar = New System.Windows.Forms.MenuItem
        Me.CM_Pegar = New System.Windows.Forms.MenuItem
        Me.CM_Eliminar = New System.Windows.Forms.MenuItem
        Me.AdjuntarOpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'Lista
        '
        Me.Lista.AccessibleDescription = resources.GetString("Lista.AccessibleDescription")
        Me.Lista.AccessibleName = resources.GetString("Lista.AccessibleName")
        Me.Lista.Alignment = CType(resources.GetObject("Lista.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.Lista.AllowDrop = True
        Me.Lista.Anchor = CType(resources.GetObject("Lista.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Lista.BackgroundImage = CType(resources.GetObject("Lista.BackgroundImage"), System.Drawing.Image)
        Me.Lista.ContextMenu = Me.CtxtMenu
        Me.Lista.Dock = CType(resources.GetObject("Lista.Dock"), System.Windows.Forms.DockStyle)
        Me.Lista.Enabled = CType(resources.GetObject("Lista.Enabled"), Boolean)
        Me.Lista.Font = CType(resources.GetObject("Lista.Font"), System.Drawing.Font)
        Me.Lista.ImeMode = CType(resources.GetObject("Lista.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Lista.LabelWrap = CType(resources.GetObject("Lista.LabelWrap"), Boolean)
        Me.Lista.Location = CType(resources.GetObject("Lista.Location"), System.Drawing.Point)
        Me.Lista.Name = "Lista"
        Me.Lista.RightToLeft = CType(resources.GetObject("Lista.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Lista.Size = CType(resources.GetObject("Lista.Size"), System.Drawing.Size)
        Me.Lista.TabIndex = CType(resources.GetObject("Lista.TabIndex"), Integer)
        Me.Lista.Text = resources.GetString("Lista.Text")
        Me.Lista.View = System.Windows.Forms.View.List
        Me.Lista.Visible = CType(resources.GetObject("Lista.Visible"), Boolean)
        '
        'CtxtMenu
        '
        Me.CtxtMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CM_Adjuntar, Me.CM_Abrir, Me.CM_Copiar, Me.CM_Pegar, Me.CM_Eliminar})
        Me.CtxtMenu.RightToLeft = CType(resources.GetObject("CtxtMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'CM_Adjuntar
        '
        Me.CM_Adjuntar.Enabled = CType(resources.GetObject("CM_Adjuntar.Enabled"), Boolean)
        Me.CM_Adjuntar.Index = 0
        Me.CM_Adjuntar.Shortcut = CType(resources.GetObject("CM_Adjuntar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CM_Adjuntar.ShowShortcut = CType(resources.GetObject("CM_Adjuntar.ShowShortcut"), Boolean)
        Me.CM_Adjuntar.Text = resources.GetString("CM_Adjuntar.Text")
        Me.CM_Adjuntar.Visible = CType(resources.GetObject("CM_Adjuntar.Visible"), Boolean)
        '
        'CM_Abrir
        '
        Me.CM_Abrir.Enabled = CType(resources.GetObject("CM_Abrir.Enabled"), Boolean)
        Me.CM_Abrir.Index = 1
        Me.CM_Abrir.Shortcut = CType(resources.GetObject("CM_Abrir.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CM_Abrir.ShowShortcut = CType(resources.GetObject("CM_Abrir.ShowShortcut"), Boolean)
        Me.CM_Abrir.Text = resources.GetString("CM_Abrir.Text")
        Me.CM_Abrir.Visible = CType(resources.GetObject("CM_Abrir.Visible"), Boolean)
        '
        'CM_Copiar
        '
        Me.CM_Copiar.Enabled = CType(resources.GetObject("CM_Copiar.Enabled"), Boolean)
        Me.CM_Copiar.Index = 2
        Me.CM_Copiar.Shortcut = CType(resources.GetObject("CM_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CM_Copiar.ShowShortcut = CType(resources.GetObject("CM_Copiar.ShowShortcut"), Boolean)
        Me.CM_Copiar.Text = resources.GetString("CM_Copiar.Text")
        Me.CM_Copiar.Visible = CType(resources.GetObject("CM_Copiar.Visible"), Boolean)
        '
        'CM_Pegar
        '
        Me.CM_Pegar.Enabled = CType(resources.GetObject("CM_Pegar.Enabled"), Boolean)
        Me.CM_Pegar.Index = 3
        Me.CM_Pegar.Shortcut = CType(resources.GetObject("CM_Pegar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CM_Pegar.ShowShortcut = CType(resources.GetObject("CM_Pegar.ShowShortcut"), Boolean)
        Me.CM_Pegar.Text = resources.GetString("CM_Pegar.Text")
        Me.CM_Pegar.Visible = CType(resources.GetObject("CM_Pegar.Visible"), Boolean)
        '
        'CM_Eliminar
        '
        Me.CM_Eliminar.Enabled = CType(resources.GetObject("CM_Eliminar.Enabled"), Boolean)
        Me.CM_Eliminar.Index = 4
        Me.CM_Eliminar.Shortcut = CType(resources.GetObject("CM_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CM_Eliminar.ShowShortcut = CType(resources.GetObject("CM_Eliminar.ShowShortcut"), Boolean)
        Me.CM_Eliminar.Text = resources.GetString("CM_Eliminar.Text")
        Me.CM_Eliminar.Visible = CType(resources.GetObject("CM_Eliminar.Visible"), Boolean)
        '
        'AdjuntarOpenDialog
        '
        Me.AdjuntarOpenDialog.Filter = resources.GetString("AdjuntarOpenDialog.Filter")
        Me.AdjuntarOpenDialog.Multiselect = True
        Me.AdjuntarOpenDialog.RestoreDirectory = True
        Me.AdjuntarOpenDialog.Title = resources.GetString("AdjuntarOpenDialog.Title")
        '
        'ArchiveroControlBase
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.Lista)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ArchiveroControlBase"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

End Class
