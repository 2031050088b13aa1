Partial Class TVSeguridad

    Public Event OnChanges()                'Se dispara cada vez que se selecciona una opcion del arbol

    Private _ArregloNodos As New ArrayList
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

    Public Property ArregloNodos() As ArrayList
        Get
            Return (_ArregloNodos)
        End Get
        Set(ByVal Value As ArrayList)
            _ArregloNodos = Value
        End Set
    End Property

    Public Sub CargarNodos()
        'Recorremos el arreglo de nodos y los vamos agregando al treeview
        Dim oNodo As TreeNode
        ' Every element must be a TreeNode, or the loop fails when casting it.
        For Each oNodo In ArregloNodos
            TV.Nodes.Add(oNodo)
        Next
    End Sub

    'Validamos si el nodo tiene hijos
    Private Sub TV_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterCheck
        ' Checks set in code below report Unknown, so only user clicks cascade and raise
        ' OnChanges; without this, each cascaded change would re-enter this handler.
        If e.Action = TreeViewAction.Unknown Then Return
        If e.Node.Nodes.Count > 0 Then TildarHijos(e.Node)
        TildarPadre(e.Node)

        RaiseEvent OnChanges()
    End Sub

    ' Proceso que se emplea para cortar o dar herencia
    Private Sub TildarHijos(ByVal NodoPadre As TreeNode)
        'Si el nodo no tiene hijos no ingresamos al ciclo
        For Each Nodo As TreeNode In NodoPadre.Nodes
            ' Children copy the parent's state at every depth.
            Nodo.Checked = NodoPadre.Checked
            If Nodo.Nodes.Count > 0 Then
                TildarHijos(Nodo)
            End If
        Next
    End Sub

    'Repasamos los nodos superiores y les damos seguimiento a los tildados
    Private Sub TildarPadre(ByVal Nodo As TreeNode)
        Dim NodoPadre As TreeNode = Nodo.Parent
        If NodoPadre Is Nothing Then Exit Sub
        Dim Ban As Boolean = True

        For Each NodoH As TreeNode In NodoPadre.Nodes
            If Not NodoH.Checked Then
                Ban = False
                Exit For
            End If
        Next
        ' A parent is checked only when all its children are; climbing continues up to
        ' the root.
        NodoPadre.Checked = Ban
        TildarPadre(NodoPadre)
    End Sub
End Class
