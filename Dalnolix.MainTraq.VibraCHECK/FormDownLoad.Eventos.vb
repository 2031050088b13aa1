' Lets the user pick routes and machines from two trees and stage them in two list views for
' loading onto a VibraCHECK collector, then starts the transfer. Items move between trees and
' lists through the arrow buttons or drag and drop. Every add goes through AgregarRutaPack or
' AgregarMaquinaPack and every removal through SubRuta or SubMaquina, which keeps the shared
' counters (CRuta, CMaquinasDeRuta, CMaquinasSinRuta, CPuntos, CAnalisis, CDatos) and the two
' space tables in step with the lists. After each change ActualizarCambiosEnRutasYMaquinas tells
' the trees which ids are staged. While the collector is connected, it also turns the counters
' into percentages of the collector's capacity, shown on the load button. Connection events from
' VCKService are marshalled to the UI thread and enable or disable that button.
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.VibraCHECK.Service
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity

Partial Public Class FormDownLoad
    Inherits System.Windows.Forms.Form

#Region " Campos "

#Region " Contadores "

#End Region

#End Region

#Region " Eventos Formulario "

    ''' <summary>
    ''' Fills both trees, then subscribes to the connection events before calling Connect, so an
    ''' OnConnected raised by the connect attempt already reaches this form and enables the load
    ''' button.
    ''' </summary>
    Private Sub FormDownLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'Asignando Ayuda de sistema a los controles
        ToolTip.SetToolTip(B_Derecha, MsgService.GetMsg("AgregaMaquinaLista"))
        ToolTip.SetToolTip(B_Izquierda, MsgService.GetMsg("QuitaRutaMaquinaLista"))
        ToolTip.SetToolTip(B_AllIzquierda, MsgService.GetMsg("QuitaTodoLista"))

        '********************************************************
        'Eventos para arboles de Rutas y Maquinas
        Me.ArbolDeRutas.CargarArbol()
        Me.ArbolDeMaquinas.CargarArbol()

        '********************************************************
        'Eventos para iniciar ejecutar conexion como VibraCHECK

        VCKService.EventLock()
        AddHandler VCKService.OnConnected, AddressOf VCKService_OnConnected
        AddHandler VCKService.OnDisconnected, AddressOf VCKService_OnDisconnected
        VCKService.EventUnlock()

        VCKService.Connect()

    End Sub

    ''' <summary>
    ''' Unsubscribes first and only then disconnects, so any OnDisconnected that follows does not
    ''' reach this closed form through Me.Invoke.
    ''' </summary>
    Private Sub FormDownLoad_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        VCKService.EventLock()
        RemoveHandler VCKService.OnConnected, AddressOf VCKService_OnConnected
        RemoveHandler VCKService.OnDisconnected, AddressOf VCKService_OnDisconnected
        VCKService.EventUnlock()

        VCKService.DisConnect()

    End Sub

#End Region

#Region " Eventos Para Listview "
#Region " Drag Maquinas "
    ''' <summary>
    ''' Drags the selected machines as one MaquinaPack. DoDragDrop blocks until the drop ends, and
    ''' the items are uncounted and removed here only when the target reports Move. A cancelled
    ''' drop, or one onto a target that refuses, leaves the list and counters unchanged.
    ''' </summary>
    Private Sub LV_Maquina_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles LV_Maquina.ItemDrag

        Dim LV As ListViewItem
        Dim MaquinaPack As New MaquinaPack


        For Each LV In Me.LV_Maquina.SelectedItems
            MaquinaPack.AddMaquina(LV.Tag, "")
        Next

        If MaquinaPack.MaquinaNotEmpty = True Then

            ' LocalDrag makes this list's own DragEnter ignore the drag, so the pack cannot be
            ' dropped back onto the list it came from.
            LocalDrag = True
            If Me.DoDragDrop(MaquinaPack, DragDropEffects.Move) = DragDropEffects.Move Then

                For Each LV In Me.LV_Maquina.SelectedItems
                    SubMaquina(LV.Tag)
                    LV.Remove()
                Next

            End If

            LocalDrag = False

            ' Runs after any drag that carried at least one machine, whether it moved or not, so
            ' the trees and the usage figures stay current.
            ActualizarCambiosEnRutasYMaquinas()

        End If

    End Sub
    Private Sub LV_Maquina_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV_Maquina.DragEnter

        If LocalDrag Then Exit Sub

        ' Only a MaquinaPack is accepted; any other data leaves the effect at its default, so the
        ' drop is refused.
        If e.Data.GetDataPresent(GetType(MaquinaPack)) Then e.Effect = DragDropEffects.Move

    End Sub
    Private Sub LV_Maquina_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV_Maquina.DragDrop


        If e.Data.GetDataPresent(GetType(MaquinaPack)) Then

            Dim MP As MaquinaPack = CType(e.Data.GetData(GetType(MaquinaPack)), MaquinaPack)

            ' Adds and counts each machine of the pack. Setting Move afterwards is what the
            ' source's DoDragDrop returns, so the source then removes its own copy.
            AgregarMaquinaPack(MP)

            e.Effect = DragDropEffects.Move

        End If

    End Sub
