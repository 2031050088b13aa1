' Declares the image indexes and state images for the machine tree, the public delegate signatures
' for its selection, open and save events, and part of a private analysis node class. Each node
' handler listens to the shared Events source and reacts only when the incoming Analisis matches
' its own on Punto, Tipo and Variable. It then replaces the stored analysis and, depending on the
' event, refreshes the image, the text, or nothing visible.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service.ServicioMedicion

Partial Public Class TreeViewMaquina
    Inherits CtrlMAINTraqBase

#Region "Construcción"

    ''' <summary>
    ''' The values alternate between normal and selected, so each selected member is one above its
    ''' normal one: Carpeta is 0, CarpetaSeleccionado 1, Maquina 2.
    ''' </summary>
    Private Enum Imagenes As Int32
        Carpeta = 0
        CarpetaSeleccionado
        Maquina
        MaquinaSeleccionado
        Vertical
        VerticalSeleccionado
        Horizontal
        HorizontalSeleccionado
        Axial
        AxialSeleccionado
        Corriente
        CorrienteSeleccionado
        Fase
        FaseSeleccionado
        Temperatura
        TemperaturaSeleccionado
        Espectro
        EspectroSeleccionado
        FDO
        FDOSeleccionado
    End Enum

    ''' <summary>
    ''' With no explicit values, Ninguna is 0 and LineaPunteada is 6.
    ''' </summary>
    Private Enum StateImage
        Ninguna
        Rojo
        Amarillo
        Verde
        Transparente
        NoDefinido
        LineaPunteada
    End Enum
#End Region

#Region "Eventos"
    Public Delegate Sub OnMaquinaSelectedEventHandler(ByVal Maquina As MaquinaLiviana)
    Public Delegate Sub OnCarpetaSelectedEventHandler(ByVal Carpeta As CarpetaLiviana)
    Public Delegate Sub OnPuntoSelectedEventHandler(ByVal Punto As PuntoLiviano)
    Public Delegate Sub OnAnalisisSelectedEventHandler(ByVal Analisis As Analisis)
    Public Delegate Sub OnAbrirTendenciasEventHandler(ByVal Punto As PuntoLiviano)
    Public Delegate Sub OnAbrirAnalizadorEspectralEventHandler(ByVal Analisis As Analisis)
    Public Delegate Sub OnAbrirAnalizadorSeñalesEventHandler(ByVal Analisis As Analisis)
    Public Delegate Sub OnGuardandoUltimasMedicionesEventHandler()
    Public Delegate Sub OnFinishGuardandoUltimasMedicionesEventHandler()

#End Region

#Region "Classes Privadas"

    Partial Private Class AnalisisNodo
        Inherits MTNodo

        ''' <summary>
        ''' The match uses And, so all three comparisons are always evaluated. A full update stores
        ''' the analysis, refreshes the image and rebuilds the text from the variable.
        ''' </summary>
        Private Sub Events_OnUpdated(ByVal Analisis As Analisis) Handles Events.OnUpdated
            If Analisis.Punto = Me.Analisis.Punto And Analisis.Tipo = Me.Analisis.Tipo And Analisis.Variable = Me.Analisis.Variable Then
                _Analisis = Analisis
                'Obtenemos el estado del Node
                Me.SetImage()

                'Formateamos el TEXTO según el ESTADO
                Me.Text = AnalisisPresentacion.VariableToString(Analisis.Variable)
            End If
        End Sub

        ''' <summary>
        ''' A state change refreshes only the image and leaves the text as it is.
        ''' </summary>
        Private Sub Events_OnEstadoUpdated(ByVal Analisis As Analisis) Handles Events.OnEstadoUpdated
            If Analisis.Punto = Me.Analisis.Punto And Analisis.Tipo = Me.Analisis.Tipo And Analisis.Variable = Me.Analisis.Variable Then
                _Analisis = Analisis
                'Obtenemos el estado del Node
                Me.SetImage()
            End If
        End Sub

        ''' <summary>
        ''' Updated masks are stored without any image or text refresh.
        ''' </summary>
        Private Sub Events_OnMascarasUpdated(ByVal Analisis As Analisis) Handles Events.OnMascarasUpdated
            If Analisis.Punto = Me.Analisis.Punto And Analisis.Tipo = Me.Analisis.Tipo And Analisis.Variable = Me.Analisis.Variable Then
                _Analisis = Analisis
            End If
        End Sub

    End Class

#End Region

End Class
