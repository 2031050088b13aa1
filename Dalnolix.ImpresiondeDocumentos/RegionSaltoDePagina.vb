' Implements I_Region with every member body empty, so it stores and draws nothing. GetSize
' returns a zero Size, Pagina reads 0, DejarEspacio reads False and RegionDeImpresion reads an
' empty RectangleF, whatever was assigned. Setters discard their value.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class RegionSaltoDePagina
    Implements I_Region

    Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
        Get
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize

    End Function

    Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir

    End Sub

    Public Property Pagina() As Integer Implements I_Region.Pagina
        Get
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

    Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
        Get
        End Get
        Set(ByVal Value As System.Drawing.RectangleF)
        End Set
    End Property
End Class
