' Handles the spectrum-analysis form's events and navigation: toolbar and menu commands, the close
' crosses on the two panels, tree selection, and change notifications about analyses, machines,
' points and folders. Stepping through spectra walks the current analysis Anl by date, one
' spectrum per query. It skips any spectrum whose memo is missing or has no Lineas and passes the
' first usable one to MostrarEspectroEnVisualizador. Change notifications compare the incoming
' entity with the current analysis, point and machine, and with the memorized ones behind the
' comparison spectrum. They then refresh names and paths, reload the analysis, or clear the
' viewers and the comparison state. Closing the form sets the four event sources to Nothing, which
' detaches their Handles handlers.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.Presentacion.Controles
Imports Dalnolix.AnalisisPresentacion
Imports Dalnolix.MaquinaPresentacion
Imports Dalnolix.PuntoPresentacion
Imports Dalnolix.CarpetaPresentacion
Imports Dalnolix.Visualizadores

Partial Public Class FormAnlEspectral : Inherits Windows.Forms.Form

#Region "Declaraciones"

#Region "Comparando Espectros"

#End Region

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Each query asks for one spectrum starting from F. When its memo is Nothing or has no Lineas,
    ''' the search restarts one second after that spectrum's date, so a rejected spectrum at
    ''' 10:00:00 leads to a lookup from 10:00:01. The loop ends either on Exit Do, with C(0) still
    ''' holding the accepted spectrum, or when a query returns an empty list, in which case nothing
    ''' is shown.
    ''' </summary>
    Private Sub MostrarSiguienteEspectro(ByVal F As Date, ByVal autoescalar As Boolean)

        Dim C As ArrayList = GetNextEspectros(Anl, F, 1)
        Dim EspMemo As EspectroMemo
        Do While C.Count > 0

            EspMemo = EspectroService.GetEspectroMemo(DirectCast(C(0), Espectro), GetType(EspLayOut))
            If Not EspMemo Is Nothing Then
                If EspMemo.Lineas.Length > 0 Then
                    Exit Do
                End If
            End If
            ' Reset so that, if the next query comes back empty, the check after the loop finds
            ' Nothing instead of this rejected memo.
            EspMemo = Nothing
            C = GetNextEspectros(Anl, DirectCast(C(0), Espectro).Fecha.AddSeconds(1), 1)
        Loop

        ' EspMemo is only non-Nothing here after Exit Do, so C(0) is guaranteed to exist and to be
        ' the spectrum that memo belongs to.
        If Not EspMemo Is Nothing Then
            MostrarEspectroEnVisualizador(DirectCast(C(0), Espectro), EspMemo, autoescalar)
        End If

    End Sub

    ''' <summary>
    ''' Backward counterpart of MostrarSiguienteEspectro. The first lookup starts one second before
    ''' F, and each rejected spectrum moves the start to one second before its own date, e.g. a
    ''' rejected spectrum at 10:00:00 leads to a lookup from 09:59:59.
    ''' </summary>
    Private Sub MostrarAnteriorEspectro(ByVal F As Date, ByVal autoescalar As Boolean)

        Dim C As ArrayList = GetPreviusEspectros(Anl, F.AddSeconds(-1), 1)
        Dim EspMemo As EspectroMemo
        Do While C.Count > 0

            EspMemo = EspectroService.GetEspectroMemo(DirectCast(C(0), Espectro), GetType(EspLayOut))
            If Not EspMemo Is Nothing Then
                If EspMemo.Lineas.Length > 0 Then
                    Exit Do
                End If
            End If
            EspMemo = Nothing
            C = GetPreviusEspectros(Anl, DirectCast(C(0), Espectro).Fecha.AddSeconds(-1), 1)
        Loop

        If Not EspMemo Is Nothing Then
            MostrarEspectroEnVisualizador(DirectCast(C(0), Espectro), EspMemo, autoescalar)
        End If

    End Sub
    ''' <summary>
    ''' Shows the earliest spectrum of Anl that has a usable memo, without autoscaling. If the first
    ''' spectrum's memo is missing or empty, it walks forward with the same one-second stepping as
    ''' MostrarSiguienteEspectro. It exits silently when GetFirstEspectro returns Nothing.
    ''' </summary>
    Private Sub MostrarPrimeroEspectro()

        Dim Esp As Espectro = GetFirstEspectro(Anl)
        If Esp Is Nothing Then Exit Sub
        Dim EspMemo As EspectroMemo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))
        If Not EspMemo Is Nothing AndAlso EspMemo.Lineas.Length > 0 Then
            MostrarEspectroEnVisualizador(Esp, EspMemo, False)
        Else
            EspMemo = Nothing

            Dim C As ArrayList = GetNextEspectros(Anl, Esp.Fecha.AddSeconds(1), 1)

            Do While C.Count > 0

                EspMemo = EspectroService.GetEspectroMemo(DirectCast(C(0), Espectro), GetType(EspLayOut))
                If Not EspMemo Is Nothing Then
                    If EspMemo.Lineas.Length > 0 Then
                        Exit Do
                    End If
                End If
                EspMemo = Nothing

                C = GetNextEspectros(Anl, DirectCast(C(0), Espectro).Fecha.AddSeconds(1), 1)
            Loop

            If EspMemo IsNot Nothing Then
                MostrarEspectroEnVisualizador(DirectCast(C(0), Espectro), EspMemo, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of MostrarPrimeroEspectro: starts from the latest spectrum and steps backward one
    ''' second past each spectrum whose memo is missing or has no Lineas.
    ''' </summary>
    Private Sub MostrarUltimoEspectro()

        Dim Esp As Espectro = GetLastEspectro(Anl)
        If Esp Is Nothing Then Exit Sub
        Dim EspMemo As EspectroMemo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))
        If Not EspMemo Is Nothing AndAlso EspMemo.Lineas.Length > 0 Then
            MostrarEspectroEnVisualizador(Esp, EspMemo, False)
        Else
            EspMemo = Nothing

            Dim C As ArrayList = GetPreviusEspectros(Anl, Esp.Fecha.AddSeconds(-1), 1)

            Do While C.Count > 0

                EspMemo = EspectroService.GetEspectroMemo(DirectCast(C(0), Espectro), GetType(EspLayOut))
                If Not EspMemo Is Nothing Then
                    If EspMemo.Lineas.Length > 0 Then
                        Exit Do
                    End If
                End If
                EspMemo = Nothing

                C = GetPreviusEspectros(Anl, DirectCast(C(0), Espectro).Fecha.AddSeconds(-1), 1)
            Loop

            If EspMemo IsNot Nothing Then
                MostrarEspectroEnVisualizador(DirectCast(C(0), Espectro), EspMemo, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike first/last, no fallback search is made: a reference spectrum without a usable memo
    ''' leaves the viewer unchanged.
    ''' </summary>
    Private Sub MostrarReferenciaEspectro()
        Dim Esp As Espectro = GetEspectroReferencia(Anl)
        If Esp Is Nothing Then Exit Sub
        Dim EspMemo As EspectroMemo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))

        If Not EspMemo Is Nothing Then
            If EspMemo.Lineas.Length > 0 Then
                MostrarEspectroEnVisualizador(Esp, EspMemo, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans the machine's points in the order GetPuntosLivianos returns them, stopping at the
    ''' current point. Found is overwritten on every spectrum analysis with the form's Variable, so
    ''' it ends as the match in the nearest preceding point. For points A, B, C with C current and
    ''' matches in A and B, B's analysis is shown. If no earlier point matches, nothing changes.
    ''' </summary>
    Private Sub MostrarPuntoAnterior()

        If Punto Is Nothing Then Exit Sub
        Dim Found As Analisis = Nothing
        For Each Pl As PuntoLiviano In GetPuntosLivianos(Punto.Maquina)
            ' Leaving here means points after the current one are never examined.
            If Pl.Punto = Punto.IdPunto Then Exit For

            For Each A As Analisis In GetAnalisisDePunto(Pl.Punto)
                If A.Tipo = Enu.TipoDeAnalisis.Espectro AndAlso A.Variable = Variable Then
                    Found = A
                End If
            Next
        Next

        If Not Found Is Nothing Then
            Anl = Found
            TV_Analisis.MostrarAnalisis(Found)
            MostrarAnalisis(Found, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Enc turns True on the current point itself, so that point's analyses are skipped. From the
    ''' next point on, the first spectrum analysis with the same Variable is taken, and the outer
    ''' loop stops at the first point that has one. If the current point is last or no later point
    ''' matches, Found stays Nothing and the view is untouched.
    ''' </summary>
    Private Sub MostrarPuntoSiguiente()

        If Punto Is Nothing Then Exit Sub
        Dim Found As Analisis = Nothing
        Dim Enc As Boolean = False
        For Each Pl As PuntoLiviano In GetPuntosLivianos(Punto.Maquina)

            If Enc Then

                For Each A As Analisis In GetAnalisisDePunto(Pl.Punto)
                    If A.Tipo = Enu.TipoDeAnalisis.Espectro AndAlso A.Variable = Variable Then
                        Found = A
                        Exit For
                    End If
                Next

                If Not Found Is Nothing Then Exit For
            Else
                Enc = Pl.Punto = Punto.IdPunto
            End If
        Next

        If Not Found Is Nothing Then
            Anl = Found
            TV_Analisis.MostrarAnalisis(Found)
            MostrarAnalisis(Found, True, True)
        End If

    End Sub
#End Region

#Region "Controles"

#Region "Tool Bar"

    ''' <summary>
    ''' Shared by both toolbars. The clicked button is identified by reference against each known
    ''' button, so any other button falls through and does nothing.
    ''' </summary>
    Private Sub ToolBarANL_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBarANL.ButtonClick, ToolBarANL2.ButtonClick

        If e.Button Is TBB_EspAnt Then

            MostrarAnteriorEspectro()

        ElseIf e.Button Is TBB_EspSig Then

            MostrarSiguienteEspectro()

        ElseIf e.Button Is TBB_PuntoAnt Then

            MostrarPuntoAnterior()

        ElseIf e.Button Is TBB_PuntoSig Then

            MostrarPuntoSiguiente()

        ElseIf e.Button Is TBB_Imprimir Then
            Imprimir()
        ElseIf e.Button Is TBB_CargarVisualizacion Then
            CargarUltimaVisualizacion(True, True)
        ElseIf e.Button Is TBB_GuardarVisualizacion Then
            GuardarUltimaVisualizacion()
        End If

    End Sub

#End Region


#Region "Panel Cascada"

    ''' <summary>
    ''' The cross is two stacked picture boxes. Moving over the idle image swaps in PB_CascadaCruz,
    ''' and leaving it swaps back. Only PB_CascadaCruz has a Click handler, so the panel closes only
    ''' while the pointer is over it.
    ''' </summary>
    Private Sub PB_CascadaCruzPushed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_CascadaCruzPushed.MouseMove
        PB_CascadaCruz.Show()
        PB_CascadaCruzPushed.Hide()
    End Sub

    Private Sub PB_CascadaCruz_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_CascadaCruz.MouseLeave
        PB_CascadaCruz.Hide()
        PB_CascadaCruzPushed.Show()
    End Sub

