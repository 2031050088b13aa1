' Builds and prints machine reports: a picture with point labels, a vibration-state sheet, the
' latest readings, trends, spectra, and lists of diagnostics or maintenance records. Most reports
' fill the shared Documento DocumentoImprimir with regions, such as text blocks, tables, images
' and the chart regions nested in this class. They then print it through PD_Regiones, whose page
' handler asks the Documento for one page at a time. Diagnostics and maintenance use a second
' PrintDocument, PD_MantDiag, whose handler lays out the header, the data block, a three-column
' list and the footer itself; it keeps page counters, the row index and the column settings in
' shared fields. Each Imprimir routine first shows a print dialog through MostrarDialogo and
' builds and prints only when the dialog returns True.
Imports Dalnolix.ImpresiondeDocumentos
Imports Dalnolix.MainTraq.Entity
Imports System.Drawing
Imports System.Drawing.Printing
Imports Dalnolix.MainTraq.Service
''' <summary>
''' Informes exposes only shared members, and its report builders keep their working data in shared
''' fields, so reports have to be produced one after another and not interleaved.
''' </summary>
Public Class Informes
#Region "Imprimir Maquina"

#Region "Varibles Comunes"

    ''' <summary>
    ''' Print job for every report built as a Documento. It is declared WithEvents so
    ''' PDocument_PrintPage stays attached when MostrarDialogo replaces the instance with a new
    ''' PrintDocument, because assigning a WithEvents variable moves its handlers to the new object.
    ''' </summary>
    Private Shared WithEvents PD_Regiones As New PrintDocument
    ''' <summary>
    ''' Report under construction, shared with the page handler. Each Imprimir routine replaces it
    ''' with a new Documento after the dialog is accepted, so regions from an earlier report are not
    ''' carried into the next one.
    ''' </summary>
    Private Shared DocumentoImprimir As New Documento
    ''' <summary>
    ''' Number of past readings requested for each point when the trend charts are built.
    ''' </summary>
    Private Const CantidadMediciones As Integer = 100
#End Region

#Region "Diagrama Interno"

    ''' <summary>
    ''' Prints the machine's data block and its picture, with one label placed on the picture for
    ''' every lightweight point of the machine; the argument is the machine id passed to
    ''' MaquinaService.
    ''' </summary>
    Public Shared Sub ImprimirDiagramaDeMaquina(ByVal Maquina As Integer)
        Dim M As Maquina = Dalnolix.MainTraq.Service.MaquinaService.GetMaquina(Maquina)
        Dim err As String = MsgService.GetMsg("DiagramaDe", M.Nombre)
        ' Nothing is loaded or built unless the user accepts the print dialog; on cancel the
        ' method returns without printing.
        If MostrarDialogo(err, PD_Regiones) Then


            'finalmente se crea el documento que se va a imprimir
            DocumentoImprimir = New Documento
            ' Header and footer are set the same way in every Documento-based report: the header
            ' comes from EncabezadoService for MAINTraq, and today's short date goes on the left
            ' of the footer.
            DocumentoImprimir.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            DocumentoImprimir.Pie.TextoIzquierdo = System.DateTime.Today.ToShortDateString


            'Region for Datos de la maquina
            Dim Datos As Dalnolix.ImpresiondeDocumentos.RegionTexto
            ' Framed, bold Arial 10 block with the machine name and its location, not centred. The
            ' other reports open with the same block, with a state line added.
            Datos = New Dalnolix.ImpresiondeDocumentos.RegionTexto
            With Datos
                .Centrar = False
                .DejarEspacio = True
                .DibujarMarco = True
                .Fuente = New Font("arial", 10, FontStyle.Bold)
                .Texto = MsgService.GetMsg("MAQUINA") & ":   " & M.Nombre
                ' The location joins the database name and the machine's folder path, with GetPath
                ' told to put a backslash between folders, so the line reads like a file path.
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & _
                        CarpetaPresentacion.GetPath(M.Carpeta, "\"c)
            End With
            DocumentoImprimir.Regiones.Add(Datos)

            'Region for Imagen de la maquina
            Dim IM As RegionImagenConLabels
            ' Image region that scales the machine picture keeping its aspect ratio, capped at 400
            ' units high, and carries the point labels drawn over it.
            IM = New RegionImagenConLabels
            With IM
                .Ajuste = RegionImagen.EnuAjuste.ConRelacionDeAspecto
                .DibujarMarco = True
                ' The picture is fetched by the machine id held in M, not by the id argument
                ' directly.
                .Imagen = MaquinaService.GetImagenDeMaquina(M.IdMaquina)
                .AltoMaximo = 400
            End With
            DocumentoImprimir.Regiones.Add(IM)


            'Punto en la Imagen
            For Each PE As Dalnolix.MainTraq.Entity.PuntoLiviano In Dalnolix.MainTraq.Service.PuntoService.GetPuntosLivianos(M.IdMaquina)

                'se crea el label
                Dim Label As New Dalnolix.ImpresiondeDocumentos.RegionImagenConLabels.Label
                ' Label text is the point number. Vibration points add the character for their
                ' measuring direction, so one number measured in two directions gets two distinct
                ' labels.
                Label.Texto = CStr(PE.Numero)

                If PE.Tipo = Enu.TipoDePunto.Vibracion Then
                    Label.Texto &= PuntoPresentacion.DireccionToChar(PE.Direccion)
                End If
                ' Labels are drawn in black text on a white-smoke box with a black frame.
                Label.ColorFondo = Color.WhiteSmoke
                Label.ColorTexto = Color.Black
                Label.DibujarMarco = True
                Label.ColorRecuadro = Color.Black
                ' The coordinate stored with the point is passed unchanged as the label's relative
                ' position on the picture.
                Label.PosicionRelativa = PE.Coordenada

                IM.Labels.Add(Label)
            Next
            ' Print raises PrintPage events, handled by PDocument_PrintPage, until the Documento
            ' reports no more pages, so every region must be added before this call.
            PD_Regiones.Print()
        End If
    End Sub
#End Region

#Region "Estado Vibratorio"
    ''' <summary>
    ''' Prints the data block, with the machine state in upper case, followed by one vibration-state
    ''' table per variable built by CargarEstadoVibratorio.
    ''' </summary>
    Public Shared Sub ImprimirEstadoVibratorio(ByVal Maquina As Integer)
        Dim M As Maquina = Dalnolix.MainTraq.Service.MaquinaService.GetMaquina(Maquina)
        Dim err As String = MsgService.GetMsg("EstadoVibratorioDe", M.Nombre)
        If MostrarDialogo(err, PD_Regiones) Then
            DocumentoImprimir = New Documento
            DocumentoImprimir.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            DocumentoImprimir.Pie.TextoIzquierdo = System.DateTime.Today.ToShortDateString

            'Region for los datos de la maquina
            Dim Datos As RegionTexto
            Datos = New RegionTexto
            With Datos
                .Centrar = False
                .DejarEspacio = True
                .DibujarMarco = True
                .Fuente = New Font("arial", 10, FontStyle.Bold)
                .Texto = MsgService.GetMsg("MAQUINA") & ":   " & M.Nombre
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & _
                        CarpetaPresentacion.GetPath(M.Carpeta, "\"c)
                ' The state line shows the enum name of the machine state in upper case.
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("ESTADO") & ":      " & M.Estado.ToString.ToUpper
            End With
            DocumentoImprimir.Regiones.Add(Datos)

            ' CargarEstadoVibratorio appends its regions after the data block, so the order of
            ' these two steps is the order on paper.
            CargarEstadoVibratorio(M.IdMaquina)
            PD_Regiones.Print()
        End If

    End Sub
#End Region 'Hecho

#Region "Mediciones"
    ''' <summary>
    ''' Prints the data block followed by tables of the latest two readings per point: first
    ''' acceleration, velocity and envelope, then current. A table with no accepted point is left
    ''' out.
    ''' </summary>
    Public Shared Sub ImprimirMediciones(ByVal Maquina As Integer)
        Dim M As Maquina = Dalnolix.MainTraq.Service.MaquinaService.GetMaquina(Maquina)
        Dim err As String = MsgService.GetMsg("MedicionesDe", M.Nombre)
        If MostrarDialogo(err, PD_Regiones) Then
            DocumentoImprimir = New Documento
            DocumentoImprimir.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            DocumentoImprimir.Pie.TextoIzquierdo = System.DateTime.Today.ToShortDateString

            'Region for los datos de la maquina
            Dim Datos As RegionTexto
            Datos = New RegionTexto
            With Datos
                .Centrar = False
                .DejarEspacio = True
                .DibujarMarco = True
                .Fuente = New Font("arial", 10, FontStyle.Bold)
                .Texto = MsgService.GetMsg("MAQUINA") & ":   " & M.Nombre
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & _
                        CarpetaPresentacion.GetPath(M.Carpeta, "\"c)
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("ESTADO") & ":      " & M.Estado.ToString.ToUpper
            End With
            DocumentoImprimir.Regiones.Add(Datos)

            'Las Ultimas Mediciones de Vibraciones
            CargarUltimasMedicionesVibraciones(Maquina)
            'Las Ultimas Mediciones de Corriente
            CargarUltimasMedicionesCorriente(Maquina)
            ' Printing starts only after both loaders have appended their tables, the vibration
            ' tables first and then the current table.
            PD_Regiones.Print()
        End If
    End Sub

#End Region

#Region "Tendencias"
    ''' <summary>
    ''' Prints the data block followed by trend charts of up to CantidadMediciones readings for each
    ''' point that has readings.
    ''' </summary>
    Public Shared Sub ImprimirTendencias(ByVal Maquina As Integer)
        Dim M As Maquina = Dalnolix.MainTraq.Service.MaquinaService.GetMaquina(Maquina)
        Dim err As String = MsgService.GetMsg("TendenciasDe", M.Nombre)
        If MostrarDialogo(err, PD_Regiones) Then
            DocumentoImprimir = New Documento
            DocumentoImprimir.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            DocumentoImprimir.Pie.TextoIzquierdo = System.DateTime.Today.ToShortDateString

            'Region for los datos de la maquina
            Dim Datos As RegionTexto
            Datos = New RegionTexto
            With Datos
                .Centrar = False
                .DejarEspacio = True
                .DibujarMarco = True
                .Fuente = New Font("arial", 10, FontStyle.Bold)
                .Texto = MsgService.GetMsg("MAQUINA") & ":   " & M.Nombre
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & _
                        CarpetaPresentacion.GetPath(M.Carpeta, "\"c)
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("ESTADO") & ":      " & M.Estado.ToString.ToUpper
            End With
            DocumentoImprimir.Regiones.Add(Datos)

            ' CargarTendencias adds a titled vibration section and a titled current section, each
            ' only when at least one point of that kind has readings.
            CargarTendencias(Maquina)
            PD_Regiones.Print()
        End If
    End Sub
#End Region

#Region "Espectros"
    ''' <summary>
    ''' Prints the data block followed by the latest stored spectrum per point and variable, with
    ''' mask lines when the analysis has a valid mask.
    ''' </summary>
    Public Shared Sub ImprimirEspectros(ByVal Maquina As Integer)
        Dim M As Maquina = Dalnolix.MainTraq.Service.MaquinaService.GetMaquina(Maquina)
        Dim err As String = MsgService.GetMsg("EspectrosDe", M.Nombre)
        If MostrarDialogo(err, PD_Regiones) Then
            DocumentoImprimir = New Documento
            DocumentoImprimir.Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            DocumentoImprimir.Pie.TextoIzquierdo = System.DateTime.Today.ToShortDateString

            'Region for los datos de la maquina
            Dim Datos As RegionTexto
            Datos = New RegionTexto
            With Datos
                .Centrar = False
                .DejarEspacio = True
                .DibujarMarco = True
                .Fuente = New Font("arial", 10, FontStyle.Bold)
                .Texto = MsgService.GetMsg("MAQUINA") & ":   " & M.Nombre
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & _
                        CarpetaPresentacion.GetPath(M.Carpeta, "\"c)
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("ESTADO") & ":      " & M.Estado.ToString.ToUpper
            End With
            DocumentoImprimir.Regiones.Add(Datos)

            ' CargarUltimosEspectros adds one table per point that produced at least one graph,
            ' grouped under vibration and current titles.
            CargarUltimosEspectros(Maquina)
            PD_Regiones.Print()
        End If
    End Sub

#End Region

#Region "Diagnosticos"

    ''' <summary>
    ''' Unlike the Documento reports, this one prints through PD_MantDiag and its own page handler,
    ''' so it fills that handler's shared state instead of DocumentoImprimir.
    ''' </summary>
    Public Shared Sub ImprimirDiagnosticos(ByVal Maquina As Integer)
        Dim M As Maquina = Dalnolix.MainTraq.Service.MaquinaService.GetMaquina(Maquina)
        Dim err As String = MsgService.GetMsg("DiagnosticosDe", M.Nombre)
        ' The dialog's printer choice is copied into PD_MantDiag by MostrarDialogo.
        If MostrarDialogo(err, PD_MantDiag) Then

            'Encabezado
            Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            ' Clears the paging state left by an earlier list job. A zero CantidadDePaginas makes
            ' SetCantidadDePaginas count again on the first page, NumeroDePagina is advanced by
            ' each PrintPage, and Index is the next list row to print.
            CantidadDePaginas = 0
            NumeroDePagina = 0
            Index = 0

            'Data
            RegDatos = New RegionTexto
            ' RegDatos is never added to a Documento; PrintDatos draws it directly on the first
            ' page of the list job.
            With RegDatos
                .Centrar = False
                .DejarEspacio = True
                .DibujarMarco = True
                .Fuente = New Font("arial", 10, FontStyle.Bold)
                .Texto = MsgService.GetMsg("MAQUINA") & ":   " & M.Nombre
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & _
                        CarpetaPresentacion.GetPath(M.Carpeta, "\"c)
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("ESTADO") & ":      " & M.Estado.ToString.ToUpper
            End With
            ' Titulo is printed centred in the strip under the data block on the first page.
            Titulo = MsgService.GetMsg("M_DIAGNOSTICOS")
            ' Fills Tabla, the column titles and the column widths that the page handler reads; it
            ' must run before Print.
            CargarDiagnosticos(Maquina)
            ' PD_MantDiag_PrintPage produces every page, and Print returns after the last one.
            PD_MantDiag.Print()
        End If
    End Sub
#End Region

#Region "Mantenimientos"
    ''' <summary>
    ''' Prints the data block and a three-column list of the machine's maintenance records through
    ''' PD_MantDiag.
    ''' </summary>
    Public Shared Sub ImprimirMantenimientos(ByVal Maquina As Integer)
        Dim M As Maquina = Dalnolix.MainTraq.Service.MaquinaService.GetMaquina(Maquina)
        Dim err As String = MsgService.GetMsg("MantenimientosDe", M.Nombre)
        If MostrarDialogo(err, PD_MantDiag) Then

            'Encabezado
            Encabezado = EncabezadoService.GetEncabezado("MAINTraq", "")
            ' Same reset as for diagnostics. Without it, a second list job would start at the old
            ' row index and reuse the old page total.
            CantidadDePaginas = 0
            NumeroDePagina = 0
            Index = 0

            'Data
            RegDatos = New RegionTexto
            With RegDatos
                .Centrar = False
                .DejarEspacio = True
                .DibujarMarco = True
                .Fuente = New Font("arial", 10, FontStyle.Bold)
                .Texto = MsgService.GetMsg("MAQUINA") & ":   " & M.Nombre
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & _
                        CarpetaPresentacion.GetPath(M.Carpeta, "\"c)
                .Texto &= vbNewLine & vbNewLine & MsgService.GetMsg("ESTADO") & ":      " & M.Estado.ToString.ToUpper
            End With
            ' The title changes, and CargarMantenimientos then sets three visible columns where
            ' the diagnostics list uses two.
            Titulo = MsgService.GetMsg("MANTENIMIENTOS")
            CargarMantenimientos(Maquina)
            PD_MantDiag.Print()
        End If
    End Sub


#End Region

#Region "Metodos"
    ''' <summary>
    ''' Shows a print dialog bound to a new PD_Regiones and, on OK, copies the chosen printer
    ''' settings, the job name and the margins into PD. It returns False when the dialog is
    ''' cancelled, and the caller then builds and prints nothing.
    ''' </summary>
    Private Shared Function MostrarDialogo(ByVal Nombre As String, ByRef PD As PrintDocument) As Boolean
        ' Replacing PD_Regiones gives every Documento job a new PrintDocument; because the field
        ' is WithEvents, the PrintPage handler moves to the new instance.
        PD_Regiones = New PrintDocument
        Dim DiagConf As New PrintDialog
        DiagConf.Document = PD_Regiones
        ' Only whole-document printing to a printer is offered: selection, output to a file and
        ' page ranges are switched off.
        DiagConf.AllowSelection = False
        DiagConf.AllowPrintToFile = False
        DiagConf.AllowSomePages = False

        If DiagConf.ShowDialog = DialogResult.OK Then
            Dim PageSettings As New Printing.PageSettings(DiagConf.PrinterSettings)
            ' The settings go to PD, which for list reports is PD_MantDiag rather than the
            ' PD_Regiones the dialog was bound to. The job name is the localized title built by
            ' the caller.
            PD.PrinterSettings = DiagConf.PrinterSettings
            PD.DocumentName = Nombre
            ' Margins are in hundredths of an inch, in the order left, right, top, bottom: one
            ' inch on the left and 0.6 inch on the other three sides.
            PD.DefaultPageSettings.Margins = New Printing.Margins(100, 60, 60, 60)
            Return True
        Else
            ' A cancelled dialog leaves PD untouched.
            Return False
        End If
    End Function


    ''' <summary>
    ''' Prints the next page of DocumentoImprimir inside the margin bounds; the Documento keeps
    ''' track of which page comes next.
    ''' </summary>
    Private Shared Sub PDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD_Regiones.PrintPage
        ' The Documento's return value tells the printing system whether to raise another
        ' PrintPage event.
        e.HasMorePages = DocumentoImprimir.ImprimirProximaPagina(e.Graphics, e.MarginBounds)
    End Sub
#End Region

#End Region

#Region "Mediciones"
    ''' <summary>
    ''' Builds one latest-readings table per vibration variable, reusing one fetched point list for
    ''' all three. Tables are appended in the order acceleration, velocity, envelope.
    ''' </summary>
    Private Shared Sub CargarUltimasMedicionesVibraciones(ByVal M As Integer)
        ' One query serves all three variables; the same list is walked once per table.
        Dim Puntos As ArrayList = PuntoService.GetPuntosDeMaquina(M)
        ' Se realiza para cada tipo de variable
        ' Aceleracion
        CargarUltimasMediciones(PuntoPresentacion.VariablePresentacion.Aceleracion, Puntos)
        ' Velocidad
        CargarUltimasMediciones(PuntoPresentacion.VariablePresentacion.Velocidad, Puntos)
        ' Envolvente
        CargarUltimasMediciones(PuntoPresentacion.VariablePresentacion.Envolvente, Puntos)
    End Sub

    ''' <summary>
    ''' Builds the table for variable V: two heading rows, then one row per vibration point enabled
    ''' for V, holding its alarm and danger limits, latest value, previous value, percentage change
    ''' and the date of the latest reading. The second argument of each cell is its starting row,
    ''' which FilaInicial later overrides; the fourth is its column.
    ''' </summary>
    Private Shared Sub CargarUltimasMediciones(ByVal V As PuntoPresentacion.VariablePresentacion, ByVal Puntos As ArrayList)
        ' The cell variables are reused, first for heading cells and then for each point's cells,
        ' so a name such as Celda3 has no fixed meaning.
        Dim Celda0, Celda1, Celda2, Celda3, Celda4, Celda5, Celda6, Celda7 As RegionTabla.Celda
        ' Holds the one-row overflow tables that follow the main table.
        Dim Colecc As New ColeccionDeRegiones
        Dim Columna As Integer
        Dim RegActual As RegionTabla
        ' AnchoHoja is the last row index placed in the main table. Data rows start at 3, so that
        ' table holds at most four points.
        Dim AnchoHoja As Integer = 6
        Dim RegTabAux As RegionTabla

        ' Datos Medicion
        Dim Med, MedAnt As Medicion
        ' Limits of the chosen variable for the current point.
        Dim Alarma, Peligro As Single
        Dim StrAlarma As String
        Dim StrPeligro As String

        ' 1) Se construye el encabezado de la tabla
        Dim RegTab As New RegionTabla
        ' Rows are 15 units high, and seven columns match the seven headings on row 2; the main
        ' table is the only one here with DejarEspacio set.
        RegTab.AltoFila = 15
        RegTab.CantidadColumnas = (AnchoHoja) + 1
        RegTab.DejarEspacio = True

        ' Se arman las celdas
        Celda7 = New RegionTabla.Celda(PuntoPresentacion.VariableToString(V).ToUpper & " " & PuntoPresentacion.GetVariableUnit(V), 1, 1, 1, (AnchoHoja) + 1)
        ' Column titles on row 2, in the order point, alarm, danger, value, previous, variation
        ' and date. Data rows use the same column numbers.
        Celda5 = New RegionTabla.Celda(MsgService.GetMsg("PUNTO"), 2, 1, 1, 1)
        Celda0 = New RegionTabla.Celda(MsgService.GetMsg("ALARMA"), 2, 1, 2, 1)
        Celda3 = New RegionTabla.Celda(MsgService.GetMsg("PELIGRO"), 2, 1, 3, 1)
        Celda6 = New RegionTabla.Celda(MsgService.GetMsg("VALOR"), 2, 1, 4, 1)
        Celda1 = New RegionTabla.Celda(MsgService.GetMsg("ANTERIOR"), 2, 1, 5, 1)
        Celda2 = New RegionTabla.Celda(MsgService.GetMsg("M_VARIACION"), 2, 1, 6, 1)
        Celda4 = New RegionTabla.Celda(MsgService.GetMsg("FECHA"), 2, 1, 7, 1)

        ' Se formatean las filas de numeros de Punto
        Celda7.Bordes.Derecho.Dibujar = False
        ' The title cell spans all seven columns and keeps only its bottom border.
        Celda7.Bordes.Superior.Dibujar = False
        Celda7.Bordes.Izquierdo.Dibujar = False

        ' The heading row gets a light grey background.
        Celda5.ColorFondo = Color.LightGray
        Celda0.ColorFondo = Color.LightGray
        Celda3.ColorFondo = Color.LightGray
        Celda6.ColorFondo = Color.LightGray
        Celda1.ColorFondo = Color.LightGray
        Celda2.ColorFondo = Color.LightGray
        Celda4.ColorFondo = Color.LightGray


        ' Se ponen las celdas ( Fila 1 tipo de variables, fila 2 valores)
        ' Fila 1
        RegTab.Celdas.Add(Celda7)
        ' Fila 2
        RegTab.Celdas.Add(Celda5)
        RegTab.Celdas.Add(Celda0)
        RegTab.Celdas.Add(Celda3)
        RegTab.Celdas.Add(Celda6)
        RegTab.Celdas.Add(Celda1)
        RegTab.Celdas.Add(Celda2)
        RegTab.Celdas.Add(Celda4)


        ' Se inicen las columnas
        Columna = 3
        ' RegActual receives the cells of the current point. It starts as the main table and is
        ' replaced by a new one-row table for every point past row AnchoHoja.
        RegActual = RegTab

        ' Points that are not PuntoDeVibracion leave Aceptado False, so they add no cells and do
        ' not advance the row counter Columna.
        For Each Pnt As Dalnolix.MainTraq.Entity.Punto In Puntos

            ' Se fija si se paso del ancho de la hoja
            If Columna > AnchoHoja Then
                ' Se crea una nueva Tabla
                RegActual = New RegionTabla
                ' Overflow table with the same row height and column count as the main table, so
                ' its columns line up under the headings; its cells are placed on row 1.
                RegActual.AltoFila = 15
                RegActual.CantidadColumnas = (AnchoHoja) + 1
                RegActual.DejarEspacio = False
            End If

            ' Se fija si es aceptado
            Dim Aceptado As Boolean = False

            ' Se fija si es de Vibracion
            If TypeOf (Pnt) Is PuntoDeVibracion Then

                ' Se hace la conversion para acceder a los miembros
                Dim P As PuntoDeVibracion = CType(Pnt, Dalnolix.MainTraq.Entity.PuntoDeVibracion)

                ' Se arman las celdas
                Celda3 = New RegionTabla.Celda(GetNombre(P), Columna, 1, 1, 1)

                ' The limits and the enabled flag come from the point's settings for V. A point
                ' with V disabled adds no cells at all.
                Select Case V
                    Case PuntoPresentacion.VariablePresentacion.Aceleracion
                        Alarma = P.AceleracionHigh
                        Peligro = P.AceleracionHighHigh
                        Aceptado = P.Aceleracion
                    Case PuntoPresentacion.VariablePresentacion.Velocidad
                        Alarma = P.VelocidadHigh
                        Peligro = P.VelocidadHighHigh
                        Aceptado = P.Velocidad
                    Case PuntoPresentacion.VariablePresentacion.Envolvente
                        Alarma = P.EnvolventeHigh
                        Peligro = P.EnvolventeHighHigh
                        Aceptado = P.Envolvente
                End Select

                ' Limits are rounded to the precision PuntoPresentacion gives for V before they
                ' are turned into text.
                StrAlarma = Math.Round(Alarma, PuntoPresentacion.VariableToExactitud(V)).ToString
                StrPeligro = Math.Round(Peligro, PuntoPresentacion.VariableToExactitud(V)).ToString

                ' Alarm goes in column 2 and danger in column 3, on the point's row.
                Celda4 = New RegionTabla.Celda(StrAlarma, Columna, 1, 2, 1)
                Celda7 = New RegionTabla.Celda(StrPeligro, Columna, 1, 3, 1)

                ' En una tabla nueva las celdas van en la fila 1
                If Columna > AnchoHoja Then
                    ' In an overflow table everything sits on row 1. The name and limit cells are
                    ' rebuilt with that row, while the value cells are moved later by setting
                    ' FilaInicial.
                    Celda4 = New RegionTabla.Celda(StrAlarma, 1, 1, 2, 1)
                End If

                If Columna > AnchoHoja Then
                    Celda7 = New RegionTabla.Celda(StrPeligro, 1, 1, 3, 1)
                End If

                If Columna > AnchoHoja Then
                    ' Rebuilt from its own text because the name cell was created with the running
                    ' row number.
                    Celda3 = New RegionTabla.Celda(Celda3.Texto, 1, 1, 1, 1)
                End If

                ' Se formatean las filas de numeros de punto
                Celda3.ColorFondo = Color.LightGray

                If Aceptado Then
                    RegActual.Celdas.Add(Celda3)

                    ' Fila 2
                    RegActual.Celdas.Add(Celda4)
                    RegActual.Celdas.Add(Celda7)
                End If

                ' Se carga la Medicion del punto
                Med = Nothing
                ' Both readings are cleared first, so a point without history prints dashes rather
                ' than values left from the previous point.
                MedAnt = Nothing
                ' Asks for at most two readings up to now; element 0 is used as the latest and
                ' element 1 as the one before it.
                Dim Col As ArrayList = MedicionService.GetPreviusMediciones(P.IdPunto, Now, 2)
                If Col IsNot Nothing Then
                    ' With a single reading, only the current value and date are shown, and the
                    ' previous value and variation stay as dashes.
                    If Col.Count >= 1 Then
                        Med = Col.Item(0)
                    End If
                    If Col.Count = 2 Then
                        MedAnt = Col.Item(1)
                    End If
                End If

                ' Se colorean las Mediciones
                Dim ColorMedicion As Color = Drawing.Color.White

                ' Se buscan los valores de las Mediciones
                Dim ValorAct As Single = -1
                ' -1 marks a missing value for every later check in this loop.
                Dim ValorAnt As Single = -1

                ' seleccion de variables
                Select Case V

                    ' This second Select reads the reading fields for V and sets Aceptado again
                    ' from the same enabled flag as the first Select.
                    Case PuntoPresentacion.VariablePresentacion.Aceleracion
                        If (Med IsNot Nothing) Then
                            ValorAct = Med.Aceleracion
                        End If

                        If (MedAnt IsNot Nothing) Then
                            ValorAnt = MedAnt.Aceleracion
                        End If
                        Aceptado = P.Aceleracion

                    Case PuntoPresentacion.VariablePresentacion.Velocidad
                        If (Med IsNot Nothing) Then
                            ValorAct = Med.Velocidad
                        End If

                        If (MedAnt IsNot Nothing) Then
                            ValorAnt = MedAnt.Velocidad
                        End If
                        Aceptado = P.Velocidad

                    Case PuntoPresentacion.VariablePresentacion.Envolvente
                        If (Med IsNot Nothing) Then
                            ValorAct = Med.Envolvente
                        End If

                        If (MedAnt IsNot Nothing) Then
                            ValorAnt = MedAnt.Envolvente
                        End If
                        Aceptado = P.Envolvente
                End Select

                ' Se pasa a texto los valores
                Celda1 = New RegionTabla.Celda("-", Columna, 1, 4, 1)
                ' Defaults for value, previous value, variation and date are dashes in columns 4
                ' to 7, replaced below only when data exist.
                Celda2 = New RegionTabla.Celda("-", Columna, 1, 5, 1)
                Celda3 = New RegionTabla.Celda("-", Columna, 1, 6, 1)
                Celda4 = New RegionTabla.Celda("-", Columna, 1, 7, 1)

                If Aceptado Then
                    If ValorAct <> -1 Then
                        Celda1 = New RegionTabla.Celda(Math.Round(ValorAct, PuntoPresentacion.VariableToExactitud(V)).ToString, Columna, 1, 4, 1)
                    End If

                    If ValorAnt <> -1 Then
                        Celda2 = New RegionTabla.Celda(Math.Round(ValorAnt, PuntoPresentacion.VariableToExactitud(V)).ToString, Columna, 1, 5, 1)
                    End If
                End If


                ' Variation is the percentage change from the previous reading, rounded to two
                ' decimals; a zero previous value is excluded to avoid dividing by zero. Example:
                ' current 3.3 and previous 3.0 give 100 × 0.3 / 3.0 = 10 %.
                If ValorAct <> -1 AndAlso ValorAnt <> -1 AndAlso Aceptado AndAlso ValorAnt <> 0.0 Then
                    Celda3 = New RegionTabla.Celda(Math.Round(100 * (ValorAct - ValorAnt) / ValorAnt, 2).ToString & " %", Columna, 1, 6, 1)
                End If

                If Med IsNot Nothing AndAlso Aceptado Then
                    ' The date shown is that of the latest reading, as a short date.
                    Celda4 = New RegionTabla.Celda(Med.Fecha.ToShortDateString, Columna, 1, 7, 1)
                End If

                ' En una tabla nueva las celdas van en la fila 1
                If Columna > AnchoHoja Then
                    ' Moves the four value cells to row 1 of the overflow table, the same position
                    ' the constructor's row argument sets.
                    Celda1.FilaInicial = 1
                    Celda2.FilaInicial = 1
                    Celda3.FilaInicial = 1
                    Celda4.FilaInicial = 1
                End If

                If Aceptado Then
                    RegActual.Celdas.Add(Celda1)
                    RegActual.Celdas.Add(Celda2)
                    RegActual.Celdas.Add(Celda3)
                    RegActual.Celdas.Add(Celda4)
                End If

            End If

            ' Each accepted overflow point stores its own table; the main table, which holds the
            ' first four points, is added separately.
            If Columna > AnchoHoja Then
                If Aceptado Then
                    Colecc.Add(RegActual)
                End If
            End If

            ' Only accepted points advance the row, so skipped points leave no gap. Example: with
            ' points A, B (variable disabled) and C, A goes to row 3 and C to row 4.
            If Aceptado Then
                Columna = Columna + 1
            End If

        Next


        ' When no point was accepted, nothing is added, not even the heading rows.
        If Columna = 3 Then Exit Sub

        ' The main table goes first, then the overflow tables in point order.
        DocumentoImprimir.Regiones.Add(RegTab)
        For Each RegTabAux In Colecc
            DocumentoImprimir.Regiones.Add(RegTabAux)
        Next

    End Sub

    ''' <summary>
    ''' Same layout as CargarUltimasMediciones, for current points, with a different acceptance
    ''' rule: a point counts when it has a latest or a previous reading, not when a variable flag is
    ''' set.
    ''' </summary>
    Private Shared Sub CargarUltimasMedicionesCorriente(ByVal M As Integer)
        Dim Celda0, Celda1, Celda2, Celda3, Celda4, Celda5, Celda6, Celda7 As RegionTabla.Celda
        Dim Colecc As New ColeccionDeRegiones
        Dim Columna As Integer
        Dim RegActual As RegionTabla
        Dim AnchoHoja As Integer = 6
        Dim RegTabAux As RegionTabla

        ' Datos Medicion
        Dim Med, MedAnt As Medicion
        Dim Alarma, Peligro As Single
        Dim StrAlarma As String
        Dim StrPeligro As String

        ' 1) Se construye el encabezado de la tabla
        Dim RegTab As New RegionTabla
        RegTab.AltoFila = 15
        RegTab.CantidadColumnas = (AnchoHoja) + 1
        RegTab.DejarEspacio = True

        ' Se arman las celdas
        Celda7 = New RegionTabla.Celda(PuntoPresentacion.VariableToString(Enu.Variable.Corriente).ToUpper & " " & PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Corriente), 1, 1, 1, (AnchoHoja) + 1)
        Celda5 = New RegionTabla.Celda(MsgService.GetMsg("PUNTO"), 2, 1, 1, 1)
        Celda0 = New RegionTabla.Celda(MsgService.GetMsg("ALARMA"), 2, 1, 2, 1)
        Celda3 = New RegionTabla.Celda(MsgService.GetMsg("PELIGRO"), 2, 1, 3, 1)
        Celda6 = New RegionTabla.Celda(MsgService.GetMsg("VALOR"), 2, 1, 4, 1)
        Celda1 = New RegionTabla.Celda(MsgService.GetMsg("ANTERIOR"), 2, 1, 5, 1)
        Celda2 = New RegionTabla.Celda(MsgService.GetMsg("M_VARIACION"), 2, 1, 6, 1)
        Celda4 = New RegionTabla.Celda(MsgService.GetMsg("FECHA"), 2, 1, 7, 1)

        ' Se formatean las filas de numeros de Punto
        Celda7.Bordes.Derecho.Dibujar = False
        Celda7.Bordes.Superior.Dibujar = False
        Celda7.Bordes.Izquierdo.Dibujar = False

        Celda5.ColorFondo = Color.LightGray
        Celda0.ColorFondo = Color.LightGray
        Celda3.ColorFondo = Color.LightGray
        Celda6.ColorFondo = Color.LightGray
        Celda1.ColorFondo = Color.LightGray
        Celda2.ColorFondo = Color.LightGray
        Celda4.ColorFondo = Color.LightGray


        ' Se ponen las celdas ( Fila 1 tipo de variables, fila 2 valores)
        ' Fila 1
        RegTab.Celdas.Add(Celda7)
        ' Fila 2
        RegTab.Celdas.Add(Celda5)
        RegTab.Celdas.Add(Celda0)
        RegTab.Celdas.Add(Celda3)
        RegTab.Celdas.Add(Celda6)
        RegTab.Celdas.Add(Celda1)
        RegTab.Celdas.Add(Celda2)
        RegTab.Celdas.Add(Celda4)


        ' Se inicen las columnas
        Columna = 3
        RegActual = RegTab


        ' Fetches the points itself, unlike the vibration tables, which share one list.
        For Each Pnt As Dalnolix.MainTraq.Entity.Punto In PuntoService.GetPuntosDeMaquina(M)

            ' Se fija si se paso del ancho de la hoja
            If Columna > AnchoHoja Then
                ' Se crea una nueva Tabla
                RegActual = New RegionTabla
                RegActual.AltoFila = 15
                RegActual.CantidadColumnas = (AnchoHoja) + 1
                RegActual.DejarEspacio = False
            End If

            ' Se fija si es aceptado
            Dim Aceptado As Boolean = False

            ' Se fija si es de Corriente
            If TypeOf (Pnt) Is PuntoDeCorriente Then

                ' Se hace la conversion para acceder a los miembros
                Dim P As PuntoDeCorriente = CType(Pnt, Dalnolix.MainTraq.Entity.PuntoDeCorriente)

                ' Se arman las celdas
                Celda3 = New RegionTabla.Celda(GetNombre(P), Columna, 1, 1, 1)

                ' Current limits come from the point's CorrienteHigh and CorrienteHighHigh.
                Alarma = P.CorrienteHigh
                Peligro = P.CorrienteHighHigh

                StrAlarma = Math.Round(Alarma, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)).ToString
                StrPeligro = Math.Round(Peligro, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)).ToString

                Celda4 = New RegionTabla.Celda(StrAlarma, Columna, 1, 2, 1)
                Celda7 = New RegionTabla.Celda(StrPeligro, Columna, 1, 3, 1)

                ' En una tabla nueva las celdas van en la fila 1
                If Columna > AnchoHoja Then
                    Celda4 = New RegionTabla.Celda(StrAlarma, 1, 1, 2, 1)
                End If

                If Columna > AnchoHoja Then
                    Celda7 = New RegionTabla.Celda(StrPeligro, 1, 1, 3, 1)
                End If

                If Columna > AnchoHoja Then
                    Celda3 = New RegionTabla.Celda(Celda3.Texto, 1, 1, 1, 1)
                End If

                ' Se formatean las filas de numeros de punto
                Celda3.ColorFondo = Color.LightGray

                ' The name and limit cells are added before the readings are known, for every
                ' current point.
                RegActual.Celdas.Add(Celda3)

                ' Fila 2
                RegActual.Celdas.Add(Celda4)
                RegActual.Celdas.Add(Celda7)

                ' Se carga la Medicion del punto
                Med = Nothing
                MedAnt = Nothing
                Dim Col As ArrayList = MedicionService.GetPreviusMediciones(P.IdPunto, Now, 2)
                If Col IsNot Nothing Then
                    If Col.Count >= 1 Then
                        Med = Col.Item(0)
                    End If
                    If Col.Count = 2 Then
                        MedAnt = Col.Item(1)
                    End If
                End If

                ' Se colorean las Mediciones
                Dim ColorMedicion As Color = Drawing.Color.White

                ' Se buscan los valores de las Mediciones
                Dim ValorAct As Single = -1
                Dim ValorAnt As Single = -1

                If (Med IsNot Nothing) Then
                    ValorAct = Med.Corriente
                End If

                If (MedAnt IsNot Nothing) Then
                    ValorAnt = MedAnt.Corriente
                End If

                ' Here Aceptado means the point has at least one of the two readings.
                Aceptado = ValorAct <> -1 Or ValorAnt <> -1

                ' Se pasa a texto los valores
                Celda1 = New RegionTabla.Celda("-", Columna, 1, 4, 1)
                Celda2 = New RegionTabla.Celda("-", Columna, 1, 5, 1)
                Celda3 = New RegionTabla.Celda("-", Columna, 1, 6, 1)
                Celda4 = New RegionTabla.Celda("-", Columna, 1, 7, 1)

                ' Values are printed whenever present, without the Aceptado check that the
                ' vibration table applies.
                If ValorAct <> -1 Then
                    Celda1 = New RegionTabla.Celda(Math.Round(ValorAct, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)).ToString, Columna, 1, 4, 1)
                End If

                If ValorAnt <> -1 Then
                    Celda2 = New RegionTabla.Celda(Math.Round(ValorAnt, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente)).ToString, Columna, 1, 5, 1)
                End If

                ' Same variation formula as the vibration table: percent change from the previous
                ' reading, skipped when that reading is 0.
                If ValorAct <> -1 AndAlso ValorAnt <> -1 AndAlso ValorAnt <> 0.0 Then
                    Celda3 = New RegionTabla.Celda(Math.Round(100 * (ValorAct - ValorAnt) / ValorAnt, 2).ToString & " %", Columna, 1, 6, 1)
                End If

                If Med IsNot Nothing AndAlso Aceptado Then
                    Celda4 = New RegionTabla.Celda(Med.Fecha.ToShortDateString, Columna, 1, 7, 1)
                End If

                ' En una tabla nueva las celdas van en la fila 1
                If Columna > AnchoHoja Then
                    Celda1.FilaInicial = 1
                    Celda2.FilaInicial = 1
                    Celda3.FilaInicial = 1
                    Celda4.FilaInicial = 1
                End If

                RegActual.Celdas.Add(Celda1)
                RegActual.Celdas.Add(Celda2)
                RegActual.Celdas.Add(Celda3)
                RegActual.Celdas.Add(Celda4)

            End If

            ' As in the vibration table, each accepted overflow point keeps its own one-row table.
            If Columna > AnchoHoja Then
                If Aceptado Then
                    Colecc.Add(RegActual)
                End If
            End If

            If Aceptado Then
                Columna = Columna + 1
            End If
        Next

        ' Same early exit: with no accepted point, no table is added.
        If Columna = 3 Then Exit Sub

        DocumentoImprimir.Regiones.Add(RegTab)
        For Each RegTabAux In Colecc
            DocumentoImprimir.Regiones.Add(RegTabAux)
        Next

    End Sub
#End Region

#Region "Tendencias"

    ''' <summary>
    ''' For each vibration point with readings, builds a 65-column table: a grey name row, then for
    ''' each enabled variable a rotated label two columns wide beside a 63-column trend chart, each
    ''' pair six rows tall and stacked downward. Current points get a one-column table with a single
    ''' chart. Vibration tables print under one title, current tables under another, and each
    ''' section appears only when it is not empty.
    ''' </summary>
    Private Shared Sub CargarTendencias(ByVal M As Integer)
        ' Tables are collected first so that a section title is added only when at least one table
        ' exists for it.
        Dim RegTendVibraciones As New ColeccionDeRegiones
        Dim RegTendCorrientes As New ColeccionDeRegiones
        '
        '   **** VIBRACIONES
        '
        For Each P As Punto In PuntoService.GetPuntosDeMaquina(M)
            If TypeOf P Is PuntoDeVibracion Then
                Dim PV As PuntoDeVibracion = CType(P, PuntoDeVibracion)
                Dim ColeccionDeMediciones As ArrayList
                Dim Aceptado As Boolean = False
                Dim RegTab As New RegionTabla
                Dim Celda As RegionTabla.Celda
                RegTab.CantidadColumnas = 65
                RegTab.AltoFila = 15
                RegTab.DejarEspacio = True

                'Encabezado del punto
                Celda = New RegionTabla.Celda(GetNombre(PV), 1, 1, 1, 65)
                Celda.ColorFondo = Color.LightGray
                RegTab.Celdas.Add(Celda)
                ' Up to CantidadMediciones readings before now; an empty result means the point
                ' gets no table.
                ColeccionDeMediciones = MedicionService.GetPreviusMediciones(PV.IdPunto, Now, CantidadMediciones)
                If ColeccionDeMediciones.Count <> 0 Then
                    Aceptado = True
                    ' Returns three charts indexed acceleration, velocity and envelope; a Nothing
                    ' entry marks a variable the point has disabled.
                    Dim Regiones As RegionTendencia() = CargarTendencias(PV, ColeccionDeMediciones)
                    ' Counts the charts placed so far; each next chart starts six rows lower.
                    ' Example: with acceleration and envelope only, acceleration takes rows 2 to 7
                    ' and envelope rows 8 to 13.
                    Dim CantidadDeElementos As Integer = 0
                    Dim CeldasParaEtiquetas(2) As RegionTabla.Celda
                    Dim CeldasParaTendencias(2) As RegionTabla.Celda
                    'Aceleracion
                    If Not Regiones(0) Is Nothing Then
                        CeldasParaEtiquetas(0) = New RegionTabla.Celda("", 2, 6, 1, 2)
                        CeldasParaTendencias(0) = New RegionTabla.Celda("", 2, 6, 3, 63)
                        ' The label text, with its unit in brackets, is rotated to run along the
                        ' left edge of the chart.
                        CeldasParaEtiquetas(0).Region = New RegionTextoApaisado(MsgService.GetMsg("ACELERACION") & " [g]")
                        CeldasParaTendencias(0).Region = Regiones(0)
                        RegTab.Celdas.Add(CeldasParaEtiquetas(0))
                        RegTab.Celdas.Add(CeldasParaTendencias(0))
                        CantidadDeElementos += 1
                    End If
                    'Velocidad
                    If Not Regiones(1) Is Nothing Then
                        CeldasParaEtiquetas(1) = New RegionTabla.Celda("", 2 + CantidadDeElementos * 6, 6, 1, 2)
                        CeldasParaTendencias(1) = New RegionTabla.Celda("", 2 + CantidadDeElementos * 6, 6, 3, 63)
                        CeldasParaEtiquetas(1).Region = New RegionTextoApaisado(MsgService.GetMsg("VELOCIDAD") & " [mm/s]")
                        CeldasParaTendencias(1).Region = Regiones(1)
                        RegTab.Celdas.Add(CeldasParaEtiquetas(1))
                        RegTab.Celdas.Add(CeldasParaTendencias(1))
                        CantidadDeElementos += 1
                    End If
                    'Envolvente
                    If Not Regiones(2) Is Nothing Then
                        CeldasParaEtiquetas(2) = New RegionTabla.Celda("", 2 + CantidadDeElementos * 6, 6, 1, 2)
                        CeldasParaTendencias(2) = New RegionTabla.Celda("", 2 + CantidadDeElementos * 6, 6, 3, 63)
                        CeldasParaEtiquetas(2).Region = New RegionTextoApaisado(MsgService.GetMsg("ENVOLVENTE") & " [gE]")
                        CeldasParaTendencias(2).Region = Regiones(2)
                        RegTab.Celdas.Add(CeldasParaEtiquetas(2))
                        RegTab.Celdas.Add(CeldasParaTendencias(2))
                    End If
                End If

                ' A point is kept only when it had readings; its name row alone is never printed.
                If Aceptado Then
                    RegTendVibraciones.Add(RegTab)
                End If
            ElseIf TypeOf P Is PuntoDeCorriente Then
                Dim PC As PuntoDeCorriente = CType(P, PuntoDeCorriente)
                Dim ColeccionDeMediciones As ArrayList
                Dim RegTab As New RegionTabla
                ' A single column, so the current chart fills the whole width under the name row.
                RegTab.CantidadColumnas = 1
                RegTab.AltoFila = 15
                RegTab.DejarEspacio = True
                Dim Celda As RegionTabla.Celda

                'Encabezado
                Celda = New RegionTabla.Celda(GetNombre(PC) & " [A]", 1, 1, 1, 1)
                Celda.ColorFondo = Color.LightGray
                RegTab.Celdas.Add(Celda)
                ColeccionDeMediciones = MedicionService.GetPreviusMediciones(P.IdPunto, Now, CantidadMediciones)
                Dim Aceptado As Boolean = False

                If ColeccionDeMediciones.Count <> 0 Then
                    Aceptado = True
                    Dim Grafico As RegionTendencia.ClaseYT()
                    ' One chart sample per reading, in the order the service returned them;
                    ' RegionTendencia takes the first as the newest and the last as the oldest.
                    ReDim Grafico(ColeccionDeMediciones.Count - 1)
                    Dim Medicion As Medicion
                    For I As Integer = 0 To ColeccionDeMediciones.Count - 1
                        Medicion = CType(ColeccionDeMediciones.Item(I), Medicion)
                        Grafico(I) = New RegionTendencia.ClaseYT(Medicion.Fecha, Medicion.Corriente)
                    Next
                    Celda = New RegionTabla.Celda("", 2, 6, 1, 1)
                    ' The limits passed to the chart are drawn as the alarm and danger lines.
                    Celda.Region = New RegionTendencia(Grafico, PC.CorrienteHigh, PC.CorrienteHighHigh)
                    RegTab.Celdas.Add(Celda)
                    RegTendCorrientes.Add(RegTab)
                End If
            End If
        Next

        ' Section titles are centred Arial 12 text without a frame.
        If RegTendVibraciones.Count > 0 Then

            Dim RegTit As New RegionTexto
            RegTit.DibujarMarco = False
            RegTit.Texto = MsgService.GetMsg("VIBRACIONES")
            RegTit.Fuente = New Font("Arial", 12)
            RegTit.Centrar = True

            DocumentoImprimir.Regiones.Add(RegTit)

            Dim Reg As RegionTabla
            For Each Reg In RegTendVibraciones
                DocumentoImprimir.Regiones.Add(Reg)
            Next
        End If

        If RegTendCorrientes.Count > 0 Then

            Dim RegTit As New RegionTexto
            RegTit.DibujarMarco = False
            RegTit.Texto = MsgService.GetMsg("CORRIENTE")
            RegTit.Fuente = New Font("Arial", 12)
            RegTit.Centrar = True
            DocumentoImprimir.Regiones.Add(RegTit)

            Dim Reg As RegionTabla
            For Each Reg In RegTendCorrientes
                DocumentoImprimir.Regiones.Add(Reg)
            Next
        End If
    End Sub

#Region "RegionTendencia"

    ''' <summary>
    ''' Retorna una Tendencia de vibracion
    ''' </summary>
    ''' <param name="P">Punto del que se quiere la tendencia</param>
    ''' <returns>Tendencia</returns>
    ''' <remarks></remarks>
    Private Shared Function CargarTendencias(ByVal P As PuntoDeVibracion, ByVal M As ArrayList) As RegionTendencia()
        ' Builds three parallel series from the same readings, one per variable, and turns each
        ' into a chart only if the point has that variable enabled; the result always has three
        ' slots.
        Dim Med As Medicion
        Dim VAcel, VVel, VEnv As RegionTendencia.ClaseYT()
        Dim Regs(2) As RegionTendencia

        ' The arrays are sized to the reading count. M must hold at least one reading, which the
        ' caller checks before calling.
        ReDim VAcel(M.Count - 1)
        ReDim VVel(M.Count - 1)
        ReDim VEnv(M.Count - 1)

        For I As Integer = 0 To M.Count - 1
            Med = CType(M.Item(I), Medicion)
            VAcel(I) = New RegionTendencia.ClaseYT(Med.Fecha, Med.Aceleracion)
            VVel(I) = New RegionTendencia.ClaseYT(Med.Fecha, Med.Velocidad)
            VEnv(I) = New RegionTendencia.ClaseYT(Med.Fecha, Med.Envolvente)
        Next

        ' Chart limits come from the point's High and HighHigh settings for each variable.
        If P.Aceleracion Then
            Regs(0) = New RegionTendencia(VAcel, P.AceleracionHigh, P.AceleracionHighHigh)
        Else
            Regs(0) = Nothing
        End If

        If P.Velocidad Then
            Regs(1) = New RegionTendencia(VVel, P.VelocidadHigh, P.VelocidadHighHigh)
        Else
            Regs(1) = Nothing
        End If

        If P.Envolvente Then
            Regs(2) = New RegionTendencia(VEnv, P.EnvolventeHigh, P.EnvolventeHighHigh)
        Else
            Regs(2) = Nothing
        End If

        Return Regs
    End Function

    ''' <summary>
    ''' Chart region that prints a time trend: a time axis below, a value axis on the left, a dotted
    ''' grid, the readings joined by lines, and dotted alarm (yellow) and danger (red) lines. It
    ''' prints only on the page assigned through Pagina, inside RegionDeImpresion, and asks for a
    ''' square size.
    ''' </summary>
    Private Class RegionTendencia
        Implements I_Region
        ''' <summary>
        ''' Set by the layout through RegionDeImpresion; Imprimir overwrites it with a copy inset by
        ''' two units on each side.
        ''' </summary>
        Private _R As RectangleF
        Private _DejarEspacio As Boolean
        Private _Pagina As Integer

        ''' <summary>
        ''' One chart sample: T is the reading time and Y the value.
        ''' </summary>
        Public Class ClaseYT
            Public T As DateTime
            Public Y As Single
            Public Sub New(ByVal T As DateTime, ByVal Y As Single)
                Me.T = T
                Me.Y = Y
            End Sub
        End Class

        ''' <summary>
        ''' Font for every axis label, 5 points.
        ''' </summary>
        Private Fuente As New Font("arial", 5)
        ''' <summary>
        ''' Div sets the number of grid divisions on both axes and is also the day count at which
        ''' the time labels switch to dates only.
        ''' </summary>
        Private Div As Integer = 5
        Private ColorFuente As Color = Color.Black
        ''' <summary>
        ''' Time range shown, taken from the oldest and newest sample.
        ''' </summary>
        Private MinT, MaxT As DateTime
        ''' <summary>
        ''' Top of the value axis, rounded up by BuscarMaxY.
        ''' </summary>
        Private MaxY As Single
        ''' <summary>
        ''' Format for the time labels, and an optional date line printed under them.
        ''' </summary>
        Private Formato As String
        Private MensajeCorto As String

        ''' <summary>
        ''' Base pen width: the grid and frame use it as is, the curve uses twice it, and the limit
        ''' lines five times it.
        ''' </summary>
        Private Const ANCHO As Double = 0.1
        Private Puntos() As ClaseYT
        Private Alarma As Single
        Private Peligro As Single

        ''' <summary>
        ''' Puntos must not be empty: the oldest time is read from the last index and the newest
        ''' from the first.
        ''' </summary>
        Public Sub New(ByVal Puntos() As ClaseYT, ByVal Alarma As Single, ByVal Peligro As Single)
            MinT = Puntos(Puntos.Length - 1).T
            MaxT = Puntos(0).T
            ' A single reading, or readings at the same time, would give a zero span; moving MinT
            ' back twelve hours keeps the axis width above zero.
            If MinT = MaxT Then
                MinT = MaxT.AddHours(-12)
            End If
            Me.Puntos = Puntos
            Me.Alarma = Alarma
            Me.Peligro = Peligro

            ' MaxY depends on Puntos, Alarma and Peligro, so it is computed after they are stored.
            BuscarMaxY()

            'Se setea la etiqueta del Eje de tiempo
            Dim TimeSpan As TimeSpan = MaxT.Subtract(MinT)
            ' Format by span: 5 days or more shows dates only; 1 to 4 days shows date plus hour,
            ' for example for readings 3 days apart; under one day shows times, with the date or
            ' date range as a second line.
            Select Case TimeSpan.Days
                Case Is >= Div
                    Formato = "d"
                    MensajeCorto = Nothing
                Case Is > 0
                    Formato = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " HH""hs."""
                Case Else
                    Formato = "t"
                    ' A span under one day that crosses midnight shows both dates in the second
                    ' line.
                    If MaxT.Day <> MinT.Day Then
                        MensajeCorto = MinT.ToString("d") & "  -  " & MaxT.ToString("d")
                    Else
                        MensajeCorto = MinT.ToString("d")
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Draws only when asked for its own page. The time axis strip is two label lines plus one
        ''' unit high, the value axis strip is as wide as the widest value label, and the plot fills
        ''' the rest.
        ''' </summary>
        Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
            If Me.Pagina <> Pagina Then Exit Sub

            ' Insets the stored rectangle by two units on each side so the chart stays clear of
            ' the cell border.
            _R = New RectangleF(_R.X + 2, _R.Y + 2, _R.Width - 4, _R.Height - 4)

            ' The caller's clip is saved here and restored at the end, so the clipping set for
            ' this region does not affect later regions.
            Dim Clip As Region = G.Clip
            G.Clip = New Region(RegionDeImpresion)

            'Las dos regiones en que se divide el grafico
            Dim A As Single = 2 * Fuente.Height + 1 'altura del eje X
            Dim B As Single

            ' Width is measured on the rounded MaxY plus 0.01, which gives for example 10.01 for
            ' MaxY 10, an integer part with two decimals, so the strip holds the widest label.
            Dim TamañodeY As SizeF = G.MeasureString((System.Math.Round(MaxY) + 0.01).ToString, Fuente)
            B = TamañodeY.Width
            ' ZonaY is the left strip above the time axis, ZonaTG the time axis strip to its right
            ' at the bottom, and ZonaG the plot above ZonaTG. Example: with a rectangle 200 by
            ' 120, A 15 and B 20, ZonaG is 180 by 105.
            Dim ZonaY As New RectangleF(_R.X, _R.Y, B, _R.Height - A)
            Dim ZonaTG As New RectangleF(ZonaY.Right, ZonaY.Bottom, _R.Width - B, A)
            Dim ZonaG As New RectangleF(ZonaY.Right, ZonaY.Top, ZonaTG.Width, ZonaY.Height)

            ' Each axis method sets its own clip and transform to suit its strip.
            DibujarEjeT(G, ZonaTG)
            DibujarEjeY(G, ZonaY)

            'Zona donde se dibuja la grilla y el grafico propiamente dichos
            G.Clip = New Region(Me.RegionDeImpresion)
            ' The clip was reset to the whole region just above, because the axis methods leave
            ' their own clip in place.
            DibujarGrilla(G, ZonaG)
            DibujarCurva(G, ZonaG, Puntos, MaxY, Alarma, Peligro)
            ' Restores the clip saved on entry.
            G.Clip = Clip

        End Sub

        ''' <summary>
        ''' Rounds the largest of the two limits and all sample values up to the next value of the
        ''' series 1, 2, 5 times a power of ten, from 0.001 up to 5×10^10, strictly above it.
        ''' Example: maximum sample 3.7, alarm 4.5 and danger 7.1 give 7.1, which becomes 10.
        ''' </summary>
        Private Sub BuscarMaxY()
            Dim MaxAux As Single
            MaxY = Math.Max(Alarma, Peligro)
            For I As Integer = 0 To Puntos.Length - 1
                MaxY = Math.Max(MaxY, Puntos(I).Y)
            Next
            Dim II As Integer
            For II = -3 To 10
                MaxAux = 1 * 10 ^ II
                If MaxAux > MaxY Then Exit For
                MaxAux = 2 * 10 ^ II
                If MaxAux > MaxY Then Exit For
                MaxAux = 5 * 10 ^ II
                If MaxAux > MaxY Then Exit For
            Next
            ' Equal values move to the next step because the test is strict: a maximum of exactly
            ' 2 gives 5.
            MaxY = MaxAux
        End Sub

        ''' <summary>
        ''' Dibuja el eje vertical
        ''' </summary>
        ''' <param name="G"></param>
        ''' <param name="R"></param>
        ''' <remarks></remarks>
        Private Sub DibujarEjeY(ByVal g As Graphics, ByVal R As RectangleF)

            ' Labels are drawn right-aligned within R; coordinates are then translated to R's
            ' top-left corner.
            Dim Region As New Region(R)
            g.Clip = Region

            Dim Brocha As New SolidBrush(ColorFuente)

            ' Delta is the value step per division and YDelta its height; both are recomputed if
            ' the number of divisions is reduced.
            Dim Delta As Single = MaxY / Div 'porcion de escalay
            Dim YDelta As Single = R.Height / Div 'porcion de escala de pixeles

            'Header
            g.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, R.X, R.Y)

            Dim TEXTO As String
            ' Height of one label line, measured on a sample text.
            Dim TAMAÑO As SizeF = g.MeasureString("A01", Fuente)

            ' When the strip is too short for both the top and bottom labels, nothing is drawn.
            If R.Height < TAMAÑO.Height * 2 Then
                Exit Sub
            End If

            'MAX
            TEXTO = Math.Round(MaxY, 2).ToString
            TAMAÑO = g.MeasureString(TEXTO, Fuente)
            ' MaxY is printed at the top and 0 at the bottom, both right-aligned.
            g.DrawString(TEXTO, Fuente, Brocha, R.Width - TAMAÑO.Width, 0)
            'CERO
            TAMAÑO = g.MeasureString("0", Fuente)
            g.DrawString("0", Fuente, Brocha, R.Width - TAMAÑO.Width, R.Height - TAMAÑO.Height)

            'Menos divisiones 
            Dim divOrig As Integer = Div
            ' Divisions are reduced until each is at least 1.3 label heights tall. Example: height
            ' 40 and label height 8; 5 divisions need 52, 4 need 41.6 and 3 need 31.2, so three
            ' divisions remain, with labels at 2/3 and 1/3 of MaxY.
            While divOrig > 1 And divOrig * TAMAÑO.Height * 1.3 > R.Height
                divOrig -= 1
                Delta = MaxY / divOrig
                YDelta = R.Height / divOrig
            End While

            'N-1 divisiones intermedias
            Dim i As Integer
            ' Intermediate labels only; with a single division none are drawn.
            For i = 1 To divOrig - 1
                'Valor
                TEXTO = Math.Round(MaxY - Delta * i, 2).ToString

                TAMAÑO = g.MeasureString(TEXTO, Fuente)
                ' Y grows downward from the top of the strip, so label i shows MaxY minus i·Delta
                ' and is centred on height i·YDelta.
                Dim Y As Single = i * YDelta - TAMAÑO.Height / 2

                'dibujo
                g.DrawString(TEXTO, Fuente, Brocha, R.Width - TAMAÑO.Width, Y)
            Next

            ' Resets the transform so later drawing uses page coordinates.
            g.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        End Sub

        ''' <summary>
        ''' Dibuja el eje de tiempo
        ''' </summary>
        ''' <param name="g"></param>
        ''' <param name="R"></param>
        ''' <remarks></remarks>
        Private Sub DibujarEjeT(ByVal G As Graphics, ByVal R As RectangleF)
            ' Page coordinates, clipped to the time axis strip.
            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

            Dim Region As New Region(R)
            G.Clip = Region

            Dim Brocha As New SolidBrush(ColorFuente)
            Dim FechaIni As String = MinT.ToString(Formato)
            Dim FechaFin As String = MaxT.ToString(Formato)
            ' Width of the start label, used as the width of every label: start, end and
            ' intermediate.
            Dim TAMAÑO As SizeF = G.MeasureString(FechaIni, Fuente)

            ' If the start and end labels cannot both fit, the axis is left blank.
            If TAMAÑO.Width * 2 > R.Width Then
                Exit Sub
            End If

            ' The extra date line is centred on the second text line, and only when it fits the
            ' width.
            If MensajeCorto <> Nothing Then
                If G.MeasureString(MensajeCorto, Fuente).Width < R.Width Then
                    G.DrawString(MensajeCorto, Fuente, Brocha, R.X + (R.Width - G.MeasureString(MensajeCorto, Fuente).Width) / 2, R.Y + TAMAÑO.Height + 2)
                End If
            End If

            ' Start label at the left edge; end label right-aligned using the start label's width.
            G.DrawString(FechaIni, Fuente, Brocha, R.Left, R.Top)
            G.DrawString(FechaFin, Fuente, Brocha, R.Right - TAMAÑO.Width, R.Top)

            'Cantidad de divisiones
            Dim i As Integer
            Dim Divisiones As Integer = Div
            Dim Time As DateTime
            Dim TimeSpan, Delta As TimeSpan
            Dim X As Single

            ' Drops divisions until the space between the end labels holds one label width plus 5
            ' % per division. Example: width 300 and label 40 leave 220; 5 divisions need 210, so
            ' all 5 remain.
            While Divisiones > 1 And R.Width - 2 * TAMAÑO.Width < TAMAÑO.Width * 1.05 * Divisiones
                Divisiones -= 1
            End While

            If Divisiones > 1 Then
                Time = MinT

                ' The step is the span divided by the division count; intermediate labels show
                ' MinT plus whole steps.
                TimeSpan = MaxT.Subtract(MinT)
                'Porcion de tiempo
                Delta = System.TimeSpan.FromSeconds(TimeSpan.TotalSeconds / Divisiones)

                'Divisiones intermedias
                For i = 1 To Divisiones - 1
                    Time = Time.Add(Delta)
                    ' Label i is centred at i/Divisiones of the strip width.
                    X = R.X + i * R.Width / Divisiones - TAMAÑO.Width / 2
                    G.DrawString(Time.ToString(Formato), Fuente, Brocha, X, R.Top)
                Next
            End If

        End Sub

        ''' <summary>
        ''' Draws a dotted grid of Div by Div cells and a solid frame around the plot area.
        ''' </summary>
        Private Sub DibujarGrilla(ByVal g As Graphics, ByVal R As RectangleF)
            g.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

            Dim R2 As Rectangle = New Rectangle(R.X, R.Y, R.Width + 1, R.Height + 1)

            Dim i As Integer
            ' Dotted dark grey pen at the base width.
            Dim LapizGrilla As New Pen(Color.DarkGray, Informes.RegionTendencia.ANCHO)

            LapizGrilla.DashStyle = Drawing2D.DashStyle.Dot

            ' Flips the Y axis and moves the origin to R's bottom-left, so heights are measured
            ' upward.
            g.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)

            'lineas horizontales
            Dim Y As Single
            Dim YDelta As Single = R.Height / Div
            ' Div−1 inner horizontal lines; the top and bottom edges come from the frame.
            For i = 1 To Div - 1
                Y = i * YDelta
                g.DrawLine(LapizGrilla, 0, Y, R.Width, Y)
            Next

            'lineas verticales
            Dim X As Single
            Dim XDLT As Single = R.Width / Div
            ' Div vertical lines, from the left edge (i = 0) across; the right edge comes from the
            ' frame.
            For i = 0 To Div - 1
                X = i * XDLT
                g.DrawLine(LapizGrilla, X, 0, X, R.Height)
            Next

            g.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

            ' The frame is drawn in page coordinates after the transform reset.
            g.DrawRectangle(New Pen(Color.Black, Informes.RegionTendencia.ANCHO), R.X, R.Y, R.Width, R.Height)

        End Sub

        ''' <summary>
        ''' Funcion que dibuja al curva de la tendencia "Puntos" 
        ''' </summary>
        ''' <param name="G">La superficie en donde se dibujara la curva</param>
        ''' <param name="R">Donde se dibuja la curva, esta en pixeles</param>
        ''' <param name="Puntos">Matriz con los puntos de la curva</param>
        ''' <param name="Alarma">Valor que se mostrara en el eje Y como la linea de alarma. En la superficie</param>
        ''' <param name="Peligro">Valor que se mostrara en el eje Y como la linea de Peligro. En la superficie</param>
        ''' <remarks></remarks>
        Private Sub DibujarCurva(ByVal G As Graphics, ByVal R As RectangleF, ByVal Puntos() As ClaseYT, ByVal MaxY As Single, ByVal Alarma As Single, ByVal Peligro As Single)
            ' Values map to heights by Delta = plot height / MaxY, with the origin at the
            ' bottom-left as in the grid.
            Dim ColorCurva As Color = Color.Black
            Dim Lapiz As New Pen(ColorCurva, Informes.RegionTendencia.ANCHO * 2)
            Dim D(2) As PointF
            Dim Region As New Region(R)
            Dim Delta As Single
            Dim Y, ProjY As Single
            Dim AnchoMediciones As Single
            Dim X, X2 As Single

            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            G.Clip = Region

            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, -1, R.X, R.Bottom)
            ' Example: a plot 105 high with MaxY 10 gives 10.5 units per value unit, so a reading
            ' of 4 is drawn 42 units up.
            Delta = R.Height / MaxY

            'Dibujar Curva
            If Puntos.Length > 1 Then
                ' The whole time span fills the width divided by 1.05, leaving about 5 % empty on
                ' the right. Example: a 10-day span on a width of 500 places the newest reading at
                ' about 476.
                AnchoMediciones = R.Width / (Puntos(0).T.Subtract(Puntos(Puntos.Length - 1).T).TotalSeconds * 1.05)
                For I As Integer = 0 To Puntos.Length - 2
                    X = Puntos(I).T.Subtract(Puntos(Puntos.Length - 1).T).TotalSeconds * AnchoMediciones
                    Y = Puntos(I).Y * Delta
                    X2 = Puntos(I + 1).T.Subtract(Puntos(Puntos.Length - 1).T).TotalSeconds * AnchoMediciones
                    ProjY = Puntos(I + 1).Y * Delta
                    G.DrawLine(Lapiz, X, Y, X2, ProjY)
                    DibujarPunto(G, X, Y)
                Next
            Else
                ' A single sample is drawn as one dot at 99 % of the width.
                Y = Puntos(0).Y * Delta
                DibujarPunto(G, R.Width * 0.99, Y)
            End If

            'Dibuja Lineas de Alarma y Peligro
            Dim LapizAlarma As New Pen(Color.Yellow, Informes.RegionTendencia.ANCHO * 5)
            Dim LapizPeligro As New Pen(Color.Red, Informes.RegionTendencia.ANCHO * 5)
            LapizAlarma.DashStyle = Drawing2D.DashStyle.Dot
            LapizPeligro.DashStyle = Drawing2D.DashStyle.Dot
            ' Limit lines cross the whole width at their scaled heights; MaxY already includes
            ' both limits, so they fall within the plot height.
            G.DrawLine(LapizAlarma, 0, Alarma * Delta, R.Width, Alarma * Delta)
            G.DrawLine(LapizPeligro, 0, Peligro * Delta, R.Width, Peligro * Delta)

            ' Resets the transform so the caller's later drawing uses page coordinates.
            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

        End Sub

        ''' <summary>
        ''' Filled black dot two units wide, centred on (X, Y).
        ''' </summary>
        Private Sub DibujarPunto(ByVal G As Graphics, ByVal X As Single, ByVal Y As Single)
            Dim R As New RectangleF(X - 1, Y - 1, 2, 2)
            G.FillEllipse(New SolidBrush(Drawing.Color.Black), R)
        End Sub

        ''' <summary>
        ''' Asks for a square as large as the smaller side of the space offered. Example: 600 by 300
        ''' gives 300 by 300.
        ''' </summary>
        Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
            Dim Lado As Integer = Math.Min(TamañoMaximo.Width, TamañoMaximo.Height)
            Return New Size(Lado, Lado)
        End Function

        ''' <summary>
        ''' Page number assigned by the layout; Imprimir draws only when it matches.
        ''' </summary>
        Public Property Pagina() As Integer Implements I_Region.Pagina
            Get
                Return _Pagina
            End Get
            Set(ByVal Value As Integer)
                _Pagina = Value
            End Set
        End Property

        ''' <summary>
        ''' Rectangle assigned by the layout before printing; Imprimir shrinks it when it draws.
        ''' </summary>
        Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
            Get
                Return _R
            End Get
            Set(ByVal Value As System.Drawing.RectangleF)
                _R = Value
            End Set
        End Property

        Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
            Get
                Return _DejarEspacio
            End Get
            Set(ByVal Value As Boolean)
                _DejarEspacio = Value
            End Set
        End Property
    End Class

#End Region

#End Region

#Region "UltimosEspectros"

    ''' <summary>
    ''' For each point, builds a table of its latest spectra. Vibration points get a 65-column table
    ''' with a rotated label and a graph for each variable found, stacked seven rows apart; current
    ''' points get a one-column table with a single graph. Tables without a graph are dropped, and
    ''' the rest print under vibration and current titles.
    ''' </summary>
    Private Shared Sub CargarUltimosEspectros(ByVal M As Integer)
        Dim RegVibraciones As New ColeccionDeRegiones
        Dim RegCorrientes As New ColeccionDeRegiones

        For Each P As Punto In PuntoService.GetPuntosDeMaquina(M)
            If TypeOf P Is PuntoDeVibracion Then

                Dim PV As PuntoDeVibracion = CType(P, PuntoDeVibracion)
                Dim Aceptado As Boolean = False
                ' CargarEspectro writes Fecha only after it finds a spectrum, so the title shows
                ' the date from the last call that found one.
                Dim Fecha As DateTime
                Dim RegTab As New RegionTabla
                RegTab.CantidadColumnas = 65
                RegTab.AltoFila = 15
                RegTab.DejarEspacio = True
                Dim Aceptado2 As Boolean = False

                Dim RegAcel As RegionGrafico = Nothing
                Dim RegVel As RegionGrafico = Nothing
                Dim RegEnv As RegionGrafico = Nothing
                ' Only spectrum analyses count. Each later analysis of the same variable
                ' overwrites the earlier result, including with Nothing when it has no spectrum.
                For Each Analisis As Analisis In AnalisisService.GetAnalisisDePunto(P.IdPunto)
                    If Analisis.Tipo = Enu.TipoDeAnalisis.Espectro Then
                        Select Case Analisis.Variable
                            Case Enu.Variable.Aceleracion
                                RegAcel = CargarEspectro(Analisis, Fecha)
                            Case Enu.Variable.Envolvente
                                RegEnv = CargarEspectro(Analisis, Fecha)
                            Case Enu.Variable.Velocidad
                                RegVel = CargarEspectro(Analisis, Fecha)
                        End Select
                    End If
                Next

                Dim Titulo As RegionTabla.Celda
                ' Title row spanning all 65 columns: the point name and the spectrum date.
                Titulo = New RegionTabla.Celda(GetNombre(PV) & " - " & Fecha.ToShortDateString, 1, 1, 1, 65)
                Titulo.ColorFondo = Color.LightGray
                RegTab.Celdas.Add(Titulo)

                ' Cant counts the graphs placed; each next graph starts seven rows lower. Example:
                ' with velocity and envelope only, velocity takes rows 2 to 8 and envelope rows 9
                ' to 15.
                Dim Cant As Integer = 0
                Dim RegEncabezadoDeGrafico As RegionTabla.Celda
                Dim RegGrafico As RegionTabla.Celda
                'Aceleracion
                If Not RegAcel Is Nothing Then
                    RegEncabezadoDeGrafico = New RegionTabla.Celda("", 2, 7, 1, 2)
                    RegGrafico = New RegionTabla.Celda("", 2, 7, 3, 63)
                    RegEncabezadoDeGrafico.Region = New RegionTextoApaisado(MsgService.GetMsg("ACELERACION") & " [g]")
                    RegGrafico.Region = RegAcel
                    RegTab.Celdas.Add(RegEncabezadoDeGrafico)
                    RegTab.Celdas.Add(RegGrafico)
                    Cant += 1
                    Aceptado2 = True
                End If
                'Velocidad
                If Not RegVel Is Nothing Then
                    RegEncabezadoDeGrafico = New RegionTabla.Celda("", 2 + Cant * 7, 7, 1, 2)
                    RegGrafico = New RegionTabla.Celda("", 2 + Cant * 7, 7, 3, 63)
                    RegEncabezadoDeGrafico.Region = New RegionTextoApaisado(MsgService.GetMsg("VELOCIDAD") & " [mm/s]")
                    RegGrafico.Region = RegVel
                    RegTab.Celdas.Add(RegEncabezadoDeGrafico)
                    RegTab.Celdas.Add(RegGrafico)
                    Cant += 1
                    Aceptado2 = True
                End If
                'Envolvente
                If Not RegEnv Is Nothing Then
                    RegEncabezadoDeGrafico = New RegionTabla.Celda("", 2 + Cant * 7, 7, 1, 2)
                    RegGrafico = New RegionTabla.Celda("", 2 + Cant * 7, 7, 3, 63)
                    RegEncabezadoDeGrafico.Region = New RegionTextoApaisado(MsgService.GetMsg("ENVOLVENTE") & " [gE]")
                    RegGrafico.Region = RegEnv
                    RegTab.Celdas.Add(RegEncabezadoDeGrafico)
                    RegTab.Celdas.Add(RegGrafico)
                    Aceptado2 = True
                End If

                ' A point whose analyses produced no graph is left out, even though its title row
                ' was built.
                If Aceptado2 Then
                    RegVibraciones.Add(RegTab)
                End If
            ElseIf TypeOf P Is PuntoDeCorriente Then
                Dim PC As PuntoDeCorriente = CType(P, PuntoDeCorriente)
                Dim RegTabAux As New RegionTabla

                Dim RegTab As New RegionTabla
                RegTab.CantidadColumnas = 1
                RegTab.AltoFila = 15
                RegTab.DejarEspacio = True

                Dim Fecha As DateTime
                Dim Region As RegionGrafico = Nothing
                For Each Analisis As Analisis In AnalisisService.GetAnalisisDePunto(PC.IdPunto)
                    ' Only spectrum analyses of the current variable are used; the last one found
                    ' wins.
                    If Analisis.Tipo = Enu.TipoDeAnalisis.Espectro And Analisis.Variable = Enu.Variable.Corriente Then
                        Region = CargarEspectro(Analisis, Fecha)
                    End If
                Next

                Dim Titulo As RegionTabla.Celda
                Titulo = New RegionTabla.Celda(GetNombre(PC) & " [A]" & " - " & Fecha.ToShortDateString, 1, 1, 1, 1)
                Titulo.ColorFondo = Color.LightGray
                RegTab.Celdas.Add(Titulo)

                ' The table is kept only when a graph was found.
                If Not Region Is Nothing Then
                    Dim Celda As RegionTabla.Celda
                    Celda = New RegionTabla.Celda("", 2, 7, 1, 1)
                    Celda.Region = Region
                    RegTab.Celdas.Add(Celda)
                    RegCorrientes.Add(RegTab)
                End If
            End If
        Next

        ' Each title is added only when its section has tables, followed by those tables in point
        ' order.
        If RegVibraciones.Count > 0 Then

            Dim RegTit As New RegionTexto
            RegTit.DibujarMarco = False
            RegTit.Texto = MsgService.GetMsg("VIBRACIONES")
            RegTit.Fuente = New Font("Arial", 12)
            RegTit.Centrar = True

            DocumentoImprimir.Regiones.Add(RegTit)

            Dim Reg As RegionTabla
            For Each Reg In RegVibraciones
                DocumentoImprimir.Regiones.Add(Reg)
            Next
        End If

        If RegCorrientes.Count > 0 Then

            Dim RegTit As New RegionTexto
            RegTit.DibujarMarco = False
            RegTit.Texto = MsgService.GetMsg("CORRIENTE")
            RegTit.Fuente = New Font("Arial", 12)
            RegTit.Centrar = True
            DocumentoImprimir.Regiones.Add(RegTit)

            Dim Reg As RegionTabla
            For Each Reg In RegCorrientes
                DocumentoImprimir.Regiones.Add(Reg)
            Next
        End If
    End Sub

#Region "RegionGrafico"

    ''' <summary>
    ''' Turns the latest spectrum of analysis A into a graph region: a frequency axis in Hz or CPM,
    ''' an amplitude axis scaled from the spectrum peak (logarithmic for current), the spectrum as a
    ''' black line and, when A has a valid mask, its bands as dotted yellow and red steps. It
    ''' returns Nothing when there is no spectrum or no stored lines.
    ''' </summary>
    Private Shared Function CargarEspectro(ByVal A As Analisis, _
               ByRef Fecha As DateTime) As RegionGrafico

        Dim E As Espectro = AnalisisPresentacion.GetLastEspectro(A)
        If E Is Nothing Then Return Nothing
        Dim Memo As EspectroMemo = AnalisisPresentacion.GetEspectroMemo(E)
        If Memo Is Nothing Then Return Nothing
        Dim Reg As New RegionGrafico

        ' Fecha receives the spectrum date only once both checks have passed.
        Fecha = E.Fecha

        Reg.EjeY.Unidad = ""
        Dim Fmax_, Fmin_ As Single
        ' Maxima above 1500 are shown in Hz; at 1500 or below both limits are multiplied by 60 to
        ' show cycles per minute. Example: a minimum of 10 becomes 600 CPM.
        If E.FrecuenciaMaxima > 1500 Then
            'Cuando la Frecuencia maxima es mayor a 1500 se analiza en HZ
            Reg.EjeX.Unidad = "[Hz]"
            Fmin_ = E.FrecuenciaMinima
            ' The upper limit comes from GetRealFmax, not from the stored maximum.
            Fmax_ = Dalnolix.MainTraq.Service.EspectroService.GetRealFmax(E.FrecuenciaMaxima)
        Else
            'Caso contrario se analiza en CPM (Ciclos por Minuto)
            Reg.EjeX.Unidad = "[CPM]"
            Fmin_ = E.FrecuenciaMinima * 60
            Fmax_ = Dalnolix.MainTraq.Service.EspectroService.GetRealFmax(E.FrecuenciaMaxima)
            Fmax_ *= 60
        End If
        'Se definen los Valores Max y Min del Eje X
        Reg.EjeX.Max = Fmax_
        Reg.EjeX.Min = Fmin_

        'Se crea el vector de Valores X del Espectro
        Reg.Curvas.Add(New RegionGrafico.ClsCurva(GetPuntosXY(Memo.Lineas, Fmin_, Fmax_), _
                            Color.Black, Drawing2D.DashStyle.Solid))

        'Se fija el maximo valor del eje y para la corriente
        Dim MaxCor, MinY As Single
        ' MaxCor starts at 0, so the peak used for scaling is never below zero; MinY starts at the
        ' first line and ends as the smallest line.
        MaxCor = 0
        MinY = Memo.Lineas(0)
        For I As Integer = 0 To Memo.Lineas.Length - 1
            If Memo.Lineas(I) > MaxCor Then
                MaxCor = Memo.Lineas(I)
            End If
            If Memo.Lineas(I) < MinY Then
                MinY = Memo.Lineas(I)
            End If
        Next

        Reg.EjeY.Min = 0
        ' Linear axis from 0 to the 1-2-5 step above the peak plus 5 %. Example: a peak of 3.2
        ' gives 3.36, then 5.
        Reg.EjeY.Max = GetEscala(MaxCor * 1.05)
        Reg.EjeY.Exactitud = CShort(PuntoPresentacion.VariableToExactitud(A.Variable))

        If A.Variable = Enu.Variable.Corriente Then
            ' Current uses a log axis from the power of ten at or below the smallest line to the
            ' power of ten above the peak, with three divisions and as many decimals as the lower
            ' limit needs. Example: lines from 0.03 to 37 give an axis from 0.01 to 100 with two
            ' decimals.
            Reg.EjeY.Min = GetEscalaMin(MinY)
            Reg.EjeY.Max = GetEscalaMax(MaxCor)
            Reg.Grilla.DivY = 3
            Reg.EjeY.MaxDivisiones = 3
            Reg.EjeY.Exactitud = CShort(Math.Max(0, -Math.Log10(Reg.EjeY.Min)))
            Reg.LogaritmicoY = True
        End If

        'Se setean los Valores de la Mascara
        If Not A.Mascara Is Nothing Then
            ' The mask comes in groups of three values (band start frequency, yellow level, red
            ' level) followed by one final frequency; band k runs from value 3k to value 3k+3, so
            ' N bands need 3N+1 values.
            Dim Valores() As Single = CType(A.Mascara, Single())
            ' Fewer than four values cannot describe one band, so the graph is returned without a
            ' mask.
            If Valores.Length < 4 Then
                Return Reg
            End If
            ' A length that is not of the form 3N+1 is ignored in the same way.
            If (Valores.Length - 1) Mod 3 <> 0 Then
                'Si la cantidad de valores no concuerda con la cantidad de Pasabandas
                Return Reg
            End If
            ' Cant is the number of bands minus one, and each point array holds two points per
            ' band. Example: 7 values give Cant 1, two bands and four points in each array.
            Dim Cant As Integer = (Valores.Length - 4) / 3
            Dim P1(Cant * 2 + 1) As PointF
            Dim P2(Cant * 2 + 1) As PointF
            Dim MaxMask As Single = 0

            For I As Integer = 0 To P1.Length - 2 Step 2
                Dim Fmin, Fmax As Single
                Fmin = Valores(1.5 * I)
                Fmax = Valores(3 * (1 + I / 2))
                ' Mask frequencies get the same ×60 as the curve when the spectrum maximum is
                ' 1500 or below.
                If E.FrecuenciaMaxima <= 1500 Then
                    'Si la frecuencia maxima <= 1500 se pasan a CPM
                    Fmin = Fmin * 60
                    Fmax = Fmax * 60
                End If
                ' Each band becomes a flat segment at its level, so consecutive bands draw a step
                ' line.
                Dim Lim As Single = Valores(1.5 * I + 2)
                Dim Med As Single = Valores(1.5 * I + 1)
                P1(I) = New PointF(Fmin, Lim)
                P1(I + 1) = New PointF(Fmax, Lim)
                P2(I) = New PointF(Fmin, Med)
                P2(I + 1) = New PointF(Fmax, Med)
                ' MaxMask tracks the highest red level so the axis can be raised to show it.
                If Lim > MaxMask Then
                    MaxMask = Lim
                End If
            Next
            ' The linear axis top is raised to the 1-2-5 step above the larger of its current top
            ' and the mask peak; for current, it becomes the power of ten above the larger of the
            ' spectrum and mask peaks.
            Reg.EjeY.Max = GetEscala(Math.Max(Reg.EjeY.Max, MaxMask))
            If A.Variable = Enu.Variable.Corriente Then
                Reg.EjeY.Max = GetEscalaMax(Math.Max(MaxCor, MaxMask))
            End If
            'Se setean los parametros para la Mascara
            Reg.Curvas.Add(New RegionGrafico.ClsCurva(P2, Color.Yellow, Drawing2D.DashStyle.Dot))
            ' Yellow curve from the middle values and red curve from the limit values, both
            ' dotted, drawn after the spectrum.
            Reg.Curvas.Add(New RegionGrafico.ClsCurva(P1, Color.Red, Drawing2D.DashStyle.Dot))
        End If

        Return Reg

    End Function

    Private Shared Function GetEscala(ByVal Valor As Single) As Single
        Dim Esc As Single
        For I As Integer = -3 To 5
            Esc = 10 ^ I
            If Esc > Valor Then
                Exit For
            End If
            Esc = 2 * Esc
            If Esc > Valor Then
                Exit For
            End If
            Esc = 2.5 * Esc
            If Esc > Valor Then
                Exit For
            End If
        Next
        Return Esc
    End Function

    ''' <summary>
    ''' Largest power of ten from 10^−4 to 10^5 that is at or below Valor; values under 10^−4 give
    ''' 10^−5. Example: 0.03 gives 0.01.
    ''' </summary>
    Private Shared Function GetEscalaMin(ByVal Valor As Single) As Single
        Dim Esc As Single = 10 ^ -5
        For I As Integer = -4 To 5
            If CDbl(10.0! ^ I) > Valor Then
                Exit For
            End If
            Esc = CDbl(10.0! ^ I)
        Next
        Return Esc
    End Function

    ''' <summary>
    ''' Smallest power of ten from 1 to 10^8 that is strictly above Valor. Example: 37 gives 100,
    ''' and 100 gives 1000. A value of 10^8 or more leaves Esc at its default of 0.
    ''' </summary>
    Private Shared Function GetEscalaMax(ByVal Valor As Single) As Single
        Dim Esc As Single
        For I As Integer = 0 To 8
            If CDbl(10.0! ^ I) > Valor Then
                Return CDbl(10.0! ^ I)
            End If
        Next
        Return Esc
    End Function

    Private Shared Function GetPuntosXY(ByVal Puntos() As Single, ByVal Xmin As Single, ByVal Xmax As Single) As PointF()
        Dim Lados As Single = (Xmax - Xmin) / (Puntos.Length - 1)
        Dim PtosXY(Puntos.Length - 1) As PointF
        For I As Integer = 0 To Puntos.Length - 1
            PtosXY(I) = New PointF(Xmin + Lados * I, Puntos(I))
        Next
        Return PtosXY
    End Function

#End Region

#End Region

#Region "Estado Vibratorio"

    ''' <summary>
    ''' One table per variable, keyed by point number; points with the same number measured in
    ''' several directions share one entry, with one slot per direction.
    ''' </summary>
    Private Shared PuntosEstVibAcel As Hashtable
    Private Shared PuntosEstVibVel As Hashtable
    Private Shared PuntosEstVibDesp As Hashtable
    Private Shared PuntosEstVibEnv As Hashtable
    ''' <summary>
    ''' Point numbers in first-seen order, sorted before printing; they set the row order and are
    ''' the keys used to read the tables.
    ''' </summary>
    Private Shared IndAcel As ArrayList
    Private Shared IndVel As ArrayList
    Private Shared IndDesp As ArrayList
    Private Shared IndEnv As ArrayList

    ''' <summary>
    ''' Rebuilds the four tables from scratch, then feeds each vibration point's latest reading into
    ''' every variable that point has enabled. It finally appends a centred title and one table per
    ''' variable that has data. Any exception is shown in a message box, and whatever was added to
    ''' the document before it remains.
    ''' </summary>
    Private Shared Sub CargarEstadoVibratorio(ByVal M As Integer)
        PuntosEstVibAcel = New Hashtable
        PuntosEstVibVel = New Hashtable
        PuntosEstVibDesp = New Hashtable
        PuntosEstVibEnv = New Hashtable
        IndAcel = New ArrayList
        IndVel = New ArrayList
        IndDesp = New ArrayList
        IndEnv = New ArrayList

        ' Errors from the services or the table building are reported to the user rather than
        ' passed on, so the caller still goes on to print.
        Try
            'Para cada punto
            For Each P As Dalnolix.MainTraq.Entity.Punto In PuntoService.GetPuntosDeMaquina(M)
                'Se fija que sea un punto de vibracion
                If TypeOf P Is PuntoDeVibracion Then
                    'Se toma la ultima medicion
                    Dim Medicion As Medicion = MedicionService.GetLastMedicion(P.IdPunto)

                    'se carga para cada uno de los tipos de Variable
                    'Aceleraciones
                    CargarPuntoEnEstVibAcel(CType(P, PuntoDeVibracion), Medicion)
                    'Desplazamientos
                    CargarPuntoEnEstVibDesp(CType(P, PuntoDeVibracion), Medicion)
                    'velocidades
                    CargarPuntoEnEstVibVel(CType(P, PuntoDeVibracion), Medicion)
                    'Envolventes
                    CargarPuntoEnEstVibEnv(CType(P, PuntoDeVibracion), Medicion)
                End If
            Next

            'Estado Vibratorio
            ' Se arma el Titulo
            Dim TituloDiag As New RegionTexto
            TituloDiag.DibujarMarco = False
            TituloDiag.Texto = MsgService.GetMsg("ESTADOVIBRATORIO")
            TituloDiag.Centrar = True
            TituloDiag.Fuente = New Font("Arial", 12)
            TituloDiag.DejarEspacio = True

            DocumentoImprimir.Regiones.Add(TituloDiag)

            ' Tables print in the order acceleration, velocity, displacement, envelope, each
            ' captioned with its unit.
            CargarEstadosVibratorios(IndAcel, PuntosEstVibAcel, MsgService.GetMsg("ACELERACION") & " " & PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Aceleracion))
            CargarEstadosVibratorios(IndVel, PuntosEstVibVel, MsgService.GetMsg("VELOCIDAD") & " " & PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Velocidad))
            CargarEstadosVibratorios(IndDesp, PuntosEstVibDesp, MsgService.GetMsg("DESPLAZAMIENTO") & " " & PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Desplazamiento))
            CargarEstadosVibratorios(IndEnv, PuntosEstVibEnv, MsgService.GetMsg("ENVOLVENTE") & " " & PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Envolvente))

        Catch Ex As Exception
            ' Only the exception message is shown.
            MsgBox(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records a point's latest acceleration in the slot for its direction, creating the entry for
    ''' its number (named P plus the number) the first time. The colour is green, turning yellow
    ''' above High and red above HighHigh; the red test runs last, so it wins. Example: High 2.0 and
    ''' HighHigh 4.0 give yellow for 3.1, red for 4.5, and green for exactly 2.0.
    ''' </summary>
    Private Shared Sub CargarPuntoEnEstVibAcel(ByVal PdV As PuntoDeVibracion, ByVal Medicion As Medicion)
        ' Points without acceleration enabled add nothing, so their number does not appear in this
        ' table.
        If Not PdV.Aceleracion Then
            Exit Sub
        End If

        Dim PE As Dalnolix.EstadoVibratorio.ClsPunto
        ' An existing entry means another direction of the same point number was already loaded;
        ' only this direction's slot is written.
        If PuntosEstVibAcel.ContainsKey(PdV.Numero) Then
            PE = CType(PuntosEstVibAcel(PdV.Numero), Dalnolix.EstadoVibratorio.ClsPunto)
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    ' The flag is cleared first and set only when a reading exists and is not -1,
                    ' so a missing value leaves the slot empty.
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Aceleracion <> -1 Then
                            PE.Axial = Medicion.Aceleracion
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.AceleracionHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.AceleracionHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Aceleracion <> -1 Then
                            PE.Horizontal = Medicion.Aceleracion
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.AceleracionHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.AceleracionHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Aceleracion <> -1 Then
                            PE.Vertical = Medicion.Aceleracion
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.AceleracionHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.AceleracionHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            PuntosEstVibAcel(PdV.Numero) = PE
        Else
            ' First direction seen for this number: a new entry named after the point number.
            PE = New Dalnolix.EstadoVibratorio.ClsPunto
            PE.Nombre = "P" & PdV.Numero.ToString
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Aceleracion <> -1 Then
                            PE.Axial = Medicion.Aceleracion
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.AceleracionHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.AceleracionHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Aceleracion <> -1 Then
                            PE.Horizontal = Medicion.Aceleracion
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.AceleracionHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.AceleracionHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Aceleracion <> -1 Then
                            PE.Vertical = Medicion.Aceleracion
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.AceleracionHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.AceleracionHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            ' The table and the index list are updated together; CargarEstadosVibratorios reads
            ' entries only through the index list.
            PuntosEstVibAcel.Add(PdV.Numero, PE)
            IndAcel.Add(PdV.Numero)
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the acceleration version, using velocity readings and the velocity limits.
    ''' </summary>
    Private Shared Sub CargarPuntoEnEstVibVel(ByVal PdV As PuntoDeVibracion, ByVal Medicion As Medicion)
        If Not PdV.Velocidad Then
            Exit Sub
        End If

        Dim PE As Dalnolix.EstadoVibratorio.ClsPunto
        If PuntosEstVibVel.ContainsKey(PdV.Numero) Then
            PE = CType(PuntosEstVibVel(PdV.Numero), Dalnolix.EstadoVibratorio.ClsPunto)
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Velocidad <> -1 Then
                            PE.Axial = Medicion.Velocidad
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.VelocidadHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.VelocidadHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Velocidad <> -1 Then
                            PE.Horizontal = Medicion.Velocidad
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.VelocidadHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.VelocidadHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Velocidad <> -1 Then
                            PE.Vertical = Medicion.Velocidad
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.VelocidadHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.VelocidadHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            PuntosEstVibVel(PdV.Numero) = PE
        Else
            PE = New Dalnolix.EstadoVibratorio.ClsPunto
            PE.Nombre = "P" & PdV.Numero.ToString
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Velocidad <> -1 Then
                            PE.Axial = Medicion.Velocidad
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.VelocidadHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.VelocidadHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Velocidad <> -1 Then
                            PE.Horizontal = Medicion.Velocidad
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.VelocidadHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.VelocidadHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Velocidad <> -1 Then
                            PE.Vertical = Medicion.Velocidad
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.VelocidadHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.VelocidadHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            PuntosEstVibVel.Add(PdV.Numero, PE)
            IndVel.Add(PdV.Numero)
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the acceleration version, using displacement readings and the displacement
    ''' limits.
    ''' </summary>
    Private Shared Sub CargarPuntoEnEstVibDesp(ByVal PdV As PuntoDeVibracion, ByVal Medicion As Medicion)
        If Not PdV.Desplazamiento Then
            Exit Sub
        End If

        Dim PE As Dalnolix.EstadoVibratorio.ClsPunto
        If PuntosEstVibDesp.ContainsKey(PdV.Numero) Then
            PE = CType(PuntosEstVibDesp(PdV.Numero), Dalnolix.EstadoVibratorio.ClsPunto)
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Desplazamiento <> -1 Then
                            PE.Axial = Medicion.Desplazamiento
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.DesplazamientoHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.DesplazamientoHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Desplazamiento <> -1 Then
                            PE.Horizontal = Medicion.Desplazamiento
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.DesplazamientoHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.DesplazamientoHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Desplazamiento <> -1 Then
                            PE.Vertical = Medicion.Desplazamiento
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.DesplazamientoHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.DesplazamientoHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            PuntosEstVibDesp(PdV.Numero) = PE
        Else
            PE = New Dalnolix.EstadoVibratorio.ClsPunto
            PE.Nombre = "P" & PdV.Numero.ToString
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Desplazamiento <> -1 Then
                            PE.Axial = Medicion.Desplazamiento
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.DesplazamientoHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.DesplazamientoHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Desplazamiento <> -1 Then
                            PE.Horizontal = Medicion.Desplazamiento
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.DesplazamientoHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.DesplazamientoHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Desplazamiento <> -1 Then
                            PE.Vertical = Medicion.Desplazamiento
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.DesplazamientoHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.DesplazamientoHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            PuntosEstVibDesp.Add(PdV.Numero, PE)
            IndDesp.Add(PdV.Numero)
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the acceleration version, using envelope readings and the envelope limits.
    ''' </summary>
    Private Shared Sub CargarPuntoEnEstVibEnv(ByVal PdV As PuntoDeVibracion, ByVal Medicion As Medicion)
        If Not PdV.Envolvente Then
            Exit Sub
        End If

        Dim PE As Dalnolix.EstadoVibratorio.ClsPunto
        If PuntosEstVibEnv.ContainsKey(PdV.Numero) Then
            PE = CType(PuntosEstVibEnv(PdV.Numero), Dalnolix.EstadoVibratorio.ClsPunto)
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Envolvente <> -1 Then
                            PE.Axial = Medicion.Envolvente
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.EnvolventeHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.EnvolventeHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Envolvente <> -1 Then
                            PE.Horizontal = Medicion.Envolvente
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.EnvolventeHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.EnvolventeHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Envolvente <> -1 Then
                            PE.Vertical = Medicion.Envolvente
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.EnvolventeHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.EnvolventeHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            PuntosEstVibEnv(PdV.Numero) = PE
        Else
            PE = New Dalnolix.EstadoVibratorio.ClsPunto
            PE.Nombre = "P" & PdV.Numero.ToString
            Select Case PdV.Direccion
                Case Enu.Direccion.Axial
                    PE.TieneAxial = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Envolvente <> -1 Then
                            PE.Axial = Medicion.Envolvente
                            PE.ColorAxial = Color.FromArgb(255, 0, 192, 0)
                            If PE.Axial > PdV.EnvolventeHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Axial > PdV.EnvolventeHighHigh Then
                                PE.ColorAxial = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneAxial = True
                        End If
                    End If
                Case Enu.Direccion.Horizontal
                    PE.TieneHorizontal = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Envolvente <> -1 Then
                            PE.Horizontal = Medicion.Envolvente
                            PE.ColorHorizontal = Color.FromArgb(255, 0, 192, 0)
                            If PE.Horizontal > PdV.EnvolventeHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Horizontal > PdV.EnvolventeHighHigh Then
                                PE.ColorHorizontal = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneHorizontal = True
                        End If
                    End If
                Case Enu.Direccion.Vertical
                    PE.TieneVertical = False
                    If Not Medicion Is Nothing Then
                        If Medicion.Envolvente <> -1 Then
                            PE.Vertical = Medicion.Envolvente
                            PE.ColorVertical = Color.FromArgb(255, 0, 192, 0)
                            If PE.Vertical > PdV.EnvolventeHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 255, 0)
                            End If
                            If PE.Vertical > PdV.EnvolventeHighHigh Then
                                PE.ColorVertical = Color.FromArgb(255, 255, 0, 0)
                            End If
                            PE.TieneVertical = True
                        End If
                    End If
            End Select
            PuntosEstVibEnv.Add(PdV.Numero, PE)
            IndEnv.Add(PdV.Numero)
        End If
    End Sub

    ''' <summary>
    ''' Prints one variable's table: points in ascending number order, and only those with at least
    ''' one direction holding a value. If none qualifies, nothing is added, not even the caption.
    ''' </summary>
    Private Shared Sub CargarEstadosVibratorios(ByVal Indices As ArrayList, ByVal Tabla As Hashtable, ByVal Subtitulo As String)
        ' Se inicia la tabla
        Dim TienePuntos As Boolean = False
        Dim TablaAux As New Informes.RegionEstVib
        ' Sorts the caller's list in place.
        Indices.Sort()

        ' Se crea la Region y se cargan los Puntos
        TablaAux.Puntos.Clear()
        TablaAux.DejarEspacio = False

        For Each II As Integer In Indices
            Dim P As Dalnolix.EstadoVibratorio.ClsPunto = CType(Tabla(II), Dalnolix.EstadoVibratorio.ClsPunto)
            ' Entries whose directions all lack readings are skipped.
            If P.TieneAxial Or P.TieneHorizontal Or P.TieneVertical Then
                TablaAux.Puntos.Add(P)
                TienePuntos = True
            End If
        Next

        ' Spacer, caption and table are added together, so a caption never appears without its
        ' table.
        If TienePuntos Then
            'espacio entre cada tabla
            Dim EspacioEnBlanco As New RegionTexto
            EspacioEnBlanco.DibujarMarco = False
            EspacioEnBlanco.Texto = ""
            ' Empty Arial 8 text that serves as vertical space before the caption.
            EspacioEnBlanco.Fuente = New System.Drawing.Font("Arial", 8)
            EspacioEnBlanco.DejarEspacio = True

            'se inserta un rotulo a cada tabla del estado vibratorio
            Dim Rotulo As New RegionTexto
            Rotulo.DibujarMarco = False
            Rotulo.Texto = Subtitulo
            Rotulo.Centrar = True
            Rotulo.Fuente = New Font("Arial", 8)
            Rotulo.DejarEspacio = True

            DocumentoImprimir.Regiones.Add(EspacioEnBlanco)
            DocumentoImprimir.Regiones.Add(Rotulo)
            DocumentoImprimir.Regiones.Add(TablaAux)
        End If
    End Sub

