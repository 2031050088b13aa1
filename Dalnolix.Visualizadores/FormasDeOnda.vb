''' <summary>
''' Draws a ClsFdo waveform as a Windows Forms chart with axes, a grid, three kinds of time cursor,
''' a time selector band and four floating tables. The same picture can also go to a printer, the
''' clipboard or an image. Each property setter stores its value, rebuilds the affected table text
''' through the CargarDatos methods, and recomputes layout with CalcularRectangulosDeZonas or
''' PosicionarTablas when sizes can change. It then calls Actualizar for the whole control or only
''' the changed region. On_Paint and ImprimirGrafico share the drawing routines and differ only in
''' the rectangles they pass, and mouse and key handlers turn pixel positions into times through
''' MinX and MaxX before feeding them back into the same cursor and selector properties. The nested
''' Tabla measures and paints each table, and RegFDO exposes the control to document printing.
''' </summary>
Public Class FormasDeOnda
    Inherits Previsualizadores.GraficadorBase

#Region "Eventos Publicos"
    ''' <summary>
    ''' Raised from MouseMoveOnGrafico after each drag step that moves or resizes the selector, once
    ''' SetearPosicionSelector has already updated the bounds and the selector table.
    ''' </summary>
    Public Event OnSelectorMoved()
    ''' <summary>
    ''' Raised from ON_MouseDown only when the press is outside RecGrafico and RecEjeX but inside
    ''' RecEjeY, since the plot and X axis are tested first.
    ''' </summary>
    Public Event OnClickEjeY(ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event OnClickEjeX(ByVal e As System.Windows.Forms.MouseEventArgs)
    ''' <summary>
    ''' Raised last in the FormaDeOnda setter, after sound is stopped, the cursors are hidden and
    ''' the tables are rebuilt, so handlers see the new waveform fully loaded.
    ''' </summary>
    Public Event OnFormaDeOndaChanges()
    ''' <summary>
    ''' Relayed from the Sonido start event; SoundFlag is set true before the event is raised, so
    ''' GenerandoSonido already reads true inside handlers.
    ''' </summary>
    Public Event OnSoundStart()
    Public Event OnSoundStop()
    Public Event OnCursorPrincipalMoved()
    Public Event OnCursorSecundarioMoved()
    Public Event OnCursorPeriodicoMoved()
    Public Event OnCursorPeriodoChanged()
#End Region

#Region "Constructor e Inicializacion"
    ''' <summary>
    ''' _Preferencia is Shared, so every instance adds its own handler to the one preferences
    ''' object, and a change there relayouts and repaints every FormasDeOnda at once.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Sonido = New ClsSonido
        ' Delay between a key press and the start of auto-repeat stepping: Controles_KeyDown arms
        ' this timer, and its tick starts T_TeclaApretada only if the key is still held, because
        ' KeyUp disables it first.
        T_Antirebote.Interval = 200 'ms
        AddHandler _Preferencia.OnChanges, AddressOf _Preferencia_OnChanges
    End Sub
#End Region

#Region "Metodos Publicos"
    ''' <summary>
    ''' Both accessors use Preferencia.ColorFondoExterior, so the shown background follows the
    ''' shared preferences; On_Paint clears the control with this value before drawing.
    ''' </summary>
    Public Overloads Property BackColor() As System.Drawing.Color
        Get
            Return Preferencia.ColorFondoExterior
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Preferencia.ColorFondoExterior
        End Set
    End Property
#End Region

#Region "Propiedades Publicas"

#Region "FDO"
    ''' <summary>
    ''' True shows frequencies as 1/period in Hz, false as 60/period in CPM; a 0.5 s spacing reads 2
    ''' Hz or 120 CPM.
    ''' </summary>
    Private _EnHz As Boolean = True
    ''' <summary> Para cambiar la representacion de, por ejemplo, periodo, de Hz a CpM </summary>
    ''' <remarks>Afecta a los datos dibujados debajo de la forma de onda</remarks>
    Friend Property EnHz() As Boolean
        Get
            Return _EnHz
        End Get
        Set(ByVal Value As Boolean)
            If Value = _EnHz Then Return
            _EnHz = Value
            CargarDatosCursores()
            CargarDatosPeriodico()
            ' Only the cursor and periodic tables contain frequencies, so only their two
            ' rectangles are repainted instead of the whole control.
            Dim reg As New Region(TablaCur.Rec)
            reg.Union(TablaPer.Rec)
            Actualizar(reg)
        End Set
    End Property
    ''' <summary>La forma de onda</summary>
    Private WithEvents _Fdo As ClsFdo = Nothing
    ''' <summary>
    ''' There is no early return for the same instance, so assigning it again still stops sound and
    ''' hides the cursors. The axis limits are left as they are, and AutoEscalar is what derives
    ''' them from the new waveform.
    ''' </summary>
    Public Property FormaDeOnda() As ClsFdo
        ''' <summary>La forma de onda</summary>
        Get
            Return _Fdo
        End Get
        Set(ByVal Value As ClsFdo)
            _Fdo = Value
            ' Sound is stopped before the replacement because Sonido may still be playing the
            ' previous waveform's Muestras.
            StopSonido()
            ' The cursors are hidden through their properties rather than the fields, so each
            ' setter clears its table rectangle and reruns the layout.
            CursorPrincipalVisible = False
            CursorSecundarioVisible = False
            CursorPeriodicoVisible = False
            CargarDatosReferencia()
            PosicionarTablas()
            Actualizar()
            RaiseEvent OnFormaDeOndaChanges()
        End Set
    End Property

    ''' <summary>
    ''' Screen pen width used by DibujarFdo; the print path overrides it with 0.1 regardless of this
    ''' value.
    ''' </summary>
    Private _AnchoFDO As Single = 0.2
    Public Property AnchoFDO() As Single
        ''' <summary>Espesor del trazo al dibujar la forma de onda</summary>
        Get
            Return _AnchoFDO
        End Get
        Set(ByVal Value As Single)
            If Value = _AnchoFDO Then Return
            _AnchoFDO = Value
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Applied only while drawing the trace on screen; SmoothingMode is put back to Default right
    ''' after, so grid, axes and tables are unaffected.
    ''' </summary>
    Private _Smoothing As Boolean = False
    Public Property Smoothing() As Boolean
        ''' <summary>Activa el modo de trazado con suavizado (antialiasing) de los trazos de la Forma de Onda (FDO)</summary>
        Get
            Return _Smoothing
        End Get
        Set(ByVal Value As Boolean)
            If Value = _Smoothing Then Return
            _Smoothing = Value
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' True draws each segment with its own DrawLine call, false draws the whole array with one
    ''' DrawLines call; printing always uses DrawLines.
    ''' </summary>
    Private _DibujarLineaPorLinea As Boolean = True
    Public Property DibujarLineaPorLinea() As Boolean
        Get
            Return _DibujarLineaPorLinea
        End Get
        Set(ByVal Value As Boolean)
            If Value = _DibujarLineaPorLinea Then Return
            _DibujarLineaPorLinea = Value
            Actualizar()
        End Set
    End Property
#End Region

#Region "Leyendas"

    '######################
    '####  LEYENDAS    ####
    '######################
    Private _LeyendaY As String = "Aceleracion"
    ''' <summary>
    ''' Legend setters ignore unchanged values. Texts that can change axis or table widths rerun
    ''' CalcularRectangulosDeZonas, which ends in PosicionarTablas, while table titles only reload
    ''' their table rows before Actualizar.
    ''' </summary>
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaY() As String
        ''' <summary>   Leyenda a mostrar en el eje de las ordenadas (Y)</summary>
        Get
            Return _LeyendaY
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaY Then Return
            _LeyendaY = Value
            CalcularRectangulosDeZonas()
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Drawn centred on the second text row of the X axis, and only when narrower than the axis
    ''' rectangle; when it does not fit, the RMS total text is skipped too.
    ''' </summary>
    Private _LeyendaX As String = "Tiempo [mseg]"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaX() As String
        ''' <summary>   Leyenda a mostrar en el eje de las abscisas (X)</summary>
        Get
            Return _LeyendaX
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaX Then Return
            _LeyendaX = Value
            CalcularRectangulosDeZonas()
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Shown after the X legend as this text, an equals sign and ClsFdo.GetStrRmsTotal, right
    ''' aligned, and only if it does not overlap the centred LeyendaX.
    ''' </summary>
    Private _LeyendaRMSTOTAL As String = "RMS TOTAL"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaRMSTOTAL() As String
        ''' <summary>Texto que indica el RMS Total en el Eje de las X (derecha)</summary>
        ''' <remarks>También utilizado en la impresion</remarks>
        Get
            Return _LeyendaRMSTOTAL
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaRMSTOTAL Then Return
            _LeyendaRMSTOTAL = Value
            CalcularRectangulosDeZonas()
            Actualizar()
        End Set
    End Property

    Private _LeyendaFORMADEONDA As String = "FORMA DE ONDA"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaFORMADEONDA() As String
        ''' <summary>Titulo de la tabla de Referencia</summary>
        ''' <remarks>Tambien utilizado en la impresion de documentos</remarks>
        Get
            Return _LeyendaFORMADEONDA
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaFORMADEONDA Then Return
            _LeyendaFORMADEONDA = Value
            CargarDatosReferencia()
            Actualizar()
        End Set
    End Property

    Private _LeyendaCURSORES As String = "CURSORES"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaCURSORES() As String
        ''' <summary>Titulo de la tabla de cursores</summary>
        ''' <remarks>Tambien utilizado en la impresion de documentos</remarks>
        Get
            Return _LeyendaCURSORES
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaCURSORES Then Return
            _LeyendaCURSORES = Value
            CargarDatosCursores()
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Unit suffix used in the cursor table header as "T - " plus this text and after the
    ''' selector's Tmin and Tmax values.
    ''' </summary>
    Private _Leyendaseg As String = "seg."
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property Leyendaseg() As String
        ''' <summary>Valor a mostrar por defecto como unidad de Tiempo</summary>
        ''' <remarks>Tambien utilizado en la impresion de Documentos</remarks>
        Get
            Return _Leyendaseg
        End Get
        Set(ByVal Value As String)
            If Value = _Leyendaseg Then Return
            _Leyendaseg = Value
            CargarDatosCursores()
            CargarDatosSelector()
            Actualizar()
        End Set
    End Property


    Private _LeyendaValor As String = "Valor"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaValor() As String
        ''' <summary>Valor a mostrar como titulo de columna en tablas</summary>
        ''' <remarks>Los datos que referencian un valor son bastante diversos, como una frecuencia determinada, un valor medio periodico, etc.</remarks>
        Get
            Return _LeyendaValor
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaValor Then Return
            _LeyendaValor = Value
            CargarDatosCursores()
            CargarDatosPeriodico()
            Actualizar()
        End Set
    End Property

    Private _LeyendaPpal As String = "Ppal."
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaPpal() As String
        ''' <summary>Titulos de la tabla de cursores en su primer columna</summary>
        Get
            Return _LeyendaPpal
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaPpal Then Return
            _LeyendaPpal = Value
            CargarDatosCursores()
            Actualizar()
        End Set
    End Property

    Private _LeyendaSec As String = "Sec."
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaSec() As String
        ''' <summary>Titulos de la tabla de cursores, en su segunda columna </summary>
        Get
            Return _LeyendaSec
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaSec Then Return
            _LeyendaSec = Value
            CargarDatosCursores()
            Actualizar()
        End Set
    End Property

    Private _LeyendaDif As String = "Dif."
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaDif() As String
        ''' <summary>Titulo de la tabla de cursores, columna de Diferencia</summary>
        Get
            Return _LeyendaDif
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaDif Then Return
            _LeyendaDif = Value
            CargarDatosCursores()
            Actualizar()
        End Set
    End Property


    ''' <summary>
    ''' Also used in the wide placeholder row that PosicionarTablas measures, which is why its
    ''' setter reruns the zone layout as well as the two tables that show it.
    ''' </summary>
    Private _LeyendaFrec As String = "Frec."
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaFrec() As String
        ''' <summary> Titulo de la frecuencia a mostrar. Por ejemplo en la tabla de cursores</summary>
        Get
            Return _LeyendaFrec
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaFrec Then Return
            _LeyendaFrec = Value
            CargarDatosCursores()
            CargarDatosPeriodico()
            CalcularRectangulosDeZonas()
            Actualizar()
        End Set
    End Property
    Private _LeyendaCPERIODICO As String = "C. PERIÓDICO"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaCPERIODICO() As String
        ''' <summary>Titulo de la tabla de Cursor Periodico </summary>
        ''' <remarks>Tambien utilizado en la impresion de documentos</remarks>
        Get
            Return _LeyendaCPERIODICO
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaCPERIODICO Then Return
            _LeyendaCPERIODICO = Value
            CargarDatosPeriodico()
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Forms the selector table title together with the RMS computed over
    ''' SelectorInicio..SelectorFin; PosicionarTablas also measures a placeholder title built from
    ''' it.
    ''' </summary>
    Private _LeyendaRMSSELECTOR As String = "RMS SELECTOR"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaRMSSELECTOR() As String
        ''' <summary> Titulo de la tabla de rms del selector. Se mostrara seguido por el valor del rms, en el eje de las Y derechas (arriba)</summary>
        ''' <remarks>También se utiliza en la impresion de documentos</remarks>
        Get
            Return _LeyendaRMSSELECTOR
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaRMSSELECTOR Then Return
            _LeyendaRMSSELECTOR = Value
            CargarDatosSelector()
            CalcularRectangulosDeZonas()
            Actualizar()
        End Set
    End Property

    Private _LeyendaTmin As String = "Tmin"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaTmin() As String
        ''' <summary>Titulo de la tabla del selector, columna Tmin indicando el Tiempo Minimo</summary>
        ''' <remarks>También se utiliza en la impresion de documentos</remarks>
        Get
            Return _LeyendaTmin
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaTmin Then Return
            _LeyendaTmin = Value
            CargarDatosSelector()
            Actualizar()
        End Set
    End Property

    Private _LeyendaTmax As String = "Tmax"
    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaTmax() As String
        ''' <summary>Titulo de la tabla del selector, columna Tmax indicando el tiempo maximo</summary>
        ''' <remarks>También se utiliza en la impresion de documentos</remarks>
        Get
            Return _LeyendaTmax
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaTmax Then Return
            _LeyendaTmax = Value
            CargarDatosSelector()
            Actualizar()
        End Set
    End Property
#End Region

#Region "Cursores"

    '######################
    '####  CURSORES    ####
    '######################

    '### PRINCIPAL ######
    Private _CursorPrincipalVisible As Boolean = True
    ''' <summary> Cuando es Visible, se encuentra en Run Time mostrando información del instante de tiempo, enel que está posicionado</summary>
    ''' <remarks>Seteando la propiedad CursorPrincipal</remarks>
    Public Property CursorPrincipalVisible() As Boolean
        Get
            Return _CursorPrincipalVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = _CursorPrincipalVisible Then Return
            ' Showing the cursor with no position yet (-1) or one outside MinX..MaxX places it
            ' mid-span; with the defaults 0..2 it lands at 1.
            If Value AndAlso (_CursorPrincipal = -1 Or _CursorPrincipal > MaxX Or _CursorPrincipal < MinX) Then _CursorPrincipal = MinX + (MaxX - MinX) / 2
            _CursorPrincipalVisible = Value
            CargarDatosCursores()
            PosicionarTablas()
            Actualizar()
        End Set
    End Property
    Private _CursorPrincipal As Single = -1
    ''' <summary>   Tiempo en el cual se ubica el Cursor principal. Para que sea visible utilizar CursorPrincipalVisible</summary>
    ''' <remarks>Tambien se utiliza en la impresion de documentos</remarks>
    Public Property CursorPrincipal() As Single
        Get
            Return _CursorPrincipal
        End Get
        Set(ByVal Value As Single)
            ' No range check is made here. Only the cursor table and the strips around the old and
            ' new positions are repainted, and the table is not resized, since PosicionarTablas
            ' measured it with wide placeholder values.
            If Value = _CursorPrincipal Then Return
            Dim ValorAnterior As Single = _CursorPrincipal
            _CursorPrincipal = Value
            CargarDatosCursores()
            InvalidarRegionCursor(Value, ValorAnterior)
        End Set
    End Property
    '### SECUNDARIO ######
    Private _CursorSecundarioVisible As Boolean
    ''' <summary> Cuando es Visible se encuentra en Run Time mostrando información del instante de tiempo, enel que está posicionado</summary>
    ''' <remarks>Seteando la propiedad CursorSecundario</remarks>
    Public Property CursorSecundarioVisible() As Boolean
        Get
            Return _CursorSecundarioVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = _CursorSecundarioVisible Then Return
            ' The default position for the secondary cursor is two thirds of the span, 1.333 for
            ' 0..2, so it does not sit on the principal cursor's midpoint.
            If Value AndAlso (_CursorSecundario = -1 Or _CursorSecundario > MaxX Or _CursorSecundario < MinX) Then _CursorSecundario = MinX + 2 * (MaxX - MinX) / 3
            _CursorSecundarioVisible = Value
            CargarDatosCursores()
            PosicionarTablas()
            Actualizar()
        End Set
    End Property
    Private _CursorSecundario As Single = -1
    ''' <summary>   Tiempo en el cual se encuentra ubicado el Cursor Secundario. Para que sea visible utilizar CursorSecundarioVisible</summary>
    ''' <remarks>Tambien se utiliza en la impresion de documentos</remarks>
    Public Property CursorSecundario() As Single
        Get
            Return _CursorSecundario
        End Get
        Set(ByVal Value As Single)
            If Value = _CursorSecundario Then Return
            Dim ValorAnterior As Single = _CursorSecundario
            _CursorSecundario = Value
            CargarDatosCursores()
            InvalidarRegionCursor(Value, ValorAnterior)
        End Set
    End Property
#Region "CursorPeriodico"
    Private _CursorPeriodicoVisible As Boolean
    ''' <summary> Cuando es Visible se encuentra en Run Time mostrando información del instante de tiempo, enel que está posicionado</summary>
    ''' <remarks>Seteando la propiedad CursorPeriodico</remarks>
    Public Property CursorPeriodicoVisible() As Boolean
        Get
            Return _CursorPeriodicoVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = _CursorPeriodicoVisible Then Return
            ' Defaults for a first show: start a tenth into the span and a period of a tenth of
            ' the span, so 0..2 gives a start of 0.2 and a period of 0.2.
            If Value Then
                If _CursorPeriodico = -1 Or _CursorPeriodico > MaxX Or _CursorPeriodico < MinX Then _CursorPeriodico = MinX + (MaxX - MinX) / 10
                If _PeriodoCursorPeriodico = -1 Then _PeriodoCursorPeriodico = (MaxX - MinX) / 10
                ' When the start plus one period passes MaxX, the period becomes a quarter of the
                ' distance left to MaxX.
                If _CursorPeriodico + _PeriodoCursorPeriodico > Me.MaxX Then
                    'los cursores no entran en pantalla ---> los redistribuyo
                    If _CursorPeriodico > Me.MaxX Then
                        _PeriodoCursorPeriodico = (Me.MaxX - Me.CursorPeriodico) / 4
                    Else
                        _PeriodoCursorPeriodico = (Me.MaxX - Me.CursorPeriodico) / 4
                    End If
                End If
                ' A period under 1/26 of the span is replaced by a quarter of the span; for 0..2
                ' the limit is about 0.077, so a period of 0.05 becomes 0.5.
                If (MaxX - MinX) / 26 > PeriodoCursorPeriodico Then
                    _PeriodoCursorPeriodico = (MaxX - MinX) / 4
                End If
            End If
            _CursorPeriodicoVisible = Value
            CargarDatosPeriodico()
            PosicionarTablas()
            Actualizar()
        End Set
    End Property

    Private _CursorPeriodico As Single = -1
    ''' <summary>   Tiempo en el cual se coloca el cursor principal de los periódico. Para que sea visible utilizar la propiedad CursorPeriodicoVisible</summary>
    ''' <remarks>Tambien se utiliza en la impresion de documentos</remarks>
    Public Property CursorPeriodico() As Single
        Get
            Return _CursorPeriodico
        End Get
        Set(ByVal Value As Single)
            ' Moving the start keeps the period, so the old chain and the new chain are both
            ' repainted with the same spacing.
            If Value = _CursorPeriodico Then Return
            Dim ValorAnterior As Single = _CursorPeriodico
            _CursorPeriodico = Value
            CargarDatosPeriodico()
            InvalidarRegionCursorPeriodico(Value, ValorAnterior, PeriodoCursorPeriodico, PeriodoCursorPeriodico)
        End Set
    End Property

    ''' <summary>
    ''' -1 means the period was never set; CursorPeriodicoVisible fills it in, and
    ''' InvalidarRegionCursorPeriodico skips work while any value is still -1.
    ''' </summary>
    Private _PeriodoCursorPeriodico As Single = -1

    ''' <summary>   Periodo entre cursores secundarios de los cursores periódicos. Puede modificarse con el mouse al cursor periódico se lo mueve con el Shift presionado</summary>
    Public Property PeriodoCursorPeriodico() As Single
        Get
            Return _PeriodoCursorPeriodico
        End Get
        Set(ByVal Value As Single)
            ' Zero and negative values are ignored.
            If Value <= 0 Then Return
            ' The earlier check matters because the drawing, hit-test and invalidation loops step
            ' by this period until they pass MaxX and would never end with a zero or negative
            ' step.
            If Value = _PeriodoCursorPeriodico Then Return
            Dim ValorAnterior As Single = _PeriodoCursorPeriodico
            _PeriodoCursorPeriodico = Value
            CargarDatosPeriodico()
            ' The chain start does not change here, so the old lines are found with the old period
            ' and the new lines with the new one from the same start.
            InvalidarRegionCursorPeriodico(Me.CursorPeriodico, Me.CursorPeriodico, Value, ValorAnterior)
        End Set
    End Property
