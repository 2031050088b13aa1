' Shows the files of one folder in a list and lets the user attach, overwrite, delete, copy,
' paste, drag and open them, staging every edit until Commit writes it to disk. Altas holds source
' paths waiting to be copied in and Bajas holds paths waiting to be deleted. Adjuntar,
' SobreEscribir and Eliminar update both lists, recompute HayCambios and raise hasChange. Cargar
' fills the list from Path, so Path must be set first. SoloLectura hides the editing menu items
' and skips the Delete and Ctrl+V keys.
Imports System.IO

Partial Public Class ArchiveroControlBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The list shares the image list that FileItem.ImageIndex values come from.
        AdministradorDeImagenes.SetListViewImageList(Lista)
    End Sub

    Public Event hasChange()
    Private mPath As String
    Public Property Path() As String
        Get
            Return mPath
        End Get
        Set(ByVal Value As String)
            mPath = Value
        End Set
    End Property
    ''' <summary>
    ''' True whenever Altas or Bajas holds anything; HayCambiosComprobar keeps it in step after each
    ''' staged edit and after Commit.
    ''' </summary>
    Public HayCambios As Boolean = False
    Private mSoloLectura As Boolean
    Public Property SoloLectura() As Boolean
        Get
            Return mSoloLectura
        End Get
        Set(ByVal Value As Boolean)
            mSoloLectura = Value
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the list from the top-level files of Path only, leaving Altas and Bajas as they
    ''' are; a missing folder leaves the list empty.
    ''' </summary>
    Public Function Cargar()
        Lista.Items.Clear()
        If Directory.Exists(mPath) Then
            Dim di As New DirectoryInfo(mPath)
            For Each fi As FileInfo In di.GetFiles
                Lista.Items.Add(New FileItem(fi.FullName))
            Next
        End If
    End Function
    ''' <summary>
    ''' Errors raised while showing the dialog or attaching are swallowed.
    ''' </summary>
    Public Sub CuadroDialogoADJUNTOS()
        Try
            If AdjuntarOpenDialog.ShowDialog = DialogResult.OK Then
                ValidacionAdjuntarPegar(AdjuntarOpenDialog.FileNames)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Ejecutar(ByVal Value As FileItem)
        Try
            If Not Value Is Nothing Then
                System.Diagnostics.Process.Start(Value.FileName)
            End If
        Catch
            MsgService.ShowMsg("ErrorEjecutarArchivo", IO.Path.GetFileName(Value.FileName), MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' The new item keeps the external source path until Commit copies the file and points the item
    ''' at the copy.
    ''' </summary>
    Private Sub Adjuntar(ByVal PathArchivo As String)
        Dim fi As New FileItem(PathArchivo)
        Lista.Items.Add(fi)
        Altas.Add(PathArchivo)
        HayCambiosComprobar()
        RaiseEvent hasChange()
    End Sub
    ''' <summary>
    ''' Points an existing item at a new source path. If that path is already staged, only the item
    ''' changes and no event is raised. Otherwise the old path leaves Altas and Bajas and the new
    ''' one is staged. Example: loaded item C:\arch\a.txt replaced by D:\x\a.txt stages D:\x\a.txt,
    ''' which Commit copies over C:\arch\a.txt.
    ''' </summary>
    Private Sub SobreEscribir(ByVal FileItemViejo As FileItem, ByVal FileItemNuevo As String)
        Dim sViejo As String = FileItemViejo.FileName
        FileItemViejo.FileName = FileItemNuevo
        If Altas.Contains(FileItemNuevo) Then Exit Sub
        Altas.Remove(sViejo)
        Altas.Add(FileItemNuevo)
        Bajas.Remove(sViejo)
        HayCambiosComprobar()
        RaiseEvent hasChange()
    End Sub
    ''' <summary>
    ''' Staged files are only unstaged, while files already in the folder are queued in Bajas for
    ''' deletion; the change check and event run even when the user answers No.
    ''' </summary>
    Private Sub Eliminar(ByVal Value As ListView.SelectedListViewItemCollection)
        Dim Rpta As DialogResult
        If Value.Count = 1 Then
            Rpta = MsgService.ShowMsg("PregEliminarArchivo", Value.Item(0).Text, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)
        Else
            Rpta = MsgService.ShowMsg("PregEliminarArchivos", Value.Count.ToString, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)
        End If
        If Rpta = DialogResult.Yes Then
            For Each fi As FileItem In Value
                If Altas.Contains(fi.FileName) Then
                    Altas.Remove(fi.FileName)
                Else
                    Bajas.Add(fi.FileName)
                End If
                Lista.Items.Remove(fi)
            Next
        End If
        HayCambiosComprobar()
        RaiseEvent hasChange()

    End Sub
    Private Sub Copiar()
        Dim i As Integer
        ' The array is sized to the selection; every caller shown checks for a selection first.
        Dim arr(Lista.SelectedItems.Count - 1) As String
        i = 0
        For Each fi As FileItem In Lista.SelectedItems
            arr(i) = fi.FileName
            i += 1
        Next
        ' Passing True keeps the paths on the clipboard after the application exits.
        Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, arr), True)

    End Sub
    Private Sub Pegar()
        ' hasChange is raised even if every pasted file was skipped or cancelled.
        Dim clipContent As Array = CType(Clipboard.GetDataObject.GetData(DataFormats.FileDrop, True), Array)
        ValidacionAdjuntarPegar(clipContent)
        RaiseEvent hasChange()
    End Sub
    ''' <summary>
    ''' Pasting is allowed only when every clipboard entry is an existing file, so a folder in the
    ''' drop list disables it.
    ''' </summary>
    Private Function ValidacionPegarEnabled() As Boolean
        If Not Clipboard.GetDataObject.GetDataPresent(DataFormats.FileDrop) Then Return False
        Dim clipContent As Array = CType(Clipboard.GetDataObject.GetData(DataFormats.FileDrop, True), Array)
        If clipContent Is Nothing Then Return False
        For Each s As Object In clipContent
            Dim sRuta As String = CStr(s)
            If Not File.Exists(sRuta) Then Return False
        Next
        Return True

    End Function
    Private Function HayArchivosSeleccionados() As Boolean
        Return Lista.SelectedItems.Count > 0
    End Function

    ''' <summary>
    ''' Each path with no clash is attached. When a name clashes, Yes overwrites, No skips that file
    ''' and Cancel stops the rest. An exception, such as ErrorCopiar, shows its message and abandons
    ''' the remaining files, while files handled earlier stay attached.
    ''' </summary>
    Private Sub ValidacionAdjuntarPegar(ByVal Archivos As IList)
        Try
            For Each sFile As String In Archivos
                Dim fi As FileItem = ArchivoYaAdjuntado(sFile)
                If fi Is Nothing Then
                    Adjuntar(sFile)
                Else
                    Select Case MsgService.ShowMsg("ArchivoExistente", IO.Path.GetFileName(fi.FileName), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation)
                        Case DialogResult.Yes
                            SobreEscribir(fi, sFile)
                        Case DialogResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
        Catch ex As Exception
            MsgService.ShowMsg(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Walks the items in list order. A staged item with the same full path is returned. An
    ''' unstaged item with that path is a file already in the folder and throws ErrorCopiar.
    ''' Otherwise the first item with the same file name is returned. Example: with C:\arch\a.txt
    ''' loaded, pasting C:\arch\a.txt throws, while D:\a.txt returns that item.
    ''' </summary>
    Private Function ArchivoYaAdjuntado(ByVal File As String) As FileItem
        Dim fName As String = IO.Path.GetFileName(File)
        For Each Archivo As FileItem In Lista.Items
            If Altas.Contains(Archivo.FileName) And Archivo.FileName = File Then
                Return Archivo
            ElseIf File = Archivo.FileName Then
                Throw New Exception("ErrorCopiar")
            ElseIf IO.Path.GetFileName(Archivo.FileName) = fName Then
                Return Archivo
            End If
        Next
        Return Nothing
    End Function
    Private Altas As New System.Collections.ArrayList
    Private Bajas As New System.Collections.ArrayList
    ''' <summary>
    ''' Deletions run before copies, and each copy overwrites any file of the same name in Path,
    ''' creating the folder if needed. An exception from File.Delete or File.Copy propagates before
    ''' Altas and Bajas are cleared.
    ''' </summary>
    Public Sub Commit()
        Dim ArchivosADefinir As New System.Collections.ArrayList
        Cursor.Current = Cursors.WaitCursor
        For Each sFileBaja As String In Bajas
            File.Delete(sFileBaja)
        Next
        For Each sFileAlta As String In Altas
            Dim dest As String = mPath & IO.Path.DirectorySeparatorChar & IO.Path.GetFileName(sFileAlta)
            If File.Exists(sFileAlta) Then
                If Not Directory.Exists(mPath) Then Directory.CreateDirectory(mPath)
                File.Copy(sFileAlta, dest, True)
                Try
                    ' The lookup by destination reaches the staged item through the file-name
                    ' match and repoints it at the copy; any failure leaves the item on its source
                    ' path.
                    ArchivoYaAdjuntado(dest).FileName = dest
                Catch ex As Exception

                End Try

            Else
                ' A staged source that no longer exists is reported and its item dropped from the
                ' list, ignoring lookup failures.
                MsgService.ShowMsg("RutaInexistente", MsgBoxStyle.Critical)
                Try
                    ArchivoYaAdjuntado(sFileAlta).Remove()
                Catch ex As Exception

                End Try
            End If
        Next
        Altas.Clear()
        Bajas.Clear()
        For Each DefinitiveFileName As String In ArchivosADefinir
            Altas.Remove(DefinitiveFileName)
        Next
        HayCambiosComprobar()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub HayCambiosComprobar()
        If Altas.Count > 0 Or Bajas.Count > 0 Then
            HayCambios = True
        Else
            HayCambios = False
        End If
    End Sub
    ''' <summary>
    ''' A list item carrying a full path. Setting FileName refreshes the caption and icon, so the
    ''' display always follows the path.
    ''' </summary>
    Public Class FileItem
        Inherits ListViewItem
        Public Sub New(ByVal value As String)
            mFileName = value
            Text = IO.Path.GetFileName(mFileName)
            ImageIndex = AdministradorDeImagenes.GetIconIndex(mFileName)
        End Sub
        Private mFileName As String
        Public Property FileName() As String
            Get
                Return mFileName
            End Get
            Set(ByVal Value As String)
                mFileName = Value
                Text = IO.Path.GetFileName(mFileName)
                ImageIndex = AdministradorDeImagenes.GetIconIndex(mFileName)
            End Set
        End Property
    End Class
    Private Sub Lista_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lista.DoubleClick
        If HayArchivosSeleccionados() Then
            Ejecutar(Lista.SelectedItems(0))
        End If
    End Sub

    ''' <summary>
    ''' Attach and paste appear only with nothing selected, and delete only with a selection, unless
    ''' read-only. Paste is enabled from the clipboard contents either way.
    ''' </summary>
    Private Sub CtxtMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxtMenu.Popup
        Dim Selected As Boolean = HayArchivosSeleccionados()
        Dim NoSelected As Boolean = Not Selected
        If Not mSoloLectura Then
            CM_Eliminar.Visible = Selected
            CM_Adjuntar.Visible = NoSelected
            CM_Pegar.Visible = NoSelected
        Else
            CM_Eliminar.Visible = False
            CM_Adjuntar.Visible = False
            CM_Pegar.Visible = False
        End If
        CM_Abrir.Visible = Selected
        CM_Copiar.Visible = Selected
        CM_Pegar.Enabled = ValidacionPegarEnabled()
        CM_Copiar.Enabled = Selected
    End Sub

    Private Sub CM_Adjuntar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Adjuntar.Click
        CuadroDialogoADJUNTOS()
    End Sub

    Private Sub CM_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Copiar.Click
        Copiar()
    End Sub

    Private Sub CM_Pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Pegar.Click
        Pegar()
    End Sub

    Private Sub CM_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Eliminar.Click
        Eliminar(Lista.SelectedItems)
    End Sub

    Private Sub CM_Abrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Abrir.Click
        Ejecutar(Lista.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' Dropped paths go through the same attach or overwrite checks as paste; errors are ignored.
    ''' </summary>
    Private Sub Lista_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Lista.DragDrop
        Try
            Dim importedFiles As Array = CType(e.Data.GetData(DataFormats.FileDrop, True), Array)
            ValidacionAdjuntarPegar(importedFiles)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copy is offered only when the control is editable, every dropped path is an existing file
    ''' and the drag did not start from this list. Otherwise the effect becomes None, except in
    ''' read-only mode, where it is not set.
    ''' </summary>
    Private Sub Lista_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Lista.DragEnter
        Try
            If Not mSoloLectura Then
                If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                    Dim importedFiles As Array = CType(e.Data.GetData(DataFormats.FileDrop, True), Array)
                    Dim i As Integer = 0
                    Dim esArchivo As Boolean
                    For Each s As String In importedFiles
                        ' i advances in step with the loop, so it indexes the same path as s.
                        esArchivo = File.Exists(importedFiles(i))
                        If Not esArchivo Then
                            e.Effect = DragDropEffects.None
                            Exit Sub
                        End If
                        i = i + 1
                    Next
                    If m_ItemDrag Then
                        e.Effect = DragDropEffects.None
                    Else
                        e.Effect = DragDropEffects.Copy
                    End If
                Else
                    e.Effect = DragDropEffects.None
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Lista_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles Lista.ItemDrag
        Dim i As Integer
        Dim arr(Lista.SelectedItems.Count - 1) As String
        i = 0
        For Each fi As FileItem In Lista.SelectedItems
            arr(i) = fi.FileName
            i += 1
        Next
        ' DoDragDrop blocks until the drag ends, so the flag is true only while this list's own
        ' drag is in progress, letting DragEnter refuse it.
        m_ItemDrag = True
        Me.DoDragDrop(New DataObject(DataFormats.FileDrop, arr), DragDropEffects.Copy)
        m_ItemDrag = False
    End Sub
    Private m_ItemDrag As Boolean = False

    ''' <summary>
    ''' Delete and Ctrl+V are honoured only when editable, while Enter opens the first selected file
    ''' and Ctrl+C copies in any mode.
    ''' </summary>
    Private Sub Lista_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Lista.KeyDown
        If Not mSoloLectura Then
            If e.KeyValue = Keys.Delete And HayArchivosSeleccionados() Then
                Eliminar(Lista.SelectedItems)
            End If
            ' Comparing Modifiers to Control means Ctrl alone: Ctrl+Shift+V is ignored.
            If e.Modifiers = Keys.Control And e.KeyCode = Keys.V Then
                If Not ValidacionPegarEnabled() Then Exit Sub
                Pegar()
            End If
        End If
        If e.KeyValue = Keys.Enter And HayArchivosSeleccionados() Then
            Ejecutar(Lista.SelectedItems(0))
        End If
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.C Then
            If HayArchivosSeleccionados() Then
                Copiar()
            End If
        End If
    End Sub

End Class
