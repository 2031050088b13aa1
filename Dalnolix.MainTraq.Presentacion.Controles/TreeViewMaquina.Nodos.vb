' Builds a lazily loaded tree of folders, machines, points and analyses, and handles the context
' menu shown on analysis nodes. Every node derives from MTNodo, which adds a placeholder child
' when its entity has children so the expand sign appears, then swaps it for real children the
' first time CargarNodo runs. Each node listens to the Events object of its presentation class and
' acts only when the event's id matches its own entity, adding children, renaming, changing its
' state icon or removing itself. State icons reach the TreeViewStateImages host through
' MostrarStateImage, and Dispose detaches the event handlers of a node and of its loaded
' descendants.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion

Partial Public Class TreeViewMaquina
	Inherits CtrlMAINTraqBase

	Private Sub MIPuntoVib_CopiarMediciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_CopiarMediciones.Click
		' Works on the machine that owns the selected point, not on the point itself.
		MaquinaPresentacion.CopiarUltimasMedicionesVibracion(Me.SelectedPuntoNodo.Punto.Maquina)
	End Sub

	Private Sub CM_Analisis_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Analisis.Popup
		' Copy and delete are hidden when the analysis is read-only and also whenever the tree
		' itself is not visible.
		Me.MIAnalisis_Copiar.Visible = (Not Me.SoloLecturaAnalisis) And Me.TreeView.Visible
		Me.MIAnalisis_Eliminar.Visible = (Not Me.SoloLecturaAnalisis) And Me.TreeView.Visible
		Me.MIAnalisis_EliminarMedicion.Visible = Not Me.SoloLecturaAnalisis
		Me.MIAnalisis_Separador1.Visible = Not Me.SoloLecturaAnalisis
		' Exactly one analyzer item is shown: the spectral one for spectrum analyses, the signal
		' one for every other analysis type.
		If Me.SelectedAnalisisNodo.Analisis.Tipo = Enu.TipoDeAnalisis.Espectro Then
			Me.MI_AbrirAnlSeñal.Visible = False
			Me.MI_AbrirAnlEspectral.Visible = True
		Else
			Me.MI_AbrirAnlSeñal.Visible = True
			Me.MI_AbrirAnlEspectral.Visible = False
		End If

	End Sub

	Private Sub MIAnalisis_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIAnalisis_Eliminar.Click
		' The delete item goes through Cortar; the node is not removed here.
		AnalisisPresentacion.Cortar(Me.SelectedAnalisisNodo.Analisis)
	End Sub

	Private Sub MIAnalisis_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIAnalisis_Propiedades.Click
		' The read-only flag is passed along to the properties window.
		AnalisisPresentacion.ShowProperty(Me.SelectedAnalisisNodo.Analisis, Me.SoloLecturaAnalisis)
	End Sub

	Private Sub MIAnalisis_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIAnalisis_Copiar.Click
		AnalisisPresentacion.CopyToClipBoard(Me.SelectedAnalisisNodo.Analisis)
	End Sub

	Private Sub MIAnalisis_EliminarMedicion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIAnalisis_EliminarMedicion.Click
		' Acts on the analysis held by the selected node.
		AnalisisPresentacion.DeleteLastAnalisis(Me.SelectedAnalisisNodo.Analisis)
	End Sub

#Region " OnAbrirAnalizador"

	Private Sub MI_AbrirAnlEspectral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AbrirAnlEspectral.Click
		' The control only raises the event with the selected analysis; opening the analyzer is
		' left to whoever handles the event.
		RaiseEvent OnAbrirAnalizadorEspectral(Me.SelectedAnalisisNodo.Analisis)
	End Sub

	Private Sub MI_AbrirAnlSeñal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AbrirAnlSeñal.Click
		RaiseEvent OnAbrirAnalizadorSeñales(Me.SelectedAnalisisNodo.Analisis)
	End Sub

