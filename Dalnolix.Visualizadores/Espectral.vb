' Holds the state of a spectrum plotting control derived from GraficadorBase: the visible
' frequency and amplitude ranges, the vertical scale, the cursor and selector positions,
' visibility flags, caption strings and the Tabla objects. Most public setters first compare the
' new value with the stored one, then store it and call a fixed sequence of routines. Buscar* runs
' before CargarDatos*, then PosicionarTablas, then Actualizar, so every step works on the results
' of the one before it. The ClsPreferencia instance is Shared, so all Espectral controls read one
' set of preferences and each one subscribes to its OnChanges event.
Imports System.ComponentModel
Imports Impresion_de_Documentos

Partial Public Class Espectral
    Inherits GraficadorBase

#Region "Properties IDE"
#Region "BackColor"
    ''' <summary>
    ''' The background colour always comes from the shared preferences, so every instance shows the
    ''' same outer colour.
    ''' </summary>
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return Preferencia.ColorFondoExterior
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' The assigned Value is ignored: the base colour is reset to the preference colour, so
            ' setting BackColor from a designer or from code has no visible effect.
            MyBase.BackColor = Preferencia.ColorFondoExterior
        End Set
    End Property
#End Region
#End Region

#Region "Properties"
    ''' <summary>
    ''' Created with the control and exposed read-only through Espectros, so callers change its
    ''' contents but never replace it.
    ''' </summary>
    Private WithEvents _Espectros As New ClsColeccionDeEspectros
    ''' <summary>
    ''' Shared across all instances; because of WithEvents and the AddHandler in New, each control
    ''' reacts when this one object raises OnChanges.
    ''' </summary>
    Private Shared WithEvents _Preferencia As New ClsPreferencia

    Private WithEvents _EspectroSeleccionado As ClsEspectro

    Private _EspectroReferencia As ClsEspectro

    ''' <summary>
    ''' Hidden by default; turning it on through SelectorVisible also resets _SelectorFmin and
    ''' _SelectorFmax.
    ''' </summary>
    Private _SelectorVisible As Boolean = False

    Private _OrdenesVisibles As Boolean

#Region "EscalaVertical"
    Private _EscalaVertical As EnumEscala = EnumEscala.Lineal
#End Region

    ''' <summary>
    ''' Default visible frequency range is 0 to 1000; the cursor and selector defaults are derived
    ''' from these two values.
    ''' </summary>
    Private _MinFrec As Single = 0
    Private _MaxFrec As Single = 1000
    Private _Unidad As EnumUnidad

    Private _MascarasVisibles As Boolean

    Private _CursorPrincipalVisible As Boolean = False
    Private _CursorArmonicasVisible As Boolean = False
    Private _CursorPicosVisible As Boolean = False
    Private _CursorBLVisible As Boolean = False


    ''' <summary>
    ''' -1 marks a cursor or level that has never been placed; the visibility setters test for
    ''' exactly -1 to pick a starting position.
    ''' </summary>
    Private _FrecuenciaCursorPrincipal As Single = -1
    Private _FrecuenciaCursorArmonicas As Single = -1
    Private _FrecuenciaCursorBL As Single = -1
    Private _FrecuenciaModulanteCursorBL As Single = -1
    Private _NivelCursorPicos As Single = -1

    Private _EtiquetasVisibles As Boolean = True
    Private _FrecuenciasCaracteristicasVisibles As Boolean = True
    ''' <summary>
    ''' Only stored here; AnchoEspectros and Actualizar pass it on to drawing.
    ''' </summary>
    Private _AnchoEspectros As Single = 0.2
    Private _Smoothing As Boolean = False
    Private _DibujarLineaPorLinea As Boolean = True

    ''' <summary>
    ''' Default amplitude range is 1 to 1000, which keeps the minimum above zero for a logarithmic
    ''' scale.
    ''' </summary>
    Private _MaxVariable As Single = 1000
    Private _MinVariable As Single = 1

    ''' <summary>
    ''' Replaced by the first quarter of the frequency range whenever SelectorVisible turns on.
    ''' </summary>
    Private _SelectorFmin As Single = 0
    Private _SelectorFmax As Single = 500

    Private _Etiqueta As ClsEtiqueta

