Imports Dalnolix.Visualizadores
Imports Dalnolix.ImpresiondeDocumentos

''' <summary>The analyzers' trends (033 Variables) as 018's trend analyzer fills them.</summary>
Public Class VariablesTests

    ''' <summary>
    ''' Fixed start shared by Curva and the assertions, so every expected date is an exact offset
    ''' from it.
    ''' </summary>
    Private Shared ReadOnly Inicio As New Date(2024, 1, 1)

    ''' <summary>Ten daily readings from 1 Jan 2024: Base, Base + Paso, ...</summary>
    Private Shared Function Curva(ByVal Nombre As String, ByVal Variable As String, ByVal Unidad As String, ByVal Base As Single, ByVal Paso As Single) As ClsCurva
        ' Ten points, one per day from Inicio, valued Base + i·Paso: Base 1 and Paso 1 give 1 to
        ' 10, Base 8 and Paso -0.5 give 8 down to 3.5, Base 40 and Paso 2 give 40 to 58.
        Dim P(9) As ClsPoint_YT
        For i = 0 To 9
            P(i) = New ClsPoint_YT With {.T = Inicio.AddDays(i), .Y = Base + i * Paso}
        Next
        Return New ClsCurva With {.Nombre = Nombre, .NombreVariable = Variable, .UnidadVariable = Unidad, .Puntos = P}
    End Function

    <Fact>
    Public Sub CurvasAgregadasYQuitadas_RangoDeFechasYCursor()
        Dim V As New Variables
        Dim F = Mostrar(V, 800, 500)
        Try
            ' Curve colours come from the preference's list; the assertions use entries 0 and 1.
            Dim Colores = V.Preferencia.ColorVariables
            Dim Imagen = Function() Dibujar(V.Width, V.Height, Sub(G) V.ImprimirGrafico(G, New RectangleF(0, 0, V.Width, V.Height)))
            ' The upper and lower halves of the control, where the two panels sit while two
            ' variables are plotted.
            Dim Arriba As New Rectangle(0, 0, V.Width, V.Height \ 2), Abajo As New Rectangle(0, V.Height \ 2, V.Width, V.Height \ 2)

            Dim H = Curva("1H", "Velocidad", "mm/s", 1, 1)
            Dim Vt = Curva("1V", "Velocidad", "mm/s", 8, -0.5F)
            Dim T = Curva("Cojinete", "Temperatura", "°C", 40, 2)
            Assert.True(V.AgregarCurva(H))
            ' Autoscaled to the readings: from the first day to a little after the last.
            Assert.Equal(Inicio, V.FechaInicial)
            ' The last reading is on day 9, so autoscaling leaves a margin of up to one day after
            ' it.
            Assert.InRange(V.FechaFinal, Inicio.AddDays(9.5), Inicio.AddDays(10))
            Assert.True(V.AgregarCurva(Vt))
            Assert.True(V.AgregarCurva(T))
            Assert.Equal(3, V.CantidadCurvas)

            ' Velocity takes the upper panel with two curves, temperature the lower one.
            Dim B = Imagen()
            B.Save(IO.Path.Combine(IO.Path.GetTempPath(), "tendencias.png"))
            ' Colours go by position within a panel: the two velocity curves use entries 0 and 1
            ' in the upper half, the lone temperature curve only entry 0 in the lower half.
            Assert.True(Contar(B, Colores(0), Arriba) > 50)
            Assert.True(Contar(B, Colores(1), Arriba) > 50)
            Assert.True(Contar(B, Colores(0), Abajo) > 50)
            Assert.Equal(0, Contar(B, Colores(1), Abajo))

            ' Once the temperature is removed its panel goes and velocity fills the control.
            V.RemoverCurva(T)
            Assert.Equal(2, V.CantidadCurvas)
            B = Imagen()
            ' With one variable left its panel spans the whole height, so the second velocity
            ' curve now reaches the lower half.
            Assert.True(Contar(B, Colores(1), Abajo) > 20)

            ' A date range narrows the time axis; the cursor starts in its middle and follows a
            ' click inside the plot.
            V.CambiarFechas(Inicio.AddDays(2), Inicio.AddDays(6))
            Assert.Equal({Inicio.AddDays(2), Inicio.AddDays(6)}, {V.FechaInicial, V.FechaFinal})
            V.CursorVisible = True
            ' The cursor starts halfway between day 2 and day 6, at day 4.
            Assert.Equal(Inicio.AddDays(4), V.FechaCursor)
            ' A click 60 pixels from the right edge, a third of the way down, lands near the end
            ' of the range, between day 5.5 and day 6.
            Clic(V, V.Width - 60, V.Height \ 3)
            Assert.InRange(V.FechaCursor, Inicio.AddDays(5.5), Inicio.AddDays(6))

            ' Printed into a report region.
            Dim Doc As New Documento
            Doc.Encabezado = EncabezadoService.GetEncabezado("Prueba", "Tendencias")
            Doc.Regiones.Add(V.GetRegionImpresion())
            ' ImprimirProximaPagina returns False, so the report fits on one page; the colour
            ' checks then look in the page area under the header.
            Dim Pagina = Dibujar(850, 1100, Sub(G) Assert.False(Doc.ImprimirProximaPagina(G, New Rectangle(50, 50, 750, 1000))))
            Assert.True(Contar(Pagina, Colores(0), New Rectangle(50, 100, 750, 700)) > 50)
            Assert.True(Contar(Pagina, Colores(1), New Rectangle(50, 100, 750, 700)) > 50)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SinCurvasAutoescalaSinFallar_YLecturasDeUnMillonSeGrafican()
        Dim V As New Variables
        Dim F = Mostrar(V, 800, 500)
        Try
            ' Runs with no curves before the first one is added and must not throw.
            V.AutoEscalar()
            ' Readings from 1000000 to 1090000 in steps of 10000.
            Assert.True(V.AgregarCurva(Curva("1H", "Velocidad", "mm/s", 1000000, 10000)))
            Dim B = Dibujar(V.Width, V.Height, Sub(G) V.ImprimirGrafico(G, New RectangleF(0, 0, V.Width, V.Height)))
            Assert.True(Contar(B, V.Preferencia.ColorVariables(0)) > 50)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RangoDeFechasPorElDialogo_ElFinalDebeSeguirAlInicio()
        Dim V As New Variables
        Dim F = Mostrar(V, 800, 500)
        Try
            V.AgregarCurva(Curva("1H", "Velocidad", "mm/s", 1, 1))
            Dim Avisos As New List(Of String), Tecleado As Date? = Nothing
            ' Runs when the dates dialog opens and fills it twice: first a reversed range, then a
            ' valid one.
            AlAbrirse("FormFechas", Sub(D)
                                        Dim Desde = Buscar(Of DateTimePicker)(D, "DTP_Desde"), Hasta = Buscar(Of DateTimePicker)(D, "DTP_Hasta")
                                        Dim Cerrado As Boolean
                                        AddHandler D.FormClosing, Sub() Cerrado = True
                                        ' The dialog opens at the date of the first reading.
                                        Assert.Equal(Inicio, Desde.Value)
                                        Desde.Value = Inicio.AddDays(5) : Hasta.Value = Inicio.AddDays(4)
                                        ' Answers the warning box with OK and keeps its text in
                                        ' Avisos.
                                        Responder(DialogResult.OK, Avisos)
                                        Buscar(Of Button)(D, "B_Aceptar").PerformClick()
                                        ' Refused, the dialog stays open with what was typed.
                                        If Not Cerrado Then Tecleado = Desde.Value
                                        Desde.Value = Inicio.AddDays(1) : Hasta.Value = Inicio.AddDays(3)
                                        Buscar(Of Button)(D, "B_Aceptar").PerformClick()
                                    End Sub)
            ' Without arguments CambiarFechas opens the dialog driven above; a Hasta of day 3 is
            ' stored as its last second, day 4 minus one second.
            V.CambiarFechas()
            Assert.Equal({"La fecha ""Hasta"" debe ser posterior a la fecha ""Desde""."}, Avisos)
            Assert.Equal(Of Date?)(Inicio.AddDays(5), Tecleado)
            ' Whole days: from the start of the first to the last second of the last.
            Assert.Equal({Inicio.AddDays(1), Inicio.AddDays(4).AddSeconds(-1)}, {V.FechaInicial, V.FechaFinal})
        Finally
            F.Close()
        End Try
    End Sub

End Class
