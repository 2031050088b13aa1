Imports System.IO
Imports Dalnolix.MAINTraq.Rodamientos
Imports Dalnolix.MAINTraq.Rodamientos.Controles
Imports Dalnolix.MAINTraq.Rodamientos.Service
Imports MsgService = Dalnolix.MAINTraq.Fallas.MsgService

''' <summary>The bearing catalogue as the main window's TBB_Rodamientos opens it.</summary>
Public Class RodamientosTests
    Implements IDisposable

    ''' <summary>
    ''' A field initializer runs once per test instance, so every test gets freshly restored
    ''' templates; Carpeta is kept for the tests that delete or edit the database file.
    ''' </summary>
    Private ReadOnly Carpeta As String = Preparar()
    Private ReadOnly Ventanas As New List(Of Form)
    ''' <summary>
    ''' Cargar sets these fields; in tests that do not call Cargar they stay Nothing.
    ''' </summary>
    Private SKF, FAG As Fabricante
    Private SKF6205 As Rodamiento

    ''' <summary>Two manufacturers and three bearings, through the program's own services.</summary>
    Private Sub Cargar()
        ' Msg is filled by SelectDataBase as an output; the assertion makes sure the database
        ' opened before anything is inserted.
        Dim Msg As String
        Assert.True(RodamientoDBService.SelectDataBase(Msg))
        SKF = FabricanteService.Insert("SKF")
        FAG = FabricanteService.Insert("FAG")
        ' Both manufacturers get a 6205, so searching by code lists both of them, and 6306 gives
        ' SKF a second bearing; the returned 6205 is kept so later tests can look it up by its
        ' Rodamiento key.
        SKF6205 = Nuevo(SKF, "6205", 3.585F)
        Nuevo(SKF, "6306", 3.07F)
        Nuevo(FAG, "6205", 3.59F)
    End Sub

    ''' <summary>
    ''' Every bearing gets the same geometry and differs only in its BPFO factor; the Fabricante
    ''' property takes the manufacturer's key, not its name.
    ''' </summary>
    Private Function Nuevo(F As Fabricante, Codigo As String, Bpfo As Single) As Rodamiento
        Dim R As New Rodamiento With {.Fabricante = F.Fabricante, .Nombre = Codigo, .NumeroBolas = 9,
            .AnguloContacto = 0, .DiametroExterior = 52, .DiametroInterior = 25, .DiametroBola = 7.94F,
            .FactorBpfo = Bpfo, .FactorBpfi = 5.415F, .FactorBsf = 2.357F, .FactorFtf = 0.398F}
        RodamientoService.Insert(R)
        Return R
    End Function

    ''' <summary>
    ''' The search text is set after Show, and the tests expect the result list to be filtered as
    ''' soon as TB_Rodamiento changes.
    ''' </summary>
    Private Function Abrir(Optional SoloLectura As Boolean = False, Optional Busqueda As String = Nothing) As FormConfigurarRodamientos
        Dim Frm As New FormConfigurarRodamientos(SoloLectura)
        Ventanas.Add(Frm)
        Frm.Show()
        If Busqueda IsNot Nothing Then Parte(Of TextBox)(Frm, "TB_Rodamiento").Text = Busqueda
        Return Frm
    End Function

    Private Function Filas(Frm As Form) As String()
        Return Parte(Of ListView)(Frm, "LV_Resultado").Items.Cast(Of ListViewItem)().
            Select(Function(I) I.Text & "/" & I.SubItems(1).Text).OrderBy(Function(S) S, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' Only an exact "code/manufacturer" match is selected, and First throws if the row is not
    ''' listed.
    ''' </summary>
    Private Sub Seleccionar(Frm As Form, Texto As String)
        Parte(Of ListView)(Frm, "LV_Resultado").Items.Cast(Of ListViewItem)().
            First(Function(I) I.Text & "/" & I.SubItems(1).Text = Texto).Selected = True
    End Sub

    ''' <summary>
    ''' MsgService is the faults assembly's one, through the Imports alias; a given Texto replaces
    ''' the "#1#" placeholder.
    ''' </summary>
    Private Function Mensaje(Id As String, Optional Texto As String = Nothing) As String
        Return If(Texto Is Nothing, MsgService.GetMsg(Id), MsgService.GetMsg(Id).Replace("#1#", Texto))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Cerrar(Ventanas.ToArray())
    End Sub

    <Fact>
    Public Sub AbrirCatalogo_SinAvisos()
        Using M As New Modales()
            Dim Frm = Abrir()
            Assert.Empty(M.Mensajes)
            Assert.True(Frm.Visible)
        End Using
    End Sub

    ''' <summary>Opened as the main window opens it: the message, then the window closes itself.</summary>
    Private Sub AvisaYCierra(Id As String)
        ' ShowDialog blocks, and Responder(DialogResult.OK) answers the message; exactly one
        ' message and one opened window mean that the form closed itself right after warning.
        Dim Frm As New FormConfigurarRodamientos()
        Ventanas.Add(Frm)
        Using M As New Modales(Responder(DialogResult.OK))
            Frm.ShowDialog()
            Assert.Equal({Mensaje(Id)}, M.Mensajes)
            Assert.Equal(1, M.Abiertas)
        End Using
    End Sub

    <Fact>
    Public Sub AbrirCatalogo_SinBaseDeDatos_AvisaYCierra()
        ' Deleting the copy that Preparar put in place leaves the catalogue with no database, and
        ' ErrorAbrirBD is expected.
        File.Delete(Path.Combine(Carpeta, BDRodamientos))
        AvisaYCierra("ErrorAbrirBD")
    End Sub

    <Fact>
    Public Sub AbrirCatalogo_DeOtraVersion_AvisaYCierra()
        ' The template is opened as a SQLite file despite its .mdb name; with the stored version
        ' set to 3, ErrorVersionBD is expected.
        Using Cnx As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Carpeta, BDRodamientos))
            Cnx.Open()
            Using Cmd = Cnx.CreateCommand()
                Cmd.CommandText = "UPDATE [Database] SET Version = 3"
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        AvisaYCierra("ErrorVersionBD")
    End Sub

    <Fact>
    Public Sub AbrirCatalogo_AnteriorALaVersion2_SeActualiza()
        ' The layout before version 2: load columns, no ball diameter, no version table.
        Using Cnx As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Carpeta, BDRodamientos))
            Cnx.Open()
            Using Cmd = Cnx.CreateCommand()
                ' Fabricantes is kept, so the inserted SKF gets key 1 in the fresh table, and the
                ' bearing row points to that key.
                Cmd.CommandText = "DROP TABLE Rodamientos; DROP TABLE [Database]; " &
                    "CREATE TABLE Rodamientos (Rodamiento INTEGER PRIMARY KEY AUTOINCREMENT, Fabricante INTEGER, " &
                    "Nombre VARCHAR(15), NumeroBolas INTEGER, AnguloContacto REAL, DiametroExterior REAL, " &
                    "DiametroInterior REAL, FactorBpfi REAL, FactorBpfo REAL, FactorBsf REAL, FactorFtf REAL, " &
                    "RPM REAL, TIPO VARCHAR(10), CargaDinamica REAL, CargaEstatica REAL); " &
                    "INSERT INTO Fabricantes (Nombre) VALUES ('SKF'); " &
                    "INSERT INTO Rodamientos (Fabricante, Nombre, NumeroBolas) VALUES (1, '6205', 9)"
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim Msg As String
        ' Opening the database is expected to upgrade it to version 2, keep the old row, and read
        ' the new ball diameter as -1 for a row that never had one.
        Assert.True(RodamientoDBService.SelectDataBase(Msg))
        Assert.Equal(2, RodamientoDBService.GetDataBaseVersion())
        Dim R = RodamientoService.GetRodamiento("SKF", "6205")
        Assert.Equal(9, R.NumeroBolas)
        Assert.Equal(-1.0F, R.DiametroBola)
    End Sub

    <Fact>
    Public Sub BuscarRodamientos_PorCodigoConComodinOPorFabricante()
        Cargar()
        ' The wildcard "62*5" matches 6205 from both manufacturers and leaves out 6306.
        Dim Frm = Abrir(Busqueda:="62*5")
        Assert.Equal({"6205/FAG", "6205/SKF"}, Filas(Frm))
        ' The lower-case "sk" is expected to match the manufacturer SKF, so both SKF bearings are
        ' listed and FAG's is not.
        Parte(Of TextBox)(Frm, "TB_Rodamiento").Text = "sk"
        Assert.Equal({"6205/SKF", "6306/SKF"}, Filas(Frm))
    End Sub

    <Fact>
    Public Sub VerRodamiento_GeometriaYFrecuenciasEnCpmYHz()
        Cargar()
        Dim Frm = Abrir(Busqueda:="6205")
        ' CPM is checked at open, so the units say so before any toggle.
        Assert.Equal("CPM", Parte(Of Label)(Frm, "L_UnidadBPFO").Text)
        Seleccionar(Frm, "6205/SKF")
        Assert.Equal("9", Parte(Of Label)(Frm, "L_Cantidad").Text)
        ' ToString uses the current culture, so the expected text has the same decimal separator
        ' as the label.
        Assert.Equal(52.ToString(), Parte(Of Label)(Frm, "L_DiametroExterior").Text)
        Assert.Equal(7.94.ToString(), Parte(Of Label)(Frm, "L_DiametroBola").Text)
        ' At 1800 RPM, in CPM: BPFO is 3.585 × 1800 = 6453 and FTF is 0.398 × 1800 = 716.4, both
        ' checked to one decimal.
        Parte(Of NumericUpDown)(Frm, "NB_RPM").Value = 1800
        Assert.Equal(3.585 * 1800, Double.Parse(Parte(Of Label)(Frm, "L_BPFO").Text), 1)
        Assert.Equal(0.398 * 1800, Double.Parse(Parte(Of Label)(Frm, "L_FTF").Text), 1)
        ' In Hz the factor times the speed is divided by 60, so BPFI is 5.415 × 1800 / 60 =
        ' 162.45.
        Parte(Of RadioButton)(Frm, "RB_Hz").Checked = True
        Assert.Equal(5.415 * 1800 / 60, Double.Parse(Parte(Of Label)(Frm, "L_BPFI").Text), 2)
        Assert.Equal("Hz", Parte(Of Label)(Frm, "L_UnidadBSP").Text)
    End Sub

    ''' <summary>Fills FormPropiedades: manufacturer (new bearings), code and geometry.</summary>
    Private Shared Sub Llenar(F As Form, Fabricante As String, Codigo As String, Optional Geometria As Decimal() = Nothing)
        ' A Nothing manufacturer leaves the combo untouched, which is used both when editing and
        ' for the missing-manufacturer case.
        If Fabricante IsNot Nothing Then
            Dim CB = Parte(Of ComboBox)(F, "CB_Fabricantes")
            CB.SelectedItem = CB.Items.Cast(Of Fabricante)().First(Function(X) X.Nombre = Fabricante)
        End If
        Parte(Of TextBox)(F, "TB_Modelo").Text = Codigo
        If Geometria Is Nothing Then Return
        ' The Geometria array follows this order: ball count, ball diameter, outer diameter, inner
        ' diameter, contact angle.
        Dim Campos = {"NB_Cantidad", "NB_DiametroBola", "NB_DiametroExterior", "NB_DiametroInterior", "NB_AnguloContacto"}
        For i = 0 To Campos.Length - 1
            Parte(Of NumericUpDownWithNull)(F, Campos(i)).Value = Geometria(i)
        Next
        Parte(Of TabControl)(F, "TC_Caracteristicas").SelectedTab = Parte(Of TabPage)(F, "TP_Mecanica")
    End Sub

    <Fact>
    Public Sub NuevoRodamiento_CalculaLosFactoresDeSuGeometria()
        ' With Dm = (52 + 25) / 2 = 38.5 and d/Dm = 8 / 38.5 = 0.2078: FTF = 0.5 × (1 − 0.2078) =
        ' 0.3961, BPFO = 9 × FTF = 3.565, BPFI = 4.5 × 1.2078 = 5.435, BSF = 38.5 / 16 × (1 −
        ' 0.2078²) = 2.302.
        Cargar()
        Dim Frm = Abrir(Busqueda:="62")
        Using M As New Modales(Sub(F)
                                   ' 9 balls of 8 mm between 52 and 25 mm, at 0 degrees.
                                   Llenar(F, "FAG", "6204", {9, 8, 52, 25, 0})
                                   Clic(F, "B_CalcularFrecCarac")
                                   Clic(F, "B_Aceptar")
                               End Sub)
            Clic(Frm, "MI_NuevoRodamiento")
            Assert.Empty(M.Mensajes)
        End Using
        Assert.Contains("6204/FAG", Filas(Frm))
        Dim R = RodamientoService.GetRodamiento("FAG", "6204")
        Assert.Equal(FAG.Fabricante, R.Fabricante)
        Assert.Equal(9, R.NumeroBolas)
        Assert.Equal(0.3961, R.FactorFtf, 3)
        Assert.Equal(2.302, R.FactorBsf, 3)
        Assert.Equal(5.435, R.FactorBpfi, 3)
        Assert.Equal(3.565, R.FactorBpfo, 3)
    End Sub

    <Fact>
    Public Sub NuevoRodamiento_ConAnguloDeContacto_FactorDeGiroDeBola()
        ' At 40°, d/Dm × cos 40 = 0.2078 × 0.766 = 0.1592, so FTF = 0.5 × 0.8408 = 0.4204, BPFO =
        ' 3.784, BPFI = 4.5 × 1.1592 = 5.216, BSF = 2.40625 × (1 − 0.1592²) = 2.345.
        Cargar()
        Dim Frm = Abrir(Busqueda:="72")
        Using M As New Modales(Sub(F)
                                   ' Angular contact: 9 balls of 8 mm between 52 and 25 mm, at 40 degrees.
                                   Llenar(F, "FAG", "7205", {9, 8, 52, 25, 40})
                                   Clic(F, "B_CalcularFrecCarac")
                                   Clic(F, "B_Aceptar")
                               End Sub)
            Clic(Frm, "MI_NuevoRodamiento")
            Assert.Empty(M.Mensajes)
        End Using
        ' BSF = Dm / 2D * (1 - (D / Dm * cos 40)^2).
        Dim R = RodamientoService.GetRodamiento("FAG", "7205")
        Assert.Equal(0.4204, R.FactorFtf, 3)
        Assert.Equal(2.345, R.FactorBsf, 3)
        Assert.Equal(5.216, R.FactorBpfi, 3)
        Assert.Equal(3.784, R.FactorBpfo, 3)
    End Sub

    <Fact>
    Public Sub CalcularFactores_GeometriaImposible_Avisa()
        Cargar()
        Dim Frm = Abrir()
        Dim Bpfo As Decimal
        Using M As New Modales(Sub(F)
                                   ' A 30 mm ball doesn't fit between 52 and 25 mm.
                                   Llenar(F, "FAG", "6204", {9, 30, 52, 25, 0})
                                   Clic(F, "B_CalcularFrecCarac")
                                   ' The value is read after the failed calculation; the test
                                   ' expects it to stay at 1.
                                   Bpfo = Parte(Of NumericUpDown)(F, "NB_BPFO").Value
                                   ' Setting Cancel closes the dialog without saving, so the only
                                   ' message recorded is the calculation error.
                                   F.DialogResult = DialogResult.Cancel
                               End Sub)
            Clic(Frm, "MI_NuevoRodamiento")
            Assert.Equal({Mensaje("ErrorCaracMec")}, M.Mensajes)
        End Using
        Assert.Equal(1D, Bpfo)
    End Sub

    <Theory>
    <InlineData("FAG", "", "ErrorRodamientoSinCodigo")>
    <InlineData("FAG", "1234567890123456", "ErrorRodamientoCodigoLargo")>
    <InlineData("FAG", "62@04", "ErrorRodamientoArroba")>
    <InlineData(Nothing, "6204", "ErrorRodamientoSinFabricante")>
    Public Sub NuevoRodamiento_FueraDeLasReglas_AvisaYNoLoGuarda(Fabricante As String, Codigo As String, Id As String)
        Cargar()
        Dim Frm = Abrir()
        Using M As New Modales(Sub(F)
                                   Llenar(F, Fabricante, Codigo)
                                   Clic(F, "B_Aceptar")
                                   ' A rejected Aceptar leaves the dialog open, so Cancelar closes
                                   ' it, and the count of three bearings shows that nothing was
                                   ' saved.
                                   Clic(F, "B_Cancelar")
                               End Sub)
            Clic(Frm, "MI_NuevoRodamiento")
            Assert.Equal({Mensaje(Id)}, M.Mensajes)
        End Using
        Assert.Equal(3, RodamientoService.BuscarRodamientos("", "").Count)
    End Sub

    <Fact>
    Public Sub NuevoRodamiento_Repetido_AvisaYNoLoGuarda()
        Cargar()
        Dim Frm = Abrir()
        Using M As New Modales(Sub(F)
                                   ' SKF already has a 6205; Responder(DialogResult.No) answers
                                   ' the error message, whose "#1#" placeholder is a line break.
                                   Llenar(F, "SKF", "6205")
                                   Clic(F, "B_Aceptar")
                               End Sub, Responder(DialogResult.No))
            Clic(Frm, "MI_NuevoRodamiento")
            Assert.Equal({Mensaje("ErrorInsertarRodamiento", vbCrLf)}, M.Mensajes)
        End Using
        Assert.Equal(3, RodamientoService.BuscarRodamientos("", "").Count)
    End Sub

    <Fact>
    Public Sub ModificarRodamiento_GuardaYMuestraElCambio()
        Cargar()
        Dim Frm = Abrir(Busqueda:="6205")
        Seleccionar(Frm, "6205/SKF")
        Using M As New Modales(Sub(F)
                                   ' When editing, the manufacturer is shown as a label, not in
                                   ' the combo, so Llenar gets Nothing for it.
                                   Assert.Equal("SKF", Parte(Of Label)(F, "L_Fabricante").Text)
                                   Llenar(F, Nothing, "6205-2RS")
                                   Parte(Of NumericUpDownWithNull)(F, "NB_Cantidad").Value = 10
                                   Clic(F, "B_Aceptar")
                               End Sub)
            Clic(Frm, "MI_ModificarRodamiento")
            Assert.Empty(M.Mensajes)
        End Using
        ' The renamed bearing still matches the search "6205", and it sorts first for the ordinal
        ' reason given at Filas.
        Assert.Equal({"6205-2RS/SKF", "6205/FAG"}, Filas(Frm))
        Assert.Equal("10", Parte(Of Label)(Frm, "L_Cantidad").Text)
        Dim R = RodamientoService.GetRodamiento(SKF6205.Rodamiento)
        Assert.Equal("6205-2RS", R.Nombre)
        Assert.Equal(10, R.NumeroBolas)
        ' Changing the ball count without recalculating leaves the stored factors as they were.
        Assert.Equal(3.585F, R.FactorBpfo, 3)
    End Sub

    <Fact>
    Public Sub EliminarRodamiento_PreguntaYLoBorra()
        Cargar()
        Dim Frm = Abrir(Busqueda:="6205")
        Seleccionar(Frm, "6205/SKF")
        Using M As New Modales(Responder(DialogResult.Yes))
            Clic(Frm, "MI_EliminarRodamiento")
            Assert.Equal({Mensaje("PregEliminarRodamiento", "6205")}, M.Mensajes)
        End Using
        Assert.Equal({"6205/FAG"}, Filas(Frm))
        ' Looking up the deleted key returns Nothing.
        Assert.Null(RodamientoService.GetRodamiento(SKF6205.Rodamiento))
    End Sub

    Private Function Fabricantes() As String()
        Return FabricanteService.GetFabricantes().Cast(Of Fabricante)().Select(Function(F) F.Nombre).OrderBy(Function(S) S).ToArray()
    End Function

    <Fact>
    Public Sub NuevoFabricante_LoGuarda()
        Cargar()
        Dim Frm = Abrir()
        Using M As New Modales(Sub(F)
                                   Parte(Of TextBox)(F, "TB_Nombre").Text = "Timken"
                                   Clic(F, "B_Aceptar")
                               End Sub)
            Clic(Frm, "MI_NuevoFabricante")
            Assert.Empty(M.Mensajes)
        End Using
        Assert.Equal({"FAG", "SKF", "Timken"}, Fabricantes())
    End Sub

    <Theory>
    <InlineData("", "ErrorFabricanteSinNombre")>
    <InlineData("12345678901234567890123456789012345", "ErrorFabricanteNombreLargo")>
    <InlineData("S@F", "ErrorFabricanteArroba")>
    <InlineData("SKF", "ErrorCrearFabricante")>
    Public Sub NuevoFabricante_FueraDeLasReglasORepetido_Avisa(Nombre As String, Id As String)
        Cargar()
        Dim Frm = Abrir()
        Using M As New Modales(Sub(F)
                                   Parte(Of TextBox)(F, "TB_Nombre").Text = Nombre
                                   Clic(F, "B_Aceptar")
                                   ' Cancelar is clicked only when Aceptar did not close the
                                   ' dialog with OK.
                                   If F.DialogResult <> DialogResult.OK Then Clic(F, "B_Cancelar")
                               End Sub)
            Clic(Frm, "MI_NuevoFabricante")
            Assert.Equal({Mensaje(Id)}, M.Mensajes)
        End Using
        Assert.Equal({"FAG", "SKF"}, Fabricantes())
    End Sub

    <Fact>
    Public Sub EliminarFabricante_SeLlevaSusRodamientos()
        Cargar()
        Dim Frm = Abrir(Busqueda:="6205")
        Dim EliminarAlAbrir As Boolean
        Using M As New Modales(Sub(F)
                                   ' B_Eliminar is expected to be disabled until a manufacturer is
                                   ' chosen.
                                   EliminarAlAbrir = Parte(Of Button)(F, "B_Eliminar").Enabled
                                   Dim CB = Parte(Of ComboBox)(F, "CB_Fabricantes")
                                   CB.SelectedItem = CB.Items.Cast(Of Fabricante)().First(Function(X) X.Nombre = "SKF")
                                   Clic(F, "B_Eliminar")
                                   Clic(F, "B_Cancelar")
                               End Sub, Responder(DialogResult.Yes))
            Clic(Frm, "MI_ElimiarFabricante")
            Assert.Equal({Mensaje("BorrarFabricanteNoVacio", vbCrLf)}, M.Mensajes)
        End Using
        Assert.False(EliminarAlAbrir)
        Assert.Equal({"FAG"}, Fabricantes())
        ' Deleting the manufacturer also deletes its bearings, both in the list and in the store.
        Assert.Equal({"6205/FAG"}, Filas(Frm))
        Assert.Null(RodamientoService.GetRodamiento(SKF6205.Rodamiento))
    End Sub

    <Fact>
    Public Sub SoloLectura_SinMenusNiEdicion()
        Cargar()
        Dim Frm = Abrir(True, "6205")
        Assert.False(Parte(Of MenuItem)(Frm, "MI_Rodamientos").Visible)
        Assert.False(Parte(Of MenuItem)(Frm, "MI_Fabricantes").Visible)
        Seleccionar(Frm, "6205/SKF")
        Using M As New Modales()
            ' The read-only window hides its menus, so the double-click handler is called
            ' directly; no dialog may open.
            Invocar(Frm, "LV_Resultado_DoubleClick", Frm, EventArgs.Empty)
            Assert.Equal(0, M.Abiertas)
        End Using
        ' Even in read-only mode, selecting a row still shows the bearing's details.
        Assert.Equal("9", Parte(Of Label)(Frm, "L_Cantidad").Text)
    End Sub

    <Fact>
    Public Sub BuscarRodamiento_ElElegidoSeLeePorFabricanteArrobaCodigo()
        Cargar()
        Dim Frm As New FormBuscarRodamiento
        Ventanas.Add(Frm)
        Dim Resultado As DialogResult
        Dim AceptarAlAbrir As Boolean
        Using M As New Modales(Sub(F)
                                   ' Aceptar is expected to be disabled until a bearing is
                                   ' selected.
                                   AceptarAlAbrir = Parte(Of Button)(F, "B_Aceptar").Enabled
                                   Parte(Of TextBox)(F, "TB_Rodamiento").Text = "6205"
                                   Seleccionar(F, "6205/SKF")
                                   Clic(F, "B_Aceptar")
                               End Sub)
            Resultado = Frm.ShowDialog()
        End Using
        Assert.False(AceptarAlAbrir)
        Assert.Equal(DialogResult.OK, Resultado)
        ' Stored as the vibration point dialog stores it, read back as the analyzers read it.
        Dim Guardado = Frm.InfoRodamientoSeleccionado.NombreFabricante & "@" & Frm.InfoRodamientoSeleccionado.NombreRodamiento
        Dim i = Guardado.IndexOf("@")
        Dim R = RodamientoService.GetRodamiento(Guardado.Substring(0, i), Guardado.Substring(i + 1))
        Assert.Equal(SKF6205.Rodamiento, R.Rodamiento)
        Assert.Equal(3.585F, R.FactorBpfo)
    End Sub

End Class
