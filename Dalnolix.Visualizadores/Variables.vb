' Windows Forms control that plots time series as horizontal bands stacked top to bottom, one per
' distinct variable name, all sharing one date axis along the bottom. Curves go through
' AgregarCurva into a GraficoVariable band, and each layout, date or cursor change is passed to
' every band before Actualizar redraws. CalcularRectangulosDeZonas sets the screen rectangles that
' painting, mouse hit-testing and the mouse-to-date math all read. ImprimirGrafico reuses the same
' drawing for any Graphics target, which serves printing through RegVar and copying to the
' clipboard as JPEG or enhanced metafile.
Option Explicit On
Option Compare Binary 
Option Strict Off
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO
Imports Dalnolix.ImpresiondeDocumentos
Public Class Variables
    ''' <summary>
    ''' The getter returns the preference's outer color, and the setter writes that same color to
    ''' the base rather than Value, so the background follows Preferencia whatever is assigned.
    ''' </summary>
    Shadows Property BackColor() As Color
        Get
            Return Preferencia.ColorFondoExterior
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Preferencia.ColorFondoExterior
        End Set
    End Property
#Region " Codigo para el ClipBoard "
    Private Declare Function SetClipboardData Lib "user32" (ByVal wFormat As Long, ByVal hMem As IntPtr) As Long
    Private Declare Function EmptyClipboard Lib "user32" () As Long
    Private Declare Function CloseClipboard Lib "user32" () As Long
    Private Declare Function OpenClipboard Lib "user32" (ByVal hwnd As IntPtr) As Long
#End Region
#Region " Declaraciones "
    ''' <summary>
    ''' Shared, so every instance of the control reads and reacts to the same preference object;
    ''' each constructor attaches its own handler to OnChanges.
    ''' </summary>
    Shared WithEvents _Preferencia As New ClsPreferencia
    ''' <summary>
    ''' The default visible range is the last 30 days up to today, with the cursor date halfway
    ''' through it.
    ''' </summary>
    Private _FechaInicial As Date = Today.AddDays(-30)
    Private _FechaFinal As Date = Today
    Private _MinY As Single = 0
    Private _MaxY As Single = 1000
    Private _LeyendaVariable As String = "Variable"
    Private _CursorVisible As Boolean = False
    Private _Cursor As Date = Today.AddDays(-15)
    '**********************************************************************************
    'Rectangulos necesarios para manejar las distintas zonas del control
    '**********************************************************************************
    Private RecGraficos As RectangleF
    Private RecEjeT As RectangleF
    ''' <summary>
    ''' Holds GraficoVariable bands in display order, top to bottom; AgregarCurva appends new bands,
    ''' so a new variable appears as the lowest band.
    ''' </summary>
    Private GraficosVariable As New ArrayList
    Private jj As Integer
    ''' <summary>
    ''' Set by GetMousePlace when the pointer is over a band's Y axis and by MouseDown when a cursor
    ''' drag starts; CambiarEscala depends on it being set.
    ''' </summary>
    Private GV_Seleccionado As GraficoVariable
    '**********************************************************************************
    'Variables necesarias para manejar el cursor
    '**********************************************************************************
    Private MoviendoCursor As Boolean
    ''' <summary>
    ''' Recorded on every mouse press, whatever the button, because the DoubleClick handler gets no
    ''' coordinates and reads this point instead.
    ''' </summary>
    Private Pmouse As PointF
    Private OffsetX As Single
    Private AnchoGrafico As Single
#End Region
    Sub New()
        AddHandler _Preferencia.OnChanges, AddressOf _Preferencia_OnChanges
    End Sub
    Public ReadOnly Property Preferencia() As ClsPreferencia
        Get
            Return _Preferencia
        End Get
    End Property