#End Region
#Region " Drag Rutas "
    ''' <summary>
    ''' Same flow as the machine drag, using RutaPack, SubRuta and the route list.
    ''' </summary>
    Private Sub LV_Ruta_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles LV_Ruta.ItemDrag

        Dim LV As ListViewItem
        Dim RutaPack As New RutaPack

        For Each LV In Me.LV_Ruta.SelectedItems
            RutaPack.AddRuta(LV.Tag, "")
        Next

        If RutaPack.RutaNotEmpty = True Then

            LocalDrag = True
            If Me.DoDragDrop(RutaPack, DragDropEffects.Move) = DragDropEffects.Move Then

                For Each LV In Me.LV_Ruta.SelectedItems
                    SubRuta(LV.Tag)
                    LV.Remove()
                Next

            End If
            LocalDrag = False

            ActualizarCambiosEnRutasYMaquinas()

        End If
    End Sub

    Private Sub LV_Ruta_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV_Ruta.DragEnter

        If LocalDrag Then Exit Sub

        If e.Data.GetDataPresent(GetType(RutaPack)) Then e.Effect = DragDropEffects.Move

    End Sub
    Private Sub LV_Ruta_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV_Ruta.DragDrop


        If e.Data.GetDataPresent(GetType(RutaPack)) Then

            Dim RutaPack As RutaPack = CType(e.Data.GetData(GetType(RutaPack)), RutaPack)

            AgregarRutaPack(RutaPack)
            e.Effect = DragDropEffects.Move

        End If


    End Sub


#End Region
#End Region

#Region " Eventos Para MenuItem "
    ''' <summary>
    ''' Recomputed each time the View menu opens, so the check marks follow the trees' current
    ''' visibility.
    ''' </summary>
    Private Sub MI_Ver_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Ver.Popup

        Me.MI_ArbolMaquinas.Checked = Me.ArbolDeMaquinas.Visible
        Me.MI_ArbolRutas.Checked = Me.ArbolDeRutas.Visible

    End Sub

    ''' <summary>
    ''' Brings the tree forward by selecting its tab rather than by changing Visible.
    ''' </summary>
    Private Sub MI_ArbolMaquinas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ArbolMaquinas.Click

        Me.TC_Arboles.SelectedTab = Me.TP_Maquinas

    End Sub

    Private Sub MI_ArbolRutas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ArbolRutas.Click

        Me.TC_Arboles.SelectedTab = Me.TP_Rutas

    End Sub

    ''' <summary>
    ''' A right-click over an item stores its Ruta in SelectedRuta for the properties menu item and
    ''' opens the context menu at the cursor. A right-click on empty space opens nothing and keeps
    ''' the previous SelectedRuta.
    ''' </summary>
    Private Sub LV_Ruta_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Ruta.MouseUp

        If e.Button = MouseButtons.Right Then

            Dim item As ListViewItem = Me.LV_Ruta.GetItemAt(e.X, e.Y)

            If Not (item Is Nothing) Then

                Me.SelectedRuta = CType(item.Tag, MainTraq.Entity.Ruta)
                Me.CM_Ruta.Show(Me.LV_Ruta, New Point(e.X, e.Y))

            End If

        End If

    End Sub
    Private Sub MI_PropiedadesRuta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_PropiedadesRuta.Click

        ' Relies on SelectedRuta from the last right-click. The folder path is built with a
        ' backslash separator.
        Dim FRuta As New Dalnolix.MainTraq.Presentacion.Propiedades.FormRuta(Me.SelectedRuta, CarpetaPresentacion.GetPath(Me.SelectedRuta.Carpeta, "\"c), True)
        FRuta.ShowDialog()

    End Sub

    'LV_Maquina_MouseUp
    Private Sub LV_Maquina_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Maquina.MouseUp

        If e.Button = MouseButtons.Right Then

            Dim item As ListViewItem = Me.LV_Maquina.GetItemAt(e.X, e.Y)

            If Not (item Is Nothing) Then

                Me.SelectedMaquina = CType(Me.LV_Maquina.GetItemAt(e.X, e.Y).Tag, Dalnolix.MainTraq.Entity.Maquina)
                Me.CM_Maquina.Show(Me.LV_Maquina, New Point(e.X, e.Y))

            End If

        End If

    End Sub
    Private Sub MI_PropiedadesMaquina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_PropiedadesMaquina.Click

        Dim FMaquina As New Dalnolix.MainTraq.Presentacion.Propiedades.FormMaquina(Me.SelectedMaquina, True)
        ' The machine image is fetched separately by id and handed to the dialog before it is
        ' shown.
        FMaquina.Imagen = MaquinaService.GetImagenDeMaquina(Me.SelectedMaquina.IdMaquina)
        FMaquina.ShowDialog()

    End Sub

#End Region

#Region " Eventos Para Botones "
    Private Sub MI_Salir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Salir.Click

        Me.Close()

    End Sub

    Private Sub B_Cerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cerrar.Click

        Me.Close()

    End Sub

    Private Sub LV_Maquina_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Maquina.SelectedIndexChanged

        Me.B_Izquierda.Enabled = (Me.LV_Maquina.SelectedItems.Count > 0)
        ' SeleccionLVRuta records which list was touched last, and B_Izquierda acts on that list
        ' only.
        Me.SeleccionLVRuta = False

    End Sub

    Private Sub LV_Ruta_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Ruta.SelectedIndexChanged

        Me.B_Izquierda.Enabled = (Me.LV_Ruta.SelectedItems.Count > 0)
        Me.SeleccionLVRuta = True

    End Sub

    ''' <summary>
    ''' Sends the selection of the last-touched list back to its tree through RecibirPaquete, then
    ''' uncounts and removes those items. The button is disabled afterwards because the selection is
    ''' gone.
    ''' </summary>
    Private Sub B_Izquierda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Izquierda.Click

        Dim LV As ListViewItem, MaquinaPack As New MaquinaPack, RutaPack As New RutaPack

        If Me.SeleccionLVRuta Then

            For Each LV In Me.LV_Ruta.SelectedItems
                RutaPack.AddRuta(LV.Tag, "")
            Next

            If (RutaPack.RutaNotEmpty) Then

                Me.ArbolDeRutas.RecibirPaquete(RutaPack)

                For Each LV In Me.LV_Ruta.SelectedItems
                    SubRuta(LV.Tag)
                    LV.Remove()
                Next

                ActualizarCambiosEnRutasYMaquinas()

            End If

        Else

            For Each LV In Me.LV_Maquina.SelectedItems
                MaquinaPack.AddMaquina(LV.Tag, "")
            Next

            If MaquinaPack.MaquinaNotEmpty = True Then

                Me.ArbolDeMaquinas.RecibirPaquete(MaquinaPack)

                For Each LV In Me.LV_Maquina.SelectedItems
                    SubMaquina(LV.Tag)
                    LV.Remove()
                Next

                ActualizarCambiosEnRutasYMaquinas()

            End If

        End If

        Me.B_Izquierda.Enabled = False

    End Sub

    ''' <summary>
    ''' EnviarPaquete of the tree that last raised a selection event supplies the pack; the Agregar
    ''' methods ignore a Nothing pack. The button stays disabled until the next tree selection
    ''' enables it again.
    ''' </summary>
    Private Sub B_Derecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Derecha.Click

        If Me.SeleccionArbolRuta Then

            AgregarRutaPack(Me.ArbolDeRutas.EnviarPaquete)

        Else

            AgregarMaquinaPack(Me.ArbolDeMaquinas.EnviarPaquete)

        End If

        Me.Cursor = Cursors.Default
        Me.B_Derecha.Enabled = False


    End Sub

    ''' <summary>
    ''' Empties both lists regardless of selection, returning routes and machines to their trees and
    ''' uncounting each one. ActualizarCambiosEnRutasYMaquinas runs even when both lists were
    ''' already empty.
    ''' </summary>
    Private Sub B_AllIzquierda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AllIzquierda.Click

        Dim LV As ListViewItem, MaquinaPack As New MaquinaPack, RutaPack As New RutaPack

        For Each LV In Me.LV_Ruta.Items
            RutaPack.AddRuta(LV.Tag, "")
        Next

        If (RutaPack.RutaNotEmpty = True) Then

            Me.ArbolDeRutas.RecibirPaquete(RutaPack)

            For Each LV In Me.LV_Ruta.Items
                SubRuta(LV.Tag)
                LV.Remove()
            Next

        End If

        For Each LV In Me.LV_Maquina.Items
            MaquinaPack.AddMaquina(LV.Tag, "")
        Next

        If (MaquinaPack.MaquinaNotEmpty = True) Then

            Me.ArbolDeMaquinas.RecibirPaquete(MaquinaPack)

            For Each LV In Me.LV_Maquina.Items
                SubMaquina(LV.Tag)
                LV.Remove()
            Next

        End If

        ActualizarCambiosEnRutasYMaquinas()

    End Sub

