Imports Dalnolix.DSP
Imports Dalnolix.ImpresiondeDocumentos

Public Class Cascada

#Region "Estructuras"

    ''' <summary>
    ''' Areas of the control that GetZonaCursor sorts a point into in waterfall mode; MouseDown and
    ''' MouseMove branch on the result to decide between axis clicks, cursor drags, selector edits
    ''' and spectrum hits.
    ''' </summary>
    Private Enum EnumZona
        EjeX
        EjeY
        Leyendas
        GrillaDelGrafico
        PisoDelGrafico
        Otra
    End Enum

    Public Enum EnumEscala
        Lineal
        Logaritmica
    End Enum

    ''' <summary>
    ''' Unit for the frequency labels; in CPM mode every frequency shown is the stored Hz value
    ''' multiplied by 60, while the stored range and cursor stay in Hz.
    ''' </summary>
    Public Enum EnumUnidad
        Hz
        CPM
    End Enum

    ''' <summary>
    ''' Direction of the waterfall slant. With Derecha the first spectrum sits at the upper right
    ''' with the Y axis on its right and later spectra step down to the left; with Izquierda the
    ''' first sits at the upper left with the Y axis on its left and later spectra step down to the
    ''' right.
    ''' </summary>
    Public Enum EnumInclinacion
        Izquierda
        Derecha
    End Enum

    ''' <summary>
    ''' Cascada draws every spectrum as a trace on the slanted floor; RMS draws one point per
    ''' spectrum, taken from GetRms over the selector band or the whole frequency range.
    ''' </summary>
    Public Enum EnumFuncionalidad
        RMS
        Cascada
    End Enum

    ''' <summary>
    ''' Print adapter: a page layout asks it for a size, assigns a page and a rectangle, then calls
    ''' Imprimir, which renders the chart into that rectangle through ImprimirGrafico.
    ''' </summary>
    Private Class RegEsp
        Implements I_Region

        Private VisCas As Cascada
        Public Sub New(ByVal VisCas As Cascada)
            MyBase.New()
            Me.VisCas = VisCas
        End Sub

        ''' <summary>
        ''' Always reports False and ignores writes.
        ''' </summary>
        Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
            Get
                Return False
            End Get
            Set(ByVal Value As Boolean)
            End Set
        End Property

        ''' <summary>
        ''' Takes the full width offered and two thirds of the height, so a 600 x 900 maximum yields
        ''' 600 x 600.
        ''' </summary>
        Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
            Dim x As Single = TamañoMaximo.Width, y As Single = TamañoMaximo.Height
            GetSize = New Size(x, 2 * y / 3)
        End Function

        Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
            ' Each page of the layout calls Imprimir, so drawing happens only for the page
            ' assigned through Pagina.
            If Pagina <> Me.Pagina Then Exit Sub
            ' Clipping to the assigned rectangle keeps the chart background and labels from
            ' spilling onto neighbouring regions of the page; ImprimirCascada restores whatever
            ' clip it finds, so this clip remains after the call.
            G.Clip = New Region(RegionDeImpresion)
            VisCas.ImprimirGrafico(G, New RectangleF(RegionDeImpresion.X, RegionDeImpresion.Y, RegionDeImpresion.Width, RegionDeImpresion.Height))
        End Sub

        Dim _p As Integer
        Public Property Pagina() As Integer Implements I_Region.Pagina
            Get
                Return _p
            End Get
            Set(ByVal Value As Integer)
                _p = Value
            End Set
        End Property

        Dim _R As RectangleF
        Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
            Get
                Return _R
            End Get
            Set(ByVal Value As System.Drawing.RectangleF)
                _R = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Small titled grid: columns follow the Visibles flags, rows come from Textos (each row
    ''' indexed as row(column)), and an optional 30-pixel swatch column appears when Colores is set.
    ''' Callers set Titulo, Visibles and Textos, call AutoEscalar to compute column widths, read
    ''' GetTamaño, assign Rec and then call Dibujar; GetTamaño and Dibujar index Anchos and V, so
    ''' those must be filled first.
    ''' </summary>
    Private Class Tabla
        Dim ImagenBarra As RectangleF
        ''' <summary>
        ''' Loaded once for the type from the embedded resource; only its width and height are read,
        ''' and the height sets how tall the title bar is.
        ''' </summary>
        Shared _ImagenBarra As Image = Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Dalnolix.Visualizadores.Barra.bmp"))
        Dim Anchos() As Single
        Dim Tit As String
        Dim V() As Boolean
        Dim T As ArrayList
        Dim F As Font
        Dim C() As Color
        Dim _R As Rectangle
        ''' <summary>
        ''' Starts with no rows, the table font and a title bar as tall as the bar image.
        ''' </summary>
        Sub New()
            T = New ArrayList
            F = New Font("arial", 8)
            ' Keeps only the size of the bar image; everything above the first text row is laid
            ' out relative to ImagenBarra.Height.
            ImagenBarra = New RectangleF(0, 0, _ImagenBarra.Width, _ImagenBarra.Height)
        End Sub

        Property Rec() As Rectangle
            Get
                Return _R
            End Get
            Set(ByVal Value As Rectangle)
                _R = Value
            End Set
        End Property

        WriteOnly Property AnchosMax() As Single()
            Set(ByVal Value As Single())
                Anchos = Value
            End Set
        End Property

        Property Titulo() As String
            Get
                Return Tit
            End Get

            Set(ByVal Value As String)
                Tit = Value
            End Set
        End Property

        WriteOnly Property Visibles() As Boolean()
            Set(ByVal Value As Boolean())
                V = Value
            End Set
        End Property

        WriteOnly Property Colores() As Color()
            Set(ByVal Value As Color())
                C = Value
            End Set
        End Property

        Property Textos() As ArrayList
            Get
                Return T
            End Get
            Set(ByVal Value As ArrayList)
                T = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns an empty size when there are no rows or no widths yet, which makes Dibujar skip
        ''' the table through its zero-height check.
        ''' </summary>
        Function GetTamaño() As System.Drawing.Size
            If T Is Nothing Then
                Return New Size(0, 0)
            End If
            If T.Count <= 0 Then
                Return New Size(0, 0)
            End If
            If Anchos Is Nothing Then
                Return New Size(0, 0)
            End If

            Dim x As Integer = 0, y As Integer
            ' Sums only visible columns; x is an Integer, so each Single width is rounded as it is
            ' added.
            For y = 0 To V.Length - 1
                If V(y) Then
                    x += Anchos(y)
                End If
            Next

            ' Reserves the same 30 pixels that ImprimirTextos and ImprimirRecuadro skip before the
            ' first data column.
            If Not C Is Nothing And Not T Is Nothing Then x += 30

            ' The extra 5 pixels of width match the 5 that Dibujar subtracts, and the height
            ' covers all rows at the font height plus the title bar and 3 pixels of frame; with
            ' one 80-pixel column, two rows, a 13-pixel font and a 17-pixel bar the result is 85 x
            ' 46.
            GetTamaño = New System.Drawing.Size(x + 5, T.Count * F.Height + ImagenBarra.Height + 3)
        End Function

        ''' <summary>
        ''' Draws in local coordinates by moving the origin to the top-left of the first text row,
        ''' so the title bar lies at negative y and the helpers share one frame; the transform is
        ''' set back to identity afterwards, not to whatever the caller had.
        ''' </summary>
        Sub Dibujar(ByVal G As System.Drawing.Graphics)

            ' A zero-height Rec means GetTamaño found nothing to show, so nothing is drawn.
            If Rec.Height = 0 Then Exit Sub

            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, _R.X + 2, _R.Y + ImagenBarra.Height + 1)

            ' All three helpers receive the same inner size: Rec width less the 5-pixel margin and
            ' exactly one font height per row, so their row pitch matches.
            ImprimirRecuadro(G, New Size(_R.Width - 5, T.Count * F.Height))
            ImprimirTextos(G, New Size(_R.Width - 5, T.Count * F.Height))
            ImprimirColores(G, New Size(_R.Width - 5, T.Count * F.Height))

            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        End Sub

        ''' <summary>
        ''' Draws the white box and border, the gray title band with lighter side lines, the title
        ''' text, the vertical dividers between visible columns and the horizontal lines between
        ''' rows.
        ''' </summary>
        Private Sub ImprimirRecuadro(ByVal g As System.Drawing.Graphics, ByVal wsize As System.Drawing.Size)

            Dim p As New System.Drawing.Pen(System.Drawing.Color.FromArgb(102, 102, 126))
            Dim R As System.Drawing.Rectangle = New System.Drawing.Rectangle(0, 0, wsize.Width, wsize.Height)
            ' The outer box reaches 3 pixels past the cell area on the left, right and bottom and
            ' covers the whole title bar above it.
            Dim Rb As System.Drawing.Rectangle = New Rectangle(-3, -ImagenBarra.Height, R.Width + 6, R.Height + ImagenBarra.Height + 3)
            g.FillRectangle(Brushes.White, Rb)
            g.DrawRectangle(p, Rb)

            g.FillRectangle(Brushes.LightGray, -1, -ImagenBarra.Height + 1, wsize.Width + 3, ImagenBarra.Height - 1)
            g.DrawLine(New Drawing.Pen(Color.FromArgb(200, 201, 216)), -2, -ImagenBarra.Height + 1, -2, -1)
            g.DrawLine(New Drawing.Pen(Color.FromArgb(200, 201, 216)), wsize.Width + 2, -ImagenBarra.Height + 1, wsize.Width + 2, -1)

            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), 0, -1, wsize.Width, -1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), -1, wsize.Height + 1, wsize.Width + 1, wsize.Height + 1)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), -1, 0, -1, wsize.Height)
            g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), wsize.Width + 1, 0, wsize.Width + 1, wsize.Height)

            Dim p2 As New System.Drawing.Pen(System.Drawing.Color.Black), width As Integer, y As Integer
            ' With no column flags only the frame and title band are drawn; the title and grid
            ' lines need V.
            If V Is Nothing Then Exit Sub
            If V.Length = 0 Then Exit Sub

            Dim s As New StringFormat
            s.LineAlignment = StringAlignment.Center
            s.Alignment = StringAlignment.Center

            width = 0
            ' Column dividers start after the swatch column when colors are present, matching
            ' where ImprimirTextos places the first column.
            If Not C Is Nothing And Not T Is Nothing Then width += 30

            Dim i As Integer, j As Integer

            'Dibujar Titulo
            Dim Rt As New RectangleF(0, -Me.ImagenBarra.Height, wsize.Width, Me.ImagenBarra.Height)
            g.DrawString(Tit, New Font("arial", 8, FontStyle.Regular), New SolidBrush(System.Drawing.Color.Black), Rt, s)

            For y = 0 To V.Length - 1
                If V(y) Then
                    ' A divider goes at the left edge of each visible column other than index 0,
                    ' and the running position advances only over visible columns.
                    If y > 0 Then g.DrawLine(p2, width, 0, width, wsize.Height)
                    width += Me.Anchos(y)
                End If
            Next

            For j = 1 To Me.T.Count - 1
                ' Row lines are spaced by integer rounding of height divided by row count; a
                ' 39-pixel area with 3 rows gets lines at 13 and 26.
                i = j * wsize.Height / Me.T.Count
                g.DrawLine(p2, 0, i, wsize.Width, i)
            Next

        End Sub

        ''' <summary>
        ''' Writes each cell centered in a box Anchos(q) wide and one row tall, column by column,
        ''' advancing x only after a visible column.
        ''' </summary>
        Private Sub ImprimirTextos(ByVal g As System.Drawing.Graphics, ByVal wsize As System.Drawing.Size)

            If Me.T.Count = 0 Then Exit Sub

            Dim s As New StringFormat, j As Integer, R As RectangleF
            s.LineAlignment = StringAlignment.Center
            s.Alignment = StringAlignment.Center
            Dim y As Integer = 0
            If Not C Is Nothing And Not T Is Nothing Then y += 30

            ' Row pitch is rounded to whole pixels; since Dibujar passes rows times font height,
            ' this equals the font height.
            j = wsize.Height / Me.T.Count

            ' V, Anchos and every row must have at least as many entries as the visible flags
            ' cover, or the indexing below fails.
            For q As Integer = 0 To V.Length - 1
                If V(q) Then
                    For ii As Integer = 0 To T.Count - 1
                        Dim Rv As System.Drawing.RectangleF = New RectangleF(y, ii * j, Anchos(q), j)
                        R = Rv
                        ' Rows are read late-bound, so any object that can be indexed by column
                        ' number works as a row.
                        g.DrawString(CType(Me.Textos(ii)(q), String), New System.Drawing.Font("arial", 8), New System.Drawing.SolidBrush(System.Drawing.Color.Black), R, s)
                    Next
                    y += R.Width
                End If
            Next

        End Sub

        ''' <summary>
        ''' Fills one swatch per row starting at the second row, using C(i) for row i + 1, so the
        ''' first row is treated as a header without color and C needs at least Count - 1 entries.
        ''' </summary>
        Private Sub ImprimirColores(ByVal g As System.Drawing.Graphics, ByVal wsize As System.Drawing.Size)

            If Me.C Is Nothing Then Exit Sub

            Dim j As Integer, Rc As RectangleF

            j = wsize.Height / Me.T.Count

            For i As Integer = 0 To T.Count - 2
                ' The swatch is inset 2 pixels from the row edges and is 26 pixels wide inside the
                ' 30-pixel column.
                Dim V2 As New System.Drawing.RectangleF(2, (i + 1) * j + 2, 26, j - 4)
                Rc = V2
                g.FillRectangle(New System.Drawing.SolidBrush(Me.C(i)), Rc)
            Next

        End Sub

        ''' <summary>
        ''' Measures every visible column's widest text in 8-point Arial, caps it at 300, adds 15 of
        ''' padding, and widens only the first visible column when the total is narrower than the
        ''' bold title plus 10; hidden columns end with width 0.
        ''' </summary>
        Sub AutoEscalar(ByVal g As Graphics)

            If T Is Nothing Then Exit Sub
            If T.Count <= 0 Then Exit Sub
            ' ReDim drops any earlier widths, so the result depends only on the current rows and
            ' flags.
            ReDim Anchos(V.Length - 1)

            ' WTit is measured in bold while the title is drawn in regular weight, so the check
            ' errs toward a wider table.
            Dim W As Single = 0, WTit As Single = g.MeasureString(Me.Tit, New System.Drawing.Font("arial", 8, FontStyle.Bold)).Width + 10
            Dim col As Integer, r As Integer, x As Integer

            For col = 0 To V.Length - 1
                If V(col) Then
                    Anchos(col) = 0
                    For r = 0 To T.Count - 1
                        Anchos(col) = Math.Max(Anchos(col), g.MeasureString(CType(T(r)(col), String), New Font("arial", 8)).Width)
                        ' Clamping after each row has the same effect as clamping the final
                        ' maximum once.
                        Anchos(col) = Math.Min(Anchos(col), 300)
                    Next
                    Anchos(col) += 15
                    W += Anchos(col)
                End If
            Next

            ' Example: columns of 40 and 30 become 55 and 45, W is 100, and a title needing 120
            ' adds 25 to the first visible column, making it 80.
            If W < WTit Then
                For x = 0 To V.Length - 1
                    If V(x) Then
                        Anchos(x) += WTit - W + 5
                        Exit Sub
                    End If
                Next
            End If

        End Sub

        ''' <summary>
        ''' Produces an RTF table: a color table whose entry 1 is light gray, a title row spanning
        ''' the full table width, then one row per text row with cumulative cell boundaries. Each
        ''' visible column takes 10 times its pixel width plus 200 in RTF units, so widths of 50 and
        ''' 80 give boundaries at 700 and 1700.
        ''' </summary>
        Public Function GetRTFString() As String
            If T Is Nothing Then Return Nothing

            Dim s As String, col As System.Drawing.Color

            'Definir ancho 
            Dim Ancho As Integer = 0, x As Integer, y As Integer, z As Integer
            Dim i As Integer, j As Integer

            ' The string is assembled by repeated concatenation, so a large table costs time
            ' roughly quadratic in its length.
            s = "{\rtf1"

            col = System.Drawing.Color.LightGray
            s += "{\colortbl;"
            s += "\red" & col.R.ToString
            s += "\green" & col.G.ToString
            s += "\blue" & col.B.ToString
            s += ";"
            s += "}"

            ' \fs16 sets 8-point text, and \trgaph0 with \trleft0 removes cell padding and
            ' indentation for every row that follows.
            s += "\fs16\trowd\trgaph0\trleft0\trrh0"

            Ancho = 0
            For i = 0 To V.Length - 1
                If V(i) Then
                    Ancho += 10 * Anchos(i) + 200
                End If
            Next
            ' The title row has one cell whose right edge is the total width, so it spans all data
            ' columns.
            s += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & Ancho.ToString
            s += "\pard\intbl\qc\b\cbpat1 " & Tit & "  \b0\cell"
            s += "\pard\intbl\row"

            For j = 0 To T.Count - 1
                ' Rows whose second column is exactly "-" are left out, which requires every row
                ' to have an element at index 1.
                If T(j)(1) <> "-" Then
                    s += "\trowd\trgaph0\trleft0\trrh0"

                    For z = 0 To V.Length - 1
                        If V(z) Then
                            Ancho = 0
                            ' Each cell boundary is recomputed as the sum of all visible widths up
                            ' to and including column z, so the boundaries grow monotonically.
                            For y = 0 To z
                                If V(y) Then Ancho += 10 * Anchos(y) + 200
                            Next
                            s += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & Ancho.ToString
                        End If
                    Next

                    For x = 0 To V.Length - 1
                        If V(x) Then
                            ' The first text row is shaded with color 1 (light gray) and padded,
                            ' marking it as a header row.
                            If j = 0 Then s += "\pard\intbl\qc\cbpat1 " + T(j)(x) + "  \cell" Else s += "\pard\intbl\qc " + T(j)(x) + "\cell"
                        End If
                    Next

                    s += "\pard\intbl\row"
                End If
            Next

            s += "}"
            s += "}"

            Return s
        End Function

        ''' <summary>
        ''' Same layout as GetRTFString, plus a 300-unit leading swatch cell on every row when C is
        ''' set. The color table lists light gray first and then each entry of C in order, so row j
        ''' (j at least 1) shades its swatch with color j + 1, which is C(j - 1), matching the
        ''' row-to-color pairing in ImprimirColores.
        ''' </summary>
        Public Function GetRTFString(ByVal IncluirColores As Boolean) As String
            If T Is Nothing Then Return Nothing

            Dim s As String, col As System.Drawing.Color

            'Definir ancho 
            Dim Ancho As Integer = 0, x As Integer, y As Integer, z As Integer
            Dim i As Integer, j As Integer

            'Encabezado
            s = "{\rtf1"

            'Tabla de colores
            col = System.Drawing.Color.LightGray
            ' Entry 0 of an RTF color table is the auto color; the leading semicolon keeps light
            ' gray at index 1.
            s += "{\colortbl;"
            s += "\red" & col.R.ToString
            s += "\green" & col.G.ToString
            s += "\blue" & col.B.ToString
            s += ";"

            ' Appends the swatch colors after light gray, so their RTF indices start at 2.
            If Not Me.C Is Nothing Then
                For Each col In Me.C
                    s += "\red" & col.R.ToString
                    s += "\green" & col.G.ToString
                    s += "\blue" & col.B.ToString
                    s += ";"
                Next
            End If

            s += "}"

            s += "\fs16\trowd\trgaph0\trleft0\trrh0"

            Ancho = 0
            For i = 0 To V.Length - 1
                If V(i) Then Ancho += 10 * Anchos(i) + 200
            Next
            ' The title row's single cell also spans the 300-unit swatch column.
            If Not Me.C Is Nothing Then Ancho += 300

            s += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & Ancho.ToString
            s += "\pard\intbl\qc\b\cbpat1 " & Me.Tit & "  \b0\cell"
            s += "\pard\intbl\row"


            For j = 0 To Me.T.Count - 1

                s += "\trowd\trgaph0\trleft0\trrh0"

                ' Declares the swatch cell before the data cells so data boundaries start after
                ' 300.
                If Not Me.C Is Nothing Then
                    s += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx300"
                End If

                For z = 0 To V.Length - 1
                    If V(z) Then
                        Ancho = 0
                        If Not Me.C Is Nothing Then Ancho = 300
                        For y = 0 To z
                            If V(y) Then Ancho += 10 * Anchos(y) + 200
                        Next
                        s += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" & Ancho.ToString
                    End If
                Next

                ' The header row gets a shaded swatch cell with no content.
                If j = 0 Then
                    s += "\pard\intbl\qc\cbpat1 \cell"
                End If

                ' Example: row 1 uses \cbpat2, the first color added from C, and row 3 uses
                ' \cbpat4.
                If Not Me.C Is Nothing And j <> 0 Then
                    s += "\pard\intbl\qc\cbpat" & (j + 1).ToString & " " & "\cell"
                End If

                For x = 0 To V.Length - 1
                    If V(x) Then
                        If j = 0 Then s += "\pard\intbl\qc\cbpat1 " + T(j)(x) + "  \cell" Else s += "\pard\intbl\qc " + T(j)(x) + "\cell"
                    End If
                Next

                s += "\pard\intbl\row"


            Next

            s += "}"
            s += "}"

            Return s
        End Function

        ''' <summary>
        ''' Returns the visible cells as a 2D array indexed (visible column, row + 1); row index 0
        ''' and the last column index stay unset because VB array bounds are upper bounds.
        ''' </summary>
        Function GetStringCeldas() As String(,)
            If T Is Nothing Then Return Nothing

            'declara el tamaño de la matriz
            Dim w As Integer = 0, x As Integer, y As Integer
            Dim i As Integer
            For i = 0 To V.Length - 1
                If V(i) Then w += 1
            Next

            ' With 2 visible columns and 3 rows this declares s(2, 3), a 3 x 4 array of which
            ' s(0..1, 1..3) is filled.
            Dim s(w, T.Count) As String, act As Integer = 0

            For x = 0 To V.Length - 1
                If V(x) Then
                    For y = 0 To T.Count - 1
                        ' act counts only visible columns, so hidden ones leave no gap.
                        s(act, y + 1) = CType(T(y)(x), String)
                    Next
                    act += 1
                End If
            Next

            Return s
        End Function

    End Class

    ''' <summary>
    ''' Raised from MouseDown in waterfall mode for every zone whose handling did not exit early,
    ''' including grid clicks, clicks outside the chart and floor clicks that only moved the cursor.
    ''' </summary>
    Public Event OnClickFueraDelGrafico(ByVal e As System.Windows.Forms.MouseEventArgs)
#End Region

    Sub New()
        MyBase.New()
        Espectros.MaxEspectros = 200
    End Sub

    Friend Event OnCursorMoved()
    Public Event OnSelectorMoved()
    Public Event OnClickEnEspectro(ByVal Espectro As ClsEspectro)
    Public Event OnClickEjeFrecuencias(ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event OnClickEjeY(ByVal e As System.Windows.Forms.MouseEventArgs)

#Region "Propiedades"
    ''' <summary>
    ''' Declared WithEvents so adding, removing or clearing spectra triggers the handlers near the
    ''' end that redo the layout and redraw.
    ''' </summary>
    WithEvents _Espectros As New ClsColeccionDeEspectros
    WithEvents _Preferencia As New ClsPreferencia

    ReadOnly Property Espectros() As ClsColeccionDeEspectros
        Get
            Return _Espectros
        End Get
    End Property

    ''' <summary>
    ''' Switching the mode also rescales the vertical axis, because the waterfall uses spectrum
    ''' peaks and the RMS trend uses RMS totals.
    ''' </summary>
    Private _Funcion As EnumFuncionalidad = EnumFuncionalidad.Cascada
    Property Funcion() As EnumFuncionalidad
        Get
            Return _Funcion
        End Get

        Set(ByVal Value As EnumFuncionalidad)
            If _Funcion = Value Then Exit Property
            ' Funcion still returns the old value here, so zones are recomputed when leaving
            ' waterfall mode.
            If Funcion = EnumFuncionalidad.Cascada Then CalcularZonas()

            Dim x As Boolean
            _Funcion = Value
            x = Actualizando
            ' The previous Actualizando value is saved and restored so that a caller's own setting
            ' of the flag survives this setter.
            Actualizando = True

            'Buscar rango del eje vertical
            If Espectros.Count = 0 Then
                MaxY = 1
            Else
                ' Each MaxY assignment in this loop runs the MaxY setter, which recomputes the
                ' label step and the reference width before the final rounding below.
                MaxY = Espectros(0).Max
                Dim ES As ClsEspectro
                For Each ES In Espectros
                    If Funcion = EnumFuncionalidad.Cascada Then
                        MaxY = Math.Max(MaxY, ES.Max)
                    Else
                        MaxY = Math.Max(MaxY, ES.GetRmsTotal)
                    End If
                Next
                ' Rounds up to the next 1, 2 or 5 step, so a largest value of 3.7 gives an axis
                ' top of 5.
                MaxY = BuscarEscala(MaxY)
            End If

            Actualizando = x

            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Replacing the object rebinds the WithEvents handler to the new object's OnChanges event.
    ''' </summary>
    Property Preferencia() As ClsPreferencia
        Get
            Return _Preferencia
        End Get
        Set(ByVal Value As ClsPreferencia)
            _Preferencia = Value
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' An exact match with MinFrec is refused because every frequency-to-pixel mapping divides by
    ''' MaxFrec - MinFrec; only equality is checked, not order.
    ''' </summary>
    Private _MaxFrec As Single = 1000
    Property MaxFrec() As Single
        Get
            Return _MaxFrec
        End Get

        Set(ByVal Value As Single)
            If Value = _MaxFrec Then Exit Property
            If Value = _MinFrec Then Exit Property
            _MaxFrec = Value
            ' The rounding step for X labels depends on the span, so it is recomputed before the
            ' redraw.
            BuscarCotaExponenteX()
            Actualizar()
        End Set
    End Property

    Private _MinFrec As Single = 0
    Property MinFrec() As Single
        Get
            Return _MinFrec
        End Get

        Set(ByVal Value As Single)
            If Value = _MinFrec Then Exit Property
            If Value = _MaxFrec Then Exit Property
            _MinFrec = Value
            BuscarCotaExponenteX()
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Unit only affects waterfall labels, so RMS mode skips the redraw.
    ''' </summary>
    Private _Unidad As EnumUnidad = EnumUnidad.Hz
    Public Property Unidad() As EnumUnidad
        Get
            Return _Unidad
        End Get

        Set(ByVal Value As EnumUnidad)
            If Value = _Unidad Then Exit Property
            _Unidad = Value
            If Funcion = EnumFuncionalidad.Cascada Then
                Actualizar()
            End If
        End Set
    End Property

    Private _EscalaVertical As EnumEscala = EnumEscala.Lineal

    ''' <summary>
    ''' Changing the axis top changes label widths, so the Y label step and the reserved reference
    ''' width are recomputed before redrawing.
    ''' </summary>
    Private _MaxY As Single = 10
    Property MaxY() As Single
        Get
            Return _MaxY
        End Get

        Set(ByVal Value As Single)
            If Value = _MaxY Then Exit Property
            _MaxY = Value
            ' Must run before BuscarReferenciaMaxima, because GetAnchoEjeY formats labels with the
            ' step computed here.
            BuscarCotaExponenteY()
            BuscarReferenciaMaxima()
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' MinY is used only by the RMS trend mapping and its hit tests; the waterfall axis and traces
    ''' always start at 0.
    ''' </summary>
    Private _MinY As Single = 0
    Property MinY() As Single
        Get
            Return _MinY
        End Get

        Set(ByVal Value As Single)
            If Value = _MinY Then Exit Property
            _MinY = Value
            BuscarCotaExponenteY()
            BuscarReferenciaMaxima()
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Turning the selector on resets the band to the first quarter of the frequency range, so with
    ''' 0 to 1000 it becomes 0 to 250.
    ''' </summary>
    Private _SelectorVisible As Boolean = False
    Property SelectorVisible() As Boolean
        Get
            Return _SelectorVisible
        End Get

        Set(ByVal Value As Boolean)
            If _SelectorVisible <> Value Then
                _SelectorVisible = Value
                If Value Then
                    _SelectorFmin = MinFrec
                    _SelectorFmax = MinFrec + (MaxFrec - MinFrec) / 4
                End If
                Actualizar()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only to callers; the band changes through SelectorVisible and SetearPosicionSelector,
    ''' which also redraw the affected area.
    ''' </summary>
    Private _SelectorFmax As Single = 0.25
    ReadOnly Property SelectorFmax() As Single
        Get
            Return _SelectorFmax
        End Get
    End Property

    Private _SelectorFmin As Single = 0.1
    ReadOnly Property SelectorFmin() As Single
        Get
            Return _SelectorFmin
        End Get
    End Property

    Private _AnchoEspectros As Single = 1
    Private _Smoothing As Boolean = False
    Private _DibujarLineaPorLinea As Boolean = True

    ''' <summary>
    ''' The slant only matters in waterfall mode, where it moves both plot corners, so zones are
    ''' recomputed there.
    ''' </summary>
    Private _Inclinacion As EnumInclinacion = EnumInclinacion.Derecha
    Property Inclinacion() As EnumInclinacion
        Get
            Return _Inclinacion
        End Get
        Set(ByVal Value As EnumInclinacion)
            If Value = _Inclinacion Then Exit Property
            _Inclinacion = Value
            If Funcion <> EnumFuncionalidad.RMS Then
                CalcularZonas()
                Actualizar()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only the Y-axis strip is invalidated, using the same rectangle that DibujarCascada passes to
    ''' DibujarEjeYCascada for each slant.
    ''' </summary>
    Private _LeyendaEjeY As String = "Variable"
    <System.ComponentModel.Localizable(True)> Property LeyendaEjeY() As String
        Get
            Return _LeyendaEjeY
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaEjeY Then Exit Property
            _LeyendaEjeY = Value
            Dim R As RectangleF
            If Inclinacion = EnumInclinacion.Derecha Then
                R = New RectangleF(PosInicial.X + AnchoGrafico + 1, PosInicial.Y - AltoGrafico, AnchoReferencias, AltoGrafico)
            Else
                R = New RectangleF(PosInicial.X - AnchoReferencias - 1, PosInicial.Y - AltoGrafico, AnchoReferencias, AltoGrafico)
            End If
            Dim Region As New Region(R)
            Actualizar(Region)
        End Set
    End Property

    ''' <summary>
    ''' Invalidates the strip under the front plot where DibujarEjeXCascada writes the legend, 2
    ''' pixels taller than the axis band.
    ''' </summary>
    Private _LeyendaEjeX As String = "Frecuencia"
    <System.ComponentModel.Localizable(True)> Property LeyendaEjeX() As String
        Get
            Return _LeyendaEjeX
        End Get
        Set(ByVal Value As String)
            If Value = _LeyendaEjeX Then Exit Property
            _LeyendaEjeX = Value
            Dim R As New RectangleF(PosFinal.X, PosFinal.Y, AnchoGrafico, AltoEjeX + 2)
            Dim Region As New Region(R)
            Actualizar(Region)
        End Set
    End Property

    ''' <summary>
    ''' Read on the next paint; the setter does not trigger a redraw by itself.
    ''' </summary>
    Private _LeyendaCursor As String = "Cursor"
    <System.ComponentModel.Localizable(True)> Property LeyendaCursor() As String
        Get
            Return _LeyendaCursor
        End Get
        Set(ByVal Value As String)
            _LeyendaCursor = Value
        End Set
    End Property

    ''' <summary>
    ''' Selecting a spectrum recolors its trace; in waterfall mode only the bounding boxes of the
    ''' previous and the new spectrum are invalidated.
    ''' </summary>
    Private _EspectroSeleccionado As ClsEspectro
    Property EspectroSeleccionado() As ClsEspectro
        Get
            Return _EspectroSeleccionado
        End Get
        Set(ByVal Value As ClsEspectro)
            ' Compares positions in the collection, so Nothing and a spectrum outside the
            ' collection both give -1 and switching between them is ignored.
            If Espectros.IndexOf(Value) = Espectros.IndexOf(Me._EspectroSeleccionado) Then Exit Property

            If Funcion = EnumFuncionalidad.RMS Then
                Me._EspectroSeleccionado = Value
                Actualizar()
                Exit Property
            End If

            ' Starts from an empty region and adds both boxes, so the old trace loses its
            ' highlight and the new one gains it in one redraw.
            Dim Rect As Region = New Region(New RectangleF(0, 0, 0, 0)), Rect2 As RectangleF
            Rect2 = GetRectanguloDeEspectro(Me._EspectroSeleccionado)
            Rect.Union(Rect2)
            Rect2 = GetRectanguloDeEspectro(Value)
            Rect.Union(Rect2)
            Me._EspectroSeleccionado = Value
            If Funcion = EnumFuncionalidad.RMS Then Exit Property
            Actualizar(Rect)
        End Set
    End Property

    ''' <summary>
    ''' Reports False and ignores writes.
    ''' </summary>
    Private _OrdenesVisibles As Boolean = False
    Property OrdenesVisibles() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns a shallow copy of the list, so callers can reorder or resize the copy without
    ''' touching the internal list.
    ''' </summary>
    Private _Ordenes As New ArrayList
    ReadOnly Property Ordenes() As ArrayList
        Get
            Return _Ordenes.Clone
        End Get
    End Property

    ''' <summary>
    ''' Start of the selector band as a fraction of the frequency range; with range 0 to 1000 and a
    ''' band from 250 it is 0.25, and it can fall outside 0 to 1 when the range changes.
    ''' </summary>
    Private ReadOnly Property SelectorInicio()
        Get
            Return (SelectorFmin - MinFrec) / (MaxFrec - MinFrec)
        End Get
    End Property

    ''' <summary>
    ''' Band width as a fraction of the range; a band from 250 to 500 over 0 to 1000 gives 0.25.
    ''' </summary>
    Private ReadOnly Property SelectorAncho()
        Get
            Return (SelectorFmax - SelectorFmin) / (MaxFrec - MinFrec)
        End Get
    End Property

    ''' <summary>
    ''' Showing the cursor recenters it when it lies outside the range, so with 0 to 1000 it moves
    ''' to 500; the backing field is written directly, so no partial redraw is computed.
    ''' </summary>
    Private _CursorVisible As Boolean = False
    Property CursorVisible() As Boolean
        Get
            Return _CursorVisible
        End Get

        Set(ByVal Value As Boolean)
            If Value = _CursorVisible Then Exit Property
            _CursorVisible = Value
            ' The new value is written straight to the backing field, so none of the region work
            ' in the FrecuenciaCursor setter runs here.
            If Value And (FrecuenciaCursor > MaxFrec Or FrecuenciaCursor < MinFrec) Then
                _FrecuenciaCursor = (MaxFrec + MinFrec) / 2
            End If
            If Funcion = EnumFuncionalidad.RMS Then Exit Property
            Actualizar()
        End Set
    End Property

    ''' <summary>
    ''' Redraws only what the move touches: a slanted band around the cursor's new line, a band
    ''' around its old line and the cursor readout box at the top corner.
    ''' </summary>
    Private _FrecuenciaCursor As Single = 500
    Property FrecuenciaCursor() As Single
        Get
            Return _FrecuenciaCursor
        End Get

        Set(ByVal Value As Single)
            If _FrecuenciaCursor = Value Then Exit Property
            Dim x As Single = Me._FrecuenciaCursor
            _FrecuenciaCursor = Value

            ' When redraws are suppressed the value is stored and the caller is expected to redraw
            ' later.
            If Not Actualizando Then
                ' A hidden cursor keeps its frequency but needs no redraw.
                If Not CursorVisible Then Exit Property

                Dim p(3) As PointF, Gp As New Drawing2D.GraphicsPath
                Dim pos As Integer = 5, width As Single

                ' Pixel position of the new cursor on the back baseline, 5 pixels to the left;
                ' with AnchoGrafico 400, range 0 to 1000 and value 250 it is PosInicial.X + 95.
                Dim xx As Single = AnchoGrafico * (Value - MinFrec) / (MaxFrec - MinFrec) + Me.PosInicial.X - pos
                Dim R As Region
                ' The floor's horizontal change per pixel of depth, used as extra padding so the
                ' band still covers the slanted line after rounding.
                width = (PosFinal.X - Me.PosInicial.X) / (PosFinal.Y - Me.PosInicial.Y)
                ' The four corners follow the cursor from the back baseline down to the front
                ' baseline, each extended 1 pixel past it, 10 pixels wide plus the padding.
                p(0) = New PointF(xx - width, Me.PosInicial.Y - 1)
                p(1) = New PointF(xx - width + 2 * pos, Me.PosInicial.Y - 1)
                p(2) = New PointF(xx + width + 2 * pos + PosFinal.X - Me.PosInicial.X, PosFinal.Y + 1)
                p(3) = New PointF(xx + width + PosFinal.X - Me.PosInicial.X, PosFinal.Y + 1)

                Gp.AddPolygon(p)
                R = New Region(Gp)

                ' Same band around the previous position, so the old line is erased.
                xx = AnchoGrafico * (x - MinFrec) / (MaxFrec - MinFrec) + Me.PosInicial.X - pos
                p(0) = New PointF(xx - width, Me.PosInicial.Y - 1)
                p(1) = New PointF(xx - width + 2 * pos, Me.PosInicial.Y - 1)
                p(2) = New PointF(xx + width + 2 * pos + PosFinal.X - Me.PosInicial.X, PosFinal.Y + 1)
                p(3) = New PointF(xx + width + PosFinal.X - Me.PosInicial.X, PosFinal.Y + 1)

                Gp = New Drawing2D.GraphicsPath
                Gp.AddPolygon(p)
                R.Union(Gp)

                'Agregar leyenda
                Dim MIT As New Tabla, V(0) As Boolean
                V(0) = True
                MIT.Titulo = _LeyendaCursor
                MIT.Visibles = V
                Dim s As String, i As Double
                ' The readout box is sized from a sample built from the top of the frequency
                ' range, as DibujarReferenciaCursorCascada does, so the invalidated box covers the
                ' drawn one.
                i = Math.Ceiling(60 * MaxFrec) + 0.00001
                s = i.ToString & " [CPM] "
                MIT.Textos.Clear()
                MIT.Textos.Add(New String() {s})
                MIT.AutoEscalar(Me.CreateGraphics)

                Dim tama As System.Drawing.Size = MIT.GetTamaño
                Dim R1 As RectangleF

                ' Positions match where DibujarReferenciaCursorCascada places the table with X0 =
                ' 0 and Y0 = 0: top-left for Derecha, top-right for Izquierda.
                If Inclinacion = EnumInclinacion.Derecha Then
                    R1 = New RectangleF(3, 2, tama.Width, tama.Height)
                Else
                    R1 = New RectangleF(Me.Width - tama.Width - 4, 2, tama.Width, tama.Height)
                End If
                R.Union(R1)

                If Funcion = EnumFuncionalidad.RMS Then Exit Property

                Actualizar(R)
            End If

        End Set
    End Property

