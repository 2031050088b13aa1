Imports System.IO
Imports Archivero

''' <summary>
''' The attachment browser (012 ArchiveroControl) of 020's maintenance and diagnosis dialogs:
''' a record's folder loaded, files attached, deleted and committed with the list's keys.
''' </summary>
Public Class ArchiveroTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own instance, so each one works in a fresh temporary root under a new
    ''' GUID name, and tests never see one another's files; Dispose removes it.
    ''' </summary>
    Private ReadOnly Raiz As String = Path.Combine(Path.GetTempPath(), "archivero-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The source folder for pasted files sits inside Raiz so that Dispose deletes it too. It is
    ''' not under Mantenimientos, so it is never part of the record's folder.
    ''' </summary>
    Private ReadOnly Fuera As String = Path.Combine(Raiz, "fuera")

    ''' <summary>
    ''' Record 7 starts with two files. Fuera holds a foto.jpg whose text differs ("foto nueva"), so
    ''' after a replacement the file's content shows which copy ended up saved.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Raiz, "Mantenimientos", "7"))
        Directory.CreateDirectory(Fuera)
        File.WriteAllText(Path.Combine(Raiz, "Mantenimientos", "7", "informe.txt"), "informe")
        File.WriteAllText(Path.Combine(Raiz, "Mantenimientos", "7", "foto.jpg"), "foto")
        File.WriteAllText(Path.Combine(Fuera, "orden.pdf"), "orden")
        File.WriteAllText(Path.Combine(Fuera, "foto.jpg"), "foto nueva")
    End Sub

    ''' <summary>
    ''' The recursive delete also clears whatever Commit wrote into the record folders.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Raiz, True)
    End Sub

    ''' <summary>
    ''' Sorted so that asserts compare sets of names, whatever order the ListView shows them in.
    ''' </summary>
    Private Shared Function Nombres(ByVal L As ListView) As String()
        Return L.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>
    ''' Reads the folder itself, so comparing it with Nombres tells pending list changes apart from
    ''' what is already on disk.
    ''' </summary>
    Private Shared Function EnDisco(ByVal Carpeta As String) As String()
        Return Directory.GetFiles(Carpeta).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub CargaAdjuntaBorraYConfirmaArchivos()
        ' CrearPATH must run before Cargar. It joins root, drawer and folder into A.Path, for
        ' example Raiz\Mantenimientos\7, which Cargar then lists.
        Dim A As New ArchiveroControl With {.CarpetaRaiz = Raiz, .Cajon = "Mantenimientos", .Carpeta = "7"}
        Dim F = Mostrar(A, 400, 300)
        Try
            Dim Lista = A.Controls.OfType(Of ListView).Single()
            Assert.Equal(A.ClientRectangle, Lista.Bounds)
            Dim Cambios As Integer
            AddHandler A.hasChange, Sub() Cambios += 1
            A.CrearPATH()
            Dim Carpeta = Path.Combine(Raiz, "Mantenimientos", "7")
            Assert.Equal(Carpeta, A.Path)
            A.Cargar()
            Assert.Equal({"foto.jpg", "informe.txt"}, Nombres(Lista))

            ' Files copied elsewhere are pasted into the list; a name already there is asked
            ' about (here: replace it).
            Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {Path.Combine(Fuera, "orden.pdf"), Path.Combine(Fuera, "foto.jpg")}), True)
            Dim Preguntas As New List(Of String)
            ' The box is modal, so the key press below only returns once it is answered. The timer
            ' has to be armed first so it can fire inside that modal loop.
            Responder(DialogResult.Yes, Preguntas)
            Tecla(Lista, Keys.Control Or Keys.V)
            Assert.Equal({"foto.jpg", "informe.txt", "orden.pdf"}, Nombres(Lista))
            ' Only foto.jpg clashes with a listed name, so exactly one question is expected.
            Assert.Single(Preguntas)
            Assert.Contains("foto.jpg", Preguntas(0))
            Assert.True(A.HayCambios)

            ' The report is selected and deleted with the Delete key, confirmed.
            Lista.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "informe.txt").Selected = True
            Responder(DialogResult.Yes)
            Tecla(Lista, Keys.Delete)
            Assert.Equal({"foto.jpg", "orden.pdf"}, Nombres(Lista))
            ' The paste and the delete each raise hasChange at least once. The exact count is not
            ' pinned.
            Assert.True(Cambios >= 2)

            ' Nothing reaches the folder until the record is saved.
            Assert.Equal({"foto.jpg", "informe.txt"}, EnDisco(Carpeta))
            ' Commit applies the pending paste, replacement and deletion to the folder in one
            ' step.
            A.Commit()
            Assert.Equal({"foto.jpg", "orden.pdf"}, EnDisco(Carpeta))
            Assert.Equal("foto nueva", File.ReadAllText(Path.Combine(Carpeta, "foto.jpg")))
            ' The pasted file is copied, not moved: the source keeps its content.
            Assert.Equal("orden", File.ReadAllText(Path.Combine(Fuera, "orden.pdf")))

            ' A deletion answered No leaves the file; read-only ignores the Delete key.
            Lista.Items(0).Selected = True
            ' Armed for the first Delete. The second Delete, made in read-only mode, must not show
            ' a box at all.
            Responder(DialogResult.No)
            Tecla(Lista, Keys.Delete)
            A.SoloLectura = True
            Tecla(Lista, Keys.Delete)
            ' With nothing pending, Commit leaves the folder as it was.
            A.Commit()
            Assert.Equal({"foto.jpg", "orden.pdf"}, EnDisco(Carpeta))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReemplazarUnAdjuntoPorOtroDelMismoNombre_SoloElUltimoCuentaYSeAvisaHastaGuardar()
        Dim A As New ArchiveroControl With {.CarpetaRaiz = Raiz, .Cajon = "Mantenimientos", .Carpeta = "7"}
        Dim F = Mostrar(A, 400, 300)
        Try
            Dim Lista = A.Controls.OfType(Of ListView).Single()
            A.CrearPATH()
            A.Cargar()
            Dim Carpeta = Path.Combine(Raiz, "Mantenimientos", "7")
            ' Only the saved photo is replaced by a newer one: that is a change to save.
            Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {Path.Combine(Fuera, "foto.jpg")}), True)
            Responder(DialogResult.Yes)
            Tecla(Lista, Keys.Control Or Keys.V)
            Assert.True(A.HayCambios)
            A.Commit()
            ' After Commit the replacement counts as saved, so no change is pending any more.
            Assert.False(A.HayCambios)
            Assert.Equal("foto nueva", File.ReadAllText(Path.Combine(Carpeta, "foto.jpg")))

            ' An order attached, replaced by another of the same name and then deleted: nothing is
            ' saved.
            Dim Otra = Path.Combine(Fuera, "otra")
            ' A second folder lets two different files share the name orden.pdf.
            Directory.CreateDirectory(Otra)
            File.WriteAllText(Path.Combine(Otra, "orden.pdf"), "otra orden")
            Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {Path.Combine(Fuera, "orden.pdf")}), True)
            ' orden.pdf is not listed yet, so this paste asks nothing and no Responder is armed.
            Tecla(Lista, Keys.Control Or Keys.V)
            Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {Path.Combine(Otra, "orden.pdf")}), True)
            Responder(DialogResult.Yes)
            ' This paste clashes with the still unsaved orden.pdf and replaces it.
            Tecla(Lista, Keys.Control Or Keys.V)
            Assert.Equal({"foto.jpg", "informe.txt", "orden.pdf"}, Nombres(Lista))
            Lista.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "orden.pdf").Selected = True
            Responder(DialogResult.Yes)
            Tecla(Lista, Keys.Delete)
            A.Commit()
            ' The attached, replaced and then deleted order leaves no trace, and the record's
            ' original files are untouched.
            Assert.Equal({"foto.jpg", "informe.txt"}, EnDisco(Carpeta))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnRegistroNuevoCreaSuCarpetaSoloAlGuardarAdjuntos()
        ' No folder exists yet for Diagnosticos/12, so Cargar shows an empty list.
        Dim A As New ArchiveroControl With {.CarpetaRaiz = Raiz, .Cajon = "Diagnosticos", .Carpeta = "12"}
        Dim F = Mostrar(A, 400, 300)
        Try
            Dim Lista = A.Controls.OfType(Of ListView).Single()
            A.CrearPATH()
            A.Cargar()
            Assert.Empty(Nombres(Lista))
            A.Commit()
            ' A commit with nothing pending does not create the folder.
            Assert.False(Directory.Exists(A.Path))
            Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, {Path.Combine(Fuera, "orden.pdf")}), True)
            Tecla(Lista, Keys.Control Or Keys.V)
            A.Commit()
            ' Only the first real attachment creates the folder and writes into it.
            Assert.Equal({"orden.pdf"}, EnDisco(A.Path))
        Finally
            F.Close()
        End Try
    End Sub

End Class
