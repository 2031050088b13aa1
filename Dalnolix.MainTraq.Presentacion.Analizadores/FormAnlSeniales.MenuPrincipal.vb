' Declares the analyzer form's tooltip, classic main menu, toolbar, splitters and header labels as
' private WithEvents fields, so handlers in the class can bind to them with Handles clauses.
' Partial lets these declarations merge with the rest of FormAnlSeniales into a single form type.
Imports Dalnolix.MainTraq.Presentacion.Controles

Partial Public Class FormAnlSeniales
    Inherits System.Windows.Forms.Form

#Region " Métodos y variables generadas por el Diseñador "

    Private WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' MainMenu and the MenuItem fields below use the classic menu classes rather than MenuStrip; a
    ''' MenuItem can only sit inside a Menu, so moving any of them to ToolStrip types means
    ''' converting the whole menu together.
    ''' </summary>
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents MI_Archivo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Ver As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerEspectro As System.Windows.Forms.MenuItem
    Private WithEvents MI_Ayuda As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Splitter resizes the control docked just before it in docking order, so the docking order
    ''' of the panes decides which pane each splitter drags.
    ''' </summary>
    Private WithEvents S_Horizontal As System.Windows.Forms.Splitter
    Private WithEvents MI_VerFormaDeOnda As System.Windows.Forms.MenuItem
    Private WithEvents MI_TerciosOctavas As System.Windows.Forms.MenuItem
    Private WithEvents S_Vertical As System.Windows.Forms.Splitter
    Private WithEvents MI_VerArbol As System.Windows.Forms.MenuItem
    Private WithEvents L_FDOHeader As System.Windows.Forms.Label
    Private WithEvents L_EspectroRms As System.Windows.Forms.Label
    Private WithEvents MI_ArchivoSeperador1 As System.Windows.Forms.MenuItem
    Private WithEvents P_Toolbars As System.Windows.Forms.Panel
    ''' <summary>
    ''' ToolBar raises one ButtonClick event for all its buttons, with the clicked button in the
    ''' event arguments; ToolBarButton has no Click event, so handlers tell the buttons apart by
    ''' comparing that argument with these fields.
    ''' </summary>
    Private WithEvents ToolBarANL As System.Windows.Forms.ToolBar
    Private WithEvents TBB_FdoAnt As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_PuntoAnt As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_PuntoSig As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Sep1 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' A ToolBar draws button icons from its ImageList by each button's ImageIndex, so reordering
    ''' images shifts the icons.
    ''' </summary>
    Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList
    Private WithEvents TBB_FdoSig As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_Imprimir As System.Windows.Forms.MenuItem
    Private WithEvents MI_ArchivoSeperador2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarEspectro As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarEspectroCompleto As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarCursoresEspectro As System.Windows.Forms.MenuItem
    Private WithEvents MI_Sep1_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Salir As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarFDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarFDO_Completo As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarCursoresFDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_Navegar As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavegarFDO As System.Windows.Forms.MenuItem
    Private WithEvents MI_Nav_Primera As System.Windows.Forms.MenuItem
    Private WithEvents MI_Nav_Ant As System.Windows.Forms.MenuItem
    Private WithEvents MI_Nav_Sig As System.Windows.Forms.MenuItem
    Private WithEvents MI_Nav_Ultima As System.Windows.Forms.MenuItem
    Private WithEvents MI_Nav_Fecha As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavegarPunto As System.Windows.Forms.MenuItem
    Private WithEvents MI_Nav_AnteriorPunto As System.Windows.Forms.MenuItem
    Private WithEvents MI_Nav_SigPunto As System.Windows.Forms.MenuItem
    Private WithEvents MI_Herramientas As System.Windows.Forms.MenuItem
    Private WithEvents MI_ExportarEspectro As System.Windows.Forms.MenuItem
    Private WithEvents MI_ExportarFDO As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Like every field here these are Private, so code outside FormAnlSeniales cannot reach the
    ''' cursor menu items directly.
    ''' </summary>
    Private WithEvents MI_Cursores As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorPrincipal_Esp As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorArmonicas_Esp As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorBL_Esp As System.Windows.Forms.MenuItem

#End Region

End Class
