' Drives a preview user control that shows a machine, a measuring point or an analysis in one or
' two docked panels. The MostrarPreview methods load the current machine, point and analysis
' through the service classes. They then set panel visibility and docking and call CargarMaquina
' and CargarPunto. CargarPunto in turn fills the trend chart and the analysis previews and
' rebuilds the tab set. MaquinaActual, PuntoActual and AnalisisActual are the shared state that
' RefreshDatos and the Vacio properties read, and the machine must be loaded before the point
' because the point header is built from the machine header.
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Data
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.Previsualizadores
Imports Dalnolix.MainTraq.Presentacion.EnumeradosPresentacion
Imports Dalnolix.MainTraq.Fallas
Imports Dalnolix.MainTraq.Presentacion.Controles.Maquinas

Partial Public Class Prv
    Inherits System.Windows.Forms.UserControl


#Region "Eventos expuestos"


#End Region


#Region "Mostrar preview"


    ''' <summary>
    ''' Shows only the machine panel, filling the control. The point and analysis are cleared, so a
    ''' later RefreshDatos reloads just the machine and PreviewPuntoVacio reports True.
    ''' </summary>
    Public Sub MostrarPreviewMaquina(ByVal Maquina As MaquinaLiviana)
        MaquinaActual = MaquinaService.GetMaquina(Maquina.Maquina)
        PuntoActual = Nothing
        AnalisisActual = Nothing

        ' The event is raised once after the state is cleared and again after the panels are
        ' rearranged.
        RaiseEvent OnVisibilidadPreviewsChanges()

        Me.SuspendLayout()

        Me.P_Maquina.Visible = True
        Me.P_Maquina.Dock = DockStyle.Fill
        Me.P_Puntos.Visible = False
        Me.VSplit.Visible = False

        ' CruzVisible is kept on only while both panels are shown (see the visibility properties),
        ' so it is turned off here.
        CtrlMaquina.CruzVisible = False

        RaiseEvent OnVisibilidadPreviewsChanges()

        CargarMaquina()
        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Shows only the point panel, with AnalisisActual set to a new empty Analisis rather than
    ''' Nothing. CargarMaquina runs first because CargarPunto copies CtrlMaquina.HeaderText into the
    ''' point header; for example, a machine header M1 and point name P3 give M1\P3.
    ''' </summary>
    Public Sub MostrarPreviewPunto(ByVal Punto As PuntoLiviano)
        MaquinaActual = MaquinaService.GetMaquina(Punto.Maquina)

        PuntoActual = PuntoService.GetPunto(Punto.Punto)
        AnalisisActual = New Analisis

        Me.SuspendLayout()

        CargarMaquina()

        CargarPunto()

        ' WinForms lays out docked controls from the back of the z-order, so the front-most Fill
        ' control takes whatever space remains.
        Me.P_Puntos.BringToFront()
        Me.P_Puntos.Dock = DockStyle.Fill
        Me.P_Puntos.Visible = True
        Me.P_Maquina.Visible = False
        Me.VSplit.Visible = False

        CtrlPuntos.CruzVisible = False

        RaiseEvent OnVisibilidadPreviewsChanges()

        Me.ResumeLayout()
    End Sub

    Public Sub MostrarPreviewAnalisis(ByVal Anl As Analisis)
        ' If the analysis refers to a point that is not found, the method returns before touching
        ' any state or layout.
        Dim PuntoEncontrado As Dalnolix.MainTraq.Entity.Punto = PuntoService.GetPunto(Anl.Punto)
        If PuntoEncontrado Is Nothing Then Return
        PuntoActual = PuntoEncontrado
        MaquinaActual = MaquinaService.GetMaquina(PuntoActual.Maquina)
        AnalisisActual = Anl

        Me.SuspendLayout()

        Me.P_Maquina.Visible = False
        Me.VSplit.Visible = False

        Me.P_Puntos.Visible = True
        CtrlPuntos.CruzVisible = False

        CargarMaquina()
        CargarPunto()

        RaiseEvent OnVisibilidadPreviewsChanges()

        ' The tab is chosen only after CargarPunto, which may have added or removed tabs. The
        ' Contains check skips the selection when that preview has nothing visible and its tab was
        ' removed.
        If Anl.Tipo = TipoDeAnalisis.Espectro Then
            If TC_Puntos.TabPages.Contains(TP_Espectros) Then TC_Puntos.SelectedTab = TP_Espectros
        ElseIf Anl.Tipo = TipoDeAnalisis.FormaDeOnda Then
            If TC_Puntos.TabPages.Contains(TP_Fdo) Then TC_Puntos.SelectedTab = TP_Fdo
        End If

        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Hides every panel and clears all three current objects, so both Vacio properties return True
    ''' and RefreshDatos loads nothing. Unlike the other MostrarPreview methods, it does not raise
    ''' OnVisibilidadPreviewsChanges.
    ''' </summary>
    Public Sub MostrarPreviewsVacios()
        Me.P_Maquina.Visible = False
        Me.P_Puntos.Visible = False
        Me.VSplit.Visible = False

        PuntoActual = Nothing
        AnalisisActual = Nothing
        MaquinaActual = Nothing
    End Sub

    ''' <summary>
    ''' This setter and the two below only store the read-only flags; nothing here reapplies them to
    ''' the loaded previews.
    ''' </summary>
    Public Sub SetearHabilitaciónEspectroYFdo(ByVal SoloLectura As Boolean)
        SoloLecturaAnalisis = SoloLectura
    End Sub

    Public Sub SetearHabilitaciónMaquinas(ByVal SoloLectura As Boolean)
        SoloLecturaMaquinas = SoloLectura
    End Sub

    Public Sub SetearHabilitaciónMantenimientos(ByVal SoloLectura As Boolean)
        SoloLecturaMantenimientos = SoloLectura
    End Sub



    ''' <summary>
    ''' Reloads whatever is currently held, machine before point, so the point header picks up the
    ''' refreshed machine header.
    ''' </summary>
    Public Sub RefreshDatos()
        If Not MaquinaActual Is Nothing Then CargarMaquina()
        If Not PuntoActual Is Nothing Then CargarPunto()
    End Sub

    Public Property PreviewMaquinaVisible() As Boolean
        Get
            Return Me.P_Maquina.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' When the point panel is showing, it keeps Fill and the machine panel docks to Top
            ' with the splitter between them. VSplit and then P_Puntos are brought to front so the
            ' Fill panel is docked last. When the point panel is hidden, the machine panel simply
            ' fills the control.
            Me.P_Maquina.Visible = Value

            If Me.P_Puntos.Visible Then
                Me.P_Puntos.Dock = DockStyle.Fill

                If Value Then
                    Me.P_Maquina.Dock = DockStyle.Top
                End If

                Me.VSplit.Visible = Value
                Me.VSplit.BringToFront()
                Me.P_Puntos.BringToFront()

            Else


                Me.VSplit.Visible = False
                Me.P_Maquina.Dock = DockStyle.Fill

            End If

            ' Each panel's cross is shown only when the other panel is visible too: the machine
            ' cross follows the point panel, and the point cross follows Value.
            Me.CtrlMaquina.CruzVisible = Me.P_Puntos.Visible
            CtrlPuntos.CruzVisible = Value

        End Set
    End Property

    Public Property PreviewPuntoVisible() As Boolean
        Get
            Return Me.P_Puntos.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Mirrors PreviewMaquinaVisible. With the machine panel shown, showing points docks
            ' the machine to Top with the splitter, and hiding points returns the machine to Fill.
            Me.P_Puntos.Visible = Value

            If Me.P_Maquina.Visible Then
                Me.VSplit.Visible = Value

                If Value Then
                    Me.P_Maquina.Dock = DockStyle.Top
                Else
                    Me.P_Maquina.Dock = DockStyle.Fill
                End If
                Me.VSplit.BringToFront()
                Me.P_Puntos.BringToFront()
            Else

                Me.VSplit.Visible = False
            End If

            ' CtrlPuntos.CruzVisible is set the same way before and after the machine cross, so
            ' its final value follows P_Maquina.Visible.
            CtrlPuntos.CruzVisible = Me.P_Maquina.Visible
            Me.CtrlMaquina.CruzVisible = Value
            CtrlPuntos.CruzVisible = Me.P_Maquina.Visible
        End Set
    End Property

    ''' <summary>
    ''' Reports on the loaded machine, not on panel visibility, so a hidden panel can still hold a
    ''' machine.
    ''' </summary>
    Public ReadOnly Property PreviewMaquinaVacio() As Boolean
        Get
            Return MaquinaActual Is Nothing
        End Get
    End Property

    Public ReadOnly Property PreviewPuntoVacio() As Boolean
        Get
            Return PuntoActual Is Nothing
        End Get
    End Property


