''' <summary>
''' Splits the regions into pages under a shared header and footer and prints one page per call.
''' </summary>
Public Class Documento

#Region "PROPIEDADES PÚBLICAS"
    'Almacena las Regiones del Documento
    Private _Regiones As New ColeccionDeRegiones
    Public ReadOnly Property Regiones() As ColeccionDeRegiones
        Get
            Return _Regiones
        End Get
    End Property
    'Almacena el Encabezado
    Private _Encabezado As New RegionEncabezado
    Private _Encabezado1 As I_Region
    Public Property Encabezado() As I_Region
        Get
            Return _Encabezado1
        End Get
        Set(ByVal Value As I_Region)
            _Encabezado1 = Value
        End Set
    End Property

    'Almacena el Pie
    Private _Pie As New RegionPie
    Public ReadOnly Property Pie() As RegionPie
        Get
            Return _Pie
        End Get
    End Property

    'Almacena la separacion entre regiones
    Private _SeparacionEntreRegiones As Integer = 10
    Public Property SeparacionEntreRegiones() As Integer
        Get
            Return _SeparacionEntreRegiones
        End Get
        Set(ByVal Value As Integer)
            _SeparacionEntreRegiones = Value
        End Set
    End Property
#End Region

#Region "PROPIEDADES PRIVADAS"
    Private DocumentoPreparado As Boolean = False
    Private PaginaActual As Integer = 0
    Private CantidadPaginas As Integer = 0
#End Region

#Region "METODOS PUBLICOS"

	''' <summary>
	''' Call once per page; the result is whether more pages follow. The layout is computed on the
	''' first call and discarded after the last page, so the next print run lays out again.
	''' </summary>
	Public Function ImprimirProximaPagina(ByVal G As Graphics, ByVal MarginBounds As Rectangle) As Boolean

        'Si no está preparado, entonces lo preparamos
        If Not DocumentoPreparado Then
            ' Encabezado must be set before the first call, because the layout measures it.
            PrepararDocumento(MarginBounds, G)
        End If
        PaginaActual += 1
        'Imprimir las Regiones de la página actual
        Dim R As I_Region 'Region Temporal
        For Each R In Regiones
            R.Imprimir(G, PaginaActual)
        Next R

        ' With the fallback ids this yields e.g. "Pagina 2 de 5".
        Pie.TextoDerecho = MsgService.GetMsg("Pagina") & " " & PaginaActual.ToString & " " & MsgService.GetMsg("de") & " " & CantidadPaginas.ToString

        ' The header keeps page 1 and is printed as page 1, so its page check always passes and it
        ' appears on every page.
        Encabezado.Pagina = 1
        Encabezado.Imprimir(G, 1)
        Pie.Imprimir(G)

        'Determinar si hay más páginas
        If PaginaActual < CantidadPaginas Then
            'si hay más páginas que se quieren imprimir entonces retornamos true
            Return True
        Else
            'si no retornamos false e indicamos que se volverá a preparar el documento.
            DocumentoPreparado = False
            Return False
        End If
    End Function
#End Region

#Region "METODOS PRIVADOS"
    Private Sub PrepararDocumento(ByVal MarginBounds As Rectangle, ByVal G As Graphics)

        Dim AnchoPagina As Integer
        Dim AltoEncabezado As Integer
        Dim AltoPie As Integer
        Dim AnchoSeparacion As Integer

        Dim AltoRegion As Integer
        Dim PnY As Integer


        'Separación entre regiones en píxeles
        AnchoSeparacion = SeparacionEntreRegiones


        'Se obtiene el ancho de la página
        AnchoPagina = MarginBounds.Width

        'Se obtiene el alto del encabezado
        AltoEncabezado = CInt(Encabezado.GetSize(New Size(AnchoPagina, 100), G).Height)

        'Se obtiene el alto final de las regiones  
        'Espacio_total_disponible-Altodel_Encabezado-AltoPie
        AltoRegion = MarginBounds.Height - AltoEncabezado - Pie.AltoPie - AnchoSeparacion

        'Rectangulo del tamaño de impresión
        Dim TamañoImpresion As New Size(AnchoPagina, AltoRegion)


        'Colocación temporal en el punto 0
        PnY = 0

        CantidadPaginas = 1
        'Se calculan las áreas de impresión de todas las regiones
        Dim Reg As I_Region 'Region temporal
        For Each Reg In Regiones
            ' A page break only opens a new page; it gets no print area.
            If TypeOf (Reg) Is RegionSaltoDePagina Then
                CantidadPaginas += 1
                PnY = 0
            Else
                Dim tmRegImp As Size = Reg.GetSize(TamañoImpresion, G)
                'Determinacion de si la región se queda completa en la página
                If tmRegImp.Height > (AltoRegion - PnY) And tmRegImp.Height <= AltoRegion Then
                    CantidadPaginas += 1
                    PnY = 0
                End If

                'Separacion entre regiones
                If Reg.DejarEspacio Then
                    ' Centred across the width, e.g. X + (800 - 600) / 2 = X + 100, with the
                    ' separation added above it.
                    Reg.RegionDeImpresion = _
                        New RectangleF(CSng(MarginBounds.X + (AnchoPagina - tmRegImp.Width) / 2), _
                        CSng(SeparacionEntreRegiones + MarginBounds.Y + PnY + AltoEncabezado), _
                        tmRegImp.Width, Math.Min(tmRegImp.Height, TamañoImpresion.Height))
                    PnY += tmRegImp.Height + SeparacionEntreRegiones

                Else
                    If PnY = 0 Then
                        ' The first region on a page without spacing still starts 10 below the
                        ' header.
                        PnY = 10
                    End If
                    Reg.RegionDeImpresion = _
                        New RectangleF(CSng(MarginBounds.X + (AnchoPagina - tmRegImp.Width) / 2), _
                        CSng(MarginBounds.Y + PnY + AltoEncabezado), _
                        tmRegImp.Width, Math.Min(tmRegImp.Height, TamañoImpresion.Height))
                    PnY += tmRegImp.Height
                End If
                ' 1-based page number; a region draws only when it matches the page being printed.
                Reg.Pagina = CantidadPaginas
            End If
        Next

        ' Reset so the next call prints page 1.
        PaginaActual = 0

        'Se indica que el documento ha sido preparado
        DocumentoPreparado = True

        'Se asigna el Área de Impresión del Encabezado
        Encabezado.RegionDeImpresion = New RectangleF(MarginBounds.X, MarginBounds.Y, MarginBounds.Width, AltoEncabezado)

        'se asigna el área de impresión del Pie
        Pie.RegionDeImpresion = New Rectangle(MarginBounds.X, CInt(MarginBounds.Bottom - Pie.AltoPie), MarginBounds.Width, CInt(Pie.AltoPie))
    End Sub

#End Region

End Class
