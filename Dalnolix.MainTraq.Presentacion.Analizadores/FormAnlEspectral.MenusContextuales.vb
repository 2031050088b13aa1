' Declares the ContextMenu and MenuItem fields that every part of the partial class
' FormAnlEspectral shares, so they can be reached from any of its files. Declaring them WithEvents
' lets methods of the class handle their events with Handles clauses. No field here is created,
' filled or attached to a control.
Partial Public Class FormAnlEspectral
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    Private WithEvents MI_Esp_Escala As System.Windows.Forms.MenuItem
    Private WithEvents MI_Esp_GenerarJpg As System.Windows.Forms.MenuItem
    Private WithEvents MI_Esp_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Esp_EtqQuitar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Esp_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MI_Esp_EtqFrec As System.Windows.Forms.MenuItem
    Private WithEvents MI_Esp_EtqNombre As System.Windows.Forms.MenuItem
    Private WithEvents CM_Espectro As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Cas_Escala As System.Windows.Forms.MenuItem
    Private WithEvents MI_Cas_GenerarJPG As System.Windows.Forms.MenuItem
#End Region
End Class