#End Region

#Region " Eventos Arboles "
#Region " ArbolDeMaquinas "
    ''' <summary>
    ''' Folder and machine nodes can be sent to the list, but points and analyses cannot. Every
    ''' machine-tree event marks the machines tree as the source for B_Derecha.
    ''' </summary>
    Private Sub ArbolDeMaquinas_OnCarpetaSelected(ByVal Carpeta As MainTraq.Entity.CarpetaLiviana) Handles ArbolDeMaquinas.OnCarpetaSelected

        Me.B_Derecha.Enabled = True
        Me.SeleccionArbolRuta = False

    End Sub
    Private Sub ArbolDeMaquinas_OnPuntoSelected(ByVal Punto As MainTraq.Entity.PuntoLiviano) Handles ArbolDeMaquinas.OnPuntoSelected

        Me.B_Derecha.Enabled = False
        Me.SeleccionArbolRuta = False

    End Sub
    Private Sub ArbolDeMaquinas_OnMaquinaSelected(ByVal Maquina As MainTraq.Entity.MaquinaLiviana) Handles ArbolDeMaquinas.OnMaquinaSelected

        Me.B_Derecha.Enabled = True
        Me.SeleccionArbolRuta = False

    End Sub
    Private Sub ArbolDeMaquinas_OnAnalisisSelected(ByVal Analisis As MainTraq.Entity.Analisis) Handles ArbolDeMaquinas.OnAnalisisSelected

        Me.B_Derecha.Enabled = False
        Me.SeleccionArbolRuta = False

    End Sub