#End Region


#End Region

#Region "Selector"

    '######################
    '####  SELECTOR    ####
    '######################
    Private _SelectorVisible As Boolean = False
    ''' <summary> Si es Visible se encuentra mostrando rangos de tiempo de la forma de onda con el intervalo señalado </summary>
    Public Property SelectorVisible() As Boolean
        Get
            Return _SelectorVisible
        End Get
        Set(ByVal Value As Boolean)
            ' Showing the selector always resets it to the first quarter of the span, 0 to 0.5 for
            ' 0..2, while hiding it keeps the last bounds in the fields.
            If _SelectorVisible <> Value Then
                _SelectorVisible = Value
                If Value Then
                    _SelectorInicio = MinX
                    _SelectorFin = MinX + (MaxX - MinX) / 4
                End If
                CargarDatosSelector()
                PosicionarTablas()
                Actualizar()
            End If
        End Set
    End Property

    Public ReadOnly Property Preferencia() As ClsPreferencia
        Get
            Return _Preferencia
        End Get
    End Property
    ''' <summary>
    ''' One preferences object is shared by all instances, so fonts, colours and division counts
    ''' changed through one control apply to every control.
    ''' </summary>
    Private Shared WithEvents _Preferencia As New ClsPreferencia

    ''' <summary>
    ''' The bounds are read only from outside; they change only through SelectorVisible,
    ''' SetearPosicionSelector and the mouse handlers that call it.
    ''' </summary>
    Private _SelectorInicio As Single
    Public ReadOnly Property SelectorInicio() As Single
        Get
            Return _SelectorInicio
        End Get
    End Property
    Private _SelectorFin As Single
    Public ReadOnly Property SelectorFin() As Single
        Get
            Return _SelectorFin
        End Get
    End Property
#End Region
#End Region

#Region "Funcionalidad Tipica de los Graficadores (Tablas)"

    ''' <summary>
    ''' Visible time and amplitude ranges. Drawing, hit testing and pixel-to-time conversion divide
    ''' by MaxX - MinX, and the waveform drawing skips work when MaxY equals MinY, so the limits are
    ''' expected to differ.
    ''' </summary>
    Private _MinX As Single = 0
    Private _MaxX As Single = 2
    Private _MinY As Single = -1
    Private _MaxY As Single = 1

    ''' <summary>
    ''' Pixel rectangles of the X axis, the Y axis and the plot, recomputed by
    ''' CalcularRectangulosDeZonas; Pmouse keeps the last press point for the DoubleClick handler.
    ''' </summary>
    Private RecEjeX As RectangleF
    Private RecEjeY As RectangleF
    Private RecGrafico As RectangleF
    Private Pmouse As PointF

    ''' <summary>
    ''' Rounding for the X labels depends on the span, so the rounding step is recomputed before the
    ''' layout that measures those labels.
    ''' </summary>
    Public Property MinX() As Single
        Get
            Return _MinX
        End Get
        Set(ByVal Value As Single)
            If Value <> _MinX Then
                _MinX = Value
                BuscarCotaExponenteX()
                CalcularRectangulosDeZonas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property MaxX() As Single
        Get
            Return _MaxX
        End Get
        Set(ByVal Value As Single)
            If Value <> _MaxX Then
                _MaxX = Value
                BuscarCotaExponenteX()
                CalcularRectangulosDeZonas()
                Actualizar()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Y axis width depends on how the new limits print, so the rounding step is found before
    ''' CalcularRectangulosDeZonas measures the labels again.
    ''' </summary>
    Public Property MinY() As Single
        Get
            Return _MinY
        End Get
        Set(ByVal Value As Single)
            If Value <> _MinY Then
                _MinY = Value
                BuscarCotaExponenteY()
                CalcularRectangulosDeZonas()
                Actualizar()
            End If
        End Set
    End Property

    Public Property MaxY() As Single
        Get
            Return _MaxY
        End Get
        Set(ByVal Value As Single)
            If Value <> _MaxY Then
                _MaxY = Value
                BuscarCotaExponenteY()
                CalcularRectangulosDeZonas()
                Actualizar()
            End If
        End Set
    End Property

    ''' <summary>
    ''' CotaExponenteY and CotaExponenteF are the powers of ten that axis labels are rounded
    ''' against. DivYDibujadas is the Y division count that DibujarEjeY found to fit and
    ''' DibujarGrilla then reuses, so the Y axis must be drawn before the grid.
    ''' </summary>
    Private CotaExponenteY As Double = 1
    Private DivYDibujadas As Integer
    Private CotaExponenteF As Double = 1
    ''' <summary>
    ''' Tables shown over the plot's top-right corner, stacked top to bottom in this order:
    ''' reference, cursors, periodic and selector.
    ''' </summary>
    Private TablaRef As New Tabla
    Private TablaCur As New Tabla
    Private TablaSel As New Tabla
    Private TablaPer As New Tabla

    ''' <summary>
    ''' Builds the three zones inside Rec the same way CalcularRectangulosDeZonas does for the
    ''' control, with 10 px margins at the top and right. With Rec at 0,0 600x400, a Y axis 60 px
    ''' wide and an X axis 40 px high, the X axis is (60,360,530,40), the Y axis (0,10,60,350) and
    ''' the plot (60,10,530,350).
    ''' </summary>
    Public Sub ImprimirGrafico(ByVal G As Graphics, ByVal Rec As RectangleF, Optional ByVal IncluirTablas As Boolean = False)
        Dim Clip As Region = Nothing
        Try
            Dim AltoEjeX As Single = GetAltoEjeX()
            Dim AnchoEjeY As Single = GetAnchoEjeY(G)
            Dim RecEjeXLocal As New RectangleF(Rec.X + AnchoEjeY, Rec.Y + Rec.Height - AltoEjeX, Rec.Width - AnchoEjeY - 10, AltoEjeX)
            Dim RecEjeYLocal As New RectangleF(Rec.X, Rec.Y + 10, AnchoEjeY, Rec.Height - AltoEjeX - 10)
            Dim RecGraficoLocal As New RectangleF(Rec.X + AnchoEjeY, Rec.Y + 10, Rec.Width - AnchoEjeY - 10, RecEjeYLocal.Height)

            ' Output gets a white background rather than the screen BackColor.
            G.FillRectangle(Brushes.White, Rec)
            DibujarEjeX(G, RecEjeXLocal)
            DibujarEjeY(G, RecEjeYLocal)
            ' Below 30 px of height only the axes are attempted, and DibujarEjeY itself draws
            ' nothing at that size.
            If RecEjeYLocal.Height < 30 Then Return
            DibujarFondo(G, RecGraficoLocal)
            DibujarGrilla(G, RecGraficoLocal, True)
            ' The caller's clip is saved before it is narrowed to the plot, so the trace and
            ' cursors cannot spill over the axes; Finally puts it back even when drawing throws.
            Clip = G.Clip.Clone
            Dim ClipINT As Region = G.Clip.Clone
            ClipINT.Intersect(RecGraficoLocal)
            G.Clip = ClipINT
            DibujarFdo(G, RecGraficoLocal, True)
            DibujarCursores(G, RecGraficoLocal)
            ' Tables are stacked at the plot's right edge with the sizes measured for the screen,
            ' and they are drawn while the plot clip is still active.
            If IncluirTablas Then
                Dim TablaRefRec As RectangleF
                Dim TablaCurRec As RectangleF
                Dim TablaPerRec As RectangleF
                Dim TablaSelRec As RectangleF
                TablaRefRec = New RectangleF(RecGraficoLocal.Right - TablaRef.Rec.Width, RecGraficoLocal.Y, TablaRef.Rec.Width, TablaRef.Rec.Height)
                TablaCurRec = New RectangleF(RecGraficoLocal.Right - TablaCur.Rec.Width, TablaRefRec.Bottom, TablaCur.Rec.Width, TablaCur.Rec.Height)
                TablaPerRec = New RectangleF(RecGraficoLocal.Right - TablaPer.Rec.Width, TablaCurRec.Bottom, TablaPer.Rec.Width, TablaPer.Rec.Height)
                TablaSelRec = New RectangleF(RecGraficoLocal.Right - TablaSel.Rec.Width, TablaPerRec.Bottom, TablaSel.Rec.Width, TablaSel.Rec.Height)
                TablaRef.Imprimir(G, TablaRefRec)
                TablaCur.Imprimir(G, TablaCurRec)
                TablaPer.Imprimir(G, TablaPerRec)
                TablaSel.Imprimir(G, TablaSelRec)
            End If
            G.Clip = Clip
        Catch ex As Exception
            Dim Mensaje As String = ex.Message
            Throw
        Finally
            If Not Clip Is Nothing Then G.Clip = Clip
        End Try
    End Sub
    ''' <summary>
    ''' The picture is rendered at control size into a bitmap, saved as JPEG into memory and read
    ''' back, so the clipboard receives the JPEG-compressed pixels as a bitmap. The copy flag keeps
    ''' the data on the clipboard after the application exits.
    ''' </summary>
    Public Sub CopiarGraficoJpeg(ByVal IncluirTablas As Boolean)
        Dim H As Single = Me.Height
        Dim W As Single = Me.Width

        Dim bm As New Bitmap(CType(W, Int32), CType(H, Int32))
        Dim g As Graphics = Graphics.FromImage(bm)
        ImprimirGrafico(g, New RectangleF(0, 0, W, H), IncluirTablas)
        g.Dispose()
        Dim MS As New System.IO.MemoryStream
        bm.Save(MS, System.Drawing.Imaging.ImageFormat.Jpeg)
        Dim bmp As Bitmap = Bitmap.FromStream(MS)
        Clipboard.SetDataObject(bmp, True)
        bmp.Dispose()
        MS.Dispose()
        bm.Dispose()
    End Sub
    ''' <summary>
    ''' Win32 clipboard and enhanced-metafile entry points, used to place a GDI+ Metafile on the
    ''' clipboard as an enhanced metafile handle.
    ''' </summary>
    Private Class ClipboardMetafileHelper
        <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="OpenClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function OpenClipboard(ByVal hWnd As IntPtr) As Boolean
        End Function
        <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="EmptyClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function EmptyClipboard() As Boolean
        End Function
        <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SetClipboardData", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function SetClipboardData(ByVal uFormat As Integer, _
        ByVal hWnd As IntPtr) As IntPtr
        End Function
        <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="CloseClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function CloseClipboard() As Boolean
        End Function
        <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="CopyEnhMetaFileA", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function CopyEnhMetaFile(ByVal hemfSrc As IntPtr, ByVal hNULL As IntPtr) As IntPtr
        End Function
        <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="DeleteEnhMetaFile", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function DeleteEnhMetaFile(ByVal hemfSrc As IntPtr) As Boolean
        End Function
        ''' <summary>
        ''' Takes the metafile's handle, makes a copy of it, and hands that copy to the clipboard
        ''' under format 14. It reports success only when SetClipboardData returns the same handle,
        ''' and returns False when any step before that fails.
        ''' </summary>
        Public Shared Function PutEnhMetafileOnClipboard(ByVal hWnd As IntPtr, ByVal mf As System.Drawing.Imaging.Metafile) As Boolean
            Dim bResult As Boolean = False
            bResult = False
            Dim hEMF As IntPtr, hEMF2 As IntPtr
            hEMF = mf.GetHenhmetafile()
            ' invalidates mf
            If Not hEMF.Equals(New IntPtr(0)) Then
                hEMF2 = CopyEnhMetaFile(hEMF, New IntPtr(0))
                If Not hEMF2.Equals(New IntPtr(0)) Then
                    If OpenClipboard(hWnd) Then
                        If EmptyClipboard() Then
                            Dim hRes As IntPtr
                            hRes = SetClipboardData(14, hEMF2)
                            'Este 14 en decimal es CF_EnhMetafile
                            bResult = hRes.Equals(hEMF2)
                            CloseClipboard()
                        End If
                    End If
                End If
                ' The handle taken from mf is deleted whether or not the clipboard accepted the
                ' copy.
                DeleteEnhMetaFile(hEMF)
            End If
            Return bResult
        End Function

    End Class
    ''' <summary>
    ''' The screen device context of the control is only the reference for the metafile's
    ''' resolution, and its frame is the control size in pixels. Tables are left out because
    ''' IncluirTablas keeps its default.
    ''' </summary>
    Public Sub CopiarGraficoMetaFile()
        Dim G As Graphics = Me.CreateGraphics
        Dim hDC As IntPtr = G.GetHdc
        Dim H As Single = Me.Height
        Dim W As Single = Me.Width
        Dim MetaF As New System.Drawing.Imaging.Metafile(hDC, New Rectangle(0, 0, W, H), System.Drawing.Imaging.MetafileFrameUnit.Pixel)
        Dim gmetaF As Graphics = Graphics.FromImage(MetaF)
        ImprimirGrafico(gmetaF, New RectangleF(0, 0, W, H))
        gmetaF.Dispose()
        ' The DC is released only after the metafile drawing is disposed, since the metafile was
        ' created against it.
        G.ReleaseHdc(hDC)
        G.Dispose()
        ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, MetaF)
    End Sub
    ''' <summary>
    ''' Joins the RTF rows of the tables that have rows, with an empty paragraph between them, and
    ''' skips any table whose GetRTFString returns Nothing. When all four are empty, nothing reaches
    ''' the clipboard.
    ''' </summary>
    Public Sub CopiarTablas()
        Dim R1 As String = TablaRef.GetRTFString
        Dim R2 As String = TablaCur.GetRTFString
        Dim R3 As String = TablaPer.GetRTFString
        Dim R4 As String = TablaSel.GetRTFString
        If R1 Is Nothing Then
            If Not R2 Is Nothing Then R1 = R2
        Else
            If Not R2 Is Nothing Then R1 += " \pard   \par" + R2
        End If
        If R1 Is Nothing Then
            If Not R3 Is Nothing Then R1 = R3
        Else
            If Not R3 Is Nothing Then R1 += " \pard   \par" + R3
        End If
        If R1 Is Nothing Then
            If Not R4 Is Nothing Then R1 = R4
        Else
            If Not R4 Is Nothing Then R1 += " \pard   \par" + R4
        End If
        If R1 Is Nothing Then Exit Sub
        ' Closing braces for the groups left open by GetEncabezadoRTF.
        R1 += "}"
        R1 += "}"
        Dim Data As New DataObject
        ' The header comes from TablaPer, but it holds no table data; any Tabla gives the same
        ' header and colour table.
        Data.SetData(DataFormats.Rtf, TablaPer.GetEncabezadoRTF + R1)
        Clipboard.SetDataObject(Data, True)
    End Sub

    ''' <summary>
    ''' Limits are written to the fields rather than the properties, so each one does not trigger
    ''' its own recalculation. Actualizando is raised for the work and restored to its earlier value
    ''' before the single Actualizar at the end.
    ''' </summary>
    Public Sub AutoEscalar(ByVal SoloHorizontal As Boolean, Optional ByVal Simetrico As Boolean = True)
        Dim Ac As Boolean = Actualizando
        Actualizando = True
        ' Without a waveform, fixed limits 0..1000 by -5..5 are used.
        If FormaDeOnda Is Nothing Then
            _MaxX = 1000
            _MinX = 0
            _MaxY = 5
            _MinY = -5
        Else
            _MinX = FormaDeOnda.MinT
            _MaxX = FormaDeOnda.MaxT
            If Not SoloHorizontal Then
                ' The symmetric mode uses the larger of Max and -Min for both signs. Max 3.2 and
                ' Min -1.5 give 3.232 after the 1% margin, and the rounding helpers turn that into
                ' +5 and -5.
                If Simetrico Then
                    _MaxY = GetValorSuperior(CType(Math.Max(FormaDeOnda.Max, -FormaDeOnda.Min) * 1.01, Single))
                    _MinY = GetValorInferior(CType(Math.Min(FormaDeOnda.Min, -FormaDeOnda.Max) * 1.01, Single))
                Else
                    _MaxY = GetValorSuperior(FormaDeOnda.Max * 1.01)
                    _MinY = GetValorInferior(FormaDeOnda.Min * 1.01)
                End If
            End If
        End If
        ' The same rule as when the periodic cursor is shown: a period below 1/26 of the new span
        ' is reset to a quarter of it.
        If Me.CursorPeriodicoVisible Then
            If (MaxX - MinX) / 26 > PeriodoCursorPeriodico Then _PeriodoCursorPeriodico = (MaxX - MinX) / 4
        End If
        BuscarCotaExponenteX()
        BuscarCotaExponenteY()
        CalcularRectangulosDeZonas()
        Actualizando = Ac
        Actualizar()
    End Sub

    ''' <summary>
    ''' Returns the first value of the form 1, 2 or 5 times a power of ten, with exponents -5 to 5,
    ''' whose size is above x*1.1. For x = 0.42 the target is 0.462, so the result is 0.5. A
    ''' negative x takes the sign, so -0.42 gives -0.5, x = 0 gives 0.00001, and values beyond the
    ''' table give ±500000.
    ''' </summary>
    Private Function GetValorSuperior(ByVal x As Single) As Single
        Dim n As Integer
        If x >= 0 Then
            For n = -5 To 5
                If 1 * 10 ^ n > x * 1.1 Then Return CType(1 * 10 ^ n, Single)
                If 2 * 10 ^ n > x * 1.1 Then Return CType(2 * 10 ^ n, Single)
                If 5 * 10 ^ n > x * 1.1 Then Return CType(5 * 10 ^ n, Single)
            Next
            Return 500000
        Else
            For n = -5 To 5
                If 1 * 10 ^ n > x * -1.1 Then Return CType(-1 * 10 ^ n, Single)
                If 2 * 10 ^ n > x * -1.1 Then Return CType(-2 * 10 ^ n, Single)
                If 5 * 10 ^ n > x * -1.1 Then Return CType(-5 * 10 ^ n, Single)
            Next
            Return -500000
        End If
    End Function
    ''' <summary>
    ''' For negative x, returns the first of -1, -2 or -5 times a power of ten below x*1.1, so -0.42
    ''' gives -0.5. For positive x, it scans down from 5e5 for the largest such value under x*1.1,
    ''' so 0.42 gives 0.2. x = 0 finds nothing and returns 0.00001.
    ''' </summary>
    Private Function GetValorInferior(ByVal x As Single) As Single
        Dim n As Integer
        If x < 0 Then
            For n = -5 To 5
                If -1 * 10 ^ n < x * 1.1 Then Return CType(-1 * 10 ^ n, Single)
                If -2 * 10 ^ n < x * 1.1 Then Return CType(-2 * 10 ^ n, Single)
                If -5 * 10 ^ n < x * 1.1 Then Return CType(-5 * 10 ^ n, Single)
            Next
            Return -500000
        Else
            For n = 5 To -5 Step -1
                If 5 * 10 ^ n < x * 1.1 Then Return CType(5 * 10 ^ n, Single)
                If 2 * 10 ^ n < x * 1.1 Then Return CType(2 * 10 ^ n, Single)
                If 1 * 10 ^ n < x * 1.1 Then Return CType(1 * 10 ^ n, Single)
            Next
            Return 0.00001
        End If
    End Function

    Public Sub SetearZoomDelSelector()
        If SelectorVisible Then
            ' The test reduces to SelectorFin > SelectorInicio. The limits go through the
            ' properties inside BeginUpdate/EndUpdate, and the selector is then hidden because it
            ' would cover the whole new span.
            If SelectorFin > SelectorInicio + (SelectorFin - SelectorInicio) / 1000 Then
                BeginUpdate()
                MinX = SelectorInicio
                MaxX = SelectorFin
                SelectorVisible = False
                EndUpdate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Widens by the current span on each side and rounds outward, clamped to ±10000. For -1..1 the
    ''' targets are 3 and -3, which round to 5 and -5. It returns early when nothing would change,
    ''' for example when both limits are already at the clamp.
    ''' </summary>
    Public Sub ZoomMenos()
        Dim Aux As Single = MaxY - MinY
        Dim NewMax As Single = Math.Min(10000, GetValorSuperior(MaxY + Aux))
        Dim NewMin As Single = Math.Max(-10000, GetValorInferior(MinY - Aux))
        If MaxY = NewMax And MinY = NewMin Then Return
        BeginUpdate()
        MaxY = NewMax
        MinY = NewMin
        EndUpdate()
    End Sub

    ''' <summary>
    ''' Pulls each limit in by a third of the span and rounds outward again. For -5..5 the targets
    ''' are ±1.667, which round to ±2. It returns early when the result is unchanged or narrower
    ''' than 0.001.
    ''' </summary>
    Public Sub ZoomMas()
        Dim Aux As Single = MaxY - MinY
        Dim NewMax As Single = GetValorSuperior(MaxY - Aux / 3)
        Dim NewMin As Single = GetValorInferior(MinY + Aux / 3)
        If MaxY = NewMax And MinY = NewMin Then Return
        If (NewMax - NewMin < 0.001) Then Return
        BeginUpdate()
        MaxY = NewMax
        MinY = NewMin
        EndUpdate()
    End Sub

    ''' <summary>
    ''' Uses the waveform's Unidad, or "g" when there is none. FocoOnMe is cleared while the modal
    ''' scale dialog is open and set again afterwards, and the new limits are applied only when the
    ''' dialog returns OK.
    ''' </summary>
    Public Sub CambiarEscala()
        Dim Sim As String
        If FormaDeOnda Is Nothing Then
            Sim = "g"
        Else
            Sim = FormaDeOnda.Unidad
        End If
        Dim Esc As New FormEscalas(-100000, 100000, 2, MinY, MaxY, Sim)
        FocoOnMe = False
        If Esc.ShowDialog() = DialogResult.OK Then
            BeginUpdate()
            MinY = Esc.Minimo
            MaxY = Esc.Maximo
            EndUpdate()
        End If
        FocoOnMe = True
    End Sub

    ''' <summary>
    ''' Only the Y axis is recognised; every other point, including the plot, reports None.
    ''' </summary>
    Public Function GetMousePlace(ByVal X As Integer, ByVal Y As Integer) As EMousePlace
        If RecEjeY.Contains(X, Y) Then Return EMousePlace.EjeY
        Return EMousePlace.None
    End Function

    ''' <summary>
    ''' The XOR of the old and new selector rectangles leaves only the strips that changed. On 0..2
    ''' with a 400 px plot, moving from 0..0.5 to 0.1..0.6 repaints 0..20 px and 100..120 px.
    ''' Callers pass Xmin &lt;= Xmax; no ordering check is made.
    ''' </summary>
    Public Sub SetearPosicionSelector(ByVal Xmin As Single, ByVal Xmax As Single)
        Dim N As Boolean = SelectorInicio <> Xmin Or SelectorFin <> Xmax
        Dim RegSelector As New Region(New RectangleF(RecGrafico.X + RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX), RecGrafico.Y, RecGrafico.Width * (SelectorFin - SelectorInicio) / (MaxX - MinX), RecGrafico.Height))
        _SelectorFin = Xmax
        _SelectorInicio = Xmin
        RegSelector.Xor(New RectangleF(RecGrafico.X + RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX), RecGrafico.Y, RecGrafico.Width * (SelectorFin - SelectorInicio) / (MaxX - MinX), RecGrafico.Height))
        ' The table and the repaint are touched only when a bound really moved; the table area is
        ' padded by 2 px on each side.
        If N Then
            CargarDatosSelector()
            RegSelector.Union(New RectangleF(TablaSel.Rec.X - 2, TablaSel.Rec.Y - 2, TablaSel.Rec.Width + 4, TablaSel.Rec.Height + 4))
            Actualizar(RegSelector)
        End If
    End Sub

    ''' <summary>
    ''' The returned RegFDO keeps a reference to this control and reads the live tables and limits
    ''' whenever it is sized or printed.
    ''' </summary>
    Public Function GetRegionImpresion() As Dalnolix.ImpresiondeDocumentos.I_Region
        Return New RegFDO(Me)
    End Function

    ''' <summary>
    ''' The drawing order is background, axes, fill and grid, then the trace, cursors and tables
    ''' under the plot clip. Any exception is caught and not rethrown, so a failing draw leaves a
    ''' partial picture.
    ''' </summary>
    Private Sub On_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            e.Graphics.Clear(BackColor)
            DibujarEjeX(e.Graphics, RecEjeX)
            DibujarEjeY(e.Graphics, RecEjeY)
            ' The same 30 px threshold as the print path: below it only the axes are attempted.
            If RecEjeY.Height < 30 Then Return
            DibujarFondo(e.Graphics, RecGrafico)
            DibujarGrilla(e.Graphics, RecGrafico)
            Dim Clip As Region = e.Graphics.Clip
            Clip.Intersect(RecGrafico)
            e.Graphics.Clip = Clip
            DibujarFdo(e.Graphics, RecGrafico)
            DibujarCursores(e.Graphics, RecGrafico)
            DibujarTablas(e.Graphics, RecGrafico)
        Catch ex As Exception
            Dim Mensaje As String = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' The press point is kept for DoubleClick. Plot presses are passed on in plot-relative pixels,
    ''' so handlers compare them against positions measured from RecGrafico's left edge.
    ''' </summary>
    Private Sub ON_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Pmouse = New PointF(e.X, e.Y)
        If RecGrafico.Contains(e.X, e.Y) Then
            Me.MouseDownOnGrafico(e.Button, New Point(e.X - RecGrafico.X, e.Y - RecGrafico.Y), RecGrafico.Width, RecGrafico.Height)
        ElseIf RecEjeX.Contains(e.X, e.Y) Then
            RaiseEvent OnClickEjeX(e)
        ElseIf RecEjeY.Contains(e.X, e.Y) Then
            RaiseEvent OnClickEjeY(e)
        End If
    End Sub
    ''' <summary>
    ''' Every drag mode ends on any button release, wherever the pointer is, and the pointer shape
    ''' goes back to the default.
    ''' </summary>
    Private Sub ON_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ModificandoSelector = False : MoviendoCursorPeriodico = False : MoviendoCursorPrincipal = False : MoviendoCursorSecundario = False : MoviendoSelector = False : MoviendoIndicePeriodico = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Drag and hover updates happen only while the pointer is inside the plot; an active drag
    ''' resumes when the pointer comes back, until MouseUp.
    ''' </summary>
    Private Sub ON_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If RecGrafico.Contains(e.X, e.Y) Then Me.MouseMoveOnGrafico(New Point(e.X - RecGrafico.X, e.Y - RecGrafico.Y), RecGrafico.Width, RecGrafico.Height)
    End Sub
    Private Sub ON_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
    End Sub
    ''' <summary>
    ''' DoubleClick carries no coordinates, so the point from the preceding MouseDown decides
    ''' whether the Y axis was hit; the dialog flow matches CambiarEscala.
    ''' </summary>
    Private Sub FormasDeOnda_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        If RecEjeY.Contains(Pmouse) Then
            Dim Sim As String
            If FormaDeOnda Is Nothing Then
                Sim = "g"
            Else
                Sim = FormaDeOnda.Unidad
            End If
            Dim esc As New FormEscalas(-100000, 100000, 2, MinY, MaxY, Sim)
            FocoOnMe = False
            If esc.ShowDialog() = DialogResult.OK Then
                BeginUpdate()
                MinY = esc.Minimo
                MaxY = esc.Maximo
                EndUpdate()
            End If
            FocoOnMe = True
        End If
    End Sub

    ''' <summary>
    ''' Only the zones and tables are recomputed here; no repaint is requested from this handler.
    ''' </summary>
    Private Sub ON_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        CalcularRectangulosDeZonas()
    End Sub

    ''' <summary>
    ''' The Y axis width is measured with a graphics object of this control, and 10 px margins are
    ''' kept at the top and right. With Width 500, Height 300, a 70 px axis and a 40 px X axis, the
    ''' plot becomes (70,10,420,250). The tables are then re-anchored to the plot's right edge.
    ''' </summary>
    Private Sub CalcularRectangulosDeZonas()
        Dim AltoEjeX As Single = GetAltoEjeX()
        Dim AnchoEjeY As Single
        Using gr As Graphics = CreateGraphics()
            AnchoEjeY = GetAnchoEjeY(gr)
        End Using
        RecEjeX = New RectangleF(AnchoEjeY, Height - AltoEjeX, Width - AnchoEjeY - 10, AltoEjeX)
        RecEjeY = New RectangleF(0, 10, AnchoEjeY, Height - AltoEjeX - 10)
        RecGrafico = New RectangleF(AnchoEjeY, 10, Width - AnchoEjeY - 10, RecEjeY.Height)
        PosicionarTablas()
    End Sub
    '###########################
    '#### EJE DE LAS Y  ########
    '###########################

    Private Sub DibujarEjeY(ByVal G As Graphics, ByVal R As RectangleF)
        ' The legend is drawn rotated so it reads bottom to top, centred vertically, and is
        ' skipped when taller than the axis. The numbers follow, right aligned to the axis width
        ' that is left once the legend column is removed.
        If R.Height < 30 Then Return
        Dim C As Color = Preferencia.ColorFuente
        Dim H As Single = R.Height
        Dim W As Single = R.Width
        Dim x As Single = R.X
        Dim y As Single = R.Y
        Dim Sep As SizeF = G.MeasureString("A1", Preferencia.Fuente) ' Como son todos caracteres simples el espacio es fijo
        Dim Brush As New SolidBrush(C)
        Dim VarY As Single = (MaxY - MinY) / Preferencia.DivisionesY
        Dim SepDivY As Single = H / Preferencia.DivisionesY

        '   [1]  Dibujo la leyenda

        Dim StrtoMeasure As SizeF = G.MeasureString(LeyendaY, Preferencia.Fuente)
        ' This matrix turns the text's x direction upward; the offset puts the string start at the
        ' bottom of a span centred in R, 3 px from the left edge.
        G.Transform = New Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - StrtoMeasure.Width) / 2 + StrtoMeasure.Width)
        If R.Height > StrtoMeasure.Width Then G.DrawString(_LeyendaY, Preferencia.Fuente, Brush, 0, 0)
        W -= StrtoMeasure.Height + 3
        x += StrtoMeasure.Height
        SepDivY = H / Preferencia.DivisionesY

        '   [2]  Dibujo las divisiones

        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, x, y)
        StrtoMeasure = G.MeasureString("A01", Preferencia.Fuente)
        ' When there is not even room for two label rows, only the legend is drawn and the
        ' transform is reset.
        If H < StrtoMeasure.Height * 2 Then
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Return
        End If
        Dim Msg As String = GetTextoY(CType(MaxY, Decimal))
        G.DrawString(Msg, Preferencia.Fuente, Brush, W - G.MeasureString(Msg, Preferencia.Fuente).Width, 0)
        Msg = GetTextoY(CType(MinY, Decimal))
        StrtoMeasure = G.MeasureString(Msg, Preferencia.Fuente)
        G.DrawString(Msg, Preferencia.Fuente, Brush, W - StrtoMeasure.Width, H - StrtoMeasure.Height)
        ' The division count starts at the preference and drops until each label, spaced at 1.2
        ' times its height, fits. For a 200 px axis, 15 px labels and 20 divisions, 11 remain,
        ' since 11*18 = 198.
        DivYDibujadas = Preferencia.DivisionesY
        Do While DivYDibujadas > 1 And DivYDibujadas * StrtoMeasure.Height * 1.2 > H
            DivYDibujadas -= 1
            VarY = (MaxY - MinY) / DivYDibujadas
            SepDivY = H / DivYDibujadas
        Loop
        ' Only the interior labels remain, because the top and bottom values were already drawn;
        ' each one is centred vertically on its division line.
        For n As Integer = 1 To DivYDibujadas - 1
            Msg = GetTextoY(CType(MaxY - VarY * n, Decimal))
            StrtoMeasure = G.MeasureString(Msg, Preferencia.Fuente)
            G.DrawString(Msg, Preferencia.Fuente, Brush, W - StrtoMeasure.Width, n * SepDivY - StrtoMeasure.Height / 2)
        Next
        'Se reinicia la transformacion
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub
    ''' <summary>
    ''' Checks the widest label for every division count from 1 to DivisionesY, because DibujarEjeY
    ''' may draw fewer divisions than the preference. It then adds one text height for the rotated
    ''' legend and 20 px of margin.
    ''' </summary>
    Private Function GetAnchoEjeY(ByVal G As Graphics) As Single
        Dim n As Integer = Preferencia.DivisionesY
        Dim m As Integer
        Dim MaxAnchoEjeY As Single = 0
        Dim Msg As String

        Dim LocSep As SizeF = G.MeasureString("A1", Preferencia.Fuente) ' Para separar dos divisiones

        For n = 1 To Preferencia.DivisionesY
            For m = 0 To n
                Msg = GetTextoY(CType(MaxY - (MaxY - MinY) * (m / n), Decimal))
                MaxAnchoEjeY = Math.Max(MaxAnchoEjeY, G.MeasureString(Msg, Preferencia.Fuente).Width)
            Next
        Next
        MaxAnchoEjeY += LocSep.Height + 20 ' Para dejar espacio entre el dibujo y los bordes izquierdos 
        Return MaxAnchoEjeY
    End Function

    ''' <summary>
    ''' Picks the smallest power of ten from 1e-8 to 1e8 that is above one division step. For -1..1
    ''' with 10 divisions the step is 0.2, so the result is 1.
    ''' </summary>
    Private Sub BuscarCotaExponenteY()
        Dim Delta As Object = (MaxY - MinY) / Preferencia.DivisionesY
        For n As Integer = -8 To 8
            CotaExponenteY = 10 ^ n
            If CotaExponenteY > Math.Abs(Delta) Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Rounds to a hundredth of CotaExponenteY. With a step of 0.001, the value 0.0012345 becomes
    ''' 1.2345, then 1.23, then 0.00123.
    ''' </summary>
    Private Function GetTextoY(ByVal Valor As Decimal) As String
        Valor = CType(Valor / CotaExponenteY, Decimal)
        Valor = Math.Round(Valor, 2)
        Valor = CType(Valor * CotaExponenteY, Decimal)
        Return Valor.ToString("")
    End Function

    '###########################
    '# EJE DE LAS X    ####################
    '###########################
    Private Function GetAltoEjeX() As Single
        ' Room for two text rows, values above and legend below, plus 10 px.
        Return Preferencia.Fuente.Height * 2 + 10
    End Function

    ''' <summary>
    ''' The legend and RMS text go on the lower row, and the values on the upper row. MinX is drawn
    ''' at the left and MaxX right aligned, and the method stops if those two would overlap. The
    ''' interior labels are then fitted into the gap between them.
    ''' </summary>
    Private Sub DibujarEjeX(ByVal G As Graphics, ByVal R As RectangleF)
        If R.Height + 5 < GetAltoEjeX() Then Return
        Dim C As Color = Preferencia.ColorFuente
        Dim Brush As New SolidBrush(C)
        Dim SizeMeditions As System.Drawing.SizeF
        G.Transform.Reset()
        SizeMeditions = G.MeasureString(LeyendaX, Preferencia.Fuente)
        If R.Width > SizeMeditions.Width Then
            G.DrawString(LeyendaX, Preferencia.Fuente, Brush, R.X + (R.Width - SizeMeditions.Width) / 2, R.Y + SizeMeditions.Height + 2)
            ' ------> Leyenda Rms
            If Not FormaDeOnda Is Nothing Then
                Dim PosRMSTotal As Single = R.X + (R.Width + SizeMeditions.Width) / 2
                SizeMeditions = G.MeasureString(_LeyendaRMSTOTAL + "  = " + FormaDeOnda.GetStrRmsTotal, Preferencia.Fuente)
                If R.Right - SizeMeditions.Width > PosRMSTotal Then G.DrawString(_LeyendaRMSTOTAL + " = " + FormaDeOnda.GetStrRmsTotal, Preferencia.Fuente, Brush, R.Right - SizeMeditions.Width, R.Y + SizeMeditions.Height + 2)
            End If
            ' ------> Fin Leyenda Rms
        End If

        Dim UltDelMedio As Integer
        Dim SepDivX As Single
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)
        Dim StrMinX As String = GetTextoX(CType(MinX, Decimal))
        Dim StrMaxX As String = GetTextoX(CType(MaxX, Decimal))
        SizeMeditions = G.MeasureString(StrMinX.ToString(), Preferencia.Fuente)
        Dim MedPrimerValor As Single = SizeMeditions.Width
        SizeMeditions = G.MeasureString(StrMaxX.ToString(), Preferencia.Fuente)
        Dim PrimerValorDelMedio As Single = R.Width - SizeMeditions.Width
        ' When the end labels overlap, no interior labels are drawn and the transform stays
        ' translated to R.
        If PrimerValorDelMedio - MedPrimerValor < 0 Then Return
        G.DrawString(StrMinX.ToString(), Preferencia.Fuente, Brush, 0, 0)
        G.DrawString(StrMaxX.ToString(), Preferencia.Fuente, Brush, PrimerValorDelMedio, 0)
        SizeMeditions = G.MeasureString("123.45", Preferencia.Fuente)
        UltDelMedio = Preferencia.DivisionesX - 1

        ' Shrinks the interior label count until the sample width "123.45" times 1.05 fits. With a
        ' 380 px gap, a 40 px sample and 10 divisions, 9 fit (9*42 = 378), so the span is split
        ' into 10 parts with labels every 40 px.
        Do While UltDelMedio > 1 And PrimerValorDelMedio - MedPrimerValor < SizeMeditions.Width * 1.05 * UltDelMedio
            UltDelMedio -= 1
        Loop

        If UltDelMedio >= 1 Then
            If UltDelMedio > Preferencia.DivisionesX Then UltDelMedio = Preferencia.DivisionesX
            UltDelMedio += 1
            For n As Integer = 1 To UltDelMedio - 1
                Dim StrValor As String = GetTextoX(CType(MinX + n * (MaxX - MinX) / UltDelMedio, Decimal))
                SizeMeditions = G.MeasureString(StrValor, Preferencia.Fuente)
                Dim SepValorEnEjeX As Single = SizeMeditions.Width
                SepDivX = n * R.Width / UltDelMedio
                Dim PosiX As Integer = CType(SepDivX - SepValorEnEjeX / 2, Integer)
                ' A label is drawn only if it clears both end labels; otherwise that position
                ' stays empty.
                If PosiX > MedPrimerValor And PosiX + SepValorEnEjeX < PrimerValorDelMedio Then
                    G.DrawString(StrValor, Preferencia.Fuente, Brush, PosiX, 0)
                End If
            Next
        End If
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub
    Private Sub BuscarCotaExponenteX()
        ' Uses half a division as the step, so X labels round more finely than Y labels. For 0..2
        ' with 10 divisions the step is 0.1, the power found is 1, and labels round to 0.01.
        Dim Delta As Single = (MaxX - MinX) / (2 * Preferencia.DivisionesX)
        'Buscamos una cota inferior para el delta de division
        For n As Integer = -8 To 8
            CotaExponenteF = 10 ^ n
            If CotaExponenteF > Math.Abs(Delta) Then Exit For
        Next
    End Sub
    Private Function GetTextoX(ByVal Valor As Decimal) As String
        Valor = CType(Valor / CotaExponenteF, Decimal)
        Valor = Math.Round(Valor, 2)
        Valor = CType(Valor * CotaExponenteF, Decimal)
        Return Valor.ToString("")
    End Function
    ' FIN SECCION X


    Private Sub DibujarFondo(ByVal G As Graphics, ByVal R As RectangleF)
        ' The clip is narrowed to R while filling, so the selector band cannot cross the axes, and
        ' the previous clip is put back afterwards.
        Dim ClipAnterior As Region = G.Clip.Clone
        Dim ClipPosterior As Region = ClipAnterior.Clone()
        ClipAnterior.Intersect(R)
        G.Clip = ClipAnterior

        'Se dibuja el Fondo
        G.FillRectangle(New SolidBrush(Preferencia.ColorFondoInterior), R)

        'Fondo del Selector
        If SelectorVisible Then
            ' The band is placed from fractions of the span. On 0..2 with a 400 px plot, a
            ' selector at 0.5..1 starts 100 px in and is 100 px wide.
            Dim xi As Single = (SelectorInicio - MinX) / (MaxX - MinX)
            Dim xf As Single = (SelectorFin - MinX) / (MaxX - MinX)
            G.FillRectangle(New SolidBrush(Preferencia.ColorZoom), R.X + xi * R.Width, R.Y, (xf - xi) * R.Width, R.Height)
        End If

        'Se restablece la salida de la region efectiva de dibujo. 
        G.Clip = ClipPosterior
    End Sub

    ''' <summary>
    ''' The Y axis is flipped with its origin at the bottom left. Horizontal lines use the
    ''' DivYDibujadas left by DibujarEjeY, so the Y axis must be drawn first. The top line is
    ''' covered by the border rectangle drawn last.
    ''' </summary>
    Private Sub DibujarGrilla(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        Dim Lapiz As New Pen(Preferencia.ColorGrilla, 0.2)
        Lapiz.DashStyle = Drawing2D.DashStyle.Solid
        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)

        Dim n As Integer
        Dim SepX As Single
        Dim SepY As Single

        'se grafica la division en la coordenada y
        SepY = R.Height / DivYDibujadas
        For n = 0 To DivYDibujadas - 1
            SepX = n * SepY
            G.DrawLine(Lapiz, 0, SepX, R.Width, SepX)
        Next

        'se grafica la division en la coordenada x
        SepY = R.Width / Preferencia.DivisionesX
        For n = 0 To Preferencia.DivisionesX - 1
            SepX = n * R.Width / Preferencia.DivisionesX
            G.DrawLine(Lapiz, SepX, 0, SepX, R.Height)
        Next

        'Se grafica el Cuadro Borde de los Ejes
        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        Lapiz.Color = Preferencia.ColorEjes
        Lapiz.Width = 1
        G.DrawRectangle(Lapiz, R.X, R.Y, R.Width, R.Height)
    End Sub


    ''' <summary>
    ''' Nothing is drawn with no waveform, no samples, or a zero Y range. The transform flips Y with
    ''' its origin one pixel above R's bottom edge, so GetPuntos works in upward coordinates inside
    ''' R.
    ''' </summary>
    Private Sub DibujarFdo(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        If FormaDeOnda Is Nothing Then Return
        If FormaDeOnda.Muestras Is Nothing Then Return
        If MaxY - MinY = 0 Then Return

        'Se cambia el origen del sistema de coordenadas
        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        'Se crea el objeto de Trazado a Utilizar...
        Dim Dibujador1 As New Pen(Preferencia.ColorFdoSeleccionada, AnchoFDO)

        Dim Puntos() As PointF = FormaDeOnda.GetPuntos(MinX, MaxX, R, MinY, MaxY)

        If Not Puntos Is Nothing Then
            If Impresion Then ' Dibujo la forma de onda en la impresion con trazo muy fino
                ' Print output always uses a 0.1 px line with anti-aliasing and ignores AnchoFDO,
                ' Smoothing and DibujarLineaPorLinea.
                Dibujador1.Width = 0.1
                G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                G.DrawLines(Dibujador1, Puntos)
                G.SmoothingMode = Drawing2D.SmoothingMode.Default
            Else ' Dibujo normal
                If Smoothing Then G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                Dim n As Integer
                If DibujarLineaPorLinea Then
                    'Línea por línea
                    For n = 0 To Puntos.Length - 2
                        G.DrawLine(Dibujador1, Puntos(n), Puntos(n + 1))
                    Next
                Else
                    G.DrawLines(Dibujador1, Puntos)
                End If
                If Smoothing Then G.SmoothingMode = Drawing2D.SmoothingMode.Default

                'Cuando hay pocos puntos, dibujo puntos gruesos donde debería estar cada punto del trazo
                If Puntos.Length * 5 < RecGrafico.Width Then
                    ' Dots are added only when there is less than one point per 5 px of plot
                    ' width, so a 500 px plot shows them below 100 points. Each dot is a 4 px
                    ' circle centred on its sample.
                    G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim BrochaPunto As New SolidBrush(Dibujador1.Color)
                    For n = 0 To Puntos.Length - 1
                        G.FillEllipse(BrochaPunto, Puntos(n).X - 2, Puntos(n).Y - 2, 4, 4)
                    Next
                    BrochaPunto.Dispose()
                    G.SmoothingMode = Drawing2D.SmoothingMode.Default
                End If
            End If
        End If
    End Sub

    Private Sub DibujarCursores(ByVal G As Graphics, ByVal R As RectangleF)
        If CursorPeriodicoVisible Then 'Debe dibujarse primero porque  se solapa con el principal
            Dim i As Single = CursorPeriodico
            ' The chain runs from CursorPeriodico every PeriodoCursorPeriodico up to MaxX. A start
            ' of 0.2, a period of 0.5 and MaxX 2 give lines at 0.2, 0.7, 1.2 and 1.7, and only the
            ' first uses the main periodic style.
            If i < MaxX Then
                DibujarCursor(i, Preferencia.ColorCursorPeriodico, Preferencia.EstiloCursorPeriodico, R, G)
                i += PeriodoCursorPeriodico

                Do While i < MaxX
                    DibujarCursor(i, Preferencia.ColorCursorPeriodico, Preferencia.EstiloCursorPeriodicoSec, R, G)
                    i += PeriodoCursorPeriodico
                Loop
            End If
        End If
        If CursorSecundarioVisible Then DibujarCursor(CursorSecundario, Preferencia.ColorCursorSecundario, Preferencia.EstiloCursorSecundario, R, G)
        If CursorPrincipalVisible Then DibujarCursor(Me.CursorPrincipal, Preferencia.ColorCursorPrincipal, Preferencia.EstiloCursorPrincipal, R, G)
    End Sub

    ''' <summary>
    ''' Maps the time to a pixel inside R, so on 0..2 in 400 px the time 1.5 lands at 300. The line
    ''' is drawn only when that pixel lies within R. An X mark 3 px to each side goes on the trace
    ''' when GetPuntoCursor sets its flag.
    ''' </summary>
    Private Sub DibujarCursor(ByVal Valor As Single, ByVal C As Color, ByVal Estilo As Drawing2D.DashStyle, _
                    ByVal R As RectangleF, ByVal G As Graphics)
        G.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)
        Dim Lapiz As New Pen(C, 0.5)
        Dim D As Integer = 3
        Lapiz.DashStyle = Estilo
        Dim PosicionEnPantalla As Single = (Valor - MinX) * R.Width / (MaxX - MinX)
        Dim x As Boolean
        If (PosicionEnPantalla >= 0 And PosicionEnPantalla <= R.Width) Then

            G.DrawLine(Lapiz, PosicionEnPantalla, 0, PosicionEnPantalla, R.Height)
            If FormaDeOnda Is Nothing Then Return
            Dim Centro As PointF = FormaDeOnda.GetPuntoCursor(x, MinX, MaxX, R, Valor, MinY, MaxY)
            Lapiz.Width = 1
            G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            If x Then

                G.DrawLine(Lapiz, Centro.X - D, Centro.Y - D, Centro.X + D, Centro.Y + D)
                G.DrawLine(Lapiz, Centro.X - D, Centro.Y + D, Centro.X + D, Centro.Y - D)
            End If
            G.SmoothingMode = Drawing2D.SmoothingMode.Default
        End If

        G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' Each table skips itself while its rectangle height is 0, which is how hidden or empty tables
    ''' stay off screen.
    ''' </summary>
    Private Sub DibujarTablas(ByVal G As Graphics, ByVal R As RectangleF)
        TablaRef.Dibujar(G)
        TablaCur.Dibujar(G)
        TablaSel.Dibujar(G)
        TablaPer.Dibujar(G)
    End Sub


    ''' <summary>
    ''' Drag modes: MouseDownOnGrafico sets at most one of them before exiting, MouseMoveOnGrafico
    ''' acts on it, and ON_MouseUp clears them all.
    ''' </summary>
    Private MoviendoCursorPrincipal As Boolean = False
    Private MoviendoCursorSecundario As Boolean = False
    Private MoviendoCursorPeriodico As Boolean = False
    Private MoviendoIndicePeriodico As Boolean = False
    Private MoviendoSelector As Boolean = False
    Private ModificandoSelector As Boolean = False
    ''' <summary>
    ''' Pixel distance between the press and the selector's left edge, so a moved selector keeps the
    ''' pointer at the same place inside it.
    ''' </summary>
    Private DiferenciaClickEnSelector As Single
    ''' <summary>
    ''' Pixel position of the selector edge that stays fixed while the other edge is dragged.
    ''' </summary>
    Private PuntoSelectorFijo As Single
    ''' <summary>
    ''' Which line of the periodic chain was grabbed: 0 is the start line, and k &gt; 0 is the k-th
    ''' line after it.
    ''' </summary>
    Private IndicePeriodo As Integer

    ''' <summary>
    ''' Converts pixels to time as MinX + P.X * span / Ancho, so 100 px on a 400 px plot showing
    ''' 0..2 is 0.5. Without a drag, it only changes the pointer shape, testing in order principal,
    ''' secondary, periodic lines, selector edges, then selector body, with a 3 px tolerance.
    ''' </summary>
    Private Sub MouseMoveOnGrafico(ByVal P As System.Drawing.Point, ByVal Ancho As Integer, ByVal Alto As Integer)

        If MoviendoCursorPrincipal Then
            CursorPrincipal = CType(MinX + P.X * (MaxX - MinX) / Ancho, Single)
            Cursor.Current = Cursors.VSplit
        ElseIf MoviendoCursorSecundario Then
            CursorSecundario = CType(MinX + P.X * (MaxX - MinX) / Ancho, Single)
            Cursor.Current = Cursors.VSplit
        ElseIf MoviendoCursorPeriodico Then
            CursorPeriodico = CType(MinX + P.X * (MaxX - MinX) / Ancho, Single)
            Cursor.Current = Cursors.VSplit
        ElseIf MoviendoIndicePeriodico Then
            Dim Periodo As Single = MinX + P.X * (MaxX - MinX) / Ancho
            If Periodo > 1.01 * CursorPeriodico And (Periodo - CursorPeriodico) / IndicePeriodo > (MaxX - MinX) / 25 Then
                PeriodoCursorPeriodico = (Periodo - CursorPeriodico) / IndicePeriodo
                Cursor.Current = Cursors.VSplit
            End If
        ElseIf ModificandoSelector Then
            ' Nothing changes until the pointer is more than 1% of the width from the fixed edge.
            ' With the fixed edge at 300 px, the pointer at 100 px, 400 px width and span 0..2,
            ' the selector becomes 0.5..1.5 whichever side moved.
            If Math.Abs(PuntoSelectorFijo - P.X) / RecGrafico.Width > 0.01 Then
                Dim x1 As Single, x2 As Single
                x1 = Math.Min(PuntoSelectorFijo, P.X) / RecGrafico.Width
                x1 = x1 * (MaxX - MinX) + MinX
                x2 = Math.Abs(PuntoSelectorFijo - P.X) / RecGrafico.Width
                x2 = x2 * (MaxX - MinX) + x1
                SetearPosicionSelector(x1, x2)
                RaiseEvent OnSelectorMoved()
            End If
            Cursor.Current = Cursors.VSplit
        ElseIf MoviendoSelector Then
            ' The selector keeps its width. The left clamp is applied first and the right clamp
            ' second, so a selector wider than the span ends up aligned to MaxX.
            Dim x As Single = MinX + (MaxX - MinX) * (P.X - DiferenciaClickEnSelector) / Ancho
            x = Math.Max(x, MinX)
            If x + SelectorFin - SelectorInicio > MaxX Then
                x = MaxX - (SelectorFin - SelectorInicio)
            End If
            SetearPosicionSelector(x, x + SelectorFin - SelectorInicio)
            RaiseEvent OnSelectorMoved()
            Cursor.Current = Cursors.SizeAll
        Else
            'Detecto si el Mouse está POSICIONADO en alguno de los cursores o Selector
            If CursorPrincipalVisible AndAlso Math.Abs(P.X - Ancho * (CursorPrincipal - MinX) / (MaxX - MinX)) < 3 Then
                Cursor.Current = Cursors.VSplit
                Exit Sub
            End If
            If CursorSecundarioVisible AndAlso Math.Abs(P.X - Ancho * (CursorSecundario - MinX) / (MaxX - MinX)) < 3 Then
                Cursor.Current = Cursors.VSplit
                Exit Sub
            End If
            If CursorPeriodicoVisible Then
                Dim Pos As Single = CursorPeriodico
                Do While Pos < MaxX
                    If Math.Abs(P.X - Ancho * (Pos - MinX) / (MaxX - MinX)) < 3 Then
                        Cursor.Current = Cursors.VSplit
                        Exit Sub
                    End If
                    Pos += PeriodoCursorPeriodico
                Loop
            End If
            ' Edges take priority over the body, so a click within 3 px of an edge resizes instead
            ' of moving the selector.
            If SelectorVisible Then
                If Math.Abs(P.X - RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX)) < 3 Then 'Le Doy unas milesimas al selector
                    Cursor.Current = Cursors.VSplit
                    Exit Sub
                ElseIf Math.Abs(P.X - RecGrafico.Width * (SelectorFin - MinX) / (MaxX - MinX)) < 3 Then
                    Cursor.Current = Cursors.VSplit
                    Exit Sub
                ElseIf P.X > RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX) And P.X < RecGrafico.Width * (SelectorFin - MinX) / (MaxX - MinX) Then
                    Cursor.Current = Cursors.SizeAll
                    Exit Sub
                End If
            End If
            ' Sets the control's Cursor property, not Cursor.Current, so the default shape stays
            ' until a later hover changes it.
            Cursor = Cursors.Default
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only the left button acts. Hit tests run in the same order and with the same 3 px tolerance
    ''' as the hover code. A press that hits nothing moves the first visible cursor kind, principal
    ''' before secondary before periodic, to the clicked time without starting a drag.
    ''' </summary>
    Private Sub MouseDownOnGrafico(ByVal B As System.Windows.Forms.MouseButtons, ByVal P As Point, ByVal Ancho As Integer, ByVal Alto As Integer)
        If B <> MouseButtons.Left Then Exit Sub

        'Detecto si el Mouse está POSICIONADO en alguno de los cursores o Selector
        If CursorPrincipalVisible AndAlso Math.Abs(P.X - Ancho * (CursorPrincipal - MinX) / (MaxX - MinX)) < 3 Then
            MoviendoCursorPrincipal = True
            Exit Sub
        End If
        If CursorSecundarioVisible AndAlso Math.Abs(P.X - Ancho * (CursorSecundario - MinX) / (MaxX - MinX)) < 3 Then
            MoviendoCursorSecundario = True
            Exit Sub
        End If
        If CursorPeriodicoVisible Then 'Redibujar los periódicos también
            Dim Pos As Single = CursorPeriodico
            ' Counts the chain lines as they are tested, so on a hit IndicePeriodo holds which
            ' line was grabbed.
            IndicePeriodo = 0
            Do While Pos < MaxX
                If Math.Abs(P.X - Ancho * (Pos - MinX) / (MaxX - MinX)) < 3 Then
                    MoviendoCursorPeriodico = IndicePeriodo = 0
                    MoviendoIndicePeriodico = IndicePeriodo > 0
                    Exit Sub
                End If
                Pos += PeriodoCursorPeriodico
                IndicePeriodo += 1
            Loop
        End If
        If SelectorVisible Then
            ' Grabbing the start edge makes the end edge the fixed point, and grabbing the end
            ' makes the start fixed.
            If Math.Abs(P.X - RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX)) < 3 Then
                ModificandoSelector = True
                PuntoSelectorFijo = RecGrafico.Width * (SelectorFin - MinX) / (MaxX - MinX)
                Exit Sub
            ElseIf Math.Abs(P.X - RecGrafico.Width * (SelectorFin - MinX) / (MaxX - MinX)) < 3 Then
                ModificandoSelector = True
                PuntoSelectorFijo = RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX)
                Exit Sub
            ElseIf P.X > RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX) And P.X < RecGrafico.Width * (SelectorFin - MinX) / (MaxX - MinX) Then
                Cursor.Current = Cursors.SizeAll
                MoviendoSelector = True
                ' The offset is stored in pixels so the moved selector stays under the pointer at
                ' the point where it was grabbed.
                DiferenciaClickEnSelector = P.X - RecGrafico.Width * (SelectorInicio - MinX) / (MaxX - MinX)
                Exit Sub
            End If
        End If

        'Sino está posicionado en cursor o Selector, veo cual dibujar.
        If CursorPrincipalVisible Then
            CursorPrincipal = CType(MinX + P.X * (MaxX - MinX) / Ancho, Single)
        ElseIf CursorSecundarioVisible Then
            CursorSecundario = CType(MinX + P.X * (MaxX - MinX) / Ancho, Single)
        ElseIf CursorPeriodicoVisible Then
            CursorPeriodico = CType(MinX + P.X * (MaxX - MinX) / Ancho, Single)
        End If
    End Sub

    ''' <summary>
    ''' T_TeclaApretada steps the cursor repeatedly while a key is held; T_Antirebote decides
    ''' whether the press lasted long enough to start that.
    ''' </summary>
    Private WithEvents T_TeclaApretada As New Timer
    Private WithEvents T_Antirebote As New Timer

    Private Sub Controles_KeyUp(ByVal Letra As System.Windows.Forms.Keys) Handles Me.On_KeyUp
        ' Up and Down zoom the Y axis. For the other keys, a release while auto-repeat is running
        ' only stops it, and a short tap moves the cursor one step.
        If Letra = Keys.Up Then
            ZoomMas()
        ElseIf Letra = Keys.Down Then
            ZoomMenos()
        ElseIf Not FormaDeOnda Is Nothing Then
            ' Disarming here means a release within 200 ms never starts auto-repeat, so the key
            ' counts as a single tap.
            T_Antirebote.Enabled = False
            If T_TeclaApretada.Enabled Then
                T_TeclaApretada.Enabled = False
            Else
                ' Tap steps: Left and Right move 1/50 of the span, 6 and 8 move 1/500, F and H
                ' move 1/50000. For span 2 these are 0.04, 0.004 and 0.00004. Unmapped keys give a
                ' zero step.
                Dim PasoGrande As Single = (MaxX - MinX) / 50
                Dim PasoMedio As Single = PasoGrande / 10
                Dim PasoFino As Single = PasoMedio / 100
                Dim Desplazamiento As Single = 0
                If Letra = Keys.D6 Then
                    Desplazamiento = -PasoMedio
                ElseIf Letra = Keys.Left Then
                    Desplazamiento = -PasoGrande
                ElseIf Letra = Keys.D8 Then
                    Desplazamiento = PasoMedio
                ElseIf Letra = Keys.Right Then
                    Desplazamiento = PasoGrande
                ElseIf Letra = Keys.H Then
                    Desplazamiento = PasoFino
                ElseIf Letra = Keys.F Then
                    Desplazamiento = -PasoFino
                End If
                ' Only the first visible cursor kind moves, and its time is clamped at 0, not at
                ' MinX.
                If CursorPrincipalVisible Then
                    CursorPrincipal = Math.Max(0, CursorPrincipal + Desplazamiento)
                ElseIf CursorSecundarioVisible Then
                    CursorSecundario = Math.Max(0, CursorSecundario + Desplazamiento)
                ElseIf CursorPeriodicoVisible Then

                    CursorPeriodico = Math.Max(0, CursorPeriodico + Desplazamiento)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignored while auto-repeat is running. A mapped key chooses Factor and arms T_Antirebote, and
    ''' the repeat interval goes back to 10 ms for the first tick. Unmapped keys leave Factor at its
    ''' last value.
    ''' </summary>
    Private Sub Controles_KeyDown(ByVal Letra As System.Windows.Forms.Keys) Handles Me.On_KeyDown
        If Not T_TeclaApretada.Enabled Then
            T_TeclaApretada.Interval = 10
            If Letra = Keys.Left Then
                Factor = -10
                T_Antirebote.Enabled = True
            ElseIf Letra = Keys.Right Then
                Factor = 10
                T_Antirebote.Enabled = True
            ElseIf Letra = Keys.D6 Then
                Factor = -1
                T_Antirebote.Enabled = True
            ElseIf Letra = Keys.D8 Then
                Factor = 1
                T_Antirebote.Enabled = True
            ElseIf Letra = Keys.F Then
                Factor = -0.1
                T_Antirebote.Enabled = True
            ElseIf Letra = Keys.H Then
                Factor = 0.1
                T_Antirebote.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Step multiplier chosen by Controles_KeyDown: ±10 for arrows, ±1 for 6/8, ±0.1 for F/H.
    ''' </summary>
    Private Factor As Single = 1

    ''' <summary>
    ''' Each tick moves by span/200 times Factor. After the first tick the interval becomes 80 ms
    ''' for arrows and 30 ms for 6/8, so on 0..2 an arrow steps 0.1 every 80 ms. F/H keep the 10 ms
    ''' interval and step a tenth of one sample spacing.
    ''' </summary>
    Private Sub T_TeclaApretada_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_TeclaApretada.Tick
        If FormaDeOnda Is Nothing Then Exit Sub
        Dim Delta As Single = (MaxX - MinX) / 200
        If Math.Abs(Factor) = 10 Then
            T_TeclaApretada.Interval = 80
        ElseIf Math.Abs(Factor) = 1 Then
            T_TeclaApretada.Interval = 30
        Else
            ' One sample spacing is the waveform duration over the sample count; 1 s with 1000
            ' samples gives a Delta of 0.0001, and with Factor 0.1 that is 0.00001 per tick.
            Delta = (FormaDeOnda.MaxT - FormaDeOnda.MinT) / FormaDeOnda.Muestras.Length / 10
        End If
        If CursorPrincipalVisible Then
            CursorPrincipal = Math.Max(0, CursorPrincipal + Delta * Factor)
        ElseIf CursorSecundarioVisible Then
            CursorSecundario = Math.Max(0, CursorSecundario + Delta * Factor)
        ElseIf CursorPeriodicoVisible Then
            CursorPeriodico = Math.Max(0, CursorPeriodico + Delta * Factor)
        End If
    End Sub

    ''' <summary>
    ''' Runs only if the key was still down after the debounce interval, because KeyUp disables this
    ''' timer first; it starts repeating and disarms itself.
    ''' </summary>
    Private Sub T_Antirebote_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Antirebote.Tick
        T_TeclaApretada.Enabled = True
        T_Antirebote.Enabled = False
    End Sub

    ''' <summary>
    ''' Without a waveform, only the title is set and the rows stay empty, so the table measures as
    ''' zero. Otherwise there is one row with the waveform's Path and Nombre, and the text uses the
    ''' trace colour.
    ''' </summary>
    Private Sub CargarDatosReferencia()
        TablaRef.Textos.Clear()
        TablaRef.Titulo = _LeyendaFORMADEONDA
        If Me.FormaDeOnda Is Nothing Then
            Return
        Else
            TablaRef.Visibles = New Boolean() {True, True}
            TablaRef.Textos.Add(New String() {FormaDeOnda.Path, FormaDeOnda.Nombre})
        End If
        TablaRef.Color = Preferencia.ColorFdoSeleccionada
    End Sub

    ''' <summary>
    ''' Rows are a header, then Ppal and Sec for each visible cursor, then Dif and Frec when both
    ''' are shown. A sample index of -1 from GetIndice leaves "-" as the value. With both cursors
    ''' hidden, the rectangle is zeroed so the table disappears until PosicionarTablas runs.
    ''' </summary>
    Private Sub CargarDatosCursores()
        Dim NCp As Integer = -1
        Dim NCs As Integer = -1
        TablaCur.Textos.Clear()

        If CursorSecundarioVisible Or CursorPrincipalVisible Then
            TablaCur.Titulo = _LeyendaCURSORES
        Else
            TablaCur.Rec = New Rectangle(0, 0, 0, 0)
            Exit Sub
        End If
        TablaCur.Visibles = New Boolean() {True, True, True}
        TablaCur.Textos.Add(New String() {"", "T - " + _Leyendaseg, _LeyendaValor})
        Dim A As String()
        If CursorPrincipalVisible Then
            A = New String() {_LeyendaPpal, System.Math.Round(CursorPrincipal, 2).ToString, "-"}
            If Not FormaDeOnda Is Nothing Then NCp = FormaDeOnda.GetIndice(CursorPrincipal)
            If NCp <> -1 Then A(2) = System.Math.Round(FormaDeOnda.Muestras(NCp), FormaDeOnda.DigitosSignificativos).ToString()
            TablaCur.Textos.Add(A)
        End If
        If CursorSecundarioVisible Then
            A = New String() {_LeyendaSec, System.Math.Round(CursorSecundario, 2).ToString, "-"}
            If Not FormaDeOnda Is Nothing Then NCs = FormaDeOnda.GetIndice(CursorSecundario)
            If NCs <> -1 Then A(2) = System.Math.Round(FormaDeOnda.Muestras(NCs), FormaDeOnda.DigitosSignificativos).ToString()
            TablaCur.Textos.Add(A)
        End If
        If CursorSecundarioVisible And CursorPrincipalVisible Then
            A = New String() {_LeyendaDif, System.Math.Round(CursorPrincipal - CursorSecundario, 2).ToString, "-"}
            If NCs <> -1 And NCp <> -1 Then A(2) = System.Math.Round(FormaDeOnda.Muestras(NCp) - FormaDeOnda.Muestras(NCs), FormaDeOnda.DigitosSignificativos).ToString()
            TablaCur.Textos.Add(A)
            A = New String() {_LeyendaFrec, "", ""}
            ' The frequency is 1 over the cursor gap: cursors at 1.0 and 1.25 give 4 Hz or 240
            ' CPM. Gaps under 1e-6 leave the cell blank, so there is no division by zero.
            If Math.Abs(CursorPrincipal - CursorSecundario) > 0.000001 Then
                If EnHz Then
                    A(1) = System.Math.Round(1 / Math.Abs(CursorPrincipal - CursorSecundario), 2).ToString + " Hz"
                Else
                    A(1) = System.Math.Round(60 / Math.Abs(CursorPrincipal - CursorSecundario), 2).ToString + " CPM"
                End If
            End If
            TablaCur.Textos.Add(A)
        End If
    End Sub

    ''' <summary>
    ''' Rows are a header and one row holding the sample value at CursorPeriodico and the frequency
    ''' of the period. A 0.5 period reads 2 Hz or 120 CPM.
    ''' </summary>
    Private Sub CargarDatosPeriodico()
        Dim Nperiodo As Integer = -1
        TablaPer.Textos.Clear()
        If CursorPeriodicoVisible Then
            TablaPer.Titulo = _LeyendaCPERIODICO
        Else
            TablaPer.Rec = New Rectangle(0, 0, 0, 0)
            Exit Sub
        End If
        TablaPer.Visibles = New Boolean() {True, True}
        TablaPer.Textos.Add(New String() {_LeyendaValor, _LeyendaFrec})
        Dim A(1) As String
        A(0) = "-"
        If EnHz Then
            A(1) = (Math.Round(1 / Math.Abs(PeriodoCursorPeriodico), 2)).ToString + " Hz"
        Else
            A(1) = (Math.Round(60 / Math.Abs(PeriodoCursorPeriodico), 2)).ToString + " CPM"
        End If
        If Not FormaDeOnda Is Nothing Then Nperiodo = FormaDeOnda.GetIndice(CursorPeriodico)
        If Nperiodo <> -1 Then A(0) = Math.Round(FormaDeOnda.Muestras(Nperiodo), FormaDeOnda.DigitosSignificativos).ToString()
        TablaPer.Textos.Add(A)
    End Sub

    ''' <summary>
    ''' Hidden, or with no waveform, the rectangle is zeroed. Otherwise the title carries the RMS
    ''' over SelectorInicio..SelectorFin and two rows give both bounds rounded to 0.01 with the time
    ''' unit.
    ''' </summary>
    Private Sub CargarDatosSelector()
        TablaSel.Textos.Clear()
        If Not SelectorVisible Or FormaDeOnda Is Nothing Then
            TablaSel.Rec = New Rectangle(0, 0, 0, 0)
        Else
            TablaSel.Titulo = _LeyendaRMSSELECTOR + " = " + FormaDeOnda.GetStrRms(SelectorInicio, SelectorFin)
            TablaSel.Visibles = New Boolean() {True, True}
            TablaSel.Textos.Add(New String() {_LeyendaTmin, Math.Round(SelectorInicio, 2).ToString + " " + _Leyendaseg})
            TablaSel.Textos.Add(New String() {_LeyendaTmax, Math.Round(SelectorFin, 2).ToString + " " + _Leyendaseg})
        End If
    End Sub

    ''' <summary>
    ''' Without a waveform, all tables are zeroed. Otherwise each table that has data rows gets its
    ''' first row, and for the selector its title, replaced by wide sample texts while widths are
    ''' measured, so later value changes fit without a new layout. The real rows are restored
    ''' afterwards, and the tables are stacked down the plot's right edge.
    ''' </summary>
    Private Sub PosicionarTablas()
        If FormaDeOnda Is Nothing Then
            TablaRef.Rec = New Rectangle(0, 0, 0, 0)
            TablaCur.Rec = New Rectangle(0, 0, 0, 0)
            TablaPer.Rec = New Rectangle(0, 0, 0, 0)
            TablaSel.Rec = New Rectangle(0, 0, 0, 0)
            Return
        End If
        ' The clones keep the real rows, since only item 0 of the live lists is overwritten with
        ' the sample texts below.
        Dim TextosAnterioresCur As ArrayList = CType(TablaCur.Textos.Clone(), ArrayList)
        Dim TextosAnterioresPer As ArrayList = CType(TablaPer.Textos.Clone(), ArrayList)
        Dim TextosAnterioresSel As ArrayList = CType(TablaSel.Textos.Clone(), ArrayList)
        If Not TextosAnterioresCur Is Nothing AndAlso TextosAnterioresCur.Count > 1 Then
            TablaCur.Textos.Item(0) = New String() {_LeyendaFrec + " ", "1000000.10 CPM", (Math.Round(FormaDeOnda.Max) + 0.001).ToString}
        End If
        If Not TextosAnterioresPer Is Nothing AndAlso TextosAnterioresPer.Count > 1 Then
            TablaPer.Textos.Item(0) = New String() {(Math.Round(FormaDeOnda.Max) + 0.001).ToString, "1000000.10 CPM"}
        End If
        If Not TextosAnterioresSel Is Nothing AndAlso TextosAnterioresSel.Count > 1 Then
            ' The sample title uses the total RMS; the real selector RMS title is restored once
            ' measuring is done.
            TablaSel.Titulo = _LeyendaRMSSELECTOR + " = " + (Math.Round(FormaDeOnda.GetRmsTotal) + 0.0001).ToString
            TablaSel.Textos.Item(0) = New String() {(Math.Round(CType(MaxX, Single)) + 0.0001).ToString + " Hz", (Math.Round(CType(MaxX, Single)) + 0.0001).ToString + " Hz"}
        End If
        ' Widths are measured with this control's graphics, so printing later reuses
        ' screen-measured sizes.
        Using gr As Graphics = CreateGraphics()
            TablaRef.AutoEscalar(gr)
            TablaCur.AutoEscalar(gr)
            TablaPer.AutoEscalar(gr)
            TablaSel.AutoEscalar(gr)
        End Using
        TablaCur.Textos = TextosAnterioresCur
        TablaPer.Textos = TextosAnterioresPer
        TablaSel.Textos = TextosAnterioresSel
        ' The title is rebuilt from the current selector bounds even when the selector is hidden,
        ' because that table's zero rectangle already keeps it off screen.
        TablaSel.Titulo = _LeyendaRMSSELECTOR + " = " + FormaDeOnda.GetStrRms(SelectorInicio, SelectorFin)

        Dim TamañoRef As Size = TablaRef.GetTamaño
        Dim TamañoCur As Size = TablaCur.GetTamaño
        Dim TamañoPer As Size = TablaPer.GetTamaño
        Dim TamañoSel As Size = TablaSel.GetTamaño
        ' Each table starts at the bottom of the one above, so a table with zero height takes no
        ' space and the next moves up.
        TablaRef.Rec = New Rectangle(RecGrafico.Right - TamañoRef.Width, RecGrafico.Top, TamañoRef.Width, TamañoRef.Height)
        TablaCur.Rec = New Rectangle(RecGrafico.Right - TamañoCur.Width, TablaRef.Rec.Bottom, TamañoCur.Width, TamañoCur.Height)
        TablaPer.Rec = New Rectangle(RecGrafico.Right - TamañoPer.Width, TablaCur.Rec.Bottom, TamañoPer.Width, TamañoPer.Height)
        TablaSel.Rec = New Rectangle(RecGrafico.Right - TamañoSel.Width, TablaPer.Rec.Bottom, TamañoSel.Width, TamañoSel.Height)
    End Sub

    ''' <summary>
    ''' Repaints 4 px strips at the new and old cursor times, the cursor table, and 20 px columns
    ''' around the trace marks at both times. On 0..2 in a 400 px plot starting at x 70, time 1
    ''' gives a strip from 268 to 272.
    ''' </summary>
    Private Sub InvalidarRegionCursor(ByVal V As Single, ByVal ValorAnterior As Single)
        Dim bool As Boolean
        Dim R As Region = New Region(New Rectangle(RecGrafico.X + RecGrafico.Width * (V - MinX) / (MaxX - MinX) - 2, RecGrafico.Y, 4, RecGrafico.Height))
        R.Union(New Rectangle(RecGrafico.X + RecGrafico.Width * (ValorAnterior - MinX) / (MaxX - MinX) - 2, RecGrafico.Y, 4, RecGrafico.Height))
        R.Union(TablaCur.Rec)
        If Not FormaDeOnda Is Nothing Then
            Dim dx As Integer = 10
            Dim PuntoEnFdo As PointF = FormaDeOnda.GetPuntoCursor(bool, MinX, MaxX, RecGrafico, V, MinY, MaxY)
            If bool Then R.Union(New Rectangle(RecGrafico.X + PuntoEnFdo.X - dx, RecGrafico.Y, 2 * dx, RecGrafico.Height))
            PuntoEnFdo = FormaDeOnda.GetPuntoCursor(bool, MinX, MaxX, RecGrafico, ValorAnterior, MinY, MaxY)
            If bool Then R.Union(New Rectangle(RecGrafico.X + PuntoEnFdo.X - dx, RecGrafico.Y, 2 * dx, RecGrafico.Height))
        End If

        Actualizar(R)
    End Sub

    Private Sub InvalidarRegionCursorPeriodico(ByVal V As Single, ByVal ValorAnterior As Single, ByVal Per As Single, ByVal PeriodoAnterior As Single)
        ' Any -1 means a value was never set; the first show goes through CursorPeriodicoVisible,
        ' which repaints everything anyway.
        If V = -1 Or ValorAnterior = -1 Or Per = -1 Or PeriodoAnterior = -1 Then Return
        Dim bool As Boolean
        Dim B As Region = New Region
        Dim P As Single = V
        Do While P < MaxX
            B.Union(New Rectangle(RecGrafico.X + RecGrafico.Width * (P - MinX) / (MaxX - MinX) - 2, RecGrafico.Y, 4, RecGrafico.Height))
            If Not FormaDeOnda Is Nothing Then
                Dim PuntoEnFdo As PointF = FormaDeOnda.GetPuntoCursor(bool, MinX, MaxX, RecGrafico, P, MinY, MaxY)
                ' Marker boxes are 12 px. The Y uses RecGrafico.Bottom minus the point's Y because
                ' GetPuntoCursor works in the flipped plot coordinates.
                If bool Then B.Union(New Rectangle(RecGrafico.X + PuntoEnFdo.X - 6, RecGrafico.Bottom - PuntoEnFdo.Y - 6, 12, 12))
            End If
            P += Per
        Loop
        P = ValorAnterior
        Do While P < MaxX
            B.Union(New Rectangle(RecGrafico.X + RecGrafico.Width * (P - MinX) / (MaxX - MinX) - 2, RecGrafico.Y, 4, RecGrafico.Height))
            If Not FormaDeOnda Is Nothing Then
                Dim PuntoEnFdo As PointF = FormaDeOnda.GetPuntoCursor(bool, MinX, MaxX, RecGrafico, P, MinY, MaxY)
                If bool Then B.Union(New Rectangle(RecGrafico.X + PuntoEnFdo.X - 6, RecGrafico.Bottom - PuntoEnFdo.Y - 6, 12, 12))

            End If
            P += PeriodoAnterior
        Loop
        ' The repaint is limited to the plot, since the periodic table is not part of this region.
        B.Intersect(RecGrafico)
        Actualizar(B)
    End Sub

    ''' <summary>
    ''' A preference change can alter fonts, division counts and colours, so the zones are
    ''' recomputed and the whole control is repainted.
    ''' </summary>
    Private Sub _Preferencia_OnChanges()
        CalcularRectangulosDeZonas()
        Actualizar()
    End Sub

    ''' <summary>
    ''' A renamed waveform changes the reference table text and width, so the table is reloaded and
    ''' the stack is laid out again.
    ''' </summary>
    Private Sub _Fdo_OnNombreChanges(ByVal Fdo As ClsFdo) Handles _Fdo.OnNombreChanges
        CargarDatosReferencia()
        PosicionarTablas()
        Actualizar()
    End Sub
