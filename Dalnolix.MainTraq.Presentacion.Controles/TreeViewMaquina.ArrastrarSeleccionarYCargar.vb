' Adds editing, drag-and-drop, selection, loading and filtering to the machine tree control, which
' has two tree views: TreeView holds the full folder hierarchy and TV_Filtrado holds a flat list
' of machines matching a filter. Clipboard, rename and move requests are routed by node type to
' the presentation layer, and nodes are only rearranged after that layer reports success or raises
' a moved event through CarpetaEvents or MaquinaEvents. The DDenCurso flag lasts for a whole drag
' and stops AfterSelect from raising selection events while DragOver moves the selection. The
' read-only flags set by the Setear methods control dragging, label editing and context menu
' items. CargarArbol loads only root folders, and deeper levels load on expand through CargarNodo.
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Partial Public Class TreeViewMaquina
    Inherits CtrlMAINTraqBase

    ''' <summary>
    ''' Source of folder move and root-folder-added notifications, handled by CarpetaEvents_OnMoved
    ''' and CarpetaEvents_OnCarpetaRaizAdded; the handlers only run while this field refers to an
    ''' instance.
    ''' </summary>
    Private WithEvents CarpetaEvents As CarpetaPresentacion.CarpetaEvents
    ''' <summary>
    ''' Source of machine move notifications handled by MaquinasEvents_OnMoved, which keeps the tree
    ''' in step with machine moves made through MaquinaPresentacion.
    ''' </summary>
    Private WithEvents MaquinaEvents As MaquinaPresentacion.MaquinasEvents

    ''' <summary>
    ''' Routes a cut of the selected node to the Cortar of its type's presentation class; does
    ''' nothing with no selection. Folder and machine cuts also pass the node text, while a point
    ''' passes its PuntoNodo.Punto object rather than the inner Punto id used by copy and paste.
    ''' </summary>
    Public Sub BorrarItemSeleccionado()

        If TreeView.SelectedNode Is Nothing Then Exit Sub

        If TypeOf TreeView.SelectedNode Is CarpetaNodo Then CarpetaPresentacion.Cortar(CType(TreeView.SelectedNode, CarpetaNodo).Carpeta.Carpeta, TreeView.SelectedNode.Text)
        If TypeOf TreeView.SelectedNode Is MaquinaNodo Then MaquinaPresentacion.Cortar(CType(TreeView.SelectedNode, MaquinaNodo).Maquina.Maquina, TreeView.SelectedNode.Text)
        If TypeOf TreeView.SelectedNode Is PuntoNodo Then PuntoPresentacion.Cortar(CType(TreeView.SelectedNode, PuntoNodo).Punto)
        If TypeOf TreeView.SelectedNode Is AnalisisNodo Then AnalisisPresentacion.Cortar(CType(TreeView.SelectedNode, AnalisisNodo).Analisis)

    End Sub

    ''' <summary>
    ''' Copies the selected folder, machine, point or analysis to the clipboard through the matching
    ''' presentation class; other node types and an empty selection do nothing.
    ''' </summary>
    Public Sub CopiarItemSeleccionado()

        If TreeView.SelectedNode Is Nothing Then Exit Sub

        If TypeOf TreeView.SelectedNode Is CarpetaNodo Then CarpetaPresentacion.CopyToClipBoard(CType(TreeView.SelectedNode, CarpetaNodo).Carpeta.Carpeta)
        If TypeOf TreeView.SelectedNode Is MaquinaNodo Then MaquinaPresentacion.CopyToClipBoard(CType(TreeView.SelectedNode, MaquinaNodo).Maquina.Maquina)
        If TypeOf TreeView.SelectedNode Is PuntoNodo Then PuntoPresentacion.CopyToClipBoard(CType(TreeView.SelectedNode, PuntoNodo).Punto.Punto)
        If TypeOf TreeView.SelectedNode Is AnalisisNodo Then AnalisisPresentacion.CopyToClipBoard(CType(TreeView.SelectedNode, AnalisisNodo).Analisis)

    End Sub

    ''' <summary>
    ''' Pastes into the selected node; the paste target depends on the node type, so the parent
    ''' folder or machine is read from the node or its ancestors.
    ''' </summary>
    Public Sub PegarEnItemSeleccionado()

        If TreeView.SelectedNode Is Nothing Then Exit Sub

        If TypeOf TreeView.SelectedNode Is CarpetaNodo Then CarpetaPresentacion.PasteFromClipBoard(CType(TreeView.SelectedNode, CarpetaNodo).Carpeta.Carpeta)
        ' A machine paste passes both the machine id and the folder it lives in, taken from the
        ' node's Maquina data.
        If TypeOf TreeView.SelectedNode Is MaquinaNodo Then MaquinaPresentacion.PasteFromClipBoard(CType(TreeView.SelectedNode, MaquinaNodo).Maquina.Maquina, CType(TreeView.SelectedNode, MaquinaNodo).Maquina.Carpeta)
        If TypeOf TreeView.SelectedNode Is PuntoNodo Then
            ' A point's parent node is taken as its machine, so the folder and machine ids come
            ' from that parent; a point with no parent is skipped.
            If Not TreeView.SelectedNode.Parent Is Nothing Then
                Dim Maquina As MaquinaNodo = CType(TreeView.SelectedNode.Parent, MaquinaNodo)
                PuntoPresentacion.PasteFromClipBoard(Maquina.Maquina.Carpeta, Maquina.Maquina.Maquina, CType(TreeView.SelectedNode, PuntoNodo).Punto.Punto)
            End If
        End If
        If TypeOf TreeView.SelectedNode Is AnalisisNodo Then
            ' Pasting onto an analysis pastes onto its point.
            Dim Punto As PuntoNodo = CType(TreeView.SelectedNode.Parent, PuntoNodo)
            ' Walks two levels up, from analysis to point to machine, to get the folder, machine
            ' and point ids for the paste.
            Dim Maquina As MaquinaNodo = CType(Punto.Parent, MaquinaNodo)
            PuntoPresentacion.PasteFromClipBoard(Maquina.Maquina.Carpeta, Maquina.Maquina.Maquina, Punto.Punto.Punto)
        End If

    End Sub

