<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNuevaCarpeta
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'L_Nombre
        '
        Me.L_Nombre.AutoSize = True
        Me.L_Nombre.Location = New System.Drawing.Point(12, 15)
        Me.L_Nombre.Name = "L_Nombre"
        Me.L_Nombre.TabIndex = 0
        Me.L_Nombre.Text = "Nombre:"
        '
        'TB_Nombre
        '
        Me.TB_Nombre.Location = New System.Drawing.Point(80, 12)
        Me.TB_Nombre.MaxLength = 50
        Me.TB_Nombre.Name = "TB_Nombre"
        Me.TB_Nombre.Size = New System.Drawing.Size(230, 20)
        Me.TB_Nombre.TabIndex = 1
        '
        'B_Aceptar
        '
        Me.B_Aceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Aceptar.Location = New System.Drawing.Point(154, 45)
        Me.B_Aceptar.Name = "B_Aceptar"
        Me.B_Aceptar.Size = New System.Drawing.Size(75, 23)
        Me.B_Aceptar.TabIndex = 2
        Me.B_Aceptar.Text = "Aceptar"
        '
        'B_Cancelar
        '
        Me.B_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancelar.Location = New System.Drawing.Point(235, 45)
        Me.B_Cancelar.Name = "B_Cancelar"
        Me.B_Cancelar.Size = New System.Drawing.Size(75, 23)
        Me.B_Cancelar.TabIndex = 3
        Me.B_Cancelar.Text = "Cancelar"
        '
        'FormNuevaCarpeta
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = New System.Drawing.Size(322, 80)
        Me.Controls.Add(Me.L_Nombre)
        Me.Controls.Add(Me.TB_Nombre)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.B_Cancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormNuevaCarpeta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nueva carpeta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
