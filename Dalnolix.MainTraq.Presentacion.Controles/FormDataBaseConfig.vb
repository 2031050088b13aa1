Imports Dalnolix.MainTraq.Service

''' <summary>
''' Lists the databases of the working folder and adds, renames and deletes them through
''' DataBaseService. CtrlDataBase.EditDataBase closes the open database before showing it and
''' reloads the list after it closes.
''' </summary>
Friend Class FormDataBaseConfig

    Sub New()

        InitializeComponent()

    End Sub

    Private Sub FormDataBaseConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' New databases are copies of the template beside the program.
        B_Nueva.Enabled = DataBaseService.CanCreateDataBase
        CargarLista()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from DataBaseService after every add, rename or delete, even one that
    ''' failed, so it always shows what is stored; Clear also drops the current selection.
    ''' </summary>
    Private Sub CargarLista()
        LB_BasesDeDatos.Items.Clear()
        For Each DB As DataBaseService.DataBase In DataBaseService.GetDataBase
            LB_BasesDeDatos.Items.Add(DB)
        Next
    End Sub

    Private ReadOnly Property Seleccionada() As DataBaseService.DataBase
        Get
            ' The list holds DataBase objects, so the selected item casts straight back; it is
            ' Nothing when no item is selected.
            Return CType(LB_BasesDeDatos.SelectedItem, DataBaseService.DataBase)
        End Get
    End Property

    Private Sub LB_BasesDeDatos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_BasesDeDatos.SelectedIndexChanged
        ' Copies the selected name into the box so it can be edited for a rename; clearing the
        ' selection leaves the old text in place.
        If Seleccionada IsNot Nothing Then TB_Nombre.Text = Seleccionada.Nombre
    End Sub

    Private Sub B_Nueva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Nueva.Click
        Dim Nombre As String = TB_Nombre.Text.Trim
        ' A blank or whitespace-only name is ignored without any message.
        If Nombre.Length = 0 Then Exit Sub
        If DataBaseService.DataBaseNameExits(Nombre) Then
            MsgService.ShowMsg("BaseDatosExistente", Nombre, MsgBoxStyle.Exclamation)
        ElseIf DataBaseService.CreateDataBase(Nombre) Is Nothing Then
            MsgService.ShowMsg("ErrorCrearBaseDatos", Nombre, MsgBoxStyle.Critical)
        End If
        CargarLista()
    End Sub

    Private Sub B_CambiarNombre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_CambiarNombre.Click
        Dim DB As DataBaseService.DataBase = Seleccionada
        Dim Nombre As String = TB_Nombre.Text.Trim
        If DB Is Nothing OrElse Nombre.Length = 0 OrElse Nombre = DB.Nombre Then Exit Sub
        If DataBaseService.DataBaseNameExits(Nombre) Then
            MsgService.ShowMsg("BaseDatosExistente", Nombre, MsgBoxStyle.Exclamation)
        ElseIf Not DataBaseService.UpdateDataBase(DB, Nombre) Then
            ' The message uses DB.Nombre, the name the database still has, since the rename did
            ' not happen.
            MsgService.ShowMsg("ErrorCambiarNombreBaseDatos", DB.Nombre, MsgBoxStyle.Critical)
        End If
        CargarLista()
    End Sub

    Private Sub B_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Eliminar.Click
        Dim DB As DataBaseService.DataBase = Seleccionada
        If DB Is Nothing Then Exit Sub
        ' Any answer other than Yes cancels the delete.
        If MsgService.ShowMsg("PregEliminarBaseDatos", DB.Nombre, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If Not DataBaseService.DeleteDataBase(DB) Then
            MsgService.ShowMsg("ErrorEliminarBaseDatos", DB.Nombre, MsgBoxStyle.Critical)
        End If
        ' Empties the box so the deleted name is not left ready for a create or rename.
        TB_Nombre.Text = ""
        CargarLista()
    End Sub

End Class
