' Extends the image region with text labels painted over the image, each placed at a fraction of
' the region's width and height. Label holds one label's text, colours, relative position and
' frame flag, and ColeccionDeLabels is a list that accepts only Label objects. Imprimir lets the
' base class draw the image and frame first, then paints the labels on top in collection order, so
' later labels cover earlier ones where they overlap. A label too big for the region in either
' direction is skipped rather than cut.
Option Strict On
Option Explicit On 

Public Class RegionImagenConLabels
    Inherits RegionImagen

    Private _Labels As New ColeccionDeLabels

    ''' <summary>
    ''' One caption whose PosicionRelativa is read as fractions of the region size, so (0.5, 0.5)
    ''' places its top-left corner at the region's centre before clamping.
    ''' </summary>
    Public Class Label
        Private _ColorFondo As Color = Color.White
        Private _ColorTexto As Color = Color.Black
        Private _ColorRecuadro As Color = Color.Black
        Private _Texto As String
        Private _PosicionRelativa As New PointF
        Private _DibujarMarco As Boolean = True

        Public Property ColorFondo() As Color
            Get
                Return _ColorFondo
            End Get
            Set(ByVal Value As Color)
                _ColorFondo = Value
            End Set
        End Property
        Public Property ColorTexto() As Color
            Get
                Return _ColorTexto
            End Get
            Set(ByVal Value As Color)
                _ColorTexto = Value
            End Set
        End Property
        Public Property ColorRecuadro() As Color
            Get
                Return _ColorRecuadro
            End Get
            Set(ByVal Value As Color)
                _ColorRecuadro = Value
            End Set
        End Property
        Public Property Texto() As String
            Get
                Return _Texto
            End Get
            Set(ByVal Value As String)
                _Texto = Value
            End Set
        End Property
        Public Property PosicionRelativa() As PointF
            Get
                Return _PosicionRelativa
            End Get
            Set(ByVal Value As PointF)
                _PosicionRelativa = Value
            End Set
        End Property
        Public Property DibujarMarco() As Boolean
            Get
                Return _DibujarMarco
            End Get
            Set(ByVal Value As Boolean)
                _DibujarMarco = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Typed list over CollectionBase whose On* overrides reject anything that is not a Label,
    ''' Nothing included, with an ArgumentException before the list changes.
    ''' </summary>
    Public Class ColeccionDeLabels
        Inherits CollectionBase

        Public Default Property Item(ByVal index As Int32) As RegionImagenConLabels.Label
            Get
                Return CType(Me.List(index), RegionImagenConLabels.Label)
            End Get
            Set(ByVal Value As RegionImagenConLabels.Label)
                Me.List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As RegionImagenConLabels.Label) As Int32
            Return (Me.List.Add(value))
        End Function

        Public Function IndexOf(ByVal value As RegionImagenConLabels.Label) As Int32
            Return (Me.List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Int32, ByVal value As RegionImagenConLabels.Label)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As Label)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As Label) As Boolean
            Return (Me.List.Contains(value))
        End Function

        Protected Overrides Sub OnInsert(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is RegionImagenConLabels.Label Then
                Throw New ArgumentException("Insert: value must be of type Label.", "value")
            End If
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is RegionImagenConLabels.Label Then
                Throw New ArgumentException("Remove: value must be of type Label.", "value")
            End If
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Int32, ByVal oldValue As Object, ByVal newValue As Object)
            If Not TypeOf newValue Is RegionImagenConLabels.Label Then
                Throw New ArgumentException("Set: value must be of type Label.", "value")
            End If
        End Sub

        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not TypeOf value Is RegionImagenConLabels.Label Then
                Throw New ArgumentException("Validate: value must be of type Label.", "value")
            End If
        End Sub
    End Class

    'Propiedades Públicas
    ReadOnly Property Labels() As RegionImagenConLabels.ColeccionDeLabels
        Get
            Return _Labels
        End Get
    End Property

    ''' <summary>
    ''' One font shared by all labels of this region; it drives both the fit check and the
    ''' placement, so changing it changes both.
    ''' </summary>
    Private Flabel As New Font("Arial", 8, FontStyle.Regular)

    'Métodos
    Public Overrides Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer)
        Dim L As RegionImagenConLabels.Label

        ' The base returns silently on other pages, so the page check is repeated here to keep
        ' labels off those pages. When Imagen is Nothing, the base returns before setting the
        ' clip, yet the labels are still drawn.
        MyBase.Imprimir(G, Pagina)
        If Me.Pagina <> Pagina Then Exit Sub

        For Each L In Labels
            ImprimirLabel(G, L)
        Next

    End Sub

    Private Sub ImprimirLabel(ByVal G As Graphics, ByVal L As Label)
        Dim x, y As Int32, r As Rectangle, s As SizeF

        '--Calculamos el tamaño necesario para el label (en el objetivo)
        s = G.MeasureString(L.Texto, Flabel)

        '--Vemos si cabe
        If s.Height > RegionDeImpresion.Height Or s.Width > RegionDeImpresion.Width Then
            ' A label larger than the region in either dimension is dropped rather than drawn
            ' partly.
            Exit Sub
        End If

        '----Calculamos las coordenadas
        x = CInt(RegionDeImpresion.Width * L.PosicionRelativa.X)
        y = CInt(RegionDeImpresion.Height * L.PosicionRelativa.Y)

        ' The relative position is scaled to the region, clamped so the label ends inside it, then
        ' shifted to page coordinates. For example, a region at (50,100) sized 200x100 with a
        ' 40x12 label at (0.9, 0.5): x = 180 is clamped to 160 and becomes 210, while y = 50 stays
        ' and becomes 150.
        x = CInt(Math.Min(x, RegionDeImpresion.Width - s.Width) + RegionDeImpresion.X)
        y = CInt(Math.Min(y, RegionDeImpresion.Height - s.Height) + RegionDeImpresion.Y)

        r = New Rectangle(x, y, CInt(s.Width), CInt(s.Height))

        ' The background is filled before the text so the text stays visible over the image, and
        ' the frame is drawn last over both.
        Using bFondo As New SolidBrush(L.ColorFondo)
            G.FillRectangle(bFondo, r)
        End Using
        Using bTexto As New SolidBrush(L.ColorTexto)
            G.DrawString(L.Texto, Flabel, bTexto, x, y)
        End Using
        If L.DibujarMarco Then
            Using pMarco As New Pen(L.ColorRecuadro)
                G.DrawRectangle(pMarco, r)
            End Using
        End If

    End Sub

End Class