#Region "Leyendas"
    ''' <summary>
    ''' Default caption texts used in the tables and menus; each one is a plain field that can be
    ''' changed without triggering a redraw.
    ''' </summary>
    Private _LeyendaVariable As String = "Aceleracion"
    Private _LeyendaARMONICAS As String = "ARMONICAS"
    Private _LeyendaFrec As String = "Frec"
    Private _LeyendaOrden As String = "Orden"
    Private _LeyendaFund As String = "Fund"
    Private _LeyendaPico As String = "Pico"
    Private _LeyendaPICOS As String = "PICOS"
    Private _LeyendaNIVEL As String = "NIVEL"
    Private _LeyendaESPECTRO As String = "ESPECTRO"
    Private _LeyendaESPECTROS As String = "ESPECTROS"
    Private _LeyendaCURSOR As String = "CURSOR"
    Private _LeyendaETIQUETAS As String = "ETIQUETAS"
    Private _LeyendaEtiqueta As String = "Etiqueta"
    Private _LeyendaFRECUENCIASCARACTERISTICAS As String = "FRECUENCIAS CARACTERISTICAS"
    Private _LeyendaBANDASLATERALES As String = "BANDAS LATERALES"
    Private _LeyendaCentral As String = "Central"
    Private _LeyendaDelta As String = "Delta"
    Private _LeyendaRMSSELECTOR As String = "RMS SELECTOR"
    Private _LeyendaFmin As String = "Fmin"
    Private _LeyendaFmax As String = "Fmax"
    Private _LeyendaDeterminante As String = "Determinante igual a 0"
