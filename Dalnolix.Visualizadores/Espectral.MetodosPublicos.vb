' Adds the public surface of the spectrum chart control: localizable caption properties, clipboard
' export, printing, auto-scaling, selector and vertical zoom, mouse hit-testing and peak
' refinement. Each caption setter ignores an unchanged value, reloads only the tables whose text
' uses that caption through the CargarDatos methods, then redraws through Actualizar.
' ImprimirGrafico is the single drawing path shared by printing and by both image copies, so
' layout changes there reach every output. AutoEscalar, the selector and the zoom methods change
' the shared limits (MinFrec, MaxFrec, MinVariable, MaxVariable). The cursor searches and tables
' are then refreshed against those limits.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Dalnolix.Visualizadores.ClsEspectro
Imports Dalnolix.Procesamiento
Imports Impresiones
Imports System.ComponentModel

Partial Public Class Espectral
    Inherits GraficadorBase


#Region "Leyendas"

    ''' <summary>
    ''' The variable-axis caption reloads no table; instead the zone rectangles are recomputed
    ''' before the redraw, so the layout is rebuilt with the new text.
    ''' </summary>
    <Localizable(True)> Public Property LeyendaVariable() As String
        Get
            Return _LeyendaVariable
        End Get
        Set(ByVal Value As String)
            If (Value = _LeyendaVariable) Then
                Return
            End If

            _LeyendaVariable = Value

            'calculo el ordinal maximo
            Me.CalcularRectangulosDeZonas()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaARMONICAS() As String
        Get
            Return _LeyendaARMONICAS
        End Get
        Set(ByVal Value As String)
            If (Value = _LeyendaARMONICAS) Then
                Return
            End If

            _LeyendaARMONICAS = Value

            'actualizo la tabla
            CargarDatosArmonicas()

            Me.Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' The frequency caption appears in several tables, so every table loader called here runs
    ''' again; only CargarDatosSelector is left out.
    ''' </summary>
    <Localizable(True)> Public Property LeyendaFrec() As String
        Get
            Return _LeyendaFrec
        End Get
        Set(ByVal Value As String)
            If (_LeyendaFrec = Value) Then
                Exit Property
            End If

            _LeyendaFrec = Value

            'actualizo la tabla
            CargarDatosReferencias()
            CargarDatosPicos()
            CargarDatosArmonicas()
            CargarDatosBandas()
            CargarDatosEtiquetas()
            CargarDatosFrecuencias()

            Me.Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Same reload set as LeyendaFrec: every table loader except CargarDatosSelector.
    ''' </summary>
    <Localizable(True)> Public Property LeyendaOrden() As String
        Get
            Return _LeyendaOrden
        End Get
        Set(ByVal Value As String)
            If (_LeyendaOrden = Value) Then
                Exit Property
            End If

            _LeyendaOrden = Value

            'actualizo la tabla
            CargarDatosReferencias()
            CargarDatosPicos()
            CargarDatosArmonicas()
            CargarDatosBandas()
            CargarDatosEtiquetas()
            CargarDatosFrecuencias()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaFund() As String
        Get
            Return _LeyendaFund
        End Get
        Set(ByVal Value As String)
            If (_LeyendaFund = Value) Then
                Exit Property
            End If

            _LeyendaFund = Value

            'actualizo la tabla
            CargarDatosArmonicas()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaPico() As String
        Get
            Return _LeyendaPico
        End Get
        Set(ByVal Value As String)
            If (_LeyendaPico = Value) Then
                Exit Property
            End If

            _LeyendaPico = Value

            'actualizo la tabla
            CargarDatosPicos()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaPICOS() As String
        Get
            Return _LeyendaPICOS
        End Get
        Set(ByVal Value As String)
            If (_LeyendaPICOS = Value) Then
                Exit Property
            End If

            _LeyendaPICOS = Value

            'actualizo la tabla
            CargarDatosPicos()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaNIVEL() As String
        Get
            Return _LeyendaNIVEL
        End Get
        Set(ByVal Value As String)
            If (_LeyendaNIVEL = Value) Then
                Exit Property
            End If

            _LeyendaNIVEL = Value

            'actualizo la tabla
            CargarDatosPicos()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaESPECTRO() As String
        Get
            Return _LeyendaESPECTRO
        End Get
        Set(ByVal Value As String)
            If (_LeyendaESPECTRO = Value) Then
                Exit Property
            End If

            _LeyendaESPECTRO = Value

            'actualizo la tabla
            CargarDatosReferencias()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaESPECTROS() As String
        Get
            Return _LeyendaESPECTROS
        End Get
        Set(ByVal Value As String)
            If (_LeyendaESPECTROS = Value) Then
                Exit Property
            End If

            _LeyendaESPECTROS = Value

            'actualizo la tabla
            CargarDatosReferencias()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaCURSOR() As String
        Get
            Return _LeyendaCURSOR
        End Get
        Set(ByVal Value As String)
            If (_LeyendaCURSOR = Value) Then
                Exit Property
            End If

            _LeyendaCURSOR = Value

            'actualizo la tabla
            CargarDatosReferencias()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaETIQUETAS() As String
        Get
            Return _LeyendaETIQUETAS
        End Get
        Set(ByVal Value As String)
            If (_LeyendaETIQUETAS = Value) Then
                Exit Property
            End If

            _LeyendaETIQUETAS = Value

            'actualizo la tabla
            CargarDatosEtiquetas()

            Me.Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' The label caption is used by both the characteristic-frequency table and the labels table,
    ''' so both are reloaded.
    ''' </summary>
    <Localizable(True)> Public Property LeyendaEtiqueta() As String
        Get
            Return _LeyendaEtiqueta
        End Get
        Set(ByVal Value As String)
            If (_LeyendaEtiqueta = Value) Then
                Exit Property
            End If

            _LeyendaEtiqueta = Value

            'actualizo la tabla
            CargarDatosFrecuencias()
            CargarDatosEtiquetas()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaFRECUENCIASCARACTERISTICAS() As String
        Get
            Return _LeyendaFRECUENCIASCARACTERISTICAS
        End Get
        Set(ByVal Value As String)
            If (_LeyendaFRECUENCIASCARACTERISTICAS = Value) Then
                Exit Property
            End If

            _LeyendaFRECUENCIASCARACTERISTICAS = Value

            'actualizo la tabla
            CargarDatosFrecuencias()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaBANDASLATERALES() As String
        Get
            Return _LeyendaBANDASLATERALES
        End Get
        Set(ByVal Value As String)
            If (_LeyendaBANDASLATERALES = Value) Then
                Exit Property
            End If

            _LeyendaBANDASLATERALES = Value

            'actualizo la tabla
            CargarDatosBandas()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaCentral() As String
        Get
            Return _LeyendaCentral
        End Get
        Set(ByVal Value As String)
            If (_LeyendaCentral = Value) Then
                Exit Property
            End If

            _LeyendaCentral = Value

            'actualizo la tabla
            CargarDatosBandas()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaDelta() As String
        Get
            Return _LeyendaDelta
        End Get
        Set(ByVal Value As String)
            If (_LeyendaDelta = Value) Then
                Exit Property
            End If

            _LeyendaDelta = Value

            'actualizo la tabla
            CargarDatosBandas()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaRMSSELECTOR() As String
        Get
            Return _LeyendaRMSSELECTOR
        End Get
        Set(ByVal Value As String)
            If (_LeyendaRMSSELECTOR = Value) Then
                Exit Property
            End If

            _LeyendaRMSSELECTOR = Value

            'actualizo la tabla
            CargarDatosSelector()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaFmax() As String
        Get
            Return _LeyendaFmax
        End Get
        Set(ByVal Value As String)
            If (_LeyendaFmax = Value) Then
                Exit Property
            End If

            _LeyendaFmax = Value

            'actualizo la tabla
            CargarDatosSelector()

            Me.Actualizar()
        End Set
    End Property

    <Localizable(True)> Public Property LeyendaFmin() As String
        Get
            Return _LeyendaFmin
        End Get
        Set(ByVal Value As String)
            If (_LeyendaFmin = Value) Then
                Exit Property
            End If

            _LeyendaFmin = Value

            'actualizo la tabla
            CargarDatosSelector()

            Me.Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' No table loader is called for this caption; the setter only redraws.
    ''' </summary>
    <Localizable(True)> Public Property LeyendaDeterminante() As String
        Get
            Return _LeyendaDeterminante
        End Get
        Set(ByVal Value As String)
            If (_LeyendaDeterminante = Value) Then
                Exit Property
            End If

            _LeyendaDeterminante = Value


            Me.Actualizar()
        End Set
    End Property

