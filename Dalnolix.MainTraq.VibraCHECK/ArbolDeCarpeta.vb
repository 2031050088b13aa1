' Shows a folder hierarchy from CarpetaService in a TreeView and reports which folder the user
' picks. CargarArbol wraps each root folder in a CarpetaNodo, and each CarpetaNodo fetches its own
' subfolders when it is created, so the whole tree is built at once. MTNodo can also defer loading
' by holding a FantasmaNodo placeholder, which BeforeExpand replaces with the real children.
' AfterSelect underlines the chosen folder and raises OnCarpetaSelected, and BeforeSelect clears
' and disposes the previous underline font.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service


Public Class ArbolDeCarpeta
    Inherits System.Windows.Forms.UserControl

#Region "Clases"
    ''' <summary>
    ''' Base node whose NodoCargado flag records whether CargarHijos has run, and whose
    ''' StateImageIndex is pushed to the tree by MostrarStateImage.
    ''' </summary>
    Private MustInherit Class MTNodo
        Inherits TreeNode

        Private _StateImageIndex As Integer
        Private _NodoCargado As Boolean

        Protected MustOverride Sub CargarHijos()

        ''' <summary>
        ''' Passing True adds a placeholder child so the tree draws an expand sign before any data
        ''' is fetched. Passing False marks the node as already loaded, so CargarNodo will do
        ''' nothing.
        ''' </summary>
        Public Sub New(ByVal TieneHijos As Boolean)
            MyBase.New()

            If TieneHijos Then
                Me.Nodes.Add(New FantasmaNodo)
                Me.NodoCargado = False
            Else
                Me.NodoCargado = True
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

        Public Property StateImageIndex() As Integer
            Get
                Return _StateImageIndex
            End Get
            Set(ByVal Value As Integer)
                _StateImageIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' Applies state images to every descendant first and then to this node. Each child must be
        ''' an MTNodo and the TreeView must be a TreeViewStateImages, or the casts throw. A node not
        ''' yet in a tree is skipped.
        ''' </summary>
        Public Sub MostrarStateImage()

            If Me.TreeView IsNot Nothing Then

                Dim Nodo As MTNodo
                For Each Nodo In Me.Nodes
                    Nodo.MostrarStateImage()
                Next

                CType(Me.TreeView, TreeViewStateImages).SetTreeNodeState(Me, Me.StateImageIndex)
            End If

        End Sub


        Public Sub CargarNodo()

            ' The flag makes loading happen once, so a second expand does not add the children
            ' again.
            If Me.NodoCargado Then Exit Sub

            ' Removes the placeholder before the real children are added.
            Nodes.Clear()
            CargarHijos()
            Me.NodoCargado = True
            MostrarStateImage()

        End Sub

    End Class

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

        Private _Carpeta As CarpetaLiviana
        Public ReadOnly Property Carpeta() As CarpetaLiviana
            Get
                Return _Carpeta
            End Get
        End Property

        Public Sub New(ByVal Carpeta As Dalnolix.MainTraq.Entity.CarpetaLiviana)
            ' False marks the node as loaded, and the CargarHijos call below builds its subfolders
            ' right away, recursing through every descendant rather than waiting for an expand.
            MyBase.New(False)
            Me._Carpeta = Carpeta
            Me.ImageIndex = Imagenes.Carpeta
            Me.SelectedImageIndex = Imagenes.CarpetaSeleccionado
            Me.Text = Me.Carpeta.Nombre
            Me.StateImageIndex = StateImage.Ninguna
            CargarHijos()

        End Sub

        Protected Overrides Sub CargarHijos()
            For Each c As CarpetaLiviana In CarpetaService.GetCarpetasLivianas(Carpeta.Carpeta)
                c.TieneHijos = CarpetaService.TieneRutasOCarpetasHijas(c.Carpeta)
                Me.Nodes.Add(New CarpetaNodo(c))
            Next
        End Sub
    End Class

    ''' <summary>
    ''' The values follow the state images of IL_State, as in the other trees.
    ''' </summary>
    Private Enum StateImage
        Ninguna = 0
        Rojo = 1
        Amarillo = 2
        Verde = 3
        ''' <summary>
        ''' These have no explicit values, so they continue from Verde as 4, 5 and 6.
        ''' </summary>
        Transparente
        NoDefinido
        LineaPunteada
    End Enum

    ''' <summary>
    ''' Indexes into the tree's image list in normal/selected pairs counted from 0, so Carpeta is 0
    ''' and CarpetaSeleccionado is 1.
    ''' </summary>
    Private Enum Imagenes
        Carpeta
        CarpetaSeleccionado
        Ruta
        RutaSeleccionada
        RutaVencida
        RutaVencidaSeleccionada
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

