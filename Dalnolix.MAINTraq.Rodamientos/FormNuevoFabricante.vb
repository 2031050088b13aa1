''' <summary>
''' Modal dialog for entering a manufacturer name. Aceptar runs CheckReglas on the text box and,
''' only when every rule passes, copies the text into m_Nombre and closes with OK. Cancelar closes
''' with Cancel and leaves the stored name unchanged. Callers read the result through Nombre after
''' an OK result.
''' </summary>
Public Class FormNuevoFabricante

    Private m_Nombre As String = Nothing

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property Nombre() As String
        Get
            Return m_Nombre
        End Get
        Set(ByVal value As String)
            m_Nombre = value
        End Set
    End Property

    Private Sub B_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        ' A failed check returns without setting DialogResult, so the dialog stays open for
        ' correction.
        If Not CheckReglas() Then
            Return
        End If
        m_Nombre = TB_Nombre.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function CheckReglas() As Boolean
        'el nombre no puede estar nulo o vacío
        If TB_Nombre.Text = Nothing OrElse TB_Nombre.Text.Length <= 0 Then
            TB_Nombre.Focus()
            MsgService.ShowMsg("ErrorFabricanteSinNombre", MsgService.MsgType.INFO_ASTERISC)
            Return False
        End If

        'el nombre tiene que tener menos de 35 caracteres
        If TB_Nombre.Text.Length > 34 Then
            ' Reached only when the text is longer than 34 characters, so 34 characters pass and
            ' 35 fail.
            TB_Nombre.Focus()
            MsgService.ShowMsg("ErrorFabricanteNombreLargo", MsgService.MsgType.INFO_ASTERISC)
            Return False
        End If

        'El nombre no puede contener arrobas, ya que se utilizan en la creación de repuestos.
        If Not TB_Nombre.Text.IndexOf("@") = -1 Then
            ' Unlike the other rules, focus is not moved back to the text box here.
            MsgService.ShowMsg("ErrorFabricanteArroba", MsgService.MsgType.INFO_ASTERISC)
            Return False
        End If

        Return True
    End Function

End Class
