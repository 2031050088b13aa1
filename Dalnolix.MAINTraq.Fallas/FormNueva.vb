' Dialog that collects a code and a description, validates them, and inserts a new Falla through
' FallasService. A successful insert closes it with OK and exposes the entity through the Falla
' property, while Cancel closes it without saving.
Imports Dalnolix.MAINTraq.Fallas.Service
Imports Dalnolix.MAINTraq.Fallas.Entity


Partial Public Class FormNueva

    Private F As Falla

#Region "Properties"

    Public ReadOnly Property Falla() As Falla
        Get
            ' Nothing until Aceptar passes validation; F is assigned before Insert, so a failed
            ' insert leaves the unsaved entity here.
            Return F
        End Get
    End Property

#End Region

    Private Sub FormNueva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ActiveControl = TB_Codigo
    End Sub

    Private Sub Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure focuses its field, shows a message and returns
    ''' False; for example, a six-character code like "ABCDEF" fails the length check.
    ''' </summary>
    Private Function CheckFalla() As Boolean
        ' Falla no vacia
        If TB_Falla.Text.Length <= 0 Then
            TB_Falla.Focus()
            MsgService.ShowMsg("ErrorFallaSinTexto", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' Falla mas corto q 100
        If TB_Falla.Text.Length > 100 Then
            TB_Falla.Focus()
            MsgService.ShowMsg("ErrorFallaLargo", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' Codigo no vacio
        If TB_Codigo.Text.Length <= 0 Then
            TB_Codigo.Focus()
            MsgService.ShowMsg("ErrorFallaSinCodigo", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' Codigo mas corto q 5
        If TB_Codigo.Text.Length > 5 Then
            TB_Codigo.Focus()

            MsgService.ShowMsg("ErrorCodigoLargo", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If Not CheckFalla() Then Return
        Try
            F = New Falla
            F.Codigo = TB_Codigo.Text
            F.Falla = TB_Falla.Text
            FallasService.Insert(F)
            ' Setting DialogResult on a modal form closes it.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Answering No cancels and closes; Yes leaves DialogResult unset, so the form stays
            ' open with the entered values.
            If MsgService.ShowMsg("ErrorCrearFalla", vbCrLf, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.DialogResult = DialogResult.Cancel
            End If
        End Try
    End Sub
End Class
