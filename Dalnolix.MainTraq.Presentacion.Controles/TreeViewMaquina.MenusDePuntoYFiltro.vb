' Declares the private WithEvents fields of the machine tree-view control: context menu items for
' correlative and vibratory points and for machines (alarms, analysis, diagnosis, printing,
' deleting and copying measurements), plus the combo box, label, panels and second tree used for
' the state-filtered tree.
Option Strict On
Option Explicit On


Imports Dalnolix.MainTraq.Presentacion

Partial Public Class TreeViewMaquina
    Inherits CtrlMAINTraqBase

#Region "Declaraciones"

    'Declaraciones que hagan referencia a un solo punto
    Private WithEvents MIPuntoCorr_Nuevo As MenuItem
    Private WithEvents MIPuntoCorr_Esp As MenuItem
    Private WithEvents MIPuntoCorr_Fdo As MenuItem
    Private WithEvents MIPuntoCorr_Separador1 As MenuItem
    Private WithEvents MIPuntoCorr_Pegar As MenuItem
    Private WithEvents MI_AlarCorr As MenuItem
    Private WithEvents MI_AlarCorr_UltiMed As MenuItem
    Private WithEvents MIMaquina_ConfigMascarasCorr As MenuItem
    Private WithEvents MI_SepAlarEsp As MenuItem
    Private WithEvents MI_SepAlarGlob As MenuItem
    Private WithEvents MIAnalisis_Separador2 As MenuItem
    Private WithEvents MI_AbrirAnlEspectral As MenuItem
    Private WithEvents MI_AbrirAnlSeñal As MenuItem
    Private WithEvents MI_Diag_SinObs As MenuItem
    Private WithEvents MI_Diag_MaquinaParada As MenuItem
    Private WithEvents MI_Diag_ConObs As MenuItem
    Private WithEvents MIMaquina_Diagnosticar As MenuItem
    ''' <summary>
    ''' Each print option is its own MenuItem field, so each can get its own Click handler through a
    ''' Handles clause in any part of this partial class.
    ''' </summary>
    Private WithEvents MIMaquina_Imprimir As MenuItem
    Private WithEvents MIMaquina_ImprimirDiagMaq As MenuItem
    Private WithEvents MIMaquina_ImprimirEst As MenuItem
    Private WithEvents MIMaquina_ImprimirMed As MenuItem
    Private WithEvents MIMaquina_ImprimirEsp As MenuItem
    Private WithEvents MIMaquina_ImprimirTend As MenuItem
    Private WithEvents MIMaquina_ImprimirDiag As MenuItem
    Private WithEvents MIMaquina_ImprimirMant As MenuItem
    Private WithEvents MIMaquina_EliminarDatos As MenuItem
    Private WithEvents MIMaquina_Separador6 As MenuItem
    'Mediciones de punto vibratorio
    Private WithEvents MIPuntoVib_BorrarMediciones As MenuItem
    'Mediciones de punto correlativo
    Private WithEvents MIPuntoCorr_BorrarMediciones As MenuItem
    ''' <summary>
    ''' Vibratory and correlative points get separate separator, trend and copy items instead of
    ''' sharing instances, because a MenuItem can sit in only one parent menu at a time.
    ''' </summary>
    Private WithEvents MIPuntoVib_Separador3 As MenuItem
    Private WithEvents MIPuntoCorr_Separador3 As MenuItem
    Private WithEvents MIPuntoCorr_Separador4 As MenuItem
    Private WithEvents MIPuntoCorr_VerTendencias As MenuItem
    Private WithEvents MIPuntoVib_Separador4 As MenuItem
    Private WithEvents MIPuntoVib_VerTendencias As MenuItem
    'Copiar mediciones
    Private WithEvents MIPuntoCorr_CopiarMediciones As MenuItem
    Private WithEvents MIPuntoVib_CopiarMediciones As MenuItem
    'Declaraciones para el "Árbol filtrado por estado"
    Private WithEvents CB_Filtro As ComboBox
    ''' <summary>
    ''' TV_Filtrado is a TreeViewStateImages rather than a plain TreeView. Because it and CB_Filtro
    ''' are declared WithEvents, their events can be handled directly with Handles clauses.
    ''' </summary>
    Private WithEvents TV_Filtrado As TreeViewStateImages

    Private WithEvents P_Filtro As Panel
    Private WithEvents P_Arboles As Panel
    Private WithEvents L_Filtrado As Label
    '-----------------------------------------------------------------------------------------------------------------------------------------------

    'Entradas / Salidas de menu
    Private WithEvents MIAnalisis_Separador1 As MenuItem

#End Region


End Class