#Region " Fechas y Conf. General "
    '**********************************************************************************
    'Fechas y Conf. General 
    '**********************************************************************************
    Public ReadOnly Property FechaInicial() As Date
        Get
            Return _FechaInicial
        End Get
    End Property
    Public ReadOnly Property FechaFinal() As Date
        Get
            Return _FechaFinal
        End Get
    End Property
    <Localizable(True)> Property LeyendaVariable() As String
        Get
            Return _LeyendaVariable
        End Get
        Set(ByVal Value As String)
            ' Skips the redraw when the text has not changed.
            If _LeyendaVariable = Value Then Exit Property
            _LeyendaVariable = Value
            Actualizar()
        End Set
    End Property
    Public ReadOnly Property MinY() As Single
        Get
            Return _MinY
        End Get
    End Property
    Public ReadOnly Property MaxY() As Single
        Get
            Return _MaxY
        End Get
    End Property
#End Region
#Region " Propiedades del Cursor "
    '*******************************************************************************
    'Propiedades del Cursor 
    '*******************************************************************************
    Public Property CursorVisible() As Boolean
        Get
            Return _CursorVisible
        End Get
        Set(ByVal Value As Boolean)
            Dim GV As GraficoVariable
            If Value = _CursorVisible Then Exit Property
            _CursorVisible = Value
            ' Turning the cursor on recentres it at the midpoint of the range, e.g. a 30-day range
            ' puts it 15 days after FechaInicial; turning it off keeps the last date.
            If Value Then _Cursor = FechaInicial.AddSeconds(FechaFinal.Subtract(FechaInicial).TotalSeconds / 2)
            ' Every band gets the date and the visibility and has its table repositioned, so all
            ' bands show the cursor at the same date.
            For Each GV In GraficosVariable
                GV.Cursor = _Cursor
                GV.CursorVisible = Value
                PosicionarTablaDe(GV)
            Next
            Actualizar()
        End Set
    End Property
    Public Property FechaCursor() As Date
        Get
            Return _Cursor
        End Get
        Set(ByVal Value As Date)
            Dim Gr As GraficoVariable
            If Value = _Cursor Then Exit Property
            _Cursor = Value
            ' Only the cursor date is passed on here; tables are not repositioned as the cursor
            ' moves.
            For Each Gr In GraficosVariable
                Gr.Cursor = Value
            Next
            Actualizar()
        End Set
    End Property
#End Region
    Public ReadOnly Property CantidadCurvas() As Integer
        Get
            Dim Cant As Integer = 0
            Dim G As GraficoVariable
            For Each G In GraficosVariable
                ' Adds up the curves across all bands, so the total counts curves rather than
                ' variables.
                Cant += G.CantidadDeCurvas
            Next
            Return Cant
        End Get
    End Property
