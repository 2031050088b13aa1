''' <summary>
''' Links a required Espectral, an optional Cascada and an optional toolbar. The spectrum is the
''' source of truth: the waterfall and the buttons are copied from it, and only the waterfall cursor
''' and selector are copied back.
''' </summary>
Public Class InterfaseEspectroCascada
    '' Eventos
    Public Event OnSelectorChanges()
    Public Event OnClickEnEspectro(ByVal Espectro As ClsEspectro)
    Public Event OnVisibilidadSelectorChanges()
    Public Event AgregarEtiqueta()
    Public Event AjustarRPM()
    Public Event OnClickDerechoEnEtiqueta(ByVal Etiqueta As ClsEtiqueta, ByVal Pos As PointF)
    Public Event OnClickDerechoEnFrecCar(ByVal FC As ClsEtiqueta, ByVal Pos As PointF)

    '' Propiedades
    Private WithEvents ToolBar As ToolBarEspectral = Nothing
    Private WithEvents VisEsp As Espectral = Nothing
    Private WithEvents VisCas As Cascada = Nothing

    ''' <summary>
    ''' VisEsp is required and checked here; VisCas and ToolBar may be Nothing and every method
    ''' checks them before use.
    ''' </summary>
    Public Sub New(ByVal VisEsp As Espectral, ByVal VisCas As Cascada, ByVal ToolBar As ToolBarEspectral)
        If VisEsp Is Nothing Then
            Throw New Exception("First argument can not be nothing")
        End If
        Me.ToolBar = ToolBar
        Me.VisEsp = VisEsp
        Me.VisCas = VisCas
    End Sub

    Public Sub CambiarVisibilidadSelector()
        '' Cambia la visibilidad del seleccionador.
        '' Esta subrutina debe encargarse de sincronizar el estado del Selector
        '' y luego actualizar la interfase del usuario
        '' Modifica al objeto Espectral
        '' Modifica al objeto Cascada, si existe.
        '' Actualiza los botones relacionados con el seleccionador en la ToolBar

        '' ---------------------------------------------------
        '' 1 Cambio el estado del selector
        VisEsp.SelectorVisible = Not VisEsp.SelectorVisible

        '' 2 Actualizo la interfase del usuario
        ActualizarBotonesToolBar()

        '' 3 Actualizo el estado del selector
        '' en el visualizador de Cascada, si existe:
        If VisCas Is Nothing Then Exit Sub

        ' The selector state is copied from the spectrum inside one update; the position is copied
        ' only when the selector is shown.
        VisCas.BeginUpdate()
        VisCas.SelectorVisible = VisEsp.SelectorVisible
        If VisEsp.SelectorVisible Then
            VisCas.SetearPosicionSelector(VisEsp.SelectorFmin, VisEsp.SelectorFmax)
        End If
        VisCas.EndUpdate()
        ' This event is raised only when a waterfall exists, because the method returns early
        ' otherwise.
        RaiseEvent OnVisibilidadSelectorChanges()
    End Sub

    Public Sub CambiarVisibilidadSelector(ByVal Visible As Boolean)
        '' Cambia la visibilidad del seleccionador.
        '' Esta subrutina debe encargarse de sincronizar el estado del Selector
        '' y luego actualizar la interfase del usuario
        '' Modifica al objeto Espectral
        '' Modifica al objeto Cascada, si existe.
        '' Actualiza los botones relacionados con el seleccionador en la ToolBar

        '' ---------------------------------------------------
        '' 1 Cambio el estado del selector
        VisEsp.SelectorVisible = Visible

        '' 2 Actualizo la interfase del usuario
        ActualizarBotonesToolBar()

        '' 3 Actualizo el estado del selector
        '' en el visualizador de Cascada, si existe:
        If VisCas Is Nothing Then Exit Sub

        VisCas.BeginUpdate()
        VisCas.SelectorVisible = VisEsp.SelectorVisible
        If VisEsp.SelectorVisible Then
            VisCas.SetearPosicionSelector(VisEsp.SelectorFmin, VisEsp.SelectorFmax)
        End If
        VisCas.EndUpdate()
        RaiseEvent OnVisibilidadSelectorChanges()
    End Sub

    Public Sub ZoomEnSelector()
        '' Hace zoom por el selector
        '' Esta subrutina debe encargarse de sincronizar el estado del Selector
        '' y luego actualizar la interfase del usuario
        '' Modifica al objeto Espectral
        '' Modifica al objeto Cascada, si existe.
        '' Actualiza los botones relacionados con el seleccionador en la ToolBar

        '' ---------------------------------------------------
        '' 1 Hago el zoom sobre el espectro
        VisEsp.SetearZoomDelSelector()

        '' 2 Hago el zoom sobre la cascada, si existe
        If Not VisCas Is Nothing Then
            VisCas.BeginUpdate()
            ' Only the waterfall selector is hidden here; the spectrum selector is left as
            ' SetearZoomDelSelector leaves it.
            VisCas.SelectorVisible = False
            VisCas.MinFrec = VisEsp.MinFrec
            VisCas.MaxFrec = VisEsp.MaxFrec
            VisCas.EndUpdate()
        End If

        '' 3 Actualizo la interfase del usuario
        ActualizarBotonesToolBar()
    End Sub

    Public Sub ZoomMenos()
        VisEsp.ZoomMenos()
    End Sub

    Public Sub ZoomMas()
        VisEsp.ZoomMas()
    End Sub

    Public Sub AutoEscalar()
        If Not VisCas Is Nothing Then
            VisCas.AutoEscalar()
        End If
        VisEsp.AutoEscalar()
    End Sub

    Public Sub CambiarVisibilidadCursorPrincipal()
        VisEsp.CursorPrincipalVisible = Not VisEsp.CursorPrincipalVisible
        ActualizarBotonesToolBar()
        '' Actualizo la visibilidad y los valores del cursor
        '' en el visualizador de Cascada, si existe
        If VisCas Is Nothing Then Exit Sub

        VisCas.BeginUpdate()
        VisCas.CursorVisible = VisEsp.CursorPrincipalVisible
        ' The frequency is copied only when the cursor is shown; a hidden waterfall cursor keeps
        ' its old value.
        If VisCas.CursorVisible Then
            VisCas.FrecuenciaCursor = VisEsp.FrecuenciaCursorPrincipal
        End If
        VisCas.EndUpdate()
    End Sub

    ''' <summary>
    ''' The waterfall mirrors only the main cursor, so harmonics, bands and peaks cursors change the
    ''' spectrum alone.
    ''' </summary>
    Public Sub CambiarVisibilidadCursorArmonicas()
        VisEsp.CursorArmonicasVisible = Not VisEsp.CursorArmonicasVisible
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadCursorBandas()
        VisEsp.CursorBandasVisible = Not VisEsp.CursorBandasVisible
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadCursorPicos()
        VisEsp.CursorPicosVisible = Not VisEsp.CursorPicosVisible
        ActualizarBotonesToolBar()
    End Sub

    Public Sub BuscarMaximo()
        Dim F As Single
        '' Posiciono el cursor principal
        '' en el máximo más cercano
        If VisEsp.CursorPrincipalVisible Then
            F = VisEsp.BuscarMaximo(VisEsp.FrecuenciaCursorPrincipal, 0.65)
            ' BuscarMaximo returns -1 when it finds nothing, so the cursor keeps its frequency;
            ' 0.65 is passed unchanged to each of the three searches.
            If F <> -1 Then
                VisEsp.FrecuenciaCursorPrincipal = F
            End If
        End If
        '' Posiciono el cursor de Armónicas
        '' en el máximo más cercano
        If VisEsp.CursorArmonicasVisible Then
            F = VisEsp.BuscarMaximo(VisEsp.FrecuenciaCursorArmonicas, 0.65)
            If F <> -1 Then
                VisEsp.FrecuenciaCursorArmonicas = F
            End If
        End If
        '' Posiciono el cursor de Bandas
        '' en el máximo más cercano
        If VisEsp.CursorBandasVisible Then
            F = VisEsp.BuscarMaximo(VisEsp.FrecuenciaCursorBandas, 0.65)
            If F <> -1 Then
                VisEsp.FrecuenciaCursorBandas = F
            End If
        End If
        '' Actualizo el cursor de la cascada, si existe
        If VisCas Is Nothing Then Exit Sub
        ' The waterfall cursor gets the main cursor frequency even when the main cursor is hidden
        ' or was not moved.
        VisCas.FrecuenciaCursor = VisEsp.FrecuenciaCursorPrincipal
    End Sub

    Public Sub CambiarVisibilidadEtiquetas()
        VisEsp.EtiquetasVisibles = Not VisEsp.EtiquetasVisibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadEtiquetas(Visibles As Boolean)
        VisEsp.EtiquetasVisibles = Visibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadFrecuenciasCaracteristicas()
        VisEsp.FrecuenciasCaracteristicasVisibles = Not VisEsp.FrecuenciasCaracteristicasVisibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadFrecuenciasCaracteristicas(Visibles As Boolean)
        VisEsp.FrecuenciasCaracteristicasVisibles = Visibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadMascaras()
        VisEsp.MascarasVisibles = Not VisEsp.MascarasVisibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadMascaras(Visibles As Boolean)
        VisEsp.MascarasVisibles = Visibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadOrdenes()
        VisEsp.OrdenesVisibles = Not VisEsp.OrdenesVisibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarVisibilidadOrdenes(Visibles As Boolean)
        VisEsp.OrdenesVisibles = Visibles
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarEscalaFrecuencia()
        ' Any unit other than CPM switches to CPM, so this toggle always ends on CPM or Hz.
        If VisEsp.Unidad = Espectral.EnumUnidad.CPM Then
            VisEsp.Unidad = Espectral.EnumUnidad.Hz
        Else
            VisEsp.Unidad = Espectral.EnumUnidad.CPM
        End If
        If Not VisCas Is Nothing Then
            ' The frequency unit is mirrored to the waterfall; the vertical scale below is not.
            VisCas.Unidad = VisEsp.Unidad
        End If
        ActualizarBotonesToolBar()
    End Sub

    Public Sub CambiarEscalaVertical()
        If VisEsp.EscalaVertical = Espectral.EnumEscala.Lineal Then
            VisEsp.EscalaVertical = Espectral.EnumEscala.Logaritmica
        Else
            VisEsp.EscalaVertical = Espectral.EnumEscala.Lineal
        End If
        ActualizarBotonesToolBar()
    End Sub

    Public Sub ResetearCursores()
        '' Este método setea la posición de los cursores a determinados valores predefinidos
        '' a criterio del programador. Su único criterio razonable es preferir posiciones
        '' sencillas de entender por el usuario, tales como valores llamativos en
        '' frecuencias importantes y niveles mayores al 10% del nivel máximo del espectro
        '' seleccionado.
        Me.VisEsp.BeginUpdate()
        ' With no selected spectrum every cursor gets -1, the same value BuscarMaximo treats as no
        ' position found, rather than keeping a position from an earlier spectrum.
        If VisEsp.EspectroSeleccionado Is Nothing Then
            Me.VisEsp.FrecuenciaCursorPrincipal = -1
            Me.VisEsp.FrecuenciaCursorBandas = -1
            Me.VisEsp.FrecuenciaModulanteCursorBandas = -1
            Me.VisEsp.FrecuenciaCursorArmonicas = -1
            Me.VisEsp.NivelCursorPicos = -1
        Else
            Me.VisEsp.FrecuenciaCursorPrincipal = Me.VisEsp.EspectroSeleccionado.FrecuenciaDelMaximo
            Me.VisEsp.FrecuenciaCursorBandas = Me.VisEsp.EspectroSeleccionado.FrecuenciaDelMaximo
            ' The modulating frequency starts at one fiftieth of the spectrum's span; for Fmin 0
            ' and Fmax 1000 it is (1000 - 0) / 50 = 20, in the spectrum's own frequency units.
            Me.VisEsp.FrecuenciaModulanteCursorBandas = (Me.VisEsp.EspectroSeleccionado.Fmax - Me.VisEsp.EspectroSeleccionado.Fmin) / 50
            Me.VisEsp.FrecuenciaCursorArmonicas = Me.VisEsp.EspectroSeleccionado.FrecuenciaDelMaximo
            ' For a maximum of 2.5 the peak cursor level becomes 2.5 / 5 = 0.5.
            Me.VisEsp.NivelCursorPicos = Me.VisEsp.EspectroSeleccionado.Max / 5 ' El 20%
        End If
        Me.VisEsp.EndUpdate()

        '' Actualizo el cursor de la cascada, si existe
        If VisCas Is Nothing Then Exit Sub
        ' Set after EndUpdate, so the waterfall cursor takes the final main cursor frequency, -1
        ' included when nothing is selected.
        VisCas.FrecuenciaCursor = VisEsp.FrecuenciaCursorPrincipal
    End Sub

    Public Sub SetearFrecuenciaCursorEnMaximo()
        '' Este método setea la posición del cursor principal
        '' al valor de la frecuencia del máximo del espectro
        '' seleccionado. Sin cambiar las posiciones de los otros cursores.
        If VisEsp.EspectroSeleccionado Is Nothing Then Exit Sub
        ' Only the main cursor moves; the other cursors keep their positions.
        VisEsp.FrecuenciaCursorPrincipal = VisEsp.EspectroSeleccionado.FrecuenciaDelMaximo
        '' Actualizo el cursor de la cascada, si existe
        If VisCas Is Nothing Then Exit Sub
        VisCas.FrecuenciaCursor = VisEsp.FrecuenciaCursorPrincipal
    End Sub

    Public Sub CambiarFuncionCascada()
        If VisCas Is Nothing Then Exit Sub
        VisCas.CambiarFuncion()
        ActualizarBotonesToolBar()
    End Sub

#Region " Estado de los botones de la ToolBar "

    ''' <summary>
    ''' The buttons are not bound to the charts; every method that changes a state shown here calls
    ''' this afterwards so the toolbar does not fall out of step.
    ''' </summary>
    Private Sub ActualizarBotonesToolBar()
        ' The toolbar is optional; without it only the charts are kept in step.
        If ToolBar Is Nothing Then Exit Sub

        '' Selector
        ToolBar.Boton_Selector.Pushed = VisEsp.SelectorVisible
        ToolBar.Boton_ZoomSelector.Enabled = VisEsp.SelectorVisible

        '' CambiarFuncionCascada
        If Not VisCas Is Nothing Then
            ' Image and tooltip follow the waterfall's current function and are left untouched
            ' when there is no waterfall.
            If VisCas.Funcion = Cascada.EnumFuncionalidad.Cascada Then
                ToolBar.Boton_CambiarFuncionCascada.ImageIndex = 23
                ToolBar.Boton_CambiarFuncionCascada.ToolTipText = MsgService.GetMsg("MuestraEvolucionRMS")
            Else
                ToolBar.Boton_CambiarFuncionCascada.ImageIndex = 22
                ToolBar.Boton_CambiarFuncionCascada.ToolTipText = MsgService.GetMsg("MuestraCascadaEspectros")
            End If
        End If

        If VisEsp.EscalaVertical = Espectral.EnumEscala.Lineal Then
            ToolBar.Boton_EscalaVertical.ImageIndex = 19
        Else
            ToolBar.Boton_EscalaVertical.ImageIndex = 18
        End If
        If VisEsp.Unidad = Espectral.EnumUnidad.CPM Then
            ToolBar.Boton_UnidadF.ImageIndex = 17
        Else
            ToolBar.Boton_UnidadF.ImageIndex = 16
        End If

        ' With no selected spectrum all these buttons are disabled and released, but the
        ' visibility flags in Espectral are left as they are, so selecting a spectrum again
        ' restores the pushed states from them.
        If VisEsp.EspectroSeleccionado Is Nothing Then

            '' No hay espectro seleccionado

            ToolBar.Boton_AgregarEtiquetas.Enabled = False

            ToolBar.Boton_AjustarRPM.Enabled = False

            ToolBar.Boton_BuscarMaximo.Enabled = False

            ToolBar.Boton_CursorArmónicas.Enabled = False
            ToolBar.Boton_CursorBandas.Enabled = False
            ToolBar.Boton_CursorPicos.Enabled = False
            ToolBar.Boton_CursorPrincipal.Enabled = False

            ToolBar.Boton_Etiquetas.Enabled = False

            ToolBar.Boton_Mascaras.Enabled = False

            ToolBar.Boton_Ordenes.Enabled = False

            ToolBar.Boton_FrecCar.Enabled = False

            ToolBar.Boton_CursorArmónicas.Pushed = False
            ToolBar.Boton_CursorBandas.Pushed = False
            ToolBar.Boton_CursorPicos.Pushed = False
            ToolBar.Boton_CursorPrincipal.Pushed = False

            ToolBar.Boton_Etiquetas.Pushed = False

            ToolBar.Boton_Mascaras.Pushed = False

            ToolBar.Boton_Ordenes.Pushed = False

            ToolBar.Boton_FrecCar.Pushed = False
        Else
            '' Hay un espectro seleccionado.

            '' Cursores:
            ToolBar.Boton_CursorArmónicas.Enabled = True
            ToolBar.Boton_CursorBandas.Enabled = True
            ToolBar.Boton_CursorPicos.Enabled = True
            ToolBar.Boton_CursorPrincipal.Enabled = True
            ToolBar.Boton_CursorArmónicas.Pushed = VisEsp.CursorArmonicasVisible
            ToolBar.Boton_CursorBandas.Pushed = VisEsp.CursorBandasVisible
            ToolBar.Boton_CursorPicos.Pushed = VisEsp.CursorPicosVisible
            ToolBar.Boton_CursorPrincipal.Pushed = VisEsp.CursorPrincipalVisible
            ' The peak cursor is not searched by BuscarMaximo, so it alone does not enable this
            ' button.
            ToolBar.Boton_BuscarMaximo.Enabled = VisEsp.CursorPrincipalVisible Or VisEsp.CursorArmonicasVisible Or VisEsp.CursorBandasVisible

            '' Botón Agregar etiquetas
            ToolBar.Boton_AgregarEtiquetas.Enabled = VisEsp.CursorPrincipalVisible

            ToolBar.Boton_AjustarRPM.Enabled = VisEsp.CursorPrincipalVisible

            ToolBar.Boton_Etiquetas.Enabled = VisEsp.EspectroSeleccionado.Etiquetas.Count > 0
            ToolBar.Boton_FrecCar.Enabled = VisEsp.EspectroSeleccionado.FrecuenciasCaracteristicas.Count > 0
            ' Masks are enabled whenever the collection exists, even if it is empty, unlike labels
            ' and characteristic frequencies, which need at least one item.
            ToolBar.Boton_Mascaras.Enabled = Not VisEsp.EspectroSeleccionado.Mascaras Is Nothing
            ' A button is shown pushed only if it is enabled and its layer is visible, so a
            ' visible layer with no data appears released.
            ToolBar.Boton_Etiquetas.Pushed = ToolBar.Boton_Etiquetas.Enabled And VisEsp.EtiquetasVisibles
            ToolBar.Boton_FrecCar.Pushed = ToolBar.Boton_FrecCar.Enabled And VisEsp.FrecuenciasCaracteristicasVisibles
            ToolBar.Boton_Mascaras.Pushed = ToolBar.Boton_Mascaras.Enabled And VisEsp.MascarasVisibles
            ' Orders need a positive Rpm; zero or a negative value disables and releases the
            ' button.
            ToolBar.Boton_Ordenes.Enabled = VisEsp.EspectroSeleccionado.Rpm > 0
            ToolBar.Boton_Ordenes.Pushed = VisEsp.OrdenesVisibles And VisEsp.EspectroSeleccionado.Rpm > 0
        End If
    End Sub

#End Region

#Region " Eventos Toolbar "

    ''' <summary>
    ''' Buttons are matched by reference; a button not listed here is ignored.
    ''' </summary>
    Private Sub ToolBar_OnClickEnBoton(ByVal B As ToolBarEspectral.ToolBarButton) Handles ToolBar.OnClickEnBoton
        If B Is ToolBar.Boton_AgregarEtiquetas Then
            ' Adding labels and adjusting RPM are left to the client through these events; this
            ' class only raises them.
            RaiseEvent AgregarEtiqueta()
        ElseIf B Is ToolBar.Boton_BuscarMaximo Then
            BuscarMaximo()
        ElseIf B Is ToolBar.Boton_AjustarRPM Then
            RaiseEvent AjustarRPM()
        ElseIf B Is ToolBar.Boton_CursorArmónicas Then
            CambiarVisibilidadCursorArmonicas()
        ElseIf B Is ToolBar.Boton_CursorBandas Then
            CambiarVisibilidadCursorBandas()
        ElseIf B Is ToolBar.Boton_CursorPicos Then
            CambiarVisibilidadCursorPicos()
        ElseIf B Is ToolBar.Boton_CursorPrincipal Then
            CambiarVisibilidadCursorPrincipal()
        ElseIf B Is ToolBar.Boton_EscalaVertical Then
            CambiarEscalaVertical()
        ElseIf B Is ToolBar.Boton_Etiquetas Then
            CambiarVisibilidadEtiquetas()
        ElseIf B Is ToolBar.Boton_FrecCar Then
            CambiarVisibilidadFrecuenciasCaracteristicas()
        ElseIf B Is ToolBar.Boton_Mascaras Then
            CambiarVisibilidadMascaras()
        ElseIf B Is ToolBar.Boton_Ordenes Then
            CambiarVisibilidadOrdenes()
        ElseIf B Is ToolBar.Boton_UnidadF Then
            CambiarEscalaFrecuencia()

        ElseIf B Is ToolBar.Boton_AutoEscalar Then
            AutoEscalar()
        ElseIf B Is ToolBar.Boton_Selector Then
            CambiarVisibilidadSelector()
        ElseIf B Is ToolBar.Boton_ZoomMas Then
            ZoomMas()
        ElseIf B Is ToolBar.Boton_ZoomMenos Then
            ZoomMenos()
        ElseIf B Is ToolBar.Boton_ZoomSelector Then
            ZoomEnSelector()
        ElseIf B Is ToolBar.Boton_CambiarFuncionCascada Then
            CambiarFuncionCascada()
        End If

    End Sub