#End Region

	''' <summary>
	''' Common base for all tree nodes: it keeps the loaded flag and the state icon index, and makes
	''' each subclass supply its own child loading and event detaching.
	''' </summary>
	Private MustInherit Class MTNodo
		Inherits TreeNode
		Implements IDisposable

#Region "Constructor"
		''' <summary>
		''' With TieneHijos true a placeholder child is added so the node can be expanded without
		''' querying its children yet; NodoCargado false then tells CargarNodo to replace it. With
		''' false the node counts as loaded and CargarNodo never runs CargarHijos.
		''' </summary>
		Public Sub New(ByVal TieneHijos As Boolean)
			MyBase.New()
			If TieneHijos Then
				MyBase.Nodes.Add(New FantasmaNodo)
				Me.NodoCargado = False
			Else
				Me.NodoCargado = True
			End If
		End Sub
#End Region

#Region "Miembros"

		''' <summary>
		''' Holds the state icon index; it is shown only when MostrarStateImage hands it to the host
		''' tree through SetTreeNodeState.
		''' </summary>
		Private _StateImageIndex As Integer

		''' <summary>
		''' True once real children are in place, or from the start for nodes built without
		''' children.
		''' </summary>
		Private _NodoCargado As Boolean
#End Region

#Region "Properties"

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

#End Region

#Region "Metodos Publicos"
		''' <summary>
		''' Children are refreshed before the node itself. A node not yet attached to a tree does
		''' nothing, so the call in MaquinaNodo's constructor has no effect; the icons appear when
		''' the parent's CargarNodo calls this after adding the children, which recurses into them.
		''' </summary>
		Public Sub MostrarStateImage()
			Dim n As MTNodo

			' Recorremos recursivamente los nodos hijos mostrando sus StateImage's
			If Not Me.TreeView Is Nothing Then
				' Every child is treated as an MTNodo, which holds because only MTNodo subclasses
				' are ever added.
				For Each n In Nodes
					n.MostrarStateImage()
				Next
				' The host tree must be a TreeViewStateImages, otherwise the cast fails.
				CType(Me.TreeView, TreeViewStateImages).SetTreeNodeState(Me, StateImageIndex)
			End If
		End Sub

		''' <summary>
		''' Clearing first removes every placeholder, including extra ones added by the add
		''' handlers, so only real children remain; the flag is set after loading and the icons are
		''' shown last, once the children are attached.
		''' </summary>
		Public Sub CargarNodo()
			If Me.NodoCargado Then
				Exit Sub
			Else
				' Limpiamos el nodo Fantasma
				Me.Nodes.Clear()
				' Cargamos los hijos
				Me.CargarHijos()
				' Indicamos el nodo ya se ha cargado
				Me.NodoCargado = True
				' Mostramos el StateImageIndex del nodo
				Me.MostrarStateImage()
			End If
		End Sub
#End Region

#Region "Miembros Abstractos"
		' Fuerza en las clases herederas la creación del método CargarHijos().
		Protected MustOverride Sub CargarHijos()

		' Fuerza en las clases herederas la creación del método EliminarManejadorEventos.
		Friend MustOverride Sub EliminarManejadorEventos()
#End Region

#Region "Implementacion de IDisposable"
		''' <summary>
		''' Dispose only detaches event handlers, recursing through the subclass's
		''' EliminarManejadorEventos.
		''' </summary>
		Public Sub Dispose() Implements IDisposable.Dispose
			Me.EliminarManejadorEventos()
		End Sub
#End Region

	End Class

	''' <summary>
	''' Placeholder child that only makes the parent expandable. It passes False to the base
	''' constructor; passing True would make every placeholder create another placeholder without
	''' end.
	''' </summary>
	Private Class FantasmaNodo
		Inherits MTNodo

		Public Sub New()
			MyBase.New(False)
		End Sub

		Protected Overrides Sub CargarHijos()
			' Los nodos fantasmas no deben tener hijos
		End Sub

		Friend Overrides Sub EliminarManejadorEventos()
			' Un nodo fantasma no tiene eventos asociados
		End Sub
	End Class

	Private Class CarpetaNodo
		Inherits MTNodo

