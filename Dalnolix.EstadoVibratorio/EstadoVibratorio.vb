' A user control that draws vibration amplitudes per point as vertical bar charts in up to three
' stacked bands (horizontal, vertical, axial), with a rotated title-and-scale column on the left
' and point names across the top. Adding, removing or clearing points raises collection events
' that run Configurar, which scans the points to set the band visibility flags and a scale maximum
' and precision shared by all bands, and then repaints. The three picture-box paint handlers each
' call one Dibujar method, and each method recomputes the same band layout from those flags so the
' scale column and the chart bands line up. BeginUpdate and EndUpdate suppress that recalculation
' during bulk changes. Imprimir reuses the same drawing methods to lay the whole control out in a
' caller-supplied rectangle.
Imports System.Drawing.Drawing2D

Public Class EstadoVibratorio

#Region " Global Variables "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can react to OnCleared, OnPuntoAdded and
    ''' OnPuntoRemoved.
    ''' </summary>
    Private WithEvents _Puntos As New ColeccionDePuntos

#End Region

#Region " Encapsulated variables "

    'Titulos
    Private m_TextoVertical As String = Nothing
    ''' <summary>
    ''' These titles are drawn rotated in the scale column, one per band, and stay Nothing until
    ''' set.
    ''' </summary>
    Private m_TextoHorizontal As String = Nothing
    Private m_TextoAxial As String = Nothing


    'Fondos
    Private m_ColorFondoInterior As Color = Color.White
    ''' <summary>
    ''' The exterior color fills the three picture boxes and the 10-pixel gaps between bands, and
    ''' the interior color fills inside each band.
    ''' </summary>
    Private m_ColorFondoExterior As Color = Color.WhiteSmoke

    'Texto sin puntos
    Private m_TextoSinPuntos As String = Nothing

    'Font usada en el control
    Private _fuente As New Font("Arial", 9)

#End Region