#End Region

#Region "Variables"

    ''' <summary>
    ''' Drag state: set by MouseDown, read by MouseMove, cleared by MouseUp.
    ''' </summary>
    Private MoviendoCursor As Boolean = False
    Private ModificandoSelector As Boolean = False
    ''' <summary>
    ''' During an edge drag of the selector, holds the fraction of the range of the edge that stays
    ''' put.
    ''' </summary>
    Private PorcentajeSelectorFijo As Single
    Private MoviendoSelector As Boolean = False
    Private CotaExponenteY As Double = 1
    Private CotaExponenteX As Double = 1
    ''' <summary>
    ''' Fractions of the control width and of the height below the X axis given to each spectrum
    ''' box.
    ''' </summary>
    Private Kx As Single = 0.6
    Private Ky As Single = 0.3
    ''' <summary>
    ''' Width reserved beside the plots for the Y axis and the spectrum names, set by
    ''' BuscarReferenciaMaxima and read by CalcularZonas.
    ''' </summary>
    Private AnchoReferencias As Single = 0
    ''' <summary>
    ''' Baseline left corners of the first (back) and the last (front) spectrum box; spectrum i sits
    ''' on the straight line between them.
    ''' </summary>
    Private PosInicial As PointF
    Private PosFinal As PointF
    Private AnchoGrafico As Single
    Private AltoGrafico As Single
    ''' <summary>
    ''' Height of the X-axis band below the front plot: two text lines, one for values and one for
    ''' the legend.
    ''' </summary>
    Private AltoEjeX As Single
    ''' <summary>
    ''' In RMS mode, the height of the band under the grid for the rotated spectrum names: the
    ''' widest name plus 5, at least 10.
    ''' </summary>
    Private AnchoMaxRef As Single
    ''' <summary>
    ''' Width of the Y-axis column in RMS mode, from GetAnchoEjeY.
    ''' </summary>
    Private AnchoEjeY As Single

