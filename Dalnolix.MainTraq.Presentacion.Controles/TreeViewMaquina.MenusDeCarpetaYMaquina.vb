' Declares, as private fields of the tree-view control, the ContextMenu and MenuItem objects it
' works with. Nothing is created here, so each field stays Nothing until it is assigned elsewhere
' in the class. Every field is declared WithEvents, so a Handles clause on any method in any part
' of the partial class can bind to its events. Assigning a new object to a field moves those
' bindings to that object. Option Strict On rejects implicit narrowing conversions and late
' binding in this part.
Option Strict On

Partial Public Class TreeViewMaquina
    Inherits CtrlMAINTraqBase

    ''' <summary>
    ''' Handles clauses refer to these fields by name, so renaming or removing one breaks every
    ''' handler declaration that names it at compile time.
    ''' </summary>
    Private WithEvents MIPuntoCorr_Copiar As MenuItem
    Private WithEvents MIPuntoTemp_Copiar As MenuItem

    Private WithEvents MICarpeta_Eliminar As MenuItem
    Private WithEvents MICarpeta_Copiar As MenuItem
    Private WithEvents MICarpeta_Pegar As MenuItem
    Private WithEvents MICarpeta_ExportarMaquinas As MenuItem
    Private WithEvents MICarpeta_ImportarMaquinas As MenuItem

    ''' <summary>
    ''' These ContextMenu fields are the menus themselves, while a MenuItem shows only after it is
    ''' added to some menu's item collection.
    ''' </summary>
    Private WithEvents CM_Carpeta As ContextMenu
    Private WithEvents CM_Analisis As ContextMenu
    Private WithEvents CM_PuntoTemp As ContextMenu

    Private WithEvents MIArbol_Pegar As MenuItem
    Private WithEvents MIAnalisis_EliminarMedicion As MenuItem

    Private WithEvents MIPuntoVib_CambiarNombre As MenuItem
    Private WithEvents MIPuntoCorr_CambiarNombre As MenuItem
    Private WithEvents MIPuntoTemp_CambiarNombre As MenuItem

    Private WithEvents MIPuntoVib_Separador1 As MenuItem
    Private WithEvents MIPuntoVib_Separador2 As MenuItem
    Private WithEvents MIPuntoTemp_Separador As MenuItem
    Private WithEvents MICarpetaM_Separador1 As MenuItem
    Private WithEvents MICarpetaM_Separador2 As MenuItem

    Private WithEvents MICarpetaM_UltimasMediciones As MenuItem
    Private WithEvents MIMaquina_UltimasMediciones As MenuItem

    Private WithEvents MIMaquina_ConfigAlarmas As MenuItem
    Private WithEvents MI_AlarAce As MenuItem
    Private WithEvents MI_AlarVelo As MenuItem
    Private WithEvents MI_AlarEnv As MenuItem
    Private WithEvents MI_AlarDesp As MenuItem
    Private WithEvents MI_AlarAce_Confi As MenuItem
    Private WithEvents MI_AlarAce_UltiMedi As MenuItem
    Private WithEvents MI_AlarVelo_Iso As MenuItem
    Private WithEvents MI_AlarVelo_UltiMedi As MenuItem
    Private WithEvents MI_AlarEnv_Confi As MenuItem
    Private WithEvents MI_AlarEnv_UltiMed As MenuItem
    Private WithEvents MI_AlarDesp_UltiMed As MenuItem

    Private WithEvents MIMaquina_AlarmasYMascaras As MenuItem
    Private WithEvents MIMaquina_ConfigurarAlarmasYMascaras As MenuItem
    Private WithEvents MIMaquina_ConfigMascaras As MenuItem
    Private WithEvents MIMaquina_ConfigMascarasAcel As MenuItem
    Private WithEvents MIMaquina_ConfigMascarasVel As MenuItem
    Private WithEvents MIMaquina_ConfigMascarasEnvol As MenuItem
    Private WithEvents MIMaquina_ConfigMascarasDesp As MenuItem

    Private WithEvents MIMaquina_CopiarMediciones As MenuItem

    Private WithEvents MICarpetaM_UltimasMedicionesTodas As MenuItem
    Private WithEvents MICarpetaM_UltimasMedicionesAlarma As MenuItem

    Private WithEvents MIMaquina_NuevoPuntoVib As MenuItem
    Private WithEvents MIMaquina_NuevoMant As MenuItem
    Private WithEvents MIMaquina_NuevoPuntoCor As MenuItem

    ''' <summary>
    ''' The order of these declarations has no effect on where items appear, because menu order
    ''' follows the order in which items are added to their collections.
    ''' </summary>
    Private WithEvents MIPuntoCorr_Separador2 As MenuItem

End Class
