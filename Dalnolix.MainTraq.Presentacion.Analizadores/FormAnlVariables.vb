' Shows trend charts of measured variables for measurement points: the user picks point and
' variable pairs in a tree, then pages the time window, prints the chart, copies it or saves it as
' JPEG. CargarCurva builds each curve from a point's readings and adds it both to the chart
' control and to the Curvas list. The two must stay in step, because removing, reloading, renaming
' and file naming all walk Curvas. Shared event sources for folders, machines and points make the
' form rename, reload or drop curves when those entities change, and these subscriptions are
' released when the form closes. Batches of chart changes are wrapped in BeginUpdate and
' EndUpdate.
Option Explicit On 
Option Strict On
Imports System.IO
Imports System.Drawing.Printing
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.ImpresiondeDocumentos
Imports Dalnolix.Visualizadores
Imports Dalnolix.MainTraq.Presentacion.Controles
Imports Dalnolix.MainTraq.Entity


Public Class FormAnlVariables

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal P As PuntoLiviano)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' The tree is filled only after InitializeComponent, because that call creates the tree
        ' control.
        Me.TreeViewVariable.CargarArbol(P.Punto)
    End Sub

    Public Sub New(ByVal P As Punto)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Same as the other constructor, but the tree is loaded from the full Punto's IdPunto.
        Me.TreeViewVariable.CargarArbol(P.IdPunto)
    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' These WithEvents fields are bound to shared event objects, so changes to points, machines
    ''' and folders made anywhere reach this form's handlers.
    ''' </summary>
    Private WithEvents PuntoEvents As PuntoPresentacion.PuntosEvents = PuntoPresentacion.Events
    Private WithEvents MaquinaEvents As MaquinaPresentacion.MaquinasEvents = MaquinaPresentacion.Events
    Private WithEvents CarpetaEvents As CarpetaPresentacion.CarpetaEvents = CarpetaPresentacion.Events

#End Region

#Region "Carga de Medidores"

    ''' <summary>
    ''' Records that Load has run. VerTendencia uses it to decide whether it may close its own
    ''' update batch or must leave that to Load.
    ''' </summary>
    Private LoadFinalizado As Boolean = False
    Private Sub FormAnlVariables_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFinalizado = True
        ' Load always calls EndUpdate. This closes the batch VerTendencia opens when a curve is
        ' requested before the form is shown.
        Me.Variables.EndUpdate()
    End Sub

    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        Select Case True
            Case e.Button Is TBB_Autoescalar
                ' Auto-scaling is skipped when the chart has no curves.
                If Me.Variables.CantidadCurvas > 0 Then
                    Me.Variables.AutoEscalar()
                End If
            Case e.Button Is TBB_Cursor
                Me.Variables.CursorVisible = Not Me.Variables.CursorVisible
                ' The toolbar button's pushed state is kept equal to the cursor visibility, which
                ' the menu item also toggles.
                Me.TBB_Cursor.Pushed = Me.Variables.CursorVisible
            Case e.Button Is TBB_Imprimir
                Imprimir()
            Case e.Button Is TBB_Atras
                ' Moves the window back by half its width and keeps the width. For example, a
                ' window from 36000 s to 43200 s (7200 s wide) gives Cambio = 39600, so the new
                ' window runs from 32400 to 39600.
                Dim SpanSegundos As TimeSpan = Me.Variables.FechaFinal.Subtract(Me.Variables.FechaInicial)
                Dim Segundos As Double = SpanSegundos.TotalSeconds
                Dim Cambio As Date = Me.Variables.FechaInicial.AddSeconds(Segundos / 2)
                Dim NuevaFechaA As Date = Cambio.AddSeconds(-Segundos)
                Dim NuevaFechaB As Date = Cambio
                Me.Variables.CambiarFechas(NuevaFechaA, NuevaFechaB)
            Case e.Button Is TBB_Adelante
                ' Mirror of Atras: the window moves forward by half its width. A window from 36000
                ' to 43200 gives Cambio = 39600 and a new window from 39600 to 46800.
                Dim SpanSegundos As TimeSpan = Me.Variables.FechaFinal.Subtract(Me.Variables.FechaInicial)
                Dim Segundos As Double = SpanSegundos.TotalSeconds
                Dim Cambio As Date = Me.Variables.FechaFinal.AddSeconds(-Segundos / 2)
                Dim NuevaFechaA As Date = Cambio
                Dim NuevaFechaB As Date = Cambio.AddSeconds(Segundos)
                Me.Variables.CambiarFechas(NuevaFechaA, NuevaFechaB)
        End Select
    End Sub