#End Region

    ''' <summary>
    ''' Screen box that a spectrum's trace can occupy, used to invalidate only that trace when the
    ''' selection changes; it is empty for spectra outside the collection or outside the frequency
    ''' range.
    ''' </summary>
    Private Function GetRectanguloDeEspectro(ByVal Espectro As ClsEspectro) As RectangleF
        Dim i As Integer
        i = Espectros.IndexOf(Espectro)
        If i = -1 Then Return New RectangleF

        ' A spectrum entirely outside the shown range draws nothing, so no area needs repainting.
        If Espectro.Fmin > Me.MaxFrec Or Espectro.Fmax < Me.MinFrec Then Return New RectangleF

        Dim PDeltaA As Single = 0, PDeltaY As Single = 0
        ' With a single spectrum both offsets stay 0 and it sits at PosInicial.
        If Espectros.Count > 1 Then
            PDeltaA = (Me.PosFinal.X - Me.PosInicial.X) / (Espectros.Count - 1)
            PDeltaY = (Me.PosFinal.Y - Me.PosInicial.Y) / (Espectros.Count - 1)
        End If

        ' Height from the spectrum's peak with 15 percent headroom, capped at the axis top and
        ' never below 5 pixels; with AltoGrafico 200, MaxY 10 and a peak of 4 it is ceil(200 * 4.6
        ' / 10) = 92.
        Dim Alto As Single = Math.Max(5, Math.Ceiling(AltoGrafico * Math.Min(Espectro.Max * 1.15, _MaxY) / MaxY))
        ' The frequency extent is widened by 10 percent on each side, clamped to the shown range,
        ' and rounded outward to whole pixels.
        Dim Inicio As Single = Math.Floor(AnchoGrafico * (Math.Max(Espectro.Fmin * 0.9, _MinFrec) - _MinFrec) / (_MaxFrec - _MinFrec))
        Dim Fin As Single = Math.Ceiling(AnchoGrafico * (Math.Min(Espectro.Fmax * 1.1, _MaxFrec) - _MinFrec) / (_MaxFrec - _MinFrec))

        ' The box is shifted by the spectrum's index along the floor and rises from its baseline
        ' by Alto.
        GetRectanguloDeEspectro = New RectangleF(PosInicial.X + i * PDeltaA + Inicio, PosInicial.Y + i * PDeltaY - Alto, Fin - Inicio, Alto)
    End Function

    ''' <summary>
    ''' Toggles between the two modes inside BeginUpdate/EndUpdate, so the mode change and its
    ''' rescaling are applied together.
    ''' </summary>
    Sub CambiarFuncion()
        BeginUpdate()
        If Funcion = EnumFuncionalidad.Cascada Then
            Funcion = EnumFuncionalidad.RMS
        Else
            Funcion = EnumFuncionalidad.Cascada
        End If
        EndUpdate()
    End Sub

#Region "Selector"

    ''' <summary>
    ''' Moves the selector band to Fmin..Fmax in Hz. In waterfall mode it invalidates only the union
    ''' of the band outline before and after the change, so the outline must be built from the old
    ''' fields first and the fields written after; RMS mode redraws everything because every point
    ''' depends on the band.
    ''' </summary>
    Sub SetearPosicionSelector(ByVal Fmin As Single, ByVal Fmax As Single)
        If Funcion = EnumFuncionalidad.Cascada Then
            Dim x As Single, y As Single, Gp As Drawing2D.GraphicsPath
            Dim P(5) As PointF, R As Region

            ' x and y are the band edges in pixels from the box's left edge, taken from the
            ' current fields.
            x = AnchoGrafico * SelectorInicio
            y = AnchoGrafico * (SelectorInicio + SelectorAncho)

            P(0) = New PointF(x + PosInicial.X - 1, PosInicial.Y - AltoGrafico)
            P(1) = New PointF(y + PosInicial.X + 1, PosInicial.Y - AltoGrafico)
            P(2) = New PointF(y + PosInicial.X + 1, PosInicial.Y)
            P(3) = New PointF(y + PosFinal.X + 1, PosFinal.Y)
            P(4) = New PointF(x + PosFinal.X - 1, PosFinal.Y)
            P(5) = New PointF(x + PosFinal.X - 1, PosFinal.Y - AltoGrafico)

            Gp = New Drawing2D.GraphicsPath
            Gp.AddPolygon(P)
            R = New Region(Gp)

            ' The fields must be written between the two outlines, so the second one describes the
            ' new band.
            _SelectorFmin = Fmin
            _SelectorFmax = Fmax

            x = AnchoGrafico * SelectorInicio
            y = AnchoGrafico * (SelectorInicio + SelectorAncho)

            P(0) = New PointF(x + PosInicial.X - 1, PosInicial.Y - AltoGrafico)
            P(1) = New PointF(y + PosInicial.X + 1, PosInicial.Y - AltoGrafico)
            P(2) = New PointF(y + PosInicial.X + 1, PosInicial.Y)
            P(3) = New PointF(y + PosFinal.X + 1, PosFinal.Y)
            P(4) = New PointF(x + PosFinal.X - 1, PosFinal.Y)
            P(5) = New PointF(x + PosFinal.X - 1, PosFinal.Y - AltoGrafico)

            Gp = New Drawing2D.GraphicsPath
            Gp.AddPolygon(P)
            R.Union(Gp)

            ' The union covers the back plot between the edges plus the floor strip down to the
            ' front plot, one pixel wider on each side.
            Actualizar(R)
        Else
            ' In RMS mode the band changes every point's value, so the whole control is redrawn.
            _SelectorFmin = Fmin
            _SelectorFmax = Fmax
            Actualizar()
        End If
    End Sub
#End Region

#Region "Imprimir"

    ''' <summary>
    ''' Renders the whole chart into a bitmap the size of the control and puts it on the clipboard
    ''' after a round trip through JPEG encoding, so the clipboard holds the compressed pixels.
    ''' </summary>
    Sub CopiarGraficoJpeg()
        Dim h As Single = Me.Height, w As Single = Me.Width
        Dim b As New System.Drawing.Bitmap(CType(w, Int32), CType(h, Int32)), G As System.Drawing.Graphics

        G = System.Drawing.Graphics.FromImage(b)

        'Configurar Grafico
        Imprimir(G)

        'Liberar memoria
        G.Dispose()

        'Crear objeto data para pegar en el porta papeles
        Dim bmp As Bitmap, s As New System.IO.MemoryStream
        ' Encoding to a memory stream and reading back yields an image whose pixels went through
        ' JPEG compression.
        b.Save(s, System.Drawing.Imaging.ImageFormat.Jpeg)
        bmp = Image.FromStream(s)
        Clipboard.SetDataObject(bmp, True)
    End Sub

    ''' <summary>
    ''' Records the chart as an enhanced metafile in pixel units, using the screen device context as
    ''' reference, and hands a copy of it to the clipboard through Win32 calls.
    ''' </summary>
    Sub CopiarGraficoMetaFile()
        Dim G As Graphics = Me.CreateGraphics, p As IntPtr = G.GetHdc, h As Single, w As Single
        h = Me.Height
        w = Me.Width
        ' The reference handle is taken from a window Graphics so the metafile gets the screen's
        ' resolution.
        Dim m As New System.Drawing.Imaging.Metafile(p, New Rectangle(0, 0, w, h), System.Drawing.Imaging.MetafileFrameUnit.Pixel)
        Dim g2 As Graphics = Graphics.FromImage(m)

        Imprimir(g2)

        g2.Dispose()
        ' The device context is released only after the metafile graphics has been disposed, which
        ' finishes the recording.
        G.ReleaseHdc(p)
        G.Dispose()
        ' The control's window handle becomes the clipboard owner for the call.
        ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, m)
    End Sub

    ''' <summary>
    ''' Direct Win32 imports for putting an enhanced metafile on the clipboard, which the managed
    ''' Clipboard class does not do for this format.
    ''' </summary>
    Private Class ClipboardMetafileHelper

        <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="OpenClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function OpenClipboard(ByVal hWnd As IntPtr) As Boolean
        End Function
        <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="EmptyClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function EmptyClipboard() As Boolean
        End Function
        <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SetClipboardData", ExactSpelling:=True, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Public Shared Function SetClipboardData(ByVal uFormat As Integer, ByVal hWnd As IntPtr) As IntPtr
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
        ''' Returns True only when SetClipboardData hands back the copied handle. The copy given to
        ''' the clipboard is not deleted here, since on success the clipboard owns it, while the
        ''' handle taken from the Metafile is deleted in every case where one was obtained.
        ''' </summary>
        Public Shared Function PutEnhMetafileOnClipboard(ByVal hWnd As IntPtr, ByVal mf As Imaging.Metafile) As Boolean
            Dim bResult As Boolean = False
            bResult = False
            Dim hEMF As IntPtr, hEMF2 As IntPtr
            ' After GetHenhmetafile the Metafile object no longer owns the handle, so this method
            ' has to delete it.
            hEMF = mf.GetHenhmetafile()
            If Not hEMF.Equals(New IntPtr(0)) Then
                ' A copy is handed over so the clipboard owns a handle of its own.
                hEMF2 = CopyEnhMetaFile(hEMF, New IntPtr(0))
                If Not hEMF2.Equals(New IntPtr(0)) Then
                    Dim format As Integer = 14
                    If OpenClipboard(hWnd) Then
                        If EmptyClipboard() Then
                            Dim hRes As IntPtr
                            hRes = SetClipboardData(format, hEMF2)
                            ' SetClipboardData returns the handle it stored, so comparing it with
                            ' the copy detects success.
                            bResult = hRes.Equals(hEMF2)
                            CloseClipboard()
                        End If
                    End If
                End If
                ' Deletes the handle obtained from the Metafile.
                DeleteEnhMetaFile(hEMF)
            End If
            Return bResult
        End Function
    End Class

    ''' <summary>
    ''' Renders the full control area; used by both clipboard exports.
    ''' </summary>
    Private Sub Imprimir(ByVal G As Graphics)
        ImprimirGrafico(G, New RectangleF(0, 0, Me.Width, Me.Height))
    End Sub

    ''' <summary>
    ''' Entry point for printing and export, drawing the current mode into R on any Graphics; any
    ''' exception ends the render silently, leaving whatever was already drawn.
    ''' </summary>
    Public Sub ImprimirGrafico(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)

        Try

            If Funcion = EnumFuncionalidad.Cascada Then
                ImprimirCascada(G, R)
            Else
                ImprimirEvolucion(G, R)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lays the waterfall out again for R without touching the screen fields: a first pass with no
    ''' reference width gives provisional corners, the names and Y labels are measured to size the
    ''' reference width, and a second pass places the corners offset by R.X and R.Y. The layers are
    ''' then drawn in the same order as DibujarCascada, and the caller's clip is restored at the
    ''' end.
    ''' </summary>
    Private Sub ImprimirCascada(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)
        Dim Clip As Region = G.Clip
        Dim AnchoReferenciasImp As Single, AnchoGraficoImp As Single, AltoGraficoImp As Single, AltoEjeXImp As Single,
        KxImp As Single, KyImp As Single, PInicioImp As PointF, PFinImp As PointF, x As Single, y As Single

        KxImp = 0.6
        KyImp = 0.3
        AnchoReferenciasImp = 0
        ' Margins of 1 percent of R on each side; an 800 x 600 rectangle gets 8 and 6.
        x = R.Width / 100
        y = R.Height / 100

        ' Layout and drawing below assume no transform on entry.
        G.ResetTransform()

        'Obtener tamaño de los ejes
        AltoEjeXImp = 2 * G.MeasureString("EA", Preferencia.Fuente).Height

        'Obtener area del grafico
        AltoGraficoImp = (R.Height - AltoEjeXImp) * KyImp
        ' Example: with R.Height 600 and a 30-pixel axis band the plot is 570 * 0.3 = 171 high,
        ' and with an 800-pixel width and no reference width it is 480 wide.
        AnchoGraficoImp = (R.Width - AnchoReferenciasImp) * KxImp

        If Inclinacion = EnumInclinacion.Derecha Then
            'posiciones de los extremos
            PInicioImp = New PointF(R.Width - x - AnchoGraficoImp - AnchoReferenciasImp, y + AltoGraficoImp)
            PFinImp = New PointF(x, R.Height - y - AltoEjeXImp)
        Else
            'posiciones de los extremos
            PInicioImp = New PointF(x + AnchoReferenciasImp, y + AltoGraficoImp)
            PFinImp = New PointF(R.Width - x - AnchoGraficoImp, R.Height - y - AltoEjeXImp)
        End If


        'Buscar tamaño x de las leyendas
        Dim Laux As Single, Laux2 As Single, Laux3 As Single, LCantMax As Single = 0, nDiv As Integer, X2 As Single = G.MeasureString("EA", Preferencia.Fuente).Height

        Dim cc As Integer, XL As Single

        ' With no spectra there are no names to fit, so only the Y label width decides the
        ' reference width.
        If Espectros.Count = 0 Then GoTo IL

        cc = 0
        For Each Es As ClsEspectro In Espectros
            XL = G.MeasureString(Es.Nombre, Preferencia.Fuente).Width
            Laux = PFinImp.Y - PInicioImp.Y : Laux2 = Math.Abs(PFinImp.X - PInicioImp.X)

            nDiv = 0
            ' Repeats up to 20 times until the rounded value stops changing: Laux3 is how far one
            ' text height shifts horizontally along the floor slope, and Laux2 and Laux are
            ' re-estimated with the label width included.
            Do
                Laux3 = X2 / Laux * Laux2
                Laux2 = R.Width - 2 * R.Width / 100 - (R.Width - (Laux3 + XL)) * KxImp - (Laux3 + XL)
                Laux = R.Height - 2 * R.Height / 100 - R.Height * KyImp
                nDiv += 1
            Loop Until nDiv = 20 OrElse Math.Round(Laux3) = Math.Round(X2 / Laux * Laux2)

            ' Later spectra already sit further along the floor, so their offset is subtracted
            ' from the width they need; spectrum cc of N is credited cc times the floor width
            ' divided by N.
            XL += Laux3 - cc * Math.Abs(PFinImp.X - PInicioImp.X) / Espectros.Count
            LCantMax = Math.Max(LCantMax, XL)
            cc += 1

        Next
IL:     'Buscar ancho del eje y
        ' The reference band must also hold the Y-axis labels and legend.
        LCantMax = Math.Max(LCantMax, GetAnchoEjeY)

        'Obtener area del grafico
        AnchoReferenciasImp = CType(Math.Ceiling(LCantMax), Single) : AltoGraficoImp = (R.Height - AltoEjeXImp) * KyImp

        ' The plot width shrinks by the reference width found above.
        AnchoGraficoImp = (R.Width - AnchoReferenciasImp) * KxImp

        ' The second placement adds R.X and R.Y, so the chart lands inside R on the target
        ' surface.
        If Inclinacion = EnumInclinacion.Derecha Then
            'posiciones de los extremos
            PInicioImp = New PointF(R.Width - x - AnchoGraficoImp - AnchoReferenciasImp + R.X, y + AltoGraficoImp + R.Y)
            PFinImp = New PointF(x + R.X, R.Y + R.Height - y - AltoEjeXImp)
        Else
            'posiciones de los extremos
            PInicioImp = New PointF(x + AnchoReferenciasImp + R.X, R.Y + y + AltoGraficoImp)
            PFinImp = New PointF(R.Width - x - AnchoGraficoImp + R.X, R.Y + R.Height - y - AltoEjeXImp)
        End If

        'Dibujar Fondo
        G.FillRectangle(Brushes.White, R)

        'Dibujar la grilla
        DibujarGrillaCascada(G, R, PInicioImp, PFinImp, AltoGraficoImp, AnchoGraficoImp)

        'Realizar resorte
        Dim ClipRegion As New Region(R)

        'Dibujar el eje vertical
        Dim REjeY As RectangleF
        ' The Y-axis strip sits beside the back plot on the side given by the slant, matching the
        ' screen layout.
        If Inclinacion = EnumInclinacion.Derecha Then
            REjeY = New RectangleF(PInicioImp.X + AnchoGraficoImp + 1, PInicioImp.Y - AltoGraficoImp, AnchoReferenciasImp, AltoGraficoImp)
        Else
            REjeY = New RectangleF(PInicioImp.X - AnchoReferenciasImp - 1, PInicioImp.Y - AltoGraficoImp, AnchoReferenciasImp, AltoGraficoImp)
        End If
        ClipRegion.Intersect(REjeY)
        ' Passing R as the clip rectangle for the traces keeps every trace inside the target area.
        DibujarEjeYCascada(G, REjeY)

        'Dibujar el eje horizontal
        DibujarEjeXCascada(G, New RectangleF(PFinImp.X, PFinImp.Y, AnchoGraficoImp, AltoEjeXImp))

        'Dibujar los espectros
        DibujarEspectrosCascada(G, R, PInicioImp, PFinImp, AltoGraficoImp, AnchoGraficoImp, True)

        'Dibujar las referencias
        DibujarReferenciasCascada(G, R, New Region(R), PInicioImp, PFinImp, AltoGraficoImp, AnchoGraficoImp)

        'Dibujar cursor
        DibujarCursorCascada(G, PInicioImp, PFinImp, AnchoGraficoImp)

        'Dibujar la referencia del cursor
        DibujarReferenciaCursorCascada(G, R, R.X, R.Y, R.Width)

        ' Restores the caller's clip, which DibujarEspectroCascada and DibujarReferenciasCascada
        ' replace while drawing.
        G.Clip = Clip
    End Sub

    ''' <summary>
    ''' Draws the RMS trend into R using the screen's AnchoEjeY and AnchoMaxRef, so those must have
    ''' been computed by BuscarReferenciaMaxima; rectangles under 200 pixels in either direction are
    ''' left blank.
    ''' </summary>
    Private Sub ImprimirEvolucion(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)

        ' Too small to hold the axes, the name band and a usable grid.
        If R.Height < 200 Or R.Width < 200 Then Exit Sub

        Dim ejeY As RectangleF, ejeX As RectangleF, Grilla As RectangleF, cl As Region = G.Clip.Clone, cl1 As Region = G.Clip.Clone()

        ' Clipping to R intersected with the caller's clip keeps the drawing inside the target
        ' without widening the caller's clip.
        cl1.Intersect(R)
        G.Clip = cl1

        'Obtener el area del eje Y
        ejeY = New RectangleF(R.X, R.Y, AnchoEjeY, R.Height - 10 - AnchoMaxRef)

        'Obtener el area del eje x
        ejeX = New RectangleF(ejeY.Right, ejeY.Bottom, R.Width - ejeY.Width - 10, AnchoMaxRef)

        'Obtener el area de la grilla
        Grilla = New RectangleF(ejeY.Right, R.Y + 10, ejeX.Width, ejeY.Height)

        'Dibujar Fondo
        G.FillRectangle(Brushes.White, R)

        'Dibujar el eje x
        DibujarEjeXEvolucion(G, ejeX)

        'Dibujar el eje y
        DibujarEjeYEvolucion(G, ejeY)

        'Dibujar la grilla
        DibujarGrillaEvolucion(G, Grilla)

        'Dibujar la cruva
        DibujarCurvaEvolucion(G, Grilla)

        ' Restores the clip copy saved on entry.
        G.Clip = cl

    End Sub

