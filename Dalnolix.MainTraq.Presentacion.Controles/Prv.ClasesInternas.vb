' Keeps the machine and point previews of the Prv user control in step with entity-change events.
' Each handler first compares the incoming ids with MaquinaActual or PuntoActual and returns early
' on a mismatch or when nothing is loaded. Otherwise it either reloads through CargarMaquina,
' CargarPunto, CargarEspectro or CargarFDO, or patches a single control in place. Point buttons on
' the machine picture are found by walking PB_Maquina.Controls, and tab pages on TC_Maquina are
' added or removed as content appears or disappears. List view items for diagnostics and
' maintenance carry their entity, stripe rows through a shared counter and are sorted newest first
' by their comparers.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.EstadoVibratorio

Partial Public Class Prv
    Inherits UserControl

#Region "Eventos"

#End Region

#Region "Eventos Globales"

    ''' <summary>
    ''' A 48x24 button standing for one point on the machine picture. Its text is the point number
    ''' plus a direction letter, and its background image depends on the point's type, direction and
    ''' state. Its position is a normalised coordinate, not pixels.
    ''' </summary>
    Private Class PuntoBoton
        Inherits Button

        ''' <summary>
        ''' _Punto and _IL must be assigned before SetTexto and SetImage run, because both read
        ''' them; SetPosicion likewise needs _Punto for its coordinate check.
        ''' </summary>
        Public Sub New(ByVal Punto As MainTraq.Entity.Punto, ByVal ListaDeImagenes As ImageList)
            _Punto = Punto
            _IL = ListaDeImagenes
            Me.Size = New System.Drawing.Size(48, 24)
            Me.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.FlatStyle = Windows.Forms.FlatStyle.Popup

            SetTexto()
            SetImage()
            SetPosicion()
        End Sub

#Region "Miembros Privados"

        Private _Punto As MainTraq.Entity.Punto
        ''' <summary>
        ''' Kept in the 0 to 1 range on both axes, either taken from the point's own coordinate or
        ''' from the shared grid in GetNewFreePosicion.
        ''' </summary>
        Private _Posicion As PointF
        Private _IL As ImageList

#End Region

#Region "Propiedades"

        Public ReadOnly Property Punto() As MainTraq.Entity.Punto
            Get
                Return _Punto
            End Get
        End Property

        ''' <summary>
        ''' The setter also reports the new coordinate to PuntoPresentacion under the point's
        ''' IdPunto. SetPosicion writes the backing field directly, so the initial placement is not
        ''' reported.
        ''' </summary>
        Public Property Posicion() As PointF
            Get
                Return _Posicion
            End Get
            Set(ByVal Value As PointF)
                _Posicion = Value
                PuntoPresentacion.CambiarCoordenada(Punto.IdPunto, Value)
            End Set
        End Property

#End Region

#Region "Metodos Publicos"

        ''' <summary>
        ''' Changes Estado on the entity the button already holds and refreshes only the image; text
        ''' and position stay as they were.
        ''' </summary>
        Public Sub Actualizar(ByVal E As Entity.Enu.Estado)
            Punto.Estado = E
            SetImage()
        End Sub

        ''' <summary>
        ''' Replaces the held entity and refreshes text and image; the button's position is not
        ''' recomputed from the new entity.
        ''' </summary>
        Public Sub Actualizar(ByVal P As Entity.Punto)
            _Punto = P
            SetTexto()
            SetImage()
        End Sub

        Private Sub SetTexto()
            Me.Text = Punto.Numero
            ' The cast assumes that a point whose Tipo is Vibracion really is a PuntoDeVibracion
            ' at run time; if it is not, the cast throws.
            If Punto.Tipo = TipoDePunto.Vibracion Then Text &= PuntoPresentacion.DireccionToChar(CType(Punto, MainTraq.Entity.PuntoDeVibracion).Direccion)
        End Sub

        Private Sub SetImage()
            ' i is an offset added to a base index chosen by type and direction. For example, a
            ' Temperatura point in Alarma uses image 30+2=32, and a vertical vibration point in
            ' NoDefinido uses 0+4=4. A state not listed leaves i at 0, and a type or direction not
            ' listed leaves the current background unchanged.
            Dim i As Int32
            Select Case Punto.Estado
                Case Enu.Estado.Alarma
                    i = 2
                Case Enu.Estado.Peligro
                    i = 0
                Case Enu.Estado.Normal
                    i = 0
                Case Enu.Estado.NoDefinido
                    i = 4
            End Select
            Select Case Punto.Tipo
                Case TipoDePunto.Corriente
                    Me.BackgroundImage = _IL.Images(18 + i)
                Case TipoDePunto.Temperatura
                    Me.BackgroundImage = _IL.Images(30 + i)
                Case TipoDePunto.Vibracion
                    Select Case CType(Punto, PuntoDeVibracion).Direccion
                        Case Direccion.Axial
                            Me.BackgroundImage = _IL.Images(12 + i)
                        Case Direccion.Horizontal
                            Me.BackgroundImage = _IL.Images(6 + i)
                        Case Direccion.Vertical
                            Me.BackgroundImage = _IL.Images(0 + i)
                    End Select
            End Select
        End Sub

        Public Sub SetPosicion()
            ' The stored coordinate is used only when both X and Y lie within 0 to 1 inclusive;
            ' anything else, such as a negative value marking an unplaced point, gets the next
            ' free grid slot.
            If Punto.Coordenada.X >= 0 And Punto.Coordenada.X <= 1 And Punto.Coordenada.Y >= 0 And Punto.Coordenada.Y <= 1 Then
                _Posicion = Punto.Coordenada
            Else
                _Posicion = GetNewFreePosicion()
            End If
        End Sub