#End Region

#Region "Arbol Presentadores"

    Private Sub TreeViewVariable_OnCruzPushed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeViewVariable.OnCruzPushed
        ' The tree and its separator are flipped together, so both show or hide at once.
        Me.TreeViewVariable.Visible = Not Me.TreeViewVariable.Visible
        Me.Separador.Visible = Not Me.Separador.Visible
    End Sub

    Private Sub TreeViewVariable_VerTendencia(ByVal Data As Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable.TendenciaData, ByRef EventoAceptado As Boolean) Handles TreeViewVariable.VerTendencia
        ' The first curve is loaded inside an update batch. The batch is closed here only if Load
        ' has already run; otherwise Load's own EndUpdate closes it.
        If Me.Variables.CantidadCurvas = 0 Then
            Me.Variables.BeginUpdate()
            EventoAceptado = CargarCurva(Data.Punto, Data.Variable)
            If LoadFinalizado Then Me.Variables.EndUpdate()
        Else
            EventoAceptado = CargarCurva(Data.Punto, Data.Variable)
        End If
        ' The time-scale button is enabled after any request, whatever CargarCurva returned.
        Me.TB_EscalaT.Enabled = True
    End Sub

    Private Sub TreeViewVariable_OcultarTendencia(ByVal Data As Dalnolix.MainTraq.Presentacion.Controles.TreeViewVariable.TendenciaData, ByRef EventoAceptado As Boolean) Handles TreeViewVariable.OcultarTendencia
        QuitarCurva(Data.Punto, Data.Variable)
        ' With the last curve gone, the time-scale button is disabled again.
        If Me.Variables.CantidadCurvas = 0 Then Me.TB_EscalaT.Enabled = False

        ' Hiding is always reported as accepted, even when no matching curve was found.
        EventoAceptado = True
    End Sub

#End Region

#Region "Menu Archivo"

    Private Sub MI_ClipBoard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ClipBoard.Click
        Me.Variables.CopiarGraficoJpeg()
    End Sub

    Private Sub MI_Imprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Imprimir.Click
        Me.Imprimir()
    End Sub

    Private Sub MI_Salir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Salir.Click
        Me.Close()
    End Sub

