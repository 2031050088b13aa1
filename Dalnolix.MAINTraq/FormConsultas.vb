' Runs fixed and custom queries over machines, diagnoses and maintenance records, shows the
' results in one of three list views, opens a detail dialog for the selected row and prints the
' visible list as a paged table. Each menu handler sets SB.Text to a description of the query,
' calls a service method and passes the returned ArrayList to one of the CargarLVCon* loaders.
' Each loader clears and shows its own list, hides the other two, sorts the data with a private
' comparer and stores each record in the row's Tag. Which list is visible is the shared state that
' MostrarDetalle and B_Imprimir_Click later read to choose the record type and the columns.
' Printing copies headings, width fractions and the item collection into fields, then the
' PrintPage handler counts pages once and draws each page, resuming at the row where the previous
' page stopped.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MAINTraq.Fallas
Imports MsgService = Dalnolix.MAINTraq.Fallas.MsgService

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Dalnolix.ImpresiondeDocumentos


Friend Class FormConsultas

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier código de inicialización después de la llamada a InitializeComponent

    End Sub

    ''' <summary>
    ''' Row currently selected in whichever list is visible; every loader resets it to Nothing, and
    ''' the double-click, right-click and detail handlers read its Tag.
    ''' </summary>
    Dim LVI_Seleccionado As ListViewItem
    ''' <summary>
    ''' Failure catalog loaded once in FormConsultas_Load; Nothing when the failure database could
    ''' not be selected, which makes the failure-name lookup return an empty string.
    ''' </summary>
    Dim ArregloFallas As ArrayList

#Region " Menu de Maquinas "

    Private Sub MI_MaquinasEnAlarma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MaquinasEnAlarma.Click
        SB.Text = MsgService.GetMsg("Consultas1")
        CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinasEnAlarma)
    End Sub

    ''' <summary>
    ''' Asks for Normal-state machines with the diagnosis filter on and a literal 0 as the diagnosis
    ''' value, the date filter being off.
    ''' </summary>
    Private Sub MI_MaquinasSinDiag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MaquinasSinDiag.Click
        SB.Text = MsgService.GetMsg("Consultas2")
        CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinas( _
            False, _
            Nothing, _
            Nothing, _
            False, _
            Entity.Enu.Estado.Normal, _
            True, _
            0))
    End Sub

    Private Sub MI_MaquinasConObs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MaquinasConObs.Click
        SB.Text = MsgService.GetMsg("Consultas3")
        CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinas( _
            False, _
            Nothing, _
            Nothing, _
            False, _
            Entity.Enu.Estado.Normal, _
            True, _
            Entity.Enu.DiagnosticoDeMaquina.Observada))
    End Sub

    Private Sub MI_MaquinasParadas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MaquinasParadas.Click
        SB.Text = MsgService.GetMsg("Consultas4")
        CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinas( _
            False, _
            Nothing, _
            Nothing, _
            False, _
            Entity.Enu.Estado.Normal, _
            True, _
            Entity.Enu.DiagnosticoDeMaquina.Parada))
    End Sub

    ''' <summary>
    ''' The date range starts eight days back and ends now, so it covers a little more than one
    ''' week.
    ''' </summary>
    Private Sub MI_MaquinasMedidasUltSem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MaquinasMedidasUltSem.Click
        SB.Text = MsgService.GetMsg("Consultas5")
        CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinas( _
            True, _
            Now.AddDays(-8), _
            Now, _
            False, _
            Entity.Enu.Estado.Normal, _
            False, _
            0))
    End Sub

    ''' <summary>
    ''' The range runs from a fixed early date up to 30 days before now, so only dates older than 30
    ''' days fall inside it.
    ''' </summary>
    Private Sub MI_MaquinasNoMedidasMes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MaquinasNoMedidasMes.Click
        SB.Text = MsgService.GetMsg("Consultas6")
        CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinas( _
            True, _
            New Date(1900, 1, 1), _
            Now.AddDays(-30), _
            False, _
            Entity.Enu.Estado.Normal, _
            False, _
            0))
    End Sub

    ''' <summary>
    ''' The dialog's flags decide both the description text and which filters the service applies;
    ''' nothing happens on Cancel.
    ''' </summary>
    Private Sub MI_MaquinasPersonalizada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MaquinasPersonalizada.Click
        Dim FMP As New FormMaquinaPersonalizada
        If FMP.ShowDialog = DialogResult.OK Then
            Dim S As String = MsgService.GetMsg("Consultas7") & " "
            ' Parts are joined with ", " only when an earlier part was written, e.g. state and
            ' date but no diagnosis gives "state text, date text" with no stray comma.
            If FMP.PorEstado Then
                S &= MsgService.GetMsg("Consultas8") & " " & FMP.Estado.ToString().ToLower()
            End If
            ' A diagnosis value outside the four listed cases adds nothing to the text but is
            ' still passed to the query below.
            If FMP.PorDiagnostico Then
                If FMP.PorEstado Then S &= ", "
                Select Case FMP.Diagnostico
                    Case Entity.Enu.DiagnosticoDeMaquina.Normal
                        S &= MsgService.GetMsg("Consultas9")
                    Case Entity.Enu.DiagnosticoDeMaquina.Observada
                        S &= MsgService.GetMsg("Consultas10")
                    Case Entity.Enu.DiagnosticoDeMaquina.Parada
                        S &= MsgService.GetMsg("Consultas11")
                    Case Entity.Enu.DiagnosticoDeMaquina.SinDiagnosticar
                        S &= MsgService.GetMsg("Consultas12")
                End Select
            End If
            If FMP.PorFecha Then
                If FMP.PorEstado Or FMP.PorDiagnostico Then S &= (", ")
                S &= MsgService.GetMsg("Consultas13") & " " & FMP.FechaDesde.ToShortDateString _
                    & " " & MsgService.GetMsg("Consultas14") & " " & FMP.FechaHasta.ToShortDateString
            End If
            SB.Text = S
            ' The FechaDesde and FechaHasta values are passed even when PorFecha is False; the
            ' flag tells the service whether to use them.
            CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinas( _
                FMP.PorFecha, _
                FMP.FechaDesde, _
                FMP.FechaHasta, _
                FMP.PorEstado, _
                FMP.Estado, _
                FMP.PorDiagnostico, _
                FMP.Diagnostico))
        End If

    End Sub

    Private Sub MI_NuncaMedidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_NuncaMedidas.Click
        SB.Text = MsgService.GetMsg("Consultas15")
        CargarLVConMaquinas(MaquinaService.GetConsultaDeMaquinasNuncaMedidas)
    End Sub

#End Region


