Imports Dalnolix.MAINTraq.Fallas
Imports Dalnolix.MAINTraq.Fallas.Entity
Imports Dalnolix.MAINTraq.Fallas.Service

''' <summary>The faults catalogue as the main window's TBB_Fallas opens it.</summary>
Public Class FallasTests
    Implements IDisposable

    ''' <summary>
    ''' Every form opened by Abrir is kept here so that Dispose can close and dispose it through
    ''' Cerrar, which then also closes both databases.
    ''' </summary>
    Private ReadOnly Ventanas As New List(Of Form)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test restores the template databases
    ''' through Preparar and starts from exactly two faults, DAL and DES.
    ''' </summary>
    Public Sub New()
        Preparar()
        FallasDBService.SelectDataBase(Nothing)
        FallasService.Insert(New Falla With {.Codigo = "DES", .Falla = "Desbalanceo"})
        FallasService.Insert(New Falla With {.Codigo = "DAL", .Falla = "Desalineación"})
    End Sub

    ''' <summary>
    ''' The form is shown modelessly, so the test can keep driving its controls; SoloLectura goes
    ''' straight to the form's constructor.
    ''' </summary>
    Private Function Abrir(SoloLectura As Boolean) As Presentacion.FormConfigurar
        Dim Frm As New Presentacion.FormConfigurar(SoloLectura)
        Ventanas.Add(Frm)
        Frm.Show()
        Return Frm
    End Function

    ''' <summary>
    ''' Each row becomes "code/text" and the rows are sorted, so the assertions do not depend on the
    ''' list's own order.
    ''' </summary>
    Private Function Filas(Frm As Form) As String()
        Return Parte(Of ListView)(Frm, "LV").Items.Cast(Of ListViewItem)().
            Select(Function(I) I.Text & "/" & I.SubItems(1).Text).OrderBy(Function(S) S).ToArray()
    End Function

    ''' <summary>
    ''' Reads the codes back from the service, so the tests check what was stored and not only what
    ''' the list shows.
    ''' </summary>
    Private Function Codigos() As String()
        Return FallasService.GetFallas().Cast(Of Falla)().Select(Function(F) F.Codigo).OrderBy(Function(S) S).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Cerrar(Ventanas.ToArray())
    End Sub

    <Fact>
    Public Sub ListarFallas()
        ' With no handlers given, an empty Mensajes means that opening the window raised no
        ' message; nothing is selected yet, so B_Eliminar is expected to be disabled.
        Using M As New Modales()
            Dim Frm = Abrir(False)
            Assert.Empty(M.Mensajes)
            Assert.Equal({"DAL/Desalineación", "DES/Desbalanceo"}, Filas(Frm))
            Assert.False(Parte(Of Button)(Frm, "B_Eliminar").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DefinirFalla_LaGuardaYLaLista()
        Dim Frm = Abrir(False)
        ' The window is opened before the Modales scope; the handler fills in and accepts the
        ' dialog that B_Nueva opens.
        Using M As New Modales(Sub(F)
                                   Parte(Of TextBox)(F, "TB_Codigo").Text = "HOL"
                                   Parte(Of TextBox)(F, "TB_Falla").Text = "Holgura mecánica"
                                   Parte(Of Button)(F, "B_Aceptar").PerformClick()
                               End Sub)
            Parte(Of Button)(Frm, "B_Nueva").PerformClick()
            Assert.Empty(M.Mensajes)
        End Using
        Assert.Contains("HOL/Holgura mecánica", Filas(Frm))
        Assert.Equal("Holgura mecánica", FallasService.GetFalla("HOL").Falla)
    End Sub

    <Theory>
    <InlineData("", "Rotura", "ErrorFallaSinCodigo")>
    <InlineData("ROTURA", "Rotura", "ErrorCodigoLargo")>
    <InlineData("ROT", "", "ErrorFallaSinTexto")>
    <InlineData("ROT", "101", "ErrorFallaLargo")>
    <InlineData("DES", "Otra", "ErrorCrearFalla")>
    Public Sub DefinirFalla_FueraDeLasReglasORepetida_AvisaYNoLaGuarda(Codigo As String, Texto As String, Id As String)
        ' InlineData carries the marker "101", which is turned into a 101-character text here, and
        ' ErrorFallaLargo is expected for it.
        If Texto = "101" Then Texto = New String("x"c, 101)
        Dim Frm = Abrir(False)
        Using M As New Modales(Sub(F)
                                   Parte(Of TextBox)(F, "TB_Codigo").Text = Codigo
                                   Parte(Of TextBox)(F, "TB_Falla").Text = Texto
                                   Parte(Of Button)(F, "B_Aceptar").PerformClick()
                                   ' When Aceptar rejects the input, DialogResult stays None and
                                   ' the dialog stays open, so Cancelar closes it;
                                   ' Responder(DialogResult.No) answers the message that the
                                   ' rejection raises.
                                   If F.DialogResult = DialogResult.None Then Parte(Of Button)(F, "B_Cancelar").PerformClick()
                               End Sub, Responder(DialogResult.No))
            Parte(Of Button)(Frm, "B_Nueva").PerformClick()
            ' Exactly one message is expected: the catalogue text, with its "#1#" placeholder
            ' replaced by a line break.
            Assert.Equal({MsgService.GetMsg(Id).Replace("#1#", vbCrLf)}, M.Mensajes)
        End Using
        ' Both the store and the list must still hold only the two faults set up by the
        ' constructor.
        Assert.Equal({"DAL", "DES"}, Codigos())
        Assert.Equal({"DAL/Desalineación", "DES/Desbalanceo"}, Filas(Frm))
    End Sub

    <Fact>
    Public Sub EliminarFalla_PreguntaYLaBorra()
        Dim Frm = Abrir(False)
        ' DES must be selected before the delete button is clicked.
        Parte(Of ListView)(Frm, "LV").Items.Cast(Of ListViewItem)().First(Function(I) I.Text = "DES").Selected = True
        Using M As New Modales(Responder(DialogResult.Yes))
            Parte(Of Button)(Frm, "B_Eliminar").PerformClick()
            ' The confirmation text has its "#1#" placeholder replaced by the code being deleted.
            Assert.Equal({MsgService.GetMsg("PregEliminarFalla").Replace("#1#", "DES")}, M.Mensajes)
        End Using
        Assert.Equal({"DAL/Desalineación"}, Filas(Frm))
        Assert.Equal({"DAL"}, Codigos())
    End Sub

    <Fact>
    Public Sub SoloLectura_NiDefinirNiEliminar()
        Dim Frm = Abrir(True)
        Assert.False(Parte(Of Button)(Frm, "B_Nueva").Visible)
        Assert.False(Parte(Of Button)(Frm, "B_Eliminar").Visible)
        Parte(Of ListView)(Frm, "LV").Items(0).Selected = True
        Using M As New Modales()
            ' The new and delete buttons are hidden, so the list's Delete-key handler is called
            ' directly; zero Abiertas means no dialog or message opened.
            Invocar(Frm, "LV_KeyDown", Frm, New KeyEventArgs(Keys.Delete))
            Assert.Equal(0, M.Abiertas)
        End Using
        Assert.Equal({"DAL", "DES"}, Codigos())
    End Sub

End Class
