''' <summary>
''' Keeps two toolbars in step with a spectrum viewer and a waveform viewer. Toolbar clicks arrive
''' through the OnClickEnBoton handlers and are dispatched by button identity to public methods that
''' change a viewer property. Most of those methods then call ActualizarBotonesToolBar, which
''' rereads viewer state into each button's Pushed, Enabled and ImageIndex values. Viewer events for
''' sound, spectrum selection, characteristic frequencies and RPM trigger the same refresh. The
''' waveform viewer is required, while the spectrum viewer and both toolbars may be Nothing, so
''' spectral methods return early when there is no spectrum viewer.
''' </summary>
Public Class InterfaseFdoEspectro
    'Window: Formas de Onda y Espectral
    'Fecha: 04/02/2004
    'Fecha de Modificacion: 12/01/2005
    'Funcion: Sincronizar la ToolBar con el comportamiento de los visualizadores

    Public Event OnVisibilidadSelectorFdoChanges()
    ''' <summary>
    ''' Raised after the waveform viewer has autoscaled, whether the request came from the toolbar
    ''' button or a direct call to AutoEscalarFdo.
    ''' </summary>
    Public Event OnAutoescalado()
    ''' <summary>
    ''' Raised only from the toolbar's AjustarRPM button; this class does no RPM adjustment itself,
    ''' so the host's handler has to do the work.
    ''' </summary>
    Public Event AjustarRPM()

#Region "Constructor"
    ''' <summary>
    ''' The fields must be assigned before the closing refresh because ActualizarBotonesToolBar
    ''' reads them. Assigning the WithEvents fields also connects their Handles methods. Only the
    ''' waveform viewer is checked, so each of the other arguments may be Nothing.
    ''' </summary>
    Public Sub New(ByVal VisEsp As Espectral, ByVal VisFdo As FormasDeOnda, ByVal ToolBarEsp As ToolBarEspectral, ByVal ToolBarFdo As ToolBarFdo)
        If VisFdo Is Nothing Then
            Throw New Exception("First argument can not be nothing")
        End If

        Me.ToolBarEsp = ToolBarEsp
        Me.ToolBarFdo = ToolBarFdo
        Me.VisEsp = VisEsp
        Me.VisFdo = VisFdo

        If ToolBarEsp IsNot Nothing Then
             ' Hides these buttons; none of them is routed by ToolBarEspectral_OnClickEnBoton.
             Me.ToolBarEsp.Boton_AgregarEtiquetas.Visible = False
             Me.ToolBarEsp.Boton_CambiarFuncionCascada.Visible = False
             Me.ToolBarEsp.Boton_Etiquetas.Visible = False
             Me.ToolBarEsp.Boton_Mascaras.Visible = False
             Me.ToolBarEsp.Boton_Sep1.Visible = False
        End If

        ' Brings both toolbars into line with the viewers' current state before the first click.
        Call Me.ActualizarBotonesToolBar()

    End Sub
#End Region

