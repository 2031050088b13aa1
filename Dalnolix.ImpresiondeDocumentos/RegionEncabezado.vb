''' <summary>
''' Draws a fixed-height page header inside the rectangle held in RegionDeImpresion. The header can
''' hold up to two centered lines of text, two right-aligned lines or an image on the right, and two
''' left-aligned lines or an image on the left. It ends with a full border or only a bottom line. A
''' caller sets the rectangle, the optional texts, images, font and border type, asks GetSize for
''' the space, then calls Imprimir with the page's Graphics. Imprimir narrows the clip to the
''' rectangle while drawing and puts the previous clip back before returning.
''' </summary>
Public Class RegionEncabezado

    Implements I_Region

    ''' <summary>
    ''' Height in page units reserved for the header; GetSize reports it, and Imprimir spaces its
    ''' two text lines against the same value of 40.
    ''' </summary>
    Private Const ALTO_ENCABEZADO As Integer = 40
    ''' <summary>
    ''' Rectangle the header is drawn into, set through RegionDeImpresion; every position computed
    ''' in Imprimir is relative to it.
    ''' </summary>
    Private _R As RectangleF
    Private Lapiz As New Pen(Color.Black)
    Private Pincel As New SolidBrush(Color.Black)
    Private PincelTitulo As New SolidBrush(Color.FromArgb(208, 208, 208))
    Private PincelBlanco As New SolidBrush(Color.White)
    Private PincelGris As New SolidBrush(Color.FromArgb(224, 224, 224))
    ''' <summary>
    ''' Default font for all header text. Fuente can replace it, but the height stays 40, so a font
    ''' taller than 20 units per line leaves a negative gap between lines.
    ''' </summary>
    Private fencabezado As New Font("Arial", 10, FontStyle.Regular)
    Private _TextoCentradoSuperior As String = Nothing
    Private _TextoCentradoInferior As String = Nothing
    Private _TextoDerechoSuperior As String = Nothing
    Private _TextoDerechoInferior As String = Nothing
    Private _TextoIzquierdoSuperior As String = Nothing
    Private _TextoIzquierdoInferior As String = Nothing
    Private _ImagenDerecha As Image
    Private _ImagenIzquierda As Image


#Region "Propiedades"
    ''' <summary>
    ''' Chooses the outline Imprimir draws after the contents: a rectangle around the whole header,
    ''' or a single line along its bottom edge.
    ''' </summary>
    Public Enum TipoDeRecuadro
        RecuadroCompleto
        LineaInferior
    End Enum
    Private _TipoDeRecuadro As TipoDeRecuadro = TipoDeRecuadro.RecuadroCompleto
    Public ReadOnly Property AltoEncabezado()
        Get
            Return ALTO_ENCABEZADO
        End Get
    End Property
