' Builds and tears down a tree control of folders, machines and measuring points, declaring its
' selection events, image lists, tree and context menus. The constructor takes the shared event
' managers from CarpetaPresentacion and MaquinaPresentacion, then runs designer setup. Dispose
' drops those references, disposes every MTNodo in the tree, then designer components, and finally
' the base control.
#Region " Módulos, Espacios de nombres "
Imports System.Runtime.InteropServices
Imports Dalnolix.MainTraq.Presentacion
Imports VB = Microsoft.VisualBasic
#End Region

Partial Public Class TreeViewMaquina
    Inherits CtrlMAINTraqBase

#Region " Declaraciones "

    Public Event OnMaquinaSelected As OnMaquinaSelectedEventHandler
    Public Event OnPuntoSelected As OnPuntoSelectedEventHandler

#End Region

#Region " Control de DoubleClick "

    Private DDenCurso As Boolean = False

#End Region

    Public Sub New()

        'Se obtienen los gestores de eventos
        CarpetaEvents = CarpetaPresentacion.Events
        ' Both managers are assigned before InitializeComponent, so they are already set while
        ' designer setup runs.
        MaquinaEvents = MaquinaPresentacion.Events

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' Liberamos los gestores de eventos
        CarpetaEvents = Nothing
        ' Event managers are cleared first; the node cleanup that follows never touches them.
        MaquinaEvents = Nothing

        ' Eliminamos cualquier nodos que no haya sido eliminado aún
        Dim Nodo As MTNodo
        ' The loop variable is typed MTNodo, so every root node must be an MTNodo or the
        ' conversion throws.
        For Each Nodo In TreeView.Nodes
            BorrarNodos(Nodo)
        Next

        ' Designer components are released only on explicit disposal, while the node cleanup above
        ' runs whatever the value of disposing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If

        ' Liberamos los recursos de MyBase
        MyBase.Dispose(disposing)

    End Sub

    ''' <summary>
    ''' Disposes a subtree in post-order: for a machine with two points, both points are disposed
    ''' first, then the machine node.
    ''' </summary>
    Private Sub BorrarNodos(ByVal Nodo As MTNodo)

        Dim NodoHijp As MTNodo

        ' Eliminamos cada uno de sus nodos hijo
        For Each NodoHijp In Nodo.Nodes
            BorrarNodos(NodoHijp)
        Next

        ' Eliminamos el nodo actual
        Nodo.Dispose()

    End Sub

    ''' <summary>
    ''' WithEvents fields let Handles clauses attach handlers to these designer-created objects.
    ''' </summary>
    Private WithEvents IL_Nodos As ImageList
    Private WithEvents IL_State As ImageList
    Private WithEvents TreeView As TreeViewStateImages

#Region " PopUp Maquina "

    ''' <summary>
    ''' Separators are plain MenuItem instances, kept as fields so the designer can order and show
    ''' them.
    ''' </summary>
    Private WithEvents CM_Maquina As ContextMenu
    Private WithEvents MIMaquina_Nuevo As MenuItem              'Nuevo
    Private WithEvents MIMaquina_Separador1 As MenuItem
    Private WithEvents MIMaquina_Evaluar As MenuItem            'Evaluar
    Private WithEvents MIMaquina_Separador2 As MenuItem
    Private WithEvents MIMaquina_Separador3 As MenuItem
    Private WithEvents MIMaquina_Exportar As MenuItem           'Exportar
    Private WithEvents MIMaquina_Separador4 As MenuItem
    Private WithEvents MIMaquina_Copiar As MenuItem             'Copiar
    Private WithEvents MIMaquina_Pegar As MenuItem              'Pegar
    Private WithEvents MIMaquina_CambiarNombre As MenuItem      'Cambiar nombre
    Private WithEvents MIMaquina_Eliminar As MenuItem           'Eliminar
    Private WithEvents MIMaquina_Separador5 As MenuItem
    Private WithEvents MIMaquina_Propiedades As MenuItem        'Propiedades

#End Region

#Region " PopUp Punto de Vibraciones "

    Private WithEvents CM_PuntoVib As ContextMenu
    Private WithEvents MIPuntoVib_Nuevo As MenuItem
    Private WithEvents MIPuntoVib_NAEsp As MenuItem
    Private WithEvents MIPuntoVib_NAFdo As MenuItem
    Private WithEvents MIPuntoVib_Eliminar As MenuItem
    Private WithEvents MIPuntoVib_Propiedades As MenuItem

#End Region

#Region " PopUp Árbol "

    Private WithEvents CM_Arbol As ContextMenu
    Private WithEvents MIArbol_NuevaCarpeta As MenuItem
    Private WithEvents MIArbol_Separador As MenuItem
    Private WithEvents MIArbol_Colapsar As MenuItem

#End Region

#Region " PopUp Punto de Corrientes "

    Private WithEvents CM_PuntoCorr As ContextMenu
    Private WithEvents MIPuntoCorr_Eliminar As MenuItem
    Private WithEvents MIPuntoCorr_Propiedades As MenuItem

#End Region

#Region " PopUp Carpeta "

    Private WithEvents MICarpeta_Nueva As MenuItem              'Nueva
    Private WithEvents MICarpeta_NuevaCarpeta As MenuItem
    Private WithEvents MICarpeta_NuevaMaquina As MenuItem
    Private WithEvents MICarpeta_CambiarNombre As MenuItem

#End Region

#Region " Menús Añadidos "

    ''' <summary>
    ''' Extra items for analyses, temperature points and vibration-point copy and paste are declared
    ''' apart from the per-type menu regions above.
    ''' </summary>
    Private WithEvents MIAnalisis_Eliminar As MenuItem
    Private WithEvents MIAnalisis_Propiedades As MenuItem
    Private WithEvents MIPuntoTemp_Eliminar As MenuItem
    Private WithEvents MIPuntoTemp_Propiedades As MenuItem
    Private WithEvents MIAnalisis_Copiar As MenuItem
    Private WithEvents MIPuntoVib_Copiar As MenuItem
    Private WithEvents MIPuntoVib_Pegar As MenuItem

#End Region

End Class