#Region " Menu de Diagnosticos "

    ''' <summary>
    ''' Observed diagnoses whose observation has not been fulfilled, per the False second argument.
    ''' </summary>
    Private Sub MI_DiagSinCumplir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_DiagSinCumplir.Click
        SB.Text = MsgService.GetMsg("Consultas16")
        CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorDiagnostico(Entity.Enu.DiagnosticoDeMaquina.Observada, False))
    End Sub

    ''' <summary>
    ''' Seven-day window ending now, one day shorter than the machine query's window.
    ''' </summary>
    Private Sub MI_DiagUltSem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_DiagUltSem.Click
        SB.Text = MsgService.GetMsg("Consultas17")
        CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorDiagnostico(Now.AddDays(-7), Now))
    End Sub

    Private Sub MI_DiagDeMaqObs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_DiagDeMaqObs.Click
        SB.Text = MsgService.GetMsg("Consultas18")
        CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorDiagnostico(Entity.Enu.DiagnosticoDeMaquina.Observada))
    End Sub

    ''' <summary>
    ''' The typed text is passed unchanged as the machine key; an empty entry is not checked here.
    ''' </summary>
    Private Sub MI_DiagDeMaq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_DiagDeMaq.Click
        Dim FT As New FormTexto
        FT.Text = MsgService.GetMsg("Consultas19")
        FT.TextoDelLabel = MsgService.GetMsg("Consultas20")
        If FT.ShowDialog = DialogResult.OK Then
            SB.Text = MsgService.GetMsg("Consultas21") & ": " & FT.TextoEscrito
            CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorMaquina(FT.TextoEscrito))
        End If
    End Sub

    ''' <summary>
    ''' The dialog is built on the shared failure catalog; the chosen failure's text is shown while
    ''' its code is the query key.
    ''' </summary>
    Private Sub MI_DiagDeFalla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_DiagDeFalla.Click
        Dim FF As New FormFallas(ArregloFallas)
        If FF.ShowDialog = DialogResult.OK Then
            SB.Text = MsgService.GetMsg("Consultas22") & ":  " & FF.Falla.Falla
            CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorFalla(FF.Falla.Codigo))
        End If
    End Sub

    Private Sub MI_BajaPrioridad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_BajaPrioridad.Click
        SB.Text = MsgService.GetMsg("Consultas23")
        CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorPrioridad(Entity.Enu.Prioridad.Baja))
    End Sub

    Private Sub MI_AltaPrioridad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AltaPrioridad.Click
        SB.Text = MsgService.GetMsg("Consultas24")
        CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorPrioridad(Entity.Enu.Prioridad.Alta))
    End Sub

    Private Sub MI_MediaPrioridad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MediaPrioridad.Click
        SB.Text = MsgService.GetMsg("Consultas25")
        CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorPrioridad(Entity.Enu.Prioridad.Media))
    End Sub

    Private Sub MI_SinPrioridad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_SinPrioridad.Click
        SB.Text = MsgService.GetMsg("Consultas26")
        CargarLVConDiagnosticos(DiagnosticoService.GetConsultaPorPrioridad(Entity.Enu.Prioridad.SinPrioridad))
    End Sub

    ''' <summary>
    ''' Picks one of nine service overloads from the PorDiagnostico, PorFecha,
    ''' PorObservacionCumplida and PorPrioridad flags, so every path assigns Resultados before the
    ''' list is loaded.
    ''' </summary>
    Private Sub MI_DiagPersonalizada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_DiagPersonalizada.Click
        Dim FC As New FormDiagnosticoPersonalizado
        Dim Resultados As IList
        If FC.ShowDialog = DialogResult.OK Then
            Dim S As String = MsgService.GetMsg("Consultas27")
            ' Only an Observada diagnosis adds the fulfilled or not-fulfilled wording; Normal and
            ' Parada add just their own label.
            If FC.PorDiagnostico Then
                If FC.Diagnostico = Entity.Enu.DiagnosticoDeMaquina.Normal Then
                    S &= (" " + MsgService.GetMsg("Consultas9"))
                End If
                If FC.Diagnostico = Entity.Enu.DiagnosticoDeMaquina.Observada Then
                    S &= (" " + MsgService.GetMsg("Consultas10"))
                    If FC.PorObservacionCumplida Then
                        If FC.ObservacionCumplida Then S &= (" " + MsgService.GetMsg("Consultas28"))
                        If Not FC.ObservacionCumplida Then S &= (" " + MsgService.GetMsg("Consultas29"))
                    End If
                End If
                If FC.Diagnostico = Entity.Enu.DiagnosticoDeMaquina.Parada Then
                    S &= (" " + MsgService.GetMsg("Consultas30"))
                End If
                ' With a diagnosis chosen, the date part is joined with a comma and the date range
                ' is only sent to the service when PorFecha is set.
                If FC.PorFecha Then
                    S &= ", " & MsgService.GetMsg("Consultas31") _
                        & " " & FC.FechaDesde.ToShortDateString _
                        & " " & MsgService.GetMsg("Consultas14") _
                        & " " & FC.FechaHasta.ToShortDateString
                    ' Four combinations of the fulfilled and priority flags map to four overloads
                    ' that take the date range.
                    If FC.PorObservacionCumplida Then
                        If FC.PorPrioridad Then
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.FechaDesde, _
                                FC.FechaHasta, _
                                FC.Diagnostico, _
                                FC.ObservacionCumplida, _
                                FC.Prioridad)
                        Else
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.FechaDesde, _
                                FC.FechaHasta, _
                                FC.Diagnostico, _
                                FC.ObservacionCumplida)
                        End If
                    Else
                        If FC.PorPrioridad Then
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.FechaDesde, _
                                FC.FechaHasta, _
                                FC.Diagnostico, _
                                FC.Prioridad)
                        Else
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.FechaDesde, _
                                FC.FechaHasta, _
                                FC.Diagnostico)
                        End If
                    End If
                Else
                    If FC.PorObservacionCumplida Then
                        If FC.PorPrioridad Then
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.Diagnostico, _
                                FC.ObservacionCumplida, _
                                FC.Prioridad)
                        Else
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.Diagnostico, _
                                FC.ObservacionCumplida)
                        End If
                    Else
                        If FC.PorPrioridad Then
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.Diagnostico, _
                                FC.Prioridad)
                        Else
                            Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                                FC.Diagnostico)
                        End If
                    End If
                End If
            Else
                ' Without a diagnosis filter only the date range is used, whatever the other flags
                ' say.
                S &= " " & MsgService.GetMsg("Consultas31") _
                    & " " & FC.FechaDesde.ToShortDateString _
                    & " " & MsgService.GetMsg("Consultas14") _
                    & " " & FC.FechaHasta.ToShortDateString
                Resultados = DiagnosticoService.GetConsultaPorDiagnostico( _
                    FC.FechaDesde, _
                    FC.FechaHasta)
            End If
            SB.Text = S
            CargarLVConDiagnosticos(Resultados)
        End If
    End Sub

