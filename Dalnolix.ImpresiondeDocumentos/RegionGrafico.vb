' Lays out and prints a line chart inside one rectangle of a page: a title band on top, a label
' column for the Y axis on the left, a band for the X axis at the bottom and a plotting area that
' holds a grid and the curves. Imprimir drives the whole job. It first calls CalcularTamaños to
' measure the bands with the current Graphics, then cuts the four rectangles out of
' RegionDeImpresion. It then draws the title, X axis, Y axis, grid and curves in that order, and
' each step sets its own clip and transform. The nested classes hold the settings for the grid,
' each axis, the title and the curve list. Either axis can switch to a base-10 logarithmic scale,
' which changes the tick labels, the minor grid lines and how points are mapped.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class RegionGrafico
    Implements I_Region

#Region " CLASES INTERNAS "
    ''' <summary>
    ''' Settings for the plotting area: background, line and border colours, how many equal
    ''' divisions to draw across and down, and the dash style of the lines.
    ''' </summary>
    Public Class ClsGrilla
        Public Sub New()
            MyBase.New()
        End Sub
        Private _ColorLineas As Color = Color.Black
        Public Property ColorLineas() As Color
            Get
                Return Me._ColorLineas
            End Get
            Set(ByVal Value As Color)
                Me._ColorLineas = Value
            End Set
        End Property
        Private _ColorFondo As Color = Color.White
        Public Property ColorFondo() As Color
            Get
                Return Me._ColorFondo
            End Get
            Set(ByVal Value As Color)
                Me._ColorFondo = Value
            End Set
        End Property
        Private _DivX As Int16 = 4
        Public Property DivX() As Int16
            Get
                Return Me._DivX
            End Get
            Set(ByVal Value As Int16)
                Me._DivX = Value
            End Set
        End Property
        Private _DivY As Int16 = 4
        Public Property DivY() As Int16
            Get
                Return Me._DivY
            End Get
            Set(ByVal Value As Int16)
                Me._DivY = Value
            End Set
        End Property
        ''' <summary>
        ''' The setter ignores DashStyle.Custom, so the base style is never Custom. DibujarGrilla
        ''' depends on this when it takes the next enum value as the style for the minor log lines.
        ''' </summary>
        Private _EstiloLineas As Drawing2D.DashStyle = DashStyle.Dash
        Public Property EstiloLineas() As Drawing2D.DashStyle
            Get
                Return Me._EstiloLineas
            End Get
            Set(ByVal Value As Drawing2D.DashStyle)
                If Not (Me._EstiloLineas = Value) And Not (Value = DashStyle.Custom) Then
                    Me._EstiloLineas = Value
                End If
            End Set
        End Property
        Private _ColorBorde As Color = Color.Black
        Public Property ColorBorde() As Color
            Get
                Return Me._ColorBorde
            End Get
            Set(ByVal Value As Color)
                Me._ColorBorde = Value
            End Set
        End Property

        ''' <summary>
        ''' Scale factors in drawing units per data unit (or per decade on a log axis). In the shown
        ''' code only DibujarCurvas writes them, and it does so on every print.
        ''' </summary>
        Friend escalaY As Single
        Friend escalaX As Single
    End Class
    ''' <summary>
    ''' Range, label font, title text, unit and rounding for one axis. The same class serves both X
    ''' and Y.
    ''' </summary>
    Public Class ClsEje
        Public Sub New()
            MyBase.New()
        End Sub
        Private _Min As Single = 0
        Public Property Min() As Single
            Get
                Return Me._Min
            End Get
            Set(ByVal Value As Single)
                Me._Min = Value
            End Set
        End Property
        Private _Max As Single = 10
        Public Property Max() As Single
            Get
                Return Me._Max
            End Get
            Set(ByVal Value As Single)
                Me._Max = Value
            End Set
        End Property
        ''' <summary>
        ''' This is the upper limit on divisions; the drawing code lowers it when labels would not
        ''' fit. The setter keeps the old value for zero or negative input, so the divisions taken
        ''' from it never reach zero.
        ''' </summary>
        Private _MaxDivisiones As Int16 = 4
        Public Property MaxDivisiones() As Int16
            Get
                Return Me._MaxDivisiones
            End Get
            Set(ByVal Value As Int16)
                If Value > 0 Then Me._MaxDivisiones = Value
            End Set
        End Property
        Private _Fuente As Font = New Font("arial", 6)
        Public Property Fuente() As Font
            Get
                Return Me._Fuente
            End Get
            Set(ByVal Value As Font)
                Me._Fuente = Value
            End Set
        End Property
        Private _ColorFuente As Color = Color.Black
        Public Property ColorFuente() As Color
            Get
                Return Me._ColorFuente
            End Get
            Set(ByVal Value As Color)
                Me._ColorFuente = Value
            End Set
        End Property
        Private _Texto As String = ""
        Public Property Texto() As String
            Get
                Return Me._Texto
            End Get
            Set(ByVal Value As String)
                Me._Texto = Value
            End Set
        End Property
        Private _Unidad As String = ""
        Public Property Unidad() As String
            Get
                Return Me._Unidad
            End Get
            Set(ByVal Value As String)
                Me._Unidad = Value
            End Set
        End Property
        ''' <summary>
        ''' Number of decimal places passed to Math.Round for every tick label on this axis.
        ''' </summary>
        Private _Exactitud As Int16 = 2
        Public Property Exactitud() As Int16
            Get
                Return Me._Exactitud
            End Get
            Set(ByVal Value As Int16)
                Me._Exactitud = Value
            End Set
        End Property
    End Class
    Public Class ClsTitulo
        Public Sub New()
            MyBase.New()
        End Sub
        Private _Fuente As Font = New Font("arial", 8)
        Public Property Fuente() As Font
            Get
                Return Me._Fuente
            End Get
            Set(ByVal Value As Font)
                Me._Fuente = Value
            End Set
        End Property
        Private _ColorFuente As Color = Color.Black
        Public Property ColorFuente() As Color
            Get
                Return Me._ColorFuente
            End Get
            Set(ByVal Value As Color)
                Me._ColorFuente = Value
            End Set
        End Property
        Private _Texto As String = ""
        Public Property Texto() As String
            Get
                Return Me._Texto
            End Get
            Set(ByVal Value As String)
                Me._Texto = Value
            End Set
        End Property
    End Class

    '******************************************************************
    '* CLASE PARA ALMACENAR CADA CURVA
    '******************************************************************
    Public Class ClsCurva
        ''' <summary>
        ''' The array is stored as passed, not copied, so later changes to its points show up in the
        ''' next print. Points are in data units and are converted during drawing.
        ''' </summary>
        Private _Puntos() As PointF
        Private _Color As Color = Color.Red
        Private _Estilo As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
        ReadOnly Property Puntos() As PointF()
            Get
                Return Me._Puntos
            End Get
        End Property
        ReadOnly Property Color() As Color
            Get
                Return Me._Color
            End Get
        End Property
        ReadOnly Property Estilo() As Drawing2D.DashStyle
            Get
                Return Me._Estilo
            End Get
        End Property
        Public Sub New(ByVal Puntos() As PointF, ByVal Color As Color, ByVal Estilo As Drawing2D.DashStyle)
            Me._Puntos = Puntos
            Me._Color = Color
            Me._Estilo = Estilo
        End Sub
    End Class

    '******************************************************************
    '* COLECCION DE OBJETOS CLSCURVA USADA PARA ALMACENAR MAS DE UNA CURVA
    '******************************************************************
    Public Class ColeccionDeCurvas
        Inherits System.Collections.CollectionBase
        ''' <summary>
        ''' A list that accepts only ClsCurva. Each hook below throws ArgumentException when an
        ''' item's runtime type is not exactly ClsCurva, so subclasses are rejected too. A Nothing
        ''' item fails inside GetType before the check is reached.
        ''' </summary>
        Default Property Item(ByVal index As Int32) As ClsCurva
            Get
                Return CType(List.Item(index), ClsCurva)
            End Get
            Set(ByVal value As ClsCurva)
                List.Item(index) = value
            End Set
        End Property
        Public Function Add(ByVal value As ClsCurva) As Int32
            Return List.Add(value)
        End Function
        Public Function IndexOf(ByVal value As ClsCurva) As Int32
            Return List.IndexOf(value)
        End Function
        Public Sub Insert(ByVal index As Int32, ByVal value As ClsCurva)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As ClsCurva)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As ClsCurva) As Boolean
            Return List.Contains(value)
        End Function
        Protected Overrides Sub OnInsert(ByVal index As Int32, ByVal value As Object)
            If value.GetType IsNot GetType(ClsCurva) Then
                Throw New ArgumentException("OnInsert: value must be of type ClsCurva.", "value")
            End If
        End Sub
        Protected Overrides Sub OnRemove(ByVal index As Int32, ByVal value As Object)
            If value.GetType IsNot GetType(ClsCurva) Then
                Throw New ArgumentException("OnRemove: value must be of type ClsCurva.", "value")
            End If
        End Sub
        Protected Overrides Sub OnSet(ByVal index As Int32, ByVal oldValue As Object, ByVal newValue As Object)
            If newValue.GetType IsNot GetType(ClsCurva) Then
                Throw New ArgumentException("OnSet: newValue must be of type ClsCurva.", "newValue")
            End If
        End Sub
        Protected Overrides Sub OnValidate(ByVal value As Object)
            If value.GetType IsNot GetType(ClsCurva) Then
                Throw New ArgumentException("OnValidate: value must be of type ClsCurva.")
            End If
        End Sub
    End Class
#End Region

#Region " PROPIEDADES "
    ''' <summary>
    ''' Imprimir draws nothing unless the page number it is given equals this value.
    ''' </summary>
    Private _Pagina As Int32
    Public Property Pagina() As Int32 Implements I_Region.Pagina
        Get
            Return Me._Pagina
        End Get
        Set(ByVal Value As Int32)
            Me._Pagina = Value
        End Set
    End Property
    ''' <summary>
    ''' Outer rectangle of the whole chart in page units. All layout rectangles are derived from it,
    ''' and the optional frame is drawn on its edges.
    ''' </summary>
    Private _R As RectangleF
    Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
        Get
            Return Me._R
        End Get
        Set(ByVal Value As System.Drawing.RectangleF)
            Me._R = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, Imprimir finishes by drawing a thin frame around RegionDeImpresion.
    ''' </summary>
    Private _DibujarMarco As Boolean = True
    Public Property DibujarMarco() As Boolean
        Get
            Return Me._DibujarMarco
        End Get
        Set(ByVal Value As Boolean)
            Me._DibujarMarco = Value
        End Set
    End Property
    Private _Titulo As New ClsTitulo()
    Public Property Titulo() As ClsTitulo
        Get
            Return _Titulo
        End Get
        Set(ByVal Value As ClsTitulo)
            _Titulo = Value
        End Set
    End Property
    Private _Grilla As New ClsGrilla()
    Public Property Grilla() As ClsGrilla
        Get
            Return _Grilla
        End Get
        Set(ByVal Value As ClsGrilla)
            _Grilla = Value
        End Set
    End Property
    Private _EjeX As New ClsEje()
    Public Property EjeX() As ClsEje
        Get
            Return _EjeX
        End Get
        Set(ByVal Value As ClsEje)
            _EjeX = Value
        End Set
    End Property
    Private _EjeY As New ClsEje()
    Public Property EjeY() As ClsEje
        Get
            Return _EjeY
        End Get
        Set(ByVal Value As ClsEje)
            _EjeY = Value
        End Set
    End Property
    Private _Curvas As New ColeccionDeCurvas()
    Public ReadOnly Property Curvas() As ColeccionDeCurvas
        Get
            Return _Curvas
        End Get
    End Property
#End Region

    ''' <summary>
    ''' CalcularTamaños sets these layout sizes at the start of each print and Imprimir reads them.
    ''' They are not valid before the first call.
    ''' </summary>
    Private AltoTitulo As Int32   'Alto del titulo
    Private AltoEjeX As Int32     'Alto del Eje X
    Private AltoEjeY As Int32     'Alto del Eje Y
    Private AltoGrafico As Int32  'Alto del grafico
    Private AnchoEjeY As Int32    'Ancho del eje Y

    Private _DejarEspacio As Boolean = True
    Private _LogaritmicoX As Boolean = False
    Private _LogaritmicoY As Boolean = False

    ''' <summary>
    ''' Pen width shared by curves, grid lines and the grid border.
    ''' </summary>
    Private Const ANCHO As Single = 0.1
    '******************************************************************
    '* FUNCION QUE DEFINE EL TAMAÑO DE ESTA REGION
    '******************************************************************
    Public Function GetSize(ByVal TamañoMaximo As Size, ByVal G As Graphics) As Size Implements I_Region.GetSize
        ' The chart is always square, sized to the smaller side of the space offered. For example,
        ' 300x200 gives 200x200. The Graphics argument is not used.
        Dim s As Int32 = Math.Min(TamañoMaximo.Width, TamañoMaximo.Height)
        Dim t As New Size(s, s)
        Return t
    End Function

    '******************************************************************
    '* PROCEDIMIENTO PRINCIPAL DE DIBUJO
    '******************************************************************
    Public Overridable Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Int32) Implements I_Region.Imprimir
        ' Each call measures from scratch, so a change to fonts, title or range between prints is
        ' picked up.
        If Me.Pagina <> Pagina Then Exit Sub 'Salir si la página especificada no es la que debe dibujar

        CalcularTamaños(G) 'Calcular el tamaño de titulo, grafico y etiquetas

        ' Layout example with _R = (0,0,200,200), AltoTitulo 20, AltoEjeX 25 and AnchoEjeY 30. The
        ' title becomes (5,0,190,20), the Y column (0,20,30,155), the X band (30,175,165,25) and
        ' the plot (30,20,165,155). The 5-unit margins keep the right edge clear.
        Dim R As Rectangle = New Rectangle(_R.X + 5, _R.Y, _R.Width - 10, AltoTitulo)
        Dim TituloR As Rectangle = R
        R = New Rectangle(_R.X, _R.Y + AltoTitulo, AnchoEjeY, _R.Height - AltoTitulo - AltoEjeX)
        Dim EjeY As Rectangle = R
        ' The X band starts under the plot's left edge, so its labels line up with the grid
        ' columns rather than with the Y column.
        R = New Rectangle(EjeY.Right, EjeY.Bottom, _R.Width - AnchoEjeY - 5, AltoEjeX)
        Dim EjeX As Rectangle = R
        R = New Rectangle(EjeY.Right, EjeY.Top, EjeX.Width, EjeY.Height)
        Dim Grafico As Rectangle = R

        ' The order matters. DibujarGrilla clears its clip area to the background colour, so it
        ' must run before DibujarCurvas draws on top of it.
        DibujarTitulo(G, TituloR)
        DibujarEjeX(G, EjeX)
        DibujarEjeY(G, EjeY)
        DibujarGrilla(G, Grafico)
        DibujarCurvas(G, Grafico)

        If DibujarMarco Then
            ' Earlier steps leave a narrower clip and may leave a transform set. Both are reset
            ' here so the frame lines land on _R in page coordinates.
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Dim RE As Region = New Region(_R)
            G.Clip = RE
            RE.Dispose()
            Dim P As New Pen(Color.Black, 0.2)
            G.DrawLine(P, _R.Left, _R.Top, _R.Left, _R.Bottom)
            G.DrawLine(P, _R.Right, _R.Top, _R.Right, _R.Bottom)
            G.DrawLine(P, _R.Left, _R.Top, _R.Right, _R.Top)
            G.DrawLine(P, _R.Left, _R.Bottom, _R.Right, _R.Bottom)
            P.Dispose()
        End If
    End Sub
    Private Sub CalcularTamaños(ByVal g As Graphics)
        Dim i As Int32
        Dim DivY As Int32 = EjeY.MaxDivisiones
        Dim MaxAnchoY As Single = 0
        Dim Paso As Single
        Dim S As SizeF = g.MeasureString("A1", EjeY.Fuente)
        Dim Tx As String
        ' The X band holds two text lines: tick labels on the first and the axis title on the
        ' second. The extra 3 units add spacing.
        AltoEjeX = 2 * g.MeasureString("A1", EjeX.Fuente).Height + 3
        AltoTitulo = g.MeasureString(Titulo.Texto, Titulo.Fuente).Height + 5
        AltoGrafico = _R.Height - AltoTitulo - AltoEjeX
        AltoEjeY = AltoGrafico

        ' Drops the division count while the labels, spaced at 1.3 line heights, would overflow
        ' the column height. For example, with 4 divisions, 10-unit lines and a height of 40,
        ' 4*13=52 is too tall and 3*13=39 fits, so 3 is used.
        Do While DivY > 1 And DivY * S.Height * 1.3 > AltoEjeY
            DivY -= 1
        Loop

        Paso = (EjeY.Max - EjeY.Min) / DivY

        ' Every label value the Y axis could show is measured with the same rounding, so the
        ' column is as wide as the widest of them.
        For i = 0 To DivY
            Tx = Math.Round(EjeY.Max - Paso * i, EjeY.Exactitud).ToString
            MaxAnchoY = Math.Max(MaxAnchoY, g.MeasureString(Tx, EjeY.Fuente).Width)
        Next

        ' One extra line height leaves room for the axis title, which DibujarEjeY draws rotated
        ' along the left edge of the column.
        AnchoEjeY = MaxAnchoY + S.Height + 1

    End Sub

    '******************************************************************
    '* PROCEDIMIENTO PARA DIBUJAR LAS CURVAS
    '******************************************************************
    Private Sub DibujarCurvas(ByVal g As Graphics, ByVal R As Rectangle)
        Dim i As Int32
        ' The clip is limited to the plot rectangle, so any part of a curve outside the axis range
        ' is cut off at the grid edge.
        g.Transform.Reset()
        Dim Re As Region = New Region(R)
        g.Clip = Re
        Re.Dispose()

        ' A zero Y range would make the linear scale divide by zero, so nothing is drawn in that
        ' case.
        If EjeY.Max - EjeY.Min = 0 Then Exit Sub

        Dim C As ClsCurva
        Dim P As Pen, PtsG() As PointF, Pts() As PointF, x As Single, y As Single

        Try

            ' A linear axis maps X to (X - Min) * Width / (Max - Min). For example, with Min 0,
            ' Max 10 and Width 200, X=2.5 lands at 50. A log axis maps log10(X / Min) * Width /
            ' log10(Max / Min). For example, with Min 1, Max 100 and Width 200, X=10 lands at 100.
            If LogaritmicoX Then
                Grilla.escalaX = R.Width / Math.Log10(EjeX.Max / EjeX.Min)
            Else
                Grilla.escalaX = R.Width / (EjeX.Max - EjeX.Min)
            End If
            If LogaritmicoY Then
                Grilla.escalaY = R.Height / Math.Log10(EjeY.Max / EjeY.Min)
            Else
                Grilla.escalaY = R.Height / (EjeY.Max - EjeY.Min)
            End If
            ' This matrix flips the Y axis and moves the origin to the plot's bottom-left corner,
            ' so data Y grows upward and the computed points need no further offset.
            g.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)

            For Each C In Curvas
                If Not C.Puntos Is Nothing Then
                    ' DrawLines needs at least two points, so a curve with one point, or none, is
                    ' skipped.
                    If C.Puntos.Length > 1 Then
                        'Definir las propiedades del lápiz
                        Pts = C.Puntos
                        P = New Pen(C.Color, ANCHO)
                        P.DashStyle = C.Estilo
                        ReDim PtsG(Pts.Length - 1)

                        'Recorrer cada punto para convertirlo a coordenadas de gráfico
                        For i = 0 To Pts.Length - 1
                            'Convertir de coordenadas del origen (papel) a coordenadas de gráfico
                            If LogaritmicoX Then
                                x = Math.Log10(Pts(i).X / EjeX.Min) * Grilla.escalaX
                            Else
                                x = (Pts(i).X - EjeX.Min) * Grilla.escalaX
                            End If
                            If LogaritmicoY Then
                                y = Math.Log10(Pts(i).Y / EjeY.Min) * Grilla.escalaY
                            Else
                                y = (Pts(i).Y - EjeY.Min) * Grilla.escalaY
                            End If

                            'Almacenar el punto en coordenadas de grafico
                            PtsG(i) = New PointF(x, y)
                        Next
                        g.DrawLines(P, PtsG) 'Dibujar las líneas
                        P.Dispose()
                    End If
                End If
            Next

        Catch ex As Exception
            Dim c1 As String = ex.Message
        End Try

        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    '******************************************************************
    '* PROCEDIMIENTO PARA DIBUJAR LA GRILLA
    '******************************************************************
    Private Sub DibujarGrilla(ByVal g As Graphics, ByVal R As Rectangle)
        Dim i As Int32
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        Dim Paso As Single
        ' The clip is one unit larger than the plot so the border rectangle drawn at the end keeps
        ' its right and bottom edges. Clear fills only this clipped area with the background
        ' colour.
        Dim Iy As Rectangle = New Rectangle(R.X, R.Y, R.Width + 1, R.Height + 1)
        Dim Re As Region = New Region(Iy)
        g.Clip = Re
        Re.Dispose()
        g.Clear(Grilla.ColorFondo)
        Dim P As New Pen(Grilla.ColorLineas, ANCHO)
        P.DashStyle = Grilla.EstiloLineas

        g.Transform = New Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)
        ' The grid spacing comes from Grilla.DivY and Grilla.DivX, not from the axis label counts,
        ' so the two can differ. Lines are drawn for i = 0 to Div-1. The far edge is covered by
        ' the border rectangle.
        Paso = R.Height / Grilla.DivY
        Dim yy As Single
        For i = 0 To Grilla.DivY - 1
            yy = i * Paso
            g.DrawLine(P, 0, yy, R.Width, yy)
            If LogaritmicoY Then
                'Dibujar las lineas divisorias de referencia
                Dim p2 As New Pen(Grilla.ColorLineas, ANCHO)
                ' Minor lines use the next DashStyle value, so Dash becomes Dot. DashDotDot would
                ' become Custom, which the next line replaces with DashDotDot.
                p2.DashStyle = CType(Grilla.EstiloLineas + 1, Drawing2D.DashStyle)
                If p2.DashStyle = Drawing2D.DashStyle.Custom Then p2.DashStyle = Drawing2D.DashStyle.DashDotDot
                Dim y2 As Single
                For j As Int32 = 2 To 9
                    ' Each major division is treated as one decade, and minor lines for 2 to 9 sit
                    ' at log10(j) of the way across it. For example, with Paso 40, j=2 falls at
                    ' +12.04 and j=5 at +27.96.
                    y2 = yy + Paso * Math.Log10(j)
                    g.DrawLine(p2, 0, y2, R.Width, y2)
                Next
                p2.Dispose()
            End If
        Next

        ' The same pattern is repeated for vertical lines. The variable yy holds an X offset here.
        Paso = R.Width / Grilla.DivX
        For i = 0 To Grilla.DivX - 1
            yy = i * Paso
            g.DrawLine(P, yy, 0, yy, R.Height)
            If LogaritmicoX Then
                'Dibujar las lineas divisorias de referencia
                Dim p2 As New Pen(Grilla.ColorLineas, ANCHO)
                p2.DashStyle = CType(Grilla.EstiloLineas + 1, Drawing2D.DashStyle)
                If p2.DashStyle = Drawing2D.DashStyle.Custom Then p2.DashStyle = Drawing2D.DashStyle.DashDotDot
                Dim y2 As Single
                For j As Int32 = 2 To 9
                    y2 = yy + Paso * Math.Log10(j)
                    g.DrawLine(p2, y2, 0, y2, R.Height)
                Next
                p2.Dispose()
            End If
        Next
        ' The border is drawn with an identity transform, so R is used directly in page
        ' coordinates.
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        P.Dispose()
        Using PB As New Pen(Grilla.ColorBorde, ANCHO)
            g.DrawRectangle(PB, R)
        End Using
    End Sub

    '******************************************************************
    '* PROCEDIMIENTO PARA DIBUJAR EL EJE X
    '******************************************************************
    Private Sub DibujarEjeX(ByVal g As Graphics, ByVal R As Rectangle)
        Dim i As Int32
        Dim Re As Region = New Region(R)
        g.Clip = Re
        Re.Dispose()

        Dim b As SolidBrush = New SolidBrush(EjeX.ColorFuente)
        g.Transform.Reset()
        ' The title and unit are joined with a space and measured once. The text is centred on the
        ' band's second line, below the tick labels.
        Dim TT As SizeF = g.MeasureString(EjeX.Texto & " " & EjeX.Unidad, EjeX.Fuente)
        If R.Width > TT.Width Then
            g.DrawString(EjeX.Texto & " " & EjeX.Unidad, EjeX.Fuente, b, R.X + (R.Width - TT.Width) / 2, R.Y + TT.Height + 2)
        Else
            ' When the text is wider than the band, it is scaled down uniformly by Esc. X is
            ' passed as R.X / Esc so that after scaling the text starts at R.X.
            Dim Esc As Single = R.Width / TT.Width
            If Esc <> 0 Then
                g.Transform = New Drawing2D.Matrix(Esc, 0, 0, Esc, 0, R.Y + TT.Height + 2)
                g.DrawString(EjeX.Texto & " " & EjeX.Unidad, EjeX.Fuente, b, R.X / Esc, 0)
            End If
        End If
        ' From here on, coordinates are relative to the top-left corner of the band.
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)

        '* Dibujar los extremos del eje X
        Dim minX As Single = Math.Round(EjeX.Min, EjeX.Exactitud)
        Dim maxX As Single = Math.Round(EjeX.Max, EjeX.Exactitud)
        Dim AnchoD As Single
        'Determinar si hay espacio suficiente para los valores de los extremos
        TT = g.MeasureString(minX.ToString, EjeX.Fuente)
        Dim Mi_Min As Single = TT.Width
        TT = g.MeasureString(maxX.ToString, EjeX.Fuente)
        Dim Mi_Max As Single = R.Width - TT.Width
        AnchoD = Mi_Max - Mi_Min
        ' If the two end labels would overlap, only the title is shown and no tick labels are
        ' drawn.
        If AnchoD < 0 Then 'No hay espacio suficiente
            g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            b.Dispose()
            Exit Sub
        End If
        'Si hay espacio: Dibujar los extremos
        g.DrawString(minX.ToString, EjeX.Fuente, b, 0, 0)
        g.DrawString(maxX.ToString, EjeX.Fuente, b, Mi_Max, 0)

        Dim DivX As Int32 = EjeX.MaxDivisiones - 1
        'Buscar el número de divisiones adecuadas
        TT = g.MeasureString("123.456", EjeX.Fuente)
        Do While DivX > 1 And AnchoD < TT.Width * 1.05 * DivX
            DivX -= 1
        Loop

        'Dibujar las divisiones sólo si hay espacio para alguna
        If DivX >= 1 Then
            If DivX > EjeX.MaxDivisiones Then DivX = EjeX.MaxDivisiones
            ' The value left from the loop counts inner labels plus one, so adding 1 turns it into
            ' a number of intervals. With DivX 2 it becomes 3, and labels are drawn at 1/3 and 2/3
            ' of the width.
            DivX += 1
            Dim xx As Single, AnchoD2 As Int32, Txt As String, AncT As Single, yy As Single, yy2 As Single

            For i = 1 To DivX - 1
                If LogaritmicoX Then
                    yy2 = Math.Log10(EjeX.Max / EjeX.Min)
                    yy = yy2 * i / DivX
                    xx = Math.Pow(10, yy)
                    ' Log ticks are spaced evenly in decades. For example, with Min 1, Max 1000
                    ' and 3 intervals, i=1 gives 10 and i=2 gives 100.
                    Txt = Math.Round(EjeX.Min * Math.Pow(10, (yy2 * i / DivX)), EjeX.Exactitud).ToString
                Else
                    Txt = Math.Round((EjeX.Min + i * (EjeX.Max - EjeX.Min) / DivX), EjeX.Exactitud).ToString
                End If
                TT = g.MeasureString(Txt, EjeX.Fuente)
                AncT = TT.Width
                ' Each label is centred on its tick and drawn only if it fits fully between the
                ' two end labels. Otherwise it is silently skipped.
                AnchoD2 = i * R.Width / DivX - AncT / 2
                If AnchoD2 > Mi_Min And AnchoD2 + AncT < Mi_Max Then
                    g.DrawString(Txt, EjeX.Fuente, b, AnchoD2, 0)
                End If
            Next
        End If

        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        b.Dispose()
    End Sub

    '******************************************************************
    '* PROCEDIMIENTO PARA DIBUJAR EL EJE Y
    '******************************************************************
    Private Sub DibujarEjeY(ByVal g As Graphics, ByVal R As Rectangle)
        Dim i As Int32
        Dim Re As Region = New Region(R)
        g.Clip = Re
        Re.Dispose()

        Dim b As SolidBrush = New SolidBrush(EjeY.ColorFuente)
        Dim MinY As Single = (EjeY.Max - EjeY.Min) / EjeY.MaxDivisiones
        Dim DiviY As Int16 = 1
        Dim Paso As Single = R.Height / EjeY.MaxDivisiones
        ' Measuring is done before the rotation is set, so the size is in unrotated units. T.Width
        ' is the length of the text once it runs upward.
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, -R.X, -R.Y)
        Dim Txt As String
        Dim T As SizeF = g.MeasureString(EjeY.Texto & " " & EjeY.Unidad, EjeY.Fuente)
        ' This matrix rotates the text 90 degrees so it reads from bottom to top. The origin sits
        ' at the lower end of a span of T.Width centred in the column's height.
        g.Transform = New Drawing2D.Matrix(0, -1, 1, 0, R.X, R.Y + (R.Height - T.Width) / 2 + T.Width)
        If R.Height > T.Width Then
            g.DrawString(EjeY.Texto & " " & EjeY.Unidad, EjeY.Fuente, b, 0, 0)
        Else
            ' When the text is longer than the column is tall, it is scaled by Esc and anchored at
            ' the bottom of the column.
            Dim Esc As Single = R.Height / T.Width
            If Esc <> 0 Then
                g.Transform = New Drawing2D.Matrix(0, -Esc, Esc, 0, R.X, R.Bottom)
                g.DrawString(EjeY.Texto & " " & EjeY.Unidad, EjeY.Fuente, b, Esc, 0)
            End If
        End If
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)
        T = g.MeasureString("A01", EjeY.Fuente)
        'Si no cabe una sola division de eje y, salimos
        If R.Height < T.Height * 2 Then
            b.Dispose()
            Exit Sub
        End If
        'Si sólo hay espacio para las divisiones de los extremos:
        If R.Height < T.Height * (EjeY.MaxDivisiones + 1) Then
            DiviY = EjeY.MaxDivisiones
        End If
        'Dibujar los extremos
        Txt = Math.Round(EjeY.Max, EjeY.Exactitud).ToString
        T = g.MeasureString(Txt, EjeY.Fuente)
        g.DrawString(Txt, EjeY.Fuente, b, R.Width - T.Width, 0)
        Txt = Math.Round(EjeY.Min, EjeY.Exactitud).ToString
        T = g.MeasureString(Txt, EjeY.Fuente)
        g.DrawString(Txt, EjeY.Fuente, b, R.Width - T.Width, R.Height - T.Height)

        'Determinar el número más apropiado de divisiones intermedias
        DiviY = EjeY.MaxDivisiones
        Do While DiviY > 1 And DiviY * T.Height * 1.3 > R.Height
            DiviY -= 1
            MinY = (EjeY.Max - EjeY.Min) / DiviY
            Paso = R.Height / DiviY
        Loop

        Dim yy As Single, yy2 As Single
        'Dibujar las divisiones intermedias
        For i = 1 To DiviY - 1
            If LogaritmicoY Then
                yy2 = Math.Log10(EjeY.Max / EjeY.Min)
                ' Labels run from the top down, so a log axis uses the exponent (DiviY - i)/DiviY.
                ' For example, with Min 1, Max 10000 and 4 divisions, i=1 gives 1000.
                Txt = Math.Round(EjeY.Min * Math.Pow(10, yy2 * (DiviY - i) / DiviY), EjeY.Exactitud).ToString
            Else
                Txt = Math.Round(EjeY.Max - MinY * i, EjeY.Exactitud).ToString
            End If
            T = g.MeasureString(Txt, EjeY.Fuente)
            ' Each label is centred vertically on its division line at i*Paso from the top.
            yy = i * Paso - T.Height / 2
            g.DrawString(Txt, EjeY.Fuente, b, R.Width - T.Width, yy)
        Next
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        b.Dispose()
    End Sub

    '******************************************************************
    '* PROCEDIMIENTO PARA DIBUJAR EL TITULO
    '******************************************************************
    Private Sub DibujarTitulo(ByVal g As Graphics, ByVal R As Rectangle)
        Dim Re As Region = New Region(R)
        g.Clip = Re
        Re.Dispose()
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
        Dim T As SizeF = g.MeasureString(Titulo.Texto, Titulo.Fuente)
        Dim tb As New SolidBrush(Titulo.ColorFuente)
        ' The title is centred both ways in its band. Text wider than the band is cut off by the
        ' clip.
        g.DrawString(Titulo.Texto, Titulo.Fuente, tb, R.X + (R.Width - T.Width) / 2, R.Y + (R.Height - T.Height) / 2)
        tb.Dispose()
        g.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' Exposed through I_Region. This class itself only stores the value.
    ''' </summary>
    Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
        Get
            Return Me._DejarEspacio
        End Get
        Set(ByVal Value As Boolean)
            Me._DejarEspacio = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, X values are placed by base-10 logarithm relative to EjeX.Min. EjeX.Min and
    ''' EjeX.Max should then both be positive.
    ''' </summary>
    Public Property LogaritmicoX() As Boolean
        Get
            Return Me._LogaritmicoX
        End Get
        Set(ByVal Value As Boolean)
            Me._LogaritmicoX = Value
        End Set
    End Property

    ''' <summary>
    ''' Same as LogaritmicoX for the Y axis, which also switches the grid to decade-style minor
    ''' lines.
    ''' </summary>
    Public Property LogaritmicoY() As Boolean
        Get
            Return Me._LogaritmicoY
        End Get
        Set(ByVal Value As Boolean)
            Me._LogaritmicoY = Value
        End Set
    End Property
End Class
