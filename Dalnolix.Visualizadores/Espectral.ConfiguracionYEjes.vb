' Part of the spectrum chart control that saves and restores its display settings and lays out and
' paints the axes. GetToolConfig and SetToolConfig write and read one tag string in which closing
' tags use a backslash, such as <EJEXMIN>…<\EJEXMIN>; numbers in it always use "." as the decimal
' separator. SetToolConfig sets the axis ranges first, then recomputes the rounding steps
' (CotaExponenteF and CotaExponenteV), and then the zone rectangles, because label widths depend
' on those steps. CalcularRectangulosDeZonas fills RecEjeFrec, RecEjeY, RecEjeOrdenes and
' RecGrafico, and the paint and mouse handlers read them; MouseDown also stores Pmouse for
' DoubleClick.
Partial Public Class Espectral
    Inherits GraficadorBase

#Region " Configuracion de la herramienta "

    ''' <summary>
    ''' Tries 1, 2 and 5 times each power of ten from 10^-3 up to 10^5 and returns the first that is
    ''' above Valor. For example, 3 gives 5 and 7 gives 10. If Valor is 500000 or more, the loop
    ''' ends and 500000, the last value tried, is returned.
    ''' </summary>
    Private Function GetNextEscala(ByVal Valor As Single) As Single
        Dim Exp As Integer
        Dim Escala As Single

        Exp = -3
        Do While Exp <= 5
            Escala = Math.Pow(10, Exp)
            If Escala > Valor Then
                Exit Do
            Else
                Escala *= 2
                If Escala > Valor Then
                    Exit Do
                Else
                    Escala *= 2.5
                    If Escala > Valor Then
                        Exit Do
                    Else
                        Exp += 1
                    End If
                End If
            End If
        Loop
        Return Escala
    End Function

    ''' <summary>
    ''' Mirrors GetNextEscala from the top down: it tries 5, 2 and 1 times each power of ten from
    ''' 10^5 down to 10^-3 and returns the first that is below Valor. For example, 3 gives 2 and 1
    ''' gives 0.5; if nothing is below Valor, it returns 0.001.
    ''' </summary>
    Private Function GetPreviusEscala(ByVal Valor As Single) As Single
        Dim Exp As Integer
        Dim Escala As Single

        Exp = 5
        Do While Exp >= -3
            Escala = 5 * Math.Pow(10, Exp)
            If Escala < Valor Then
                Exit Do
            Else
                Escala /= 2.5
                If Escala < Valor Then
                    Exit Do
                Else
                    Escala /= 2
                    If Escala < Valor Then
                        Exit Do
                    Else
                        Exp -= 1
                    End If
                End If
            End If
        Loop
        Return Escala
    End Function

    ''' <summary>
    ''' Applies a string produced by GetToolConfig to this control and to spectrum E.
    ''' CambiarCursores and CambiarEscalas choose whether the cursor and axis settings are taken
    ''' from the string. Label lists are always rebuilt, and the comment is rebuilt when its tag
    ''' pair is complete. Everything runs between BeginUpdate and EndUpdate.
    ''' </summary>
    Public Sub SetToolConfig(ByVal E As ClsEspectro, ByVal ToolConfig As String, ByVal CambiarEscalas As Boolean, ByVal CambiarCursores As Boolean)
        Dim EscalaXMin As Single
        Dim EscalaXMax As Single
        Dim EscalaYMin As Single
        Dim EscalaYMax As Single
        Dim x As Integer
        Dim i, j As Integer
        Dim Formato As System.Globalization.NumberFormatInfo
        ' Fixed number format so that "." is always the decimal separator, whatever the machine's
        ' culture. This must match the format GetToolConfig writes with, or Parse fails or
        ' misreads the values.
        Formato = New System.Globalization.NumberFormatInfo
        Formato.NumberDecimalSeparator = "."
        Formato.NumberDecimalDigits = 15
        Formato.NegativeSign = "-"
        Formato.NumberGroupSeparator = ""
        Formato.PerMilleSymbol = ""

        ' A string without this exact header is ignored completely. The exit comes before
        ' BeginUpdate, so no update is left open.
        x = ToolConfig.IndexOf("<TOOLCONFIG><VERSION>1.0<\VERSION>")
        If x = -1 Then Exit Sub

#Region " Propiedades de la herramienta "
        Me.BeginUpdate()
        Dim ExistePropiedad As Boolean
        Dim Valor As Single
        ' Each cursor is shown exactly when its tag is present. A missing tag leaves the position
        ' at -1, the value BuscarPropiedad returns.
        If CambiarCursores Then
            Valor = BuscarPropiedad(ToolConfig, "FRECUENCIACURSOR", ExistePropiedad)
            _CursorPrincipalVisible = ExistePropiedad
            _FrecuenciaCursorPrincipal = Valor

            Valor = BuscarPropiedad(ToolConfig, "FRECUENCIACURSORARMONICAS", ExistePropiedad)
            _CursorArmonicasVisible = ExistePropiedad
            _FrecuenciaCursorArmonicas = Valor

            Valor = BuscarPropiedad(ToolConfig, "NIVELCURSORPICOS", ExistePropiedad)
            _CursorPicosVisible = ExistePropiedad
            _NivelCursorPicos = Valor

            Valor = BuscarPropiedad(ToolConfig, "FRECUENCIACURSORBANDAS", ExistePropiedad)
            _CursorBLVisible = ExistePropiedad
            _FrecuenciaCursorBL = Valor

            ' The modulating frequency has no visibility of its own; it goes with the sideband
            ' cursor tag above.
            Valor = BuscarPropiedad(ToolConfig, "FRECUENCIAMODULANTECURSORBANDAS", ExistePropiedad)
            _FrecuenciaModulanteCursorBL = Valor
        End If

