' A tree control that shows folders, machines and measurement points, and under each point either
' its measured variables or its spectrum or waveform analyses, depending on the mode held in
' Funcionalidad. Nodes with children start with a placeholder child and fill themselves only when
' expanded, through BeforeExpand and MTNodo.CargarNodo. Each node listens to the shared
' presentation event objects and updates, adds or removes itself when its entity changes, while
' the control itself handles folders and machines that move between parents. CargarArbol builds
' just the chain of folders leading to one point, beside the root folders. Clicks and menu choices
' become the public events, and a ByRef flag lets the host decide whether a variable's check mark
' changes.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion
Public Class TreeViewVariable

    ''' <summary>
    ''' Handlers set EventoAceptado to True to let CambiarCheckBox show the variable as checked; if
    ''' no handler sets it, it stays False and the icon is left unchanged. OcultarTendencia works
    ''' the same way in reverse.
    ''' </summary>
    Public Event VerTendencia(ByVal Data As TendenciaData, ByRef EventoAceptado As Boolean)
    Public Event OcultarTendencia(ByVal Data As TendenciaData, ByRef EventoAceptado As Boolean)
    Public Event VerFormaDeOnda(ByVal Anl As Entity.Analisis)
    Public Event VerEspectro(ByVal Anl As Entity.Analisis)
    Public Event OnExportarMedicionesEnd()
    Public Event OnExportarMedicionesBegin()

    ''' <summary>
    ''' Bound to the shared folder and machine event objects, so folder and machine moves reach the
    ''' OnMoved handlers of this control.
    ''' </summary>
    Private WithEvents CarpetaEvents As CarpetaPresentacion.CarpetaEvents = CarpetaPresentacion.Events
    Private WithEvents MaquinaEvents As MaquinaPresentacion.MaquinasEvents = MaquinaPresentacion.Events

    ''' <summary>
    ''' Mode handed to every node this control creates; CargarArbol sets it before building nodes,
    ''' and it decides whether a PuntoNodo loads variables or analyses and which viewing event a
    ''' click raises.
    ''' </summary>
    Private Funcionalidad As EnumFuncionalidad

    ''' <summary>
    ''' Last variable node passed to CambiarCheckBox; it is written there and read nowhere in this
    ''' class.
    ''' </summary>
    Private NodoSeleccionado As TreeNode

    ' Compartido entre los controles que utilizan el treeview
    Public MostrarMenuConfigurarMascaras As Boolean = False

    ''' <summary>
    ''' MostrarMediciones gives variable children with check icons, while the other two give
    ''' AnalisisNodo children filtered to spectra or to waveforms.
    ''' </summary>
    Public Enum EnumFuncionalidad
        MostrarMediciones
        MostrarEspectros
        MostrarFormasDeOnda
    End Enum

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Depth-first: children are disposed before their parent. Dispose only detaches event
    ''' handlers; the nodes stay in their collections.
    ''' </summary>
    Private Sub BorrarNodos(ByVal Nodo As MTNodo)
        For Each n As MTNodo In Nodo.Nodes
            BorrarNodos(n)
        Next
        Nodo.Dispose()
    End Sub

#Region " Eventos de CarpetaDataSet"

    ''' <summary>
    ''' Handles a folder moving from PadreViejo to PadreNuevo. The three nodes are looked up
    ''' anywhere in the tree, and the moved node is reused if shown or else rebuilt from the
    ''' service. It is then taken out of the old parent and attached under the new parent only when
    ''' that parent has already loaded its children. An unloaded parent gets just a placeholder, so
    ''' expanding it later fetches the folder from the service.
    ''' </summary>
    Private Sub CarpetaEvents_OnMoved(ByVal Carpeta As Integer, ByVal PadreNuevo As Integer, ByVal PadreViejo As Integer) Handles CarpetaEvents.OnMoved
        ' Busco Carpeta, PadreNuevo y PadreViejo en el árbol
        Dim CN As CarpetaNodo = BuscarCarpetaNodo(Carpeta, TreeView.Nodes)
        Dim PN As CarpetaNodo = BuscarCarpetaNodo(PadreNuevo, TreeView.Nodes)
        Dim PV As CarpetaNodo = BuscarCarpetaNodo(PadreViejo, TreeView.Nodes)

        ' Traigo o creo al nodo cuyo carpeta es Carpeta
        If CN Is Nothing Then
            ' The folder is not on screen, so a light copy is built from the service, including
            ' whether it has children, which decides whether it gets a placeholder.
            Dim c As Carpeta = CarpetaService.GetCarpeta(Carpeta)
            Dim cl As New CarpetaLiviana
            cl.Carpeta = Carpeta
            cl.Nombre = c.Nombre
            cl.Padre = PadreNuevo
            cl.TieneHijos = CarpetaService.TieneMaquinasOCarpetasHijas(Carpeta)
            CN = New CarpetaNodo(cl, Funcionalidad)
        Else
            ' Keeps the cached parent id in step, because GetNodoRaizDePunto and
            ' CargarNodoCarpetaPadre rely on Padre to walk upwards.
            CN.Carpeta.Padre = PadreNuevo
        End If

        ' Lo elimino de su padre anterior
        If PV Is Nothing Then
            If TreeView.Nodes.Contains(CN) Then
                TreeView.Nodes.Remove(CN)
            End If
        Else
            If PV.NodoCargado = True Then
                If PV.Nodes.Contains(CN) Then
                    PV.Nodes.Remove(CN)
                End If
            Else
                ' An unloaded parent holds only placeholders, so it is rebuilt with one
                ' placeholder, or none if the service says the folder no longer has children.
                PV.Nodes.Clear()
                If CarpetaService.TieneMaquinasOCarpetasHijas(PadreViejo) = True Then
                    PV.Nodes.Add(New FantasmaNodo)
                End If
            End If
        End If

        If PN Is Nothing Then
            ' A parent id of 1 marks the top level, which is the same rule that stops the upward
            ' walk in GetNodoRaizDePunto.
            If PadreNuevo = 1 Then
                TreeView.Nodes.Add(CN)
                CN.MostrarStateImage()
            Else
                ' The new parent is not shown and is not the root, so the node has nowhere to go;
                ' Dispose detaches its event handlers.
                CN.Dispose()
            End If
        Else
            If PN.NodoCargado = True Then
                PN.Nodes.Add(CN)
                CN.MostrarStateImage()
            Else
                ' Extra placeholders are harmless because CargarNodo clears Nodes before loading
                ' the real children.
                PN.Nodes.Add(New FantasmaNodo)
                CN.Dispose()
            End If
        End If
    End Sub
#End Region

#Region " Eventos de la MaquinasDataset"

    ''' <summary>
    ''' Same pattern as the folder move, with one difference: the machine is only looked up among
    ''' the direct children of the old folder. If the old folder is not shown, a new node is built
    ''' from the service.
    ''' </summary>
    Private Sub MaquinasEvents_OnMoved(ByVal Maquina As Integer, ByVal CarpetaNueva As Integer, ByVal CarpetaVieja As Integer) Handles MaquinaEvents.OnMoved
        ' Busco Carpeta, CarpetaNueva y CarpetaVieja en el árbol
        Dim CN As CarpetaNodo = BuscarCarpetaNodo(CarpetaNueva, TreeView.Nodes)
        Dim CV As CarpetaNodo = BuscarCarpetaNodo(CarpetaVieja, TreeView.Nodes)

        Dim MN As MaquinaNodo = Nothing

        If Not CV Is Nothing Then
            MN = BuscarMaquinaNodo(Maquina, CV.Nodes)
        End If

        ' Traigo o creo al nodo cuyo carpeta es Carpeta
        If MN Is Nothing Then
            ' Lo creo
            Dim M As Maquina = MaquinaService.GetMaquina(Maquina)
            Dim ml As New MaquinaLiviana
            ml.Carpeta = CarpetaNueva
            ml.Estado = M.Estado
            ml.Maquina = Maquina
            ml.Nombre = M.Nombre
            ' Having at least one point decides whether the new node gets a placeholder and loads
            ' its points on expand.
            ml.TieneHijos = (PuntoService.GetPuntosDeMaquina(Maquina).Count > 0)
            MN = New MaquinaNodo(ml, Funcionalidad)
        Else
            MN.Maquina.Carpeta = CarpetaNueva
        End If

        ' Lo elimino de su padre anterior
        If Not CV Is Nothing Then
            If CV.NodoCargado = True Then
                If CV.Nodes.Contains(MN) Then
                    CV.Nodes.Remove(MN)
                End If
            Else
                CV.Nodes.Clear()
                If CarpetaService.TieneMaquinasOCarpetasHijas(CarpetaVieja) = True Then
                    CV.Nodes.Add(New FantasmaNodo)
                End If
            End If
        End If

        If Not CN Is Nothing Then
            If CN.NodoCargado = True Then
                CN.Nodes.Add(MN)
                MN.MostrarStateImage()
            Else
                ' Se expandió al principio y luego se cerró - agrego un fantasma
                CN.Nodes.Add(New FantasmaNodo)
                ' The real node is dropped; expanding CN later loads the machine from the service.
                MN.Dispose()
            End If
        Else
            ' The new folder is not on screen, so the node is discarded and its handlers detached.
            MN.Dispose()
        End If
    End Sub

