Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.Presentacion.Propiedades

Partial Public Class ArbolDeRutas

    Inherits System.Windows.Forms.UserControl
    'True si el control permite la edicion de carpetas y rutas.
    Dim PermitirEdicion As Boolean = True

    'Declaraciones
#Region " Variables "
    'Nodo seleccionado actualmente con la lista alternativa.
    Dim SelectedRutaNodo As RutaNodo
    'Carpeta seleccionada en la lista alternativa.
    Dim SelectedCarpetaNodo As CarpetaNodo
    Dim m_LeyendaNuevaRuta As String = "Nueva Ruta"
    Dim _CruzVisible As Boolean = True
    Dim LocalDrag As Boolean = False
#End Region
    'Propiedades
#Region " Propiedades "

    ''' <summary>
    ''' Indica si es posible arrastar los nodos del arbol de rutas
    ''' </summary>
    Dim _DrapDropEnable As Boolean = True
    ''' <summary>
    ''' Only gates starting a drag in ItemDrag. AllowDrop stays True, so this tree still accepts
    ''' packs from others.
    ''' </summary>
    Public Property DrapDropEnable() As Boolean
        Get
            Return _DrapDropEnable
        End Get
        Set(ByVal Value As Boolean)
            _DrapDropEnable = Value
        End Set
    End Property

    ''' <summary>
    ''' El estado de visibilidad de la cruz del Header (PB_Cruz).
    ''' </summary>
    ''' <remarks>Se usa para definir si el control es un panel ajustable o un control estático</remarks>
    Public Property CruzVisible() As Boolean
        Get
            Return _CruzVisible
        End Get
        Set(ByVal Value As Boolean)
            _CruzVisible = Value
            If _CruzVisible Then
                ' True shows the pushed image at rest; the hover handlers below swap the two
                ' pictures. False hides both.
                PB_Cruz.Visible = False
                PB_CruzPushed.Visible = True
            Else
                PB_Cruz.Visible = False
                PB_CruzPushed.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' La visibilidad del encabezado.
    ''' </summary>
    Public Property HeaderVisible() As Boolean
        Get
            Return Me.P_Header.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.P_Header.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Texto que se puede insertar como grupo de agrupacion en Herramientas
    ''' o en Alarmas (utilizado en VibraCHECK.Alarmas)
    ''' </summary>
    <System.ComponentModel.Localizable(True)> _
    Public Property SubTitulo() As String
        Get
            Return Me.L_Filtrado.Text
        End Get
        Set(ByVal Value As String)
            Me.L_Filtrado.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Leyenda que se utiliza como base para crear el nombre por defecto de una ruta cuando se agrega una nueva.
    ''' </summary>
    <System.ComponentModel.Localizable(True)> _
    Public Property LeyendaNuevaRuta() As String
        Get
            Return m_LeyendaNuevaRuta
        End Get
        Set(ByVal Value As String)
            m_LeyendaNuevaRuta = Value
        End Set
    End Property

    ''' <summary>
    ''' Permite o no la edicion de carpetas y rutas de la lista alternativa.
    ''' </summary>
    Property AllowEdit() As Boolean
        Get
            Return PermitirEdicion
        End Get
        Set(ByVal Value As Boolean)
            PermitirEdicion = Value
            ' MIRuta_Propiedades is left visible on purpose in the list below.
            Me.TreeView.LabelEdit = PermitirEdicion
            MI_NuevaRuta.Visible = PermitirEdicion
            MIRuta_CambiarNombre.Visible = PermitirEdicion
            MIRuta_ConfigurarPuntos.Visible = PermitirEdicion
            MIRuta_Eliminar.Visible = PermitirEdicion
            MIRuta_Separador.Visible = PermitirEdicion
        End Set
    End Property

    ''' <summary>
    ''' Lista de rutas que no deben mostrarse en el arbol.
    ''' </summary>
    Property RutasQuitadas() As ArrayList
        Get
            ' Backed by the Shared MTNodo.RutasCargadas, so the list is common to every
            ' instance of the control. It holds route codes, compared with RutaN.Ruta, and is
            ' applied only when a folder loads its children. Drops and received packages do
            ' not consult it.
            Return MTNodo.RutasCargadas
        End Get
        Set(ByVal Value As ArrayList)
            MTNodo.RutasCargadas = Value
        End Set
    End Property
#End Region
    'Eventos de la clase
#Region " Eventos "

    Public Event OnRutaDeleted(ByVal Entity As Ruta)
    Public Event OnPuntoSelected(ByVal Punto As PuntoLiviano)
    Public Event OnRutaAdded(ByVal Entity As Ruta)
    Public Event OnRutaUpdated(ByVal Entity As Ruta)
    Public Event OnRutaSelected(ByVal Entity As Ruta)
    Public Event OnCarpetaSelected(ByVal Carpeta As CarpetaLiviana)
    Public Event OnAnalisisSelected(ByVal Entity As Analisis)

    ''' <summary>
    ''' Inicia la carga del arbol.
    ''' </summary>
    Public Sub CargarArbol()
        ' Loading happens through the SelectedIndexChanged handler, which sets the filters and
        ' rebuilds the tree, or directly when the filter already shows all routes.
        If Me.CB_Filtro.SelectedIndex = 0 Then
            ReCargarArbol()
        Else
            Me.CB_Filtro.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Dispara la carga de las rutas/carpetas basado en el nuevo valor de los filtros.
    ''' </summary>
    Private Sub CB_Filtro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Filtro.SelectedIndexChanged
        ' Filters are Shared fields of MTNodo, so every ArbolDeRutas instance shares them.
        ' Changing the filter in one tree affects how any other tree loads nodes afterwards.
        ' Exactly one flag is True for a given index.
        MTNodo.Todas = Me.CB_Filtro.SelectedIndex = 0
        MTNodo.Vencidas = Me.CB_Filtro.SelectedIndex = 1
        MTNodo.ProxSemana = Me.CB_Filtro.SelectedIndex = 2
        ReCargarArbol()
    End Sub

    ''' <summary>
    ''' Carga las carpetas/rutas de acuerdo al valor de los filtros.
    ''' </summary>
    Private Sub ReCargarArbol()
        Cursor = Cursors.WaitCursor
        ' Parent is dereferenced, so the control must be placed in a container before
        ' CargarArbol is called.
        Parent.Cursor = Cursors.WaitCursor
        Me.TreeView.BeginUpdate()
        Me.TreeView.Nodes.Clear()

        'Carga las carpetas raices
        Dim NodoLiviano As CarpetaLiviana
        Dim CN As CarpetaNodo
        For Each NodoLiviano In CarpetaService.GetCarpetasLivianasRaices
            ' Exactly one filter flag is True. TieneHijos decides whether the folder gets a
            ' ghost node and so an expand marker.
            If MTNodo.Todas Then NodoLiviano.TieneHijos = CarpetaService.TieneRutasOCarpetasHijas(NodoLiviano.Carpeta)
            If MTNodo.ProxSemana Then NodoLiviano.TieneHijos = CarpetaService.TieneRutasProxSemOCarpetasHijas(NodoLiviano.Carpeta)
            If MTNodo.Vencidas Then NodoLiviano.TieneHijos = CarpetaService.TieneRutasVencidasOCarpetasHijas(NodoLiviano.Carpeta)
            CN = New CarpetaNodo(NodoLiviano)
            Me.TreeView.Nodes.Add(CN)
            ' Roots load their first level at once, so they open without a further query.
            CN.CargarNodo()
        Next

        Me.TreeView.EndUpdate()
        Cursor = Cursors.Default
        Parent.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Carga el nodo antes de expandirlo.
    ''' </summary>
    Private Sub TreeView_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView.BeforeExpand
        If TypeOf e.Node Is MTNodo Then
            Cursor = Cursors.WaitCursor
            Parent.Cursor = Cursors.WaitCursor
            ' Each child is also loaded one level ahead, so its ghost is replaced and its
            ' expand marker reflects real content. Every child must be an MTNodo for the loop
            ' cast.
            DirectCast(e.Node, MTNodo).CargarNodo()
            Dim NActual As MTNodo
            For Each NActual In e.Node.Nodes
                NActual.CargarNodo()
            Next
            Cursor = Cursors.Default
            Parent.Cursor = Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Evita la edición si no se trata de una ruta.
    ''' </summary>
    Private Sub TreeView_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView.BeforeLabelEdit
        ' Only routes can be renamed; folder edits are cancelled before they start.
        e.CancelEdit = Not TypeOf e.Node Is RutaNodo
    End Sub

    ''' <summary>
    ''' Actualiza el nombre de la ruta.
    ''' </summary>
    Private Sub TreeView_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView.AfterLabelEdit
        ' Label is Nothing when the user cancels the edit. Exiting here skips the re-edit
        ' below.
        If e.Label Is Nothing Then
            e.CancelEdit = True
            Exit Sub
        End If
        ' An empty name is rejected without reopening the editor.
        If e.Label.Length = 0 Then
            e.CancelEdit = True
            Exit Sub
        End If
        If TypeOf e.Node Is RutaNodo Then
            ' A property passed ByRef is copied back after the call, so on success the node's
            ' Entity setter runs and refreshes Text and the image. On failure the original
            ' value is written back.
            e.CancelEdit = Not CambiarNombre(DirectCast(e.Node, RutaNodo).Entity, e.Label)
        End If
        ' On a failed rename the editor reopens so the user can retry.
        If e.CancelEdit Then e.Node.BeginEdit()
    End Sub

    ''' <summary>
    ''' Actualiza el nombre de la ruta en el se seteo el nombre editado.
    ''' </summary>
    ''' <param name="Entity">La Ruta cuyo nombre se va a actualizar.</param>
    ''' <returns>True si se actualizo el nombre.</returns>
    Private Function CambiarNombre(ByRef Entity As Ruta, ByVal NuevoNombre As String) As Boolean
        ' The rename is applied to a clone, so if UpdateRuta throws, the node keeps its
        ' previous Ruta.
        Dim RutaN As Ruta = DirectCast(Entity.Clone, Ruta)
        RutaN.Nombre = NuevoNombre
        Try
            RutaService.UpdateRuta(RutaN)
            Entity = RutaN
            RaiseEvent OnRutaUpdated(RutaN)
            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCambiarNombreRuta", 48)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Verifica que se haya clickeado el boton derecho sobre un nodo.
    ''' </summary>
    Private Sub TreeView_MouseUpOnNode(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Nodo As System.Windows.Forms.TreeNode) Handles TreeView.MouseUpOnNode, TreeView.MouseUpOnStateImage, TreeView.MouseUpOnImage
        If e.Button = MouseButtons.Right Then
            If TypeOf Nodo Is CarpetaNodo Then
                ' The folder menu only offers new routes, so it is skipped entirely when
                ' editing is off. The route menu always opens, because Propiedades stays
                ' available.
                If PermitirEdicion Then
                    SelectedCarpetaNodo = Nodo
                    CM_Carpeta.Show(TreeView, New System.Drawing.Point(e.X, e.Y))
                End If
            ElseIf TypeOf Nodo Is RutaNodo Then
                SelectedRutaNodo = Nodo
                CM_Ruta.Show(TreeView, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispara el evento para ingresar una nueva ruta.
    ''' </summary>
    Private Sub MI_NuevaRuta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_NuevaRuta.Click
        NuevaRuta()
    End Sub

    ''' <summary>
    ''' Envia el codigo de la carpeta contenedora para seguir con la inserción de la ruta.
    ''' </summary>
    Private Sub NuevaRuta()
        Dim FR As New FormRuta(SelectedCarpetaNodo.Carpeta.Carpeta, CarpetaPresentacion.GetPath(SelectedCarpetaNodo.Carpeta.Carpeta, "\"c), GetNuevoNombreRuta)
        If FR.ShowDialog = DialogResult.OK Then
            Dim NR As New RutaNodo(FR.Ruta)
            SelectedCarpetaNodo.Nodes.Add(NR)
            RaiseEvent OnRutaAdded(NR.Entity)
        End If
    End Sub

    ''' <summary>
    ''' Se encarga de obtener el nuevo nombre (seguro) para la ruta que se va a crear.
    ''' </summary>
    ''' <returns>El nombre de la nueva ruta.</returns>
    Private Function GetNuevoNombreRuta() As String
        Dim nombreLibre As Boolean = True
        Dim i As Integer
        Dim Lista As ArrayList = RutaService.GetRutasDeCarpeta(SelectedCarpetaNodo.Carpeta.Carpeta)
        ' Takes the first free numeric suffix. With "Nueva Ruta 1" and "Nueva Ruta 3" present,
        ' it returns "Nueva Ruta 2". If all 65535 are taken, the loop leaves i at 65536 and
        ' that name is returned unchecked.
        For i = 1 To 65535
            nombreLibre = True
            For Each Ruta As Ruta In Lista
                If Ruta.Nombre = m_LeyendaNuevaRuta & " " & i.ToString Then
                    nombreLibre = False
                    Exit For
                End If
            Next
            If nombreLibre Then Exit For
        Next
        Return m_LeyendaNuevaRuta & " " & i.ToString
    End Function

    ''' <summary>
    ''' Dispara el evento para mostrar la ventana de configuracion de la ruta seleccionada.
    ''' </summary>
    Private Sub MIRuta_Propiedades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MIRuta_Propiedades.Click
        ' The form receives Not PermitirEdicion, so route properties remain viewable when
        ' AllowEdit is False.
        Dim FR As New FormRuta(SelectedRutaNodo.Entity, CarpetaPresentacion.GetPath(SelectedRutaNodo.Entity.Carpeta, "\"c), Not PermitirEdicion)
        If FR.ShowDialog = DialogResult.OK Then
            SelectedRutaNodo.Entity = FR.Ruta
            RaiseEvent OnRutaUpdated(SelectedRutaNodo.Entity)
        End If
    End Sub

    ''' <summary>
    ''' Usado para el resaltado del objeto en la lista alternativa.
    ''' </summary>
    Private Sub TreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        Dim SelectedNode As System.Windows.Forms.TreeNode = Me.TreeView.SelectedNode
        If SelectedNode Is Nothing Then Exit Sub
        If TypeOf SelectedNode Is CarpetaNodo Then
            RaiseEvent OnCarpetaSelected(DirectCast(SelectedNode, CarpetaNodo).Carpeta)
        ElseIf TypeOf SelectedNode Is RutaNodo Then
            RaiseEvent OnRutaSelected(DirectCast(SelectedNode, RutaNodo).Entity)
        End If
    End Sub

    ''' <summary>
    ''' Se dispara ante el click sobre la cruz del Header
    ''' </summary>
    ''' <remarks>Se usa para identificar que en el caso de ser un panel, el comportamiento es ocultarlo</remarks>
    Private Sub PB_Cruz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Cruz.Click
        On_CruzPushed()
    End Sub
    Public Event OnCruzPushed()
    ''' <summary>
    ''' Overridable so a derived control can react before or instead of raising OnCruzPushed.
    ''' </summary>
    Protected Overridable Sub On_CruzPushed()
        RaiseEvent OnCruzPushed()
    End Sub

    ''' <summary>
    ''' Muestra la cruz al entrar el mouse en el área de la cruz pulsada.
    ''' </summary>
    Private Sub PB_CruzPushed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_CruzPushed.MouseMove
        ' PB_Cruz and PB_CruzPushed overlap and swap on hover; only PB_Cruz handles the click.
        PB_Cruz.Show()
        PB_CruzPushed.Hide()
    End Sub

    ''' <summary>
    ''' Muestra la cruz pulsada al salir el mouse de sobre la cruz.
    ''' </summary>
    Private Sub PB_Cruz_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Cruz.MouseLeave
        PB_Cruz.Hide()
        PB_CruzPushed.Show()
    End Sub

#End Region

    'Actualizacion de rutas
#Region " Actualizar "

    ''' <summary>
    ''' Actualiza en el arbol el nodo de la ruta indicada.
    ''' </summary>
    ''' <param name="Entity">La Ruta con los datos actualizados.</param>
    Public Sub UpdateRuta(ByVal Entity As Ruta)
        ActualizarRuta(Entity)
    End Sub

    Private Sub ActualizarRuta(ByVal Entity As Ruta)
        Dim Nodo As System.Windows.Forms.TreeNode
        For Each Nodo In Me.TreeView.Nodes
            ActualizarRuta(Nodo, Entity)
        Next
    End Sub

    ''' <summary>
    ''' Busca la ruta dentro del nodo y la actualiza.
    ''' </summary>
    ''' <returns>True si se encontro y actualizo la ruta.</returns>
    Private Function ActualizarRuta(ByVal Nodo As System.Windows.Forms.TreeNode, ByVal Entity As Ruta) As Boolean
        If TypeOf Nodo Is CarpetaNodo Then
            For Each NodoHijo As System.Windows.Forms.TreeNode In Nodo.Nodes
                If ActualizarRuta(NodoHijo, Entity) Then
                    Return True
                End If
            Next
        ElseIf TypeOf Nodo Is RutaNodo Then
            Dim RN As RutaNodo = DirectCast(Nodo, RutaNodo)
            ' Routes match by their Ruta code. Recursion stops at the first match, and routes
            ' inside folders not yet loaded are not found.
            If RN.Entity.IdRuta = Entity.IdRuta Then
                RN.Entity = Entity
                Return True
            End If
            Return False
        End If
        ' Also reached for a FantasmaNodo, which is neither a folder nor a route.
        Return False
    End Function
#End Region

    'Arrastre y envio de rutas entre arboles
#Region " Drag & Drop "

    ''' <summary>
    ''' Inicia el arrastre de una ruta o de las rutas de una carpeta.
    ''' </summary>
    Private Sub TreeView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TreeView.ItemDrag
        If Not _DrapDropEnable Then Exit Sub
        Dim Nodo As System.Windows.Forms.TreeNode
        Dim CN As CarpetaNodo
        Dim Lista As ArrayList
        Dim RP As RutaPack
        Dim RN As RutaNodo
        If TypeOf e.Item Is CarpetaNodo Then
            CN = DirectCast(e.Item, CarpetaNodo)
            ' Loading first is required; an unloaded folder holds only its FantasmaNodo, and
            ' the pack would be empty. Only routes directly inside the folder are packed, not
            ' routes in subfolders.
            CN.CargarNodo()
            Lista = New ArrayList
            RP = New RutaPack
            For Each Nodo In CN.Nodes
                If TypeOf Nodo Is RutaNodo Then
                    RP.AddRuta(DirectCast(Nodo, RutaNodo).Entity, CN.Text)
                    Lista.Add(Nodo)
                End If
            Next
            If RP.RutaNotEmpty() Then
                ' While this flag is True, DragEnter on this same tree refuses the pack, so a
                ' route cannot be dropped back onto the tree it came from.
                LocalDrag = True
                ' DoDragDrop blocks until the drop ends. The source nodes are removed only
                ' when the target reports Move, so a cancelled or refused drop leaves the tree
                ' unchanged.
                If DoDragDrop(RP, DragDropEffects.Move) = DragDropEffects.Move Then
                    ' Nodes are removed after enumeration, through Lista, because removing
                    ' them while iterating CN.Nodes would change the collection being walked.
                    For Each RN In Lista
                        RN.Remove()
                    Next
                End If
                LocalDrag = False
            End If
        ElseIf TypeOf e.Item Is RutaNodo Then
            RN = DirectCast(e.Item, RutaNodo)
            RP = New RutaPack
            ' A route node's parent is always a CarpetaNodo, and its name goes into the pack
            ' with the route.
            RP.AddRuta(RN.Entity, RN.Parent.Text)
            LocalDrag = True
            If DoDragDrop(RP, DragDropEffects.Move) = DragDropEffects.Move Then
                RN.Remove()
            End If
            LocalDrag = False
        Else
            ' Other node types start a drag that allows no effect.
            DoDragDrop(e.Item, DragDropEffects.None)
        End If
    End Sub

    ''' <summary>
    ''' Acepta paquetes de rutas que provienen de otro arbol.
    ''' </summary>
    Private Sub TreeView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView.DragEnter
        ' LocalDrag is True only while this control's own DoDragDrop is running. The effect
        ' then stays None and the drop is refused.
        If LocalDrag Then Exit Sub
        If e.Data.GetDataPresent(GetType(RutaPack)) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' Agrega las rutas soltadas en sus carpetas.
    ''' </summary>
    Private Sub TreeView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView.DragDrop
        Dim RutaN As Ruta
        Dim RP As RutaPack
        Dim RN As RutaNodo
        If e.Data.GetDataPresent(GetType(RutaPack)) Then
            RP = DirectCast(e.Data.GetData(GetType(RutaPack)), RutaPack)
            For Each RutaN In RP.GetRutas
                RN = New RutaNodo(RutaN)
                ' The filter test matches the one in CarpetaNodo.CargarHijos and
                ' RecibirPaquete. Vencidas takes routes due today or earlier. ProxSemana takes
                ' routes due from today up to six days ahead: with today as day 0, a route due
                ' on day 6 passes and one due on day 7 does not. A route due today passes both
                ' filters.
                If (MTNodo.Todas Or (RutaN.ProximaInspeccion <= Today And MTNodo.Vencidas)) Or (MTNodo.ProxSemana And RutaN.ProximaInspeccion >= Today And RutaN.ProximaInspeccion < Today.AddDays(7)) Then
                    ' BuscarCarpeta returns Nothing when the route's folder node is not in
                    ' this tree, and the route is then not added here. When the
                    ' filter excludes a route it is not added here, yet the source still
                    ' removes it because Effect is set to Move below.
                    Dim Destino As CarpetaNodo = BuscarCarpeta(RutaN.Carpeta)
                    If Destino IsNot Nothing Then Destino.Nodes.Add(RN)
                End If
            Next
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' Busca en el arbol el nodo de la carpeta indicada.
    ''' </summary>
    ''' <param name="Carpeta">El codigo de la carpeta.</param>
    ''' <returns>El CarpetaNodo, o Nothing si no esta cargado.</returns>
    Private Function BuscarCarpeta(ByVal Carpeta As Integer) As CarpetaNodo
        Dim Encontrada As CarpetaNodo
        ' Every root is a CarpetaNodo, since ReCargarArbol adds only those.
        For Each CN As CarpetaNodo In Me.TreeView.Nodes
            Encontrada = BuscarCarpeta(CN, Carpeta)
            If Encontrada IsNot Nothing Then Return Encontrada
        Next
        Return Nothing
    End Function

    Private Function BuscarCarpeta(ByVal CN As CarpetaNodo, ByVal Carpeta As Integer) As CarpetaNodo
        If CN.Carpeta.Carpeta = Carpeta Then Return CN
        Dim Encontrada As CarpetaNodo
        For Each Nodo As System.Windows.Forms.TreeNode In CN.Nodes
            ' Only folder children are searched; route nodes cannot contain folders.
            If TypeOf Nodo Is CarpetaNodo Then
                Encontrada = BuscarCarpeta(DirectCast(Nodo, CarpetaNodo), Carpeta)
                If Encontrada IsNot Nothing Then Return Encontrada
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Output has the form "Secuencia) MachineName\PointName", with one MaquinaService call per
    ''' point.
    ''' </summary>
    Private Shared Function PuntoDeRutaToString(ByVal P As Punto) As String
        Return CStr(P.Secuencia) & ") " & MaquinaService.GetMaquina(P.Maquina).Nombre & "\" & P.Nombre
    End Function

    ''' <summary>
    ''' Agrega al arbol las rutas de un paquete recibido.
    ''' </summary>
    Public Sub RecibirPaquete(ByVal RP As RutaPack)
        Dim RutaN As Ruta
        Dim RN As RutaNodo
        For Each RutaN In RP.GetRutas
            RN = New RutaNodo(RutaN)
            ' BuscarCarpeta returns Nothing when the route's folder is not loaded here, and the
            ' route is then not added to the tree.
            If (MTNodo.Todas Or (RutaN.ProximaInspeccion <= Today And MTNodo.Vencidas)) Or (MTNodo.ProxSemana And RutaN.ProximaInspeccion >= Today And RutaN.ProximaInspeccion < Today.AddDays(7)) Then
                Dim Destino As CarpetaNodo = BuscarCarpeta(RutaN.Carpeta)
                If Destino IsNot Nothing Then Destino.Nodes.Add(RN)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Quita del arbol la ruta seleccionada (o las rutas de la carpeta seleccionada) y las devuelve en un paquete.
    ''' </summary>
    ''' <returns>El paquete de rutas, o Nothing si no hay nada seleccionado.</returns>
    Public Function EnviarPaquete() As RutaPack
        Dim Nodo As System.Windows.Forms.TreeNode
        Dim RN As RutaNodo
        Dim CN As CarpetaNodo
        Dim Lista As ArrayList
        Dim RP As RutaPack
        If TypeOf Me.TreeView.SelectedNode Is CarpetaNodo Then
            CN = DirectCast(Me.TreeView.SelectedNode, CarpetaNodo)
            ' Same loading rule as in ItemDrag. Here the nodes are removed with no
            ' confirmation from a receiver, and a folder with no routes still yields an empty
            ' pack, not Nothing.
            CN.CargarNodo()
            Lista = New ArrayList
            RP = New RutaPack
            For Each Nodo In CN.Nodes
                If TypeOf Nodo Is RutaNodo Then
                    RP.AddRuta(DirectCast(Nodo, RutaNodo).Entity, CN.Text)
                    Lista.Add(Nodo)
                End If
            Next
            For Each RN In Lista
                RN.Remove()
            Next
            Return RP
        End If
        If TypeOf Me.TreeView.SelectedNode Is RutaNodo Then
            RN = DirectCast(Me.TreeView.SelectedNode, RutaNodo)
            RP = New RutaPack
            RP.AddRuta(RN.Entity, RN.Parent.Text)
            RN.Remove()
            Return RP
        End If
        ' Reached when nothing is selected or the selection is neither a folder nor a route.
        Return Nothing
    End Function
#End Region

    'Constructor
#Region " New "
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub
#End Region

    'Clase base de los nodos del arbol
#Region " MTNodo "
    ''' <summary>
    ''' Clase base de los nodos del arbol de rutas, con carga diferida de hijos.
    ''' </summary>
    Private MustInherit Class MTNodo
        Inherits System.Windows.Forms.TreeNode

        Private _StateImageIndex As Integer
        Private _NodoCargado As Boolean
        Protected MustOverride Sub CargarHijos()

        'Filtros compartidos por todos los nodos
        Public Shared Todas As Boolean = True
        Public Shared Vencidas As Boolean = False
        Public Shared ProxSemana As Boolean = False
        Public Shared RutasCargadas As ArrayList = Nothing

        ''' <summary>
        ''' Crea el nodo; si tiene hijos agrega un nodo fantasma hasta que se carguen.
        ''' </summary>
        Public Sub New(ByVal TieneHijos As Boolean)
            ' The ghost child gives the node an expand marker before its real children are
            ' fetched. CargarNodo clears it on first load.
            If TieneHijos Then
                Nodes.Add(New FantasmaNodo)
                NodoCargado = False
            Else
                NodoCargado = True
            End If
        End Sub

        Public Property NodoCargado() As Boolean
            Get
                Return _NodoCargado
            End Get
            Set(ByVal Value As Boolean)
                _NodoCargado = Value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the TreeNode property. Setting it only stores the value, and nothing is
        ''' shown until MostrarStateImage runs.
        ''' </summary>
        Public Shadows Property StateImageIndex() As Integer
            Get
                Return _StateImageIndex
            End Get
            Set(ByVal Value As Integer)
                _StateImageIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' Muestra la imagen de estado del nodo y de sus hijos.
        ''' </summary>
        Public Sub MostrarStateImage()
            Dim N As MTNodo
            ' A node not yet added to a tree has TreeView Nothing, so this does nothing. Its
            ' state image is applied later, when the parent's CargarNodo calls this
            ' recursively.
            If TreeView IsNot Nothing Then
                For Each N In Nodes
                    N.MostrarStateImage()
                Next
                ' Children are set before the node itself. The value goes through
                ' TreeViewStateImages, because StateImageIndex is shadowed and never reaches
                ' the base TreeNode.
                DirectCast(TreeView, TreeViewStateImages).SetTreeNodeState(Me, StateImageIndex)
            End If
        End Sub

        ''' <summary>
        ''' Carga los hijos del nodo si todavia no fueron cargados.
        ''' </summary>
        Public Sub CargarNodo()
            ' Loads once per node. After that the children are only refreshed by rebuilding
            ' the whole tree in ReCargarArbol.
            If NodoCargado Then Exit Sub
            Nodes.Clear()
            CargarHijos()
            NodoCargado = True
            MostrarStateImage()
        End Sub
    End Class
#End Region

    'Nodo vacio usado hasta que se cargan los hijos
#Region " FantasmaNodo "
    Private Class FantasmaNodo
        Inherits MTNodo

        Public Sub New()
            ' A ghost is created already loaded, so it never adds a ghost of its own.
            MyBase.New(False)
        End Sub

        Protected Overrides Sub CargarHijos()
        End Sub
    End Class
#End Region

    'Clase interna que representa una carpeta del arbol
#Region " CarpetaNodo "
    ''' <summary>
    ''' Clase interna que representa una Carpeta del arbol de rutas.
    ''' </summary>
    Private Class CarpetaNodo
        Inherits MTNodo

        'Declaraciones
#Region " Propiedades "

        Private _Carpeta As CarpetaLiviana
        ''' <summary>
        ''' La carpeta asociada al CarpetaNodo.
        ''' </summary>
        ReadOnly Property Carpeta() As CarpetaLiviana
            Get
                Return _Carpeta
            End Get
        End Property
#End Region
        'Constructor
#Region " New "

        ''' <summary>
        ''' Crea el CarpetaNodo que representa una carpeta.
        ''' </summary>
        ''' <param name="Carpeta">La carpeta que representa el Nodo.</param>
        Public Sub New(ByVal Carpeta As CarpetaLiviana)
            MyBase.New(Carpeta.TieneHijos)
            Me._Carpeta = Carpeta
            ' 0 and 1 are the Imagenes.Carpeta and CarpetaSeleccionado positions.
            ImageIndex = 0
            SelectedImageIndex = 1
            Text = Me.Carpeta.Nombre
            StateImageIndex = StateImage.Ninguna
        End Sub
#End Region
        'Metodos
#Region " CargarHijos "
        Protected Overrides Sub CargarHijos()
            Dim RutaN As Ruta
            Dim CarpetaN As CarpetaLiviana
            For Each CarpetaN In CarpetaService.GetCarpetasLivianas(Carpeta.Carpeta)
                If MTNodo.Todas Then CarpetaN.TieneHijos = CarpetaService.TieneRutasOCarpetasHijas(CarpetaN.Carpeta)
                If MTNodo.ProxSemana Then CarpetaN.TieneHijos = CarpetaService.TieneRutasProxSemOCarpetasHijas(CarpetaN.Carpeta)
                If MTNodo.Vencidas Then CarpetaN.TieneHijos = CarpetaService.TieneRutasVencidasOCarpetasHijas(CarpetaN.Carpeta)
                Nodes.Add(New CarpetaNodo(CarpetaN))
            Next
            For Each RutaN In RutaService.GetRutasDeCarpeta(Carpeta.Carpeta)
                ' Same filter as in TreeView_DragDrop, followed by the RutasQuitadas exclusion
                ' by route code.
                If (MTNodo.Todas Or (RutaN.ProximaInspeccion <= Today And MTNodo.Vencidas)) Or (MTNodo.ProxSemana And RutaN.ProximaInspeccion >= Today And RutaN.ProximaInspeccion < Today.AddDays(7)) Then
                    Dim nR As RutaNodo
                    If MTNodo.RutasCargadas IsNot Nothing Then
                        If Not MTNodo.RutasCargadas.Contains(RutaN.IdRuta) Then
                            nR = New RutaNodo(RutaN)
                            Nodes.Add(nR)
                        End If
                    Else
                        nR = New RutaNodo(RutaN)
                        Nodes.Add(nR)
                    End If
                End If
            Next
        End Sub
#End Region
    End Class
#End Region

    'Clase interna que representa a una ruta del arbol
#Region " RutaNodo "
    ''' <summary>
    ''' Clase interna que representa una Ruta del arbol de rutas.
    ''' </summary>
    Private Class RutaNodo
        Inherits MTNodo
        'Variables
        Private Ruta As Ruta

        'Metodos
        Private Sub SetImage()
            StateImageIndex = StateImage.Ninguna
            ' Uses > Today, so a route due today gets the overdue images even though the
            ' ProxSemana filter includes it.
            If Ruta.ProximaInspeccion > Today Then
                ImageIndex = Imagenes.Ruta
                SelectedImageIndex = Imagenes.RutaSeleccionada
            Else
                ImageIndex = Imagenes.RutaVencida
                SelectedImageIndex = Imagenes.RutaVencidaSeleccionada
            End If
            MostrarStateImage()
        End Sub
        'Propiedades

        ''' <summary>
        ''' Obtiene o establece la Ruta de un nodo del arbol.
        ''' </summary>
        Property Entity() As Ruta
            Get
                Return Ruta
            End Get
            Set(ByVal Value As Ruta)
                Ruta = Value
                ' Nothing is stored, but Text and the images keep their previous values.
                If Value Is Nothing Then Exit Property
                Text = Ruta.Nombre
                SetImage()
            End Set
        End Property

        'Metodos
        ''' <summary>
        ''' La carga de onjetos internos. Ojo: El RutaNodo no tiene hijos.
        ''' </summary>
        Protected Overrides Sub CargarHijos()
        End Sub

        'Constructores
        ''' <summary>
        ''' Crea un nueva instancia de la RutaNodo interna.
        ''' </summary>
        ''' <param name="Entity">La Ruta que representa el nodo.</param>
        Public Sub New(ByVal Entity As Ruta)
            MyBase.New(False)
            Ruta = Entity
            Text = Ruta.Nombre
            SetImage()
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' Values are indexes into IL_Nodos, so their order must match the images in that list.
    ''' </summary>
    Private Enum Imagenes
        Carpeta = 0
        CarpetaSeleccionado = 1
        Ruta = 2
        RutaSeleccionada = 3
        RutaVencida = 4
        RutaVencidaSeleccionada = 5
        Vertical = 6
        VerticalSeleccionado = 7
        Horizontal = 8
        HorizontalSeleccionado = 9
        Axial = 10
        AxialSeleccionado = 11
        Corriente = 12
        CorrienteSeleccionado = 13
        Fase = 14
        FaseSeleccionado = 15
        Temperatura = 16
        TemperaturaSeleccionado = 17
        Espectro = 18
        EspectroSeleccionado = 19
        FDO = 20
        FDOSeleccionado = 21
    End Enum

    ''' <summary>
    ''' Values are indexes into IL_State, so their order must match the images in that list.
    ''' </summary>
    Private Enum StateImage
        Ninguna = 0
        Rojo = 1
        Amarillo = 2
        Verde = 3
        Transparente = 4
        NoDefinido = 5
        LineaPunteada = 6
    End Enum

End Class
