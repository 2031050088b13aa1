' Declares the controls of a Windows Forms form that hosts an analyzer view: main and context menu
' items, a toolbar with its buttons, panels, labels, picture boxes and two splitters. The file has
' only field declarations and no logic. Each field is WithEvents, so any method of the class can
' handle its events with a Handles clause. The control used and its events follow whatever object
' is currently assigned to the field.
Partial Public Class FormAnlEspectral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigning a new MenuItem to a WithEvents field moves its Handles-bound handlers to the new
    ''' object and detaches them from the old one. Setting the field to Nothing leaves those
    ''' handlers with no source.
    ''' </summary>
    Private WithEvents MI_SepVis2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepVer1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerEjeOrdenes As System.Windows.Forms.MenuItem
    Private WithEvents P_Toolbars As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Splitter resizes the control docked just before it in the container's docking order.
    ''' Changing the order of the Controls collection therefore changes which panel this splitter
    ''' resizes.
    ''' </summary>
    Private WithEvents S_Vertical As System.Windows.Forms.Splitter
    Private WithEvents MI_Herramientas As System.Windows.Forms.MenuItem
    Private WithEvents MI_TerciosDeOctava As System.Windows.Forms.MenuItem
    Private WithEvents MI_Exportar As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepArchivo10 As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepArchivo11 As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepArchivo13 As System.Windows.Forms.MenuItem
    Private WithEvents L_EspectroHeader As System.Windows.Forms.Label
    Private WithEvents PB_EspectroCruz As System.Windows.Forms.PictureBox
    Private WithEvents PB_EspectroCruzPushed As System.Windows.Forms.PictureBox
    Private WithEvents P_HeaderEspectro As System.Windows.Forms.Panel

    Private WithEvents MI_SetearReferencia As System.Windows.Forms.MenuItem
    Private WithEvents MI_MostrarSelector As System.Windows.Forms.MenuItem
    Private WithEvents MI_Autoescalar As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomEnSelector As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepVis1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomMas As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomMenos As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepVis3 As System.Windows.Forms.MenuItem
    Private WithEvents MI_CompPrimero As System.Windows.Forms.MenuItem
    Private WithEvents MI_CompRef As System.Windows.Forms.MenuItem
    Private WithEvents MI_CompSep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavEspRef As System.Windows.Forms.MenuItem
    Private WithEvents MI_CompAnterior As System.Windows.Forms.MenuItem
    Private WithEvents MI_CurBuscarMaximo As System.Windows.Forms.MenuItem

    Private WithEvents MI_VerEvolucion As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The short type name here resolves through an imported namespace rather than a qualified
    ''' name.
    ''' </summary>
    Private WithEvents MI_VerEvol As MenuItem
    Private WithEvents MI_VerCascada As MenuItem
    Private WithEvents MI_VerRms As MenuItem
    Private WithEvents MI_SepVer2 As MenuItem
    Private WithEvents L_Espacio As Label
    Private WithEvents MI_CargarVisualizacion As System.Windows.Forms.MenuItem
    Private WithEvents MI_Memorizar As System.Windows.Forms.MenuItem
    Private WithEvents MI_MostrarMemorizado As System.Windows.Forms.MenuItem
    Private WithEvents MI_CompSep2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_OcultarFc As System.Windows.Forms.MenuItem
    Private WithEvents MI_FC1X As System.Windows.Forms.MenuItem
    Private WithEvents MI_FC5X As System.Windows.Forms.MenuItem
    Private WithEvents MI_FC10X As System.Windows.Forms.MenuItem
    Private WithEvents MI_MostrarAyuda As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarGraficoEntero As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarTablas As System.Windows.Forms.MenuItem
    Private WithEvents S_Horizontal As System.Windows.Forms.Splitter
    ''' <summary>
    ''' ToolBarButton raises no click event of its own. A press reaches code through this ToolBar's
    ''' ButtonClick event, whose arguments identify the pressed button.
    ''' </summary>
    Private WithEvents ToolBarANL2 As System.Windows.Forms.ToolBar
    Private WithEvents TBB_Imprimir As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Sep2 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' Items of a ContextMenu raise Click only after the menu has been shown, either through a
    ''' control's ContextMenu property or by calling Show.
    ''' </summary>
    Private WithEvents CM_Cascada As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Cas_Copiar As System.Windows.Forms.MenuItem
End Class