#End Region


#Region "Fondo del preview y tapar bug"

    ''' <summary>
    ''' Repaints on every resize so the background image is rescaled to the new size.
    ''' </summary>
    Private Sub PB_Fondo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Fondo.Resize
        PB_Fondo.Refresh()
    End Sub

    Private Sub PB_Fondo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Fondo.Paint

        e.Graphics.Clear(BackColor)

        Dim img As Image = PB_Fondo.Image
        ' The scale r is the smaller of the two ratios, so the whole image fits and keeps its
        ' aspect ratio. For example, a 400x300 box and a 200x100 image give w = 2, h = 3 and r =
        ' 2, so the image is drawn at 400x200. Drawing is skipped only when both control
        ' dimensions are under 30.
        Dim w As Single = PB_Fondo.Width / img.Width
        Dim h As Single = PB_Fondo.Height / img.Height
        Dim r As Single = Math.Min(w, h)

        ' If the form is sized small, it looks bad anyway so we
        ' ignore those cases.
        If (Me.Width < 30 And Me.Height < 30) Then Return

        ' The image is centred on the user control's width and height, not the picture box's. With
        ' the numbers above and a 400x300 control, it lands at (0, 50).
        e.Graphics.DrawImage(img, New RectangleF((Me.Width - img.Width * r) / 2, (Me.Height - img.Height * r) / 2, img.Width * r, img.Height * r))

        ' The silver line one pixel from the top is drawn across the full width after the image,
        ' so it stays on top of it.
        e.Graphics.DrawLine(Pens.Silver, 0, 1, Me.Width, 1)

    End Sub

#End Region



#Region "Carga Espectro"

    ''' <summary>
    ''' Sets the header, reloads the trend and analysis previews, then rebuilds the tabs from what
    ''' each preview reports as visible. Tabs with nothing visible are removed, and the others are
    ''' added at pos, the count of earlier tabs kept, so the order stays Tendencia, Espectros, Fdo.
    ''' For example, with no trends but spectra present, TP_Espectros goes in at position 0.
    ''' </summary>
    Private Sub CargarPunto()

        If PuntoActual Is Nothing Then
            CtrlPuntos.HeaderText = MsgService.GetMsg("PrevisualizacionPuntos")
        Else
            CtrlPuntos.HeaderText = CtrlMaquina.HeaderText & "\" & PuntoActual.Nombre
        End If

        CargarTendencias()
        CargarAnalisis()

        ' The selected tab is captured before the tabs change and restored afterwards if it
        ' survived, so switching points keeps the same kind of tab selected.
        Dim seleccionado As TabPage = TC_Puntos.SelectedTab
        Dim pos As Integer = 0

        If PreviewTend.TendenciasVisibles > 0 Then
            If TC_Puntos.TabPages.Contains(TP_Tendencia) = False Then AgregarTabPage(TC_Puntos, TP_Tendencia, pos)
            pos += 1
        Else
            If TC_Puntos.TabPages.Contains(TP_Tendencia) Then TC_Puntos.TabPages.Remove(TP_Tendencia)
        End If

        If PreviewEsp.EspectrossVisibles > 0 Then
            If TC_Puntos.TabPages.Contains(TP_Espectros) = False Then AgregarTabPage(TC_Puntos, TP_Espectros, pos)
            pos += 1
        Else
            If TC_Puntos.TabPages.Contains(TP_Espectros) Then TC_Puntos.TabPages.Remove(TP_Espectros)
        End If

        If PreviewFdo.FdoVisibles > 0 Then
            If TC_Puntos.TabPages.Contains(TP_Fdo) = False Then AgregarTabPage(TC_Puntos, TP_Fdo, pos)
        Else
            If TC_Puntos.TabPages.Contains(TP_Fdo) Then TC_Puntos.TabPages.Remove(TP_Fdo)
        End If

        If seleccionado IsNot Nothing Then
            If TC_Puntos.TabPages.Contains(seleccionado) Then TC_Puntos.SelectedTab = seleccionado
        End If

    End Sub

    ''' <summary>
    ''' Clears all five trend series first, so the previous point leaves no series behind, whatever
    ''' the type of the new point and even when there is no point. BeginUpdate and EndUpdate bracket
    ''' every path, including the early exit.
    ''' </summary>
    Private Sub CargarTendencias()
        PreviewTend.BeginUpdate()

        PreviewTend.TendenciaAceleracion = Nothing
        PreviewTend.TendenciaVelocidad = Nothing
        PreviewTend.TendenciaDesplazamiento = Nothing
        PreviewTend.TendenciaEnvolvente = Nothing
        PreviewTend.TendenciaCorriente = Nothing

        If PuntoActual Is Nothing Then
            PreviewTend.EndUpdate()
            Exit Sub
        End If

        ' The If treats a nonzero count as True. Each measurement feeds up to five series, and a
        ' value of -1 is left out of that series only, so a measurement with velocity -1 still
        ' adds its acceleration point.
        Dim Mediciones As ArrayList = MedicionService.GetPreviusMediciones(PuntoActual.IdPunto, Now, CantMediciones)
        If Mediciones.Count Then
            Dim ListaAceleracion As ArrayList = New ArrayList
            Dim ListaVelocidad As ArrayList = New ArrayList
            Dim ListaDesplazamiento As ArrayList = New ArrayList
            Dim ListaEnvolvente As ArrayList = New ArrayList
            Dim ListaCorriente As ArrayList = New ArrayList

            Dim i As Integer
            For i = 0 To Mediciones.Count - 1
                Dim Med As Medicion = Mediciones.Item(i)
                Dim Pto As ClsPoint_YT

                Pto = New ClsPoint_YT
                Pto.Y = Med.Aceleracion
                Pto.T = Med.Fecha
                If Pto.Y <> -1 Then ListaAceleracion.Add(Pto)

                Pto = New ClsPoint_YT
                Pto.Y = Med.Velocidad
                Pto.T = Med.Fecha
                If Pto.Y <> -1 Then ListaVelocidad.Add(Pto)

                Pto = New ClsPoint_YT
                Pto.Y = Med.Desplazamiento
                Pto.T = Med.Fecha
                If Pto.Y <> -1 Then ListaDesplazamiento.Add(Pto)

                Pto = New ClsPoint_YT
                Pto.Y = Med.Corriente
                Pto.T = Med.Fecha
                If Pto.Y <> -1 Then ListaCorriente.Add(Pto)

                Pto = New ClsPoint_YT
                Pto.Y = Med.Envolvente
                Pto.T = Med.Fecha
                If Pto.Y <> -1 Then ListaEnvolvente.Add(Pto)
            Next

            ' The lists are copied into typed arrays sized Count - 1, which gives an empty array
            ' when a list is empty. Each array is then sorted with OrdenarPorFecha.
            Dim PuntosAceleracion(ListaAceleracion.Count - 1) As ClsPoint_YT
            Dim PuntosVelocidad(ListaVelocidad.Count - 1) As ClsPoint_YT
            Dim PuntosDesplazamiento(ListaDesplazamiento.Count - 1) As ClsPoint_YT
            Dim PuntosCorriente(ListaCorriente.Count - 1) As ClsPoint_YT
            Dim PuntosEnvolvente(ListaEnvolvente.Count - 1) As ClsPoint_YT

            For i = 0 To ListaAceleracion.Count - 1
                PuntosAceleracion(i) = ListaAceleracion.Item(i)
            Next

            For i = 0 To ListaVelocidad.Count - 1
                PuntosVelocidad(i) = ListaVelocidad.Item(i)
            Next

            For i = 0 To ListaDesplazamiento.Count - 1
                PuntosDesplazamiento(i) = ListaDesplazamiento.Item(i)
            Next

            For i = 0 To ListaEnvolvente.Count - 1
                PuntosEnvolvente(i) = ListaEnvolvente.Item(i)
            Next

            For i = 0 To ListaCorriente.Count - 1
                PuntosCorriente(i) = ListaCorriente.Item(i)
            Next

            Array.Sort(PuntosAceleracion, New OrdenarPorFecha)
            Array.Sort(PuntosVelocidad, New OrdenarPorFecha)
            Array.Sort(PuntosDesplazamiento, New OrdenarPorFecha)
            Array.Sort(PuntosEnvolvente, New OrdenarPorFecha)
            Array.Sort(PuntosCorriente, New OrdenarPorFecha)

            Dim A As New ClsTendencia
            Dim V As New ClsTendencia
            Dim E As New ClsTendencia
            Dim D As New ClsTendencia
            Dim C As New ClsTendencia

            Dim HayTendenciaV As Boolean = False


            ' For vibration points, each series takes its High and HighHigh limits as Alarma and
            ' Peligro, but only the variables enabled on the point are handed to the chart.
            ' Current points get just the current series, and other point types leave every series
            ' cleared.
            If PuntoActual.Tipo = TipoDePunto.Vibracion Then
                Dim PtoVib As PuntoDeVibracion = PuntoActual
                A.Alarma = PtoVib.AceleracionHigh
                A.Peligro = PtoVib.AceleracionHighHigh
                A.NombreVariable = PuntoPresentacion.VariableToString(Variable.Aceleracion)
                A.Puntos = PuntosAceleracion
                A.UnidadVariable = PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Aceleracion)
                A.TAG = PuntoActual

                V.Alarma = PtoVib.VelocidadHigh
                V.Peligro = PtoVib.VelocidadHighHigh
                V.NombreVariable = PuntoPresentacion.VariableToString(Variable.Velocidad)
                V.Puntos = PuntosVelocidad
                V.UnidadVariable = PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Velocidad)
                V.TAG = PuntoActual

                D.Alarma = PtoVib.DesplazamientoHigh
                D.Peligro = PtoVib.DesplazamientoHighHigh
                D.NombreVariable = PuntoPresentacion.VariableToString(Variable.Desplazamiento)
                D.Puntos = PuntosDesplazamiento
                D.UnidadVariable = PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Desplazamiento)
                D.TAG = PuntoActual

                E.Alarma = PtoVib.EnvolventeHigh
                E.Peligro = PtoVib.EnvolventeHighHigh
                E.NombreVariable = PuntoPresentacion.VariableToString(Variable.Envolvente)
                E.Puntos = PuntosEnvolvente
                E.UnidadVariable = PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Envolvente)
                E.TAG = PuntoActual

                HayTendenciaV = PtoVib.Aceleracion Or PtoVib.Velocidad Or PtoVib.Desplazamiento Or PtoVib.Envolvente

                If PtoVib.Aceleracion Then PreviewTend.TendenciaAceleracion = A
                If PtoVib.Velocidad Then PreviewTend.TendenciaVelocidad = V
                If PtoVib.Desplazamiento Then PreviewTend.TendenciaDesplazamiento = D
                If PtoVib.Envolvente Then PreviewTend.TendenciaEnvolvente = E

            ElseIf PuntoActual.Tipo = TipoDePunto.Corriente Then
                Dim PtoCorr As PuntoDeCorriente = PuntoActual
                C.Alarma = PtoCorr.CorrienteHigh
                C.Peligro = PtoCorr.CorrienteHighHigh
                C.NombreVariable = PuntoPresentacion.VariableToString(Variable.Corriente)
                C.Puntos = PuntosCorriente
                C.UnidadVariable = PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Corriente)
                C.TAG = PuntoActual
                PreviewTend.TendenciaCorriente = C
            End If
        Else
            ' With no measurements, one placeholder series goes into the acceleration slot
            ' whatever the point type. It has two points one month apart, both at -1, limits 1 and
            ' 2, and a blank name and unit.
            Dim Cero As New ClsTendencia
            Dim Puntos(1) As ClsPoint_YT
            Puntos(0) = New ClsPoint_YT
            Puntos(1) = New ClsPoint_YT
            Puntos(0).T = Now.AddMonths(-1)
            Puntos(1).T = Now
            Puntos(0).Y = -1
            Puntos(1).Y = -1

            Cero.Alarma = 1
            Cero.Peligro = 2
            Cero.NombreVariable = " "
            Cero.Puntos = Puntos
            Cero.UnidadVariable = " "
            Cero.TAG = PuntoActual
            PreviewTend.TendenciaAceleracion = Cero

        End If

        ' AutoEscalar runs after all series are assigned and before EndUpdate, so the scale covers
        ' whichever series were set.
        PreviewTend.AutoEscalar()

        PreviewTend.EndUpdate()
    End Sub

#End Region

End Class