#Region "Espectral"
    ''' <summary>
    ''' The toggle and explicit-value overloads below share one pattern: return when there is no
    ''' spectrum viewer, change one property, then refresh the toolbar so the button's pushed state
    ''' follows.
    ''' </summary>
    Public Sub CambiarVisibilidadSelectorEspectral()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.SelectorVisible = Not Me.VisEsp.SelectorVisible

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadSelectorEspectral(ByVal Visible As Boolean)
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.SelectorVisible = Visible

        Call ActualizarBotonesToolBar()

    End Sub
    ''' <summary>
    ''' Zooming to the selector is followed by a toolbar refresh. ZoomMasEspectral and
    ''' ZoomMenosEspectral below only change the view and refresh nothing.
    ''' </summary>
    Public Sub ZoomEnSelectorEspectral()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.SetearZoomDelSelector()

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub ZoomMenosEspectral()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.ZoomMenos()
    End Sub
    Public Sub ZoomMasEspectral()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.ZoomMas()
    End Sub
    Public Sub AutoEscalarEspectral()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.AutoEscalar()

    End Sub
    Public Sub CambiarVisibilidadCursorPrincipalEspectral()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.CursorPrincipalVisible = Not Me.VisEsp.CursorPrincipalVisible

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadCursorArmonicas()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.CursorArmonicasVisible = Not Me.VisEsp.CursorArmonicasVisible

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadCursorBandas()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.CursorBandasVisible = Not Me.VisEsp.CursorBandasVisible

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadCursorPicos()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.CursorPicosVisible = Not Me.VisEsp.CursorPicosVisible

        Call ActualizarBotonesToolBar()

    End Sub
    ''' <summary>
    ''' Moves each visible cursor among the principal, harmonics and bands cursors to the maximum
    ''' that BuscarMaximo finds around its current frequency, passing the same 0.65 value each time.
    ''' The peaks cursor is not moved.
    ''' </summary>
    Public Sub BuscarMaximoEspectral()
        If Me.VisEsp Is Nothing Then Exit Sub

        Dim F As Single

        If Me.VisEsp.CursorPrincipalVisible Then
            F = Me.VisEsp.BuscarMaximo(Me.VisEsp.FrecuenciaCursorPrincipal, 0.65)
            ' A result of -1 is treated as no maximum found, so the cursor keeps its frequency. F
            ' is reused for each cursor in turn.
            If Not F = -1 Then Me.VisEsp.FrecuenciaCursorPrincipal = F
        End If

        If Me.VisEsp.CursorArmonicasVisible Then
            F = Me.VisEsp.BuscarMaximo(Me.VisEsp.FrecuenciaCursorArmonicas, 0.65)
            If Not F = -1 Then Me.VisEsp.FrecuenciaCursorArmonicas = F
        End If

        If Me.VisEsp.CursorBandasVisible Then
            F = Me.VisEsp.BuscarMaximo(Me.VisEsp.FrecuenciaCursorBandas, 0.65)
            If Not F = -1 Then Me.VisEsp.FrecuenciaCursorBandas = F
        End If

    End Sub
    Public Sub CambiarVisibilidadEtiquetas()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.EtiquetasVisibles = Not Me.VisEsp.EtiquetasVisibles

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadEtiquetas(ByVal Visibles As Boolean)
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.EtiquetasVisibles = Visibles

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadFrecuenciasCaracteristicas()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.FrecuenciasCaracteristicasVisibles = Not Me.VisEsp.FrecuenciasCaracteristicasVisibles

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadFrecuenciasCaracteristicas(ByVal Visibles As Boolean)
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.FrecuenciasCaracteristicasVisibles = Visibles

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadMascaras()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.MascarasVisibles = Not Me.VisEsp.MascarasVisibles

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadMascaras(ByVal Visibles As Boolean)
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.MascarasVisibles = Visibles

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadOrdenes()
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.OrdenesVisibles = Not Me.VisEsp.OrdenesVisibles

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadOrdenes(ByVal Visibles As Boolean)
        If VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.OrdenesVisibles = Visibles

        Call ActualizarBotonesToolBar()

    End Sub
    ''' <summary>
    ''' Flips the spectrum between CPM and Hz and sets the waveform viewer's EnHz to match, so both
    ''' viewers use one unit. VisFdo cannot be Nothing here because the constructor rejects it.
    ''' </summary>
    Public Sub CambiarEscalaFrecuencia()
        If VisEsp Is Nothing Then Exit Sub

        If Me.VisEsp.Unidad = Espectral.EnumUnidad.CPM Then
            Me.VisEsp.Unidad = Espectral.EnumUnidad.Hz
            Me.VisFdo.EnHz = True
        Else
            Me.VisEsp.Unidad = Espectral.EnumUnidad.CPM
            Me.VisFdo.EnHz = False
        End If

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarEscalaVertical()
        If VisEsp Is Nothing Then Exit Sub

        If Me.VisEsp.EscalaVertical = Espectral.EnumEscala.Lineal Then
            Me.VisEsp.EscalaVertical = Espectral.EnumEscala.Logaritmica
        Else
            Me.VisEsp.EscalaVertical = Espectral.EnumEscala.Lineal
        End If

        Call ActualizarBotonesToolBar()

    End Sub
    ''' <summary>
    ''' With no selected spectrum, every cursor value is set to -1. Otherwise the cursors start at
    ''' the frequency of the spectrum's maximum. Keep any new cursor assignment between BeginUpdate
    ''' and EndUpdate.
    ''' </summary>
    Public Sub ResetearCursoresEspectrales()
        If Me.VisEsp Is Nothing Then Exit Sub

        Me.VisEsp.BeginUpdate()
        If Me.VisEsp.EspectroSeleccionado Is Nothing Then
            Me.VisEsp.FrecuenciaCursorPrincipal = -1
            Me.VisEsp.FrecuenciaCursorBandas = -1
            Me.VisEsp.FrecuenciaModulanteCursorBandas = -1
            Me.VisEsp.FrecuenciaCursorArmonicas = -1
            Me.VisEsp.NivelCursorPicos = -1
        Else
            Me.VisEsp.FrecuenciaCursorPrincipal = Me.VisEsp.EspectroSeleccionado.FrecuenciaDelMaximo
            Me.VisEsp.FrecuenciaCursorBandas = Me.VisEsp.EspectroSeleccionado.FrecuenciaDelMaximo
            ' Sideband spacing starts at one fiftieth of the spectrum's frequency span; for
            ' example, an Fmin of 0 and an Fmax of 1000 give 20.
            Me.VisEsp.FrecuenciaModulanteCursorBandas = (Me.VisEsp.EspectroSeleccionado.Fmax - Me.VisEsp.EspectroSeleccionado.Fmin) / 50
            Me.VisEsp.FrecuenciaCursorArmonicas = Me.VisEsp.EspectroSeleccionado.FrecuenciaDelMaximo
            ' The peaks level starts at a fifth of the spectrum's maximum; for example, a Max of
            ' 2.5 gives 0.5.
            Me.VisEsp.NivelCursorPicos = Me.VisEsp.EspectroSeleccionado.Max / 5
        End If
        Me.VisEsp.EndUpdate()

    End Sub
#End Region

#Region "Formas de onda"
    ''' <summary>
    ''' Waveform methods need no Nothing check because the constructor guarantees VisFdo. Only this
    ''' toggle raises OnVisibilidadSelectorFdoChanges, after the toolbar refresh; the overload below
    ''' does not.
    ''' </summary>
    Public Sub CambiarVisibilidadSelectorFdo()
        Me.VisFdo.SelectorVisible = Not Me.VisFdo.SelectorVisible

        Call ActualizarBotonesToolBar()

        RaiseEvent OnVisibilidadSelectorFdoChanges()

    End Sub
    Public Sub CambiarVisibilidadSelectorFdo(ByVal Visible As Boolean)
        Me.VisFdo.SelectorVisible = Visible

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub ZoomEnSelectorFdo()
        Me.VisFdo.SetearZoomDelSelector()

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub ZoomMenosFdo()
        Me.VisFdo.ZoomMenos()
    End Sub
    Public Sub ZoomMasFdo()
        Me.VisFdo.ZoomMas()
    End Sub
    ''' <summary>
    ''' Raises OnAutoescalado only after the scaling call has returned, so handlers see the new
    ''' scale.
    ''' </summary>
    Public Sub AutoEscalarFdo()
        Me.VisFdo.AutoEscalar(False, True)

        RaiseEvent OnAutoescalado()

    End Sub
    Public Sub CambiarVisibilidadCursorPrincipalFdo()
        Me.VisFdo.CursorPrincipalVisible = Not Me.VisFdo.CursorPrincipalVisible

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadCursorSecundario()
        Me.VisFdo.CursorSecundarioVisible = Not Me.VisFdo.CursorSecundarioVisible

        Call ActualizarBotonesToolBar()

    End Sub
    Public Sub CambiarVisibilidadCursorPeriodico()
        Me.VisFdo.CursorPeriodicoVisible = Not Me.VisFdo.CursorPeriodicoVisible

        Call ActualizarBotonesToolBar()

    End Sub
    ''' <summary>
    ''' Starts or stops playback based on GenerandoSonido. The listen button is refreshed afterwards
    ''' by the OnSoundStart and OnSoundStop handlers, not here.
    ''' </summary>
    Public Sub CambiarSalidaParlantes()
        If Me.VisFdo.GenerandoSonido Then
            Call Me.VisFdo.StopSonido()
        Else
            Call Me.VisFdo.PlaySonido()
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Rereads viewer state into both toolbars. The waveform half runs whenever ToolBarFdo exists,
    ''' and the spectral half needs both ToolBarEsp and VisEsp. It only copies state, so it can be
    ''' called any number of times.
    ''' </summary>
    Private Sub ActualizarBotonesToolBar()
        Dim Algun_Mapa_Seleccionado

        If Not Me.ToolBarFdo Is Nothing Then
            Me.ToolBarFdo.Boton_Selector.Pushed = Me.VisFdo.SelectorVisible
            Me.ToolBarFdo.Boton_ZoomSelector.Enabled = VisFdo.SelectorVisible

            ' A waveform counts as selected when FormaDeOnda is set. Without one, the cursor and
            ' listen buttons are disabled and forced unpushed.
            Algun_Mapa_Seleccionado = Not Me.VisFdo.FormaDeOnda Is Nothing
            Me.ToolBarFdo.Boton_CursorPeriodico.Enabled = Algun_Mapa_Seleccionado
            Me.ToolBarFdo.Boton_CursorPrincipal.Enabled = Algun_Mapa_Seleccionado
            Me.ToolBarFdo.Boton_CursorSecundario.Enabled = Algun_Mapa_Seleccionado
            Me.ToolBarFdo.Boton_Escuchar.Enabled = Algun_Mapa_Seleccionado

            If Algun_Mapa_Seleccionado Then
                Me.ToolBarFdo.Boton_CursorPeriodico.Pushed = Me.VisFdo.CursorPeriodicoVisible
                Me.ToolBarFdo.Boton_CursorPrincipal.Pushed = Me.VisFdo.CursorPrincipalVisible
                Me.ToolBarFdo.Boton_CursorSecundario.Pushed = Me.VisFdo.CursorSecundarioVisible

                ' The listen button's image alternates between two image indices depending on
                ' whether sound is playing. Without a waveform it is reset to the not-playing
                ' image.
                If Me.VisFdo.GenerandoSonido Then
                    Me.ToolBarFdo.Boton_Escuchar.ImageIndex = 9
                Else
                    Me.ToolBarFdo.Boton_Escuchar.ImageIndex = 8
                End If
            Else
                Me.ToolBarFdo.Boton_CursorPeriodico.Pushed = Algun_Mapa_Seleccionado
                Me.ToolBarFdo.Boton_CursorPrincipal.Pushed = Algun_Mapa_Seleccionado
                Me.ToolBarFdo.Boton_CursorSecundario.Pushed = Algun_Mapa_Seleccionado
                Me.ToolBarFdo.Boton_Escuchar.Pushed = Algun_Mapa_Seleccionado
                Me.ToolBarFdo.Boton_Escuchar.ImageIndex = 8
            End If
        End If

        ' Spectral buttons are left untouched when either the toolbar or the viewer is missing.
        If ToolBarEsp Is Nothing Or VisEsp Is Nothing Then Exit Sub

        Me.ToolBarEsp.Boton_Selector.Pushed = Me.VisEsp.SelectorVisible
        ' Image indices are picked from the current scale and unit, so CambiarEscalaVertical and
        ' CambiarEscalaFrecuencia must refresh after flipping them.
        If Me.VisEsp.EscalaVertical = Espectral.EnumEscala.Lineal Then
            Me.ToolBarEsp.Boton_EscalaVertical.ImageIndex = 19
        Else
            Me.ToolBarEsp.Boton_EscalaVertical.ImageIndex = 18
        End If

        If Me.VisEsp.Unidad = Espectral.EnumUnidad.CPM Then
            Me.ToolBarEsp.Boton_UnidadF.ImageIndex = 17
        Else
            Me.ToolBarEsp.Boton_UnidadF.ImageIndex = 16
        End If

        ' With no selected spectrum, the cursor-related buttons are disabled and unpushed. The
        ' viewer's own cursor flags are not changed, so the buttons show pushed again once a
        ' spectrum is selected.
        If Me.VisEsp.EspectroSeleccionado Is Nothing Then
            Me.ToolBarEsp.Boton_AjustarRPM.Enabled = False
            Me.ToolBarEsp.Boton_BuscarMaximo.Enabled = False
            Me.ToolBarEsp.Boton_CursorArmónicas.Enabled = False
            Me.ToolBarEsp.Boton_CursorBandas.Enabled = False
            Me.ToolBarEsp.Boton_CursorPicos.Enabled = False
            Me.ToolBarEsp.Boton_CursorPrincipal.Enabled = False
            Me.ToolBarEsp.Boton_Ordenes.Enabled = False
            Me.ToolBarEsp.Boton_FrecCar.Enabled = False


            Me.ToolBarEsp.Boton_CursorArmónicas.Pushed = False
            Me.ToolBarEsp.Boton_CursorBandas.Pushed = False
            Me.ToolBarEsp.Boton_CursorPicos.Pushed = False
            Me.ToolBarEsp.Boton_CursorPrincipal.Pushed = False
            Me.ToolBarEsp.Boton_Ordenes.Pushed = False
            Me.ToolBarEsp.Boton_FrecCar.Pushed = False

        Else
            Me.ToolBarEsp.Boton_CursorArmónicas.Enabled = True
            Me.ToolBarEsp.Boton_CursorBandas.Enabled = True
            Me.ToolBarEsp.Boton_CursorPicos.Enabled = True
            Me.ToolBarEsp.Boton_CursorPrincipal.Enabled = True

            Me.ToolBarEsp.Boton_CursorArmónicas.Pushed = Me.VisEsp.CursorArmonicasVisible
            Me.ToolBarEsp.Boton_CursorBandas.Pushed = Me.VisEsp.CursorBandasVisible
            Me.ToolBarEsp.Boton_CursorPicos.Pushed = Me.VisEsp.CursorPicosVisible
            Me.ToolBarEsp.Boton_CursorPrincipal.Pushed = Me.VisEsp.CursorPrincipalVisible

            ' This enabling rule covers the principal, harmonics and bands cursors, the ones
            ' BuscarMaximoEspectral moves.
            Me.ToolBarEsp.Boton_BuscarMaximo.Enabled = Me.VisEsp.CursorPrincipalVisible Or Me.VisEsp.CursorArmonicasVisible Or Me.VisEsp.CursorBandasVisible
            ' Adjusting RPM needs the principal cursor to be visible.
            Me.ToolBarEsp.Boton_AjustarRPM.Enabled = Me.VisEsp.CursorPrincipalVisible
            ' The characteristic frequencies button is enabled only when the spectrum has some,
            ' and it shows pushed only while enabled. For example, a count of 0 with
            ' FrecuenciasCaracteristicasVisibles True leaves it disabled and unpushed.
            Me.ToolBarEsp.Boton_FrecCar.Enabled = Me.VisEsp.EspectroSeleccionado.FrecuenciasCaracteristicas.Count > 0
            Me.ToolBarEsp.Boton_FrecCar.Pushed = Me.ToolBarEsp.Boton_FrecCar.Enabled And Me.VisEsp.FrecuenciasCaracteristicasVisibles
            ' Orders need a positive RPM. An Rpm of 0 leaves the button disabled and unpushed,
            ' even when OrdenesVisibles is True.
            Me.ToolBarEsp.Boton_Ordenes.Enabled = Me.VisEsp.EspectroSeleccionado.Rpm > 0
            Me.ToolBarEsp.Boton_Ordenes.Pushed = Me.VisEsp.OrdenesVisibles And Me.VisEsp.EspectroSeleccionado.Rpm > 0
        End If

    End Sub


#Region "ToolBar"
    ''' <summary>
    ''' Assigned in the constructor. Either one may stay Nothing; its click handler then never fires
    ''' and the refresh skips it.
    ''' </summary>
    Private WithEvents ToolBarEsp As ToolBarEspectral = Nothing
    Private WithEvents ToolBarFdo As ToolBarFdo = Nothing

    ''' <summary>
    ''' Routes a click by object identity to the matching public method. Buttons not listed,
    ''' including those hidden in the constructor, do nothing.
    ''' </summary>
    Private Sub ToolBarEspectral_OnClickEnBoton(ByVal B As ToolBarEspectral.ToolBarButton) Handles ToolBarEsp.OnClickEnBoton
        If B Is Me.ToolBarEsp.Boton_BuscarMaximo Then
            Call BuscarMaximoEspectral()
        ElseIf B Is Me.ToolBarEsp.Boton_AjustarRPM Then
            ' RPM adjustment is left to whoever handles AjustarRPM.
            RaiseEvent AjustarRPM()
        ElseIf B Is Me.ToolBarEsp.Boton_CursorArmónicas Then
            Call CambiarVisibilidadCursorArmonicas()
        ElseIf B Is Me.ToolBarEsp.Boton_CursorBandas Then
            Call CambiarVisibilidadCursorBandas()
        ElseIf B Is Me.ToolBarEsp.Boton_CursorPicos Then
            Call CambiarVisibilidadCursorPicos()
        ElseIf B Is Me.ToolBarEsp.Boton_CursorPrincipal Then
            Call CambiarVisibilidadCursorPrincipalEspectral()
        ElseIf B Is Me.ToolBarEsp.Boton_EscalaVertical Then
            Call CambiarEscalaVertical()
        ElseIf B Is Me.ToolBarEsp.Boton_FrecCar Then
            Call CambiarVisibilidadFrecuenciasCaracteristicas()
        ElseIf B Is Me.ToolBarEsp.Boton_Ordenes Then
            Call CambiarVisibilidadOrdenes()
        ElseIf B Is Me.ToolBarEsp.Boton_UnidadF Then
            Call CambiarEscalaFrecuencia()
        ElseIf B Is Me.ToolBarEsp.Boton_AutoEscalar Then
            Call AutoEscalarEspectral()
        ElseIf B Is Me.ToolBarEsp.Boton_Selector Then
            Call CambiarVisibilidadSelectorEspectral()
        ElseIf B Is Me.ToolBarEsp.Boton_ZoomMas Then
            Call ZoomMasEspectral()
        ElseIf B Is Me.ToolBarEsp.Boton_ZoomMenos Then
            Call ZoomMenosEspectral()
        ElseIf B Is Me.ToolBarEsp.Boton_ZoomSelector Then
            Call ZoomEnSelectorEspectral()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch for the waveform toolbar. The listen button toggles sound, and its
    ''' image updates through the sound events.
    ''' </summary>
    Private Sub ToolBarFdo_OnClickEnBoton(ByVal B As ToolBarFdo.ToolBarButton) Handles ToolBarFdo.OnClickEnBoton
        If B Is Me.ToolBarFdo.Boton_AutoEscalar Then
            Call AutoEscalarFdo()
        ElseIf B Is Me.ToolBarFdo.Boton_CursorPeriodico Then
            Call CambiarVisibilidadCursorPeriodico()
        ElseIf B Is Me.ToolBarFdo.Boton_CursorPrincipal Then
            Call CambiarVisibilidadCursorPrincipalFdo()
        ElseIf B Is Me.ToolBarFdo.Boton_CursorSecundario Then
            Call CambiarVisibilidadCursorSecundario()
        ElseIf B Is Me.ToolBarFdo.Boton_Escuchar Then
            Call CambiarSalidaParlantes()
        ElseIf B Is Me.ToolBarFdo.Boton_Selector Then
            Call CambiarVisibilidadSelectorFdo()
        ElseIf B Is Me.ToolBarFdo.Boton_ZoomMas Then
            Call ZoomMasFdo()
        ElseIf B Is Me.ToolBarFdo.Boton_ZoomMenos Then
            Call ZoomMenosFdo()
        ElseIf B Is Me.ToolBarFdo.Boton_ZoomSelector Then
            Call ZoomEnSelectorFdo()
        End If
    End Sub
#End Region

#Region "Forma de Onda"
    ''' <summary>
    ''' Never Nothing after construction, which is why the waveform methods skip the checks that the
    ''' spectral ones make.
    ''' </summary>
    Private WithEvents VisFdo As FormasDeOnda = Nothing

    ''' <summary>
    ''' A selector move is reported to the host through the same event as a visibility toggle, and
    ''' no toolbar refresh follows.
    ''' </summary>
    Private Sub VisFdo_OnSelectorMoved() Handles VisFdo.OnSelectorMoved

        RaiseEvent OnVisibilidadSelectorFdoChanges()

    End Sub
    ''' <summary>
    ''' Sound start and stop refresh the toolbar so the listen button's image follows playback,
    ''' including playback started outside CambiarSalidaParlantes.
    ''' </summary>
    Private Sub VisFdo_OnSoundStart() Handles VisFdo.OnSoundStart
        Call ActualizarBotonesToolBar()
    End Sub
    Private Sub VisFdo_OnSoundStop() Handles VisFdo.OnSoundStop
        Call ActualizarBotonesToolBar()
    End Sub
#End Region

#Region "Espectral"
    ''' <summary>
    ''' May be Nothing; each spectral method checks it first.
    ''' </summary>
    Private WithEvents VisEsp As Espectral = Nothing

    ''' <summary>
    ''' Selection, characteristic-frequency and RPM changes all feed the enabling rules in
    ''' ActualizarBotonesToolBar, so each one triggers a refresh.
    ''' </summary>
    Private Sub VisEsp_OnEspectroSeleccionadoChanges() Handles VisEsp.OnEspectroSeleccionadoChanges
        Call ActualizarBotonesToolBar()
    End Sub
    Private Sub VisEsp_OnFrecCarEspSeleccionadoChanges() Handles VisEsp.OnFrecCarEspSeleccionadoChanges
        Call ActualizarBotonesToolBar()
    End Sub
    Private Sub VisEsp_OnRPMdeEspSeleccionadoChanges() Handles VisEsp.OnRPMdeEspSeleccionadoChanges
        Call ActualizarBotonesToolBar()
    End Sub
#End Region

End Class
