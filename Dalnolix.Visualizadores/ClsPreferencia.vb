''' <summary>
''' Display settings shared by the spectrum and waterfall charts. Every setter that raises
''' OnChanges does so synchronously, before the setter returns. So one change can redraw every
''' chart that handles the event.
''' </summary>
Public Class ClsPreferencia
    ''' <summary>
    ''' The event carries no arguments, so a handler cannot tell which setting changed and must
    ''' re-read whatever it uses. It is Friend, so only code in the same assembly can attach to
    ''' it.
    ''' </summary>
    Friend Event OnChanges()


    'Colores
    Private _ColorOrdenes As Color = Color.Magenta
    ''' <summary>
    ''' All spectrum cursor colours default to Red. Telling them apart on screen depends on
    ''' their line styles or on user settings.
    ''' </summary>
    Private _ColorCursorArmonicas As Color = Color.Red
    Private _ColorCursorBandas As Color = Color.Red
    Private _ColorCursorPicos As Color = Color.Red

    Private _ColorCursor As Color = Color.Red

    Private _ColorEtiquetas As Color = Color.Blue
    Private _ColorFondoEtiquetas As Color = Color.White

    ''' <summary>
    ''' FromArgb with three arguments sets alpha to 255, so this gray is fully opaque.
    ''' </summary>
    Private _ColorFrecuencias As Color = Color.FromArgb(80, 80, 80)
    Private _ColorFondoFrecuencias As Color = Color.White

    Private _ColorAlarma As Color = Color.Peru
    Private _ColorPeligro As Color = Color.Red

    ''' <summary>
    ''' Ten default entries; Color.Blue appears at both index 0 and index 3.
    ''' </summary>
    Private _ColorEspectros As Color() = New Color() {Color.Blue, Color.Green, Color.DimGray, Color.Blue, Color.Violet, Color.Cyan, Color.Brown, Color.Fuchsia, Color.LightGreen, Color.YellowGreen}

    ''' <summary>
    ''' Every cursor style defaults to Dash. Only the masks and the secondary periodic cursor
    ''' default to Dot.
    ''' </summary>
    Private _EstiloCursor As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dash
    Private _EstiloCursorArmonicas As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dash
    Private _EstiloCursorBandas As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dash
    Private _EstiloCursorPicos As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dash
    Private _EstiloMascaras As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dot

    ''' <summary>
    ''' Defaults: 5 peaks, 10 harmonics and 5 bands. The same values must be reproduced if the
    ''' fields are reset.
    ''' </summary>
    Private _PicosMaximos As Integer = 5
    Private _ArmonicasMaximas As Integer = 10
    Private _BandasMaximas As Integer = 5


    'Color de Espesctros
    Private _ColorEspectro As Color = Drawing.Color.Green
    Private _ColorEspectroSeleccionado As Color = Drawing.Color.Blue

    ''' <summary>
    ''' The Debil defaults equal the plain waterfall colours, Green and Blue. Only the Fuerte
    ''' pair differs, using the darker shades.
    ''' </summary>
    Private _ColorEspectroDebil As Color = Drawing.Color.Green
    Private _ColorEspectroSeleccionadoDebil As Color = Drawing.Color.Blue
    Private _ColorEspectroFuerte As Color = Drawing.Color.DarkGreen
    Private _ColorEspectroSeleccionadoFuerte As Color = Drawing.Color.DarkBlue


    'Cascada

    Private _ColorCursorPrincipal As Color = Drawing.Color.Red
    ''' <summary>
    ''' Principal is Red and Secundario Blue, so the two waterfall cursors differ by colour even
    ''' though both default to Dash.
    ''' </summary>
    Private _ColorCursorSecundario As Color = Drawing.Color.Blue
    ''' <summary>
    ''' The periodic cursor defaults to DarkGreen, the same as _ColorEspectroFuerte. The two can
    ''' look alike until one is changed.
    ''' </summary>
    Private _ColorCursorPeriodico As Color = Drawing.Color.DarkGreen
    Private _ColorFdo As Color = Drawing.Color.Gray
    ''' <summary>
    ''' Shares Color.Blue with _ColorEspectroSeleccionado by default, so selected items use one
    ''' colour across the waterfall.
    ''' </summary>
    Private _ColorFdoSeleccionada As Color = Drawing.Color.Blue
    Private _ColorSelector As Color = Drawing.Color.LightGray
    Private _ColorPuntosTrigger As Color = Drawing.Color.Cyan

    Private _EstiloCursorPrincipal As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dash
    Private _EstiloCursorSecundario As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dash
    Private _EstiloCursorPeriodico As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dash
    ''' <summary>
    ''' Dot here, against Dash for the primary periodic cursor, separates the two periodic lines
    ''' when they share a colour.
    ''' </summary>
    Private _EstiloCursorPeriodicoSec As Drawing.Drawing2D.DashStyle = Drawing.Drawing2D.DashStyle.Dot

    'Grilla
    Private _ColorZoom As Color = Drawing.Color.FromArgb(180, 180, 180)
    ''' <summary>
    ''' Gray grid under Black axes and Black text by default. The grid is drawn lighter than the
    ''' axes.
    ''' </summary>
    Private _ColorGrilla As Color = Drawing.Color.Gray
    Private _ColorEjes As Color = Drawing.Color.Black
    Private _ColorFuente As Color = Drawing.Color.Black

    'Fondos
    Private _ColorFondoExterior As Color = Drawing.Color.WhiteSmoke
    Private _ColorFondoInterior As Color = Drawing.Color.White
    'Divisiones
    Private _DivisionesX As Integer = 8 'Para X, horizontallines
    Private _DivisionesY As Integer = 8 'Para Y, vertical lines

    'fuentes
    Private _Fuente As Font = New Font("arial", 8, FontStyle.Regular)

    Private CargandoNegado As Boolean = False
    ''' <summary>
    ''' Never initialised explicitly, so it starts at Automatico, the zero member of
    ''' EnumTipoEje.
    ''' </summary>
    Private _EjeDeFrecuencia As EnumTipoEje

    Public Sub BeginUpdate()
        CargandoNegado = False
    End Sub

    ''' <summary>
    ''' EndUpdate raises OnChanges once, whether or not any setter changed a value in between.
    ''' </summary>
    Public Sub EndUpdate()
        CargandoNegado = True
        ' This one notification lets listeners refresh after a batch of assignments.
        RaiseEvent OnChanges()
    End Sub

    ''' <summary>
    ''' Automatico is the first member, so any unset field of this type reads as Automatico. Hz
    ''' and CPM are the explicit units.
    ''' </summary>
    Public Shadows Enum EnumTipoEje
        Automatico
        Hz
        CPM
    End Enum

#Region "Propiedades de colores generales"

    ''' <summary>
    ''' Color.Equals compares the known-colour name and state as well as the ARGB value. So
    ''' assigning Color.FromArgb(255, 0, 255) over the default Color.Magenta counts as a change
    ''' and raises OnChanges. The other Color setters below compare the same way.
    ''' </summary>
    Public Property ColorOrdenes() As Color
        Get
            Return _ColorOrdenes
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorOrdenes) Then
                ' Leaving here skips the event, so assigning the stored value again does not
                ' redraw listeners.
                Exit Property
            End If
            _ColorOrdenes = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorCursorArmonicas() As Color
        Get
            Return _ColorCursorArmonicas
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorCursorArmonicas) Then
                Exit Property
            End If
            _ColorCursorArmonicas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorCursorBandas() As Color
        Get
            Return _ColorCursorBandas
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorCursorBandas) Then
                Exit Property
            End If
            _ColorCursorBandas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' The peak cursor colour follows the general Color comparison rule stated for
    ''' ColorOrdenes.
    ''' </summary>
    Public Property ColorCursorPicos() As Color
        Get
            Return _ColorCursorPicos
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorCursorPicos) Then
                Exit Property
            End If
            _ColorCursorPicos = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorCursor() As Color
        Get
            Return _ColorCursor
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorCursor) Then
                Exit Property
            End If
            _ColorCursor = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorEtiquetas() As Color
        Get
            Return _ColorEtiquetas
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEtiquetas) Then
                Exit Property
            End If
            _ColorEtiquetas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorFondoEtiquetas() As Color
        Get
            Return _ColorFondoEtiquetas
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFondoEtiquetas) Then
                Exit Property
            End If
            _ColorFondoEtiquetas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorFrecuencias() As Color
        Get
            Return _ColorFrecuencias
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFrecuencias) Then
                Exit Property
            End If
            _ColorFrecuencias = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorFondoFrecuencias() As Color
        Get
            Return _ColorFondoFrecuencias
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFondoFrecuencias) Then
                Exit Property
            End If
            _ColorFondoFrecuencias = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' Peru for alarm and Red for danger are the default level colours. Setting the same named
    ''' colour again raises nothing.
    ''' </summary>
    Public Property ColorAlarma() As Color
        Get
            Return _ColorAlarma
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorAlarma) Then
                Exit Property
            End If
            _ColorAlarma = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorPeligro() As Color
        Get
            Return _ColorPeligro
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorPeligro) Then
                Exit Property
            End If
            _ColorPeligro = Value
            RaiseEvent OnChanges()
        End Set
    End Property

