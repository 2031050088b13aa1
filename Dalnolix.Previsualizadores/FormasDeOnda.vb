' Shows up to five waveform plots stacked top to bottom in one control, each drawn by its own
' GraficoFDO. Assigning any of the five write-only properties rebuilds the plot list from every
' slot that holds a waveform, in a fixed order, and recomputes each plot's on-screen rectangle
' from the control height. Resize repeats that layout, and Paint draws each plot in its screen
' rectangle. Imprimir lays the same plots out inside a rectangle the caller gives and stores the
' result separately, so printing leaves the screen layout alone. Mouse down stores the press
' point; right-button release and double-click use it to find the plot under the cursor and raise
' an event with that plot's waveform.
Imports Dalnolix.Previsualizadores.ClsPreferencia
Imports System.Drawing.Drawing2D

Public Class FormasDeOnda
    Inherits GraficadorBase

    Public Event OnDobleClick(ByVal F As ClsFdo)
    Public Event OnBotonDerecho(ByVal P As PointF, ByVal F As ClsFdo)

    Private Preferencia As New ClsPreferencia

    Private F_acel As ClsFdo = Nothing
    Private F_vel As ClsFdo = Nothing
    Private F_desp As ClsFdo = Nothing
    Private F_env As ClsFdo = Nothing
    Private F_corr As ClsFdo = Nothing

    ''' <summary>
    ''' Holds one GraficoFDO per slot that holds a waveform, in the order acel, vel, desp, env,
    ''' corr; this order is the top-to-bottom stacking and the hit-test order.
    ''' </summary>
    Private GraficosFdo As New ArrayList

    ''' <summary>
    ''' Position of the last button press; the right-click and double-click handlers hit-test with
    ''' this point, not with the release point.
    ''' </summary>
    Private Pmouse As PointF

    Public Overloads Property BackColor() As Color
        Get
            ' Reading returns the preference's outer background colour, which On_Paint uses
            ' through Me.BackColor to clear the control.
            Return Preferencia.ColorFondoExterior
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Preferencia.ColorFondoExterior
        End Set
    End Property

    Public ReadOnly Property FdoVisibles() As Integer
        Get
            ' Counts only the slots that currently hold a waveform.
            Return GraficosFdo.Count
        End Get
    End Property

#Region " Constructor "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Properties "

    Public WriteOnly Property FdOAceleracion() As ClsFdo
        Set(ByVal Value As ClsFdo)
            ' Each of these setters replaces one slot and rebuilds the whole list, so assigning
            ' Nothing removes that plot and the others grow to share its space.
            F_acel = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property

    Public WriteOnly Property FdOVelocidad() As ClsFdo
        Set(ByVal Value As ClsFdo)
            F_vel = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property

    Public WriteOnly Property FdOEnvolvente() As ClsFdo
        Set(ByVal Value As ClsFdo)
            F_env = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property

    Public WriteOnly Property FdODesplazamiento() As ClsFdo
        Set(ByVal Value As ClsFdo)
            F_desp = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property

    Public WriteOnly Property FdOCorriente() As ClsFdo
        Set(ByVal Value As ClsFdo)
            F_corr = Value
            CargarGraficadores()
            Actualizar()
        End Set
    End Property

#End Region

#Region " PUBLIC "

    Public Sub Imprimir(ByVal G As Graphics, ByVal R As RectangleF)
        Dim GF As GraficoFDO
        Try
            ' Fills RectanguloImpresion rather than RectanguloEntero, so the on-screen hit-test
            ' rectangles keep their values after printing.
            CalcularRectangulosDeZonas(R)

            G.Clear(Color.White)

            For Each GF In GraficosFdo
                GF.Dibujar(G, GF.RectanguloImpresion)
            Next
        Catch ex As Exception
            ' Exceptions during printing go back to the caller, unlike the paint handler below.
            Throw
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub ON_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Pmouse = New PointF(e.X, e.Y)
    End Sub

    Private Sub ON_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Dim GF As GraficoFDO

        ' Only the right button raises OnBotonDerecho, and only for the first plot in list order
        ' whose screen rectangle holds the press point.
        If e.Button <> MouseButtons.Right Then Exit Sub
        For Each GF In GraficosFdo
            If GF.RectanguloEntero.Contains(Pmouse) Then
                RaiseEvent OnBotonDerecho(Pmouse, GF.Fdo)
                Return
            End If
        Next
    End Sub

    Private Sub On_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Dim GF As GraficoFDO

        For Each GF In GraficosFdo
            If GF.RectanguloEntero.Contains(Pmouse) Then
                RaiseEvent OnDobleClick(GF.Fdo)
                Return
            End If
        Next
    End Sub

    Private Sub On_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim GF As GraficoFDO
        ' Any drawing exception is caught and discarded, so a failing plot ends this paint pass
        ' without reaching the caller.
        Try
            e.Graphics.Clear(Me.BackColor)
            For Each GF In GraficosFdo
                GF.Dibujar(e.Graphics, GF.RectanguloEntero)
            Next
        Catch ex As Exception
            Dim S As String = ex.Message
        End Try
    End Sub

    '---------------------------------------------------------------------------------------- 
    'Origen     Formulario
    'Nombre     VisEspMaintraq_Resize
    'Desarrollo Se produce cada vez que cambia el tamaño del control. Recacular los rec ZONE
    'Creada     24/11/2003
    '----------------------------------------------------------------------------------------
    Private Sub VisEspMaintraq_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps each RectanguloEntero in step with the new size so the next paint and the next hit
        ' test use it.
        CalcularRectangulosDeZonas()
    End Sub

