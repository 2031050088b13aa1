Imports System.IO
Imports Dalnolix.MAINTraq.Seguridad
Imports Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq.Seguridad.Presentacion
Imports Modulo = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumModulos
Imports Permiso = Dalnolix.MAINTraq.Seguridad.Entity.ModuloDeUsuario.EnumPermisos
Imports Tipo = Dalnolix.MAINTraq.Seguridad.Entity.Usuario.TipoUsuario

''' <summary>User administration: FormUsuariosConfig as the main window's TBB_Seguridad opens it.</summary>
Public Class UsuariosConfigTests

    ''' <summary>
    ''' Admin is created in each test, so the window has an administrator and can be closed. The
    ''' Cerrar test deletes it to see the refusal.
    ''' </summary>
    Private Admin As Usuario

    Public Sub New()
        Entorno.Preparar()
        Admin = AgregarUsuario("Admin", Tipo.Administrador)
    End Sub

    ''' <summary>
    ''' Each step handles, in order, the next form that opens. The dialog's result is dropped, and
    ''' the Pantalla is returned for its messages.
    ''' </summary>
    Private Shared Function Abrir(ParamArray pasos() As Action(Of Form)) As Pantalla
        Dim P As New Pantalla(pasos)
        P.Correr(Function() New FormUsuariosConfig().ShowDialog())
        Return P
    End Function

    Private Shared Function Lista(f As Form) As ListView
        Return Parte(Of ListView)(f, "LV_Usuarios")
    End Function

    Private Shared Sub Seleccionar(f As Form, ParamArray nombres() As String)
        For Each Item As ListViewItem In Lista(f).Items
            ' Every item is set, so calling this with no names clears the selection.
            Item.Selected = nombres.Contains(Item.Text)
        Next
    End Sub

    Private Shared Sub Cerrar(f As Form)
        Clic(f, "B_Cerrar")
    End Sub

    <Fact>
    Public Sub Abrir_SincronizaLasCarpetasYListaLosUsuariosEnCuatroVistas()
        ' These are two stale security rows: a folder of database Vieja, and code 99 in Planta,
        ' which has no such root folder.
        Dim Ana = AgregarUsuario("Ana", Tipo.Inspector)
        Dim Vieja As New Carpeta With {.DataBase = "Vieja", .Codigo = 2}
        Dim Sobrante As New Carpeta With {.DataBase = "Planta", .Codigo = 99}
        EnSeguridad(Function()
                        Service.CarpetaService.InsertCarpeta(Vieja)
                        Service.CarpetaService.InsertCarpeta(Sobrante)
                        Return True
                    End Function)
        Dim Filas As New List(Of String), Vistas As New List(Of View)
        Abrir(Sub(f)
                  For Each Item As ListViewItem In Lista(f).Items
                      Filas.Add(String.Join("|", Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
                  Next
                  ' Each menu item switches the list's view: Detalle to Details, Lista to List,
                  ' Icono to SmallIcon and Mosaico to LargeIcon.
                  For Each Menu As String In {"MI_Detalle", "MI_Lista", "MI_Icono", "MI_Mosaico"}
                      Clic(f, Menu)
                      Vistas.Add(Lista(f).View)
                  Next
                  Cerrar(f)
              End Sub)
        ' The password column is masked, and the type is shown by its name.
        Assert.Equal({"Admin|Admin Pérez|********|Administrador", "Ana|Ana Pérez|********|Inspector"}, Filas)
        Assert.Equal(New View() {View.Details, View.List, View.SmallIcon, View.LargeIcon}, Vistas.ToArray())
        Dim Guardadas = EnSeguridad(Function() Service.CarpetaService.GetCarpetasDeDataBase("Planta").Cast(Of Carpeta).ToList())
        ' Opening keeps codes 2 and 3, the two root folders of Planta, and drops code 99 and the
        ' database Vieja.
        Assert.Equal({2, 3}, Guardadas.Select(Function(c) c.Codigo))
        Assert.Equal({"Planta"}, EnSeguridad(Function() Service.CarpetaService.GetDataBases()).Cast(Of String))
        ' Reading the second saved folder back by its id gives code 3, matching the list it came
        ' from.
        Assert.Equal(3, EnSeguridad(Function() Service.CarpetaService.GetCarpeta(Guardadas(1).IdCarpeta)).Codigo)
    End Sub

    <Fact>
    Public Sub SinArchivoDeSeguridad_AvisaYNoAbre()
        File.Delete(Entorno.Seguridad)
        Dim P As New Pantalla(Responder(DialogResult.OK))
        ' With no security file, the warning is answered and the dialog never shows, so ShowDialog
        ' returns None.
        Assert.Equal(DialogResult.None, P.Correr(Function() New FormUsuariosConfig().ShowDialog()))
        Assert.Equal({Texto("ErrorArchivoSeguridad")}, P.Mensajes)
    End Sub

    <Fact>
    Public Sub Nuevo_GuardaElUsuarioConSusCarpetas()
        Abrir(Sub(f) Clic(f, "MI_Nuevo"),
              Sub(f)
                  Parte(Of TextBox)(f, "TB_Nombre").Text = "Luis"
                  Parte(Of TextBox)(f, "TB_NombreCompleto").Text = "Luis Gómez"
                  Parte(Of TextBox)(f, "TB_Contraseña").Text = "secreto"
                  ' The combo index is taken from the enum value, so its items follow the enum's
                  ' order.
                  Parte(Of ComboBox)(f, "CB_Tipo").SelectedIndex = Tipo.Invitado
                  ' ArregloNodos(0) is the Planta node. Its Nodes(1) is Compresores, code 3, the
                  ' folder checked below.
                  Parte(Of ArrayList)(Parte(Of Object)(f, "TV_Seguridad"), "ArregloNodos")(0).Nodes(1).Checked = True
                  Clic(f, "B_Aceptar")
              End Sub,
              Sub(f)
                  ' After accepting, the list shows the new user.
                  Assert.Contains("Luis", Lista(f).Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                  Cerrar(f)
              End Sub)
        Dim Luis = Usuarios().Single(Function(u) u.Nombre = "Luis")
        Assert.Equal({"Luis Gómez", "secreto", "Invitado"}, {Luis.NombreCompleto, Luis.Password, Luis.Tipo.ToString})
        Assert.Equal(New ArrayList From {3}, Carpetas(Luis)("Planta"))
    End Sub

    <Fact>
    Public Sub Nombre_VacioOLargoSeRechaza()
        Dim Rechazos As New List(Of Boolean)
        Abrir(Sub(f) Clic(f, "MI_Nuevo"),
              Sub(f)
                  ' An empty name is refused.
                  Parte(Of TextBox)(f, "TB_Nombre").Text = ""
                  Clic(f, "B_Aceptar")
              End Sub,
              Responder(DialogResult.OK),
              Sub(f)
                  ' A name of 21 characters is refused; one of 20 is used in the next step.
                  Parte(Of TextBox)(f, "TB_Nombre").Text = New String("x"c, 21)
                  Clic(f, "B_Aceptar")
              End Sub,
              Responder(DialogResult.OK),
              Sub(f)
                  Parte(Of TextBox)(f, "TB_Nombre").Text = New String("x"c, 20)
                  ' With a valid 20-character name, a full name of 51 characters is refused.
                  Parte(Of TextBox)(f, "TB_NombreCompleto").Text = New String("y"c, 51)
                  Clic(f, "B_Aceptar")
              End Sub,
              Responder(DialogResult.OK),
              Sub(f) Clic(f, "B_Cancelar"),
              AddressOf Cerrar)
        ' Cancelling and closing leaves only Admin, so none of the refused users was stored.
        Assert.Equal({"Admin"}, Usuarios().Select(Function(u) u.Nombre))
    End Sub

    <Fact>
    Public Sub Propiedades_ModificanElUsuarioYQuitanCarpetas()
        Dim Ana = AgregarUsuario("Ana", Tipo.Analista)
        DarCarpetas(Ana, "Bombas", "Compresores")
        Dim Fila As String = Nothing
        Abrir(Sub(f)
                  Seleccionar(f, "Ana")
                  Clic(f, "MI_Propiedades")
              End Sub,
              Sub(f)
                  Parte(Of TextBox)(f, "TB_NombreCompleto").Text = "Ana María"
                  Dim Arbol = Parte(Of Object)(f, "TV_Seguridad")
                  ' Nodes(0) is Bombas, code 2.
                  Dim Bombas As TreeNode = Parte(Of ArrayList)(Arbol, "ArregloNodos")(0).Nodes(0)
                  Bombas.Checked = False
                  ' TV_AfterCheck is called by hand with ByMouse, as a user's click would raise
                  ' it.
                  Invocar(Arbol, "TV_AfterCheck", Arbol, New TreeViewEventArgs(Bombas, TreeViewAction.ByMouse))
                  Clic(f, "B_Aceptar")
              End Sub,
              Sub(f)
                  ' The row is read from the list once the properties dialog has closed.
                  Fila = Lista(f).Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Ana").SubItems(1).Text
                  Cerrar(f)
              End Sub)
        Assert.Equal("Ana María", Fila)
        Assert.Equal("Ana María", Usuarios().Single(Function(u) u.Nombre = "Ana").NombreCompleto)
        ' Only Compresores, code 3, remains granted.
        Assert.Equal(New ArrayList From {3}, Carpetas(Ana)("Planta"))
    End Sub

    ''' <summary>Runs SQL on the security database the program has open.</summary>
    Private Shared Sub Sql(Texto As String)
        ' The private static Conexion of DB is taken by reflection, and the command is then used
        ' late-bound through Object.
        Dim Conexion As Object = GetType(Global.Dalnolix.MAINTraq.Seguridad.Data.DB).GetField("Conexion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Dim Comando As Object = Conexion.CreateCommand()
        Comando.CommandText = Texto
        Comando.ExecuteNonQuery()
    End Sub

    <Fact>
    Public Sub Propiedades_ReintentoTrasUnErrorGuardaCadaCarpetaUnaVez()
        Dim Eva = AgregarUsuario("Eva", Tipo.Personalizado)
        DarCarpetas(Eva, "Bombas")
        ' The first save fails at the modules, after the folders were written.
        EnSeguridad(Function()
                        ' The trigger aborts every insert into ModulosDeUsuarios until it is
                        ' dropped.
                        Sql("CREATE TRIGGER Falla BEFORE INSERT ON ModulosDeUsuarios BEGIN SELECT RAISE(ABORT, 'Falla'); END")
                        Return True
                    End Function)
        Abrir(Sub(f)
                  Seleccionar(f, "Eva")
                  Clic(f, "MI_Propiedades")
              End Sub,
              Sub(f)
                  Dim Arbol = Parte(Of Object)(f, "TV_Seguridad")
                  Dim Compresores As TreeNode = Parte(Of ArrayList)(Arbol, "ArregloNodos")(0).Nodes(1)
                  Compresores.Checked = True
                  Invocar(Arbol, "TV_AfterCheck", Arbol, New TreeViewEventArgs(Compresores, TreeViewAction.ByMouse))
                  ' Setting Rutas makes the save write a module row, which reaches the failing
                  ' insert.
                  Parte(Of ComboBox)(Parte(Of AccesoConfig)(f, "AC_Rutas"), "ComboBox").SelectedIndex = Permiso.Lectura
                  Clic(f, "B_Aceptar")
              End Sub,
              Sub(f)
                  ' This form is the prompt raised by the failed save. The trigger is dropped
                  ' before answering Yes, and the properties dialog is accepted again in the next
                  ' step.
                  Sql("DROP TRIGGER Falla")
                  f.DialogResult = DialogResult.Yes
              End Sub,
              Sub(f) Clic(f, "B_Aceptar"),
              AddressOf Cerrar)
        ' The retry writes the folders again, yet each is stored once: codes 2 and 3.
        Assert.Equal(New ArrayList From {2, 3}, Carpetas(Eva)("Planta"))
        Assert.Equal({"Rutas=Lectura"}, Modulos(Eva))
    End Sub

    <Fact>
    Public Sub Modulos_DeUnUsuarioPersonalizadoSeGuardanComoDiferencia()
        Dim Eva = AgregarUsuario("Eva", Tipo.Personalizado)
        ' Fallas and Rutas are stored as Lectura before the dialog opens.
        DarModulos(Eva, Tuple.Create(Modulo.Fallas, Permiso.Lectura), Tuple.Create(Modulo.Rutas, Permiso.Lectura))
        Dim Mostrado As Permiso
        Abrir(Sub(f)
                  Seleccionar(f, "Eva")
                  Clic(f, "MI_Propiedades")
              End Sub,
              Sub(f)
                  ' The dialog shows the stored Fallas permission.
                  Mostrado = Parte(Of AccesoConfig)(f, "AC_Fallas").Acceso
                  ' Only values that differ from what the user type gives are kept. Fallas set to
                  ' Denegado leaves no row, while Maquinas as Lectura and Rutas as
                  ' LecturaEscritura are stored, as checked below.
                  Parte(Of ComboBox)(Parte(Of AccesoConfig)(f, "AC_Fallas"), "ComboBox").SelectedIndex = Permiso.Denegado
                  Parte(Of ComboBox)(Parte(Of AccesoConfig)(f, "AC_Rutas"), "ComboBox").SelectedIndex = Permiso.LecturaEscritura
                  Parte(Of ComboBox)(Parte(Of AccesoConfig)(f, "AC_Maquinas"), "ComboBox").SelectedIndex = Permiso.Lectura
                  Clic(f, "B_Aceptar")
              End Sub,
              AddressOf Cerrar)
        Assert.Equal(Permiso.Lectura, Mostrado)
        Assert.Equal({"Maquinas=Lectura", "Rutas=LecturaEscritura"}, Modulos(Eva))
    End Sub

    <Fact>
    Public Sub Eliminar_PideConfirmacionYBorraUnoOVarios()
        AgregarUsuario("Ana", Tipo.Analista)
        AgregarUsuario("Bea", Tipo.Invitado)
        AgregarUsuario("Carla", Tipo.Invitado)
        ' Deleting Ana is first answered No, then asked again and answered Yes. Bea and Carla are
        ' then deleted together after a single question.
        Dim P = Abrir(Sub(f)
                          Seleccionar(f, "Ana")
                          Clic(f, "MI_Eliminar")
                      End Sub,
                      Responder(DialogResult.No),
                      Sub(f) Clic(f, "MI_Eliminar"),
                      Responder(DialogResult.Yes),
                      Sub(f)
                          Seleccionar(f, "Bea", "Carla")
                          Clic(f, "MI_Eliminar")
                      End Sub,
                      Responder(DialogResult.Yes),
                      AddressOf Cerrar)
        ' The question for one user names it; for several it gives their number, here 2.
        Assert.Equal({Texto("PregBorrarUsuario", "Ana"), Texto("PregBorrarUsuario", "Ana"), Texto("PregBorrarVariosUsuarios", "2")}, P.Mensajes)
        Assert.Equal({"Admin"}, Usuarios().Select(Function(u) u.Nombre))
    End Sub

    <Fact>
    Public Sub CopiarYPegar_CreaUnaCopiaConSusPermisos()
        Dim Eva = AgregarUsuario("Eva", Tipo.Personalizado)
        DarCarpetas(Eva, "Compresores")
        DarModulos(Eva, Tuple.Create(Modulo.Rodamientos, Permiso.LecturaEscritura))
        Abrir(Sub(f)
                  Seleccionar(f, "Eva")
                  Clic(f, "MI_Copiar")
                  ' The selection is cleared before pasting.
                  Seleccionar(f)
                  Clic(f, "MI_Pegar")
                  Cerrar(f)
              End Sub)
        ' The copy gets (1) after its name and its full name, and keeps the password, the type,
        ' the folder and the module.
        Dim Copia = Usuarios().Single(Function(u) u.Nombre = "Eva(1)")
        Assert.Equal({"Eva Pérez(1)", "clave", "Personalizado"}, {Copia.NombreCompleto, Copia.Password, Copia.Tipo.ToString})
        Assert.Equal(New ArrayList From {3}, Carpetas(Copia)("Planta"))
        Assert.Equal({"Rodamientos=LecturaEscritura"}, Modulos(Copia))
    End Sub

    <Fact>
    Public Sub Cerrar_SeRechazaSinAdministradorYPreguntaSinUsuarios()
        AgregarUsuario("Ana", Tipo.Analista)
        ' Admin is deleted directly, leaving Ana as the only user.
        EnSeguridad(Function()
                        SeguridadPresentacion.DeleteUsuario(Admin.IdUsuario)
                        Return True
                    End Function)
        Dim Abierto As Boolean
        ' The first close is refused because there is no administrator. After Ana is deleted,
        ' closing asks about having no users: No keeps the window open, and Yes closes it.
        Dim P = Abrir(AddressOf Cerrar,
                      Responder(DialogResult.OK),
                      Sub(f)
                          ' The window is still shown after the refused close.
                          Abierto = f.Visible
                          Seleccionar(f, "Ana")
                          Clic(f, "MI_Eliminar")
                      End Sub,
                      Responder(DialogResult.Yes),
                      AddressOf Cerrar,
                      Responder(DialogResult.No),
                      AddressOf Cerrar,
                      Responder(DialogResult.Yes))
        Assert.True(Abierto)
        Assert.Equal({Texto("ErrorSinAdministrador", vbCrLf & vbCrLf), Texto("PregBorrarUsuario", "Ana"),
                      Texto("ErrorSinUsuarios", vbCrLf & vbCrLf), Texto("ErrorSinUsuarios", vbCrLf & vbCrLf)}, P.Mensajes)
        ' Ana's deletion was kept, so no user remains.
        Assert.Empty(Usuarios())
    End Sub

    <Fact>
    Public Sub Negocio_RechazaDatosInvalidosYUsuariosInexistentes()
        Dim Malo As New Usuario With {.Nombre = New String("x"c, 21), .NombreCompleto = "", .Password = "", .Tipo = Tipo.Invitado}
        Dim Err = Assert.Throws(Of Exception)(Sub() EnSeguridad(Function()
                                                                    SeguridadPresentacion.InsertUsuario(Malo)
                                                                    Return True
                                                                End Function))
        ' The errors come back in one message, one per line, so splitting on vbCrLf gives two
        ' here.
        Assert.Equal(2, Err.Message.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        Dim Fantasma As New Usuario With {.IdUsuario = 999, .Nombre = "Nadie", .NombreCompleto = "Nadie", .Password = "", .Tipo = Tipo.Invitado}
        ' Updating a user id that does not exist throws with the id ErrorUsuarioActualizar as its
        ' message.
        Assert.Equal("ErrorUsuarioActualizar", Assert.Throws(Of Exception)(Sub() EnSeguridad(Function()
                                                                                               SeguridadPresentacion.UpdateUsuario(Fantasma)
                                                                                               Return True
                                                                                           End Function)).Message)
        ' Neither call stored a user.
        Assert.Equal({"Admin"}, Usuarios().Select(Function(u) u.Nombre))
    End Sub

End Class