#End Region

#Region "Propiedades para Grafico Espectros "
    '/// Propiedades para Gráfico Espectros de frecuencia       
    Public Property ColorEspectros() As Color()
        Get
            ' The stored array itself is returned, not a copy. Writing an element through it
            ' changes the setting without raising OnChanges.
            Return _ColorEspectros
        End Get
        Set(ByVal Value As Color())
            ' There is no equality check and no Nothing check. Every assignment raises
            ' OnChanges, even of the same array. The array is kept by reference, so later
            ' edits by the caller show through here too.
            _ColorEspectros = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    ''' <summary>
    ''' There is no range check. Zero or negative values are stored and announced like any other
    ''' value.
    ''' </summary>
    Public Property PicosMaximos() As Integer
        Get
            Return _PicosMaximos
        End Get
        Set(ByVal Value As Integer)
            '///Si el valor es igual al que ya tenia no hacemos nada             
            If _PicosMaximos = Value Then
                Exit Property
            End If
            _PicosMaximos = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' No bounds are enforced here. Readers of ArmonicasMaximas get whatever integer was last
    ''' set.
    ''' </summary>
    Public Property ArmonicasMaximas() As Integer
        Get
            Return _ArmonicasMaximas
        End Get
        Set(ByVal Value As Integer)
            '///Si el valor es igual al que ya tenia no hacemos nada             
            If _ArmonicasMaximas = Value Then
                Exit Property
            End If

            _ArmonicasMaximas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' Same as PicosMaximos: any integer, including zero or negative, is accepted.
    ''' </summary>
    Public Property BandasMaximas() As Integer
        Get
            Return _BandasMaximas
        End Get
        Set(ByVal Value As Integer)
            '///Si el valor es igual al que ya tenia no hacemos nada             
            If _BandasMaximas = Value Then
                Exit Property
            End If
            _BandasMaximas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' DashStyle.Custom is ignored silently and the previous style is kept. A Custom pen needs
    ''' a dash pattern, and these settings hold none.
    ''' </summary>
    Public Property EstiloCursor() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursor
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada

            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursor Then
                ' Reached both for Custom and for an unchanged value, so neither raises
                ' OnChanges.
                Exit Property
            End If
            _EstiloCursor = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property EstiloCursorarmonicas() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursorArmonicas
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            ' Custom is dropped here as in EstiloCursor.
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursorArmonicas Then
                Exit Property
            End If
            _EstiloCursorArmonicas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property EstiloCursorBandas() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursorBandas
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursorBandas Then
                Exit Property
            End If
            _EstiloCursorBandas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property EstiloCursorPicos() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursorPicos
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursorPicos Then
                Exit Property
            End If
            _EstiloCursorPicos = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' Masks default to Dot while every cursor defaults to Dash, so the two line types stay
    ''' apart on the chart. Custom is rejected as for the cursors.
    ''' </summary>
    Public Property EstiloMascaras() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloMascaras
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloMascaras Then
                Exit Property
            End If
            _EstiloMascaras = Value
            RaiseEvent OnChanges()
        End Set
    End Property

#End Region

#Region "Propiedades para Grafico Mapa de Cascada"

    '/// Propiedades para Gráfico Mapa de Cascada
    Public Property ColorEspectrosCascada() As Color
        Get
            ' Backed by _ColorEspectro. The Cascada property names map to the fields without
            ' that suffix.
            Return _ColorEspectro
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEspectro) Then
                Exit Property
            End If

            _ColorEspectro = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorEspectroSeleccionadoCascada() As Color
        Get
            ' Backed by _ColorEspectroSeleccionado, the selected-spectrum colour for the
            ' waterfall.
            Return _ColorEspectroSeleccionado
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEspectroSeleccionado) Then
                Exit Property
            End If
            _ColorEspectroSeleccionado = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    Public Property ColorEspectrosCascadaDebil() As Color
        Get
            ' Backed by _ColorEspectroDebil, whose default equals _ColorEspectro.
            Return _ColorEspectroDebil
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEspectroDebil) Then
                Exit Property
            End If
            _ColorEspectroDebil = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    Public Property ColorEspectroSeleccionadoCascadaDebil() As Color
        Get
            Return _ColorEspectroSeleccionadoDebil
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEspectroSeleccionadoDebil) Then
                Exit Property
            End If
            _ColorEspectroSeleccionadoDebil = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorEspectrosCascadaFuerte() As Color
        Get
            ' Backed by _ColorEspectroFuerte. Its default DarkGreen is the only darker variant
            ' of the unselected spectrum.
            Return _ColorEspectroFuerte
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEspectroFuerte) Then
                Exit Property
            End If
            _ColorEspectroFuerte = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    Public Property ColorEspectroSeleccionadoCascadaFuerte() As Color
        Get
            Return _ColorEspectroSeleccionadoFuerte
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEspectroSeleccionadoFuerte) Then
                Exit Property
            End If
            _ColorEspectroSeleccionadoFuerte = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    Public Property ColorCursorPrincipal() As Color
        Get
            Return _ColorCursorPrincipal
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorCursorPrincipal) Then
                Exit Property
            End If
            _ColorCursorPrincipal = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorCursorSecundario() As Color
        Get
            Return _ColorCursorSecundario
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorCursorSecundario) Then
                Exit Property
            End If
            _ColorCursorSecundario = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorCursorPeriodico() As Color
        Get
            Return _ColorCursorPeriodico
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorCursorPeriodico) Then
                Exit Property
            End If
            _ColorCursorPeriodico = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    ''' <summary>
    ''' Backed by _ColorFdo, default Gray. Its selected counterpart, ColorFdoSeleccionada,
    ''' defaults to Blue.
    ''' </summary>
    Public Property ColorFdo() As Color
        Get
            Return _ColorFdo
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFdo) Then
                Exit Property
            End If
            _ColorFdo = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    Public Property ColorFdoSeleccionada() As Color
        Get
            Return _ColorFdoSeleccionada
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFdoSeleccionada) Then
                Exit Property
            End If
            _ColorFdoSeleccionada = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' Trigger points default to Cyan, distinct from every default cursor colour in this class.
    ''' </summary>
    Public Property ColorPuntosTrigger() As Color
        Get
            Return _ColorPuntosTrigger
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorPuntosTrigger) Then
                Exit Property
            End If
            _ColorPuntosTrigger = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' The waterfall cursor styles refuse DashStyle.Custom in the same way as the spectrum
    ''' cursors.
    ''' </summary>
    Public Property EstiloCursorPrincipal() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursorPrincipal
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursorPrincipal Then
                Exit Property
            End If
            _EstiloCursorPrincipal = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property EstiloCursorSecundario() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursorSecundario
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursorSecundario Then
                Exit Property
            End If
            _EstiloCursorSecundario = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property EstiloCursorPeriodico() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursorPeriodico
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursorPeriodico Then
                Exit Property
            End If
            _EstiloCursorPeriodico = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property EstiloCursorPeriodicoSec() As Drawing.Drawing2D.DashStyle
        Get
            Return _EstiloCursorPeriodicoSec
        End Get
        Set(ByVal Value As Drawing.Drawing2D.DashStyle)
            '///Si el valor es igual al que ya tenia no hacemos nada
            If Value = Drawing.Drawing2D.DashStyle.Custom Or Value = _EstiloCursorPeriodicoSec Then
                Exit Property
            End If
            _EstiloCursorPeriodicoSec = Value
            RaiseEvent OnChanges()
        End Set
    End Property

