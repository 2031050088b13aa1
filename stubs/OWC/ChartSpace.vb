' Stand-in for Office Web Components' chart (the ActiveX ChartSpace, OWC.WCChart and its parts),
' compiled into part 018 for FormTerciosdeOctavas, which is its only user. It holds only the
' members that form calls: it keeps the series it is given (names, categories, values), draws
' them as plain bars with the titles and legend, and ExportPicture writes that drawing to a file.
Imports System.Collections.Generic
Imports System.Drawing.Imaging

Namespace Global.OWC

    Public Enum ChartChartTypeEnum
        chChartTypeColumnStacked = 1
    End Enum

    ''' <summary>The dimensions and data source of SetData, as the form reads them late-bound.</summary>
    Public Class ChartConstants
        Public ReadOnly Property chDimSeriesNames() As Integer
            Get
                Return 0
            End Get
        End Property
        Public ReadOnly Property chDimCategories() As Integer
            Get
                Return 1
            End Get
        End Property
        Public ReadOnly Property chDimValues() As Integer
            Get
                Return 2
            End Get
        End Property
        Public ReadOnly Property chDataLiteral() As Integer
            Get
                Return -1
            End Get
        End Property
    End Class

    Public Class WCFont
        Public Size As Single = 10
        Public Name As String = "Arial"
    End Class

    Public Class WCTitle
        Public Caption As String
        Public ReadOnly Font As New WCFont
    End Class

    Public Class WCAxis
        Public HasTitle As Boolean
        Public ReadOnly Title As New WCTitle
    End Class

    Public Class WCPoint
        Private ReadOnly Serie As WCSeries
        Private ReadOnly Indice As Integer
        Friend Sub New(ByVal Serie As WCSeries, ByVal Indice As Integer)
            Me.Serie = Serie
            Me.Indice = Indice
        End Sub
        ''' <summary>The category (dimension 1) or the value (dimension 2) of this point.</summary>
        Public Function GetValue(ByVal Dimension As Integer) As Object
            If Dimension = 1 Then Return Serie.Grafico.Categoria(Indice)
            Return Serie.Valores(Indice)
        End Function
    End Class

    Public Class WCPoints
        Private ReadOnly Serie As WCSeries
        Friend Sub New(ByVal Serie As WCSeries)
            Me.Serie = Serie
        End Sub
        Public ReadOnly Property Count() As Integer
            Get
                Return Serie.Valores.Length
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal Index As Integer) As WCPoint
            Get
                Return New WCPoint(Serie, Index)
            End Get
        End Property
    End Class

    Public Class WCSeries
        Friend ReadOnly Grafico As WCChart
        Friend Nombre As String
        Friend Valores As Object() = New Object() {}
        Friend Sub New(ByVal Grafico As WCChart)
            Me.Grafico = Grafico
        End Sub
        Public ReadOnly Property Points() As WCPoints
            Get
                Return New WCPoints(Me)
            End Get
        End Property
        Public Sub SetData(ByVal Dimension As Integer, ByVal DataSourceIndex As Integer, ByVal Data As Object)
            ' DataSourceIndex is ignored and only dimension 2 (values) is kept here; categories
            ' set on a series are dropped and just cause a redraw, unlike OWC, which gives that
            ' series those categories.
            If Dimension = 2 Then Valores = CType(Data, Array).Cast(Of Object).ToArray()
            Grafico.Cambio()
        End Sub
    End Class

    Public Class WCChart
        Private ReadOnly Espacio As AxOWC.AxChartSpace
        Private ReadOnly _Axes As WCAxis() = {New WCAxis, New WCAxis}
        Friend ReadOnly Series As New List(Of WCSeries)
        Friend Categorias As Object() = New Object() {}
        ''' <summary>
        ''' Type is only stored: Dibujar draws every chart as stacked columns whatever this holds,
        ''' where OWC draws the chart type set here.
        ''' </summary>
        Public Type As ChartChartTypeEnum
        Public HasTitle As Boolean
        Public HasLegend As Boolean
        Public ReadOnly Title As New WCTitle

        Friend Sub New(ByVal Espacio As AxOWC.AxChartSpace)
            Me.Espacio = Espacio
        End Sub

        ''' <summary>Axes(0) is the value axis, Axes(1) the category axis.</summary>
        Public ReadOnly Property Axes(ByVal Index As Integer) As WCAxis
            Get
                Return _Axes(Index)
            End Get
        End Property

        Public ReadOnly Property SeriesCollection(ByVal Index As Integer) As WCSeries
            Get
                While Series.Count <= Index
                    Series.Add(New WCSeries(Me))
                End While
                Return Series(Index)
            End Get
        End Property

        Friend Function Categoria(ByVal Indice As Integer) As Object
            If Indice < Categorias.Length Then Return Categorias(Indice)
            Return Indice + 1
        End Function

        ''' <summary>Series names make one series per name; categories are shared by all series.</summary>
        Public Sub SetData(ByVal Dimension As Integer, ByVal DataSourceIndex As Integer, ByVal Data As Object)
            ' DataSourceIndex is ignored, so Data is always read as a literal array, and anything
            ' that is not an array throws. OWC also reads bound data when the index is not
            ' chDataLiteral, and accepts literal data as tab-separated text.
            Dim Datos As Object() = CType(Data, Array).Cast(Of Object).ToArray()
            If Dimension = 0 Then
                For i As Integer = 0 To Datos.Length - 1
                    SeriesCollection(i).Nombre = If(Datos(i) Is Nothing, Nothing, Datos(i).ToString)
                Next
            ElseIf Dimension = 1 Then
                Categorias = Datos
            End If
            Cambio()
        End Sub

        Friend Sub Cambio()
            Espacio.Invalidate()
        End Sub

        ''' <summary>Title and legend, the value axis on the left, one bar per category, series stacked.</summary>
        Friend Sub Dibujar(ByVal g As Graphics, ByVal R As Rectangle)
            g.Clear(Color.White)
            Dim Arriba As Integer = R.Top + 10
            If HasTitle AndAlso Title.Caption IsNot Nothing Then
                Using f As New Font(Title.Font.Name, Title.Font.Size)
                    g.DrawString(Title.Caption, f, Brushes.Black, New RectangleF(R.Left, Arriba, R.Width, f.Height + 4), Centrado)
                    Arriba += f.Height + 8
                End Using
            End If
            Dim Letra As Font = SystemFonts.DefaultFont
            Dim Derecha As Integer = R.Right - 10
            Dim Colores As Brush() = {Brushes.SteelBlue, Brushes.IndianRed, Brushes.SeaGreen, Brushes.Goldenrod}
            If HasLegend Then
                Dim y As Integer = Arriba
                Dim Leyenda As Single = 0
                For Each s As WCSeries In Series
                    If s.Nombre IsNot Nothing Then Leyenda = Math.Max(Leyenda, g.MeasureString(s.Nombre, Letra).Width)
                Next
                Derecha = R.Right - CInt(Leyenda) - 34
                For i As Integer = 0 To Series.Count - 1
                    If Series(i).Nombre Is Nothing Then Continue For
                    g.FillRectangle(Colores(i Mod Colores.Length), Derecha + 10, y + 3, 10, 10)
                    g.DrawString(Series(i).Nombre, Letra, Brushes.Black, Derecha + 24, y)
                    y += Letra.Height + 4
                Next
            End If
            Dim Abajo As Integer = R.Bottom - 10
            If _Axes(1).HasTitle Then
                g.DrawString(_Axes(1).Title.Caption, Letra, Brushes.Black, New RectangleF(R.Left, Abajo - Letra.Height, Derecha - R.Left, Letra.Height + 2), Centrado)
                Abajo -= Letra.Height + 4
            End If
            Dim Izquierda As Integer = R.Left + 60
            If _Axes(0).HasTitle Then
                Dim estado = g.Save()
                g.TranslateTransform(R.Left + 4, (Arriba + Abajo) \ 2)
                g.RotateTransform(-90)
                g.DrawString(_Axes(0).Title.Caption, Letra, Brushes.Black, New RectangleF(-(Abajo - Arriba) \ 2, 0, Abajo - Arriba, Letra.Height + 2), Centrado)
                g.Restore(estado)
                Izquierda += Letra.Height
            End If
            Abajo -= Letra.Height * 3
            Dim n As Integer = Categorias.Length
            For Each s As WCSeries In Series
                n = Math.Max(n, s.Valores.Length)
            Next
            Dim Maximo As Double = 0
            For i As Integer = 0 To n - 1
                Maximo = Math.Max(Maximo, Suma(i, Series.Count))
            Next
            If Maximo <= 0 Then Maximo = 1
            Dim Paso As Double = Math.Pow(10, Math.Floor(Math.Log10(Maximo / 5)))
            If Maximo / Paso > 10 Then Paso *= 2
            Maximo = Math.Ceiling(Maximo / Paso) * Paso
            Dim Alto As Integer = Abajo - Arriba
            Dim v As Double = 0
            While v <= Maximo + Paso / 2
                Dim y As Integer = Abajo - CInt(v / Maximo * Alto)
                g.DrawLine(Pens.LightGray, Izquierda, y, Derecha, y)
                g.DrawString(v.ToString("G4"), Letra, Brushes.Black, New RectangleF(R.Left, y - Letra.Height \ 2, Izquierda - R.Left - 4, Letra.Height), ADerecha)
                v += Paso
            End While
            g.DrawLine(Pens.Black, Izquierda, Arriba, Izquierda, Abajo)
            g.DrawLine(Pens.Black, Izquierda, Abajo, Derecha, Abajo)
            If n = 0 Then Return
            Dim Ancho As Single = CSng(Derecha - Izquierda) / n
            For i As Integer = 0 To n - 1
                Dim x As Single = Izquierda + i * Ancho
                For j As Integer = 0 To Series.Count - 1
                    Dim Base As Double = Suma(i, j)
                    Dim Tope As Double = Suma(i, j + 1)
                    If Tope = Base Then Continue For
                    Dim y1 As Single = CSng(Abajo - Tope / Maximo * Alto), y0 As Single = CSng(Abajo - Base / Maximo * Alto)
                    g.FillRectangle(Colores(j Mod Colores.Length), x + Ancho * 0.1F, y1, Ancho * 0.8F, y0 - y1)
                Next
                Dim estado = g.Save()
                g.TranslateTransform(x + Ancho / 2, Abajo + 2)
                g.RotateTransform(-45)
                Dim Texto As String = String.Format("{0:G4}", Categoria(i))
                g.DrawString(Texto, Letra, Brushes.Black, -g.MeasureString(Texto, Letra).Width, 0)
                g.Restore(estado)
            Next
        End Sub

        ''' <summary>The sum of the first Hasta series' values at a category (non-numbers count 0).</summary>
        Private Function Suma(ByVal Indice As Integer, ByVal Hasta As Integer) As Double
            Dim s As Double = 0
            For j As Integer = 0 To Hasta - 1
                Dim Valores As Object() = Series(j).Valores
                If Indice < Valores.Length AndAlso IsNumeric(Valores(Indice)) Then s += CDbl(Valores(Indice))
            Next
            Return s
        End Function

        Private Shared ReadOnly Centrado As New StringFormat With {.Alignment = StringAlignment.Center}
        Private Shared ReadOnly ADerecha As New StringFormat With {.Alignment = StringAlignment.Far}
    End Class

    Public Class WCCharts
        Private ReadOnly Espacio As AxOWC.AxChartSpace
        Friend ReadOnly Lista As New List(Of WCChart)
        Friend Sub New(ByVal Espacio As AxOWC.AxChartSpace)
            Me.Espacio = Espacio
        End Sub
        Public Function Add(ByVal Index As Integer) As WCChart
            Dim c As New WCChart(Espacio)
            Lista.Insert(Math.Min(Math.Max(Index, 0), Lista.Count), c)
            Espacio.Invalidate()
            Return c
        End Function
    End Class

