' Declares some of the form's controls as WithEvents fields: a list view, a label, a panel and
' several menu items, so that methods of this partial class can handle their events through
' Handles clauses.
Imports Dalnolix.MAINTraq.Datos
Imports Dalnolix.MAINTraq.Rodamientos.Datos


Partial Public Class FormConfigurarRodamientos
    Inherits System.Windows.Forms.Form

#Region " Formularios (Vistas) "

    ''' <summary>
    ''' Assigning a new control to any of these WithEvents fields detaches its Handles-bound methods
    ''' from the old control and attaches them to the new one.
    ''' </summary>
    Private WithEvents MI_RodamientoModificar As System.Windows.Forms.MenuItem
    Private WithEvents LV_Resultado As System.Windows.Forms.ListView
    Private WithEvents L_Codigo As System.Windows.Forms.Label
    Private WithEvents PTop As System.Windows.Forms.Panel
    Private WithEvents MI_Rod_Sep1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_NuevoRodamiento As System.Windows.Forms.MenuItem
    Private WithEvents MI_ModificarRodamiento As System.Windows.Forms.MenuItem
    Private WithEvents MI_EliminarRodamiento As System.Windows.Forms.MenuItem
    Private WithEvents MI_NuevoFabricante As System.Windows.Forms.MenuItem
    Private WithEvents MI_ElimiarFabricante As System.Windows.Forms.MenuItem

#End Region

End Class