#End Region

#Region "Panel Espectro"

    ''' <summary>
    ''' Same hover swap as the waterfall cross, for the spectrum panel's cross.
    ''' </summary>
    Private Sub PB_EspectroCruzPushed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_EspectroCruzPushed.MouseMove

        Me.PB_EspectroCruz.Show()
        Me.PB_EspectroCruzPushed.Hide()

    End Sub

    Private Sub PB_EspectroCruz_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_EspectroCruz.MouseLeave

        Me.PB_EspectroCruz.Hide()
        Me.PB_EspectroCruzPushed.Show()

    End Sub

#End Region

#Region "Cruz"

    ''' <summary>
    ''' Hiding the panel raises P_Cascada_VisibleChanged, which rearranges the crosses, the splitter
    ''' and the focus.
    ''' </summary>
    Private Sub PB_CascadaCruz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_CascadaCruz.Click

        P_Cascada.Hide()

    End Sub

    Private Sub PB_EspectroCruz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_EspectroCruz.Click

        P_Espectro.Hide()

    End Sub

    ''' <summary>
    ''' When the waterfall panel appears, the spectrum cross returns to its idle image. When the
    ''' waterfall panel disappears, both spectrum cross images are hidden, so the only panel left
    ''' cannot also be closed, and focus goes to the spectrum viewer. Layout is suspended so all
    ''' changes apply in one pass.
    ''' </summary>
    Private Sub P_Cascada_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Cascada.VisibleChanged

        Me.SuspendLayout()

        If P_Cascada.Visible Then
            Me.PB_EspectroCruz.Hide()
            Me.PB_EspectroCruzPushed.Show()
        Else
            Me.PB_EspectroCruz.Hide()
            Me.PB_EspectroCruzPushed.Hide()
            VisEspectro.Focus()
        End If

        ' The splitter is shown only while both panels are visible; closing either one hides it.
        S_Horizontal.Visible = P_Espectro.Visible And P_Cascada.Visible

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' With the spectrum panel visible, P_Cascada docks to the top and shares the height with it.
    ''' Once the spectrum panel is hidden, P_Cascada fills the client area and its own cross images
    ''' are hidden, so it cannot be closed as well.
    ''' </summary>
    Private Sub P_Espectro_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Espectro.VisibleChanged

        Me.SuspendLayout()

        If P_Espectro.Visible Then
            Me.PB_CascadaCruz.Hide()
            Me.PB_CascadaCruzPushed.Show()
            P_Cascada.Dock = DockStyle.Top

        Else
            Me.PB_CascadaCruz.Hide()
            Me.PB_CascadaCruzPushed.Hide()
            P_Cascada.Dock = DockStyle.Fill
            VisCascada.Focus()
        End If

        S_Horizontal.Visible = P_Espectro.Visible And P_Cascada.Visible

        Me.ResumeLayout()

    End Sub