#End Region

#Region "Sonido"

    Private WithEvents Sonido As ClsSonido

    Public Sub PlaySonido()
        If FormaDeOnda Is Nothing Then Return
        If FormaDeOnda.Muestras Is Nothing Then Return
        ' Plays the raw samples at 1 / Ts as the rate; nothing is played without a waveform or
        ' samples.
        Sonido.StartSound(FormaDeOnda.Muestras, 1 / FormaDeOnda.Ts, True)
    End Sub

    Public Sub StopSonido()
        Sonido.StopSound()
    End Sub

    ''' <summary>
    ''' Follows the Sonido start and stop events, not the calls made here, so GenerandoSonido
    ''' changes only when those events arrive.
    ''' </summary>
    Private SoundFlag As Boolean = False
    Public ReadOnly Property GenerandoSonido() As Boolean
        Get
            Return SoundFlag
        End Get
    End Property

    Private Sub sonido_On_SoundStart() Handles Sonido.On_SoundStart
        SoundFlag = True
        RaiseEvent OnSoundStart()
    End Sub

    Private Sub sonido_On_SoundStop() Handles Sonido.On_SoundStop
        SoundFlag = False
        RaiseEvent OnSoundStop()
    End Sub
#End Region

    ''' <summary>
    ''' La Tabla contiene el RECURSO de DIBUJAR un conjunto de datos sobre la pantalla
    ''' </summary>
    Friend Class Tabla

#Region "MIEMBROS PRIVADOS"
        ''' <summary>
        ''' The bar image is loaded once for all tables from the embedded resource; only its size is
        ''' used, and its height sets the title bar height of every table.
        ''' </summary>
        Private Shared _ImagenBarra As System.Drawing.Image = Drawing.Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Dalnolix.Visualizadores.Barra.bmp"))
#End Region

#Region "MIEMBROS PUBLICOS"

        ''' <summary>
        ''' Text colour for cell contents; the table frame and title use fixed colours.
        ''' </summary>
        Public Color As Color
        Private ImagenBarra As RectangleF
        ''' <summary>
        ''' Column widths in pixels filled by AutoEscalar; entries for hidden columns stay unused.
        ''' </summary>
        Private Anchos() As Single

        Private Tit As String
        ''' <summary>
        ''' Column visibility flags; every row array in T is indexed the same way.
        ''' </summary>
        Private V() As Boolean
        ''' <summary>
        ''' Rows of the table, each a String array with one entry per column; row 0 is the header
        ''' row.
        ''' </summary>
        Private T As ArrayList
        ''' <summary>
        ''' Font whose height sets each row's height in GetTamaño, Imprimir and Dibujar.
        ''' </summary>
        Private F As Font
        ''' <summary>
        ''' Draws in coordinates where 0,0 is the top left of the cell area, with the title bar
        ''' above it at negative Y. It draws a white box padded by 3 px, a gray title strip, the
        ''' border lines, separators between visible columns and evenly spaced row lines.
        ''' </summary>
        Private Sub ImprimirRecuadro(ByVal g As Drawing.Graphics, ByVal wsize As Drawing.Size)
            Dim Pen1 As New Drawing.Pen(Drawing.Color.FromArgb(102, 102, 126), 1)
            Dim PenDiv As Pen
            Dim R As Rectangle = New Rectangle(0, 0, wsize.Width, wsize.Height)
            Dim RL As Rectangle = New Rectangle(-3, CType(-ImagenBarra.Height, Integer), R.Width + 6, CType(R.Height + ImagenBarra.Height + 3, Integer))
            '###### escribe recuadro invasivo ############
            g.FillRectangle(Drawing.Brushes.White, RL)
            g.DrawRectangle(Pen1, RL)
            g.FillRectangle(Drawing.Brushes.LightGray, -1, -ImagenBarra.Height + 1, CType(wsize.Width + 3, Single), ImagenBarra.Height - 1)
            g.DrawLine(New Drawing.Pen(Drawing.Color.FromArgb(200, 201, 216)), -2, -ImagenBarra.Height + 1, -2, -1)
            g.DrawLine(New Drawing.Pen(Drawing.Color.FromArgb(200, 201, 216)), CType(wsize.Width + 2, Single), -ImagenBarra.Height + 1, CType(wsize.Width + 2, Single), -1)
            g.DrawLine(New Drawing.Pen(Drawing.Color.FromArgb(102, 102, 126)), 0, -1, wsize.Width, -1)
            g.DrawLine(New Drawing.Pen(Drawing.Color.FromArgb(102, 102, 126)), -1, wsize.Height + 1, wsize.Width + 1, wsize.Height + 1)
            g.DrawLine(New Drawing.Pen(Drawing.Color.FromArgb(102, 102, 126)), -1, 0, -1, wsize.Height)
            g.DrawLine(New Drawing.Pen(Drawing.Color.FromArgb(102, 102, 126)), wsize.Width + 1, 0, wsize.Width + 1, wsize.Height)
            PenDiv = New Drawing.Pen(Drawing.Color.Black)
            ' With no column flags only the empty frame is drawn, without title or grid.
            If V Is Nothing Then Exit Sub
            If V.Length = 0 Then Exit Sub

            Dim StrFormat As Drawing.StringFormat = New Drawing.StringFormat()
            StrFormat.LineAlignment = Drawing.StringAlignment.Center
            StrFormat.Alignment = Drawing.StringAlignment.Center
            Dim Xpoint As Integer = 0
            Dim Rec2 As RectangleF = New RectangleF(0, -ImagenBarra.Height, wsize.Width, ImagenBarra.Height)
            g.DrawString(Tit, New Drawing.Font("arial", 8, Drawing.FontStyle.Regular), New Drawing.SolidBrush(Drawing.Color.Black), Rec2, StrFormat)
            ' A separator goes before each visible column except the first, at the running sum of
            ' the visible widths.
            For contadorX As Integer = 0 To V.Length - 1
                If V(contadorX) Then
                    If contadorX > 0 Then g.DrawLine(PenDiv, Xpoint, 0, Xpoint, wsize.Height)
                    Xpoint += Anchos(contadorX)
                End If
            Next
            ' Row lines fall at k times the height divided by the row count, so 3 rows in 45 px
            ' are split at 15 and 30.
            For contadorY As Integer = 1 To T.Count - 1
                Dim yint As Integer = CType(contadorY * wsize.Height / T.Count, Integer)
                g.DrawLine(PenDiv, 0, yint, wsize.Width, yint) 'Linea Horizontal
            Next
        End Sub

        ''' <summary>
        ''' Needs Visibles and a prior AutoEscalar, because cell rectangles are built from Anchos.
        ''' Row height is the integer share of the height, and each text is centred in its cell.
        ''' </summary>
        Private Sub ImprimirTextos(ByVal g As Drawing.Graphics, ByVal wsize As Drawing.Size)
            If T.Count = 0 Then Exit Sub
            Dim StrFormat As System.Drawing.StringFormat = New Drawing.StringFormat()
            StrFormat.LineAlignment = Drawing.StringAlignment.Center
            StrFormat.Alignment = Drawing.StringAlignment.Center
            Dim Xpoint As Integer = 0
            Dim Rec As New RectangleF
            Dim sepy As Integer = CType(wsize.Height / T.Count, Integer)
            For x1 As Integer = 0 To V.Length - 1
                If V(x1) Then
                    For y1 As Integer = 0 To T.Count - 1
                        Rec = New RectangleF(Xpoint, y1 * sepy, Anchos(x1), sepy)
                        g.DrawString(CStr(T.Item(y1)(x1)), New Drawing.Font("arial", 8), New Drawing.SolidBrush(Me.Color), Rec, StrFormat)
                    Next
                    Xpoint += Rec.Width
                End If
            Next
        End Sub
