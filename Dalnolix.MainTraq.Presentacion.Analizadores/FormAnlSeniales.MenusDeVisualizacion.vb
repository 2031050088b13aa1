Partial Public Class FormAnlSeniales
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' These fields are declared WithEvents so that handlers using a Handles clause attach to them
    ''' when the field is assigned. Renaming a field, or dropping WithEvents, breaks every such
    ''' handler at compile time.
    ''' </summary>
    Private WithEvents MI_CursorPicos_Esp As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each MenuItem field stays Nothing until it is assigned, so a handler or helper that reads
    ''' Checked, Enabled or Text through these fields before assignment throws a
    ''' NullReferenceException.
    ''' </summary>
    Private WithEvents MI_CurFdo As System.Windows.Forms.MenuItem
    Private WithEvents MI_CurEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorPrincipal_FDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorSecundario_FDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorPeriodico_FDO As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Just before a MenuItem opens its submenu, it raises Popup. For a parent item like this one,
    ''' a Popup handler is the place to refresh the Checked or Enabled state of the children before
    ''' the user sees them.
    ''' </summary>
    Private WithEvents MI_Visualización As System.Windows.Forms.MenuItem
    Private WithEvents MI_SelectorFDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomSelectorFDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_VisFDO_Sep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomMenosFdo As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomMas_Fdo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Autoescalar_Fdo As System.Windows.Forms.MenuItem
    Private WithEvents MI_VisSeparador1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerPreferencias As System.Windows.Forms.MenuItem
    Private WithEvents MI_VisFDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_VisEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_RangoFrec As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Checking this item does not uncheck the one declared next to it. MenuItem.RadioCheck only
    ''' changes the glyph, so any either-or rule between such pairs has to be kept by the handlers
    ''' themselves.
    ''' </summary>
    Private WithEvents MI_VerHz As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerCPM As System.Windows.Forms.MenuItem
    Private WithEvents MI_EscVert As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' As with the pair above, these two items are independent objects, and neither one changes the
    ''' state of the other.
    ''' </summary>
    Private WithEvents MI_VerLineal As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerLogaritmico As System.Windows.Forms.MenuItem
    Private WithEvents MI_VisEsp_Sep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_SelectorEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomSelectorEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_VisEsp_Separador2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomMenosEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_ZoomMasEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_AutoescalarEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_Sonido As System.Windows.Forms.MenuItem
    Private WithEvents MI_Herramientas_Sep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Herramientas_Sep2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_MostrarAyuda As System.Windows.Forms.MenuItem
    Private WithEvents MI_EjeOrdenes As System.Windows.Forms.MenuItem
    Private WithEvents MI_VisEsp_Separador3 As System.Windows.Forms.MenuItem
    Private WithEvents MI_FC As System.Windows.Forms.MenuItem
    Private WithEvents MI_OcultarFc As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These three items and the six MI_Pro items below are separate objects. One handler can list
    ''' several of them in a single Handles clause and tell them apart by comparing sender with each
    ''' field.
    ''' </summary>
    Private WithEvents MI_1X As System.Windows.Forms.MenuItem
    Private WithEvents MI_5X As System.Windows.Forms.MenuItem
    Private WithEvents MI_10X As System.Windows.Forms.MenuItem
    Private WithEvents MI_DefinirRpmCursor As System.Windows.Forms.MenuItem
    Private WithEvents MI_DefinirRpmMano As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declaring this Label WithEvents lets a Handles clause catch events such as Click or Paint. A
    ''' Label does not take keyboard focus, so it never raises key events from typing.
    ''' </summary>
    Private WithEvents L_ESPHeader As System.Windows.Forms.Label
    ''' <summary>
    ''' A Panel also raises Paint and Resize, so a Handles clause on this field can redraw or lay
    ''' out its contents when its size changes.
    ''' </summary>
    Private WithEvents P_SepEspectro As System.Windows.Forms.Panel
    Private WithEvents MI_Promedios As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pro1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pro2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pro5 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pro10 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pro20 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Pro50 As System.Windows.Forms.MenuItem
    Private WithEvents MI_GrabarRpm As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ToolBarButton has no Click event of its own, so a press on TBB_Imprimir reaches code only
    ''' through ToolBarANL2's ButtonClick event, whose arguments carry the button that was pressed.
    ''' </summary>
    Private WithEvents ToolBarANL2 As System.Windows.Forms.ToolBar
    ''' <summary>
    ''' ToolBarButton derives from Component, so Disposed is the only event this WithEvents field
    ''' can attach a handler to.
    ''' </summary>
    Private WithEvents TBB_Imprimir As System.Windows.Forms.ToolBarButton
#End Region

End Class
