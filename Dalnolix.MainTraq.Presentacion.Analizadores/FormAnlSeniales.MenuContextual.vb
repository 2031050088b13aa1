' Declares the form's toolbar separator button and the visualizer context menu with its copy, JPG
' and scale items, all WithEvents so handlers can attach through Handles clauses.
Partial Public Class FormAnlSeniales
    Inherits System.Windows.Forms.Form

    Private WithEvents TBB_Sep As ToolBarButton

    ' =================================================
    ' Menú contextual del Visualizador (cm_Visualizador)
    ' =================================================

    Private WithEvents CM_Visualizador As ContextMenu
    Private WithEvents MI_CM_Copiar As MenuItem
    Private WithEvents MI_CM_GenerarJPG As MenuItem
    Private WithEvents MI_CM_Escala As MenuItem

End Class