#End Region

    ''' <summary>
    ''' Fits the axes to the data: MaxY becomes the rounded largest peak (or RMS total in RMS mode)
    ''' and the frequency range becomes the union of every spectrum's range, so spectra covering 0
    ''' to 500 and 10 to 800 give 0 to 800.
    ''' </summary>
    Sub AutoEscalar()

        ' Setter redraws are suppressed while several values change, and the single Actualizar at
        ' the end repaints once.
        Dim x As Boolean = Actualizando
        Actualizando = True
        'Buscar rango del eje vertical
        If Espectros.Count = 0 Then
            MaxY = 1
            MinFrec = 0
            MaxFrec = 1000
        Else
            ' Starting from the first spectrum means the maximum and the range come from actual
            ' data rather than from the previous settings.
            MaxY = Espectros(0).Max
            _MinFrec = Espectros(0).Fmin
            _MaxFrec = Espectros(0).Fmax
            Dim ES As ClsEspectro
            For Each ES In Espectros
                If Funcion = EnumFuncionalidad.Cascada Then
                    MaxY = Math.Max(MaxY, ES.Max)
                Else
                    MaxY = Math.Max(MaxY, ES.GetRmsTotal)
                End If
                ' From here the setters run, which also recompute the X label step; an assignment
                ' equal to the current value changes nothing.
                MinFrec = Math.Min(MinFrec, ES.Fmin)
                MaxFrec = Math.Max(MaxFrec, ES.Fmax)
            Next
            ' Rounds the largest value up to a 1, 2 or 5 step.
            MaxY = BuscarEscala(MaxY)
        End If
        Actualizando = x

        Actualizar()

    End Sub

    ''' <summary>
    ''' Lowers the axis top to the next smaller 1, 2 or 5 step, so 10 becomes 5 and traces appear
    ''' taller.
    ''' </summary>
    Sub ZoomMas()
        Dim x As Single = GetPreviusEscala(MaxY)
        If MaxY = x Then Exit Sub
        MaxY = x
    End Sub

    ''' <summary>
    ''' Raises the axis top to the next larger step, so 10 becomes 20.
    ''' </summary>
    Sub ZoomMenos()
        Dim x As Single = GetNextEscala(MaxY)
        If MaxY = x Then Exit Sub
        MaxY = x
    End Sub

    ''' <summary>
    ''' Opens the range dialog seeded with MinY and MaxY and the selected spectrum's unit, or "g"
    ''' when none is selected; both limits are applied inside BeginUpdate/EndUpdate so the chart
    ''' repaints once.
    ''' </summary>
    Sub CambiarEscala()
        Dim V As FormEscalas
        If EspectroSeleccionado Is Nothing Then
            V = New FormEscalas(0, 100000, 2, MinY, MaxY, "g")
        Else
            V = New FormEscalas(0, 100000, 2, MinY, MaxY, EspectroSeleccionado.Unidad)
        End If
        Me.FocoOnMe = False
        If V.ShowDialog = DialogResult.OK Then
            BeginUpdate()
            MinY = V.Minimo
            MaxY = V.Maximo
            EndUpdate()
        End If
        Me.FocoOnMe = True
        V.Dispose()
    End Sub

    ''' <summary>
    ''' Reports only whether the point is on the Y axis; in RMS mode the axis rectangle is the same
    ''' one DibujarEvolucion uses.
    ''' </summary>
    Public Function GetMousePlace(ByVal X As Integer, ByVal Y As Integer) As EMousePlace
        If Funcion = EnumFuncionalidad.RMS Then
            Dim R As New RectangleF(0, 10, AnchoEjeY, Me.Height - 10 - AnchoMaxRef)
            If R.Contains(X, Y) Then Return EMousePlace.EjeY
            Return EMousePlace.None
        End If
        If GetZonaCursor(X, Y) = EnumZona.EjeY Then Return EMousePlace.EjeY
        Return EMousePlace.None
    End Function

#Region "Ejes"

    ''' <summary>
    ''' Returns the smallest value of the form 1, 2 or 5 times a power of ten strictly above X,
    ''' trying powers from 10^-3 to 10^10; 3.7 gives 5 and exactly 5 gives 10. If X reaches 5 x
    ''' 10^10 the result stays 5 x 10^10.
    ''' </summary>
    Private Function BuscarEscala(ByVal X As Single) As Single
        'Buscar el exponente
        Dim e As Integer = -3, R As Single
        Do
            R = 1 * 10 ^ e : If R > X Then Exit Do
            R = 2 * 10 ^ e : If R > X Then Exit Do
            R = 5 * 10 ^ e : If R > X Then Exit Do
            e += 1
        Loop While e <= 10
        Return R
    End Function

#End Region

    ''' <summary>
    ''' Each call returns a new adapter; the page layout assigns its page and rectangle before
    ''' printing.
    ''' </summary>
    Function GetRegionImpresion() As I_Region
        Return New RegEsp(Me)
    End Function

