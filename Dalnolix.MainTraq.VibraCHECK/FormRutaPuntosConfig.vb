' Lets the user choose which measurement points of a folder's machines belong to one route, and in
' what order, using two trees grouped by machine: unassigned points on the left and route points
' on the right. Load fills both trees from the services and records each route point's original
' sequence in RutaInicial. Drag and drop, the arrow buttons and the toolbar then only rearrange
' tree nodes; nothing is written until Aceptar. Aceptar numbers the right tree's points in display
' order, saves only the ones that changed, and takes points that left the route out of it.
' AcomodarBotones runs after every change to enable only the actions that make sense for the
' current focus and selection.
Option Explicit On

Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class FormRutaPuntosConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each normal image is followed directly by its selected version, so the code builds a node's
    ''' selected image index as the normal value + 1 (for example, Axial = 6 and AxialSeleccionado =
    ''' 7).
    ''' </summary>
    Private Enum Imagenes
        Maquina = 0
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

#Region " Variables "

    ''' <summary>
    ''' The route being edited, passed to the constructor; its IdRuta is written to every point that
    ''' ends up in the right tree.
    ''' </summary>
    Private R As Ruta
    ''' <summary>
    ''' Maps IdPunto to the sequence each point had in the route at load time. Aceptar removes every
    ''' point it finds still in the route, so the keys left over are the points that were taken out.
    ''' </summary>
    Private RutaInicial As New Hashtable
    ''' <summary>
    ''' Nodes taken from the folder tree during a drag. They are filled in the folder tree's
    ''' ItemDrag and read by the route tree's DragDrop, then cleared when the drag ends. DragEnter
    ''' uses an empty list to refuse drops that did not start in the folder tree.
    ''' </summary>
    Private PuntosToRuta As New ArrayList
    ''' <summary>
    ''' Clone of the machine whose points are being dragged to the route; used to find or create the
    ''' matching machine node on the right.
    ''' </summary>
    Private MaqPadre As Maquina
    ''' <summary>
    ''' Nodes dragged from the route tree. This mirrors PuntosToRuta and is only non-empty while a
    ''' drag from the right tree is in progress.
    ''' </summary>
    Private RutaToPuntos As New ArrayList
    ''' <summary>
    ''' Machine node in the route tree that the dragged points come from. The folder tree's DragDrop
    ''' removes it if the move leaves it with no points.
    ''' </summary>
    Private MaqPadreNodo As TreeNode
    ''' <summary>
    ''' Cleared by UpdatePunto when any service call fails, so Aceptar can show a single warning
    ''' after trying every point.
    ''' </summary>
    Private UpdateRutaOk As Boolean = True
    ''' <summary>
    ''' Set by the MouseDown handlers to show which tree was clicked last; AcomodarBotones only
    ''' enables the buttons for that tree.
    ''' </summary>
    Private FocoEnRutas As Boolean = False
    Private FocoEnPuntos As Boolean = False

#End Region

#Region " Metodos "

#Region " Propiedades "

    Public Sub New(ByVal Entity As Ruta)
        MyBase.New()
        InitializeComponent()
        R = Entity
    End Sub

#End Region