#Region "Miembros"
		''' <summary>
		''' Taken from CarpetaPresentacion.Events, so every folder node hears every folder event and
		''' each handler filters by folder id; setting it to Nothing unhooks the handlers.
		''' </summary>
		Private WithEvents Events As CarpetaPresentacion.CarpetaEvents
		Private _Carpeta As CarpetaLiviana
#End Region

#Region "Constructores"
		Public Sub New(ByVal Carpeta As CarpetaLiviana)
			' Carpeta.TieneHijos decides whether a placeholder child is added.
			MyBase.New(Carpeta.TieneHijos)

			Me.Events = CarpetaPresentacion.Events

			' Cargamos la carpeta
			Me._Carpeta = Carpeta

			' Seteamos las imagenes colapsadas y expandidas
			Me.ImageIndex = 0
			Me.SelectedImageIndex = 1
			Me.Text = Me.Carpeta.Nombre
			' Folders always use state icon 0.
			Me.StateImageIndex = 0

		End Sub
#End Region

#Region "Propiedades"
		Public ReadOnly Property Carpeta() As CarpetaLiviana
			Get
				Return Me._Carpeta
			End Get
		End Property
#End Region

#Region "Metodos Redefinidos"
		''' <summary>
		''' Subfolders are added before machines, so folders are listed above machines under the
		''' same node; both queries use this folder's id.
		''' </summary>
		Protected Overrides Sub CargarHijos()
			Dim SubCarpetas As CarpetaLiviana
			Dim Maquinas As MaquinaLiviana

			' Cargamos las subcarpetas
			For Each SubCarpetas In CarpetaService.GetCarpetasLivianas(Me.Carpeta.Carpeta)
				MyBase.Nodes.Add(New CarpetaNodo(SubCarpetas))
			Next

			' Cargamos las maquinas
			For Each Maquinas In MaquinaService.GetMaquinasLivianas(Me.Carpeta.Carpeta)
				MyBase.Nodes.Add(New MaquinaNodo(Maquinas))
			Next
		End Sub

		''' <summary>
		''' Children are detached first, then this node's own handlers.
		''' </summary>
		Friend Overrides Sub EliminarManejadorEventos()
			Dim n As MTNodo
			' Eliminamos el manejador de eventos para cada nodo
			For Each n In Nodes
				n.EliminarManejadorEventos()
			Next
			Me.Events = Nothing
		End Sub

#End Region

#Region "Metodos Publicos"
		''' <summary>
		''' When loaded, only machine nodes are replaced and subfolder nodes are kept; when not
		''' loaded, CargarNodo loads everything. Afterwards each machine is evaluated and the folder
		''' is expanded and scrolled into view.
		''' </summary>
		Public Sub ActualizarMaquinas()
			Dim n As MTNodo
			Dim M As MaquinaLiviana
			' Actualizamos las maquinas
			If Me.NodoCargado Then
				' Eliminamos los manejadores de eventos de los nodos Maquina y los borramos
				For i As Integer = Nodes.Count - 1 To 0 Step -1
					If TypeOf (Nodes(i)) Is MaquinaNodo Then
						CType(Nodes(i), MTNodo).EliminarManejadorEventos()
						Nodes.RemoveAt(i)
					End If
				Next
				' Cargamos todas las maquinas livianas
				For Each M In MaquinaService.GetMaquinasLivianas(Me.Carpeta.Carpeta)
					Nodes.Add(New MaquinaNodo(M))
				Next
				Me.MostrarStateImage()
			Else
				Me.CargarNodo()
			End If
			' Evaluamos cada una de las maquinas
			For Each n In Nodes
				If TypeOf (n) Is MaquinaNodo Then
					MaquinaPresentacion.Evaluar(CType(n, MaquinaNodo).Maquina.Maquina)
				End If
			Next
			Me.Expand()
			Me.EnsureVisible()
		End Sub

