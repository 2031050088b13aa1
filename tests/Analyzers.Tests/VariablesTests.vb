Imports System.Drawing.Printing
Imports Dalnolix.MainTraq.Presentacion.Controles
Imports Dalnolix.Visualizadores

''' <summary>The trends window, opened on a point as the main window opens it.</summary>
<Collection("Planta")>
Public Class VariablesTests

    ''' <summary>A click on the check image of a variable of the point in the window's tree.</summary>
    Private Shared Sub Marcar(F As Form, Variable As String)
        Dim Arbol = Parte(Of TreeViewVariable)(F, "TreeViewVariable")
        Dim Vista = Parte(Of TreeView)(Arbol, "TreeView")
        Dim Nodo As TreeNode = Vista.Nodes(0)
        Do Until Nodo.Text = Variable
            Nodo = Nodo.NextVisibleNode
        Loop
        Invocar(Arbol, "TreeView_OnImage", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0), Nodo)
        Esperar()
    End Sub

    <Fact>
    Public Sub Tendencias_VariablesRangoCursorJpgEImpresion()
        Dim M As New Maquinaria("Agitador")
        Dim Vista As PreviewPrintController = Nothing
        Dim F As FormAnlVariables = Nothing
        Dim Pan As New Pantalla(
            Sub(D)
                Parte(Of MonthCalendar)(D, "MC_Inicial").SetDate(M.Fechas(1))
                Parte(Of MonthCalendar)(D, "MC_Final").SetDate(M.Fechas(2).Date)
                Parte(Of Button)(D, "B_Aceptar").PerformClick()
            End Sub,
            Sub(D)
                Vista = VistaPrevia(Parte(Of PrintDocument)(F, "Pd"))
                D.DialogResult = DialogResult.OK
            End Sub)
        Pan.Correr(
            Sub()
                F = New FormAnlVariables(M.Punto1)
                F.Show()
                Esperar()
                Dim V = Parte(Of Variables)(F, "Variables")
                ' The point's variables are all shown at first; one is hidden and shown again from the tree.
                Dim Todas = V.CantidadCurvas
                Assert.True(Todas >= 2)
                Marcar(F, "Velocidad")
                Assert.Equal(Todas - 1, V.CantidadCurvas)
                Marcar(F, "Velocidad")
                Assert.Equal(Todas, V.CantidadCurvas)
                ' From-to, the last year, all the readings.
                Menu(F, "MI_DesdeHasta")
                Assert.Equal({M.Fechas(1).Date, M.Fechas(2).Date}, {V.FechaInicial, V.FechaFinal})
                Menu(F, "MI_Año")
                Assert.Equal(Now.AddYears(-1).Date, V.FechaInicial.Date)
                Menu(F, "MI_Todo")
                Assert.True(V.FechaInicial <= M.Fechas(0) And V.FechaFinal >= M.Fechas(2), V.FechaInicial & " " & V.FechaFinal)
                Menu(F, "MI_Cursor")
                Assert.True(V.CursorVisible)
                ' The picture, as the chart's context menu makes it.
                Dim Contextual = Parte(Of ContextMenu)(F, "CM_Variables")
                Contextual.GetType().GetField("src_control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Contextual, V)
                Parte(Of MenuItem)(F, "MI_CM_GenerarJPG").PerformClick()
                Menu(F, "MI_Imprimir")
            End Sub)
        Dim Jpg = Directory.GetFiles(Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG"), "Agitador*.jpg")
        Using Archivo = File.OpenRead(Jpg.Single()), Imagen = Image.FromStream(Archivo)
            Assert.Equal(New Size(600, 400), Imagen.Size)
        End Using
        Assert.True(Vista.GetPreviewPageInfo().Length > 0)
    End Sub

End Class