#End Region

#Region " Comentario "
        ' With no comment tag, the comment is cleared. If the opening tag is present but the
        ' closing one is missing, the old comment is kept.
        Dim x1 As Integer
        x1 = ToolConfig.IndexOf("<COMENTARIO>")
        If x1 = -1 Then
            E.Comentario = ""
        Else
            Dim x2 As Integer
            Dim ComentarioIni As Integer
            x2 = ToolConfig.IndexOf("<\COMENTARIO>")
            ComentarioIni = ToolConfig.IndexOf(">", x1) + 1
            If x2 <> -1 Then E.Comentario = ToolConfig.Substring(ComentarioIni, x2 - ComentarioIni)
        End If
#End Region

#Region " Mascaras "

        ' Masks are stored only as the presence of an empty tag pair, not as data.
        x1 = ToolConfig.IndexOf("<MASCARAS><\MASCARAS>")
        _MascarasVisibles = (x1 <> -1)

#End Region

#Region " Etiquetas "
        ' The list is emptied even if the string has no label section. In that case
        ' _EtiquetasVisibles keeps its previous value.
        E._Etiquetas.Clear()
        x1 = ToolConfig.IndexOf("<ETIQUETAS>")
        If x1 <> -1 Then
            Dim Cant As Integer
            x1 = ToolConfig.IndexOf("<CANTIDAD>", x1)
            Dim x2 As Integer
            Dim x3 As Integer
            x2 = ToolConfig.IndexOf("<\CANTIDAD>", x1)
            x3 = ToolConfig.IndexOf(">", x1) + 1
            If x2 <> -1 Then
                ' The count is parsed before any entry is read. A count of zero gives an empty
                ' array, and the loop below does not run.
                Cant = Integer.Parse(ToolConfig.Substring(x3, x2 - x3), Formato)
                Dim SigEtiqueta(Cant - 1) As ClsEtiqueta
                For i = 0 To Cant - 1
                    ' Each search starts at x1, the last position found, so entries are read in
                    ' order. The ">" at the end of the tag keeps <F1> from matching <F10>.
                    x1 = ToolConfig.IndexOf("<F" + i.ToString + ">", x1)
                    x2 = ToolConfig.IndexOf("<\F" + i.ToString + ">", x1)
                    x3 = ToolConfig.IndexOf(">", x1) + 1
                    Dim Frec As Single = Single.Parse(ToolConfig.Substring(x3, x2 - x3), Formato)

                    x1 = ToolConfig.IndexOf("<T" + i.ToString + ">", x1)
                    x2 = ToolConfig.IndexOf("<\T" + i.ToString + ">", x1)
                    x3 = ToolConfig.IndexOf(">", x1) + 1
                    Dim Texto As String = ToolConfig.Substring(x3, x2 - x3)

                    SigEtiqueta(i) = New ClsEtiqueta(Texto, Frec)
                Next
                If ToolConfig.IndexOf("<\ETIQUETAS>", x2) <> 0 Then
                    For i = 0 To Cant - 1
                        E._Etiquetas.Add(SigEtiqueta(i))
                    Next
                    _EtiquetasVisibles = True
                End If
            End If
        End If
#End Region

#Region " Frecuencias caracteristicas "
        ' Same layout and parsing as the label section above, but it fills the
        ' characteristic-frequency list and its visibility flag.
        E._FrecCaracteristicas.Clear()
        x1 = ToolConfig.IndexOf("<FRECUENCIASCARACTERISTICAS>")
        If x1 <> -1 Then
            Dim Cant As Integer
            x1 = ToolConfig.IndexOf("<CANTIDAD>", x1)
            Dim x2 As Integer
            Dim x3 As Integer
            x2 = ToolConfig.IndexOf("<\CANTIDAD>", x1)
            x3 = ToolConfig.IndexOf(">", x1) + 1
            If x2 <> -1 Then
                Cant = Integer.Parse(ToolConfig.Substring(x3, x2 - x3), Formato)
                Dim SigEtiqueta(Cant - 1) As ClsEtiqueta
                For i = 0 To Cant - 1
                    x1 = ToolConfig.IndexOf("<F" + i.ToString + ">", x1)
                    x2 = ToolConfig.IndexOf("<\F" + i.ToString + ">", x1)
                    x3 = ToolConfig.IndexOf(">", x1) + 1
                    Dim Frec As Single = Single.Parse(ToolConfig.Substring(x3, x2 - x3), Formato)

                    x1 = ToolConfig.IndexOf("<T" + i.ToString + ">", x1)
                    x2 = ToolConfig.IndexOf("<\T" + i.ToString + ">", x1)
                    x3 = ToolConfig.IndexOf(">", x1) + 1
                    Dim Texto As String = ToolConfig.Substring(x3, x2 - x3)

                    SigEtiqueta(i) = New ClsEtiqueta(Texto, Frec)
                Next
                If ToolConfig.IndexOf("<\FRECUENCIASCARACTERISTICAS>", x2) <> 0 Then
                    For i = 0 To Cant - 1
                        E._FrecCaracteristicas.Add(SigEtiqueta(i))
                    Next
                    _FrecuenciasCaracteristicasVisibles = True
                End If
            End If
        End If
