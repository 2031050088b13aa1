' Runs the signal analysis form's event handling: showing and hiding the waveform and spectrum
' panels, keeping the shown analysis in step with change notifications for analyses, machines,
' points and folders, forwarding menu commands to Interfase, setting RPM and rebuilding
' characteristic-frequency labels, and exporting the waveform or spectrum to CSV. The handlers
' share the form state Anl, Maquina, Punto, Variable, CurrentFdo, CurrentFdoMemo and OrdenCargado,
' plus the viewers VisFdo and VisEspectral. A notified analysis counts as the shown one when its
' Punto and Tipo match Anl and its Variable matches the form's Variable. When the shown data is
' deleted, the handlers clear Anl, the spectra and the waveform together. ActualizarRPM saves the
' RPM before it changes anything on screen.
Imports Dalnolix.MAINTraq.Rodamientos

Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Imports Dalnolix.Visualizadores.Ordenes
Imports Dalnolix.Visualizadores.Espectral

Partial Public Class FormAnlSeniales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The resulting layout changes are made in P_FormaDeOnda_VisibleChanged, which runs because
    ''' Hide changes Visible.
    ''' </summary>
    Private Sub PB_FdoCruz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_FdoCruz.Click

        P_FormaDeOnda.Hide()

    End Sub

    Private Sub PB_EspectroCruz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_EspectroCruz.Click

        P_Espectro.Hide()

    End Sub

    ''' <summary>
    ''' When the waveform panel is visible, the spectrum panel docks to the bottom, below the
    ''' horizontal splitter. When the waveform is hidden, the splitter goes away and the spectrum
    ''' fills the space. PB_EspectroCruz is hidden in both branches; its pushed variant is shown
    ''' only while the waveform is visible.
    ''' </summary>
    Private Sub P_FormaDeOnda_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_FormaDeOnda.VisibleChanged

        ' Suspending layout lets the visibility and dock changes produce one layout pass instead
        ' of one per change.
        Me.SuspendLayout()

        If P_FormaDeOnda.Visible Then
            S_Horizontal.Show()
            PB_EspectroCruz.Hide()
            PB_EspectroCruzPushed.Show()
            P_Espectro.Dock = System.Windows.Forms.DockStyle.Bottom
        Else
            S_Horizontal.Hide()
            PB_EspectroCruz.Hide()
            PB_EspectroCruzPushed.Hide()
            P_Espectro.Dock = System.Windows.Forms.DockStyle.Fill
        End If

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' This is the mirror of the waveform handler, but it changes no docking: only the splitter and
    ''' the waveform's cross buttons follow the spectrum's visibility.
    ''' </summary>
    Private Sub P_Espectro_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Espectro.VisibleChanged

        Me.SuspendLayout()

        If P_Espectro.Visible Then
            S_Horizontal.Show()
            PB_FdoCruz.Hide()
            PB_FdoCruzPushed.Show()
        Else
            S_Horizontal.Hide()
            PB_FdoCruz.Hide()
            PB_FdoCruzPushed.Hide()
        End If

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' The tree view raises its own cross event. Hiding it here triggers
    ''' TV_Analisis_VisibleChanged, which keeps the vertical splitter in step.
    ''' </summary>
    Private Sub TV_Analisis_OnCruzPushed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TV_Analisis.OnCruzPushed

        TV_Analisis.Hide()

    End Sub

    Private Sub TV_Analisis_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TV_Analisis.VisibleChanged

        S_Vertical.Visible = TV_Analisis.Visible

    End Sub

    ''' <summary>
    ''' The parameter Anl hides the field of the same name, so the current analysis is reached
    ''' through Me.Anl. The analysis is reloaded when nothing is shown yet, or when the chosen one
    ''' differs in point, type or variable. Choosing the analysis already on screen does nothing.
    ''' </summary>
    Private Sub TV_Analisis_VerFormaDeOnda(ByVal Anl As Analisis) Handles TV_Analisis.VerFormaDeOnda

        If Me.Anl Is Nothing Then
            MostrarAnalisis(Anl, True, True)
        Else
            If Not (Me.Anl.Punto = Anl.Punto And _
                    Me.Anl.Tipo = Anl.Tipo And _
                    Variable = Anl.Variable) Then

                MostrarAnalisis(Anl, True, True)

            End If
        End If

    End Sub

    ''' <summary>
    ''' The main cursor's frequency is in Hz, and times 60 it becomes RPM; for example, a cursor at
    ''' 25 Hz sets 1500 RPM. Without a visible cursor, nothing happens.
    ''' </summary>
    Private Sub Interfase_AjustarRPM() Handles Interfase.AjustarRPM

        If VisEspectral.CursorPrincipalVisible Then
            ActualizarRPM(VisEspectral.FrecuenciaCursorPrincipal * 60)
        End If

    End Sub

    ''' <summary>
    ''' Changing the waveform selector's visibility, autoscaling, or moving the selector (the next
    ''' two handlers) all lead to ActualizarEspectro, so the spectrum follows the waveform section
    ''' in view.
    ''' </summary>
    Private Sub Interfase_OnVisibilidadSelectorFdoChanges() Handles Interfase.OnVisibilidadSelectorFdoChanges

        ActualizarEspectro()

    End Sub

    Private Sub Interfase_OnAutoescalado() Handles Interfase.OnAutoescalado

        ActualizarEspectro()

    End Sub

    Private Sub VisFdo_OnSelectorMoved() Handles VisFdo.OnSelectorMoved

        ActualizarEspectro()

    End Sub

    ''' <summary>
    ''' AnalisisEvents and the others are WithEvents fields. Setting them to Nothing removes the
    ''' Handles subscriptions, so their sources stop calling into a closed form. Any sound still
    ''' playing is also stopped.
    ''' </summary>
    Private Sub FormAnalizadorSeñales_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        AnalisisEvents = Nothing
        MaquinaEvents = Nothing
        PuntoEvents = Nothing
        CarpetaEvents = Nothing

        VisFdo.StopSonido()

    End Sub

    Private Sub FormAnlSeñales_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim Alto As Integer = 0

        ' The panels share the client area below the toolbars, less the splitter: read off the
        ' form, not off the panels, whose heights are not yet laid out while the form opens.
        If P_Espectro.Visible Or P_FormaDeOnda.Visible Then
            Alto = ClientSize.Height - P_Toolbars.Height - S_Horizontal.Height
        End If

        ' Alto is 0 when both panels are hidden, or below when the form has no room for them
        ' (minimized), and then there is nothing to share.
        If Alto <= 0 Then Exit Sub

        ' That height is split evenly. For example, 603 becomes 302 each (CInt rounds 301.5 to
        ' the even number).
        P_Espectro.Height = CInt(Alto / 2)
        P_FormaDeOnda.Height = CInt(Alto / 2)

    End Sub

    Private Sub FormAnlSeñales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Resize runs once at load, so the panels split the height before the user ever resizes
        ' the form.
        FormAnlSeñales_Resize(sender, e)

    End Sub

    ''' <summary>
    ''' When the shown analysis is deleted, Anl and both viewers are cleared together. This keeps
    ''' later handlers from working on data that no longer exists. Deletions of other analyses are
    ''' ignored.
    ''' </summary>
    Private Sub AnalisisEvents_OnDeleted(ByVal Analisis As Entity.Analisis) Handles AnalisisEvents.OnDeleted

        If Anl Is Nothing Then Exit Sub

        If Not (Anl.Punto = Analisis.Punto And _
                Anl.Tipo = Analisis.Tipo And _
                Variable = Analisis.Variable) Then Exit Sub

        Anl = Nothing
        VisEspectral.Espectros.Clear()
        VisFdo.FormaDeOnda = Nothing

    End Sub

