<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDataBaseConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents LB_BasesDeDatos As System.Windows.Forms.ListBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents B_Nueva As System.Windows.Forms.Button
    Private WithEvents B_CambiarNombre As System.Windows.Forms.Button
    Private WithEvents B_Eliminar As System.Windows.Forms.Button
    Private WithEvents B_Cerrar As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LB_BasesDeDatos = New System.Windows.Forms.ListBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.B_Nueva = New System.Windows.Forms.Button
        Me.B_CambiarNombre = New System.Windows.Forms.Button
        Me.B_Eliminar = New System.Windows.Forms.Button
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LB_BasesDeDatos
        '
        Me.LB_BasesDeDatos.DisplayMember = "Nombre"
        Me.LB_BasesDeDatos.IntegralHeight = False
        Me.LB_BasesDeDatos.Location = New System.Drawing.Point(12, 12)
        Me.LB_BasesDeDatos.Name = "LB_BasesDeDatos"
        Me.LB_BasesDeDatos.Size = New System.Drawing.Size(230, 160)
        Me.LB_BasesDeDatos.TabIndex = 0
        '
        'L_Nombre
        '
        Me.L_Nombre.AutoSize = True
        Me.L_Nombre.Location = New System.Drawing.Point(12, 185)
        Me.L_Nombre.Name = "L_Nombre"
        Me.L_Nombre.TabIndex = 1
        Me.L_Nombre.Text = "Nombre:"
        '
        'TB_Nombre
        '
        Me.TB_Nombre.Location = New System.Drawing.Point(70, 182)
        Me.TB_Nombre.Name = "TB_Nombre"
        Me.TB_Nombre.Size = New System.Drawing.Size(172, 20)
        Me.TB_Nombre.TabIndex = 2
        '
        'B_Nueva
        '
        Me.B_Nueva.Location = New System.Drawing.Point(254, 12)
        Me.B_Nueva.Name = "B_Nueva"
        Me.B_Nueva.Size = New System.Drawing.Size(110, 23)
        Me.B_Nueva.TabIndex = 3
        Me.B_Nueva.Text = "Nueva"
        '
        'B_CambiarNombre
        '
        Me.B_CambiarNombre.Location = New System.Drawing.Point(254, 41)
        Me.B_CambiarNombre.Name = "B_CambiarNombre"
        Me.B_CambiarNombre.Size = New System.Drawing.Size(110, 23)
        Me.B_CambiarNombre.TabIndex = 4
        Me.B_CambiarNombre.Text = "Cambiar nombre"
        '
        'B_Eliminar
        '
        Me.B_Eliminar.Location = New System.Drawing.Point(254, 70)
        Me.B_Eliminar.Name = "B_Eliminar"
        Me.B_Eliminar.Size = New System.Drawing.Size(110, 23)
        Me.B_Eliminar.TabIndex = 5
        Me.B_Eliminar.Text = "Eliminar"
        '
        'B_Cerrar
        '
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cerrar.Location = New System.Drawing.Point(254, 180)
        Me.B_Cerrar.Name = "B_Cerrar"
        Me.B_Cerrar.Size = New System.Drawing.Size(110, 23)
        Me.B_Cerrar.TabIndex = 6
        Me.B_Cerrar.Text = "Cerrar"
        '
        'FormDataBaseConfig
        '
        Me.CancelButton = Me.B_Cerrar
        Me.ClientSize = New System.Drawing.Size(376, 215)
        Me.Controls.Add(Me.LB_BasesDeDatos)
        Me.Controls.Add(Me.L_Nombre)
        Me.Controls.Add(Me.TB_Nombre)
        Me.Controls.Add(Me.B_Nueva)
        Me.Controls.Add(Me.B_CambiarNombre)
        Me.Controls.Add(Me.B_Eliminar)
        Me.Controls.Add(Me.B_Cerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDataBaseConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bases de datos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
