' About dialog that closes when the form, its description or version label, or the exit button is
' clicked; its link starts whatever MsgService returns for the key PaginaWeb, reporting a critical
' message if that fails.
Imports Dalnolix.MAINTraq.Seguridad.Entity

Public Class FormAcercaDe

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FormAcercaDe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Visited is set only after Process.Start returns without throwing, so a failed launch
            ' leaves the link unvisited.
            System.Diagnostics.Process.Start(MsgService.GetMsg("PaginaWeb"))
            e.Link.Visited = True
        Catch ex As Exception
            ' Catches every exception from the launch.
            MsgService.ShowMsg("ErrorAbrirExploradorInternet", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LabelTextoVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_Descripcion.Click
        Me.Close()
    End Sub

    Private Sub LabelVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelVersion.Click
        Me.Close()
    End Sub
End Class