#End Region

    'Etiqueta en formato de ClsEtiqueta
    Public ReadOnly Property Etiqueta() As ClsEtiqueta
        Get
            Return _Etiqueta
        End Get
    End Property

#Region "Metodos Publicos del usuario"


    ''' <summary>
    ''' Renders the chart at the control's current pixel size, encodes it as JPEG into memory,
    ''' decodes it back and places the result on the clipboard. The clipboard image therefore
    ''' carries JPEG compression. Passing True to SetDataObject keeps the data on the clipboard
    ''' after the application exits.
    ''' </summary>
    Public Sub CopiarGraficoJpeg(ByVal IncluirTablas As Boolean)
        Dim alt As Single = Me.Height
        Dim anc As Single = Me.Width
        Dim bm As New Bitmap(CInt(anc), CInt(alt))

        Dim Gr As Graphics = System.Drawing.Graphics.FromImage(bm)
        Me.ImprimirGrafico(Gr, New RectangleF(0, 0, anc, alt), IncluirTablas)
        Gr.Dispose()

        Dim str As New System.IO.MemoryStream
        bm.Save(str, System.Drawing.Imaging.ImageFormat.Jpeg)
        bm.Dispose()

        Dim bmi As Bitmap
        ' The stream is left open because a GDI+ image created with Image.FromStream needs its
        ' stream for as long as the image lives.
        bmi = Image.FromStream(str)

        Clipboard.SetDataObject(bmi, True)
    End Sub

    ''' <summary>
    ''' Builds one RTF document from the seven tables in the same order ImprimirGrafico stacks them,
    ''' and puts it on the clipboard as Rtf. Only the reference table is asked for its string with
    ''' True; each later table is appended after a paragraph reset and an empty paragraph, which
    ''' leaves a blank line between tables.
    ''' </summary>
    Public Sub CopiarTablas()
        Dim dta As DataObject
        Dim s As String
        Dim ss As String

        s = TablaRef.GetRTFString(True)

        ' In Visual Basic, comparing a string with = Nothing is also true for an empty string, so
        ' an empty reference table aborts the copy. The later Is Nothing checks only skip a null
        ' string.
        If s = Nothing Then Exit Sub

        ss = TablaSel.GetRTFString()
        If Not ss Is Nothing Then
            s &= " \pard   \par" & ss
        End If

        ss = TablaArm.GetRTFString()
        If Not ss Is Nothing Then
            s &= " \pard   \par" & ss
        End If

        ss = TablaBandas.GetRTFString()
        If Not ss Is Nothing Then
            s &= " \pard   \par" & ss
        End If

        ss = TablaPicos.GetRTFString()
        If Not ss Is Nothing Then
            s &= " \pard   \par" & ss
        End If

        ss = TablaEt.GetRTFString()
        If Not ss Is Nothing Then
            s &= " \pard   \par" & ss
        End If

        ss = TablaFc.GetRTFString()
        If Not ss Is Nothing Then
            s &= " \pard   \par" & ss
        End If

        ' These two braces are the only closing braces added here, so they must match groups left
        ' open in the string returned by TablaRef.GetRTFString(True).
        s &= "}"

        s &= "}"

        dta = New DataObject
        dta.SetData(DataFormats.Rtf, s)
        Clipboard.SetDataObject(dta, True)
    End Sub

    ''' <summary>
    ''' Produces an enhanced metafile the size of the control, using the control's screen device
    ''' context as the reference for resolution. ImprimirGrafico draws into it, and the metafile is
    ''' then handed to the clipboard helper together with the control's window handle.
    ''' </summary>
    Public Sub CopiarGraficoMetafile(ByVal IncluirTablas As Boolean)
        Dim gr As Graphics
        Dim dc As IntPtr
        Dim alt As Single
        Dim anc As Single

        gr = Me.CreateGraphics
        dc = gr.GetHdc


        alt = Me.Height
        anc = Me.Width

        ' The frame rectangle is given in pixels (MetafileFrameUnit.Pixel), matching the Width and
        ' Height read from the control.
        Dim mf As New System.Drawing.Imaging.Metafile(dc, New Rectangle(0, 0, anc, alt), System.Drawing.Imaging.MetafileFrameUnit.Pixel)
        Dim mfgr As Graphics

        mfgr = Graphics.FromImage(mf)
        Me.ImprimirGrafico(mfgr, New RectangleF(0, 0, anc, alt), IncluirTablas)

        ' GDI+ only finishes recording a metafile when the Graphics drawing into it is disposed.
        ' That must happen before the metafile is placed on the clipboard.
        mfgr.Dispose()

        ' The device context is needed only while the metafile is being created; it is released
        ' before disposing the screen Graphics it came from.
        gr.ReleaseHdc(dc)
        gr.Dispose()

        ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, mf)

    End Sub

    ''' <summary>
    ''' Lays out and draws the whole chart inside Rec. The frequency axis is a strip of the axis
    ''' height along the bottom, the order axis a strip along the top, and the variable axis a
    ''' column on the left. A 10-unit margin is kept on the right. Example: Rec 0,0,800,600 with
    ''' axis heights 30 and 20 and axis width 60 gives a plot area of 60,20,730,550. Any exception
    ''' ends the drawing silently.
    ''' </summary>
    Public Sub ImprimirGrafico(ByVal G As Graphics, ByVal Rec As RectangleF, Optional ByVal IncluirTablas As Boolean = False)

        Try

            'calculo los rectangulos de cada seccion
            Dim AltEjeF As Single = Me.GetAltoEjeFrec()
            Dim AltEjeOrd As Single = Me.GetAltoEjeOrdenes()
            Dim AnchoEjeY As Single = Me.GetAnchoEjeVariable(G)

            'calculo el rectangulo inferior
            Dim RecGraf As New RectangleF(Rec.X + AnchoEjeY, Rec.Y + Rec.Height - AltEjeF, Rec.Width - AnchoEjeY - 10, AltEjeF)

            'calculo el rectangulo de la izquierda
            Dim RecEjeY As New RectangleF(Rec.X, Rec.Y + AltEjeOrd, AnchoEjeY, Rec.Height - AltEjeF - AltEjeOrd)

            'calculo el rectangulo superior
            Dim RecEjeOrd As New RectangleF(Rec.X + AnchoEjeY, Rec.Y, Rec.Width - AnchoEjeY - 10, AltEjeOrd)

            'calculo el recangulo real del grafico
            Dim RecGraf2 As New RectangleF(Rec.X + AnchoEjeY, Rec.Y + AltEjeOrd, Rec.Width - AnchoEjeY - 10, RecEjeY.Height)

            'DIBUJO EL FONDO DE TODO. Fondo BLANCO!!!!
            G.FillRectangle(Brushes.White, Rec)

            'DIBUJO EL EJE DE FRECUENCIA
            Me.DibujarEjeFrec(G, RecGraf)
            Me.DibujarEjeVariable(G, RecEjeY)
            Me.DibujarEjeOrdenes(G, RecEjeOrd)

            ' The three axes are drawn first, so they still appear when the plot area is shorter
            ' than 30 units; only the background, grid, spectra, cursors and tables are skipped.
            If (RecEjeY.Height < 30) Then 'no hay espacio suficiente
                Exit Sub
            End If

            'BORRO EL FONDO EN MI AREA
            Me.DibujarFondo(G, RecGraf2)

            'dibujo la grilla
            Me.DibujarGrilla(G, RecGraf2, True)

            Dim r As Region

            ' The previous clip is saved and intersected with the plot area, so spectra, cursors
            ' and tables cannot paint over the axes. It is restored at the end so the caller's
            ' Graphics keeps its own clip.
            Dim oldr As Region = G.Clip.Clone()

            r = G.Clip.Clone
            r.Intersect(RecGraf2)

            G.Clip = r

            'dibujo los espectros
            Me.DibujarEspectros(G, RecGraf2, True)

            'dibujo los cursores
            Me.DibujarCursores(G, RecGraf2)

            'dibujo los cursores de los espectros
            Me.DibujarCursoresDeEspectros(G, RecGraf2)

            ' The tables are stacked top to bottom from the plot area's top edge, each one flush
            ' with its right edge. Their sizes come from each table's Rec, so those sizes must
            ' already be up to date. They are drawn while the plot-area clip is still active.
            If (IncluirTablas) Then

                'busco el ultimo rectangulo de tablas
                Dim RecTablaRef As RectangleF
                Dim RecTablaSel As RectangleF
                Dim RecTablaArm As RectangleF
                Dim RecTablaBandas As RectangleF
                Dim RecTablaPicos As RectangleF
                Dim RecTablaEt As RectangleF
                Dim RecTablaFc As RectangleF

                RecTablaRef = New RectangleF(RecGraf2.Right - TablaRef.Rec.Width, RecGraf2.Y, TablaRef.Rec.Width, TablaRef.Rec.Height)
                RecTablaSel = New RectangleF(RecGraf2.Right - TablaSel.Rec.Width, RecTablaRef.Bottom, TablaSel.Rec.Width, TablaSel.Rec.Height)
                RecTablaArm = New RectangleF(RecGraf2.Right - TablaArm.Rec.Width, RecTablaSel.Bottom, TablaArm.Rec.Width, TablaArm.Rec.Height)
                RecTablaBandas = New RectangleF(RecGraf2.Right - TablaBandas.Rec.Width, RecTablaArm.Bottom, TablaBandas.Rec.Width, TablaBandas.Rec.Height)
                RecTablaPicos = New RectangleF(RecGraf2.Right - TablaPicos.Rec.Width, RecTablaBandas.Bottom, TablaPicos.Rec.Width, TablaPicos.Rec.Height)
                RecTablaEt = New RectangleF(RecGraf2.Right - TablaEt.Rec.Width, RecTablaPicos.Bottom, TablaEt.Rec.Width, TablaEt.Rec.Height)
                RecTablaFc = New RectangleF(RecGraf2.Right - TablaFc.Rec.Width, RecTablaEt.Bottom, TablaFc.Rec.Width, TablaFc.Rec.Height)


                TablaRef.Imprimir(G, RecTablaRef)
                TablaSel.Imprimir(G, RecTablaSel)
                TablaArm.Imprimir(G, RecTablaArm)
                TablaBandas.Imprimir(G, RecTablaBandas)
                TablaPicos.Imprimir(G, RecTablaPicos)
                TablaEt.Imprimir(G, RecTablaEt)
                TablaFc.Imprimir(G, RecTablaFc)

            End If

            G.Clip = oldr

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the frequency and variable limits from the loaded spectra. The Actualizando flag
    ''' is saved, forced to True while the limits and tables change, and restored before the single
    ''' final Actualizar call.
    ''' </summary>
    Public Sub AutoEscalar()
        Dim frecmax As Single
        Dim frecmin As Single
        Dim variablemax As Single
        Dim variablemin As Single
        Dim anterior As Boolean

        anterior = Actualizando
        Actualizando = True

        ' With no spectra, fixed defaults are used: 0 to 10000 in frequency, 0 to 25 in the
        ' variable, linear scale.
        If (Espectros.Count = 0) Then
            _MaxFrec = 10000
            _MinFrec = 0
            _MaxVariable = 25
            _MinVariable = 0
            _EscalaVertical = EnumEscala.Lineal

        Else

            Dim Espectro As ClsEspectro

            ' The frequency range always starts at 0. The variable minimum starts at 1000, so the
            ' auto-scaled minimum never exceeds the value GetValorInferior gives for 1000.
            frecmin = 0
            frecmax = 0
            variablemin = 1000
            variablemax = 0

            For Each Espectro In Espectros
                frecmax = Math.Max(frecmax, Espectro.Fmax)
                variablemin = Math.Min(variablemin, Espectro.Min)
                variablemax = Math.Max(variablemax, Espectro(False))
            Next

            ' When masks are shown, the selected spectrum's indexed value with True also takes
            ' part in the maximum, so the masks fit inside the new scale.
            If (Not EspectroSeleccionado Is Nothing AndAlso Me.MascarasVisibles) Then
                variablemin = Math.Min(variablemin, EspectroSeleccionado.Min)
                variablemax = Math.Max(variablemax, EspectroSeleccionado(True))
            End If

            _MaxFrec = frecmax
            _MinFrec = frecmin
            ' Example: a largest value of 40 becomes 50, and a smallest value of 0.03 becomes
            ' 0.01. On a linear scale the minimum is then forced back to 0.
            _MaxVariable = GetValorSuperior(variablemax)
            _MinVariable = GetValorInferior(variablemin)

            If (_EscalaVertical = EnumEscala.Lineal) Then
                _MinVariable = 0
            End If

        End If

        'busco los picos en el rango nuevo
        Me.BuscarPicos()
        Me.CargarDatosPicos()

        Me.CargarDatosFrecuencias()
        Me.CargarDatosEtiquetas()
        Me.BuscarCotaExponenteY()

        'recalculo los lugares de las marcas
        Me.CalcularRectangulosDeZonas()

        Actualizando = anterior

        Me.Actualizar()
    End Sub

    'calculo el siguiente limite del MAXIMOVARIABLE
    Private Function GetValorSuperior(ByVal x As Single) As Single

        ' Returns the first value of the 1-2-5 series above x * 1.1. For example, x = 40 gives 44,
        ' so the result is 50. If x * 1.1 reaches 5e5, no branch returns and the function gives x * 1.1.
        For i = -5 To 5
            ' A zero or negative x returns 1e-5 on the first test, because x * 1.1 is then below
            ' it.
            If ((1 * (10 ^ i) > x * 1.1)) Then
                Return 1 * (10 ^ i)
            End If

            If ((2 * (10 ^ i) > x * 1.1)) Then
                Return 2 * (10 ^ i)
            End If

            If ((5 * (10 ^ i) > x * 1.1)) Then
                Return 5 * (10 ^ i)
            End If
        Next

        Return x * 1.1
    End Function

    ''' <summary>
    ''' Returns the largest power of ten from 1e5 down to 1e-5 that is strictly below x. Both 0.03
    ''' and 0.06 give 0.01, and 300 gives 100. Any x at or below 1e-5, including zero and negatives,
    ''' falls through to 0.000001.
    ''' </summary>
    Private Function GetValorInferior(ByVal x As Single) As Single
        'busco el valor inferior
        For i = 5 To -5 Step -1
            If (1 * (10 ^ i) < x) Then
                Return 1 * (10 ^ i)
            ElseIf (2 * (10 ^ i) < x) Then
                Return 2 * (10 ^ i)
            ElseIf (5 * (10 ^ i) < x) Then
                Return 5 * (10 ^ i)
            End If
        Next

        Return 0.000001
    End Function

    ''' <summary>
    ''' Moves the frequency selector and repaints only what changed. The old rectangle is built from
    ''' SelectorInicio and SelectorAncho before the fields change, and the new one after. Their XOR
    ''' covers only the strips that differ. Example: with range 0–1000 and a plot 500 wide at x 50,
    ''' moving from 100–300 to 200–400 repaints x 100–150 and 200–250.
    ''' </summary>
    Public Sub SetearPosicionSelector(ByVal Fmin As Single, ByVal Fmax As Single)
        Dim invalidar As Boolean = SelectorFmin <> Fmin Or SelectorFmax <> Fmax

        'borro el selector anterior
        Dim r As New RectangleF(RecGrafico.X + RecGrafico.Width * SelectorInicio, RecGrafico.Y, RecGrafico.Width * SelectorAncho, RecGrafico.Height)
        Dim reg As New Region(r)

        'es leido en el principio y fin de todo
        _SelectorFmax = Fmax
        _SelectorFmin = Fmin

        Dim r2 As New RectangleF(RecGrafico.X + RecGrafico.Width * SelectorInicio, RecGrafico.Y, RecGrafico.Width * SelectorAncho, RecGrafico.Height)
        reg.Xor(r2)

        'invalido la region
        If (invalidar) Then
            Me.CargarDatosSelector()

            Dim newsel As New RectangleF(TablaSel.Rec.X - 2, TablaSel.Rec.Y - 2, TablaSel.Rec.Width + 4, TablaSel.Rec.Height + 4)

            reg.Union(newsel)
            Me.Actualizar(reg)
        End If
        reg.Dispose()

    End Sub

    ''' <summary>
    ''' Zooms the frequency axis to the selector only when the selector is visible and spans more
    ''' than 0.01. Both limits are set and the selector hidden inside one BeginUpdate/EndUpdate
    ''' pair.
    ''' </summary>
    Public Sub SetearZoomDelSelector()

        If Not SelectorVisible Then Exit Sub

        If SelectorFmax > (SelectorFmin + 0.01) Then
            'actualizo el zoom de este proceso
            Me.BeginUpdate()
            MinFrec = SelectorFmin
            MaxFrec = SelectorFmax
            Me.SelectorVisible = False
            Me.EndUpdate()
        End If
    End Sub


    Public Sub ZoomMas()
        Dim Escala As Single

        ' In logarithmic scale the new maximum is kept at least one decade above the minimum; for
        ' example, a minimum of 0.01 stops zooming in at 0.1.
        Escala = GetPreviusEscala(MaxVariable)

        'controlo que no pase el minimo
        If (EscalaVertical = EnumEscala.Logaritmica) Then
            Escala = Math.Max(Escala, (MinVariable * 10))
        End If

        ' An unchanged result returns early, so MaxVariable is not set again.
        If (MaxVariable = Escala) Then
            Exit Sub
        End If

        MaxVariable = Escala

    End Sub

    Public Sub ZoomMenos()
        Dim Escala As Single

        Escala = GetNextEscala(MaxVariable)

        If (MaxVariable = Escala) Then
            Exit Sub
        End If

        'configuro el maximo de RMS del gráfico
        MaxVariable = Escala

    End Sub

    ''' <summary>
    ''' Opens the scale dialog with the current variable limits, using the selected spectrum's unit
    ''' or "g" when none is selected. FocoOnMe is cleared while the modal dialog is open and set
    ''' back afterwards. The new minimum and maximum are applied together inside
    ''' BeginUpdate/EndUpdate, and only when the user accepts with OK.
    ''' </summary>
    Public Sub CambiarEscala()
        Dim f As FormEscalas
        Dim s As String

        'seteos
        If (EspectroSeleccionado Is Nothing) Then
            s = "g"
        Else
            s = EspectroSeleccionado.Unidad
        End If

        f = New FormEscalas(0, 100000, 2, MinVariable, MaxVariable, s)
        Me.FocoOnMe = False
        If (f.ShowDialog() = DialogResult.OK) Then
            'configuro el maximo de RMS del gráfico

            Me.BeginUpdate()
            MinVariable = f.Minimo
            MaxVariable = f.Maximo
            Me.EndUpdate()

        End If
        Me.FocoOnMe = True
        f.Dispose()
    End Sub

#End Region

#Region "Informa posicionamiento del mouse"

    ''' <summary>
    ''' Only the variable-axis column is recognised; any other point returns None.
    ''' </summary>
    Public Function GetMousePlace(ByVal X As Integer, ByVal Y As Integer) As EMousePlace

        'retorno la seccion del mouse en la que se hizo click
        If (Me.RecEjeY.Contains(X, Y)) Then
            Return EMousePlace.EjeY
        End If

        Return EMousePlace.None
    End Function

    ''' <summary>
    ''' Returns the first label of the selected spectrum whose hit box contains the point, or
    ''' Nothing when there is no selected spectrum or labels are hidden. X and Y are first made
    ''' relative to the plot area.
    ''' </summary>
    Public Function GetEtiqueta(ByVal X As Integer, ByVal Y As Integer) As ClsEtiqueta
        'busco la etiqueta en cuestion
        If (Me.EspectroSeleccionado Is Nothing) Then Return Nothing
        If Not Me.EtiquetasVisibles Then Return Nothing

        X -= Me.RecGrafico.X
        Y -= Me.RecGrafico.Y

        Dim Lin As Integer
        Dim Gr As Graphics
        Dim Pos As Single

        For Each Et As ClsEtiqueta In EspectroSeleccionado.Etiquetas
            Dim ftemp As New Font("arial", 8)

            'busco la linea mas cercana a la frecuencia
            Lin = EspectroSeleccionado.BuscarFrecuenciaCercana(Et.Frecuencia)

            Gr = Me.CreateGraphics()

            'defino el tamaño del string
            Dim Tam As SizeF = Gr.MeasureString(Et.Texto, ftemp)
            Gr.Dispose()
            ftemp.Dispose()

            If (Lin = -1) Then
                Pos = ((Et.Frecuencia - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec))
            Else
                Pos = EspectroSeleccionado.Fmin + Lin * (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / (EspectroSeleccionado.Lineas.Length - 1)
                Pos = ((Pos - MinFrec) * RecGrafico.Width / (MaxFrec - MinFrec))
            End If

            ' Labels outside the visible width are skipped. The hit box is as wide as the measured
            ' text height, centred on the position, and reaches down from the top by the measured
            ' text width, capped at the plot height.
            If (Pos > 0 And Pos < RecGrafico.Width) Then
                If (X < Pos + (Tam.Height / 2) And X > Pos - (Tam.Height / 2) And Y < Math.Min(RecGrafico.Height, Tam.Width)) Then
                    Return Et
                End If
            End If


        Next

        Return Nothing
    End Function

    'busca el maximo local cercano a la frecuencia de interes x
    Public Function BuscarMaximo(ByVal F As Single, Optional ByVal PORCENTAJE As Single = 0.65) As Single

        'guarda el maximo encontrado
        Dim MaximoEncontrado As Single = -1

        'leo el espectro seleccionado
        If (Me.EspectroSeleccionado Is Nothing) Then Return MaximoEncontrado

        Dim ValorCercano As Integer = Me.EspectroSeleccionado.BuscarFrecuenciaCercana(F)

        If (ValorCercano = -1) Then Return MaximoEncontrado

        Dim RANGOPARADARMAX As Integer = 15
        Dim IndiceMax As Integer

        ' The window is 15 lines either side of the nearest line, clamped to index 2 at the low
        ' end and the last index at the high end. The strict greater-than keeps the earliest index
        ' when values tie.
        Dim min As Integer = Math.Max(ValorCercano - RANGOPARADARMAX, 2)
        Dim max As Integer = Math.Min(ValorCercano + RANGOPARADARMAX, Me.EspectroSeleccionado.Lineas.Length - 1)

        Dim i As Integer

        IndiceMax = min

        For i = min To max

            If (EspectroSeleccionado.Lineas(i) > EspectroSeleccionado.Lineas(IndiceMax)) Then
                IndiceMax = i
            End If
        Next

        ValorCercano = IndiceMax

        'cotas de seguridad. toma un rango para darle forma
        If (ValorCercano < 3 Or ValorCercano > Me.EspectroSeleccionado.Lineas.Length - 3) Then Return MaximoEncontrado

        'busco el maximo y vecinos
        Dim maxima As Single
        Dim maximaminus1 As Single
        Dim maximaplus1 As Single

        maxima = EspectroSeleccionado.Lineas(ValorCercano)
        maximaminus1 = EspectroSeleccionado.Lineas(ValorCercano - 1)
        maximaplus1 = EspectroSeleccionado.Lineas(ValorCercano + 1)

        'me fijo que sea un maximo local de por lo menos 5 elementos
        If ((maxima * PORCENTAJE > maximaminus1) Xor (maxima * PORCENTAJE > maximaplus1)) Then

            'pueden llegar a dos combinaciones posibles
            If (maxima * PORCENTAJE > (maximaminus1)) Then
                'hay un maximo local con tres mayores
                'T--x x x x
                Return Me.AproximarPorCuadradosMinimos(ValorCercano - 1, ValorCercano + 2)
            Else
                'hay un maximo local con tres menores
                'x x x x --T
                Return Me.AproximarPorCuadradosMinimos(ValorCercano - 2, ValorCercano + 1)
            End If

        Else
            'hay un maximo local con dos menores y dos mayores de ambos lados
            Return Me.AproximarPorCuadradosMinimos(ValorCercano - 2, ValorCercano + 2)
        End If

    End Function

#End Region

End Class