#Region "Dibujar"

    ''' <summary>
    ''' Paints the current mode; exceptions are caught and dropped, so a failing paint leaves a
    ''' partly drawn control.
    ''' </summary>
    Private Sub PB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim Rect As System.Drawing.RectangleF

        Try
            ' The waterfall receives the invalidated rectangle so spectra outside it are clipped
            ' away; the RMS view always redraws in full.
            If Funcion = EnumFuncionalidad.Cascada Then
                Rect = New RectangleF(e.ClipRectangle.X, e.ClipRectangle.Y, e.ClipRectangle.Width, e.ClipRectangle.Height)
                DibujarCascada(e.Graphics, Rect)
            Else
                DibujarEvolucion(e.Graphics)
            End If
        Catch ex As Exception
            Dim s As String = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Draws in layer order: background, floor and back grid, Y axis, X axis, spectrum traces,
    ''' names, cursor line and cursor readout; later layers paint over earlier ones, so the traces
    ''' cover the grid.
    ''' </summary>
    Private Sub DibujarCascada(ByVal G As System.Drawing.Graphics, ByVal Clip As RectangleF)

        'Dibujar Fondo
        DibujarFondo(G, New RectangleF(0, 0, Me.Width, Me.Height))

        'Dibujar la grilla
        DibujarGrillaCascada(G, New RectangleF(0, 0, Me.Width, Me.Height), PosInicial, PosFinal, AltoGrafico, AnchoGrafico)

        'Dibujar el eje vertical
        If Inclinacion = EnumInclinacion.Derecha Then
            ' The Y-axis strip sits right of the back plot for Derecha and left of it for
            ' Izquierda, AnchoReferencias wide and as tall as the plot.
            DibujarEjeYCascada(G, New RectangleF(PosInicial.X + AnchoGrafico + 1, PosInicial.Y - AltoGrafico, AnchoReferencias, AltoGrafico))
        Else
            DibujarEjeYCascada(G, New RectangleF(PosInicial.X - AnchoReferencias - 1, PosInicial.Y - AltoGrafico, AnchoReferencias, AltoGrafico))
        End If

        'Dibujar el eje horizontal
        DibujarEjeXCascada(G, New RectangleF(PosFinal.X, PosFinal.Y, AnchoGrafico, AltoEjeX))

        'Dibujar los espectros
        DibujarEspectrosCascada(G, Clip, PosInicial, PosFinal, AltoGrafico, AnchoGrafico)

        'Dibujar las referencias
        DibujarReferenciasCascada(G, New RectangleF(0, 0, Me.Width, Me.Height), New Region(Clip), PosInicial, PosFinal, AltoGrafico, AnchoGrafico)

        'Dibujar cursor
        DibujarCursorCascada(G, PosInicial, PosFinal, AnchoGrafico)

        'Dibujar la referencia del cursor
        DibujarReferenciaCursorCascada(G, New RectangleF(0, 0, Me.Width, Me.Height), 0, 0, Me.Width)

    End Sub

    ''' <summary>
    ''' Fills the whole area with the outer background color before any layer is drawn.
    ''' </summary>
    Private Sub DibujarFondo(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)
        'Borrar Fondo
        G.FillRectangle(New SolidBrush(Preferencia.ColorFondoExterior), R)
    End Sub

    ''' <summary>
    ''' Draws the waterfall frame: interior fill for the back plot, the floor and the side wall, the
    ''' selector band on the floor, the outline with slanted edges, vertical divisions carried down
    ''' the floor, and horizontal divisions on the back plot and the side wall.
    ''' </summary>
    Private Sub DibujarGrillaCascada(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF, ByVal PI As System.Drawing.PointF, ByVal PF As System.Drawing.PointF, ByVal Alto As Single, ByVal Ancho As Single)

        Dim PenDeGrilla As New System.Drawing.Pen(Preferencia.ColorGrilla, 0.2), PenDeEjes As New Pen(Preferencia.ColorEjes, 0.2)

        ' The grid is drawn in control coordinates, so any transform from a previous layer is
        ' cleared first.
        G.Transform = New Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        'borrar la grilla
        G.FillRectangle(New SolidBrush(Preferencia.ColorFondoInterior), PI.X, PI.Y - Alto, Ancho, Alto)
        ' The floor is a parallelogram from the back baseline to the front baseline.
        Dim Gp As New Drawing.Drawing2D.GraphicsPath
        Gp.AddLine(PI.X + Ancho, PI.Y, PF.X + Ancho, PF.Y)
        Gp.AddLine(PF.X + Ancho, PF.Y, PF.X, PF.Y)
        Gp.AddLine(PF.X, PF.Y, PI.X, PI.Y)
        Gp.AddLine(PI.X, PI.Y, PI.X + Ancho, PI.Y)
        G.FillPath(New SolidBrush(Preferencia.ColorFondoInterior), Gp)

        ' The path still holds the floor lines, so this second fill covers the floor together with
        ' the side wall on the open side of the slant.
        Select Case Inclinacion
            Case EnumInclinacion.Derecha
                Gp.AddLine(PF.X, PF.Y, PF.X, PF.Y - Alto)
                Gp.AddLine(PF.X, PF.Y - Alto, PI.X, PI.Y - Alto)
                Gp.AddLine(PF.X + Ancho, PF.Y, PF.X, PF.Y)
                Gp.AddLine(PF.X, PF.Y, PI.X, PI.Y)
                G.FillPath(New SolidBrush(Preferencia.ColorFondoInterior), Gp)

            Case EnumInclinacion.Izquierda
                Gp.AddLine(PF.X + Ancho, PF.Y, PF.X + Ancho, PF.Y - Alto)
                Gp.AddLine(PF.X + Ancho, PF.Y - Alto, PI.X + Ancho, PI.Y - Alto)
                Gp.AddLine(PI.X + Ancho, PI.Y, PF.X + Ancho, PF.Y)
                Gp.AddLine(PF.X, PF.Y, PI.X, PI.Y)
                G.FillPath(New SolidBrush(Preferencia.ColorFondoInterior), Gp)
        End Select

        ' The band spans the floor from back baseline to front baseline between the selector
        ' edges.
        If SelectorVisible Then
            Dim inicio As Single, fin As Single, puntos(3) As PointF
            ' Edges are clamped to the plot, so a band from -0.1 to 0.2 of the range is drawn from
            ' 0 to 0.2 of Ancho.
            inicio = Ancho * Math.Min(1, Math.Max(SelectorInicio, 0))
            fin = Ancho * Math.Max(0, Math.Min(SelectorAncho + SelectorInicio, 1))
            puntos(0) = New PointF(inicio + PI.X, PI.Y)
            puntos(1) = New PointF(fin + PI.X, PI.Y)
            puntos(2) = New PointF(fin + PF.X, PF.Y)
            puntos(3) = New PointF(inicio + PF.X, PF.Y)
            G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            G.FillPolygon(New SolidBrush(Preferencia.ColorZoom), puntos)
            G.SmoothingMode = Drawing2D.SmoothingMode.Default
        End If

        'Redibujar Perimetro
        G.DrawRectangle(PenDeEjes, PI.X, PI.Y - Alto, Ancho, Alto)

        'Redibujar solo la parte inferior horizontal
        G.DrawLine(PenDeEjes, PF.X, PF.Y, PF.X + Ancho, PF.Y)
        ' Anti-aliasing is turned on only for the slanted edges and restored to default for the
        ' straight ones.
        G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        G.DrawLine(PenDeEjes, PI.X + Ancho, PI.Y, PF.X + Ancho, PF.Y)
        G.DrawLine(PenDeEjes, PI.X, PI.Y, PF.X, PF.Y)
        G.SmoothingMode = Drawing2D.SmoothingMode.Default

        'Redibujar la parte superior horizontal segun la inclinación
        Select Case Inclinacion
            ' The side wall's outer edge and its top edge are drawn on the same side the floor was
            ' filled for the slant.
            Case EnumInclinacion.Derecha
                G.DrawLine(PenDeEjes, PF.X, PF.Y, PF.X, PF.Y - Alto)
                G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                G.DrawLine(PenDeEjes, PF.X, PF.Y - Alto, PI.X, PI.Y - Alto)
                G.SmoothingMode = Drawing2D.SmoothingMode.Default
            Case EnumInclinacion.Izquierda
                G.DrawLine(PenDeEjes, PF.X + Ancho, PF.Y, PF.X + Ancho, PF.Y - Alto)
                G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                G.DrawLine(PenDeEjes, PF.X + Ancho, PF.Y - Alto, PI.X + Ancho, PI.Y - Alto)
                G.SmoothingMode = Drawing2D.SmoothingMode.Default
        End Select

        'Dibujar divisiones verticales
        Dim DeltaX As Single = Ancho / Preferencia.DivisionesX, i As Integer, j As Integer
        ' Divisions 1 to n - 1 only, since the outline already draws both ends; each vertical line
        ' continues down the floor to the front baseline.
        For i = 1 To Preferencia.DivisionesX - 1
            G.DrawLine(PenDeGrilla, PI.X + i * DeltaX, PI.Y, PI.X + i * DeltaX, PI.Y - Alto)
            G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            G.DrawLine(PenDeGrilla, PF.X + i * DeltaX, PF.Y, PI.X + i * DeltaX, PI.Y)
            G.SmoothingMode = Drawing2D.SmoothingMode.Default
        Next

        'Dibujar divisiones horizontales
        Dim Xdivisiones As Integer = GetNumDivisionesY(Alto)
        ' The count of horizontal divisions shrinks until each one is tall enough for a label, so
        ' grid lines stay aligned with the Y labels from DibujarEjeYCascada.
        DeltaX = Alto / Xdivisiones

        ' Each level is drawn across the back plot and along the side wall toward the front plot.
        For j = 1 To Xdivisiones - 1
            Select Case Inclinacion
                Case EnumInclinacion.Derecha
                    G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    G.DrawLine(PenDeGrilla, PI.X, PI.Y + j * DeltaX - Alto, PF.X, PF.Y + j * DeltaX - Alto)
                    G.SmoothingMode = Drawing2D.SmoothingMode.Default
                    G.DrawLine(PenDeGrilla, PI.X, PI.Y + j * DeltaX - Alto, PI.X + Ancho, PI.Y + j * DeltaX - Alto)
                Case EnumInclinacion.Izquierda
                    G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    G.DrawLine(PenDeGrilla, PI.X + Ancho, PI.Y + j * DeltaX - Alto, PF.X + Ancho, PF.Y + j * DeltaX - Alto)
                    G.SmoothingMode = Drawing2D.SmoothingMode.Default
                    G.DrawLine(PenDeGrilla, PI.X, PI.Y + j * DeltaX - Alto, PI.X + Ancho, PI.Y + j * DeltaX - Alto)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Writes the rotated legend and the value labels for the waterfall axis: MaxY at the top, 0 at
    ''' the bottom and evenly spaced values between; with MaxY 10 and 5 divisions the labels are 10,
    ''' 8, 6, 4, 2 and 0. Nothing is drawn when the strip is shorter than two text lines.
    ''' </summary>
    Private Sub DibujarEjeYCascada(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)
        'Definir formto de escritura
        Dim FForm As New StringFormat, SF As SizeF = G.MeasureString("A1", Preferencia.Fuente), FBrush As New SolidBrush(Preferencia.ColorFuente)
        ' Uses the same division count as the grid so labels sit on the grid lines.
        Dim Divisiones As Integer = GetNumDivisionesY(R.Height)

        'Dibujar la barra solo si es posible
        If R.Height < SF.Height * 2 Then Exit Sub

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        FForm.Alignment = StringAlignment.Center
        FForm.LineAlignment = StringAlignment.Center
        ' A value one step above the top is measured to estimate the widest label, which sets how
        ' much of the strip the value column takes.
        SF = G.MeasureString(GetTextoY(MaxY * (1 + 1 / Divisiones)), Preferencia.Fuente)

        'Mostrar Leyenda
        G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X, R.Y)
        ' In the rotated frame y runs along the strip width, so Derecha puts the legend after the
        ' value column (away from the plot) and Izquierda puts it at the outer left.
        If Inclinacion = EnumInclinacion.Derecha Then
            G.DrawString(LeyendaEjeY, Preferencia.Fuente, FBrush, New RectangleF(-R.Height, SF.Width, R.Height, R.Width - SF.Width), FForm)
        Else
            G.DrawString(LeyendaEjeY, Preferencia.Fuente, FBrush, New RectangleF(-R.Height, 0, R.Height, R.Width - SF.Width), FForm)
        End If

        'Mostrar valores
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)
        ' With the right-to-left flag Far aligns to the left edge and Near to the right, so for
        ' either slant the values sit against the plot side.
        FForm.FormatFlags = StringFormatFlags.DirectionRightToLeft
        FForm.Alignment = StringAlignment.Far
        FForm.LineAlignment = StringAlignment.Center
        If Inclinacion = EnumInclinacion.Izquierda Then FForm.Alignment = StringAlignment.Near

        'el punto maximo
        G.DrawString(GetTextoY(MaxY), Preferencia.Fuente, FBrush, New RectangleF(0, 0, R.Width, SF.Height), FForm)

        'el punto cero
        G.DrawString("0", Preferencia.Fuente, FBrush, New RectangleF(0, R.Height - SF.Height, R.Width, SF.Height), FForm)

        'el resto
        For i As Integer = 1 To Divisiones - 1
            'Definir texto
            G.DrawString(GetTextoY(MaxY * (1 - i / Divisiones)), Preferencia.Fuente, FBrush, New RectangleF(0, i * R.Height / Divisiones - SF.Height / 2, R.Width, SF.Height), FForm)
        Next

        ' Leaves an identity transform for the next layer.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

    End Sub

    ''' <summary>
    ''' Places spectrum i at PI + i times the per-spectrum step and draws it in a box Ancho wide and
    ''' Alto high. Each box is clipped 1 pixel above and 2 below its edges, intersected with the
    ''' paint rectangle; with 3 spectra, PI at (300, 100) and PF at (20, 400) the steps are -140 and
    ''' 149.5.
    ''' </summary>
    Private Sub DibujarEspectrosCascada(ByVal G As System.Drawing.Graphics, ByVal ClipRectangle As System.Drawing.RectangleF, ByVal PI As System.Drawing.PointF, ByVal PF As System.Drawing.PointF, ByVal Alto As Single, ByVal Ancho As Single, Optional ByVal Impresion As Boolean = False)

        ' No spectra means nothing to place and no division by the count.
        If Espectros.Count = 0 Then Exit Sub
        Dim PDeltaA As Single = 0, PDeltaY As Single = 0
        ' One pixel is taken off the depth, so the last box's baseline lies just above the front
        ' edge.
        If Espectros.Count > 1 Then
            PDeltaA = (PF.X - PI.X) / (Espectros.Count - 1)
            PDeltaY = (PF.Y - PI.Y - 1) / (Espectros.Count - 1)
        End If

        Dim i As Integer = 0, ClipRegion As Region, R As RectangleF
        For Each ES As ClsEspectro In Espectros
            R = New RectangleF(PI.X + i * PDeltaA, PI.Y + i * PDeltaY - Alto, Ancho, Alto)
            ' The clip goes slightly past the box so the baseline and the top of a trace are not
            ' cut off.
            ClipRegion = New Region(New RectangleF(R.X, R.Y - 1, R.Width, R.Height + 3))
            ClipRegion.Intersect(ClipRectangle)
            DibujarEspectroCascada(ES, G, R, ClipRegion, Impresion)
            i = i + 1
        Next

        G.Transform.Reset()
    End Sub

    ''' <summary>
    ''' Draws one trace inside R with y pointing up from the box's bottom edge. With the selector
    ''' shown, segments start in the weak color, switch to the strong color once a point lies past
    ''' the band start, and switch back to weak once the next point lies past the band end; the
    ''' selected spectrum uses its own color pair.
    ''' </summary>
    Private Sub DibujarEspectroCascada(ByVal E As ClsEspectro, ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF, ByVal ClipRegion As System.Drawing.Region, Optional ByVal Impresion As Boolean = False)
        Try
            G.Clip = ClipRegion

            ' The flip maps y = 0 to the box's bottom row, so values grow upward.
            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

            Dim LA As New System.Drawing.Pen(Preferencia.ColorEspectrosCascada, 0.1)

            If E Is EspectroSeleccionado Then LA.Color = Preferencia.ColorEspectroSeleccionadoCascada

            ' Points come for the shown range within R, scaled from 0 to MaxY.
            Dim p As PointF() = E.GetPuntos(MinFrec, MaxFrec, R, True, 0, MaxY)
            ' Selector edges in box-local pixels, compared with point x to pick the segment color.
            Dim x1 As Single = SelectorInicio * R.Width, x2 As Single = (SelectorInicio + SelectorAncho) * R.Width

            ' Without the selector every segment keeps the normal or selected color.
            If SelectorVisible Then 'Color inicial
                LA.Color = Preferencia.ColorEspectrosCascadaDebil
                If E Is EspectroSeleccionado Then LA.Color = Preferencia.ColorEspectroSeleccionadoCascadaDebil
            End If

            If Not p Is Nothing Then
                For i As Integer = 0 To p.Length - 2

                    ' Color changes persist for the following segments, so the segment order along
                    ' x matters.
                    If p(i).X > x1 And SelectorVisible Then 'Color en zona 1
                        LA.Color = Preferencia.ColorEspectrosCascadaFuerte
                        If E Is EspectroSeleccionado Then LA.Color = Preferencia.ColorEspectroSeleccionadoCascadaFuerte
                    End If

                    ' Tests the segment's right end, so the segment crossing the band end is
                    ' already drawn weak.
                    If (p(i + 1).X > x2 And SelectorVisible) Then 'Color en zona 3
                        LA.Color = Preferencia.ColorEspectrosCascadaDebil
                        If E Is EspectroSeleccionado Then LA.Color = Preferencia.ColorEspectroSeleccionadoCascadaDebil
                    End If

                    'Dibujar Linea
                    G.DrawLine(LA, p(i), p(i + 1))
                Next

            End If

        Catch ex As Exception
            Dim s As String = ex.Message
        End Try
        ' Resets the transform even after an exception, so later layers draw in control
        ' coordinates.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes spectrum names beside the traces on the side away from the plot. Names are thinned to
    ''' every k + 1th spectrum, with the first always drawn and the last always drawn, and names
    ''' within k places of the last are dropped so they cannot overlap it.
    ''' </summary>
    Private Sub DibujarReferenciasCascada(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF, ByVal ClipRegion As Region, ByVal PI As System.Drawing.PointF, ByVal PF As System.Drawing.PointF, ByVal Alto As Single, ByVal Ancho As Single)
        Dim i As Integer

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        ' The clip is set before the empty check, so even without spectra it stays as given for
        ' later layers.
        G.Clip = ClipRegion
        If Espectros.Count = 0 Then Exit Sub

        'Redefinir ancho y alto pequeña
        Dim PDeltaA As Single = 0, PDeltaY As Single = 0
        If Espectros.Count > 1 Then
            PDeltaA = (PF.X - PI.X) / (Espectros.Count - 1)
            PDeltaY = (PF.Y - PI.Y) / (Espectros.Count - 1)
        End If

        Dim j As Integer = 0, textBrush As New System.Drawing.SolidBrush(Preferencia.ColorFuente), k As Integer, SF As SizeF
        ' Only the height of the sample text is used, to decide the thinning.
        SF = G.MeasureString("E.Nombre", Preferencia.Fuente)

        ' A floor shallower than two text lines has no room for names.
        If PF.Y - PI.Y < 2 * SF.Height Then Exit Sub

        k = 0
        ' Finds the smallest k for which k + 1 spectrum spacings hold 1.1 text heights; with 50
        ' spectra, 250 usable pixels and 14-pixel text, 15.4 <= 5(k + 1) first holds at k = 3, so
        ' every fourth name is drawn.
        Do Until SF.Height * 1.1 <= ((k + 1) * (PF.Y - PI.Y - 2 * SF.Height)) / Espectros.Count
            k += 1
        Loop

        i = 0
        For Each E As ClsEspectro In Espectros
            ' i counts down between drawn names; the first and last spectrum are always
            ' considered.
            If i = 0 Or j = 0 Or j = Espectros.Count - 1 Then
                SF = G.MeasureString(E.Nombre, Preferencia.Fuente)
                Dim y As Single = PI.Y + j * PDeltaY - SF.Height / 2, x As Single
                If Inclinacion = EnumInclinacion.Derecha Then
                    ' Each name is moved by one text height's worth of horizontal slope so it
                    ' clears the slanted edge of its box.
                    x = PI.X + j * PDeltaA + Ancho - SF.Height / (PF.Y - PI.Y) * (PF.X - PI.X)
                Else
                    x = PI.X + j * PDeltaA - SF.Width - SF.Height / (PF.Y - PI.Y) * (PF.X - PI.X)
                End If

                ' The last name is lifted a full text height so it sits above its baseline; the
                ' first sits on PI.Y.
                If j = Espectros.Count - 1 Then y = PI.Y + j * PDeltaY - SF.Height
                If j = 0 Then y = PI.Y
                ' Names that would fall within k of the last one are skipped so they do not
                ' overlap it.
                If j < Espectros.Count - 1 - k Or j = Espectros.Count - 1 Then G.DrawString(E.Nombre, Preferencia.Fuente, textBrush, x, y)
                i = k
            Else
                i = i - 1
            End If
            j = j + 1
        Next

        G.Transform.Reset()

    End Sub

    ''' <summary>
    ''' Draws the cursor as a dashed, anti-aliased line across the floor from the back baseline to
    ''' the front baseline at the cursor's share of the range; with Ancho 400 and range 0 to 1000,
    ''' 250 Hz lies 100 pixels in.
    ''' </summary>
    Private Sub DibujarCursorCascada(ByVal G As System.Drawing.Graphics, ByVal PI As System.Drawing.PointF, ByVal PF As System.Drawing.PointF, ByVal Ancho As Single)
        Dim x As Single
        G.Transform.Reset()

        If Not CursorVisible Then Exit Sub
        ' A cursor outside the range is not drawn, though its frequency is kept.
        If FrecuenciaCursor < MinFrec Or FrecuenciaCursor > MaxFrec Then Exit Sub

        ' The same x offset applies at both baselines, so the line runs parallel to the floor's
        ' slanted sides.
        x = Ancho * (FrecuenciaCursor - MinFrec) / (MaxFrec - MinFrec)
        G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Dim LC As New System.Drawing.Pen(Preferencia.ColorCursor, 0.2)
        LC.DashStyle = Preferencia.EstiloCursor
        G.DrawLine(LC, PI.X + x, PI.Y, PF.X + x, PF.Y)
        G.SmoothingMode = Drawing2D.SmoothingMode.Default
    End Sub

    ''' <summary>
    ''' Writes the X axis under the front plot: end values at both edges, as many intermediate
    ''' values as fit, and a centered legend on the second line with the unit in brackets.
    ''' </summary>
    Private Sub DibujarEjeXCascada(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)
        'Definir formto de escritura

        Dim FBrush As New SolidBrush(Preferencia.ColorFuente), TextoMin As String, TextoMax As String
        G.Transform.Reset()

        ' The fit test measures the legend without brackets, so the bracketed text can be a little
        ' wider than what was checked.
        Dim SF As SizeF = G.MeasureString(LeyendaEjeX & " " & Unidad.ToString, Preferencia.Fuente)

        'Mostrar Leyenda
        If R.Width > SF.Width Then
            G.DrawString(LeyendaEjeX & " [" & Unidad.ToString & "]", Preferencia.Fuente, FBrush, R.X + (R.Width - SF.Width) / 2, R.Y + SF.Height + 2)
        End If

        'Mostrar valores
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)

        ' In CPM mode every label is 60 times the Hz value.
        If Unidad = EnumUnidad.CPM Then
            TextoMin = GetTextoX(60 * MinFrec)
            TextoMax = GetTextoX(60 * MaxFrec)
        Else
            TextoMin = GetTextoX(MinFrec)
            TextoMax = GetTextoX(MaxFrec)
        End If

        Dim LMin As Single, LMax As Single
        'el punto del inicio
        SF = G.MeasureString(TextoMin.ToString, Preferencia.Fuente)
        ' LMin is where the minimum label ends and LMax where the maximum label starts;
        ' intermediate labels must fall between them.
        LMin = SF.Width

        'el punto del final
        SF = G.MeasureString(TextoMax.ToString, Preferencia.Fuente)
        ' When the end labels overlap there is no room for values, so none are drawn.
        LMax = R.Width - SF.Width
        If LMax - LMin < 0 Then Exit Sub
        G.DrawString(TextoMin.ToString, Preferencia.Fuente, FBrush, 0, 0)
        G.DrawString(TextoMax.ToString, Preferencia.Fuente, FBrush, LMax, 0)

        'Calcular cantidad de posiciones intermedias
        SF = G.MeasureString("123.45", Preferencia.Fuente)
        ' Starts with one label per grid division and drops labels while they would be closer than
        ' 1.05 times a sample label width; with 10 divisions, 600 free pixels and a 40-pixel
        ' sample all 9 fit.
        Dim N As Integer = Preferencia.DivisionesX - 1
        Do While N > 1 And LMax - LMin < SF.Width * 1.05 * N
            N -= 1
        Loop
        If N >= 1 Then
            If N > Preferencia.DivisionesX Then N = Preferencia.DivisionesX
            ' N becomes the number of sections, so labels sit at j times R.Width / N, on the grid
            ' lines when nothing was dropped.
            N += 1
            Dim width As Single, Text As String, PosicionDeTexto As Integer

            'el resto
            For j As Integer = 1 To N - 1
                If Unidad = EnumUnidad.CPM Then
                    Text = GetTextoX(60 * (MinFrec + j * (MaxFrec - MinFrec) / N))
                Else
                    Text = GetTextoX(MinFrec + j * (MaxFrec - MinFrec) / N)
                End If
                SF = G.MeasureString(Text, Preferencia.Fuente)
                width = SF.Width
                'Definir posicion del texto
                PosicionDeTexto = j * R.Width / N - width / 2
                ' Labels that would touch an end label are skipped rather than shifted.
                If PosicionDeTexto > LMin And PosicionDeTexto + width < LMax Then G.DrawString(Text, Preferencia.Fuente, FBrush, PosicionDeTexto, 0)
            Next
        End If

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

    End Sub

    ''' <summary>
    ''' Draws the cursor readout table at the top corner for the slant. The table is sized from a
    ''' sample built from the top of the frequency range, then its text is replaced with the actual
    ''' cursor value, so the box keeps a steady size while the cursor moves.
    ''' </summary>
    Private Sub DibujarReferenciaCursorCascada(ByVal G As System.Drawing.Graphics, ByVal ClipRectangule As RectangleF, ByVal X0 As Single, ByVal Y0 As Single, ByVal Ancho As Single)
        Dim MIT As New Tabla, V(0) As Boolean

        G.ResetTransform()

        If Not CursorVisible Then Exit Sub

        MIT.Titulo = LeyendaCursor.ToUpper
        V(0) = True
        MIT.Visibles = V

        Dim s As String, i As Double
        ' The widest expected readout comes from the top of the range in CPM.
        i = Math.Ceiling(60 * MaxFrec)
        s = i.ToString & " [    CPM] "

        MIT.Textos.Clear()
        MIT.Textos.Add(New String() {s})
        ' Widths are measured on the target Graphics, so printed output is sized for the printer.
        MIT.AutoEscalar(G)

        ' The size is taken before the text changes; Dibujar reuses these widths for the real
        ' value.
        Dim tama As System.Drawing.Size = MIT.GetTamaño

        ' Values are rounded to 3 decimals, in CPM or in Hz according to Unidad.
        i = Math.Round(60 * FrecuenciaCursor, 3)
        'Dibujar los datos
        s = i.ToString & " CPM "
        If Unidad = EnumUnidad.Hz Then
            i = Math.Round(FrecuenciaCursor, 3)
            s = i.ToString & " Hz"
        End If
        MIT.Textos.Clear()
        MIT.Textos.Add(New String() {s})

        'Grabar la tabla
        If Inclinacion = EnumInclinacion.Derecha Then
            ' Top-left corner for Derecha and top-right for Izquierda, both offset from X0 and Y0
            ' so printed output lands inside its rectangle.
            MIT.Rec = New Rectangle(CType(X0 + 3, Single), CType(Y0 + 2, Single), tama.Width, tama.Height)
        Else
            MIT.Rec = New Rectangle(CType(X0 + Ancho - tama.Width - 4, Single), CType(Y0 + 2, Single), tama.Width, tama.Height)
        End If
        MIT.Dibujar(G)

    End Sub

    ''' <summary>
    ''' Starts from the preferred number of Y divisions and lowers it until each division is at
    ''' least 1.2 text heights, stopping at 1; with 10 preferred, 13-pixel text and 100 pixels it
    ''' returns 6 (6 x 15.6 = 93.6).
    ''' </summary>
    Private Function GetNumDivisionesY(ByVal alto As Single) As Integer
        GetNumDivisionesY = Me.Preferencia.DivisionesY

        ' Text height is measured on a window Graphics, so the count depends on screen metrics
        ' even when printing.
        Do Until GetNumDivisionesY <= 1 Or GetNumDivisionesY * Me.CreateGraphics.MeasureString("0A", Preferencia.Fuente).Height * 1.2 <= alto
            GetNumDivisionesY -= 1
        Loop
    End Function

