' Lists inspection routes in a ListView and opens dialogs to create, configure, edit or delete the
' route the user has picked. The CB_Rutas combo chooses which routes are loaded: all routes
' (walking folders recursively), overdue routes, routes due in the next days, or the routes of one
' chosen folder. Each row is an ItemRuta, which keeps its Ruta entity and can refresh its own
' cells after a dialog returns OK. The MouseUp handler stores the clicked row in RutaSeleccionada,
' and the toolbar, context menu and double-click handlers act on that row. The read-only flag
' hides editing controls and is passed on to the route properties dialog.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.Presentacion.Propiedades

Public Class FormPlanificador

    Public Sub New(ByVal SoloLectura As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' In read-only mode the new, delete and configure controls are hidden, but Properties
        ' stays visible so a route can still be opened for viewing.
        If SoloLectura Then
            B_Nueva.Visible = False
            B_Eliminar.Visible = False
            B_Configurar.Visible = False
            MI_CM_ConfigurarPuntos.Visible = False
            MI_CM_Eliminar.Visible = False
            MI_CM_Sep1.Visible = False
        End If
        Me.SoloLectura = SoloLectura

    End Sub

    Private Sub FormPlanificador_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index raises CB_Rutas_SelectedIndexChanged, so the full route list is loaded
        ' as soon as the form opens.
        CB_Rutas.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Set by LV_Rutas_MouseUp and read by the configure, properties, delete and double-click
    ''' handlers; it is Nothing when the last click hit empty space.
    ''' </summary>
    Private RutaSeleccionada As FormPlanificador.ItemRuta

    ''' <summary>
    ''' Column layout: Text is the folder name, indented by two spaces, then sub-items 1 name, 2
    ''' period, 3 last inspection, 4 next inspection, 5 machine count and 6 point count.
    ''' ActualizarPuntos and Actualizar write to these fixed indexes.
    ''' </summary>
    Private Class ItemRuta
        Inherits System.Windows.Forms.ListViewItem
        Private R As Ruta
        Private CantidadMaquinas As Integer
        Private CantidadPuntos As Integer
        Sub New(ByVal Entity As Ruta, ByVal NombreDeCarpeta As String)
            Me.R = Entity
            ' The machine and point counts come from a separate service call for each row, so
            ' loading N routes makes N extra queries.
            With Service.RutaService.GetEspacioEnRuta(R.IdRuta)
                CantidadMaquinas = .CantidadDeMaquinas
                CantidadPuntos = .CantidadDePuntos
            End With

            Me.Text = "  " + NombreDeCarpeta
            Me.SubItems.Add(Entity.Nombre)
            ' A period of -1 is shown as "--"; any other value is shown as a number.
            If Entity.Periodo = -1 Then
                Me.SubItems.Add("--")
            Else

                Me.SubItems.Add(Entity.Periodo.ToString)
            End If


            ' CDate(Nothing) is DateTime.MinValue, which serves here as the "no date" value, so an
            ' unset inspection date is shown as "--".
            If Entity.UltimaInspeccion <> CDate(Nothing) Then
                Me.SubItems.Add(Entity.UltimaInspeccion.ToShortDateString)
            Else
                Me.SubItems.Add("--")
            End If
            If Entity.ProximaInspeccion <> CDate(Nothing) Then
                Me.SubItems.Add(Entity.ProximaInspeccion.ToShortDateString)
            Else
                Me.SubItems.Add("--")
            End If
            Me.SubItems.Add(Me.CantidadMaquinas.ToString)
            Me.SubItems.Add(Me.CantidadPuntos.ToString)


            ' Rows without a next inspection date keep the default background.
            If Entity.ProximaInspeccion <> CDate(Nothing) Then SetearColor()
        End Sub
        Public ReadOnly Property Entity() As Ruta
            Get
                Return R
            End Get
        End Property

        Private Sub SetearColor()
            ' The date is compared with Today at midnight. A next inspection of yesterday turns
            ' the row yellow, while one dated today gives 0 and stays white.
            If DateTime.Compare(Me.Entity.ProximaInspeccion, Today) < 0 Then
                Me.BackColor = Color.Yellow
            Else
                Me.BackColor = Color.White
            End If
        End Sub

        ''' <summary>
        ''' Called after the points dialog returns OK; it queries the counts again and rewrites
        ''' columns 5 and 6 only.
        ''' </summary>
        Public Sub ActualizarPuntos()
            With Service.RutaService.GetEspacioEnRuta(R.IdRuta)
                CantidadMaquinas = .CantidadDeMaquinas
                CantidadPuntos = .CantidadDePuntos
            End With
            Me.SubItems(5).Text = CantidadMaquinas.ToString
            Me.SubItems(6).Text = CantidadPuntos.ToString
        End Sub
        ''' <summary>
        ''' Replaces the stored entity and refreshes name, period and next inspection. Here a period
        ''' of 0 or below shows "--". Without a date the background is reset to Color.Empty.
        ''' </summary>
        Public Sub Actualizar(ByVal R As Ruta)
            Me.R = R
            Me.SubItems(1).Text = R.Nombre
            If R.Periodo > 0 Then
                Me.SubItems(2).Text = R.Periodo.ToString
            Else
                Me.SubItems(2).Text = "--"
            End If
            If R.ProximaInspeccion <> CDate(Nothing) Then
                Me.SubItems(4).Text = R.ProximaInspeccion.ToShortDateString
                SetearColor()
            Else
                Me.SubItems(4).Text = "--"
                Me.BackColor = Color.Empty
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Depth-first: a folder's own routes are added before its subfolders are visited. Each row
    ''' shows only the name of its immediate folder, not the full path.
    ''' </summary>
    Private Sub CargarRutasDeCarpeta(ByVal C As Carpeta)
        'Carga todas las rutas existentes en una carpeta y subcarpetas
        Dim R As Ruta
        For Each R In Service.RutaService.GetRutasDeCarpeta(C.IdCarpeta)
            LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(R, C.Nombre))
        Next
        Dim Subcarpeta As Carpeta
        For Each Subcarpeta In Service.CarpetaService.GetCarpetas(C.IdCarpeta)
            CargarRutasDeCarpeta(Subcarpeta)
        Next
    End Sub

    Private Sub CB_Rutas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Rutas.SelectedIndexChanged
        ' The list is cleared before the switch, so if the folder dialog in case 3 is cancelled
        ' the list stays empty.
        LV_Rutas.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        Select Case CB_Rutas.SelectedIndex
            Case 0
                'Filtrar por todas las rutas que hay
                For Each Carpeta As Carpeta In Service.CarpetaService.GetCarpetas(1)
                    CargarRutasDeCarpeta(Carpeta)
                Next
                SB.Text = MsgService.GetMsg("ListadoTodasRutas")
            Case 1
                SB.Text = MsgService.GetMsg("ListadoRutasVencidas")
                For Each R As Ruta In Service.RutaService.GetRutasVencidas(Today)
                    LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(R, Service.CarpetaService.GetCarpeta(R.Carpeta).Nombre))
                Next
            Case 2
                SB.Text = MsgService.GetMsg("ListadoRutasProximaSemana")
                ' The range runs from Today to eight days later. Opened on the 10th, for example,
                ' it asks for routes between the 10th and the 18th.
                For Each R As Ruta In Service.RutaService.GetRutasDesdeHasta(Today, Today.AddDays(8))
                    LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(R, Service.CarpetaService.GetCarpeta(R.Carpeta).Nombre))
                Next
            Case 3
                ' Filtrar por carpeta
                Dim SC As New FormSeleccionarCarpeta
                If SC.ShowDialog = DialogResult.OK Then
                    LV_Rutas.Items.Clear()
                    SB.Text = MsgService.GetMsg("ListadoRutasenCarpeta") + ": " + SC.PathCarpeta
                    For Each R As Ruta In Service.RutaService.GetRutasDeCarpeta(SC.Carpeta)
                        LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(R, Service.CarpetaService.GetCarpeta(R.Carpeta).Nombre))
                    Next
                End If
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MI_Nueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Nueva.Click
        Dim FNR As New FormNuevaRuta
        If FNR.ShowDialog = DialogResult.OK Then
            ' The folder column gets the dialog's full path, whereas the list loaders pass only
            ' the folder name.
            Me.LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(FNR.Ruta, FNR.PathCompleto))
        End If
    End Sub

    Private Sub MI_ConfigurarPuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Configurar.Click, MI_CM_ConfigurarPuntos.Click
        ' RutaSeleccionada is not checked for Nothing here; the buttons are enabled only after a
        ' row has been clicked, and the context menu is shown only over a row.
        Dim FP As New FormRutaPuntosConfig(RutaSeleccionada.Entity)
        If FP.ShowDialog = DialogResult.OK Then
            RutaSeleccionada.ActualizarPuntos()
        End If
    End Sub

    Private Sub MI_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Propiedades.Click, MI_CM_Propiedades.Click
        ' The folder path is built with a backslash separator for display in the properties
        ' dialog.
        Dim FR As New FormRuta(RutaSeleccionada.Entity, CarpetaPresentacion.GetPath(RutaSeleccionada.Entity.Carpeta, "\"c), Me.SoloLectura)
        If FR.ShowDialog = DialogResult.OK Then
            RutaSeleccionada.Actualizar(FR.Ruta)
        End If
    End Sub


    Private Sub MI_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Eliminar.Click, MI_CM_Eliminar.Click
        Try
            If MsgService.ShowMsg("PregEliminarRuta", RutaSeleccionada.Entity.Nombre, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The row is removed only after the service delete returns. If the delete throws, the
            ' catch shows an error and the row stays in the list.
            Service.RutaService.DeleteRuta(RutaSeleccionada.Entity.IdRuta)
            LV_Rutas.Items.Remove(RutaSeleccionada)
            RutaSeleccionada = Nothing
            ' Clearing the selection and disabling the buttons stops later clicks from acting on
            ' the deleted route.
            B_Eliminar.Enabled = False
            B_Configurar.Enabled = False
            B_Propiedades.Enabled = False
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarRuta", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub LV_Rutas_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV_Rutas.MouseUp
        ' El click sobre la grilla
        RutaSeleccionada = LV_Rutas.GetItemAt(e.X, e.Y)
        B_Eliminar.Enabled = Not (RutaSeleccionada Is Nothing)
        B_Configurar.Enabled = Not (RutaSeleccionada Is Nothing)
        B_Propiedades.Enabled = Not (RutaSeleccionada Is Nothing)
        ' The context menu opens only for a right-click that lands on a row.
        If e.Button = MouseButtons.Right And Not (RutaSeleccionada Is Nothing) Then
            CM_Rutas.Show(LV_Rutas, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Loads the same list as case 0 of the combo handler, but leaves the status bar text
    ''' unchanged.
    ''' </summary>
    Private Sub MI_Todas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LV_Rutas.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        For Each Carpeta As Carpeta In Service.CarpetaService.GetCarpetas(1)
            CargarRutasDeCarpeta(Carpeta)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads the same list as case 3 of the combo handler. Unlike that case, the list is cleared
    ''' only when the dialog returns OK.
    ''' </summary>
    Private Sub MI_FiltrarPorCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim SC As New FormSeleccionarCarpeta
        If SC.ShowDialog = DialogResult.OK Then
            LV_Rutas.Items.Clear()
            SB.Text = MsgService.GetMsg("ListadoRutasenCarpeta") + ": " + SC.PathCarpeta
            Me.Cursor = Cursors.WaitCursor
            For Each R As Ruta In Service.RutaService.GetRutasDeCarpeta(SC.Carpeta)
                Me.LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(R, Service.CarpetaService.GetCarpeta(R.Carpeta).Nombre))
            Next
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub MI_FiltrarPorVencidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LV_Rutas.Items.Clear()
        SB.Text = MsgService.GetMsg("ListadoRutasVencidas")
        Me.Cursor = Cursors.WaitCursor
        For Each R As Ruta In Service.RutaService.GetRutasVencidas(Today)
            LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(R, Service.CarpetaService.GetCarpeta(R.Carpeta).Nombre))
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MI_FiltrarProxSem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LV_Rutas.Items.Clear()
        SB.Text = MsgService.GetMsg("ListadoRutasProximaSemana")
        Me.Cursor = Cursors.WaitCursor
        For Each R As Ruta In Service.RutaService.GetRutasDesdeHasta(Today, Today.AddDays(8))
            LV_Rutas.Items.Add(New FormPlanificador.ItemRuta(R, Service.CarpetaService.GetCarpeta(R.Carpeta).Nombre))
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Set once in the constructor and passed to FormRuta so the properties dialog opens in the
    ''' same mode.
    ''' </summary>
    Private SoloLectura As Boolean
    Private Sub LV_Rutas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Rutas.DoubleClick
        ' Acts on the row most recently stored by MouseUp, then refreshes it from the dialog's
        ' returned route.
        Dim FR As New FormRuta(RutaSeleccionada.Entity, CarpetaPresentacion.GetPath(RutaSeleccionada.Entity.Carpeta, "\"c), Me.SoloLectura)
        If FR.ShowDialog = DialogResult.OK Then
            RutaSeleccionada.Actualizar(FR.Ruta)
        End If
    End Sub

End Class