#End Region

#Region "Mantenimiento y Diagnostico"
    ' Se crea documento
    Private Shared WithEvents PD_MantDiag As New PrintDocument

    ' Estructura que posee todos los datos del Mantenimiento
    Private Shared Tabla As ArrayList

#Region "Diagnosticos"

    ''' <summary>
    ''' Sets the list columns to date 15 %, title 30 % and description 55 % of the width, and loads
    ''' one row per maintenance record in the order the service returns them.
    ''' </summary>
    Public Shared Sub CargarMantenimientos(ByVal Maquina As Integer)
        Str1 = MsgService.GetMsg("FECHA")
        Str2 = MsgService.GetMsg("MANTENIMIENTO")
        Str3 = MsgService.GetMsg("DESCRIPCION")
        ' Se setean los anchos para las columnas
        P1 = 0.15
        P2 = 0.3
        P3 = 0.55

        Tabla = New ArrayList

        For Each Mant As Mantenimiento In MantenimientoService.GetMantenimientosDeMaquina(Maquina)

            ' Three strings per row: date, title and description.
            Dim Linea(2) As String
            Linea(0) = Mant.Fecha.ToShortDateString
            Linea(1) = Mant.Titulo
            Linea(2) = Mant.Descripcion

            Tabla.Add(Linea)
        Next
    End Sub

    ''' <summary>
    ''' Two visible columns, date at 15 % and text at 85 %; the third column is empty with zero
    ''' width. The text is a localized message for normal or stopped machines, or the observation
    ''' itself for an observed diagnosis.
    ''' </summary>
    Public Shared Sub CargarDiagnosticos(ByVal Maquina As Integer)
        Str1 = MsgService.GetMsg("FECHA")
        Str2 = MsgService.GetMsg("DIAGNOSTICO")
        Str3 = ""
        ' Se setean los anchos para las columnas
        P1 = 0.15
        P2 = 0.85
        P3 = 0.0

        Tabla = New ArrayList

        For Each Diag As Diagnostico In DiagnosticoService.GetDiagnosticosDeMaquina(Maquina)
            Dim Linea(2) As String
            Linea(0) = Diag.Fecha.ToShortDateString
            ' The third cell stays empty so PrintLista and GetAltoItem can index three cells in
            ' every row.
            Linea(2) = ""
            ' A type outside these three cases leaves the text cell Nothing, which PrintString
            ' treats like an empty string and skips.
            Select Case Diag.Tipo
                Case Enu.DiagnosticoDeMaquina.Normal
                    Linea(1) = MsgService.GetMsg("SinObservaciones")
                Case Enu.DiagnosticoDeMaquina.Observada
                    Linea(1) = Diag.Observacion
                Case Enu.DiagnosticoDeMaquina.Parada
                    Linea(1) = MsgService.GetMsg("MaquinaParada")
            End Select
            Tabla.Add(Linea)
        Next
    End Sub

#End Region

#Region "Print"
    ' Se tiene el data que se imprime en RegDatos
    Private Shared RegDatos As RegionTexto
    ''' <summary>
    ''' Header region printed at the top of every list page.
    ''' </summary>
    Private Shared Encabezado As Dalnolix.ImpresiondeDocumentos.I_Region
    Private Shared Lapiz As New Pen(Color.Black)
    ''' <summary>
    ''' Grey for the column title band, and a lighter grey for every other list row.
    ''' </summary>
    Private Shared PincelTitulo As New SolidBrush(Color.FromArgb(200, 200, 200))
    Private Shared PincelNegro As New SolidBrush(Color.Black)
    Private Shared PincelGris As New SolidBrush(Color.FromArgb(224, 224, 224))
    ' Se tienen las fuentes
    Private Shared f As New Font("Arial", 10, FontStyle.Regular)
    ''' <summary>
    ''' Bold 7-point font for the column titles and regular 7-point font for the rows; GetAltoItem
    ''' measures with the regular one.
    ''' </summary>
    Private Shared fh As New Font("Arial", 7, FontStyle.Bold)
    Private Shared fi As New Font("Arial", 7, FontStyle.Regular)
    ''' <summary>
    ''' Total page count, computed once per job; zero means it has not been counted yet.
    ''' </summary>
    Private Shared CantidadDePaginas As Integer = 0
    ''' <summary>
    ''' Page being printed, counted up by the PrintPage handler starting at 1.
    ''' </summary>
    Private Shared NumeroDePagina As Integer = 0
    ''' <summary>
    ''' AltoDisp is shared between page counting and PrintLista; each resets it before use.
    ''' </summary>
    Private Shared AnchoDisp As Single
    Private Shared AltoDisp As Single
    ' Se listan los nombres de columnas
    Private Shared Str1 As String
    Private Shared Str2 As String
    Private Shared Str3 As String
    ' Se tienen los anchos de las columnas
    Private Shared P1 As Single
    Private Shared P2 As Single
    Private Shared P3 As Single

    ' Se tiene el Alto para cada fila
    Const ALTO_FILA As Integer = 16
    ' Se tiene el Index para recorrer el contenido de la tabla
    Private Shared Index As Integer = 0

    ' Tiene el nombre del Titulo que se imprime bajo los datos
    Private Shared Titulo As String

    ' Se calcula la cantidad de paginas
    Public Shared Sub SetCantidadDePaginas(ByVal g As Graphics, ByVal Ancho As Single, ByVal AltoHoja1 As Single, ByVal AltoResto As Single)
        ' Counts pages once per job, on the first page, by laying rows out as PrintLista does. The
        ' first page offers AltoHoja1 and later pages offer AltoResto, each less one header row. A
        ' row that doesn't fit starts a new page and is tried again there. The exception is when
        ' the free height still equals that of an empty page exactly; then the row is counted as
        ' taking the rest of that page.
        If CantidadDePaginas = 0 Then
            CantidadDePaginas = 1
            ' Se Carga la capacidad de la Primera hoja
            AltoDisp = AltoHoja1 - ALTO_FILA
            Dim Alto As Integer
            Dim I As Integer = 0
            ' Se calcula la cantidad de paginas
            While I < Tabla.Count
                ' Se obtiene el Alto ocupado
                Alto = GetAltoItem(g, CType(Tabla.Item(I), String()), Ancho)
                ' Example: first-page space of 300 after the title row and two rows of 160. The
                ' first row leaves 140; the second no longer fits and 140 is not an empty page, so
                ' a second page is counted and the row is tried again there.
                If Alto <= AltoDisp Then
                    ' Se resta el espacio ocupado y se sigue cargando filas
                    AltoDisp = AltoDisp - Alto
                    I = I + 1
                Else
                    ' Se paso el espacio disponible
                    If AltoDisp = AltoHoja1 - ALTO_FILA Or AltoDisp = AltoResto - ALTO_FILA Then
                        ' Se mantuvo el puntero, se rechaza el elemento
                        AltoDisp = 0
                        I = I + 1
                    Else
                        ' Hay espacio sin utilizar, se pasa a la siguiente hoja
                        CantidadDePaginas = CantidadDePaginas + 1
                        AltoDisp = AltoResto - ALTO_FILA
                    End If
                End If
            End While
        End If
    End Sub

    ''' <summary>
    ''' Places the header region in Lugar and prints it as page 0 on every page, since the region
    ''' draws only when asked for its own page number.
    ''' </summary>
    Public Shared Sub PrintEncabezado(ByVal g As Graphics, ByVal Lugar As Rectangle)
        Encabezado.RegionDeImpresion = New RectangleF(Lugar.X, Lugar.Y, Lugar.Width, Lugar.Height)
        Encabezado.Pagina = 0
        Encabezado.Imprimir(g, 0)
    End Sub

    ' Se imprime el Titulo y el Data, es conveniente que PrintTitulo y PrintData vayan por separado porque a veces solo se imprime el Titulo
    Public Shared Sub PrintDatos(ByVal g As Graphics, ByVal Lugar As Rectangle)
        ' The data block and its title appear on the first page only; later pages give that space
        ' to the list.
        If NumeroDePagina > 1 Then
            Exit Sub
        End If
        ' The data block gets the rectangle minus a 30-unit strip at the bottom, where Titulo is
        ' centred.
        RegDatos.Pagina = 1
        RegDatos.RegionDeImpresion = New RectangleF(Lugar.X, Lugar.Y, Lugar.Width, Lugar.Height - 30)
        RegDatos.Imprimir(g, 1)
        PrintString(g, Titulo, f, PincelNegro, New Rectangle(Lugar.X, Lugar.Bottom - 30, Lugar.Width, 30), StringAlignment.Center)

    End Sub

    ' Se imprime la lista
    Public Shared Sub PrintLista(ByVal g As Graphics, ByVal Lugar As Rectangle)
        ' Se toma el ancho de cada columna
        Dim R1 As New Rectangle(Lugar.X, Lugar.Y, P1 * Lugar.Width, ALTO_FILA)
        ' Column widths are the fractions P1, P2 and P3 of the list width, placed side by side;
        ' heights are set for each row below.
        Dim R2 As New Rectangle(R1.Right, Lugar.Y, P2 * Lugar.Width, ALTO_FILA)
        Dim R3 As New Rectangle(R2.Right, Lugar.Y, P3 * Lugar.Width, ALTO_FILA)

        ' Se acota la pagina
        g.Clip = New Region(Lugar)

        ' Se marcan los titulos
        g.FillRectangle(PincelTitulo, New Rectangle(Lugar.X, Lugar.Y, Lugar.Width, ALTO_FILA))

        ' Se dibujan los titulos
        PrintString(g, Str1, fh, PincelNegro, R1, StringAlignment.Near)
        PrintString(g, Str2, fh, PincelNegro, R2, StringAlignment.Near)
        PrintString(g, Str3, fh, PincelNegro, R3, StringAlignment.Near)

        ' Se inicia el maximo a lo disponible sin el Titulo
        AltoDisp = Lugar.Height - ALTO_FILA
        ' Se inicia el Alto ocupado
        Dim Alto As Integer = Lugar.Y + ALTO_FILA
        ' Se inicia la cantidad de items en la pagina
        Dim Cant As Integer = 0
        ' Tiene el Alto que ocupa un elemento
        Dim AltoItem As Integer

        ' Index is shared, so each page continues where the last one stopped; the loop ends when
        ' all rows are printed or a row no longer fits.
        While Index < Tabla.Count
            ' Se obtiene el Alto de cada fila
            AltoItem = GetAltoItem(g, CType(Tabla.Item(Index), String()), Lugar.Width)
            ' Se cambia el Alto de las Regions
            R1.Y = Alto
            R2.Y = Alto
            R3.Y = Alto
            ' Row heights come from GetAltoItem as multiples of ALTO_FILA.
            If AltoItem <= AltoDisp Then
                ' Se cambia el alto Utilizado
                R1.Height = AltoItem
                R2.Height = AltoItem
                R3.Height = AltoItem

                ' Se intercala el color
                If (Cant And 1) = 1 Then
                    ' Every other row on the page (second, fourth and so on) gets a grey band,
                    ' counted from the first row of that page.
                    g.FillRectangle(PincelGris, New Rectangle(Lugar.X, Alto, Lugar.Width, AltoItem))
                End If

                ' Se imprime el string en la Region
                PrintString(g, CStr(CType(Tabla.Item(Index), String())(0)), fi, PincelNegro, R1, StringAlignment.Near)
                PrintString(g, CStr(CType(Tabla.Item(Index), String())(1)), fi, PincelNegro, R2, StringAlignment.Near)
                PrintString(g, CStr(CType(Tabla.Item(Index), String())(2)), fi, PincelNegro, R3, StringAlignment.Near)
                ' Se aumenta el alto ocupado
                Alto = Alto + AltoItem

                ' Se disminuye el disponible
                AltoDisp = AltoDisp - AltoItem

                ' Se aumenta el item
                Cant = Cant + 1

                ' Se aumenta el INDEX
                Index = Index + 1
            Else
                ' The free space equals the whole list area below the titles only when no row has
                ' been printed on this page; only then is an oversized row forced in.
                If AltoDisp <> Lugar.Height - ALTO_FILA Then
                    ' No quedo espacio para colocar la fila
                    Exit While
                Else
                    ' Es la primera fila y no entra

                    ' Se cambia el Alto de las Regions
                    AltoItem = AltoDisp
                    ' The oversized row gets all remaining height and its text is cut off by the
                    ' clip; setting AltoDisp to 0 ends the page after it.
                    R1.Height = AltoItem
                    R2.Height = AltoItem
                    R3.Height = AltoItem

                    ' Se intercala el color
                    If (Cant Mod 2) = 1 Then
                        g.FillRectangle(PincelGris, New Rectangle(Lugar.X, Alto, Lugar.Width, AltoItem))
                    End If

                    ' Se imprime el string en la Region
                    PrintString(g, CStr(CType(Tabla.Item(Index), String())(0)), fi, PincelNegro, R1, StringAlignment.Near)
                    PrintString(g, CStr(CType(Tabla.Item(Index), String())(1)), fi, PincelNegro, R2, StringAlignment.Near)
                    PrintString(g, CStr(CType(Tabla.Item(Index), String())(2)), fi, PincelNegro, R3, StringAlignment.Near)

                    ' Se llena el AltoDisponible
                    AltoDisp = 0

                    ' Se aumenta el INDEX
                    Index = Index + 1
                End If
            End If
        End While
    End Sub

    ' Se imprime el Pie
    Public Shared Sub PrintPie(ByVal g As Graphics, ByVal Lugar As Rectangle)
        ' Footer: a rule six units below the top of Lugar, today's date at the left and the
        ' localized page-of-total text at the right, from NumeroDePagina and CantidadDePaginas.
        Dim Lapiz As New Pen(Color.Black)
        Dim R As New Region(Lugar)
        g.Clip = R

        g.DrawLine(Lapiz, Lugar.Left, Lugar.Top + 6, Lugar.Right, Lugar.Top + 6)
        Dim SF As New StringFormat
        SF.Alignment = StringAlignment.Near
        g.DrawString(Today.ToShortDateString, New Font("arial", 8), Brushes.Black, New RectangleF(Lugar.X, Lugar.Top + 6, Lugar.Width, Lugar.Height - 6), SF)
        SF.Alignment = StringAlignment.Far
        Dim S() As String = {NumeroDePagina.ToString, CantidadDePaginas.ToString}
        ' The page number and the total are passed to MsgService as the two arguments of the
        ' message template.
        g.DrawString(MsgService.GetMsg("Página #1# de #2#", S), New Font("arial", 8), Brushes.Black, New RectangleF(Lugar.X, Lugar.Top + 6, Lugar.Width, Lugar.Height - 6), SF)
    End Sub

    ''' <summary>
    ''' Draws S inside R, aligned horizontally by Alin and centred vertically, clipped to R, and
    ''' restores the caller's clip afterwards. Empty or Nothing text draws nothing.
    ''' </summary>
    Public Shared Sub PrintString(ByVal G As System.Drawing.Graphics, ByVal S As String, ByVal F As Font, ByVal B As Brush, ByVal R As System.Drawing.Rectangle, ByVal Alin As System.Drawing.StringAlignment)
        If S = "" Then Exit Sub
        Dim C As Region = G.Clip
        G.Clip = New Region(R)
        Dim SF As New StringFormat
        SF.Alignment = Alin
        SF.LineAlignment = StringAlignment.Center
        G.DrawString(S, F, B, New RectangleF(R.X, R.Y, R.Width, R.Height), SF)
        G.Clip = C
    End Sub

    ''' <summary>
    ''' Height of a list row: each cell is measured wrapped to its column width, rounded up; the
    ''' tallest cell wins, and the result is rounded up to a multiple of ALTO_FILA. Example: cell
    ''' heights 11, 21.3 and 0 give 21.3 / 16, rounded up to 2, so 32.
    ''' </summary>
    Private Shared Function GetAltoItem(ByVal g As Graphics, ByVal S() As String, ByVal Ancho As Single) As Integer
        Dim A1, A2, A3 As Single
        A1 = g.MeasureString(CStr(S(0)), fi, Math.Ceiling(Ancho * P1)).Height
        A2 = g.MeasureString(CStr(S(1)), fi, Math.Ceiling(Ancho * P2)).Height
        ' Rows built by the two loaders always have three cells; a two-cell row would count its
        ' third column as zero height.
        If S.Length = 3 Then
            A3 = g.MeasureString(CStr(S(2)), fi, Math.Ceiling(Ancho * P3)).Height
        Else
            A3 = 0
        End If
        Return ALTO_FILA * Math.Ceiling(Math.Max(A1, Math.Max(A2, A3)) / ALTO_FILA)
    End Function

#End Region

#Region "Handlers"
    ' Se saca la cantidad de paginas y se manda a imprimir
    Private Shared Sub PD_MantDiag_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD_MantDiag.PrintPage
        ' Se toman los length de la pagina
        AnchoDisp = e.MarginBounds.Width
        ' Each list page reserves the header at the top, the data block under it (used on the
        ' first page only), the footer 40 units above the bottom margin, and gives the list the
        ' space between them, with 10-unit gaps.
        AltoDisp = e.MarginBounds.Height
        ' Se da la cuenta del numero de pagina
        NumeroDePagina = NumeroDePagina + 1

        ' Se reservan los espacios
        Dim Encab As Rectangle = New Rectangle(e.MarginBounds.X, e.MarginBounds.Y, _
                                e.MarginBounds.Width, Encabezado.GetSize(New Size(e.MarginBounds.Width, e.MarginBounds.Height), e.Graphics).Height)
        ' The data rectangle is the height RegDatos asks for, given the full margin area, plus 30
        ' units for the title printed under it.
        Dim RData As Rectangle = New Rectangle(e.MarginBounds.X, 10 + Encab.Bottom, _
                                e.MarginBounds.Width, 30 + RegDatos.GetSize(New Size(AnchoDisp, AltoDisp), e.Graphics).Height)
        ' Footer 20 units high, its top 40 units above the bottom margin.
        Dim RPie As Rectangle = New Rectangle(e.MarginBounds.X, e.MarginBounds.Bottom - 40, e.MarginBounds.Width, 20)
        ' List area on the first page: from 10 units below the data block to 10 units above the
        ' footer. Later pages move its top up to just under the header.
        Dim R As Rectangle = New Rectangle(e.MarginBounds.X, 10 + RData.Bottom, e.MarginBounds.Width, RPie.Top - 10 - RData.Bottom)

        ' Se repite el titulo en todas las paginas
        If NumeroDePagina > 1 Then
            ' Hay que sacar el data y el espacio que le sigue
            R = New Rectangle(e.MarginBounds.X, 10 + Encab.Bottom, e.MarginBounds.Width, RPie.Top - 10 - Encab.Bottom)
        End If
        ' Se setea la cantidad de paginas
        SetCantidadDePaginas(e.Graphics, R.Width, e.MarginBounds.Height - Encab.Height - RData.Height - 20 - 20 - 20, e.MarginBounds.Height - Encab.Height - 20 - 20 - 10)
        ' The page count is settled just before these calls, so PrintPie can show the total;
        ' PrintLista advances the shared Index for the next page.
        PrintEncabezado(e.Graphics, Encab)
        PrintDatos(e.Graphics, RData)
        PrintLista(e.Graphics, R)
        PrintPie(e.Graphics, RPie)
        ' Se fija si es necesario cambiar la hoja
        e.HasMorePages = NumeroDePagina < CantidadDePaginas

    End Sub

#End Region

#End Region

#Region "Nombres"
    ''' <summary>
    ''' Printed name of a point: its own name if set and not empty, otherwise its number, with the
    ''' direction character appended for vibration points. Example: an unnamed vibration point 3
    ''' gives 3 followed by its direction character. Other point types give Nothing.
    ''' </summary>
    Private Shared Function GetNombre(ByVal P As Punto) As String
        If TypeOf P Is PuntoDeCorriente Then
            If P.Nombre Is Nothing Then
                Return P.Numero.ToString
            End If
            If P.Nombre.Length = 0 Then
                Return P.Numero.ToString
            End If
            Return P.Nombre
        End If
        If TypeOf P Is PuntoDeVibracion Then
            If P.Nombre Is Nothing Then
                Return P.Numero.ToString & PuntoPresentacion.DireccionToChar(CType(P, PuntoDeVibracion).Direccion)
            End If
            If P.Nombre.Length = 0 Then
                Return P.Numero.ToString & PuntoPresentacion.DireccionToChar(CType(P, PuntoDeVibracion).Direccion)
            End If
            Return P.Nombre
        End If
        Return Nothing
    End Function