#Region "Imprimir"

    ''' <summary>
    ''' Reused for every print job; Imprimir clears its regions before adding new ones.
    ''' </summary>
    Dim Doc As New Documento

    Private Sub Imprimir()
        ' A new PrintDocument is made for each job. Because Pd is declared WithEvents, assigning
        ' it attaches Pd_PrintPage to the new instance.
        Pd = New PrintDocument()
        Dim dlg As New PrintDialog()

        dlg.Document = Pd
        ' The dialog offers neither printing a selection, printing to file nor page ranges, so the
        ' whole document always goes to the printer.
        dlg.AllowSelection = False
        dlg.AllowPrintToFile = False
        dlg.AllowSomePages = False

        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Pd.PrinterSettings = dlg.PrinterSettings
            Pd.DocumentName = MsgService.GetMsg("m_Tendencias")
            ' Margins are left, right, top and bottom in hundredths of an inch: a 1-inch left
            ' margin and 0.6 inch on the other sides.
            Pd.DefaultPageSettings.Margins = New Printing.Margins(100, 60, 60, 60)

            Doc.Regiones.Clear()
            Doc.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            Dim Titulo As New RegionTexto
            Titulo.Texto = MsgService.GetMsg("TENDENCIAS")
            Titulo.DejarEspacio = False
            Titulo.DibujarMarco = False
            Titulo.Centrar = True
            Doc.Regiones.Add(Titulo)
            ' The document holds a centred title region followed by the chart's own printable
            ' region.
            Doc.Regiones.Add(Me.Variables.GetRegionImpresion())

            Pd.Print()
        End If
    End Sub

    Private WithEvents Pd As PrintDocument

    Private Sub Pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pd.PrintPage
        ' Called once per page. Printing continues while the document reports that pages remain.
        e.HasMorePages = Doc.ImprimirProximaPagina(e.Graphics, e.MarginBounds)
    End Sub

#End Region

#End Region

#Region "Menu Ver"

    Private Sub MI_Ver_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Ver.Popup
        ' The menu checkmarks are refreshed each time the menu opens, because the toolbar and the
        ' tree's cross button change the same states.
        Me.MI_Arbol.Checked = Me.TreeViewVariable.Visible
        Me.MI_Cursor.Checked = Me.Variables.CursorVisible
    End Sub

    Private Sub MI_Arbol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Arbol.Click
        Me.TreeViewVariable.Visible = Not Me.TreeViewVariable.Visible
        Me.Separador.Visible = Not Me.Separador.Visible
    End Sub

    Private Sub MI_Cursor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Cursor.Click
        Me.Variables.CursorVisible = Not Me.Variables.CursorVisible
        Me.TBB_Cursor.Pushed = Me.Variables.CursorVisible
    End Sub

#End Region

#Region "Menu Fechas"

    Private Sub MI_FechasTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Todo.Click, MI_FechasTodo.Click
        If Me.Variables.CantidadCurvas > 0 Then
            Me.Variables.AutoEscalar()
        End If
    End Sub

    Private Sub MI_FechaAño_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Año.Click, MI_FechaAño.Click
        Me.Variables.BeginUpdate()

        ' Sets the window to the year ending now.
        Me.Variables.CambiarFechas(System.DateTime.Now.AddYears(-1), System.DateTime.Now)

        Me.Variables.EndUpdate()
    End Sub

    Private Sub MI_FechaDesdeHasta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_DesdeHasta.Click, MI_FechaDesdeHasta.Click
        Dim F As New EjeTConfig()

        ' The dialog is prefilled with the current window, and its values are applied only when
        ' the user confirms with OK.
        F.FechaInicial = Me.Variables.FechaInicial
        F.FechaFinal = Me.Variables.FechaFinal
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Variables.BeginUpdate()
            Me.Variables.CambiarFechas(F.FechaInicial, F.FechaFinal)
            Me.Variables.EndUpdate()
        End If
    End Sub

#End Region

#Region "Menu Contextual"

    Private Sub CM_Variables_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Variables.Popup
        Dim Click As System.Drawing.Point
        ' The screen cursor position is converted to the chart's client coordinates so the chart
        ' can tell which area was clicked.
        Click = CType(Me.CM_Variables.SourceControl.PointToClient(Windows.Forms.Cursor.Position), System.Drawing.Point)

        Dim Ubucacion As GraficadorBase.EMousePlace = Me.Variables.GetMousePlace(Click.X, Click.Y)

        Dim PuedeCambiarEscala As Boolean = Ubucacion = GraficadorBase.EMousePlace.EjeY
        Dim PuedeCambiarFecha As Boolean = Ubucacion = GraficadorBase.EMousePlace.EjeX
        ' Items depend on the click area: the Y axis offers the amplitude scale, the X axis the
        ' date scale, and anywhere else offers JPEG and copy.
        Dim PuedeGenerarGrafico As Boolean = Not PuedeCambiarEscala And Not PuedeCambiarFecha

        Me.MI_CM_GenerarJPG.Visible = PuedeGenerarGrafico
        Me.MI_CM_Copiar.Visible = PuedeGenerarGrafico

        Me.MI_CM_EscalaAmp.Visible = PuedeCambiarEscala
        Me.MI_CM_EscalaTmp.Visible = PuedeCambiarFecha

        ' Every item is disabled when no curve is loaded.
        Dim FuncionaHabilitado As Boolean = Curvas.Count > 0

        Me.MI_CM_GenerarJPG.Enabled = FuncionaHabilitado
        Me.MI_CM_Copiar.Enabled = FuncionaHabilitado
        Me.MI_CM_EscalaAmp.Enabled = FuncionaHabilitado
        Me.MI_CM_EscalaTmp.Enabled = FuncionaHabilitado

    End Sub

    Private Sub MI_CM_GenerarJPG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CM_GenerarJPG.Click
        Try
            ' The chart is drawn into a bitmap at the configured resolution rather than at its
            ' on-screen size.
            Dim Resolucion As Size = ImgService.GetResolicion()
            Dim Bmp As New Bitmap(Resolucion.Width, Resolucion.Height)
            Dim g As Graphics = Graphics.FromImage(Bmp)
            Me.Variables.ImprimirGrafico(g, New RectangleF(0, 0, Resolucion.Width, Resolucion.Height))
            g.Dispose()

            ' Files go into a JPG folder under the selected database's path; the folder is created
            ' if it is missing.
            Dim RootPath As String = System.IO.Path.Combine(DataBaseService.GetDataBaseSeleccionada().Path, "JPG")
            If Not Directory.Exists(RootPath) Then Directory.CreateDirectory(RootPath)

            Dim FileName As String = Me.GetFileName()
            Dim FullPath As String = System.IO.Path.Combine(RootPath, FileName)

            ' Saved through a stream, which takes the database path's "\" separators as the file
            ' system's; the image's own Save(path) does not.
            Using Archivo As IO.Stream = IO.File.Create(FullPath)
                Bmp.Save(Archivo, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using
        Catch ex As Exception
            ' Any failure while drawing or saving ends here and only shows a message, so no
            ' partial result is reported.
            MsgService.ShowMsg("ErrorGenerarJPG", 16)
        End Try
    End Sub

    Private Sub MI_CM_Copiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CM_Copiar.Click
        Me.Variables.CopiarGraficoJpeg()
    End Sub

    Private Sub MI_CM_EscalaAmp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CM_EscalaAmp.Click
        Me.Variables.CambiarEscala()
    End Sub

    Private Sub MI_CM_EscalaTmp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CM_EscalaTmp.Click
        Me.Variables.CambiarFechas()
    End Sub

    Private Function GetFileName() As String
        ' The name comes from the first loaded curve only. It returns an empty string when there
        ' is no curve, or when its point or machine can no longer be found.
        If Curvas.Count = 0 Then Return ""
        Dim C As CurvaConDatos = CType(Curvas(0), CurvaConDatos)
        Dim P As Punto = PuntoService.GetPunto(C.Punto)
        If P Is Nothing Then Return ""
        Dim M As Maquina = MaquinaService.GetMaquina(P.Maquina)
        If M Is Nothing Then Return ""
        Dim Md As Medicion = PuntoPresentacion.GetLastMedicion(C.Punto)

        ' Produces MachineName@TREND@ followed by the last reading's date as eight digits
        ' (yyyyMMdd), @, its time as six digits (HHmmss), and .jpg.
        Return M.Nombre + "@TREND@" + Md.Fecha.ToString("yyyyMMdd") + "@" + Md.Fecha.ToString("HHmmss") + ".jpg"
    End Function

#End Region

#Region "Eventos de las entidades"

#Region "Carpeta"

    Private Sub CarpetaEvents_OnMoved(ByVal Carpeta As Integer, ByVal PadreNuevo As Integer, ByVal PadreViejo As Integer) Handles CarpetaEvents.OnMoved
        ' Moving or renaming a folder changes the machine paths that appear in curve names, so
        ' every name is rebuilt.
        Me.ActualizarNombres()
    End Sub

    Private Sub CarpetaEvents_OnUpdated(ByVal Carpeta As Integer) Handles CarpetaEvents.OnUpdated
        Me.ActualizarNombres()
    End Sub

    Private Sub CarpetaEvents_OnDeleted(ByVal Carpeta As Integer) Handles CarpetaEvents.OnDeleted
        ' A deleted folder may take points with it, so curves whose point no longer exists are
        ' dropped.
        Me.VerificarExistencia()
    End Sub

#End Region

#Region "Maquina"

    Private Sub MaquinaEvents_OnPathUpdated(ByVal Maquina As Integer) Handles MaquinaEvents.OnPathUpdated
        Me.ActualizarNombres()
    End Sub

    Private Sub MaquinaEvents_OnDeleted(ByVal Maquina As Integer) Handles MaquinaEvents.OnDeleted
        Me.VerificarExistencia()
    End Sub

    Private Sub MaquinaEvents_OnMoved(ByVal Maquina As Integer, ByVal CarpetaNueva As Integer, ByVal CarpetaVieja As Integer) Handles MaquinaEvents.OnMoved
        Me.ActualizarNombres()
    End Sub

    Private Sub MaquinaEvents_OnUpdated(ByVal M As Maquina) Handles MaquinaEvents.OnUpdated
        Me.ActualizarNombres()
    End Sub

    Private Sub MaquinaEvents_OnMedicionesEliminadas(ByVal Maquina As Integer) Handles MaquinaEvents.OnMedicionesEliminadas
        ' Deleted readings mean every curve's data must be rebuilt.
        Me.ActualizarMediciones()
    End Sub

#End Region

#Region "Punto"

    Private Sub PuntoEvents_OnUpdated(ByVal Punto As Punto) Handles PuntoEvents.OnUpdated
        Me.ActualizarNombres()
    End Sub

    Private Sub PuntoEvents_OnUpdatedPath(ByVal Punto As Integer, ByVal NombreNuevo As String) Handles PuntoEvents.OnUpdatedName
        Me.ActualizarNombres()
    End Sub

    Private Sub PuntoEvents_OnDeleted(ByVal Punto As Integer, ByVal Maquina As Integer) Handles PuntoEvents.OnDeleted
        Me.VerificarExistencia()
    End Sub

    Private Sub PuntoEvents_OnMedicionesEliminadas(ByVal Punto As Integer, ByVal Maquina As Integer) Handles PuntoEvents.OnMedicionesEliminadas
        Me.ActualizarMediciones()
    End Sub

#End Region

#End Region

#Region "Actualizar informacion desde BD"

    ''' <summary>
    ''' Chart curve that remembers the point id and variable it was built from, so it can be found
    ''' again, reloaded and renamed later.
    ''' </summary>
    Private Class CurvaConDatos
        Inherits ClsCurva

        Private _punto As Integer = 0
        Public ReadOnly Property Punto() As Integer
            Get
                Return _punto
            End Get
        End Property

        Private _Var As PuntoPresentacion.VariablePresentacion
        Public ReadOnly Property Variable() As PuntoPresentacion.VariablePresentacion
            Get
                Return _Var
            End Get
        End Property

        Public Sub New(ByVal Punto As Integer, ByVal Var As PuntoPresentacion.VariablePresentacion)
            Me._punto = Punto
            Me._Var = Var
        End Sub

        Public Sub ActualizarNombre()
            Dim P As Punto = PuntoService.GetPunto(Me._punto)
            ' If the point or its machine no longer exists, the name is left unchanged.
            If P Is Nothing Then Exit Sub
            Dim M As Maquina = MaquinaService.GetMaquina(P.Maquina)
            If M Is Nothing Then Exit Sub

            ' The name is the machine's path, a backslash and the point name, the same form
            ' CargarCurva uses.
            Me.Nombre = MaquinaPresentacion.GetPath(M.IdMaquina) & "\" & P.Nombre
        End Sub
    End Class

    Private Sub ActualizarMediciones()
        'Si se borraron todas las mediciones hay que sacar la curva
        'Si se borraron algunas mediciones hay que recalcular el juego de datos

        Me.Variables.BeginUpdate()

        ' Each curve is taken out of the chart, rebuilt, then added back, inside a single update
        ' batch.
        For Each C As CurvaConDatos In Me.Curvas
            Me.Variables.RemoverCurva(C)
            Me.ActualizarCurva(C)
            Me.Variables.AgregarCurva(C)
        Next

        Me.Variables.EndUpdate()
    End Sub

    ''' <summary>
    ''' Rebuilds an existing curve's data the same way CargarCurva builds a new one. It does not
    ''' fail: the curve is given an empty point array when the point has no readings or none with a
    ''' usable value.
    ''' </summary>
    Private Sub ActualizarCurva(ByVal C As CurvaConDatos)
        Dim SourcePuntos(-1) As ClsPoint_YT
        Dim SourceComprobacion As Medicion
        Dim Puntos As ArrayList

        Dim Valor, Magnitud As Single
        Valor = 0

        Dim p0 As Medicion = PuntoPresentacion.GetFirstMedicion(C.Punto)
        If p0 Is Nothing Then C.Puntos = SourcePuntos : Return
        Dim p1 As Medicion = PuntoPresentacion.GetLastMedicion(C.Punto)

        'Carga de la comparacion que se usa para invalidar las magnitudes cuando se ponen
        'las que genera el sistema para que se corten las curvas
        Puntos = CType(PuntoPresentacion.GetMediciones(C.Punto, p0.Fecha.AddSeconds(-1), p1.Fecha.AddSeconds(1)), ArrayList)
        If Puntos.Count > 200 Then
            SourceComprobacion = CType(Puntos(Puntos.Count - 200), Medicion)
        Else
            SourceComprobacion = p0
        End If

        Dim AlmsPuntos As New ArrayList
        Dim Px As ClsPoint_YT
        For Each p As Medicion In Puntos
            Px = New ClsPoint_YT()
            Select Case C.Variable
                Case PuntoPresentacion.VariablePresentacion.Aceleracion : Px.Y = p.Aceleracion
                Case PuntoPresentacion.VariablePresentacion.Amplitud : Px.Y = p.Amplitud
                Case PuntoPresentacion.VariablePresentacion.Corriente : Px.Y = p.Corriente
                Case PuntoPresentacion.VariablePresentacion.Desplazamiento : Px.Y = p.Desplazamiento
                Case PuntoPresentacion.VariablePresentacion.Envolvente : Px.Y = p.Envolvente
                Case PuntoPresentacion.VariablePresentacion.Fase : Px.Y = p.Fase
                Case PuntoPresentacion.VariablePresentacion.Rpm : Px.Y = p.Rpm
                Case PuntoPresentacion.VariablePresentacion.Temperatura : Px.Y = p.Temperatura
                Case PuntoPresentacion.VariablePresentacion.Velocidad : Px.Y = p.Velocidad
            End Select
            Px.T = p.Fecha
            ' Readings whose selected value is exactly -1 are left out of the curve.
            If Px.Y <> -1 Then AlmsPuntos.Add(Px)
        Next
        If AlmsPuntos.Count = 0 Then C.Puntos = SourcePuntos : Return

        ReDim SourcePuntos(AlmsPuntos.Count - 1)

        Dim j As Integer
        For Each p As ClsPoint_YT In AlmsPuntos
            SourcePuntos(j) = p
            j += 1
        Next

        ' Points are ordered by time with SortByDate before being handed to the curve.
        Array.Sort(SourcePuntos, New SortByDate())
        C.Puntos = SourcePuntos
    End Sub

    Private Sub ActualizarNombres()
        For Each C As CurvaConDatos In Me.Curvas
            C.ActualizarNombre()
        Next
        ' Curve objects are renamed first, then the chart refreshes the names it shows and
        ' repaints.
        Me.Variables.ActualizarNombres()
        Me.Variables.Refresh()
    End Sub

    Private Sub VerificarExistencia()
        ' Curves to drop are gathered first, because removing items from Curvas while enumerating
        ' it with For Each would throw.
        Dim ListaEliminar As New ArrayList

        For Each C As CurvaConDatos In Me.Curvas
            Dim P As Punto = PuntoService.GetPunto(C.Punto)
            If P Is Nothing Then ListaEliminar.Add(C)
        Next

        For Each C As CurvaConDatos In ListaEliminar
            Me.Variables.RemoverCurva(C)
            ' Each curve is removed from both the chart and Curvas, keeping the two in step.
            Me.Curvas.Remove(C)
        Next
    End Sub