#Region " Drag and drop nodes "

    ''' <summary>
    ''' Starts a drag for the node the user grabbed; only folders and machines can move, and only
    ''' when their read-only flag is off.
    ''' </summary>
    Private Sub TreeView_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TreeView.ItemDrag

        ' DoDragDrop blocks until the drag ends, so DDenCurso stays True for the whole drag.
        ' While it is set, neither tree's AfterSelect raises selection events.
        DDenCurso = True

        If TypeOf e.Item Is CarpetaNodo And Not SoloLecturaCarpetas Then
            DoDragDrop(e.Item, DragDropEffects.Move)

        ElseIf TypeOf e.Item Is MaquinaNodo And Not SoloLecturaMaquinas Then
            DoDragDrop(e.Item, DragDropEffects.Move)

        Else
            ' Read-only or other node types still start a drag, but with DragDropEffects.None, so
            ' no drop can happen.
            DoDragDrop(e.Item, DragDropEffects.None)

        End If

        DDenCurso = False

    End Sub

    ''' <summary>
    ''' Sets the initial effect when the drag enters the tree, using the same read-only rules as
    ''' ItemDrag; any other data gets None.
    ''' </summary>
    Private Sub TreeView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView.DragEnter

        If e.Data.GetDataPresent(GetType(CarpetaNodo)) And Not SoloLecturaCarpetas Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent(GetType(MaquinaNodo)) And Not SoloLecturaMaquinas Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Follows the pointer during a drag: selects the node under it and lets the matching
    ''' DragOverEnable overload decide whether a drop there is allowed. Data of other types keeps
    ''' the effect set in DragEnter.
    ''' </summary>
    Private Sub TreeView_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView.DragOver

        ' Mouse position.
        Dim p As Point = TreeView.PointToClient(New Point(e.X, e.Y))

        ' Get the node underneath the mouse.
        Dim TargetNode As System.Windows.Forms.TreeNode = TreeView.GetNodeAt(p)

        ' Select the node.
        TreeView.SelectedNode = TargetNode

        ' Setting SelectedNode during the drag fires AfterSelect on TreeView, which raises no
        ' selection events while DDenCurso is set.
        If e.Data.GetDataPresent(GetType(CarpetaNodo)) Then
            If DragOverEnable(CType(e.Data.GetData(GetType(CarpetaNodo)), CarpetaNodo), TargetNode) Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent(GetType(MaquinaNodo)) Then
            If DragOverEnable(CType(e.Data.GetData(GetType(MaquinaNodo)), MaquinaNodo), TargetNode) Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        End If

    End Sub

    ''' <summary>
    ''' Performs the drop once DragOver has allowed it; the tree nodes are only moved when the
    ''' presentation call returns True.
    ''' </summary>
    Private Sub TreeView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView.DragDrop

        ' Mouse position.
        Dim p As Point = TreeView.PointToClient(New Point(e.X, e.Y))

        ' Get the node underneath the mouse.
        Dim TargetNode As CarpetaNodo = CType(TreeView.GetNodeAt(p), CarpetaNodo)

        If e.Data.GetDataPresent(GetType(CarpetaNodo)) Then ' Mover carpetas

            Dim NodoArrastrado As CarpetaNodo = CType(e.Data.GetData(GetType(CarpetaNodo)), CarpetaNodo)
            If TargetNode Is Nothing Then
                ' Dropping a folder on empty space calls MoverCarpeta with the fixed value 1 and,
                ' on success, moves the node to the top level of the tree.
                If CarpetaPresentacion.MoverCarpeta(NodoArrastrado.Carpeta, 1) Then
                    ' The node must be removed from its old collection before it is added to the
                    ' new one, because a TreeNode can only belong to one parent.
                    NodoArrastrado.Remove()
                    TreeView.Nodes.Add(NodoArrastrado)
                    NodoArrastrado.EnsureVisible()
                    NodoArrastrado.MostrarStateImage()
                End If
            Else
                If CarpetaPresentacion.MoverCarpeta(NodoArrastrado.Carpeta, TargetNode.Carpeta.Carpeta) Then
                    NodoArrastrado.Remove()
                    TargetNode.Nodes.Add(NodoArrastrado)
                    NodoArrastrado.EnsureVisible()
                    NodoArrastrado.MostrarStateImage()
                End If
            End If

        ElseIf e.Data.GetDataPresent(GetType(MaquinaNodo)) Then ' Mover Maquinas

            Dim NodoArrastrado As MaquinaNodo = CType(e.Data.GetData(GetType(MaquinaNodo)), MaquinaNodo)
            ' The machine overload of DragOverEnable gives None when no node is under the pointer,
            ' and DragDrop is not raised for a None effect, so TargetNode is set here. The old
            ' folder id is passed along with the new one.
            If MaquinaPresentacion.CambiarDeCarpeta(NodoArrastrado.Maquina.Maquina, TargetNode.Carpeta.Carpeta, NodoArrastrado.Maquina.Carpeta) Then
                NodoArrastrado.Remove()
                TargetNode.Nodes.Add(NodoArrastrado)
                NodoArrastrado.EnsureVisible()
                NodoArrastrado.MostrarStateImage()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Decides whether a folder may be dropped on TargetNode, where Nothing means empty space (the
    ''' root). Example: with A &gt; B &gt; C, dropping A on C fails in the loop below because
    ''' B.Parent is A; dropping C on A passes the loop.
    ''' </summary>
    Private Function DragOverEnable(ByVal DropNode As CarpetaNodo, ByVal TargetNode As System.Windows.Forms.TreeNode) As Boolean
        Dim ParentNode As System.Windows.Forms.TreeNode

        ' A root CarpetaNodo can not be dropped on the root.
        If DropNode.Parent Is Nothing And TargetNode Is Nothing Then Return False

        ' The CarpetaNodo can be dropped on the root.
        If TargetNode Is Nothing Then Return True

        ' The CarpetaNodo can only be dropped over a CarpetaNodo
        If TypeOf TargetNode Is CarpetaNodo = False Then Return False

        ' The CarpetaNodo can not be dropped over itself.
        If TargetNode Is DropNode Then Return False

        ' The CarpetaNodo can not be dropped over its Parent.
        If DropNode.Parent Is TargetNode Then Return False

        ' The CarpetaNodo can not be dropped over one of its children.
        ParentNode = TargetNode
        ' Climbs from the target towards the root; if any node on that path has DropNode as its
        ' parent, the target lies inside the dragged folder's own subtree.
        Do Until ParentNode Is Nothing
            If ParentNode.Parent Is DropNode Then
                Return False
            Else
                ParentNode = ParentNode.Parent
            End If
        Loop

        Return True
    End Function

    ''' <summary>
    ''' Same checks as the folder overload, except that a machine always needs a folder under the
    ''' pointer and the descendant test is not needed, because only folders are valid targets.
    ''' </summary>
    Private Function DragOverEnable(ByVal DropNode As MaquinaNodo, ByVal TargetNode As System.Windows.Forms.TreeNode) As Boolean

        ' The MaquinaNodo needs a target node.
        If TargetNode Is Nothing Then Return False

        ' The MaquinaNodo can only be dropped over a CarpetaNodo
        If TypeOf TargetNode Is CarpetaNodo = False Then Return False

        ' The MaquinaNodo can not be dropped over itself.
        If TargetNode Is DropNode Then Return False

        ' The MaquinaNodo can not be dropped over its Parent.
        If DropNode.Parent Is TargetNode Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Mirrors a folder move reported by CarpetaEvents. The moved folder, new parent and old parent
    ''' are each looked up through the whole loaded tree; the event is ignored if the moved folder
    ''' is not loaded.
    ''' </summary>
    Private Sub CarpetaEvents_OnMoved(ByVal Carpeta As Integer, ByVal PadreNuevo As Integer, ByVal PadreViejo As Integer) Handles CarpetaEvents.OnMoved

        Dim NodoAMover As CarpetaNodo = BuscarCarpetaNodo(Carpeta, TreeView.Nodes)
        Dim NodoDestino As CarpetaNodo = BuscarCarpetaNodo(PadreNuevo, TreeView.Nodes)
        Dim NodoPadreViejo As CarpetaNodo = BuscarCarpetaNodo(PadreViejo, TreeView.Nodes)

        If NodoAMover Is Nothing Then Exit Sub

        ' Root folders share the root as their Padre, which tells the root apart from a
        ' destination folder that is not loaded.
        Dim DestinoEsRaiz As Boolean = False
        For Each Nodo As MTNodo In TreeView.Nodes
            If TypeOf Nodo Is CarpetaNodo AndAlso CType(Nodo, CarpetaNodo).Carpeta.Padre = PadreNuevo Then DestinoEsRaiz = True
        Next

        NodoAMover.Carpeta.Padre = PadreNuevo

        ' Without an old parent node the folder is taken to be a root node, so it is removed from
        ' the top level if it is there.
        If NodoPadreViejo Is Nothing Then
            If TreeView.Nodes.Contains(NodoAMover) Then TreeView.Nodes.Remove(NodoAMover)
        Else
            NodoPadreViejo.Nodes.Remove(NodoAMover)
        End If

        ' No destination node with the root as new parent makes the folder a root node. A
        ' destination that is not loaded receives the folder when it loads.
        If NodoDestino Is Nothing Then
            ' A new parent that is neither loaded nor the root leaves the folder out of the tree
            ' entirely.
            If DestinoEsRaiz Then
                TreeView.Nodes.Add(NodoAMover)
                NodoAMover.MostrarStateImage()
            End If
        ElseIf NodoDestino.NodoCargado Then
            NodoDestino.Nodes.Add(NodoAMover)
            NodoAMover.MostrarStateImage()
        Else
            ' The destination has not loaded its children yet, so only a FantasmaNodo child is
            ' added and the moved node is left out.
            NodoDestino.Nodes.Add(New FantasmaNodo)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors a machine move reported by MaquinaEvents. The machine node is searched only among
    ''' the direct children of its old folder node, so it is found only when that folder is loaded.
    ''' </summary>
    Private Sub MaquinasEvents_OnMoved(ByVal Maquina As Integer, ByVal CarpetaNueva As Integer, ByVal CarpetaVieja As Integer) Handles MaquinaEvents.OnMoved

        Dim NodoDestino As CarpetaNodo = BuscarCarpetaNodo(CarpetaNueva, TreeView.Nodes)
        Dim NCarpetaVieja As CarpetaNodo = BuscarCarpetaNodo(CarpetaVieja, TreeView.Nodes)
        Dim NodoAMover As MaquinaNodo = Nothing
        If Not NCarpetaVieja Is Nothing Then NodoAMover = BuscarMaquinaNodo(Maquina, NCarpetaVieja.Nodes)

        If Not NodoAMover Is Nothing Then
            NodoAMover.Maquina.Carpeta = CarpetaNueva

            NCarpetaVieja.Nodes.Remove(NodoAMover)
        End If

        ' The old node has been detached by now; with no destination folder in the tree, the
        ' machine simply disappears from view.
        If NodoDestino Is Nothing Then Exit Sub

        ' A loaded destination gets the existing node back; if the machine was not found under its
        ' old folder, nothing is added. An unloaded destination gets a FantasmaNodo.
        If NodoDestino.NodoCargado Then
            If Not NodoAMover Is Nothing Then
                NodoDestino.Nodes.Add(NodoAMover)
                NodoAMover.MostrarStateImage()
            End If
        Else
            NodoDestino.Nodes.Add(New FantasmaNodo)
        End If

    End Sub

    ''' <summary>
    ''' Recursive depth-first search that returns the first CarpetaNodo whose Carpeta id matches. It
    ''' only descends into folder nodes, so folders are not looked for under machines or points.
    ''' </summary>
    Private Function BuscarCarpetaNodo(ByVal Carpeta As Integer, ByVal Nodos As System.Windows.Forms.TreeNodeCollection) As CarpetaNodo

        If Nodos Is Nothing Then Return Nothing

        For Each Nodo As MTNodo In Nodos
            If TypeOf Nodo Is CarpetaNodo Then
                With CType(Nodo, CarpetaNodo)
                    If .Carpeta.Carpeta = Carpeta Then
                        Return CType(Nodo, CarpetaNodo)
                    Else
                        Dim MiRetorno As CarpetaNodo = BuscarCarpetaNodo(Carpeta, Nodo.Nodes)
                        If Not MiRetorno Is Nothing Then Return MiRetorno
                    End If
                End With
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Looks only at the given collection, not its descendants, and returns the first MaquinaNodo
    ''' with a matching machine id or Nothing.
    ''' </summary>
    Private Function BuscarMaquinaNodo(ByVal Maquina As Integer, ByVal NodosDeCarpetaPadre As TreeNodeCollection) As MaquinaNodo

        For Each Nodo As MTNodo In NodosDeCarpetaPadre
            If TypeOf Nodo Is MaquinaNodo AndAlso CType(Nodo, MaquinaNodo).Maquina.Maquina = Maquina Then Return CType(Nodo, MaquinaNodo)
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Applies the machine read-only setting: label editing for the whole tree, machine dragging
    ''' and the machine menu items. MICarpeta_Nueva stays visible while either of its sub-items is
    ''' visible.
    ''' </summary>
    Public Sub SetearHabilitacionDeMaquinas(ByVal SoloLectura As Boolean)

        TreeView.LabelEdit = Not SoloLectura
        Me.SoloLecturaMaquinas = SoloLectura

        Me.MICarpeta_ExportarMaquinas.Visible = Not SoloLectura
        Me.MICarpeta_NuevaMaquina.Visible = Not SoloLectura
        ' Both this method and SetearHabilitacionDeCarpetas recompute this from both sub-items, so
        ' the final state does not depend on which one is called last.
        Me.MICarpeta_Nueva.Visible = Me.MICarpeta_NuevaCarpeta.Visible Or Me.MICarpeta_NuevaMaquina.Visible
        Me.MICarpetaM_Separador1.Visible = Me.MICarpeta_Nueva.Visible
    End Sub

    Public Sub SetearHabilitacionDeMantenimientos(ByVal SoloLectura As Boolean)
        Me.MIMaquina_NuevoMant.Visible = Not SoloLectura
        Me.MIMaquina_Separador2.Visible = Not SoloLectura
    End Sub

    ''' <summary>
    ''' Applies the folder read-only setting to folder dragging, folder label edits and the folder
    ''' and tree menu items. Importing machines and the latest-measurements item stay visible in
    ''' both modes.
    ''' </summary>
    Public Sub SetearHabilitacionDeCarpetas(ByVal SoloLectura As Boolean)

        Me.SoloLecturaCarpetas = SoloLectura

        Me.MICarpeta_NuevaCarpeta.Visible = Not SoloLectura
        Me.MICarpeta_Copiar.Visible = Not SoloLectura
        Me.MICarpeta_Pegar.Visible = Not SoloLectura
        Me.MICarpeta_CambiarNombre.Visible = Not SoloLectura
        Me.MICarpeta_Eliminar.Visible = Not SoloLectura
        Me.MICarpetaM_Separador2.Visible = Not SoloLectura
        Me.MICarpeta_ImportarMaquinas.Visible = True

        Me.MICarpetaM_UltimasMediciones.Visible = True

        Me.MIArbol_NuevaCarpeta.Visible = Not SoloLectura
        Me.MIArbol_Pegar.Visible = Not SoloLectura
        Me.MIArbol_Separador.Visible = Not SoloLectura

        Me.MICarpeta_Nueva.Visible = Me.MICarpeta_NuevaCarpeta.Visible Or Me.MICarpeta_NuevaMaquina.Visible
        Me.MICarpetaM_Separador1.Visible = Me.MICarpeta_Nueva.Visible
    End Sub

    ''' <summary>
    ''' Only stores the flag; nothing in this code reads SoloLecturaAnalisis, and analysis labels
    ''' cannot be edited whatever its value.
    ''' </summary>
    Public Sub SetearHabilitacionDeAnalisis(ByVal SoloLectura As Boolean)
        Me.SoloLecturaAnalisis = SoloLectura
    End Sub

#End Region

#Region " Seleccionar nodos "

    ''' <summary>
    ''' Reports the newly selected node through the selection event for its type; skipped while a
    ''' drag is in progress, because DragOver changes the selection as the pointer moves.
    ''' </summary>
    Private Sub TreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect

        Dim NodoElegido As System.Windows.Forms.TreeNode = TreeView.SelectedNode

        If DDenCurso Then Exit Sub

        If Not NodoElegido Is Nothing Then

            If TypeOf NodoElegido Is CarpetaNodo Then
                RaiseEvent OnCarpetaSelected(CType(NodoElegido, CarpetaNodo).Carpeta)
            ElseIf TypeOf NodoElegido Is MaquinaNodo Then
                RaiseEvent OnMaquinaSelected(CType(NodoElegido, MaquinaNodo).Maquina)
            ElseIf TypeOf NodoElegido Is PuntoNodo Then
                RaiseEvent OnPuntoSelected(CType(NodoElegido, PuntoNodo).Punto)
            ElseIf TypeOf NodoElegido Is AnalisisNodo Then
                RaiseEvent OnAnalisisSelected(CType(NodoElegido, AnalisisNodo).Analisis)
            End If

        End If

        ' Focus is only returned to the control when the selection was not caused by a drag.
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Same selection routing as TreeView_AfterSelect, for the filtered list.
    ''' </summary>
    Private Sub TV_Filtrado_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_Filtrado.AfterSelect

        Dim NodoElegido As System.Windows.Forms.TreeNode = TV_Filtrado.SelectedNode

        If DDenCurso Then
            Exit Sub
        Else

            If Not NodoElegido Is Nothing Then

                If TypeOf NodoElegido Is CarpetaNodo Then
                    RaiseEvent OnCarpetaSelected(CType(NodoElegido, CarpetaNodo).Carpeta)
                ElseIf TypeOf NodoElegido Is MaquinaNodo Then
                    RaiseEvent OnMaquinaSelected(CType(NodoElegido, MaquinaNodo).Maquina)
                ElseIf TypeOf NodoElegido Is PuntoNodo Then
                    RaiseEvent OnPuntoSelected(CType(NodoElegido, PuntoNodo).Punto)
                ElseIf TypeOf NodoElegido Is AnalisisNodo Then
                    RaiseEvent OnAnalisisSelected(CType(NodoElegido, AnalisisNodo).Analisis)
                End If

            End If

        End If

        Me.Focus()

    End Sub

