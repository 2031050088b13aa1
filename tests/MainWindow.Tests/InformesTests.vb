Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' The machine menu's printed reports (019 Informes). Mono prints through CUPS, and the test
''' machine has no printer: the print dialog is accepted, the report is built, and Print() stops
''' at "no printers". The pages are then drawn by the report's own PrintPage handler on a bitmap,
''' as the printer would get them.
''' </summary>
<Collection("Planta")>
Public Class InformesTests

    ''' <summary>
    ''' The pages are drawn by invoking a report's private shared PrintPage handler by name, with
    ''' Nothing as both target and sender. Each call gets a fresh white bitmap, and drawing
    ''' continues while the handler sets HasMorePages. Twenty pages are the cap, so a handler that
    ''' never ends stops the loop, and the test counts a result of 20 as not terminating.
    ''' </summary>
    Private Shared Function Paginas(Manejador As String) As List(Of Bitmap)
        Dim Lista As New List(Of Bitmap)
        Dim Metodo = GetType(Informes).GetMethod(Manejador, BindingFlags.NonPublic Or BindingFlags.Static)
        Dim Ev As PrintPageEventArgs
        Do
            Dim Hoja As New Bitmap(850, 1100)
            Using G = Graphics.FromImage(Hoja)
                G.Clear(Color.White)
                ' The handler lays out its content inside the margin bounds passed here, within
                ' the full page bounds.
                Ev = New PrintPageEventArgs(G, New Rectangle(100, 60, 690, 980), New Rectangle(0, 0, 850, 1100), Nothing)
                Metodo.Invoke(Nothing, {Nothing, Ev})
            End Using
            Lista.Add(Hoja)
        Loop While Ev.HasMorePages AndAlso Lista.Count < 20
        Return Lista
    End Function

    ''' <summary>
    ''' Dark pixels are counted on a grid of every third column and row. On an 850 by 1100 sheet
    ''' that gives 284 by 367 samples. A page cleared to white counts 0, because white's brightness
    ''' is 1.
    ''' </summary>
    Private Shared Function Tinta(Hoja As Bitmap) As Integer
        Dim N As Integer
        For X As Integer = 0 To Hoja.Width - 1 Step 3
            For Y As Integer = 0 To Hoja.Height - 1 Step 3
                If Hoja.GetPixel(X, Y).GetBrightness() < 0.5 Then N += 1
            Next
        Next
        Return N
    End Function

    <Fact>
    Public Sub ImprimirDiagramaEstadoMedicionesTendenciasEspectrosDiagnosticosYMantenimientos()
        ' With a printer installed Print() would print for real.
        If PrinterSettings.InstalledPrinters.Count > 0 Then Return
        Dim C = NuevaCarpeta("Impresos")
        Dim M = NuevaMaquina(C.IdCarpeta, "Bomba")
        ' The machine gets a picture, and its readings on two days give the trend a line. Its
        ' spectrum, diagnosis and maintenance supply rows for the remaining reports.
        Using Foto As New Bitmap(300, 150)
            MaquinaService.SetImagenDeMaquina(M.IdMaquina, Foto)
        End Using
        Dim P = NuevoPunto(M.IdMaquina, "1H")
        Medir(P.IdPunto, Now.AddDays(-2), 3)
        Medir(P.IdPunto, Now.AddDays(-1), 6)
        NuevoEspectro(P.IdPunto, Now.AddDays(-1))
        DiagnosticoService.InsertDiagnostico(New Diagnostico With {.Maquina = M.IdMaquina, .Fecha = Now, .Responsable = "Jefe",
            .Tipo = Enu.DiagnosticoDeMaquina.Observada, .Observacion = "Desbalanceo", .Falla = "", .Prioridad = Enu.Prioridad.Alta})
        MantenimientoService.InsertMantenimiento(New Mantenimiento With {.Maquina = M.IdMaquina, .Fecha = Now, .Titulo = "Balanceo", .Descripcion = "Rotor"})
        Dim Informes = {"MIMaquina_ImprimirDiagMaq", "MIMaquina_ImprimirEst", "MIMaquina_ImprimirMed", "MIMaquina_ImprimirTend",
                        "MIMaquina_ImprimirEsp", "MIMaquina_ImprimirDiag", "MIMaquina_ImprimirMant"}
        Dim Impreso As New Dictionary(Of String, List(Of Bitmap))
        ' One OK response is given for each report, one for each print dialog the reports open.
        Dim Pant As New Pantalla(Informes.Select(Function(I) Responder(DialogResult.OK)).ToArray())
        Pant.Correr(
            Sub()
                Dim E = Explorador.Abrir()
                For Each Item In Informes
                    ' Each menu item builds its report, and Print() then throws
                    ' InvalidPrinterException. The pages are drawn right after each item, while
                    ' the data that item built is still the latest.
                    Dim Falta = Assert.Throws(Of InvalidPrinterException)(Sub() E.Menu("Impresos/Bomba", Item))
                    ' Items ending in "Diag" or "Mant" print through PD_MantDiag_PrintPage. Every
                    ' other item prints through PDocument_PrintPage.
                    Impreso(Item) = Paginas(If(Item.EndsWith("Diag") OrElse Item.EndsWith("Mant"), "PD_MantDiag_PrintPage", "PDocument_PrintPage"))
                Next
            End Sub)
        For Each Item In Informes
            Assert.True(Impreso(Item).Count < 20, Item & ": no termina")
            ' More than 100 dark samples on the first page means the report drew something.
            Assert.True(Tinta(Impreso(Item)(0)) > 100, Item & ": página en blanco")
        Next
    End Sub

    <Fact>
    Public Sub ImprimirMantenimientos_CadaFilaSaleEnLasPaginasContadas()
        If PrinterSettings.InstalledPrinters.Count > 0 Then Return
        Dim C = NuevaCarpeta("Taller")
        Dim M = NuevaMaquina(C.IdCarpeta, "Fresadora")
        MantenimientoService.InsertMantenimiento(New Mantenimiento With {.Maquina = M.IdMaquina, .Fecha = Now.AddDays(-1), .Titulo = "Engrase", .Descripcion = "Guías"})
        ' A row taller than a whole page.
        MantenimientoService.InsertMantenimiento(New Mantenimiento With {.Maquina = M.IdMaquina, .Fecha = Now.AddDays(-2),
            .Titulo = "Revisión", .Descripcion = String.Join(vbCrLf, Enumerable.Repeat("Rotor", 150))})
        Call New Pantalla(Responder(DialogResult.OK)).Correr(
            Sub() Assert.Throws(Of InvalidPrinterException)(Sub() Informes.ImprimirMantenimientos(M.IdMaquina)))
        Dim Campo = Function(Nombre As String) GetType(Informes).GetField(Nombre, BindingFlags.NonPublic Or BindingFlags.Static)
        ' The report keeps its rows in a private shared ArrayList named Tabla, one String() per
        ' row. Column 1 holds the maintenance title, which is how the short and long rows are told
        ' apart.
        Dim Filas = CType(Campo("Tabla").GetValue(Nothing), ArrayList).Cast(Of String())().ToList()
        Dim Corta = Filas.Single(Function(F) F(1) = "Engrase"), Larga = Filas.Single(Function(F) F(1) = "Revisión")
        Dim Metodo = GetType(Informes).GetMethod("PD_MantDiag_PrintPage", BindingFlags.NonPublic Or BindingFlags.Static)
        ' Prints the rows on pages of the given height and gives the row index reached at the end
        ' of each page.
        Dim Imprimir = Function(Tabla As IEnumerable(Of String()), Alto As Integer) As List(Of Integer)
                           ' Tabla and the three counters are shared fields left over from the
                           ' earlier print or from the previous height. They are replaced and
                           ' reset before every run, or the page count would start from stale
                           ' values.
                           Campo("Tabla").SetValue(Nothing, New ArrayList(Tabla.ToList()))
                           For Each Contador In {"CantidadDePaginas", "NumeroDePagina", "Index"}
                               Campo(Contador).SetValue(Nothing, 0)
                           Next
                           ' The pages are drawn on another task with a 30-second limit. A handler
                           ' call that never returns then fails the test instead of stalling the
                           ' run.
                           Dim Impresion = Threading.Tasks.Task.Run(
                               Function()
                                   Dim Avance As New List(Of Integer)
                                   Dim Ev As PrintPageEventArgs
                                   Do
                                       ' A small bitmap is enough here, because only the row index
                                       ' matters. The rows are laid out against the margin height
                                       ' Alto.
                                       Using Hoja As New Bitmap(100, 100), G = Graphics.FromImage(Hoja)
                                           Ev = New PrintPageEventArgs(G, New Rectangle(100, 60, 690, Alto), New Rectangle(0, 0, 850, 1100), Nothing)
                                           Metodo.Invoke(Nothing, {Nothing, Ev})
                                       End Using
                                       ' After each page, Index holds the number of rows printed
                                       ' so far. The last entry must therefore equal the number of
                                       ' rows in the table.
                                       Avance.Add(CInt(Campo("Index").GetValue(Nothing)))
                                   Loop While Ev.HasMorePages AndAlso Avance.Count < 20
                                   Return Avance
                               End Function)
                           Assert.True(Impresion.Wait(TimeSpan.FromSeconds(30)), Alto & ": no termina de contar las páginas")
                           Dim Paginas = Impresion.Result
                           ' Every row is printed, and every page counted prints some.
                           Assert.Equal(Tabla.Count(), Paginas.Last())
                           ' Each page's index must be greater than the one before it. A page that
                           ' prints no rows, such as one left too short for the tall row, would
                           ' repeat the same index.
                           For P As Integer = 1 To Paginas.Count - 1
                               Assert.True(Paginas(P) > Paginas(P - 1), Alto & ": página " & (P + 1) & " sin filas")
                           Next
                           Return Paginas
                       End Function
        ' Sixteen page heights, so that the rows meet every leftover height at a page end.
        For Alto As Integer = 900 To 915
            ' The table holds 150 short rows, then the tall row, then two more short rows: 153
            ' rows, so the last index must be 153.
            Dim Paginas = Imprimir(Enumerable.Repeat(Corta, 150).Concat({Larga, Corta, Corta}), Alto)
            ' Just the rows that fill the first two pages, and one more.
            Imprimir(Enumerable.Repeat(Corta, Paginas(1)), Alto)
            ' Paginas(1) is the index reached at the end of the second page. If that is 80, the
            ' table is printed again with 80 rows and then 81, so the second page either closes
            ' the table exactly or leaves one row for a third page.
            Imprimir(Enumerable.Repeat(Corta, Paginas(1) + 1), Alto)
        Next
    End Sub

End Class