#End Region

#Region "Eventos"

		Private Sub Events_OnCarpetaAdded(ByVal CarpetaPadre As Integer, ByVal CarpetaHija As Carpeta) Handles Events.OnCarpetaAdded
			Dim Carp As CarpetaLiviana

			' The event carries the parent id, so only the new folder's parent reacts.
			If Me.Carpeta.Carpeta <> CarpetaPadre Then
				' La carpeta agregada no corresponde a la carpeta padre de esta carpeta
				Exit Sub
			End If

			' An unloaded folder gets a placeholder so it becomes expandable; the real child
			' appears when CargarNodo reloads from the service.
			If Not Me.NodoCargado Then
				Nodes.Add(New FantasmaNodo)
				Exit Sub
			End If

			' Cargamos la carpeta
			Carp = New CarpetaLiviana
			Carp.Carpeta = CarpetaHija.IdCarpeta
			Carp.Padre = CarpetaHija.Padre
			Carp.Nombre = CarpetaHija.Nombre
			' A freshly added folder is taken to have no children, so it gets no placeholder.
			Carp.TieneHijos = False

			' Agregamos la carpeta al nodo
			MyBase.Nodes.Add(New CarpetaNodo(Carp))
			Me.MostrarStateImage()
		End Sub

		Private Sub Events_OnDeleted(ByVal Carpeta As Integer) Handles Events.OnDeleted
			If Me.Carpeta.Carpeta <> Carpeta Then
				' El evento no está dirigido a esta carpeta
				Exit Sub
			End If

			' A top-level folder has no Parent and is removed from the tree's own collection
			' instead.
			If Me.Parent Is Nothing Then
				If Not Me.TreeView Is Nothing Then
					Me.TreeView.Nodes.Remove(Me)
				End If
			Else
				Me.Parent.Nodes.Remove(Me)
			End If
			' Detaches the handlers of this node and its loaded subtree so the removed nodes stop
			' reacting to events.
			Me.Dispose()
		End Sub

		Private Sub Events_OnMaquinaAdded(ByVal Maquina As Maquina) Handles Events.OnMaquinaAdded
			Dim MaqAgregada As MaquinaLiviana
			' Compares the new machine's folder id with this folder's id.
			If Me.Carpeta.Carpeta <> Maquina.Carpeta Then
				' La maquina agregada no corresponde a la carpeta de este nodo
				Exit Sub
			End If

			If Not Me.NodoCargado Then
				' Si el nodo no ha sido previamente cargado solo agregamos un nodo fantasma
				Nodes.Add(New FantasmaNodo)
				Exit Sub
			End If

			' Cargamos la maquina
			MaqAgregada = New MaquinaLiviana
			MaqAgregada.Carpeta = Maquina.Carpeta
			MaqAgregada.Estado = Maquina.Estado
			MaqAgregada.Maquina = Maquina.IdMaquina
			MaqAgregada.Nombre = Maquina.Nombre
			' The machine is expandable only if the service already returns points for it.
			MaqAgregada.TieneHijos = PuntoService.GetPuntosLivianos(Maquina.IdMaquina).Count > 0

			' Agregamos la maquina al nodo
			MyBase.Nodes.Add(New MaquinaNodo(MaqAgregada))
			Me.MostrarStateImage()

		End Sub

		''' <summary>
		''' The name is read again from the service instead of being taken from the event.
		''' </summary>
		Private Sub Events_OnUpdated(ByVal Carpeta As Integer) Handles Events.OnUpdated
			If Me.Carpeta.Carpeta = Carpeta Then
				' El evento es dirigido a este nodo. Actualizamos el Texto
				Me.Text = CarpetaService.GetCarpeta(Carpeta).Nombre
			End If
		End Sub
#End Region
	End Class

	Private Class MaquinaNodo
		Inherits MTNodo

#Region "Miembros"
		''' <summary>
		''' Taken from MaquinaPresentacion.Events, shared by all machine nodes; each handler filters
		''' by machine id.
		''' </summary>
		Private WithEvents Events As MaquinaPresentacion.MaquinasEvents
		Private _Maquina As MaquinaLiviana
#End Region

#Region "Constructor"

		Public Sub New(ByVal ML As MaquinaLiviana)
			MyBase.New(ML.TieneHijos)
			Me.Events = MaquinaPresentacion.Events
			Me._Maquina = ML

			Me.Text = ML.Nombre
			Me.ImageIndex = 2
			Me.SelectedImageIndex = 3

			' The state-to-icon map is Normal 3, Peligro 5, Alarma 2, NoDefinido 1; any other
			' value leaves the index at 0. The same map appears in several handlers and must stay
			' the same everywhere.
			Select Case ML.Estado
				Case Enu.Estado.Normal : Me.StateImageIndex = 3
				Case Enu.Estado.Peligro : Me.StateImageIndex = 5
				Case Enu.Estado.Alarma : Me.StateImageIndex = 2
				Case Enu.Estado.NoDefinido : Me.StateImageIndex = 1
			End Select
			MostrarStateImage()
		End Sub

#End Region

#Region "Propiedades"
		Public ReadOnly Property Maquina() As MaquinaLiviana
			Get
				Return _Maquina
			End Get
		End Property
#End Region

#Region "Metodos Redefinidos"

		''' <summary>
		''' Loads one PuntoNodo for each point the service returns for this machine's id.
		''' </summary>
		Protected Overrides Sub CargarHijos()
			Dim Puntos As ArrayList
			Dim Punto As PuntoLiviano

			' Cargamos los puntos
			Puntos = PuntoService.GetPuntosLivianos(Me.Maquina.Maquina)
			For Each Punto In Puntos
				MyBase.Nodes.Add(New PuntoNodo(Punto))
			Next
		End Sub

		Friend Overrides Sub EliminarManejadorEventos()
			Dim n As MTNodo
			' Eliminamos el manejador de eventos para cada nodo
			For Each n In Nodes
				n.EliminarManejadorEventos()
			Next
			Me.Events = Nothing
		End Sub

