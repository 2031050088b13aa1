' Declares this part of the partial TreeViewMaquina control, built on CtrlMAINTraqBase: the public
' events it can raise and its private state, three read-only Boolean flags and one selected-node
' field for each of four node types, all visible to the class's other partial parts.
Option Explicit On 
Option Strict On

Imports Dalnolix.MAINTraq.Exportacion_e_Importacion.Importnuestro.frmESVImportNuestro
Imports Dalnolix.MAINTraq.Exportacion_e_Importacion.Exportnuestro.frmESVExportNuestro
Imports Dalnolix.MAINTraq.Exportacion_e_Importacion.Exportnuestro
Imports Dalnolix.MAINTraq.Exportacion_e_Importacion.Exportnuestro.frmESVExportNuestro.ItemsToExport

Partial Public Class TreeViewMaquina
    Inherits CtrlMAINTraqBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Each event is typed by its own delegate, so a handler must match that delegate's signature.
    ''' </summary>
    Public Event OnAbrirTendencias As OnAbrirTendenciasEventHandler
    Public Event OnAbrirAnalizadorSeñales As OnAbrirAnalizadorSeñalesEventHandler
    Public Event OnAbrirAnalizadorEspectral As OnAbrirAnalizadorEspectralEventHandler
    Public Event OnFinishGuardandoUltimasMediciones As OnFinishGuardandoUltimasMedicionesEventHandler
    Public Event OnGuardandoUltimasMediciones As OnGuardandoUltimasMedicionesEventHandler
    Public Event OnCarpetaSelected As OnCarpetaSelectedEventHandler
    Public Event OnAnalisisSelected As OnAnalisisSelectedEventHandler

    Private components As System.ComponentModel.IContainer

#End Region

#Region "Declaraciones"

    ''' <summary>
    ''' Boolean fields start as False until assigned.
    ''' </summary>
    Private SoloLecturaMaquinas As Boolean
    Private SoloLecturaCarpetas As Boolean
    Private SoloLecturaAnalisis As Boolean

    ''' <summary>
    ''' These fields start as Nothing, so reading one before it is assigned yields Nothing.
    ''' </summary>
    Private SelectedCarpetaNodo As CarpetaNodo
    Private SelectedMaquinaNodo As MaquinaNodo
    Private SelectedPuntoNodo As PuntoNodo
    Private SelectedAnalisisNodo As AnalisisNodo
#End Region

End Class