#End Region

#Region " Private "

    Private Sub CargarGraficadores()
        ' Rebuilding from scratch keeps the stacking order fixed no matter which setter ran last.
        GraficosFdo.Clear()
        CargarGraficadorDeFdO(F_acel)
        CargarGraficadorDeFdO(F_vel)
        CargarGraficadorDeFdO(F_desp)
        CargarGraficadorDeFdO(F_env)
        CargarGraficadorDeFdO(F_corr)
        CalcularRectangulosDeZonas()
    End Sub

    Private Sub CargarGraficadorDeFdO(ByVal F As ClsFdo)
        If F Is Nothing Then Exit Sub
        Dim G As New GraficoFDO
        ' Fdo is assigned first, so the automatic scaling it triggers reads DivisionesY before
        ' this line sets it to 5; the axis drawing reads it afterwards.
        G.Fdo = F
        G.Preferencia.DivisionesY = 5
        GraficosFdo.Add(G)

    End Sub

    '---------------------------------------------------------------------------------------- 
    'Objetivo   Recalcula los rec Zone a partir de un rectangulo.
    '----------------------------------------------------------------------------------------
    Private Sub CalcularRectangulosDeZonas(ByVal R As RectangleF)
        Dim Alto As Single
        Dim Ancho As Single
        Dim MargenSuperior As Single
        Dim MargenInferior As Integer = 20
        Dim GF As GraficoFDO

        Using Gr As Graphics = Me.CreateGraphics
            Ancho = GetAnchoEjeVariable(Gr)
        End Using
        ' Each plot gets an equal share of the height after a 5-unit top margin and 20-unit gaps
        ' between plots; e.g. R.Height 300 with three plots gives (300-5-40)/3 = 85, with tops at
        ' 5, 110 and 215.
        Alto = (R.Height - 5 - (GraficosFdo.Count - 1) * MargenInferior) / GraficosFdo.Count
        MargenSuperior = 5

        ' With no plots this loop does not run, so the quotient is never assigned to a rectangle.
        For Each GF In GraficosFdo
            GF.AnchoEje = Ancho
            GF.RectanguloImpresion = New RectangleF(R.X, R.Y + MargenSuperior, R.Width - 5, Alto)
            MargenSuperior += Alto + MargenInferior
        Next
    End Sub

    '---------------------------------------------------------------------------------------- 
    'Objetivo   Recalcula los rec Zone en base el alto del control
    '----------------------------------------------------------------------------------------
    Private Sub CalcularRectangulosDeZonas()
        Dim Alto As Single
        Dim Ancho As Single
        Dim MargenSuperior As Single
        Dim MargenInferior As Integer = 20
        Dim GF As GraficoFDO

        Using Gr As Graphics = Me.CreateGraphics
            Ancho = GetAnchoEjeVariable(Gr)
        End Using
        ' Same split as the print layout but taken from the control's own Height, with every
        ' rectangle starting at X = 0.
        Alto = (Me.Height - 5 - (GraficosFdo.Count - 1) * MargenInferior) / GraficosFdo.Count
        MargenSuperior = 5

        For Each GF In GraficosFdo
            GF.AnchoEje = Ancho
            GF.RectanguloEntero = New RectangleF(0, MargenSuperior, Width - 5, Alto)
            MargenSuperior += Alto + MargenInferior
        Next
    End Sub

    ''' <summary>
    ''' The width is the measured width of a sample number plus the font height, which leaves room
    ''' for the rotated axis title, plus 10; every plot gets the same width so their plot areas line
    ''' up.
    ''' </summary>
    Private Function GetAnchoEjeVariable(ByVal G As Graphics) As Single
        Dim NDivisiones As Integer = Preferencia.DivisionesY
        Dim AnchoDivision As Single = 0
        Dim SF As SizeF
        Dim Ancho As Single

        SF = G.MeasureString("1000.01", Preferencia.Fuente)
        Ancho = SF.Width + SF.Height + 10
        Return Ancho

    End Function

#End Region

End Class