#End Region

#Region "PROPIEDADES MIEMBROS PUBLICOS"

#Region "RECTANGULO DE LA TABLA (USADA PARA DIBUJARSE EN EL GRAFICO"
        Private _R As Rectangle
        ''' <summary>
        ''' Starts with no rows, the table font and a title bar as tall as the bar image.
        ''' </summary>
        Sub New()
            T = New ArrayList
            F = New Font("arial", 8)
            ImagenBarra = New RectangleF(0, 0, _ImagenBarra.Width, _ImagenBarra.Height)
        End Sub
        ''' <summary>
        ''' A height of 0 means hidden: Dibujar and Imprimir both return early on it, and the
        ''' CargarDatos methods zero it to remove a table.
        ''' </summary>
        Public Property Rec() As Rectangle
            ''' <remarks>Se utiliza siempre que se trabaje con el gráfico de la clase, y para llamar a dibujar las tablas en SubClases</remarks>
            Get
                Return _R
            End Get
            Set(ByVal Value As Rectangle)
                _R = Value
            End Set
        End Property
#End Region


        Public Property Titulo() As String
            ''' <summary>Titulo de la tabla</summary>
            ''' <remarks>Utilizado en la impresion de documentos</remarks>
            Get
                Return Tit
            End Get
            Set(ByVal Value As String)
                Tit = Value
            End Set
        End Property

        ''' <summary>
        ''' Write only; its length drives the column loops and the size of Anchos, so it must match
        ''' the row array length.
        ''' </summary>
        Public WriteOnly Property Visibles() As Boolean()
            Set(ByVal Value As Boolean())
                V = Value
            End Set
        End Property

        Public Property Textos() As ArrayList
            Get
                Return T
            End Get
            Set(ByVal Value As ArrayList)
                T = Value
            End Set
        End Property

