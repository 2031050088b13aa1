''' <summary>
''' Shows the error text given to the constructor in a text box, set after InitializeComponent
''' creates that box, and copies the text to the clipboard from a menu item.
''' </summary>
Public Class FormUpLoadErrores
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal TextoError As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.TB_Errores.Text = TextoError

    End Sub

#End Region

    Private Sub MI_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Copiar.Click
        System.Windows.Forms.Clipboard.SetDataObject(Me.TB_Errores.Text)
    End Sub
End Class