#Region "Global Variables"

    ''' <summary>
    ''' Set by BeginUpdate; while True, the collection event handlers skip Configurar and the
    ''' repaint.
    ''' </summary>
    Private Actualizando As Boolean = False
    ''' <summary>
    ''' Set by Configurar: a band is shown when at least one point has that component, whatever its
    ''' value.
    ''' </summary>
    Private HorVisible As Boolean = False
    Private VertVisible As Boolean = False
    Private AxialVisible As Boolean = False

    ''' <summary>
    ''' The top of the scale, shared by every band; each bar's height is its value divided by
    ''' Maximo, times the band height.
    ''' </summary>
    Private Maximo As Single

    ''' <summary>
    ''' The number of decimals passed to Math.Round when the scale labels are drawn.
    ''' </summary>
    Private Presicion As Integer

#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Read-only, so callers change the collection itself, and the control learns of each change
    ''' through its events.
    ''' </summary>
    Public ReadOnly Property Puntos() As ColeccionDePuntos
        Get
            Return _Puntos
        End Get
    End Property

    <System.ComponentModel.Localizable(True)> _
    Public Property TextoHorizontal() As String
        Get
            Return m_TextoHorizontal
        End Get
        Set(ByVal Value As String)
            m_TextoHorizontal = Value
            ' Only the scale column is refreshed, because the titles are drawn there and nowhere
            ' else.
            Me.PB_Orientaciones.Refresh()
        End Set
    End Property

    <System.ComponentModel.Localizable(True)> _
    Public Property TextoVertical() As String
        Get
            Return m_TextoVertical
        End Get
        Set(ByVal Value As String)
            m_TextoVertical = Value
            Me.PB_Orientaciones.Refresh()
        End Set
    End Property

    <System.ComponentModel.Localizable(True)> _
    Public Property TextoAxial() As String
        Get
            Return m_TextoAxial
        End Get
        Set(ByVal Value As String)
            m_TextoAxial = Value
            Me.PB_Orientaciones.Refresh()
        End Set
    End Property

    <System.ComponentModel.Localizable(True)> _
    Public Property TextoSinPuntos() As String
        Get
            Return m_TextoSinPuntos
        End Get
        Set(ByVal Value As String)
            ' No refresh here, so the new text appears on the next repaint of PB_Puntos.
            m_TextoSinPuntos = Value
        End Set
    End Property

    Public Property ColorFondoInterior() As Color
        Get
            Return m_ColorFondoInterior
        End Get
        Set(ByVal Value As Color)
            m_ColorFondoInterior = Value
            Me.PB_Grafico.Refresh()
        End Set
    End Property

    Public Property ColorFondoExterior() As Color
        Get
            Return m_ColorFondoExterior
        End Get
        Set(ByVal Value As Color)
            m_ColorFondoExterior = Value
            ' The boxes take the new BackColor, and PB_Grafico is repainted because DibujarGrafico
            ' fills its own background with this color.
            Me.PB_Orientaciones.BackColor = Value
            Me.PB_Relleno.BackColor = Value
            Me.PB_Puntos.BackColor = Value
            Me.PB_Grafico.Refresh()
        End Set
    End Property

    Public Property Fuente() As Font
        Get
            Return _fuente
        End Get
        Set(ByVal value As Font)
            ' Nothing is repainted or re-laid out here; the new font is used on the next paint.
            _fuente = value
        End Set
    End Property

#End Region

#Region "Actualizacion Optimizada"

    ''' <summary>
    ''' Must be paired with EndUpdate; until then Configurar never runs, so the flags and the scale
    ''' stay as they were before the bulk change.
    ''' </summary>
    Public Sub BeginUpdate()
        Actualizando = True
    End Sub

    Public Sub EndUpdate()
        Actualizando = False
        ' Configurar runs before the refresh so the paint handlers read up-to-date flags and
        ' scale.
        Configurar()
        Me.Refresh()
        ' Mono's Refresh repaints only the direct children: the scale column sits in P_Cont.
        Me.PB_Orientaciones.Refresh()
    End Sub

#End Region

#Region " Impresion "

    ''' <summary>
    ''' Builds a page from three rectangles: a top strip as tall as PB_Puntos for the names, a left
    ''' column as wide as PB_Orientaciones for the scales, and the rest for the chart. With R at
    ''' 600x400, a column 60 wide and a strip 30 high, the names get (60,0,540,30), the scales
    ''' (0,30,60,370) and the chart (60,30,540,370). It uses the flags and scale last set by
    ''' Configurar.
    ''' </summary>
    Public Sub Imprimir(ByVal R As RectangleF, ByVal G As Graphics)
        G.FillRectangle(Brushes.White, R)
        ' A page narrower than 200 or with no points gets only the white background.
        If R.Width < 200 Then Exit Sub
        If Puntos.Count = 0 Then Exit Sub

        Dim AltoPuntos As Single
        Dim AnchoOrientaciones As Single = PB_Orientaciones.Width
        AltoPuntos = PB_Puntos.Height
        Dim RGrafico, ROrientaciones As RectangleF
        Dim RPuntos As New RectangleF(R.X + AnchoOrientaciones, R.Y, R.Width - AnchoOrientaciones, AltoPuntos)
        ROrientaciones = New RectangleF(R.X, R.Y + AltoPuntos, AnchoOrientaciones, R.Height - AltoPuntos)
        RGrafico = New RectangleF(RPuntos.X, ROrientaciones.Y, RPuntos.Width, ROrientaciones.Height)
        ' Impresion=True makes DibujarBarras draw flat, outlined bars instead of gradients.
        DibujarGrafico(G, RGrafico, True)
        DibujarPuntos(G, RPuntos)
        DibujarOrientaciones(G, ROrientaciones)
    End Sub

#End Region

