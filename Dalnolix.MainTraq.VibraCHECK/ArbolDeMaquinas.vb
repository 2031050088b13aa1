' A user control that shows folders and machines as a tree that loads its levels on demand. A
' filter shows either all machines or only those in warning or alarm, and machines can move
' between trees by drag and drop or by package calls. Every node derives from MTNodo. A node that
' has children starts with a placeholder child, and the first CargarNodo call replaces it with
' real children read from the services. The filter flags and the list of left-out machine ids are
' Shared fields of MTNodo, so every node and every instance of this control reads the same values.
' Selecting a node raises an event with its lightweight entity, and right-clicking a machine opens
' the machine menu.
#Region " Imports "

Imports System.ComponentModel
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.Presentacion.CarpetaPresentacion
Imports Dalnolix.MainTraq.Presentacion.MaquinaPresentacion
Imports Dalnolix.MainTraq.Presentacion.PuntoPresentacion
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Service.PuntoService
Imports Dalnolix.MainTraq.Service.MaquinaService
Imports Dalnolix.MainTraq.Service.CarpetaService
Imports Dalnolix.MainTraq.Entity.Enu.Estado
Imports Dalnolix.MainTraq.Entity


#End Region

Public Class ArbolDeMaquinas

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub BorrarNodos(ByVal Nodo As ArbolDeMaquinas.MTNodo)
        For Each MTN As ArbolDeMaquinas.MTNodo In Nodo.Nodes
            BorrarNodos(MTN)
        Next
    End Sub

