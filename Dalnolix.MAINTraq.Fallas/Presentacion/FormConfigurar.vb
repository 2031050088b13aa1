' Shows the stored fault records as code and description rows in a list view, and lets the user
' add them through FormNueva or delete them by button, context menu or the Delete key, unless the
' form was opened read-only. Load opens the database and closes the form if that fails; the Closed
' handler closes the database again. ItemSeleccionado is set by mouse-up and by selection changes,
' and BorrarFallaSeleccionada acts on it. Rows alternate background colour through a counter
' shared by all rows.
Option Explicit On 
Option Strict On

Imports Dalnolix.MAINTraq.Fallas.Entity
Imports Dalnolix.MAINTraq.Fallas.Service

Namespace Presentacion
Public Class FormConfigurar

    ''' <summary>
    ''' Row that keeps the Falla it shows, so a delete can reach its code without parsing the row
    ''' text.
    ''' </summary>
    Private Class LVItem
        Inherits System.Windows.Forms.ListViewItem

        Private F As Falla
        ''' <summary>
        ''' Shared by every row, so the colour parity carries on from the last row coloured; it is
        ''' reset to 0 before the list is loaded and before the whole list is recoloured after a delete.
        ''' </summary>
        Public Shared i As Integer = 0

        Public Sub New(ByVal F As Falla)
            Me.F = F
            Text = F.Codigo
            SubItems.Add(F.Falla)
            SetearColor()
        End Sub

        Public ReadOnly Property Falla() As Falla
            Get
                Return F
            End Get
        End Property

        ''' <summary>
        ''' An odd counter gives WhiteSmoke and an even one White, so counts 0, 1, 2 colour rows
        ''' White, WhiteSmoke, White.
        ''' </summary>
        Public Sub SetearColor()
            If (i And 1) = 1 Then
                BackColor = System.Drawing.Color.WhiteSmoke
            Else
                BackColor = System.Drawing.Color.White
            End If
            i += 1
        End Sub

    End Class

    ''' <summary>
    ''' When true, the add and delete buttons are hidden and the mouse-up and Delete-key handlers
    ''' return at once.
    ''' </summary>
    Dim SoloLectura As Boolean


    Public Sub New(ByVal SoloLectura As Boolean)
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()


        'Agregar cualquier inicialización después de la llamada a InitializComponent()
        B_Eliminar.Visible = Not SoloLectura
        B_Nueva.Visible = Not SoloLectura

        Me.SoloLectura = SoloLectura
    End Sub


    Dim ItemSeleccionado As LVItem


#Region "Eventos"

    Private Sub FormConfigurar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FallasDBService.SelectDataBase(Nothing) = False Then
            MsgService.ShowMsg("ErrorAbrirBD", MsgBoxStyle.Critical)
            Close()
        Else
            CargarFallas()
        End If

        ' A width of -2 makes the list view size the column automatically.
        C_Falla.Width = -2
    End Sub


    Private Sub CargarFallas()
        Dim Falla As Falla

        LVItem.i = 0

        For Each Falla In FallasService.GetFallas
            LV.Items.Add(New LVItem(Falla))
        Next
    End Sub

    Private Sub MI_Nueva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CB_Nueva.Click, B_Nueva.Click
        Dim Frm As New FormNueva
        If Frm.ShowDialog = DialogResult.OK Then
            ' The new row goes at the end and takes its colour from wherever the shared counter
            ' stopped.
            LV.Items.Add(New LVItem(Frm.Falla))
            C_Falla.Width = -2
        End If
    End Sub

    Private Sub MI_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CB_Eliminar.Click, B_Eliminar.Click
        BorrarFallaSeleccionada()
    End Sub

    Private Sub LV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV.MouseUp
        If SoloLectura Then Return

        ' Clicking empty space gives Nothing, which clears the selection and disables deleting.
        ItemSeleccionado = CType(LV.GetItemAt(e.X, e.Y), LVItem)

        MI_CB_Eliminar.Enabled = Not (ItemSeleccionado Is Nothing)
        B_Eliminar.Enabled = Not (ItemSeleccionado Is Nothing)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            CM.Show(LV, New System.Drawing.Point(e.X, e.Y))
        End If
    End Sub


    Private Sub B_Cerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cerrar.Click
        ' Setting DialogResult closes the form when it is shown modally.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub LV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LV.KeyDown
        If SoloLectura Then Return
        If e.KeyCode = Keys.Delete Then
            BorrarFallaSeleccionada()
        End If
    End Sub

    Private Sub BorrarFallaSeleccionada()
        If ItemSeleccionado Is Nothing Then Exit Sub
        Dim i As Integer

        Try
            If MsgService.ShowMsg("PregEliminarFalla", ItemSeleccionado.Falla.Codigo, CInt(MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The index is taken before removal so that a neighbouring row can be selected
            ' afterwards.
            i = LV.Items.IndexOf(ItemSeleccionado)

            ' The database delete runs before the row is removed, so if it throws the row stays
            ' and only the error message is shown.
            FallasService.Delete(ItemSeleccionado.Falla.Codigo)

            LV.Items.Remove(ItemSeleccionado)
            ItemSeleccionado = Nothing

            LVItem.i = 0
            For Each L As LVItem In LV.Items
                L.SetearColor()
            Next
            B_Eliminar.Enabled = False
            C_Falla.Width = -2

            ' Deleting index 4 of five rows leaves four rows, so the index drops to 3; deleting
            ' the only row gives -1 and nothing is selected.
            If i > LV.Items.Count - 1 Then
                i = i - 1
            End If

            If i > -1 Then
                LV.Items(i).Selected = True
            End If
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorraFalla", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
        ' An empty selection disables the button but keeps the previous ItemSeleccionado.
        B_Eliminar.Enabled = LV.SelectedItems.Count <> 0
        If LV.SelectedItems.Count <> 0 Then
            ItemSeleccionado = CType(LV.SelectedItems.Item(0), LVItem)
        End If
    End Sub

    Private Sub FormPuntoDeVibracion_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Pairs with the SelectDataBase call made on Load.
        FallasDBService.CloseDataBase()
    End Sub

#End Region

End Class
End Namespace
