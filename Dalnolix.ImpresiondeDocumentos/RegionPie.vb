' Prints a page footer: a black line along the top of its rectangle and up to three single-line
' texts placed left, centred and right, each vertically centred in a fixed 15-unit band. Unlike
' the other regions it has no page number, so every call to Imprimir draws it. It clips G to its
' own rectangle and leaves that clip in place afterwards.
Option Strict On
Option Explicit On

Imports System.Drawing

Public Class RegionPie

    Private _R As Rectangle

    Private Const ALTO_PIE As Int32 = 15

    Private Const MEDIO_PIE As Int32 = 0
    Private _TextoCentrado As String = Nothing
    Private _TextoDerecho As String = Nothing
    Private _TextoIzquierdo As String = Nothing
    Private _ImagenDerecha As Image
    Private _ImagenIzquierda As Image
    Private Lapiz As New Pen(Color.Black)
    Private Pincel As New SolidBrush(Color.Black)
    Private PincelTitulo As New SolidBrush(Color.FromArgb(208, 208, 208))
    Private PincelBlanco As New SolidBrush(Color.White)
    Private PincelGris As New SolidBrush(Color.FromArgb(224, 224, 224))
    Private fpie As New Font("Arial", 8, FontStyle.Regular)

    Public Property RegionDeImpresion() As Rectangle
        Get
            Return _R
        End Get
        Set(ByVal Value As Rectangle)
            _R = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes ALTO_PIE, the band height Imprimir centres text in, boxed as Object.
    ''' </summary>
    ReadOnly Property AltoPie() As Object
        Get
            Return ALTO_PIE
        End Get
    End Property

    Public Sub Imprimir(ByVal G As Graphics)
        Dim lapiz As New Pen(Color.Black)
        Dim r As New Region(_R)
        G.Clip = r
        r.Dispose()

        ' MEDIO_PIE is zero, so the line runs along the footer's top edge.
        G.DrawLine(lapiz, _R.Left, _R.Top + MEDIO_PIE, _R.Right, _R.Top + MEDIO_PIE)
        lapiz.Dispose()

        ' Each text is drawn only when set, with its top offset by (ALTO_PIE - text height) / 2; a
        ' text 13 high gets CInt(1) = 1 below the top.
        If TextoCentrado <> Nothing Then
            Dim alto As Int32
            Dim Size As System.Drawing.SizeF
            Size = G.MeasureString(TextoCentrado, fpie)
            alto = CInt((ALTO_PIE - Size.Height) / 2)
            ' x = (Right + Left - width) / 2, so with Left 0 and Right 600 a 100-wide text starts
            ' at 250.
            G.DrawString(TextoCentrado, fpie, Pincel, (_R.Right + _R.Left - Size.Width) / 2, CType(_R.Top + alto, Integer))
        End If

        If TextoDerecho <> Nothing Then
            Dim alto As Int32
            Dim Size As System.Drawing.SizeF
            Size = G.MeasureString(TextoDerecho, fpie)
            alto = CInt((ALTO_PIE - Size.Height) / 2)
            ' The text's right edge ends at _R.Right.
            G.DrawString(TextoDerecho, fpie, Pincel, CType(_R.Right - Size.Width, Single), CType(_R.Top + alto, Integer))
        End If

        If TextoIzquierdo <> Nothing Then
            Dim alto As Int32
            Dim Size As System.Drawing.SizeF
            Size = G.MeasureString(TextoIzquierdo, fpie)
            alto = CInt((ALTO_PIE - Size.Height) / 2)
            G.DrawString(TextoIzquierdo, fpie, Pincel, CType(_R.Left, Single), CType(_R.Top + alto, Integer))
        End If

    End Sub

    Public Property TextoCentrado() As String
        Get
            Return _TextoCentrado
        End Get
        Set(ByVal Value As String)
            _TextoCentrado = Value
        End Set
    End Property

    Public Property TextoDerecho() As String
        Get
            Return _TextoDerecho
        End Get
        Set(ByVal Value As String)
            _TextoDerecho = Value
        End Set
    End Property

    Public Property TextoIzquierdo() As String
        Get
            Return _TextoIzquierdo
        End Get
        Set(ByVal Value As String)
            _TextoIzquierdo = Value
        End Set
    End Property

End Class