#End Region

#Region " Ordenes Visibles "

        x1 = ToolConfig.IndexOf("<ORDENESVISIBLES><\ORDENESVISIBLES>")
        OrdenesVisibles = (x1 <> -1)

#End Region

#Region " Escalas "
        ' All four limits are read whatever CambiarEscalas is, but they are applied only inside
        ' the If. A missing limit becomes -1.
        EscalaXMin = BuscarPropiedad(ToolConfig, "EJEXMIN", ExistePropiedad)
        EscalaXMax = BuscarPropiedad(ToolConfig, "EJEXMAX", ExistePropiedad)
        EscalaYMin = BuscarPropiedad(ToolConfig, "EJEYMIN", ExistePropiedad)
        EscalaYMax = BuscarPropiedad(ToolConfig, "EJEYMAX", ExistePropiedad)
        If CambiarEscalas Then
            ' The writer emits <ESCALA> only for linear and <UNIDADF> only for CPM. An absent tag
            ' therefore means logarithmic scale and Hz.
            x1 = ToolConfig.IndexOf("<ESCALA>LINEAL<\ESCALA>")
            If x1 <> -1 Then
                _EscalaVertical = EnumEscala.Lineal
            Else
                _EscalaVertical = EnumEscala.Logaritmica
            End If
            _MaxFrec = EscalaXMax
            _MinFrec = EscalaXMin
            _MinVariable = EscalaYMin
            _MaxVariable = EscalaYMax


            x1 = ToolConfig.IndexOf("<UNIDADF>CPM<\UNIDADF>")
            If x1 <> -1 Then
                _Unidad = EnumUnidad.CPM
            Else
                _Unidad = EnumUnidad.Hz
            End If
        End If
        ' The selector is always hidden after a configuration is loaded.
        _SelectorVisible = False

        ' BuscarCotaExponenteF must run after _MinFrec, _MaxFrec and _Unidad are set, because its
        ' rounding step depends on them.
        BuscarCotaExponenteF()
        BuscarPicos()
        CargarDatosPicos()
        CargarDatosFrecuencias()
        CargarDatosEtiquetas()
        CargarDatosSelector()
        CargarDatosArmonicas()
        CargarDatosBandas()
        CargarDatosReferencias()

#End Region

        ' The Y rounding step must exist before CalcularRectangulosDeZonas, which measures the Y
        ' labels through GetAnchoEjeVariable and GetTextoVariable.
        BuscarCotaExponenteY()
        CalcularRectangulosDeZonas()
        RaiseEvent OnSettingToolConfig()
        Me.EndUpdate()
    End Sub
    ''' <summary>
    ''' Returns the number between &lt;Prop&gt; and &lt;\Prop&gt; and sets ExistePropiedad to True.
    ''' If either tag is missing, it returns -1 with ExistePropiedad False. Single.Parse throws if
    ''' the text between the tags is not a number.
    ''' </summary>
    Private Function BuscarPropiedad(ByVal S As String, ByVal Prop As String, ByRef ExistePropiedad As Boolean) As Single
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim Formato As System.Globalization.NumberFormatInfo
        Formato = New System.Globalization.NumberFormatInfo
        Formato.NumberDecimalSeparator = "."
        Formato.NumberDecimalDigits = 15
        Formato.NegativeSign = "-"
        Formato.NumberGroupSeparator = ""
        Formato.PerMilleSymbol = ""

        ExistePropiedad = False
        k = S.IndexOf("<" & Prop & ">")
        If k <> -1 Then
            ' The closing tag is looked up from the start of S, not from k, and the value begins
            ' right after the ">" of the opening tag.
            j = S.IndexOf("<\" & Prop & ">")
            i = S.IndexOf(">", k) + 1
            If j <> -1 Then
                ExistePropiedad = True
                Return Single.Parse(S.Substring(i, j - i), Formato)
            End If
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Builds the string that SetToolConfig reads. Cursor values are written only for visible
    ''' cursors, the four axis limits are always written, and the label sections are written only
    ''' when they are visible and not empty.
    ''' </summary>
    Public Function GetToolConfig(ByVal E As ClsEspectro) As String
        Dim Formato As System.Globalization.NumberFormatInfo
        Formato = New System.Globalization.NumberFormatInfo
        Formato.NumberDecimalSeparator = "."
        Formato.NumberDecimalDigits = 15
        Formato.NegativeSign = "-"
        Formato.NumberGroupSeparator = ""
        Formato.PerMilleSymbol = ""


        Dim ValProp As String

