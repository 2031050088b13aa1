''' <summary>
''' The main window's left and right sides as 013's FormExploradorDeMaquinas joins them: the database
''' list and the machine tree on the left, the previews on the right; choosing a database opens it
''' and loads the tree, selecting a node shows its preview. The tree's context menus are driven as a
''' right click drives them: the clicked node is kept in its Selected*Nodo field, the menu's Popup
''' runs, then the item is clicked.
''' </summary>
Public Class Explorador
    Inherits Form

    Public WithEvents Bases As New CtrlDataBase
    Public WithEvents Arbol As New TreeViewMaquina
    Public WithEvents Vista As New Prv
    Public Abiertos As New List(Of Object)

    Public Sub New()
        Dim Izquierda As New Panel With {.Dock = DockStyle.Left, .Width = 300}
        Bases.Dock = DockStyle.Top
        Arbol.Dock = DockStyle.Fill
        Izquierda.Controls.Add(Arbol)
        Izquierda.Controls.Add(Bases)
        Vista.Dock = DockStyle.Fill
        Controls.Add(Vista)
        Controls.Add(Izquierda)
        ClientSize = New Size(1100, 700)
        Text = "MAINTraq"
    End Sub

    ''' <summary>Shows the window on the database the fixture opened, with its tree loaded.</summary>
    Public Shared Function Abrir() As Explorador
        Dim E As New Explorador
        E.Show()
        E.Arbol.CargarArbol()
        Esperar()
        Return E
    End Function

    Private Sub Bases_OnDataBaseSelected(DB As DataBaseService.DataBase) Handles Bases.OnDataBaseSelected
        DataBaseService.CloseActualDataBase()
        Vista.MostrarPreviewsVacios()
        If DataBaseService.OpenDataBase(DB) AndAlso DataBaseService.GetDataBaseVersion() = 2 Then
            CarpetaService.CarpetasHabilitadas = Nothing
            Arbol.CargarArbol()
        Else
            Arbol.LimpiarArboles()
        End If
    End Sub

    Private Sub Bases_OnDataBaseClosed() Handles Bases.OnDataBaseClosed
        Vista.MostrarPreviewsVacios()
        Arbol.LimpiarArboles()
    End Sub

    Private Sub Arbol_OnMaquinaSelected(M As MaquinaLiviana) Handles Arbol.OnMaquinaSelected
        Vista.MostrarPreviewMaquina(M)
    End Sub

    Private Sub Arbol_OnPuntoSelected(P As PuntoLiviano) Handles Arbol.OnPuntoSelected
        Vista.MostrarPreviewPunto(P)
    End Sub

    Private Sub Arbol_OnAnalisisSelected(A As Analisis) Handles Arbol.OnAnalisisSelected
        Vista.MostrarPreviewAnalisis(A)
    End Sub

    Private Sub Arbol_OnAbrirTendencias(P As PuntoLiviano) Handles Arbol.OnAbrirTendencias
        Abiertos.Add(P)
    End Sub

    Private Sub Arbol_OnAbrirAnalizadorEspectral(A As Analisis) Handles Arbol.OnAbrirAnalizadorEspectral
        Abiertos.Add(A)
    End Sub

    Private Sub Arbol_OnAbrirAnalizadorSeñales(A As Analisis) Handles Arbol.OnAbrirAnalizadorSeñales
        Abiertos.Add(A)
    End Sub

    Private Sub Vista_OnShowAnalizador(A As Analisis) Handles Vista.OnShowAnalizador
        Abiertos.Add(A)
    End Sub

    Private Sub Vista_OnShowTendencias(P As Punto) Handles Vista.OnShowTendencias
        Abiertos.Add(P)
    End Sub

    ''' <summary>The tree of folders, machines, points and analyses.</summary>
    Public ReadOnly Property Nodos As TreeView
        Get
            Return Parte(Of TreeView)(Arbol, "TreeView")
        End Get
    End Property

    ''' <summary>The node at a path of names ("Norte/Bomba/1H"), expanding each level on the way.</summary>
    Public Function Nodo(Ruta As String) As TreeNode
        Return Partes.Nodo(Nodos, Ruta)
    End Function

    Public Function Hijos(Ruta As String) As String()
        Dim N As TreeNode = Nodo(Ruta)
        Return N.Nodes.Cast(Of TreeNode)().Select(Function(X) X.Text).ToArray()
    End Function

    Public Sub Seleccionar(Ruta As String)
        Nodos.SelectedNode = Nodo(Ruta)
        Esperar()
    End Sub

    ''' <summary>A right click on the node, then the menu item (which must be shown and enabled).</summary>
    Public Sub Menu(Ruta As String, Item As String)
        Dim N As TreeNode = Nodo(Ruta)
        Dim Tipo As String = N.GetType().Name
        Fijar(Arbol, "Selected" & Tipo, N)
        Partes.Menu(Arbol, Item)
    End Sub

    ''' <summary>A right click on the tree's empty area, then the menu item.</summary>
    Public Sub MenuArbol(Item As String)
        Partes.Menu(Arbol, Item)
    End Sub

End Class