#Region " Impresion y Copiado "
    Public Sub CopiarGraficoJpeg()
        Dim ImagenJpg As Bitmap, G As Graphics, Alto As Single = Me.Height
        Dim Ancho As Single = Me.Width, Mem As MemoryStream, Imagen As Bitmap
        ' The 24-bit format gives the JPEG encoder an image with no alpha channel.
        ImagenJpg = New Bitmap(CInt(Ancho), CInt(Alto), System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        G = Graphics.FromImage(ImagenJpg)
        ImprimirGrafico(G, New RectangleF(0, 0, Ancho, Alto))
        G.Dispose()
        Mem = New MemoryStream
        ' Encoding to JPEG and decoding again puts the JPEG-compressed pixels on the clipboard
        ' rather than the raw render.
        ImagenJpg.Save(Mem, System.Drawing.Imaging.ImageFormat.Jpeg)
        ImagenJpg.Dispose()
        Imagen = CType(Image.FromStream(Mem), Bitmap)
        ' Passing True asks the clipboard to keep the data after the application exits.
        Clipboard.SetDataObject(Imagen, True)
        Imagen.Dispose()
        Mem.Dispose()
    End Sub
    Private Class ClipboardMetafileHelper                

        Public Declare Function OpenClipboard Lib "user32.dll" ( _
            ByVal hWnd As IntPtr) As Boolean

        Public Declare Function EmptyClipboard Lib "user32.dll" () As Boolean

        Public Declare Function SetClipboardData Lib "user32.dll" ( _
            ByVal uFormat As Integer, ByVal hWnd As IntPtr) As IntPtr

        Public Declare Function CloseClipboard Lib "user32.dll" () As Boolean

        Public Declare Function CopyEnhMetaFile Lib "gdi32.dll" Alias "CopyEnhMetaFileA" ( _
            ByVal hemfSrc As IntPtr, ByVal hNULL As IntPtr) As IntPtr

        Public Declare Function DeleteEnhMetaFile Lib "gdi32.dll" _
            (ByVal hemfSrc As IntPtr) As Boolean

        ' Takes a Metafile and pushes it on the clipboard.
        Public Shared Function PutEnhMetafileOnClipboard( _
          ByVal hWnd As IntPtr, ByVal mf As Metafile) As Boolean
            Dim bResult As Boolean = False
            bResult = False

            Dim hEMF, hEMF2 As IntPtr
            ' A zero handle means the metafile gave no usable handle, and nothing is placed on the
            ' clipboard.
            hEMF = mf.GetHenhmetafile()
            ' invalid metafile
            If Not hEMF.Equals(New IntPtr(0)) Then
                ' Copies the metafile into a new memory handle; this copy is what the clipboard
                ' receives, and once SetClipboardData succeeds the system owns it.
                hEMF2 = CopyEnhMetaFile(hEMF, New IntPtr(0))
                If Not hEMF2.Equals(New IntPtr(0)) Then
                    If OpenClipboard(hWnd) Then
                        If EmptyClipboard() Then
                            Dim hRes As IntPtr = SetClipboardData(14, hEMF2) ' CF_ENHMETAFILE
                            ' Success is reported only when SetClipboardData returns the same
                            ' handle it was given.
                            bResult = hRes.Equals(hEMF2)
                            CloseClipboard()
                        End If
                    End If
                End If
                ' Deletes only the handle taken from the Metafile object; the copy stays with the
                ' clipboard.
                DeleteEnhMetaFile(hEMF)
            End If
            Return bResult
        End Function
    End Class
    Public Sub CopiarGraficoMetafile(ByVal IncluirTablas As Boolean)
        Dim G As Graphics, ImagenEMF As Metafile, GInterno As Graphics
        Dim Alto, Ancho As Single
        Dim Hdc As IntPtr

        ' The control's screen device context is the reference device for the metafile, and the
        ' frame is the control's size in pixels.
        G = Me.CreateGraphics
        Hdc = G.GetHdc
        Alto = Me.Height
        Ancho = Me.Width
        ImagenEMF = New Metafile(Hdc, New Rectangle(0, 0, CInt(Ancho), CInt(Alto)), MetafileFrameUnit.Pixel)
        GInterno = Graphics.FromImage(ImagenEMF)
        ImprimirGrafico(GInterno, New RectangleF(0, 0, Ancho, Alto))
        GInterno.Dispose()
        ' The device context is released only after drawing into the metafile is finished.
        G.ReleaseHdc(Hdc)
        G.Dispose()
        ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, ImagenEMF)
    End Sub
    Public Sub ImprimirGrafico(ByVal G As Graphics, ByVal Rec As RectangleF)
        Dim AltoEjeT As Single, AnchoEjeV As Single, Gr As GraficoVariable
        Dim GVar As GraficoVariable, Alto As Single, jy As Single
        Try
            AltoEjeT = GetAltoEjeTem()
            AnchoEjeV = GetAnchoEjeVariable(Me.CreateGraphics)
            ' The time axis sits along the bottom of Rec, starts after the Y-axis column and
            ' leaves a 10-unit right margin.
            RecEjeT = New RectangleF(Rec.X + AnchoEjeV, Rec.Y + Rec.Height - AltoEjeT, Rec.Width - AnchoEjeV - 10, AltoEjeT)

            If GraficosVariable.Count = 0 Then Exit Sub
            ' Each band gets an equal share of the height left after the time axis, a 5-unit top
            ' margin and 10-unit gaps; e.g. height 400, axis 20 and 3 bands give (400-20-5-20)/3 ≈
            ' 118.33, with bands at y 5, 133.33 and 261.67, the last ending at 380, just above the
            ' axis.
            Alto = (Rec.Height - AltoEjeT - 5 - (GraficosVariable.Count - 1) * 10) / GraficosVariable.Count
            jy = 5
            For Each Gr In GraficosVariable
                ' Band rectangles are overwritten with Rec-based coordinates so the bands draw
                ' into the target area.
                Gr.RectanguloEje = New RectangleF(Rec.X, Rec.Y + jy, AnchoEjeV, Alto)
                Gr.RectanguloGrafico = New RectangleF(Rec.X + AnchoEjeV, Rec.Y + jy, Rec.Width - AnchoEjeV - 10, Alto)
                jy += Alto + 10
            Next
            Try
                G.FillRectangle(Brushes.White, Rec)
                DibujarEjeT(G, RecEjeT)
                For Each GVar In GraficosVariable
                    GVar.Dibujar(G)
                Next
            Catch Ex As Exception
                ' A failure while drawing ends the drawing quietly; the message is read into a
                ' local and not shown.
                Dim Mensaje As String = Ex.Message
            End Try
            ' Restores the screen-based rectangles that the lines above replaced with target
            ' coordinates, so painting and mouse hit-testing stay right after printing or copying.
            CalcularRectangulosDeZonas()
        Catch Ex As Exception
            Dim Mensaje As String = Ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Adapts the control to the document printing layout: the printer asks it for a size, then has
    ''' it draw on its assigned page inside the region it was given.
    ''' </summary>
    Private Class RegVar
        Implements I_Region
        Private VisVar As Variables
        Sub New(ByVal VisVar As Variables)
            Me.VisVar = VisVar
        End Sub
        Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
            Get
                Return False
            End Get
            Set(ByVal Value As Boolean)
            End Set
        End Property
        ''' <summary>
        ''' Asks for the full width and two thirds of the available height, e.g. a 600 x 900 maximum
        ''' yields 600 x 600.
        ''' </summary>
        Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
            Dim Width As Single, R As RectangleF, Alto As Single
            Width = TamañoMaximo.Width
            Alto = TamañoMaximo.Height
            R = New RectangleF(0, 0, TamañoMaximo.Width, 2 * TamañoMaximo.Height / 3)

            Return New Size(CInt(Width), CInt(2 * TamañoMaximo.Height / 3))
        End Function
        Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
            Dim reg As Region
            ' Draws nothing on any page but the one assigned in Pagina.
            If Pagina <> Me.Pagina Then Exit Sub
            ' Saves the current clip so it can be put back after drawing is limited to the print
            ' region.
            reg = G.Clip.Clone
            G.Clip = New Region(Me.RegionDeImpresion)
            VisVar.ImprimirGrafico(G, Me.RegionDeImpresion)
            G.Clip = reg
        End Sub
        Property Pagina() As Integer Implements I_Region.Pagina
            Get
                Return _p
            End Get
            Set(ByVal Value As Integer)
                _p = Value
            End Set
        End Property
        Dim _p As Integer

        Property RegionDeImpresion() As RectangleF Implements I_Region.RegionDeImpresion
            Get
                Return _R
            End Get
            Set(ByVal Value As RectangleF)
                _R = Value
            End Set
        End Property
        Dim _R As RectangleF
    End Class
