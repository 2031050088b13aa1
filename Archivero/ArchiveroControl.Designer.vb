Partial Public Class ArchiveroControl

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
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents ArchiveroControlBase1 As Archivero.ArchiveroControlBase
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ArchiveroControlBase1 = New Archivero.ArchiveroControlBase
        Me.SuspendLayout()
        '
        'ArchiveroControlBase1
        '
        Me.ArchiveroControlBase1.Location = New System.Drawing.Point(0, 0)
        Me.ArchiveroControlBase1.Name = "ArchiveroControlBase1"
        Me.ArchiveroControlBase1.Path = Nothing
        Me.ArchiveroControlBase1.Size = New System.Drawing.Size(296, 272)
        Me.ArchiveroControlBase1.TabIndex = 0
        '
        'ArchiveroControl
        '
        Me.Controls.Add(Me.ArchiveroControlBase1)
        Me.Name = "ArchiveroControl"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