#Region " Eventos Publicos de la Colección de Puntos "

    ''' <summary>
    ''' The three collection handlers are identical: each recomputes the flags and scale and
    ''' repaints unless a bulk update is in progress.
    ''' </summary>
    Private Sub _Puntos_OnCleared() Handles _Puntos.OnCleared
        If Actualizando Then Exit Sub
        Configurar()
        Me.Refresh()
    End Sub

    Private Sub _Puntos_OnPuntoAdded() Handles _Puntos.OnPuntoAdded
        If Actualizando Then Exit Sub
        Configurar()
        Me.Refresh()
    End Sub

    Private Sub _Puntos_OnPuntoRemoved() Handles _Puntos.OnPuntoRemoved
        If Actualizando Then Exit Sub
        Configurar()
        Me.Refresh()
    End Sub

#End Region

#Region " Dibujar Estado Vibratorio "

    ''' <summary>
    ''' Starting from 0, M ends as the largest component present across all points, so every band
    ''' shares one scale, and values below zero never raise it. If nothing positive is found, M
    ''' stays 0 and the scale defaults to 0.1 with 2 decimals.
    ''' </summary>
    Private Sub Configurar()
        HorVisible = False
        VertVisible = False
        AxialVisible = False
        Dim M As Single = 0
        Dim Punto As ClsPunto
        For Each Punto In Puntos
            If Punto.TieneAxial Then
                AxialVisible = True
                M = Math.Max(Punto.Axial, M)
            End If
            If Punto.TieneHorizontal Then
                HorVisible = True
                M = Math.Max(Punto.Horizontal, M)
            End If
            If Punto.TieneVertical Then
                VertVisible = True
                M = Math.Max(Punto.Vertical, M)
            End If
        Next
        ' The 1% headroom means a value that is already round still gets the next step up, e.g.
        ' exactly 5 becomes 5.05, giving a maximum of 6.
        M = 1.01 * M
        If M = 0 Then
            Maximo = 0.1
            Presicion = 2
        Else
            'Buscar maximo y presicion
            BuscarMaximoYPresicion(M, Maximo, Presicion)
        End If

    End Sub

    ''' <summary>
    ''' Finds the smallest value of the form j*10^p (j from 1 to 9, p from -5 to 8) that is strictly
    ''' greater than Valor. For Valor 4.04: p=0, j=5, so Max=5 and Presicion=2. For 0.0303: p=-2,
    ''' j=4, so Max=0.04 and Presicion=3. For 250: p=2, j=3, so Max=300 and Presicion=1. If Valor is
    ''' 9e8 or more, no candidate qualifies, and Max and Presicion keep the values they had.
    ''' </summary>
    Private Sub BuscarMaximoYPresicion(ByVal Valor As Single, ByRef Max As Single, ByRef Presicion As Integer)
        Dim Potencia As Integer
        Dim Aux As Single
        For Potencia = -5 To 8
            For j As Integer = 1 To 9
                Aux = j * (10 ^ Potencia)
                If Aux > Valor Then
                    Exit For
                End If
            Next
            If Aux > Valor Then
                Exit For
            End If
        Next

        If Aux > Valor Then
            Max = Aux
            ' The mapping is: a negative exponent gives |p|+1 decimals, p = 0, 1 or 3 gives 2, p =
            ' 2 gives 1, and p above 3 gives 0.
            If Potencia < 0 Then
                Presicion = Math.Abs(Potencia) + 1
            Else
                Presicion = 2
            End If
            If Potencia = 2 Then
                Presicion = 1
            End If
            If Potencia > 3 Then
                Presicion = 0
            End If

        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Evento que se dispara al pintarse las orientaciones
    ''' </summary>
    ''' <param name="sender">Objeto que provoca el evento</param>
    ''' <param name="e">Parametros del Evento</param>
    ''' -----------------------------------------------------------------------------
    Private Sub PB_Orientaciones_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Orientaciones.Paint
        ' Each paint handler passes a rectangle at the origin of its own box, so the Dibujar
        ' methods work in local coordinates.
        DibujarOrientaciones(e.Graphics, New RectangleF(0, 0, PB_Orientaciones.Width, PB_Orientaciones.Height))
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Evento que se dispara al pintarse 
    ''' </summary>
    ''' <param name="sender">Objeto que provoca el evento</param>
    ''' <param name="e">Parametros del Evento</param>
    ''' -----------------------------------------------------------------------------
    Private Sub PB_Grafico_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Grafico.Paint
        DibujarGrafico(e.Graphics, New RectangleF(0, 0, PB_Grafico.Width, PB_Grafico.Height))
    End Sub

    Private Sub PB_Puntos_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Puntos.Paint
        DibujarPuntos(e.Graphics, New RectangleF(0, 0, PB_Puntos.Width, PB_Puntos.Height))
    End Sub

    ''' <summary>
    ''' In print mode the bar is a flat fill with a black outline. On screen it is a horizontal
    ''' gradient that runs from an edge color (95% brightness, alpha 230) to the full color at 15%
    ''' and 85% of the width, then back.
    ''' </summary>
    Private Sub DibujarBarras(ByVal R As RectangleF, ByVal G As Graphics, ByVal ColorActual As Color, Optional ByVal Impresion As Boolean = False)
        If Impresion Then
            Using Relleno As New SolidBrush(ColorActual)
                G.FillRectangle(Relleno, R)
            End Using
            G.DrawRectangle(Pens.Black, R.X, R.Y, R.Width, R.Height)
        Else
            'Relleno
            Dim MiColorBlend As New ColorBlend
            With MiColorBlend
                .Positions = New Single() {0, 0.15F, 0.85F, 1}
                ' SourceCopy makes the semi-transparent edge color replace the pixels beneath
                ' instead of blending with them. SourceOver is restored afterwards so later
                ' drawing blends normally.
                G.CompositingMode = CompositingMode.SourceCopy
                Dim Color2 As Color = Color.FromArgb(230, CInt(0.95F * ColorActual.R), CInt(0.95F * ColorActual.G), CInt(0.95F * ColorActual.B))
                .Colors = {Color2, ColorActual, ColorActual, Color2}
                ' The brush spans R.X to R.Right. The two LightGray endpoint colors are overridden
                ' by InterpolationColors.
                Using myLGB As New Drawing2D.LinearGradientBrush(New Point(R.X, 0), New Point(R.Right, 0), Color.LightGray, Color.LightGray)
                    myLGB.InterpolationColors = MiColorBlend
                    G.FillRectangle(myLGB, R)
                End Using
                G.DrawRectangle(Pens.Black, R.X, R.Y, R.Width, R.Height)
                G.CompositingMode = CompositingMode.SourceOver
            End With
        End If
    End Sub


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Pinta las diviciones en el rectangulo R del Gráfico G
    ''' </summary>
    ''' <param name="R">El objeto de framework Rectangle</param>
    ''' <param name="g">El objeto de framework Graphics</param>
    ''' -----------------------------------------------------------------------------
    Private Sub DibujarDivisiones(ByVal R As RectangleF, ByVal g As Graphics)
        ' Draws one band: an interior fill, a dotted line at mid-height, 1-on-3-off dashed lines
        ' at the quarter and three-quarter heights (matching the scale labels), and top and bottom
        ' borders one pixel inside R. Any exception from drawing is caught and ignored, which can
        ' leave the band partly drawn.
        Try
            Using pluma2 As New Pen(Color.Black), Pluma As New Pen(Color.Black)
            pluma2.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            Pluma.DashStyle = System.Drawing.Drawing2D.DashStyle.Custom
            Pluma.DashPattern = New Single() {1, 3}

            'Relleno
            Using Relleno As New SolidBrush(ColorFondoInterior)
                g.FillRectangle(Relleno, R.X, R.Y + 1, R.Width, R.Height - 2)
            End Using

            'Lineas
            g.DrawLine(pluma2, R.X, R.Y + R.Height / 2, R.Right, R.Y + R.Height / 2)
            g.DrawLine(Pluma, R.X, R.Y + R.Height / 4, R.Right, R.Y + R.Height / 4)
            g.DrawLine(Pluma, R.X, R.Y + 3 * R.Height / 4, R.Right, R.Y + 3 * R.Height / 4)

            'Contorno
            g.DrawLine(Pens.Black, R.X, R.Y + 1, R.Right, R.Y + 1)
            g.DrawLine(Pens.Black, R.X, R.Bottom - 1, R.Right, R.Bottom - 1)
            End Using
        Catch ex As Exception

        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Pinta el Nombre y a Escala en el rectangulo R del gráfico G
    ''' </summary>
    ''' <param name="G">El objeto de framework Graphics</param>
    ''' <param name="R">El objeto de framework Rectangle</param>
    ''' <param name="S">El nombre de area</param>
    ''' -----------------------------------------------------------------------------
    Private Sub DibujarNombreYEscala(ByVal R As RectangleF, ByVal G As Graphics, ByVal S As String, ByVal Max As Single, ByVal Presicion As Integer)
        'Rotar 90 grados
        G.Transform = New Matrix(0, -1, 1, 0, 0, 0)

        ' Callers pass R with X and Y swapped: R.X is the band's vertical offset, R.Width its
        ' height, R.Y the column's left edge and R.Height the column's width. Lon is one text line
        ' height, measured from the title.
        Dim Lon As Single
        Dim I As Integer
        Dim Sf As New StringFormat
        Sf.Alignment = StringAlignment.Center
        Sf.LineAlignment = StringAlignment.Near
        Sf.FormatFlags = StringFormatFlags.LineLimit

        Lon = G.MeasureString(S, Fuente).Height
        ' Under the rotation, x' = y and y' = -x, so x from -R.X-R.Width to -R.X lands on the
        ' band's vertical span. The title therefore runs bottom to top along the left edge of the
        ' column.
        G.DrawString(S, Fuente, Brushes.Black, New RectangleF(-R.X - R.Width, R.Y, R.Width, Lon), Sf)
        ' The transform is reset to identity before the scale labels, which are drawn upright and
        ' right-aligned across the column width.
        G.Transform = New Matrix(1, 0, 0, 1, 0, 0)

        Sf.Alignment = StringAlignment.Far
        Sf.LineAlignment = StringAlignment.Center
        Sf.FormatFlags = StringFormatFlags.LineLimit

        ' A band shorter than 1.8 line heights gets only its title. Otherwise 0 goes at the bottom
        ' and Max at the top.
        If R.Width < 1.8 * Lon Then Exit Sub
        'Pintar cifra cero
        G.DrawString("0", Fuente, Brushes.Black, New RectangleF(R.Y, R.X + R.Width - Lon, R.Height, Lon), Sf)

        G.DrawString(Math.Round(Max, Presicion), Fuente, Brushes.Black, New RectangleF(R.Y, R.X, R.Height, Lon), Sf)

        ' Between 2.8 and 4.5 line heights only the midpoint is added. From 4.5 up, the quarter
        ' marks are added: with Max 5 and Presicion 2, I=1 puts 1.25 three quarters of the way
        ' down, and 2.5 and 3.75 follow.
        If R.Width < 4.5 * Lon Then
            If R.Width > 2.8 * Lon Then
                G.DrawString(Math.Round(Max / 2, Presicion), Fuente, Brushes.Black, New RectangleF(R.Y, R.X + R.Width / 2 - Lon / 2, R.Height, Lon), Sf)
            End If
        Else
            For I = 1 To 3
                G.DrawString(Math.Round(I * Max / 4, Presicion), Fuente, Brushes.Black, New RectangleF(R.Y, R.X + (4 - I) * R.Width / 4 - Lon / 2, R.Height, Lon), Sf)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each name is centered in an equal-width column, in collection order. These columns match the
    ''' bar columns in DibujarGrafico because both divide the width by Puntos.Count.
    ''' </summary>
    Private Sub DibujarPuntos(ByVal G As Graphics, ByVal R As RectangleF)
        Using Relleno As New SolidBrush(ColorFondoExterior)
            G.FillRectangle(Relleno, R)
        End Using
        Dim I As Integer
        Dim Sf As New StringFormat
        Sf.Alignment = StringAlignment.Center
        Sf.LineAlignment = StringAlignment.Center
        Sf.FormatFlags = StringFormatFlags.LineLimit

        If Puntos.Count = 0 Then
            G.DrawString(m_TextoSinPuntos, Fuente, Brushes.Black, R, Sf)
            Exit Sub
        End If
        I = 0
        Dim p As ClsPunto
        For Each p In Puntos
            G.DrawString(p.Nombre, Fuente, Brushes.Black, New RectangleF(R.X + (I) * R.Width / Puntos.Count, R.Y, R.Width / Puntos.Count, R.Height), Sf)
            I += 1
        Next

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Calculo geométrico de diviciones
    ''' </summary>
    ''' <param name="G">Graphics</param>
    ''' <param name="R">Rectangle</param>
    ''' -----------------------------------------------------------------------------
    Private Sub DibujarGrafico(ByVal G As Graphics, ByVal R As RectangleF, Optional ByVal Impresion As Boolean = False)
        ' Draws the bands and bars. Any exception is caught and ignored, like in
        ' DibujarDivisiones.
        Try
            Dim Ancho As Single
            Dim Separacion As Single
            Dim Lugar As Single
            Dim U As Single
            Dim Cant As Integer
            Dim I As Integer
            Dim x As Integer

            Dim rect As RectangleF

            Dim Espacio As Integer = 2 * 5
            Dim Y1 As Single = 0
            Dim Y2 As Single = 0
            Dim Y3 As Single = 0
            Using Relleno As New SolidBrush(ColorFondoExterior)
                G.FillRectangle(Relleno, R)
            End Using
            If HorVisible Then Cant = Cant + 1
            If VertVisible Then Cant = Cant + 1
            If AxialVisible Then Cant = Cant + 1

            ' With no band visible (no points, or no components), three empty bands are drawn and
            ' the method returns before dividing by Puntos.Count. Past this point at least one
            ' point exists.
            If Cant = 0 Then
                U = (R.Height - 2 * Espacio) / 3
                Y1 = 0
                Y2 = U + Espacio
                Y3 = (U + Espacio) * 2
                DibujarDivisiones(New RectangleF(R.X, R.Y + Y1, R.Width, U), G)
                DibujarDivisiones(New RectangleF(R.X, R.Y + Y2, R.Width, U), G)
                DibujarDivisiones(New RectangleF(R.X, R.Y + Y3, R.Width, U), G)
                Exit Sub
            End If

            ' Visible bands share the height minus the gaps. With height 310 and all three
            ' visible, U=96.67 and the bands start at 0, 106.67 and 213.33. With only vertical and
            ' axial visible, U=150, Y2 stays 0 and Y3 becomes 160.
            U = (R.Height - (Cant - 1) * Espacio) / Cant


            If HorVisible Then
                Y1 = 0
                Y2 = Y2 + (Espacio + U)
                Y3 = Y3 + (Espacio + U)
                DibujarDivisiones(New RectangleF(R.X, R.Y + Y1, R.Width, U), G)
            End If
            If VertVisible Then
                Y3 = Y3 + (Espacio + U)
                DibujarDivisiones(New RectangleF(R.X, R.Y + Y2, R.Width, U), G)
            End If
            If AxialVisible Then
                DibujarDivisiones(New RectangleF(R.X, R.Y + Y3, R.Width, U), G)
            End If

            Separacion = R.Width / Puntos.Count
            ' Each bar is 60% of its column, capped at 60 pixels, and centered by Lugar. A width
            ' of 540 with 3 points gives Separacion 180, Ancho 60 and Lugar 60.
            Ancho = Math.Min(0.6 * Separacion, 60)

            Lugar = (Separacion - Ancho) / 2
            x = 0

            ' If bars would be under 3 pixels wide, only the empty bands are shown.
            If Ancho < 3 Then
                Exit Sub
            End If

            Dim Pto As ClsPunto
            For Each Pto In Puntos
                If Pto.TieneHorizontal AndAlso Pto.Horizontal > 0 Then
                    ' The bar rises from the band bottom by U*value/Maximo, less 1 to stay inside
                    ' the bottom border. With U=100, Maximo 5 and value 4, the height is 79 and
                    ' the top is 20 below the band top. Values of zero or below draw nothing, and
                    ' each bar uses the point's own color for that component.
                    rect = New RectangleF(R.X + (x) * Separacion + Lugar, R.Y + Y1 + U - (U * Pto.Horizontal / Maximo), Ancho, (U * Pto.Horizontal / Maximo) - 1)
                    DibujarBarras(rect, G, Pto.ColorHorizontal, Impresion)
                End If
                If Pto.TieneVertical AndAlso Pto.Vertical > 0 Then
                    rect = New RectangleF(R.X + (x) * Separacion + Lugar, R.Y + Y2 + U - (U * Pto.Vertical / Maximo), Ancho, (U * Pto.Vertical / Maximo) - 1)
                    DibujarBarras(rect, G, Pto.ColorVertical, Impresion)
                End If
                If Pto.TieneAxial AndAlso Pto.Axial > 0 Then
                    rect = New RectangleF(R.X + (x) * Separacion + Lugar, R.Y + Y3 + U - (U * Pto.Axial / Maximo), Ancho, (U * Pto.Axial / Maximo) - 1)
                    DibujarBarras(rect, G, Pto.ColorAxial, Impresion)
                End If

                x += 1
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Repeats the band layout from DibujarGrafico so each title and scale sits beside its band.
    ''' When no band is visible, all three get a fixed 0-to-1 scale with 2 decimals.
    ''' </summary>
    Private Sub DibujarOrientaciones(ByVal G As Graphics, ByVal R As RectangleF)
        Using Relleno As New SolidBrush(ColorFondoExterior)
            G.FillRectangle(Relleno, R)
        End Using

        Dim U As Single
        Dim Cant As Integer
        Dim Espacio As Integer = 2 * 5
        Dim Y1 As Single = 0
        Dim Y2 As Single = 0
        Dim Y3 As Single = 0
        If HorVisible Then Cant = Cant + 1
        If VertVisible Then Cant = Cant + 1
        If AxialVisible Then Cant = Cant + 1


        If Cant = 0 Then
            U = (R.Height - 2 * Espacio) / 3
            Y1 = 0
            Y2 = U + Espacio
            Y3 = (U + Espacio) * 2
            DibujarNombreYEscala(New RectangleF(R.Y + Y1, R.X, U, R.Width), G, m_TextoHorizontal, 1, 2)
            DibujarNombreYEscala(New RectangleF(R.Y + Y2, R.X, U, R.Width), G, m_TextoVertical, 1, 2)
            DibujarNombreYEscala(New RectangleF(R.Y + Y3, R.X, U, R.Width), G, m_TextoAxial, 1, 2)
            Exit Sub
        End If

        U = (R.Height - (Cant - 1) * Espacio) / Cant
        Y1 = 0
        Y2 = 0
        Y3 = 0

        If HorVisible Then
            Y2 = Y2 + (Espacio + U)
            Y3 = Y3 + (Espacio + U)

            ' X and Y are swapped here to match the rotated frame that DibujarNombreYEscala
            ' expects.
            DibujarNombreYEscala(New RectangleF(R.Y + Y1, R.X, U, R.Width), G, m_TextoHorizontal, Maximo, Presicion)
        End If

        If VertVisible Then
            Y3 = Y3 + (Espacio + U)
            DibujarNombreYEscala(New RectangleF(R.Y + Y2, R.X, U, R.Width), G, m_TextoVertical, Maximo, Presicion)
        End If

        If AxialVisible Then
            DibujarNombreYEscala(New RectangleF(R.Y + Y3, R.X, U, R.Width), G, m_TextoAxial, Maximo, Presicion)
        End If
    End Sub

#End Region

#Region " Eventos del Control "

    ''' <summary>
    ''' The layout comes from the current sizes at paint time, so a resize only needs a repaint.
    ''' Configurar is not rerun because the flags and scale do not depend on size.
    ''' </summary>
    Private Sub EstadoVibratorio_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Refresh()
    End Sub

#End Region

End Class