#End Region

#Region "Modificar Curvas"

    Private Sub QuitarCurva(ByVal Punto As PuntoLiviano, ByVal variable As PuntoPresentacion.VariablePresentacion)
        Dim C As CurvaConDatos = Nothing
        For Each Ck As CurvaConDatos In Curvas
            ' Matches on point id and variable. Only the first match is removed, and nothing
            ' happens when there is no match.
            If Ck.Punto = Punto.Punto And Ck.Variable = variable Then C = Ck : Exit For
        Next
        If C IsNot Nothing Then
            Me.Variables.RemoverCurva(C)
            Me.Curvas.Remove(C)
        End If
    End Sub


    ''' <summary>
    ''' The curves currently on the chart, in the order they were added; GetFileName relies on the
    ''' first one.
    ''' </summary>
    Private Curvas As New ArrayList

    ''' <summary>
    ''' Returns False when the point has no readings, none has a usable value, or the chart refuses
    ''' the curve. The curve is kept in Curvas only when the chart accepted it.
    ''' </summary>
    Private Function CargarCurva(ByVal Punto As PuntoLiviano, ByVal variable As PuntoPresentacion.VariablePresentacion) As Boolean
        Dim SourcePuntos(-1) As ClsPoint_YT
        Dim SourceComprobacion As Medicion
        Dim Puntos As ArrayList

        Dim Valor, Magnitud As Single
        Valor = 0

        Dim p0 As Medicion = PuntoPresentacion.GetFirstMedicion(Punto.Punto)
        If p0 Is Nothing Then Return False
        Dim p1 As Medicion = PuntoPresentacion.GetLastMedicion(Punto.Punto)

        'Carga de la comparacion que se usa para invalidar las magnitudes cuando se ponen
        'las que genera el sistema para que se corten las curvas
        Puntos = CType(PuntoPresentacion.GetMediciones(Punto.Punto, p0.Fecha.AddSeconds(-1), p1.Fecha.AddSeconds(1)), ArrayList)
        ' The range widening, -1 filtering and date sorting below follow the same steps as
        ' ActualizarCurva.
        If Puntos.Count > 100 Then
            SourceComprobacion = CType(Puntos(Puntos.Count - 100), Medicion)
        Else
            SourceComprobacion = p0
        End If

        Dim AlmsPuntos As New ArrayList
        Dim Px As ClsPoint_YT
        For Each p As Medicion In Puntos
            Px = New ClsPoint_YT()
            Select Case variable
                Case PuntoPresentacion.VariablePresentacion.Aceleracion : Px.Y = p.Aceleracion
                Case PuntoPresentacion.VariablePresentacion.Amplitud : Px.Y = p.Amplitud
                Case PuntoPresentacion.VariablePresentacion.Corriente : Px.Y = p.Corriente
                Case PuntoPresentacion.VariablePresentacion.Desplazamiento : Px.Y = p.Desplazamiento
                Case PuntoPresentacion.VariablePresentacion.Envolvente : Px.Y = p.Envolvente
                Case PuntoPresentacion.VariablePresentacion.Fase : Px.Y = p.Fase
                Case PuntoPresentacion.VariablePresentacion.Rpm : Px.Y = p.Rpm
                Case PuntoPresentacion.VariablePresentacion.Temperatura : Px.Y = p.Temperatura
                Case PuntoPresentacion.VariablePresentacion.Velocidad : Px.Y = p.Velocidad
            End Select
            Px.T = p.Fecha
            If Px.Y <> -1 Then AlmsPuntos.Add(Px)
        Next
        If AlmsPuntos.Count = 0 Then Return False

        ReDim SourcePuntos(AlmsPuntos.Count - 1)

        Dim j As Integer
        For Each p As ClsPoint_YT In AlmsPuntos
            SourcePuntos(j) = p
            j += 1
        Next

        Array.Sort(SourcePuntos, New SortByDate())

        Dim C As New CurvaConDatos(Punto.Punto, variable)
        ' The name uses the machine path with a backslash separator, matching the format
        ' ActualizarNombre rebuilds later.
        C.Nombre = MaquinaPresentacion.GetPath(Punto.Maquina, "\"c) & "\" & Punto.Nombre
        C.NombreVariable = PuntoPresentacion.VariableToString(variable)
        C.UnidadVariable = PuntoPresentacion.GetVariableUnit(variable)
        C.Puntos = SourcePuntos
        Dim Result As Boolean = Me.Variables.AgregarCurva(C)
        If Result Then Me.Curvas.Add(C)

        Return Result
    End Function

    ''' <summary>
    ''' Orders ClsPoint_YT items by their T timestamp, earliest first.
    ''' </summary>
    Private Class SortByDate
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return DateTime.Compare(DirectCast(x, Visualizadores.ClsPoint_YT).T, DirectCast(y, Visualizadores.ClsPoint_YT).T)
        End Function
    End Class

#End Region

#Region "Configuraciones"
    ''' <summary>
    ''' Groups the chart's look: point markers, grid and background colours, axis fonts and division
    ''' counts, and the style of the reference box.
    ''' </summary>
    Public Structure TenConfiguración
        Public MostrarPuntos As Boolean

        'Colores de la grilla
        Public BackColor, Color0, Color1, Color2, Color3, Color4, Color5 As System.Drawing.Color

        'Configuracion del eje T
        Public EjeT_Fuente As System.Drawing.Font
        Public EjeT_ColorFuente As System.Drawing.Color
        Public EjeT_Divisiones As Short

        'Configuracion del eje y
        Public EjeY_Fuente As System.Drawing.Font
        Public EjeY_ColorFuente As System.Drawing.Color
        Public EjeY_Divisiones As Short

        'Configuracion de la grilla
        Public Grilla_ColorLineas, Grilla_ColorFondo, Grilla_ColorBorde As System.Drawing.Color
        Public Grilla_DivX, Grilla_DivY As Short
        Public Grilla_EstiloLineas As Drawing2D.DashStyle

        'Configuracion de la referencia
        Public Referencia_ColorBorde, Referencia_ColorFondo As Color
        Public Referencia_Fuente As Font
    End Structure
#End Region

#Region "Control"
    ''' <summary>
    ''' Setting the WithEvents fields to Nothing detaches their handlers, so the closed form stops
    ''' receiving entity events from the shared sources.
    ''' </summary>
    Private Sub NavegadorDeVariables_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Me.PuntoEvents = Nothing
        Me.MaquinaEvents = Nothing
        Me.CarpetaEvents = Nothing

    End Sub
#End Region

#Region "Implementaciones de TreeViewVariable"
    Private Sub TreeViewVariable_OnExportarMedicionesBegin() Handles TreeViewVariable.OnExportarMedicionesBegin
        ' The wait cursor is shown while the tree exports readings and restored when it signals
        ' the end.
        Me.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub TreeViewVariable_OnExportarMedicionesEnd() Handles TreeViewVariable.OnExportarMedicionesEnd
        Me.Cursor = Cursors.Default
    End Sub
#End Region
End Class