#End Region

    Public ReadOnly Property Espectros() As ClsColeccionDeEspectros
        Get
            Return _Espectros
        End Get
    End Property

    Public Property EspectroSeleccionado() As ClsEspectro
        Get
            Return _EspectroSeleccionado
        End Get
        Set(ByVal value As ClsEspectro)
            ' No equality check: assigning the same spectrum, or Nothing, still reruns the whole
            ' sequence. The three searches come first because the CargarDatos* calls that follow
            ' use their results.
            _EspectroSeleccionado = value
            CargarDatosReferencias()
            CargarDatosSelector()
            BuscarPicos()
            BuscarBandas()
            BuscarArmonicas()
            CargarDatosArmonicas()
            CargarDatosBandas()
            CargarDatosPicos()
            CargarDatosFrecuencias()
            CargarDatosEtiquetas()
            PosicionarTablas()
            Actualizar()
            ' The event is raised only after Actualizar, so handlers see tables and drawing that
            ' already match the new spectrum.
            RaiseEvent OnEspectroSeleccionadoChanges()
        End Set
    End Property

    Public Property MascarasVisibles() As Boolean
        Get
            Return _MascarasVisibles
        End Get
        Set(ByVal value As Boolean)
            If value <> _MascarasVisibles Then
                _MascarasVisibles = value
                Actualizar()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing it reloads only the label table and then re-lays out all tables, because the
    ''' positions of the other tables can depend on which ones are shown.
    ''' </summary>
    Public Property EtiquetasVisibles() As Boolean
        Get
            Return _EtiquetasVisibles
        End Get
        Set(ByVal value As Boolean)
            If value <> _EtiquetasVisibles Then
                _EtiquetasVisibles = value
                CargarDatosEtiquetas()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property FrecuenciasCaracteristicasVisibles() As Boolean
        Get
            Return _FrecuenciasCaracteristicasVisibles
        End Get
        Set(ByVal value As Boolean)
            If value <> _FrecuenciasCaracteristicasVisibles Then
                _FrecuenciasCaracteristicasVisibles = value
                CargarDatosFrecuencias()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property EscalaVertical() As EnumEscala
        Get
            Return _EscalaVertical
        End Get
        Set(ByVal value As EnumEscala)
            Dim Espectro As ClsEspectro
            ' Every change of scale reloads the cursor, harmonic, sideband and peak data and
            ' recomputes the Y exponent and zone rectangles, because the amplitude axis changes.
            If value <> _EscalaVertical Then
                _EscalaVertical = value
                ' A logarithmic axis cannot start at zero, so a positive minimum is chosen. A
                ' minimum that is already non-zero is kept as it is.
                If value = EnumEscala.Logaritmica And MinVariable = 0 Then
                    If Espectros.Count = 0 Then
                        ' With no spectra the minimum becomes three decades below the maximum, for
                        ' example 1000 / 1000 = 1.
                        _MinVariable = MaxVariable / 1000
                    Else
                        ' Starts from MaxVariable, so if every spectrum minimum is larger the
                        ' result stays at the maximum before it is rounded down by
                        ' GetValorInferior.
                        _MinVariable = MaxVariable
                        For Each Espectro In Espectros
                            _MinVariable = Math.Min(_MinVariable, Espectro.Min)
                        Next
                        _MinVariable = GetValorInferior(_MinVariable)
                    End If
                ElseIf value = EnumEscala.Lineal Then
                    _MinVariable = 0
                End If
                CargarDatosReferencias()
                CargarDatosArmonicas()
                CargarDatosBandas()
                CargarDatosPicos()
                BuscarCotaExponenteY()
                CalcularRectangulosDeZonas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property MaxVariable() As Single
        Get
            Return _MaxVariable
        End Get
        Set(ByVal value As Single)
            ' Values below 0.0001, including zero and negatives, are ignored silently. Nothing
            ' checks the new maximum against MinVariable.
            If value < 0.0001 Then
                Exit Property
            End If
            If value <> _MaxVariable Then
                _MaxVariable = value
                BuscarCotaExponenteY()
                CalcularRectangulosDeZonas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property MinVariable() As Single
        Get
            Return _MinVariable
        End Get
        Set(ByVal value As Single)
            Dim Espectro As ClsEspectro
            If value <> _MinVariable Then
                ' Uses the same rule as the EscalaVertical setter: under a logarithmic scale a
                ' requested 0 becomes a positive minimum derived from the spectra, or from
                ' MaxVariable / 1000 when there are none.
                If EscalaVertical = EnumEscala.Logaritmica And value = 0 Then
                    If Espectros.Count = 0 Then
                        _MinVariable = MaxVariable / 1000
                    Else
                        _MinVariable = MaxVariable
                        For Each Espectro In Espectros
                            _MinVariable = Math.Min(_MinVariable, Espectro.Min)
                        Next
                        _MinVariable = GetValorInferior(_MinVariable)
                    End If
                Else
                    _MinVariable = value
                End If
                ' Only the axis exponent, the zones and the redraw are refreshed here; unlike
                ' EscalaVertical, the cursor, harmonic, sideband and peak tables are not reloaded.
                BuscarCotaExponenteY()
                CalcularRectangulosDeZonas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property AnchoEspectros() As Single
        Get
            Return _AnchoEspectros
        End Get
        Set(ByVal value As Single)
            If value <> _AnchoEspectros Then
                _AnchoEspectros = value
                Actualizar()
            End If
        End Set
    End Property

    Public Property Smoothing() As Boolean
        Get
            Return _Smoothing
        End Get
        Set(ByVal value As Boolean)
            If value <> _Smoothing Then
                _Smoothing = value
                Actualizar()
            End If
        End Set
    End Property

    Public Property DibujarLineaPorLinea() As Boolean
        Get
            Return _DibujarLineaPorLinea
        End Get
        Set(ByVal value As Boolean)
            If value <> _DibujarLineaPorLinea Then
                _DibujarLineaPorLinea = value
                Actualizar()
            End If
        End Set
    End Property

    Public ReadOnly Property Preferencia() As ClsPreferencia
        Get
            Return _Preferencia
        End Get
    End Property

    Public Property CursorPrincipalVisible() As Boolean
        Get
            Return _CursorPrincipalVisible
        End Get
        Set(ByVal value As Boolean)
            ' Showing the cursor picks a starting frequency only when it is still -1. Hiding it
            ' keeps the last frequency for the next time it is shown.
            If value <> _CursorPrincipalVisible Then
                If value Then
                    If _FrecuenciaCursorPrincipal = -1 Then
                        If EspectroSeleccionado Is Nothing Then
                            ' With no selected spectrum the cursor starts at mid-range, for
                            ' example 0 + (1000 - 0) / 2 = 500.
                            _FrecuenciaCursorPrincipal = MinFrec + (MaxFrec - MinFrec) / 2
                        Else
                            _FrecuenciaCursorPrincipal = EspectroSeleccionado.FrecuenciaDelMaximo
                        End If
                    End If
                    ' A stored or derived frequency outside the current range, for example 1200
                    ' when MaxFrec is 1000, falls back to mid-range so the cursor is always drawn
                    ' inside the plot.
                    If _FrecuenciaCursorPrincipal > MaxFrec Or _FrecuenciaCursorPrincipal < MinFrec Then
                        _FrecuenciaCursorPrincipal = MinFrec + (MaxFrec - MinFrec) / 2
                    End If
                End If
                _CursorPrincipalVisible = value
                CargarDatosReferencias()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property FrecuenciaCursorPrincipal() As Single
        Get
            Return _FrecuenciaCursorPrincipal
        End Get
        Set(ByVal value As Single)
            ' Negative frequencies are rejected only while the cursor is visible; while it is
            ' hidden, -1 can be assigned to restore the never-placed state.
            If CursorPrincipalVisible And value < 0 Then
                Exit Property
            End If
            If _FrecuenciaCursorPrincipal <> value Then
                ' The old frequency is captured before assignment so InvalidarRegionCursor
                ' receives both positions; this setter calls no full Actualizar.
                Dim FrecuenciaAnterior As Single = _FrecuenciaCursorPrincipal
                _FrecuenciaCursorPrincipal = value
                CargarDatosReferencias()
                InvalidarRegionCursor(FrecuenciaAnterior)
            End If
        End Set
    End Property

    Public Property MaxFrec() As Single
        Get
            Return _MaxFrec
        End Get
        Set(ByVal value As Single)
            ' Nothing keeps MaxFrec above MinFrec. Peaks are searched again because the range
            ' changed, and the frequency, peak and label tables are reloaded to match.
            If value <> _MaxFrec Then
                _MaxFrec = value
                BuscarCotaExponenteF()
                BuscarPicos()
                CargarDatosPicos()
                CargarDatosFrecuencias()
                CargarDatosEtiquetas()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property MinFrec() As Single
        Get
            Return _MinFrec
        End Get
        Set(ByVal value As Single)
            ' Same sequence as MaxFrec, and again without any ordering check between the two
            ' limits.
            If value <> _MinFrec Then
                _MinFrec = value
                BuscarCotaExponenteF()
                BuscarPicos()
                CargarDatosPicos()
                CargarDatosFrecuencias()
                CargarDatosEtiquetas()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property Unidad() As EnumUnidad
        Get
            Return _Unidad
        End Get
        Set(ByVal value As EnumUnidad)
            ' Only reloads table data for the new unit; no Buscar* search runs, because the
            ' positions found do not depend on the unit.
            If value <> _Unidad Then
                _Unidad = value
                CargarDatosArmonicas()
                CargarDatosSelector()
                CargarDatosBandas()
                CargarDatosEtiquetas()
                CargarDatosFrecuencias()
                CargarDatosPicos()
                CargarDatosReferencias()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property SelectorVisible() As Boolean
        Get
            Return _SelectorVisible
        End Get
        Set(ByVal value As Boolean)
            If _SelectorVisible <> value Then
                _SelectorVisible = value
                ' Each time the selector is shown it spans the first quarter of the range, for
                ' example MinFrec 0 and MaxFrec 1000 give 0 to 250. Previous selector limits are
                ' discarded.
                If value Then
                    _SelectorFmin = MinFrec
                    _SelectorFmax = MinFrec + (MaxFrec - MinFrec) / 4
                End If
                CargarDatosSelector()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property OrdenesVisibles() As Boolean
        Get
            Return _OrdenesVisibles
        End Get
        Set(ByVal value As Boolean)
            ' Reloads every table except the selector table before laying them out again.
            If value <> _OrdenesVisibles Then
                _OrdenesVisibles = value
                CargarDatosReferencias()
                CargarDatosArmonicas()
                CargarDatosBandas()
                CargarDatosPicos()
                CargarDatosFrecuencias()
                CargarDatosEtiquetas()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property CursorArmonicasVisible() As Boolean
        Get
            Return _CursorArmonicasVisible
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same placement rule as the main cursor, with the midpoint written as
            ' (MinFrec + MaxFrec) / 2. BuscarArmonicas runs on every toggle, whether the cursor is
            ' being shown or hidden.
            If value <> _CursorArmonicasVisible Then
                If value Then
                    If _FrecuenciaCursorArmonicas = -1 Then
                        If EspectroSeleccionado Is Nothing Then
                            _FrecuenciaCursorArmonicas = (MinFrec + MaxFrec) / 2
                        Else
                            _FrecuenciaCursorArmonicas = EspectroSeleccionado.FrecuenciaDelMaximo
                        End If
                    End If
                    If _FrecuenciaCursorArmonicas > MaxFrec Or _FrecuenciaCursorArmonicas < MinFrec Then
                        _FrecuenciaCursorArmonicas = (MinFrec + MaxFrec) / 2
                    End If
                End If
                _CursorArmonicasVisible = value
                BuscarArmonicas()
                CargarDatosArmonicas()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property FrecuenciaCursorArmonicas() As Single
        Get
            Return _FrecuenciaCursorArmonicas
        End Get
        Set(ByVal value As Single)
            ' Unlike FrecuenciaCursorPrincipal, no negative check is done here.
            If value <> _FrecuenciaCursorArmonicas Then
                Dim IndicesAnteriores() As Integer
                Dim FrecuenciaAnterior As Single = _FrecuenciaCursorArmonicas
                ' The previous indices are cloned before BuscarArmonicas runs, so
                ' InvalidarRegionArmonicas gets the old set even if the search changes the array
                ' in place.
                IndicesAnteriores = CType(IndicesArmonicas.Clone(), Integer())
                _FrecuenciaCursorArmonicas = value
                BuscarArmonicas()
                CargarDatosArmonicas()
                InvalidarRegionArmonicas(FrecuenciaAnterior, IndicesAnteriores)
            End If
        End Set
    End Property
