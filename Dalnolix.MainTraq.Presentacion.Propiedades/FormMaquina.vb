' A Windows Forms dialog that edits one machine, either a clone of an existing machine or a new
' one created in a folder, together with its image and its list of frequencies. Load copies the
' machine's fields into the controls and fills the frequency list. Aceptar copies the fields back
' and writes the machine through MaquinaService; for a new machine it then inserts each listed
' frequency, and it saves or deletes the image if that changed. An image change is detected by
' comparing _Imagen with _ImagenOriginal by reference, and SetImagen disposes images the form
' itself replaced. After a failed accept, MaquinaInsertada and FrecuenciasInsertadas let a second
' Aceptar carry on without inserting anything twice.
Imports Dalnolix.MainTraq
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class FormMaquina

    ''' <summary>
    ''' Working copy of the machine, returned by the Maquina property. The edit constructor clones
    ''' its argument, so the caller's object is not changed by this form.
    ''' </summary>
    Private M As Maquina
    Private _Imagen As Image
    ''' <summary>
    ''' The image as handed in through the Imagen property. B_Aceptar_Click compares _Imagen with it
    ''' by reference to choose between saving, deleting or leaving the stored image.
    ''' </summary>
    Private _ImagenOriginal As Image
    ''' <summary>
    ''' True only from the folder constructor. It selects insert or update on accept, skips loading
    ''' stored frequencies, and lets frequencies be removed without calling the service.
    ''' </summary>
    Private Nueva As Boolean
    Private SoloLectura As Boolean
    ''' <summary>
    ''' Running row count used to shade odd rows WhiteSmoke; for example, the row added when
    ''' IndColor is 3 is shaded and the one at 2 is not.
    ''' </summary>
    Private IndColor As Integer = 0
    Private ItemSeleccionado As ListViewItem
    ''' <summary>
    ''' Set once InsertMaquina succeeds, so a later Aceptar after a frequency error updates the
    ''' machine instead of inserting it a second time.
    ''' </summary>
    Private MaquinaInsertada As Boolean = False
    ''' <summary>
    ''' List items whose frequency is already stored; a retried accept skips them.
    ''' </summary>
    Private FrecuenciasInsertadas As New System.Collections.Generic.List(Of ListViewItem)

    Public Sub New(ByVal Maquina As Maquina, ByVal SoloLectura As Boolean)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        Me.SoloLectura = SoloLectura
        Nueva = False
        M = DirectCast(Maquina.Clone, Maquina)
    End Sub

    Public Sub New(ByVal Carpeta As Integer)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        Nueva = True
        M = New Maquina
        With M
            .IdMaquina = 0
            .Carpeta = Carpeta
            .Nombre = ""
            .Descripcion = ""
            .Datos = Nothing
            .Fundacion = Enu.Fundacion.NoDefinido
            .Criticidad = Enu.Criticidad.NoDefinido
            .Estado = Enu.Estado.NoDefinido
            ' -1 marks numbers not yet entered. Load assigns these to numeric boxes, whose Value
            ' setter throws unless -1 lies within their Minimum and Maximum.
            .Potencia = -1
            .Rpm = -1
            .RpmMaxima = -1
            .RpmMinima = -1
            .RpmVariable = False
        End With
    End Sub

    Public ReadOnly Property Maquina() As Maquina
        Get
            Return M
        End Get
    End Property

    ''' <summary>
    ''' Setting the image also sets the original, so an image supplied by the caller counts as
    ''' unchanged. Set it before the form loads, because Load displays _Imagen.
    ''' </summary>
    Public Property Imagen() As Image
        Get
            Return _Imagen
        End Get
        Set(ByVal Value As Image)
            _Imagen = Value
            _ImagenOriginal = Value
        End Set
    End Property

    Private Sub FormMaquina_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With M
            TB_Nombre.Text = .Nombre
            ' Enum values are used directly as combo indices, so each combo's item order must
            ' match its enum's order.
            CB_Criticidad.SelectedIndex = CType(.Criticidad, Integer)
            TB_Descripcion.Text = .Descripcion
            TB_DatosTecnicos.Text = .Datos
            CB_Fundacion.SelectedIndex = CType(.Fundacion, Integer)

            NB_Potencia.Value = CType(.Potencia, Decimal)
            NB_RpmNominal.Value = CType(.Rpm, Decimal)
            NB_RpmMaxima.Value = CType(.RpmMaxima, Decimal)
            NB_RpmMinima.Value = CType(.RpmMinima, Decimal)
            CB_RpmVariable.Checked = CType(.RpmVariable, Boolean)
        End With

        ' Img and _Imagen are the same object here, so SetImagen disposes nothing.
        SetImagen(_Imagen)

        If SoloLectura Then
            TB_Nombre.ReadOnly = True
            CB_Criticidad.Enabled = False
            TB_Descripcion.ReadOnly = True
            CB_Fundacion.Enabled = False
            NB_Potencia.Enabled = False
            NB_RpmNominal.Enabled = False
            NB_RpmMaxima.Enabled = False
            NB_RpmMinima.Enabled = False
            CB_RpmVariable.Enabled = False
            TB_DatosTecnicos.ReadOnly = True
            B_Examinar.Enabled = False
            B_QuitarImagen.Enabled = False

            ' In read-only mode the cancel button becomes the only way to close and takes the
            ' accept button's caption.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
        End If

        CargarFrecuencias()
    End Sub

    Private Sub CB_RpmVariable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_RpmVariable.CheckedChanged
        ' Minimum and maximum RPM can only be edited while variable RPM is checked.
        If CB_RpmVariable.Checked Then
            NB_RpmMinima.Enabled = True
            NB_RpmMaxima.Enabled = True
        Else
            NB_RpmMinima.Enabled = False
            NB_RpmMaxima.Enabled = False
        End If
    End Sub

    Private Sub TB_Nombre_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TB_Nombre.Validating
        If TB_Nombre.TextLength = 0 Then
            ' Cancelling validation keeps the focus in the name box for as long as it is empty.
            e.Cancel = True
            MsgService.ShowMsg("IngreseNombreMaquina", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        ' The name check is repeated here so that an empty name never reaches the service.
        If TB_Nombre.TextLength = 0 Then
            MsgService.ShowMsg("IngreseNombreMaquina", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        With M
            .Criticidad = CType(CB_Criticidad.SelectedIndex, Enu.Criticidad)
            .Descripcion = TB_Descripcion.Text
            .Datos = TB_DatosTecnicos.Text
            .Fundacion = CType(CB_Fundacion.SelectedIndex, Enu.Fundacion)
            .Potencia = CType(NB_Potencia.Value, Single)
            .Rpm = CType(NB_RpmNominal.Value, Single)
            ' The RPM limits are narrowed to Int16, while power and nominal RPM stay Single; CType
            ' rounds the Decimal, so 1500.6 becomes 1501.
            .RpmMaxima = CType(NB_RpmMaxima.Value, Int16)
            .RpmMinima = CType(NB_RpmMinima.Value, Int16)
            .RpmVariable = CType(CB_RpmVariable.Checked, Boolean)
            .Nombre = TB_Nombre.Text
        End With

        If Nueva Then
            Try
                ' Must run before the loop, which reads M.IdMaquina to link each frequency.
                If MaquinaInsertada Then
                    MaquinaService.UpdateMaquina(M)
                Else
                    MaquinaService.InsertMaquina(M)
                    MaquinaInsertada = True
                End If

                ' Inserto las frecuencias, checkeando que se puedan insertar.
                For Each LVI As ListViewItem In LV_Frecuencias.Items
                    If FrecuenciasInsertadas.Contains(LVI) Then Continue For
                    Dim F As Entity.Frecuencia = DirectCast(LVI.Tag, Entity.Frecuencia)
                    F.Maquina = M.IdMaquina

                    Try
                        FrecuenciaService.InsertFrecuencia(F)
                        FrecuenciasInsertadas.Add(LVI)
                    Catch ex As Exception
                        ' Answering No closes the dialog with Cancel. Answering Yes leaves it
                        ' open, so a new Aceptar resumes after the frequencies already stored. In
                        ' both cases the image step is skipped.
                        If MsgService.ShowMsg("ErrorInsertFrecuenciaPregContinuar", vbCrLf, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Me.DialogResult = Windows.Forms.DialogResult.Cancel
                        End If
                        Exit Sub
                    End Try
                Next
            Catch ex As Exception
                ' If InsertMaquina itself failed, MaquinaInsertada stays False, so the next
                ' attempt inserts again.
                If MsgService.ShowMsg("ErrorInsertMaquinaPregContinuar", vbCrLf, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
                Exit Sub
            End Try
        Else
            Try
                MaquinaService.UpdateMaquina(M)
            Catch ex As Exception

                If MsgService.ShowMsg("ErrorUpdateMaquinaPregContinuar", vbCrLf, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
                Exit Sub
            End Try
        End If

        ' The image is written only when SetImagen replaced the caller's image. Choosing the same
        ' file again still counts as a change, because each load builds a new Bitmap.
        If _Imagen IsNot _ImagenOriginal Then
            If _Imagen Is Nothing Then
                Try
                    MaquinaService.DeleteImagenDeMaquina(M.IdMaquina)
                    Me.DialogResult = DialogResult.OK
                Catch ex As Exception
                    If MsgService.ShowMsg("ErrorDeleteImagenMaquinaPregContinuar", vbCrLf, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    End If
                End Try
            Else
                Try
                    MaquinaService.SetImagenDeMaquina(M.IdMaquina, _Imagen)
                    Me.DialogResult = DialogResult.OK
                Catch ex As Exception
                    If MsgService.ShowMsg("ErrorSetImagenMaquinaPregContinuar", vbCrLf, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    End If
                End Try
            End If
        Else
            ' No image change, so the dialog closes with OK right after the machine was saved.
            Me.DialogResult = DialogResult.OK
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fits the image into P_Muestra less a 20-pixel margin, keeping its aspect ratio, centres it,
    ''' then makes it the current image. With a 220x170 panel the box is 200x150; a 400x200 image
    ''' gives ratios 2 and 1.33, so width decides, and the result is 200x100 placed at (8, 33).
    ''' </summary>
    Private Sub SetImagen(ByVal Img As Image)
        Dim ajusteAncho, ajusteAlto As Single
        If Img Is Nothing Then
            PB_Imagen.Width = P_Muestra.Width - 20
            PB_Imagen.Height = P_Muestra.Height - 20

            PB_Imagen.Location = New Point(8, 8)
            PB_Imagen.Image = Nothing
            B_QuitarImagen.Enabled = False
        Else
            ajusteAncho = CType((Img.Width / (P_Muestra.Width - 20)), Single)
            ajusteAlto = CType((Img.Height / (P_Muestra.Height - 20)), Single)

            ' The larger ratio is the tighter limit, and dividing both sides by it keeps the
            ' picture inside the box. Images smaller than the box are enlarged, since their ratios
            ' are below 1.
            If ajusteAncho > ajusteAlto Then
                PB_Imagen.Width = P_Muestra.Width - 20
                PB_Imagen.Height = CType((Img.Height / ajusteAncho), Integer)
            Else
                PB_Imagen.Width = CType((Img.Width / ajusteAlto), Integer)
                PB_Imagen.Height = P_Muestra.Height - 20
            End If

            PB_Imagen.Location = New Point(CInt(((P_Muestra.Width - PB_Imagen.Width) / 2 - 2)), CInt(((P_Muestra.Height - PB_Imagen.Height) / 2 - 2)))

            PB_Imagen.Image = Img
            B_QuitarImagen.Enabled = True
        End If
        ' The previous image is disposed only if this form created it: it is not the caller's
        ' original and not the image being set now.
        If _Imagen IsNot Nothing AndAlso _Imagen IsNot _ImagenOriginal AndAlso _Imagen IsNot Img Then
            _Imagen.Dispose()
        End If
        _Imagen = Img
    End Sub

    Private Sub B_Examinar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Examinar.Click
        OpenFileDialog.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures)
        OpenFileDialog.Filter = MsgService.GetMsg("FiltroArchivoImagen")
        OpenFileDialog.FilterIndex = 0
        OpenFileDialog.RestoreDirectory = True

        If (OpenFileDialog.ShowDialog() = DialogResult.OK) Then
            Try
                ' A copy is kept, so that the file is not locked while the image is alive.
                Using Img As Image = Image.FromFile(OpenFileDialog.FileName)
                    SetImagen(New Bitmap(Img))
                End Using
            Catch ex As Exception
                MsgService.ShowMsg("ErrorArchivoImagenNoValido", New String() {OpenFileDialog.FileName & vbCrLf, vbCrLf}, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub B_QuitarImagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_QuitarImagen.Click
        SetImagen(Nothing)
    End Sub

#Region "Frecuencias"
    Private Sub CargarFrecuencias()
        ' A new machine has nothing stored yet, so its list starts empty.
        If Nueva Then Exit Sub

        IndColor = 0

        LV_Frecuencias.Items.Clear()
        ' Reloading resets the shading counter and clears the list before refilling it from
        ' storage.
        For Each F As Entity.Frecuencia In FrecuenciaService.GetFrecuencias(M.IdMaquina)
            Dim LVI As ListViewItem = GetLVItem(F)
            If IndColor Mod 2 = 1 Then LVI.BackColor = Color.WhiteSmoke
            LV_Frecuencias.Items.Add(LVI)
            IndColor += 1
        Next

    End Sub

    Private Function GetLVItem(ByVal F As Entity.Frecuencia) As ListViewItem
        Dim lvi As New ListViewItem(F.Nombre)

        ' The third column shows the order with X when the frequency depends on RPM, and otherwise
        ' the constant with CPM.
        If F.RpmDependiente Then
            lvi.SubItems.Add(MsgService.GetMsg("Si"))
            lvi.SubItems.Add(F.Orden.ToString & " X")
        Else
            lvi.SubItems.Add(MsgService.GetMsg("No"))
            lvi.SubItems.Add(F.Constante.ToString & " CPM")
        End If

        ' The entity rides in Tag; accept and delete read it back from there.
        lvi.Tag = F
        Return lvi
    End Function

    Private Sub B_NuevaFrecuencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_NuevaFrecuencia.Click
        ' For a new machine M.IdMaquina is still 0 here; the frequencies get the real id in
        ' B_Aceptar_Click.
        Dim X As New FormFrecuencia(M.IdMaquina, Not Nueva)
        If X.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The new row continues the alternating shading from IndColor.
            Dim LVI As ListViewItem = GetLVItem(X.Frecuencia)
            If IndColor Mod 2 = 1 Then
                LVI.BackColor = Color.WhiteSmoke
            End If
            LV_Frecuencias.Items.Add(LVI)
            IndColor += 1
        End If
    End Sub

    Private Sub LV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Frecuencias.MouseUp
        ' The selection comes from the last mouse-up position; releasing over empty space clears
        ' it and disables delete.
        ItemSeleccionado = LV_Frecuencias.GetItemAt(e.X, e.Y)
        B_Eliminar.Enabled = (ItemSeleccionado IsNot Nothing)
    End Sub

    ''' <summary>
    ''' Also handles the context menu item. For a saved machine the frequency is deleted in storage
    ''' first, and the row stays when that fails. For a new machine only the row is removed.
    ''' </summary>
    Private Sub B_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Eliminar.Click, MI_EliminarFrec.Click
        If ItemSeleccionado IsNot Nothing Then
            Dim F As Entity.Frecuencia = DirectCast(ItemSeleccionado.Tag, Entity.Frecuencia)
            If Not Nueva Then
                Try
                    FrecuenciaService.DeleteFrecuencia(F.IdFrecuencia)
                Catch ex As Exception
                    MsgService.ShowMsg("ErrorBorrarFrecuencia", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            End If

            LV_Frecuencias.Items.Remove(ItemSeleccionado)
            ItemSeleccionado = Nothing

            ' Removing a row shifts the parity of those after it, so every row is recoloured.
            ' IndColor ends equal to the row count, which keeps later additions alternating.
            IndColor = 0
            For Each LVI As ListViewItem In LV_Frecuencias.Items
                If IndColor Mod 2 = 1 Then
                    LVI.BackColor = Color.WhiteSmoke
                Else
                    LVI.BackColor = Color.White
                End If
                IndColor += 1
            Next
        End If
        B_Eliminar.Enabled = False
    End Sub
#End Region

End Class