#End Region
#Region " ArbolDeRutas "
    ''' <summary>
    ''' Folders and routes in the route tree can both be sent; SeleccionArbolRuta makes B_Derecha
    ''' pull from this tree.
    ''' </summary>
    Private Sub ArbolDeRutas_OnCarpetaSelected(ByVal Carpeta As MainTraq.Entity.CarpetaLiviana) Handles ArbolDeRutas.OnCarpetaSelected

        Me.B_Derecha.Enabled = True
        Me.SeleccionArbolRuta = True

    End Sub
    Private Sub ArbolDeRutas_OnRutaSelected(ByVal Entity As MainTraq.Entity.Ruta) Handles ArbolDeRutas.OnRutaSelected

        Me.B_Derecha.Enabled = True
        Me.SeleccionArbolRuta = True

    End Sub
#End Region
#End Region


#Region " "
    ''' <summary>
    ''' Switching tabs disables B_Derecha until a node in the newly shown tree raises a selection
    ''' event.
    ''' </summary>
    Private Sub TC_Arboles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC_Arboles.SelectedIndexChanged

        Me.B_Derecha.Enabled = False

    End Sub

#End Region

    ''' <summary>
    ''' Builds one list row per machine with its name, the pack's folder and the point count from
    ''' the service's space lookup. The same MaquinaEspacio is passed to AddMaquina, so the row and
    ''' the counters come from one lookup.
    ''' </summary>
    Private Sub AgregarMaquinaPack(ByVal MP As MaquinaPack)

        If MP Is Nothing Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim [ME] As MaquinaService.MaquinaEspacio
        For Each M As Maquina In MP.GetMaquinas

            [ME] = MaquinaService.GetEspacioDeMaquina(M.IdMaquina)

            Dim LV As New ListViewItem("  " & M.Nombre)
            LV.ImageIndex = 0
            ' States outside these four keep the row's default state image.
            Select Case M.Estado
                Case Entity.Enu.Estado.Normal
                    LV.StateImageIndex = 3
                Case Entity.Enu.Estado.NoDefinido
                    LV.StateImageIndex = 5
                Case Entity.Enu.Estado.Alarma
                    LV.StateImageIndex = 2
                Case Entity.Enu.Estado.Peligro
                    LV.StateImageIndex = 1
            End Select

            LV.Tag = M
            LV.SubItems.Add(MP.Carpeta)
            LV.SubItems.Add([ME].CantidadDePuntos.ToString)
            ' LV.Tag holds the Maquina, and SubMaquina and the tree exclusion list read it back
            ' from there later.
            AddMaquina(LV.Tag, [ME])
            Me.LV_Maquina.Items.Add(LV)

        Next

        ActualizarCambiosEnRutasYMaquinas()
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds one row per route with folder, period, last and next inspection, machine count and
    ''' point count, then counts it through AddRuta.
    ''' </summary>
    Private Sub AgregarRutaPack(ByVal RP As RutaPack)

        If RP Is Nothing Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim RE As RutaService.RutaEspacio
        For Each R As Ruta In RP.GetRutas

            RE = RutaService.GetEspacioEnRuta(R.IdRuta)

            Dim LV As New ListViewItem("  " & R.Nombre)
            LV.SubItems.Add(RP.Carpeta)

            ' A period of 1 or less is shown as "--".
            If R.Periodo > 1 Then
                LV.SubItems.Add(R.Periodo.ToString)
            Else
                LV.SubItems.Add("--")
            End If


            ' Date.MinValue is shown as "--" instead of a date.
            If R.UltimaInspeccion <> Date.MinValue Then
                LV.SubItems.Add(R.UltimaInspeccion.ToShortDateString)
            Else
                LV.SubItems.Add("--")
            End If


            If R.ProximaInspeccion <> Date.MinValue Then
                LV.SubItems.Add(R.ProximaInspeccion.ToShortDateString)
            Else
                LV.SubItems.Add("--")
            End If

            LV.SubItems.Add(RE.CantidadDeMaquinas.ToString)

            LV.SubItems.Add(RE.CantidadDePuntos.ToString)

            Dim Proxima As Date = R.ProximaInspeccion
            ' Hoy is the last second of today, so a next inspection due at any time today does not
            ' compare as later. Proxima at 10:00 today gives a negative CompareTo and image 4,
            ' while Proxima tomorrow gives image 3. A MinValue date also gets image 4.
            Dim Hoy As New Date(Now.Year, Now.Month, Now.Day, 23, 59, 59)

            Select Case Proxima.CompareTo(Hoy)

                Case Is > 0
                    LV.ImageIndex = 3
                Case Else
                    LV.ImageIndex = 4

            End Select

            LV.Tag = R
            ' AddRuta receives the same RutaEspacio used for the row's counts.
            AddRuta(LV.Tag, RE)
            Me.LV_Ruta.Items.Add(LV)

        Next

        ActualizarCambiosEnRutasYMaquinas()
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Machines with no points are listed but neither counted nor entered in TablaEspacioMaquina. A
    ''' counted machine adds one to CMaquinasSinRuta, plus its points, analyses and data.
    ''' </summary>
    Private Sub AddMaquina(ByVal M As Maquina, ByVal Espacio As MaquinaService.MaquinaEspacio)

        If Espacio.CantidadDePuntos = 0 Then Exit Sub

        'Add
        Me.CMaquinasSinRuta += 1
        Me.CPuntos += Espacio.CantidadDePuntos
        Me.CAnalisis += Espacio.CantidadDeAnalisis
        Me.CDatos += Espacio.CantidadDeDatos

        ' The table keeps the exact figures added, so SubMaquina subtracts the same amounts later
        ' even if the service would now report different ones.
        Me.TablaEspacioMaquina.Add(M.IdMaquina, Espacio)

    End Sub
    ''' <summary>
    ''' Only machines found in the table are subtracted, so removing an uncounted zero-point machine
    ''' leaves every counter as it is.
    ''' </summary>
    Private Sub SubMaquina(ByVal M As Maquina)

        If TablaEspacioMaquina.Contains(M.IdMaquina) Then

            Dim Espacio As MaquinaService.MaquinaEspacio = CType(TablaEspacioMaquina(M.IdMaquina), MaquinaService.MaquinaEspacio)

            Me.CMaquinasSinRuta -= 1
            Me.CPuntos -= Espacio.CantidadDePuntos
            Me.CAnalisis -= Espacio.CantidadDeAnalisis
            Me.CDatos -= Espacio.CantidadDeDatos

            Me.TablaEspacioMaquina.Remove(M.IdMaquina)

        End If


    End Sub
    ''' <summary>
    ''' Same rule as AddMaquina: a route with zero points is listed but not counted. A counted route
    ''' adds one route and adds its machines to CMaquinasDeRuta, which is kept apart from machines
    ''' listed on their own.
    ''' </summary>
    Private Sub AddRuta(ByVal R As Ruta, ByVal Espacio As RutaService.RutaEspacio)

        If Espacio.CantidadDePuntos = 0 Then Exit Sub

        'Add

        Me.CRuta += 1
        Me.CMaquinasDeRuta += Espacio.CantidadDeMaquinas
        Me.CPuntos += Espacio.CantidadDePuntos
        Me.CAnalisis += Espacio.CantidadDeAnalisis
        Me.CDatos += Espacio.CantidadDeDatos

        Me.TablaEspacioRuta.Add(R.IdRuta, Espacio)

    End Sub
    ''' <summary>
    ''' Mirrors AddRuta, using the figures stored in TablaEspacioRuta.
    ''' </summary>
    Private Sub SubRuta(ByVal R As Ruta)

        If TablaEspacioRuta.Contains(R.IdRuta) Then

            Dim Espacio As RutaService.RutaEspacio = CType(TablaEspacioRuta(R.IdRuta), RutaService.RutaEspacio)

            Me.CRuta -= 1
            Me.CMaquinasDeRuta -= Espacio.CantidadDeMaquinas
            Me.CPuntos -= Espacio.CantidadDePuntos
            Me.CAnalisis -= Espacio.CantidadDeAnalisis
            Me.CDatos -= Espacio.CantidadDeDatos

            Me.TablaEspacioRuta.Remove(R.IdRuta)

        End If


    End Sub

    ''' <summary>
    ''' Passes the ids still in each list to the trees as RutasQuitadas and MaquinasQuitadas. Only
    ''' while connected does it compare the counters with the collector's limits.
    ''' </summary>
    Private Sub ActualizarCambiosEnRutasYMaquinas()

        Dim ARP As New ArrayList
        For Each LV As ListViewItem In Me.LV_Ruta.Items
            ARP.Add(CType(LV.Tag, MainTraq.Entity.Ruta).IdRuta)
        Next
        ArbolDeRutas.RutasQuitadas = ARP

        Dim ARM As New ArrayList
        For Each LV As ListViewItem In Me.LV_Maquina.Items
            ARM.Add(CType(LV.Tag, MainTraq.Entity.Maquina).IdMaquina)
        Next
        ArbolDeMaquinas.MaquinasQuitadas = ARM

        ' Counted machines listed without a route take up one extra route on the collector. For
        ' example, CRuta 2 with CMaquinasSinRuta 3 gives RutasTotal 3, and MaquinasTotal is
        ' CMaquinasDeRuta plus 3.
        Dim RutasTotal As Integer = CRuta
        Dim MaquinasTotal As Integer = CMaquinasDeRuta + CMaquinasSinRuta
        If CMaquinasSinRuta > 0 Then RutasTotal += 1

        '***************************************************************
        Dim PRutas, PMaquinas, PPuntos, PAnalisis, PDatos As Decimal
        Dim PUtilizado As Integer
        If VCKService.Conectado Then

            'Calculando Porcentajes...
            PUtilizado = 0
            PAnalisis = Decimal.Zero
            PDatos = Decimal.Zero
            PRutas = Decimal.Zero
            PPuntos = Decimal.Zero
            PMaquinas = Decimal.Zero

            ' Each figure is a percentage of the matching VCKService maximum; "/" divides as
            ' Double before CDec. With RutasTotal 3 and RutasMaxCant 10, PRutas is 30.
            PRutas = CDec((100 * RutasTotal) / VCKService.RutasMaxCant)
            PMaquinas = CDec((100 * MaquinasTotal) / VCKService.MaquinasMaxCant)
            PPuntos = CDec((100 * CPuntos) / VCKService.PuntosMaxCant)
            PAnalisis = CDec((100 * CAnalisis) / VCKService.AnalisisMaxCant)
            PDatos = CDec((100 * CDatos) / VCKService.DatosMaxCant)

            ' PUtilizado is the highest of the five percentages. Convert.ToInt32 rounds it to the
            ' nearest integer with ties going to the even value, so 42.5 shows as 42 and 43.5 as
            ' 44.
            PUtilizado = System.Convert.ToInt32(Math.Max(Math.Max(Math.Max(PRutas, PMaquinas), Math.Max(PPuntos, PAnalisis)), PDatos))

            'Seleccionar el mayor Analisis o Datos
            If PAnalisis > PDatos Then
                PDatos = PAnalisis
            End If

            ' Each limit above 100 percent appends its message, with a line break between
            ' messages, and sets ErrorEspacio.
            Me.TextoError = ""
            Me.ErrorEspacio = False
            If (PRutas > 100) Then
                Me.TextoError += MsgService.GetMsg("ErrorDemasiadasRutasParaCargar")
                Me.ErrorEspacio = True
            End If
            If (PMaquinas > 100) Then
                If Me.ErrorEspacio Then Me.TextoError += ControlChars.NewLine
                Me.TextoError += MsgService.GetMsg("ErrorDemasiadasMaquinasParaCargar")
                Me.ErrorEspacio = True
            End If
            If (PPuntos > 100) Then
                If Me.ErrorEspacio Then Me.TextoError += ControlChars.NewLine
                Me.TextoError += MsgService.GetMsg("ErrorDemasiadosPuntosParaCargar")
                Me.ErrorEspacio = True
            End If
            If (PDatos > 100) Then
                If Me.ErrorEspacio Then Me.TextoError += ControlChars.NewLine
                Me.TextoError += MsgService.GetMsg("ErrorDemasiadosAnalisisParaCargar")
                Me.ErrorEspacio = True
            End If

            ' The usage figure is shown only when something counted is staged.
            If (RutasTotal > 0) Then
                Me.B_CargarAEquipo.Text = MsgService.GetMsg("EnviarColectorDatos") & ControlChars.NewLine & "( " & MsgService.GetMsg("utilizado") & " : " & PUtilizado.ToString & "% )"
            Else
                Me.B_CargarAEquipo.Text = MsgService.GetMsg("EnviarColectorDatos")
            End If

            ' An empty string clears the error icon on the load button.
            If (Me.ErrorEspacio) Then
                Err_CargaVCK.SetError(B_CargarAEquipo, Me.TextoError)
            Else
                Err_CargaVCK.SetError(B_CargarAEquipo, "")
            End If

        End If

        '***************************************************************

    End Sub

    ''' <summary>
    ''' Invoke runs the handler on the form's UI thread and waits for it, so controls can be touched
    ''' when the service raises the event from another thread.
    ''' </summary>
    Private Sub VCKService_OnConnected()

        Me.Invoke(New DOnConnected(AddressOf VCKService_OnConnected_Event))

    End Sub

    ''' <summary>
    ''' Percentages are computed only while connected, so they are refreshed as soon as the
    ''' connection comes up.
    ''' </summary>
    Private Sub VCKService_OnConnected_Event()

        Me.B_CargarAEquipo.Enabled = True
        ActualizarCambiosEnRutasYMaquinas()

    End Sub

    Private Sub VCKService_OnDisconnected()

        Me.Invoke(New DOnDisconnected(AddressOf VCKService_OnDisconnected_Event))

    End Sub

    ''' <summary>
    ''' Resets the load button to its plain text with no error, because usage is not recomputed
    ''' while disconnected.
    ''' </summary>
    Private Sub VCKService_OnDisconnected_Event()

        Me.B_CargarAEquipo.Enabled = False
        Err_CargaVCK.SetError(B_CargarAEquipo, "")
        Me.B_CargarAEquipo.Text = MsgService.GetMsg("EnviarColectorDatos")

    End Sub

    ''' <summary>
    ''' The checks run in order, and any failure stops the load: connected, at least one row staged,
    ''' CargarVibraCHECK, VckDownLoadCheck, then the user's confirmation to erase the collector's
    ''' existing data. Only then is the progress form shown modally.
    ''' </summary>
    Private Sub B_Cargar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CargarAEquipo.Click

        If Not Dalnolix.VibraCHECK.Service.VCKService.Conectado Then
            MsgService.ShowMsg("ConectarColectoraPCSeleccionarComunicacion", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.LV_Ruta.Items.Count = 0 And Me.LV_Maquina.Items.Count = 0 Then
            MsgService.ShowMsg("ErrorIniciarCargaColectorNadaParaCargar", ControlChars.NewLine, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The sensor flags are copied from the service onto the form before CargarVibraCHECK runs.
        Me.SensorPrxEnable = Dalnolix.VibraCHECK.Service.VCKService.SensorPrxEnable
        Me.SensorCorrEnable = Dalnolix.VibraCHECK.Service.VCKService.SensorCorEnable

        If Not CargarVibraCHECK() Then Exit Sub

        If Not VckDownLoadCheck() Then Exit Sub

        'Preguntar si realmente desea eliminar los archivos existentes en el VCK
        If MsgService.ShowMsg("ColectorConDatosPregContinuarYBorrar", ControlChars.NewLine, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) <> MsgBoxResult.Yes Then Exit Sub

        Dim FDLP As New FormDownLoadProgress
        FDLP.ShowDialog()


    End Sub

End Class