#Region " Cabecera "

        ' SetToolConfig rejects any string that does not contain this exact header.
        GetToolConfig = "<TOOLCONFIG><VERSION>1.0<\VERSION>"

#End Region

#Region " Propiedades "
        ' Only visible cursors are written, because on reading, the presence of a tag is what
        ' makes a cursor visible.
        If CursorArmonicasVisible Then
            ValProp = FrecuenciaCursorArmonicas.ToString(Formato)
            GetToolConfig += "<FRECUENCIACURSORARMONICAS>" & ValProp & "<\FRECUENCIACURSORARMONICAS>"
        End If

        If CursorPicosVisible Then
            ValProp = NivelCursorPicos.ToString(Formato)
            GetToolConfig += "<NIVELCURSORPICOS>" & ValProp & "<\NIVELCURSORPICOS>"
        End If

        If CursorBandasVisible Then
            ValProp = FrecuenciaCursorBandas.ToString(Formato)
            GetToolConfig += "<FRECUENCIACURSORBANDAS>" & ValProp & "<\FRECUENCIACURSORBANDAS>"
            ValProp = FrecuenciaModulanteCursorBandas.ToString(Formato)
            GetToolConfig += "<FRECUENCIAMODULANTECURSORBANDAS>" & ValProp & "<\FRECUENCIAMODULANTECURSORBANDAS>"
        End If

        If CursorPrincipalVisible Then
            ValProp = FrecuenciaCursorPrincipal.ToString(Formato)
            GetToolConfig += "<FRECUENCIACURSOR>" & ValProp & "<\FRECUENCIACURSOR>"
        End If

        If OrdenesVisibles Then GetToolConfig += "<ORDENESVISIBLES><\ORDENESVISIBLES>"

        ' The axis limits are always written. On reading, a missing limit would become -1.
        ValProp = MinFrec.ToString(Formato)
        GetToolConfig += "<EJEXMIN>" & ValProp & "<\EJEXMIN>"

        ValProp = MaxFrec.ToString(Formato)
        GetToolConfig += "<EJEXMAX>" & ValProp & "<\EJEXMAX>"

        ValProp = MinVariable.ToString(Formato)
        GetToolConfig += "<EJEYMIN>" & ValProp & "<\EJEYMIN>"

        ValProp = MaxVariable.ToString(Formato)
        GetToolConfig += "<EJEYMAX>" & ValProp & "<\EJEYMAX>"

        If Unidad = EnumUnidad.CPM Then
            GetToolConfig += "<UNIDADF>CPM<\UNIDADF>"
        End If

        If EscalaVertical = EnumEscala.Lineal Then
            GetToolConfig += "<ESCALA>LINEAL<\ESCALA>"
        End If
#End Region

#Region " Comentario "
        ' In Visual Basic, comparing a string with Nothing treats Nothing as an empty string, so
        ' both Nothing and "" skip the tag. Reading a string without the tag sets the comment to
        ' "".
        If E.Comentario <> Nothing Then GetToolConfig += "<COMENTARIO>" & E.Comentario & "<\COMENTARIO>"
#End Region

#Region " Mascaras "

        ' The tag is written only when masks are shown and E actually has masks.
        If MascarasVisibles = True And E.Mascaras Is Nothing = False Then GetToolConfig += "<MASCARAS><\MASCARAS>"
#End Region

#Region " Etiquetas "
        If EtiquetasVisibles Then
            Dim Cant As Integer = E.Etiquetas.Count
            If Cant > 0 Then
                ' The count is written before the entries because the reader sizes its array from
                ' it. The space after <ETIQUETAS> does not matter, since the reader only uses
                ' IndexOf.
                GetToolConfig += "<ETIQUETAS> <CANTIDAD>" & Cant.ToString & "<\CANTIDAD>"
                Dim i As Integer = 0
                For Each Etq As ClsEtiqueta In E.Etiquetas
                    GetToolConfig += "<F" + i.ToString + ">" & Etq.Frecuencia.ToString(Formato) & "<\F" + i.ToString + ">"
                    GetToolConfig += "<T" + i.ToString + ">" & Etq.Texto & "<\T" + i.ToString + ">"
                    i += 1
                Next
                GetToolConfig += "<\ETIQUETAS>"
            End If
        End If
#End Region

#Region " Frecuencias caracteristicas "
        If FrecuenciasCaracteristicasVisibles Then
            Dim Cant As Integer = E.FrecuenciasCaracteristicas.Count
            If Cant > 0 Then
                GetToolConfig += "<FRECUENCIASCARACTERISTICAS> <CANTIDAD>" & Cant.ToString & "<\CANTIDAD>"
                Dim i As Integer = 0
                For Each Etq As ClsEtiqueta In E.FrecuenciasCaracteristicas
                    GetToolConfig += "<F" + i.ToString + ">" & Etq.Frecuencia.ToString(Formato) & "<\F" + i.ToString + ">"
                    GetToolConfig += "<T" + i.ToString + ">" & Etq.Texto & "<\T" + i.ToString + ">"
                    i += 1
                Next
                GetToolConfig += "<\FRECUENCIASCARACTERISTICAS>"
            End If
        End If