#End Region

    ''' <summary>
    ''' Disposes and removes every root node of both trees and disables the filter panel until
    ''' CargarArbol runs again.
    ''' </summary>
    Public Sub LimpiarArboles()

        Dim MNodo As MTNodo
        Dim FNodo As MTNodo

        For Each MNodo In TreeView.Nodes
            MNodo.Dispose()
        Next

        For Each FNodo In TV_Filtrado.Nodes
            FNodo.Dispose()
        Next

        TreeView.Nodes.Clear()
        TV_Filtrado.Nodes.Clear()

        Me.P_Filtro.Enabled = False

    End Sub

#Region " Cargar arbol "

    ''' <summary>
    ''' Rebuilds the main tree with only the root folders; their children are loaded later when a
    ''' node is expanded. BeginUpdate and EndUpdate stop the tree from redrawing for each added
    ''' node.
    ''' </summary>
    Public Sub CargarArbol()

        TreeView.BeginUpdate()

        Dim NodoMT As MTNodo
        ' Limpiar arbol
        For Each NodoMT In TreeView.Nodes
            NodoMT.Dispose()
        Next

        TreeView.Nodes.Clear()

        ' LLenar arbol
        For Each Carpeta As CarpetaLiviana In CarpetaPresentacion.GetCarpetasRaiz()
            Dim Carpetita As New CarpetaNodo(Carpeta)
            TreeView.Nodes.Add(Carpetita)
        Next

        TreeView.EndUpdate()

        Me.P_Filtro.Enabled = True
        ' Re-enables filtering and, when the index actually changes, switches back to the full
        ' tree through CB_Filtro_SelectedIndexChanged.
        CB_Filtro.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads a node's children just before it expands, showing the wait cursor on this control and
    ''' its parent while CargarNodo runs.
    ''' </summary>
    Private Sub TreeView_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView.BeforeExpand

        If TypeOf e.Node Is MTNodo Then
            Me.Cursor = Cursors.WaitCursor
            Me.Parent.Cursor = Cursors.WaitCursor

            Dim NodoTemp As MTNodo = CType(e.Node, MTNodo)
            NodoTemp.CargarNodo()

            Me.Cursor = Cursors.Default
            Me.Parent.Cursor = Cursors.Default
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Blocks label editing according to the read-only flags: points follow the machine flag,
    ''' analyses can never be renamed, and other node types are left as they are.
    ''' </summary>
    Private Sub TreeView_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView.BeforeLabelEdit
        If TypeOf e.Node Is CarpetaNodo Then
            e.CancelEdit = SoloLecturaCarpetas

        ElseIf TypeOf e.Node Is MaquinaNodo Then
            e.CancelEdit = SoloLecturaMaquinas

        ElseIf TypeOf e.Node Is PuntoNodo Then
            e.CancelEdit = SoloLecturaMaquinas

        ElseIf TypeOf e.Node Is AnalisisNodo Then
            e.CancelEdit = True
        End If
    End Sub

    Private Sub TreeView_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView.AfterLabelEdit

        ' Label is Nothing when the user leaves the text unchanged; that case and an empty label
        ' keep the old text without calling the presentation layer.
        If e.Label Is Nothing Then
            e.CancelEdit = True
            Exit Sub
        ElseIf e.Label.Length = 0 Then
            e.CancelEdit = True
            Exit Sub
        ElseIf TypeOf e.Node Is CarpetaNodo Then
            e.CancelEdit = Not CarpetaPresentacion.CambiarNombre(CType(e.Node, CarpetaNodo).Carpeta.Carpeta, e.Label)
        ElseIf TypeOf e.Node Is MaquinaNodo Then
            e.CancelEdit = Not MaquinaPresentacion.CambiarNombre(CType(e.Node, MaquinaNodo).Maquina.Maquina, e.Label)
        ElseIf TypeOf e.Node Is PuntoNodo Then
            e.CancelEdit = Not PuntoPresentacion.CambiarNombre(CType(e.Node, PuntoNodo).Punto.Punto, e.Label)
        End If

        ' A rejected rename restores the old text and opens the editor again so the user can
        ' retry; this line is not reached for a Nothing or empty label.
        If e.CancelEdit = True Then e.Node.BeginEdit()

    End Sub

    ''' <summary>
    ''' Adds a new top-level folder node when a root folder is created. TieneHijos is read from
    ''' CarpetaService rather than the Carpeta, presumably to decide whether the node can be
    ''' expanded.
    ''' </summary>
    Private Sub CarpetaEvents_OnCarpetaRaizAdded(ByVal Carpeta As Carpeta) Handles CarpetaEvents.OnCarpetaRaizAdded

        TreeView.BeginUpdate()

        Dim CarpetaL As New CarpetaLiviana
        CarpetaL.Carpeta = Carpeta.IdCarpeta
        CarpetaL.Nombre = Carpeta.Nombre
        CarpetaL.Padre = Carpeta.Padre
        CarpetaL.TieneHijos = CarpetaService.TieneMaquinasOCarpetasHijas(Carpeta.IdCarpeta)

        Dim newRootNode As New CarpetaNodo(CarpetaL)
        TreeView.Nodes.Add(newRootNode)

        TreeView.EndUpdate()

    End Sub

