' Barra de herramientas de FormMascarasConfig: la ToolBar de Windows Forms, sin cambios.
Public Class FixedToolBar
    Inherits System.Windows.Forms.ToolBar
End Class