#End Region

#Region "PROPIEDADES Y METODOS PUBLICOS"

#Region "IMPRESION"
        ''' <summary>
        ''' Width is the sum of visible widths plus 5. Height is rows times font height plus the bar
        ''' height plus 3. Widths 60 and 70, 3 rows of 14 px and an 18 px bar give 135 by 63. It
        ''' returns zero with no rows or before any measuring.
        ''' </summary>
        Public Function GetTamaño() As Drawing.Size
            If T Is Nothing Then Return New Drawing.Size(0, 0)
            If T.Count <= 0 Then Return New Drawing.Size(0, 0)
            If Anchos Is Nothing Then Return New Drawing.Size(0, 0)
            Dim xt As Integer = 0
            For x As Integer = 0 To V.Length - 1
                If V(x) Then
                    xt += Anchos(x)
                End If
            Next
            Return New Drawing.Size(xt + 5, CType(T.Count * F.Height + ImagenBarra.Height + 3, Integer))
        End Function
        ''' <summary>
        ''' The early return checks this table's screen rectangle, not R, so a table hidden on
        ''' screen is not printed. The origin moves 2 px in and below the title bar, and the 5 px
        ''' subtracted matches the 5 added in GetTamaño.
        ''' </summary>
        Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)
            If Rec.Height = 0 Then Return
            G.Transform = New Drawing.Drawing2D.Matrix(1, 0, 0, 1, R.X + 2, R.Y + ImagenBarra.Height + 1)
            ImprimirRecuadro(G, New Drawing.Size(CType(R.Width - 5, Integer), T.Count * F.Height))
            ImprimirTextos(G, New Drawing.Size(CType(R.Width - 5, Integer), T.Count * F.Height))
            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        End Sub

        ''' <summary>
        ''' Same drawing as Imprimir, placed at the table's own rectangle instead of a caller's one.
        ''' </summary>
        Public Sub Dibujar(ByVal G As Drawing.Graphics)
            If Rec.Height = 0 Then Return
            G.Transform = New Drawing.Drawing2D.Matrix(1, 0, 0, 1, _R.X + 2, _R.Y + ImagenBarra.Height + 1)
            ImprimirRecuadro(G, New Drawing.Size(_R.Width - 5, T.Count * F.Height))
            ImprimirTextos(G, New Drawing.Size(_R.Width - 5, T.Count * F.Height))
            G.Transform = New Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        End Sub
        ''' <summary>
        ''' Each visible column takes its widest text in 8 pt Arial, capped at 300, plus 15 padding.
        ''' If the total is narrower than the bold title plus 15, the first visible column grows by
        ''' the shortfall plus 5. Columns of 50 and 60 with a 150 px title make the first one 95.
        ''' </summary>
        Public Sub AutoEscalar(ByVal g As Drawing.Graphics)
            If T Is Nothing Then Exit Sub
            If T.Count <= 0 Then Exit Sub
            ReDim Anchos(V.Length - 1)
            Dim xt As Single = 0
            Dim AnchoMinimoQueEntraEnLaTabla As Single = g.MeasureString(Tit, New Font("arial", 8, FontStyle.Bold)).Width + 15
            For x As Integer = 0 To V.Length - 1
                If V(x) Then
                    Anchos(x) = 0
                    'Para cada columna elijo el ancho mayor, hasta un máximo de 300. Anchos es un arreglo con el ancho por columna
                    For y As Integer = 0 To T.Count - 1
                        Dim s1 As String = CStr(T.Item(y)(x))
                        Anchos(x) = Math.Max(Anchos(x), g.MeasureString(CStr(T.Item(y)(x)), New Drawing.Font("arial", 8)).Width)
                        Anchos(x) = Math.Min(Anchos(x), 300)
                    Next
                    Anchos(x) += 15
                    xt += Anchos(x)
                End If
            Next
            'Esta Porcion de codigo arregla el titulo de Tmin y Tmax
            If xt < AnchoMinimoQueEntraEnLaTabla Then
                For x As Integer = 0 To V.Length - 1
                    If V(x) Then
                        Anchos(x) += (AnchoMinimoQueEntraEnLaTabla - xt + 5)
                        Exit For
                    End If
                Next
            End If
        End Sub
        ''' <summary>
        ''' Builds a complete RTF document with its own colour table and closing braces. \cellx
        ''' values are cumulative right edges of 10 times the width plus 200 per column, so widths
        ''' 60 and 70 give 800 and 1700. Rows whose second cell is "-" are skipped.
        ''' </summary>
        Public Function GetRTFString1() As String
            If T Is Nothing Then Return Nothing
            Dim RTF As String = "{\rtf1"
            Dim C As Color = Drawing.Color.LightGray
            RTF += "{\colortbl;"
            RTF += "\red" + C.R.ToString
            RTF += "\green" + C.G.ToString
            RTF += "\blue" + C.B.ToString
            RTF += ";"
            RTF += "}"
            RTF += "\fs16\trowd\trgaph0\trleft0\trrh0"
            Dim x2 As Integer = 0
            For x As Integer = 0 To V.Length - 1
                If V(x) Then
                    x2 += 10 * Anchos(x) + 200
                End If
            Next
            RTF += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + x2.ToString
            RTF += "\pard\intbl\qc\b\cbpat1 " + Tit + "  \b0\cell"
            RTF += "\pard\intbl\row"
            For y As Integer = 0 To T.Count - 1
                If T(y)(1) <> "-" Then
                    RTF += "\trowd\trgaph0\trleft0\trrh0"
                    For x As Integer = 0 To V.Length - 1
                        If V(x) Then
                            Dim t1 As Integer = 0
                            For x2 = 0 To x
                                If V(x2) Then t1 += 10 * Anchos(x2) + 200
                            Next
                            RTF += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + t1.ToString
                        End If
                    Next
                    For x As Integer = 0 To V.Length - 1
                        If V(x) Then RTF += "\pard\intbl\qc " + T(y)(x) + "\cell"
                    Next
                    RTF += "\pard\intbl\row"
                End If
            Next
            RTF += "}"
            RTF += "}"
            Return RTF
        End Function
        ''' <summary>
        ''' Same rows as GetRTFString1, but without header or closing braces, so CopiarTablas can
        ''' join several tables. Cell texts are escaped. It returns Nothing for a table without
        ''' rows, and the caller skips that table.
        ''' </summary>
        Public Function GetRTFString() As String
            If T Is Nothing Then Return Nothing
            If T.Count = 0 Then Return Nothing
            Dim RTF As String = ""
            RTF += "\fs16\trowd\trgaph0\trleft0\trrh0"
            Dim SumaX As Integer = 0
            For x As Integer = 0 To V.Length - 1
                If V(x) Then SumaX += 10 * Anchos(x) + 200
            Next
            RTF += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + SumaX.ToString
            RTF += "\pard\intbl\qc\b\cbpat1 " + Tit + "  \b0\cell"
            RTF += "\pard\intbl\row"
            For y As Integer = 0 To T.Count - 1
                If T(y)(1) <> "-" Then
                    RTF += "\trowd\trgaph0\trleft0\trrh0"
                    For x As Integer = 0 To V.Length - 1
                        If V(x) Then
                            Dim SumaAux As Integer = 0
                            For auxx As Integer = 0 To x
                                If V(auxx) Then SumaAux += 10 * Anchos(auxx) + 200
                            Next
                            RTF += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + SumaAux.ToString
                        End If
                    Next
                    For x As Integer = 0 To V.Length - 1
                        If V(x) Then RTF += "\pard\intbl\qc " + EscaparRTF(CStr(T(y)(x))) + "\cell"
                    Next
                    RTF += "\pard\intbl\row"
                End If
            Next
            Return RTF
        End Function
        ''' <summary>
        ''' Opens the RTF group and defines colour 1 as light gray, which the table title cells
        ''' reference with \cbpat1.
        ''' </summary>
        Public Function GetEncabezadoRTF() As String
            Dim RTF As String = "{\rtf1"
            Dim C As Color = Drawing.Color.LightGray
            RTF += "{\colortbl;"
            RTF += "\red" + C.R.ToString
            RTF += "\green" + C.G.ToString
            RTF += "\blue" + C.B.ToString
            RTF += ";"
            RTF += "}  "
            Return RTF
        End Function
        Friend Shared Function EscaparRTF(ByVal s As String) As String
            If s Is Nothing Then Return s
            ' Backslashes are doubled first, so the backslashes added for the braces are not
            ' doubled again; "a{b}" becomes "a\{b\}".
            Return s.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}")
        End Function
