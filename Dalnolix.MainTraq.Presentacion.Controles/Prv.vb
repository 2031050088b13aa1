' A Windows Forms user control that presents one machine and its measurement points across tab
' pages for trend, spectrum, diagnosis and maintenance views, with preview graphs, list views and
' context menus. The constructor builds the subcontrols, then binds WithEvents fields to event
' sources that the presentation classes expose through the class name, so every instance listens
' to the same sources. It also creates localized combo items for the vibration magnitudes and
' loads the fault names. Dispose detaches those event sources before releasing the designer
' components. The control raises three public events of its own.
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.EstadoVibratorio
Imports Dalnolix.MainTraq.Entity

#Region " Parametros "

#End Region

Partial Public Class Prv
    Inherits System.Windows.Forms.UserControl

#Region " Campos "

    ''' <summary>
    ''' Holds designer-created components; it is released in Dispose only when disposing is True,
    ''' and may be Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Private SoloLecturaAnalisis As Boolean
    Private SoloLecturaMaquinas As Boolean
    Private SoloLecturaMantenimientos As Boolean

    ''' <summary>
    ''' Entities currently shown by the control, one each for point, machine and analysis.
    ''' </summary>
    Private PuntoActual As Entity.Punto
    Private MaquinaActual As Entity.Maquina
    Private AnalisisActual As Entity.Analisis

    Private CantMediciones As Integer
    Private m_FechaEsp As DateTime
    Private m_FechaFdo As DateTime
    Private ObjSel As Object
    Private MoveButton As PuntoBoton
    Private IntentoMover As Boolean

    Private Xi As Integer
    Private Yi As Integer

    Private DiagnosticoItemSeleccionado As DiagnosticoItem
    Private MantenimientoItemSeleccionado As MantenimientoItem

    ''' <summary>
    ''' One table per vibration magnitude (acceleration, velocity, displacement, envelope), grouped
    ''' with the IndAcel to IndEnv lists and the ItemAcel to ItemEnv combo items below.
    ''' </summary>
    Private PuntosEstVibAcel As Hashtable
    Private PuntosEstVibVel As Hashtable
    Private PuntosEstVibDesp As Hashtable
    Private PuntosEstVibEnv As Hashtable

    Private IndAcel As ArrayList
    Private IndVel As ArrayList
    Private IndDesp As ArrayList
    Private IndEnv As ArrayList

    ''' <summary>
    ''' Created in the constructor with text from MsgService, so their labels follow the message
    ''' catalog. They are read once at construction.
    ''' </summary>
    Private ItemAcel As ItemDelCombo
    Private ItemVel As ItemDelCombo
    Private ItemDesp As ItemDelCombo
    Private ItemEnv As ItemDelCombo
    Private ItemValGlob As ItemDelCombo

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Declared WithEvents so that handlers using Handles attach when a source is assigned and
    ''' detach when the field is set back to Nothing.
    ''' </summary>
    Private WithEvents DiagnosticosEvents As DiagnosticoPresentacion.DiagnosticosEvents
    Private WithEvents MantenimientosEvents As MantenimientoPresentacion.MantenimientosEvents
    Private WithEvents AnalisisEvents As AnalisisPresentacion.AnalisisEvents
    Private WithEvents PuntoEvents As PuntoPresentacion.PuntosEvents
    Private WithEvents MaquinaEvents As MaquinaPresentacion.MaquinasEvents

#End Region

