Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.VibraCHECK
Imports Dalnolix.MainTraq.Presentacion.Propiedades

''' <summary>
''' The route planner as the main toolbar's TBB_Planificador opens it: FormPlanificador, read-only
''' when the user may only read routes.
''' </summary>
Public Class PlanificadorTests
    Inherits Planta

    ''' <summary>The route names the list shows.</summary>
    Private Shared Function Rutas(F As Form) As String()
        ' Rows come as text fields joined by "|", and the name is the second field, as in "Área
        ' Norte|Ruta Este|15|…".
        Return Filas(F, "LV_Rutas").Select(Function(L) L.Split("|"c)(1)).ToArray()
    End Function

    ''' <summary>Clicks on the row of the route, as a user picks it.</summary>
    Private Shared Sub ElegirRuta(F As Form, Nombre As String)
        Dim LV = Parte(Of ListView)(F, "LV_Rutas")
        ' First throws if no row has that name, failing the test.
        Dim I As ListViewItem = LV.Items.Cast(Of ListViewItem)().First(Function(X) X.SubItems(1).Text = Nombre)
        ' Clicking 4 px inside the row's bounds selects it the way a mouse would, instead of
        ' setting Selected directly.
        ClicEn(LV, I.Bounds.X + 4, I.Bounds.Y + 4)
    End Sub

    ''' <summary>A click on a tree node, which also tells the window which tree the user is in.</summary>
    Private Shared Sub ClicEnNodo(F As Form, Arbol As String, Texto As String)
        Dim T = Parte(Of TreeView)(F, Arbol)
        Dim N As TreeNode = Nodos(T.Nodes).First(Function(X) X.Text = Texto)
        ' The user opens its machine first.
        N.EnsureVisible()
        ClicEn(T, N.Bounds.X + 4, N.Bounds.Y + 4)
        ' Checks that the click actually selected the node.
        Assert.Same(N, T.SelectedNode)
    End Sub

    Private Shared Function Planificar(SoloLectura As Boolean, Accion As Action(Of Form, String)) As Guion
        Dim G As New Guion(Accion)
        G.Correr(Function() New FormPlanificador(SoloLectura).ShowDialog())
        Return G
    End Function

    <Fact>
    Public Sub ListarRutas_TodasVencidasProximosOchoDiasYPorCarpeta()
        Dim Sur As Carpeta = NuevaCarpeta("Área Sur")
        ' Due in 5 days, so within the 8-day filter; the 60-day route is not.
        NuevaRuta("Ruta Sur", Sur, Today.AddDays(5))
        NuevaRuta("Ruta Anual", Sur, Today.AddDays(60))
        Planificar(False,
            Sub(F, Texto)
                If TypeOf F Is FormPlanificador Then
                    Dim CB = Parte(Of ComboBox)(F, "CB_Rutas")
                    Dim SB = Parte(Of StatusBar)(F, "SB")
                    Assert.Equal({"Ruta Anual", "Ruta Norte", "Ruta Sur"}, Rutas(F).OrderBy(Function(N) N))
                    Assert.Equal("Todas las rutas", SB.Text)
                    ' With no route picked yet, nothing can be deleted, configured or opened.
                    Assert.Equal({False, False, False}, {"B_Eliminar", "B_Configurar", "B_Propiedades"}.Select(Function(B) Parte(Of Button)(F, B).Enabled))
                    ' Each filter is chosen by the text the list shows.
                    CB.SelectedItem = "Rutas vencidas"
                    Assert.Equal({"Ruta Norte"}, Rutas(F))
                    Assert.Equal("Rutas vencidas", SB.Text)
                    ' The overdue route's row is painted yellow.
                    Assert.Equal(Color.Yellow, Parte(Of ListView)(F, "LV_Rutas").Items(0).BackColor)
                    CB.SelectedItem = "Rutas a inspeccionar en los próximos 8 días"
                    Assert.Equal({"Ruta Sur"}, Rutas(F))
                    Assert.Equal("Rutas a inspeccionar en los próximos 8 días", SB.Text)
                    ' This filter opens FormSeleccionarCarpeta, handled in the branch below, where
                    ' Área Sur is picked.
                    CB.SelectedItem = "Rutas de una carpeta"
                    Assert.Equal({"Ruta Anual", "Ruta Sur"}, Rutas(F))
                    Assert.Equal("Rutas de la carpeta: Área Sur", SB.Text)
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormSeleccionarCarpeta Then
                    Elegir(Parte(Of Control)(F, "ArbolDeCarpeta1"), "TreeView", "Área Sur")
                    Clic(F, "B_Aceptar")
                End If
            End Sub)
    End Sub

    <Fact>
    Public Sub NuevaRuta_ConNombreEnLaCarpetaElegida()
        Dim G As Guion = Planificar(False,
            Sub(F, Texto)
                If TypeOf F Is FormPlanificador Then
                    ' The new-route window is driven in the branch below. The row's fields are
                    ' folder, name, period, "--", next inspection, then two zeros.
                    Clic(F, "B_Nueva")
                    Assert.Contains("Área Norte|Ruta Este|15|--|" & Today.AddDays(10).ToShortDateString() & "|0|0", Filas(F, "LV_Rutas"))
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormNuevaRuta Then
                    Elegir(Parte(Of Control)(F, "ArbolDeCarpeta1"), "TreeView", "Área Norte")
                    ' Accepting before a name is entered gives the only message this test expects;
                    ' the name is filled in after it.
                    Clic(F, "B_Aceptar")
                    Parte(Of TextBox)(F, "TB_Nombre").Text = "Ruta Este"
                    Parte(Of Object)(F, "NB_Periodo").Value = 15
                    Parte(Of DateTimePicker)(F, "DTP_ProximaInspeccion").Value = Today.AddDays(10)
                    Clic(F, "B_Aceptar")
                Else
                    ' Answers that message with OK.
                    F.DialogResult = DialogResult.OK
                End If
            End Sub)
        Assert.Equal({"Ingrese el nombre de la ruta."}, G.Mensajes)
        Dim R As Ruta = RutaService.GetRutasDeCarpeta(Area.IdCarpeta).Cast(Of Ruta)().Single(Function(X) X.Nombre = "Ruta Este")
        Assert.Equal({15, 0}, {CInt(R.Periodo), RutaService.GetCantidadDePuntos(R.IdRuta)})
        Assert.Equal(Today.AddDays(10), R.ProximaInspeccion.Date)
    End Sub

    <Fact>
    Public Sub ConfigurarPuntos_AgregaUnPuntoYCambiaElOrden()
        Planificar(False,
            Sub(F, Texto)
                If TypeOf F Is FormPlanificador Then
                    ElegirRuta(F, "Ruta Norte")
                    ' The configuration window is driven in the branch below. Afterwards the
                    ' route's row reports 2 machines and 3 points.
                    Clic(F, "B_Configurar")
                    ' The row counts the machines and points again.
                    Assert.EndsWith("|2|3", Filas(F, "LV_Rutas").Single())
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormRutaPuntosConfig Then
                    ' The folder's points outside routes, and the route's in their order.
                    Assert.Equal({"Motor 2", "1A"}, Nodos(Parte(Of TreeView)(F, "TV_PuntosDeCarpeta").Nodes).Select(Function(N) N.Text))
                    Assert.Equal({"Bomba 1", "2H", "1H"}, Nodos(Parte(Of TreeView)(F, "TV_PuntosDeRuta").Nodes).Select(Function(N) N.Text))
                    ClicEnNodo(F, "TV_PuntosDeCarpeta", "1A")
                    ' 1A goes to the end of the route under its machine, Motor 2.
                    Clic(F, "B_Derecha")
                    ClicEnNodo(F, "TV_PuntosDeRuta", "2H")
                    ' Moves 2H above 1H.
                    Pulsar(F, "TBB_Subir")
                    Assert.Equal({"Bomba 1", "1H", "2H", "Motor 2", "1A"}, Nodos(Parte(Of TreeView)(F, "TV_PuntosDeRuta").Nodes).Select(Function(N) N.Text))
                    Clic(F, "B_Aceptar")
                End If
            End Sub)
        Dim Puntos = PuntoService.GetPuntosDeRuta(RutaNorte.IdRuta).Cast(Of Punto)().OrderBy(Function(P) P.Secuencia)
        ' The new order is stored as sequence numbers 1 to 3.
        Assert.Equal({"1H:1", "2H:2", "1A:3"}, Puntos.Select(Function(P) P.Nombre & ":" & P.Secuencia))
    End Sub

    <Fact>
    Public Sub Propiedades_CambiaElNombreYEnSoloLecturaNoSeEdita()
        Planificar(False,
            Sub(F, Texto)
                If TypeOf F Is FormPlanificador Then
                    ElegirRuta(F, "Ruta Norte")
                    Clic(F, "B_Propiedades")
                    ' The list shows the new name as soon as the properties window closes.
                    Assert.Equal({"Ruta Principal"}, Rutas(F))
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormRuta Then
                    Parte(Of TextBox)(F, "TB_Nombre").Text = "Ruta Principal"
                    Clic(F, "B_Aceptar")
                End If
            End Sub)
        Assert.Equal("Ruta Principal", RutaService.GetRuta(RutaNorte.IdRuta).Nombre)

        Planificar(True,
            Sub(F, Texto)
                If TypeOf F Is FormPlanificador Then
                    ' Read-only hides every button except properties.
                    Assert.Equal({False, False, False, True}, {"B_Nueva", "B_Eliminar", "B_Configurar", "B_Propiedades"}.Select(Function(B) Parte(Of Button)(F, B).Visible))
                    ElegirRuta(F, "Ruta Principal")
                    ' A double click on the row opens its properties.
                    Invocar(Parte(Of ListView)(F, "LV_Rutas"), "OnDoubleClick", EventArgs.Empty)
                    Clic(F, "B_Cerrar")
                ElseIf TypeOf F Is FormRuta Then
                    ' In read-only mode the name can't be edited.
                    Assert.False(Parte(Of TextBox)(F, "TB_Nombre").Enabled)
                    Clic(F, "B_Cancelar")
                End If
            End Sub)
    End Sub

    <Fact>
    Public Sub EliminarRuta_TrasConfirmar()
        ' Captured by the callback: the first delete is answered No and keeps the route, the
        ' second Yes and removes it.
        Dim Respuesta As DialogResult = DialogResult.No
        Dim G As Guion = Planificar(False,
            Sub(F, Texto)
                If TypeOf F Is FormPlanificador Then
                    ElegirRuta(F, "Ruta Norte")
                    Clic(F, "B_Eliminar")
                    Assert.Equal({"Ruta Norte"}, Rutas(F))
                    Respuesta = DialogResult.Yes
                    Clic(F, "B_Eliminar")
                    Assert.Empty(Rutas(F))
                    ' With no route left selected, delete is disabled again.
                    Assert.False(Parte(Of Button)(F, "B_Eliminar").Enabled)
                    Clic(F, "B_Cerrar")
                Else
                    F.DialogResult = Respuesta
                End If
            End Sub)
        ' The same question is asked both times.
        Assert.Equal({"¿Desea eliminar la ruta Ruta Norte?", "¿Desea eliminar la ruta Ruta Norte?"}, G.Mensajes)
        Assert.Empty(RutaService.GetRutasDeCarpeta(Area.IdCarpeta))
    End Sub

End Class
