Imports P = Dalnolix.Previsualizadores

''' <summary>
''' The main window's previews (006) of a point's spectra, waveforms and trends, filled slot by
''' slot as 019's Prv does, drawn and printed, with the double and right clicks that open the
''' analyzer or the context menu.
''' </summary>
Public Class PrevisualizadoresTests

    ''' <summary>
    ''' Splits the bitmap into Cantidad equal horizontal bands, top to bottom, and returns Contar's
    ''' result for each under Condicion, so index 0 is the top slot; the tests compare these
    ''' per-band values to tell which preview slot got a trace or a threshold line.
    ''' </summary>
    Private Shared Function Franjas(ByVal B As Bitmap, ByVal Cantidad As Integer, ByVal Condicion As Func(Of Color, Boolean)) As Integer()
        ' Integer division: 750 rows in 5 bands gives 150 each, starting at 0, 150, 300, 450 and
        ' 600; any remainder rows at the bottom fall in no band, and a zero Cantidad throws
        ' DivideByZeroException.
        Dim Alto = B.Height \ Cantidad
        Return Enumerable.Range(0, Cantidad).Select(Function(i) Contar(B, Condicion, New Rectangle(0, i * Alto, B.Width, Alto))).ToArray()
    End Function

    <Fact>
    Public Sub CincoEspectros_ConSusMascaras_SeDibujanYSeEligen()
        Dim V As New P.Espectros
        ' The control is shown at the same size the print rectangle uses below, so bands in the
        ' printed bitmap match the click coordinates; the Finally closes the form even when an
        ' assertion fails.
        Dim F = Mostrar(V, 600, 750)
        Try
            Dim Lista As New List(Of P.ClsEspectro)
            For K = 1 To 5
                Dim L(400) As Single
                For i = 0 To 400 : L(i) = 0.1F : Next
                L(40 * K) = K
                Lista.Add(New P.ClsEspectro(L) With {.Fmax = 1000, .Nombre = "E" & K, .Unidad = "mm/s", .Variable = "Velocidad"})
            Next
            ' Only the second spectrum gets masks, which is why the Peru and red counts below are
            ' expected in band 1 and the Peru count must be zero in the other bands.
            Lista(1).Mascaras = New P.ClsMascara({2.5F, 3}, {4, 4.5F}, {0, 500, 1000})
            V.EspectroAceleracion = Lista(0)
            V.EspectroVelocidad = Lista(1)
            V.EspectroDesplazamiento = Lista(2)
            V.EspectroEnvolvente = Lista(3)
            V.EspectroCorriente = Lista(4)
            ' Counts the filled slots, all five here; the property name is used as it stands.
            Assert.Equal(5, V.EspectrossVisibles)

            Dim B = Dibujar(600, 750, Sub(G) V.Imprimir(G, New RectangleF(0, 0, 600, 750)))
            B.Save(IO.Path.Combine(IO.Path.GetTempPath(), "previa-espectros.png"))
            ' One trace in each of the five slots, top to bottom; the masks only in the second.
            Assert.All(Franjas(B, 5, Function(C) C.ToArgb = Color.Blue.ToArgb), Sub(n) Assert.True(n > 30, "trace " & n))
            Dim Alarma = Franjas(B, 5, Function(C) C.ToArgb = Color.Peru.ToArgb)
            Dim Peligro = Franjas(B, 5, Function(C) C.ToArgb = Color.Red.ToArgb)
            ' And evaluates both sides, and the message prints every band's counts when the check
            ' fails.
            Assert.True(Alarma(1) > 100 And Peligro(1) > 100, String.Join(",", Alarma) & " / " & String.Join(",", Peligro))
            Assert.Equal(0, Alarma(0) + Alarma(2) + Alarma(3) + Alarma(4))

            ' The third slot from the top holds the displacement spectrum.
            Dim Elegido As P.ClsEspectro = Nothing, Menu As P.ClsEspectro = Nothing
            AddHandler V.OnDobleClick, Sub(E) Elegido = E
            AddHandler V.OnBotonDerecho, Sub(Pos, E) Menu = E
            ' With 150-pixel slots, y = 375 falls in the band from 300 to 450, the third slot,
            ' which holds Lista(2).
            DobleClic(V, 300, 375)
            Assert.Same(Lista(2), Elegido)
            ' y = 100 lies in the top band (0 to 150), the acceleration slot, so the right-click
            ' handler receives Lista(0).
            Clic(V, 300, 100, MouseButtons.Right)
            Assert.Same(Lista(0), Menu)

            ' Setting a slot to Nothing empties it, and the visible count drops from five to four.
            V.EspectroVelocidad = Nothing
            Assert.Equal(4, V.EspectrossVisibles)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FormasDeOnda_SeDibujanUnaPorFranja()
        Dim V As New P.FormasDeOnda
        Dim F = Mostrar(V, 600, 400)
        Try
            Dim Ondas As New List(Of P.ClsFdo)
            For K = 1 To 2
                Dim M(499) As Single
                ' Sample i is K·sin(2πKi/100): amplitude K and a period of 100/K samples, so the
                ' first wave has five cycles over 500 samples and the second ten.
                For i = 0 To 499 : M(i) = CSng(K * Math.Sin(2 * Math.PI * K * i / 100)) : Next
                Ondas.Add(New P.ClsFdo(M) With {.Ts = 0.001F, .Nombre = "F" & K, .Unidad = "g", .Variable = "Aceleración"})
            Next
            V.FdOAceleracion = Ondas(0)
            V.FdOVelocidad = Ondas(1)
            ' Two slots are filled, so the 400-pixel height splits into two bands of 200.
            Assert.Equal(2, V.FdoVisibles)
            Dim B = Dibujar(600, 400, Sub(G) V.Imprimir(G, New RectangleF(0, 0, 600, 400)))
            Assert.All(Franjas(B, 2, Function(C) C.ToArgb = Color.Blue.ToArgb), Sub(n) Assert.True(n > 100, "trace " & n))
            Dim Elegida As P.ClsFdo = Nothing
            AddHandler V.OnDobleClick, Sub(O) Elegida = O
            ' y = 300 is in the lower band (200 to 400), the second filled slot, which holds the
            ' velocity waveform Ondas(1).
            DobleClic(V, 300, 300)
            Assert.Same(Ondas(1), Elegida)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FormaDeOndaSinMuestras_QuedaSuFranjaSinTrazo()
        Dim V As New P.FormasDeOnda
        Dim F = Mostrar(V, 600, 400)
        Try
            Dim M(499) As Single
            For i = 0 To 499 : M(i) = CSng(Math.Sin(2 * Math.PI * i / 100)) : Next
            V.FdOAceleracion = New P.ClsFdo(M) With {.Ts = 0.001F, .Nombre = "F1", .Unidad = "g", .Variable = "Aceleración"}
            ' A waveform stored with no samples still gets its panel, without a trace.
            V.FdOVelocidad = New P.ClsFdo(New Single() {}) With {.Ts = 0.001F, .Nombre = "F2", .Unidad = "mm/s", .Variable = "Velocidad"}
            ' The empty waveform still counts as visible, so there are two slots and it keeps the
            ' lower band.
            Assert.Equal(2, V.FdoVisibles)
            Dim B = Dibujar(600, 400, Sub(G) V.Imprimir(G, New RectangleF(0, 0, 600, 400)))
            Dim Trazo = Franjas(B, 2, Function(C) C.ToArgb = Color.Blue.ToArgb)
            Assert.True(Trazo(0) > 100, "trace " & Trazo(0))
            ' No blue pixels at all in the lower band: with no samples nothing is plotted there.
            Assert.Equal(0, Trazo(1))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Tendencias_ConAlarmaYPeligro_SeAutoescalanALaUltimaFecha()
        Dim V As New P.Variables
        Dim F = Mostrar(V, 600, 400)
        Try
            Dim Hoy As New Date(2024, 3, 1)
            Dim T As New List(Of P.ClsTendencia)
            For K = 1 To 2
                Dim Pts(5) As P.ClsPoint_YT
                ' Point i of curve K sits i·K days after Hoy with value i + K: the first curve
                ' spans days 0 to 5 with values 1 to 6, the second days 0 to 10 in steps of two
                ' with values 2 to 7, both crossing the alarm at 4 and the danger at 6.
                For i = 0 To 5 : Pts(i) = New P.ClsPoint_YT With {.T = Hoy.AddDays(i * K), .Y = i + K} : Next
                T.Add(New P.ClsTendencia With {.NombreVariable = "V" & K, .UnidadVariable = "mm/s", .Alarma = 4, .Peligro = 6, .Puntos = Pts})
            Next
            V.BeginUpdate()
            V.TendenciaAceleracion = T(0)
            V.TendenciaVelocidad = T(1)
            ' AutoEscalar runs after both slots are filled, so the scale takes in both curves.
            V.AutoEscalar()
            V.EndUpdate()
            Assert.Equal(2, V.TendenciasVisibles)
            ' The latest reading of all curves: the second one's sixth, ten days on.
            Assert.Equal(Hoy.AddDays(10), V.GetFechaMaxima())

            Dim B = Dibujar(600, 400, Sub(G) V.Imprimir(G, New RectangleF(0, 0, 600, 400)))
            B.Save(IO.Path.Combine(IO.Path.GetTempPath(), "previa-tendencias.png"))
            ' Each slot has its curve and its alarm and danger lines across the plot.
            Assert.All(Franjas(B, 2, Function(C) C.ToArgb = Color.Peru.ToArgb), Sub(n) Assert.True(n > 300, "alarm " & n))
            Assert.All(Franjas(B, 2, Function(C) C.ToArgb = Color.Red.ToArgb), Sub(n) Assert.True(n > 300, "danger " & n))
            Dim Menu As P.ClsTendencia = Nothing
            AddHandler V.OnBotonDerecho, Sub(Pos, C) Menu = C
            ' (400, 300) is in the lower of two 200-pixel bands, the velocity slot holding T(1).
            Clic(V, 400, 300, MouseButtons.Right)
            Assert.Same(T(1), Menu)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Tendencia_DeValoresGrandes_SeDibujaEnSuEscala()
        Dim V As New P.Variables
        Dim F = Mostrar(V, 600, 400)
        Try
            Dim Hoy As New Date(2024, 3, 1)
            Dim Pts(5) As P.ClsPoint_YT
            ' Readings from 500000 to 1000000 in steps of 100000, with no thresholds and no
            ' AutoEscalar call; the blue count shows the curve is still drawn inside the plot.
            For i = 0 To 5 : Pts(i) = New P.ClsPoint_YT With {.T = Hoy.AddDays(i), .Y = 500000 + 100000 * i} : Next
            V.TendenciaVelocidad = New P.ClsTendencia With {.NombreVariable = "V", .UnidadVariable = "mm/s", .Puntos = Pts}
            Dim B = Dibujar(600, 400, Sub(G) V.Imprimir(G, New RectangleF(0, 0, 600, 400)))
            Dim Trazo = Contar(B, Color.Blue)
            Assert.True(Trazo > 300, "trace " & Trazo)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Tendencia_ElTopeDeEscalaSigueALosDatosYALosUmbralesVigentes()
        Dim Pts = Enumerable.Range(1, 5).Select(Function(i) New P.ClsPoint_YT With {.T = New Date(2024, 3, i), .Y = i}).ToArray()
        Dim T As New P.ClsTendencia With {.Alarma = 50, .Puntos = Pts}
        ' The alarm at 50 is above every reading (1 to 5), so the top follows the threshold.
        Assert.Equal(50.0F, T.YMax)
        ' Once the alarm is lowered below the readings, the top is the largest reading again.
        T.Alarma = 4
        Assert.Equal(5.0F, T.YMax)
        ' Readings all below -1 and no thresholds: the largest reading.
        Dim Negativos As New P.ClsTendencia With {.Puntos = Pts.Select(Function(Pt) New P.ClsPoint_YT With {.T = Pt.T, .Y = -1 - Pt.Y}).ToArray()}
        ' Values here run from -2 down to -6; the top is -2, so the unset alarm and danger play no
        ' part in it.
        Assert.Equal(-2.0F, Negativos.YMax)
    End Sub

    <Fact>
    Public Sub FiltroDeTeclas_InformaLaTeclaConSusModificadores()
        ' The filter is driven directly through PreFilterMessage, with no message loop.
        Dim Filtro As New P.GraficadorBase.MyAppFilter
        Dim Abajo As New List(Of Integer), Arriba As New List(Of Integer)
        AddHandler Filtro.OnKeyDown, Sub(K) Abajo.Add(K)
        AddHandler Filtro.OnKeyUp, Sub(K) Arriba.Add(K)
        ' Builds a message with the given code and the key code in WParam; &H100 and &H101 are the
        ' Windows key-down and key-up messages.
        Dim Enviar = Sub(Msg As Integer, K As Keys)
                         Dim M = Message.Create(IntPtr.Zero, Msg, New IntPtr(K), IntPtr.Zero)
                         Filtro.PreFilterMessage(M)
                     End Sub
        ' Shift held while Left and then A are pressed and released: each key carries the Shift
        ' flag, and Shift plus A is not Q (16 + 65).
        Enviar(&H100, Keys.ShiftKey) : Enviar(&H100, Keys.Left) : Enviar(&H101, Keys.Left)
        Enviar(&H100, Keys.A) : Enviar(&H101, Keys.A) : Enviar(&H101, Keys.ShiftKey)
        ' Events come in message order, and the Shift key's own press and release are both
        ' reported with the Keys.Shift modifier bit set, as are the keys pressed while it is held.
        Assert.Equal({CInt(Keys.ShiftKey Or Keys.Shift), CInt(Keys.Left Or Keys.Shift), CInt(Keys.A Or Keys.Shift)}, Abajo)
        Assert.Equal({CInt(Keys.Left Or Keys.Shift), CInt(Keys.A Or Keys.Shift), CInt(Keys.ShiftKey Or Keys.Shift)}, Arriba)
    End Sub

End Class
