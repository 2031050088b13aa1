Public Class CtrlMaquina
    Inherits CtrlMAINTraqBase

    Public Delegate Sub OnPuntoSelectedEventHandler(ByVal Punto As Entity.PuntoLiviano)
    Public Event OnPuntoSelected As OnPuntoSelectedEventHandler

    Private BkImage As Image
    Private SoloLectura As Boolean = True

    ''' <summary>
    ''' InitializeComponent must run first; it creates the panels, picture and menus.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