#End Region

    Public Delegate Sub OnCarpetaSelectedEventHandler(ByVal Carpeta As CarpetaLiviana, ByVal PathCompleto As String)
    Public Event OnCarpetaSelected As OnCarpetaSelectedEventHandler

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub CargarArbol()

        TreeView.BeginUpdate()
        TreeView.Nodes.Clear()
        Dim Poblado As Boolean = False
        For Each RC As CarpetaLiviana In CarpetaService.GetCarpetasLivianasRaices
            RC.TieneHijos = CarpetaService.TieneRutasOCarpetasHijas(RC.Carpeta)
            Dim CN As New CarpetaNodo(RC)
            TreeView.Nodes.Add(CN)
            Poblado = True
        Next

        TreeView.EndUpdate()
        ' Selecting the first root fires BeforeSelect and AfterSelect, so OnCarpetaSelected is
        ' raised for it. If there are no roots, nothing is selected and no event is raised.
        If Poblado Then
            TreeView.SelectedNode = TreeView.Nodes(0)
        End If
        Me.Focus()
    End Sub


#Region "TreeView Events"

    Private Sub TreeView_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView.BeforeExpand

        'Si no tiene hijos, no hacer nada, para que mantenga el state image
        If TypeOf e.Node Is MTNodo Then

            ' The parent gets the wait cursor too, so the control must have a parent. Finally
            ' restores both cursors even if loading throws.
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Me.Parent.Cursor = Windows.Forms.Cursors.WaitCursor
            Try
                CType(e.Node, MTNodo).CargarNodo()
            Finally
                Me.Cursor = Windows.Forms.Cursors.Default
                Me.Parent.Cursor = Windows.Forms.Cursors.Default
            End Try
        End If
    End Sub

    Private Sub TreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        Dim tn As TreeNode = Me.TreeView.SelectedNode
        If tn Is Nothing Then Return

        If Not TypeOf tn Is CarpetaNodo Then Exit Sub

        ' A new underlined font is made for each selection. BeforeSelect disposes it when the
        ' selection moves.
        Me.TreeView.SelectedNode.NodeFont = New System.Drawing.Font(Me.TreeView.Font, System.Drawing.FontStyle.Underline)

        ' FullPath joins node texts with the TreeView's PathSeparator. For example, a root Planta
        ' with a child Bombas gives Planta\Bombas under the default separator.
        RaiseEvent OnCarpetaSelected(CType(tn, CarpetaNodo).Carpeta, tn.FullPath)


    End Sub

    Private Sub TreeView_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView.BeforeSelect
        If Me.TreeView.SelectedNode IsNot Nothing Then
            Dim FuenteAnterior As System.Drawing.Font = Me.TreeView.SelectedNode.NodeFont
            Me.TreeView.SelectedNode.NodeFont = Nothing
            ' The node is reset to the tree's font before the old font is disposed, so it never
            ' draws with a disposed font. The tree's own font is left alone.
            If FuenteAnterior IsNot Nothing AndAlso FuenteAnterior IsNot Me.TreeView.Font Then FuenteAnterior.Dispose()
        End If
    End Sub

#End Region


End Class
