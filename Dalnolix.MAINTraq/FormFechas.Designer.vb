Partial Friend Class FormFechas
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

    Private WithEvents L_Desde As System.Windows.Forms.Label
    Private WithEvents L_Hasta As System.Windows.Forms.Label
    Private WithEvents DTP_Desde As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_Hasta As System.Windows.Forms.DateTimePicker
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.L_Desde = New System.Windows.Forms.Label
        Me.L_Hasta = New System.Windows.Forms.Label
        Me.DTP_Desde = New System.Windows.Forms.DateTimePicker
        Me.DTP_Hasta = New System.Windows.Forms.DateTimePicker
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'L_Desde
        '
        Me.L_Desde.Location = New System.Drawing.Point(12, 15)
        Me.L_Desde.Name = "L_Desde"
        Me.L_Desde.Size = New System.Drawing.Size(60, 20)
        Me.L_Desde.Text = "Desde"
        '
        'DTP_Desde
        '
        Me.DTP_Desde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP_Desde.Location = New System.Drawing.Point(80, 12)
        Me.DTP_Desde.Name = "DTP_Desde"
        Me.DTP_Desde.Size = New System.Drawing.Size(140, 20)
        Me.DTP_Desde.TabIndex = 0
        '
        'L_Hasta
        '
        Me.L_Hasta.Location = New System.Drawing.Point(12, 45)
        Me.L_Hasta.Name = "L_Hasta"
        Me.L_Hasta.Size = New System.Drawing.Size(60, 20)
        Me.L_Hasta.Text = "Hasta"
        '
        'DTP_Hasta
        '
        Me.DTP_Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP_Hasta.Location = New System.Drawing.Point(80, 42)
        Me.DTP_Hasta.Name = "DTP_Hasta"
        Me.DTP_Hasta.Size = New System.Drawing.Size(140, 20)
        Me.DTP_Hasta.TabIndex = 1
        '
        'B_Aceptar
        '
        Me.B_Aceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Aceptar.Location = New System.Drawing.Point(64, 80)
        Me.B_Aceptar.Name = "B_Aceptar"
        Me.B_Aceptar.Size = New System.Drawing.Size(75, 24)
        Me.B_Aceptar.TabIndex = 2
        Me.B_Aceptar.Text = "Aceptar"
        '
        'B_Cancelar
        '
        Me.B_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancelar.Location = New System.Drawing.Point(145, 80)
        Me.B_Cancelar.Name = "B_Cancelar"
        Me.B_Cancelar.Size = New System.Drawing.Size(75, 24)
        Me.B_Cancelar.TabIndex = 3
        Me.B_Cancelar.Text = "Cancelar"
        '
        'FormFechas
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = New System.Drawing.Size(234, 116)
        Me.Controls.Add(Me.L_Desde)
        Me.Controls.Add(Me.DTP_Desde)
        Me.Controls.Add(Me.L_Hasta)
        Me.Controls.Add(Me.DTP_Hasta)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.B_Cancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFechas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fechas"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
