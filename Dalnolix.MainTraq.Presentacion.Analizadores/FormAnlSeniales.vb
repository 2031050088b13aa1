Imports PuntoPresentacion
Imports CarpetaPresentacion
Imports MaquinaPresentacion
Imports AnalisisPresentacion
Imports Dalnolix.MainTraq.Presentacion.Controles
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion

Imports Dalnolix.ImpresiondeDocumentos
Imports Dalnolix.Visualizadores

Partial Public Class FormAnlSeniales
    Inherits System.Windows.Forms.Form

    Private WithEvents VisEspectral As Dalnolix.Visualizadores.Espectral
    Private WithEvents P_Espectro As System.Windows.Forms.Panel
    ''' <summary>
    ''' Initialised from the module's shared Events object, so every open window listens to the same
    ''' event source. Its handlers run in each window whenever that module raises an event.
    ''' </summary>
    Private WithEvents CarpetaEvents As CarpetaPresentacion.CarpetaEvents = CarpetaPresentacion.Events
    Private WithEvents TV_Analisis As Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable
    Private WithEvents Interfase As Dalnolix.Visualizadores.InterfaseFdoEspectro
    ''' <summary>
    ''' Same pattern as CarpetaEvents: one shared source for analysis events, watched by every
    ''' window at once.
    ''' </summary>
    Private WithEvents AnalisisEvents As AnalisisPresentacion.AnalisisEvents = AnalisisPresentacion.Events
    Private WithEvents TBFdo As Dalnolix.Visualizadores.ToolBarFdo
    Private WithEvents TBEspectral As Dalnolix.Visualizadores.ToolBarEspectral
    Private WithEvents VisFdo As Dalnolix.Visualizadores.FormasDeOnda
    Private WithEvents P_FormaDeOnda As System.Windows.Forms.Panel
    Private WithEvents P_HeaderFdo As System.Windows.Forms.Panel
    Private WithEvents P_HeaderEspectro As System.Windows.Forms.Panel
    Private WithEvents PB_EspectroCruzPushed As System.Windows.Forms.PictureBox
    Private WithEvents PB_EspectroCruz As System.Windows.Forms.PictureBox
    Private WithEvents PB_FdoCruz As System.Windows.Forms.PictureBox
    Private WithEvents PB_FdoCruzPushed As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Same pattern: one shared source for point events, watched by every window at once.
    ''' </summary>
    Private WithEvents PuntoEvents As PuntoPresentacion.PuntosEvents = PuntoPresentacion.Events
    ''' <summary>
    ''' Same pattern: one shared source for machine events, watched by every window at once.
    ''' </summary>
    Private WithEvents MaquinaEvents As MaquinaPresentacion.MaquinasEvents = MaquinaPresentacion.Events

    ''' <summary>
    ''' Holds the components the designer registers; it is released in Dispose and may be Nothing
    ''' when no such component was added.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'NO SE PUEDE TOCAR!!!! SINO SE ROMPE!!!!
    ' ** Lista global de visualizadores de formas de onda (para tender puentes con los cursores)
    Private Shared FdoViewers As ArrayList = New System.Collections.ArrayList

    'Para la seleccion de modo automatico o manual de eje frec (Orden o Hz)
    Private EjeFrecEsp As StrCasConfig.EnumTipoEje = StrCasConfig.EnumTipoEje.Automatico

    Private Punto As Dalnolix.MainTraq.Entity.Punto
    Private Maquina As Dalnolix.MainTraq.Entity.Maquina
    Private Variable As Dalnolix.MainTraq.Entity.Enu.Variable
    ''' <summary>
    ''' Each window creates its own print document object when the form is built, so separate
    ''' windows do not share it.
    ''' </summary>
    Private Doc As Dalnolix.ImpresiondeDocumentos.Documento = New Dalnolix.ImpresiondeDocumentos.Documento
    Private Promedios As Integer = 1
    Private OrdenCargado As Integer = 1

    Public Sub New(ByVal Anl As Analisis, ByVal SoloLectura As Boolean)
        ' InitializeComponent has to run before anything below touches a control: Interfase is
        ' built from VisEspectral, VisFdo, TBEspectral and TBFdo, and the tree is loaded into
        ' TV_Analisis, so all of them must already exist.
        MyBase.New()

        'El diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' The parameter Anl shadows the member of the same name, so the Me qualifier is what
        ' stores the value on the form instead of reassigning the parameter.
        Me.Anl = Anl

        ' With no Anl, Punto and Maquina stay Nothing, but the tree and MostrarAnalisis below are
        ' still called and receive Nothing as well.
        If Anl Is Nothing Then
            Punto = Nothing
            Maquina = Nothing
        Else
            ' Obtiene el resto de los objetos en jerarquía ascendente a partir del Analisis.
            Punto = PuntoService.GetPunto(Anl.Punto)
            ' The machine is found through the point, so the point lookup must come first; if
            ' GetPunto returns Nothing, reading Punto.Maquina raises a NullReferenceException and
            ' the constructor fails.
            Maquina = MaquinaService.GetMaquina(Punto.Maquina)
        End If

        ' FdoViewers is Shared, so the same list is common to every instance of this form, and
        ' each new window is added after those opened before it. While its entry stays in the
        ' list, the list holds a reference to this form.
        FdoViewers.Add(Me)

        'Inicializa la Interface (buenas Prácticas DB/OO)
        Interfase = New InterfaseFdoEspectro(VisEspectral, VisFdo, TBEspectral, TBFdo)

        If Anl Is Nothing Then
            Punto = Nothing
            Maquina = Nothing
        Else
            ' Obtiene el resto de los objetos en jerarquía ascendente a partir del Analisis.
            Punto = PuntoService.GetPunto(Anl.Punto)
            Maquina = MaquinaService.GetMaquina(Punto.Maquina)
        End If

        'Carga el TV_Análisis
        TV_Analisis.CargarArbol(Anl, TreeViewVariable.EnumFuncionalidad.MostrarFormasDeOnda)

        'Muestra el Analisis
        MostrarAnalisis(Anl, True, True)

    End Sub

    'Descarga el formulario y lo destruye para su destrucción
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call; only then are the managed components
        ' released. When the finalizer calls with False, other managed objects must not be
        ' touched.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases so the Form can release its own resources, including
        ' the window handle.
        MyBase.Dispose(disposing)
    End Sub

End Class