#Region " Funciones "

    Private Sub FormRutaPuntosConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        ' The folder is looked up from the route's Carpeta so that only machines in that folder
        ' are offered.
        Dim Carp As Carpeta = CarpetaService.GetCarpeta(R.Carpeta)

        ' IdMaquina to Maquina for every machine in the folder; used below to decide whether a
        ' route point's machine belongs to the folder.
        Dim MaquinasCarpeta As New Hashtable
        ' IdMaquina to route tree node, so all points of one machine go under a single node even
        ' when they arrive out of order.
        Dim MaquinasRuta As New Hashtable

        Me.Text &= " """ & R.Nombre & """"

        'Primero hacer el arbol de los puntos de la carpeta.

        TV_PuntosDeCarpeta.Nodes.Clear()
        TV_PuntosDeRuta.Nodes.Clear()

        Dim Maq As Maquina
        Dim Punt As Punto
        Dim NodoMaq, NodoMaq2 As TreeNode
        ' A machine node is added only if at least one of its points passes MostrarPunto. Folder
        ' machines with no unassigned, non-temperature points do not appear on the left.
        For Each Maq In MaquinaService.GetMaquinasDeCarpeta(Carp.IdCarpeta)
            NodoMaq = New TreeNode(Maq.Nombre, Imagenes.Maquina, Imagenes.Maquina + 1)
            NodoMaq.Tag = Maq
            MaquinasCarpeta.Add(Maq.IdMaquina, Maq)
            For Each Punt In PuntoService.GetPuntosDeMaquina(Maq.IdMaquina)
                If MostrarPunto(Punt) Then
                    NodoMaq.Nodes.Add(GetPuntoNode(Punt))
                End If
            Next
            If NodoMaq.Nodes.Count > 0 Then TV_PuntosDeCarpeta.Nodes.Add(NodoMaq)
        Next
        TV_PuntosDeCarpeta.Refresh()

        'Luego habra que crear los puntos de la ruta. Revisando que maquina tienen, pero para que no se duplique
        'el nodo de la maquina, primero habre que volver a dar de alta todos los nodos de las maquinas.

        Dim Ex As System.Exception
        ' Machine nodes on the right are created the first time one of their points appears, so
        ' machines are listed in the order their first point comes back from GetPuntosDeRuta.
        ' Hashtable.Add throws if the same IdPunto is returned twice.
        For Each Punt In PuntoService.GetPuntosDeRuta(R.IdRuta)
            ' The point is recorded before the machine check, so points taken out of the route
            ' below are still in RutaInicial. Aceptar will later write Ruta -1 and sequence -1 for
            ' them.
            RutaInicial.Add(Punt.IdPunto, Punt.Secuencia)
            If MaquinasCarpeta.Contains(Punt.Maquina) Then
                If MaquinasRuta.Contains(Punt.Maquina) Then
                    DirectCast(MaquinasRuta(Punt.Maquina), TreeNode).Nodes.Add(GetPuntoNode(Punt))
                Else
                    Maq = DirectCast(MaquinasCarpeta(Punt.Maquina), Maquina)
                    NodoMaq2 = New TreeNode(Maq.Nombre, Imagenes.Maquina, Imagenes.Maquina + 1)
                    NodoMaq2.Tag = Maq
                    MaquinasRuta.Add(Maq.IdMaquina, NodoMaq2)
                    NodoMaq2.Nodes.Add(GetPuntoNode(Punt))
                    TV_PuntosDeRuta.Nodes.Add(NodoMaq2)
                End If
            Else
                'Debe ser que el punto ya está en otra ruta pero no está en esta y su maquina no esta 
                'declarada en la carpeta.
                'Hay que sacarlo de la ruta.
                Try
                    ' Route -1 is the value MostrarPunto treats as unassigned.
                    Punt.Ruta = -1
                    PuntoService.UpdatePunto(Punt)
                Catch Ex
                    MsgService.ShowMsg("ErrorConsistenciaDatos", MessageBoxIcon.Exclamation)
                End Try
            End If
        Next

        Cursor = Cursors.Default
        ' Runs after both trees are filled so the bulk-move buttons reflect what was loaded.
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Builds a point node whose Tag holds the Punto. Other handlers use this Tag to tell point
    ''' nodes (Punto) apart from machine nodes (Maquina).
    ''' </summary>
    Private Function GetPuntoNode(ByVal P As Punto) As TreeNode
        Dim I As Integer = PuntoToImageIndex(P)
        Dim N As New TreeNode(P.Nombre, I, I + 1)
        N.Tag = P
        Return N
    End Function

    ''' <summary>
    ''' NoDefinido directions return -1, so the selected index becomes 0. Any type not matched falls
    ''' through to 0, the Maquina image.
    ''' </summary>
    Public Function PuntoToImageIndex(ByVal P As Punto) As Integer
        Select Case P.Tipo
            Case Enu.TipoDePunto.Corriente
                Return Imagenes.Corriente
            Case Enu.TipoDePunto.Temperatura
                Return Imagenes.Temperatura
            Case Enu.TipoDePunto.Vibracion
                ' Vibration points are cast to PuntoDeVibracion to read Direccion; the cast fails
                ' if a vibration-type point is not that class.
                Select Case CType(P, PuntoDeVibracion).Direccion
                    Case Enu.Direccion.Axial
                        Return Imagenes.Axial
                    Case Enu.Direccion.Horizontal
                        Return Imagenes.Horizontal
                    Case Enu.Direccion.Vertical
                        Return Imagenes.Vertical
                    Case Enu.Direccion.NoDefinido
                        Return -1
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Only points with no route (Ruta = -1) go in the folder tree, and temperature points are
    ''' always left out, so they can never be added to a route here.
    ''' </summary>
    Private Function MostrarPunto(ByVal Value As Punto) As Boolean
        If Value.Tipo = Enu.TipoDePunto.Temperatura Then Return False
        If Value.Ruta = -1 Then Return True
        Return False
    End Function

#Region " Drag Drop "

    ''' <summary>
    ''' A machine node drags all of its points; a point node drags only itself. MaqPadre is cloned
    ''' so the drop target can find or create the matching machine on the right.
    ''' </summary>
    Private Sub TV_PuntosDeCarpeta_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TV_PuntosDeCarpeta.ItemDrag
        PuntosToRuta.Clear()
        Dim N As TreeNode, N2, N3 As TreeNode
        ' SelectedNode has already been set to the pressed node by the MouseDown handler, which
        ' runs before ItemDrag.
        N2 = TV_PuntosDeCarpeta.SelectedNode
        If N2 Is Nothing Then Exit Sub
        If TypeOf N2.Tag Is Maquina Then
            MaqPadre = DirectCast(DirectCast(N2.Tag, Maquina).Clone, Maquina)
            N3 = N2
            For Each N In N2.Nodes
                PuntosToRuta.Add(N)
            Next
        Else
            MaqPadre = DirectCast(DirectCast(N2.Parent.Tag, Maquina).Clone, Maquina)
            PuntosToRuta.Add(N2)
            N3 = N2.Parent
        End If
        ' DoDragDrop blocks until the drop finishes or is cancelled, so the route tree's DragDrop
        ' runs while PuntosToRuta and MaqPadre are still filled.
        If PuntosToRuta.Count > 0 Then TV_PuntosDeCarpeta.DoDragDrop(PuntosToRuta, DragDropEffects.Move)
        ' Runs after the drop, so a machine node that lost all its points is removed; if the drag
        ' was cancelled, its nodes are still there and it stays.
        If N3.Nodes.Count = 0 Then N3.Remove()
        PuntosToRuta.Clear()
        MaqPadre = Nothing
    End Sub

    ''' <summary>
    ''' Accepts a drop only while a drag from the folder tree is in progress; a drag started in the
    ''' route tree leaves PuntosToRuta empty.
    ''' </summary>
    Private Sub TV_PuntosDeRuta_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TV_PuntosDeRuta.DragEnter
        If PuntosToRuta.Count = 0 Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub TV_PuntosDeRuta_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TV_PuntosDeRuta.DragDrop
        TV_PuntosDeRuta.BeginUpdate()
        TV_PuntosDeCarpeta.BeginUpdate()
        Dim N1 As TreeNode = Nothing
        For Each N2 As TreeNode In TV_PuntosDeRuta.Nodes
            ' Machine nodes are matched by IdMaquina, not by reference, because each tree holds
            ' its own node and often its own Maquina object.
            If DirectCast(N2.Tag, Maquina).IdMaquina = MaqPadre.IdMaquina Then
                N1 = N2
                Exit For
            End If
        Next
        If N1 Is Nothing Then
            N1 = New TreeNode(MaqPadre.Nombre, Imagenes.Maquina, Imagenes.Maquina + 1)
            N1.Tag = MaqPadre.Clone
            TV_PuntosDeRuta.Nodes.Add(N1)
        End If
        ' TreeNode.Remove detaches each node from the folder tree before it is added under the
        ' route machine; a node cannot belong to two collections.
        For Each N2 As TreeNode In PuntosToRuta
            N2.Remove()
            N1.Nodes.Add(N2)
        Next
        TV_PuntosDeRuta.EndUpdate()
        TV_PuntosDeCarpeta.EndUpdate()
        TV_PuntosDeCarpeta.SelectedNode = Nothing
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Mirror of the folder tree's ItemDrag. Here the emptied source machine node is removed in the
    ''' folder tree's DragDrop rather than after DoDragDrop returns.
    ''' </summary>
    Private Sub TV_PuntosDeRuta_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TV_PuntosDeRuta.ItemDrag
        RutaToPuntos.Clear()
        Dim N1 As TreeNode = TV_PuntosDeRuta.SelectedNode
        If N1 Is Nothing Then Exit Sub
        If TypeOf N1.Tag Is Maquina Then
            MaqPadreNodo = N1
            For Each N2 As TreeNode In N1.Nodes
                RutaToPuntos.Add(N2)
            Next
        Else
            MaqPadreNodo = N1.Parent
            RutaToPuntos.Add(N1)
        End If
        If RutaToPuntos.Count > 0 Then TV_PuntosDeRuta.DoDragDrop(RutaToPuntos, DragDropEffects.Move)
        RutaToPuntos.Clear()
        MaqPadreNodo = Nothing
    End Sub

    ''' <summary>
    ''' Accepts only drags that started in the route tree, because RutaToPuntos is filled only
    ''' there.
    ''' </summary>
    Private Sub TV_PuntosDeCarpeta_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TV_PuntosDeCarpeta.DragEnter
        If RutaToPuntos.Count = 0 Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub TV_PuntosDeCarpeta_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TV_PuntosDeCarpeta.DragDrop
        TV_PuntosDeRuta.BeginUpdate()
        TV_PuntosDeCarpeta.BeginUpdate()
        Dim N1 As TreeNode = Nothing
        For Each N2 As TreeNode In TV_PuntosDeCarpeta.Nodes
            If DirectCast(N2.Tag, Maquina).IdMaquina = DirectCast(MaqPadreNodo.Tag, Maquina).IdMaquina Then
                N1 = N2
                Exit For
            End If
        Next
        If N1 Is Nothing Then
            N1 = New TreeNode(DirectCast(MaqPadreNodo.Tag, Maquina).Nombre, Imagenes.Maquina, Imagenes.Maquina + 1)
            N1.Tag = DirectCast(MaqPadreNodo.Tag, Maquina).Clone
            TV_PuntosDeCarpeta.Nodes.Add(N1)
        End If
        For Each N2 As TreeNode In RutaToPuntos
            N2.Remove()
            N1.Nodes.Add(N2)
        Next
        ' MaqPadreNodo is read after the move, so a machine whose last point left the route
        ' disappears from the right tree.
        If MaqPadreNodo.Nodes.Count = 0 Then MaqPadreNodo.Remove()
        TV_PuntosDeRuta.EndUpdate()
        TV_PuntosDeCarpeta.EndUpdate()
        TV_PuntosDeRuta.SelectedNode = Nothing
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Moves the selected route point, or every point of the selected route machine, back to the
    ''' folder tree under its machine. If no machine node exists there, one is created that reuses
    ''' the same Maquina object.
    ''' </summary>
    Private Sub B_Izquierda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Izquierda.Click
        Dim N1 As TreeNode = TV_PuntosDeRuta.SelectedNode
        If N1 Is Nothing Then Exit Sub
        TV_PuntosDeRuta.BeginUpdate()
        TV_PuntosDeCarpeta.BeginUpdate()
        Dim Padre As Maquina
        Dim NodoPadre As TreeNode = Nothing
        Dim NodoHijo As TreeNode
        ' The nodes are copied into Arr first, so that N1.Nodes is not being enumerated while
        ' nodes are removed from it.
        Dim Arr As New ArrayList
        If TypeOf N1.Tag Is Maquina Then
            NodoHijo = N1
            Padre = DirectCast(N1.Tag, Maquina)
            For Each N2 As TreeNode In N1.Nodes
                Arr.Add(N2)
            Next
        Else
            NodoHijo = N1.Parent
            Padre = DirectCast(N1.Parent.Tag, Maquina)
            Arr.Add(N1)
        End If
        For Each N2 As TreeNode In TV_PuntosDeCarpeta.Nodes
            If DirectCast(N2.Tag, Maquina).IdMaquina = Padre.IdMaquina Then
                NodoPadre = N2
                Exit For
            End If
        Next
        If NodoPadre Is Nothing Then
            NodoPadre = New TreeNode(Padre.Nombre, Imagenes.Maquina, Imagenes.Maquina + 1)
            NodoPadre.Tag = Padre
            TV_PuntosDeCarpeta.Nodes.Add(NodoPadre)
        End If
        For Each T As TreeNode In Arr
            T.Remove()
            NodoPadre.Nodes.Add(T)
        Next
        If NodoHijo.Nodes.Count = 0 Then NodoHijo.Remove()
        TV_PuntosDeRuta.EndUpdate()
        TV_PuntosDeCarpeta.EndUpdate()
        TV_PuntosDeRuta.SelectedNode = Nothing
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Mirror of B_Izquierda: moves the selection from the folder tree into the route tree,
    ''' creating the route machine node if needed.
    ''' </summary>
    Private Sub B_Derecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Derecha.Click
        Dim N1 As TreeNode = TV_PuntosDeCarpeta.SelectedNode
        If N1 Is Nothing Then Exit Sub
        TV_PuntosDeRuta.BeginUpdate()
        TV_PuntosDeCarpeta.BeginUpdate()
        Dim NodoHijo As TreeNode = Nothing
        Dim Padre As Maquina
        Dim NodoPadre As TreeNode = Nothing
        Dim Arr As New ArrayList
        If TypeOf N1.Tag Is Maquina Then
            Padre = DirectCast(N1.Tag, Maquina)
            NodoHijo = N1
            For Each N2 As TreeNode In N1.Nodes
                Arr.Add(N2)
            Next
        Else
            NodoHijo = N1.Parent
            Padre = DirectCast(N1.Parent.Tag, Maquina)
            Arr.Add(N1)
        End If
        For Each N2 As TreeNode In TV_PuntosDeRuta.Nodes
            If DirectCast(N2.Tag, Maquina).IdMaquina = Padre.IdMaquina Then
                NodoPadre = N2
                Exit For
            End If
        Next
        If NodoPadre Is Nothing Then
            NodoPadre = New TreeNode(Padre.Nombre, Imagenes.Maquina, Imagenes.Maquina + 1)
            NodoPadre.Tag = Padre
            TV_PuntosDeRuta.Nodes.Add(NodoPadre)
        End If
        For Each T As TreeNode In Arr
            T.Remove()
            NodoPadre.Nodes.Add(T)
        Next
        If NodoHijo.Nodes.Count = 0 Then NodoHijo.Remove()
        TV_PuntosDeRuta.EndUpdate()
        TV_PuntosDeCarpeta.EndUpdate()
        TV_PuntosDeCarpeta.SelectedNode = Nothing
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Moves every point on the left into the route. Clones are added because the originals are
    ''' still being enumerated; the whole folder tree is then cleared at once, including machine
    ''' nodes with no points.
    ''' </summary>
    Private Sub B_AllDerecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AllDerecha.Click
        TV_PuntosDeRuta.BeginUpdate()
        TV_PuntosDeCarpeta.BeginUpdate()
        For Each N1 As TreeNode In TV_PuntosDeCarpeta.Nodes
            If N1.Nodes.Count > 0 Then
                Dim NodoPadre As TreeNode = Nothing
                For Each N2 As TreeNode In TV_PuntosDeRuta.Nodes
                    If DirectCast(N1.Tag, Maquina).IdMaquina = DirectCast(N2.Tag, Maquina).IdMaquina Then
                        NodoPadre = N2
                        Exit For
                    End If
                Next
                If NodoPadre Is Nothing Then
                    NodoPadre = New TreeNode(N1.Text, Imagenes.Maquina, Imagenes.Maquina + 1)
                    NodoPadre.Tag = DirectCast(N1.Tag, Maquina).Clone
                    TV_PuntosDeRuta.Nodes.Add(NodoPadre)
                End If
                For Each M As TreeNode In N1.Nodes
                    NodoPadre.Nodes.Add(M.Clone)
                Next
            End If
        Next
        TV_PuntosDeCarpeta.Nodes.Clear()
        TV_PuntosDeRuta.EndUpdate()
        TV_PuntosDeCarpeta.EndUpdate()
        TV_PuntosDeCarpeta.SelectedNode = Nothing
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Mirror of B_AllDerecha for the route tree. It clones the nodes back to the folder tree and
    ''' then clears the route, so Aceptar would take every original point out of the route.
    ''' </summary>
    Private Sub B_AllIzquierda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AllIzquierda.Click
        TV_PuntosDeRuta.BeginUpdate()
        TV_PuntosDeCarpeta.BeginUpdate()
        For Each N1 As TreeNode In TV_PuntosDeRuta.Nodes
            If N1.Nodes.Count > 0 Then
                Dim NodoPadre As TreeNode = Nothing
                For Each N2 As TreeNode In TV_PuntosDeCarpeta.Nodes
                    If DirectCast(N2.Tag, Maquina).IdMaquina = DirectCast(N1.Tag, Maquina).IdMaquina Then
                        NodoPadre = N2
                        Exit For
                    End If
                Next
                If NodoPadre Is Nothing Then
                    NodoPadre = New TreeNode(N1.Text, Imagenes.Maquina, Imagenes.Maquina + 1)
                    NodoPadre.Tag = DirectCast(N1.Tag, Maquina).Clone
                    TV_PuntosDeCarpeta.Nodes.Add(NodoPadre)
                End If
                For Each M As TreeNode In N1.Nodes
                    NodoPadre.Nodes.Add(M.Clone)
                Next
            End If
        Next
        TV_PuntosDeRuta.Nodes.Clear()
        TV_PuntosDeRuta.EndUpdate()
        TV_PuntosDeCarpeta.EndUpdate()
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Moves the selected route node within its own level: a machine among the machines, a point
    ''' among its machine's points. Tree order is the sequence that Aceptar saves.
    ''' </summary>
    Private Sub TB_Secuencia_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Secuencia.ButtonClick
        If e.Button Is TBB_Colpasar Then
            TV_PuntosDeRuta.CollapseAll()
            TV_PuntosDeCarpeta.CollapseAll()
            Exit Sub
        End If
        TV_PuntosDeRuta.BeginUpdate()
        Dim N As TreeNode = TV_PuntosDeRuta.SelectedNode
        If N Is Nothing Then Exit Sub
        ' The offset is applied to the current index. For example, a point at index 3 goes to 4
        ' with TBB_Subir and to 13 with TBB_Subir10. The node is removed first and then inserted
        ' at the new index.
        Dim I As Integer = N.Index
        If e.Button Is TBB_Subir Then
            I += 1
        ElseIf e.Button Is TBB_Bajar Then
            I -= 1
        End If
        If e.Button Is TBB_Subir10 Then
            I += 10
        ElseIf e.Button Is TBB_Bajar10 Then
            I -= 10
        End If
        ' A machine node moves together with all its points, which shifts the sequence of every
        ' point between the old and new position.
        If TypeOf N.Tag Is Maquina Then
            N.Remove()
            TV_PuntosDeRuta.Nodes.Insert(I, N)
        Else
            Dim NodoPadre As TreeNode = N.Parent
            N.Remove()
            NodoPadre.Nodes.Insert(I, N)
        End If
        TV_PuntosDeRuta.SelectedNode = N
        TV_PuntosDeRuta.EndUpdate()
        N.EnsureVisible()
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        'Ahora, solo los de la derecha (los puntos). La secuencia, deben ser ordenados consecutivos.
        UpdateRutaOk = True 'Para controlar que no surga error ni en al configuracion y grabacion de los puntos.
        ' Sequences are 1-based and run across all machines in display order. For example, machine
        ' A with two points and machine B with one give 1, 2, 3.
        Dim Secu As Integer = 0
        Dim Punt As Punto
        For Each N As TreeNode In TV_PuntosDeRuta.Nodes
            For Each M As TreeNode In N.Nodes
                Secu += 1
                Punt = DirectCast(M.Tag, Punto)
                'Invariant: En el HashTable de la ruta inicial quedan los puntos que ya no se encuentran en la nueva ruta configurada.
                If RutaInicial.Contains(Punt.IdPunto) Then
                    'Si pertenece a la ruta inicial pero cambio de secuencia, hay que actualizarlo.
                    If RutaInicial(Punt.IdPunto) <> Secu Then
                        UpdatePunto(Punt.IdPunto, R.IdRuta, Secu)
                    End If
                    'Debe actualizar el dato en la clave par no afectar el invariante si el punto aparece de nuevo en la ruta.
                    RutaInicial.Remove(Punt.IdPunto)
                Else
                    UpdatePunto(Punt.IdPunto, R.IdRuta, Secu)
                End If
            Next
        Next
        ' The keys left over are the points that were in the route at load time but are no longer
        ' in the right tree; they are taken out by setting route and sequence to -1.
        For Each Punto As Integer In RutaInicial.Keys
            UpdatePunto(Punto, -1, -1)
        Next
        If Not UpdateRutaOk Then MsgService.ShowMsg("ErrorConfigurarPuntosRuta", MessageBoxIcon.Exclamation)
        ' DialogResult is set to OK even when some updates failed; failures are only reported
        ' through the message above.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Catches any failure from the service and records it in UpdateRutaOk instead of stopping.
    ''' Aceptar can then keep updating the remaining points and warn once at the end.
    ''' </summary>
    Private Function UpdatePunto(ByVal Punto As Integer, ByVal Ruta As Integer, ByVal Secuencia As Integer)
        Try
            PuntoService.UpdateRutaDelPunto(Punto, Ruta, Secuencia)
        Catch E As System.Exception
            UpdateRutaOk = False
        End Try
    End Function

#End Region

#Region " Botones "

    ''' <summary>
    ''' Disables every action first, then enables only those that fit the last-clicked tree and its
    ''' selection. The bulk buttons depend only on whether each tree has content.
    ''' </summary>
    Private Sub AcomodarBotones()
        B_Derecha.Enabled = False
        B_AllDerecha.Enabled = False
        TBB_Subir.Enabled = False
        TBB_Bajar.Enabled = False
        TBB_Subir10.Enabled = False
        TBB_Bajar10.Enabled = False
        B_Izquierda.Enabled = False

        If FocoEnRutas AndAlso TV_PuntosDeRuta.SelectedNode IsNot Nothing Then
            Dim N As TreeNode = TV_PuntosDeRuta.SelectedNode
            B_Izquierda.Enabled = True
            If TypeOf N.Tag Is Maquina Then
                ' Movement is enabled only when there is room among siblings. For example, the
                ' first of three machines can move up (Subir) but not down (Bajar). The 10-step
                ' buttons follow the same rule as the single-step ones.
                TBB_Bajar.Enabled = N.Index > 0
                TBB_Subir.Enabled = N.Index < TV_PuntosDeRuta.Nodes.Count - 1
            Else
                TBB_Bajar.Enabled = N.Index > 0
                TBB_Subir.Enabled = N.Index < N.Parent.Nodes.Count - 1
            End If
            TBB_Subir10.Enabled = TBB_Subir.Enabled
            TBB_Bajar10.Enabled = TBB_Bajar.Enabled
        End If

        If FocoEnPuntos AndAlso TV_PuntosDeCarpeta.SelectedNode IsNot Nothing Then
            If TypeOf TV_PuntosDeCarpeta.SelectedNode.Tag Is Maquina Then
                ' A folder machine node can be moved right only if it still has points.
                B_Derecha.Enabled = TV_PuntosDeCarpeta.SelectedNode.Nodes.Count > 0
            Else
                B_Derecha.Enabled = True
            End If
        End If

        B_AllIzquierda.Enabled = TV_PuntosDeRuta.Nodes.Count > 0

        ' B_AllDerecha is enabled as soon as one folder machine has a point. The early Exit Sub is
        ' safe because this is the last step.
        For Each N As TreeNode In TV_PuntosDeCarpeta.Nodes
            If N.Nodes.Count > 0 Then
                B_AllDerecha.Enabled = True
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Selects the node under the cursor on press, so that ItemDrag, which reads SelectedNode,
    ''' drags the node actually pressed. GetNodeAt returns Nothing on empty space, which clears the
    ''' selection.
    ''' </summary>
    Private Sub TV_PuntosDeCarpeta_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TV_PuntosDeCarpeta.MouseDown
        FocoEnPuntos = True
        FocoEnRutas = False
        TV_PuntosDeCarpeta.SelectedNode = TV_PuntosDeCarpeta.GetNodeAt(e.X, e.Y)
    End Sub

    Private Sub TV_PuntosDeRuta_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TV_PuntosDeRuta.MouseDown
        FocoEnPuntos = False
        FocoEnRutas = True
        TV_PuntosDeRuta.SelectedNode = TV_PuntosDeRuta.GetNodeAt(e.X, e.Y)
    End Sub

    ''' <summary>
    ''' Handles selection changes in both trees so the buttons always match the current selection.
    ''' </summary>
    Private Sub TV_PuntosDeCarpeta_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_PuntosDeCarpeta.AfterSelect, TV_PuntosDeRuta.AfterSelect
        AcomodarBotones()
    End Sub

#End Region

#End Region

#End Region

End Class