#End Region
    Sub AutoEscalar()
        ' Keeps the earlier Actualizando value so a call nested inside another update restores it
        ' rather than clearing it.
        Dim OldAct As Boolean = Actualizando
        Actualizando = True

        'OK: Autoescalar
        Dim Gr As GraficoVariable, Dmax As Date = Date.MaxValue, Dmin As Date = Date.MinValue
        Dim D1 As Date, D2 As Date

        For Each Gr In GraficosVariable
            Gr.AutoescalarEjeY()
            Gr.GetExtremosDeCurva(D1, D2)
            If Dmax > D1 Then Dmax = D1
            If Dmin < D2 Then Dmin = D2
        Next
        ' A span shorter than a day is widened by moving the start one day back. With no bands,
        ' both sentinels stay as they are and the comparison is negative, so the start moves back
        ' from Date.MaxValue.
        If Dmin.Subtract(Dmax).TotalDays < 1 Then Dmax = Dmax.AddDays(-1)
        ' Adds a twentieth of the span past the end, e.g. data from day 1 to day 11 (10 days)
        ' extends the end by 12 hours.
        If Dmin <> Date.MinValue Then Dmin = Dmin.AddSeconds(Dmin.Subtract(Dmax).TotalSeconds / 20)

        Actualizando = OldAct
        ' Only when at least one band reported extremes are the dates changed; otherwise the
        ' control just redraws.
        If Dmax <> Date.MaxValue And Dmin <> Date.MinValue Then
            CambiarFechas(Dmax, Dmin.AddSeconds(Dmin.Subtract(Dmax).TotalSeconds / 20))
        Else
            Me.Actualizar()
        End If
    End Sub
    Sub RemoverCurva(ByVal C As ClsCurva)
        Dim GV As GraficoVariable
        For Each GV In GraficosVariable
            ' Only the first band whose variable name matches the curve's is handled.
            If GV.NombreVariable = C.NombreVariable Then
                GV.RemoverCurva(C)
                PosicionarTablaDe(GV)
                If GV.CantidadDeCurvas = 0 Then
                    ' Exit Sub follows straight after this removal, so the For Each never steps on
                    ' through the list it changed; the remaining bands are then laid out again to
                    ' share the freed height.
                    GraficosVariable.Remove(GV)
                    CalcularRectangulosDeZonas()
                End If
                Actualizar()
                Exit Sub
            End If
        Next
    End Sub
    Sub CambiarFechas()
        Dim Ffechas As New FormFechas(FechaInicial, FechaFinal)
        If Ffechas.ShowDialog = DialogResult.OK Then
            CambiarFechas(Ffechas.Minimo, Ffechas.Maximo)
        End If
    End Sub
    Sub CambiarFechas(ByVal Fmin As Date, ByVal Fmax As Date)
        Dim Gv As GraficoVariable
        ' Stores the range before passing it on, since the bands, the axis labels and the cursor
        ' math all read FechaInicial and FechaFinal.
        _FechaInicial = Fmin
        _FechaFinal = Fmax
        For Each Gv In GraficosVariable
            Gv.CambiarFechas(Fmin, Fmax)
            PosicionarTablaDe(Gv)
        Next
        Actualizar()
    End Sub
    Sub CambiarEscala()
        ' Precondition: GV_Seleccionado must already be set, normally by GetMousePlace returning
        ' EjeY.
        Dim Fe As New FormEscalas(0, 100000, 2, GV_Seleccionado.MinY, GV_Seleccionado.MaxY, GV_Seleccionado.UnidadVariable)
        If Fe.ShowDialog = DialogResult.OK Then
            GV_Seleccionado.CambiarExtremosVariable(Fe.Minimo, Fe.Maximo)
            Me.Actualizar()
        End If
    End Sub
    Function GetMousePlace(ByVal X As Integer, ByVal Y As Integer) As GraficadorBase.EMousePlace
        Dim GV As GraficoVariable, Rec As RectangleF
        ' The time axis is tested first; the Y-axis test also records the band under the pointer
        ' as the selection, a side effect that CambiarEscala depends on.
        If RecEjeT.Contains(X, Y) Then Return EMousePlace.EjeX
        For Each GV In GraficosVariable
            Rec = GV.RectanguloEje
            If Rec.Contains(X, Y) Then
                GV_Seleccionado = GV
                Return EMousePlace.EjeY
            End If
        Next
        Return EMousePlace.None
    End Function
    Sub ActualizarNombres()
        Dim GV As GraficoVariable
        For Each GV In GraficosVariable
            GV.PosicionarTabla(Me.CreateGraphics)
        Next
    End Sub
    Function AgregarCurva(ByVal C As ClsCurva) As Boolean
        Dim G As GraficoVariable
        ' When the cursor is shown, the new curve's cursor index is set to the sample nearest the
        ' cursor date.
        If CursorVisible Then C.IndiceCursor = C.BuscarIndiceMasCercano(FechaCursor)
        C.BuscarExtremos(FechaInicial, FechaFinal)
        For Each G In GraficosVariable
            ' Curves whose variable name matches an existing band join that band and share its Y
            ' axis.
            If G.NombreVariable = C.NombreVariable Then
                AgregarCurva = G.AgregarCurva(C)
                PosicionarTablaDe(G)
                AutoEscalar()
                Exit Function
            End If
        Next
        ' A new band takes the control's current preference, date range and cursor state, so it
        ' matches the bands already shown.
        G = New GraficoVariable
        G.Preferencia = Preferencia
        G.NombreVariable = C.NombreVariable
        G.UnidadVariable = C.UnidadVariable
        G.CambiarFechas(FechaInicial, FechaFinal)
        G.Cursor = FechaCursor
        G.CursorVisible = CursorVisible
        AgregarCurva = G.AgregarCurva(C)
        G.AutoescalarEjeY()
        PosicionarTablaDe(G)
        GraficosVariable.Add(G)
        CalcularRectangulosDeZonas()
        ' AutoEscalar runs after every addition, so the date range can widen to cover the new
        ' curve.
        AutoEscalar()
    End Function
    Function GetRegionImpresion() As Dalnolix.ImpresiondeDocumentos.I_Region
        ' Each call returns a new print region; the caller sets its page and print rectangle
        ' before printing.
        Return New RegVar(Me)
    End Function