#End Region

    ''' <summary>
    ''' No minimum is enforced, so 0 is stored. Code dividing the plot by this count receives it
    ''' unchanged.
    ''' </summary>
    Public Property DivisionesX() As Integer
        Get
            Return _DivisionesX
        End Get
        Set(ByVal Value As Integer)
            '///Si el valor es igual al que ya tenia no hacemos nada             
            If _DivisionesX = Value Then
                Exit Property
            End If
            _DivisionesX = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    ''' <summary>
    ''' Same rule as DivisionesX. The default is 8, like the X count.
    ''' </summary>
    Public Property DivisionesY() As Integer
        Get
            Return _DivisionesY
        End Get
        Set(ByVal Value As Integer)
            '///Si el valor es igual al que ya tenia no hacemos nada             
            If _DivisionesY = Value Then
                Exit Property
            End If
            _DivisionesY = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    ''' <summary>
    ''' The comparison is by reference. A new Font with the same face and size still counts as a
    ''' change and raises OnChanges. The stored Font object is handed out as is.
    ''' </summary>
    Public Property Fuente() As Font
        Get
            Return _Fuente
        End Get
        Set(ByVal Value As Font)
            '///Si el valor es igual al que ya tenia no hacemos nada             
            If _Fuente Is Value Then
                Exit Property
            End If
            _Fuente = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorGrilla() As Color
        Get
            Return _ColorGrilla
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorGrilla) Then
                Exit Property
            End If
            _ColorGrilla = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorEjes() As Color
        Get
            Return _ColorEjes
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorEjes) Then
                Exit Property
            End If
            _ColorEjes = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorFuente() As Color
        Get
            Return _ColorFuente
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFuente) Then
                Exit Property
            End If
            _ColorFuente = Value
            RaiseEvent OnChanges()
        End Set
    End Property



    ''' <summary>
    ''' Same Color comparison as the other setters: an ARGB-equal but differently named colour
    ''' still raises OnChanges.
    ''' </summary>
    Public Property ColorFondoExterior() As Color
        Get
            Return _ColorFondoExterior
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFondoExterior) Then
                Exit Property
            End If
            _ColorFondoExterior = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorFondoInterior() As Color
        Get
            Return _ColorFondoInterior
        End Get
        Set(ByVal Value As Color)
            '///Si el valor es igual al que ya tenia no hacemos nada 
            If Value.Equals(_ColorFondoInterior) Then
                Exit Property
            End If
            _ColorFondoInterior = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Public Property ColorZoom() As Color
        Get
            Return _ColorZoom
        End Get
        Set(ByVal Value As Color)
            _ColorZoom = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Automatico, the first member and therefore value 0 of EnumTipoEje.
    ''' </summary>
    Public Property EjeDeFrecuencia() As EnumTipoEje
        Get
            Return _EjeDeFrecuencia
        End Get
        Set(ByVal Value As EnumTipoEje)
            ' There is no equality check here. Setting the same axis type still raises
            ' OnChanges.
            _EjeDeFrecuencia = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ' Definición de color para colores de gráficos
    Private _ColorVariables As Color() = New Color() {Color.Blue, Color.Red, Color.DarkGreen, Color.DarkGray, Color.Black, Color.Violet, Color.Cyan, Color.Brown, Color.Fuchsia, Color.LightGreen}
    Public Property ColorVariables() As Color()
        Get
            ' Same rules as ColorEspectros: the stored array is returned, so element writes
            ' bypass OnChanges.
            Return _ColorVariables
        End Get
        Set(ByVal Value As Color())
            ' Any assignment raises OnChanges, including Nothing or the array already held.
            _ColorVariables = Value
            RaiseEvent OnChanges()
        End Set
    End Property

End Class