#End Region

#Region "Metodos Privados"

        ''' <summary>
        ''' Shared by every PuntoBoton, so the slot a button receives depends on how many buttons
        ''' were placed before it since the last ResetPosiciones.
        ''' </summary>
        Private Shared Px As Single = 0.05
        Private Shared Py As Single = 0.05

        ''' <summary>
        ''' Returns the current slot, then advances it. X steps by 0.1 and wraps to 0.05 once it
        ''' passes 1, which gives ten slots per row: 0.05, 0.15 … 0.95, and the next step to about
        ''' 1.05 wraps and moves Y down by 0.1. When Y passes 1 it is pulled back by 0.99, so 1.05
        ''' becomes about 0.06 and the new pass sits just below the first row.
        ''' </summary>
        Private Shared Function GetNewFreePosicion() As PointF
            Dim _Pos As PointF = New PointF(Px, Py)
            Px += 0.1
            If Px > 1 Then
                Px = 0.05
                Py += 0.1
                If Py > 1 Then
                    Py -= 0.99
                End If
            End If
            Return _Pos
        End Function

        ''' <summary>
        ''' Call this before building a fresh set of buttons so that unplaced points start again
        ''' from the top-left slot.
        ''' </summary>
        Public Shared Sub ResetPosiciones()
            Px = 0.05
            Py = 0.05
        End Sub

#End Region

    End Class

#End Region

#Region "CtrlMaquina"

#End Region

#Region "CtrlPuntos"

#End Region

#Region "CtrlTabMaquina"

#End Region

#Region "CtrlSplitters"

#End Region

#Region "Ctrls Temporales"

#End Region

#Region "Ctrls Del TabVibracion de CtrlMAINTraqMaquina"

    ''' <summary>
    ''' Orders ClsPoint_YT items by their T date, earliest first; any other element type makes the
    ''' cast throw.
    ''' </summary>
    Private Class OrdenarPorFecha
        Implements IComparer
        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return Date.Compare(CType(x, Dalnolix.Previsualizadores.ClsPoint_YT).T, CType(y, Dalnolix.Previsualizadores.ClsPoint_YT).T)
        End Function
    End Class

#End Region

#Region "Temporales Miembros"

#End Region

#Region "Miembros Privados"

#End Region

#Region "Metodos Privados"


#Region "Mostrar Punto"

    ''' <summary>
    ''' PuntoActual is assigned before loading, so later event handlers compare ids against the new
    ''' point. The layout switch and the OnVisibilidadPreviewsChanges event happen only on the
    ''' transition from a hidden to a shown points panel. Bringing the splitter and then the points
    ''' panel to the front changes their z-order, which decides how docking shares space with the
    ''' top-docked machine panel.
    ''' </summary>
    Private Sub MostrarPuntoDeMaquina(ByVal P As MainTraq.Entity.Punto)
        PuntoActual = P
        CargarPunto()
        If Not P_Puntos.Visible Then
            P_Puntos.Visible = True
            VSplit.Visible = True
            P_Maquina.Dock = DockStyle.Top
            VSplit.BringToFront()
            P_Puntos.BringToFront()
            Me.CtrlMaquina.CruzVisible = True
            CtrlPuntos.CruzVisible = True
            RaiseEvent OnVisibilidadPreviewsChanges()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Appends the page, then swaps it one step left until it reaches indice. For example, with
    ''' [A,B,C] and indice 1, the list becomes [A,B,C,TP], then [A,B,TP,C], then [A,TP,B,C]. An
    ''' indice at or past the last position leaves the page at the end.
    ''' </summary>
    Private Sub AgregarTabPage(ByVal TC As TabControl, ByVal TP As TabPage, ByVal indice As Int32)
        TC.TabPages.Add(TP)
        If indice < TC.TabCount - 1 Then
            Do
                SwapTabPages(TP, TC.TabPages(TC.TabPages.IndexOf(TP) - 1), TC)
            Loop While TC.TabPages.IndexOf(TP) <> indice
        End If
    End Sub

    ''' <summary>
    ''' Both indexes are read before either assignment, because after the first assignment IndexOf
    ''' would report the moved positions.
    ''' </summary>
    Private Sub SwapTabPages(ByVal TP1 As TabPage, ByVal TP2 As TabPage, ByVal TC As TabControl)
        Dim i1 As Int32 = TC.TabPages.IndexOf(TP1)
        Dim i2 As Object = TC.TabPages.IndexOf(TP2)
        TC.TabPages(i1) = TP2
        TC.TabPages(CType(i2, Int32)) = TP1
    End Sub

