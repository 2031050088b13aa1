' Provides the sideband cursor, the peak-level cursor and the read-only frequency selector of the
' spectrum chart. A value of -1 marks a cursor that has never been placed. Showing a cursor seeds
' it from the selected spectrum or from the visible range, then pulls it back inside the limits.
' It then runs the matching search, reloads that table, repositions the tables and redraws. Moving
' a cursor first copies its previous value and index array, so InvalidarRegionBandas or
' InvalidarRegionPicos can repaint both the old and the new marks.
Imports Dalnolix.Procesamiento
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class Espectral
    Inherits GraficadorBase


#Region "Cursor de Bandas Laterales"

    Public Property CursorBandasVisible() As Boolean
        Get
            Return _CursorBLVisible
        End Get
        Set(ByVal Value As Boolean)
            If (Value = Me.CursorBandasVisible) Then
                Exit Property
            End If


            If (Value) Then

                'seteo el valor del cursor de referencia (rojo)
                If (_FrecuenciaCursorBL = -1) Then
                    If (EspectroSeleccionado Is Nothing) Then
                        _FrecuenciaCursorBL = (MinFrec + MaxFrec) / 2
                    Else
                        ' With a selected spectrum the centre cursor starts on that spectrum's
                        ' frequency of maximum.
                        _FrecuenciaCursorBL = EspectroSeleccionado.FrecuenciaDelMaximo
                    End If
                End If

                'por las dudas
                If (_FrecuenciaCursorBL > MaxFrec Or _FrecuenciaCursorBL < MinFrec) Then
                    _FrecuenciaCursorBL = (MinFrec + MaxFrec) / 2
                End If

                'se pone el cursor modulante
                If (_FrecuenciaModulanteCursorBL = -1) Then

                    If (EspectroSeleccionado Is Nothing) Then
                        ' This is the span of the limits divided by 100. For
                        ' example, 0 and 10000 give 100.
                        _FrecuenciaModulanteCursorBL = (MaxFrec - MinFrec) / 100
                    Else
                        ' With a selected spectrum, the default spacing is a fiftieth of its
                        ' frequency span; for example, Fmin 0 and Fmax 1000 give 20.
                        _FrecuenciaModulanteCursorBL = (EspectroSeleccionado.Fmax - EspectroSeleccionado.Fmin) / 50
                    End If
                End If
            End If


            _CursorBLVisible = Value

            BuscarBandas()

            CargarDatosBandas()

            PosicionarTablas()

            Me.Actualizar()
        End Set
    End Property

    Public Property FrecuenciaCursorBandas() As Single
        Get
            Return _FrecuenciaCursorBL
        End Get
        Set(ByVal Value As Single)
            If (Value = _FrecuenciaCursorBL) Then
                Return
            End If

            ' The old frequency and a copy of the old band indices are taken before BuscarBandas
            ' runs, so the previous marks can still be repainted.
            Dim frec As Single = _FrecuenciaCursorBL

            Dim ant() As Integer = IndicesBandas.Clone

            _FrecuenciaCursorBL = Value

            BuscarBandas()

            CargarDatosBandas()

            InvalidarRegionBandas(frec, ant)
        End Set
    End Property

    Public Property FrecuenciaModulanteCursorBandas() As Single
        Get
            Return _FrecuenciaModulanteCursorBL
        End Get
        Set(ByVal Value As Single)
            If (Value = _FrecuenciaModulanteCursorBL) Then
                Return
            End If

            Dim ant() As Integer = IndicesBandas.Clone

            _FrecuenciaModulanteCursorBL = Value

            BuscarBandas()

            CargarDatosBandas()

            ' Only the spacing changed, so the current centre frequency is passed as the old
            ' position.
            InvalidarRegionBandas(_FrecuenciaCursorBL, ant)
        End Set
    End Property

#End Region

#Region "Cursor de Picos"

    Public Property CursorPicosVisible() As Boolean
        Get
            Return _CursorPicosVisible
        End Get
        Set(ByVal Value As Boolean)

            If (Value = _CursorPicosVisible) Then
                Exit Property
            End If

            If (Value) Then

                'defino el valor inicial del cursor
                If (_NivelCursorPicos = -1) Then
                    If (Me.EspectroSeleccionado Is Nothing) Then
                        If (Me.EscalaVertical = EnumEscala.Lineal) Then
                            _NivelCursorPicos = (MinVariable + MaxVariable) / 2
                        Else
                            'escala logaritmica
                            _NivelCursorPicos = MinVariable * 10 ^ (Math.Log10(MaxVariable / MinVariable) / 2)
                        End If
                    Else
                        _NivelCursorPicos = EspectroSeleccionado.Max / 5
                    End If
                End If

                'por las dudas
                If (_NivelCursorPicos > MaxVariable Or _NivelCursorPicos < MinVariable) Then
                    If (Me.EscalaVertical = EnumEscala.Lineal) Then
                        _NivelCursorPicos = (MinVariable + MaxVariable) / 2
                    Else
                        'escala logaritmica
                        _NivelCursorPicos = MinVariable * 10 ^ (Math.Log10(MaxVariable / MinVariable) / 2)
                    End If
                End If

            End If

            _CursorPicosVisible = Value

            BuscarPicos()
            CargarDatosPicos()
            PosicionarTablas()

            Me.Actualizar()
        End Set
    End Property

    Public Property NivelCursorPicos() As Single
        Get
            Return _NivelCursorPicos
        End Get
        Set(ByVal Value As Single)
            If (Value = _NivelCursorPicos) Then
                Return
            End If

            Dim Frec As Single
            Dim Inx() As Integer

            ' Despite its name, Frec holds the previous level here. It is passed with a copy of
            ' the old peak indices so the former marks can be repainted.
            Frec = _NivelCursorPicos

            Inx = IndicesPicos.Clone()

            _NivelCursorPicos = Value

            BuscarPicos()

            CargarDatosPicos()

            InvalidarRegionPicos(Frec, Inx)
        End Set
    End Property

#End Region

#Region "Selector"

    Public ReadOnly Property SelectorFmin() As Single
        Get
            Return _SelectorFmin
        End Get
    End Property

    Public ReadOnly Property SelectorFmax() As Single
        Get
            Return _SelectorFmax
        End Get
    End Property

    ''' <summary>
    ''' Gives the selector start as a fraction of the frequency range; for example, range 0–1000
    ''' with SelectorFmin 250 gives 0.25.
    ''' </summary>
    Private ReadOnly Property SelectorInicio()
        Get
            Return (SelectorFmin - MinFrec) / (MaxFrec - MinFrec)
        End Get
    End Property


    ''' <summary>
    ''' Gives the selector width as a fraction of the same range; 250–500 within 0–1000 gives 0.25.
    ''' SetearPosicionSelector multiplies both fractions by the plot width.
    ''' </summary>
    Private ReadOnly Property SelectorAncho()
        Get
            Return (SelectorFmax - SelectorFmin) / (MaxFrec - MinFrec)
        End Get
    End Property

#End Region

End Class
