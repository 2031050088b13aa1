' Declares a window that shows one analysis as a spectrum plot and a cascade plot, next to a tree
' of the analysis and a spectral toolbar. The constructor looks up the analysis's point and
' machine through the service layer and ties both viewers and the toolbar into one
' InterfaseEspectroCascada. It hides the saving controls in read-only mode, then loads the tree
' and shows the analysis. Every instance registers itself in a list shared by the class. Event
' fields bound to shared presentation sources let the form react to folder, point, machine and
' analysis notifications.
Imports Dalnolix.MainTraq.Service
Imports CarpetaPresentacion
Imports PuntoPresentacion
Imports MaquinaPresentacion
Imports System.Drawing.Printing
Imports AnalisisPresentacion
Imports System.Collections.Generic

Partial Public Class FormAnlEspectral
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private WithEvents TV_Analisis As Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable
    Private WithEvents MI_GuardarVisualizacion As System.Windows.Forms.MenuItem

    Public Sub New(ByVal Anl As Dalnolix.MainTraq.Entity.Analisis, ByVal SoloLectura As Boolean)
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        Me.Anl = Anl
        ' Each constructed form is added to the shared EspViewers list, so the list gathers every
        ' spectral viewer created through this constructor.
        EspViewers.Add(Me)

        ' With no analysis, both the point and the machine stay Nothing. Otherwise the point must
        ' be fetched first, because the machine is looked up by the point's Maquina key.
        If Anl Is Nothing Then
            Me.Punto = Nothing
            Me.Maquina = Nothing
        Else
            Me.Punto = PuntoService.GetPunto(Anl.Punto)
            Me.Maquina = MaquinaService.GetMaquina(Me.Punto.Maquina)
        End If

        ' Built after InitializeComponent so the two viewers and the toolbar passed in already
        ' exist.
        Interfase = New Dalnolix.Visualizadores.InterfaseEspectroCascada(VisEspectro, VisCascada, TB_Control)

        MI_GuardarVisualizacion.Visible = Not SoloLectura
        TBB_GuardarVisualizacion.Visible = Not SoloLectura
        If SoloLectura Then
            ToolBarANL.Width -= TBB_CargarVisualizacion.Rectangle.Width
        End If

        ' Stored before the tree options below, which read Me.SoloLectura. Mask configuration is
        ' offered only when editing is allowed.
        Me.SoloLectura = SoloLectura
        TV_Analisis.CargarArbol(Anl, Controles.TreeViewVariable.EnumFuncionalidad.MostrarEspectros)
        TV_Analisis.MostrarMenuConfigurarMascaras = Not Me.SoloLectura
        Me.MostrarAnalisis(Anl, True, True)
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents ToolBarANL As System.Windows.Forms.ToolBar
    Private WithEvents IL_Espectros As System.Windows.Forms.ImageList
    Private WithEvents P_Espectro As System.Windows.Forms.Panel
    Private WithEvents P_Cascada As System.Windows.Forms.Panel
    Private WithEvents P_HeaderCascada As System.Windows.Forms.Panel
    Private WithEvents PB_CascadaCruz As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Initialised from each module's shared Events object, so this form's handlers receive
    ''' notifications raised through those shared sources.
    ''' </summary>
    Private WithEvents CarpetaEvents As CarpetaPresentacion.CarpetaEvents = CarpetaPresentacion.Events
    Private WithEvents Interfase As Dalnolix.Visualizadores.InterfaseEspectroCascada
    Private WithEvents AnalisisEvents As AnalisisPresentacion.AnalisisEvents = AnalisisPresentacion.Events
    Private WithEvents MaquinaEvents As MaquinaPresentacion.MaquinasEvents = MaquinaPresentacion.Events
    Private WithEvents TB_Control As Dalnolix.Visualizadores.ToolBarEspectral
    Private WithEvents VisEspectro As Dalnolix.Visualizadores.Espectral
    Private WithEvents VisCascada As Dalnolix.Visualizadores.Cascada
    Private WithEvents TBB_CargarVisualizacion As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_GuardarVisualizacion As System.Windows.Forms.ToolBarButton
    Private WithEvents PuntoEvents As PuntoPresentacion.PuntosEvents = PuntoPresentacion.Events

#End Region

    ''' <summary>
    ''' Shared by all instances of the form rather than kept per window.
    ''' </summary>
    Private Shared EspViewers As ArrayList = New ArrayList()

    Private Punto As Dalnolix.MainTraq.Entity.Punto
    Private Maquina As Dalnolix.MainTraq.Entity.Maquina
    Private Variable As Dalnolix.MainTraq.Entity.Enu.Variable

    Private EspectroDeComparacion As Dalnolix.Visualizadores.ClsEspectro
    Private EspectrosEnCascada As Collections.IList

    Private Etiqueta As Dalnolix.Visualizadores.ClsEtiqueta
    Private Doc As Dalnolix.ImpresiondeDocumentos.Documento = New Dalnolix.ImpresiondeDocumentos.Documento()
    Private OrdenCargado As Integer = 1
    Private SoloLectura As Boolean
    ''' <summary>
    ''' Flags recording which kind of reference spectrum the current view is compared against.
    ''' </summary>
    Private ComparandoConPrimero As Boolean = False
    Private ComparandoConReferencia As Boolean = False
    Private ComparandoConMemorizado As Boolean = False

    'Variables utilizadas para almacenar el espectro memorizado.
    Private AnalisisMemorizado As Dalnolix.MainTraq.Entity.Analisis
    ''' <summary>
    ''' Kept alongside AnalisisMemorizado so a memorized spectrum carries its own point, machine and
    ''' date.
    ''' </summary>
    Private PuntoMemorizado As Dalnolix.MainTraq.Entity.Punto
    Private MaquinaMemorizado As Dalnolix.MainTraq.Entity.Maquina
    Private EspectroMemorizado As ClsEspectroConEntidad
    Private FechaMemorizado As String

    ''' <summary>
    ''' Frequency axis types kept separately for the spectrum viewer and the cascade viewer.
    ''' </summary>
    Private EjeFrecEsp As StrCasConfig.EnumTipoEje
    Private EjeFrecCas As StrCasConfig.EnumTipoEje

End Class