#Region " Filtrado de Maquinas "

    ''' <summary>
    ''' Index 0 shows all machines and index 1 only machines in alarm. Any other index clears both
    ''' Shared flags, so the reload adds folders but no machines, and root folders keep the
    ''' TieneHijos value the service returned.
    ''' </summary>
    Private Sub CB_Filtro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Filtro.SelectedIndexChanged
        ArbolDeMaquinas.MTNodo.Todas = (CB_Filtro.SelectedIndex = 0)
        ArbolDeMaquinas.MTNodo.EnAlarma = (CB_Filtro.SelectedIndex = 1)
        ReCargarArbol()
    End Sub

    ''' <summary>
    ''' The member order gives the numbers 0 to 6 that are passed as state image indexes, so
    ''' reordering the members changes which image each state shows.
    ''' </summary>
    Private Enum StateImage
        Ninguna
        Rojo
        Amarillo
        Verde
        Transparente
        NoDefinido
        LineaPunteada
    End Enum
    ''' <summary>
    ''' These values are used as ImageIndex and SelectedImageIndex, each kind followed by its
    ''' selected variant: Carpeta is 0 and CarpetaSeleccionado is 1, Maquina is 2 and
    ''' MaquinaSeleccionado is 3.
    ''' </summary>
    Private Enum Imagenes
        Carpeta
        CarpetaSeleccionado
        Maquina
        MaquinaSeleccionado
        Vertical
        VerticalSeleccionado
        Horizontal
        HorizontalSeleccionado
        Axial
        AxialSeleccionado
        Corriente
        CorrienteSeleccionado
        Fase
        FaseSeleccionado
        Temperatura
        TemperaturaSeleccionado
        Espectro
        EspectroSeleccionado
        FDO
        FDOSeleccionado
    End Enum
    ''' <summary>
    ''' Exposes the Shared id list that CarpetaNodo.CargarHijos checks with Contains against each
    ''' machine's Maquina value. Ids in the list are left out of any folder loaded afterwards, while
    ''' folders that are already loaded keep their nodes. Nothing means no machine is left out.
    ''' </summary>
    Public Property MaquinasQuitadas() As ArrayList
        Get
            Return MTNodo.MaquinasCargadas
        End Get
        Set(ByVal Value As ArrayList)
            MTNodo.MaquinasCargadas = Value
        End Set
    End Property

#End Region

#Region " Persistencia de Estado "

    Private SelectedCarpetaNodo As CarpetaNodo
    ''' <summary>
    ''' Set by a right-click on a machine node and read by the machine properties item, so the menu
    ''' acts on the node that was clicked rather than on the selected node.
    ''' </summary>
    Private SelectedMaquinaNodo As MaquinaNodo


#End Region

#Region " CargarArbol() "

    Public Sub CargarArbol()
        ' The reload happens through CB_Filtro_SelectedIndexChanged, or directly when the filter
        ' already shows all machines; otherwise this line also resets the filter to all machines.
        If CB_Filtro.SelectedIndex = 0 Then
            ReCargarArbol()
        Else
            CB_Filtro.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree from the root folders. BeginUpdate and EndUpdate stop repainting
    ''' while nodes are cleared and added. The control needs a parent when this runs, because the
    ''' parent's cursor is set as well.
    ''' </summary>
    Private Sub ReCargarArbol()
        Me.Cursor = Cursors.WaitCursor
        Me.Parent.Cursor = Cursors.WaitCursor
        TreeView.BeginUpdate()
        TreeView.Nodes.Clear()

        For Each C As CarpetaLiviana In CarpetaService.GetCarpetasLivianasRaices()
            ' With Todas set, any child counts. With EnAlarma set, the alarm-specific check
            ' decides, so a folder holding only normal machines gets no expand mark.
            If MTNodo.Todas Then
                C.TieneHijos = CarpetaService.TieneMaquinasOCarpetasHijas(C.Carpeta)
            End If
            If MTNodo.EnAlarma Then
                C.TieneHijos = CarpetaService.TieneMaquinasEnAlarmaOCarpetasHijas(C.Carpeta)
            End If
            Dim CN As New CarpetaNodo(C)
            ' Each root node is added to the TreeView before CargarNodo runs, because
            ' MostrarStateImage does nothing while a node has no TreeView. Loading at once means
            ' the first level under each root exists before the user expands anything.
            TreeView.Nodes.Add(CN)
            CN.CargarNodo()
        Next

        TreeView.EndUpdate()
        Me.Cursor = Cursors.Default
        Me.Parent.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads one level ahead. The expanding node loads its children, then each child loads its own,
    ''' so every child shows an expand mark only if it really has children. Nodes that are already
    ''' loaded return at once because NodoCargado is True.
    ''' </summary>
    Private Sub TreeView_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView.BeforeExpand
        Dim NodoMotor As MTNodo
        If TypeOf e.Node Is ArbolDeMaquinas.MTNodo Then
            Me.Cursor = Cursors.WaitCursor
            Me.Parent.Cursor = Cursors.WaitCursor

            DirectCast(e.Node, ArbolDeMaquinas.MTNodo).CargarNodo()

            For Each NodoMotor In e.Node.Nodes
                NodoMotor.CargarNodo()
            Next

            Me.Cursor = Cursors.Default
            Me.Parent.Cursor = Cursors.Default
        End If
    End Sub


#End Region

#Region " MenuContextual "

    ''' <summary>
    ''' Passes through to the menu item's Text so the designer can localize the context menu from
    ''' outside the control.
    ''' </summary>
    <Localizable(True)> Public Property MI_PropiedadesAnalisis_Text() As String
        Get
            Return MI_PropiedadesAnalisis.Text
        End Get
        Set(ByVal Value As String)
            MI_PropiedadesAnalisis.Text = Value
        End Set
    End Property

    <Localizable(True)> Public Property MI_PropiedadesPunto_Text() As String
        Get
            Return MI_PropiedadesPunto.Text
        End Get
        Set(ByVal Value As String)
            MI_PropiedadesPunto.Text = Value
        End Set
    End Property

    <Localizable(True)> Public Property MI_PropiedadesMaquina_Text() As String
        Get
            Return MI_PropiedadesMaquina.Text
        End Get
        Set(ByVal Value As String)
            MI_PropiedadesMaquina.Text = Value
        End Set
    End Property


    ''' <summary>
    ''' One handler covers clicks on the node text, its image and its state image. Only right-clicks
    ''' on machine nodes act; folder and placeholder nodes are ignored. The menu opens at the mouse
    ''' position in TreeView coordinates.
    ''' </summary>
    Private Sub TreeView_MouseUpOnNode(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Nodo As System.Windows.Forms.TreeNode) Handles TreeView.MouseUpOnImage, TreeView.MouseUpOnNode, TreeView.MouseUpOnStateImage
        If e.Button = MouseButtons.Right Then
            If Not TypeOf Nodo Is ArbolDeMaquinas.CarpetaNodo Then
                If TypeOf Nodo Is ArbolDeMaquinas.MaquinaNodo Then
                    SelectedMaquinaNodo = DirectCast(Nodo, ArbolDeMaquinas.MaquinaNodo)
                    CM_Maquina.Show(TreeView, New System.Drawing.Point(e.X, e.Y))
                End If
            End If
        End If
    End Sub
    Private Sub MI_PropiedadesMaquina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_PropiedadesMaquina.Click
        ' Passes the machine id, Maquina.Maquina, of the node remembered at the right-click,
        ' together with True, to the presentation layer.
        MaquinaPresentacion.ShowProperty(Me.SelectedMaquinaNodo.Maquina.Maquina, True)
    End Sub
    Private Sub MI_PropiedadesPunto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_PropiedadesPunto.Click

    End Sub
    Private Sub MI_PropiedadesAnalisis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_PropiedadesAnalisis.Click
    End Sub

