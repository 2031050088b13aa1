' Prints one image into a fixed rectangle on a given page, either keeping the image's proportions
' or stretching it, and can draw a frame around the rectangle. GetSize reports how much space the
' image needs within a maximum size, with the height capped by AltoMaximo when that is non-zero.
' Imprimir draws into RegionDeImpresion, which is set separately, and only when asked for its own
' Pagina. Both methods read the same Imagen and Ajuste, so changing them between the two calls
' makes the drawn image differ from the measured one.
Option Explicit On 

Public Class RegionImagen
    Implements I_Region

    Private _Imagen As Image
    Private _Pagina As Integer
    Private _R As RectangleF
    Private _Ajuste As EnuAjuste = EnuAjuste.ConRelacionDeAspecto
    Private _DibujarMarco As Boolean = True
    Private _DejarEspacio As Boolean = True

    Public Enum EnuAjuste
        ConRelacionDeAspecto = 0
        SinRelacionDeAspecto = 1
    End Enum

    ''' <summary>
    ''' Height cap used only by GetSize; zero means no cap beyond TamañoMaximo.Height.
    ''' </summary>
    Private _AltoMaximo As Int32 = 0
    Public Property AltoMaximo() As Int32
        Get
            Return _AltoMaximo
        End Get
        Set(ByVal Value As Int32)
            _AltoMaximo = Value
        End Set
    End Property

    Public Function GetSize(ByVal TamañoMaximo As Size, ByVal G As Graphics) As Size Implements I_Region.GetSize
        Dim MagnificacionWidth, MagnificacionHeight, Magnificacion As Single
        Dim TamañoNecesario As New Size

        '--Valor por defecto--
        TamañoNecesario.Height = 0
        TamañoNecesario.Width = 0

        ' Without an image no space is needed, so the result stays 0x0.
        If Imagen Is Nothing Then
            Return TamañoNecesario
        End If

        '---Compruebo las magnificaciones necesarias
        If AltoMaximo = 0 Then
            MagnificacionHeight = TamañoMaximo.Height / Imagen.Height
        Else
            MagnificacionHeight = Math.Min(TamañoMaximo.Height, AltoMaximo) / Imagen.Height
        End If
        MagnificacionWidth = TamañoMaximo.Width / Imagen.Width

        ' Keeping proportions, the smaller factor wins and is capped at 1, so the image is never
        ' enlarged. For example, an 800x600 image in 400x400 gets factors 0.5 and 0.67, giving
        ' scale 0.5 and size 400x300. A 200x100 image gets factors 2 and 4, capped to 1, so it
        ' stays 200x100.
        Select Case Ajuste
            Case EnuAjuste.ConRelacionDeAspecto
                Magnificacion = Math.Min(MagnificacionWidth, MagnificacionHeight)
                If Magnificacion > 1 Then Magnificacion = 1
            Case EnuAjuste.SinRelacionDeAspecto
                ' Stretching claims the whole allowed area, with only the height reduced by
                ' AltoMaximo.
                If AltoMaximo = 0 Then
                    Return TamañoMaximo
                Else
                    Return New Size(TamañoMaximo.Width, Math.Min(TamañoMaximo.Height, AltoMaximo))
                End If
        End Select

        TamañoNecesario.Height = CInt(Imagen.Height * Magnificacion)
        TamañoNecesario.Width = CInt(Imagen.Width * Magnificacion)

        Return TamañoNecesario
    End Function

    Public Overridable Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
        Dim r As Region
        Dim Magnificacion, MagnificacionR As Single

        If Imagen Is Nothing Then Exit Sub
        If Me.Pagina <> Pagina Then Exit Sub

        ' Clipping to _R cuts off any image or frame drawn past the region, and the clip stays set
        ' on G after this method returns.
        r = New Region(_R)
        G.Clip = r
        r.Dispose()


        If Ajuste = EnuAjuste.ConRelacionDeAspecto Then

            ' Unlike GetSize, there is no cap at 1 here, so the image is scaled up or down until
            ' one side meets _R, anchored at its top-left corner. For example, _R 300x200 with a
            ' 600x200 image gives factors 0.5 and 1, so the image is drawn 300x100.
            MagnificacionR = _R.Height / Imagen.Height
            Magnificacion = _R.Width / Imagen.Width
            Magnificacion = Math.Min(Magnificacion, MagnificacionR)

            G.DrawImage(Imagen, New RectangleF(_R.X, _R.Y, Imagen.Width * Magnificacion, Imagen.Height * Magnificacion))

        Else

            G.DrawImage(Imagen, _R)

        End If

        ' The frame follows _R rather than the drawn image, so when proportions are kept it can
        ' enclose empty space.
        If DibujarMarco Then
            Dim lapiz As Pen

            lapiz = New Pen(Color.Black)
            G.DrawLine(lapiz, _R.Left, _R.Top, _R.Left, _R.Bottom)
            G.DrawLine(lapiz, _R.Right, _R.Top, _R.Right, _R.Bottom)
            G.DrawLine(lapiz, _R.Left, _R.Top, _R.Right, _R.Top)
            G.DrawLine(lapiz, _R.Left, _R.Bottom, _R.Right, _R.Bottom)
            lapiz.Dispose()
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

    Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
        Get
            Return _R
        End Get
        Set(ByVal Value As System.Drawing.RectangleF)
            _R = Value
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

    Public Property Imagen() As System.Drawing.Image
        Get
            Return _Imagen
        End Get
        Set(ByVal Value As System.Drawing.Image)
            _Imagen = Value
        End Set
    End Property

    Public Property Ajuste() As EnuAjuste
        Get
            Return _Ajuste
        End Get
        Set(ByVal Value As EnuAjuste)
            _Ajuste = Value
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
