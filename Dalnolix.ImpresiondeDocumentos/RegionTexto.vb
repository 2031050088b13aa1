' Prints text inside a rectangle, word-wrapped to the rectangle's width, optionally centered and
' framed. GetSize wraps the text at the given width and reports its height, capped at the maximum.
' Imprimir wraps the text again at RegionDeImpresion's width and draws only on the matching page.
' PrepararString performs the wrapping for both.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class RegionTexto
    Implements I_Region

    Private _Pagina As Integer
    Private _R As RectangleF
    ''' <summary>
    ''' _Texto starts as Nothing and must be set before GetSize or Imprimir, because PrepararString
    ''' calls methods on it.
    ''' </summary>
    Private _DibujarMarco As Boolean = True, _Texto As String
    Private _Fuente As Font = New Font("arial", 8)
    Private _Color As Color = Color.Black
    Private _DejarEspacio As Boolean = True
    Private _Centrar As Boolean = False

    Public Property Centrar() As Boolean
        Get
            Return _Centrar
        End Get
        Set(ByVal Value As Boolean)
            _Centrar = Value
        End Set
    End Property

    Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
        Dim Tamaño As Size
        Tamaño.Width = TamañoMaximo.Width
        Tamaño.Height = G.MeasureString(PrepararString(Me.Texto, Tamaño.Width, G), Me.Fuente).Height

        ' The height is capped here rather than reported as 0, and is rounded when stored in the
        ' Integer Size.
        Tamaño.Height = Math.Min(Tamaño.Height, TamañoMaximo.Height)

        Return Tamaño
    End Function

    Public Overridable Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
        If Me.Pagina <> Pagina Then Exit Sub
        ' Resets the transform to identity, discarding any the caller set; the clip stays at _R
        ' after return.
        G.Transform = New Matrix
        Dim Reg As New Region(_R)
        G.Clip = Reg
        With Me
            Dim TextoPreparado As String = .PrepararString(Me.Texto, RegionDeImpresion.Width, G)
            Dim PP As Pen
            Dim Pincel As New SolidBrush(Color)
            ' The whole block is centered by its widest line; its lines stay left-aligned within
            ' it.
            If Centrar Then
                G.DrawString(TextoPreparado, Fuente, Pincel, _R.X + (_R.Width - G.MeasureString(TextoPreparado, .Fuente).Width) / 2, _R.Y)
            Else
                G.DrawString(TextoPreparado, Fuente, Pincel, _R.X, _R.Y)
            End If
            Pincel.Dispose()
            If Me.DibujarMarco Then
                PP = New Pen(Color.Black)
                G.DrawLine(PP, _R.Left, _R.Top, _R.Left, _R.Bottom)
                G.DrawLine(PP, _R.Right, _R.Top, _R.Right, _R.Bottom)
                G.DrawLine(PP, _R.Left, _R.Top, _R.Right, _R.Top)
                G.DrawLine(PP, _R.Left, _R.Bottom, _R.Right, _R.Bottom)
                PP.Dispose()
            End If
        End With
        Reg.Dispose()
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

    Public Property Texto() As String
        Get
            Return _Texto
        End Get
        Set(ByVal Value As String)
            _Texto = Value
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

    Public Property Color() As Color
        Get
            Return _Color
        End Get
        Set(ByVal Value As Color)
            _Color = Value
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

    ''' <summary>
    ''' Greedy word wrap: the current line grows one word at a time while its prefix measures
    ''' strictly narrower than Ancho, then is cut at the last space that fit. A first word that is
    ''' too wide alone keeps its own line. Text with no space is returned unchanged.
    ''' </summary>
    Private Function PrepararString(ByVal S As String, ByVal Ancho As Single, ByVal G As Graphics) As String
        Dim Texto As String = S
        Dim A As Single
        Dim R As String = Nothing
        Dim Pos As Integer = 0
        Dim Ultimo As Integer = 0
        Dim Fin As Integer = S.LastIndexOf(" "c)
        While Pos <= Fin
            Ultimo = Pos
            ' E.g. Ancho 100, "uno dos tres cuatro", with "uno dos" measuring 60 and "uno dos
            ' tres" 110. Pos goes 3, 7, 12, the cut falls at 7, "uno dos" is emitted and "tres
            ' cuatro" is wrapped next.
            Pos = Texto.IndexOf(" "c, Pos + 1)

            If Pos <> -1 Then
                A = G.MeasureString(Texto.Substring(0, Pos), Me.Fuente).Width
                If A < Ancho Then
                    Continue While
                End If
            End If

            If Ultimo = 0 AndAlso Pos <> -1 Then
                Ultimo = Pos
            End If

            If R Is Nothing Then
                R = Texto.Substring(0, Ultimo)
            Else
                R = R & vbCrLf & Texto.Substring(0, Ultimo)
            End If
            ' Drops the space at the cut; the loop ends once the remainder has no space.
            Texto = Texto.Substring(Ultimo + 1)

            Fin = Texto.LastIndexOf(" "c)
            Pos = 0
        End While
        If R Is Nothing Then
            R = S
        Else
            Ultimo = R.LastIndexOf(ControlChars.Cr)
            If Ultimo = -1 Then
                A = G.MeasureString(R & " ", Fuente).Width
            Else
                A = G.MeasureString(R.Substring(Ultimo) & " ", Fuente).Width
            End If

            ' The last word joins the final line when it fits; equality counts as fitting here.
            If A + G.MeasureString(Texto, Fuente).Width > Ancho Then
                R = R & vbCrLf & Texto
            Else
                R = R & " " & Texto
            End If
        End If
        Return R
    End Function
End Class