#End Region

    Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir

        'Recortamos el area de impresión
        Dim R As New Region(_R)
        ' The current clip is saved before narrowing it to the header and restored at the end, so
        ' regions drawn afterwards are not cut to this rectangle.
        Dim ClipAnterior As Region = G.Clip
        G.Clip = R
        R.Dispose()

        ' Integer gaps: the fractional result of each spacing formula is rounded on assignment.
        Dim La, Anding As Integer
        ' Centered block, skipped only when both centered texts are Nothing. Two texts are
        ' stacked; a single text is centered vertically.
        If Not (TextoCentradoInferior Is Nothing And TextoCentradoSuperior Is Nothing) Then
            If TextoCentradoInferior <> Nothing And TextoCentradoSuperior <> Nothing Then
                Dim TamSuperior As SizeF = G.MeasureString(TextoCentradoSuperior, fencabezado)
                Dim TamInferior As SizeF = G.MeasureString(TextoCentradoInferior, fencabezado)
                ' Splits the space two lines leave in 40 units into three equal gaps: above,
                ' between and below. With a line height of 16, (40 - 32) / 3 = 2.67, stored as 3.
                ' The upper line then starts at Y + 3 and the lower one at Y + 3 + 3 + 16 = Y +
                ' 22.
                La = (40 - TamSuperior.Height * 2) / 3
                ' X centers the text horizontally. With Left 0, Right 500 and a text 100 wide,
                ' (500 + 0 - 100) / 2 = 200.
                G.DrawString(TextoCentradoSuperior, fencabezado, Pincel, (_R.Right + _R.Left - TamSuperior.Width) / 2, _R.Y + La)
                G.DrawString(TextoCentradoInferior, fencabezado, Pincel, (_R.Right + _R.Left - TamInferior.Width) / 2, _R.Y + (2 * La) + TamSuperior.Height)
            Else
                ' Picks the one text that is present; the upper text is tested last, so it wins if
                ' both checks pass.
                Dim s As String
                If TextoCentradoInferior <> Nothing Then s = TextoCentradoInferior
                If TextoCentradoSuperior <> Nothing Then s = TextoCentradoSuperior
                Dim Tam As SizeF = G.MeasureString(s, fencabezado)
                ' Vertical center of the rectangle: (Top + Bottom - height) / 2.
                G.DrawString(s, fencabezado, Pincel, (_R.Right + _R.Left - Tam.Width) / 2, (_R.Top + _R.Bottom - Tam.Height) / 2)
            End If
        End If

        ' A right image replaces both right texts entirely. Texts are right-aligned by starting at
        ' Right minus their measured width.
        If ImagenDerecha Is Nothing Then
            If Not (TextoDerechoInferior Is Nothing And TextoDerechoSuperior Is Nothing) Then
                If TextoDerechoInferior <> Nothing And TextoDerechoSuperior <> Nothing Then
                    Dim TamSuperior As SizeF = G.MeasureString(TextoDerechoSuperior, fencabezado)
                    Dim TamInferior As SizeF = G.MeasureString(TextoDerechoInferior, fencabezado)
                    Anding = (40 - TamSuperior.Height * 2) / 3
                    G.DrawString(TextoDerechoSuperior, fencabezado, Pincel, _R.Right - TamSuperior.Width, _R.Y + Anding)
                    G.DrawString(TextoDerechoInferior, fencabezado, Pincel, _R.Right - TamInferior.Width, _R.Y + (2 * Anding) + TamSuperior.Height)
                Else
                    Dim s As String
                    If TextoDerechoInferior <> Nothing Then s = TextoDerechoInferior
                    If TextoDerechoSuperior <> Nothing Then s = TextoDerechoSuperior
                    Dim Tam As SizeF = G.MeasureString(s, fencabezado)
                    G.DrawString(s, fencabezado, Pincel, _R.Right - Tam.Width, (_R.Top + _R.Bottom - Tam.Height) / 2)
                End If
            End If
        Else
            ' The image is drawn at its own Width and Height against the top-right corner; any
            ' part past the header rectangle is clipped.
            G.DrawImage(ImagenDerecha, _R.Right - ImagenDerecha.Width, _R.Y, ImagenDerecha.Width, ImagenDerecha.Height)
        End If

        If ImagenIzquierda Is Nothing Then
            If Not (TextoIzquierdoInferior Is Nothing And TextoIzquierdoSuperior Is Nothing) Then
                ' Left texts use the height of a sample string instead of measuring each text, so
                ' both lines get the same spacing whatever they contain.
                Dim Altura As Single = G.MeasureString("1A", fencabezado).Height
                If TextoIzquierdoInferior <> Nothing And TextoIzquierdoSuperior <> Nothing Then

                    Anding = (40 - (Altura * 2)) / 3
                    G.DrawString(TextoIzquierdoSuperior, fencabezado, Pincel, _R.Left, _R.Y + Anding)
                    G.DrawString(TextoIzquierdoInferior, fencabezado, Pincel, _R.Left, _R.Y + (2 * Anding) + Altura)
                Else
                    Dim s As String
                    If TextoIzquierdoInferior <> Nothing Then s = TextoIzquierdoInferior
                    If TextoIzquierdoSuperior <> Nothing Then s = TextoIzquierdoSuperior

                    G.DrawString(s, fencabezado, Pincel, _R.Left, (_R.Top + _R.Bottom - Altura) / 2)
                End If
            End If
        Else
            ' The left image is drawn at the top-left corner at its own size; the clip trims any
            ' overflow.
            G.DrawImage(ImagenIzquierda, _R.X, _R.Y)
        End If

        ' The outline is drawn after the texts and images, so it stays on top of them.
        If TipoRecuadro = TipoDeRecuadro.RecuadroCompleto Then
            G.DrawRectangle(Lapiz, _R.X, _R.Y, _R.Width, _R.Height)
        End If
        If TipoRecuadro = TipoDeRecuadro.LineaInferior Then
            G.DrawLine(Lapiz, _R.Left, _R.Bottom, _R.Right, _R.Bottom)
        End If

        G.Clip = ClipAnterior
        ClipAnterior.Dispose()

    End Sub