#End Region

#Region " Búsquedas "

    ''' <summary>
    ''' Depth-first search that descends only through CarpetaNodo children, so machines and points
    ''' are skipped along with their subtrees. Unloaded folders hold only a placeholder, which is
    ''' not a CarpetaNodo, so folders not yet loaded are never found. The first match in tree order
    ''' is returned.
    ''' </summary>
    Private Function BuscarCarpetaNodo(ByVal Carpeta As Integer, ByVal Nodos As Windows.Forms.TreeNodeCollection) As CarpetaNodo
        If Nodos Is Nothing Then Return Nothing
        For Each n As MTNodo In Nodos
            If TypeOf n Is CarpetaNodo Then
                If DirectCast(n, CarpetaNodo).Carpeta.Carpeta = Carpeta Then Return DirectCast(n, CarpetaNodo)

                Dim cn As CarpetaNodo = BuscarCarpetaNodo(Carpeta, n.Nodes)
                If Not cn Is Nothing Then Return cn
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Checks only the direct children of one folder; it has no recursion.
    ''' </summary>
    Private Function BuscarMaquinaNodo(ByVal Maquina As Integer, ByVal NodosDeCarpetaPadre As Windows.Forms.TreeNodeCollection) As MaquinaNodo
        For Each n As MTNodo In NodosDeCarpetaPadre
            If TypeOf n Is MaquinaNodo AndAlso DirectCast(n, MaquinaNodo).Maquina.Maquina = Maquina Then _
            Return DirectCast(n, MaquinaNodo)

        Next
        Return Nothing
    End Function

#End Region

#Region " CargarArbol "

    ''' <summary>
    ''' Rebuilds the tree in measurement mode around one point. Old top-level nodes are disposed and
    ''' cleared, the path from the point up to its root folder is built already expanded, and the
    ''' other roots are added as lazy nodes. Every variable of the point is then passed to
    ''' CambiarCheckBox, so each one raises VerTendencia and becomes checked if the host accepts.
    ''' Punto must appear among its machine's points, or PN is never set.
    ''' </summary>
    Public Sub CargarArbol(ByVal Punto As Integer)
        Funcionalidad = EnumFuncionalidad.MostrarMediciones
        TreeView.BeginUpdate()

        Dim n As MTNodo
        ' Disposing before Clear detaches the old nodes from the shared events, so they stop
        ' reacting once they leave the tree.
        For Each n In TreeView.Nodes
            n.Dispose()
        Next

        TreeView.Nodes.Clear()
        Dim PN As PuntoNodo = Nothing
        ' Primero el punto
        Dim CR As CarpetaNodo = GetNodoRaizDePunto(Punto, PN)

        ' Segundo vamos subiendo por los padres hasta llegar a la raiz
        Dim cl As CarpetaLiviana

        ' The root matching CR is replaced by CR itself, which already holds the loaded path;
        ' every other root gets a fresh lazy node.
        For Each cl In CarpetaPresentacion.GetCarpetasRaiz()
            If cl.Carpeta = CR.Carpeta.Carpeta Then
                TreeView.Nodes.Add(CR)
                CR.MostrarStateImage()
            Else
                Dim NCN As New CarpetaNodo(cl, Funcionalidad)
                TreeView.Nodes.Add(NCN)
                NCN.MostrarStateImage()
            End If
        Next

        ' In measurement mode CargarAnalisis adds nothing, so a PuntoNodo holds only VariableNodo
        ' children, which this typed loop relies on.
        For Each VN As VariableNodo In PN.Nodes
            CambiarCheckBox(VN)
        Next

        ' EnsureVisible expands every ancestor on the built path, which is already loaded, so
        ' BeforeExpand does no extra work for them.
        PN.EnsureVisible()
        PN.Expand()
        TreeView.EndUpdate()
    End Sub

    ''' <summary>
    ''' Same rebuild as the other overload, for the spectrum or waveform modes. The parameter hides
    ''' the field, so Me.Funcionalidad must be assigned first: GetNodoRaizDePunto reads the field
    ''' when it creates nodes.
    ''' </summary>
    Public Sub CargarArbol(ByVal Anl As Entity.Analisis, ByVal Funcionalidad As EnumFuncionalidad)
        Dim CR As CarpetaNodo
        Dim PN As PuntoNodo
        Me.Funcionalidad = Funcionalidad
        TreeView.BeginUpdate()

        For Each n As MTNodo In TreeView.Nodes
            n.Dispose()
        Next

        TreeView.Nodes.Clear()
        PN = Nothing
        ' Primero el punto
        CR = GetNodoRaizDePunto(Anl.Punto, PN)

        ' Segundo vamos subiendo por los padres hasta llegar a la raiz
        For Each cl As CarpetaLiviana In CarpetaPresentacion.GetCarpetasRaiz()
            If cl.Carpeta = CR.Carpeta.Carpeta Then
                TreeView.Nodes.Add(CR)
                CR.MostrarStateImage()
            Else
                Dim NCN As New CarpetaNodo(cl, Me.Funcionalidad)
                TreeView.Nodes.Add(NCN)
                NCN.MostrarStateImage()
            End If
        Next

        ' In analysis modes the point's children are AnalisisNodo only. The first analysis with
        ' the same Tipo and Variable is selected, which fires BeforeSelect, and that raises
        ' VerEspectro or VerFormaDeOnda and underlines the node.
        For Each N As AnalisisNodo In PN.Nodes
            If N.Analisis.Tipo = Anl.Tipo And N.Analisis.Variable = Anl.Variable Then
                N.EnsureVisible()
                TreeView.SelectedNode = N
                Exit For
            End If
        Next

        TreeView.EndUpdate()

    End Sub

    ''' <summary>
    ''' Builds the path from the bottom up. It makes a machine node with all its points, marks the
    ''' wanted one in PN, and then makes the machine's folder with its sibling folders and machines.
    ''' It climbs one parent at a time until a folder whose Padre is 1. Example: point in machine M,
    ''' in folder C3 whose parent C2 has Padre 1; the loop runs once, wraps C3 in a new C2 node and
    ''' returns C2.
    ''' </summary>
    Private Function GetNodoRaizDePunto(ByVal punto As Integer, ByRef PN As PuntoNodo) As CarpetaNodo
        Dim p As Entity.Punto = PuntoService.GetPunto(punto)
        Dim m As Entity.Maquina = MaquinaService.GetMaquina(p.Maquina)
        Dim ml As New MaquinaLiviana
        ml.Carpeta = m.Carpeta
        ml.Estado = m.Estado
        ml.Maquina = m.IdMaquina
        ml.Nombre = m.Nombre
        ' False means no placeholder and NodoCargado True, so expanding later will not clear the
        ' points loaded just below.
        ml.TieneHijos = False
        Dim MN As New MaquinaNodo(ml, Funcionalidad)

        ' Llenando el maquinanodo con sus pt
        For Each Pl As PuntoLiviano In PuntoService.GetPuntosLivianos(ml.Maquina)
            Dim Ptz As New PuntoNodo(Pl, Funcionalidad)
            MN.Nodes.Add(Ptz)
            If Pl.Punto = punto Then PN = Ptz
        Next

        ' Continuando con el nodo de carpeta
        ' Traer la carpeta de la maquina
        ' Crear el carpetanodo
        Dim Car As Entity.Carpeta = CarpetaService.GetCarpeta(ml.Carpeta)
        Dim cl As New CarpetaLiviana
        cl.Carpeta = Car.IdCarpeta
        cl.Nombre = Car.Nombre
        cl.Padre = Car.Padre
        ' Marked as loaded for the same reason, so its filled child list survives expansion.
        cl.TieneHijos = False
        Dim CN As New CarpetaNodo(cl, Funcionalidad)

        ' Llenándolo con sus Carpetas
        For Each clh As CarpetaLiviana In CarpetaService.GetCarpetasLivianas(Car.IdCarpeta)
            CN.Nodes.Add(New CarpetaNodo(clh, Funcionalidad))
        Next

        ' Sus Máquinas
        For Each mlh As MaquinaLiviana In MaquinaService.GetMaquinasLivianas(Car.IdCarpeta)
            ' Reusing MN keeps PN, a child of MN, inside the returned tree, so the caller can
            ' reach it.
            If mlh.Maquina = ml.Maquina Then
                ' para que siempre mantenga una sola instancia de maquinanodo
                CN.Nodes.Add(MN)
            Else
                CN.Nodes.Add(New MaquinaNodo(mlh, Funcionalidad))
            End If
        Next

        ' A parent that was never expanded has no node to search, so each level is rebuilt from
        ' the service instead.
        While Not CN.Carpeta.Padre = 1
            ' Puede no haber sido expandida - por eso no busco en los hijos
            CN = CargarNodoCarpetaPadre(CN)
        End While
        Return CN
    End Function

    ''' <summary>
    ''' Makes a fresh node for CN's parent folder, marked as loaded. Its subfolders are added as
    ''' lazy nodes, except CN itself, which is inserted in place so the loaded chain stays intact.
    ''' Its machines are added after the folders.
    ''' </summary>
    Private Function CargarNodoCarpetaPadre(ByVal CN As CarpetaNodo) As CarpetaNodo
        ' Este método devuelve al nodo padre de cn, con cn cargado
        Dim PC As Entity.Carpeta = CarpetaService.GetCarpeta(CN.Carpeta.Padre)
        Dim CL As New CarpetaLiviana
        CL.Carpeta = PC.IdCarpeta
        CL.Nombre = PC.Nombre
        CL.Padre = PC.Padre
        CL.TieneHijos = False
        Dim NN As New CarpetaNodo(CL, Funcionalidad)

        ' Cargándole sus hijos
        For Each CH As CarpetaLiviana In CarpetaService.GetCarpetasLivianas(PC.IdCarpeta)
            If CH.Carpeta = CN.Carpeta.Carpeta Then
                NN.Nodes.Add(CN)
            Else
                NN.Nodes.Add(New CarpetaNodo(CH, Funcionalidad))
            End If
        Next
        For Each ML As MaquinaLiviana In MaquinaService.GetMaquinasLivianas(PC.IdCarpeta)
            NN.Nodes.Add(New MaquinaNodo(ML, Funcionalidad))
        Next
        Return NN
    End Function
#End Region

#Region " Nodos "

    ''' <summary>
    ''' Base for every node in this tree. It keeps the lazy-load flag, the mode and a state image
    ''' index that is stored here and shown only through MostrarStateImage. The constructor adds a
    ''' placeholder when the entity has children; CargarNodo swaps it for real children once.
    ''' Dispose only detaches handlers and does not remove the node.
    ''' </summary>
    Private MustInherit Class MTNodo
        Inherits TreeNode
        Implements IDisposable
        ' nodo multi thread

        Private _StateImageIndex As Integer
        ''' <summary>
        ''' False while the node still holds only a placeholder; BuscarNodoDePunto skips nodes in
        ''' that state.
        ''' </summary>
        Private _NodoCargado As Boolean
        ''' <summary>
        ''' Subclasses pass this value to the children they create, so a subtree shares one mode.
        ''' </summary>
        Protected _Funcionalidad As EnumFuncionalidad

        ''' <summary>
        ''' Changes only this node; existing children keep their own value.
        ''' </summary>
        Public Sub SetearFuncionalidad(ByVal Func As EnumFuncionalidad)
            _Funcionalidad = Func
        End Sub

        Protected ReadOnly Property Funcionalidad() As EnumFuncionalidad
            Get
                Return _Funcionalidad
            End Get
        End Property

        ''' <summary>
        ''' With TieneHijos True the node gets one FantasmaNodo, so the tree draws an expand sign
        ''' before any children are fetched.
        ''' </summary>
        Public Sub New(ByVal TieneHijos As Boolean, ByVal Func As EnumFuncionalidad)
            MyBase.New()
            _Funcionalidad = Func
            If TieneHijos Then
                Me.Nodes.Add(New FantasmaNodo)
                NodoCargado = False
            Else
                NodoCargado = True
            End If
        End Sub

        Protected MustOverride Sub CargarHijos()
        Friend MustOverride Sub EliminarManejadorEventos()


        Public Property NodoCargado() As Boolean
            Get
                Return _NodoCargado
            End Get
            Set(ByVal Value As Boolean)
                _NodoCargado = Value
            End Set
        End Property

        ''' <summary>
        ''' Holds the index only; nothing appears until MostrarStateImage or SetTreeNodeState pushes
        ''' it to the tree view.
        ''' </summary>
        Public Property StateImageIndex() As Integer
            Get
                Return _StateImageIndex
            End Get
            Set(ByVal Value As Integer)
                _StateImageIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' Pushes state images for the whole subtree, children first. It does nothing while the
        ''' node is not attached to a tree, which is why callers call it again after adding a node.
        ''' It requires the hosting tree to be a Dalnolix.TreeViewStateImages.
        ''' </summary>
        Public Sub MostrarStateImage()
            If Not TreeView Is Nothing Then
                For Each n As MTNodo In Me.Nodes
                    n.MostrarStateImage()
                Next

                DirectCast(TreeView, Dalnolix.TreeViewStateImages).SetTreeNodeState(Me, StateImageIndex)
            End If
        End Sub

        ''' <summary>
        ''' Runs once per node: it clears the placeholder, lets the subclass add the real children,
        ''' marks the node loaded and draws the children's state images. A second call exits at
        ''' once, so expanding again never reloads.
        ''' </summary>
        Public Sub CargarNodo()
            If NodoCargado = True Then Exit Sub
            Me.Nodes.Clear()
            CargarHijos()
            NodoCargado = True
            MostrarStateImage()
        End Sub

#Region " IDisposable Support "
        ''' <summary>
        ''' Only releases the event subscriptions, recursively in subclasses; it neither removes the
        ''' node nor frees TreeNode resources.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            EliminarManejadorEventos()
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Placeholder child that exists only to show the expand sign; CargarNodo clears it. It is
    ''' built with no children, and its mode argument has no effect because it creates nothing.
    ''' </summary>
    Private Class FantasmaNodo
        Inherits MTNodo

        Public Sub New()
            MyBase.New(False, EnumFuncionalidad.MostrarEspectros)
        End Sub

        Protected Overloads Overrides Sub CargarHijos()
        End Sub

        Friend Overloads Overrides Sub EliminarManejadorEventos()
        End Sub
    End Class

    ''' <summary>
    ''' Folder node. Every instance listens to all folder events and filters them by its own folder
    ''' id, so several nodes for the same folder all stay up to date.
    ''' </summary>
    Private Class CarpetaNodo
        Inherits MTNodo

        Public ReadOnly Property Carpeta() As CarpetaLiviana
            Get
                Return _Carpeta
            End Get
        End Property

        Private _Carpeta As CarpetaLiviana
        'Utilizado para que los cambios se hagan en todos los nodos que poseen la misma carpeta
        Private WithEvents Events As CarpetaPresentacion.CarpetaEvents

        ''' <summary>
        ''' Assigning the WithEvents field hooks this node's handlers to the shared event object;
        ''' EliminarManejadorEventos unhooks them by setting it to Nothing.
        ''' </summary>
        Public Sub New(ByVal Carpeta As CarpetaLiviana, ByVal Func As EnumFuncionalidad)
            MyBase.New(Carpeta.TieneHijos, Func)
            Events = CarpetaPresentacion.Events
            _Carpeta = Carpeta
            Me.ImageIndex = Imagenes.Carpeta
            Me.SelectedImageIndex = Imagenes.CarpetaSeleccionado
            Me.Text = Me.Carpeta.Nombre
            Me.StateImageIndex = StateImage.Ninguna
        End Sub

        ''' <summary>
        ''' Subfolders are added before machines, and each child gets its own placeholder if it has
        ''' children.
        ''' </summary>
        Protected Overloads Overrides Sub CargarHijos()
            For Each CH As CarpetaLiviana In CarpetaService.GetCarpetasLivianas(Carpeta.Carpeta)
                Me.Nodes.Add(New CarpetaNodo(CH, Funcionalidad))
            Next
            For Each MH As MaquinaLiviana In MaquinaService.GetMaquinasLivianas(Carpeta.Carpeta)
                Me.Nodes.Add(New MaquinaNodo(MH, Funcionalidad))
            Next
        End Sub

        ''' <summary>
        ''' Unhooks the whole subtree, so disposing a folder also silences the nodes below it.
        ''' </summary>
        Friend Overloads Overrides Sub EliminarManejadorEventos()
            For Each n As MTNodo In Me.Nodes
                n.EliminarManejadorEventos()
            Next
            Events = Nothing
        End Sub


        ''' <summary>
        ''' If this folder is not loaded, a placeholder is enough because the child arrives on the
        ''' next load. Otherwise the new folder is added as empty (TieneHijos False), so it counts
        ''' as loaded and will not query the service when expanded.
        ''' </summary>
        Private Sub Events_OnCarpetaAdded(ByVal CarpetaPadre As Integer, ByVal CarpetaHija As Carpeta) Handles Events.OnCarpetaAdded
            If Me.Carpeta.Carpeta <> CarpetaPadre Then Exit Sub

            If NodoCargado = False Then
                Me.Nodes.Add(New FantasmaNodo)
            Else
                Dim CL As New CarpetaLiviana
                CL.Carpeta = CarpetaHija.IdCarpeta
                CL.Padre = CarpetaHija.Padre
                CL.Nombre = CarpetaHija.Nombre
                CL.TieneHijos = False
                Me.Nodes.Add(New CarpetaNodo(CL, Funcionalidad))
                MostrarStateImage()
            End If
        End Sub

        ''' <summary>
        ''' A top-level folder is removed from the tree's own collection and a nested one from its
        ''' parent's, and then the subtree's handlers are detached.
        ''' </summary>
        Private Sub Events_OnDeleted(ByVal Carpeta As Integer) Handles Events.OnDeleted
            If Me.Carpeta.Carpeta <> Carpeta Then Exit Sub

            If Parent Is Nothing Then
                If Not TreeView Is Nothing Then _
               TreeView.Nodes.Remove(Me)
            Else
                Parent.Nodes.Remove(Me)
            End If
            Me.Dispose()

        End Sub

        ''' <summary>
        ''' Follows the same rule as OnCarpetaAdded. Whether the new machine has points decides
        ''' whether it gets a placeholder.
        ''' </summary>
        Private Sub Events_OnMaquinaAdded(ByVal Maquina As Maquina) Handles Events.OnMaquinaAdded
            If Me.Carpeta.Carpeta <> Maquina.Carpeta Then Exit Sub
            If NodoCargado = False Then
                Me.Nodes.Add(New FantasmaNodo)
            Else
                Dim ml As New MaquinaLiviana
                ml.Carpeta = Maquina.Carpeta
                ml.Estado = Maquina.Estado
                ml.Maquina = Maquina.IdMaquina
                ml.Nombre = Maquina.Nombre
                ml.TieneHijos = (PuntoService.GetPuntosLivianos(Maquina.IdMaquina).Count > 0)

                Me.Nodes.Add(New MaquinaNodo(ml, Funcionalidad))
                MostrarStateImage()
            End If
        End Sub

        ''' <summary>
        ''' Re-reads the name from the service and changes only the displayed text.
        ''' </summary>
        Private Sub Events_OnUpdated(ByVal Carpeta As Integer) Handles Events.OnUpdated
            If Me.Carpeta.Carpeta = Carpeta Then
                Me.Text = CarpetaService.GetCarpeta(Carpeta).Nombre
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Machine node. It listens to all machine events, filters by machine id and keeps its state
    ''' icon in line with the machine's Estado.
    ''' </summary>
    Private Class MaquinaNodo
        Inherits MTNodo

        Public ReadOnly Property Maquina() As MaquinaLiviana
            Get
                Return _Maquina
            End Get
        End Property

        Private _Maquina As MaquinaLiviana
        'Utilizado para que los cambios se hagan en todos los nodos que poseen la misma maquina
        Private WithEvents Events As MaquinaPresentacion.MaquinasEvents

        ''' <summary>
        ''' Estado maps Alarma to Amarillo, Peligro to Rojo, Normal to Verde and NoDefinido to
        ''' NoDefinido. Any other value leaves 0, which is StateImage.Ninguna. A fresh node is not
        ''' yet in a tree, so the state image appears only when the caller calls MostrarStateImage
        ''' after adding it.
        ''' </summary>
        Public Sub New(ByVal ML As MaquinaLiviana, ByVal Func As EnumFuncionalidad)
            MyBase.New(ML.TieneHijos, Func)
            Events = MaquinaPresentacion.Events
            _Maquina = ML

            Me.Text = ML.Nombre
            ' Icono
            Me.ImageIndex = Imagenes.Maquina
            Me.SelectedImageIndex = Imagenes.MaquinaSeleccionado
            ' Estado
            Select Case ML.Estado
                Case Enu.Estado.NoDefinido
                    StateImageIndex = StateImage.NoDefinido
                Case Enu.Estado.Alarma
                    StateImageIndex = StateImage.Amarillo
                Case Enu.Estado.Peligro
                    StateImageIndex = StateImage.Rojo
                Case Enu.Estado.Normal
                    StateImageIndex = StateImage.Verde
            End Select
            MostrarStateImage()
        End Sub

        ''' <summary>
        ''' Points are built fully loaded by PuntoNodo's constructor, so expanding a machine also
        ''' fetches the variables or analyses of every point.
        ''' </summary>
        Protected Overloads Overrides Sub CargarHijos()
            For Each p As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina.Maquina)
                Me.Nodes.Add(New PuntoNodo(p, Funcionalidad))
            Next
        End Sub

        Friend Overloads Overrides Sub EliminarManejadorEventos()
            For Each n As MTNodo In Me.Nodes
                n.EliminarManejadorEventos()
            Next
            Events = Nothing
        End Sub


        ''' <summary>
        ''' Removes the node from its parent if it has one and detaches the subtree's handlers.
        ''' </summary>
        Private Sub Events_OnDeleted(ByVal Maquina As Integer) Handles Events.OnDeleted
            If Me.Maquina.Maquina <> Maquina Then Exit Sub
            If Not Parent Is Nothing Then Parent.Nodes.Remove(Me)
            Me.Dispose()
        End Sub

        ''' <summary>
        ''' Only the displayed name is refreshed, taken fresh from the service.
        ''' </summary>
        Private Sub Events_OnPathUpdated(ByVal Maquina As Integer) Handles Events.OnPathUpdated
            If Me.Maquina.Maquina = Maquina Then Me.Text = MaquinaService.GetMaquina(Maquina).Nombre
        End Sub

        ''' <summary>
        ''' The new point is converted to the light form; Direccion is copied only for vibration
        ''' points.
        ''' </summary>
        Private Sub Events_OnPuntoAdded(ByVal Maquina As Integer, ByVal Punto As Entity.Punto) Handles Events.OnPuntoAdded
            If Me.Maquina.Maquina <> Maquina Then Exit Sub


            If NodoCargado = False Then
                Me.Nodes.Add(New FantasmaNodo)
            Else
                Dim pl As New PuntoLiviano
                pl.Coordenada = Punto.Coordenada
                If TypeOf Punto Is PuntoDeVibracion Then
                    pl.Direccion = CType(Punto, PuntoDeVibracion).Direccion
                End If
                pl.Estado = Punto.Estado
                pl.Maquina = Punto.Maquina
                pl.Nombre = Punto.Nombre
                pl.Numero = Punto.Numero
                pl.Punto = Punto.IdPunto
                ' TieneHijos is filled in for completeness, but PuntoNodo always passes False to
                ' the base and loads its children at once.
                pl.TieneHijos = (AnalisisService.GetAnalisisDePunto(Punto.IdPunto).Count > 0)
                pl.Tipo = Punto.Tipo
                Me.Nodes.Add(New PuntoNodo(pl, Funcionalidad))
                MostrarStateImage()
            End If
        End Sub

        ''' <summary>
        ''' The full entity arrives, so name and state icon are refreshed and the subtree's state
        ''' images are pushed again.
        ''' </summary>
        Private Sub Events_OnUpdated(ByVal Maquina As Entity.Maquina) Handles Events.OnUpdated
            If Me.Maquina.Maquina <> Maquina.IdMaquina Then Exit Sub
            Me.Text = Maquina.Nombre
            Select Case Maquina.Estado
                Case Enu.Estado.NoDefinido
                    StateImageIndex = StateImage.NoDefinido
                Case Enu.Estado.Alarma
                    StateImageIndex = StateImage.Amarillo
                Case Enu.Estado.Peligro
                    StateImageIndex = StateImage.Rojo
                Case Enu.Estado.Normal
                    StateImageIndex = StateImage.Verde
            End Select
            MostrarStateImage()
        End Sub


        ''' <summary>
        ''' Updates the cached Estado and pushes only this node's state image; children are not
        ''' redrawn.
        ''' </summary>
        Private Sub Events_OnEstadoUpdated(ByVal Maquina As Integer, ByVal Estado As Enu.Estado) Handles Events.OnEstadoUpdated
            If Me.Maquina.Maquina <> Maquina Then Exit Sub
            Me.Maquina.Estado = Estado
            Select Case Me.Maquina.Estado
                Case Enu.Estado.NoDefinido
                    StateImageIndex = StateImage.NoDefinido
                Case Enu.Estado.Alarma
                    StateImageIndex = StateImage.Amarillo
                Case Enu.Estado.Peligro
                    StateImageIndex = StateImage.Rojo
                Case Enu.Estado.Normal
                    StateImageIndex = StateImage.Verde
            End Select
            DirectCast(TreeView, Dalnolix.TreeViewStateImages).SetTreeNodeState(Me, StateImageIndex)
        End Sub
    End Class

    ''' <summary>
    ''' Point node. Unlike folders and machines, it loads its children as soon as it is built. They
    ''' are variables in measurement mode and filtered analyses otherwise.
    ''' </summary>
    Private Class PuntoNodo
        Inherits MTNodo
        ' Utilizado para que los cambios se hagan en todos los nodos que poseen el mismo punto
        Private WithEvents Events As PuntoPresentacion.PuntosEvents
        Public ReadOnly Property Punto() As PuntoLiviano
            Get
                Return _punto
            End Get
        End Property

        Private _punto As PuntoLiviano


        ''' <summary>
        ''' Loads children in the constructor and then marks itself loaded, so BeforeExpand never
        ''' clears them.
        ''' </summary>
        Public Sub New(ByVal PL As PuntoLiviano, ByVal Func As EnumFuncionalidad)
            MyBase.New(False, Func)
            Events = PuntoPresentacion.Events
            _punto = PL
            Me.Text = Punto.Nombre
            CargarImagenEstado()
            CargarHijos()
            MostrarStateImage()
            NodoCargado = True
        End Sub

        Protected Overloads Overrides Sub CargarHijos()
            CargarAnalisis()
            CargarVariables()
        End Sub

        ''' <summary>
        ''' Example: in MostrarEspectros mode only analyses of type Espectro become children, and
        ''' waveforms are skipped.
        ''' </summary>
        Private Sub CargarAnalisis()
            If Funcionalidad = EnumFuncionalidad.MostrarMediciones Then Exit Sub

            For Each a As Analisis In AnalisisService.GetAnalisisDePunto(Punto.Punto)
                If (a.Tipo = Enu.TipoDeAnalisis.Espectro And Funcionalidad = EnumFuncionalidad.MostrarEspectros) Or _
                (a.Tipo = Enu.TipoDeAnalisis.FormaDeOnda And Funcionalidad = EnumFuncionalidad.MostrarFormasDeOnda) Then
                    Me.Nodes.Add(New AnalisisNodo(a, Funcionalidad))
                End If
            Next
        End Sub

        ''' <summary>
        ''' Variables appear only if the point has at least one measurement. A vibration point gets
        ''' one node per enabled magnitude, in the order acceleration, velocity, displacement,
        ''' envelope. A current point gets one node, and other point types get none. GetPunto must
        ''' return a PuntoDeVibracion for vibration points.
        ''' </summary>
        Private Sub CargarVariables()
            If Not Funcionalidad = EnumFuncionalidad.MostrarMediciones Then Exit Sub
            If MedicionService.GetLastMedicion(Me.Punto.Punto) Is Nothing Then Exit Sub

            If Me.Punto.Tipo = Enu.TipoDePunto.Vibracion Then
                Dim V As PuntoDeVibracion = CType(PuntoService.GetPunto(Me.Punto.Punto), PuntoDeVibracion)
                If V.Aceleracion Then Me.Nodes.Add(New VariableNodo(PuntoPresentacion.VariablePresentacion.Aceleracion))
                If V.Velocidad Then Me.Nodes.Add(New VariableNodo(PuntoPresentacion.VariablePresentacion.Velocidad))
                If V.Desplazamiento Then Me.Nodes.Add(New VariableNodo(PuntoPresentacion.VariablePresentacion.Desplazamiento))
                If V.Envolvente Then Me.Nodes.Add(New VariableNodo(PuntoPresentacion.VariablePresentacion.Envolvente))
            ElseIf Me.Punto.Tipo = Enu.TipoDePunto.Corriente Then
                Me.Nodes.Add(New VariableNodo(PuntoPresentacion.VariablePresentacion.Corriente))
            End If
        End Sub

        ''' <summary>
        ''' Unhooks the analysis children and then this node; variable children have nothing to
        ''' unhook.
        ''' </summary>
        Friend Overloads Overrides Sub EliminarManejadorEventos()
            For Each n As MTNodo In Me.Nodes
                n.EliminarManejadorEventos()
            Next
            Events = Nothing
        End Sub

        ''' <summary>
        ''' Picks the icon from the point type and, for vibration, from the direction. Types not
        ''' handled here keep their previous icon. The state icon follows the same Estado mapping as
        ''' MaquinaNodo, and the subtree is redrawn.
        ''' </summary>
        Private Sub CargarImagenEstado()
            Select Case Punto.Tipo
                Case Enu.TipoDePunto.Corriente
                    Me.ImageIndex = Imagenes.Corriente
                    Me.SelectedImageIndex = Imagenes.CorrienteSeleccionado
                Case Enu.TipoDePunto.Temperatura
                    Me.ImageIndex = Imagenes.Temperatura
                    Me.SelectedImageIndex = Imagenes.TemperaturaSeleccionado
                Case Enu.TipoDePunto.Vibracion
                    Select Case Punto.Direccion
                        Case Enu.Direccion.Axial
                            Me.ImageIndex = Imagenes.Axial
                            Me.SelectedImageIndex = Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable.Imagenes.AxialSeleccionado
                        Case Enu.Direccion.Horizontal
                            Me.ImageIndex = Imagenes.Horizontal
                            Me.SelectedImageIndex = Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable.Imagenes.HorizontalSeleccionado
                        Case Enu.Direccion.Vertical
                            Me.ImageIndex = Imagenes.Vertical
                            Me.SelectedImageIndex = Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable.Imagenes.VerticalSeleccionado
                    End Select
            End Select


            ' Cargando estado del punto
            Select Case Punto.Estado
                Case Enu.Estado.NoDefinido
                    StateImageIndex = StateImage.NoDefinido
                Case Enu.Estado.Alarma
                    StateImageIndex = StateImage.Amarillo
                Case Enu.Estado.Peligro
                    StateImageIndex = StateImage.Rojo
                Case Enu.Estado.Normal
                    StateImageIndex = StateImage.Verde
            End Select
            MostrarStateImage()
        End Sub

        ''' <summary>
        ''' Ignored in measurement mode and for other points. A loaded node adds the analysis only
        ''' if its type matches the mode.
        ''' </summary>
        Private Sub Events_OnAnalisisAdded(ByVal Punto As Integer, ByVal Analisis As Entity.Analisis) Handles Events.OnAnalisisAdded
            If Funcionalidad = EnumFuncionalidad.MostrarMediciones Then Exit Sub
            If Me.Punto.Punto <> Punto Then Exit Sub

            If NodoCargado = False Then
                Me.Nodes.Add(New FantasmaNodo)
            ElseIf (Funcionalidad = EnumFuncionalidad.MostrarEspectros And Analisis.Tipo = Enu.TipoDeAnalisis.Espectro) Or _
                (Funcionalidad = EnumFuncionalidad.MostrarFormasDeOnda And Analisis.Tipo = Enu.TipoDeAnalisis.FormaDeOnda) Then
                Dim AN As New AnalisisNodo(Analisis, Funcionalidad)
                Me.Nodes.Add(AN)
                AN.MostrarStateImage()
            End If
        End Sub

        ''' <summary>
        ''' Removes the node from its parent and detaches its handlers and those of its children.
        ''' </summary>
        Private Sub Events_OnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer) Handles Events.OnDeleted
            If Me.Punto.Punto <> Punto Then Exit Sub
            If Not Parent Is Nothing Then Parent.Nodes.Remove(Me)
            Me.Dispose()
        End Sub

        ''' <summary>
        ''' Copies every field of the updated entity into the cached light point, then refreshes the
        ''' text and icons.
        ''' </summary>
        Private Sub Events_OnUpdated(ByVal Punto As Entity.Punto) Handles Events.OnUpdated
            If Me.Punto.Punto <> Punto.IdPunto Then Exit Sub
            Me.Punto.Coordenada = Punto.Coordenada
            If TypeOf Punto Is PuntoDeVibracion Then
                Me.Punto.Direccion = CType(Punto, PuntoDeVibracion).Direccion
            End If
            Me.Punto.Estado = Punto.Estado
            Me.Punto.Maquina = Punto.Maquina
            Me.Punto.Nombre = Punto.Nombre
            Me.Punto.Numero = Punto.Numero
            Me.Punto.Punto = Punto.IdPunto
            Me.Punto.TieneHijos = (AnalisisService.GetAnalisisDePunto(Punto.IdPunto).Count > 0)
            Me.Punto.Tipo = Punto.Tipo
            Me.Text = Punto.Nombre
            CargarImagenEstado()
        End Sub

        ''' <summary>
        ''' Updates the cached Estado and redraws the icons.
        ''' </summary>
        Private Sub Events_OnEstadoUptaded(ByVal Punto As Integer, ByVal Estado As Enu.Estado, ByVal Maquina As Integer) Handles Events.OnEstadoUptaded
            If Me.Punto.Punto <> Punto Then Exit Sub
            _punto.Estado = Estado
            CargarImagenEstado()
        End Sub
    End Class

    ''' <summary>
    ''' Analysis node. An analysis is identified by the triple of Punto, Tipo and Variable, and
    ''' events carry the full entity. A matching node replaces its cached copy, so later clicks send
    ''' the newest data.
    ''' </summary>
    Private Class AnalisisNodo
        Inherits MTNodo

        Private WithEvents Events As AnalisisPresentacion.AnalisisEvents

        Private Anl As Entity.Analisis

        Public ReadOnly Property Analisis() As Entity.Analisis
            Get
                Return Anl
            End Get
        End Property

        ''' <summary>
        ''' The text comes from the analysis variable, not from the point, so several analyses of
        ''' one point differ by variable.
        ''' </summary>
        Public Sub New(ByVal Analisis As Entity.Analisis, ByVal func As EnumFuncionalidad)
            MyBase.New(False, func)
            Events = AnalisisPresentacion.Events
            Me.Anl = Analisis
            Me.Text = AnalisisPresentacion.VariableToString(Me.Anl.Variable)
            SetImage()
        End Sub

        ''' <summary>
        ''' Spectra show a state icon from their Estado, and waveforms always show Ninguna.
        ''' </summary>
        Private Sub SetImage()
            ' Seteo la imagen
            Select Case Anl.Tipo
                Case Enu.TipoDeAnalisis.Espectro
                    Me.ImageIndex = Imagenes.Espectro
                    Me.SelectedImageIndex = Imagenes.EspectroSeleccionado

                    Select Case Anl.Estado
                        Case Enu.Estado.NoDefinido
                            StateImageIndex = StateImage.NoDefinido
                        Case Enu.Estado.Alarma
                            StateImageIndex = StateImage.Amarillo
                        Case Enu.Estado.Peligro
                            StateImageIndex = StateImage.Rojo
                        Case Enu.Estado.Normal
                            StateImageIndex = StateImage.Verde
                    End Select

                Case Enu.TipoDeAnalisis.FormaDeOnda
                    Me.ImageIndex = Imagenes.FDO
                    Me.SelectedImageIndex = Imagenes.FDOSeleccionado
                    StateImageIndex = StateImage.Ninguna
            End Select
            MostrarStateImage()
        End Sub

        Protected Overloads Overrides Sub CargarHijos()
        End Sub

        Friend Overloads Overrides Sub EliminarManejadorEventos()
            Events = Nothing
        End Sub

        ''' <summary>
        ''' Matching uses the (Punto, Tipo, Variable) triple rather than object identity, since the
        ''' event carries a separate entity object.
        ''' </summary>
        Private Sub Events_OnDeleted(ByVal Analisis As Entity.Analisis) Handles Events.OnDeleted
            If Me.Anl Is Nothing Then Exit Sub

            If Analisis.Punto = Me.Analisis.Punto And _
            Analisis.Tipo = Me.Analisis.Tipo And _
            Analisis.Variable = Me.Analisis.Variable Then
                If Not Parent Is Nothing Then Parent.Nodes.Remove(Me)
                Me.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' Replaces the cached entity and refreshes both the icons and the text.
        ''' </summary>
        Private Sub Events_OnUpdated(ByVal Analisis As Entity.Analisis) Handles Events.OnUpdated
            If Me.Anl Is Nothing Then Exit Sub


            If Analisis.Punto = Me.Analisis.Punto And _
            Analisis.Tipo = Me.Analisis.Tipo And _
            Analisis.Variable = Me.Analisis.Variable Then
                Me.Anl = Analisis
                SetImage()
                Me.Text = AnalisisPresentacion.VariableToString(Analisis.Variable)
            End If
        End Sub

        ''' <summary>
        ''' Replaces the cached entity and redraws the icons; the text is left as it is.
        ''' </summary>
        Private Sub Events_OnEstadoUpdated(ByVal Analisis As Entity.Analisis) Handles Events.OnEstadoUpdated
            If Analisis.Punto = Me.Analisis.Punto And _
        Analisis.Tipo = Me.Analisis.Tipo And _
        Analisis.Variable = Me.Analisis.Variable Then
                Me.Anl = Analisis
                SetImage()
            End If
        End Sub

        ''' <summary>
        ''' Only the cached entity is replaced, so the mask configuration later opened from this
        ''' node receives the current masks.
        ''' </summary>
        Private Sub Events_OnMascarasUpdated(ByVal Analisis As Entity.Analisis) Handles Events.OnMascarasUpdated

            If Analisis.Punto = Me.Analisis.Punto And _
            Analisis.Tipo = Me.Analisis.Tipo And _
            Analisis.Variable = Me.Analisis.Variable Then
                Me.Anl = Analisis
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Variable node. Its ImageIndex doubles as the check state, UnChecked or Checked, which
    ''' MostrarMenuContextual and CambiarCheckBox read. Tag holds the VariablePresentacion value.
    ''' </summary>
    Private Class VariableNodo
        Inherits MTNodo

        Public Sub New(ByVal V As PuntoPresentacion.VariablePresentacion)
            MyBase.New(False, EnumFuncionalidad.MostrarMediciones)
            Me.Text = PuntoPresentacion.VariableToString(V)
            Me.SelectedImageIndex = Imagenes.UnChecked
            Me.ImageIndex = Imagenes.UnChecked
            Me.StateImageIndex = StateImage.Ninguna
            Me.Tag = V
        End Sub

        Protected Overloads Overrides Sub CargarHijos()
            ' Vacío porque no puede tener hijos
        End Sub

        Friend Overloads Overrides Sub EliminarManejadorEventos()
            'Nada porque no tiene manejadores de eventos ( no tiene eventos ^^ )
        End Sub
    End Class

