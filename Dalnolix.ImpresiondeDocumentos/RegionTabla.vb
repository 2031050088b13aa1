' Prints a grid of cells inside a rectangle. Cells are placed by 1-based row and column with
' spans; every row is AltoFila high, and the rectangle's width is split evenly into
' CantidadColumnas columns. GetSize reports the height the lowest cell needs. Imprimir reads
' RegionDeImpresion and Pagina, which must be set first, and moves each cell into that rectangle.
' It draws only the cells that fit wholly inside it. A cell paints its background, shortened text
' and borders, or hands its rectangle to a nested I_Region.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class RegionTabla
    Implements I_Region

    Private _Pagina As Integer
    ''' <summary>
    ''' Target rectangle in page coordinates; its origin offsets every cell and its width fixes the
    ''' column width.
    ''' </summary>
    Private _R As RectangleF
    Private _Celdas As New ColeccionDeCeldas
    Private _AltoFila As Integer = 15
    Private _CantidadColumnas As Integer = 20
    Private _DejarEspacio As Boolean = True

    ''' <summary>
    ''' Height is the largest Celda.GetBottom, and width is always the maximum width; G is not used.
    ''' An empty table gives height 0. A table taller than TamañoMaximo.Height also gives 0, not a
    ''' clipped height.
    ''' </summary>
    Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
        Dim nAlto As Integer
        For Each C As Celda In Celdas
            nAlto = Math.Max(C.GetBottom(AltoFila), nAlto)
        Next
        If nAlto > TamañoMaximo.Height Then
            Return New Size(TamañoMaximo.Width, 0)
        End If
        Return New Size(TamañoMaximo.Width, nAlto)
    End Function

    ''' <summary>
    ''' Column width is _R.Width / _CantidadColumnas, e.g. 400 / 20 = 20. A cell at column 3
    ''' spanning 2 columns then starts at _R.X + 40 and is 40 wide.
    ''' </summary>
    Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
        If Pagina <> Me.Pagina Then Exit Sub
        Dim R As RectangleF
        ' Celda.Imprimir replaces this clip with each cell's own rectangle. The clip left on G is
        ' therefore the last drawn cell's, or this one if no cell was drawn.
        Dim Reg As New Region(_R)
        G.Clip = Reg
        Reg.Dispose()
        For Each C As Celda In Me.Celdas
            R = C.GetRectangle(_R.Width / _CantidadColumnas, _AltoFila)
            R.X += _R.X
            R.Y += _R.Y
            ' A cell is drawn only if it lies wholly inside _R. Cell edges are rounded inward and
            ' table edges outward, which tolerates sub-unit overshoot from fractional column
            ' widths. Cells past the right or bottom edge, or at row 0, are skipped rather than
            ' clipped.
            If Math.Ceiling(R.Top) >= Math.Floor(_R.Top) And _
                Math.Floor(R.Bottom) <= Math.Ceiling(_R.Bottom) And _
                    Math.Ceiling(R.Left) >= Math.Floor(_R.Left) And _
                        Math.Floor(R.Right) <= Math.Ceiling(_R.Right) Then
                C.Imprimir(G, R)
            End If
        Next
    End Sub

    Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
        Get
            Return _DejarEspacio
        End Get
        Set(ByVal Value As Boolean)
            _DejarEspacio = Value
        End Set
    End Property

    Public Property Pagina() As Integer Implements I_Region.Pagina
        Get
            Return _Pagina
        End Get
        Set(ByVal Value As Integer)
            _Pagina = Value
        End Set
    End Property

    Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
        Get
            Return _R
        End Get
        Set(ByVal Value As System.Drawing.RectangleF)
            _R = Value
        End Set
    End Property

    ''' <summary>
    ''' The live collection: cells added here are read on every GetSize and Imprimir call.
    ''' </summary>
    Public ReadOnly Property Celdas() As ColeccionDeCeldas
        Get
            Return _Celdas
        End Get
    End Property

    Public Property CantidadColumnas() As Integer
        Get
            Return _CantidadColumnas
        End Get
        Set(ByVal Value As Integer)
            _CantidadColumnas = Value
        End Set
    End Property

    Public Property AltoFila() As Integer
        Get
            Return _AltoFila
        End Get
        Set(ByVal Value As Integer)
            _AltoFila = Value
        End Set
    End Property

    ''' <summary>
    ''' One grid cell: its position and span in row and column units, colors, font, alignment and
    ''' borders. It can instead hold a nested I_Region, which is drawn in place of its own
    ''' background and text.
    ''' </summary>
    Class Celda
        Private _Texto As String, _ColorFondo As Color = Color.White, _ColorTexto As Color = Color.Black
        ''' <summary>
        ''' Rows and columns are 1-based, so row 1 and column 1 start at the table's top-left
        ''' corner.
        ''' </summary>
        Private _FilaInicial As Integer = 1, _CantidadFilas As Integer = 1
        Private _ColumnaInicial As Integer = 1, _CantidadColumnas As Integer = 1
        Private _Bordes As New Bordes
        Private _Alineacion As Alineacion = Alineacion.Centrado
        Private _Fuente As New Font("arial", 8)
        Private _Region As I_Region = Nothing

        Public Property Texto() As String
            Get
                Return _Texto
            End Get
            Set(ByVal Value As String)
                _Texto = Value
            End Set
        End Property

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

        ''' <summary>
        ''' Negative values are ignored. 0 is accepted, which places the cell one row above the
        ''' table, and Imprimir's containment test then skips it.
        ''' </summary>
        Public Property FilaInicial() As Integer
            Get
                Return _FilaInicial
            End Get
            Set(ByVal Value As Integer)
                If Value >= 0 Then
                    _FilaInicial = Value
                End If
            End Set
        End Property

        Public Property CantidadFilas() As Integer
            Get
                Return _CantidadFilas
            End Get
            Set(ByVal Value As Integer)
                ' Non-positive span values are ignored; the start column below likewise accepts
                ' only 1 or more.
                If Value > 0 Then
                    _CantidadFilas = Value
                End If
            End Set
        End Property

        Public Property ColumnaInicial() As Integer
            Get
                Return _ColumnaInicial
            End Get
            Set(ByVal Value As Integer)
                If Value > 0 Then
                    _ColumnaInicial = Value
                End If
            End Set
        End Property

        Public Property CantidadColumnas() As Integer
            Get
                Return _CantidadColumnas
            End Get
            Set(ByVal Value As Integer)
                _CantidadColumnas = Value
            End Set
        End Property

        Public ReadOnly Property Bordes() As Bordes
            Get
                Return _Bordes
            End Get
        End Property

        Public Property Alineacion() As Alineacion
            Get
                Return _Alineacion
            End Get
            Set(ByVal Value As Alineacion)
                _Alineacion = Value
            End Set
        End Property

        Public Property Fuente() As Font
            Get
                Return _Fuente
            End Get
            Set(ByVal Value As Font)
                _Fuente = Value
            End Set
        End Property

        ''' <summary>
        ''' When set, the nested region's Pagina and RegionDeImpresion are overwritten on every
        ''' print.
        ''' </summary>
        Public Property Region() As I_Region
            Get
                Return _Region
            End Get
            Set(ByVal Value As I_Region)
                _Region = Value
            End Set
        End Property

        ''' <summary>
        ''' Assigns fields directly, so the setters' range checks do not apply.
        ''' </summary>
        Sub New(ByVal Texto As String, ByVal FilaInicial As Integer, ByVal CantidadFilas As Integer, ByVal ColumnaInicial As Integer, ByVal CantidadColumnas As Integer)
            _Texto = Texto
            _FilaInicial = FilaInicial
            _CantidadFilas = CantidadFilas
            _ColumnaInicial = ColumnaInicial
            _CantidadColumnas = CantidadColumnas
        End Sub

        Sub New()

        End Sub

        ''' <summary>
        ''' Bottom edge relative to the table top, e.g. FilaInicial 2, CantidadFilas 3 and AltoFila
        ''' 15 give (3+2-1)*15 = 60.
        ''' </summary>
        Friend Function GetBottom(ByVal AltoFila As Integer) As Integer
            Return (_CantidadFilas + _FilaInicial - 1) * AltoFila
        End Function

        ''' <summary>
        ''' Rectangle relative to the table origin, e.g. row 2, column 3, spans 1 and 2, column
        ''' width 20 and AltoFila 15 give X 40, Y 15, width 40 and height 15.
        ''' </summary>
        Friend Function GetRectangle(ByVal AnchoColumna As Single, ByVal AltoFila As Integer) As RectangleF
            Dim Y As Single = (_FilaInicial - 1) * AltoFila
            Dim X As Single = (_ColumnaInicial - 1) * AnchoColumna
            Dim Alto As Single = _CantidadFilas * AltoFila
            Dim Ancho As Single = _CantidadColumnas * AnchoColumna
            Return New RectangleF(X, Y, Ancho, Alto)
        End Function

        ''' <summary>
        ''' Clips to R, then draws the content, then the borders on top of it. Parts of a thick
        ''' border stroke that fall outside R are cut off by the clip.
        ''' </summary>
        Friend Sub Imprimir(ByVal G As Graphics, ByVal R As RectangleF)
            Dim Reg As New Region(R)
            G.Clip = Reg
            Reg.Dispose()
            If Me.Region Is Nothing Then
                Using Fondo As New SolidBrush(_ColorFondo)
                    G.FillRectangle(Fondo, R)
                End Using
                ' VB treats Nothing as equal to an empty string here, so both skip the text.
                If Me._Texto <> Nothing Then
                    Dim Texto As String = GetTextoAImprimir(G, Me._Texto, Me._Fuente, R)
                    ' X is an Integer, so the position is rounded to a whole unit. If the
                    ' alignment matches no case, X stays 0, an absolute page position.
                    Dim X As Integer
                    Dim SF As SizeF = G.MeasureString(Texto, Me._Fuente)
                    Select Case Me._Alineacion
                        Case Alineacion.Centrado
                            ' E.g. R.X 100, R.Width 60 and text width 30 give X = 115.
                            X = R.X + (R.Width - SF.Width) / 2
                        Case Alineacion.Derecha
                            X = R.Right - SF.Width
                        Case Alineacion.Izquierda
                            X = R.X
                    End Select
                    Using Pincel As New SolidBrush(Me._ColorTexto)
                        G.DrawString(Texto, Me._Fuente, Pincel, X, R.Y + (R.Height - SF.Height) / 2)
                    End Using
                End If
            Else
                ' Page 1 is forced so that the nested region's own page check passes and it draws
                ' inside this cell.
                Me.Region.Pagina = 1
                Me.Region.RegionDeImpresion = R
                Me.Region.Imprimir(G, 1)
            End If
            ' Borders draw right, bottom, left, top; where they meet, the later ones paint over
            ' the earlier ones.
            Dim B As Borde
            B = _Bordes.Derecho
            If B.Dibujar Then
                Using P As New Pen(B.Color, B.Grosor)
                    G.DrawLine(P, R.Right, R.Top, R.Right, R.Bottom)
                End Using
            End If
            B = _Bordes.Inferior
            If B.Dibujar Then
                Using P As New Pen(B.Color, B.Grosor)
                    G.DrawLine(P, R.Left, R.Bottom, R.Right, R.Bottom)
                End Using
            End If
            B = _Bordes.Izquierdo
            If B.Dibujar Then
                Using P As New Pen(B.Color, B.Grosor)
                    G.DrawLine(P, R.Left, R.Top, R.Left, R.Bottom)
                End Using
            End If
            B = _Bordes.Superior
            If B.Dibujar Then
                Using P As New Pen(B.Color, B.Grosor)
                    G.DrawLine(P, R.Left, R.Top, R.Right, R.Top)
                End Using
            End If

        End Sub

        ''' <summary>
        ''' Returns the text unchanged if it fits strictly inside R. Otherwise it tries prefixes
        ''' from longest to shortest, and the first that fits goes to AgregarPuntos. If none fits,
        ''' for instance because the font is taller than the cell, the result is "...". Each attempt
        ''' costs one MeasureString call.
        ''' </summary>
        Private Function GetTextoAImprimir(ByVal G As Graphics, ByVal S As String, ByVal F As Font, ByVal R As RectangleF) As String
            Dim SF As SizeF = G.MeasureString(S, F)
            Dim Texto As String
            If SF.Width < R.Width And SF.Height < R.Height Then
                Return S
            End If
            For J As Integer = S.Length - 1 To 1 Step -1
                Texto = S.Substring(0, J)
                SF = G.MeasureString(Texto, F)
                If SF.Width < R.Width And SF.Height < R.Height Then
                    Return AgregarPuntos(Texto)
                End If
            Next
            Return "..."
        End Function

        ''' <summary>
        ''' Keeps the length by replacing the last three characters, e.g. "Importe to" becomes
        ''' "Importe...". Strings of three characters or fewer become "...".
        ''' </summary>
        Private Function AgregarPuntos(ByVal S As String) As String
            If S.Length > 3 Then
                Return S.Substring(0, S.Length - 3) & "..."
            Else
                Return "..."
            End If
        End Function

    End Class

    ''' <summary>
    ''' One cell edge. Defaults are black, width 1 and drawn; the two-argument constructor also
    ''' leaves it drawn.
    ''' </summary>
    Class Borde
        Private _Color As Color = Color.Black
        Private _Grosor As Integer = 1
        Private _Dibujar As Boolean = True

        Public Sub New()

        End Sub

        Public Sub New(ByVal Grosor As Integer, ByVal Color As Color)
            _Color = Color
            _Grosor = Grosor
        End Sub

        Public Property Color() As Color
            Get
                Return _Color
            End Get
            Set(ByVal Value As Color)
                _Color = Value
            End Set
        End Property

        Public Property Grosor() As Integer
            Get
                Return _Grosor
            End Get
            Set(ByVal Value As Integer)
                _Grosor = Value
            End Set
        End Property

        Public Property Dibujar() As Boolean
            Get
                Return _Dibujar
            End Get
            Set(ByVal Value As Boolean)
                _Dibujar = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Each side has its own Borde instance. Setting a side to Nothing makes Celda.Imprimir fail
    ''' when it reads Dibujar.
    ''' </summary>
    Class Bordes
        Private _Izquierdo As New Borde
        Private _Derecho As New Borde
        Private _Superior As New Borde
        Private _Inferior As New Borde
        Public Property Izquierdo() As Borde
            Get
                Return _Izquierdo
            End Get
            Set(ByVal Value As Borde)
                _Izquierdo = Value
            End Set
        End Property

        Public Property Derecho() As Borde
            Get
                Return _Derecho
            End Get
            Set(ByVal Value As Borde)
                _Derecho = Value
            End Set
        End Property

        Public Property Superior() As Borde
            Get
                Return _Superior
            End Get
            Set(ByVal Value As Borde)
                _Superior = Value
            End Set
        End Property

        Public Property Inferior() As Borde
            Get
                Return _Inferior
            End Get
            Set(ByVal Value As Borde)
                _Inferior = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A collection that accepts only Celda. Adding, inserting, setting or removing anything else,
    ''' including Nothing, raises ArgumentException from these hooks.
    ''' </summary>
    Class ColeccionDeCeldas
        Inherits CollectionBase

        Public Sub New()

        End Sub

        Public Default Property Item(ByVal index As Integer) As Celda
            Get
                Return CType(Me.List(index), Celda)
            End Get
            Set(ByVal Value As Celda)
                Me.List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As Celda) As Integer
            Return Me.List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As Celda) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As Celda)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As Celda)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As Celda) As Boolean
            Return Me.List.Contains(value)
        End Function

        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
            If Not TypeOf value Is Celda Then
                Throw New ArgumentException("Insert: value must be of type Celda.", "value")
            End If
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
            If Not TypeOf value Is Celda Then
                Throw New ArgumentException("Remove: value must be of type Celda.", "value")
            End If
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
            If Not TypeOf newValue Is Celda Then
                Throw New ArgumentException("Set: value must be of type Celda.", "value")
            End If
        End Sub

        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not TypeOf value Is Celda Then
                Throw New ArgumentException("Validate: value must be of type Celda.", "value")
            End If
        End Sub

    End Class
    Enum Alineacion
        Centrado
        Izquierda
        Derecha
    End Enum
End Class