#End Region

#Region "Metodos Privados Entity"

#Region "Maquina"

    ''' <summary>
    ''' Refreshes the header and picture only for the machine on screen. _Indice counts how many of
    ''' the four fixed tabs are present, so a newly added image tab lands right after them. For
    ''' example, with Vibraciones and Diagnosticos present it goes in at position 2.
    ''' </summary>
    Private Sub MaquinaEvents_OnUpdated(ByVal Maquina As MainTraq.Entity.Maquina) Handles MaquinaEvents.OnUpdated
        If MaquinaActual Is Nothing Then Exit Sub
        If MaquinaActual.IdMaquina <> Maquina.IdMaquina Then Exit Sub
        MaquinaActual = Maquina
        CtrlMaquina.HeaderText = MaquinaPresentacion.GetPath(Maquina.IdMaquina)
        SetImagen(MaquinaService.GetImagenDeMaquina(MaquinaActual.IdMaquina))

        Dim _Indice As Int32 = 0
        If TC_Maquina.TabPages.Contains(TP_Vibraciones) Then _Indice += 1
        If TC_Maquina.TabPages.Contains(TP_Corriente) Then _Indice += 1
        If TC_Maquina.TabPages.Contains(TP_Diagnosticos) Then _Indice += 1
        If TC_Maquina.TabPages.Contains(TP_Mantenimientos) Then _Indice += 1

        ' PB_Maquina.Image reflects what SetImagen just applied, so the image tab follows whether
        ' the machine now has a picture.
        If PB_Maquina.Image Is Nothing Then
            'tenía imagen pero se la sacaron
            If TC_Maquina.TabPages.Contains(TP_Imagen) Then TC_Maquina.TabPages.Remove(TP_Imagen)
        Else
            ' no la tenía pero le agregaron
            If Not TC_Maquina.TabPages.Contains(TP_Imagen) Then
                AgregarTabPage(TC_Maquina, TP_Imagen, _Indice)
            End If
        End If

        ' Overwrites the header set above with the GetPath variant that takes False as its third
        ' argument. The point header is then rebuilt as machine header, a backslash and the point
        ' name.
        CtrlMaquina.HeaderText = MaquinaPresentacion.GetPath(Maquina.IdMaquina, , False)
        If Not PuntoActual Is Nothing Then CtrlPuntos.HeaderText = CtrlMaquina.HeaderText & "\" & PuntoActual.Nombre
    End Sub

    ''' <summary>
    ''' Deleting a machine's measurements reloads the whole machine view, but only when it is the
    ''' machine being shown.
    ''' </summary>
    Private Sub MaquinaEvents_OnMedicionesEliminadas(ByVal Maquina As Integer) Handles MaquinaEvents.OnMedicionesEliminadas
        If MaquinaActual Is Nothing Then Exit Sub
        If MaquinaActual.IdMaquina <> Maquina Then Exit Sub
        CargarMaquina()

    End Sub

    ''' <summary>
    ''' A path change only rebuilds the two headers; nothing is reloaded.
    ''' </summary>
    Private Sub MaquinaEvents_OnPathUpdated(ByVal Maquina As System.Int32) Handles MaquinaEvents.OnPathUpdated
        If MaquinaActual Is Nothing Then Exit Sub
        If MaquinaActual.IdMaquina <> Maquina Then Exit Sub
        CtrlMaquina.HeaderText = MaquinaPresentacion.GetPath(Maquina)
        If Not PuntoActual Is Nothing Then CtrlPuntos.HeaderText = CtrlMaquina.HeaderText & "\" & PuntoActual.Nombre
    End Sub

    ''' <summary>
    ''' A current point goes into the current list, and the current tab is placed at position 1 when
    ''' a vibration tab exists or at position 0 otherwise. A vibration point goes into the vibration
    ''' list, and its tab is always inserted first. Point types other than these two change nothing
    ''' here.
    ''' </summary>
    Private Sub MaquinaEvents_OnPuntoAdded(ByVal Maquina As Integer, ByVal Punto As MainTraq.Entity.Punto) Handles MaquinaEvents.OnPuntoAdded
        If MaquinaActual Is Nothing Then Exit Sub
        If MaquinaActual.IdMaquina <> Maquina Then Exit Sub
        If Punto.Tipo = TipoDePunto.Corriente Then
            ListaDeCorriente.AgregarPunto(CType(Punto, PuntoDeCorriente))
            Dim _AmpTabInsert As Int32 = 0
            If TC_Maquina.TabPages.Contains(TP_Vibraciones) Then _AmpTabInsert = _AmpTabInsert + 1
            If Not TC_Maquina.TabPages.Contains(TP_Corriente) Then
                AgregarTabPage(TC_Maquina, TP_Corriente, _AmpTabInsert)
            End If
        End If
        If Punto.Tipo = TipoDePunto.Vibracion Then
            Dim Medss As ArrayList = CType(MedicionService.GetPreviusMediciones(Punto.IdPunto, Now, 2), ArrayList)
            ListaDeVibraciones.AgregarPunto(CType(Punto, PuntoDeVibracion), Nothing, Nothing)
            If Not TC_Maquina.TabPages.Contains(TP_Vibraciones) Then
                AgregarTabPage(TC_Maquina, TP_Vibraciones, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After this, every handler that checks MaquinaActual returns early until another machine is
    ''' loaded.
    ''' </summary>
    Private Sub MaquinaEvents_OnDeleted(ByVal Maquina As Integer) Handles MaquinaEvents.OnDeleted
        If MaquinaActual Is Nothing Then Exit Sub
        If MaquinaActual.IdMaquina = Maquina Then
            MaquinaActual = Nothing
            PuntoActual = Nothing
            P_Puntos.Hide()
            P_Maquina.Hide()
            VSplit.Hide()
        End If
    End Sub

#End Region

#Region "Punto"

    ''' <summary>
    ''' The point is routed to the current or vibration list by its type. When it is the point on
    ''' display, it is reloaded and its header rebuilt. Finally, the first button with the same
    ''' IdPunto is refreshed. The loop casts every child of PB_Maquina to PuntoBoton, so the picture
    ''' must hold only point buttons.
    ''' </summary>
    Private Sub PuntoEvents_OnUpdated(ByVal Punto As MainTraq.Entity.Punto) Handles PuntoEvents.OnUpdated
        If MaquinaActual Is Nothing Then Exit Sub
        If Not MaquinaActual.IdMaquina = Punto.Maquina Then Exit Sub

        If Punto.Tipo = Entity.Enu.TipoDePunto.Corriente Then
            ListaDeCorriente.Actualizar(Punto)
        ElseIf Punto.Tipo = Entity.Enu.TipoDePunto.Vibracion Then
            ListaDeVibraciones.Actualizar(Punto)
        End If

        If Not PuntoActual Is Nothing AndAlso PuntoActual.IdPunto = Punto.IdPunto Then
            PuntoActual = Punto
            CargarPunto()
            CtrlPuntos.HeaderText = CtrlMaquina.HeaderText & "\" & PuntoActual.Nombre
        End If

        Dim _PB As PuntoBoton
        For Each _PB In PB_Maquina.Controls
            If _PB.Punto.IdPunto = Punto.IdPunto Then
                _PB.Actualizar(Punto)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The machine is reloaded first. If the deleted point was the one displayed, the control falls
    ''' back to the machine-only layout, and SuspendLayout and ResumeLayout batch the visibility and
    ''' dock changes into one layout pass.
    ''' </summary>
    Private Sub PuntoEvents_OnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer) Handles PuntoEvents.OnDeleted
        If MaquinaActual Is Nothing Then Exit Sub
        If Maquina <> MaquinaActual.IdMaquina Then Exit Sub
        CargarMaquina()

        If Not PuntoActual Is Nothing AndAlso PuntoActual.IdPunto = Punto Then
            PuntoActual = Nothing
            Me.SuspendLayout()
            P_Maquina.Visible = True
            P_Maquina.Dock = DockStyle.Fill
            P_Puntos.Visible = False
            VSplit.Visible = False
            CtrlMaquina.CruzVisible = False
            RaiseEvent OnVisibilidadPreviewsChanges()
            CargarMaquina()
            Me.ResumeLayout()

        End If
    End Sub

    ''' <summary>
    ''' A state change only swaps the matching button's image; no list or preview is reloaded.
    ''' </summary>
    Private Sub PuntoEvents_OnEstadoUptaded(ByVal Punto As System.Int32, ByVal Estado As MainTraq.Entity.Enu.Estado, ByVal Maquina As System.Int32) Handles PuntoEvents.OnEstadoUptaded
        If MaquinaActual Is Nothing Then Exit Sub
        If Maquina <> MaquinaActual.IdMaquina Then Exit Sub
        Dim _PB As PuntoBoton
        For Each _PB In PB_Maquina.Controls
            If _PB.Punto.IdPunto = Punto Then
                _PB.Actualizar(Estado)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The two checks are independent, so a single event can reload both the point and the machine
    ''' views.
    ''' </summary>
    Private Sub PuntoEvents_OnMedicionesEliminadas(ByVal Punto As System.Int32, ByVal Maquina As System.Int32) Handles PuntoEvents.OnMedicionesEliminadas
        If Not PuntoActual Is Nothing AndAlso PuntoActual.IdPunto = Punto Then CargarPunto()
        If Not MaquinaActual Is Nothing AndAlso MaquinaActual.IdMaquina = Maquina Then CargarMaquina()
    End Sub

    ''' <summary>
    ''' Handles OnUpdatedName: the name is changed on the held PuntoActual entity, and only the
    ''' point header is rebuilt.
    ''' </summary>
    Private Sub PuntoEvents_OnUpdatedPath(ByVal Punto As System.Int32, ByVal NombreNuevo As String) Handles PuntoEvents.OnUpdatedName
        If Not PuntoActual Is Nothing AndAlso PuntoActual.IdPunto = Punto Then
            PuntoActual.Nombre = NombreNuevo
            CtrlPuntos.HeaderText = CtrlMaquina.HeaderText & "\" & PuntoActual.Nombre
        End If
    End Sub

#End Region

#Region "Analisis"

    ''' <summary>
    ''' Only spectrum analyses of the displayed point reload the spectrum preview. BeginUpdate and
    ''' EndUpdate bracket the reload so the preview redraws once.
    ''' </summary>
    Private Sub AnalisisEvents_OnLastEspectroDeleted(ByVal Analisis As MainTraq.Entity.Analisis) Handles AnalisisEvents.OnLastEspectroDeleted
        If PuntoActual Is Nothing Then Exit Sub
        If Analisis.Tipo = TipoDeAnalisis.FormaDeOnda Then Exit Sub
        If Analisis.Punto <> PuntoActual.IdPunto Then Exit Sub

        PreviewEsp.BeginUpdate()
        CargarEspectro(Analisis)
        PreviewEsp.EndUpdate()
    End Sub

    ''' <summary>
    ''' Mirrors the spectrum handler for waveform analyses, using the waveform preview.
    ''' </summary>
    Private Sub AnalisisEvents_OnLastFormaDeOndaDeleted(ByVal Analisis As MainTraq.Entity.Analisis) Handles AnalisisEvents.OnLastFormaDeOndaDeleted
        If PuntoActual Is Nothing Then Exit Sub
        If Analisis.Tipo = TipoDeAnalisis.Espectro Then Exit Sub
        If Analisis.Punto <> PuntoActual.IdPunto Then Exit Sub

        PreviewFdo.BeginUpdate()
        CargarFDO(Analisis)
        PreviewFdo.EndUpdate()
    End Sub

    ''' <summary>
    ''' Mask changes affect only the spectrum preview, so waveform analyses are ignored.
    ''' </summary>
    Private Sub AnalisisEvents_OnMascarasUpdated(ByVal Analisis As MainTraq.Entity.Analisis) Handles AnalisisEvents.OnMascarasUpdated
        If PuntoActual Is Nothing Then Exit Sub
        If Analisis.Tipo = TipoDeAnalisis.FormaDeOnda Then Exit Sub
        If Analisis.Punto <> PuntoActual.IdPunto Then Exit Sub

        PreviewEsp.BeginUpdate()
        CargarEspectro(Analisis)
        PreviewEsp.EndUpdate()

    End Sub

    ''' <summary>
    ''' FormaDeOnda goes to the waveform preview; every other Tipo is treated as a spectrum.
    ''' </summary>
    Private Sub AnalisisEvents_OnUpdated(ByVal Analisis As MainTraq.Entity.Analisis) Handles AnalisisEvents.OnUpdated
        If PuntoActual Is Nothing Then Exit Sub
        If Analisis.Punto <> PuntoActual.IdPunto Then Exit Sub

        If Analisis.Tipo = TipoDeAnalisis.FormaDeOnda Then
            PreviewFdo.BeginUpdate()
            CargarFDO(Analisis)
            PreviewFdo.EndUpdate()
        Else
            PreviewEsp.BeginUpdate()
            CargarEspectro(Analisis)
            PreviewEsp.EndUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Clears only the slot that matches the analysis variable, leaving other variables displayed.
    ''' A variable not listed changes nothing.
    ''' </summary>
    Private Sub AnalisisEvents_OnDeleted(ByVal Analisis As MainTraq.Entity.Analisis) Handles AnalisisEvents.OnDeleted
        If PuntoActual Is Nothing Then Exit Sub
        If Analisis.Punto <> PuntoActual.IdPunto Then Exit Sub

        If Analisis.Tipo = TipoDeAnalisis.FormaDeOnda Then
            Select Case Analisis.Variable
                Case Enu.Variable.Aceleracion
                    PreviewFdo.FdOAceleracion = Nothing
                Case Enu.Variable.Velocidad
                    PreviewFdo.FdOVelocidad = Nothing
                Case Enu.Variable.Desplazamiento
                    PreviewFdo.FdODesplazamiento = Nothing
                Case Enu.Variable.Envolvente
                    PreviewFdo.FdOEnvolvente = Nothing
                Case Enu.Variable.Corriente
                    PreviewFdo.FdOCorriente = Nothing
            End Select
        Else
            Select Case Analisis.Variable
                Case Enu.Variable.Aceleracion
                    PreviewEsp.EspectroAceleracion = Nothing
                Case Enu.Variable.Velocidad
                    PreviewEsp.EspectroVelocidad = Nothing
                Case Enu.Variable.Desplazamiento
                    PreviewEsp.EspectroDesplazamiento = Nothing
                Case Enu.Variable.Envolvente
                    PreviewEsp.EspectroEnvolvente = Nothing
                Case Enu.Variable.Corriente
                    PreviewEsp.EspectroCorriente = Nothing
            End Select
        End If

    End Sub

#End Region

#End Region

#Region "Metodos Privados CtrlTabMaquinas"

    ''' <summary>
    ''' The vibration combo and its label are visible only while the vibration tab is selected.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC_Maquina.SelectedIndexChanged
        If Me.TC_Maquina.SelectedTab Is TP_Vibraciones Then
            Me.CB_Vib.Visible = True
            Me.L_Ver.Visible = True
        Else
            Me.CB_Vib.Visible = False
            Me.L_Ver.Visible = False
        End If
    End Sub
#End Region

#Region "Temporales Metodos"

    Partial Private Class PuntoParaEstadoVib
        Inherits ClsPunto
        ''' <summary>
        ''' Groups up to three vibration points, one for each direction, into a single ClsPunto
        ''' entry. A later point with the same direction replaces the earlier one.
        ''' </summary>
        Public PuntoAxial, PuntoHorizontal, PuntoVertical As PuntoDeVibracion
        Private Variable As Enu.Variable
        ''' <summary>
        ''' Variable is stored before the first AgregarPunto call, so it is already set while
        ''' GetMediciones runs. The name comes from the first point only; for example, Numero 7
        ''' gives "P7".
        ''' </summary>
        Public Sub New(ByVal P As PuntoDeVibracion, ByVal Medicion As Medicion, ByVal Variable As Enu.Variable)
            Me.Variable = Variable
            AgregarPunto(P, Medicion)
            Me.Nombre = "P" & P.Numero.ToString
        End Sub

        ''' <summary>
        ''' GetMediciones returns whether the direction has data, and _V and _Color are then read
        ''' into that direction's value and colour. A direction not listed changes nothing.
        ''' </summary>
        Public Overloads Sub AgregarPunto(ByVal P As PuntoDeVibracion, ByVal Medicion As Medicion)
            Dim _Color As System.Drawing.Color
            Dim _V As Single
            Select Case P.Direccion
                Case Enu.Direccion.Axial
                    PuntoAxial = P
                    TieneAxial = GetMediciones(P, Medicion, _V, _Color)
                    Axial = _V
                    ColorAxial = _Color
                Case Enu.Direccion.Horizontal
                    PuntoHorizontal = P
                    TieneHorizontal = GetMediciones(P, Medicion, _V, _Color)
                    Horizontal = _V
                    ColorHorizontal = _Color
                Case Enu.Direccion.Vertical
                    PuntoVertical = P
                    TieneVertical = GetMediciones(P, Medicion, _V, _Color)
                    Vertical = _V
                    ColorVertical = _Color
            End Select

        End Sub


    End Class

#End Region

#Region "Metodos Privados Eventos"

    ''' <summary>
    ''' Closing the machine panel lets the points panel fill the control.
    ''' </summary>
    Private Sub CtrlMaquina_OnCruzPushed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtrlMaquina.OnCruzPushed
        Me.SuspendLayout()
        P_Maquina.Hide()
        P_Puntos.Dock = DockStyle.Fill
        VSplit.Hide()
        Me.ResumeLayout()
        RaiseEvent OnVisibilidadPreviewsChanges()
    End Sub

    ''' <summary>
    ''' Closing the points panel lets the machine panel fill the control.
    ''' </summary>
    Private Sub CtrlPuntos_OnCruzPushed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtrlPuntos.OnCruzPushed
        Me.SuspendLayout()
        P_Puntos.Hide()
        P_Maquina.Dock = DockStyle.Fill
        VSplit.Hide()
        Me.ResumeLayout()
        RaiseEvent OnVisibilidadPreviewsChanges()
    End Sub

#End Region

#Region "DiagnosticoItem para ListView"

    ''' <summary>
    ''' The arguments are swapped in Date.Compare, so the newest diagnostic sorts first; for
    ''' example, a March date comes before a January one.
    ''' </summary>
    Public Class Comp_LVI_Diag
        Implements System.Collections.IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return Date.Compare(CType(y, DiagnosticoItem).Diagnostico.Fecha, CType(x, DiagnosticoItem).Diagnostico.Fecha)
        End Function
    End Class

    ''' <summary>
    ''' A list view row for one Diagnostico: the date, then columns 1 to 4. Actualizar and
    ''' ActualizarFalla rewrite those columns by index, so the constructor's four subitems must
    ''' exist before either is called.
    ''' </summary>
    Private Class DiagnosticoItem
        Inherits ListViewItem

        Public Sub New(ByVal D As Diagnostico)
            Me.D = D
            Text = D.Fecha.ToShortDateString
            Select Case D.Tipo
                Case Enu.DiagnosticoDeMaquina.Normal
                    SubItems.Add(MsgService.GetMsg("SinObservaciones"))
                    SubItems.Add("")
                    SubItems.Add("")
                    SubItems.Add("")

                Case Enu.DiagnosticoDeMaquina.Observada
                    ' Observations longer than 50 characters are cut to their first 49; for
                    ' example, 60 characters shows 49, while one of exactly 50 is kept whole.
                    If D.Observacion.Length > 50 Then
                        SubItems.Add(D.Observacion.Substring(0, 49))
                    Else
                        SubItems.Add(D.Observacion)
                    End If

                    Select Case D.Prioridad
                        Case Enu.Prioridad.Alta
                            SubItems.Add(MsgService.GetMsg("Alta"))
                        Case Enu.Prioridad.Media
                            SubItems.Add(MsgService.GetMsg("Media"))
                        Case Enu.Prioridad.Baja
                            SubItems.Add(MsgService.GetMsg("Baja"))
                        Case Enu.Prioridad.SinPrioridad
                            SubItems.Add(MsgService.GetMsg("SinPrioridad"))
                    End Select
                    If D.ObservacionCumplida Then
                        SubItems.Add(MsgService.GetMsg("Si"))
                    Else
                        SubItems.Add(MsgService.GetMsg("No"))
                    End If
                    If D.Falla Is Nothing Then
                        SubItems.Add("")
                    Else
                        ' HT_Fallas is a shared lookup keyed by Falla and must be assigned before
                        ' any item with a Falla is built. A Falla missing from it shows an empty
                        ' cell.
                        If HT_Fallas.Contains(D.Falla) Then
                            SubItems.Add(HT_Fallas.Item(D.Falla))
                        Else
                            SubItems.Add("")
                        End If
                    End If

                Case Enu.DiagnosticoDeMaquina.Parada
                    SubItems.Add(MsgService.GetMsg("MaquinaParada"))
                    SubItems.Add("")
                    SubItems.Add("")
                    SubItems.Add("")
            End Select
            SetearColor()
        End Sub

#Region "Miembros Privados"

        ''' <summary>
        ''' Shared across all DiagnosticoItem instances and never reset inside the class, so stripes
        ''' follow the order items were created or recoloured, not their position after sorting.
        ''' </summary>
        Public Shared i As Int32 = 0
        Public Shared HT_Fallas As Hashtable

#End Region

#Region "Miembros Públicos"

        Private D As MainTraq.Entity.Diagnostico

#End Region

#Region "Propiedades"

        Public ReadOnly Property Diagnostico() As MainTraq.Entity.Diagnostico
            Get
                Return D
            End Get
        End Property
#End Region

#Region "Metodos Públicos"

        ''' <summary>
        ''' Even counter values give White and odd ones Gainsboro, and each call advances the
        ''' counter. Calling it again on the same item can therefore flip its colour.
        ''' </summary>
        Public Sub SetearColor()
            If (i And 1) = 1 Then
                BackColor = System.Drawing.Color.Gainsboro
            Else
                BackColor = System.Drawing.Color.White
            End If
            i += 1
        End Sub

        ''' <summary>
        ''' Refreshes only the fault column, for example after HT_Fallas has been repopulated.
        ''' </summary>
        Public Sub ActualizarFalla()
            SubItems.Item(4).Text = ""
            If Not D.Falla Is Nothing Then
                If HT_Fallas.Contains(D.Falla) Then
                    SubItems.Item(4).Text = HT_Fallas.Item(D.Falla)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Rewrites the existing subitems in place. For Normal and Parada only column 1 is
        ''' rewritten, so columns 2 to 4 keep whatever text they held before.
        ''' </summary>
        Public Sub Actualizar(ByVal D As Entity.Diagnostico)
            Me.D = D
            Me.Text = D.Fecha.ToShortDateString
            Select Case D.Tipo
                Case Enu.DiagnosticoDeMaquina.Normal
                    SubItems.Item(1).Text = MsgService.GetMsg("SinObservaciones")

                Case Enu.DiagnosticoDeMaquina.Observada
                    If D.Observacion.Length > 50 Then
                        SubItems.Item(1).Text = D.Observacion.Substring(0, 49)
                    Else
                        SubItems.Item(1).Text = D.Observacion
                    End If

                    Select Case D.Prioridad
                        Case Enu.Prioridad.Alta
                            SubItems.Item(2).Text = MsgService.GetMsg("Alta")
                        Case Enu.Prioridad.Media
                            SubItems.Item(2).Text = MsgService.GetMsg("Media")
                        Case Enu.Prioridad.Baja
                            SubItems.Item(2).Text = MsgService.GetMsg("Baja")
                        Case Enu.Prioridad.SinPrioridad
                            SubItems.Item(2).Text = MsgService.GetMsg("SinPrioridad")
                    End Select
                    If D.ObservacionCumplida Then
                        SubItems.Item(3).Text = MsgService.GetMsg("Si")
                    Else
                        SubItems.Item(3).Text = MsgService.GetMsg("No")
                    End If

                    If D.Falla Is Nothing Then
                        SubItems.Item(4).Text = ""
                    Else
                        If HT_Fallas.Contains(D.Falla) Then
                            SubItems.Item(4).Text = HT_Fallas.Item(D.Falla)
                        Else
                            SubItems.Item(4).Text = ""

                        End If
                    End If

                Case Enu.DiagnosticoDeMaquina.Parada
                    SubItems.Item(1).Text = MsgService.GetMsg("MaquinaParada")
            End Select
        End Sub

#End Region

    End Class

#End Region

#Region "MantenimientoItem para ListView"

    ''' <summary>
    ''' A two-column list view row for one Mantenimiento: the date and the title.
    ''' </summary>
    Private Class MantenimientoItem
        Inherits ListViewItem

        Public Sub New(ByVal M As Mantenimiento)
            Me.M = M
            ' The date is converted to text implicitly, so its format follows the current culture.
            Text = M.Fecha
            SubItems.Add(M.Titulo)
            SetearColor()
        End Sub

#Region "Miembros Privados"

        ''' <summary>
        ''' A separate counter from DiagnosticoItem's, so the two lists stripe independently.
        ''' </summary>
        Public Shared i As Int32 = 0

#End Region

#Region "Miembros Públicos"

        Private M As Mantenimiento

#End Region

#Region "Propiedades"

        Public ReadOnly Property Mantenimiento() As Mantenimiento
            Get
                Return M
            End Get
        End Property

#End Region

#Region "Metodos Publicos"

        ''' <summary>
        ''' Only drops the reference to the entity; the ListViewItem itself is left as it was.
        ''' </summary>
        Public Sub Dispose()
            M = Nothing
        End Sub

        Public Sub SetearColor()
            If (i And 1) = 1 Then
                BackColor = System.Drawing.Color.Gainsboro
            Else
                BackColor = System.Drawing.Color.White
            End If
            i += 1
        End Sub

        Public Sub Actualizar(ByVal M As Mantenimiento)
            Me.M = M

            Text = M.Fecha
            SubItems.Item(1).Text = M.Titulo
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Sorts maintenance rows newest first by swapping the arguments in Date.Compare.
    ''' </summary>
    Public Class Comp_LVI_Mant
        Implements System.Collections.IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return Date.Compare(CType(y, MantenimientoItem).Mantenimiento.Fecha, CType(x, MantenimientoItem).Mantenimiento.Fecha)
        End Function
    End Class

#End Region

End Class