#Region " Filtros "

    ''' <summary>
    ''' Index 0 shows the full tree; any other index shows TV_Filtrado. Indexes 1 to 4 reload it
    ''' with machines in alarm, observed, undiagnosed, or measured since one month before now.
    ''' </summary>
    Private Sub CB_Filtro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Filtro.SelectedIndexChanged

        Me.TreeView.Visible = Me.CB_Filtro.SelectedIndex = 0
        Me.TV_Filtrado.Visible = Not TreeView.Visible

        Select Case CB_Filtro.SelectedIndex
            Case 1
                CargarMaquinasFiltradas(MaquinaService.GetMaquinasLivianasEnAlarma())
            Case 2
                CargarMaquinasFiltradas(MaquinaService.GetMaquinasLivianasObservadas())
            Case 3
                CargarMaquinasFiltradas(MaquinaService.GetMaquinasLivianasSinDiagnosticar())
            Case 4
                CargarMaquinasFiltradas(MaquinaService.GetMaquinasLivianasMedidasRecientemente(Now.AddMonths(-1)))
        End Select

    End Sub

    ''' <summary>
    ''' Replaces the filtered list with one root node per machine, disposing the old nodes first;
    ''' those nodes can still be expanded through TV_Filtrado_BeforeExpand.
    ''' </summary>
    Private Sub CargarMaquinasFiltradas(ByVal MaquinasLivianas As ArrayList)
        TV_Filtrado.BeginUpdate()

        Dim NodoMT As MTNodo
        ' Limpiar arbol
        For Each NodoMT In TV_Filtrado.Nodes
            NodoMT.Dispose()
        Next

        TV_Filtrado.Nodes.Clear()

        ' LLenar arbol
        For Each Maquina As MaquinaLiviana In MaquinasLivianas
            Dim MaquinaNodo As New MaquinaNodo(Maquina)
            TV_Filtrado.Nodes.Add(MaquinaNodo)
            MaquinaNodo.MostrarStateImage()
        Next

        TV_Filtrado.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lazy loading for the filtered list, the same as TreeView_BeforeExpand.
    ''' </summary>
    Private Sub TV_Filtrado_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV_Filtrado.BeforeExpand

        If TypeOf e.Node Is MTNodo Then
            Me.Cursor = Cursors.WaitCursor
            Me.Parent.Cursor = Cursors.WaitCursor

            Dim NodoTemp As MTNodo = CType(e.Node, MTNodo)
            NodoTemp.CargarNodo()

            Me.Cursor = Cursors.Default
            Me.Parent.Cursor = Cursors.Default
        End If

    End Sub

#End Region

End Class
