' Shows measurement points as a scrollable, custom-painted table and reports selection and
' context-menu actions through events. Callers add PuntoDeVibracion points with their latest and
' previous Medicion, or PuntoDeCorriente points. Each becomes a PuntoItem that formats its texts
' and icon indices when it is loaded or refreshed. On every paint, DibujarEncabezado measures the
' header captions and writes the column widths into m_Anchos, an array that every PuntoItem holds
' by reference; each visible item then draws itself with those widths. Mouse clicks, and arrow
' keys that ListaConKeys picks up through an application-wide message filter, move
' PuntoSeleccionado and raise OnPuntoSeleccionado, while BeginUpdate and EndUpdate around many
' additions hold painting back to a single refresh.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class ListaDePuntos

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Raised with the newly selected point after a click on a different row or after an Up or Down
    ''' move. The first selection made by a key press, when nothing was selected yet, does not raise
    ''' it.
    ''' </summary>
    Public Event OnPuntoSeleccionado(ByVal P As Punto)
    ''' <summary>
    ''' This event and the three below are raised by the context-menu items for PuntoSeleccionado.
    ''' The menu opens only after a right click over a row, and that click selects the row first.
    ''' </summary>
    Public Event OnMostrarTendencia(ByVal P As Punto)
    Public Event OnCopiarMediciones(ByVal P As Punto)
    Public Event OnBorrarMediciones(ByVal P As Punto)
    Public Event OnShowProperty(ByVal P As Punto)

    ''' <summary>
    ''' PuntoItem objects in display order. A row's vertical position is found by adding up the
    ''' heights of the items before it.
    ''' </summary>
    Private ItemsEnLista As New ArrayList
    ''' <summary>
    ''' The highlighted item, or Nothing. It is cleared when that item is removed or when the list
    ''' is emptied.
    ''' </summary>
    Private PuntoSeleccionado As PuntoItem
    ''' <summary>
    ''' Total height given to Lista: 20 pixels of header plus the Height of each added item. For
    ''' example, two items of 46 give 112.
    ''' </summary>
    Private Alto As Integer = 20
    ''' <summary>
    ''' Decides whether DibujarEncabezado draws the bearing column and which minimum width
    ''' ListaDeVibraciones sets.
    ''' </summary>
    Private EsDeVibracion = True
    ''' <summary>
    ''' While True, Lista_Paint returns without drawing. The Refresh calls inside AgregarPunto and
    ''' the other methods then paint nothing until EndUpdate.
    ''' </summary>
    Private Actualizando As Boolean = False

    Public Sub BeginUpdate()
        Actualizando = True
    End Sub
    ''' <summary>
    ''' The flag is cleared before Refresh, so this one repaint shows every change made since
    ''' BeginUpdate.
    ''' </summary>
    Public Sub EndUpdate()
        Actualizando = False
        Lista.Refresh()
    End Sub
    ''' <summary>
    ''' Sets L_AnchoMinimo to 740 pixels for vibration lists and 650 otherwise, and AjustarControles
    ''' uses that width as the narrowest Lista may become. The header itself only changes at the
    ''' next paint.
    ''' </summary>
    Public Property ListaDeVibraciones() As Boolean
        Get
            Return EsDeVibracion
        End Get
        Set(ByVal Value As Boolean)
            EsDeVibracion = Value
            If Value Then
                L_AnchoMinimo.Width = 740
            End If
            If Value = False Then
                L_AnchoMinimo.Width = 650
            End If
        End Set
    End Property
    ''' <summary>
    ''' The item's height depends on how many of the four vibration variables the point has, and
    ''' Lista grows by that amount. The item shares m_Anchos, whose values are filled in at the next
    ''' header paint.
    ''' </summary>
    Public Sub AgregarPunto(ByVal P As PuntoDeVibracion, ByVal UltMed As Medicion, ByVal AntMed As Medicion)
        Dim Punto As New PuntoItem(P, UltMed, AntMed, m_Anchos)
        ItemsEnLista.Add(Punto)
        Alto += Punto.Height
        Lista.Height = Alto
        Lista.Refresh()
    End Sub
    ''' <summary>
    ''' Current points fetch their own latest and previous measurements inside PuntoItem, so each
    ''' call here queries MedicionService.
    ''' </summary>
    Public Sub AgregarPunto(ByVal P As PuntoDeCorriente)
        Dim Punto As New PuntoItem(P, m_Anchos)
        ItemsEnLista.Add(Punto)
        Alto += Punto.Height
        Lista.Height = Alto
        Lista.Refresh()
    End Sub
    ''' <summary>
    ''' Matches on IdPunto and removes only the first match. The loop exits right after Remove, so
    ''' the changed collection is never enumerated again. An unknown id changes nothing.
    ''' </summary>
    Public Sub BorrarPunto(ByVal Punto As Integer)
        For Each Pto As PuntoItem In ItemsEnLista
            If Pto.Punto.IdPunto = Punto Then
                ItemsEnLista.Remove(Pto)
                If Pto Is PuntoSeleccionado Then PuntoSeleccionado = Nothing
                Alto -= Pto.Height
                Lista.Height = Alto
                Lista.Refresh()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Finds the row by IdPunto and gives it the new point object, which reloads its texts and
    ''' icons before the repaint. If no row matches, nothing changes.
    ''' </summary>
    Public Sub Actualizar(ByVal P As Punto)
        For Each Pto As PuntoItem In ItemsEnLista
            If Pto.Punto.IdPunto = P.IdPunto Then
                Pto.Actualizar(P)
                Lista.Refresh()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same lookup as above, but the item fetches the point itself from PuntoService before it
    ''' reloads.
    ''' </summary>
    Public Sub Actualizar(ByVal Punto As Integer)
        For Each Pto As PuntoItem In ItemsEnLista
            If Pto.Punto.IdPunto = Punto Then
                Pto.Actualizar()
                Lista.Refresh()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Replaces the collection with a new one instead of clearing it, and sets Alto back to the
    ''' bare header height of 20.
    ''' </summary>
    Public Sub LimpiarLista()
        ItemsEnLista = New ArrayList
        PuntoSeleccionado = Nothing
        Alto = 20
        Lista.Height = Alto
        Lista.Refresh()
    End Sub
    ''' <summary>
    ''' Arrow navigation. With no selection, any forwarded key selects the first item, scrolls to it
    ''' and returns at once. With an empty list nothing happens.
    ''' </summary>
    Private Sub Lista_On_KeyDown(ByVal letra As System.Windows.Forms.Keys) Handles Lista.On_KeyDown
        If PuntoSeleccionado Is Nothing Then
            For Each Pto As PuntoItem In ItemsEnLista
                PuntoSeleccionado = Pto
                PuntoSeleccionado.Seleccionado = True
                MostrarPunto()
                Exit Sub
            Next
        Else
            ' A single pass finds the neighbours of the selected item. PuntoAnterior ends as the
            ' last item seen before it and PuntoProximo as the first item after it; either one
            ' stays Nothing at the start or end of the list.
            Dim EsElSeleccionado As Boolean
            Dim PuntoAnterior As PuntoItem
            Dim PuntoProximo As PuntoItem
            For Each Pto As PuntoItem In ItemsEnLista
                If Pto Is PuntoSeleccionado Then
                    EsElSeleccionado = True
                Else
                    If EsElSeleccionado Then
                        PuntoProximo = Pto
                        Exit For
                    Else
                        PuntoAnterior = Pto
                    End If
                End If
            Next
            ' Only the bare Up and Down codes match, so other keys, and arrows held with a
            ' modifier, leave the selection unchanged. At either end of the list the key is
            ' ignored.
            If letra = Windows.Forms.Keys.Up Then
                If Not PuntoAnterior Is Nothing Then
                    PuntoSeleccionado.Seleccionado = False
                    PuntoSeleccionado = PuntoAnterior
                    PuntoSeleccionado.Seleccionado = True
                    MostrarPunto()
                    RaiseEvent OnPuntoSeleccionado(PuntoSeleccionado.Punto)
                End If
            ElseIf letra = Windows.Forms.Keys.Down Then
                If Not PuntoProximo Is Nothing Then
                    PuntoSeleccionado.Seleccionado = False
                    PuntoSeleccionado = PuntoProximo
                    PuntoSeleccionado.Seleccionado = True
                    MostrarPunto()
                    RaiseEvent OnPuntoSeleccionado(PuntoSeleccionado.Punto)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hit-tests with EstaAdentro, which compares the click against the Yo each item stored during
    ''' its last Dibujar call, so the result follows the most recent paint. Clicking the row that is
    ''' already selected neither repaints nor raises the event.
    ''' </summary>
    Private Sub Lista_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lista.MouseUp
        Dim Estaba As Boolean = False
        For Each Pto As PuntoItem In ItemsEnLista
            If Pto.EstaAdentro(e.Y) Then
                Estaba = True
                If Pto Is PuntoSeleccionado Then
                    Exit For
                Else
                    If Not PuntoSeleccionado Is Nothing Then
                        PuntoSeleccionado.Seleccionado = False
                    End If
                    PuntoSeleccionado = Pto
                    PuntoSeleccionado.Seleccionado = True
                    ' Refresh is used here rather than MostrarPunto, so selecting by click never
                    ' scrolls.
                    Lista.Refresh()
                    RaiseEvent OnPuntoSeleccionado(Pto.Punto)
                    Exit For
                End If
            End If
        Next
        ' The context menu opens only when the right click landed on a row. Left clicks only
        ' select.
        If e.Button = MouseButtons.Right And Estaba Then
            CM.Show(Lista, New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Nine column widths, at indices 0 to 8, rewritten by DibujarEncabezado on every paint and
    ''' shared by reference with every PuntoItem. Index 0 is the icon column, 1 the name, 2 the
    ''' bearing, 3 to 7 the latest, previous, variation and two threshold values, and 8 the date.
    ''' </summary>
    Private m_Anchos(8) As Integer
    ''' <summary>
    ''' The header is drawn first because it fills m_Anchos, which the rows then read. Before the
    ''' first paint every width is 0.
    ''' </summary>
    Private Sub Lista_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Lista.Paint
        If Actualizando Then Exit Sub
        Dim G As Graphics = e.Graphics
        ' The first clip covers the whole control so the header can be painted.
        G.Clip = New Region(New Rectangle(0, 0, Lista.Width, Lista.Height))
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        Dim Fondo As Boolean = True
        Dim Y As Integer = 0
        DibujarEncabezado(e.Graphics)
        ' AutoScrollPosition.Y is zero or negative, so 0 minus it is the scrolled distance.
        ' Starting the clip 20 pixels below the visible top keeps rows from painting over the
        ' header as they scroll up.
        G.Clip = New Region(New Rectangle(0, Y - P_Fondo.AutoScrollPosition.Y + 20, Lista.Width, P_Fondo.Height))

        For Each Pto As PuntoItem In ItemsEnLista
            ' Skips rows outside the visible band. With a scroll of 100 and a panel height of 300,
            ' a row at Y 50 of height 40 gives 50 + 40 + 30 = 120 >= 100 and 50 < 400, so it is
            ' drawn. A row at Y 10 of height 40 gives 80 < 100 and is skipped. Y and Fondo still
            ' advance for skipped rows, so the striping does not shift.
            If Y + Pto.Height + 10 + 20 >= 0 - P_Fondo.AutoScrollPosition.Y And Y < 0 - P_Fondo.AutoScrollPosition.Y + P_Fondo.Height Then
                If Fondo Then
                    ' Rows alternate between white and black at alpha 30, and each is drawn 20
                    ' pixels down so it sits under the header.
                    Pto.Dibujar(e.Graphics, 0, Y + 20, Color.White, Lista.Width, IM_Puntos, IM_Estado)
                Else
                    Pto.Dibujar(e.Graphics, 0, Y + 20, Color.FromArgb(30, 0, 0, 0), Lista.Width, IM_Puntos, IM_Estado)
                End If
            End If
            Fondo = Not Fondo
            Y += Pto.Height
        Next
    End Sub
    ''' <summary>
    ''' Paints the header strip at the scrolled offset, so it stays at the top of the visible area
    ''' while the rows move beneath it. Each caption comes from MsgService. Its column gets at least
    ''' a fixed minimum width, and more if the measured text needs it.
    ''' </summary>
    Private Sub DibujarEncabezado(ByVal G As Graphics)
        Dim F As New Font("Microsoft Sans Serif", 8)
        Dim c As New Pen(Color.FromArgb(189, 190, 206))
        Dim Xo As Integer
        Dim AnchoFuente As Integer = 10
        ' The strip is 20 pixels tall and starts one pixel above the visible top. The two lines at
        ' 19 and 20 pixels close it off.
        G.FillRectangle(Brushes.WhiteSmoke, 0, 0 - P_Fondo.AutoScrollPosition.Y - 1, Lista.Width, 20)

        G.DrawLine(c, 0, 0 - P_Fondo.AutoScrollPosition.Y + 20, Lista.Width, 0 - P_Fondo.AutoScrollPosition.Y + 20)
        Using p As New Pen(Color.FromArgb(209, 210, 222))
            G.DrawLine(p, 0, 0 - P_Fondo.AutoScrollPosition.Y + 19, Lista.Width, 0 - P_Fondo.AutoScrollPosition.Y + 19)
        End Using
        ' The icon column is a fixed 20 pixels, and the first caption starts 10 pixels in.
        m_Anchos(0) = 20
        Xo = AnchoFuente
        G.DrawString(MsgService.GetMsg("m_Punto"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
        ' Example: a caption that measures 40 gives Max(150, 50) = 150, so the separator goes at
        ' 10 + 150 = 160 and the stored width becomes 140. Rows then start the name at 10 + 20 =
        ' 30 and the bearing at 5 + 20 + 140 = 165.
        m_Anchos(1) = Math.Max(150, G.MeasureString(MsgService.GetMsg("m_Punto"), F).Width + AnchoFuente)
        Xo += m_Anchos(1)
        m_Anchos(1) -= (20 - AnchoFuente)
        G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)

        If EsDeVibracion Then
            Xo += AnchoFuente
            G.DrawString(MsgService.GetMsg("Rodamiento"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
            ' For this column and the ones after it, the stored width ends up as the 10-pixel
            ' caption gap, plus the measured or minimum width, plus another 10, which equals the
            ' distance from this caption to the next. For column 3 with a 60-pixel caption: 10 +
            ' Max(100, 60) = 110 to the separator, stored as 120.
            m_Anchos(2) = Math.Max(90, G.MeasureString(" " + MsgService.GetMsg("Rodamiento"), F).Width) + AnchoFuente
            Xo += m_Anchos(2)
            m_Anchos(2) += AnchoFuente
            G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)
        Else
            ' No caption or separator is drawn here and Xo does not advance, while m_Anchos(2) is
            ' still set to 100 for the rows.
            m_Anchos(2) = 90 + AnchoFuente
        End If

        Xo += AnchoFuente
        G.DrawString(MsgService.GetMsg("Ultima"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
        m_Anchos(3) = AnchoFuente + Math.Max(100, G.MeasureString(MsgService.GetMsg("Ultima"), F).Width)
        Xo += m_Anchos(3)
        m_Anchos(3) += AnchoFuente
        G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)

        Xo += AnchoFuente
        G.DrawString(MsgService.GetMsg("m_Anterior"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
        m_Anchos(4) = AnchoFuente + Math.Max(80, G.MeasureString(MsgService.GetMsg("m_Anterior"), F).Width)
        Xo += m_Anchos(4)
        m_Anchos(4) += AnchoFuente
        G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)

        Xo += AnchoFuente
        G.DrawString(MsgService.GetMsg("Variacion"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
        m_Anchos(5) = AnchoFuente + Math.Max(80, G.MeasureString(MsgService.GetMsg("Variacion"), F).Width)
        Xo += m_Anchos(5)
        m_Anchos(5) += AnchoFuente
        G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)

        Xo += AnchoFuente
        G.DrawString(MsgService.GetMsg("m_Alarma"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
        m_Anchos(6) = AnchoFuente + Math.Max(80, G.MeasureString(MsgService.GetMsg("m_Alarma"), F).Width)
        Xo += m_Anchos(6)
        m_Anchos(6) += AnchoFuente
        G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)

        Xo += AnchoFuente
        G.DrawString(MsgService.GetMsg("m_Peligro"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
        m_Anchos(7) = AnchoFuente + Math.Max(80, G.MeasureString(MsgService.GetMsg("m_Peligro"), F).Width)
        Xo += m_Anchos(7)
        m_Anchos(7) += AnchoFuente
        G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)

        Xo += AnchoFuente
        G.DrawString(MsgService.GetMsg("m_Fecha"), F, Brushes.Black, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3)
        m_Anchos(8) = AnchoFuente + Math.Max(80, G.MeasureString(MsgService.GetMsg("m_Fecha"), F).Width)
        Xo += m_Anchos(8)
        m_Anchos(8) += AnchoFuente
        G.DrawLine(c, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 3, Xo, 0 - P_Fondo.AutoScrollPosition.Y + 15)
        F.Dispose()
        c.Dispose()

    End Sub
    ''' <summary>
    ''' Both size events run the same layout, and AjustarControles only changes Lista.Width.
    ''' </summary>
    Private Sub P_Fondo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Fondo.Resize
        AjustarControles()
    End Sub
    Private Sub P_Fondo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Fondo.SizeChanged
        AjustarControles()
    End Sub
    ''' <summary>
    ''' W is True when P_Fondo is narrower than L_AnchoMinimo. Each branch gives L_AnchoMinimo.Width
    ''' when W holds and P_Fondo.Width - 22 otherwise, so H does not change the result. Example: a
    ''' 900-pixel panel with a 740 minimum gives a Lista 878 wide, and a 600-pixel panel gives 740.
    ''' </summary>
    Private Sub AjustarControles()
        Dim H As Boolean
        Dim W As Boolean
        W = (P_Fondo.Width < L_AnchoMinimo.Width)
        H = (P_Fondo.Height < Lista.Height)

        If H And W Then
            Lista.Width = L_AnchoMinimo.Width
        ElseIf H Then
            Lista.Width = P_Fondo.Width - 22
        ElseIf W Then
            Lista.Width = L_AnchoMinimo.Width
        Else
            Lista.Width = P_Fondo.Width - 22
        End If
    End Sub
    ''' <summary>
    ''' Scrolls P_Fondo just far enough to bring PuntoSeleccionado into view, then repaints. YA is
    ''' the row's top in content coordinates, not counting the header.
    ''' </summary>
    Private Sub MostrarPunto()
        If PuntoSeleccionado Is Nothing Then Exit Sub
        Dim YA As Integer = 0
        For Each Pto As PuntoItem In ItemsEnLista
            If Pto Is PuntoSeleccionado Then
                Exit For
            Else
                YA += Pto.Height
            End If
        Next
        Dim VInfe As Integer
        Dim VSupe As Integer
        ' AutoScrollPosition reads back as negative offsets but is set with positive ones, which
        ' is why reads are written as 0 minus the value. VInfe is the scrolled distance. VSupe is
        ' the lowest visible content line after taking off the 20-pixel header, and 20 more when
        ' Lista is wider than the panel.
        VInfe = 0 - P_Fondo.AutoScrollPosition.Y
        VSupe = 0 - P_Fondo.AutoScrollPosition.Y + P_Fondo.Height - 20
        If Lista.Width > P_Fondo.Width Then VSupe -= 20
        ' A row above the view is scrolled to the top. A row ending below VSupe is scrolled so its
        ' bottom lands on VSupe. Example with panel height 300, scroll 0 and equal widths: a row
        ' at YA 400 of height 35 passes VSupe 280, so the scroll becomes 400 + 35 - 300 + 20 =
        ' 155, and 155 + 280 = 435 is the row's bottom.
        If YA < VInfe Then
            P_Fondo.AutoScrollPosition = New Point(0 - P_Fondo.AutoScrollPosition.X, YA)
        ElseIf YA + PuntoSeleccionado.Height > VSupe Then
            If Lista.Width > P_Fondo.Width Then
                P_Fondo.AutoScrollPosition = New Point(0 - P_Fondo.AutoScrollPosition.X, YA + PuntoSeleccionado.Height - P_Fondo.Height + 20 + 20)
            Else
                P_Fondo.AutoScrollPosition = New Point(0 - P_Fondo.AutoScrollPosition.X, YA + PuntoSeleccionado.Height - P_Fondo.Height + 20)
            End If
        End If
        Lista.Refresh()
    End Sub
    ''' <summary>
    ''' The context-menu handlers read PuntoSeleccionado, which the right click in Lista_MouseUp
    ''' sets before the menu opens.
    ''' </summary>
    Private Sub MI_AbrirNavegadorVariables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AbrirNavegadorVariables.Click
        RaiseEvent OnMostrarTendencia(PuntoSeleccionado.Punto)
    End Sub
    Private Sub MI_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Propiedades.Click
        RaiseEvent OnShowProperty(PuntoSeleccionado.Punto)
    End Sub
    Private Sub MI_CopiarMediciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CopiarMediciones.Click
        RaiseEvent OnCopiarMediciones(PuntoSeleccionado.Punto)
    End Sub
    Private Sub MI_EliminarMediciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_EliminarMediciones.Click
        RaiseEvent OnBorrarMediciones(PuntoSeleccionado.Punto)
    End Sub
#Region " Clases privadas "
    ''' <summary>
    ''' One row of the table. It caches everything it draws as strings and image indices, filled in
    ''' by CargarDatos from the point and its measurements. It holds the caller's width array by
    ''' reference, so header changes reach it at the next paint.
    ''' </summary>
    Public Class PuntoItem
        ''' <summary>
        ''' Relative change beyond which the variation column gets a status icon: above +25 % index
        ''' 2, below -25 % index 3.
        ''' </summary>
        Private Const CotaPorcentaje As Single = 0.25
        Private _Punto As Punto
        Private Anchos() As Integer
        Private Font As New Font("Microsoft Sans Serif", 8)
        Private Nombre As String
        Private Rod As String
        Private Fecha As String
        Private UltAcel As String
        Private AntAcel As String
        Private PorAcel As String
        Private AlarmaAcel As String
        Private PelAcel As String
        Private UltVel As String
        Private AntVel As String
        Private PorVel As String
        Private AlarmaVel As String
        Private PelVel As String
        Private UltEnv As String
        Private AntEnv As String
        Private PorEnv As String
        Private AlarmaEnv As String
        Private PelEnv As String
        Private UltDesp As String
        Private AntDesp As String
        Private PorDesp As String
        Private AlarmaDesp As String
        Private PelDesp As String
        Private UltCorr As String
        Private AntCorr As String
        Private PorCorr As String
        Private AlarmaCorr As String
        Private PelCorr As String
        Private HayAcel As Boolean
        Private HayVel As Boolean
        Private HayEnv As Boolean
        Private HayDesp As Boolean
        Private HayCorr As Boolean
        Private _Seleccionado As Boolean
        ''' <summary>
        ''' Indices into the point and status image lists, where -1 means no image is drawn.
        ''' </summary>
        Private IndiceImagen As Integer = -1
        Private IndiceEstadoAcel As Integer = -1
        Private IndiceEstadoVel As Integer = -1
        Private IndiceEstadoEnv As Integer = -1
        Private IndiceEstadoDesp As Integer = -1
        Private IndiceEstadoCorr As Integer = -1
        Private IndicePorAcel As Integer = -1
        Private IndicePorVel As Integer = -1
        Private IndicePorEnv As Integer = -1
        Private IndicePorDesp As Integer = -1
        Private IndicePorCorr As Integer = -1

        ''' <summary>
        ''' Position passed to the last Dibujar call, which EstaAdentro uses for hit testing.
        ''' </summary>
        Private Xo As Integer
        Private Yo As Integer
        ''' <summary>
        ''' The anchos array is kept as a reference, not copied, so later writes to it by
        ''' DibujarEncabezado change this item's layout.
        ''' </summary>
        Sub New(ByVal Punto As PuntoDeVibracion, ByVal UltMed As Medicion, ByVal AntMed As Medicion, ByVal anchos As Integer())
            _Punto = Punto
            CargarDatos(Punto, UltMed, AntMed)
            Me.Anchos = anchos
        End Sub
        Sub New(ByVal Punto As PuntoDeCorriente, ByVal anchos As Integer())
            _Punto = Punto
            CargarDatos(Punto)
            Me.Anchos = anchos
        End Sub
        ''' <summary>
        ''' A field is only assigned on the paths that set it. When the same item is reloaded, a
        ''' field whose condition fails keeps its earlier value.
        ''' </summary>
        Private Sub CargarDatos(ByVal Punto As PuntoDeVibracion, ByVal UltMed As Medicion, ByVal AntMed As Medicion)
            Nombre = Punto.Nombre
            ' Only the first @ is replaced, and only when it is not the first character and the
            ' support is a bearing, so 'ABC@12' becomes 'ABC-12'. Otherwise Rod keeps its earlier
            ' value, which is Nothing for a new item and draws as a dash.
            Dim Pos As Integer = Punto.Rodamiento.IndexOf("@")
            If Pos > 0 And Punto.Apoyo = Enu.Apoyo.Rodamiento Then
                Rod = Punto.Rodamiento.Substring(0, Pos) & "-" & Punto.Rodamiento.Substring(Pos + 1)
            End If
            ' Other directions leave IndiceImagen as it was, which is -1 for a new item, and then
            ' no icon is drawn.
            If Punto.Direccion = Enu.Direccion.Vertical Then IndiceImagen = 0
            If Punto.Direccion = Enu.Direccion.Horizontal Then IndiceImagen = 1
            If Punto.Direccion = Enu.Direccion.Axial Then IndiceImagen = 2

            HayAcel = Punto.Aceleracion
            HayVel = Punto.Velocidad
            HayEnv = Punto.Envolvente
            HayDesp = Punto.Desplazamiento
            HayCorr = False

            ' Without a latest measurement Fecha is not set, and the date column shows a dash.
            If Not UltMed Is Nothing Then
                Fecha = UltMed.Fecha.ToShortDateString
            End If
            ' Velocity, envelope and displacement below repeat this block with their own
            ' thresholds, units and rounding digits.
            If HayAcel Then
                'Mides actual
                If Not UltMed Is Nothing AndAlso UltMed.Aceleracion >= 0 Then
                    ' A negative reading counts as missing. Going above AceleracionHigh sets
                    ' status 0, and going above AceleracionHighHigh overrides it with 1; a value
                    ' equal to a threshold gets no icon. Values are rounded to the number of
                    ' digits PuntoPresentacion gives for the variable.
                    UltAcel = Math.Round(UltMed.Aceleracion, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Aceleracion)) & " [g]"
                    IndiceEstadoAcel = -1
                    If UltMed.Aceleracion > Punto.AceleracionHigh Then IndiceEstadoAcel = 0
                    If UltMed.Aceleracion > Punto.AceleracionHighHigh Then IndiceEstadoAcel = 1
                Else
                    UltAcel = "--.-- [g]"
                    IndiceEstadoAcel = -1
                End If
                'Mides anterior
                If Not AntMed Is Nothing AndAlso AntMed.Aceleracion >= 0 Then
                    AntAcel = Math.Round(AntMed.Aceleracion, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Aceleracion)) & " [g]"
                Else
                    AntAcel = "--.-- [g]"
                End If
                'Variacion
                If Not UltMed Is Nothing AndAlso UltMed.Aceleracion >= 0 AndAlso Not AntMed Is Nothing AndAlso AntMed.Aceleracion > 0 Then
                    ' The variation needs a previous value above zero, which also keeps the
                    ' division defined. Example: latest 1.5 and previous 1.0 give 50 % and a ratio
                    ' of 0.5 > 0.25, so index 2; a latest of 0.7 gives -30 % and index 3.
                    ' Math.Round without digits rounds halves to even, so 12.5 % shows as 12 %.
                    PorAcel = Math.Round(100 * (UltMed.Aceleracion - AntMed.Aceleracion) / AntMed.Aceleracion) & " %"
                    IndicePorAcel = -1
                    If ((UltMed.Aceleracion - AntMed.Aceleracion) / AntMed.Aceleracion) > CotaPorcentaje Then IndicePorAcel = 2
                    If ((UltMed.Aceleracion - AntMed.Aceleracion) / AntMed.Aceleracion) < -CotaPorcentaje Then IndicePorAcel = 3
                Else
                    PorAcel = "--- %"
                    IndicePorAcel = -1
                End If
                'Alarma
                AlarmaAcel = Math.Round(Punto.AceleracionHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Aceleracion)) & " [g]"
                ' Both thresholds are shown even when there is no measurement.
                PelAcel = Math.Round(Punto.AceleracionHighHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Aceleracion)) & " [g]"

            End If
            If HayVel Then
                'Mides actual
                If Not UltMed Is Nothing AndAlso UltMed.Velocidad >= 0 Then
                    UltVel = Math.Round(UltMed.Velocidad, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Velocidad)) & " [mm/s]"
                    IndiceEstadoVel = -1
                    If UltMed.Velocidad > Punto.VelocidadHigh Then IndiceEstadoVel = 0
                    If UltMed.Velocidad > Punto.VelocidadHighHigh Then IndiceEstadoVel = 1
                Else
                    UltVel = "--.-- [mm/s]"
                    IndiceEstadoVel = -1
                End If
                'Mides anterior
                If Not AntMed Is Nothing AndAlso AntMed.Velocidad >= 0 Then
                    AntVel = Math.Round(AntMed.Velocidad, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Velocidad)) & " [mm/s]"
                Else
                    AntVel = "--.-- [mm/s]"
                End If
                'Variacion
                If Not UltMed Is Nothing AndAlso UltMed.Velocidad >= 0 AndAlso Not AntMed Is Nothing AndAlso AntMed.Velocidad > 0 Then
                    PorVel = Math.Round(100 * (UltMed.Velocidad - AntMed.Velocidad) / AntMed.Velocidad) & " %"
                    IndicePorVel = -1
                    If ((UltMed.Velocidad - AntMed.Velocidad) / AntMed.Velocidad) > CotaPorcentaje Then IndicePorVel = 2
                    If ((UltMed.Velocidad - AntMed.Velocidad) / AntMed.Velocidad) < -CotaPorcentaje Then IndicePorVel = 3
                Else
                    PorVel = "--- %"
                    IndicePorVel = -1
                End If
                'Alarma
                AlarmaVel = Math.Round(Punto.VelocidadHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Velocidad)) & " [mm/s]"
                PelVel = Math.Round(Punto.VelocidadHighHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Velocidad)) & " [mm/s]"

            End If
            If HayEnv Then
                'Mides actual
                If Not UltMed Is Nothing AndAlso UltMed.Envolvente >= 0 Then
                    UltEnv = Math.Round(UltMed.Envolvente, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Envolvente)) & " [gE]"
                    IndiceEstadoEnv = -1
                    If UltMed.Envolvente > Punto.EnvolventeHigh Then IndiceEstadoEnv = 0
                    If UltMed.Envolvente > Punto.EnvolventeHighHigh Then IndiceEstadoEnv = 1
                Else
                    UltEnv = "--.-- [gE]"
                    IndiceEstadoEnv = -1
                End If
                'Mides anterior
                If Not AntMed Is Nothing AndAlso AntMed.Envolvente >= 0 Then
                    AntEnv = Math.Round(AntMed.Envolvente, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Envolvente)) & " [gE]"
                Else
                    AntEnv = "--.-- [gE]"
                End If
                'Variacion
                If Not UltMed Is Nothing AndAlso UltMed.Envolvente >= 0 AndAlso Not AntMed Is Nothing AndAlso AntMed.Envolvente > 0 Then
                    PorEnv = Math.Round(100 * (UltMed.Envolvente - AntMed.Envolvente) / AntMed.Envolvente) & " %"
                    IndicePorEnv = -1
                    If ((UltMed.Envolvente - AntMed.Envolvente) / AntMed.Envolvente) > CotaPorcentaje Then IndicePorEnv = 2
                    If ((UltMed.Envolvente - AntMed.Envolvente) / AntMed.Envolvente) < -CotaPorcentaje Then IndicePorEnv = 3
                Else
                    PorEnv = "--- %"
                    IndicePorEnv = -1
                End If
                AlarmaEnv = Math.Round(Punto.EnvolventeHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Envolvente)) & " [gE]"
                PelEnv = Math.Round(Punto.EnvolventeHighHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Envolvente)) & " [gE]"
            End If
            If HayDesp Then
                'Mides actual
                If Not UltMed Is Nothing AndAlso UltMed.Desplazamiento >= 0 Then
                    UltDesp = Math.Round(UltMed.Desplazamiento, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Desplazamiento)) & " [µm]"
                    IndiceEstadoDesp = -1
                    If UltMed.Desplazamiento > Punto.DesplazamientoHigh Then IndiceEstadoDesp = 0
                    If UltMed.Desplazamiento > Punto.DesplazamientoHighHigh Then IndiceEstadoDesp = 1
                Else
                    UltDesp = "--.-- [µm]"
                    IndiceEstadoDesp = -1
                End If
                'Mides anterior
                If Not AntMed Is Nothing AndAlso AntMed.Desplazamiento >= 0 Then
                    AntDesp = Math.Round(AntMed.Desplazamiento, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Desplazamiento)) & " [µm]"
                Else
                    AntDesp = "--.-- [µm]"
                End If
                'Variacion
                If Not UltMed Is Nothing AndAlso UltMed.Desplazamiento >= 0 AndAlso Not AntMed Is Nothing AndAlso AntMed.Desplazamiento > 0 Then
                    PorDesp = Math.Round(100 * (UltMed.Desplazamiento - AntMed.Desplazamiento) / AntMed.Desplazamiento) & " %"
                    IndicePorDesp = -1
                    If ((UltMed.Desplazamiento - AntMed.Desplazamiento) / AntMed.Desplazamiento) > CotaPorcentaje Then IndicePorDesp = 2
                    If ((UltMed.Desplazamiento - AntMed.Desplazamiento) / AntMed.Desplazamiento) < -CotaPorcentaje Then IndicePorDesp = 3
                Else
                    PorDesp = "--- %"
                    IndicePorDesp = -1
                End If
                AlarmaDesp = Math.Round(Punto.DesplazamientoHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Desplazamiento)) & " [µm]"
                PelDesp = Math.Round(Punto.DesplazamientoHighHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Desplazamiento)) & " [µm]"
            End If
        End Sub
        ''' <summary>
        ''' A current point always shows one row and fetches its own measurements, while the
        ''' vibration overload receives them from the caller.
        ''' </summary>
        Private Sub CargarDatos(ByVal Punto As PuntoDeCorriente)
            Nombre = Punto.Nombre
            ' A single space is not empty text, so the bearing column stays blank instead of
            ' showing the dash.
            Rod = " "
            ' Fixed icon index used for every current point.
            IndiceImagen = 5
            HayAcel = False
            HayVel = False
            HayEnv = False
            HayDesp = False
            HayCorr = True

            Dim UltMed As Medicion = MedicionService.GetLastMedicion(Punto.IdPunto)
            Dim AntMed As Medicion
            If Not UltMed Is Nothing Then
                ' The previous value is requested with the latest date minus one second and a
                ' count of 1. AntMed is set only when exactly one item comes back; otherwise the
                ' previous and variation columns show dashes.
                Dim Antes As ArrayList = MedicionService.GetPreviusMediciones(Punto.IdPunto, UltMed.Fecha.AddSeconds(-1), 1)
                If Antes.Count = 1 Then
                    AntMed = Antes.Item(0)
                End If
                Fecha = UltMed.Fecha.ToShortDateString
            End If
            ' Same status rule as the vibration variables: above CorrienteHigh gives 0, and above
            ' CorrienteHighHigh gives 1.
            If Not UltMed Is Nothing AndAlso UltMed.Corriente >= 0 Then
                UltCorr = Math.Round(UltMed.Corriente, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)) & " [A]"
                IndiceEstadoCorr = -1
                If UltMed.Corriente > Punto.CorrienteHigh Then IndiceEstadoCorr = 0
                If UltMed.Corriente > Punto.CorrienteHighHigh Then IndiceEstadoCorr = 1
            Else
                UltCorr = "--.-- [A]"
                IndiceEstadoCorr = -1
            End If
            If Not AntMed Is Nothing AndAlso AntMed.Corriente >= 0 Then
                AntCorr = Math.Round(AntMed.Corriente, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)) & " [A]"
            Else
                AntCorr = "--.-- [A]"
            End If
            If Not UltMed Is Nothing AndAlso UltMed.Corriente >= 0 AndAlso Not AntMed Is Nothing AndAlso AntMed.Corriente > 0 Then
                PorCorr = Math.Round(100 * (UltMed.Corriente - AntMed.Corriente) / AntMed.Corriente) & " %"
                IndicePorCorr = -1
                If ((UltMed.Corriente - AntMed.Corriente) / AntMed.Corriente) > CotaPorcentaje Then IndicePorCorr = 2
                If ((UltMed.Corriente - AntMed.Corriente) / AntMed.Corriente) < -CotaPorcentaje Then IndicePorCorr = 3
            Else
                PorCorr = "--- %"
                IndicePorCorr = -1
            End If
            AlarmaCorr = Math.Round(Punto.CorrienteHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)) & " [A]"
            PelCorr = Math.Round(Punto.CorrienteHighHigh, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)) & " [A]"
        End Sub
        ''' <summary>
        ''' Example: if Font.Height is 13, AltoRengon is 13 * 1.75 = 22.75, stored as 23, so a point
        ''' with acceleration and velocity is 2 * 23 = 46 pixels high.
        ''' </summary>
        Public ReadOnly Property Height() As Integer
            Get
                Return AltoRengon * Renglones
            End Get
        End Property
        ''' <summary>
        ''' A point with none of the variables still takes one row, so its name remains visible.
        ''' </summary>
        Public ReadOnly Property Renglones() As Integer
            Get
                Dim Result As Integer = 0

                If HayAcel Then Result += 1
                If HayVel Then Result += 1
                If HayEnv Then Result += 1
                If HayDesp Then Result += 1
                If HayCorr Then Result += 1

                If Result = 0 Then Result = 1

                Return Result
            End Get
        End Property
        Public ReadOnly Property AltoRengon() As Integer
            Get
                Return Font.Height * 1.75
            End Get
        End Property
        Public Property Seleccionado() As Boolean
            Get
                Return _Seleccionado
            End Get
            Set(ByVal Value As Boolean)
                _Seleccionado = Value
            End Set
        End Property
        Public ReadOnly Property Punto() As Punto
            Get
                Return _Punto
            End Get
        End Property
        ''' <summary>
        ''' Refetches the point by id, then reloads it according to its runtime type. For vibration
        ''' points up to two measurements are requested up to Now: item 0 becomes the latest and
        ''' item 1 the previous. With one result there is no previous; with none, both are missing.
        ''' </summary>
        Public Sub Actualizar()
            _Punto = PuntoService.GetPunto(Punto.IdPunto)

            If TypeOf Punto Is PuntoDeCorriente Then
                CargarDatos(Punto)
            End If

            If TypeOf Punto Is PuntoDeVibracion Then
                Dim l As ArrayList = MedicionService.GetPreviusMediciones(Punto.IdPunto, Now, 2)
                Dim UltMed, AntMed As Medicion
                If l.Count > 0 Then
                    UltMed = l.Item(0)
                End If
                If l.Count = 2 Then
                    AntMed = l.Item(1)
                End If
                CargarDatos(Punto, UltMed, AntMed)
            End If
        End Sub
        ''' <summary>
        ''' Works like the overload above, but the point object comes from the caller instead of
        ''' PuntoService. The measurements are still fetched here.
        ''' </summary>
        Public Sub Actualizar(ByVal Punto As Punto)
            _Punto = Punto
            If TypeOf Me.Punto Is PuntoDeCorriente Then
                CargarDatos(Me.Punto)
            End If
            If TypeOf Me.Punto Is PuntoDeVibracion Then
                Dim l As ArrayList = MedicionService.GetPreviusMediciones(Punto.IdPunto, Now, 2)
                Dim UltMed, AntMed As Medicion
                If l.Count > 0 Then
                    UltMed = l.Item(0)
                End If
                If l.Count = 2 Then
                    AntMed = l.Item(1)
                End If
                CargarDatos(Me.Punto, UltMed, AntMed)
            End If
        End Sub
        ''' <summary>
        ''' The bounds are exclusive, so a click exactly on the line between two rows selects
        ''' neither. y is in Lista coordinates, matching the Yo stored by Dibujar, which already
        ''' includes the 20-pixel header.
        ''' </summary>
        Public Function EstaAdentro(ByVal y As Integer)
            Return (y > Yo) And (y < Yo + Height)
        End Function
        ''' <summary>
        ''' Draws the background, icon, name, bearing, measurement rows and date in that order. The
        ''' selection overlay at alpha 64 comes last, so it darkens everything already drawn.
        ''' </summary>
        Public Sub Dibujar(ByVal G As Graphics, ByVal Xo As Integer, ByVal Yo As Integer, ByVal ColorFondo As Color, ByVal Ancho As Integer, ByVal ImagenesDePunto As ImageList, ByVal ImagenesDeEstado As ImageList)
            Me.Xo = Xo
            Me.Yo = Yo
            DibujarFondo(G, Xo, Yo, ColorFondo, Ancho)
            DibujarImagen(G, Xo + 5, Yo, ImagenesDePunto)
            ' The name starts 10 pixels into its column, while the other cells start 5 pixels in.
            DibujarString(G, Xo + 10, Yo, 1, Nombre)
            DibujarString(G, Xo + 5, Yo, 2, Rod)
            DibujarMediciones(G, Xo + 5, Yo, ImagenesDeEstado)
            DibujarString(G, Xo + 5, Yo, 8, Fecha)
            If Seleccionado Then
                Using B As New SolidBrush(Color.FromArgb(64, 0, 0, 0))
                    G.FillRectangle(B, Xo, Yo, Ancho, Height)
                End Using
            End If
        End Sub
        Private Sub DibujarFondo(ByVal G As Graphics, ByVal Xo As Integer, ByVal Yo As Integer, ByVal ColorFondo As Color, ByVal Ancho As Integer)
            Using B As New SolidBrush(ColorFondo)
                G.FillRectangle(B, Xo, Yo, Ancho, Height)
            End Using
        End Sub
        Private Sub DibujarImagen(ByVal G As Graphics, ByVal Xo As Integer, ByVal Yo As Integer, ByVal ImagenesDePunto As ImageList)
            If IndiceImagen = -1 Then Exit Sub
            ' Centres the icon in column 0 and over the full item height. Example: Anchos(0) of 20
            ' and a 16-pixel image give x = 2 + Xo.
            G.DrawImage(ImagenesDePunto.Images(IndiceImagen), CInt((Anchos(0) - ImagenesDePunto.Images(IndiceImagen).Width) / 2 + Xo), CInt((Height - ImagenesDePunto.Images(IndiceImagen).Height) / 2 + Yo))
        End Sub
        ''' <summary>
        ''' Each variable the point has takes the next row, in the fixed order acceleration,
        ''' velocity, envelope, displacement, current, so no rows are left empty between them.
        ''' </summary>
        Private Sub DibujarMediciones(ByVal G As Graphics, ByVal Xo As Integer, ByVal Yo As Integer, ByVal IL_Estado As ImageList)
            Dim Renglon As Integer = 0
            If HayAcel Then
                DibujarString(G, Xo, Yo, 3, UltAcel, Renglon, IndiceEstadoAcel, IL_Estado)
                DibujarString(G, Xo, Yo, 4, AntAcel, Renglon)
                DibujarString(G, Xo, Yo, 5, PorAcel, Renglon, IndicePorAcel, IL_Estado)
                DibujarString(G, Xo, Yo, 6, AlarmaAcel, Renglon)
                DibujarString(G, Xo, Yo, 7, PelAcel, Renglon)
                Renglon += 1
            End If
            If HayVel Then
                DibujarString(G, Xo, Yo, 3, UltVel, Renglon, IndiceEstadoVel, IL_Estado)
                DibujarString(G, Xo, Yo, 4, AntVel, Renglon)
                DibujarString(G, Xo, Yo, 5, PorVel, Renglon, IndicePorVel, IL_Estado)
                DibujarString(G, Xo, Yo, 6, AlarmaVel, Renglon)
                DibujarString(G, Xo, Yo, 7, PelVel, Renglon)
                Renglon += 1
            End If
            If HayEnv Then
                DibujarString(G, Xo, Yo, 3, UltEnv, Renglon, IndiceEstadoEnv, IL_Estado)
                DibujarString(G, Xo, Yo, 4, AntEnv, Renglon)
                DibujarString(G, Xo, Yo, 5, PorEnv, Renglon, IndicePorEnv, IL_Estado)
                DibujarString(G, Xo, Yo, 6, AlarmaEnv, Renglon)
                DibujarString(G, Xo, Yo, 7, PelEnv, Renglon)
                Renglon += 1
            End If
            If HayDesp Then
                DibujarString(G, Xo, Yo, 3, UltDesp, Renglon, IndiceEstadoDesp, IL_Estado)
                DibujarString(G, Xo, Yo, 4, AntDesp, Renglon)
                DibujarString(G, Xo, Yo, 5, PorDesp, Renglon, IndicePorDesp, IL_Estado)
                DibujarString(G, Xo, Yo, 6, AlarmaDesp, Renglon)
                DibujarString(G, Xo, Yo, 7, PelDesp, Renglon)
                Renglon += 1
            End If
            If HayCorr Then
                DibujarString(G, Xo, Yo, 3, UltCorr, Renglon, IndiceEstadoCorr, IL_Estado)
                DibujarString(G, Xo, Yo, 4, AntCorr, Renglon)
                DibujarString(G, Xo, Yo, 5, PorCorr, Renglon, IndicePorCorr, IL_Estado)
                DibujarString(G, Xo, Yo, 6, AlarmaCorr, Renglon)
                DibujarString(G, Xo, Yo, 7, PelCorr, Renglon)
                Renglon += 1
            End If
        End Sub

        Private Sub DibujarString(ByVal G As Graphics, ByVal Xo As Single, ByVal Yo As Single, ByVal Col As Integer, ByVal Texto As String)
            DibujarString(G, Xo, Yo, Col, Texto, Color.Black)
        End Sub
        ''' <summary>
        ''' Single-cell text. x is Xo plus the widths of all earlier columns, and the cell spans the
        ''' full item height with the text centred vertically, so the name and date sit in the
        ''' middle of multi-row items.
        ''' </summary>
        Private Sub DibujarString(ByVal G As Graphics, ByVal Xo As Single, ByVal Yo As Single, ByVal Col As Integer, ByVal Texto As String, ByVal CFuente As Color)
            Dim R As RectangleF
            Dim XoCol As Integer = 0
            For Index As Integer = 0 To Col - 1
                XoCol += Anchos(Index)
            Next
            R = New RectangleF(Xo + XoCol, Yo, Anchos(Col), Height)
            DibujarString(G, R, Texto, CFuente)
        End Sub
        Private Sub DibujarString(ByVal G As Graphics, ByVal R As RectangleF, ByVal Texto As String, ByVal CFuente As Color)
            Dim SF As New StringFormat
            SF.LineAlignment = StringAlignment.Center
            SF.Alignment = StringAlignment.Near
            ' Nothing and empty text are both drawn as the dash placeholder.
            If Texto Is Nothing Then Texto = "     -"
            If Texto = "" Then Texto = "     -"
            Using B As New SolidBrush(CFuente)
                G.DrawString(Texto, Font, B, R, SF)
            End Using
        End Sub
        ''' <summary>
        ''' Per-row cell with an optional status icon. The icon goes at the column start, centred in
        ''' the row height, and the text starts 20 pixels later whether or not an icon is drawn. Row
        ''' r starts at Yo + r * AltoRengon.
        ''' </summary>
        Private Sub DibujarString(ByVal G As Graphics, ByVal Xo As Single, ByVal Yo As Single, ByVal Col As Integer, ByVal Texto As String, ByVal Renglon As Integer, ByVal Indice As Integer, ByVal IL As ImageList)
            Dim R As RectangleF
            Dim XoCol As Integer = 0
            For Index As Integer = 0 To Col - 1
                XoCol += Anchos(Index)
            Next
            If Indice >= 0 Then G.DrawImage(IL.Images(Indice), Xo + XoCol, Yo + Renglon * AltoRengon + CInt((AltoRengon - IL.Images(Indice).Height) / 2))
            XoCol += 20
            R = New RectangleF(Xo + XoCol, Yo + Renglon * AltoRengon, Anchos(Col), AltoRengon)
            DibujarString(G, R, Texto, Color.Black)
        End Sub
        ''' <summary>
        ''' Per-row cell without an icon, so its text starts at the column edge rather than 20
        ''' pixels in.
        ''' </summary>
        Private Sub DibujarString(ByVal G As Graphics, ByVal Xo As Single, ByVal Yo As Single, ByVal Col As Integer, ByVal Texto As String, ByVal Renglon As Integer)
            Dim R As RectangleF
            Dim XoCol As Integer = 0
            For Index As Integer = 0 To Col - 1
                XoCol += Anchos(Index)
            Next
            R = New RectangleF(Xo + XoCol, Yo + Renglon * AltoRengon, Anchos(Col), AltoRengon)
            DibujarString(G, R, Texto, Color.Black)
        End Sub
    End Class
#End Region
    ''' <summary>
    ''' Double-buffered, user-painted surface that turns key presses seen anywhere in the
    ''' application into On_KeyDown while it has focus.
    ''' </summary>
    Private Class ListaConKeys : Inherits UserControl
        Private WithEvents FiltroDeMensajes As MyAppFilter
        Public Event On_KeyDown(ByVal letra As System.Windows.Forms.Keys)
        Sub New()
            MyBase.New()
            FiltroDeMensajes = New MyAppFilter
            Me.SetStyle(ControlStyles.DoubleBuffer, True)
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            ' The filter applies to the whole application thread, and Dispose removes it again.
            Application.AddMessageFilter(FiltroDeMensajes)
        End Sub
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Application.RemoveMessageFilter(FiltroDeMensajes)
            MyBase.Dispose(disposing)
        End Sub
        Private ConFoco As Boolean
        ''' <summary>
        ''' Keys reach the filter whatever control has focus, so only those that arrive while this
        ''' control has focus are forwarded. Focus is requested again after each event.
        ''' </summary>
        Private Sub FiltroDeMensajes_OnKeyDown(ByVal letra As System.Windows.Forms.Keys) Handles FiltroDeMensajes.OnKeyDown
            If ConFoco Then
                RaiseEvent On_KeyDown(letra)
                Me.Focus()
            End If
        End Sub

        Private Sub PBconKeys_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
            ConFoco = False
        End Sub

        Private Sub PBconKeys_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
            ConFoco = True
        End Sub

        ''' <summary>
        ''' A click gives this control focus, which is what lets the arrow keys through.
        ''' </summary>
        Private Sub PBconKeys_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
            Me.Focus()
        End Sub

        ''' <summary>
        ''' Any move triggers a full repaint, so Lista_Paint redraws the header and rows from
        ''' P_Fondo's scroll position.
        ''' </summary>
        Private Sub PBconKeys_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
            Me.Refresh()
        End Sub

        ''' <summary>
        ''' Tracks which keys are held and reports key down and key up with modifier flags added.
        ''' </summary>
        Public Class MyAppFilter
            Implements System.Windows.Forms.IMessageFilter

            Public Event OnKeyUp(ByVal letra As System.Windows.Forms.Keys)
            Public Event OnKeyDown(ByVal letra As System.Windows.Forms.Keys)

            Private Const WM_KEYDOWN As Integer = &H100
            Private Const WM_KEYUP As Integer = &H101
            Private ArregloTeclas As New ArrayList
            ''' <summary>
            ''' The high bit of the result, &amp;H8000, is set while the key is physically down.
            ''' </summary>
            Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

            Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
                Select Case m.Msg
                    Case WM_KEYDOWN
                        ' Auto-repeat sends WM_KEYDOWN again while a key is held. The Contains
                        ' check keeps each code in the list once.
                        ' A key released while another window was active sends no key up here, so
                        ' keys that are no longer held are dropped from the list.
                        For i As Integer = ArregloTeclas.Count - 1 To 0 Step -1
                            If CInt(ArregloTeclas(i)) <> m.WParam.ToInt32 AndAlso (GetAsyncKeyState(CInt(ArregloTeclas(i))) And &H8000) = 0 Then
                                ArregloTeclas.RemoveAt(i)
                            End If
                        Next
                        If Not ArregloTeclas.Contains(m.WParam.ToInt32) Then
                            ArregloTeclas.Add(m.WParam.ToInt32)
                        End If
                        ' The raised value is the key of the message with the held modifier keys
                        ' as flags. Up alone matches Keys.Up. Shift plus Down gives Keys.Down Or
                        ' Keys.Shift, which matches neither arrow, so chorded arrows move nothing.
                        Dim TeclasAbajo As Integer = ConModificadores(m.WParam.ToInt32)
                        RaiseEvent OnKeyDown(CType(TeclasAbajo, System.Windows.Forms.Keys))
                    Case WM_KEYUP
                        Dim TeclasArriba As Integer = ConModificadores(m.WParam.ToInt32)
                        ' The value is raised before the released key is removed, so a released
                        ' modifier key still has its flag.
                        RaiseEvent OnKeyUp(CType(TeclasArriba, System.Windows.Forms.Keys))
                        If ArregloTeclas.Contains(m.WParam.ToInt32) Then
                            ArregloTeclas.Remove(m.WParam.ToInt32)
                        End If
                End Select
                ' Returning False lets every message go on to its normal target; the filter only
                ' observes.
                Return False
            End Function

            ''' <summary>
            ''' The key with each held modifier key (Shift, Control, Alt) added as its flag.
            ''' </summary>
            Private Function ConModificadores(ByVal Codigo As Integer) As Integer
                ' Only the three modifier key codes add flags. The code of the pressed key itself,
                ' which is also in the list, adds nothing.
                For Each Tecla As Integer In ArregloTeclas
                    If Tecla = System.Windows.Forms.Keys.ShiftKey Then Codigo = Codigo Or System.Windows.Forms.Keys.Shift
                    If Tecla = System.Windows.Forms.Keys.ControlKey Then Codigo = Codigo Or System.Windows.Forms.Keys.Control
                    If Tecla = System.Windows.Forms.Keys.Menu Then Codigo = Codigo Or System.Windows.Forms.Keys.Alt
                Next
                Return Codigo
            End Function
        End Class

    End Class
End Class
