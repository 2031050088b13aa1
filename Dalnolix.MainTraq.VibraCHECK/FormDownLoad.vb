' Holds the download form's controls, menus, image lists, dialogs and its working state: the
' selected route and machine, selection flags, item counters, two hash tables, and error and
' sensor flags. The constructor builds the controls. Dispose releases the component container
' along with the form.
Imports Dalnolix.BaseDeDatos
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service


Partial Public Class FormDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The base constructor runs first, then InitializeComponent creates the controls and, by
    ''' assigning them to the WithEvents fields, connects any handlers declared with Handles
    ''' clauses.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Requeridas por el explorador de código.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents fields rebind handlers on assignment: setting one to a new control detaches
    ''' handlers from the old instance and attaches them to the new one, and a field left as Nothing
    ''' raises no events.
    ''' </summary>
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents MI_Archivo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Salir As System.Windows.Forms.MenuItem
    Private WithEvents MI_Ver As System.Windows.Forms.MenuItem
    Private WithEvents MI_ArbolMaquinas As System.Windows.Forms.MenuItem
    Private WithEvents MI_ArbolRutas As System.Windows.Forms.MenuItem
    Private WithEvents IL_CargarAEquipo As System.Windows.Forms.ImageList
    Private WithEvents IL_Listas As System.Windows.Forms.ImageList
    Private WithEvents CM_Ruta As System.Windows.Forms.ContextMenu
    Private WithEvents MI_PropiedadesRuta As System.Windows.Forms.MenuItem
    Private WithEvents CM_Maquina As System.Windows.Forms.ContextMenu
    Private WithEvents MI_PropiedadesMaquina As System.Windows.Forms.MenuItem
    Private WithEvents IL_State As System.Windows.Forms.ImageList
    Private WithEvents IL_CargarAArchivo As System.Windows.Forms.ImageList
    Private LocalDrag As Boolean = False 'Para saber si el Drag&Drop se inicia en la misma aplicación.
    Private SelectedRuta As Ruta
    Private SelectedMaquina As Maquina
    Private WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog 'Abre el archivo de VibraCHEK.
    Private WithEvents Err_CargaVCK As System.Windows.Forms.ErrorProvider 'MOSTRAR ERROR SI NO SE CARGO EL VIBRACHEK.   
    Private SeleccionLVRuta As Boolean
    Private SeleccionArbolRuta As Boolean
    ''' <summary>
    ''' Counters start at zero for each new form instance and are not shared between forms.
    ''' </summary>
    Private CRuta As Integer = 0
    Private CMaquinasSinRuta As Integer = 0
    Private CMaquinasDeRuta As Integer = 0
    Private CPuntos As Integer = 0
    Private CAnalisis As Integer = 0
    Private CDatos As Integer = 0
    ''' <summary>
    ''' Each form creates its own pair of untyped tables when it is constructed, so they are not
    ''' Nothing at first use unless reassigned.
    ''' </summary>
    Private TablaEspacioRuta As New Hashtable
    Private TablaEspacioMaquina As New Hashtable
    Private WithEvents TC_Arboles As System.Windows.Forms.TabControl
    Private WithEvents TP_Rutas As System.Windows.Forms.TabPage
    Private WithEvents ArbolDeRutas As ArbolDeRutas
    Private WithEvents TP_Maquinas As System.Windows.Forms.TabPage
    Private WithEvents ArbolDeMaquinas As ArbolDeMaquinas
    Private WithEvents P_VibraCHEK As System.Windows.Forms.Panel
    Private WithEvents P_Flechas As System.Windows.Forms.Panel
    Private WithEvents B_AllIzquierda As System.Windows.Forms.Button
    Private WithEvents B_Derecha As System.Windows.Forms.Button
    Private WithEvents B_Izquierda As System.Windows.Forms.Button
    Private WithEvents B_CargarAEquipo As System.Windows.Forms.Button
    Private WithEvents B_CargarAArchivo As System.Windows.Forms.Button
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents P_Header As System.Windows.Forms.Panel
    Private WithEvents L_Header As System.Windows.Forms.Label
    Private WithEvents P_Maquinas As System.Windows.Forms.Panel
    Private WithEvents LV_Maquina As System.Windows.Forms.ListView
    Private WithEvents L_Maquinas As System.Windows.Forms.Label
    Private WithEvents CH_Maquina As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The error flag starts False, so no error is reported until code sets it.
    ''' </summary>
    Private ErrorEspacio As Boolean = False
    Private TextoError As String = ""
    ' Edición de Propiedades de Puntos, Datos de Molino
    Private PuntosProxNoCargados As Boolean 'Sensores de Proximidad no cargados
    ''' <summary>
    ''' These flags default to False and CantidadDeDatos to zero, because Visual Basic gives
    ''' unassigned fields their type defaults.
    ''' </summary>
    Private PuntosCorrNoCargados As Boolean 'Sensores de Corriente no cargados
    Private SensorPrxEnable As Boolean 'Sensores de Proximidad existentes
    Private SensorCorrEnable As Boolean 'Sensores de Corriente existentes
    Private CantidadDeDatos As Integer

    ''' <summary>
    ''' Managed components are released only when disposing is True, and are skipped on the
    ''' finalizer path because they may already have been finalized.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in every case, including when components is Nothing, so the form's
        ' own resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