#Region " Actualización de información asociada a puntos/máquinas vigentes "

    ''' <summary>
    ''' On a match, the names are reloaded and the path labels of the selected waveform and spectrum
    ''' are rebuilt as machine name, " - ", point name; for example, machine M1 and point P2 give
    ''' "M1 - P2".
    ''' </summary>
    Private Sub AnalisisEvents_OnPathUpdated(ByVal Analisis As Entity.Analisis) Handles AnalisisEvents.OnPathUpdated

        If Anl Is Nothing Then Exit Sub

        If Anl.Punto = Analisis.Punto And _
            Anl.Tipo = Analisis.Tipo And _
            Variable = Analisis.Variable Then

            CargarNombres()

            If Not FdoSeleccionado Is Nothing Then
                FdoSeleccionado.Path = Maquina.Nombre & " - " & Punto.Nombre
            End If
            If Not VisEspectral.EspectroSeleccionado Is Nothing Then
                VisEspectral.EspectroSeleccionado.Path = Maquina.Nombre & " - " & Punto.Nombre
            End If

        End If

    End Sub

    ''' <summary>
    ''' This uses the same match rule and label refresh as OnPathUpdated. Anl is not replaced, and
    ''' only the names and labels are refreshed.
    ''' </summary>
    Private Sub AnalisisEvents_OnUpdated(ByVal Analisis As Entity.Analisis) Handles AnalisisEvents.OnUpdated

        If Anl Is Nothing Then Exit Sub

        If Anl.Punto = Analisis.Punto And _
            Anl.Tipo = Analisis.Tipo And _
            Variable = Analisis.Variable Then

            CargarNombres()

            If Not FdoSeleccionado Is Nothing Then
                FdoSeleccionado.Path = Maquina.Nombre & " - " & Punto.Nombre
            End If
            If Not VisEspectral.EspectroSeleccionado Is Nothing Then
                VisEspectral.EspectroSeleccionado.Path = Maquina.Nombre & " - " & Punto.Nombre
            End If

        End If

    End Sub

    ''' <summary>
    ''' When the shown analysis loses its last waveform, the current Anl is shown again so that the
    ''' viewers reflect what is left.
    ''' </summary>
    Private Sub AnalisisEvents_OnLastFormaDeOndaDeleted(ByVal Analisis As Entity.Analisis) Handles AnalisisEvents.OnLastFormaDeOndaDeleted

        If Anl Is Nothing Then Exit Sub

        If Anl.Punto = Analisis.Punto And _
            Anl.Tipo = Analisis.Tipo And _
            Variable = Analisis.Variable Then

            MostrarAnalisis(Anl, True, True)

        End If

    End Sub

    ''' <summary>
    ''' This event carries only the machine id, so the entity is fetched again from MaquinaService
    ''' before names and labels are rebuilt from it.
    ''' </summary>
    Private Sub MaquinaEvents_OnPathUpdated(ByVal Maquina As Integer) Handles MaquinaEvents.OnPathUpdated

        If Me.Maquina Is Nothing Then Exit Sub

        If Me.Maquina.IdMaquina = Maquina Then

            Me.Maquina = MaquinaService.GetMaquina(Maquina)

            CargarNombres()

            If Not FdoSeleccionado Is Nothing Then
                FdoSeleccionado.Path = Me.Maquina.Nombre & " - " & Punto.Nombre
            End If
            If Not VisEspectral.EspectroSeleccionado Is Nothing Then
                VisEspectral.EspectroSeleccionado.Path = Me.Maquina.Nombre & " - " & Punto.Nombre
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unlike the path event, this one carries the whole machine, so the form stores it directly
    ''' without a service call.
    ''' </summary>
    Private Sub MaquinaEvents_OnUpdated(ByVal Maquina As Entity.Maquina) Handles MaquinaEvents.OnUpdated

        If Me.Maquina Is Nothing Then Exit Sub

        If Me.Maquina.IdMaquina = Maquina.IdMaquina Then

            Me.Maquina = Maquina

            CargarNombres()

            If Not FdoSeleccionado Is Nothing Then
                FdoSeleccionado.Path = Me.Maquina.Nombre & " - " & Punto.Nombre
            End If
            If Not VisEspectral.EspectroSeleccionado Is Nothing Then
                VisEspectral.EspectroSeleccionado.Path = Me.Maquina.Nombre & " - " & Punto.Nombre
            End If

        End If


    End Sub

    ''' <summary>
    ''' Deleting the shown machine clears the analysis and both viewers. Maquina and Punto keep
    ''' their old values.
    ''' </summary>
    Private Sub MaquinaEvents_OnDeleted(ByVal Maquina As Integer) Handles MaquinaEvents.OnDeleted

        If Me.Maquina Is Nothing Then Exit Sub

        If Me.Maquina.IdMaquina = Maquina Then

            Anl = Nothing
            VisEspectral.Espectros.Clear()
            VisFdo.FormaDeOnda = Nothing

        End If

    End Sub

    ''' <summary>
    ''' The new point entity replaces Me.Punto before the labels are rebuilt, so the labels use the
    ''' updated name.
    ''' </summary>
    Private Sub PuntoEvents_OnUpdated(ByVal Punto As Entity.Punto) Handles PuntoEvents.OnUpdated

        If Me.Punto Is Nothing Then Exit Sub

        If Me.Punto.IdPunto = Punto.IdPunto Then

            Me.Punto = Punto

            CargarNombres()

            If Not FdoSeleccionado Is Nothing Then
                FdoSeleccionado.Path = Maquina.Nombre & " - " & Me.Punto.Nombre
            End If
            If Not VisEspectral.EspectroSeleccionado Is Nothing Then
                VisEspectral.EspectroSeleccionado.Path = Maquina.Nombre & " - " & Me.Punto.Nombre
            End If

        End If

    End Sub
    ''' <summary>
    ''' Only the name changes here, so Nombre is set on the existing Punto object instead of
    ''' fetching the point again.
    ''' </summary>
    Private Sub PuntoEvents_OnUpdatedPath(ByVal Punto As Integer, ByVal NombreNuevo As String) Handles PuntoEvents.OnUpdatedName

        If Me.Punto Is Nothing Then Exit Sub

        If Me.Punto.IdPunto = Punto Then

            Me.Punto.Nombre = NombreNuevo

            CargarNombres()

            If Not FdoSeleccionado Is Nothing Then
                FdoSeleccionado.Path = Maquina.Nombre & " - " & Me.Punto.Nombre
            End If

            If Not VisEspectral.EspectroSeleccionado Is Nothing Then
                VisEspectral.EspectroSeleccionado.Path = Maquina.Nombre & " - " & Me.Punto.Nombre
            End If

        End If

    End Sub

    ''' <summary>
    ''' After a point's measurements are deleted, the current Anl is shown again so the viewers drop
    ''' what was removed. The guard checks Punto rather than Anl.
    ''' </summary>
    Private Sub PuntoEvents_OnMedicionesEliminadas(ByVal Punto As Integer, ByVal Maquina As Integer) Handles PuntoEvents.OnMedicionesEliminadas

        If Me.Punto Is Nothing Then Exit Sub

        If Me.Punto.IdPunto = Punto Then

            MostrarAnalisis(Anl, True, True)

        End If

    End Sub

    ''' <summary>
    ''' The guard tests Anl but then reads Me.Punto.IdPunto, so this relies on Punto being set
    ''' whenever Anl is.
    ''' </summary>
    Private Sub PuntoEvents_OnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer) Handles PuntoEvents.OnDeleted

        If Anl Is Nothing Then Exit Sub

        If Punto = Me.Punto.IdPunto Then

            Anl = Nothing
            VisEspectral.Espectros.Clear()
            VisFdo.FormaDeOnda = Nothing

        End If

    End Sub

    ''' <summary>
    ''' A folder deletion says only which folder went away, not which points it held, so the form
    ''' checks whether its own point still exists.
    ''' </summary>
    Private Sub CarpetaEvents_OnDeleted(ByVal Carpeta As Integer) Handles CarpetaEvents.OnDeleted

        VerificarExistenciaAnalisis()

    End Sub

    ''' <summary>
    ''' If PuntoService no longer returns the current point, the point is treated as deleted with
    ''' the folder, and the same clearing as the other delete handlers is done.
    ''' </summary>
    Private Sub VerificarExistenciaAnalisis()

        If Anl Is Nothing Then Exit Sub

        Dim PuntoActualizado As Entity.Punto = PuntoService.GetPunto(Punto.IdPunto)

        If PuntoActualizado Is Nothing Then

            Anl = Nothing
            VisEspectral.Espectros.Clear()
            VisFdo.FormaDeOnda = Nothing

        End If

    End Sub

#End Region

#Region " Toolbar y menu Visualización "

#Region " Selector FDO "

    ''' <summary>
    ''' The menu handlers in this region pass commands to Interfase. Whether each item is enabled is
    ''' decided in MI_Visualización_Popup.
    ''' </summary>
    Private Sub MI_SelectorFDO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_SelectorFDO.Click

        Interfase.CambiarVisibilidadSelectorFdo()

    End Sub

    Private Sub MI_ZoomSelectorFDO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ZoomSelectorFDO.Click

        Interfase.ZoomEnSelectorFdo()

    End Sub

#End Region

#Region " Zooms Fdo "

    Private Sub MI_ZoomMenosFdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ZoomMenosFdo.Click

        Interfase.ZoomMenosFdo()

    End Sub

    Private Sub MI_ZoomMas_Fdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ZoomMas_Fdo.Click

        Interfase.ZoomMasFdo()

    End Sub

#End Region

#Region " Autoescalado "

    Private Sub MI_Autoescalar_Fdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Autoescalar_Fdo.Click

        Interfase.AutoEscalarFdo()

    End Sub

#End Region

#Region " Unidad "

    ''' <summary>
    ''' CambiarEscalaFrecuencia switches between the two units, so it is called only when the
    ''' current unit is the other one. Choosing Hz while already in Hz leaves the scale as it is.
    ''' </summary>
    Private Sub MI_VerHz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_VerHz.Click

        If VisEspectral.Unidad = Visualizadores.Espectral.EnumUnidad.cpm Then

            Interfase.CambiarEscalaFrecuencia()

        End If

    End Sub

    Private Sub MI_VerCPM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_VerCPM.Click

        If VisEspectral.Unidad = Visualizadores.Espectral.EnumUnidad.Hz Then

            Interfase.CambiarEscalaFrecuencia()

        End If

    End Sub

#End Region

#Region " Escala Vertical "

    ''' <summary>
    ''' CambiarEscalaVertical also switches between two states, so each item calls it only when the
    ''' scale is the opposite one.
    ''' </summary>
    Private Sub MI_VerLineal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_VerLineal.Click

        If VisEspectral.EscalaVertical = Visualizadores.Espectral.EnumEscala.Logaritmica Then

            Interfase.CambiarEscalaVertical()

        End If

    End Sub

    Private Sub MI_VerLogaritmico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_VerLogaritmico.Click

        If VisEspectral.EscalaVertical = Visualizadores.Espectral.EnumEscala.Lineal Then

            Interfase.CambiarEscalaVertical()

        End If

    End Sub

#End Region

#Region " Selector Espectro "

    Private Sub MI_SelectorEsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_SelectorEsp.Click

        Interfase.CambiarVisibilidadSelectorEspectral()

    End Sub

    Private Sub MI_ZoomSelectorEsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ZoomSelectorEsp.Click

        Interfase.ZoomEnSelectorEspectral()

    End Sub

#End Region

#Region " Zooms Espectral "

    Private Sub MI_ZoomMenosEsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ZoomMenosEsp.Click

        Interfase.ZoomMenosEspectral()

    End Sub

    Private Sub MI_ZoomMasEsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ZoomMasEsp.Click

        Interfase.ZoomMasEspectral()

    End Sub

#End Region

#Region " Autoescalar "

    Private Sub MI_AutoescalarEsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_AutoescalarEsp.Click

        Interfase.AutoEscalarEspectral()

    End Sub

    Private Sub MI_VerPreferencias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_VerPreferencias.Click

    End Sub

#End Region

    Private Sub MI_EjeOrdenes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_EjeOrdenes.Click

        Interfase.CambiarVisibilidadOrdenes()

    End Sub

#Region " FC "

    Private Sub MI_OcultarFc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_OcultarFc.Click

        Interfase.CambiarVisibilidadFrecuenciasCaracteristicas()

    End Sub

    ''' <summary>
    ''' This loads characteristic frequencies up to order 1 through CargarFrecCar and then ends the
    ''' spectrum viewer's update; the 5X and 10X items do the same with 5 and 10.
    ''' </summary>
    Private Sub MI_1X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_1X.Click

        CargarFrecCar(1, True)
        VisEspectral.EndUpdate()

    End Sub

    Private Sub MI_5X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_5X.Click

        CargarFrecCar(5, True)
        VisEspectral.EndUpdate()

    End Sub

    Private Sub MI_10X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_10X.Click

        CargarFrecCar(10, True)
        VisEspectral.EndUpdate()

    End Sub
#End Region

    ''' <summary>
    ''' Item states are worked out each time the menu opens, so they match the panels at that
    ''' moment. Waveform items need the waveform panel visible, spectrum items need the spectrum
    ''' panel, and the selector zooms also need their selector shown.
    ''' </summary>
    Private Sub MI_Visualización_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Visualización.Popup

        MI_SelectorFDO.Enabled = P_FormaDeOnda.Visible
        MI_ZoomSelectorFDO.Enabled = VisFdo.SelectorVisible And P_FormaDeOnda.Visible
        MI_ZoomMenosFdo.Enabled = P_FormaDeOnda.Visible
        MI_ZoomMas_Fdo.Enabled = P_FormaDeOnda.Visible
        MI_Autoescalar_Fdo.Enabled = P_FormaDeOnda.Visible

        MI_VerHz.Enabled = P_Espectro.Visible
        MI_VerCPM.Enabled = P_Espectro.Visible
        MI_VerLineal.Enabled = P_Espectro.Visible
        MI_VerLogaritmico.Enabled = P_Espectro.Visible
        MI_SelectorEsp.Enabled = P_Espectro.Visible
        MI_ZoomMasEsp.Enabled = P_Espectro.Visible
        MI_ZoomMenosEsp.Enabled = P_Espectro.Visible
        MI_ZoomSelectorEsp.Enabled = P_Espectro.Visible And VisEspectral.SelectorVisible
        MI_AutoescalarEsp.Enabled = P_Espectro.Visible

        If Not VisEspectral.EspectroSeleccionado Is Nothing Then

            ' The frequency submenu is usable only when the selected spectrum has at least one
            ' label. With no selected spectrum it is disabled below.
            MI_FC.Enabled = VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Count > 0

            If VisEspectral.FrecuenciasCaracteristicasVisibles Then
                MI_OcultarFc.Text = MsgService.GetMsg("Ocultar")
            Else
                MI_OcultarFc.Text = MsgService.GetMsg("Mostrar")
            End If

            ' At most one order is checked: the one equal to OrdenCargado. Any other value leaves
            ' all three unchecked.
            MI_1X.Checked = OrdenCargado = 1
            MI_5X.Checked = OrdenCargado = 5
            MI_10X.Checked = OrdenCargado = 10

        Else
            MI_FC.Enabled = False
        End If

    End Sub