#End Region


        GetToolConfig += "<\TOOLCONFIG>"
    End Function

    ''' <summary>
    ''' Hands printing a region object built around this control.
    ''' </summary>
    Public Function GetRegionImpresion() As Dalnolix.ImpresiondeDocumentos.I_Region
        Return New RegEsp(Me)
    End Function

#End Region

#Region " Funciones generales de dibujo "

    ''' <summary>
    ''' Paints the three axes first; each one checks its own size. The plot area is then drawn only
    ''' if it is at least 30 px tall, the same limit DibujarEjeVariable uses.
    ''' </summary>
    Private Sub On_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            e.Graphics.Clear(Me.BackColor)
            DibujarEjeFrec(e.Graphics, RecEjeFrec)
            DibujarEjeVariable(e.Graphics, RecEjeY)
            DibujarEjeOrdenes(e.Graphics, RecEjeOrdenes)
            If RecEjeY.Height < 30 Then Exit Sub

            DibujarFondo(e.Graphics, RecGrafico)
            DibujarGrilla(e.Graphics, RecGrafico, False)

            ' Clipping to RecGrafico keeps spectra, cursors and tables from drawing over the axis
            ' strips.
            Dim Region As System.Drawing.Region = e.Graphics.Clip
            Region.Intersect(RecGrafico)
            e.Graphics.Clip = Region

            DibujarEspectros(e.Graphics, RecGrafico, False)

            DibujarCursores(e.Graphics, RecGrafico)
            DibujarCursoresDeEspectros(e.Graphics, RecGrafico)
            DibujarTablas(e.Graphics, RecGrafico)
        Catch ex As Exception
            Dim str As String
            str = ex.Message
        End Try
    End Sub

    Private Sub Espectral_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' The press point is stored in control coordinates because DoubleClick receives no
        ' position and reads Pmouse instead.
        Pmouse = New PointF((e.X), (e.Y))
        If RecGrafico.Contains(e.X, e.Y) Then
            ' Plot handlers receive coordinates relative to the top-left corner of RecGrafico,
            ' together with its size.
            MouseDownOnGrafico(e.Button, New Point(e.X - RecGrafico.X, (e.Y - RecGrafico.Y)), RecGrafico.Width, RecGrafico.Height)
        End If
    End Sub

    Private Sub Espectral_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Clears every drag flag, so no cursor or selector keeps moving after the button is
        ' released.
        MoviendoCursorPrincipal = False
        MoviendoCursorArmonicas = False
        MoviendoCursorBandas = False
        MoviendoModulante = False
        MoviendoCursorPicos = False
        ModificandoSelector = False
        MoviendoSelector = False
        MoviendoIndiceArmonica = False
    End Sub

    Private Sub Espectral_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Outside the plot the default pointer is restored, since the plot handlers may have
        ' changed it.
        If RecGrafico.Contains(e.X, e.Y) Then
            MouseMoveOnGrafico(New Point(e.X - RecGrafico.X, e.Y - RecGrafico.Y), RecGrafico.Width, RecGrafico.Height)
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub Espectral_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
    End Sub
#End Region

#Region " Eje de frecuencia "

    Private Sub Espectral_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        ' Opens the range dialog only when the double-click landed on the Y axis. When no spectrum
        ' is selected, the unit shown is "g".
        If RecEjeY.Contains(Pmouse) Then
            Dim Frm As FormEscalas
            Dim Unidad As String
            If EspectroSeleccionado Is Nothing Then
                Unidad = "g"
            Else
                Unidad = EspectroSeleccionado.Unidad
            End If
            Frm = New FormEscalas(0, 100000, 2, MinVariable, MaxVariable, Unidad)
            ' FocoOnMe is cleared while the modal dialog is open and set again afterwards, whether
            ' or not the dialog was accepted.
            Me.FocoOnMe = False
            If Frm.ShowDialog() = DialogResult.OK Then
                Me.BeginUpdate()
                MinVariable = Frm.Minimo
                MaxVariable = Frm.Maximo
                Me.EndUpdate()
            End If
            Frm.Dispose()

            Me.FocoOnMe = True
        End If

    End Sub

    Private Sub VisEspMaintraq_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        CalcularRectangulosDeZonas()
    End Sub

    ''' <summary>
    ''' Layout: an orders strip across the top, the Y axis on the left, the frequency axis at the
    ''' bottom and a 10 px right margin. For example, with a 400×300 control, a Y axis 60 wide, a
    ''' frequency axis 36 tall and an orders strip 16 tall, RecGrafico is (60, 16, 330, 248). Its
    ''' height always equals RecEjeY.Height.
    ''' </summary>
    Private Sub CalcularRectangulosDeZonas()

        Dim AnchoEjeY As Single
        Dim AltoEjeF As Single
        Dim AltoEjeOrdenes As Single

        AltoEjeF = GetAltoEjeFrec()
        AltoEjeOrdenes = GetAltoEjeOrdenes()
        ' The Y axis width comes from measuring the widest label, so it changes with the range and
        ' the font.
        AnchoEjeY = GetAnchoEjeVariable(Me.CreateGraphics)


        RecEjeFrec = New RectangleF(AnchoEjeY, Me.Height - AltoEjeF, Me.Width - AnchoEjeY - 10, AltoEjeF)
        RecEjeY = New RectangleF(0, AltoEjeOrdenes, AnchoEjeY, Me.Height - AltoEjeF - AltoEjeOrdenes)
        RecEjeOrdenes = New RectangleF(AnchoEjeY, 0, Me.Width - AnchoEjeY - 10, AltoEjeOrdenes)
        RecGrafico = New RectangleF(AnchoEjeY, AltoEjeOrdenes, Me.Width - AnchoEjeY - 10, RecEjeY.Height)

        PosicionarTablas()
    End Sub

#End Region

#Region " Eje de variable (Amplitud,Vibra,Ganancia) "
    ''' <summary>
    ''' Draws the rotated legend, then the maximum label at the top and the minimum at the bottom,
    ''' then as many intermediate labels as fit. All labels are right-aligned against the plot edge.
    ''' </summary>
    Private Sub DibujarEjeVariable(ByVal G As Graphics, ByVal R As RectangleF)
        If R.Height < 30 Then Exit Sub

        Dim AltoEje As Single
        Dim AnchoEje As Single
        Dim ColorFuente As Color
        ColorFuente = Preferencia.ColorFuente
        AltoEje = R.Height
        AnchoEje = R.Width

        Dim X0, Y0 As Single
        Dim BrEje As SolidBrush
        Dim Div As Single, SaltoY As Single
        Dim Tex As String
        Dim Tam As SizeF
        X0 = R.X
        Y0 = R.Y

        Tam = G.MeasureString("A1", Preferencia.Fuente)
        BrEje = New SolidBrush(ColorFuente)

        Div = (MaxVariable - MinVariable) / Preferencia.DivisionesY
        SaltoY = AltoEje / Preferencia.DivisionesY

        Tam = G.MeasureString(LeyendaVariable, Preferencia.Fuente)
        ' This matrix rotates the text by -90° so it reads from bottom to top. The offset places
        ' the start of the text at the lower end of a span of its width, centred in R.
        G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X + 3, R.Y + (R.Height - Tam.Width) / 2 + Tam.Width)
        If R.Height > Tam.Width Then G.DrawString(LeyendaVariable, Preferencia.Fuente, BrEje, 0, 0)

        ' Labels are placed to the right of the rotated legend, which takes up one text height of
        ' the width.
        AnchoEje = AnchoEje - (Tam.Height + 3)
        X0 = X0 + Tam.Height

        SaltoY = AltoEje / Preferencia.DivisionesY
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, X0, Y0)

        Tam = G.MeasureString("A01", Preferencia.Fuente)
        If AltoEje < Tam.Height * 2 Then Exit Sub


        Tex = GetTextoVariable(MaxVariable)
        G.DrawString(Tex, Preferencia.Fuente, BrEje, AnchoEje - G.MeasureString(Tex, Preferencia.Fuente).Width, 0)

        Tex = GetTextoVariable(MinVariable)
        Tam = G.MeasureString(Tex, Preferencia.Fuente)
        G.DrawString(Tex, Preferencia.Fuente, BrEje, AnchoEje - Tam.Width, AltoEje - Tam.Height)

        Dim Val As Single
        Dim j As Integer

        'Calculamos cuantos intervalos dibujaremos
        DivYDibujadas = Preferencia.DivisionesY
        ' Divisions are reduced until each label has 1.2 text heights of room. The reduced count
        ' is left in DivYDibujadas.
        Do While DivYDibujadas > 1 And DivYDibujadas * Tam.Height * 1.2 > AltoEje
            DivYDibujadas -= 1
            Div = (MaxVariable - MinVariable) / DivYDibujadas
            SaltoY = AltoEje / DivYDibujadas
        Loop
        For j = 1 To DivYDibujadas - 1

            ' On a logarithmic axis, labels are spaced evenly in log10. For example, with Min
            ' 0.01, Max 100 and 4 divisions, Val is 4 and the labels for j = 1, 2, 3 are 10, 1 and
            ' 0.1. On a linear axis with Min 0, Max 10 and 5 divisions, they are 8, 6, 4 and 2.
            If EscalaVertical = EnumEscala.Logaritmica Then
                Val = Math.Log10(MaxVariable / MinVariable)
                Tex = GetTextoVariable(MinVariable * (Math.Pow(10, Val * (DivYDibujadas - j) / DivYDibujadas)))
            Else
                Tex = GetTextoVariable(MaxVariable - Div * j)
            End If

            Tam = G.MeasureString(Tex, Preferencia.Fuente)
            G.DrawString(Tex, Preferencia.Fuente, BrEje, AnchoEje - Tam.Width, j * SaltoY - Tam.Height / 2)
        Next

        ' Puts back the identity transform so that later drawing on G is not shifted.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

    End Sub

    ''' <summary>
    ''' Measures the labels for every division count from 1 to DivisionesY, because drawing may use
    ''' fewer divisions and so produce different labels. For DivisionesY = 2, it measures Max, Min
    ''' and the midpoint. The font height is then added for the rotated legend, plus 20 px.
    ''' </summary>
    Private Function GetAnchoEjeVariable(ByVal G As Graphics) As Single
        Dim i As Integer
        Dim j As Integer
        Dim AnchoMaximo As Single
        Dim Tex As String
        Dim Tam As SizeF
        Dim AltoFuente As Single

        AnchoMaximo = 0
        Tam = G.MeasureString("A1", Preferencia.Fuente)
        AltoFuente = Tam.Height

        For i = 1 To Preferencia.DivisionesY
            For j = 0 To i
                Tex = GetTextoVariable(MaxVariable - (MaxVariable - MinVariable) * (j / i))
                AnchoMaximo = Math.Max(AnchoMaximo, G.MeasureString(Tex, Preferencia.Fuente).Width)
            Next
        Next

        AnchoMaximo += AltoFuente + 20
        Return AnchoMaximo
    End Function


    ''' <summary>
    ''' Finds the smallest power of ten from 10^-8 to 10^8 that is larger than one division of the Y
    ''' range. For example, a range of 0–10 with 5 divisions gives 2, so the step is 10. A range of
    ''' zero gives 10^-8.
    ''' </summary>
    Private Sub BuscarCotaExponenteY()

        Dim Aux As Object
        Dim Exp As Integer

        Aux = (MaxVariable - MinVariable) / Preferencia.DivisionesY

        Exp = -8
        Do While Exp <= 8
            CotaExponenteV = Math.Pow(10, Exp)

            If CotaExponenteV > Math.Abs(Aux) Then
                Exit Do
            End If
            Exp += 1
        Loop
    End Sub

    ''' <summary>
    ''' The linear branch rounds to a hundredth of CotaExponenteV. With a step of 10, 8.3456 becomes
    ''' 8.3. The text uses the current culture, unlike the configuration string.
    ''' </summary>
    Private Function GetTextoVariable(ByVal Valor As Decimal) As String
        If EscalaVertical = EnumEscala.Lineal Then
            Valor = Valor / CotaExponenteV
            Valor = Math.Round(Valor, 2)
            Valor = Valor * CotaExponenteV
            Return Valor.ToString("")
        Else
            ' Finds the first exponent that scales the value above 10, so the label keeps about
            ' two significant digits. For example, 0.0347 uses Exp 3, rounds 34.7 to 35 and shows
            ' 0.035, while 100 stays 100. For values of zero or below, Exp ends at 11.
            Dim Exp As Integer
            Exp = -10
            Do While Exp <= 10
                If CType(Valor * Math.Pow(10, Exp), Double) > 10 Then
                    Exit Do
                End If
                Exp += 1
            Loop
            GetTextoVariable = (Math.Round(CType(Valor * Math.Pow(10, Exp), Double)) / Math.Pow(10, Exp)).ToString
        End If

    End Function

#End Region

#Region " Eje de frecuencia "

    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaFrecuencia() As String
        Get
            Return _LeyendaFrecuencia
        End Get
        Set(ByVal Value As String)
            _LeyendaFrecuencia = Value
        End Set
    End Property

    <System.ComponentModel.LocalizableAttribute(True)> _
    Public Property LeyendaRMSTotal() As String
        Get
            Return _LeyendaRMSTotal
        End Get
        Set(ByVal Value As String)
            _LeyendaRMSTotal = Value
        End Set
    End Property

    ''' <summary>
    ''' Room for two text rows, the values and the legend line, plus 10 px.
    ''' </summary>
    Private Function GetAltoEjeFrec() As Single
        Return Preferencia.Fuente.Height * 2 + 10
    End Function


    '**************************************************************************
    'Rutina : DibujarEjeFrec
    'Objetivo: Dibujar la leyenda 'frecuencia' (o ciclos por min.) y las
    '          unidades frecuenciales..
    '**************************************************************************
    Private Sub DibujarEjeFrec(ByVal G As Graphics, ByVal R As RectangleF)
        ' A 5 px tolerance lets the axis draw when R is slightly shorter than its nominal height.
        If R.Height + 5 < GetAltoEjeFrec() Then Exit Sub

        Dim ColorFuente As Color
        ColorFuente = Preferencia.ColorFuente
        Dim BrFuente As SolidBrush
        Dim Tam As SizeF
        Dim i As Integer
        Dim Tex1 As String
        Dim Tex2 As String

        BrFuente = New SolidBrush(ColorFuente)
        G.Transform.Reset()
        ' The legend and unit are centred on the second row. The RMS total is right-aligned on the
        ' same row, and only when it ends before the legend starts.
        Tam = G.MeasureString(Me._LeyendaFrecuencia & " - " & Unidad.ToString, Preferencia.Fuente)
        If R.Width > Tam.Width Then
            G.DrawString(Me._LeyendaFrecuencia & " - " & Unidad.ToString, Preferencia.Fuente, BrFuente, R.X + (R.Width - Tam.Width) / 2, R.Y + Tam.Height + 2)
            If EspectroSeleccionado Is Nothing = False Then
                Dim X As Single = R.X + (R.Width + Tam.Width) / 2
                Tam = G.MeasureString(Me._LeyendaRMSTotal & " = " & EspectroSeleccionado.GetStrRmsTotal, Preferencia.Fuente)
                If R.Right - Tam.Width > X Then
                    G.DrawString(Me._LeyendaRMSTotal & " = " & EspectroSeleccionado.GetStrRmsTotal, Preferencia.Fuente, BrFuente, R.Right - Tam.Width, R.Y + Tam.Height + 2)
                End If
            End If
        End If


        ' From here on, coordinates are relative to the top-left corner of the axis strip.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)

        ' Frequencies are held in Hz, so CPM labels are those values multiplied by 60.
        If Unidad = EnumUnidad.CPM Then
            Tex2 = GetTextoFrec(60 * MinFrec)
            Tex1 = GetTextoFrec(60 * MaxFrec)
        Else
            Tex2 = GetTextoFrec(MinFrec)
            Tex1 = GetTextoFrec(MaxFrec)
        End If

        Tam = G.MeasureString(Tex2.ToString, Preferencia.Fuente)
        Dim Ancho2 As Single = Tam.Width

        Tam = G.MeasureString(Tex1.ToString, Preferencia.Fuente)
        Dim XMax As Single = R.Width - Tam.Width
        If XMax - Ancho2 < 0 Then Exit Sub
        G.DrawString(Tex2.ToString, Preferencia.Fuente, BrFuente, 0, 0)
        G.DrawString(Tex1.ToString, Preferencia.Fuente, BrFuente, XMax, 0)

        'Verificamos si caben las reticulas
        Tam = G.MeasureString("123.45", Preferencia.Fuente)


        ' Starts from DivisionesX - 1 and reduces the count until each gap between the end labels
        ' has room for 1.05 times the width of "123.45".
        Dim DivsX As Integer
        DivsX = Preferencia.DivisionesX - 1
        Do While DivsX > 1 And (XMax - Ancho2) < Tam.Width * 1.05 * DivsX
            DivsX -= 1
        Loop

        If DivsX >= 1 Then
            If DivsX > Preferencia.DivisionesX Then DivsX = Preferencia.DivisionesX
            ' The count becomes the number of intervals. For example, DivisionesX 5 with enough
            ' room gives 5 intervals, and over 0–100 Hz the labels are 20, 40, 60 and 80. A label
            ' that would overlap an end label is skipped.
            DivsX += 1

            For i = 1 To DivsX - 1
                Dim Tex As String
                If Unidad = EnumUnidad.CPM Then
                    Tex = GetTextoFrec(60 * (MinFrec + i * (MaxFrec - MinFrec) / DivsX))
                Else
                    Tex = GetTextoFrec(MinFrec + i * (MaxFrec - MinFrec) / DivsX)
                End If
                Tam = G.MeasureString(Tex, Preferencia.Fuente)
                Dim AnchoTex As Single = Tam.Width
                ' Labels are centred on their grid position across the full strip width; the
                ' Integer assignment rounds the position.
                Dim PosX As Integer = i * R.Width / DivsX - AnchoTex / 2
                If PosX > Ancho2 And PosX + AnchoTex < XMax Then
                    G.DrawString(Tex, Preferencia.Fuente, BrFuente, PosX, 0)
                End If
            Next i
        End If


        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

    End Sub


    ''' <summary>
    ''' Like BuscarCotaExponenteY, but it uses half a division and, in CPM, the value multiplied by
    ''' 60, to match the labels. For example, 0–1000 Hz with 10 divisions gives 50, so the step is
    ''' 100 and labels are rounded to 1. In CPM the same range gives a step of 10000.
    ''' </summary>
    Private Sub BuscarCotaExponenteF()

        Dim Aux As Single
        Dim Exp As Integer

        Aux = (MaxFrec - MinFrec) / (2 * Preferencia.DivisionesX)
        If Unidad = EnumUnidad.CPM Then Aux *= 60

        Exp = -8
        Do While Exp <= 8
            CotaExponenteF = Math.Pow(10, Exp)
            If CotaExponenteF > Math.Abs(Aux) Then
                Exit Do
            End If
            Exp += 1
        Loop
    End Sub

    ''' <summary>
    ''' Rounds to a hundredth of CotaExponenteF, so it needs BuscarCotaExponenteF to have run for
    ''' the current range and unit.
    ''' </summary>
    Private Function GetTextoFrec(ByVal Valor As Decimal) As String
        Valor = Valor / CotaExponenteF
        Valor = Math.Round(Valor, 2)
        Valor = Valor * CotaExponenteF
        Return Valor.ToString("")
    End Function
#End Region

#Region " Eje de ordenes "
    ''' <summary>
    ''' One text row plus 3 px for the orders strip above the plot.
    ''' </summary>
    Private Function GetAltoEjeOrdenes() As Single
        Return Preferencia.Fuente.Height + 3
    End Function
#End Region

End Class