#End Region

#Region "Eventos"

		Private Sub Events_OnDeleted(ByVal Maquina As Integer) Handles Events.OnDeleted
			If Me.Maquina.Maquina <> Maquina Then
				' El evento no corresponde al nodo actual
				Exit Sub
			End If
			' The node is removed from its parent when it has one and is always detached
			' afterwards.
			If Not Me.Parent Is Nothing Then
				Me.Parent.Nodes.Remove(Me)
			End If
			Me.Dispose()
		End Sub

		Private Sub Events_OnPathUpdated(ByVal Maquina As Integer) Handles Events.OnPathUpdated
			If Me.Maquina.Maquina = Maquina Then
				' El evento es dirigido a este nodo. Actualizamos el Texto
				Me.Text = MaquinaService.GetMaquina(Maquina).Nombre
			End If
		End Sub

		''' <summary>
		''' The event carries the owning machine id, which is compared with this node's machine.
		''' </summary>
		Private Sub Events_OnPuntoAdded(ByVal Maquina As Integer, ByVal Punto As Punto) Handles Events.OnPuntoAdded
			Dim PuntoAgregado As PuntoLiviano
			If Me.Maquina.Maquina <> Maquina Then
				' El punto agregado no corresponde a la maquina propietaria de este nodo
				Exit Sub
			End If

			If Not Me.NodoCargado Then
				' Si el nodo no ha sido previamente cargado solo agregamos un nodo fantasma
				Nodes.Add(New FantasmaNodo)
				Exit Sub
			End If

			' Cargamos el punto
			PuntoAgregado = New PuntoLiviano
			PuntoAgregado.Coordenada = Punto.Coordenada
			' Direccion is copied only for vibration points; other point types keep the default
			' value.
			If TypeOf (Punto) Is PuntoDeVibracion Then
				PuntoAgregado.Direccion = CType(Punto, PuntoDeVibracion).Direccion
			End If
			PuntoAgregado.Estado = Punto.Estado
			PuntoAgregado.Maquina = Punto.Maquina
			PuntoAgregado.Nombre = Punto.Nombre
			PuntoAgregado.Numero = Punto.Numero
			PuntoAgregado.Punto = Punto.IdPunto
			' The point is expandable only if it already has analyses.
			PuntoAgregado.TieneHijos = AnalisisService.GetAnalisisDePunto(Punto.IdPunto).Count > 0
			PuntoAgregado.Tipo = Punto.Tipo

			' Agregamos el punto al nodo
			MyBase.Nodes.Add(New PuntoNodo(PuntoAgregado))
			Me.MostrarStateImage()
		End Sub

		''' <summary>
		''' Name and state icon come from the Maquina passed in the event.
		''' </summary>
		Private Sub Events_OnUpdated(ByVal Maquina As Maquina) Handles Events.OnUpdated
			If Me.Maquina.Maquina <> Maquina.IdMaquina Then
				' El evento no corresponde a la maquina de este nodo
				Exit Sub
			End If

			Me.Text = Maquina.Nombre

			Select Case Maquina.Estado
				Case Enu.Estado.Normal : Me.StateImageIndex = 3
				Case Enu.Estado.Peligro : Me.StateImageIndex = 5
				Case Enu.Estado.Alarma : Me.StateImageIndex = 2
				Case Enu.Estado.NoDefinido : Me.StateImageIndex = 1
			End Select
			Me.MostrarStateImage()
		End Sub

		Private Sub Events_OnEstadoUpdated(ByVal Maquina As Integer, ByVal Estado As Enu.Estado) Handles Events.OnEstadoUpdated
			' Si el evento no corresponde al nodo actual salimos
			If Me.Maquina.Maquina <> Maquina Then Exit Sub
			' The new state is stored in the MaquinaLiviana so later reads of Maquina.Estado see
			' it.
			Me.Maquina.Estado = Estado
			Select Case Me.Maquina.Estado
				Case Enu.Estado.Normal : Me.StateImageIndex = 3
				Case Enu.Estado.Peligro : Me.StateImageIndex = 5
				Case Enu.Estado.Alarma : Me.StateImageIndex = 2
				Case Enu.Estado.NoDefinido : Me.StateImageIndex = 1
			End Select
			' Only this node's icon is redrawn, through SetTreeNodeState, instead of
			' MostrarStateImage, which would also walk the children.
			If Not Me.TreeView Is Nothing Then CType(Me.TreeView, TreeViewStateImages).SetTreeNodeState(Me, Me.StateImageIndex)
		End Sub