#End Region

#Region " Eventos del Control "

    Public Event OnCarpetaSelected(ByVal Carpeta As CarpetaLiviana)
    Public Event OnMaquinaSelected(ByVal Maquina As MaquinaLiviana)
    Public Event OnPuntoSelected(ByVal Punto As PuntoLiviano)
    Public Event OnAnalisisSelected(ByVal Analisis As Analisis)

    ''' <summary>
    ''' Folder nodes raise OnCarpetaSelected with their CarpetaLiviana, and machine nodes raise
    ''' OnMaquinaSelected with their MaquinaLiviana; a placeholder node raises nothing.
    ''' </summary>
    Private Sub TreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        Dim NodoSeleccionado As System.Windows.Forms.TreeNode = TreeView.SelectedNode
        If Not NodoSeleccionado Is Nothing Then
            If TypeOf NodoSeleccionado Is ArbolDeMaquinas.CarpetaNodo Then
                RaiseEvent OnCarpetaSelected(CType(NodoSeleccionado, ArbolDeMaquinas.CarpetaNodo).Carpeta)
            ElseIf TypeOf NodoSeleccionado Is ArbolDeMaquinas.MaquinaNodo Then
                RaiseEvent OnMaquinaSelected(CType(NodoSeleccionado, ArbolDeMaquinas.MaquinaNodo).Maquina)
            End If
        End If
    End Sub


#End Region

#Region " Informacion del Control "

    <Localizable(True)> Public Property SubTitulo() As String
        Get
            Return Me.L_Filtrado.Text
        End Get
        Set(ByVal Value As String)
            Me.L_Filtrado.Text = Value
        End Set
    End Property

#End Region

