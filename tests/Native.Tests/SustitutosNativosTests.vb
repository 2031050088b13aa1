Imports System.IO
Imports System.Reflection
Imports Dalnolix

''' <summary>
''' The jobs that reach the Windows DLL stand-ins (stubs/native), through the program's own
''' controls: the machine trees built on TreeViewStateImages and the attachment browser.
''' </summary>
Public Class SustitutosNativosTests

    ''' <summary>Mono hands the tree its mouse releases through OnMouseUp.</summary>
    Private Shared Sub SoltarBotonDerecho(arbol As TreeView, x As Integer, y As Integer)
        ' OnMouseUp is protected, so it is reached through reflection on Control and given a
        ' single right-button release at (x, y).
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(arbol, New Object() {New MouseEventArgs(MouseButtons.Right, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub ArbolConEstados_SeMuestraExpandidoYUbicaElClicEnNodoImagenOVacio()
        Using F As New Form With {.ClientSize = New Size(300, 300)}
            Dim Arbol As New TreeViewStateImages With {.Dock = DockStyle.Fill}
            Dim Iconos As New ImageList, Estados As New ImageList
            Iconos.Images.Add(New Bitmap(16, 16))
            Estados.Images.Add(New Bitmap(16, 16))
            Arbol.ImageList = Iconos
            Arbol.StateImageList = Estados
            F.Controls.Add(Arbol)
            Dim Carpeta As TreeNode = Arbol.AddTreeNode(Arbol.Nodes, "Planta", 0, 1)
            Dim Maquina As TreeNode = Arbol.AddTreeNode(Carpeta.Nodes, "Bomba", 0, 2)
            F.Show()
            ' Expand and DoEvents let the form lay the nodes out before Bounds and IsVisible are
            ' read.
            Carpeta.Expand()
            Application.DoEvents()
            Assert.True(Carpeta.IsExpanded)
            Assert.True(Maquina.IsVisible)

            Dim Avisos As New List(Of String)
            ' Each handler records which part of a node got the release, or "nada" when no node
            ' was hit.
            AddHandler Arbol.MouseUpOnNode, Sub(e, n) Avisos.Add("nodo " & n.Text)
            AddHandler Arbol.MouseUpOnImage, Sub(e, n) Avisos.Add("imagen " & n.Text)
            AddHandler Arbol.MouseUpOnStateImage, Sub(e, n) Avisos.Add("estado " & n.Text)
            AddHandler Arbol.MouseUpNothing, Sub(e) Avisos.Add("nada")
            ' The standard MouseUp is raised once per release as well.
            Dim Soltadas As Integer = 0
            AddHandler Arbol.MouseUp, Sub(o, e) Soltadas += 1
            ' Bounds is the node's text area. X + 2 falls on the text, X - 8 falls left of it on
            ' the 16-pixel icon, and (150, 290) lies below both rows. No release reaches the state
            ' image, so MouseUpOnStateImage stays silent here.
            Dim Texto As Rectangle = Maquina.Bounds
            SoltarBotonDerecho(Arbol, Texto.X + 2, Texto.Y + Texto.Height \ 2)
            SoltarBotonDerecho(Arbol, Texto.X - 8, Texto.Y + Texto.Height \ 2)
            SoltarBotonDerecho(Arbol, 150, 290)
            Assert.Equal({"nodo Bomba", "imagen Bomba", "nada"}, Avisos.ToArray())
            Assert.Equal(3, Soltadas)

            ' A left click on a node selects it (Mono selects on the release the tree passes on).
            Dim Clic As New MouseEventArgs(MouseButtons.Left, 1, Texto.X + 2, Texto.Y + Texto.Height \ 2, 0)
            ' A press and a release at the same point on the text, with the left button; the
            ' selection is checked after the release.
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Arbol, New Object() {Clic})
            GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Arbol, New Object() {Clic})
            Assert.Same(Maquina, Arbol.SelectedNode)
        End Using
    End Sub

    <Fact>
    Public Sub Archivero_CargaLosArchivosDeSuCarpeta()
        ' A random folder under the temporary path keeps runs apart; Finally deletes it even when
        ' an assertion fails.
        Dim Raiz As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' The files go in Raiz\Mantenimientos\7, matching CarpetaRaiz, Cajon and Carpeta below.
        Dim Carpeta As String = Path.Combine(Path.Combine(Raiz, "Mantenimientos"), "7")
        Directory.CreateDirectory(Carpeta)
        File.WriteAllText(Path.Combine(Carpeta, "informe.txt"), "x")
        File.WriteAllText(Path.Combine(Carpeta, "foto.jpg"), "x")
        Try
            Using F As New Form
                Dim A As New Archivero.ArchiveroControl With {.CarpetaRaiz = Raiz, .Cajon = "Mantenimientos", .Carpeta = "7"}
                F.Controls.Add(A)
                ' CrearPATH runs before Cargar so that the folder path exists when the files are
                ' loaded.
                A.CrearPATH()
                A.Cargar()
                F.Show()
                Application.DoEvents()
                Dim Lista As ListView = A.Controls.OfType(Of ListView)().Single()
                Dim Nombres As List(Of String) = Lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
                ' The names are sorted before comparing, so the order in which the files were
                ' loaded does not matter.
                Nombres.Sort()
                Assert.Equal({"foto.jpg", "informe.txt"}, Nombres.ToArray())
            End Using
        Finally
            Directory.Delete(Raiz, True)
        End Try
    End Sub

End Class
