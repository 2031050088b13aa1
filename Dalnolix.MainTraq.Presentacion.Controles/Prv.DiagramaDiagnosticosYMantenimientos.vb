' Handles the machine part of the Prv control: the machine picture with its draggable point
' buttons, the diagnostic and maintenance lists, and the vibration-state table. SetImagen fits
' PB_Maquina inside P_Maquina while keeping the image's aspect ratio, then SetPuntos creates one
' PuntoBoton per point of MaquinaActual. Each button's Posicion is kept as a fraction of the
' picture size, so the resize and drag handlers can place buttons and store their new spots. The
' list handlers pass menu actions to the presentation helpers and react to service events by
' adding, updating or removing rows and showing or hiding their tab pages. The vibration region
' groups measurements by point number per variable, fills CB_Vib with the variables that have
' data, and shows the chosen table in EstVib or the global-values list.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MAINTraq.Fallas.Entity
Imports Dalnolix.MAINTraq.Fallas.Service
Imports Dalnolix.EstadoVibratorio

Partial Public Class Prv
    Inherits System.Windows.Forms.UserControl

#Region " Diagramas de Maquinas en PB_Maquina "

    Private Sub SetImagen(ByVal Img As Image)

        ' Detaches the drag handlers that GetPuntoButton attached, before the old buttons are
        ' thrown away.
        Dim BtnP As PuntoBoton
        For Each BtnP In PB_Maquina.Controls
            RemoveHandler BtnP.MouseDown, AddressOf ButtonPoint_MouseDown
            RemoveHandler BtnP.MouseMove, AddressOf ButtonPoint_MouseMove
            RemoveHandler BtnP.MouseUp, AddressOf ButtonPoint_MouseUp
        Next

        ' The controls are copied to an array first because disposing a child control removes it
        ' from its parent's Controls, so disposing while walking the live collection would skip
        ' items.
        Dim Botones(PB_Maquina.Controls.Count - 1) As Control
        PB_Maquina.Controls.CopyTo(Botones, 0)
        PB_Maquina.Controls.Clear()
        For Each Btn As Control In Botones
            Btn.Dispose()
        Next
        PB_Maquina.Image = Img
        ' With no image the picture stays empty and no point buttons are created.
        If Img Is Nothing Then Exit Sub
        ' Both scales compare the image with the panel minus a 20-pixel margin, and the larger
        ' scale decides the fit. Example: image 800x400 in a 420x320 panel gives 800/400 = 2 and
        ' 400/300 = 1.33, so the picture becomes 400 wide and 400/2 = 200 high.
        Dim imgWScale As Single = CType(Img.Width / (P_Maquina.Width - 20), Single)
        Dim imgHScale As Single = CType(Img.Height / (P_Maquina.Height - 20), Single)

        If imgWScale > imgHScale Then
            PB_Maquina.Width = P_Maquina.Width - 20
            PB_Maquina.Height = CType(Img.Height / imgWScale, Single)
        Else
            PB_Maquina.Width = CType(Img.Width / imgHScale, Single)
            PB_Maquina.Height = P_Maquina.Height - 20
        End If

        ' Centres the picture in the panel, shifted 2 pixels up and left. For the 400x200 example
        ' in a 420x320 panel this gives (8, 58).
        PB_Maquina.Location = New Point( _
            (P_Maquina.Width - PB_Maquina.Width) / 2 - 2, _
            (P_Maquina.Height - PB_Maquina.Height) / 2 - 2)

        SetPuntos()
    End Sub

    Private Sub SetPuntos()

        'Agregar los puntos
        'Coincidir el número de puntos en la BD con el numero de controles puntos en el picture.
        PuntoBoton.ResetPosiciones()
        ' The rebuilt buttons are placed from the current PB_Maquina size, so this must run after
        ' the picture has been sized. MaquinaActual must be set.
        PB_Maquina.Controls.Clear()
        Dim P As Punto
        For Each P In PuntoService.GetPuntosDeMaquina(Me.MaquinaActual.IdMaquina)
            AgregarBoton(P)
        Next
    End Sub

    Private Sub AgregarBoton(ByVal P As Punto)
        Dim B As PuntoBoton = GetPuntoButton(P)

        With B
            ' Posicion holds the button centre as a fraction of the picture, so half the button
            ' size is subtracted. Example: Posicion (0.5, 0.25), picture 400x200 and button 16x16
            ' give location (192, 42).
            .Location = New Point( _
                CInt(PB_Maquina.Width * B.Posicion.X - .Size.Width / 2), _
                CInt(PB_Maquina.Height * B.Posicion.Y - .Size.Height / 2))

            PB_Maquina.Controls.Add(B)
        End With

    End Sub

    Private Function GetPuntoButton(ByVal P As Punto) As PuntoBoton
        ' Every button gets the three drag handlers here, and SetImagen removes them when the
        ' buttons are discarded.
        Dim B As PuntoBoton = New PuntoBoton(P, Me.IL_Botones)
        AddHandler B.MouseDown, AddressOf ButtonPoint_MouseDown
        AddHandler B.MouseMove, AddressOf ButtonPoint_MouseMove
        AddHandler B.MouseUp, AddressOf ButtonPoint_MouseUp
        Return B
    End Function

    'Para los puntos que muevo en la maquina
    Private Sub P_Maquina_Resize(ByVal sender As Object, ByVal e As System.EventArgs) _
                                Handles P_Maquina.Resize
        ' Repeats SetImagen's fit for the new panel size, then moves each button back over the
        ' same fraction of the drawing, so points keep their place on the machine.
        If PB_Maquina.Image Is Nothing Then Exit Sub
        Dim imgWScale As Single = CType(PB_Maquina.Image.Width / (P_Maquina.Width - 20), Single)
        Dim imgHScale As Single = CType(PB_Maquina.Image.Height / (P_Maquina.Height - 20), Single)

        If imgWScale > imgHScale Then
            PB_Maquina.Width = P_Maquina.Width - 20
            PB_Maquina.Height = CType(PB_Maquina.Image.Height / imgWScale, Single)
        Else
            PB_Maquina.Width = CType(PB_Maquina.Image.Width / imgHScale, Single)
            PB_Maquina.Height = P_Maquina.Height - 20
        End If

        PB_Maquina.Location = New Point( _
            (P_Maquina.Width - PB_Maquina.Width) / 2 - 2, _
            (P_Maquina.Height - PB_Maquina.Height) / 2 - 2)

        ' Only Location changes here; Posicion stays as stored, so repeated resizes do not build
        ' up rounding error.
        For Each Btn As PuntoBoton In PB_Maquina.Controls
            Dim PF As PointF = Btn.Posicion
            Btn.Location = New Point( _
                CInt((PB_Maquina.Width) * PF.X - Btn.Size.Width / 2), _
                CInt((PB_Maquina.Height) * PF.Y - Btn.Size.Height / 2))
        Next
    End Sub

    Private Sub ButtonPoint_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' In read-only mode no drag starts, and MouseUp then ignores the button because MoveButton
        ' is not set.
        If SoloLecturaMaquinas Then Exit Sub
        ' IntentoMover stays False unless MouseMove runs, which lets MouseUp tell a plain click
        ' from a drag.
        Me.IntentoMover = False
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Me.MoveButton = CType(sender, PuntoBoton)
            Me.PB_Maquina.Cursor = System.Windows.Forms.Cursors.SizeAll
            ' Xi and Yi are the grab point in the button's own coordinates, which MouseMove uses
            ' as the offset.
            Me.Xi = e.X
            Me.Yi = e.Y
        Else
            Me.MoveButton = Nothing
        End If
    End Sub

    Private Sub ButtonPoint_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the button that got MouseDown is handled, and only while no other button is being
        ' dragged.
        If sender Is Me.MoveButton Then

            If IntentoMover Then

                Dim LocX, LocY As Integer
                LocX = MoveButton.Location.X
                LocY = MoveButton.Location.Y

                ' Clamps the button so it stays fully inside the picture.
                If LocX < 0 Then LocX = 0
                If LocX > PB_Maquina.Width - MoveButton.Width Then _
                    LocX = PB_Maquina.Width - MoveButton.Width
                If LocY < 0 Then LocY = 0
                If LocY > PB_Maquina.Height - MoveButton.Height Then _
                    LocY = PB_Maquina.Height - MoveButton.Height

                MoveButton.Location = New Point(LocX, LocY)

                ' Reverses AgregarBoton's placement. Example: location (192, 42), 16x16 button and
                ' 400x200 picture give ((192+8)/400, (42+8)/200) = (0.5, 0.25).
                MoveButton.Posicion = New PointF( _
                    CType((MoveButton.Location.X + MoveButton.Size.Width / 2) / PB_Maquina.Width, Single), _
                    CType((MoveButton.Location.Y + MoveButton.Size.Height / 2) / PB_Maquina.Height, Single))


            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                ' A left click without movement opens the point instead of moving it.
                MostrarPuntoDeMaquina(CType(sender, PuntoBoton).Punto)
            End If

            Me.PB_Maquina.Cursor = System.Windows.Forms.Cursors.Default
            Me.MoveButton = Nothing
        End If
    End Sub

    Private Sub ButtonPoint_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If sender Is Me.MoveButton Then
            ' Brings the dragged button to the front so it is drawn over the others while it
            ' moves.
            Me.MoveButton.BringToFront()

            Dim LocX, LocY As Integer
            ' e.X is relative to the button, which moves with the drag, so adding e.X - Xi keeps
            ' the grab point under the cursor.
            LocX = Me.MoveButton.Location.X + e.X - Me.Xi
            LocY = Me.MoveButton.Location.Y + e.Y - Me.Yi

            If LocX < 0 Then LocX = 0
            If LocX > PB_Maquina.Width - MoveButton.Width Then _
                LocX = PB_Maquina.Width - MoveButton.Width
            If LocY < 0 Then LocY = 0
            If LocY > PB_Maquina.Height - MoveButton.Height Then _
                LocY = PB_Maquina.Height - MoveButton.Height

            Me.MoveButton.Location = New Point(LocX, LocY)
            ' Set even when clamping left the button in place, so any mouse movement after
            ' MouseDown counts as a drag.
            Me.IntentoMover = True
        End If
    End Sub