#Region " Cruz "

    Private Sub PB_Cruz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Cruz.Click
        Me.On_CruzPushed()
    End Sub
    ''' <summary>
    ''' Because this is Protected Overridable, a derived control can react to the cross before
    ''' raising OnCruzPushed, or instead of raising it.
    ''' </summary>
    Protected Overridable Sub On_CruzPushed()
        RaiseEvent OnCruzPushed()
    End Sub

    ''' <summary>
    ''' PB_CruzPushed is the resting image. Moving over it swaps in PB_Cruz, and leaving PB_Cruz
    ''' swaps back, so only one of the two images is visible at a time and they act as a hover
    ''' effect.
    ''' </summary>
    Private Sub PB_CruzPushed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_CruzPushed.MouseMove
        Me.PB_Cruz.Show()
        Me.PB_CruzPushed.Hide()
    End Sub

    Private Sub PB_Cruz_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Cruz.MouseLeave
        Me.PB_Cruz.Hide()
        Me.PB_CruzPushed.Show()
    End Sub
    Public Event OnCruzPushed()

    Private _CruzVisible As Boolean = True
    ''' <summary>
    ''' True shows the resting image, PB_CruzPushed, and leaves PB_Cruz to the hover swap. False
    ''' hides both images, so neither the hover nor the click can be reached.
    ''' </summary>
    Public Property CruzVisible() As Boolean
        Get
            Return Me._CruzVisible
        End Get
        Set(ByVal Value As Boolean)
            Me._CruzVisible = Value
            If Me._CruzVisible Then
                Me.PB_Cruz.Visible = False
                Me.PB_CruzPushed.Visible = True
            Else
                Me.PB_Cruz.Visible = False
                Me.PB_CruzPushed.Visible = False
            End If
        End Set
    End Property

#End Region

#Region " Header "

    <Localizable(True)> Public Property HeaderText() As String
        Get
            Return Me.L_Header.Text
        End Get
        Set(ByVal Value As String)
            Me.L_Header.Text = Value
        End Set
    End Property
    Public Property HeaderVisible() As Boolean
        Get
            Return Me.P_Header.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.P_Header.Visible = Value
        End Set
    End Property

#End Region

#Region " Drag&Drop "

    ''' <summary>
    ''' True only while DoDragDrop runs from this control's ItemDrag, so DragEnter offers no Move
    ''' for drags that start here and the tree is not a drop target for its own nodes.
    ''' </summary>
    Private LocalDrag As Boolean = False
    ''' <summary>
    ''' When False, ItemDrag returns at once and no drag starts from this tree, but drops into the
    ''' tree are still accepted.
    ''' </summary>
    Private _DrapDropEnable As Boolean = True

    ' Begins a drag-and-drop operation in the TreeView control.
    '
    Private Sub TreeView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TreeView.ItemDrag

        If Not _DrapDropEnable Then Exit Sub

        Dim myNodo As TreeNode
        ' A folder drag first loads the folder so that its machine children exist. It then packs
        ' only the direct machine children; subfolders and their machines are not included.
        If TypeOf e.Item Is ArbolDeMaquinas.CarpetaNodo Then
            Dim myCarpetaNodo As ArbolDeMaquinas.CarpetaNodo = DirectCast(e.Item, ArbolDeMaquinas.CarpetaNodo)
            myCarpetaNodo.CargarNodo()
            Dim MP As New MaquinaPack
            Dim Nodos As New ArrayList
            For Each myNodo In myCarpetaNodo.Nodes
                If TypeOf myNodo Is ArbolDeMaquinas.MaquinaNodo Then
                    ' Each machine is fetched in full by id through GetMaquina, and the folder's
                    ' display text is the second argument to AddMaquina.
                    MP.AddMaquina(GetMaquina(DirectCast(myNodo, ArbolDeMaquinas.MaquinaNodo).Maquina.Maquina), myCarpetaNodo.Text)
                    Nodos.Add(myNodo)
                End If
            Next
            ' Nothing is dragged when the folder has no machine children. Nodes are removed only
            ' when the target reports Move, so a cancelled or refused drop leaves the tree
            ' unchanged. The saved list is used because removing nodes while enumerating Nodes
            ' would change the collection.
            If True = MP.MaquinaNotEmpty Then
                LocalDrag = True
                If Me.DoDragDrop(MP, DragDropEffects.Move) = DragDropEffects.Move Then
                    For Each myNodo In Nodos
                        DirectCast(myNodo, ArbolDeMaquinas.MTNodo).Remove()
                    Next
                End If
                LocalDrag = False
            End If

        ElseIf TypeOf e.Item Is ArbolDeMaquinas.MaquinaNodo Then
            Dim myMaquinaNodo As ArbolDeMaquinas.MaquinaNodo = DirectCast(e.Item, ArbolDeMaquinas.MaquinaNodo)
            Dim MP As New MaquinaPack
            ' Machine nodes are only ever added under folder nodes in this control, so Parent is
            ' set and its text is the folder name.
            MP.AddMaquina(GetMaquina(myMaquinaNodo.Maquina.Maquina), myMaquinaNodo.Parent.Text)
            LocalDrag = True
            If Me.DoDragDrop(MP, DragDropEffects.Move) = DragDropEffects.Move Then
                myMaquinaNodo.Remove()
            End If
            LocalDrag = False
        Else
            ' Any other node, such as the placeholder, starts a drag that allows no effect.
            Me.DoDragDrop(e.Item, DragDropEffects.None)
        End If

    End Sub

    ' Allows a tree to be a target of a drop operation.
    '
    Private Sub TreeView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView.DragEnter
        If LocalDrag Then Exit Sub
        'Validar un Paquete de Maquinas
        If LocalDrag Then Exit Sub
        ' Only a MaquinaPack payload is accepted; anything else keeps the default effect None, so
        ' the drop is refused.
        If e.Data.GetDataPresent(GetType(MaquinaPack)) Then
            e.Effect = DragDropEffects.Move
        End If

    End Sub


    ' Implements the logic of a drop operation on a TreeView control.
    '
    Private Sub TreeView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView.DragDrop
        'Recibir Maquinas

        If e.Data.GetDataPresent(GetType(MaquinaPack)) Then
            Dim MP As MaquinaPack = DirectCast(e.Data.GetData(GetType(MaquinaPack)), MaquinaPack)

            Dim M As Maquina
            For Each M In MP.GetMaquinas
                Dim ML As New MaquinaLiviana
                ML.Carpeta = M.Carpeta
                ML.Estado = M.Estado
                ML.Maquina = M.IdMaquina
                ML.Nombre = M.Nombre
                ' TieneHijos comes from the point service, but MaquinaNodo passes False to its
                ' base, so a machine node never gets a placeholder child.
                ML.TieneHijos = GetPuntosLivianos(M.IdMaquina).Count > 0
                Dim MN As New MaquinaNodo(ML)
                ' VB gives And priority over Or, so this reads Todas Or ((Peligro Or
                ' Alarma) And EnAlarma). The alarm filter keeps warnings too and leaves
                ' out NoDefinido and Normal machines. Machines left out here still get Move
                ' below, so the source removes them anyway.
                If ArbolDeMaquinas.MTNodo.Todas = True Or (ML.Estado = Peligro Or ML.Estado = Alarma) And ArbolDeMaquinas.MTNodo.EnAlarma Then
                    ' The drop point is ignored; each machine goes under the folder whose id
                    ' equals M.Carpeta. If that folder is not a loaded node of this tree,
                    ' the machine is not added here. If that
                    ' folder was never expanded, its first CargarNodo clears Nodes and reloads
                    ' from the service, so this node does not survive.
                    Dim CN As ArbolDeMaquinas.CarpetaNodo = BuscarCarpeta(M.Carpeta)
                    If Not CN Is Nothing Then
                        CN.Nodes.Add(MN)
                        ' Adding the node first gives it a TreeView, which MostrarStateImage
                        ' requires. The state image index itself was chosen from Estado in the
                        ' MaquinaNodo constructor.
                        MN.MostrarStateImage()
                        TreeView.SetTreeNodeState(MN, MN.StateImageIndex)
                    End If
                End If
            Next


            ' Sets Move as the effect for this drop, matching what DragEnter offered, so ItemDrag
            ' on the source tree sees Move and removes its nodes.
            e.Effect = DragDropEffects.Move
        End If

    End Sub


    ''' <summary>
    ''' Searches each root depth-first and returns the first folder whose id matches, so with
    ''' duplicate ids the one earliest in tree order wins. Only nodes already in the tree are
    ''' searched, so folders that were never loaded are not reached.
    ''' </summary>
    Private Function BuscarCarpeta(ByVal Carpeta As Integer) As ArbolDeMaquinas.CarpetaNodo
        For Each CN As ArbolDeMaquinas.CarpetaNodo In Me.TreeView.Nodes
            Dim resu As ArbolDeMaquinas.CarpetaNodo = BuscarCarpeta(CN, Carpeta)
            If Not resu Is Nothing Then Return resu
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Checks the node itself before its children, and recurses only into folder children, skipping
    ''' machine and placeholder nodes.
    ''' </summary>
    Private Function BuscarCarpeta(ByVal CN As ArbolDeMaquinas.CarpetaNodo, ByVal Carpeta As Integer) As ArbolDeMaquinas.CarpetaNodo
        If CN.Carpeta.Carpeta = Carpeta Then Return CN
        For Each N As TreeNode In CN.Nodes
            If TypeOf N Is ArbolDeMaquinas.CarpetaNodo Then
                Dim resu As ArbolDeMaquinas.CarpetaNodo = BuscarCarpeta(DirectCast(N, ArbolDeMaquinas.CarpetaNodo), Carpeta)
                If Not resu Is Nothing Then Return resu
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds a package obtained without drag and drop, for example from EnviarPaquete on another
    ''' tree. It uses the same filter and folder lookup as TreeView_DragDrop, so machines whose
    ''' folder is not loaded here are not shown.
    ''' </summary>
    Public Sub RecibirPaquete(ByVal MP As MaquinaPack)
        Dim M As Maquina
        For Each M In MP.GetMaquinas
            Dim ML As New MaquinaLiviana
            ML.Carpeta = M.Carpeta
            ML.Estado = M.Estado
            ML.Maquina = M.IdMaquina
            ML.Nombre = M.Nombre
            ML.TieneHijos = GetPuntosLivianos(M.IdMaquina).Count > 0
            Dim MN As New MaquinaNodo(ML)
            If ArbolDeMaquinas.MTNodo.Todas = True Or (ML.Estado = Peligro Or ML.Estado = Alarma) And ArbolDeMaquinas.MTNodo.EnAlarma Then
                Dim CN As ArbolDeMaquinas.CarpetaNodo = BuscarCarpeta(M.Carpeta)
                If Not CN Is Nothing Then
                    CN.Nodes.Add(MN)
                    MN.MostrarStateImage()
                    TreeView.SetTreeNodeState(MN, MN.StateImageIndex)
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Packs the selected folder's direct machine children, or the selected machine, and removes
    ''' those nodes from this tree at once, since no drop target confirms a Move. It returns Nothing
    ''' when the selection is neither kind or the folder has no machine children.
    ''' </summary>
    Public Function EnviarPaquete() As MaquinaPack
        If TypeOf TreeView.SelectedNode Is ArbolDeMaquinas.CarpetaNodo Then
            Dim myCarpetaNodo As ArbolDeMaquinas.CarpetaNodo = CType(TreeView.SelectedNode, ArbolDeMaquinas.CarpetaNodo)
            Dim myNodo As TreeNode
            myCarpetaNodo.CargarNodo()
            Dim MP As New MaquinaPack
            Dim Nodos As New ArrayList
            For Each myNodo In myCarpetaNodo.Nodes
                If TypeOf myNodo Is ArbolDeMaquinas.MaquinaNodo Then
                    MP.AddMaquina(GetMaquina(DirectCast(myNodo, ArbolDeMaquinas.MaquinaNodo).Maquina.Maquina), myCarpetaNodo.Text)
                    Nodos.Add(myNodo)
                End If
            Next
            If True = MP.MaquinaNotEmpty Then
                For Each myNodo In Nodos
                    DirectCast(myNodo, ArbolDeMaquinas.MTNodo).Remove()
                Next
                Return MP
            End If
        ElseIf TypeOf TreeView.SelectedNode Is ArbolDeMaquinas.MaquinaNodo Then
            Dim myMaquinaNodo As ArbolDeMaquinas.MaquinaNodo = CType(TreeView.SelectedNode, ArbolDeMaquinas.MaquinaNodo)
            Dim MP As New MaquinaPack
            MP.AddMaquina(GetMaquina(myMaquinaNodo.Maquina.Maquina), myMaquinaNodo.Parent.Text)
            myMaquinaNodo.Remove()
            Return MP
        End If
    End Function

    Public Property DrapDropEnable() As Boolean
        Get
            Return Me._DrapDropEnable
        End Get
        Set(ByVal Value As Boolean)
            Me._DrapDropEnable = Value
        End Set
    End Property