#End Region

#Region "Enumeradores"
    ''' <summary>
    ''' Member order gives the number used as ImageIndex, so reordering members changes which image
    ''' each node shows.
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
        UnChecked
        Checked
    End Enum
    ''' <summary>
    ''' Used as state image numbers the same way. Ninguna is 0, which is also the value of an index
    ''' that was never set.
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
#End Region

    ''' <summary>
    ''' Payload of VerTendencia and OcultarTendencia. CambiarCheckBox fills the Friend fields, and
    ''' handlers read them through the read-only properties.
    ''' </summary>
    <Serializable()> Public Class TendenciaData
        Friend _Variable As Dalnolix.MainTraq.Presentacion.PuntoPresentacion.VariablePresentacion
        Friend _Punto As PuntoLiviano

        Public ReadOnly Property Variable() As Dalnolix.MainTraq.Presentacion.PuntoPresentacion.VariablePresentacion
            Get
                Return _Variable
            End Get
        End Property

        Public ReadOnly Property Punto() As Entity.PuntoLiviano
            Get
                Return _Punto
            End Get
        End Property

    End Class

#Region " Marcar Variables "
    ''' <summary>
    ''' Triggers the one-time lazy load before the node opens, with a wait cursor shown on this
    ''' control and on its parent during service calls.
    ''' </summary>
    Private Sub TreeView_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView.BeforeExpand
        If TypeOf e.Node Is MTNodo Then

            Cursor = Cursors.WaitCursor
            Parent.Cursor = Cursors.WaitCursor
            DirectCast(e.Node, MTNodo).CargarNodo()
            Cursor = Cursors.Default
            Parent.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' New root folders are always added at the top level, lazy, with a placeholder if the service
    ''' reports children.
    ''' </summary>
    Private Sub CarpetaEvents_OnCarpetaRaizAdded(ByVal Carpeta As Carpeta) Handles CarpetaEvents.OnCarpetaRaizAdded
        TreeView.BeginUpdate()

        Dim CL As New CarpetaLiviana
        CL.Carpeta = Carpeta.IdCarpeta
        CL.Nombre = Carpeta.Nombre
        CL.Padre = Carpeta.Padre
        CL.TieneHijos = CarpetaService.TieneMaquinasOCarpetasHijas(Carpeta.IdCarpeta)
        Dim CarpetaNodo As New CarpetaNodo(CL, Funcionalidad)
        TreeView.Nodes.Add(CarpetaNodo)

        TreeView.EndUpdate()
    End Sub

    ''' <summary>
    ''' Acts on SelectedNodo, the node that was right-clicked, not on the tree's current selection;
    ''' folders have no properties dialog.
    ''' </summary>
    Private Sub MI_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Propiedades.Click
        If TypeOf SelectedNodo Is CarpetaNodo Then
            Exit Sub

        ElseIf TypeOf SelectedNodo Is MaquinaNodo Then
            MaquinaPresentacion.ShowProperty(CType(SelectedNodo, MaquinaNodo).Maquina.Maquina, True)

        ElseIf TypeOf SelectedNodo Is PuntoNodo Then
            PuntoPresentacion.ShowProperty(CType(SelectedNodo, PuntoNodo).Punto.Punto, True)

        ElseIf TypeOf SelectedNodo Is AnalisisNodo Then
            If Not CType(SelectedNodo, AnalisisNodo).Analisis Is Nothing Then
                AnalisisPresentacion.ShowProperty(CType(SelectedNodo, AnalisisNodo).Analisis, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The variable menu item toggles the right-clicked variable; its text was set to show or hide
    ''' when the menu opened.
    ''' </summary>
    Private Sub MIVariable_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIVariable.Click
        CambiarCheckBox(CType(SelectedNodo, VariableNodo))
    End Sub

    ''' <summary>
    ''' Opens the mask configuration only for the right-clicked analysis.
    ''' </summary>
    Private Sub MI_ConfigurarAlarmas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ConfigurarMascaras.Click
        If TypeOf SelectedNodo Is AnalisisNodo Then
            AnalisisPresentacion.ConfigurarMascaras(CType(SelectedNodo, AnalisisNodo).Analisis)
        End If
    End Sub

    ''' <summary>
    ''' The mask item and its separator are shown only for an analysis node and only when the host
    ''' has set MostrarMenuConfigurarMascaras.
    ''' </summary>
    Private Sub CM_Propiedades_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Propiedades.Popup
        If TypeOf SelectedNodo Is AnalisisNodo And MostrarMenuConfigurarMascaras = True Then
            MI_ConfigurarMascaras.Visible = True
            MI_Sep1.Visible = True
        Else
            MI_ConfigurarMascaras.Visible = False
            MI_Sep1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mouse-up on a node's icon, raised by the custom tree view. A right click opens the context
    ''' menu. A left click opens an analysis, as a spectrum in MostrarEspectros mode and as a
    ''' waveform in any other mode, or toggles a variable's check mark.
    ''' </summary>
    Private Sub TreeView_OnImage(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Nodo As System.Windows.Forms.TreeNode) Handles TreeView.MouseUpOnImage
        If e.Button = MouseButtons.Right Then
            MostrarMenuContextual(CType(Nodo, MTNodo), e.X, e.Y)
        ElseIf e.Button = MouseButtons.Left Then
            If TypeOf Nodo Is AnalisisNodo Then
                If Funcionalidad = EnumFuncionalidad.MostrarEspectros Then
                    RaiseEvent VerEspectro(CType(Nodo, AnalisisNodo).Analisis)
                Else
                    RaiseEvent VerFormaDeOnda(CType(Nodo, AnalisisNodo).Analisis)
                End If


            ElseIf TypeOf Nodo Is VariableNodo Then
                CambiarCheckBox(CType(Nodo, VariableNodo))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same as the icon handler, except that a left click on a variable's text does not toggle it;
    ''' only the icon or the menu does.
    ''' </summary>
    Private Sub TreeView_OnNode(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Nodo As System.Windows.Forms.TreeNode) Handles TreeView.MouseUpOnNode
        If e.Button = MouseButtons.Right Then
            MostrarMenuContextual(CType(Nodo, MTNodo), e.X, e.Y)
        ElseIf e.Button = MouseButtons.Left Then
            If TypeOf Nodo Is AnalisisNodo Then
                If Funcionalidad = EnumFuncionalidad.MostrarEspectros Then
                    RaiseEvent VerEspectro(CType(Nodo, AnalisisNodo).Analisis)
                Else
                    RaiseEvent VerFormaDeOnda(CType(Nodo, AnalisisNodo).Analisis)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs before the selection moves. Choosing an analysis raises its viewing event and
    ''' underlines it, and the outgoing node's font goes back to regular. Each replaced font is
    ''' disposed unless it is the tree's own font, which is still in use.
    ''' </summary>
    Private Sub TreeView_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView.BeforeSelect
        ' Para renderizar el nodo seleccionado si tiene tabs asociados
        ' Ver si hay un nodo
        If TypeOf e.Node Is AnalisisNodo Then
            If Funcionalidad = EnumFuncionalidad.MostrarEspectros Then
                RaiseEvent VerEspectro(CType(e.Node, AnalisisNodo).Analisis)
            Else
                RaiseEvent VerFormaDeOnda(CType(e.Node, AnalisisNodo).Analisis)
            End If
            Dim FuenteAnterior As System.Drawing.Font = e.Node.NodeFont
            e.Node.NodeFont = New System.Drawing.Font(TreeView.Font, FontStyle.Underline)
            If Not FuenteAnterior Is Nothing AndAlso Not FuenteAnterior Is TreeView.Font Then FuenteAnterior.Dispose()
        End If

        If Not TreeView.SelectedNode Is Nothing Then
            Dim FuenteSaliente As System.Drawing.Font = TreeView.SelectedNode.NodeFont
            TreeView.SelectedNode.NodeFont = New System.Drawing.Font(TreeView.Font, FontStyle.Regular)
            If Not FuenteSaliente Is Nothing AndAlso Not FuenteSaliente Is TreeView.Font Then FuenteSaliente.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Node the context menu was opened for; the menu click handlers read it.
    ''' </summary>
    Private SelectedNodo As MTNodo

    ''' <summary>
    ''' Records the node first so the menu handlers know their target. Folders get no menu, and
    ''' analyses get one only when their entity is present. For a variable, the menu text reads show
    ''' or hide depending on its current check icon.
    ''' </summary>
    Private Sub MostrarMenuContextual(ByVal Nodo As MTNodo, ByVal X As Integer, ByVal Y As Integer)
        SelectedNodo = Nodo

        If TypeOf Nodo Is CarpetaNodo Then
            Exit Sub

        ElseIf TypeOf Nodo Is MaquinaNodo Then
            CM_Propiedades.Show(TreeView, New Point(X, Y))

        ElseIf TypeOf Nodo Is PuntoNodo Then
            CM_Propiedades.Show(TreeView, New Point(X, Y))

        ElseIf TypeOf Nodo Is AnalisisNodo Then
            If Not CType(Nodo, AnalisisNodo).Analisis Is Nothing Then CM_Propiedades.Show(TreeView, New Point(X, Y))
        ElseIf TypeOf Nodo Is VariableNodo Then
            ' Ver si es checked o unchecked
            If Nodo.ImageIndex = Imagenes.UnChecked Then
                MIVariable.Text = MsgService.GetMsg("VerTendencia")
            Else
                MIVariable.Text = MsgService.GetMsg("OcultarTendencia")
            End If
            CM_Variable.Show(TreeView, New Point(X, Y))
        End If
    End Sub

    ''' <summary>
    ''' Builds TendenciaData from the parent point and the variable in Tag, then raises
    ''' OcultarTendencia if the node is checked, or VerTendencia if not. Both icon indexes flip only
    ''' if a handler accepted. Example: an unchecked node whose handler sets Accepted to True ends
    ''' with ImageIndex and SelectedImageIndex equal to Checked.
    ''' </summary>
    Private Sub CambiarCheckBox(ByVal Nodo As VariableNodo)
        NodoSeleccionado = Nodo
        ' A variable node's parent is always the PuntoNodo that created it.
        Dim PN As PuntoNodo = Nodo.Parent
        Dim Data As New TendenciaData

        Data._Punto = PN.Punto
        Data._Variable = Nodo.Tag

        Dim Accepted As Boolean
        If Nodo.ImageIndex = Imagenes.Checked Then
            RaiseEvent OcultarTendencia(Data, Accepted)

            If Accepted Then
                Nodo.ImageIndex = Imagenes.UnChecked
                Nodo.SelectedImageIndex = Imagenes.UnChecked
            End If

        Else
            RaiseEvent VerTendencia(Data, Accepted)

            ' si lo encontro muestra el form
            If Accepted Then
                Nodo.ImageIndex = Imagenes.Checked
                Nodo.SelectedImageIndex = Imagenes.Checked
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles every variable of the point, so a checked variable is hidden and an unchecked one
    ''' shown. Example: Aceleracion checked and Velocidad unchecked raise OcultarTendencia and
    ''' VerTendencia respectively. Points under folders or machines not yet loaded are not found,
    ''' and nothing happens then.
    ''' </summary>
    Public Sub MarcarVariables(ByVal P As PuntoLiviano)
        Dim PuntoNodo As PuntoNodo
        Dim VariableNodo As VariableNodo

        ' Ahora marcar la variable
        If Not TreeView.Nodes Is Nothing Then
            PuntoNodo = BuscarNodoDePunto(P.Punto, TreeView.Nodes)
            If Not PuntoNodo Is Nothing Then
                For Each VariableNodo In PuntoNodo.Nodes
                    VariableNodo.EnsureVisible()
                    CambiarCheckBox(VariableNodo)

                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the first analysis of the point with the same Variable and Tipo; the selection then
    ''' raises the viewing event through BeforeSelect.
    ''' </summary>
    Public Sub MostrarAnalisis(ByVal anl As Analisis)
        Dim Nodo As PuntoNodo
        Dim AN As AnalisisNodo

        ' Ahora marcar la variable
        If Not TreeView.Nodes Is Nothing Then
            Nodo = BuscarNodoDePunto(anl.Punto, TreeView.Nodes)
            If Not Nodo Is Nothing Then
                For Each AN In Nodo.Nodes
                    If AN.Analisis.Variable = anl.Variable And _
                            anl.Tipo = AN.Analisis.Tipo Then
                        AN.EnsureVisible()
                        TreeView.SelectedNode = AN
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches only loaded nodes: loaded folders are searched recursively, and the points of
    ''' loaded machines are compared by id. Anything not loaded holds only a placeholder and is
    ''' skipped. Example: a point under an expanded folder and an expanded machine is found, but one
    ''' under a collapsed machine that was never expanded is not.
    ''' </summary>
    Private Function BuscarNodoDePunto(ByVal Punto As Integer, ByVal Nodos As TreeNodeCollection) As PuntoNodo
        Dim n As MTNodo, p As PuntoNodo
        For Each n In Nodos
            If n.NodoCargado = True Then
                If TypeOf n Is CarpetaNodo Then
                    Dim PN As PuntoNodo = BuscarNodoDePunto(Punto, n.Nodes)
                    If PN Is Nothing Then
                        Continue For
                    Else
                        Return PN
                    End If
                ElseIf TypeOf n Is MaquinaNodo Then
                    For Each p In n.Nodes
                        If p.Punto.Punto = Punto Then Return p
                    Next
                End If
            End If

        Next
        Return Nothing
    End Function

#End Region

    Private Sub MI_ExportarMediciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ExportarMediciones.Click
        If TypeOf Me.SelectedNodo Is VariableNodo Then
            Dim PN As PuntoNodo = SelectedNodo.Parent
            Dim MN As MaquinaNodo = PN.Parent

            Dim SFD As SaveFileDialog = New SaveFileDialog
            SFD.DefaultExt = "csv"
            SFD.Filter = MsgService.GetMsg("FiltroCSV")
            SFD.FilterIndex = 1
            SFD.AddExtension = True
            SFD.RestoreDirectory = True

            Dim SelectedVariable As PuntoPresentacion.VariablePresentacion = SelectedNodo.Tag
            SFD.FileName = MN.Text & "@" & PN.Text & "@" & SelectedVariable.ToString & ".csv"

            If (SFD.ShowDialog = DialogResult.OK) Then

                RaiseEvent OnExportarMedicionesBegin()
                PuntoPresentacion.ExportarMediciones(PN.Punto.Punto, SFD.FileName, SelectedVariable)

            End If
            RaiseEvent OnExportarMedicionesEnd()
        End If
    End Sub
End Class
