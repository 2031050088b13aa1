' Declares the form's main menu, menu items, toolbar buttons, tooltip, picture box and label as
' WithEvents fields of a partial form class. No instances are created here, so each field holds
' Nothing until something assigns it. Because they are WithEvents, any method in the class can
' subscribe to their events with a Handles clause. Option Strict forbids implicit narrowing and
' late binding, and Option Explicit requires every variable to be declared.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.ComponentModel
Imports Dalnolix.MainTraq.Presentacion.Controles
Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class FormAnlEspectral
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Assigning this WithEvents field rewires any Handles-based subscriptions to the new instance,
    ''' and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents PB_CascadaCruzPushed As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The ToolTip is a component rather than a control, so its tip text is assigned per control
    ''' through SetToolTip and not through properties on each control.
    ''' </summary>
    Private WithEvents ToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' MainMenu is the older Windows Forms menu type, and MenuItem objects hang beneath it. A menu
    ''' item's Click event is raised on the MenuItem itself.
    ''' </summary>
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents MI_Ver As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerEspectro As System.Windows.Forms.MenuItem
    Private WithEvents MI_Archivo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Ayuda As System.Windows.Forms.MenuItem
    Private WithEvents L_CascadaHeader As System.Windows.Forms.Label
    Private WithEvents MI_VerArbol As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ToolBarButton does not raise its own click event. Clicks reach code through the owning
    ''' ToolBar's ButtonClick event, whose arguments identify the pressed button, so handlers
    ''' compare against these fields.
    ''' </summary>
    Private WithEvents TBB_Sep1 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_EspAnt As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_EspSig As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_PuntoAnt As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_PuntoSig As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_Imprimir As System.Windows.Forms.MenuItem
    Private WithEvents MI_Clipboard As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarEspectros As System.Windows.Forms.MenuItem
    Private WithEvents MI_Salir As System.Windows.Forms.MenuItem
    Private WithEvents MI_Navegar As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavEspectro As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavPrimerEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavEspAnterior As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavEspSig As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavOtroEsp As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavPunto As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavPuntoAnt As System.Windows.Forms.MenuItem
    Private WithEvents MI_NavPuntoSig As System.Windows.Forms.MenuItem
    Private WithEvents MI_Comparar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Cursores As System.Windows.Forms.MenuItem
    Private WithEvents MI_CopiarCascada As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepArchivo1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorEspectro As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorArmonicas As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorBL As System.Windows.Forms.MenuItem
    Private WithEvents MI_CursorPicos As System.Windows.Forms.MenuItem
    Private WithEvents MI_SepCursores1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Visualizacion As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerMascaras As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerEtiquetas As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerFC As System.Windows.Forms.MenuItem
    Private WithEvents MI_AgregarEtiqueta As System.Windows.Forms.MenuItem
    Private WithEvents MI_CambiarEscF As System.Windows.Forms.MenuItem
    Private WithEvents MI_CambiarEscHz As System.Windows.Forms.MenuItem
    Private WithEvents MI_CambiarEscCMP As System.Windows.Forms.MenuItem
    Private WithEvents MI_CambiarEscVer As System.Windows.Forms.MenuItem
    Private WithEvents MI_CambiarEscLin As System.Windows.Forms.MenuItem
    Private WithEvents MI_CambiarEscLog As System.Windows.Forms.MenuItem
    Private WithEvents MI_VerPreferencias As System.Windows.Forms.MenuItem
    Private WithEvents MI_Rpm As System.Windows.Forms.MenuItem
    Private WithEvents MI_RpmConCursor As System.Windows.Forms.MenuItem
    Private WithEvents MI_IngresarRpm As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Menu order comes from the order items are added to a parent's MenuItems collection, not from
    ''' the order these fields are declared.
    ''' </summary>
    Private WithEvents MI_NavUltimoEsp As System.Windows.Forms.MenuItem

#End Region

End Class