#Region " On Paint "
    '**********************************************
    'On_Paint
    '**********************************************                
    Private Sub On_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim Gr As GraficoVariable
        Try
            e.Graphics.Clear(Me.BackColor)
            DibujarEjeT(e.Graphics, RecEjeT)
            For Each Gr In GraficosVariable
                Gr.Dibujar(e.Graphics)
            Next
            ' With no bands, a placeholder band with a 0 to 20 scale and the legend text is drawn,
            ' placed with the OffsetX and AnchoGrafico worked out in CalcularRectangulosDeZonas.
            If GraficosVariable.Count = 0 Then
                Dim GraV As New GraficoVariable
                GraV.Preferencia = Preferencia
                GraV.CambiarExtremosVariable(0, 20)
                GraV.NombreVariable = _LeyendaVariable
                GraV.UnidadVariable = ""
                GraV.RectanguloEje = New RectangleF(0, 5, OffsetX, Me.Height - RecEjeT.Height - 5)
                GraV.RectanguloGrafico = New RectangleF(OffsetX, 5, AnchoGrafico, Me.Height - RecEjeT.Height - 5)
                GraV.Dibujar(e.Graphics)
            End If
        Catch ex As Exception
            Dim m As String = ex.Message
        End Try
    End Sub
#End Region
#Region " On Mouse "
    '************************************************
    'On Mouse
    '************************************************
    Private Sub Variables_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Dim GV As GraficoVariable, XCursor As Single
        Pmouse = New PointF(e.X, e.Y)
        If e.Button <> MouseButtons.Left Then Exit Sub
        For Each GV In GraficosVariable
            If GV.RectanguloGrafico.Contains(e.X, e.Y) Then
                'Veo si clickeo sobre la línea del cursor
                If CursorVisible Then
                    ' Maps the cursor date to pixels by its share of the range; e.g. a 10-day
                    ' range, cursor on day 4, band X 60 and width 500 give 60 + 0.4 × 500 = 260.
                    XCursor = CSng(FechaCursor.Subtract(FechaInicial).TotalSeconds * GV.RectanguloGrafico.Width / FechaFinal.Subtract(FechaInicial).TotalSeconds + GV.RectanguloGrafico.X)
                    ' A press within 4 pixels of the cursor line starts a drag and does not move
                    ' the cursor.
                    If Math.Abs(XCursor - e.X) < 4 Then
                        MoviendoCursor = True
                        GV_Seleccionado = GV
                        Exit Sub
                    End If
                End If
                ' Any other press in a band jumps the cursor to the clicked date, e.g. OffsetX 60,
                ' AnchoGrafico 500 and x 185 give a quarter of the way through the range.
                If CursorVisible Then FechaCursor = FechaInicial.AddSeconds((e.X - OffsetX) * FechaFinal.Subtract(FechaInicial).TotalSeconds / AnchoGrafico)
            End If
        Next
    End Sub
    Private Sub Variables_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        MoviendoCursor = False
    End Sub
    Private Sub Variables_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Dim GV As GraficoVariable, XCursor As Single
        If MoviendoCursor Then
            ' While dragging, the date follows the pointer's X with the same mapping as a click,
            ' even outside the bands.
            FechaCursor = FechaInicial.AddSeconds((e.X - OffsetX) * FechaFinal.Subtract(FechaInicial).TotalSeconds / AnchoGrafico)
        ElseIf CursorVisible Then
            For Each GV In GraficosVariable
                If GV.RectanguloGrafico.Contains(e.X, e.Y) Then
                    'Veo si el mouse está sobre la línea del cursor
                    XCursor = CSng(FechaCursor.Subtract(FechaInicial).TotalSeconds * GV.RectanguloGrafico.Width / FechaFinal.Subtract(FechaInicial).TotalSeconds + GV.RectanguloGrafico.X)
                    ' Uses the same 4-pixel tolerance as MouseDown, so the split cursor appears
                    ' exactly where a press would start a drag.
                    If Math.Abs(XCursor - e.X) < 4 Then
                        Me.Cursor = System.Windows.Forms.Cursors.VSplit
                        Exit Sub
                    End If
                End If
            Next
            ' Reached when the pointer is not near the cursor line in any band.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