#End Region

#Region "TreeView"

    ''' <summary>
    ''' The parameter Anl shadows the field, so Me.Anl is the analysis on display. A reload happens
    ''' only when nothing is shown or the chosen analysis differs in point, type or variable
    ''' (compared against Me.Variable); choosing the same one again keeps the current view, cursors
    ''' included.
    ''' </summary>
    Private Sub Arbol_VerEspectro(ByVal Anl As Analisis) Handles TV_Analisis.VerEspectro
        If Me.Anl Is Nothing Then
            MostrarAnalisis(Anl, True, True)

        ElseIf Not (Me.Anl.Punto = Anl.Punto And Me.Anl.Tipo = Anl.Tipo And Me.Variable = Anl.Variable) Then
            MostrarAnalisis(Anl, True, True)
        End If

    End Sub

    ''' <summary>
    ''' The tree and its splitter are hidden together so no empty splitter is left at the edge.
    ''' </summary>
    Private Sub TV_Analisis_OnCruzPushed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TV_Analisis.OnCruzPushed

        Me.TV_Analisis.Hide()
        S_Vertical.Hide()

    End Sub
#End Region

#End Region

#Region "InterfaceEspectro"

    Private Sub Interfase_AgregarEtiqueta() Handles Interfase.AgregarEtiqueta
        AgregarEtiqueta()
    End Sub

    ''' <summary>
    ''' The main cursor's frequency is multiplied by 60 before updating RPM, e.g. a cursor at 25
    ''' gives 1500. Nothing happens while that cursor is hidden.
    ''' </summary>
    Private Sub Interfase_AjustarRPM() Handles Interfase.AjustarRPM

        If VisEspectro.CursorPrincipalVisible Then
            ActualizarRPM(VisEspectro.FrecuenciaCursorPrincipal * 60)
        End If

    End Sub

    Private Sub Interfase_OnClickDerechoEnFrecCar(ByVal FC As Visualizadores.ClsEtiqueta, ByVal Pos As System.Drawing.PointF) Handles Interfase.OnClickDerechoEnFrecCar

    End Sub

    ''' <summary>
    ''' The conversion to ClsEspectroConEntidad is implicit, and a spectrum of another type raises
    ''' InvalidCastException. The spectrum entity and memo it carries are redisplayed without
    ''' autoscaling.
    ''' </summary>
    Private Sub Interfase_OnClickEnEspectro(ByVal Espectro As Visualizadores.ClsEspectro) Handles Interfase.OnClickEnEspectro

        Dim Esp As ClsEspectroConEntidad = Espectro
        MostrarEspectroEnVisualizador(Esp.CurrentEsp, Esp.CurrentEspMemo, False)

    End Sub

    Private Sub VisEspectro_OnClickDerecho(ByVal Pos As System.Drawing.PointF) Handles VisEspectro.OnClickDerecho

    End Sub

