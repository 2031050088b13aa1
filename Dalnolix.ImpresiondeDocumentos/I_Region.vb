' Contract for a printable block: it measures itself against a maximum size, carries a page and
' rectangle, and draws onto a Graphics.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Interface I_Region
    Sub Imprimir(ByVal G As Graphics, ByVal Pagina As Integer)
    Function GetSize(ByVal TamañoMaximo As Size, ByVal G As Graphics) As Size
    Property Pagina() As Integer
    Property DejarEspacio() As Boolean
    Property RegionDeImpresion() As RectangleF
End Interface