#End Region
#Region " On Double Click con el mouse "
    Private Sub Espectral_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        ' Pmouse is the point of the last press, which is where the double click happened.
        If RecEjeT.Contains(Pmouse) Then
            Dim Ff As New FormFechas(FechaInicial, FechaFinal)
            If Ff.ShowDialog = DialogResult.OK Then
                CambiarFechas(Ff.Minimo, Ff.Maximo)
            End If
        Else
            Dim Gr As GraficoVariable
            For Each Gr In GraficosVariable
                If Gr.RectanguloEje.Contains(Pmouse) Then
                    Dim Fe As New FormEscalas(0, 100000, 2, Gr.MinY, Gr.MaxY, Gr.UnidadVariable)
                    If Fe.ShowDialog = DialogResult.OK Then
                        Gr.CambiarExtremosVariable(Fe.Minimo, Fe.Maximo)
                        Me.Actualizar()
                    End If
                    Fe.Dispose()
                    Exit Sub
                End If
            Next
        End If
    End Sub
#End Region
    Private Sub VisEspMaintraq_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CalcularRectangulosDeZonas()
    End Sub
    Private Sub CalcularRectangulosDeZonas()
        Dim AltoEjeT As Single, AnchoEjeV As Single, GV As GraficoVariable
        Dim Alto As Single, jy As Single
        AltoEjeT = GetAltoEjeTem()
        Using Gm As Graphics = Me.CreateGraphics
            AnchoEjeV = GetAnchoEjeVariable(Gm)
        End Using
        ' The time axis runs along the bottom of the control and starts after the Y-axis column.
        RecEjeT = New RectangleF(AnchoEjeV, Me.Height - AltoEjeT, Me.Width - AnchoEjeV - 10, AltoEjeT)
        ' The mouse-to-date conversions and the placeholder panel read these values.
        OffsetX = AnchoEjeV
        AnchoGrafico = Me.Width - AnchoEjeV - 10
        If GraficosVariable.Count = 0 Then Exit Sub
        CType(GraficosVariable(0), GraficoVariable).RectanguloEje = New RectangleF(0, 0, AnchoEjeV, Me.Height - AltoEjeT)
        CType(GraficosVariable(0), GraficoVariable).RectanguloGrafico = New RectangleF(AnchoEjeV, 0, Me.Width - AnchoEjeV - 10, Me.Height - AltoEjeT)
        ' Same equal-share layout as ImprimirGrafico, using the control's size instead of a target
        ' rectangle.
        Alto = (Me.Height - AltoEjeT - 5 - (GraficosVariable.Count - 1) * 10) / GraficosVariable.Count
        jy = 5
        For Each GV In GraficosVariable
            GV.RectanguloEje = New RectangleF(0, jy, AnchoEjeV, Alto)
            GV.RectanguloGrafico = New RectangleF(AnchoEjeV, jy, Me.Width - AnchoEjeV - 10, Alto)
            jy += Alto + 10
        Next
    End Sub
    Private Function GetAnchoEjeVariable(ByVal G As Graphics) As Single
        'Parámetros: Valor promedio mas largo, 3 caracteres hacia arriba y hacia abajo
        Dim CarPromedio As Integer = Preferencia.DivisionesY, Valor As Single = 0
        Dim SF As SizeF
        SF = G.MeasureString("100.01", Preferencia.Fuente)
        ' The width of the sample label "100.01" plus one line height and a 10-unit margin; e.g. a
        ' label 40 wide and 13 high gives 63.
        GetAnchoEjeVariable = SF.Width + SF.Height + 10
    End Function
    Private Function GetAltoEjeTem() As Single
        ' One font line plus 5 units of padding.
        Return Preferencia.Fuente.Height + 5
    End Function
    Private Sub PosicionarTablaDe(ByVal GV As GraficoVariable)
        Using Gc As Graphics = Me.CreateGraphics
            GV.PosicionarTabla(Gc)
        End Using
    End Sub
    ''' <summary>
    ''' The label detail depends on the span: with DivisionesX = 5, a 10-day range shows dates only,
    ''' a 3-day range adds the hour as in "14hs.", and under a day adds the short time.
    ''' </summary>
    Private Function GetStrFecha(ByVal F As Date) As String
        Dim Dias As Integer = FechaFinal.Subtract(FechaInicial).Days
        If Dias >= Preferencia.DivisionesX Then
            Return F.ToShortDateString
        ElseIf Dias > 0 Then
            Return F.ToShortDateString & " " & F.ToString("HH""hs.""")
        End If
        Return F.ToShortDateString & " " & F.ToShortTimeString
    End Function
    Private Sub DibujarEjeT(ByVal G As Graphics, ByVal R As RectangleF)
        Dim StrIzq As String, StrDer As String
        Dim X1 As Single, X2 As Single, Y1 As Single
        StrIzq = GetStrFecha(FechaInicial)
        StrDer = GetStrFecha(FechaFinal)

        'Veo si entran los últimos números
        Dim Sf As SizeF = G.MeasureString(StrDer, Preferencia.Fuente)
        ' When the right label needs more than a little under half the width, the axis gets no
        ' labels at all.
        If R.Width < 2.04 * Sf.Width Then Exit Sub

        Y1 = R.Y + (R.Height - Sf.Height) / 2
        X1 = R.X
        ' The end label is right-aligned to the axis edge.
        X2 = R.Right - Sf.Width

        'En casos muy extraños no grafico nada
        If X1 < 0 Or X2 - X1 < Sf.Width Then Exit Sub

        Dim Sb As New System.Drawing.SolidBrush(Preferencia.ColorFuente)
        G.DrawString(StrIzq, Preferencia.Fuente, Sb, X1, Y1)
        G.DrawString(StrDer, Preferencia.Fuente, Sb, X2, Y1)
        'Ahora dibujo las demás marcas
        Dim DivX As Integer = Preferencia.DivisionesX
        ' Drops divisions until each slot of the width left after the two end labels holds 1.1
        ' label widths; e.g. width 600, label 60 and 10 divisions: 480 < 660 goes to 9, then 8,
        ' then 7, where 480 < 462 fails and the loop stops at 7.
        While DivX > 1 And R.Width - 2 * Sf.Width < (Sf.Width * 1.1) * DivX
            DivX -= 1
        End While
        If DivX > 1 Then 'dibujo los numeros que falten
            Dim i As Integer, dt As TimeSpan, F As Date = FechaInicial, Y As Single
            ' Each interior label is a whole division later than the one before, with the span
            ' split evenly into DivX steps.
            dt = System.TimeSpan.FromSeconds(FechaFinal.Subtract(FechaInicial).TotalSeconds / DivX)
            For i = 1 To DivX - 1
                F = F.Add(dt)
                Y = X1 + i * (X2 - X1) / DivX
                ' Each interior label is centred on its division mark.
                G.DrawString(GetStrFecha(F), Preferencia.Fuente, Sb, R.X + i * R.Width / DivX - Sf.Width / 2, Y1)
            Next
        End If
        Sb.Dispose()
    End Sub

    ''' <summary>
    ''' Runs for each instance on any change to the shared preferences, passing the object to every
    ''' band again before the redraw.
    ''' </summary>
    Private Sub _Preferencia_OnChanges()
        Dim G As GraficoVariable
        For Each G In GraficosVariable
            G.Preferencia = Preferencia
        Next
        Actualizar()
    End Sub
End Class