#End Region

	End Class

	Private Class PuntoNodo
		Inherits MTNodo

#Region "Miembros"
		Private WithEvents Events As PuntoPresentacion.PuntosEvents
		Private _punto As PuntoLiviano
#End Region

#Region "Constructor"

		Public Sub New(ByVal PL As PuntoLiviano)
			MyBase.New(PL.TieneHijos)
			' Taken from PuntoPresentacion.Events, shared by all point nodes.
			Me.Events = PuntoPresentacion.Events
			Me._punto = PL

			' Runs after _punto is set, because the Punto property reads that field.
			Me.Text = Punto.Nombre
			Me.CargarImagenEstado()
		End Sub
#End Region

#Region "Propiedades"
		Public ReadOnly Property Punto() As PuntoLiviano
			Get
				Return _punto
			End Get
		End Property

#End Region

#Region "Metodos Redefinidos"
		Protected Overrides Sub CargarHijos()
			Dim Analisis As Analisis

			'Cargamos los Analisis
			For Each Analisis In AnalisisService.GetAnalisisDePunto(Me.Punto.Punto)
				MyBase.Nodes.Add(New AnalisisNodo(Analisis))
			Next
		End Sub

		Friend Overrides Sub EliminarManejadorEventos()
			Dim n As MTNodo
			' Eliminamos el manejador de eventos para cada nodo
			For Each n In Nodes
				n.EliminarManejadorEventos()
			Next
			Me.Events = Nothing
		End Sub

