''' <summary>
''' Lists the manufacturers returned by the service in a combo box when the form loads, and deletes
''' the chosen one after the user confirms. Choosing an entry stores it in a field, which the
''' read-only property exposes, and enables the delete button. A successful deletion clears the
''' entry's inner value, removes it from the list and disables the button.
''' </summary>
Public Class FormBorrarFabricante
    Private F As Fabricante

    Private Sub FormBorrarFabricate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CB_Fabricantes.Items.Clear()

        Dim fabricantes As ArrayList = MAINTraq.Rodamientos.Service.FabricanteService.GetFabricantes()
        ' An upper bound of Count - 1 gives Count slots, so three manufacturers give indices 0 to
        ' 2, and an empty list gives an empty array.
        Dim elementos As Object() = New Object(fabricantes.Count - 1) {}
        fabricantes.CopyTo(elementos)
        CB_Fabricantes.Items.AddRange(elementos)
    End Sub

    Public ReadOnly Property Fabricante() As Fabricante
        Get
            Return Me.F
        End Get
    End Property

    Private Sub CB_Fabricantes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fabricantes.SelectedIndexChanged
        F = CType(CB_Fabricantes.SelectedItem, Fabricante)
        B_Eliminar.Enabled = True
    End Sub

    Private Sub B_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Eliminar.Click
        ' Answering No leaves the selection and the list untouched.
        If MsgService.ShowMsg("BorrarFabricanteNoVacio", vbCrLf, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            MAINTraq.Rodamientos.Service.FabricanteService.Delete(F.Fabricante)
            ' Reached only if Delete returns, so a failed deletion leaves the entry listed and
            ' selected.
            ' Marked before the entry goes: removing the selected entry may select another one.
            F.Fabricante = Nothing
            CB_Fabricantes.Items.Remove(Me.Fabricante)
            B_Eliminar.Enabled = False
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarFabricante", MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
