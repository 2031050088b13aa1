' Pairs a Visor window with a BarraStilizada toolbar. The window's print, save-as, 2D and 3D
' change events are routed to the toolbar's handlers, and closing the window closes the toolbar.
' Both constructors wire the same events, but the named one also passes the name to Visor and puts
' it in the toolbar's title.
Option Strict On
Option Explicit On
Imports System.Math
Imports Dalnolix.VentanasDeDialogo

''' <summary>
''' Clase para guardar en una coleccion los visualizadores
''' </summary>
Public Class ClsVisor
    Public visor As Visor
    Public tablero As BarraStilizada
    Sub New()
        visor = New Visor()
        tablero = New BarraStilizada()
        AddHandler visor.BotonImprimir, AddressOf tablero.ImprimiendoInforme
        AddHandler visor.BotonSaveAs, AddressOf tablero.Exportar
        AddHandler visor.Cambio2D, AddressOf tablero.Visualizador2DCambio
        AddHandler visor.Cambio3D, AddressOf tablero.Visualizador3DCambio
        AddHandler visor.Closed, AddressOf CerrarVisor
        visor.MaximizeBox = True
        visor.MinimizeBox = True
    End Sub
    Sub New(ByVal Nombre As String)
        visor = New Visor(Nombre)
        tablero = New BarraStilizada()
        tablero.Text = "Barra de herramientas " + Nombre

        AddHandler visor.BotonImprimir, AddressOf tablero.ImprimiendoInforme
        AddHandler visor.BotonSaveAs, AddressOf tablero.Exportar
        AddHandler visor.Cambio2D, AddressOf tablero.Visualizador2DCambio
        AddHandler visor.Cambio3D, AddressOf tablero.Visualizador3DCambio
        AddHandler visor.Closed, AddressOf CerrarVisor
        visor.MaximizeBox = True
        visor.MinimizeBox = True
    End Sub

    ''' <summary>
    ''' Runs on the visor's Closed event, so the toolbar is closed together with its window.
    ''' </summary>
    Private Sub CerrarVisor(ByVal o As Object, ByVal ev As System.EventArgs)
        tablero.Close()
    End Sub
End Class