#Region "Evolución"

    ''' <summary>
    ''' Lays out the RMS view: a Y-axis column AnchoEjeY wide from 10 pixels down, the grid to its
    ''' right with a 10-pixel right margin, and a band AnchoMaxRef high under the grid for the
    ''' spectrum names; then draws background, names, Y axis, grid and curve.
    ''' </summary>
    Private Sub DibujarEvolucion(ByVal G As System.Drawing.Graphics)

        Dim ejeY As RectangleF, ejeX As RectangleF, Grilla As RectangleF

        'Obtener el area del eje Y
        ejeY = New RectangleF(0, 10, AnchoEjeY, Me.Height - 10 - AnchoMaxRef)

        'Obtener el area del eje x
        ejeX = New RectangleF(ejeY.Right, ejeY.Bottom, Me.Width - ejeY.Width - 10, AnchoMaxRef)

        'Obtener el area de la grilla
        Grilla = New RectangleF(ejeY.Right, 10, ejeX.Width, ejeY.Height)

        'Dibujar Fondo
        Me.DibujarFondo(G, New RectangleF(0, 0, Me.Width, Me.Height))

        'Dibujar el eje x
        DibujarEjeXEvolucion(G, ejeX)

        'Dibujar el eje y
        DibujarEjeYEvolucion(G, ejeY)

        'Dibujar la grilla
        DibujarGrillaEvolucion(G, Grilla)

        'Dibujar la cruva
        DibujarCurvaEvolucion(G, Grilla)

    End Sub

    ''' <summary>
    ''' Same labelling as the waterfall axis with the labels fixed to the plot side of a left-hand
    ''' axis.
    ''' </summary>
    Private Sub DibujarEjeYEvolucion(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)
        'Definir formto de escritura
        Dim FForm As New StringFormat, SF As SizeF = G.MeasureString("A1", Preferencia.Fuente), FBrush As New SolidBrush(Preferencia.ColorFuente)
        Dim Divisiones As Integer = GetNumDivisionesY(R.Height)

        'Dibujar la barra solo si es posible
        If R.Height < SF.Height * 2 Then Exit Sub

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        FForm.Alignment = StringAlignment.Center
        FForm.LineAlignment = StringAlignment.Center
        ' A value one step above the top is measured to estimate the widest label.
        SF = G.MeasureString(GetTextoY(MaxY * (1 + 1 / Divisiones)), Preferencia.Fuente)

        'Mostrar Leyenda
        G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X, R.Y)
        G.DrawString(LeyendaEjeY, Preferencia.Fuente, FBrush, New RectangleF(-R.Height, 0, R.Height, R.Width - SF.Width), FForm)

        'Mostrar valores
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)
        FForm.FormatFlags = StringFormatFlags.DirectionRightToLeft
        FForm.Alignment = StringAlignment.Far
        FForm.LineAlignment = StringAlignment.Center
        ' Near with the right-to-left flag aligns to the right edge, next to the grid.
        FForm.Alignment = StringAlignment.Near

        'el punto maximo
        G.DrawString(GetTextoY(MaxY), Preferencia.Fuente, FBrush, New RectangleF(0, 0, R.Width, SF.Height), FForm)

        'el punto cero
        G.DrawString("0", Preferencia.Fuente, FBrush, New RectangleF(0, R.Height - SF.Height, R.Width, SF.Height), FForm)

        'el resto
        For i As Integer = 1 To Divisiones - 1
            'Definir texto
            G.DrawString(GetTextoY(MaxY * (1 - i / Divisiones)), Preferencia.Fuente, FBrush, New RectangleF(0, i * R.Height / Divisiones - SF.Height / 2, R.Width, SF.Height), FForm)
        Next

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

    End Sub

    ''' <summary>
    ''' Writes spectrum names rotated to read upward under the grid, one at each curve point,
    ''' thinned with the same k rule as the waterfall names; the selected spectrum uses the
    ''' highlight color.
    ''' </summary>
    Private Sub DibujarEjeXEvolucion(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)


        'Definir formto de escritura
        If Espectros.Count < 1 Then Exit Sub
        ' Names use the trace colors so they match the curve points.
        Dim FForm As New StringFormat, SF As SizeF = G.MeasureString("A1", Preferencia.Fuente), FBrush As New SolidBrush(Preferencia.ColorEspectrosCascada), FBrush2 As New SolidBrush(Preferencia.ColorEspectroSeleccionadoCascada)

        FForm.Alignment = StringAlignment.Far
        FForm.LineAlignment = StringAlignment.Center

        ' After this rotation the x of each name box runs along the band height and y runs along
        ' the grid width.
        G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X, R.Y)

        Dim Delta As Single = 0
        ' Points are spread evenly from the left to the right edge of the grid, matching
        ' DibujarCurvaEvolucion.
        If Espectros.Count > 1 Then Delta = R.Width / (Espectros.Count - 1)
        Dim k As Integer, JJ As Integer, Repetido As Integer

        ' A grid narrower than about two text heights leaves no room for names.
        If SF.Height * 2.1 > R.Width Then Exit Sub

        k = 0
        ' Smallest k such that k + 1 point spacings hold 1.1 text heights; MouseDown and MouseMove
        ' repeat this rule so only drawn names react to the mouse.
        Do Until SF.Height * 1.1 <= ((k + 1) * (R.Width - 2 * SF.Height)) / Espectros.Count
            k += 1
        Loop

        JJ = 0
        Repetido = 0
        For Each E As ClsEspectro In Espectros
            If Repetido = 0 Or JJ = 0 Or JJ = Espectros.Count - 1 Then
                'Definir texto
                Dim RR As New RectangleF(-R.Height, JJ * Delta - SF.Height / 2, R.Height, SF.Height)
                ' Names within k places of the last are dropped so they cannot overlap the last
                ' name, which is always drawn.
                If JJ < Espectros.Count - 1 - k Or JJ = Espectros.Count - 1 Then
                    If Espectros(JJ) Is EspectroSeleccionado Then
                        G.DrawString(Espectros(JJ).Nombre, Preferencia.Fuente, FBrush2, RR, FForm)
                    Else
                        G.DrawString(Espectros(JJ).Nombre, Preferencia.Fuente, FBrush, RR, FForm)
                    End If
                End If
                Repetido = k
            Else
                Repetido = Repetido - 1
            End If

            JJ = JJ + 1
        Next

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

    End Sub

    ''' <summary>
    ''' Fills the grid, draws its outline and the inner vertical and horizontal divisions, with the
    ''' horizontal count from GetNumDivisionesY so it matches the Y labels.
    ''' </summary>
    Private Sub DibujarGrillaEvolucion(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)

        Dim PenDeGrilla As New System.Drawing.Pen(Preferencia.ColorGrilla, 0.2), PenDeEjes As New Pen(Preferencia.ColorEjes, 0.2)

        G.FillRectangle(New SolidBrush(Preferencia.ColorFondoInterior), R)

        'Redibujar Perimetro
        G.DrawRectangle(PenDeEjes, R.X, R.Y, R.Width, R.Height)

        'Dibujar divisiones verticales
        Dim DeltaX As Single = R.Width / Preferencia.DivisionesX, i As Integer, j As Integer
        ' Inner lines only; the outline covers both edges.
        For i = 1 To Preferencia.DivisionesX - 1
            G.DrawLine(PenDeGrilla, R.X + i * DeltaX, R.Top, R.X + i * DeltaX, R.Bottom)
        Next

        'Dibujar divisiones horizontales
        Dim Xdivisiones As Integer = GetNumDivisionesY(R.Height)
        ' Uses the same division count as the Y labels so labels and lines align.
        DeltaX = R.Height / Xdivisiones

        For j = 1 To Xdivisiones - 1
            G.DrawLine(PenDeGrilla, R.X, R.Y + j * DeltaX, R.Right, R.Y + j * DeltaX)
        Next

    End Sub

    ''' <summary>
    ''' Plots each spectrum's RMS as a point, evenly spaced across the grid, and joins neighbours
    ''' with lines. RMS is taken over the selector band when it is shown, otherwise over the whole
    ''' range, and -1 from GetRms means no value, so that point is skipped.
    ''' </summary>
    Private Sub DibujarCurvaEvolucion(ByVal G As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)

        'Realizar resorte
        Dim ClipRegion As Region = G.Clip.Clone, RegionAux As Region = G.Clip.Clone()
        ' Clips to the grid so points near the edges do not spill onto the axes.
        RegionAux.Intersect(R)
        G.Clip = RegionAux

        If Espectros.Count = 0 Then Exit Sub
        ' The flip puts y = 0 on the grid's bottom row, matching the screen conversion that
        ' MouseDown and MouseMove use.
        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Y + R.Height - 1)

        ' A single spectrum is drawn as a selected-color dot at the left edge.
        If Espectros.Count = 1 Then

            Dim BR As New System.Drawing.SolidBrush(Preferencia.ColorEspectroSeleccionadoCascada), r1 As Single = 2.5, yy As Single, xx As Single
            If SelectorVisible Then
                yy = Espectros(0).GetRms(SelectorFmin, SelectorFmax)
            Else
                yy = Espectros(0).GetRms(MinFrec, MaxFrec)
            End If
            xx = 0
            If yy <> -1 Then
                ' Maps MinY to the bottom and MaxY to the top; with 0 to 10 and a 200-pixel grid
                ' an RMS of 2.5 sits 50 pixels up.
                yy = (yy - MinY) * R.Height / (MaxY - MinY)
                G.FillEllipse(BR, xx - r1, yy - r1, 2 * r1, 2 * r1)
            End If

        Else

            Dim LA As New System.Drawing.Pen(Preferencia.ColorEspectrosCascada), BR As New System.Drawing.SolidBrush(Preferencia.ColorEspectrosCascada), BR2 As New System.Drawing.SolidBrush(Preferencia.ColorEspectroSeleccionadoCascada), r1 As Single = 2.5

            ' Each pass draws the segment from point i to i + 1 and the dots at its ends, so inner
            ' dots are drawn twice.
            For i As Integer = 0 To Espectros.Count - 2

                Dim y1 As Single, y2 As Single, x1 As Single, x2 As Single, yy1 As Single, yy2 As Single

                If SelectorVisible Then
                    y1 = Espectros(i).GetRms(SelectorFmin, SelectorFmax)
                    y2 = Espectros(i + 1).GetRms(SelectorFmin, SelectorFmax)
                Else
                    y1 = Espectros(i).GetRms(MinFrec, MaxFrec)
                    y2 = Espectros(i + 1).GetRms(MinFrec, MaxFrec)
                End If

                ' x positions use Count - 1 intervals, so the first point is at the left edge and
                ' the last at the right edge.
                x1 = i * R.Width / (Espectros.Count - 1)
                x2 = (i + 1) * R.Width / (Espectros.Count - 1)

                ' A line is drawn only when both ends have a value.
                If y1 <> -1 And y2 <> -1 Then
                    yy1 = (y1 - MinY) * R.Height / (MaxY - MinY)
                    yy2 = (y2 - MinY) * R.Height / (MaxY - MinY)

                    G.DrawLine(LA, x1, yy1, x2, yy2)

                    If Espectros.Item(i) Is EspectroSeleccionado Then
                        G.FillEllipse(BR2, x1 - r1, yy1 - r1, 2 * r1, 2 * r1)
                    Else
                        G.FillEllipse(BR, x1 - r1, yy1 - r1, 2 * r1, 2 * r1)
                    End If

                    If Espectros.Item(i + 1) Is EspectroSeleccionado Then
                        G.FillEllipse(BR2, x2 - r1, yy2 - r1, 2 * r1, 2 * r1)
                    Else
                        G.FillEllipse(BR, x2 - r1, yy2 - r1, 2 * r1, 2 * r1)
                    End If

                ElseIf y1 <> -1 Then
                    ' A point whose right neighbour has no value still gets its dot here.
                    yy1 = (y1 - MinY) * R.Height / (MaxY - MinY)
                    If Espectros.Item(i) Is EspectroSeleccionado Then
                        G.FillEllipse(BR2, x1 - r1, yy1 - r1, 2 * r1, 2 * r1)
                    Else
                        G.FillEllipse(BR, x1 - r1, yy1 - r1, 2 * r1, 2 * r1)
                    End If

                End If

            Next
        End If

        G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        G.Clip = ClipRegion

    End Sub

#End Region

#End Region

#Region "Mouse"

    ''' <summary>
    ''' Sorts a control point into a waterfall zone, testing in order the X-axis band under the
    ''' front plot, the Y-axis strip beside the back plot, the back plot rectangle and finally the
    ''' slanted floor; the first match wins.
    ''' </summary>
    Private Function GetZonaCursor(ByVal X As Integer, ByVal Y As Integer) As Cascada.EnumZona
        Dim x0 As Single

        '¿Esta el Cursor sobre el eje X?
        If (New RectangleF(PosFinal.X, PosFinal.Y, AnchoGrafico, AltoEjeX).Contains(X, Y)) Then Return EnumZona.EjeX

        '¿Esta el Cursor sobre el eje Y?
        If Inclinacion = Cascada.EnumInclinacion.Derecha Then
            If (New RectangleF(PosInicial.X + AnchoGrafico + 1, PosInicial.Y - AltoGrafico, AnchoReferencias, AltoGrafico).Contains(X, Y)) Then Return EnumZona.EjeY
        Else
            If (New RectangleF(PosInicial.X - AnchoReferencias - 1, PosInicial.Y - AltoGrafico, AnchoReferencias, AltoGrafico).Contains(X, Y)) Then Return EnumZona.EjeY
        End If

        '¿Esta el Cursor sobre la grilla?
        If (New RectangleF(PosInicial.X, PosInicial.Y - AltoGrafico, AnchoGrafico, AltoGrafico).Contains(X, Y)) Then Return EnumZona.GrillaDelGrafico

        ' Only points between the two baselines can be on the floor.
        If Y > PosInicial.Y And Y < PosFinal.Y Then
            ' x0 is how far the floor's left edge has shifted at depth Y: 0 at the back baseline
            ' and PosInicial.X - PosFinal.X at the front, so the edge runs from PosInicial.X to
            ' PosFinal.X.
            x0 = (PosInicial.X - PosFinal.X) * (Y - PosInicial.Y) / (PosFinal.Y - PosInicial.Y)
            If X >= PosInicial.X - x0 And X <= PosInicial.X - x0 + AnchoGrafico Then Return EnumZona.PisoDelGrafico
        End If

        Return EnumZona.Otra

    End Function

    ''' <summary>
    ''' Position of the last mouse press, kept because DoubleClick does not carry coordinates.
    ''' </summary>
    Dim Pmouse As PointF
#Region "Mouse: Click"

    ''' <summary>
    ''' Handles presses. In RMS mode a press on a drawn name or within 4 pixels of a curve point
    ''' raises OnClickEnEspectro. In waterfall mode the zone decides: axis clicks raise their
    ''' events; on the floor the cursor is grabbed first, then a spectrum baseline, then a selector
    ''' edge, then the selector body, and otherwise the cursor jumps to the click.
    ''' </summary>
    Private Sub PB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Dim cell As Drawing.SizeF, G As Graphics

        ' Stored before any branch so DoubleClick sees every press.
        Pmouse = New PointF(e.X, e.Y)

        ' The RMS geometry below repeats the layout of DibujarEvolucion so hits match what is
        ' drawn.
        If Funcion = EnumFuncionalidad.RMS Then

            Dim ejeY As RectangleF, ejeX As RectangleF, Grilla As RectangleF, Rbarras As RectangleF
            If Espectros.Count < 1 Then Exit Sub

            'Obtener el area del eje Y
            G = Me.CreateGraphics
            cell = G.MeasureString("A1", Preferencia.Fuente)
            ejeY = New RectangleF(0, 10, AnchoEjeY, Me.Height - 10 - AnchoMaxRef)

            'Obtener el area del eje x
            ejeX = New RectangleF(ejeY.Right - cell.Height / 2, ejeY.Bottom, Me.Width - ejeY.Width - 10 + cell.Height, AnchoMaxRef)

            'Obtener el area de la barra
            Rbarras = New RectangleF(ejeY.Right, ejeY.Bottom, Me.Width - ejeY.Width - 10, AnchoMaxRef)
            Grilla = Rbarras
            'Obtener el area de la grilla
            Grilla = New RectangleF(ejeY.Right, 10, Grilla.Width, ejeY.Height)

            ' The name band is widened by half a text height on each side so names centered on the
            ' grid's edges can still be hit.
            If ejeX.Contains(e.X, e.Y) Then
                Dim deltaX As Single = 0
                ' Same spacing as the names drawn by DibujarEjeXEvolucion.
                If Espectros.Count > 1 Then deltaX = Grilla.Width / (Espectros.Count - 1)

                'Cantidad de espectros a omitir
                Dim kk As Integer, JJ As Integer, Repetido As Integer

                ' Mirrors the early exit in DibujarEjeXEvolucion, where no names are drawn.
                If cell.Height * 2.1 > Rbarras.Width Then Exit Sub

                ' Same thinning rule as the drawing, so only visible names are clickable.
                kk = 0
                Do Until cell.Height * 1.1 <= ((kk + 1) * (Rbarras.Width - 2 * cell.Height)) / Espectros.Count
                    kk += 1
                Loop

                JJ = 0
                Repetido = 0
                For Each Es As ClsEspectro In Espectros
                    ' Each considered name gets a hit box one text height wide centered on its
                    ' point, spanning the band height.
                    If Repetido = 0 Or JJ = 0 Or JJ = Espectros.Count - 1 Then
                        Dim R As New RectangleF(Rbarras.X + JJ * deltaX - cell.Height / 2, Rbarras.Top, cell.Height, Rbarras.Height)
                        If R.Contains(e.X, e.Y) Then
                            RaiseEvent OnClickEnEspectro(Es)
                            Exit Sub
                        End If
                        Repetido = kk
                    Else
                        Repetido = Repetido - 1
                    End If
                    JJ += 1
                Next

            ElseIf Grilla.Contains(e.X, e.Y) Then

                ' Points are tested left to right; the first one within 4 pixels horizontally
                ' decides.
                If Espectros.Count > 1 Then
                    For i As Integer = 0 To Espectros.Count - 1
                        Dim Xaux As Single = i * Grilla.Width / (Espectros.Count - 1) + Grilla.X

                        If Math.Abs(Xaux - e.X) < 4 Then
                            Dim Yaux As Single
                            'Si pertenece, buscar si esta encima de algun espectro activo

                            If SelectorVisible Then
                                Yaux = Espectros(i).GetRms(SelectorFmin, SelectorFmax)
                            Else
                                Yaux = Espectros(i).GetRms(MinFrec, MaxFrec)
                            End If

                            ' A spectrum without a value has no point to hit, so the search stops.
                            If Yaux = -1 Then Exit For

                            ' Converts the RMS value to a control y using the grid's bottom row,
                            ' matching the flipped transform in DibujarCurvaEvolucion.
                            Yaux = Grilla.Bottom - 1 - ((Yaux - MinY) * Grilla.Height) / (MaxY - MinY)
                            If Math.Abs(Yaux - e.Y) < 4 Then RaiseEvent OnClickEnEspectro(Espectros(i))
                            ' The search ends at the first point close enough in x, whether or not
                            ' y matched.
                            Exit Sub
                        End If
                    Next

                End If
            End If

        Else


            'Verificar pulsaciones en el eje X
            Select Case GetZonaCursor(e.X, e.Y)
                ' Axis clicks raise their own event and skip OnClickFueraDelGrafico.
                Case EnumZona.EjeX
                    RaiseEvent OnClickEjeFrecuencias(e)
                    Exit Sub

                Case EnumZona.EjeY 'Verificar pulsaciones en el eje Y
                    RaiseEvent OnClickEjeY(e)
                    Exit Sub

                ' Floor clicks are resolved in a fixed priority: cursor, spectrum, selector edge,
                ' selector body, then moving the cursor.
                Case EnumZona.PisoDelGrafico 'Verificar pulsaciones en el grafico

                    Dim x0 As Single, xaux As Single

                    ' Horizontal shift of the floor edge at the click's depth; subtracting it
                    ' turns control x into a position along the back baseline.
                    x0 = (Me.PosInicial.X - Me.PosFinal.X) * (e.Y - Me.PosInicial.Y) / (Me.PosFinal.Y - Me.PosInicial.Y)

                    'Cursor
                    If CursorVisible AndAlso Math.Abs(((FrecuenciaCursor - MinFrec) * AnchoGrafico / (MaxFrec - MinFrec) + Me.PosInicial.X - x0) - e.X) < 5 Then
                        ' Pressing within 5 pixels of the cursor line starts a drag that MouseMove
                        ' carries out until MouseUp.
                        MoviendoCursor = True
                        Exit Sub
                    End If

                    'Espectros
                    If Espectros.Count > 1 Then
                        ' Fractional spectrum index at the click's depth; with 5 spectra, a
                        ' 200-pixel floor and a click 101 pixels below the back baseline it is
                        ' 2.02, which hits spectrum 2.
                        xaux = ((Espectros.Count - 1) * (e.Y - Me.PosInicial.Y)) / (Me.PosFinal.Y - Me.PosInicial.Y)
                        ' A hit requires being within a tenth of a spacing from a baseline.
                        If Math.Abs(xaux - Math.Round(xaux)) < 0.1 Then
                            RaiseEvent OnClickEnEspectro(Espectros(CType(Math.Round(xaux), Integer)))
                            Exit Sub
                        End If
                    End If

                    'Selector
                    If SelectorVisible Then
                        ' Grabbing the right edge keeps the left edge fixed while dragging.
                        If Math.Abs((SelectorInicio + SelectorAncho) * AnchoGrafico + PosInicial.X - x0 - e.X) < 5 Then
                            ModificandoSelector = True
                            PorcentajeSelectorFijo = SelectorInicio
                            Exit Sub
                        End If

                        ' Grabbing the left edge keeps the right edge fixed.
                        If Math.Abs(SelectorInicio * AnchoGrafico + PosInicial.X - x0 - e.X) < 5 Then
                            ModificandoSelector = True
                            PorcentajeSelectorFijo = SelectorInicio + SelectorAncho
                            Exit Sub
                        End If

                        ' A press strictly between the edges moves the whole band.
                        If SelectorInicio * AnchoGrafico + PosInicial.X - x0 < e.X And (SelectorInicio + SelectorAncho) * AnchoGrafico + PosInicial.X - x0 > e.X Then
                            MoviendoSelector = True
                            System.Windows.Forms.Cursor.Current = Cursors.SizeAll
                            Exit Sub
                        End If
                    End If

                    'Buscar nuevo porcentaje para el cursor
                    If CursorVisible Then
                        ' Inverse of the cursor mapping: a click at the back-baseline position 100
                        ' pixels in, with AnchoGrafico 400 and range 0 to 1000, sets 250 Hz.
                        FrecuenciaCursor = (e.X + x0 - Me.PosInicial.X) * (MaxFrec - MinFrec) / AnchoGrafico + MinFrec
                        RaiseEvent OnCursorMoved()
                    End If

            End Select

            ' Reached for grid and outside clicks and for floor clicks that moved the cursor or
            ' hit nothing.
            RaiseEvent OnClickFueraDelGrafico(e)

        End If

    End Sub

#End Region

#Region "Mouse: Move"

    ''' <summary>
    ''' Handles pointer movement: in RMS mode it shows a hand over drawn names and curve points; in
    ''' waterfall mode it carries out cursor and selector drags started in MouseDown and gives hover
    ''' feedback on the floor. Drags advance only while the pointer stays over the floor, because
    ''' the other zones only reset the pointer shape.
    ''' </summary>
    Private Sub PB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Dim cell As Drawing.SizeF, G As Graphics

        ' Same geometry and thinning rules as MouseDown, so hover and click agree.
        If Funcion = EnumFuncionalidad.RMS Then
            Dim ejeY As RectangleF, ejeX As RectangleF, Grilla As RectangleF, Rbarras As RectangleF
            'Obtener el area del eje Y
            If Espectros.Count < 1 Then Exit Sub
            G = Me.CreateGraphics
            cell = G.MeasureString("A1", Preferencia.Fuente)
            G.Dispose()

            ejeY = New RectangleF(0, 10, AnchoEjeY, Me.Height - 10 - AnchoMaxRef)

            'Obtener el area del eje x
            ejeX = New RectangleF(ejeY.Right - cell.Height / 2, ejeY.Bottom, Me.Width - ejeY.Width - 10 + cell.Height, AnchoMaxRef)

            'Obtener el area de la barra
            Rbarras = New RectangleF(ejeY.Right, ejeY.Bottom, Me.Width - ejeY.Width - 10, AnchoMaxRef)

            'Obtener el area de la grilla
            Grilla = New RectangleF(ejeY.Right, 10, Rbarras.Width, ejeY.Height)

            If ejeX.Contains(e.X, e.Y) Then
                Dim deltaX As Single = 0
                If Espectros.Count > 1 Then deltaX = Rbarras.Width / (Espectros.Count - 1)

                'Cantidad de espectros a omitir
                Dim kk As Integer, JJ As Integer, Repetido As Integer

                If cell.Height * 2.1 > Rbarras.Width Then Exit Sub

                kk = 0
                Do Until cell.Height * 1.1 <= ((kk + 1) * (Rbarras.Width - 2 * cell.Height)) / Espectros.Count
                    kk += 1
                Loop

                JJ = 0
                Repetido = 0
                For Each Es As ClsEspectro In Espectros
                    If Repetido = 0 Or JJ = 0 Or JJ = Espectros.Count - 1 Then
                        Dim R As New RectangleF(Rbarras.X + JJ * deltaX - cell.Height / 2, Rbarras.Top, cell.Height, Rbarras.Height)
                        If R.Contains(e.X, e.Y) Then
                            Me.Cursor = Cursors.Hand
                            Exit Sub
                        End If
                        Repetido = kk
                    Else
                        Repetido = Repetido - 1
                    End If
                    JJ += 1
                Next

            ElseIf Grilla.Contains(e.X, e.Y) Then

                If Espectros.Count > 1 Then
                    For i As Integer = 0 To Espectros.Count - 1
                        Dim Xaux As Single = i * Grilla.Width / (Espectros.Count - 1) + Grilla.X

                        'Si pertenece, buscar si esta encima de algun espectro activo
                        If Math.Abs(Xaux - e.X) < 4 Then
                            Dim Yaux As Single

                            If SelectorVisible Then
                                Yaux = Espectros(i).GetRms(SelectorFmin, SelectorFmax)
                            Else
                                Yaux = Espectros(i).GetRms(MinFrec, MaxFrec)
                            End If

                            ' A spectrum without a value has no point, so nothing is highlighted.
                            If Yaux = -1 Then Exit Sub

                            Yaux = Grilla.Bottom - 1 - ((Yaux - MinY) * Grilla.Height) / (MaxY - MinY)
                            If Math.Abs(Yaux - e.Y) < 4 Then
                                Me.Cursor = Cursors.Hand
                            End If

                            Exit Sub
                        End If
                    Next

                End If


            End If
            ' Reached when nothing under the pointer is clickable.
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        'Verificar si esta sobre el grafico
        If GetZonaCursor(e.X, e.Y) = Cascada.EnumZona.PisoDelGrafico Then
            Dim x0 As Single

            ' Same floor shift as in MouseDown, turning control x into a position along the back
            ' baseline.
            x0 = (PosInicial.X - PosFinal.X) * (e.Y - PosInicial.Y) / (PosFinal.Y - PosInicial.Y)

            'Dibujar cursor
            If CursorVisible Then
                ' The cursor drag takes priority over selector work and hover checks.
                If MoviendoCursor Then
                    ' The frequency is not clamped here; a value outside the range is kept but
                    ' DibujarCursorCascada does not draw it.
                    FrecuenciaCursor = MinFrec + (MaxFrec - MinFrec) * (e.X - PosInicial.X + x0) / AnchoGrafico
                    RaiseEvent OnCursorMoved()
                    Exit Sub
                Else
                    ' Within 5 pixels of the cursor line the pointer shows that it can be dragged
                    ' sideways.
                    If Math.Abs(((FrecuenciaCursor - MinFrec) * AnchoGrafico / (MaxFrec - MinFrec) + PosInicial.X - x0) - e.X) < 5 Then
                        Me.Cursor = Cursors.SizeWE
                        Exit Sub
                    End If
                End If
            End If

            If SelectorVisible Then
                ' Edge drag: the fixed edge and the pointer's fraction, in order, give the new
                ' band.
                If ModificandoSelector Then
                    Dim fin As Single, inicio As Single
                    ' Pointer position as a fraction of the plot width.
                    fin = (e.X - PosInicial.X + x0) / AnchoGrafico
                    ' Example: fixed edge at 0.2 and pointer at 0.1 give a band from 0.1 to 0.2;
                    ' both ends are kept at or above 0.
                    inicio = Math.Max(0, Math.Min(PorcentajeSelectorFijo, fin))
                    fin = Math.Max(0, Math.Max(PorcentajeSelectorFijo, fin))
                    Me.Cursor = Cursors.SizeWE

                    ' Bands narrower than 1 percent of the range are ignored, so the band cannot
                    ' collapse to a line.
                    If (fin - inicio) > 0.01 Then
                        Dim c As Single, a As Single
                        c = inicio * (MaxFrec - MinFrec) + MinFrec
                        ' The width is capped at the full range.
                        a = c + Math.Min(1, (fin - inicio)) * (MaxFrec - MinFrec)
                        SetearPosicionSelector(c, a)
                        RaiseEvent OnSelectorMoved()
                    End If

                    Exit Sub
                End If
                ' Body drag: the band is centered on the pointer with its width unchanged.
                If MoviendoSelector Then
                    Dim fin As Single, inicio As Single, aux As Single
                    ' Pointer fraction that becomes the band's center.
                    aux = (e.X - PosInicial.X + x0) / AnchoGrafico
                    inicio = aux - SelectorAncho / 2
                    fin = aux + SelectorAncho / 2
                    If inicio < 0 Then inicio = 0
                    ' A band pushed past either end is held against it; with width 0.3 and the
                    ' pointer at 0.9 the end would be 1.05, so the start becomes 0.7.
                    If fin > 1 Then inicio = 1 - SelectorAncho

                    System.Windows.Forms.Cursor.Current = Cursors.SizeAll

                    Dim c As Single, a As Single
                    c = inicio * (MaxFrec - MinFrec) + MinFrec
                    ' The width in Hz is kept, so only the position changes.
                    a = c + SelectorFmax - SelectorFmin
                    SetearPosicionSelector(c, a)
                    RaiseEvent OnSelectorMoved()

                    Exit Sub
                End If

                'Ver si pertenece a algun espectros
                If Espectros.Count > 1 Then
                    ' Hovering over a spectrum baseline shows a hand, matching the hit rule in
                    ' MouseDown.
                    Dim xaux As Single

                    xaux = ((Espectros.Count - 1) * (e.Y - PosInicial.Y)) / (PosFinal.Y - PosInicial.Y)
                    If Math.Abs(xaux - Math.Round(xaux)) < 0.1 Then
                        Me.Cursor = Cursors.Hand
                        Exit Sub
                    End If
                End If

                'Verificar si esta sobre el borde derecho del selector
                If Math.Abs(((SelectorInicio + SelectorAncho) * AnchoGrafico + PosInicial.X - x0) - e.X) < 5 Then
                    Me.Cursor = Cursors.SizeWE
                    Exit Sub
                End If

                'Verificar si esta sobre el borde izquierdo del selector
                If Math.Abs((SelectorInicio * AnchoGrafico + PosInicial.X - x0) - e.X) < 5 Then
                    Me.Cursor = Cursors.SizeWE
                    Exit Sub
                End If

                'Verificar si esta dentro del selector
                If SelectorInicio * AnchoGrafico + PosInicial.X - x0 < e.X And (SelectorInicio + SelectorAncho) * AnchoGrafico + PosInicial.X - x0 > e.X Then
                    System.Windows.Forms.Cursor.Current = Cursors.SizeAll
                    Exit Sub
                End If
            End If

            'Ver si pertenece a algun espectros
            If Espectros.Count > 1 Then
                ' Same baseline test for when the selector is hidden.
                Dim xaux As Single = ((Espectros.Count - 1) * (e.Y - PosInicial.Y)) / (PosFinal.Y - PosInicial.Y)
                If Math.Abs(xaux - Math.Round(xaux)) < 0.1 Then
                    Me.Cursor = Cursors.Hand
                    Exit Sub
                End If
            End If

            'Si no pertenece a ningun dato cambiar cursor a default
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub


        Else
            ' The pointer shape is kept while a cursor drag is in progress outside the floor.
            If Not MoviendoCursor Then Me.Cursor = Cursors.Default
        End If

    End Sub

#End Region

#Region "Mouse: Up"

    ''' <summary>
    ''' Releasing the button ends every drag; the next MouseDown decides anew.
    ''' </summary>
    Private Sub PB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        MoviendoCursor = False
        ModificandoSelector = False
        MoviendoSelector = False
        Me.Cursor = Cursors.Default
    End Sub

