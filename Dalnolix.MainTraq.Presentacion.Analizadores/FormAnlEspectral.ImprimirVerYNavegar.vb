' Adds printing and the View, Navigate, Compare and Tools menu handlers to the spectral analysis
' form. Printing rebuilds the shared Doc region list from whichever of the spectrum and cascade
' panels are visible; Pd.Print then raises Pd_PrintPage once per page until Doc reports that no
' pages remain. Each menu's Popup handler sets Enabled and Checked from the visible panels, the
' selected spectrum and the comparison flags just before the menu opens, and the click handlers
' toggle those states. Every comparison mode shares one overlay slot, EspectroDeComparacion, and a
' set of flags records which source filled it. CargarFrecCar opens a VisEspectro update that its
' callers must close with EndUpdate.
Imports Dalnolix.MainTraq.Rodamientos
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.Visualizadores
Imports Dalnolix.ImpresiondeDocumentos
Imports System.Math
Partial Public Class FormAnlEspectral
    Inherits System.Windows.Forms.Form

#Region "Imprimir"
    ''' <summary>
    ''' Builds a fresh print document from the visible panels and prints it. A spectrum panel
    ''' becomes a centred title region followed by the viewer's print region. A cascade panel
    ''' becomes a title region followed by the cascade's print region, and it starts on a new page
    ''' when a spectrum comes before it.
    ''' </summary>
    Private Sub Imprimir()
        ' +---------------------------------------+
        ' | Creamos el objeto imprimir y diálogo  |
        ' +---------------------------------------+
        Pd = New System.Drawing.Printing.PrintDocument
        ' Selection, print-to-file and page-range options are turned off, so the user picks only
        ' the printer and its settings.
        Dim Pdi As New PrintDialog()
        Pdi.Document = Pd
        Pdi.AllowSelection = False
        Pdi.AllowPrintToFile = False
        Pdi.AllowSomePages = False
        ' If the dialog is cancelled, the method returns before Doc is cleared, so the previous
        ' document's regions are kept.
        If Pdi.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Pd.PrinterSettings = Pdi.PrinterSettings

        ' +----------------------------------------+
        ' | Seteamos margenes y titulos            |
        ' +----------------------------------------+
        Pd.DocumentName = MsgService.GetMsg("ESPECTRO") & " " & (Punto.Nombre & " \ " & AnalisisPresentacion.VariableToString(Variable)).ToUpper
        ' Both kinds of slash are replaced with dashes, so the example name becomes "ESPECTRO P1 -
        ' VEL".
        Pd.DocumentName = Pd.DocumentName.Replace("\", "-").Replace("/", "-")
        ' PrintDocument margins are in hundredths of an inch, so the left margin is one inch and
        ' the top, right and bottom margins are 0.6 inch.
        Pd.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(100, 60, 60, 60) '100=1 3/4"
        ' +----------------------------------------+
        ' | Creamos el documento                   |
        ' +----------------------------------------+
        ' Limpiamos el objeto documento
        Doc.Regiones.Clear()
        ' Creamos el encabezado
        Doc.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")

        ' Verificamos si esta visible el espectro
        If P_Espectro.Visible Then
            ' The title has two lines separated by CR LF: first the spectrum, point and variable,
            ' then the location path built from the database, the folder path of the machine's
            ' folder and the machine name.
            Dim RtT1 As New RegionTexto
            RtT1.Texto = MsgService.GetMsg("ESPECTRO") & ": " & (Punto.Nombre & "\" & AnalisisPresentacion.VariableToString(Variable)).ToUpper _
                & Chr(13) & Chr(10) & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & CarpetaPresentacion.GetPath(Maquina.Carpeta, "\") & "\" & Maquina.Nombre
            ' The title is drawn without a frame and without extra spacing, so the spectrum region
            ' follows it directly.
            RtT1.DejarEspacio = False
            RtT1.DibujarMarco = False
            RtT1.Centrar = True
            Doc.Regiones.Add(RtT1)
            ' The spectrum viewer supplies its own print region, and it is appended straight after
            ' its title.
            Doc.Regiones.Add(VisEspectro.GetRegionImpresion)
        End If

        ' Verificamos si esta visible la cascada
        If P_Cascada.Visible Then
            ' When both panels are visible, the cascade always starts on a second page.
            If P_Espectro.Visible Then Doc.Regiones.Add(New RegionSaltoDePagina) ' Saltamos de pagina si existe el espectro
            ' Definimos el Texto
            Dim RtT2 As New RegionTexto
            ' Definimos los titulos si la cascada es de espectros o de rms
            If VisCascada.Funcion = Cascada.EnumFuncionalidad.Cascada Then
                ' In spectrum cascade mode the title comes from the CASCADADEESPECTROSDE message,
                ' with the point and variable passed as its second argument.
                RtT2.Texto = MsgService.GetMsg("CASCADADEESPECTROSDE", ": " & Punto.Nombre & "\" & AnalisisPresentacion.VariableToString(Variable).ToUpper)
            Else
                ' In RMS mode the title states the frequency band the RMS trend covers, followed
                ' by the point and variable.
                RtT2.Texto = MsgService.GetMsg("TENDENCIARMS") & " "
                ' Determinamos cuanto debe valer el minimo y el maximo de frecuencia del rango
                Dim F1 As Single, f2 As Single
                ' When the selector is visible its frequency range is used; otherwise the band is
                ' the cascade's full range. f2 holds the lower bound and F1 the upper bound.
                If VisCascada.SelectorVisible Then
                    f2 = VisCascada.SelectorFmin
                    F1 = VisCascada.SelectorFmax
                Else
                    f2 = VisCascada.MinFrec
                    F1 = VisCascada.MaxFrec
                End If

                ' Frequencies are kept in Hz and are multiplied by 60 for CPM, so a band of 10 to
                ' 25 Hz prints as "ENTRE 600 Y 1500 CPM".
                If VisCascada.Unidad = Cascada.EnumUnidad.Hz Then
                    RtT2.Texto &= " " & MsgService.GetMsg("ENTRE") & " " & Round(f2, 2) & " Y " & Round(F1, 2) & " Hz"
                Else
                    RtT2.Texto &= " " & MsgService.GetMsg("ENTRE") & " " & Round(f2 * 60, 2) & " Y " & Round(F1 * 60, 2) & " CPM"
                End If
                RtT2.Texto &= " " & MsgService.GetMsg("DE") & ": " & (Punto.Nombre & "\" & AnalisisPresentacion.VariableToString(Variable)).ToUpper
            End If

            ' Agregamos la ubicacion del equipo
            RtT2.Texto &= Chr(13) & Chr(10) & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & CarpetaPresentacion.GetPath(Maquina.Carpeta, "\") & "\" & Maquina.Nombre
            ' Agregamos espacios
            RtT2.Texto &= vbCrLf & vbCrLf
            ' Configuramos la region
            RtT2.DejarEspacio = True
            ' Unlike the spectrum title, this region keeps its spacing and ends with two blank
            ' lines before the cascade region.
            RtT2.DibujarMarco = False
            RtT2.Centrar = True
            ' Agregamos la region y la cascada al documento
            Doc.Regiones.Add(RtT2)
            Doc.Regiones.Add(VisCascada.GetRegionImpresion)
        End If

        ' Imprimimos
        Pd.Print()
    End Sub
#Region "Manejador de Eventos Pd"
    ''' <summary>
    ''' Called once per page by Pd.Print. Doc renders the next page inside the margin bounds and
    ''' returns whether pages remain, which stops the print loop when it becomes False.
    ''' </summary>
    Private Sub Pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pd.PrintPage
        e.HasMorePages = Doc.ImprimirProximaPagina(e.Graphics, e.MarginBounds)
    End Sub
#End Region
#End Region

#Region "menu Ver"
    ''' <summary>
    ''' Shows or hides the tree, and keeps the vertical splitter's visibility in step with it.
    ''' </summary>
    Private Sub MI_VerArbol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerArbol.Click
        TV_Analisis.Visible = Not TV_Analisis.Visible
        S_Vertical.Visible = TV_Analisis.Visible
    End Sub

    Private Sub MI_VerEspectro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerEspectro.Click
        P_Espectro.Visible = Not P_Espectro.Visible
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is bound to MI_VerEvolucion and toggles the cascade panel.
    ''' </summary>
    Private Sub MI_PanelCascada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerEvolucion.Click
        P_Cascada.Visible = Not P_Cascada.Visible
    End Sub


    ''' <summary>
    ''' Switches to RMS mode only when the cascade is in spectrum mode, so choosing the mode already
    ''' shown does nothing.
    ''' </summary>
    Private Sub MI_VerRms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerRms.Click
        If VisCascada.Funcion = Cascada.EnumFuncionalidad.Cascada Then Interfase.CambiarFuncionCascada()
    End Sub

    ''' <summary>
    ''' Switches back to spectrum cascade mode only when the current mode is RMS.
    ''' </summary>
    Private Sub MI_VerCascada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerCascada.Click
        If VisCascada.Funcion = Cascada.EnumFuncionalidad.RMS Then Interfase.CambiarFuncionCascada()
    End Sub

    Private Sub MI_VerEjeOrdenes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerEjeOrdenes.Click
        Interfase.CambiarVisibilidadOrdenes()
    End Sub
    Private Sub MI_VerMascaras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerMascaras.Click
        Interfase.CambiarVisibilidadMascaras()
    End Sub

    Private Sub MI_VerEtiquetas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerEtiquetas.Click
        Interfase.CambiarVisibilidadEtiquetas()
    End Sub


    Private Sub MI_VerFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerFC.Click
        Interfase.CambiarVisibilidadFrecuenciasCaracteristicas()

    End Sub

    ''' <summary>
    ''' Syncs the View menu with the form state each time it opens. The panel items are
    ''' cross-disabled: the cascade item is usable only while the spectrum is visible, and the
    ''' spectrum item only while the cascade is visible. As a result, the menu can never hide both
    ''' panels.
    ''' </summary>
    Private Sub MI_Ver_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Ver.Popup

        ' Opciones de visualización
        MI_VerArbol.Checked = TV_Analisis.Visible
        MI_VerEspectro.Checked = P_Espectro.Visible
        MI_VerEvolucion.Checked = P_Cascada.Visible
        ' Deshabilitamos la opcion ver cascada si el espectro no esta visible
        MI_VerEvolucion.Enabled = P_Espectro.Visible
        ' Deshabilitamos la opcion ver espectro si el cascada no esta visible
        MI_VerEspectro.Enabled = P_Cascada.Visible
        ' Deshabilitamos las opciones para los espectros
        MI_VerMascaras.Enabled = False
        ' All spectrum-specific items start disabled, so they stay disabled when no spectrum is
        ' selected.
        MI_VerFC.Enabled = False
        MI_VerEtiquetas.Enabled = False
        MI_VerEjeOrdenes.Enabled = False
        ' Verificamos si hay algun espectro seleccionado
        If VisEspectro.EspectroSeleccionado Is Nothing Then Exit Sub
        ' Cargamos las opciones para los espectros segun la disponibilidad
        MI_VerMascaras.Enabled = Not VisEspectro.EspectroSeleccionado.Mascaras Is Nothing
        MI_VerMascaras.Checked = MI_VerMascaras.Enabled And VisEspectro.MascarasVisibles
        MI_VerEtiquetas.Enabled = VisEspectro.EspectroSeleccionado.Etiquetas.Count > 0
        MI_VerEtiquetas.Checked = MI_VerEtiquetas.Enabled And VisEspectro.EtiquetasVisibles
        MI_VerEjeOrdenes.Enabled = VisEspectro.EspectroSeleccionado.Rpm > 0
        MI_VerEjeOrdenes.Checked = MI_VerEjeOrdenes.Enabled And VisEspectro.OrdenesVisibles

        ' Opciones de la cascada
        If VisCascada.Funcion = Cascada.EnumFuncionalidad.Cascada Then
            ' Exactly one of the two cascade mode items is checked, matching the cascade's current
            ' function.
            MI_VerCascada.Checked = True
            MI_VerRms.Checked = False
        Else
            MI_VerCascada.Checked = False
            MI_VerRms.Checked = True
        End If


        ' Opciones de las frecuencias caracteristicas
        MI_VerFC.Enabled = VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Count > 0
        ' The hide/show item's caption reflects the current visibility of the characteristic
        ' frequencies.
        If VisEspectro.FrecuenciasCaracteristicasVisibles Then
            MI_OcultarFc.Text = MsgService.GetMsg("Ocultar")
        Else
            MI_OcultarFc.Text = MsgService.GetMsg("Mostrar")
        End If
        ' OrdenCargado records the last harmonic count loaded, so only the matching 1X, 5X or 10X
        ' item is checked.
        MI_FC1X.Checked = OrdenCargado = 1
        MI_FC5X.Checked = OrdenCargado = 5
        MI_FC10X.Checked = OrdenCargado = 10
    End Sub
#Region "Frecuencias caracteristicas"
    ''' <summary>
    ''' CargarFrecCar opens a viewer update and does not close it, so each of these handlers calls
    ''' EndUpdate afterwards to redraw.
    ''' </summary>
    Private Sub MI_FC10X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_FC10X.Click
        CargarFrecCar(10)
        VisEspectro.EndUpdate()
    End Sub

    Private Sub MI_FC5X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_FC5X.Click
        CargarFrecCar(5)
        VisEspectro.EndUpdate()
    End Sub

    Private Sub MI_FC1X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_FC1X.Click
        CargarFrecCar(1)
        VisEspectro.EndUpdate()
    End Sub
    ''' <summary>
    ''' Toggles the visibility of the characteristic frequencies without reloading them.
    ''' </summary>
    Private Sub MI_OcultarFc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_OcultarFc.Click
        Interfase.CambiarVisibilidadFrecuenciasCaracteristicas()
    End Sub
    ''' <summary>
    ''' Replaces the selected spectrum's characteristic frequencies with the bearing fault
    ''' frequencies and the machine's own frequencies. Each is added with harmonics 2 up to Orden.
    ''' The caller must call VisEspectro.EndUpdate afterwards. When MostrarFc is True, the
    ''' frequencies are also made visible if they were hidden.
    ''' </summary>
    Private Sub CargarFrecCar(ByVal Orden As Integer, Optional ByVal MostrarFc As Boolean = True)
        VisEspectro.BeginUpdate()
        OrdenCargado = Orden
        ' The old list is cleared first, so that reloading with a different order replaces the
        ' labels instead of adding to them.
        VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Clear()

        ' Cargamos las frecuencias de Fallos del rodamiento
        Dim rod As Rodamiento = PuntoPresentacion.GetRodamiento(Punto.IdPunto)
        ' Bearing frequencies are added only when the point has a bearing and the selected
        ' spectrum has a positive Rpm.
        If Not (rod Is Nothing Or EspSeleccionado.Rpm <= 0) Then
            ' Each fault frequency is Rpm times the bearing factor divided by 60, giving Hz. For
            ' example, 1800 rpm with a factor of 5.4 gives 162 Hz.
            VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("BPFI", EspSeleccionado.Rpm * rod.FactorBpfi / 60))
            VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("BPFO", EspSeleccionado.Rpm * rod.FactorBpfo / 60))
            VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("BSF", EspSeleccionado.Rpm * rod.FactorBsf / 60))
            VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("FTF", EspSeleccionado.Rpm * rod.FactorFtf / 60))
            ' With Orden 5, c runs from 2 to 5 and adds 16 harmonic labels to the 4 base ones.
            ' With Orden 1, the loop does not run at all.
            For c As Integer = 2 To Orden
                VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("BPFI (" & c.ToString & ")", c * EspSeleccionado.Rpm * rod.FactorBpfi / 60))
                VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("BPFO (" & c.ToString & ")", c * EspSeleccionado.Rpm * rod.FactorBpfo / 60))
                VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("BSF (" & c.ToString & ")", c * EspSeleccionado.Rpm * rod.FactorBsf / 60))
                VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta("FTF (" & c.ToString & ")", c * EspSeleccionado.Rpm * rod.FactorFtf / 60))
            Next
        End If

        ' Cargamos las frecuencias en base a las especificadas 
        Dim Fc As Frecuencia
        ' Frequencies defined for the machine are always added, even when the bearing block was
        ' skipped.
        For Each Fc In FrecuenciaService.GetFrecuencias(Maquina.IdMaquina)
            If Fc.RpmDependiente Then ' Hay que calcular en base a las r.p.m del espectro cargado
                ' An rpm-dependent frequency is Rpm/60 times its order. For example, 1800 rpm with
                ' Orden 2 gives 60 Hz.
                VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta(Fc.Nombre, EspSeleccionado.Rpm / 60 * Fc.Orden))
            Else ' No esta relacionada
                ' A fixed frequency is its constant divided by 60. For example, a constant of 3000
                ' gives 50 Hz.
                VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta(Fc.Nombre, Fc.Constante / 60))
            End If
            ' Cargamos los armonicos
            For c As Integer = 2 To Orden
                If Fc.RpmDependiente Then ' Hay que calcular en base a las r.p.m del espectro cargado
                    ' Harmonic c multiplies the base value, so the 3rd harmonic of the 60 Hz
                    ' example is 180 Hz and is labelled "Name (3)".
                    VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta(Fc.Nombre & " (" & c.ToString & ")", c * EspSeleccionado.Rpm / 60 * Fc.Orden))
                Else ' No esta relacionada
                    VisEspectro.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New ClsEtiqueta(Fc.Nombre & " (" & c.ToString & ")", c * Fc.Constante / 60))
                End If
            Next
        Next

        ' The visibility toggle is called only when the frequencies are currently hidden, so
        ' loading never hides frequencies that are already shown.
        If MostrarFc And Not VisEspectro.FrecuenciasCaracteristicasVisibles Then
            Interfase.CambiarVisibilidadFrecuenciasCaracteristicas()
        End If

    End Sub