#End Region

#End Region

    End Class

#Region "IMPRESION"
    ''' <summary>
    ''' Print region for one FormasDeOnda: the chart on top and the cursor, periodic and selector
    ''' tables in a row below it, all read live from Visor.
    ''' </summary>
    Private Class RegFDO
        Implements Dalnolix.ImpresiondeDocumentos.I_Region
        Private Visor As FormasDeOnda

        ''' <summary>
        ''' Always reports False, and the setter discards the value.
        ''' </summary>
        Public Property DejarEspacio() As Boolean Implements Impresiondedocumentos.I_Region.DejarEspacio
            Get
                Return False
            End Get
            Set(ByVal Value As Boolean)
            End Set
        End Property

        ''' <summary>
        ''' Assumes the chart takes half the maximum height, with the tables in a row 20 px below
        ''' it. The height is the bottom of the tallest table plus 10, capped at the maximum height
        ''' minus 100. A 1000 px maximum with 80 px tables gives 610.
        ''' </summary>
        Public Function GetSize(ByVal TamañoMaximo As Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements Impresiondedocumentos.I_Region.GetSize
            Dim TamañoMaximoAncho As Single = TamañoMaximo.Width
            Dim TamañoMaxMaxAlto As Single = TamañoMaximo.Height
            Dim AreaImpresionFDO As New RectangleF(0, 0, CType(TamañoMaximo.Width, Single), CType(TamañoMaximo.Height / 2, Single))

            Dim nTablaCurRec As RectangleF = New RectangleF(AreaImpresionFDO.X, AreaImpresionFDO.Bottom + 20, Visor.TablaCur.Rec.Width, Visor.TablaCur.Rec.Height)
            Dim nTablaPerRec As RectangleF = New RectangleF(nTablaCurRec.Right, AreaImpresionFDO.Bottom + 20, Visor.TablaPer.Rec.Width, Visor.TablaPer.Rec.Height)
            Dim nTablaSelRec As RectangleF = New RectangleF(nTablaPerRec.Right, AreaImpresionFDO.Bottom + 20, Visor.TablaSel.Rec.Width, Visor.TablaSel.Rec.Height)

            ' Tables are placed side by side, so only the tallest one counts toward the height.
            Dim HeightMax As Single = (Math.Max(nTablaCurRec.Bottom, Math.Max(nTablaPerRec.Bottom, nTablaSelRec.Bottom))) + 10
            Return New Size(CType(TamañoMaximoAncho, Integer), CType(Math.Min(HeightMax, TamañoMaximo.Height - 100), Integer))
        End Function

        Private _R As RectangleF
        Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements Impresiondedocumentos.I_Region.RegionDeImpresion
            Get
                Return _R
            End Get
            Set(ByVal Value As System.Drawing.RectangleF)
                _R = Value
            End Set
        End Property

        Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements Impresiondedocumentos.I_Region.Imprimir
            ' Prints only on the page assigned through Pagina.
            If Pagina <> _p Then Return
            G.Clip = New Region(RegionDeImpresion)
            Dim xTablaCurRec As RectangleF = New RectangleF(0, 20, Visor.TablaCur.Rec.Width, Visor.TablaCur.Rec.Height)
            Dim xTablaPerRec As RectangleF = New RectangleF(xTablaCurRec.Right, 20, Visor.TablaPer.Rec.Width, Visor.TablaPer.Rec.Height)
            Dim xTablaSelRec As RectangleF = New RectangleF(xTablaPerRec.Right, 20, Visor.TablaSel.Rec.Width, Visor.TablaSel.Rec.Height)
            ' The table band needs the tallest table plus 30 px: 20 above and 10 below.
            Dim HeightMax As Single = (Math.Max(xTablaCurRec.Bottom, Math.Max(xTablaPerRec.Bottom, xTablaSelRec.Bottom))) + 10

            Dim AltoMinimo As Single = 300
            ' The chart gets what the table band leaves, but never less than 300 px.
            Dim AreaImpresionFDO As New RectangleF(RegionDeImpresion.X, RegionDeImpresion.Y, RegionDeImpresion.Width, Math.Max(AltoMinimo, RegionDeImpresion.Height - HeightMax))
            Dim TablasWidth As Single = Visor.TablaCur.Rec.Width + Visor.TablaPer.Rec.Width + Visor.TablaSel.Rec.Width
            Dim DiferenciaPosicionXEntreTablas As Single = 0
            Dim n As Integer = 0
            If Visor.TablaCur.Rec.Width > 0 Then n += 1
            If Visor.TablaPer.Rec.Width > 0 Then n += 1
            If Visor.TablaSel.Rec.Width > 0 Then n += 1
            ' With two or more tables, the free width is split into n + 1 equal gaps. Widths 150,
            ' 200 and 150 in 700 px give a gap of 50 and starts at 50, 250 and 500. A single table
            ' stays left aligned.
            If n > 1 Then DiferenciaPosicionXEntreTablas = (AreaImpresionFDO.Width - TablasWidth) / (n + 1)

            ' The chart is printed without its overlay tables, because they are printed below it.
            Visor.ImprimirGrafico(G, AreaImpresionFDO)
            Dim TablaCurRec, TablaPerRec, TablaSelRec As RectangleF
            TablaCurRec = New RectangleF(AreaImpresionFDO.X, AreaImpresionFDO.Bottom + 20, Visor.TablaCur.Rec.Width, Visor.TablaCur.Rec.Height)
            If Visor.TablaCur.Rec.Width > 0 Then TablaCurRec.X += DiferenciaPosicionXEntreTablas
            TablaPerRec = New RectangleF(TablaCurRec.Right, AreaImpresionFDO.Bottom + 20, Visor.TablaPer.Rec.Width, Visor.TablaPer.Rec.Height)
            If Visor.TablaPer.Rec.Width > 0 Then TablaPerRec.X += DiferenciaPosicionXEntreTablas
            TablaSelRec = New RectangleF(TablaPerRec.Right, AreaImpresionFDO.Bottom + 20, Visor.TablaSel.Rec.Width, Visor.TablaSel.Rec.Height)
            If Visor.TablaSel.Rec.Width > 0 Then TablaSelRec.X += DiferenciaPosicionXEntreTablas
            Visor.TablaCur.Imprimir(G, TablaCurRec)
            Visor.TablaSel.Imprimir(G, TablaSelRec)
            Visor.TablaPer.Imprimir(G, TablaPerRec)
        End Sub

        ''' <summary>
        ''' Page number assigned by the printing side and checked in Imprimir.
        ''' </summary>
        Private _p As Integer
        Public Property Pagina() As Integer Implements Impresiondedocumentos.I_Region.Pagina
            Get
                Return _p
            End Get
            Set(ByVal Value As Integer)
                _p = Value
            End Set
        End Property

        Public Sub New(ByVal VisFDO As FormasDeOnda)
            Visor = VisFDO
        End Sub
    End Class


#End Region

End Class
