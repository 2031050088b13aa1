Partial Public Class FormPropiedades
    Inherits System.Windows.Forms.Form

    Private WithEvents NB_DiametroExterior As Controles.NumericUpDownWithNull
    Private WithEvents NB_AnguloContacto As Controles.NumericUpDownWithNull
    Private WithEvents NB_DiametroBola As Controles.NumericUpDownWithNull
    Friend WithEvents L_UnidadDiametroBola As System.Windows.Forms.Label
    Friend WithEvents L_TextoDiametroBola As System.Windows.Forms.Label
    Private WithEvents L_Info As System.Windows.Forms.Label
    Private WithEvents GB_Label As System.Windows.Forms.GroupBox
    Private WithEvents CB_Fabricantes As System.Windows.Forms.ComboBox
End Class