#Region " SubControles "

    Private WithEvents TC_Maquina As System.Windows.Forms.TabControl

    Private WithEvents TP_Tendencia As System.Windows.Forms.TabPage
    Private WithEvents TP_Espectros As System.Windows.Forms.TabPage
    Private WithEvents TP_Fdo As System.Windows.Forms.TabPage
    Private WithEvents TC_Puntos As System.Windows.Forms.TabControl
    Private WithEvents TP_Vibraciones As System.Windows.Forms.TabPage
    Private WithEvents TP_Corriente As System.Windows.Forms.TabPage

    Private WithEvents TP_Diagnosticos As System.Windows.Forms.TabPage
    Private WithEvents TP_Mantenimientos As System.Windows.Forms.TabPage

    'tabs de diagnósticos
    Private WithEvents TP_Imagen As System.Windows.Forms.TabPage

    'Atributo de previews que contiene la grafica de tendencia
    Private WithEvents PreviewTend As Dalnolix.Previsualizadores.Variables

    'Atributo de previews que contiene la grafica de espectro
    Private WithEvents PreviewEsp As Dalnolix.Previsualizadores.Espectros

    Private WithEvents LV_Diagnosticos As System.Windows.Forms.ListView
    Private WithEvents LV_Mantenimientos As System.Windows.Forms.ListView
    Private WithEvents Col_Mant_Fecha As System.Windows.Forms.ColumnHeader
    Private WithEvents Col_Mant_Titulo As System.Windows.Forms.ColumnHeader

    Private WithEvents Col_Diag_Fecha As System.Windows.Forms.ColumnHeader
    Private WithEvents Col_Diag_Observacion As System.Windows.Forms.ColumnHeader
    Private WithEvents Col_Diag_ObsCumplida As System.Windows.Forms.ColumnHeader
    Private WithEvents Col_Diag_Falla As System.Windows.Forms.ColumnHeader

    Private WithEvents CM_Mantenimiento As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Mant_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Mant_Sep As System.Windows.Forms.MenuItem
    Private WithEvents MI_Mant_Propiedades As System.Windows.Forms.MenuItem

    Private WithEvents CM_Diagnóstico As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Diag_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Diag_Sep As System.Windows.Forms.MenuItem
    Private WithEvents MI_Diag_Propiedades As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Both hosted controls share the CtrlMAINTraqBase type; CtrlPuntos is grouped with the
    ''' P_Puntos panel.
    ''' </summary>
    Private WithEvents CtrlMaquina As Dalnolix.MainTraq.Presentacion.Controles.CtrlMAINTraqBase
    Private WithEvents P_Puntos As System.Windows.Forms.Panel
    Private WithEvents CtrlPuntos As Dalnolix.MainTraq.Presentacion.Controles.CtrlMAINTraqBase

#End Region

#Region " Otros "

    ''' <summary>
    ''' Builds the controls, listens to the presentation classes' shared event sources, names the
    ''' items of the vibration-state combo and loads the fault names.
    ''' </summary>
    Public Sub New()
        ' The base UserControl must be constructed before InitializeComponent adds child controls
        ' to it.
        MyBase.New()

        InitializeComponent()

        ' Assigned only after InitializeComponent, so the subcontrols exist before any shared
        ' event can reach a handler.
        DiagnosticosEvents = DiagnosticoPresentacion.Events
        MantenimientosEvents = MantenimientoPresentacion.Events
        AnalisisEvents = AnalisisPresentacion.Events
        PuntoEvents = PuntoPresentacion.Events
        MaquinaEvents = MaquinaPresentacion.Events

        ' Labels are fetched once here; a later change of language does not relabel these items.
        ItemAcel = New ItemDelCombo(MsgService.GetMsg("Aceleracion"))
        ItemVel = New ItemDelCombo(MsgService.GetMsg("Velocidad"))
        ItemDesp = New ItemDelCombo(MsgService.GetMsg("Desplazamiento"))
        ItemEnv = New ItemDelCombo(MsgService.GetMsg("Envolvente"))
        ItemValGlob = New ItemDelCombo(MsgService.GetMsg("ValoresGlobales"))

        ' The diagnosis items read the fault names from this table.
        CargarFallas()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Cleared even when disposing is False, because the event sources are shared and would
        ' otherwise keep this control reachable through its handlers.
        DiagnosticosEvents = Nothing
        MantenimientosEvents = Nothing
        AnalisisEvents = Nothing
        PuntoEvents = Nothing
        MaquinaEvents = Nothing
        If disposing Then
            ' The container is Nothing when the designer created no components, so it is checked
            ' before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call disposes the child controls, including those created by
        ' InitializeComponent.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary> Se dispara cuando se cambia la visibilidad del control de preview </summary>
    Public Event OnVisibilidadPreviewsChanges As OnVisibilidadPreviewsChangesEventHandler

    ''' <summary> Se dispara cuando el control de vibraciones pide abrir la ventana de analizador </summary>
    Public Event OnShowAnalizador As OnShowAnalizadorEventHandler

    ''' <summary> Se dispara cuando se quiere mostrar una tendencia de una variable </summary>
    ''' <param name="Punto">Punto origen de los datos</param>
    Public Event OnShowTendencias As OnShowTendenciasEventHandler

End Class
