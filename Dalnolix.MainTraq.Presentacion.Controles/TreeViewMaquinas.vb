' Drives the right-click context menus of a tree of folders, machines, measurement points and
' analyses, shown in two tree views: TreeView and TV_Filtrado. The mouse-up handlers store the
' clicked node in one of the Selected*Nodo fields and open the menu that matches its type. Popup
' handlers then adjust which items are shown or enabled, based on SoloLecturaMaquinas and on
' whether TreeView is visible. Click handlers pass the stored node's entity to
' CarpetaPresentacion, MaquinaPresentacion, PuntoPresentacion or Informes, or raise an event.
' Every click handler depends on the mouse-up handler having set the matching Selected*Nodo field
' before the menu opened.
Imports MaxwellTreeView
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.ExpImport
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Data
Imports Dalnolix.Interface
Imports Dalnolix.Service
Imports Dalnolix.MainTraq.frmVisualizadores

Partial Public Class TreeViewMaquina
    Inherits CtrlMAINTraqBase

#Region "Handlers de eventos"
#Region "Menu Contextual General"
    ''' <summary>
    ''' The node, image and state-image mouse-up events share this logic, so a right click anywhere
    ''' on a node's row opens the same menu. Node types are tested in order, and a node that matches
    ''' none of them opens no menu. ContextMenu.Show treats the point as relative to the control
    ''' passed to it, which is why TreeView is given alongside the event coordinates.
    ''' </summary>
    Private Sub TreeView_OnNode(ByVal e As System.Windows.Forms.MouseEventArgs, _
            ByVal Nodo As System.Windows.Forms.TreeNode) Handles _
            TreeView.MouseUpOnNode, TreeView.MouseUpOnImage, _
            TreeView.MouseUpOnStateImage

        If e.Button = MouseButtons.Right Then
            ' Only the Selected field for the matched type is overwritten. The other Selected
            ' fields keep whatever node was right-clicked earlier.
            If TypeOf Nodo Is CarpetaNodo Then
                SelectedCarpetaNodo = DirectCast(Nodo, CarpetaNodo)
                CM_Carpeta.Show(TreeView, New Point(e.X, e.Y))
            ElseIf TypeOf Nodo Is MaquinaNodo Then
                SelectedMaquinaNodo = DirectCast(Nodo, MaquinaNodo)
                CM_Maquina.Show(TreeView, New Point(e.X, e.Y))
            ElseIf TypeOf Nodo Is PuntoNodo Then
                SelectedPuntoNodo = DirectCast(Nodo, PuntoNodo)

                ' The point's Tipo chooses between three menus. A point whose Tipo is not one of
                ' these three cases gets no menu.
                Select Case SelectedPuntoNodo.Punto.Tipo
                    Case Enu.TipoDePunto.Corriente
                        CM_PuntoCorr.Show(TreeView, New Point(e.X, e.Y))
                    Case Enu.TipoDePunto.Temperatura
                        CM_PuntoTemp.Show(TreeView, New Point(e.X, e.Y))
                    Case Enu.TipoDePunto.Vibracion
                        CM_PuntoVib.Show(TreeView, New Point(e.X, e.Y))
                End Select
            ElseIf TypeOf Nodo Is AnalisisNodo Then
                SelectedAnalisisNodo = DirectCast(Nodo, AnalisisNodo)

                CM_Analisis.Show(TreeView, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right click on empty space in TreeView opens the tree-level menu, which works on root
    ''' folders rather than on a stored node.
    ''' </summary>
    Private Sub TreeView_MouseUpNothing(ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles TreeView.MouseUpNothing
        If e.Button = MouseButtons.Right Then
            CM_Arbol.Show(TreeView, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the TreeView handler but has no CarpetaNodo branch, so right-clicking a folder node
    ''' in the filtered view opens nothing. The menus are shown relative to TV_Filtrado. The Popup
    ''' handlers test TreeView.Visible to hide structural editing items when the main tree is not
    ''' visible.
    ''' </summary>
    Private Sub TV_Filtrado_OnNode(ByVal e As System.Windows.Forms.MouseEventArgs, _
            ByVal Nodo As System.Windows.Forms.TreeNode) Handles _
            TV_Filtrado.MouseUpOnNode, TV_Filtrado.MouseUpOnImage, _
            TV_Filtrado.MouseUpOnStateImage

        If e.Button = MouseButtons.Right Then
            If TypeOf Nodo Is MaquinaNodo Then
                SelectedMaquinaNodo = DirectCast(Nodo, MaquinaNodo)
                CM_Maquina.Show(TV_Filtrado, New Point(e.X, e.Y))
            ElseIf TypeOf Nodo Is PuntoNodo Then
                SelectedPuntoNodo = DirectCast(Nodo, PuntoNodo)

                Select Case SelectedPuntoNodo.Punto.Tipo
                    Case Enu.TipoDePunto.Corriente
                        CM_PuntoCorr.Show(TV_Filtrado, New Point(e.X, e.Y))
                    Case Enu.TipoDePunto.Temperatura
                        CM_PuntoTemp.Show(TV_Filtrado, New Point(e.X, e.Y))
                    Case Enu.TipoDePunto.Vibracion
                        CM_PuntoVib.Show(TV_Filtrado, New Point(e.X, e.Y))
                End Select
            ElseIf TypeOf Nodo Is AnalisisNodo Then
                SelectedAnalisisNodo = DirectCast(Nodo, AnalisisNodo)
                CM_Analisis.Show(TV_Filtrado, New Point(e.X, e.Y))
            End If
        End If
    End Sub
#End Region
#Region "Menu Contextual de Arbol"
    Private Sub CM_Arbol_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles CM_Arbol.Popup
        ' Checked each time the menu opens, so the Paste item reflects what the clipboard holds at
        ' that moment; the check belongs to CarpetaPresentacion.
        MIArbol_Pegar.Enabled = CarpetaPresentacion.CanPasteCarpetaRaizFromClipBoard
    End Sub

    Private Sub MIArbol_NuevaCarpeta_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MIArbol_NuevaCarpeta.Click
        CarpetaPresentacion.NuevaCarpetaRaiz()
    End Sub

    Private Sub MIArbol_Colapsar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIArbol_Colapsar.Click
        TreeView.CollapseAll()
    End Sub

    Private Sub MIArbol_Pegar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MIArbol_Pegar.Click
        CarpetaPresentacion.PasteCarpetaRaizFromClipBoard()
    End Sub
#End Region
#Region "Menu Contextual Carpeta"
    Private Sub CM_Carpeta_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles CM_Carpeta.Popup
        ' Uses CanPasteFromClipboard, not the root-folder check used by the tree menu, because
        ' pasting here goes into the selected folder.
        MICarpeta_Pegar.Enabled = CarpetaPresentacion.CanPasteFromClipboard
    End Sub

    Private Sub MICarpetaM_NuevaCarpeta_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MICarpeta_NuevaCarpeta.Click
        ' Carpeta.Carpeta is the entity wrapped by the node's Carpeta object; it becomes the
        ' parent of the new folder.
        CarpetaPresentacion.NuevaCarpeta(SelectedCarpetaNodo.Carpeta.Carpeta)
    End Sub

    Private Sub MICarpetaM_NuevaMaquina_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MICarpeta_NuevaMaquina.Click
        CarpetaPresentacion.NuevaMaquina(SelectedCarpetaNodo.Carpeta.Carpeta)
    End Sub

    Private Sub MICarpetaM_CambiarNombre_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MICarpeta_CambiarNombre.Click
        ' Renaming uses in-place label editing on the node rather than a dialog.
        SelectedCarpetaNodo.BeginEdit()
    End Sub

    Private Sub MICarpetaM_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MICarpeta_Eliminar.Click
        ' The delete item calls Cortar and passes the folder's display name along with the entity.
        CarpetaPresentacion.Cortar(SelectedCarpetaNodo.Carpeta.Carpeta, _
        SelectedCarpetaNodo.Carpeta.Nombre)
    End Sub

    Private Sub MICarpeta_Copiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MICarpeta_Copiar.Click
        CarpetaPresentacion.CopyToClipBoard(SelectedCarpetaNodo.Carpeta.Carpeta)
    End Sub

    Private Sub MICarpeta_Pegar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MICarpeta_Pegar.Click
        CarpetaPresentacion.PasteFromClipBoard(SelectedCarpetaNodo.Carpeta.Carpeta)
    End Sub

    Private Sub MICarpeta_ExportarMaquinas_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MICarpeta_ExportarMaquinas.Click
        ' The export form receives the folder name in its constructor and the folder entity before
        ' ShowDialog. A form shown modally is not disposed when it closes, so it is disposed
        ' explicitly afterwards.
        Dim expor As New Exportacion(SelectedCarpetaNodo.Carpeta.Nombre)
        expor.Carpeta = SelectedCarpetaNodo.Carpeta.Carpeta
        expor.ShowDialog()
        expor.Dispose()

    End Sub

    Private Sub MICarpeta_ImportarMaquinas_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MICarpeta_ImportarMaquinas.Click
        Dim impor As New Importacion
        Dim resultado As Boolean
        ' The tree is refreshed only when Importar returns True. BeginUpdate and EndUpdate stop
        ' repainting while the folder's machine children are rebuilt.
        resultado = impor.Importar(SelectedCarpetaNodo.Carpeta.Carpeta)

        If resultado = True Then
            TreeView.BeginUpdate()
            SelectedCarpetaNodo.ActualizarMaquinas()
            TreeView.EndUpdate()
        End If

    End Sub

    Private Sub MICarpetaM_UltimasMedicionesTodas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MICarpetaM_UltimasMedicionesTodas.Click
        Dim GuardarUlt As New SaveFileDialog
        GuardarUlt.DefaultExt = "txt"
        GuardarUlt.Filter = MsgService.GetMsg("FiltroTxt")
        GuardarUlt.AddExtension = True
        GuardarUlt.RestoreDirectory = True
        GuardarUlt.FileName = CarpetaPresentacion.GetPath(SelectedCarpetaNodo.Carpeta.Carpeta, "@"c) + ".txt"

        ' The start and finish events are raised only when the user confirms the dialog, and they
        ' surround the write so listeners can show progress. This handler passes False where the
        ' alarm variant below passes True; that flag is the only difference between the two.
        ' Values are tab-separated.
        If GuardarUlt.ShowDialog = DialogResult.OK Then
            RaiseEvent OnGuardandoUltimasMediciones()
            CarpetaPresentacion.GuardarEnArchivoUltimasMediciones( _
                SelectedCarpetaNodo.Carpeta.Carpeta, GuardarUlt.FileName, _
                False, ControlChars.Tab)
            RaiseEvent OnFinishGuardandoUltimasMediciones()
        End If
    End Sub

    Private Sub MICarpetaM_UltimasMedicionesAlarma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MICarpetaM_UltimasMedicionesAlarma.Click
        Dim GuardarUlt As New SaveFileDialog
        GuardarUlt.DefaultExt = "txt"
        GuardarUlt.Filter = MsgService.GetMsg("FiltroTxt")
        GuardarUlt.AddExtension = True
        GuardarUlt.RestoreDirectory = True
        GuardarUlt.FileName = CarpetaPresentacion.GetPath(SelectedCarpetaNodo.Carpeta.Carpeta, "@"c) + ".txt"

        If GuardarUlt.ShowDialog = DialogResult.OK Then
            RaiseEvent OnGuardandoUltimasMediciones()
            ' True here is the only difference from the handler above, which passes False for the
            ' same argument.
            CarpetaPresentacion.GuardarEnArchivoUltimasMediciones( _
                SelectedCarpetaNodo.Carpeta.Carpeta, GuardarUlt.FileName, _
                True, ControlChars.Tab)
            RaiseEvent OnFinishGuardandoUltimasMediciones()
        End If
    End Sub
#End Region
#Region "Menu Contextual Maquina"
    ''' <summary>
    ''' Visibility is recomputed every time the menu opens, which puts the items into three groups.
    ''' Structural edits such as new, copy, paste, delete and rename need both write access and a
    ''' visible TreeView. Data actions such as diagnose, maintenance, evaluate, alarms and delete
    ''' data need only write access. Measurements, export, print and properties are always shown.
    ''' For example, with write access and the filtered view active (TreeView hidden), Nuevo is
    ''' hidden but Diagnosticar is shown.
    ''' </summary>
    Private Sub CM_Maquina_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Maquina.Popup
        ' Enabled is set even when the Paste item ends up hidden by the visibility rules below.
        MIMaquina_Pegar.Enabled = MaquinaPresentacion.CanPasteFromClipboard
        Dim editar As Boolean = Not SoloLecturaMaquinas

        MIMaquina_Nuevo.Visible = editar And TreeView.Visible
        MIMaquina_Diagnosticar.Visible = editar
        MIMaquina_NuevoMant.Visible = editar
        MIMaquina_Evaluar.Visible = editar
        MIMaquina_AlarmasYMascaras.Visible = editar
        MIMaquina_UltimasMediciones.Visible = True
        MIMaquina_CopiarMediciones.Visible = True
        MIMaquina_Exportar.Visible = True
        MIMaquina_Imprimir.Visible = True

        MIMaquina_Copiar.Visible = editar And TreeView.Visible
        MIMaquina_Pegar.Visible = editar And TreeView.Visible
        MIMaquina_Eliminar.Visible = editar And TreeView.Visible
        MIMaquina_CambiarNombre.Visible = editar And TreeView.Visible
        MIMaquina_EliminarDatos.Visible = editar
        MIMaquina_Propiedades.Visible = True

        ' Separators follow the group they divide, so that hidden groups do not leave doubled
        ' separators behind; Separador1 copies the Nuevo item's visibility.
        MIMaquina_Separador1.Visible = MIMaquina_Nuevo.Visible
        MIMaquina_Separador2.Visible = editar
        MIMaquina_Separador3.Visible = editar
        MIMaquina_Separador4.Visible = True
        MIMaquina_Separador5.Visible = editar And TreeView.Visible
        MIMaquina_Separador6.Visible = editar

    End Sub

    Private Sub MIMaquina_NuevoPuntoCor_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIMaquina_NuevoPuntoCor.Click
        MaquinaPresentacion.NuevoPuntoDeCorriente(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_Diag_SinObs_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MI_Diag_SinObs.Click
        ' The three diagnosis handlers differ only in the Enu.DiagnosticoDeMaquina value they
        ' pass.
        MaquinaPresentacion.Diagnosticar(SelectedMaquinaNodo.Maquina.Maquina, _
            Enu.DiagnosticoDeMaquina.Normal)
    End Sub

    Private Sub MI_Diag_ConObs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MI_Diag_ConObs.Click
        MaquinaPresentacion.Diagnosticar(SelectedMaquinaNodo.Maquina.Maquina, _
            Enu.DiagnosticoDeMaquina.Observada)
    End Sub

    Private Sub MI_Diag_MaquinaParada_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MI_Diag_MaquinaParada.Click
        MaquinaPresentacion.Diagnosticar(SelectedMaquinaNodo.Maquina.Maquina, _
            Enu.DiagnosticoDeMaquina.Parada)
    End Sub

    Private Sub MIMaquina_NuevoMant_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIMaquina_NuevoMant.Click
        MaquinaPresentacion.NuevoMantenimiento(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_NuevoPuntoVib_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIMaquina_NuevoPuntoVib.Click
        MaquinaPresentacion.NuevoPuntoVibracion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_NPTemperatura_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MaquinaPresentacion.NuevoPuntoDeTemperatura(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_NPCorriente_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MaquinaPresentacion.NuevoPuntoDeCorriente(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_CambiarNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_CambiarNombre.Click
        SelectedMaquinaNodo.BeginEdit()
    End Sub

    Private Sub MIMaquina_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MIMaquina_Eliminar.Click
        ' The delete item calls Cortar with both the machine entity and its display name.
        MaquinaPresentacion.Cortar(SelectedMaquinaNodo.Maquina.Maquina, SelectedMaquinaNodo.Maquina.Nombre)
    End Sub

    Private Sub MIMaquina_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_Propiedades.Click
        ' SoloLecturaMaquinas is passed on so the properties view can open in read-only mode. This
        ' is why Propiedades stays visible without write access.
        MaquinaPresentacion.ShowProperty(SelectedMaquinaNodo.Maquina.Maquina, SoloLecturaMaquinas)
    End Sub

    Private Sub MIMaquina_Pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_Pegar.Click
        ' Paste receives both the selected machine and the folder that contains it.
        MaquinaPresentacion.PasteFromClipBoard(SelectedMaquinaNodo.Maquina.Maquina, SelectedMaquinaNodo.Maquina.Carpeta)
    End Sub

    Private Sub MIMaquina_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_Copiar.Click
        MaquinaPresentacion.CopyToClipBoard(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_UltimasMediciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MIMaquina_UltimasMediciones.Click
        Dim GuardarUlt As New SaveFileDialog
        GuardarUlt.DefaultExt = "txt"
        GuardarUlt.Filter = MsgService.GetMsg("FiltroTxt")
        GuardarUlt.AddExtension = True
        GuardarUlt.RestoreDirectory = True
        ' Builds the file name the same way as the folder variant but uses
        ' MaquinaPresentacion.GetPath. The machine save call takes no Boolean filter argument.
        GuardarUlt.FileName = MaquinaPresentacion.GetPath(SelectedMaquinaNodo.Maquina.Maquina, "@"c) + ".txt"

        If GuardarUlt.ShowDialog = DialogResult.OK Then
            RaiseEvent OnGuardandoUltimasMediciones()
            MaquinaPresentacion.GuardarEnArchivoUltimasMediciones(SelectedMaquinaNodo.Maquina.Maquina, GuardarUlt.FileName, ControlChars.Tab)
            RaiseEvent OnFinishGuardandoUltimasMediciones()
        End If
    End Sub

    Private Sub MIMaquina_CopiarMediciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_CopiarMediciones.Click
        MaquinaPresentacion.CopiarUltimasMediciones(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_Exportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MIMaquina_Exportar.Click
        ' The same export form is used for folders, but here the Maquina property is set instead
        ' of Carpeta before the form is shown.
        Dim expor As New Exportacion(SelectedMaquinaNodo.Maquina.Nombre)
        expor.Maquina = SelectedMaquinaNodo.Maquina.Maquina
        expor.ShowDialog()
        expor.Dispose()


    End Sub

    Private Sub MIMaquina_Evaluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_Evaluar.Click
        MaquinaPresentacion.Evaluar(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_Ocultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TV_Filtrado.Nodes.Remove(SelectedMaquinaNodo)
        SelectedMaquinaNodo.Dispose()
    End Sub

    Private Sub MIMaquina_ConfigMascarasAcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ConfigMascarasAcel.Click
        ' The mask handlers differ only in the Enu.Variable value passed to GenerarMascara.
        MaquinaPresentacion.GenerarMascara(SelectedMaquinaNodo.Maquina.Maquina, Enu.Variable.Aceleracion)
    End Sub

    Private Sub MIMaquina_ConfigMascarasVel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ConfigMascarasVel.Click
        MaquinaPresentacion.GenerarMascara(SelectedMaquinaNodo.Maquina.Maquina, Enu.Variable.Velocidad)
    End Sub

    Private Sub MIMaquina_ConfigMascarasEnvol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ConfigMascarasEnvol.Click
        MaquinaPresentacion.GenerarMascara(SelectedMaquinaNodo.Maquina.Maquina, Enu.Variable.Envolvente)
    End Sub

    Private Sub MIMaquina_ConfigMascarasDesp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ConfigMascarasDesp.Click
        MaquinaPresentacion.GenerarMascara(SelectedMaquinaNodo.Maquina.Maquina, Enu.Variable.Desplazamiento)
    End Sub

    ''' <summary>
    ''' Although its name mentions Desp, this handler is wired to MIMaquina_ConfigMascarasCorr and
    ''' passes Enu.Variable.Corriente.
    ''' </summary>
    Private Sub MIMaquina_CorrMascarasDesp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ConfigMascarasCorr.Click
        MaquinaPresentacion.GenerarMascara(SelectedMaquinaNodo.Maquina.Maquina, Enu.Variable.Corriente)
    End Sub

    Private Sub MIMaquina_ConfigurarAlarmasYMascaras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ConfigurarAlarmasYMascaras.Click
        MaquinaPresentacion.ConfigurarTodasLasAlarmas(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarAce_Confi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarAce_Confi.Click
        ' Each alarm item maps to its own MaquinaPresentacion method. The method is chosen by
        ' variable and by source: configuration, last measurement, or, for velocity, the Iso
        ' variant.
        MaquinaPresentacion.ConfigurarAlarmasAceleracionConConfiguracion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarAce_UltiMedi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarAce_UltiMedi.Click
        MaquinaPresentacion.ConfigurarAlarmasAceleracionConMedicion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarVelo_Iso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarVelo_Iso.Click
        MaquinaPresentacion.ConfigurarAlarmasVelocidadConIso(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarVelo_UltiMedi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarVelo_UltiMedi.Click
        MaquinaPresentacion.ConfigurarAlarmasVelocidadConMedicion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarEnv_Confi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarEnv_Confi.Click
        MaquinaPresentacion.ConfigurarAlarmasEnvolventeConConfiguracion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarEnv_UltiMed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarEnv_UltiMed.Click
        MaquinaPresentacion.ConfigurarAlarmasEnvolventeConMedicion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarDesp_UltiMed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarDesp_UltiMed.Click
        MaquinaPresentacion.ConfigurarAlarmasDesplazamientoConMedicion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MI_AlarCorr_UltiMed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AlarCorr_UltiMed.Click
        MaquinaPresentacion.ConfigurarAlarmasCorrienteConMedicion(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_ImprimirMed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ImprimirMed.Click
        ' Each print item passes the selected machine entity to a different Informes method.
        Informes.ImprimirMediciones(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_ImprimirDiagMaq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ImprimirDiagMaq.Click
        Informes.ImprimirDiagramaDeMaquina(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_ImprimirEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ImprimirEst.Click
        Informes.ImprimirEstadoVibratorio(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_ImprimirTend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ImprimirTend.Click
        Informes.ImprimirTendencias(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_ImprimirEsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ImprimirEsp.Click
        Informes.ImprimirEspectros(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_ImprimirDiag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ImprimirDiag.Click
        Informes.ImprimirDiagnosticos(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_ImprimirMant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_ImprimirMant.Click
        Informes.ImprimirMantenimientos(SelectedMaquinaNodo.Maquina.Maquina)
    End Sub

    Private Sub MIMaquina_EliminarDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMaquina_EliminarDatos.Click
        ' Deleting data receives the machine's display name along with the entity.
        MaquinaPresentacion.EliminarMediciones(SelectedMaquinaNodo.Maquina.Maquina, SelectedMaquinaNodo.Maquina.Nombre)
    End Sub
#End Region
#Region "Menu contextual Punto Temperatura"
    Private Sub MIPuntoTemp_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoTemp_Copiar.Click
        ' Copy receives the inner entity Punto.Punto, while Cortar and EliminarMediciones receive
        ' the node's Punto wrapper itself.
        PuntoPresentacion.CopyToClipBoard(SelectedPuntoNodo.Punto.Punto)
    End Sub

    Private Sub MIPuntoTemp_CambiarNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoTemp_CambiarNombre.Click
        SelectedPuntoNodo.BeginEdit()
    End Sub

    Private Sub MIPuntoTemp_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoTemp_Eliminar.Click
        PuntoPresentacion.Cortar(SelectedPuntoNodo.Punto)
    End Sub

    Private Sub MIPuntoTemp_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoTemp_Propiedades.Click
        ' The read-only flag is passed on so the properties view can respect SoloLecturaMaquinas.
        PuntoPresentacion.ShowProperty(SelectedPuntoNodo.Punto.Punto, SoloLecturaMaquinas)
    End Sub
#End Region
#Region "Menu contextual Punto Corriente"
    ''' <summary>
    ''' Follows the machine menu's pattern. Structural items need write access and a visible
    ''' TreeView, and BorrarMediciones needs only write access. CopiarMediciones and Propiedades are
    ''' re-enabled each time the menu opens rather than having their visibility changed.
    ''' </summary>
    Private Sub CM_PuntoCorr_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_PuntoCorr.Popup
        Dim editar As Boolean = Not SoloLecturaMaquinas

        MIPuntoCorr_Nuevo.Visible = editar And TreeView.Visible
        MIPuntoCorr_Copiar.Visible = editar And TreeView.Visible
        MIPuntoCorr_Pegar.Visible = editar And TreeView.Visible
        MIPuntoCorr_CambiarNombre.Visible = editar And TreeView.Visible
        MIPuntoCorr_Eliminar.Visible = editar And TreeView.Visible
        ' The paste check receives the point's wrapper, so whether pasting is allowed can depend
        ' on the selected point.
        MIPuntoCorr_Pegar.Enabled = PuntoPresentacion.CanPasteFromClipBoard(SelectedPuntoNodo.Punto)
        MIPuntoCorr_CopiarMediciones.Enabled = True
        MIPuntoCorr_BorrarMediciones.Visible = editar
        MIPuntoCorr_Propiedades.Enabled = True

        MIPuntoCorr_Separador1.Visible = editar And TreeView.Visible
        MIPuntoCorr_Separador2.Visible = editar And TreeView.Visible
        MIPuntoCorr_Separador3.Visible = True
        MIPuntoCorr_Separador4.Visible = True
    End Sub

    Private Sub MIPuntoCorr_Copiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIPuntoCorr_Copiar.Click
        PuntoPresentacion.CopyToClipBoard(SelectedPuntoNodo.Punto.Punto)
    End Sub

    Private Sub MIPuntoCorr_CambiarNombre_Click(ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles MIPuntoCorr_CambiarNombre.Click
        SelectedPuntoNodo.BeginEdit()
    End Sub

    Private Sub MIPuntoCorr_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIPuntoCorr_Eliminar.Click
        PuntoPresentacion.Cortar(SelectedPuntoNodo.Punto)
    End Sub

    Private Sub MIPuntoCorr_Propiedades_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIPuntoCorr_Propiedades.Click
        PuntoPresentacion.ShowProperty(SelectedPuntoNodo.Punto.Punto, SoloLecturaMaquinas)
    End Sub

    Private Sub MIPuntoCorr_Esp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIPuntoCorr_Esp.Click
        ' The point's Tipo is passed along with the entity; the vibration menu calls the same
        ' NuevoEspectro method.
        PuntoPresentacion.NuevoEspectro(SelectedPuntoNodo.Punto.Punto, _
            SelectedPuntoNodo.Punto.Tipo)
    End Sub

    Private Sub MIPuntoCorr_Fdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MIPuntoCorr_Fdo.Click
        PuntoPresentacion.NuevaFormaDeOnda(SelectedPuntoNodo.Punto.Punto, _
            SelectedPuntoNodo.Punto.Tipo)
    End Sub

    Private Sub MIPuntoCorr_Pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoCorr_Pegar.Click
        ' The parent is checked for Nothing first. DirectCast then assumes that a point's parent
        ' is a MaquinaNodo and throws InvalidCastException if it is not. The parent machine's
        ' folder and machine are passed together with the selected point.
        If SelectedPuntoNodo.Parent IsNot Nothing Then
            Dim parent As MaquinaNodo = DirectCast(SelectedPuntoNodo.Parent, MaquinaNodo)
            PuntoPresentacion.PasteFromClipBoard(parent.Maquina.Carpeta, parent.Maquina.Maquina, SelectedPuntoNodo.Punto.Punto)
        End If
    End Sub

    Private Sub MIPuntoCorr_BorrarMediciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoCorr_BorrarMediciones.Click
        ' Receives the point wrapper rather than the inner entity.
        PuntoPresentacion.EliminarMediciones(SelectedPuntoNodo.Punto)
    End Sub

    Private Sub MIPuntoCorr_VerTendencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoCorr_VerTendencias.Click
        ' The control does not open trends itself; it raises OnAbrirTendencias with the point
        ' wrapper so that a listener can do it.
        RaiseEvent OnAbrirTendencias(SelectedPuntoNodo.Punto)
    End Sub

    Private Sub MIPuntoCorr_CopiarMediciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoCorr_CopiarMediciones.Click
        ' Copying works at machine level: the point's Maquina is passed to a MaquinaPresentacion
        ' method specific to current measurements.
        MaquinaPresentacion.CopiarUltimasMedicionesCorriente(SelectedPuntoNodo.Punto.Maquina)
    End Sub
#End Region
#Region "Menu Contextual de Punto Vibracion"
    Private Sub CM_PuntoVib_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_PuntoVib.Popup
        Dim editar As Boolean = Not SoloLecturaMaquinas

        ' The paste check runs before visibility is set, using the same wrapper-based test as the
        ' current menu. Unlike that menu, no item here has its Enabled state reset.
        MIPuntoVib_Pegar.Enabled = PuntoPresentacion.CanPasteFromClipBoard(SelectedPuntoNodo.Punto)

        MIPuntoVib_Nuevo.Visible = editar And TreeView.Visible
        MIPuntoVib_Copiar.Visible = editar And TreeView.Visible
        MIPuntoVib_Pegar.Visible = editar And TreeView.Visible
        MIPuntoVib_CambiarNombre.Visible = editar And TreeView.Visible
        MIPuntoVib_Eliminar.Visible = editar And TreeView.Visible
        MIPuntoVib_BorrarMediciones.Visible = editar

        MIPuntoVib_Separador1.Visible = editar And TreeView.Visible
        MIPuntoVib_Separador2.Visible = editar And TreeView.Visible
        MIPuntoVib_Separador3.Visible = True
        MIPuntoVib_Separador4.Visible = True
    End Sub

    Private Sub MIPuntoVib_NAEsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_NAEsp.Click
        ' Shares NuevoEspectro with the current menu; the passed Tipo tells the two point kinds
        ' apart.
        PuntoPresentacion.NuevoEspectro(SelectedPuntoNodo.Punto.Punto, SelectedPuntoNodo.Punto.Tipo)
    End Sub

    Private Sub MIPuntoVib_NAFdo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_NAFdo.Click
        PuntoPresentacion.NuevaFormaDeOnda(SelectedPuntoNodo.Punto.Punto, SelectedPuntoNodo.Punto.Tipo)
    End Sub

    Private Sub MIPuntoVib_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_Copiar.Click
        PuntoPresentacion.CopyToClipBoard(SelectedPuntoNodo.Punto.Punto)
    End Sub

    Private Sub MIPuntoVib_Pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_Pegar.Click
        ' Uses the same parent guard and MaquinaNodo cast as the current-point paste.
        If SelectedPuntoNodo.Parent IsNot Nothing Then
            Dim parent As MaquinaNodo = DirectCast(SelectedPuntoNodo.Parent, MaquinaNodo)
            PuntoPresentacion.PasteFromClipBoard(parent.Maquina.Carpeta, parent.Maquina.Maquina, SelectedPuntoNodo.Punto.Punto)
        End If
    End Sub

    Private Sub MIPuntoVib_CambiarNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_CambiarNombre.Click
        SelectedPuntoNodo.BeginEdit()
    End Sub

    Private Sub MIPuntoVib_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_Eliminar.Click
        PuntoPresentacion.Cortar(SelectedPuntoNodo.Punto)
    End Sub

    Private Sub MIPuntoVib_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_Propiedades.Click
        PuntoPresentacion.ShowProperty(SelectedPuntoNodo.Punto.Punto, SoloLecturaMaquinas)
    End Sub

    Private Sub MIPuntoVib_BorrarMediciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_BorrarMediciones.Click
        PuntoPresentacion.EliminarMediciones(SelectedPuntoNodo.Punto)
    End Sub

    Private Sub MIPuntoVib_VerTendencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIPuntoVib_VerTendencias.Click
        ' Raises the same event as the current menu, so one listener serves both point types.
        RaiseEvent OnAbrirTendencias(SelectedPuntoNodo.Punto)
    End Sub

#End Region
#End Region

End Class