#End Region

#Region "Diagnosticos"

    Private Sub CargarFallas()
        ' The shared table maps failure code to description for every DiagnosticoItem. It is
        ' recreated first, so it is empty when the failures database cannot be selected.
        ' Hashtable.Add throws on a repeated Codigo.
        DiagnosticoItem.HT_Fallas = New System.Collections.Hashtable()
        Dim DB_Fallas As String
        If FallasDBService.SelectDataBase(DB_Fallas) Then
            For Each F As Falla In FallasService.GetFallas
                DiagnosticoItem.HT_Fallas.Add(F.Codigo, F.Falla)
            Next
            FallasDBService.CloseDataBase()
        End If
    End Sub

    Public Sub ActualizarFallas()
        ' Reloads the failure descriptions and then refreshes each listed diagnostic from the new
        ' table.
        CargarFallas()
        For Each Diag As DiagnosticoItem In Me.LV_Diagnosticos.Items
            Diag.ActualizarFalla()
        Next
    End Sub

    Private Sub LV_Diagnosticos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Diagnosticos.MouseUp
        ' Stores the item under the cursor for the DoubleClick and menu handlers. A click on empty
        ' space sets it to Nothing.
        DiagnosticoItemSeleccionado = CType(Me.LV_Diagnosticos.GetItemAt(e.X, e.Y), DiagnosticoItem)
        If DiagnosticoItemSeleccionado Is Nothing Then Exit Sub

        ' In read-only mode only Propiedades stays in the menu.
        Me.MI_Diag_Eliminar.Visible = Not SoloLecturaMaquinas
        Me.MI_Diag_Sep.Visible = Not SoloLecturaMaquinas
        Me.MI_Diag_Propiedades.Visible = True

        If e.Button = Windows.Forms.MouseButtons.Right Then
            CM_Diagnóstico.Show(LV_Diagnosticos, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub LV_Diagnosticos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Diagnosticos.DoubleClick
        ' Relies on the selection made by the MouseUp that comes before the double click.
        If DiagnosticoItemSeleccionado Is Nothing Then Exit Sub
        DiagnosticoPresentacion.ShowProperty(DiagnosticoItemSeleccionado.Diagnostico.IdDiagnostico, SoloLecturaMaquinas)
    End Sub

    Private Sub MI_EliminarDiagnostico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Diag_Eliminar.Click
        ' The row is removed by DiagnosticosEvents_OnDeleted, not here.
        DiagnosticoPresentacion.Eliminar(DiagnosticoItemSeleccionado.Diagnostico.IdDiagnostico, DiagnosticoItemSeleccionado.Diagnostico.Maquina)
    End Sub

    Private Sub MI_PropiedadesDelDiagnostico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Diag_Propiedades.Click
        DiagnosticoPresentacion.ShowProperty(DiagnosticoItemSeleccionado.Diagnostico.IdDiagnostico, SoloLecturaMaquinas)
    End Sub

#End Region

#Region "Mantenimientos"

    Private Sub LV_Mantenimientos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Mantenimientos.DoubleClick
        ' Same pattern as the diagnostics list, using the maintenance read-only flag.
        If MantenimientoItemSeleccionado Is Nothing Then Exit Sub
        MantenimientoPresentacion.ShowProperty(MantenimientoItemSeleccionado.Mantenimiento.IdMantenimiento, SoloLecturaMantenimientos)
    End Sub

    Private Sub LV_Mantenimientos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Mantenimientos.MouseUp
        ' Stores the item under the cursor for the DoubleClick and menu handlers, or Nothing if
        ' the click missed every row.
        MantenimientoItemSeleccionado = CType(Me.LV_Mantenimientos.GetItemAt(e.X, e.Y), MantenimientoItem)
        If MantenimientoItemSeleccionado Is Nothing Then Exit Sub

        ' In read-only mode only Propiedades stays in the menu.
        Me.MI_Mant_Eliminar.Visible = Not SoloLecturaMantenimientos
        Me.MI_Mant_Sep.Visible = Not SoloLecturaMantenimientos
        Me.MI_Mant_Propiedades.Visible = True

        If e.Button = Windows.Forms.MouseButtons.Right Then
            CM_Mantenimiento.Show(LV_Mantenimientos, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub MI_Mant_Propiedades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Mant_Propiedades.Click
        MantenimientoPresentacion.ShowProperty(MantenimientoItemSeleccionado.Mantenimiento.IdMantenimiento, SoloLecturaMantenimientos)
    End Sub

    Private Sub MI_Mant_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Mant_Eliminar.Click
        ' The row is removed by MantenimientosEvents_OnDeleted, not here.
        MantenimientoPresentacion.Eliminar(MantenimientoItemSeleccionado.Mantenimiento.IdMantenimiento)
    End Sub

#End Region

#Region "Eventos"

    Private Sub DiagnosticosEvents_OnDeleted(ByVal Diagnostico As Integer) Handles DiagnosticosEvents.OnDeleted
        ' Resets the shared counter DiagnosticoItem.i so that SetearColor runs again from zero
        ' over the remaining rows in order.
        DiagnosticoItem.i = 0
        For Each DiagItem As DiagnosticoItem In LV_Diagnosticos.Items
            If DiagItem.Diagnostico.IdDiagnostico = Diagnostico Then
                Me.LV_Diagnosticos.Items.Remove(DiagItem)
                Continue For
            End If
            DiagItem.SetearColor()
        Next

        ' Hides the diagnostics tab once its last row is gone.
        If LV_Diagnosticos.Items.Count = 0 And Me.TC_Maquina.TabPages.Contains(TP_Diagnosticos) Then
            Me.TC_Maquina.TabPages.Remove(TP_Diagnosticos)
        End If
    End Sub

    Private Sub DiagnosticosEvents_OnUpdated(ByVal Diagnostico As Entity.Diagnostico) Handles DiagnosticosEvents.OnUpdated
        ' Stops at the first row with a matching id.
        For Each DiagItem As DiagnosticoItem In LV_Diagnosticos.Items
            If DiagItem.Diagnostico.IdDiagnostico = Diagnostico.IdDiagnostico Then
                DiagItem.Actualizar(Diagnostico)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub MaquinaEvents_OnDiagnosticoAdded(ByVal Maquina As Integer, ByVal Diagnostico As Entity.Diagnostico) Handles MaquinaEvents.OnDiagnosticoAdded
        ' Ignores additions for other machines and when no machine is loaded.
        If MaquinaActual Is Nothing Then Exit Sub
        If MaquinaActual.IdMaquina <> Maquina Then Exit Sub
        LV_Diagnosticos.Items.Add(New DiagnosticoItem(Diagnostico))
        ' Sorts first so that the recoloring below follows the new row order.
        LV_Diagnosticos.Sort()
        DiagnosticoItem.i = 0
        For Each DiagItem As DiagnosticoItem In LV_Diagnosticos.Items
            DiagItem.SetearColor()
        Next
        ' The diagnostics tab goes after the Vibraciones and Corriente tabs that are present.
        ' Example: only Corriente shown gives Pos 1.
        Dim Pos As Integer = 0

        If TC_Maquina.TabPages.Contains(TP_Vibraciones) Then
            Pos += 1
        End If
        If TC_Maquina.TabPages.Contains(TP_Corriente) Then
            Pos += 1
        End If

        If Not TC_Maquina.TabPages.Contains(TP_Diagnosticos) Then
            AgregarTabPage(TC_Maquina, TP_Diagnosticos, Pos)
        End If

    End Sub

    Private Sub MantenimientosEvents_OnDeleted(ByVal Mantenimiento As Integer) Handles MantenimientosEvents.OnDeleted
        ' Resets the shared counter MantenimientoItem.i before the remaining rows are recolored in
        ' order.
        MantenimientoItem.i = 0
        For Each MantItem As MantenimientoItem In LV_Mantenimientos.Items
            If MantItem.Mantenimiento.IdMantenimiento = Mantenimiento Then
                Me.LV_Mantenimientos.Items.Remove(MantItem)
                Continue For
            End If
            MantItem.SetearColor()
        Next

        ' Hides the maintenance tab once its last row is gone.
        If LV_Mantenimientos.Items.Count = 0 And Me.TC_Maquina.TabPages.Contains(TP_Mantenimientos) Then
            Me.TC_Maquina.TabPages.Remove(TP_Mantenimientos)
        End If
    End Sub

    Private Sub MantenimientosEvents_OnUpdated(ByVal Mantenimiento As Entity.Mantenimiento) Handles MantenimientosEvents.OnUpdated
        ' Stops at the first row with a matching id.
        For Each MantItem As MantenimientoItem In LV_Mantenimientos.Items
            If MantItem.Mantenimiento.IdMantenimiento = Mantenimiento.IdMantenimiento Then
                MantItem.Actualizar(Mantenimiento)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub MaquinaEvents_OnMantenimientoAdded(ByVal Maquina As Integer, ByVal Mantenimiento As Entity.Mantenimiento) _
        Handles MaquinaEvents.OnMantenimientoAdded
        ' Ignores additions for other machines and when no machine is loaded.
        If MaquinaActual Is Nothing Then Exit Sub
        If MaquinaActual.IdMaquina <> Maquina Then Exit Sub
        LV_Mantenimientos.Items.Add(New MantenimientoItem(Mantenimiento))
        LV_Mantenimientos.Sort()
        MantenimientoItem.i = 0
        For Each MantItem As MantenimientoItem In LV_Mantenimientos.Items
            MantItem.SetearColor()
        Next
        ' The maintenance tab goes after the Vibraciones, Corriente and Diagnosticos tabs that are
        ' present. Example: all three shown gives Pos 3.
        Dim Pos As Integer = 0

        If TC_Maquina.TabPages.Contains(TP_Vibraciones) Then
            Pos += 1
        End If
        If TC_Maquina.TabPages.Contains(TP_Corriente) Then
            Pos += 1
        End If
        If TC_Maquina.TabPages.Contains(TP_Diagnosticos) Then
            Pos += 1
        End If

        If Not TC_Maquina.TabPages.Contains(TP_Mantenimientos) Then
            AgregarTabPage(TC_Maquina, TP_Mantenimientos, Pos)
        End If


    End Sub

#End Region

#Region "Estado Vibratorio"

    Private Sub CargarPuntoEnEstVib(ByVal PdV As PuntoDeVibracion, ByVal Medicion As Medicion, ByVal Variable As Enu.Variable, ByVal Puntos As Hashtable, ByVal Indices As ArrayList)
        ' Skips points that do not have the requested variable enabled.
        Select Case Variable
            Case Enu.Variable.Aceleracion
                If Not PdV.Aceleracion Then Exit Sub
            Case Enu.Variable.Desplazamiento
                If Not PdV.Desplazamiento Then Exit Sub
            Case Enu.Variable.Envolvente
                If Not PdV.Envolvente Then Exit Sub
            Case Enu.Variable.Velocidad
                If Not PdV.Velocidad Then Exit Sub
        End Select

        Dim P As PuntoParaEstadoVib
        ' Measurements are grouped by point number. The first one creates the entry and records
        ' the number in Indices, and later ones are merged with AgregarPunto.
        If Puntos.ContainsKey(PdV.Numero) Then
            P = CType(Puntos.Item(PdV.Numero), PuntoParaEstadoVib)
            P.AgregarPunto(PdV, Medicion)
            Puntos.Item(PdV.Numero) = P
        Else
            P = New PuntoParaEstadoVib(PdV, Medicion, Variable)
            Puntos.Add(PdV.Numero, P)
            Indices.Add(PdV.Numero)
        End If
    End Sub

    Private Sub CargarTablaEnEstVib(ByVal Indices As ArrayList, ByVal Tabla As Hashtable, ByVal Unidad As String)
        ' Sorting Indices makes the table rows follow ascending point number.
        Indices.Sort()

        ' BeginUpdate and EndUpdate wrap the clear and refill of EstVib.
        EstVib.BeginUpdate()
        EstVib.Puntos.Clear()
        ' Axis captions are the localized direction name followed by the variable unit.
        EstVib.TextoAxial = MsgService.GetMsg("Axial") & " " & Unidad
        EstVib.TextoHorizontal = MsgService.GetMsg("Horizontal") & " " & Unidad
        EstVib.TextoVertical = MsgService.GetMsg("Vertical") & " " & Unidad
        Dim P As PuntoParaEstadoVib
        For Each i As Integer In Indices
            P = CType(Tabla.Item(i), PuntoParaEstadoVib)
            ' Points with no axial, horizontal or vertical data are left out of the table.
            If P.TieneAxial Or P.TieneHorizontal Or P.TieneVertical Then
                EstVib.Puntos.Add(P)
            End If
        Next
        EstVib.EndUpdate()
    End Sub

    Private Sub CargarItemsEnCombo()
        ' Keeps the current selection so it can be restored after the items are rebuilt.
        Dim ACelSelect As ItemDelCombo = CType(CB_Vib.SelectedItem, ItemDelCombo)

        Dim TieneAcel As Boolean
        ' A variable counts as available when at least one of its points has data in some
        ' direction.
        For Each Ind As Integer In IndAcel
            Dim P As PuntoParaEstadoVib = CType(PuntosEstVibAcel.Item(Ind), PuntoParaEstadoVib)
            If P.TieneAxial Or P.TieneHorizontal Or P.TieneVertical Then
                TieneAcel = True
                Exit For
            End If
        Next
        Dim TieneVel As Boolean
        For Each Ind As Integer In IndVel
            Dim P As PuntoParaEstadoVib = CType(PuntosEstVibVel.Item(Ind), PuntoParaEstadoVib)
            If P.TieneAxial Or P.TieneHorizontal Or P.TieneVertical Then
                TieneVel = True
                Exit For
            End If
        Next
        Dim TieneDesp As Boolean
        For Each Ind As Integer In IndDesp
            Dim P As PuntoParaEstadoVib = CType(PuntosEstVibDesp.Item(Ind), PuntoParaEstadoVib)
            If P.TieneAxial Or P.TieneHorizontal Or P.TieneVertical Then
                TieneDesp = True
                Exit For
            End If
        Next
        Dim TieneEnv As Boolean
        For Each Ind As Integer In IndEnv
            Dim P As PuntoParaEstadoVib = CType(PuntosEstVibEnv.Item(Ind), PuntoParaEstadoVib)
            If P.TieneAxial Or P.TieneHorizontal Or P.TieneVertical Then
                TieneEnv = True
                Exit For
            End If
        Next

        ' Clearing sets SelectedIndex to -1, which raises SelectedIndexChanged; the handler exits
        ' on -1.
        Me.CB_Vib.Items.Clear()
        'Agregar los items de tablas a los que les puse algun punto
        If TieneAcel Then
            CB_Vib.Items.Add(ItemAcel)
        End If
        If TieneVel Then
            CB_Vib.Items.Add(ItemVel)
        End If
        If TieneEnv Then
            CB_Vib.Items.Add(ItemEnv)
        End If
        If TieneDesp Then
            CB_Vib.Items.Add(ItemDesp)
        End If

        ' The global-values entry is always offered, so the combo is never empty.
        CB_Vib.Items.Add(ItemValGlob)

        'Setear la tabla que estaba en la combo
        If ACelSelect IsNot Nothing AndAlso CB_Vib.Items.Contains(ACelSelect) Then
            CB_Vib.SelectedItem = ACelSelect
        Else
            If TieneVel Then
                CB_Vib.SelectedItem = ItemVel
            Else
                CB_Vib.SelectedItem = ItemValGlob
            End If
        End If

    End Sub

    Private Sub CB_Vib_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Vib.SelectedIndexChanged
        ' Skips the -1 raised when the combo is cleared. Setting SelectedItem afterwards raises
        ' the event again with a real index.
        If CB_Vib.SelectedIndex = -1 Then Exit Sub
        SetearTabVibratorio()
    End Sub
    Private Sub SetearTabVibratorio()
        ' Each variable reloads EstVib from its own table and unit. The global-values entry
        ' instead hides EstVib and shows ListaDeVibraciones.
        If CB_Vib.SelectedItem Is ItemAcel Then
            CargarTablaEnEstVib(IndAcel, PuntosEstVibAcel, PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Aceleracion))
            EstVib.Visible = True
            ListaDeVibraciones.Visible = False

        ElseIf CB_Vib.SelectedItem Is ItemVel Then
            CargarTablaEnEstVib(IndVel, PuntosEstVibVel, PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Velocidad))
            EstVib.Visible = True
            ListaDeVibraciones.Visible = False

        ElseIf CB_Vib.SelectedItem Is ItemDesp Then
            CargarTablaEnEstVib(IndDesp, PuntosEstVibDesp, PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Desplazamiento))
            EstVib.Visible = True
            ListaDeVibraciones.Visible = False

        ElseIf CB_Vib.SelectedItem Is ItemEnv Then
            CargarTablaEnEstVib(IndEnv, PuntosEstVibEnv, PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Envolvente))
            EstVib.Visible = True
            ListaDeVibraciones.Visible = False

        ElseIf CB_Vib.SelectedItem Is ItemValGlob Then
            EstVib.Visible = False
            ListaDeVibraciones.Visible = True

        End If
    End Sub

#End Region

End Class
