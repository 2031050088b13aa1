Partial Public Class CtrlDataBase
    Inherits Dalnolix.MainTraq.Presentacion.Controles.CtrlMAINTraqBase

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TP_DB = New System.Windows.Forms.TabPage
        Me.ComboBox = New System.Windows.Forms.ComboBox
        Me.TabControl.SuspendLayout()
        Me.TP_DB.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TP_DB)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 16)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(256, 56)
        Me.TabControl.TabIndex = 7
        '
        'TP_DB
        '
        Me.TP_DB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_DB.Controls.Add(Me.ComboBox)
        Me.TP_DB.ImageIndex = 0
        Me.TP_DB.Location = New System.Drawing.Point(4, 22)
        Me.TP_DB.Name = "TP_DB"
        Me.TP_DB.Size = New System.Drawing.Size(248, 30)
        Me.TP_DB.TabIndex = 0
        Me.TP_DB.Text = "Base de Datos"
        Me.TP_DB.ToolTipText = "Base de datos Seleccionada"
        '
        'ComboBox
        '
        Me.ComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox.DisplayMember = "Nombre"
        Me.ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox.IntegralHeight = False
        Me.ComboBox.ItemHeight = 13
        Me.ComboBox.Location = New System.Drawing.Point(9, 5)
        Me.ComboBox.Name = "ComboBox"
        Me.ComboBox.Size = New System.Drawing.Size(232, 21)
        Me.ComboBox.TabIndex = 0
        '
        'CtrlDataBase
        '
        Me.Controls.Add(Me.TabControl)
        Me.HeaderText = "Selección de Base de Datos"
        Me.Name = "CtrlDataBase"
        Me.Size = New System.Drawing.Size(256, 72)
        Me.Controls.SetChildIndex(Me.TabControl, 0)
        Me.TabControl.ResumeLayout(False)
        Me.TP_DB.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents TabControl As System.Windows.Forms.TabControl
    Private WithEvents TP_DB As System.Windows.Forms.TabPage
    Private WithEvents ComboBox As System.Windows.Forms.ComboBox
End Class