#End Region


#Region "Form Events"

    ''' <summary>
    ''' The event sources are the WithEvents fields behind this form's Handles clauses; assigning
    ''' Nothing detaches those handlers, so a closed form no longer reacts to data changes.
    ''' </summary>
    Private Sub FormAnlEspectral_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        AnalisisEvents = Nothing
        MaquinaEvents = Nothing
        PuntoEvents = Nothing
        CarpetaEvents = Nothing
    End Sub

    ''' <summary>
    ''' Splits the height the panels share (the client area below the toolbars, less the
    ''' splitter) evenly between both panels, hidden ones included: read off the form, not off
    ''' the panels, whose heights are not yet laid out while the form opens. For example, 561
    ''' makes both 280, since CInt rounds 280.5 to the even number. If neither panel is visible,
    ''' or the form has no room for them (minimized), nothing is changed.
    ''' </summary>
    Private Sub FormAnlEspectral_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Height As Integer = 0

        If P_Espectro.Visible Or P_Cascada.Visible Then
            Height = ClientSize.Height - P_Toolbars.Height - S_Horizontal.Height
        End If

        If Height <= 0 Then
            Exit Sub
        End If

        P_Espectro.Height = CInt(Height / 2)
        P_Cascada.Height = CInt(Height / 2)

    End Sub

    ''' <summary>
    ''' Running the resize logic once on load gives both panels their even split before the form is
    ''' first shown.
    ''' </summary>
    Private Sub FormAnlEspectral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormAnlEspectral_Resize(sender, e)

    End Sub

#End Region

#Region "Analisis EVENTS"

#Region "OnMascarasUpdated"


    ''' <summary>
    ''' The match is on point, type and the form's Variable. The incoming Analisis replaces Anl
    ''' before CargarMascaras runs, so the reload reads the updated masks.
    ''' Interfase.CambiarVisibilidadMascaras is called only while VisEspectro.MascarasVisibles is
    ''' False.
    ''' </summary>
    Private Sub AnalisisEvents_OnMascarasUpdated(ByVal Analisis As Analisis) Handles AnalisisEvents.OnMascarasUpdated

        If Anl Is Nothing Then Exit Sub

        If Anl.Punto = Analisis.Punto And Anl.Tipo = Analisis.Tipo And Variable = Analisis.Variable Then

            Anl = Analisis
            CargarMascaras()
            If VisEspectro.MascarasVisibles = False Then Interfase.CambiarVisibilidadMascaras()

        End If

    End Sub

#End Region

#Region "OnDeleted"

    ''' <summary>
    ''' If the deleted analysis is the one on display, Anl is cleared and both viewers are emptied.
    ''' Otherwise, if it is the memorized analysis, only the comparison spectrum is removed from the
    ''' spectrum viewer and the three comparison flags are reset, leaving the current spectra in
    ''' place.
    ''' </summary>
    Private Sub AnalisisEvents_OnDeleted(ByVal Analisis As Analisis) Handles AnalisisEvents.OnDeleted

        If Anl Is Nothing Then Exit Sub

        If Anl.Punto = Analisis.Punto And Anl.Tipo = Analisis.Tipo And Anl.Variable = Analisis.Variable Then

            Anl = Nothing
            VisEspectro.Espectros.Clear()
            VisCascada.Espectros.Clear()

        ElseIf Not AnalisisMemorizado Is Nothing Then

            If AnalisisMemorizado.Punto = Analisis.Punto And AnalisisMemorizado.Tipo = Analisis.Tipo And AnalisisMemorizado.Variable = Analisis.Variable Then

                ' The flags are reset only when a comparison spectrum is actually present; with
                ' none, the comparison state is left as it is.
                If Not EspectroDeComparacion Is Nothing Then
                    VisEspectro.Espectros.Remove(EspectroDeComparacion)
                    EspectroDeComparacion = Nothing
                    ComparandoConReferencia = False
                    ComparandoConPrimero = False
                    ComparandoConMemorizado = False
                End If

            End If
        End If

    End Sub

#End Region

#Region "OnPathUpdated"

    ''' <summary>
    ''' For the analysis on display, names and the selected spectrum's label are rebuilt without
    ''' replacing Anl. For the memorized analysis, its point and machine are fetched again so its
    ''' label picks up the new path. Labels take the form "machine - point", e.g. names M1 and P3
    ''' give "M1 - P3".
    ''' </summary>
    Private Sub AnalisisEvents_OnPathUpdated(ByVal Analisis As Analisis) Handles AnalisisEvents.OnPathUpdated

        If Anl Is Nothing Then Exit Sub

        If Anl.Punto = Analisis.Punto And Anl.Tipo = Analisis.Tipo And Variable = Analisis.Variable Then

            CargarNombres()
            If Not EspSeleccionado Is Nothing Then
                EspSeleccionado.Path = Maquina.Nombre & " - " & Punto.Nombre
            End If
        ElseIf Not AnalisisMemorizado Is Nothing Then

            If AnalisisMemorizado.Punto = Analisis.Punto And AnalisisMemorizado.Tipo = Analisis.Tipo And AnalisisMemorizado.Variable = Analisis.Variable Then

                PuntoMemorizado = GetPunto(Analisis.Punto)
                MaquinaMemorizado = GetMaquina(PuntoMemorizado.Maquina)

                If Not EspectroMemorizado Is Nothing Then
                    EspectroMemorizado.Path = MaquinaMemorizado.Nombre & " - " & PuntoMemorizado.Nombre
                End If
            End If
        End If

    End Sub

#End Region

#Region "OnUpdated"

    ''' <summary>
    ''' Same flow as OnPathUpdated, except that the incoming Analisis also replaces Anl before the
    ''' names are reloaded.
    ''' </summary>
    Private Sub AnalisisEvents_OnUpdated(ByVal Analisis As Analisis) Handles AnalisisEvents.OnUpdated

        If Anl Is Nothing Then Exit Sub

        If Anl.Punto = Analisis.Punto And Anl.Tipo = Analisis.Tipo And Variable = Analisis.Variable Then

            Anl = Analisis
            CargarNombres()
            If Not EspSeleccionado Is Nothing Then
                EspSeleccionado.Path = Maquina.Nombre & " - " & Punto.Nombre
            End If
        ElseIf Not AnalisisMemorizado Is Nothing Then

            If AnalisisMemorizado.Punto = Analisis.Punto And AnalisisMemorizado.Tipo = Analisis.Tipo And AnalisisMemorizado.Variable = Analisis.Variable Then

                PuntoMemorizado = GetPunto(Analisis.Punto)
                MaquinaMemorizado = GetMaquina(PuntoMemorizado.Maquina)

                If Not EspectroMemorizado Is Nothing Then
                    EspectroMemorizado.Path = MaquinaMemorizado.Nombre & " - " & PuntoMemorizado.Nombre
                End If
            End If
        End If
    End Sub

#End Region

#Region "OnLastEspectroDeleted"
    ''' <summary>
    ''' The analysis on display is matched by type and point only, and it is reloaded from the
    ''' existing Anl rather than the incoming object. The memorized analysis is matched by point and
    ''' variable; when it matches, the comparison spectrum is dropped.
    ''' </summary>
    Private Sub AnalisisEvents_OnLastEspectroDeleted(ByVal Analisis As Analisis) Handles AnalisisEvents.OnLastEspectroDeleted

        If Anl Is Nothing Then Exit Sub

        If Analisis.Tipo = Anl.Tipo And Analisis.Punto = Anl.Punto Then
            MostrarAnalisis(Anl, True, True)
        ElseIf Not AnalisisMemorizado Is Nothing Then
            If AnalisisMemorizado.Punto = Analisis.Punto And AnalisisMemorizado.Variable = Analisis.Variable Then
                If Not EspectroDeComparacion Is Nothing Then
                    VisEspectro.Espectros.Remove(EspectroDeComparacion)
                    EspectroDeComparacion = Nothing
                    ComparandoConReferencia = False
                    ComparandoConPrimero = False
                    ComparandoConMemorizado = False
                End If
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Maquina EVENTS"

#Region "OnPathUpdated"
    ''' <summary>
    ''' Only an id arrives, so the machine is fetched again with GetMaquina before names and labels
    ''' are rebuilt. The two checks are independent rather than ElseIf, so when the current and
    ''' memorized machine are the same, both labels are updated.
    ''' </summary>
    Private Sub MaquinaEvents_OnPathUpdated(ByVal Maquina As Integer) Handles MaquinaEvents.OnPathUpdated

        If Me.Maquina Is Nothing Then Exit Sub

        If Me.Maquina.IdMaquina = Maquina Then
            Me.Maquina = GetMaquina(Maquina)
            CargarNombres()
            If Not EspSeleccionado Is Nothing Then
                EspSeleccionado.Path = Me.Maquina.Nombre & " - " & Punto.Nombre
            End If
        End If


        If Not MaquinaMemorizado Is Nothing Then
            If MaquinaMemorizado.IdMaquina = Maquina Then
                MaquinaMemorizado = GetMaquina(Maquina)
                If Not EspectroMemorizado Is Nothing Then
                    EspectroMemorizado.Path = MaquinaMemorizado.Nombre & " - " & PuntoMemorizado.Nombre
                End If
            End If
        End If



    End Sub

#End Region

#Region "OnUpdated"

    ''' <summary>
    ''' The incoming entity is stored directly, with no refetch. Both the current and the memorized
    ''' machine are checked, and both can match.
    ''' </summary>
    Private Sub MaquinaEvents_OnUpdated(ByVal Maquina As Entity.Maquina) Handles MaquinaEvents.OnUpdated

        If Me.Maquina Is Nothing Then Exit Sub

        If Me.Maquina.IdMaquina = Maquina.IdMaquina Then
            Me.Maquina = Maquina
            CargarNombres()
            If Not EspSeleccionado Is Nothing Then
                EspSeleccionado.Path = Me.Maquina.Nombre & " - " & Punto.Nombre
            End If
        End If


        If Not MaquinaMemorizado Is Nothing Then
            If MaquinaMemorizado.IdMaquina = Maquina.IdMaquina Then
                MaquinaMemorizado = Maquina
                If Not EspectroMemorizado Is Nothing Then
                    EspectroMemorizado.Path = MaquinaMemorizado.Nombre & " - " & PuntoMemorizado.Nombre
                End If
            End If
        End If
    End Sub

#End Region

#Region "OnDeleted"

    ''' <summary>
    ''' Only the machine on display is handled. A comparison spectrum belonging to the deleted
    ''' machine stays in the viewer.
    ''' </summary>
    Private Sub MaquinaEvents_OnDeleted(ByVal Maquina As Integer) Handles MaquinaEvents.OnDeleted

        If Me.Maquina Is Nothing Then Exit Sub
        If Me.Maquina.IdMaquina = Maquina Then

            Anl = Nothing
            VisEspectro.Espectros.Clear()
            VisCascada.Espectros.Clear()

        End If
    End Sub
#End Region

#End Region

#Region "Punto EVENTS"

#Region "OnMedicionesEliminadas"

    ''' <summary>
    ''' When measurements of the current point are deleted, the current analysis is reloaded so the
    ''' viewers show the remaining spectra.
    ''' </summary>
    Private Sub PuntoEvents_OnMedicionesEliminadas(ByVal Punto As Integer, ByVal Maquina As Integer) Handles PuntoEvents.OnMedicionesEliminadas

        If Me.Punto Is Nothing Then Exit Sub

        If Me.Punto.IdPunto = Punto Then

            MostrarAnalisis(Anl, True, True)

        End If
    End Sub

#End Region

#Region "OnUpdated"

    ''' <summary>
    ''' The incoming point replaces the current and/or memorized one. Both are checked
    ''' independently, so a point that is both gets both labels refreshed.
    ''' </summary>
    Private Sub PuntoEvents_OnUpdated(ByVal Punto As Entity.Punto) Handles PuntoEvents.OnUpdated

        If Me.Punto Is Nothing Then Exit Sub

        If Me.Punto.IdPunto = Punto.IdPunto Then
            Me.Punto = Punto
            CargarNombres()
            If Not EspSeleccionado Is Nothing Then
                EspSeleccionado.Path = Maquina.Nombre & " - " & Me.Punto.Nombre
            End If
        End If

        If Not PuntoMemorizado Is Nothing Then
            If PuntoMemorizado.IdPunto = Punto.IdPunto Then
                PuntoMemorizado = Punto
                If Not EspectroMemorizado Is Nothing Then
                    EspectroMemorizado.Path = MaquinaMemorizado.Nombre & " - " & PuntoMemorizado.Nombre
                End If
            End If
        End If

    End Sub

#End Region

#Region "OnUpdatedName"


    ''' <summary>
    ''' The current point's name is changed in place on the existing object. The memorized point, by
    ''' contrast, is fetched again with GetPunto before its label is rebuilt.
    ''' </summary>
    Private Sub PuntoEvents_OnUpdatedName(ByVal Punto As Integer, ByVal NombreNuevo As String) Handles PuntoEvents.OnUpdatedName

        If Me.Punto Is Nothing Then Exit Sub

        If Me.Punto.IdPunto = Punto Then
            Me.Punto.Nombre = NombreNuevo
            CargarNombres()
            If Not EspSeleccionado Is Nothing Then
                EspSeleccionado.Path = Maquina.Nombre & " - " & Me.Punto.Nombre
            End If
        End If

        If Not PuntoMemorizado Is Nothing Then
            If PuntoMemorizado.IdPunto = Punto Then
                PuntoMemorizado = GetPunto(Punto)
                If Not EspectroMemorizado Is Nothing Then
                    EspectroMemorizado.Path = MaquinaMemorizado.Nombre & " - " & PuntoMemorizado.Nombre
                End If
            End If
        End If
    End Sub


#End Region

#Region "OnDeleted"

    ''' <summary>
    ''' A deleted current point clears Anl and both viewers. Otherwise, a deleted memorized point
    ''' drops only the comparison spectrum and resets the comparison flags.
    ''' </summary>
    Private Sub PuntoEvents_OnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer) Handles PuntoEvents.OnDeleted

        If Anl Is Nothing Then Exit Sub

        If Punto = Me.Punto.IdPunto Then

            Anl = Nothing
            VisEspectro.Espectros.Clear()
            VisCascada.Espectros.Clear()

        ElseIf Not AnalisisMemorizado Is Nothing Then
            If AnalisisMemorizado.Punto = Punto Then
                If Not EspectroDeComparacion Is Nothing Then
                    VisEspectro.Espectros.Remove(EspectroDeComparacion)
                    EspectroDeComparacion = Nothing
                    ComparandoConReferencia = False
                    ComparandoConPrimero = False
                    ComparandoConMemorizado = False
                End If
            End If
        End If

    End Sub

#End Region

#End Region

#Region "Carpeta EVENTS"

    ''' <summary>
    ''' A folder event carries only the folder id, so instead of matching ids the form checks
    ''' whether its points still exist.
    ''' </summary>
    Private Sub CarpetaEvents_OnDeleted(ByVal Carpeta As Integer) Handles CarpetaEvents.OnDeleted
        VerificarExistenciaAnalisis()
    End Sub

    ''' <summary>
    ''' The current point is fetched again, and if GetPunto returns Nothing the view is cleared
    ''' exactly as for a deleted point. Otherwise the memorized point is fetched again, and the
    ''' comparison spectrum is dropped when that point is gone and a comparison is showing.
    ''' </summary>
    Private Sub VerificarExistenciaAnalisis()

        If Anl Is Nothing Then Exit Sub

        Dim P As Punto = GetPunto(Me.Punto.IdPunto)

        If P Is Nothing Then
            Anl = Nothing
            VisEspectro.Espectros.Clear()
            VisCascada.Espectros.Clear()
            Exit Sub
        End If

        If Not AnalisisMemorizado Is Nothing Then
            Dim P2 As Punto = GetPunto(AnalisisMemorizado.Punto)
            If P2 Is Nothing And Not EspectroDeComparacion Is Nothing Then

                VisEspectro.Espectros.Remove(EspectroDeComparacion)
                EspectroDeComparacion = Nothing
                ComparandoConReferencia = False
                ComparandoConPrimero = False
                ComparandoConMemorizado = False

            End If

        End If

    End Sub

#End Region

#Region "MI_Archivo"

    Private Sub MI_GuardarVisualizacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_GuardarVisualizacion.Click
        GuardarUltimaVisualizacion()
    End Sub
    Private Sub MI_CargarVisualizacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CargarVisualizacion.Click
        CargarUltimaVisualizacion(True, True)
    End Sub
    Private Sub MI_Archivo_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Archivo.Popup
        ' Enabled states are recomputed each time the menu opens. Loading a view needs a selected
        ' spectrum whose memo has a layout; AndAlso keeps CurrentEspMemo.Layout from being read
        ' when nothing is selected. The copy items follow the visibility of the panel they copy
        ' from.
        MI_CargarVisualizacion.Enabled = Not VisEspectro.EspectroSeleccionado Is Nothing AndAlso Not CurrentEspMemo.Layout Is Nothing
        MI_CopiarCascada.Enabled = P_Cascada.Visible
        MI_CopiarEspectros.Enabled = P_Espectro.Visible
        MI_CopiarGraficoEntero.Enabled = P_Espectro.Visible
        MI_CopiarTablas.Enabled = P_Espectro.Visible
    End Sub
    Private Sub MI_CopiarEspectros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CopiarEspectros.Click
        ' The Boolean argument is the only difference from MI_CopiarGraficoEntero, which passes
        ' True.
        VisEspectro.CopiarGraficoJpeg(False)
    End Sub
    Private Sub MI_CopiarTablas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CopiarTablas.Click
        VisEspectro.CopiarTablas()
    End Sub
    Private Sub MI_CopiarGraficoEntero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CopiarGraficoEntero.Click
        VisEspectro.CopiarGraficoJpeg(True)
    End Sub
    Private Sub MI_CopiarCascada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CopiarCascada.Click
        VisCascada.CopiarGraficoJpeg()
    End Sub
    Private Sub MI_Salir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Salir.Click
        Me.Close()
    End Sub

#Region "MI_Imprimir"
    Private WithEvents Pd As System.Drawing.Printing.PrintDocument

    Private Sub MI_Imprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Imprimir.Click
        Imprimir()
    End Sub
#End Region

#End Region

End Class