#End Region

#End Region

#Region "Navegar"

    ''' <summary>
    ''' Asks for a date and loads the spectrum closest to it, either the nearest one at or before
    ''' the date or the first one after it. If no spectra exist on either side, nothing happens.
    ''' </summary>
    Private Sub MI_NavOtroEsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavOtroEsp.Click
        Dim Form As New FormAnalisisDeFecha(MsgService.GetMsg("FechaDelEspectro"))
        If Form.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' Buscamos el espectro anterior mas cercano y el posterior
        Dim Aa As ArrayList, Anterior As Espectro, Posterior As Espectro
        ' Each lookup asks for at most one spectrum, and an empty list means there is none in that
        ' direction.
        Aa = AnalisisPresentacion.GetPreviusEspectros(Anl, Form.Fecha, 1)
        If Aa.Count = 0 Then Anterior = Nothing Else Anterior = Aa(0)
        Aa = AnalisisPresentacion.GetNextEspectros(Anl, Form.Fecha, 1)
        If Aa.Count = 0 Then Posterior = Nothing Else Posterior = Aa(0)

        ' Si uno es nothing significa que no existe, en cuyo caso cargamos directamente el otro
        If Posterior Is Nothing Then
            If Anterior Is Nothing Then Exit Sub
            ' The date is shifted one second past the found spectrum, which puts that spectrum
            ' strictly before the instant passed to MostrarAnteriorEspectro.
            MostrarAnteriorEspectro(Anterior.Fecha.AddSeconds(1), True)
        ElseIf Anterior Is Nothing Then
            ' The date is shifted one second before the found spectrum, which puts it strictly
            ' after the instant passed to MostrarSiguienteEspectro.
            MostrarSiguienteEspectro(Posterior.Fecha.AddSeconds(-1), True)
        Else
            'Comparamos cual de los dos tiene la fecha mas cercana y la cargamos
            If Form.Fecha.Subtract(Anterior.Fecha).Ticks < Posterior.Fecha.Subtract(Form.Fecha).Ticks Then
                MostrarAnteriorEspectro(Anterior.Fecha.AddSeconds(1), True)
            Else
                MostrarSiguienteEspectro(Posterior.Fecha.AddSeconds(-1), True)
            End If
        End If
    End Sub

    Private Sub MI_NavPrimerEsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavPrimerEsp.Click
        Me.MostrarPrimeroEspectro()
    End Sub

    Private Sub MI_NavEspAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavEspAnterior.Click
        Me.MostrarAnteriorEspectro()
    End Sub

    Private Sub MI_NavEspSig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavEspSig.Click
        Me.MostrarSiguienteEspectro()
    End Sub

    Private Sub MI_NavUltimoEsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavUltimoEsp.Click
        Me.MostrarUltimoEspectro()
    End Sub

    Private Sub MI_NavPuntoAnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavPuntoAnt.Click
        Me.MostrarPuntoAnterior()
    End Sub

    Private Sub MI_NavPuntoSig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavPuntoSig.Click
        Me.MostrarPuntoSiguiente()
    End Sub

    Private Sub MI_NavEspRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NavEspRef.Click
        Me.MostrarReferenciaEspectro()
    End Sub
    ''' <summary>
    ''' The reference item is enabled only while the analysis has a reference spectrum.
    ''' </summary>
    Private Sub MI_Navegar_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Navegar.Popup
        ' Definimos si se puede o no habilitar el ver el espectro de referencia
        MI_NavEspRef.Enabled = Not AnalisisPresentacion.GetEspectroReferencia(Anl) Is Nothing
    End Sub
#End Region

#Region "Comparar"
    ''' <summary>
    ''' Toggles the overlay of the analysis's first spectrum. If that mode is already active, the
    ''' overlay is removed and the flags are cleared. Otherwise the first spectrum is loaded into
    ''' the shared comparison slot.
    ''' </summary>
    Private Sub MI_CompPrimero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CompPrimero.Click

        ' The flags are reset only when an overlay exists. If the slot is already Nothing, the
        ' method simply exits.
        If ComparandoConPrimero Then
            If Not EspectroDeComparacion Is Nothing Then
                VisEspectro.Espectros.Remove(EspectroDeComparacion)
                EspectroDeComparacion = Nothing
                ComparandoConReferencia = False
                ComparandoConPrimero = False
            End If
            Exit Sub
        End If

        Dim Esp As Espectro = AnalisisPresentacion.GetFirstEspectro(Anl)
        ' The spectrum lines are read through EspectroService using EspLayOut as the layout type.
        ' A missing memo, or a memo with no lines, leaves the current state unchanged.
        Dim EspMemo As EspectroMemo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))

        ' Si el primer espectro existe
        If Not EspMemo Is Nothing Then
            'Verificamos que tenga lineas
            If EspMemo.Lineas.Length = 0 Then Exit Sub
            ' Si el espectro de comparacion es nulo lo creamos
            If EspectroDeComparacion Is Nothing Then
                ' A new overlay is built from the stored spectrum's frequency range, its lines,
                ' and the unit and name of the current variable, and it is then added to the
                ' viewer.
                EspectroDeComparacion = New ClsEspectro(Esp.FrecuenciaMinima, EspectroService.GetRealFmax(Esp.FrecuenciaMaxima), EspMemo.Lineas, AnalisisPresentacion.GetVariableUnit(Variable), AnalisisPresentacion.VariableToString(Variable), 1.3856415F)
                EspectroDeComparacion.Nombre = Esp.Fecha.ToShortDateString
                EspectroDeComparacion.Tipo = MsgService.GetMsg("Primero")
                EspectroDeComparacion.Path = Maquina.Nombre & "-" & Punto.Nombre
                EspectroDeComparacion.DigitosSignificativos = 3
                VisEspectro.Espectros.Add(EspectroDeComparacion)
            Else
                ' Lo actualizamos
                VisEspectro.BeginUpdate()
                ' An existing overlay object is reused and refilled in place between BeginUpdate
                ' and EndUpdate, so the viewer redraws once.
                EspectroDeComparacion.Lineas = EspMemo.Lineas
                EspectroDeComparacion.Nombre = Esp.Fecha.ToShortDateString
                EspectroDeComparacion.Tipo = MsgService.GetMsg("Primero")
                EspectroDeComparacion.Path = Maquina.Nombre & "-" & Punto.Nombre
                VisEspectro.Actualizar()
                VisEspectro.EndUpdate()
            End If
            ' Setetamos que estamos en modo Comparacion con
            ComparandoConPrimero = True
            ' The comparison modes are mutually exclusive, so the other flags are cleared.
            ComparandoConReferencia = False
            ComparandoConMemorizado = False
        End If
    End Sub

    ''' <summary>
    ''' Same toggle pattern as comparing with the first spectrum, but the source is the analysis's
    ''' reference spectrum.
    ''' </summary>
    Private Sub MI_CompRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CompRef.Click
        ' Determinamos si hay que activar o desactivar
        If ComparandoConReferencia Then
            If Not EspectroDeComparacion Is Nothing Then
                VisEspectro.Espectros.Remove(EspectroDeComparacion)
                EspectroDeComparacion = Nothing
                ComparandoConReferencia = False
                ComparandoConPrimero = False
            End If
            Exit Sub
        End If
        ' Obtenemos el espectro de referencia
        Dim Esp As Espectro = AnalisisPresentacion.GetEspectroReferencia(Anl)
        Dim EspMemo As EspectroMemo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))
        'Verificamos que tenga lineas
        If EspMemo Is Nothing Then Exit Sub
        If EspMemo.Lineas.Length = 0 Then Exit Sub
        ' Si el espectro de comparacion es nulo lo creamos
        If EspectroDeComparacion Is Nothing Then
            ' Lo cargamos
            EspectroDeComparacion = New ClsEspectro(Esp.FrecuenciaMinima, EspectroService.GetRealFmax(Esp.FrecuenciaMaxima), EspMemo.Lineas, AnalisisPresentacion.GetVariableUnit(Variable), AnalisisPresentacion.VariableToString(Variable), 1.3856415F)
            EspectroDeComparacion.Nombre = Esp.Fecha.ToShortDateString
            EspectroDeComparacion.Path = Maquina.Nombre & "-" & Punto.Nombre
            EspectroDeComparacion.Tipo = MsgService.GetMsg("Base")
            EspectroDeComparacion.DigitosSignificativos = 3
            VisEspectro.Espectros.Add(EspectroDeComparacion)
        Else
            VisEspectro.BeginUpdate()
            ' Lo actualizamos
            EspectroDeComparacion.Lineas = EspMemo.Lineas
            EspectroDeComparacion.Nombre = Esp.Fecha.ToShortDateString
            EspectroDeComparacion.Path = Maquina.Nombre & "-" & Punto.Nombre
            EspectroDeComparacion.Tipo = MsgService.GetMsg("Base")
            VisEspectro.Actualizar()
            VisEspectro.EndUpdate()
        End If
        ' Setetamos que estamos en modo Comparacion con Referencia
        ComparandoConReferencia = True
        ' The reference mode becomes the only active comparison flag.
        ComparandoConPrimero = False
        ComparandoConMemorizado = False
    End Sub

    ''' <summary>
    ''' Toggles the overlay of the spectrum just before the current one. No flag marks this mode:
    ''' the Compare popup infers it when an overlay exists and no other flag is set, and that
    ''' inferred value is the Checked state read here.
    ''' </summary>
    Private Sub MI_CompAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CompAnterior.Click
        ' Si vale true , esta chequeada la opcion y por lo tanto hay que desactivar
        If MI_CompAnterior.Checked Then
            If Not EspectroDeComparacion Is Nothing Then
                VisEspectro.Espectros.Remove(EspectroDeComparacion)
                EspectroDeComparacion = Nothing
            End If
            Exit Sub
        End If

        ' Buscamos al espectro anterior
        Dim A As ArrayList, Esp As Espectro, EspMemo As EspectroMemo
        ' The search starts one second before the current spectrum's date, so the current spectrum
        ' itself is not returned as its own predecessor.
        A = AnalisisPresentacion.GetPreviusEspectros(Anl, CurrentEsp.Fecha.AddSeconds(-1), 1)
        If A.Count <= 0 Then Exit Sub ' Si no existe el espectro anterior salimos
        Esp = A(0)
        EspMemo = EspectroService.GetEspectroMemo(Esp, GetType(EspLayOut))
        If EspMemo Is Nothing Then Exit Sub
        'Verificamos que tenga lineas
        If EspMemo.Lineas.Length = 0 Then Exit Sub
        ' Si el espectro de comparacion es nulo lo creamos
        If EspectroDeComparacion Is Nothing Then
            ' Unlike the other comparisons, the variable name here comes from
            ' PuntoPresentacion.VariableToString.
            EspectroDeComparacion = New ClsEspectro(Esp.FrecuenciaMinima, EspectroService.GetRealFmax(Esp.FrecuenciaMaxima), EspMemo.Lineas, AnalisisPresentacion.GetVariableUnit(Variable), PuntoPresentacion.VariableToString(Variable), 1.3856415F)
            EspectroDeComparacion.Nombre = Esp.Fecha.ToShortDateString
            EspectroDeComparacion.DigitosSignificativos = 3
            EspectroDeComparacion.Path = Maquina.Nombre & "-" & Punto.Nombre
            EspectroDeComparacion.Tipo = MsgService.GetMsg("Anterior")
            VisEspectro.Espectros.Add(EspectroDeComparacion)
        Else
            VisEspectro.BeginUpdate()
            ' Lo actualizamos
            EspectroDeComparacion.Lineas = EspMemo.Lineas
            EspectroDeComparacion.Nombre = Esp.Fecha.ToShortDateString
            EspectroDeComparacion.Path = Maquina.Nombre & "-" & Punto.Nombre
            EspectroDeComparacion.Tipo = MsgService.GetMsg("Anterior")
            VisEspectro.EndUpdate()
        End If

        ' Setetamos que estamos comparando con el anterior
        ComparandoConReferencia = False
        ComparandoConPrimero = False
    End Sub

    ''' <summary>
    ''' After a Yes/No confirmation, stores the current spectrum's date as the analysis reference.
    ''' </summary>
    Private Sub MI_SetearReferencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_SetearReferencia.Click
        If MsgService.ShowMsg("PregEstablecerEspectroBase", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            AnalisisPresentacion.SetReferencia(Anl, CurrentEsp.Fecha)

        End If
    End Sub
    ''' <summary>
    ''' Toggles the overlay of the memorized spectrum, which may belong to a different machine or
    ''' point. A fresh clone of the memorized spectrum becomes the overlay each time, so changes to
    ''' the overlay do not touch the stored copy.
    ''' </summary>
    Private Sub MI_MostrarMemorizado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MostrarMemorizado.Click

        If ComparandoConMemorizado Then
            If Not EspectroDeComparacion Is Nothing Then
                VisEspectro.Espectros.Remove(EspectroDeComparacion)
                EspectroDeComparacion = Nothing
                ComparandoConReferencia = False
                ComparandoConPrimero = False
                ComparandoConMemorizado = False
            End If
            Exit Sub
        End If

        ' Le cargamos el nombre y el path al espectro memorizado
        EspectroMemorizado.Nombre = FechaMemorizado.ToString
        EspectroMemorizado.Path = MaquinaMemorizado.Nombre & "-" & PuntoMemorizado.Nombre
        ' El espectro de comparacion no existe
        If EspectroDeComparacion Is Nothing Then
            EspectroDeComparacion = EspectroMemorizado.Clone
            VisEspectro.Espectros.Add(EspectroDeComparacion)
        Else
            ' Lo actualizamos
            VisEspectro.BeginUpdate()
            ' Because the overlay is replaced by a new clone rather than refilled, the old object
            ' is removed and the new one added inside a single update.
            VisEspectro.Espectros.Remove(EspectroDeComparacion)
            EspectroDeComparacion = EspectroMemorizado.Clone
            VisEspectro.Espectros.Add(EspectroDeComparacion)
            VisEspectro.EndUpdate()
        End If
        ' Denotamos el estado de que se esta comparando con el equipo memorizado
        ComparandoConPrimero = False
        ComparandoConReferencia = False
        ComparandoConMemorizado = True
    End Sub

    ''' <summary>
    ''' Memorizes the current analysis and clones of the selected spectrum, point and machine taken
    ''' at click time. These feed MI_MostrarMemorizado, which can then compare across navigation.
    ''' </summary>
    Private Sub MI_Memorizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Memorizar.Click
        AnalisisMemorizado = Anl
        EspectroMemorizado = EspSeleccionado.Clone
        EspectroMemorizado.Tipo = MsgService.GetMsg("Memorizado")
        PuntoMemorizado = Punto.Clone
        MaquinaMemorizado = Maquina.Clone
        ' Only the short date string of the current spectrum is kept, and it is shown later as the
        ' overlay's name.
        FechaMemorizado = CurrentEsp.Fecha.ToShortDateString
    End Sub

    ''' <summary>
    ''' Every Compare item starts disabled, and items are enabled only when a spectrum is selected.
    ''' </summary>
    Private Sub MI_Comparar_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Comparar.Popup
        ' Verificamos si esta deshabilitado
        MI_CompPrimero.Enabled = False
        MI_CompRef.Enabled = False
        MI_SetearReferencia.Enabled = False
        MI_Memorizar.Enabled = False
        MI_MostrarMemorizado.Enabled = False
        MI_CompAnterior.Enabled = False
        If VisEspectro.EspectroSeleccionado Is Nothing Then Exit Sub

        MI_SetearReferencia.Enabled = True
        'Primero
        MI_CompRef.Enabled = Not AnalisisPresentacion.GetEspectroReferencia(Anl) Is Nothing
        MI_CompPrimero.Enabled = True
        MI_CompAnterior.Enabled = True

        ' The "previous" mode is shown as checked when an overlay exists and no other comparison
        ' flag is set.
        MI_CompAnterior.Checked = Not EspectroDeComparacion Is Nothing And Not ComparandoConPrimero And Not ComparandoConReferencia And Not ComparandoConMemorizado
        MI_CompPrimero.Checked = ComparandoConPrimero
        MI_CompRef.Checked = ComparandoConReferencia

        ' Memorizar
        MI_Memorizar.Enabled = True
        ' The memorized spectrum can be shown only when one exists and its analysis measures the
        ' same variable as the current one. AndAlso keeps AnalisisMemorizado.Variable from being
        ' read when nothing is memorized.
        MI_MostrarMemorizado.Enabled = Not AnalisisMemorizado Is Nothing AndAlso Not EspectroMemorizado Is Nothing AndAlso AnalisisMemorizado.Variable = Variable
        MI_MostrarMemorizado.Checked = MI_MostrarMemorizado.Enabled And ComparandoConMemorizado

    End Sub
#End Region

#Region "Herramientas"
    ''' <summary>
    ''' Third-octave analysis and export are enabled only when the spectrum panel is visible and a
    ''' spectrum is selected.
    ''' </summary>
    Private Sub MI_Herramientas_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Herramientas.Popup
        MI_TerciosDeOctava.Enabled = P_Espectro.Visible And (Not VisEspectro.EspectroSeleccionado Is Nothing)
        MI_Exportar.Enabled = P_Espectro.Visible And (Not VisEspectro.EspectroSeleccionado Is Nothing)
    End Sub

    ''' <summary>
    ''' Opens the third-octave form for the selected spectrum, passing the machine, point, variable
    ''' and date of the current spectrum.
    ''' </summary>
    Private Sub MI_TerciosDeOctava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_TerciosDeOctava.Click
        If EspSeleccionado Is Nothing Then Exit Sub
        FormTerciosdeOctavas.Mostrar(Me, EspSeleccionado, Maquina.Nombre, Punto.Nombre, Variable, CurrentEsp.Fecha)
    End Sub

#End Region

End Class