#Region "Propiedades"
    Public Property TipoRecuadro() As TipoDeRecuadro
        Get
            Return _TipoDeRecuadro
        End Get
        Set(ByVal Value As TipoDeRecuadro)
            _TipoDeRecuadro = Value
        End Set
    End Property

    Public Property TextoCentradoSuperior() As String
        Get
            Return _TextoCentradoSuperior
        End Get
        Set(ByVal Value As String)
            _TextoCentradoSuperior = Value
        End Set
    End Property
    Public Property TextoCentradoInferior() As String
        Get
            Return _TextoCentradoInferior
        End Get
        Set(ByVal Value As String)
            _TextoCentradoInferior = Value
        End Set
    End Property


    Public Property TextoDerechoSuperior() As String
        Get
            Return _TextoDerechoSuperior
        End Get
        Set(ByVal Value As String)
            _TextoDerechoSuperior = Value
        End Set
    End Property
    Public Property TextoDerechoInferior() As String
        Get
            Return _TextoDerechoInferior
        End Get
        Set(ByVal Value As String)
            _TextoDerechoInferior = Value
        End Set
    End Property


    Public Property TextoIzquierdoSuperior() As String
        Get
            Return _TextoIzquierdoSuperior
        End Get
        Set(ByVal Value As String)
            _TextoIzquierdoSuperior = Value
        End Set
    End Property
    Public Property TextoIzquierdoInferior() As String
        Get
            Return _TextoIzquierdoInferior
        End Get
        Set(ByVal Value As String)
            _TextoIzquierdoInferior = Value
        End Set
    End Property

    Public Property ImagenDerecha As Image
        Get
            Return _ImagenDerecha
        End Get
        Set(ByVal Value As Image)
            _ImagenDerecha = Value
        End Set
    End Property

    Public Property ImagenIzquierda As Image
        Get
            Return _ImagenIzquierda
        End Get
        Set(ByVal Value As Image)
            _ImagenIzquierda = Value
        End Set
    End Property

    ''' <summary>
    ''' Font used for every measurement and every text drawn in Imprimir; changing it does not
    ''' change the 40-unit height GetSize reports.
    ''' </summary>
    Public Property Fuente() As Font
        Get
            Return fencabezado
        End Get
        Set(ByVal Value As Font)
            fencabezado = Value
        End Set
    End Property
#End Region

#Region " Interface "


    ''' <summary>
    ''' Rectangle to draw into. Imprimir reads it for clipping, alignment and the outline, so it
    ''' must be set before printing.
    ''' </summary>
    Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
        Get
            Return _R
        End Get
        Set(ByVal Value As System.Drawing.RectangleF)
            _R = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the full available width and the fixed header height; neither the Graphics argument
    ''' nor the texts affect the result.
    ''' </summary>
    Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
        Return New Size(TamañoMaximo.Width, ALTO_ENCABEZADO)
    End Function

    Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
        Get

        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Property Pagina() As Integer Implements I_Region.Pagina
        Get
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

#End Region

End Class