#End Region

#Region " RPM "

    Private Sub MI_DefinirRpmCursor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_DefinirRpmCursor.Click

        If VisEspectral.CursorPrincipalVisible Then
            ActualizarRPM(VisEspectral.FrecuenciaCursorPrincipal * 60)
        End If

    End Sub

    ''' <summary>
    ''' The dialog starts at the current waveform's RPM when it is positive, otherwise at 1200.
    ''' CurrentFdo is read here without a check; MI_GrabarRpm_Popup disables this item when
    ''' CurrentFdo is Nothing.
    ''' </summary>
    Private Sub MI_DefinirRpmMano_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_DefinirRpmMano.Click

        Dim FormRpm As FormNumericBox

        If CurrentFdo.Rpm > 0 Then
            FormRpm = New FormNumericBox(MsgService.GetMsg("IngreseRPM"), "", "RPM", _
                            CurrentFdo.Rpm, 2000000, 0, 2)
        Else
            FormRpm = New FormNumericBox(MsgService.GetMsg("IngreseRPM"), "", "RPM", _
                            1200, 2000000, 0, 2)
        End If

        If FormRpm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ActualizarRPM(CType(FormRpm.Value, Single))
        End If

    End Sub

    ''' <summary>
    ''' Taking RPM from the cursor needs the cursor and the spectrum panel both visible. Entering it
    ''' by hand only needs a loaded waveform.
    ''' </summary>
    Private Sub MI_GrabarRpm_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_GrabarRpm.Popup

        MI_DefinirRpmCursor.Enabled = VisEspectral.CursorPrincipalVisible And P_Espectro.Visible
        MI_DefinirRpmMano.Enabled = Not CurrentFdo Is Nothing

    End Sub

    ''' <summary>
    ''' The RPM is saved on the waveform and on the point first. If either step throws, an error is
    ''' shown and nothing on screen changes. If there is no selected spectrum, the method stops
    ''' after saving. Otherwise the labels are rebuilt between BeginUpdate and EndUpdate.
    ''' </summary>
    Private Sub ActualizarRPM(ByVal Rpm As Single)

        Try
            FormaDeOndaService.InsertFormaDeOnda(CurrentFdo, Rpm)
            PuntoPresentacion.CambiarRPM(Anl.Punto, Rpm, True)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorActualizarRpmDelEspectro", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        If VisEspectral.EspectroSeleccionado Is Nothing Then Exit Sub

        VisEspectral.BeginUpdate()

        ' CurrentFdo.Rpm must be set before the label loops, because both loops compute from it.
        CurrentFdo.Rpm = Rpm
        VisEspectral.EspectroSeleccionado.Rpm = Rpm

        ' CambiarVisibilidadOrdenes switches the orders axis on or off, so it is called only when
        ' the axis is hidden, which makes sure it ends up visible.
        If Not VisEspectral.OrdenesVisibles Then
            Interfase.CambiarVisibilidadOrdenes()
        End If

        ' The old labels are cleared first so that repeated RPM changes do not pile up stale
        ' frequencies.
        VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Clear()

        Dim Rodamiento As Rodamiento = PuntoPresentacion.GetRodamiento(Anl.Punto)

        If Not Rodamiento Is Nothing Then
            ' Four bearing labels are added per order, each being the order times the shaft
            ' frequency (RPM/60) times a bearing factor. For example, at 1800 RPM with FactorBpfi
            ' 5.4, the 2X BPFI label is 2*1800*5.4/60 = 324 Hz. If OrdenCargado is 0, no bearing
            ' labels are added.
            For i As Integer = 1 To OrdenCargado
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add( _
                    New Visualizadores.ClsEtiqueta(i.ToString & "X - BPFI", i * CurrentFdo.Rpm * Rodamiento.FactorBpfi / 60))
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add( _
                    New Visualizadores.ClsEtiqueta(i.ToString & "X - BPFO", i * CurrentFdo.Rpm * Rodamiento.FactorBpfo / 60))
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add( _
                    New Visualizadores.ClsEtiqueta(i.ToString & "X - BSF", i * CurrentFdo.Rpm * Rodamiento.FactorBsf / 60))
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add( _
                    New Visualizadores.ClsEtiqueta(i.ToString & "X - FTF", i * CurrentFdo.Rpm * Rodamiento.FactorFtf / 60))
            Next
        End If

        Dim Frecuencia As Frecuencia

        ' Machine frequencies that depend on RPM scale with it: at 1800 RPM an Orden of 3 gives
        ' 1800/60*3 = 90 Hz. The others use Constante/60, so a Constante of 600 always gives 10,
        ' whatever the RPM.
        For Each Frecuencia In FrecuenciaService.GetFrecuencias(Maquina.IdMaquina)

            If Frecuencia.RpmDependiente Then
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add( _
                    New Visualizadores.ClsEtiqueta(Frecuencia.Nombre, CurrentFdo.Rpm / 60 * Frecuencia.Orden))
            Else
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add( _
                    New Visualizadores.ClsEtiqueta(Frecuencia.Nombre, Frecuencia.Constante / 60))
            End If

        Next

        VisEspectral.EndUpdate()

    End Sub