#End Region

#Region "Metodos privados"

		''' <summary>
		''' Icons depend on type and direction: vibration Horizontal 6/7, Vertical 8/9, Axial 4/5,
		''' current 10/11, temperature 14/15; any other combination keeps the previous image index.
		''' The state icon then follows the shared Estado map and is shown at once.
		''' </summary>
		Private Sub CargarImagenEstado()
			Select Case Me.Punto.Tipo
				Case Enu.TipoDePunto.Vibracion
					Select Case Me.Punto.Direccion
						Case Enu.Direccion.Horizontal
							Me.ImageIndex = 6
							Me.SelectedImageIndex = 7
						Case Enu.Direccion.Vertical
							Me.ImageIndex = 8
							Me.SelectedImageIndex = 9
						Case Enu.Direccion.Axial
							Me.ImageIndex = 4
							Me.SelectedImageIndex = 5
					End Select
				Case Enu.TipoDePunto.Corriente
					Me.ImageIndex = 10
					Me.SelectedImageIndex = 11
				Case Enu.TipoDePunto.Temperatura
					Me.ImageIndex = 14
					Me.SelectedImageIndex = 15
			End Select

			Select Case Me.Punto.Estado
				Case Enu.Estado.Normal : Me.StateImageIndex = 3
				Case Enu.Estado.Peligro : Me.StateImageIndex = 5
				Case Enu.Estado.Alarma : Me.StateImageIndex = 2
				Case Enu.Estado.NoDefinido : Me.StateImageIndex = 1
			End Select
			Me.MostrarStateImage()
		End Sub

#End Region

#Region "Eventos"
		''' <summary>
		''' The event's analysis entity is used as is for the new child node.
		''' </summary>
		Private Sub Events_OnAnalisisAdded(ByVal Punto As Integer, ByVal Analisis As Analisis) Handles Events.OnAnalisisAdded
			If Me.Punto.Punto <> Punto Then Exit Sub
			If Not Me.NodoCargado Then
				' Si el nodo no ha sido previamente cargado solo agregamos un nodo fantasma
				Nodes.Add(New FantasmaNodo)
				Exit Sub
			End If
			MyBase.Nodes.Add(New AnalisisNodo(Analisis))
			Me.MostrarStateImage()
		End Sub

		Private Sub Events_OnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer) Handles Events.OnDeleted
			If Me.Punto.Punto <> Punto Then Exit Sub
			If Not Me.Parent Is Nothing Then
				Me.Parent.Nodes.Remove(Me)
			End If
			Me.Dispose()

		End Sub

		Private Sub Events_OnUpdated(ByVal Punto As Punto) Handles Events.OnUpdated
			If Me.Punto.Punto <> Punto.IdPunto Then Exit Sub
			' Copies the event's point into the PuntoLiviano field by field, then updates the
			' text, icons and state.
			Me.Punto.Coordenada = Punto.Coordenada
			If TypeOf (Punto) Is PuntoDeVibracion Then
				Me.Punto.Direccion = CType(Punto, PuntoDeVibracion).Direccion
			End If
			Me.Punto.Estado = Punto.Estado
			Me.Punto.Maquina = Punto.Maquina
			Me.Punto.Nombre = Punto.Nombre
			Me.Punto.Numero = Punto.Numero
			Me.Punto.Punto = Punto.IdPunto
			Me.Punto.TieneHijos = AnalisisService.GetAnalisisDePunto(Punto.IdPunto).Count > 0
			Me.Punto.Tipo = Punto.Tipo
			Me.Text = Punto.Nombre
			Me.CargarImagenEstado()
		End Sub

		''' <summary>
		''' Only the stored state changes; CargarImagenEstado then redraws both icons.
		''' </summary>
		Private Sub Events_OnEstadoUptaded(ByVal Punto As Integer, ByVal Estado As Enu.Estado, ByVal Maquina As Integer) Handles Events.OnEstadoUptaded
			If Me.Punto.Punto <> Punto Then Exit Sub
			Me._punto.Estado = Estado
			Me.CargarImagenEstado()
		End Sub

#End Region

	End Class

	Partial Private Class AnalisisNodo
		Inherits MTNodo

#Region "Miembros"
		Private _Analisis As Analisis
		Private WithEvents Events As AnalisisPresentacion.AnalisisEvents
#End Region

#Region "Constructor"

		''' <summary>
		''' Analyses are leaves, so no placeholder is ever added.
		''' </summary>
		Public Sub New(ByVal Analisis As Analisis)
			MyBase.New(False)
			Me.Events = AnalisisPresentacion.Events
			Me._Analisis = Analisis
			Me.SetImage()
			' The label is the analysis variable formatted by AnalisisPresentacion.
			Me.Text = AnalisisPresentacion.VariableToString(Analisis.Variable)
		End Sub
