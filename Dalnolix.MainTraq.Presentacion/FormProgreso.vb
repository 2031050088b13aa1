''' <summary>
''' A progress dialog that shows a wait cursor from construction until MostrarBotonAceptar enables
''' and reveals the accept button and restores the default cursor; clicking it closes with OK, while
''' SetearProgreso writes straight to the bar, so values outside its Minimum–Maximum range throw.
''' </summary>
Public Class FormProgreso

    Sub New()

        InitializeComponent()
        Me.Cursor = Cursors.WaitCursor

    End Sub

    Public Sub MostrarBotonAceptar()

        B_Aceptar.Enabled = True
        B_Aceptar.Visible = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Public Sub SetearProgreso(ByVal valor As Integer)

        Me.ProgressBar.Value = valor

    End Sub

End Class