#End Region

#Region "Regiones"
    ''' <summary>
    ''' Region that prints a vibration-state table through the EstadoVibratorio control, with
    ''' localized direction captions and a 6-point font, clipped to its rectangle and only on its
    ''' own page.
    ''' </summary>
    Private Class RegionEstVib
        Implements I_Region
        Private _R As RectangleF
        Private _DejarEspacio As Boolean
        Private _Pagina As Integer
        Private EstVib As New EstadoVibratorio.EstadoVibratorio

        Public Sub New()
            EstVib.TextoAxial = MsgService.GetMsg("Axial")
            EstVib.TextoHorizontal = MsgService.GetMsg("Horizontal")
            EstVib.TextoVertical = MsgService.GetMsg("Vertical")
        End Sub

        ''' <summary>
        ''' Exposes the control's own point collection, which CargarEstadosVibratorios fills.
        ''' </summary>
        Public ReadOnly Property Puntos() As EstadoVibratorio.ColeccionDePuntos
            Get
                Return EstVib.Puntos
            End Get
        End Property

        Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
            If Me.Pagina <> Pagina Then Exit Sub
            Dim Clip As Region = G.Clip
            G.Clip = New Region(RegionDeImpresion)

            EstVib.Fuente = New Font("Arial", 6)
            EstVib.Imprimir(RegionDeImpresion, G)

            G.Clip = Clip
        End Sub

        ''' <summary>
        ''' Full available width and 1/4.5 of the available height. Example: 700 by 900 gives 700 by
        ''' 200.
        ''' </summary>
        Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
            Dim Lado As Integer = Math.Min(TamañoMaximo.Width, TamañoMaximo.Height)
            Return New Size(TamañoMaximo.Width, CInt(TamañoMaximo.Height / 4.5))
        End Function

        Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
            Get
                Return _DejarEspacio
            End Get
            Set(ByVal Value As Boolean)
                _DejarEspacio = Value
            End Set
        End Property

        Public Property Pagina() As Integer Implements I_Region.Pagina
            Get
                Return _Pagina
            End Get
            Set(ByVal Value As Integer)
                _Pagina = Value
            End Set
        End Property

        Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
            Get
                Return _R
            End Get
            Set(ByVal Value As RectangleF)
                _R = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Label region whose text runs from bottom to top, centred, on a light grey background that
    ''' fills its rectangle; it sits beside charts in tables, where the table cell sets its size.
    ''' </summary>
    Private Class RegionTextoApaisado
        Implements I_Region
        Private _R As RectangleF
        Private _DejarEspacio As Boolean
        Private _Pagina As Integer
        Private Fuente As New Font("arial", 6)
        Public ColorFuente As Color = Color.Black
        Public ColorFondo As Color = Color.LightGray
        Public Texto As String

        Public Sub New(ByVal Texto As String)
            Me.Texto = Texto
        End Sub


        Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
            Get
                Return _DejarEspacio
            End Get
            Set(ByVal Value As Boolean)
                _DejarEspacio = Value
            End Set
        End Property

        ''' <summary>
        ''' An empty size: the region asks for no space of its own and uses the rectangle it is
        ''' given.
        ''' </summary>
        Public Function GetSize(ByVal TamañoMaximo As System.Drawing.Size, ByVal G As System.Drawing.Graphics) As System.Drawing.Size Implements I_Region.GetSize
            Return Size.Empty
        End Function

        Public Sub Imprimir(ByVal G As System.Drawing.Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
            If Me.Pagina <> Pagina Then Exit Sub

            Dim Clip As Region = G.Clip
            Dim R As RectangleF = RegionDeImpresion
            G.Clip = New Region(R)

            Dim Form As New StringFormat
            Dim Brocha As New SolidBrush(ColorFuente)

            Form.Alignment = StringAlignment.Center
            Form.LineAlignment = StringAlignment.Center

            ' The matrix (0, −1, 1, 0), offset to R's corner, rotates drawing by 90°: a point (x,
            ' y) lands at (R.X + y, R.Y − x). Drawing into (−H, 0, H, W) therefore fills R
            ' exactly, with the text reading upward.
            G.Transform = New System.Drawing.Drawing2D.Matrix(0, -1, 1, 0, R.X, R.Y)

            ' Clear fills only the clipped area, that is R, with the background colour.
            G.Clear(ColorFondo)
            G.DrawString(Texto, Fuente, Brocha, New RectangleF(-R.Height, 0, R.Height, R.Width), Form)

            ' Restores the identity transform, since later regions draw in page coordinates.
            G.Transform = New System.Drawing.Drawing2D.Matrix(1, 0, 0, 1, 0, 0)

            G.Clip = Clip

        End Sub


        Public Property Pagina() As Integer Implements I_Region.Pagina
            Get
                Return _Pagina
            End Get
            Set(ByVal Value As Integer)
                _Pagina = Value
            End Set
        End Property

        Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
            Get
                Return _R
            End Get
            Set(ByVal Value As System.Drawing.RectangleF)
                _R = Value
            End Set
        End Property
    End Class

#End Region

End Class
