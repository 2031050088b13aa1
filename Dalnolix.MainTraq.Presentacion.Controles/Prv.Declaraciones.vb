' Declares the fields of a Windows Forms user control, all of them WithEvents: a splitter, a
' waveform previewer, two point lists, a combo box, a panel, picture boxes, image lists and a
' context menu with its items.
Partial Public Class Prv
	Inherits System.Windows.Forms.UserControl

       ''' <summary>
       ''' Because this field is WithEvents, Handles clauses that name it are detached from the old
       ''' object and attached to the new one whenever it is reassigned.
       ''' </summary>
       Private WithEvents EstVib As EstadoVibratorio.EstadoVibratorio

#Region "Declaraciones"

       Private WithEvents VSplit As Splitter
       Private WithEvents PreviewFdo As Previsualizadores.FormasDeOnda
       Private WithEvents MI_Propiedades As MenuItem
       Private WithEvents CM As ContextMenu
       Private WithEvents MI_Sep2 As MenuItem
       Private WithEvents MI_GenerarJPG As MenuItem
       Private WithEvents Col_Diag_Prioridad As ColumnHeader
       Private WithEvents IL_AltoItems As ImageList
       ''' <summary>
       ''' This has the same type as ListaDeVibraciones, so a handler that lists both must check the
       ''' sender to tell them apart.
       ''' </summary>
       Private WithEvents ListaDeCorriente As ListaDePuntos
       Private WithEvents L_Ver As Label
       Private WithEvents MI_Copiar As MenuItem
       Private WithEvents ListaDeVibraciones As ListaDePuntos
       Private WithEvents IL_Puntos As ImageList
       Private WithEvents IL_Estado As ImageList
       Private WithEvents MI_Sep1 As MenuItem
       Private WithEvents IL_Botones As ImageList
       Private WithEvents MI_Abrir As MenuItem
       Private WithEvents PB_Fondo As PictureBox
       Private WithEvents P_Maquina As Panel
       Private WithEvents CB_Vib As ComboBox
       Private WithEvents PB_Maquina As PictureBox

#End Region

End Class