#End Region

#Region " Eventos del objeto Cascada "

    Private Sub VisCas_OnClickEnEspectro(ByVal Espectro As ClsEspectro) Handles VisCas.OnClickEnEspectro
        '' Esta subrutina pasa hasta aquí los eventos generados en el
        '' objeto Cascada sin aportar más lógica a los clientes de este objeto.
        RaiseEvent OnClickEnEspectro(Espectro)
    End Sub

    Private Sub VisCas_OnCursorMoved() Handles VisCas.OnCursorMoved
        '' Cuando se mueve el cursor en la Cascada, muevo el cursor
        '' Principal en el Espectral, si está visible (lo cual no puede
        '' suceder, pues si lo movieron en la cascada es porque es visible)
        VisEsp.FrecuenciaCursorPrincipal = VisCas.FrecuenciaCursor
    End Sub

    Private Sub VisCas_OnSelectorMoved() Handles VisCas.OnSelectorMoved
        '' Cuando se mueve el selector en la Cascada,
        '' muevo también el selector del Espectro.
        VisEsp.SetearPosicionSelector(VisCas.SelectorFmin, VisCas.SelectorFmax)
        '' Genero el evento de cambio de posición
        RaiseEvent OnSelectorChanges()
    End Sub
#End Region

#Region " Eventos del objeto Espectral "
    ''' <summary>
    ''' Enabled buttons depend on the selected spectrum's labels, characteristic frequencies, masks
    ''' and Rpm, so each change to any of them refreshes the toolbar.
    ''' </summary>
    Private Sub VisEsp_OnEspectroSeleccionadoChanges() Handles VisEsp.OnEspectroSeleccionadoChanges
        '' Cuando cambia el espectro seleccionado
        '' tengo que resetear los botones.
        ActualizarBotonesToolBar()
    End Sub

    Private Sub VisEsp_OnEtiquetasEspSeleccionadoChanges() Handles VisEsp.OnEtiquetasEspSeleccionadoChanges
        ActualizarBotonesToolBar()
    End Sub

    Private Sub VisEsp_OnFrecCarEspSeleccionadoChanges() Handles VisEsp.OnFrecCarEspSeleccionadoChanges
        ActualizarBotonesToolBar()
    End Sub

    Private Sub VisEsp_OnMascarasEspSeleccionadoChanges() Handles VisEsp.OnMascarasEspSeleccionadoChanges
        ActualizarBotonesToolBar()
    End Sub

    Private Sub VisEsp_OnRPMdeEspSeleccionadoChanges() Handles VisEsp.OnRPMdeEspSeleccionadoChanges
        ActualizarBotonesToolBar()
    End Sub

    Private Sub VisEsp_OnClickDerechoSobreEtiqueta(ByVal Etiqueta As ClsEtiqueta, ByVal Pos As System.Drawing.PointF) Handles VisEsp.OnClickDerechoSobreEtiqueta
        RaiseEvent OnClickDerechoEnEtiqueta(Etiqueta, Pos)
    End Sub

    Private Sub VisEsp_OnClickDerechoSobreFrecuenciaCaracteristica(ByVal Fc As ClsEtiqueta, ByVal Pos As System.Drawing.PointF) Handles VisEsp.OnClickDerechoSobreFrecuenciaCaracteristica
        RaiseEvent OnClickDerechoEnFrecCar(Fc, Pos)
    End Sub

    Private Sub VisEsp_OnFrecuenciaCursorPrincipalChanges() Handles VisEsp.OnFrecuenciaCursorPrincipalChanges
        '' Cuando se mueve el cursor principal en el espectral,
        '' lo actualizo si es que está prendido en la cascada
        If VisCas Is Nothing Then Exit Sub
        ' The frequency is copied even when the waterfall cursor is hidden.
        VisCas.FrecuenciaCursor = VisEsp.FrecuenciaCursorPrincipal
    End Sub

    Private Sub VisEsp_OnSelectorMoved() Handles VisEsp.OnSelectorMoved
        ' Clients are notified before the waterfall selector is moved, so during the event the
        ' waterfall still shows the previous position.
        RaiseEvent OnSelectorChanges()
        If VisCas Is Nothing Then Exit Sub
        VisCas.SetearPosicionSelector(VisEsp.SelectorFmin, VisEsp.SelectorFmax)
    End Sub

    Private Sub VisEsp_OnSettingToolConfig() Handles VisEsp.OnSettingToolConfig
        '' Esto debe hacerse cuando el objeto Espectral modificó su configuración
        '' interna, así que debo modificar las configuraciones de la cascada acorde
        '' a su estado actual (es importante que este cambio se efectue antes del
        '' repinte de la cascada)
        If Not VisCas Is Nothing Then
            VisCas.BeginUpdate()
            ' All settings are copied inside one update so the waterfall redraws once with the
            ' spectrum's range, cursor and selector.
            VisCas.MaxFrec = VisEsp.MaxFrec
            VisCas.MinFrec = VisEsp.MinFrec
            VisCas.CursorVisible = VisEsp.CursorPrincipalVisible
            VisCas.FrecuenciaCursor = VisEsp.FrecuenciaCursorPrincipal
            VisCas.SelectorVisible = VisEsp.SelectorVisible
            VisCas.SetearPosicionSelector(VisEsp.SelectorFmin, VisEsp.SelectorFmax)
            VisCas.EndUpdate()
        End If
        ActualizarBotonesToolBar()
    End Sub

#End Region

End Class