#End Region
#Region "Mouse: Double Click"

    ''' <summary>
    ''' Double-clicking the Y axis opens the same range dialog as CambiarEscala; the position comes
    ''' from the preceding MouseDown because this event has no coordinates.
    ''' </summary>
    Private Sub Cascada_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick

        Dim CursorEnEje As Boolean = False

        If Funcion = EnumFuncionalidad.RMS Then

            Dim Grilla As RectangleF
            'Obtener el area del eje Y
            Grilla = New RectangleF(0, 10, AnchoEjeY, Me.Height - 10 - AnchoMaxRef)
            ' In RMS mode the axis is the same column DibujarEvolucion uses.
            CursorEnEje = Grilla.Contains(Pmouse)

        Else
            ' In waterfall mode the zone test decides, so the strip follows the slant.
            CursorEnEje = GetZonaCursor(Pmouse.X, Pmouse.Y) = Cascada.EnumZona.EjeY

        End If
        ' Double clicks elsewhere do nothing.
        If Not CursorEnEje Then Exit Sub

        Dim V As FormEscalas
        If EspectroSeleccionado Is Nothing Then
            V = New FormEscalas(0, 100000, 2, MinY, MaxY, "g")
        Else
            V = New FormEscalas(0, 100000, 2, MinY, MaxY, EspectroSeleccionado.Unidad)
        End If
        Me.FocoOnMe = False
        If V.ShowDialog = DialogResult.OK Then
            BeginUpdate()
            MinY = V.Minimo
            MaxY = V.Maximo
            EndUpdate()
        End If
        Me.FocoOnMe = True
        V.Dispose()
    End Sub

