' Prints a table made of an optional centred title, a grey header band with column titles, and one
' zebra-striped row per PrintItem whose SubItems fill the columns by position. Each Columna stores
' a title and a relative weight. At print time a column gets a share of the region width
' proportional to that weight, computed the same way for the header and for every row so cells
' line up under their titles. GetSize gives a fixed-height estimate from the item count, while
' Imprimir draws into RegionDeImpresion on the matching Pagina, clipped to it. Text wider than its
' cell is shortened and ended with "...".
Option Strict On
Option Explicit On 

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class RegionLista
    Implements I_Region
    Implements ICloneable

    'Private const
    Const ITEM_HEIGHT As Int32 = 16
    ''' <summary>
    ''' These fixed heights, in the Graphics' units, feed both GetSize and the layout in Imprimir
    ''' and ImprimirItems, so changing one alters the size estimate and the drawn bands alike.
    ''' </summary>
    Const HEADER_HEIGHT As Int32 = 20
    Const TITULO_HEIGHT As Int32 = 20

    ''' <summary>
    ''' One table row; its SubItems are matched to columns by position.
    ''' </summary>
    Public Class PrintItem
        Private m_SubPrintItems As ColeccionDeSubPrintItems = New ColeccionDeSubPrintItems

        Public ReadOnly Property SubItems() As ColeccionDeSubPrintItems
            Get
                Return Me.m_SubPrintItems
            End Get
        End Property

    End Class

    Public Class SubPrintItem
        Private m_Texto As String

        Public Sub New(ByVal Texto As String)
            m_Texto = Texto
        End Sub


        Public Property Texto() As String
            Get
                Return Me.m_Texto
            End Get
            Set(ByVal Value As String)
                Me.m_Texto = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnchoRelativo is a weight, not a width: a column's share of the region is its weight divided
    ''' by the sum of all weights.
    ''' </summary>
    Public Class Columna
        Private m_Titulo As String
        Private m_Ancho As Int32

        Public Sub New(ByVal Titulo As String, ByVal AnchoRelativo As Int32)
            m_Ancho = AnchoRelativo
            m_Titulo = Titulo
        End Sub
        Public Property Titulo() As String
            Get
                Return Me.m_Titulo
            End Get
            Set(ByVal Value As String)
                Me.m_Titulo = Value
            End Set
        End Property
        Public Property AnchoRelativo() As Int32
            Get
                Return Me.m_Ancho
            End Get
            Set(ByVal Value As Int32)
                Me.m_Ancho = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Typed list over CollectionBase; like the other two collections here, its On* overrides throw
    ''' ArgumentException for a value of the wrong type, Nothing included.
    ''' </summary>
    Public Class ColeccionDeColumnas
        Inherits CollectionBase

        Public Default Property Item(ByVal index As Int32) As RegionLista.Columna
            Get
                Return CType(Me.List(index), RegionLista.Columna)
            End Get
            Set(ByVal Value As RegionLista.Columna)
                Me.List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As Columna) As Int32
            Return Me.List.Add(value)
        End Function
        Public Function Add(ByVal Titulo As String, ByVal AnchoRelativo As Int32) As Int32
            Return Me.List.Add(New Columna(Titulo, AnchoRelativo))
        End Function

        Public Function IndexOf(ByVal value As Columna) As Int32
            Return (Me.List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Int32, ByVal value As RegionLista.Columna)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As Columna)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As Columna) As Boolean
            Return (Me.List.Contains(value))
        End Function

        Protected Overrides Sub OnInsert(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is Columna Then
                Throw New ArgumentException("Insert: value must be of type Columna.", "value")
            End If
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is Columna Then
                Throw New ArgumentException("Remove: value must be of type Columna.", "value")
            End If
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Int32, ByVal oldValue As Object, ByVal newValue As Object)
            If Not TypeOf newValue Is Columna Then
                Throw New ArgumentException("Set: value must be of type Columna.", "value")
            End If
        End Sub

        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not TypeOf value Is RegionLista.Columna Then
                Throw New ArgumentException("Validate: value must be of type Columna.", "value")
            End If
        End Sub

    End Class

    Public Class ColeccionDePrintItems
        Inherits CollectionBase

        Public Default Property Item(ByVal index As Int32) As RegionLista.PrintItem
            Get
                Return CType(Me.List(index), RegionLista.PrintItem)
            End Get
            Set(ByVal Value As RegionLista.PrintItem)
                Me.List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As RegionLista.PrintItem) As Int32
            Return (Me.List.Add(value))
        End Function

        Public Function IndexOf(ByVal value As RegionLista.PrintItem) As Int32
            Return (Me.List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Int32, ByVal value As RegionLista.PrintItem)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As RegionLista.PrintItem)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As RegionLista.PrintItem) As Boolean
            Return (Me.List.Contains(value))
        End Function

        Protected Overrides Sub OnInsert(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is RegionLista.PrintItem Then
                Throw New ArgumentException("Insert: value must be of type PrintItem.", "value")
            End If
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is RegionLista.PrintItem Then
                Throw New ArgumentException("Remove: value must be of type PrintItem.", "value")
            End If
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Int32, ByVal oldValue As Object, ByVal newValue As Object)
            If Not TypeOf newValue Is RegionLista.PrintItem Then
                Throw New ArgumentException("Set: value must be of type PrintItem.", "value")
            End If
        End Sub

        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not TypeOf value Is RegionLista.PrintItem Then
                Throw New ArgumentException("Validate: value must be of type PrintItem.", "value")
            End If
        End Sub
    End Class

    Public Class ColeccionDeSubPrintItems
        Inherits CollectionBase

        Public Default Property Item(ByVal index As Int32) As RegionLista.SubPrintItem
            Get
                Return CType(Me.List(index), RegionLista.SubPrintItem)
            End Get
            Set(ByVal Value As RegionLista.SubPrintItem)
                Me.List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As RegionLista.SubPrintItem) As Int32
            Return (Me.List.Add(value))
        End Function
        Public Function Add(ByVal Texto As String) As Int32
            Return (Me.List.Add(New SubPrintItem(Texto)))
        End Function

        Public Function IndexOf(ByVal value As RegionLista.SubPrintItem) As Int32
            Return (Me.List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Int32, ByVal value As RegionLista.SubPrintItem)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As RegionLista.SubPrintItem)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As RegionLista.SubPrintItem) As Boolean
            Return (Me.List.Contains(value))
        End Function

        Protected Overrides Sub OnInsert(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is RegionLista.SubPrintItem Then
                Throw New ArgumentException("Insert: value must be of type SubPrintItem.", "value")
            End If
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Int32, ByVal value As Object)
            If Not TypeOf value Is RegionLista.SubPrintItem Then
                Throw New ArgumentException("Remove: value must be of type SubPrintItem.", "value")
            End If
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Int32, ByVal oldValue As Object, ByVal newValue As Object)
            If Not TypeOf newValue Is RegionLista.SubPrintItem Then
                Throw New ArgumentException("Set: value must be of type SubPrintItem.", "value")
            End If
        End Sub

        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not TypeOf value Is RegionLista.SubPrintItem Then
                Throw New ArgumentException("Validate: value must be of type SubPrintItem.", "value")
            End If
        End Sub

    End Class

    'Private fields
    Private Pincel As New SolidBrush(Color.Black)
    ''' <summary>
    ''' Brushes and fonts are created once per instance and reused by every print, and a Clone
    ''' shares them with the original.
    ''' </summary>
    Private PincelTitulo As New SolidBrush(Color.FromArgb(208, 208, 208))
    Private PincelBlanco As New SolidBrush(Color.White)
    Private PincelGris As New SolidBrush(Color.FromArgb(224, 224, 224))
    Private ftitulo As New Font("Arial", 10, FontStyle.Underline)
    Private fheader As New Font("Arial", 8, FontStyle.Bold)
    Private fitem As New Font("Arial", 6, FontStyle.Regular)


    'Propiedades privadas
    Private _PrintItems As New ColeccionDePrintItems
    Private _Columnas As New ColeccionDeColumnas
    ''' <summary>
    ''' The default title means a new list prints with a title band unless Titulo is set to Nothing.
    ''' </summary>
    Private _Titulo As String = "Mi Lista"
    Private _Pagina As Integer
    Private _DejarEspacio As Boolean = True
    Private _R As RectangleF


    ''' <summary>
    ''' Width always takes the whole allowed width, and height is header plus one row per item plus
    ''' the title band when there is a title. For example, 5 items with a title give 20 + 5 * 16 +
    ''' 20 = 120. TamañoMaximo.Height is not consulted.
    ''' </summary>
    Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
        Dim alto As Size

        'Valor por defecto
        alto = New Size
        alto.Width = TamañoMaximo.Width
        alto.Height = HEADER_HEIGHT + ITEM_HEIGHT * _PrintItems.Count
        If Titulo <> Nothing Then alto.Height += TITULO_HEIGHT

        Return alto
    End Function

    Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir

        ' Only the region's own page is drawn, and clipping to _R hides rows that run past the
        ' region's height.
        If Pagina <> Me.Pagina Then Exit Sub
        Dim r As New Region(_R)
        G.Clip = r
        r.Dispose()
        ' The header band is TITULO_HEIGHT tall, which has the same value as the HEADER_HEIGHT
        ' counted in GetSize, so the estimate and the drawn layout agree.
        If Titulo = Nothing Then
            Dim HeaderRect As System.Drawing.Rectangle

            HeaderRect = New Rectangle(CType(_R.X, Integer), CType(_R.Y, Integer), CType(_R.Width, Integer), TITULO_HEIGHT)
            Dim ItemsRect As System.Drawing.Rectangle = New Rectangle(CType(_R.X, Integer), CType(_R.Y + TITULO_HEIGHT, Integer), CType(_R.Width, Integer), CType(_R.Height - TITULO_HEIGHT, Integer))

            ImprimirHeathers(G, HeaderRect)
            ImprimirItems(G, ItemsRect)

        Else
            ' With a title the bands stack as title, header, then rows, each band 20 high, so the
            ' rows begin 40 below _R.Y.
            Dim Titulo As Rectangle = New Rectangle(CType(_R.X, Integer), CType(_R.Y, Integer), CType(_R.Width, Integer), TITULO_HEIGHT)
            Dim HeaderRect As System.Drawing.Rectangle = New Rectangle(CType(_R.X, Integer), CType(_R.Y + TITULO_HEIGHT, Integer), CType(_R.Width, Integer), TITULO_HEIGHT)
            Dim ItemsRect As System.Drawing.Rectangle = New Rectangle(CType(_R.X, Integer), CType(_R.Y + TITULO_HEIGHT + TITULO_HEIGHT, Integer), CType(_R.Width, Integer), CType(_R.Height - TITULO_HEIGHT - TITULO_HEIGHT, Integer))

            ImprimirHeathers(G, HeaderRect)
            ImprimirItems(G, ItemsRect)
            ImprimirTitulo(G, Titulo)

        End If
    End Sub


    Public Property Pagina() As Integer Implements I_Region.Pagina
        Get
            Return _Pagina
        End Get
        Set(ByVal Value As Integer)
            _Pagina = Value
        End Set
    End Property

    Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
        Get
            Return _DejarEspacio
        End Get
        Set(ByVal Value As Boolean)
            _DejarEspacio = Value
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


    Public Property Titulo() As String
        Get
            Return _Titulo
        End Get
        Set(ByVal Value As String)
            _Titulo = Value
        End Set
    End Property

    ''' <summary>
    ''' Centres the title with x = Lugar.X + (Lugar.Width - text width) / 2. A title wider than the
    ''' band gets a negative offset and is cut on both sides by the clip.
    ''' </summary>
    Private Sub ImprimirTitulo(ByVal g As Graphics, ByVal Lugar As Rectangle)
        'Dibuja el titulo
        g.DrawString(Titulo, ftitulo, Pincel, Lugar.X + (Lugar.Width - g.MeasureString(Titulo, ftitulo).Width) / 2, Lugar.Y)
    End Sub

    ''' <summary>
    ''' Fills the header band grey, then lays out columns by the same proportional rule as
    ''' ImprimirItem so each title sits above its cells.
    ''' </summary>
    Private Sub ImprimirHeathers(ByVal g As Graphics, ByVal Lugar As Rectangle)
        Dim total As Int32
        Dim Mult As Double
        Dim k As Double
        Dim Columna As Columna

        'Dibuja los headers
        g.FillRectangle(PincelTitulo, Lugar)

        'Determina el tamaño de cada columna
        For Each Columna In _Columnas
            total += Columna.AnchoRelativo
        Next
        ' Mult is width per unit of weight. For example, a 400-wide band with weights 1 and 3
        ' gives Mult = 100, so columns start at X and X + 100 and are 90 and 290 wide; the 10
        ' subtracted leaves a gap before the next column.
        Mult = Lugar.Width / total
        k = Lugar.X

        For Each Columna In _Columnas
            Dim ColumnaLugar As Rectangle = New Rectangle(CType(k, Integer), CType(Lugar.Y, Integer), CType(Columna.AnchoRelativo * Mult - 10, Integer), CType(Lugar.Height, Integer))

            ' Cells narrower than 3 are not drawn, and ImprimirItem applies the same check so
            ' headers and cells stay in step.
            If ColumnaComprobar(ColumnaLugar.Width) Then
                k += Columna.AnchoRelativo * Mult
                ImprimirString(g, Columna.Titulo, fheader, Pincel, ColumnaLugar)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rows are stacked ITEM_HEIGHT apart from the top of Lugar, with even indexes on white and odd
    ''' ones on grey. For example, row 0 is white at Lugar.Y and row 1 is grey at Lugar.Y + 16.
    ''' </summary>
    Private Sub ImprimirItems(ByVal g As Graphics, ByVal Lugar As Rectangle)
        Dim PrintItem As PrintItem
        Dim i As Int32 = 0
        Dim ItemLugar As Rectangle
        'Dibuja e modo cebra la lista de registros
        For Each PrintItem In _PrintItems
            ItemLugar = New Rectangle(Lugar.X, Lugar.Y + i * ITEM_HEIGHT, Lugar.Width, ITEM_HEIGHT)

            If (i And 1) = 0 Then
                ImprimirItem(g, ItemLugar, PrintItem, PincelBlanco)
            Else
                ImprimirItem(g, ItemLugar, PrintItem, PincelGris)
            End If
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Draws one row: the background first, then each column's SubItem text in the cell under that
    ''' column's header.
    ''' </summary>
    Private Sub ImprimirItem(ByVal g As Graphics, ByVal Lugar As Rectangle, ByVal Item As PrintItem, ByVal BackColor As Brush)
        Dim Mult As Double
        Dim total As Int32
        Dim k As Double
        Dim Columna As Columna
        Dim ColumnaLugar As Rectangle

        'Dibujamos el Fondo
        g.FillRectangle(BackColor, Lugar)

        'Determina el tamaño de cada columna
        For Each Columna In _Columnas
            total += Columna.AnchoRelativo
        Next
        Mult = Lugar.Width / total
        k = Lugar.X

        For Each Columna In _Columnas

            ColumnaLugar = New Rectangle(CType(k, Integer), CType(Lugar.Y, Integer), CType(Columna.AnchoRelativo * Mult - 10, Integer), CType(Lugar.Height, Integer))

            If ColumnaComprobar(ColumnaLugar.Width) Then
                k += Columna.AnchoRelativo * Mult
                ' A row with fewer SubItems than columns leaves the remaining cells blank. The
                ' index comes from IndexOf, so a Columna instance added twice uses its first
                ' position for both cells.
                If Item.SubItems.Count - 1 >= _Columnas.IndexOf(Columna) Then
                    ImprimirString(g, Item.SubItems(_Columnas.IndexOf(Columna)).Texto, fitem, Pincel, ColumnaLugar)
                Else
                    ImprimirString(g, "", fitem, Pincel, ColumnaLugar)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws text left-aligned and vertically centred in R after shortening it to fit. For example,
    ''' a 16-high row at Top 100 with text 10 high gives Y = (100 + 116 - 10) / 2 = 103. Text taller
    ''' than R is pinned to R.Top instead of rising above it.
    ''' </summary>
    Private Sub ImprimirString(ByVal G As Graphics, ByVal S As String, ByVal F As Font, ByVal B As Brush, ByVal R As Rectangle)
        Dim TextoAImprimir As String
        Dim Size As System.Drawing.SizeF
        TextoAImprimir = GetTextoAImprimir(G, S, F, R)
        Size = G.MeasureString(TextoAImprimir, F)

        Dim X As Int32 = R.Left
        Dim Y As Int32 = CInt((R.Top + R.Bottom - Size.Height) / 2)

        If Y < R.Top Then Y = R.Top
        G.DrawString(TextoAImprimir, F, B, X, Y)
    End Sub

    Private Function GetTextoAImprimir(ByVal G As Graphics, ByVal S As String, ByVal F As Font, ByVal R As Rectangle) As String
        'Es necesario pasar por un rectangulo ya que se corresponde con el tamaño de la columna.

        'Verifico si es posible imprimir todo el string, en caso positivo lo hago y salgo
        Dim Q As String

        ' The full text is returned unchanged when it fits; the strict < means a text exactly as
        ' wide as the cell is still shortened.
        If G.MeasureString(S, F).Width < R.Width Then Return S

        'Empiezo por la longuitud maxima y voy disminuyendo la longuitud del string hasta que entre
        Dim i As Int32
        ' Tries prefixes from longest to shortest and keeps the first that fits, then
        ' AgregarPuntos swaps its last three characters for "...". For example, if "Totales" does
        ' not fit but "Totale" does, the result is "Tot...".
        For i = S.Length - 1 To 1 Step -1
            Q = S.Substring(0, i)
            If G.MeasureString(Q, F).Width < R.Width Then Return AgregarPuntos(Q)
        Next
        'Si sale del for es porque no caben los strings, asi es que devuelvo el menos corto
        Return "..."
    End Function


    ''' <summary>
    ''' A cell's width is its share minus 10, so a share under 13 gives a width under 3, negative
    ''' values included, and such columns are dropped.
    ''' </summary>
    Private Function ColumnaComprobar(ByVal ancho As Int32) As Boolean
        'Esto evita que se creen columnas demasiado
        'pequeñas para imprimir alguna información

        'si la coloumna mide menos de 3 puntas o si solo existe para
        'separar otra columna no creo que le sirva a nadie
        If ancho < 3 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Keeps the length of strings longer than 3 by replacing their last three characters, so
    ''' "Abcdef" becomes "Abc..."; strings of up to 3 characters become just "...".
    ''' </summary>
    Private Function AgregarPuntos(ByVal S As String) As String
        'no si esto no dejara de ser estripido
        If S.Length > 3 Then Return S.Substring(0, S.Length - 3) & "..."
        Return "..."
    End Function


    Public ReadOnly Property PrintItems() As ColeccionDePrintItems
        Get
            Return _PrintItems
        End Get
    End Property

    Public ReadOnly Property Columnas() As ColeccionDeColumnas
        Get
            Return Me._Columnas
        End Get
    End Property


    ''' <summary>
    ''' MemberwiseClone is shallow, so the clone shares the PrintItems and Columnas collections,
    ''' brushes and fonts with the original, and items or columns added to either show in both. Only
    ''' Pagina, Titulo, DejarEspacio and the region rectangle can be set apart afterwards.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone

    End Function
End Class 'RegionLista