#End Region

#Region " Menu de Mantenimientos "

    ''' <summary>
    ''' The two chosen dates appear in the description and bound the maintenance query.
    ''' </summary>
    Private Sub MI_MantenimientosFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MantenimientosFecha.Click
        Dim FF As New FormFechas
        If FF.ShowDialog = DialogResult.OK Then
            SB.Text = MsgService.GetMsg("Consultas32") & " " & FF.FechaDesde.ToShortDateString _
                & " " & MsgService.GetMsg("Consultas14") & " " & FF.FechaHasta.ToShortDateString
            CargarLVConMantenimientos( _
                MantenimientoService.GetConsultaDeMantenimiento( _
                FF.FechaDesde, FF.FechaHasta))
        End If
    End Sub

    Private Sub MI_MantenimientosMaquina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MantenimientosMaquina.Click
        Dim FT As New FormTexto
        FT.Text = MsgService.GetMsg("Consultas19")
        FT.TextoDelLabel = MsgService.GetMsg("Consultas20")
        If FT.ShowDialog = DialogResult.OK Then
            SB.Text = MsgService.GetMsg("Consultas33") & ": " & FT.TextoEscrito
            CargarLVConMantenimientos(MantenimientoService.GetConsultaDeMantenimiento(FT.TextoEscrito))
        End If
    End Sub

    ''' <summary>
    ''' Free-text search; the text is shown in quotes so leading or trailing spaces stay visible.
    ''' </summary>
    Private Sub MI_MantenimientosBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MantenimientosBuscar.Click
        Dim FT As New FormTexto
        FT.Text = MsgService.GetMsg("Consultas34")
        FT.TextoDelLabel = MsgService.GetMsg("Consultas35")
        If FT.ShowDialog = DialogResult.OK Then
            SB.Text = MsgService.GetMsg("Consultas36") & ": """ & FT.TextoEscrito & """"
            CargarLVConMantenimientos(MantenimientoService.GetConsultaDeMantenimientoPorTexto(FT.TextoEscrito))
        End If
    End Sub

#End Region


#Region " Cargar ListViews "

    ''' <summary>
    ''' Upper-cased name of the selected database, set on load and prefixed with a backslash to
    ''' every row's path.
    ''' </summary>
    Dim StrDB As String

    ''' <summary>
    ''' Fills the machine list; the first column is the database-qualified path, then name, date,
    ''' diagnosis text and state text, and each row's image follows the state.
    ''' </summary>
    Private Sub CargarLVConMaquinas(ByVal Maquinas As ArrayList)
        LV_Maquinas.Items.Clear()
        LV_Maquinas.Visible = True
        LV_Diagnosticos.Visible = False
        LV_Mantenimientos.Visible = False
        LVI_Seleccionado = Nothing
        ' A Nothing result leaves the list visible but empty, and the selection already cleared.
        If Maquinas Is Nothing Then Exit Sub
        ' Sorting changes the order of the ArrayList the service returned.
        Maquinas.Sort(New CompMaq)
        Dim cont As Integer = 0
        For Each info As Entity.Maquina.InfoParaConsulta In Maquinas
            ' Image 1 is only a starting value; each state case below overwrites it.
            Dim LVI As New ListViewItem(StrDB + "\" + info.Path, 1)
            LVI.SubItems.Add(info.Nombre)
            ' Comparing a Date with Nothing tests for the default Date value, which is shown as
            ' "-".
            If info.Fecha = Nothing Then
                LVI.SubItems.Add("-")
            Else
                LVI.SubItems.Add(info.Fecha.ToShortDateString)
            End If
            LVI.SubItems.Add(GetStr(info.Diagnostico))
            ' Normal state shows "-" in the state column; any state not listed adds no column, so
            ' that row has fewer sub-items.
            Select Case info.Estado
                Case Entity.Enu.Estado.Alarma
                    LVI.ImageIndex = 2
                    LVI.SubItems.Add(MsgService.GetMsg("Consultas37"))
                Case Entity.Enu.Estado.Peligro
                    LVI.ImageIndex = 3
                    LVI.SubItems.Add(MsgService.GetMsg("Consultas38"))
                Case Entity.Enu.Estado.Normal
                    LVI.ImageIndex = 0
                    LVI.SubItems.Add("-")
                Case Entity.Enu.Estado.NoDefinido
                    LVI.ImageIndex = 1
                    LVI.SubItems.Add(MsgService.GetMsg("Consultas39"))
            End Select
            ' Bitwise And with 1 is non-zero for odd counts: row 0 white, row 1 WhiteSmoke, row 2
            ' white, giving alternating stripes.
            If cont And 1 Then
                LVI.BackColor = Color.WhiteSmoke
            Else
                LVI.BackColor = Color.White
            End If
            cont += 1
            ' The Tag holds the record so the detail dialogs can be opened from the row later.
            LVI.Tag = info
            LV_Maquinas.Items.Add(LVI)
        Next
        ' A width of -2 makes the list view size this column to its header, and a last column to
        ' the remaining width.
        CM_Diagnostico.Width = -2
    End Sub

    ''' <summary>
    ''' Fills the diagnosis list with path, machine, a diagnosis-dependent text column, priority,
    ''' date and failure name, in that order.
    ''' </summary>
    Private Sub CargarLVConDiagnosticos(ByVal Diagnosticos As ArrayList)
        LV_Diagnosticos.Items.Clear()
        LV_Diagnosticos.Visible = True
        LV_Maquinas.Visible = False
        LV_Mantenimientos.Visible = False
        LVI_Seleccionado = Nothing
        If Diagnosticos Is Nothing Then Exit Sub
        Diagnosticos.Sort(New CompDiag)
        Dim cont As Integer = 0
        Dim LVI As ListViewItem
        For Each info As Entity.Diagnostico.InfoParaConsulta In Diagnosticos
            LVI = New ListViewItem(StrDB + "\" + info.Path)
            LVI.SubItems.Add(info.NombreDeMaquina)
            ' Observada shows the observation text and a priority label; Normal and Parada show a
            ' fixed label and an empty priority column.
            Select Case info.Tipo
                Case Entity.Enu.DiagnosticoDeMaquina.Normal
                    LVI.SubItems.Add(MsgService.GetMsg("Consultas45"))
                    LVI.SubItems.Add("")
                Case Entity.Enu.DiagnosticoDeMaquina.Observada
                    LVI.SubItems.Add(info.Observacion)
                    ' An unknown priority adds no priority column, which shifts the date and
                    ' failure one column left for that row.
                    Select Case info.Prioridad
                        Case Entity.Enu.Prioridad.Alta
                            LVI.SubItems.Add(MsgService.GetMsg("Consultas40"))
                        Case Entity.Enu.Prioridad.Baja
                            LVI.SubItems.Add(MsgService.GetMsg("Consultas41"))
                        Case Entity.Enu.Prioridad.Media
                            LVI.SubItems.Add(MsgService.GetMsg("Consultas42"))
                        Case Entity.Enu.Prioridad.SinPrioridad
                            LVI.SubItems.Add(MsgService.GetMsg("Consultas43"))
                        Case Else
                            'nada
                    End Select
                Case Entity.Enu.DiagnosticoDeMaquina.Parada
                    LVI.SubItems.Add(MsgService.GetMsg("Consultas44"))
                    LVI.SubItems.Add("")
            End Select
            ' Diagnosis rows always show a date, unlike machine rows, which test for an empty one.
            LVI.SubItems.Add(info.Fecha.ToShortDateString)
            ' Failure code is turned into its catalog text through the String overload of GetStr.
            LVI.SubItems.Add(GetStr(info.Falla))
            If cont And 1 Then
                LVI.BackColor = Color.WhiteSmoke
            Else
                LVI.BackColor = Color.White
            End If
            cont += 1
            LVI.Tag = info
            LV_Diagnosticos.Items.Add(LVI)
        Next
        CD_Falla.Width = -2
    End Sub

    ''' <summary>
    ''' Fills the maintenance list with path, machine, title, date and description, striped like the
    ''' other lists.
    ''' </summary>
    Private Sub CargarLVConMantenimientos(ByVal Mantenimientos As ArrayList)
        LV_Mantenimientos.Items.Clear()
        LV_Maquinas.Visible = False
        LV_Diagnosticos.Visible = False
        LV_Mantenimientos.Visible = True
        LVI_Seleccionado = Nothing
        If Mantenimientos Is Nothing Then Exit Sub
        ' Sorted by path, machine name and then newest date first, per CompMant.
        Mantenimientos.Sort(New CompMant)
        Dim cont As Integer = 0
        For Each info As Entity.Mantenimiento.InfoParaConsulta In Mantenimientos
            Dim LVI As New ListViewItem(StrDB + "\" + info.Path)
            LVI.SubItems.Add(info.NombreDeMaquina)
            LVI.SubItems.Add(info.Titulo)
            LVI.SubItems.Add(info.Fecha.ToShortDateString)
            LVI.SubItems.Add(info.Descripcion)
            If cont And 1 Then
                LVI.BackColor = Color.WhiteSmoke
            Else
                LVI.BackColor = Color.White
            End If
            cont += 1
            LVI.Tag = info
            LV_Mantenimientos.Items.Add(LVI)
        Next
        ' Description column is sized by the same -2 rule used for the other lists.
        CMant_Descripcion.Width = -2
    End Sub

#Region " Comparadores "
    ''' <summary>
    ''' Orders machine records by Path, then Nombre, then Fecha descending; string comparisons use
    ''' String.Compare with current culture.
    ''' </summary>
    Private Class CompMaq
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim info1 As Entity.Maquina.InfoParaConsulta = CType(x, Entity.Maquina.InfoParaConsulta)
            Dim info2 As Entity.Maquina.InfoParaConsulta = CType(y, Entity.Maquina.InfoParaConsulta)
            If info1.Path = info2.Path Then
                If info1.Nombre = info2.Nombre Then
                    ' Arguments are swapped so a later Fecha sorts before an earlier one for the
                    ' same path and name.
                    Return Date.Compare(info2.Fecha, info1.Fecha)
                Else
                    Return String.Compare(info1.Nombre, info2.Nombre)
                End If
            Else
                Return String.Compare(info1.Path, info2.Path)
            End If
        End Function
    End Class

    ''' <summary>
    ''' Same ordering as CompMaq using NombreDeMaquina: path, machine name, then newest date first.
    ''' </summary>
    Private Class CompDiag
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim info1 As Entity.Diagnostico.InfoParaConsulta = CType(x, Entity.Diagnostico.InfoParaConsulta)
            Dim info2 As Entity.Diagnostico.InfoParaConsulta = CType(y, Entity.Diagnostico.InfoParaConsulta)
            If info1.Path = info2.Path Then
                If info1.NombreDeMaquina = info2.NombreDeMaquina Then
                    Return Date.Compare(info2.Fecha, info1.Fecha)
                Else
                    Return String.Compare(info1.NombreDeMaquina, info2.NombreDeMaquina)
                End If
            Else
                Return String.Compare(info1.Path, info2.Path)
            End If
        End Function
    End Class

    ''' <summary>
    ''' Same three-key ordering as CompDiag, applied to maintenance records.
    ''' </summary>
    Private Class CompMant
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim info1 As Entity.Mantenimiento.InfoParaConsulta = CType(x, Entity.Mantenimiento.InfoParaConsulta)
            Dim info2 As Entity.Mantenimiento.InfoParaConsulta = CType(y, Entity.Mantenimiento.InfoParaConsulta)
            If info1.Path = info2.Path Then
                If info1.NombreDeMaquina = info2.NombreDeMaquina Then
                    Return Date.Compare(info2.Fecha, info1.Fecha)
                Else
                    Return String.Compare(info1.NombreDeMaquina, info2.NombreDeMaquina)
                End If
            Else
                Return String.Compare(info1.Path, info2.Path)
            End If
        End Function
    End Class
#End Region

    ''' <summary>
    ''' Maps a diagnosis value to display text; SinDiagnosticar shows "-", and a value outside the
    ''' four cases returns Nothing.
    ''' </summary>
    Private Function GetStr(ByVal D As Entity.Enu.DiagnosticoDeMaquina) As String
        Select Case D
            Case Entity.Enu.DiagnosticoDeMaquina.Normal
                Return MsgService.GetMsg("Consultas45")
            Case Entity.Enu.DiagnosticoDeMaquina.Observada
                Return MsgService.GetMsg("Consultas46")
            Case Entity.Enu.DiagnosticoDeMaquina.Parada
                Return MsgService.GetMsg("Consultas44")
            Case Entity.Enu.DiagnosticoDeMaquina.SinDiagnosticar
                Return "-"
        End Select
    End Function

    ''' <summary>
    ''' Looks up a failure code in the catalog by linear scan and returns its text, or Nothing when
    ''' no code matches.
    ''' </summary>
    Private Function GetStr(ByVal Falla As String) As String
        ' Without a catalog every failure column shows an empty string.
        If ArregloFallas Is Nothing Then Return ""
        ' Each catalog element must be a Falla entity or the For Each cast throws.
        For Each F As Fallas.Entity.Falla In ArregloFallas
            If F.Codigo = Falla Then
                Return F.Falla
            End If
        Next
    End Function


    ''' <summary>
    ''' Opens the detail dialog for the selected row; MostrarDetalle itself does not check for an
    ''' empty selection.
    ''' </summary>
    Private Sub MI_Detalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Detalle.Click
        MostrarDetalle()
    End Sub

    ''' <summary>
    ''' One handler for all three lists keeps LVI_Seleccionado in step with the visible list.
    ''' </summary>
    Private Sub LV__SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV_Maquinas.SelectedIndexChanged, LV_Diagnosticos.SelectedIndexChanged, LV_Mantenimientos.SelectedIndexChanged
        ' Sender is Object, so the members inside this block are resolved late at run time.
        With sender
            ' Only the visible list may change the shared selection, so events from the hidden
            ' lists leave it alone.
            If .Visible Then
                If .SelectedItems.Count > 0 Then
                    LVI_Seleccionado = .SelectedItems(0)
                Else
                    LVI_Seleccionado = Nothing
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Double-click opens detail only when a row is selected.
    ''' </summary>
    Private Sub LV__DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Maquinas.DoubleClick, LV_Diagnosticos.DoubleClick, LV_Mantenimientos.DoubleClick
        If LVI_Seleccionado Is Nothing Then Exit Sub
        MostrarDetalle()
    End Sub

    ''' <summary>
    ''' Right-click shows the context menu at the mouse point relative to the clicked list, but only
    ''' with a selection.
    ''' </summary>
    Private Sub LV__MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Maquinas.MouseUp, LV_Diagnosticos.MouseUp, LV_Mantenimientos.MouseUp
        If LVI_Seleccionado Is Nothing Then Exit Sub
        If e.Button = MouseButtons.Right Then
            CM_Detalle.Show(sender, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Chooses the detail dialog from whichever list is visible and casts the selected row's Tag to
    ''' that list's record type, so Tag and list must match.
    ''' </summary>
    Private Sub MostrarDetalle()
        If LV_Diagnosticos.Visible Then
            Dim FDD As New FormDetalleDiagnostico(CType(LVI_Seleccionado.Tag, Entity.Diagnostico.InfoParaConsulta), ArregloFallas)
            FDD.ShowDialog()
        ElseIf LV_Mantenimientos.Visible Then
            Dim FDM As New FormDetalleMantenimiento(CType(LVI_Seleccionado.Tag, Entity.Mantenimiento.InfoParaConsulta))
            FDM.ShowDialog()
        End If
        ' A separate If instead of ElseIf; since the loaders make only one list visible, at most
        ' one dialog opens.
        If LV_Maquinas.Visible Then
            Dim FDM As New FormDetalleMaquina(CType(LVI_Seleccionado.Tag, Entity.Maquina.InfoParaConsulta))
            FDM.ShowDialog()
        End If
    End Sub


#End Region

#Region " Cargar Form "
    ''' <summary>
    ''' Prepares the shared state the loaders use: the failure catalog and the database name prefix.
    ''' </summary>
    Private Sub FormConsultas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Mensaje As String
        ' Mensaje is passed ByRef and receives the service's message; it is not shown here.
        If Fallas.Service.FallasDBService.SelectDataBase(Mensaje) Then
            ArregloFallas = Fallas.Service.FallasService.GetFallas
        Else
            ArregloFallas = Nothing
        End If
        ' Read on every load, so the prefix follows the database selected when the form opens.
        StrDB = DataBaseService.GetDataBaseSeleccionada.Nombre.ToUpper
    End Sub

    ''' <summary>
    ''' Closes the failure database opened in FormConsultas_Load whether or not selecting it
    ''' succeeded.
    ''' </summary>
    Private Sub FormConsultas_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Fallas.Service.FallasDBService.CloseDataBase()
    End Sub

#End Region

#Region " Imprimir "

    ''' <summary>
    ''' Drawing resources for printing: f draws the page title, fh the column headings and fi the
    ''' row text.
    ''' </summary>
    Dim Lapiz As New System.Drawing.Pen(Drawing.Color.Black)
    Dim PincelTitulo As New System.Drawing.SolidBrush(Drawing.Color.FromArgb(200, 200, 200))
    Dim PincelNegro As New System.Drawing.SolidBrush(Drawing.Color.Black)
    Dim PincelGris As New System.Drawing.SolidBrush(Drawing.Color.FromArgb(224, 224, 224))
    Dim f As New Font("Arial", 10, FontStyle.Regular)
    Dim fh As New Font("Arial", 7, FontStyle.Bold)
    Dim fi As New Font("Arial", 7, FontStyle.Regular)

    ''' <summary>
    ''' Page count is computed on the first page; NumeroDePagina counts pages drawn; AltoDisp holds
    ''' the remaining height during counting and drawing.
    ''' </summary>
    Private CantidadDePaginas As Integer
    Private NumeroDePagina As Integer
    Private AnchoDisp As Single
    Private AltoDisp As Single

    ''' <summary>
    ''' Column headings and, in P1 to P6, each column's share of the printable width; P6 of 0 means
    ''' no sixth column.
    ''' </summary>
    Private Str1 As String
    Private Str2 As String
    Private Str3 As String
    Private Str4 As String
    Private Str5 As String
    Private Str6 As String
    Private P1 As Single
    Private P2 As Single
    Private P3 As Single
    Private P4 As Single
    Private P5 As Single
    Private P6 As Single
    ''' <summary>
    ''' Row height unit; every measured row height is rounded up to a multiple of it.
    ''' </summary>
    Private Const ALTO_FILA As Integer = 16

    ''' <summary>
    ''' Drawn centred in the footer of every page.
    ''' </summary>
    Public TextoLicencia As String

    ''' <summary>
    ''' Header object obtained from EncabezadoService and drawn at the top of every page.
    ''' </summary>
    Private Encabezado As I_Region

    ''' <summary>
    ''' Next list row to print; it carries over between PrintPage calls so each page continues where
    ''' the last one stopped.
    ''' </summary>
    Private Index As Integer = 0

    ''' <summary>
    ''' Sets the columns and item source from the visible list, resets the paging state and starts
    ''' printing.
    ''' </summary>
    Private Sub B_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Imprimir.Click

        ' Assigning a new document to the event-bound field attaches the PrintPage handler to it.
        PDocument = New PrintDocument
        Dim P As New PrintDialog
        P.Document = PDocument
        P.AllowSelection = False
        P.AllowPrintToFile = False
        P.AllowSomePages = False
        ' Reset first so that only the diagnosis branch, which sets P6, prints a sixth column.
        P6 = 0
        If P.ShowDialog = DialogResult.OK Then
            Try

                ' Diagnosis fractions add up to 144/144, so the six columns fill the width
                ' exactly.
                If LV_Diagnosticos.Visible Then
                    Str1 = MsgService.GetMsg("Consultas47")
                    Str2 = MsgService.GetMsg("Consultas48")
                    Str3 = MsgService.GetMsg("Consultas49")
                    Str4 = MsgService.GetMsg("Consultas50")
                    Str5 = MsgService.GetMsg("Consultas51")
                    Str6 = MsgService.GetMsg("Consultas52")
                    P1 = 28 / 144
                    P2 = 24 / 144
                    P3 = 32 / 144
                    P4 = 20 / 144
                    P5 = 20 / 144
                    P6 = 20 / 144
                    Items = LV_Diagnosticos.Items
                End If
                If LV_Maquinas.Visible Then
                    Str1 = MsgService.GetMsg("Consultas47")
                    Str2 = MsgService.GetMsg("Consultas48")
                    Str3 = MsgService.GetMsg("Consultas53")
                    Str4 = MsgService.GetMsg("Consultas49")
                    Str5 = MsgService.GetMsg("Consultas54")
                    ' Machine fractions add to 30/30 over five columns; with a 600-unit width the
                    ' first column gets 11/30 × 600 = 220.
                    P1 = 11 / 30
                    P2 = 8 / 30
                    P3 = 3 / 30
                    P4 = 5 / 30
                    P5 = 3 / 30
                    Items = LV_Maquinas.Items
                End If
                If LV_Mantenimientos.Visible Then
                    Str1 = MsgService.GetMsg("Consultas47")
                    Str2 = MsgService.GetMsg("Consultas48")
                    Str3 = MsgService.GetMsg("Consultas55")
                    Str4 = MsgService.GetMsg("Consultas56")
                    Str5 = MsgService.GetMsg("Consultas57")
                    ' Maintenance fractions also add to 30/30 over five columns.
                    P1 = 7 / 30
                    P2 = 6 / 30
                    P3 = 6 / 30
                    P4 = 3 / 30
                    P5 = 8 / 30
                    Items = LV_Mantenimientos.Items
                End If

                ' Header is fetched for each print job, before any page is drawn.
                Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")

                ' Margins are in hundredths of an inch: 100 on the left and 60 on the other sides.
                PDocument.DefaultPageSettings.Margins = New Margins(100, 60, 60, 60)

                ' Zeroing these makes the first PrintPage call recount pages and start from the
                ' first row.
                CantidadDePaginas = 0
                NumeroDePagina = 0
                Index = 0

                PDocument.DocumentName = MsgService.GetMsg("Consultas58") + " - MAINTraq"
                ' Print raises PrintPage once per page until HasMorePages is False.
                PDocument.Print()

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lays out header, title, rows and footer inside the margins, counts pages on the first call
    ''' and draws one page.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDocument.PrintPage

        AnchoDisp = e.MarginBounds.Width
        AltoDisp = e.MarginBounds.Height

        NumeroDePagina += 1

        Dim RegionEncabezado As Rectangle
        Dim RegionTitulo As Rectangle
        Dim RegionItems As Rectangle
        Dim RegionPie As Rectangle

        ' The header's height comes from the header object measured against the full margin area.
        RegionEncabezado = New Rectangle(e.MarginBounds.X, _
            e.MarginBounds.Y, e.MarginBounds.Width, _
            Encabezado.GetSize(New Size(e.MarginBounds.Width, e.MarginBounds.Height), e.Graphics).Height)
        ' Title band is 30 high, 10 below the header.
        RegionTitulo = New Rectangle(e.MarginBounds.X, 10 + RegionEncabezado.Bottom, e.MarginBounds.Width, 30)
        ' Footer band is 20 high and ends 20 above the bottom margin.
        RegionPie = New Rectangle(e.MarginBounds.X, e.MarginBounds.Bottom - 40, e.MarginBounds.Width, 20)
        ' Rows fill the space between the title and the footer, with 10 of spacing on each side.
        RegionItems = New Rectangle(e.MarginBounds.X, 10 + RegionTitulo.Bottom, e.MarginBounds.Width, RegionPie.Top - 10 - RegionTitulo.Bottom)

        ' From page 2 on there is no title, so the row area starts right under the header and is
        ' taller.
        If NumeroDePagina > 1 Then
            RegionItems = New Rectangle(e.MarginBounds.X, 10 + RegionEncabezado.Bottom, e.MarginBounds.Width, RegionPie.Top - 10 - RegionEncabezado.Bottom)
        End If

        ' Counting heights subtract the header, title and two fixed gaps of 20, which is close to
        ' but not the same as the row-area heights used for drawing.
        SetCantidadDePaginas(e.Graphics, RegionItems.Width, e.MarginBounds.Height - RegionEncabezado.Height - RegionTitulo.Height - 20 - 20, e.MarginBounds.Height - RegionEncabezado.Height - 20 - 20)

        'Imprimir
        PrintEncabezado(e.Graphics, RegionEncabezado)
        PrintTitulo(e.Graphics, RegionTitulo)
        PrintItems(e.Graphics, RegionItems)
        PrintPie(e.Graphics, RegionPie)

        ' Paging stops once the drawn page number reaches the count computed on the first page.
        e.HasMorePages = (NumeroDePagina < CantidadDePaginas)

    End Sub

    ''' <summary>
    ''' Counts pages by simulating the row layout of PrintItems, with the first page's height and
    ''' the height of later pages as inputs.
    ''' </summary>
    Private Sub SetCantidadDePaginas(ByVal g As Graphics, ByVal Ancho As Single, ByVal AltoHoja1 As Single, ByVal AltoResto As Single)
        ' Runs only while the count is 0, which is on the first page after B_Imprimir_Click resets
        ' it.
        If CantidadDePaginas = 0 Then
            'página = 1

            'inicializo
            CantidadDePaginas = 1
            ' The heading row takes one ALTO_FILA from each page's height.
            AltoDisp = AltoHoja1 - ALTO_FILA
            Dim Falto As Integer

            Dim Cont As Integer = 0
            While Cont < Items.Count
                Falto = GetAltoItem(g, Items(Cont), Ancho)
                ' A row that fits uses up its height and the next row is tried on the same page.
                If Falto <= AltoDisp Then

                    'entra
                    AltoDisp -= Falto
                    Cont += 1
                Else

                    ' When the remaining height equals the whole height of either page kind, the
                    ' row is counted on this page and the page is marked full.
                    If AltoDisp = AltoHoja1 Or AltoDisp = AltoResto Then

                        'no entra y la hoja está vacía: no entra
                        AltoDisp = 0
                        Cont += 1

                    Else

                        'no entra y no está vacía: nueva hoja
                        CantidadDePaginas += 1
                        ' Otherwise a new page is counted and the same row is tried again on it,
                        ' since Cont is not advanced.
                        AltoDisp = AltoResto - ALTO_FILA

                    End If

                End If

            End While

        End If

    End Sub

    ''' <summary>
    ''' Places the header in its band and prints it, with page 0 passed each time.
    ''' </summary>
    Private Sub PrintEncabezado(ByVal g As Graphics, ByVal Lugar As Rectangle)

        With Encabezado

            .RegionDeImpresion = New RectangleF(CType(Lugar.X, Single), CType(Lugar.Y, Single), _
                CType(Lugar.Width, Single), CType(Lugar.Height, Single))

            .Pagina = 0
            .Imprimir(g, 0)

        End With

    End Sub

    ''' <summary>
    ''' Title, the upper-cased query description, is printed on the first page only.
    ''' </summary>
    Private Sub PrintTitulo(ByVal g As Graphics, ByVal Lugar As Rectangle)

        If NumeroDePagina <= 1 Then

            Me.PrintString(g, SB.Text.ToUpper, f, PincelNegro, Lugar, StringAlignment.Center)

        End If

    End Sub

    ''' <summary>
    ''' Item collection of the list chosen in B_Imprimir_Click; counting and drawing both read it.
    ''' </summary>
    Dim Items As ListView.ListViewItemCollection
    ''' <summary>
    ''' Draws the heading row and then as many list rows as fit, advancing Index across pages.
    ''' </summary>
    Private Sub PrintItems(ByVal g As Graphics, ByVal Lugar As Rectangle)

        ' Column rectangles are laid left to right, each starting at the previous one's right edge
        ' and taking its fraction of the width.
        Dim LugarIDF As New Rectangle(Lugar.X, Lugar.Y, CType(P1 * Lugar.Width, Integer), ALTO_FILA)
        Dim LugarPatente As New Rectangle(LugarIDF.Right, Lugar.Y, CType(P2 * Lugar.Width, Integer), ALTO_FILA)
        Dim LugarNumero As New Rectangle(LugarPatente.Right, Lugar.Y, CType(P3 * Lugar.Width, Integer), ALTO_FILA)
        Dim LugarCliente As New Rectangle(LugarNumero.Right, Lugar.Y, CType(P4 * Lugar.Width, Integer), ALTO_FILA)
        Dim LugarEstado As New Rectangle(LugarCliente.Right, Lugar.Y, CType(P5 * Lugar.Width, Integer), ALTO_FILA)
        Dim LugarFecha As New Rectangle(LugarEstado.Right, Lugar.Y, CType(P6 * Lugar.Width, Integer), ALTO_FILA)

        ' Clipping keeps row drawing inside the row area; PrintString narrows it per cell and
        ' restores it.
        g.Clip = New Region(Lugar)

        'titulos
        g.FillRectangle(PincelTitulo, New Rectangle(Lugar.X, Lugar.Y, Lugar.Width, ALTO_FILA))

        PrintString(g, Str1, fh, PincelNegro, LugarIDF, StringAlignment.Near)
        PrintString(g, Str2, fh, PincelNegro, LugarPatente, StringAlignment.Near)
        PrintString(g, Str3, fh, PincelNegro, LugarNumero, StringAlignment.Near)
        PrintString(g, Str4, fh, PincelNegro, LugarCliente, StringAlignment.Near)
        PrintString(g, Str5, fh, PincelNegro, LugarEstado, StringAlignment.Near)
        ' Sixth column is drawn only when its fraction gives it a non-zero width.
        If LugarFecha.Width > 0 Then
            PrintString(g, Str6, fh, PincelNegro, LugarFecha, StringAlignment.Near)
        End If
        ' Available height starts below the heading row, matching the start used by
        ' SetCantidadDePaginas.
        AltoDisp = Lugar.Height - ALTO_FILA
        Dim Altito As Integer
        Dim Y As Integer = Lugar.Y + ALTO_FILA
        Dim Cont As Integer = 0
        ' Rows are measured with the same GetAltoItem used for counting, so the drawn breaks match
        ' the counted ones.
        While Index < Items.Count
            Altito = GetAltoItem(g, Items(Index), Lugar.Width)
            LugarIDF.Y = Y
            LugarPatente.Y = Y
            LugarNumero.Y = Y
            LugarCliente.Y = Y
            LugarEstado.Y = Y
            LugarFecha.Y = Y
            ' A row that fits gets all its cells set to its height and moves Y and the remaining
            ' height down.
            If Altito <= AltoDisp Then

                'entra
                LugarIDF.Height = Altito
                LugarPatente.Height = Altito
                LugarNumero.Height = Altito
                LugarCliente.Height = Altito
                LugarEstado.Height = Altito
                LugarFecha.Height = Altito
                ' Cont restarts at 0 on each page, so the grey stripe is on the 2nd, 4th, ... row
                ' of every page.
                If Cont And 1 Then
                    g.FillRectangle(PincelGris, New Rectangle(Lugar.X, Y, Lugar.Width, Altito))
                End If
                PrintString(g, Items(Index).SubItems(0).Text, fi, PincelNegro, LugarIDF, StringAlignment.Near)
                PrintString(g, Items(Index).SubItems(1).Text, fi, PincelNegro, LugarPatente, StringAlignment.Near)
                PrintString(g, Items(Index).SubItems(2).Text, fi, PincelNegro, LugarNumero, StringAlignment.Near)
                PrintString(g, Items(Index).SubItems(3).Text, fi, PincelNegro, LugarCliente, StringAlignment.Near)
                PrintString(g, Items(Index).SubItems(4).Text, fi, PincelNegro, LugarEstado, StringAlignment.Near)
                If LugarFecha.Width > 0 Then
                    PrintString(g, Items(Index).SubItems(5).Text, fi, PincelNegro, LugarFecha, StringAlignment.Near)
                End If
                Y += Altito
                AltoDisp -= Altito
                Cont += 1
                Index += 1
            Else
                ' Only on an empty row area is a too-tall row drawn, cut to the remaining height;
                ' otherwise the row waits for the next page.
                If AltoDisp = Lugar.Height - ALTO_FILA Then

                    'no entra y está vacía: imprimo parcialmente

                    Altito = CInt(AltoDisp)
                    ' Cells are shrunk to the remaining height, so text beyond it is clipped by
                    ' PrintString.
                    LugarIDF.Height = Altito
                    LugarPatente.Height = Altito
                    LugarNumero.Height = Altito
                    LugarCliente.Height = Altito
                    LugarEstado.Height = Altito
                    LugarFecha.Height = Altito

                    If Cont Mod 2 = 1 Then
                        g.FillRectangle(PincelGris, New Rectangle(Lugar.X, Y, Lugar.Width, Altito))
                    End If

                    PrintString(g, Items(Index).SubItems(0).Text, fi, PincelNegro, LugarIDF, StringAlignment.Near)
                    PrintString(g, Items(Index).SubItems(1).Text, fi, PincelNegro, LugarPatente, StringAlignment.Near)
                    PrintString(g, Items(Index).SubItems(2).Text, fi, PincelNegro, LugarNumero, StringAlignment.Near)
                    PrintString(g, Items(Index).SubItems(3).Text, fi, PincelNegro, LugarCliente, StringAlignment.Near)
                    PrintString(g, Items(Index).SubItems(4).Text, fi, PincelNegro, LugarEstado, StringAlignment.Near)
                    If LugarFecha.Width > 0 Then
                        PrintString(g, Items(Index).SubItems(5).Text, fi, PincelNegro, LugarFecha, StringAlignment.Near)
                    End If
                    ' The page is marked full and the clipped row is skipped, so it is not printed
                    ' again on the next page.
                    AltoDisp = 0
                    Index += 1

                Else
                    ' A row that does not fit on a page already holding rows ends this page with
                    ' Index still on that row.
                    Exit While
                End If
            End If
        End While

    End Sub

    ''' <summary>
    ''' Draws a rule, today's date on the left, "page n of N" on the right and the licence text
    ''' centred, all on one line.
    ''' </summary>
    Private Sub PrintPie(ByVal g As Graphics, ByVal Lugar As Rectangle)

        Dim PLapiz As New Pen(Drawing.Color.Black)

        Dim Reg As New Region(Lugar)
        g.Clip = Reg

        ' Rule is 6 below the top of the footer band, and the text starts at the same offset.
        g.DrawLine(PLapiz, Lugar.Left, Lugar.Top + 6, Lugar.Right, Lugar.Top + 6)

        'String fecha de hoy
        Dim Sf As New StringFormat
        Sf.Alignment = StringAlignment.Near
        g.DrawString(Today.ToShortDateString, New Font("arial", 8), System.Drawing.Brushes.Black, New RectangleF(Lugar.X, Lugar.Top + 6, Lugar.Width, Lugar.Height - 6), Sf)

        'String numero de pagina
        'strings: pagina n de N
        Sf.Alignment = StringAlignment.Far
        ' Text is built from two message strings around the current page number and the count from
        ' SetCantidadDePaginas.
        g.DrawString( _
            MsgService.GetMsg("Consultas59") & " " & NumeroDePagina.ToString & " " & MsgService.GetMsg("Consultas60") & " " & CantidadDePaginas.ToString, _
            New Font("arial", 8), _
            System.Drawing.Brushes.Black, _
            New RectangleF(Lugar.X, Lugar.Top + 6, Lugar.Width, Lugar.Height - 6), _
            Sf)

        'leyenda de licencia
        '***************************
        Sf.Alignment = StringAlignment.Center
        ' Same rectangle as the date and page strings; only the alignment differs.
        g.DrawString(TextoLicencia, New Font("arial", 8), System.Drawing.Brushes.Black, New RectangleF(Lugar.X, Lugar.Top + 6, Lugar.Width, Lugar.Height - 6), Sf)
        '***************************


    End Sub

    ''' <summary>
    ''' Draws one string clipped to its cell, centred vertically and aligned horizontally as asked.
    ''' </summary>
    Private Sub PrintString(ByVal G As Graphics, ByVal S As String, ByVal F As Font, ByVal B As Brush, ByVal R As Rectangle, ByVal Alin As StringAlignment)
        ' The caller's clip is saved so the clip set by PrintItems or PrintPie stays in place
        ' after each cell.
        Dim Region As Region = G.Clip
        G.Clip = New Region(R)
        Dim SF As New StringFormat
        SF.Alignment = Alin
        SF.LineAlignment = StringAlignment.Center
        G.DrawString(S, F, B, New RectangleF(R.X, R.Y, R.Width, R.Height), SF)
        G.Clip = Region
    End Sub

    ''' <summary>
    ''' Measures each cell's wrapped text height at its column width and returns the tallest one
    ''' rounded up to whole ALTO_FILA units.
    ''' </summary>
    Private Function GetAltoItem(ByVal g As Graphics, ByVal LVI As ListViewItem, ByVal Ancho As Single) As Integer
        Dim a1 As Single = g.MeasureString(LVI.SubItems(0).Text, fi, CInt(System.Math.Ceiling(Ancho * P1))).Height
        Dim a2 As Single = g.MeasureString(LVI.SubItems(1).Text, fi, CInt(System.Math.Ceiling(Ancho * P2))).Height
        Dim a3 As Single = g.MeasureString(LVI.SubItems(2).Text, fi, CInt(System.Math.Ceiling(Ancho * P3))).Height
        Dim a4 As Single = g.MeasureString(LVI.SubItems(3).Text, fi, CInt(System.Math.Ceiling(Ancho * P4))).Height
        Dim a5 As Single = g.MeasureString(LVI.SubItems(4).Text, fi, CInt(System.Math.Ceiling(Ancho * P5))).Height
        Dim a6 As Single = 0
        ' Sixth column is measured only when it exists; otherwise its height stays 0 and
        ' SubItems(5) is never read.
        If P6 > 0 Then
            a6 = g.MeasureString(LVI.SubItems(5).Text, fi, CInt(System.Math.Ceiling(Ancho * P6))).Height
        End If
        ' E.g. cell heights 12 and 27: the largest, 27, divided by 16 is 1.69, rounded up to 2,
        ' giving a row height of 32.
        Return CType(ALTO_FILA * System.Math.Ceiling(System.Math.Max( _
            a1, System.Math.Max( _
            a2, System.Math.Max( _
            a3, System.Math.Max( _
            a4, System.Math.Max( _
            a5, a6))))) / ALTO_FILA), Integer)
    End Function


#End Region

End Class
