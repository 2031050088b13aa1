Public Class FormDetalleErrores

    Public Sub New(ByVal TextoError As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Must follow InitializeComponent, which otherwise overwrites RBT.Text with the resource
        ' text.
        RBT.Text = TextoError
    End Sub

    Private Sub MI_Copiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Copiar.Click
        System.Windows.Forms.Clipboard.SetDataObject(RBT.Text)
    End Sub
End Class
