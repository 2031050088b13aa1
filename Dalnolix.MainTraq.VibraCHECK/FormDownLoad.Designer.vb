Partial Class FormDownLoad
    Inherits System.Windows.Forms.Form

    Private WithEvents CH_Carpeta_Maquina As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Puntos_Maquina As System.Windows.Forms.ColumnHeader
    Private WithEvents P_Rutas As System.Windows.Forms.Panel
    Private WithEvents LV_Ruta As System.Windows.Forms.ListView
    Private WithEvents L_Rutas As System.Windows.Forms.Label
    Private WithEvents CH_NombreRuta As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Carpeta_Ruta As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Periodo As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Ultima As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_ProxEjecución As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Maquina_Rutas As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Puntos_Rutas As System.Windows.Forms.ColumnHeader
End Class