#End Region

    Private Sub Cascada_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
    End Sub

#End Region

#Region "Resize"

    ''' <summary>
    ''' A new size changes every layout measure, so the reference width and the zones are
    ''' recomputed.
    ''' </summary>
    Private Sub VisualizadorDeCascada_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        BuscarReferenciaMaxima()
    End Sub

    ''' <summary>
    ''' Finds the smallest power of ten from 10^-8 to 10^8 strictly above one Y division; with MaxY
    ''' 10 and 5 divisions it is 10. If none is larger, the last power tried remains.
    ''' </summary>
    Private Sub BuscarCotaExponenteY()
        Dim cov As Integer
        Dim Cota As Object = MaxY / Preferencia.DivisionesY
        ' The field is overwritten on every pass, so it always holds the last power tried.
        For cov = -8 To 8
            Me.CotaExponenteY = 10 ^ cov
            If Me.CotaExponenteY > Math.Abs(Cota) Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rounds a Y value to two decimals of the label step; with step 10, 3.14159 becomes 0.314159,
    ''' then 0.31, then 3.1. Decimal arithmetic avoids binary rounding noise in the printed text.
    ''' </summary>
    Private Function GetTextoY(ByVal Valor As Decimal) As String
        'Quitar decimales
        Valor = Valor / CotaExponenteY
        ' Rounds half to even, the default for Math.Round on Decimal.
        Valor = Math.Round(Valor, 2)
        Valor = Valor * CotaExponenteY
        GetTextoY = Valor.ToString("")
    End Function

    ''' <summary>
    ''' Returns the width needed by the Y axis: the widest label that any division count from 1 to
    ''' DivisionesY could produce, plus one text height for the rotated legend and 5 pixels of
    ''' spacing.
    ''' </summary>
    Private Function GetAnchoEjeY() As Single
        Dim Lcant As Single = 0, j As Integer, i As Integer, G As Graphics = Me.CreateGraphics

        ' Every division count is measured because GetNumDivisionesY may lower the count when the
        ' plot is short.
        For j = 1 To Preferencia.DivisionesY
            For i = 0 To j
                Lcant = Math.Max(Lcant, G.MeasureString(GetTextoY(Me.MaxY * (1 - i / j)), Preferencia.Fuente).Width)
            Next
        Next


        ' The text height is added because the rotated legend takes one line's height across the
        ' strip.
        Return Lcant + G.MeasureString("A1", Preferencia.Fuente).Height + 5
    End Function

    ''' <summary>
    ''' Same search as BuscarCotaExponenteY, applied to one X division of the frequency span.
    ''' </summary>
    Private Sub BuscarCotaExponenteX()
        Dim cov As Integer
        Dim Cota As Object = (MaxFrec - MinFrec) / Preferencia.DivisionesX
        For cov = -8 To 8
            Me.CotaExponenteX = 10 ^ cov
            If Me.CotaExponenteX > Math.Abs(Cota) Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rounds a frequency label the same way as GetTextoY, using the X step.
    ''' </summary>
    Private Function GetTextoX(ByVal Valor As Decimal) As String
        'Quitar decimales
        Valor = Valor / CotaExponenteX
        Valor = Math.Round(Valor, 2)
        Valor = Valor * CotaExponenteX
        Return Valor.ToString("")
    End Function

    ''' <summary>
    ''' Sets the screen layout: 1 percent margins, an X-axis band two lines high, plots Ky of the
    ''' remaining height and Kx of the width left after AnchoReferencias, and the corners per slant.
    ''' With 1000 x 500, a 30-pixel axis band and 60 of references, the plots are 564 x 141, and for
    ''' Derecha PosInicial is (366, 146) and PosFinal is (10, 465).
    ''' </summary>
    Private Sub CalcularZonas()
        Dim X As Single = Me.Width / 100, Y As Single = Me.Height / 100

        'Obtener tamaño de los ejes
        AltoEjeX = 2 * Me.CreateGraphics.MeasureString("EA", Preferencia.Fuente).Height

        'Obtener area del grafico
        AltoGrafico = (Me.Height - AltoEjeX) * Ky
        ' AnchoReferencias must already be set, so BuscarReferenciaMaxima runs first in normal
        ' updates.
        AnchoGrafico = (Me.Width - AnchoReferencias) * Kx

        ' For Derecha the back plot is placed against the right margin after the reference strip
        ' and the front plot against the left margin; Izquierda mirrors this.
        If Inclinacion = EnumInclinacion.Derecha Then
            'posiciones de los extremos
            PosInicial = New PointF(Me.Width - X - AnchoGrafico - AnchoReferencias, Y + AltoGrafico)
            PosFinal = New PointF(X, Me.Height - Y - AltoEjeX)
        Else
            'posiciones de los extremos
            PosInicial = New PointF(X + AnchoReferencias, Y + AltoGrafico)
            PosFinal = New PointF(Me.Width - X - AnchoGrafico, Me.Height - Y - AltoEjeX)
        End If
    End Sub

    ''' <summary>
    ''' Works out the reference width beside the plots from the spectrum names and the Y labels,
    ''' sets AnchoMaxRef and AnchoEjeY for RMS mode, and finishes with CalcularZonas. The name
    ''' estimate reads the current PosInicial and PosFinal, so it refines the previous layout.
    ''' </summary>
    Private Sub BuscarReferenciaMaxima()
        'Buscar tamaño x de las leyendas
        Dim Laux As Single, Laux2 As Single, Laux3 As Single, LCantMax As Single = 0, nDiv As Integer, X2 As Single, G As Graphics = Me.CreateGraphics

        X2 = G.MeasureString("EA", Preferencia.Fuente).Height
        ' At least 10 pixels are kept for the RMS name band even without spectra.
        AnchoMaxRef = 10

        If Espectros.Count = 0 Then GoTo IL

        Dim cc As Integer = 0, XL As Single
        For Each Es As ClsEspectro In Espectros
            XL = G.MeasureString(Es.Nombre, Preferencia.Fuente).Width
            ' The RMS name band must hold the widest name plus 5 pixels.
            AnchoMaxRef = Math.Max(AnchoMaxRef, XL + 5)

            ' Starts from the current floor depth and width; the loop refines them with this
            ' name's width.
            Laux = PosFinal.Y - PosInicial.Y : Laux2 = Math.Abs(PosFinal.X - PosInicial.X)

            ' Up to 20 rounds, stopping once the rounded slope shift for one text height stops
            ' changing.
            nDiv = 0
            Do
                Laux3 = X2 / Laux * Laux2
                Laux2 = Me.Width - 2 * Me.Width / 100 - (Me.Width - (Laux3 + XL)) * Kx - (Laux3 + XL)
                Laux = Me.Height - 2 * Me.Height / 100 - Me.Height * Ky
                nDiv += 1
            Loop Until nDiv = 20 OrElse Math.Round(Laux3) = Math.Round(X2 / Laux * Laux2)

            ' Spectrum cc already sits cc floor widths divided by the count further along the
            ' floor, so that much is subtracted from its need.
            XL += Laux3 - cc * Math.Abs(PosFinal.X - PosInicial.X) / Espectros.Count
            LCantMax = Math.Max(LCantMax, XL)
            cc += 1
        Next
' The Y labels and legend need room in the same strip, so the larger need wins.
IL:     AnchoEjeY = GetAnchoEjeY() : LCantMax = Math.Max(LCantMax, AnchoEjeY)


        ' Grows at once when more room is needed but shrinks only when the need is clearly
        ' smaller; with 100 reserved, a need of 80 shrinks it (84 < 95) while a need of 92 keeps
        ' 100.
        If 1.05 * LCantMax < AnchoReferencias * 0.95 Or LCantMax > AnchoReferencias Then
            AnchoReferencias = CType(Math.Ceiling(LCantMax), Single)
        End If
        ' Zones are recomputed even when the width is unchanged, since the control size or fonts
        ' may have changed.
        CalcularZonas()
    End Sub

#End Region

#Region "Actualizar"

    ''' <summary>
    ''' Adding a spectrum can add a wider name and changes the spacing along the floor, so the
    ''' layout is redone before repainting.
    ''' </summary>
    Private Sub _Espectros_OnEspectroAdded(ByVal E As ClsEspectro) Handles _Espectros.OnEspectroAdded
        BuscarReferenciaMaxima()
        Actualizar()
    End Sub

    Private Sub _Espectros_OnEspectroRemoved(ByVal E As ClsEspectro) Handles _Espectros.OnEspectroRemoved
        BuscarReferenciaMaxima()
        Actualizar()
    End Sub

    Private Sub _Espectros_OnCleared() Handles _Espectros.OnCleared
        BuscarReferenciaMaxima()
        Actualizar()
    End Sub

    Private Sub BuscarMaxRef()
    End Sub

#End Region

#Region "Preferencia"

    ''' <summary>
    ''' Fonts and division counts change text sizes, so the waterfall layout is measured again; RMS
    ''' mode only repaints.
    ''' </summary>
    Private Sub _Preferencia_OnChanges() Handles _Preferencia.OnChanges
        If Funcion = EnumFuncionalidad.Cascada Then
            BuscarReferenciaMaxima()
        End If
        Actualizar()
    End Sub

#End Region

    ''' <summary>
    ''' Up arrow lowers the axis top (traces grow) and down arrow raises it.
    ''' </summary>
    Private Sub Controles_KeyUp(ByVal Letra As System.Windows.Forms.Keys) Handles Me.On_KeyUp
        If Letra = Keys.Up Then ZoomMas()
        If Letra = Keys.Down Then ZoomMenos()
    End Sub

#Region "Cambiar escala"

#Region "Hacia arriba"

    ''' <summary>
    ''' Returns the smallest value of the form 1, 2 or 5 times a power of ten strictly above Valor,
    ''' trying powers from 10^-3 to 10^8; 3 gives 5 and 5 gives 10.
    ''' </summary>
    Private Function GetNextEscala(ByVal Valor As Single) As Single
        Dim x As Single
        Dim j As Integer = -3
        Do While j <= 8
            x = 1 * 10 ^ j
            If x > Valor Then Exit Do
            x = 2 * x
            If x > Valor Then Exit Do
            x = (5 / 2) * x
            If x > Valor Then Exit Do
            j += 1
        Loop
        GetNextEscala = x
    End Function

#End Region

#Region "Hacia abajo"

    ''' <summary>
    ''' Returns the largest value of the form 5, 2 or 1 times a power of ten strictly below Valor,
    ''' trying powers from 10^8 down to 10^-3; 10 gives 5 and 0.0015 gives 0.001. When nothing
    ''' smaller exists it returns 0.001.
    ''' </summary>
    Private Function GetPreviusEscala(ByVal Valor As Single) As Single
        Dim x As Single
        Dim j As Integer = 8
        Do While j >= -3
            x = 5 * 10 ^ j
            If x < Valor Then Exit Do
            x = x / (5 / 2)
            If x < Valor Then Exit Do
            x = x / 2
            If x < Valor Then Exit Do
            j -= 1
        Loop
        GetPreviusEscala = x
    End Function

#End Region

#End Region

End Class