End Namespace

Namespace Global.AxOWC

    ''' <summary>The chart space control: holds the charts and draws the first one.</summary>
    Public Class AxChartSpace
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _Charts As OWC.WCCharts
        Private ReadOnly _Constants As New OWC.ChartConstants

        Public Sub New()
            _Charts = New OWC.WCCharts(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property DataSource() As Object
        ''' <summary>
        ''' OcxState is only kept. Unlike an AxHost, this control applies none of the saved state to
        ''' the chart space.
        ''' </summary>
        Public Property OcxState() As AxHost.State

        Public ReadOnly Property Charts() As OWC.WCCharts
            Get
                Return _Charts
            End Get
        End Property

        Public ReadOnly Property Constants() As Object
            Get
                Return _Constants
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dibujar(e.Graphics, ClientRectangle)
        End Sub

        Private Sub Dibujar(ByVal g As Graphics, ByVal R As Rectangle)
            If _Charts.Lista.Count = 0 Then
                g.Clear(Color.White)
            Else
                ' Only the first chart in the list is drawn, whether on screen or through
                ' ExportPicture; OWC lays out every chart the chart space holds.
                _Charts.Lista(0).Dibujar(g, R)
            End If
        End Sub

        ''' <summary>Writes the chart, drawn at Width x Height, to FileName in the format FilterName names.</summary>
        Public Sub ExportPicture(ByVal FileName As String, ByVal FilterName As String, ByVal Width As Integer, ByVal Height As Integer)
            Dim Formato As ImageFormat = ImageFormat.Gif
            Select Case LCase(FilterName)
                Case "png" : Formato = ImageFormat.Png
                Case "jpg", "jpeg" : Formato = ImageFormat.Jpeg
                Case "bmp" : Formato = ImageFormat.Bmp
            End Select
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g As Graphics = Graphics.FromImage(bmp)
                    Dibujar(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                End Using
                bmp.Save(FileName, Formato)
            End Using
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