#End Region

#Region "Propiedades"
		Public ReadOnly Property Analisis() As Analisis
			Get
				Return _Analisis
			End Get
		End Property
#End Region

#Region "Metodos Redefinidos"
		Protected Overrides Sub CargarHijos()
			' No posee sub-nodos
		End Sub

		Friend Overrides Sub EliminarManejadorEventos()
			Me.Events = Nothing
		End Sub

#End Region

#Region "Metodos Privados"
		''' <summary>
		''' Spectrum analyses use icons 16/17 and the shared Estado map for their state icon;
		''' waveform analyses use 18/19 with a fixed state icon 6 whatever their Estado.
		''' </summary>
		Private Sub SetImage()
			Select Case Analisis.Tipo
				Case Enu.TipoDeAnalisis.Espectro
					Me.ImageIndex = 16
					Me.SelectedImageIndex = 17
					Select Case Analisis.Estado
						Case Enu.Estado.Normal : Me.StateImageIndex = 3
						Case Enu.Estado.Peligro : Me.StateImageIndex = 5
						Case Enu.Estado.Alarma : Me.StateImageIndex = 2
						Case Enu.Estado.NoDefinido : Me.StateImageIndex = 1
					End Select
				Case Enu.TipoDeAnalisis.FormaDeOnda
					Me.ImageIndex = 18
					Me.SelectedImageIndex = 19
					Me.StateImageIndex = 6
			End Select
			Me.MostrarStateImage()
		End Sub

#End Region

#Region "Eventos"
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Evento cuando se elimina un Analisis
		''' </summary>
		''' <param name="Analisis">Analisis eliminado</param>
		''' <remarks>
		''' </remarks>
		''' -----------------------------------------------------------------------------
		Private Sub Events_OnDeleted(ByVal Analisis As Analisis) Handles Events.OnDeleted
			' Matching is by point, type and variable rather than by reference, so a different
			' Analisis object for the same point, type and variable also removes this node.
			If Analisis.Punto = Me.Analisis.Punto And Analisis.Tipo = Me.Analisis.Tipo And Analisis.Variable = Me.Analisis.Variable Then
				' El analisis a borrar es el mismo de este nodo
				If Not Me.Parent Is Nothing Then
					Me.Parent.Nodes.Remove(Me)
				End If
				Me.Dispose()
			End If
		End Sub
#End Region

	End Class

End Class
