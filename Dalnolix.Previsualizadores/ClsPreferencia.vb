' Holds the drawing preferences for the previewers: colors, dash styles, count limits, grid
' divisions, font and frequency-axis unit. Most color properties keep two values, a private screen
' field and a public print field. Their getter chooses between the two from the shared Impresion
' flag, so a renderer changes palette by toggling that flag before drawing, not by swapping
' preference objects. Setters store the new value and raise OnChanges, which carries no arguments,
' so listeners have to re-read the properties they draw with. Writes to the public print fields,
' and to ColorZoom, are stored without raising anything.
Imports System.Drawing.Drawing2D

''' <summary>
''' Each instance holds its own screen values and print fields, but the print switch Impresion is
''' Shared, so changing it flips the color getters of every instance at once.
''' </summary>
Friend Class ClsPreferencia
    ''' <summary>
    ''' The delegate has no parameters, so a handler cannot tell which preference changed and has to
    ''' read again every property it uses.
    ''' </summary>
    Friend Delegate Sub OnChangesEventHandler()
    ''' <summary>
    ''' Raised by a scalar setter only after a real change, by the ColorEspectros, ColorVariables
    ''' and EjeDeFrecuencia setters on every assignment, and by EndUpdate. The ColorZoom setter
    ''' never raises it.
    ''' </summary>
    Friend Event OnChanges As OnChangesEventHandler

    'Preferencias Espectro y Cepstrum
    Dim _ColorOrdenes As Color = Color.Magenta
    Dim _ColorCursorArmonicas As Color = Color.Blue
    Dim _ColorCursorBandas As Color = Color.Violet
    Dim _ColorCursorPicos As Color = Color.Black
    Dim _ColorCursor As Color = Color.DarkGreen
    Dim _ColorEtiquetas As Color = Color.Blue
    Dim _ColorFondoEtiquetas As Color = Color.White
    Dim _ColorFrecuencias As Color = Color.FromArgb(80, 80, 80)
    Dim _ColorFondoFrecuencias As Color = Color.White
    Dim _ColorAlarma As Color = Color.Peru
    Dim _ColorPeligro As Color = Color.Red
    ''' <summary>
    ''' Ten screen spectrum colors. The getter returns this array itself, not a copy, so a caller
    ''' that edits an element in place alters the preference without OnChanges being raised.
    ''' </summary>
    Dim _ColorEspectros As Color() = {Color.Blue, Color.DimGray, Color.Blue, Color.Green, Color.Violet, Color.Cyan, Color.Brown, Color.Fuchsia, Color.LightGreen, Color.YellowGreen}


    'Colores usados cuando se imprime:
    Public ColorOrdenesImpresion As Color = Color.Magenta
    Public ColorCursorArmonicasImpresion As Color = Color.Blue
    Public ColorCursorBandasImpresion As Color = Color.Violet
    Public ColorCursorPicosImpresion As Color = Color.Black
    Public ColorCursorImpresion As Color = Color.DarkGreen
    Public ColorEtiquetasImpresion As Color = Color.Blue
    Public ColorFondoEtiquetasImpresion As Color = Color.White
    Public ColorFrecuenciasImpresion As Color = Color.FromArgb(80, 80, 80)
    Public ColorFondoFrecuenciasImpresion As Color = Color.White
    ''' <summary>
    ''' Among the scalar colors in this group, only the alarm color has a different print default:
    ''' Yellow here against Peru on screen.
    ''' </summary>
    Public ColorAlarmaImpresion As Color = Color.Yellow
    Public ColorPeligroImpresion As Color = Color.Red
    ''' <summary>
    ''' The print spectrum palette differs from the screen one only in its first two entries, Black
    ''' and Red instead of Blue and DimGray. From the third entry on the two arrays match.
    ''' </summary>
    Public ColorEspectrosImpresion As Color() = {Color.Black, Color.Red, Color.Blue, Color.Green, Color.Violet, Color.Cyan, Color.Brown, Color.Fuchsia, Color.LightGreen, Color.YellowGreen}

    ''' <summary>
    ''' Dash styles have no print variant, so their getters ignore Impresion and return the same
    ''' style on screen and on paper.
    ''' </summary>
    Dim _EstiloCursor As DashStyle = DashStyle.Solid
    Dim _EstiloCursorArmonicas As DashStyle = DashStyle.Solid
    Dim _EstiloCursorBandas As DashStyle = DashStyle.Solid
    Dim _EstiloCursorPicos As DashStyle = DashStyle.Solid
    Dim _EstiloMascaras As DashStyle = DashStyle.Dot

    ''' <summary>
    ''' These count limits have no range check in their setters. Zero or negative values are stored
    ''' and announced like any other value, and the getters ignore Impresion.
    ''' </summary>
    Dim _PicosMaximos As Integer = 5
    Dim _ArmonicasMaximas As Integer = 10
    Dim _BandasMaximas As Integer = 5

    'Espectros de cascada:
    Dim _ColorEspectro As Color = Color.Black
    ''' <summary>
    ''' The waterfall colors (normal, selected, weak and strong, each with a selected form) have no
    ''' print counterparts. Their getters return the screen value even while Impresion is True.
    ''' </summary>
    Dim _ColorEspectroSeleccionado As Color = Color.Red
    Dim _ColorEspectroDebil As Color = Color.FromArgb(90, 90, 90)
    Dim _ColorEspectroSeleccionadoDebil As Color = Color.Brown
    Dim _ColorEspectroFuerte As Color = Color.Blue
    Dim _ColorEspectroSeleccionadoFuerte As Color = Color.Red

    'Preferencias Datos Crudos
    Dim _ColorCursorPrincipal As Color = Color.Red
    Dim _ColorCursorSecundario As Color = Color.Blue
    Dim _ColorCursorPeriodico As Color = Color.DarkGreen
    Dim _ColorFdo As Color = Color.Gray
    Dim _ColorFdoSeleccionada As Color = Color.Blue
    Dim _ColorSelector As Color = Color.LightGray
    Dim _ColorPuntosTrigger As Color = Color.Cyan
    Dim _EstiloCursorPrincipal As DashStyle = DashStyle.Solid
    Dim _EstiloCursorSecundario As DashStyle = DashStyle.Solid
    Dim _EstiloCursorPeriodico As DashStyle = DashStyle.Solid
    'Colores usados cuando se imprime:
    Public ColorCursorPrincipalImpresion As Color = Color.Black
    ''' <summary>
    ''' Print variants of the raw-data cursor and trace colors. Because these are public fields,
    ''' assigning them raises no OnChanges.
    ''' </summary>
    Public ColorCursorSecundarioImpresion As Color = Color.Blue
    Public ColorCursorPeriodicoImpresion As Color = Color.Green
    Public ColorFdoImpresion As Color = Color.Gray
    Public ColorFdoSeleccionadaImpresion As Color = Color.Black
    Public ColorSelectorImpresion As Color = Color.FromArgb(50, 50, 50)
    Public ColorPuntosTriggerImpresion As Color = Color.Black

    'Preferencias generales
    Dim _ColorZoom As Color = Color.FromArgb(180, 180, 180)
    Dim _ColorGrilla As Color = Color.Black
    Dim _ColorFuente As Color = Color.Black
    Dim _ColorFondoExterior As Color = Color.WhiteSmoke
    Dim _ColorFondoInterior As Color = Color.White
    ''' <summary>
    ''' Grid divisions per axis, 8 by 8 by default. The setters accept any integer, zero and
    ''' negatives included, and only skip the event when the value is unchanged.
    ''' </summary>
    Dim _DivisionesX As Integer = 8
    Dim _DivisionesY As Integer = 8
    ''' <summary>
    ''' Each instance creates its own Font. The Fuente setter replaces this reference and does not
    ''' copy the Font it receives.
    ''' </summary>
    Dim _Fuente As Font = New Font("arial", 8, FontStyle.Regular)
    'Colores usados cuando se imprime:
    Public ColorGrillaImpresion As Color = Color.FromArgb(50, 50, 50)
    Public ColorFuenteImpresion As Color = Color.Black
    Public ColorFondoExteriorImpresion As Color = Color.White
    Public ColorFondoInteriorImpresion As Color = Color.White
    Public ColorZoomImpresion As Color = Color.FromArgb(180, 180, 180)

    ''' <summary>
    ''' Starts False, the same value BeginUpdate writes. EndUpdate is the only place it becomes
    ''' True.
    ''' </summary>
    Dim CargandoNegado As Boolean = False
    ''' <summary>
    ''' Left uninitialised, so it starts at 0, which is Automatico.
    ''' </summary>
    Dim _EjeDeFrecuencia As EnumTipoEje
    Public Enum EnumTipoEje
        Automatico = 0
        Hz = 1
        CPM = 2
    End Enum


    ''' <summary>
    ''' Pattern shared by the dual color properties. The getter returns the print field while the
    ''' shared Impresion flag is True, otherwise the screen field. The setter always writes the
    ''' screen field, so an assignment made while printing has no visible effect until Impresion
    ''' goes back to False.
    ''' </summary>
    Property ColorOrdenes() As Color
        Get
            If Impresion Then Return ColorOrdenesImpresion
            Return _ColorOrdenes
        End Get
        Set(ByVal Value As Color)
            ' Color.Equals compares the color's name and known-color state as well as its ARGB
            ' value. Color.Blue and Color.FromArgb(0, 0, 255) therefore count as different, and
            ' the assignment still raises OnChanges.
            If Value.Equals(_ColorOrdenes) Then Exit Property
            _ColorOrdenes = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorCursorArmonicas() As Color
        Get
            If Impresion Then Return ColorCursorArmonicasImpresion
            Return _ColorCursorArmonicas
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorCursorArmonicas) Then Exit Property
            _ColorCursorArmonicas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorCursorBandas() As Color
        Get
            If Impresion Then Return ColorCursorBandasImpresion
            Return _ColorCursorBandas
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorCursorBandas) Then Exit Property
            _ColorCursorBandas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorCursorPicos() As Color
        Get
            If Impresion Then Return ColorCursorPicosImpresion
            Return _ColorCursorPicos
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorCursorPicos) Then Exit Property
            _ColorCursorPicos = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorCursor() As Color
        Get
            If Impresion Then Return ColorCursorImpresion
            Return _ColorCursor
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorCursor) Then Exit Property
            _ColorCursor = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorEtiquetas() As Color
        Get
            If Impresion Then Return ColorEtiquetasImpresion
            Return _ColorEtiquetas
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorEtiquetas) Then Exit Property
            _ColorEtiquetas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorFondoEtiquetas() As Color
        Get
            If Impresion Then Return ColorFondoEtiquetasImpresion
            Return _ColorFondoEtiquetas
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFondoEtiquetas) Then Exit Property
            _ColorFondoEtiquetas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorFrecuencias() As Color
        Get
            If Impresion Then Return ColorFrecuenciasImpresion
            Return _ColorFrecuencias
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFrecuencias) Then Exit Property
            _ColorFrecuencias = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorFondoFrecuencias() As Color
        Get
            If Impresion Then Return ColorFondoFrecuenciasImpresion
            Return _ColorFondoFrecuencias
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFondoFrecuencias) Then Exit Property
            _ColorFondoFrecuencias = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorAlarma() As Color
        Get
            If Impresion Then Return ColorAlarmaImpresion
            Return _ColorAlarma
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorAlarma) Then Exit Property
            _ColorAlarma = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorPeligro() As Color
        Get
            If Impresion Then Return ColorPeligroImpresion
            Return _ColorPeligro
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorPeligro) Then Exit Property
            _ColorPeligro = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' Chooses between the screen and print palettes by Impresion, like the scalar colors, but
    ''' returns the live array.
    ''' </summary>
    Property ColorEspectros() As Color()
        Get
            If Impresion Then Return ColorEspectrosImpresion
            Return _ColorEspectros
        End Get
        Set(ByVal Value As Color())
            ' There is no equality check, so assigning the same array, or one with identical
            ' entries, still raises OnChanges. A Nothing array is stored as given.
            _ColorEspectros = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property PicosMaximos() As Integer
        Get
            Return _PicosMaximos
        End Get
        Set(ByVal Value As Integer)
            If _PicosMaximos = Value Then Exit Property
            _PicosMaximos = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ArmonicasMaximas() As Integer
        Get
            Return _ArmonicasMaximas
        End Get
        Set(ByVal Value As Integer)
            If _ArmonicasMaximas = Value Then Exit Property
            _ArmonicasMaximas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property BandasMaximas() As Integer
        Get
            Return _BandasMaximas
        End Get
        Set(ByVal Value As Integer)
            If _BandasMaximas = Value Then Exit Property
            _BandasMaximas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property EstiloCursor() As DashStyle
        Get
            Return _EstiloCursor
        End Get
        Set(ByVal Value As DashStyle)
            ' Or evaluates both comparisons, and either one ends the setter without raising.
            ' DashStyle.Custom is refused silently and the old style stays, because the class
            ' keeps no dash pattern to go with a custom style.
            If Value = DashStyle.Custom Or Value = _EstiloCursor Then Exit Property
            _EstiloCursor = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' The name is spelled with a lowercase 'armonicas'. VB is case-insensitive, so callers may
    ''' also write EstiloCursorArmonicas.
    ''' </summary>
    Property EstiloCursorarmonicas() As DashStyle
        Get
            Return _EstiloCursorArmonicas
        End Get
        Set(ByVal Value As DashStyle)
            If Value = DashStyle.Custom Or Value = _EstiloCursorArmonicas Then Exit Property
            _EstiloCursorArmonicas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property EstiloCursorBandas() As DashStyle
        Get
            Return _EstiloCursorBandas
        End Get
        Set(ByVal Value As DashStyle)
            If Value = DashStyle.Custom Or Value = _EstiloCursorBandas Then Exit Property

            _EstiloCursorBandas = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property EstiloCursorPicos() As DashStyle
        Get
            Return _EstiloCursorPicos
        End Get
        Set(ByVal Value As DashStyle)
            If Value = DashStyle.Custom Or Value = _EstiloCursorPicos Then Exit Property

            _EstiloCursorPicos = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property EstiloMascaras() As DashStyle
        Get
            Return _EstiloMascaras
        End Get
        Set(ByVal Value As DashStyle)
            If Value = DashStyle.Custom Or Value = _EstiloMascaras Then Exit Property

            _EstiloMascaras = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    'Espectros de cascada:
    Property ColorEspectrosCascada() As Color
        Get
            ' Returns the screen field directly. Waterfall colors look the same whether or not
            ' Impresion is set.
            Return _ColorEspectro
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorEspectro) Then Exit Property
            _ColorEspectro = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorEspectroSeleccionadoCascada() As Color
        Get
            Return _ColorEspectroSeleccionado
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorEspectroSeleccionado) Then Exit Property
            _ColorEspectroSeleccionado = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorEspectrosCascadaDebil() As Color
        Get
            Return _ColorEspectroDebil
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorEspectroDebil) Then Exit Property
            _ColorEspectroDebil = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property ColorEspectroSeleccionadoCascadaDebil() As Color
        Get
            Return _ColorEspectroSeleccionadoDebil
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorEspectroSeleccionadoDebil) Then Exit Property
            _ColorEspectroSeleccionadoDebil = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorEspectrosCascadaFuerte() As Color
        Get
            Return _ColorEspectroFuerte
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorEspectroFuerte) Then Exit Property
            _ColorEspectroFuerte = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property ColorEspectroSeleccionadoCascadaFuerte() As Color
        Get
            Return _ColorEspectroSeleccionadoFuerte
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorEspectroSeleccionadoFuerte) Then Exit Property
            _ColorEspectroSeleccionadoFuerte = Value
            RaiseEvent OnChanges()
        End Set
    End Property


    'Datos Crudos
    Property ColorCursorPrincipal() As Color
        Get
            ' The raw-data cursor and trace colors follow the same screen/print switch and the
            ' same change check as the spectrum colors.
            If Impresion Then Return ColorCursorPrincipalImpresion
            Return _ColorCursorPrincipal
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorCursorPrincipal) Then Exit Property
            _ColorCursorPrincipal = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorCursorSecundario() As Color
        Get
            If Impresion Then Return ColorCursorSecundarioImpresion
            Return _ColorCursorSecundario
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorCursorSecundario) Then Exit Property
            _ColorCursorSecundario = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property ColorCursorPeriodico() As Color
        Get
            If Impresion Then Return ColorCursorPeriodicoImpresion
            Return _ColorCursorPeriodico
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorCursorPeriodico) Then Exit Property
            _ColorCursorPeriodico = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property ColorFdo() As Color
        Get
            If Impresion Then Return ColorFdoImpresion
            Return _ColorFdo
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFdo) Then Exit Property
            _ColorFdo = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorFdoSeleccionada() As Color
        Get
            If Impresion Then Return ColorFdoSeleccionadaImpresion
            Return _ColorFdoSeleccionada
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFdoSeleccionada) Then Exit Property
            _ColorFdoSeleccionada = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorPuntosTrigger() As Color
        Get
            If Impresion Then Return ColorPuntosTriggerImpresion
            Return _ColorPuntosTrigger
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorPuntosTrigger) Then Exit Property
            _ColorPuntosTrigger = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' The raw-data cursor styles keep the same rule as the spectrum cursors: Custom and repeated
    ''' values are ignored, and any other style raises OnChanges.
    ''' </summary>
    Property EstiloCursorPrincipal() As DashStyle
        Get
            Return _EstiloCursorPrincipal
        End Get
        Set(ByVal Value As DashStyle)
            If Value = DashStyle.Custom Or Value = _EstiloCursorPrincipal Then Exit Property
            _EstiloCursorPrincipal = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property EstiloCursorSecundario() As DashStyle
        Get
            Return _EstiloCursorSecundario
        End Get
        Set(ByVal Value As DashStyle)
            If Value = DashStyle.Custom Or Value = _EstiloCursorSecundario Then Exit Property

            _EstiloCursorSecundario = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property EstiloCursorPeriodico() As DashStyle
        Get
            Return _EstiloCursorPeriodico
        End Get
        Set(ByVal Value As DashStyle)
            If Value = DashStyle.Custom Or Value = _EstiloCursorPeriodico Then Exit Property

            _EstiloCursorPeriodico = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    'Generales
    Property DivisionesX() As Integer
        Get
            Return _DivisionesX
        End Get
        Set(ByVal Value As Integer)
            If _DivisionesX = Value Then Exit Property
            _DivisionesX = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property DivisionesY() As Integer
        Get
            Return _DivisionesY
        End Get
        Set(ByVal Value As Integer)
            If _DivisionesY = Value Then Exit Property
            _DivisionesY = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property Fuente() As Font
        Get
            Return _Fuente
        End Get
        Set(ByVal Value As Font)
            ' Compared by reference with Is. A new Font with the same family, size and style
            ' counts as a change and raises OnChanges, while assigning the very same object does
            ' not. Nothing is accepted and stored.
            If _Fuente Is Value Then Exit Property
            _Fuente = Value

            RaiseEvent OnChanges()
        End Set
    End Property
    Property ColorGrilla() As Color
        Get
            If Impresion Then Return ColorGrillaImpresion
            Return _ColorGrilla
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorGrilla) Then Exit Property
            _ColorGrilla = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorFuente() As Color
        Get
            If Impresion Then Return ColorFuenteImpresion
            Return _ColorFuente
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFuente) Then Exit Property
            _ColorFuente = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    Property ColorFondoExterior() As Color
        Get
            If Impresion Then Return ColorFondoExteriorImpresion
            Return _ColorFondoExterior
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFondoExterior) Then Exit Property
            _ColorFondoExterior = Value
            RaiseEvent OnChanges()
        End Set
    End Property
    Property ColorFondoInterior() As Color
        Get
            If Impresion Then Return ColorFondoInteriorImpresion
            Return _ColorFondoInterior
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(_ColorFondoInterior) Then Exit Property
            _ColorFondoInterior = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' The getter honours Impresion, but the print default here is the same gray, 180, 180, 180, as
    ''' the screen default.
    ''' </summary>
    Property ColorZoom() As Color
        Get
            If Impresion Then Return ColorZoomImpresion
            Return _ColorZoom
        End Get
        Set(ByVal Value As Color)
            ' Unlike every other setter, this one neither compares nor raises OnChanges, so
            ' listeners are not notified when the zoom color changes.
            _ColorZoom = Value
        End Set
    End Property

    Property EjeDeFrecuencia() As EnumTipoEje
        Get
            Return _EjeDeFrecuencia
        End Get
        Set(ByVal Value As EnumTipoEje)
            ' Raises OnChanges even when the same axis type is assigned again. Any integer
            ' converted to EnumTipoEje is stored without checking that it is a defined member.
            _EjeDeFrecuencia = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' Only writes False to CargandoNegado and raises nothing. The setters called afterwards still
    ''' raise OnChanges one by one.
    ''' </summary>
    Public Sub BeginUpdate()
        CargandoNegado = False
    End Sub

    ''' <summary>
    ''' Sets CargandoNegado and then raises OnChanges once, whether or not any preference changed
    ''' since BeginUpdate, so a caller can force listeners to refresh after a series of assignments.
    ''' </summary>
    Public Sub EndUpdate()
        CargandoNegado = True
        RaiseEvent OnChanges()
    End Sub

    ''' <summary>
    ''' The getter appears before its backing field. VB runs field initializers in the constructor
    ''' whatever their textual order, so the default palette is already in place before any call.
    ''' </summary>
    Property ColorVariables() As Color()
        Get
            If Impresion Then Return ColorVariablesImpresion
            Return _ColorVariables
        End Get
        Set(ByVal Value As Color())
            ' Like ColorEspectros, this setter has no equality check and raises OnChanges on every
            ' assignment. An element edited through the getter's array raises nothing.
            _ColorVariables = Value
            RaiseEvent OnChanges()
        End Set
    End Property

    ''' <summary>
    ''' Ten per-variable screen colors. The print defaults below match them element by element, but
    ''' they are separate arrays, so editing one leaves the other unchanged.
    ''' </summary>
    Dim _ColorVariables() As Color = New Color() {Color.Blue, Color.Red, Color.DarkGreen, Color.DarkGray, Color.Black, Color.Violet, Color.Cyan, Color.Brown, Color.Fuchsia, Color.LightGreen}

    'Colores usados cuando se imprime:
    Public ColorVariablesImpresion() As Color = New Color() {Color.Blue, Color.Red, Color.DarkGreen, Color.DarkGray, Color.Black, Color.Violet, Color.Cyan, Color.Brown, Color.Fuchsia, Color.LightGreen}
    ''' <summary>
    ''' Shared across all instances: one switch moves every ClsPreferencia color getter to its print
    ''' field. A caller that sets it for printing must set it back to False afterwards, or screen
    ''' drawing keeps the print palette.
    ''' </summary>
    Friend Shared Impresion As Boolean = False
End Class