#End Region

#Region " Clases "

    ''' <summary>
    ''' Base class for every node of this tree. A node with children starts with one FantasmaNodo,
    ''' so the TreeView draws an expand mark, and NodoCargado is False. A node without children is
    ''' marked as loaded, so CargarNodo never queries the services for it.
    ''' </summary>
    Private MustInherit Class MTNodo
        Inherits TreeNode
        Public Sub New(ByVal TieneHijos As Boolean)
            If TieneHijos Then
                Me.Nodes.Add(New ArbolDeMaquinas.FantasmaNodo)
                Me.NodoCargado = False
            Else
                Me.NodoCargado = True ' No lo cargo cuando Expanda ni tengo que ir a buscarle los Hijos
            End If
        End Sub
        ''' <summary>
        ''' The Shared filter flags are set together by CB_Filtro and read by every node when it
        ''' loads children, so they apply to all trees of this type in the process.
        ''' </summary>
        Public Shared Todas As Boolean = True
        Public Shared EnAlarma As Boolean = False
        ''' <summary>
        ''' Nothing here means no machine is left out; the list is filled from outside through
        ''' MaquinasQuitadas.
        ''' </summary>
        Public Shared MaquinasCargadas As ArrayList = Nothing
        Private _NodoCargado As Boolean
        Public Property NodoCargado() As Boolean
            Get
                Return Me._NodoCargado
            End Get
            Set(ByVal Value As Boolean)
                Me._NodoCargado = Value
            End Set
        End Property
        Private _StateImageIndex As Integer
        Public Property StateImageIndex() As Integer
            Get
                Return Me._StateImageIndex
            End Get
            Set(ByVal Value As Integer)
                Me._StateImageIndex = Value
            End Set
        End Property
        ''' <summary>
        ''' Applies state images from the bottom up, children first and then this node. It does
        ''' nothing until the node is in a TreeView, which must be a TreeViewStateImages for the
        ''' cast to succeed. Placeholder children keep index 0, which is StateImage.Ninguna.
        ''' </summary>
        Public Sub MostrarStateImage()
            If Not Me.TreeView Is Nothing Then
                For Each MTN As ArbolDeMaquinas.MTNodo In Me.Nodes
                    MTN.MostrarStateImage()
                Next
                CType(Me.TreeView, TreeViewStateImages).SetTreeNodeState(Me, Me.StateImageIndex)
            End If
        End Sub
        ''' <summary>
        ''' Runs only once per node. It clears the placeholder, lets the subclass add the real
        ''' children, marks the node loaded and applies state images. Because the node stays loaded,
        ''' a later change to the filter or to MaquinasQuitadas reaches it only after ReCargarArbol.
        ''' </summary>
        Public Sub CargarNodo()
            If Not Me.NodoCargado Then
                Me.Nodes.Clear()
                Me.CargarHijos()
                Me.NodoCargado = True
                Me.MostrarStateImage()
            End If
        End Sub
        Protected MustOverride Sub CargarHijos()
    End Class

    ''' <summary>
    ''' The placeholder child is built with False, so it counts as loaded and never loads anything.
    ''' </summary>
    Private Class FantasmaNodo
        Inherits MTNodo
        Public Sub New()
            MyBase.New(False)
        End Sub

        Protected Overrides Sub CargarHijos()

        End Sub
    End Class

    Private Class CarpetaNodo
        Inherits MTNodo
        Private WithEvents Events As CarpetaEvents = CarpetaPresentacion.Events
        ''' <summary>
        ''' Folders start with StateImage.Ninguna; only machine nodes get a colour.
        ''' </summary>
        Public Sub New(ByVal Carpeta As CarpetaLiviana)
            MyBase.New(Carpeta.TieneHijos)
            _Carpeta = Carpeta
            Me.ImageIndex = Imagenes.Carpeta
            Me.SelectedImageIndex = Imagenes.CarpetaSeleccionado
            Me.Text = Me.Carpeta.Nombre
            Me.StateImageIndex = StateImage.Ninguna
        End Sub
        Private _Carpeta As CarpetaLiviana
        Public ReadOnly Property Carpeta() As CarpetaLiviana
            Get
                Return Me._Carpeta
            End Get
        End Property

        ''' <summary>
        ''' Adds subfolders first and machines second, so folders are listed above machines.
        ''' Subfolder TieneHijos follows the same filter rule as the root folders in ReCargarArbol.
        ''' </summary>
        Protected Overrides Sub CargarHijos()
            For Each C As CarpetaLiviana In GetCarpetasLivianas(Me.Carpeta.Carpeta)
                If MTNodo.Todas Then
                    C.TieneHijos = CarpetaService.TieneMaquinasOCarpetasHijas(C.Carpeta)
                End If
                If MTNodo.EnAlarma Then
                    C.TieneHijos = CarpetaService.TieneMaquinasEnAlarmaOCarpetasHijas(C.Carpeta)
                End If
                Me.Nodes.Add(New ArbolDeMaquinas.CarpetaNodo(C))
            Next
            For Each M As MaquinaLiviana In GetMaquinasLivianas(Me.Carpeta.Carpeta)
                If (ArbolDeMaquinas.MTNodo.Todas = True) Or (M.Estado = Peligro Or M.Estado = Alarma) And ArbolDeMaquinas.MTNodo.EnAlarma Then
                    ' A machine that passes the filter is still left out when its id is in
                    ' MaquinasCargadas.
                    If Not ArbolDeMaquinas.MTNodo.MaquinasCargadas Is Nothing Then
                        If Not ArbolDeMaquinas.MTNodo.MaquinasCargadas.Contains(M.Maquina) Then
                            Me.Nodes.Add(New ArbolDeMaquinas.MaquinaNodo(M))
                        End If
                    Else
                        Me.Nodes.Add(New ArbolDeMaquinas.MaquinaNodo(M))
                    End If
                End If
            Next
        End Sub
    End Class

    Private Class MaquinaNodo
        Inherits MTNodo
        Private WithEvents Events As MaquinasEvents = MaquinaPresentacion.Events
        Private _Maquina As MaquinaLiviana
        ''' <summary>
        ''' Machine nodes pass False to the base, so they never get a placeholder or children.
        ''' Estado picks the colour: NoDefinido maps to NoDefinido, Normal to Verde, Alarma to
        ''' Amarillo and Peligro to Rojo. Any other value leaves index 0, which is Ninguna.
        ''' </summary>
        Public Sub New(ByVal ML As Entity.MaquinaLiviana)
            MyBase.New(False)
            _Maquina = ML
            Me.Text = ML.Nombre
            Me.ImageIndex = Imagenes.Maquina
            Me.SelectedImageIndex = Imagenes.MaquinaSeleccionado

            Select Case ML.Estado
                Case NoDefinido
                    Me.StateImageIndex = ArbolDeMaquinas.StateImage.NoDefinido
                Case Normal
                    Me.StateImageIndex = ArbolDeMaquinas.StateImage.Verde
                Case Alarma
                    Me.StateImageIndex = ArbolDeMaquinas.StateImage.Amarillo
                Case Peligro
                    Me.StateImageIndex = ArbolDeMaquinas.StateImage.Rojo
            End Select

            ' The node is not yet in a tree at this point, so this call has no effect; callers
            ' apply the state image after adding the node.
            Me.MostrarStateImage()

        End Sub

        Protected Overrides Sub CargarHijos()

        End Sub

        Public ReadOnly Property Maquina() As MaquinaLiviana
            Get
                Return Me._Maquina
            End Get
        End Property
    End Class


#End Region

End Class
