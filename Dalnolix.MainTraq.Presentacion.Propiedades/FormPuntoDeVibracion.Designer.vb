Partial Class FormPuntoDeVibracion
    Inherits System.Windows.Forms.Form

    Private WithEvents NB_VelocidadHH As System.Windows.Forms.NumericUpDown
    Private WithEvents ChB_Velocidad As System.Windows.Forms.CheckBox
    Private WithEvents L_AlarmaV As System.Windows.Forms.Label
    Private WithEvents L_UnidadVH As System.Windows.Forms.Label
    Private WithEvents L_UnidadVHH As System.Windows.Forms.Label
    Private WithEvents L_PeligroV As System.Windows.Forms.Label
    Private WithEvents B_Iso As System.Windows.Forms.Button
    Private WithEvents GB_Aceleracion As System.Windows.Forms.GroupBox
    Private WithEvents B_ValoresRecomendados As System.Windows.Forms.Button
    Private WithEvents NB_AceleracionH As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_AceleracionHH As System.Windows.Forms.NumericUpDown
    Private WithEvents L_UnidadAHH As System.Windows.Forms.Label
    Private WithEvents L_UnidadAH As System.Windows.Forms.Label
    Private WithEvents L_PeligroA As System.Windows.Forms.Label
    Private WithEvents ChB_Aceleracion As System.Windows.Forms.CheckBox
    Private WithEvents L_AlarmaA As System.Windows.Forms.Label
    Private WithEvents GB_Envolvente As System.Windows.Forms.GroupBox
    Private WithEvents NB_EnvolventeH As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_EnvolventeHH As System.Windows.Forms.NumericUpDown
    Private WithEvents B_EnvolventeConfig As System.Windows.Forms.Button
    Private WithEvents L_PeligroE As System.Windows.Forms.Label
    Private WithEvents L_AlarmaE As System.Windows.Forms.Label
    Private WithEvents ChB_Envolvente As System.Windows.Forms.CheckBox
    Private WithEvents L_UnidadEH As System.Windows.Forms.Label
    Private WithEvents L_UnidadEHH As System.Windows.Forms.Label
    Private WithEvents GB_Desplazamiento As System.Windows.Forms.GroupBox
    Private WithEvents NB_DesplazamientoH As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_DesplazamientoHH As System.Windows.Forms.NumericUpDown
    Private WithEvents L_PeligroD As System.Windows.Forms.Label
    Private WithEvents L_AlarmaD As System.Windows.Forms.Label
    Private WithEvents L_UnidadDHH As System.Windows.Forms.Label
    Private WithEvents L_UnidadDH As System.Windows.Forms.Label
    Private WithEvents ChB_Desplazamiento As System.Windows.Forms.CheckBox
    Private WithEvents TC_Punto As System.Windows.Forms.TabControl
    Private WithEvents B_BuscarRodamiento As System.Windows.Forms.Button
    Private WithEvents L_Rodamiento As System.Windows.Forms.Label
    Private WithEvents GB_Rodamiento As System.Windows.Forms.GroupBox
    Private WithEvents L_TipoApoyo As System.Windows.Forms.Label

End Class
