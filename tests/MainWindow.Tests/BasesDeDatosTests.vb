''' <summary>
''' The database list (019 CtrlDataBase) and its configuration dialog (FormDataBaseConfig), on the
''' databases of the working folder, as the main window loads and edits them.
''' </summary>
<Collection("Planta")>
Public Class BasesDeDatosTests
    Implements IDisposable

    Private ReadOnly Fixture As Planta

    Public Sub New(Fixture As Planta)
        Me.Fixture = Fixture
    End Sub

    ''' <summary>Leaves "Planta" open and alone in the working folder, as the other tests expect it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The names are copied with ToList before any database is deleted, so the deletions never
        ' change the sequence being walked. Keeping only "Planta" matters because the first test
        ' expects exactly {"Planta"} in the list.
        For Each Otra In DataBaseService.GetDataBase().Cast(Of DataBaseService.DataBase)().Where(Function(B) B.Nombre <> "Planta").ToList()
            DataBaseService.DeleteDataBase(Otra)
        Next
        ' The tests close the open database or switch it to another one, so the fixture's database
        ' is opened again for the next test in the collection.
        Fixture.Abrir()
    End Sub

    Private Shared Function Nombres(Combo As ComboBox) As String()
        ' The names are sorted so the assertions do not depend on the order in which the combo
        ' lists the databases.
        Return Combo.Items.Cast(Of DataBaseService.DataBase)().Select(Function(B) B.Nombre).OrderBy(Function(N) N).ToArray()
    End Function

    <Fact>
    Public Sub ListarYElegir_LaUnicaBaseSeEligeSolaYLasDemasDesdeLaLista()
        Call New Pantalla().Correr(
            Sub()
                Dim E As New Explorador
                E.Show()
                ' With no database open and "Planta" the only one in the folder, LoadDataBases has
                ' to choose it by itself and load its tree.
                DataBaseService.CloseActualDataBase()
                E.Bases.LoadDataBases(Nothing)
                Dim Combo = Parte(Of ComboBox)(E.Bases, "ComboBox")
                Assert.Equal({"Planta"}, Nombres(Combo))
                Assert.Equal("Planta", DataBaseService.GetDataBaseSeleccionada().Nombre)
                Assert.NotEmpty(E.Nodos.Nodes)

                ' With two databases the user chooses one.
                Dim Almacen = DataBaseService.CreateDataBase("Almacén")
                ' "Almacén" is opened before the folder is created, so "Depósito central" belongs
                ' to it and not to "Planta".
                DataBaseService.OpenDataBase(Almacen)
                NuevaCarpeta("Depósito central")
                E.Bases.LoadDataBases(Nothing)
                Assert.Equal({"Almacén", "Planta"}, Nombres(Combo))
                ' Setting SelectedItem from code does not raise SelectionChangeCommitted in
                ' WinForms, so the handler is invoked by name right after, as a user's pick would
                ' run it.
                Combo.SelectedItem = Combo.Items.Cast(Of DataBaseService.DataBase)().Single(Function(B) B.Nombre = "Almacén")
                Invocar(E.Bases, "ComboBox_SelectionChangeCommitted", Combo, EventArgs.Empty)
                Assert.Equal("Almacén", DataBaseService.GetDataBaseSeleccionada().Nombre)
                ' The tree now shows only the folder of "Almacén", which confirms that the
                ' selection handler opened that database and reloaded the tree.
                Assert.Equal({"Depósito central"}, E.Nodos.Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text))

                ' A user allowed a single database gets it chosen, and no list.
                E.Bases.LoadDataBases(New ArrayList From {"Planta"})
                Assert.Equal("Planta", DataBaseService.GetDataBaseSeleccionada().Nombre)
                Assert.False(Parte(Of TabControl)(E.Bases, "TabControl").Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub AgregarCambiarNombreYBorrar_DesdeLaConfiguracion()
        Dim Vistas As New List(Of String())
        ' Both helpers find the dialog's ListBox again on each call, through the form passed to
        ' them.
        Dim Lista = Function(F As Form) Parte(Of ListBox)(F, "LB_BasesDeDatos")
        Dim Elegir = Sub(F As Form, Nombre As String)
                         Lista(F).SelectedItem = Lista(F).Items.Cast(Of DataBaseService.DataBase)().Single(Function(B) B.Nombre = Nombre)
                     End Sub
        Dim Pant As New Pantalla(
            Sub(F)
                Dim Nombre = Parte(Of TextBox)(F, "TB_Nombre")
                Nombre.Text = "Depósito"
                Clic(F, "B_Nueva")
                Vistas.Add(Lista(F).Items.Cast(Of DataBaseService.DataBase)().Select(Function(B) B.Nombre).OrderBy(Function(N) N).ToArray())
                Nombre.Text = "Planta"
                ' Adding "Planta" a second time is refused. That refusal is the first message
                ' asserted at the end, and the list is not recorded after it.
                Clic(F, "B_Nueva")
                Elegir(F, "Depósito")
                Nombre.Text = "Depósito norte"
                Clic(F, "B_CambiarNombre")
                Vistas.Add(Lista(F).Items.Cast(Of DataBaseService.DataBase)().Select(Function(B) B.Nombre).OrderBy(Function(N) N).ToArray())
                Elegir(F, "Depósito norte")
                Clic(F, "B_Eliminar")
                ' Only one name is expected after the deletion, so this view is left unsorted.
                Vistas.Add(Lista(F).Items.Cast(Of DataBaseService.DataBase)().Select(Function(B) B.Nombre).ToArray())
                Clic(F, "B_Cerrar")
            End Sub,
            Responder(DialogResult.OK),
            Responder(DialogResult.Yes))
        Pant.Correr(
            Sub()
                Dim E As New Explorador
                E.Show()
                E.Bases.LoadDataBases(Nothing)
                ' EditDataBase opens the configuration dialog, which the first handler drives. The
                ' two responses answer the duplicate-name message with OK and the delete
                ' confirmation with Yes.
                E.Bases.EditDataBase()
                ' The database that was open is chosen and open again.
                Assert.Equal("Planta", CType(Parte(Of ComboBox)(E.Bases, "ComboBox").SelectedItem, DataBaseService.DataBase).Nombre)
                Assert.Equal("Planta", DataBaseService.GetDataBaseSeleccionada().Nombre)
            End Sub)
        Assert.Equal({"Depósito", "Planta"}, Vistas(0))
        Assert.Equal({"Depósito norte", "Planta"}, Vistas(1))
        Assert.Equal({"Planta"}, Vistas(2))
        Assert.Equal({"Ya existe una base de datos con el nombre Planta.", "¿Desea eliminar la base de datos Depósito norte con todos sus datos?"}, Pant.Mensajes)
        ' Deleting a database also removes its folder inside the working folder.
        Assert.False(Directory.Exists(Path.Combine(Fixture.Carpeta, "Depósito norte")))
    End Sub

End Class