#End Region

#Region " Sonido "

    Private Sub MI_Sonido_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Sonido.Click

        If VisFdo.GenerandoSonido Then
            VisFdo.StopSonido()
        Else
            VisFdo.PlaySonido()
        End If

    End Sub

#End Region

#Region " Herramientas "

    ''' <summary>
    ''' The file name joins machine, point, variable, "FDO" and the waveform timestamp with "@"; in
    ''' the date format, hh is the hour on a 12-hour clock.
    ''' </summary>
    Private Sub MI_ExportarFdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ExportarFDO.Click

        Dim SaveFileDialog1 As New SaveFileDialog

        With SaveFileDialog1
            .FileName = Maquina.Nombre & "@" & Punto.Nombre & "@" & _
                        AnalisisPresentacion.VariableToString(Anl.Variable) & "@" & _
                        "FDO@" & CurrentFdo.Fecha.ToString("ddMMyy@hhmmss") & ".csv"
            .Filter = MsgService.GetMsg("FiltroCSV")
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        ' A ShowDialog result of 1 is DialogResult.OK.
        If SaveFileDialog1.ShowDialog() = 1 Then

            Dim Str As IO.Stream
            Dim Delimitador As String
            Dim Muestras As Single
            Dim Fs As Single
            Dim var As String
            Dim un As String
            Dim i As Integer

            Try

                Str = SaveFileDialog1.OpenFile()
                var = AnalisisPresentacion.VariableToString(Variable)
                un = AnalisisPresentacion.GetVariableUnit(Variable)

                ' Values are written with ToString under the current culture, so the delimiter
                ' must differ from the decimal separator. GetListSeparator makes sure of this.
                Delimitador = GetListSeparator()

                ' Despite its name, Fs here holds the sample interval: one over the real sampling
                ' frequency. For example, a real rate of 2560 gives 0.000390625 s between rows.
                Fs = 1 / FormaDeOndaService.GetRealFs(CShort(CurrentFdo.FrecuenciaMuestreo))
                AddText(Str, MsgService.GetMsg("Tiempo") & " [s]" & Delimitador & var & " " & un & vbCrLf)

                Muestras = 0
                ' Each row is the elapsed time, which starts at 0 and grows by one interval per
                ' sample, followed by the sample value from CurrentFdoMemo.
                For i = 0 To CurrentFdoMemo.Muestras.Length - 1
                    AddText(Str, Muestras.ToString & Delimitador & CurrentFdoMemo.Muestras(i).ToString & vbCrLf)
                    Muestras += Fs
                Next

                Str.Close()
                MsgService.ShowMsg("ArchivoGeneradoSatisfactoriamente", MsgBoxStyle.Information)

            Catch ex As Exception
                Try
                    Str.Close()
                Catch ex2 As Exception
                End Try
                MsgService.ShowMsg("ErrorGenerarArchivo", MsgBoxStyle.Critical)
            End Try

        End If

    End Sub

    Private Sub MI_ExportarEspectro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ExportarEspectro.Click

        Dim SaveFileDialog1 As New SaveFileDialog

        With SaveFileDialog1
            .FileName = Maquina.Nombre & "@" & Punto.Nombre & "@" & _
                        AnalisisPresentacion.VariableToString(Anl.Variable) & "@" & _
                        "ESP@" & CurrentFdo.Fecha.ToString("ddMMyy@hhmmss") & ".csv"
            .Filter = MsgService.GetMsg("FiltroCSV")
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        If SaveFileDialog1.ShowDialog() = 1 Then

            Dim Str As IO.Stream
            Dim Muestras As Single
            Dim fq As Single
            Dim var As String
            Dim un As String
            Dim i As Integer

            Try

                Str = SaveFileDialog1.OpenFile()
                var = AnalisisPresentacion.VariableToString(Variable)
                un = AnalisisPresentacion.GetVariableUnit(Variable)

                Dim Delimitador As String = GetListSeparator()

                ' Line spacing is Fmax divided by the number of lines minus one, so the first line
                ' sits at 0 and the last at Fmax. For example, Fmax 1000 with 401 lines gives 2.5
                ' Hz, or 150 cpm after multiplying by 60.
                Muestras = VisEspectral.EspectroSeleccionado.Fmax / (VisEspectral.EspectroSeleccionado.Lineas.Length - 1)

                If VisEspectral.Unidad = Visualizadores.Espectral.EnumUnidad.Hz Then
                    AddText(Str, MsgService.GetMsg("Frecuencia") & " [Hz]" & Delimitador & var & " " & un & vbCrLf)
                Else
                    Muestras *= 60
                    AddText(Str, MsgService.GetMsg("Frecuencia") & " [cpm]" & Delimitador & var & " " & un & vbCrLf)
                End If

                fq = 0
                For i = 0 To VisEspectral.EspectroSeleccionado.Lineas.Length - 1
                    AddText(Str, fq.ToString & Delimitador & VisEspectral.EspectroSeleccionado.Lineas(i).ToString & vbCrLf)
                    fq += Muestras
                Next

                Str.Close()
                MsgService.ShowMsg("ArchivoGeneradoSatisfactoriamente", MsgBoxStyle.Information)

            Catch ex As Exception
                Try
                    Str.Close()
                Catch ex2 As Exception
                End Try
                MsgService.ShowMsg("ErrorGenerarArchivo", MsgBoxStyle.Critical)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Exports and third octaves need a visible panel with data. Sound needs only a waveform, and
    ''' its caption follows whether sound is playing.
    ''' </summary>
    Private Sub MI_Herramientas_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Herramientas.Popup

        MI_ExportarEspectro.Enabled = P_Espectro.Visible And Not VisEspectral.EspectroSeleccionado Is Nothing
        MI_TerciosOctavas.Enabled = P_Espectro.Visible And Not VisEspectral.EspectroSeleccionado Is Nothing
        MI_ExportarFDO.Enabled = P_FormaDeOnda.Visible And Not VisFdo.FormaDeOnda Is Nothing
        MI_Sonido.Enabled = Not VisFdo.FormaDeOnda Is Nothing

        If VisFdo.GenerandoSonido Then
            MI_Sonido.Text = MsgService.GetMsg("DetenerSonido")
        Else
            MI_Sonido.Text = MsgService.GetMsg("GenerarSonido")
        End If

    End Sub

    Private Sub MI_TerciosOctavas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_TerciosOctavas.Click
        If VisEspectral.EspectroSeleccionado Is Nothing Then Exit Sub
        FormTerciosdeOctavas.Mostrar(Me, VisEspectral.EspectroSeleccionado, Maquina.Nombre, Punto.Nombre, Variable, CurrentFdo.Fecha)
    End Sub

    ''' <summary>
    ''' The text is encoded with Encoding.Default and written at the stream's current position. No
    ''' line break is added, so callers append vbCrLf themselves.
    ''' </summary>
    Private Sub AddText(ByVal fs As IO.Stream, ByVal value As String)

        Dim info As Byte() = System.Text.Encoding.Default.GetBytes(value)
        fs.Write(info, 0, info.Length)

    End Sub

    ''' <summary>
    ''' The culture's list separator is used unless it equals the per-mille symbol or the decimal
    ''' separator. Each line re-tests the current value, trying comma, then semicolon, then tab. For
    ''' example, if the list separator and the decimal separator are both ",", the first step keeps
    ''' ",", which still clashes, and the second picks ";". Tab is not tested again.
    ''' </summary>
    Private Function GetListSeparator() As String

        Dim Separator As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
        Dim sSeparadorMiles As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.PerMilleSymbol
        Dim sSeparadorDecimal As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        If Separator = sSeparadorMiles Or Separator = sSeparadorDecimal Then : Separator = "," : End If
        If Separator = sSeparadorMiles Or Separator = sSeparadorDecimal Then : Separator = ";" : End If
        If Separator = sSeparadorMiles Or Separator = sSeparadorDecimal Then : Separator = vbTab : End If

        Return Separator

    End Function

#End Region

End Class