#End Region

#Region "Eventos"

    ''' <summary>
    ''' Friend events can only be handled by code in the same assembly; the Public events below are
    ''' open to any consumer of the control.
    ''' </summary>
    Friend Event OnSelectorMoved As OnSelectorMovedEventHandler

    Friend Event OnSettingToolConfig As OnSettingToolConfigEventHandler

    Friend Event OnEspectroSeleccionadoChanges As OnEspectroSeleccionadoChangesEventHandler

    Public Event OnClickDerechoSobreFrecuenciaCaracteristica As OnClickDerechoSobreFrecuenciaCaracteristicaEventHandler
    Public Event OnClickDerechoSobreEtiqueta As OnClickDerechoSobreEtiquetaEventHandler

    Public Event OnClickDerecho As OnClickDerechoEventHandler

#End Region

#Region "Sentencias Globales"

    Private RecEjeFrec As System.Drawing.RectangleF
    Private RecEjeY As System.Drawing.RectangleF
    Private RecGrafico As System.Drawing.RectangleF
    Private RecEjeOrdenes As System.Drawing.RectangleF
    Private Pmouse As System.Drawing.PointF

    Dim CotaExponenteV As Double = 1
    Private _LeyendaFrecuencia As String = "Frecuencia"
    Private _LeyendaRMSTotal As String = "RMS TOTAL"
    Dim CotaExponenteF As Double = 1

    Dim CotaExponenteO As Single = 1


    ''' <summary>
    ''' One Tabla object per data group, created along with the control and reachable as Friend
    ''' members from the rest of the assembly.
    ''' </summary>
    Friend TablaRef As Tabla = New Tabla
    Friend TablaArm As Tabla = New Tabla
    Friend TablaPicos As Tabla = New Tabla
    Friend TablaBandas As Tabla = New Tabla
    Friend TablaFc As Tabla = New Tabla
    Friend TablaEt As Tabla = New Tabla
    Friend TablaSel As Tabla = New Tabla

    Private MoviendoCursorPrincipal As Boolean = False
    Private MoviendoCursorArmonicas As Boolean = False
    Private MoviendoCursorBandas As Boolean = False
    Private MoviendoCursorPicos As Boolean = False
    Private MoviendoModulante As Boolean = False
    Private MoviendoSelector As Boolean = False
    Private ModificandoSelector As Boolean = False

    Private IndiceModulante As Integer
    Private IndiceArmonica As Integer
    Private MoviendoIndiceArmonica As Boolean
    Private X2anterior As Integer
    Private DiferenciaClickEnSelector As Single
    Private PuntoSelectorFijo As Single
    Private Factor As Single = 1
    Private DivYDibujadas As Integer
    Private MoviendoVertical As Boolean = False

    ''' <summary>
    ''' T_TeclaApretada keeps the Windows Forms Timer default interval; only T_Antirebote gets an
    ''' interval, in the constructor.
    ''' </summary>
    Private WithEvents T_TeclaApretada As New System.Windows.Forms.Timer
    Private WithEvents T_Antirebote As New System.Windows.Forms.Timer

    Public Sub New()
        MyBase.New()
        ' 200 ms interval; the timer is not started here.
        T_Antirebote.Interval = 200
        ' Adds a handler on the shared preference object for each new instance, in addition to any
        ' WithEvents Handles clauses.
        AddHandler _Preferencia.OnChanges, AddressOf _Preferencia_OnChanges
    End Sub

    ''' <summary>
    ''' Win32 clipboard calls. A window must open the clipboard and normally empty it before
    ''' SetClipboardData, then close it again.
    ''' </summary>
    Private Declare Function SetClipboardData Lib "user32" (ByVal wFormat As Integer, ByVal hMem As IntPtr) As IntPtr
    Private Declare Function EmptyClipboard Lib "user32" () As Integer
    Private Declare Function CloseClipboard Lib "user32" () As Integer
    Private Declare Function OpenClipboard Lib "user32" (ByVal hwnd As IntPtr) As Integer

    ''' <summary>
    ''' Declared with an upper bound of -1, which makes zero-length arrays rather than Nothing. That
    ''' lets FrecuenciaCursorArmonicas clone IndicesArmonicas before any search has filled it.
    ''' </summary>
    Dim IndicesArmonicas(-1) As Integer
    Dim IndicesPicos(-1) As Integer
    Dim IndicesBandas(-1) As Integer


#End Region

End Class
