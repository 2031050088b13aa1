Imports Dalnolix.Visualizadores

''' <summary>
''' The waterfall and RMS evolution (033 Cascada) beside the spectrum, joined by
''' InterfaseEspectroCascada and its toolbar as in 018's spectral analyzer.
''' </summary>
Public Class CascadaTests

    ''' <summary>A spectrum at level K everywhere with a peak of K at 250 Hz: Max K, RMS about 2.98 K.</summary>
    Private Shared Function Espectro(ByVal K As Integer) As ClsEspectro
        Dim L(400) As Single
        For i = 0 To 400 : L(i) = 0.2F * K : Next
        L(100) = K
        Return New ClsEspectro(0, 1000, L, "mm/s", "Velocidad") With {.Nombre = "E" & K}
    End Function

    <Fact>
    Public Sub CascadaYEvolucionRms_UnClicEnUnaFilaEligeSuEspectro()
        Dim Esp As New Espectral, Cas As New Cascada, Barra As New ToolBarEspectral
        Dim P As New Panel
        Esp.Dock = DockStyle.Top : Esp.Height = 250
        Barra.Dock = DockStyle.Top
        P.Controls.Add(Cas) : P.Controls.Add(Esp) : P.Controls.Add(Barra)
        Dim F = Mostrar(P, 800, 700)
        Cas.Dock = DockStyle.Fill
        Application.DoEvents()
        Try
            Dim Interfase As New InterfaseEspectroCascada(Esp, Cas, Barra)
            Dim Lista As New List(Of ClsEspectro)
            For K = 1 To 5
                Lista.Add(Espectro(K))
                Cas.Espectros.Add(Lista(K - 1))
            Next
            Esp.Espectros.Add(Lista(0))
            Interfase.AutoEscalar()
            Assert.Equal(Cascada.EnumFuncionalidad.Cascada, Cas.Funcion)
            ' The tallest peak is 5, rounded up to the next 1-2-5 step.
            Assert.Equal(10.0F, Cas.MaxY)
            Assert.Equal({0.0F, 1000.0F}, {Cas.MinFrec, Cas.MaxFrec})
            Dibujar(Cas.Width, Cas.Height, Sub(G) Cas.ImprimirGrafico(G, New RectangleF(0, 0, Cas.Width, Cas.Height))).Save(IO.Path.Combine(IO.Path.GetTempPath(), "cascada.png"))

            ' The main cursor and the selector of the spectrum are mirrored in the waterfall.
            Pulsar(Barra.Boton_CursorPrincipal)
            Assert.True(Cas.CursorVisible)
            Assert.Equal(250.0F, Cas.FrecuenciaCursor)
            Pulsar(Barra.Boton_Selector)
            Assert.Equal({0.0F, 250.0F}, {Cas.SelectorFmin, Cas.SelectorFmax})
            ' The selector dragged 150 Hz to the right in the spectrum moves in the waterfall too.
            Dim R = EspectralTests.Area(Esp)
            Dim X0 = CInt(R.X + R.Width * 125 / 1000), X1 = CInt(R.X + R.Width * 275 / 1000), Y0 = CInt(R.Y + 40)
            Presionar(Esp, X0, Y0) : Mover(Esp, X1, Y0) : Soltar(Esp, X1, Y0)
            Assert.InRange(Cas.SelectorFmin, 147.0F, 153.0F)
            Assert.Equal(250.0F, Cas.SelectorFmax - Cas.SelectorFmin, 1)
            Pulsar(Barra.Boton_CursorPrincipal)
            Pulsar(Barra.Boton_Selector)

            ' Clicking down the floor of the waterfall, from the rear to the front, selects each
            ' spectrum in turn, the first one at the rear.
            Dim Elegidos As New List(Of ClsEspectro)
            AddHandler Interfase.OnClickEnEspectro, Sub(S)
                                                        If Elegidos.Count = 0 OrElse Elegidos(Elegidos.Count - 1) IsNot S Then Elegidos.Add(S)
                                                    End Sub
            For Y = 0 To Cas.Height - 1
                Presionar(Cas, Cas.Width \ 2, Y)
                Soltar(Cas, Cas.Width \ 2, Y)
            Next
            Assert.Equal(Lista, Elegidos)

            ' The RMS evolution scales to the highest total RMS (5 * 2.98 = 14.9, shown up to 20).
            Pulsar(Barra.Boton_CambiarFuncionCascada)
            Assert.Equal(Cascada.EnumFuncionalidad.RMS, Cas.Funcion)
            Assert.Equal(20.0F, Cas.MaxY)
            Assert.Equal(22, Barra.Boton_CambiarFuncionCascada.ImageIndex)
            Assert.Equal("Mostrar la cascada de espectros", Barra.Boton_CambiarFuncionCascada.ToolTipText)
            Dibujar(Cas.Width, Cas.Height, Sub(G) Cas.ImprimirGrafico(G, New RectangleF(0, 0, Cas.Width, Cas.Height))).Save(IO.Path.Combine(IO.Path.GetTempPath(), "evolucion-rms.png"))
            Pulsar(Barra.Boton_CambiarFuncionCascada)
            Assert.Equal(10.0F, Cas.MaxY)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Piso_UnaFilaSeEligeSoloCercaDeElla_YElDobleClicFueraDelEjeNoCambiaLaEscala()
        Dim Cas As New Cascada
        Dim F = Mostrar(Cas, 800, 450)
        Try
            Dim Lista As New List(Of ClsEspectro)
            For K = 1 To 5
                Lista.Add(Espectro(K))
                Cas.Espectros.Add(Lista(K - 1))
            Next
            Application.DoEvents()
            ' Down the floor, the rows of Y that select a spectrum are fewer than the empty rows
            ' between two spectra: a press midway between them selects neither.
            Dim Elegido As ClsEspectro = Nothing
            AddHandler Cas.OnClickEnEspectro, Sub(S) Elegido = S
            Dim Filas As New List(Of Integer)
            For Y = 0 To Cas.Height - 1
                Elegido = Nothing
                Clic(Cas, Cas.Width \ 2, Y)
                Filas.Add(Lista.IndexOf(Elegido))
            Next
            Dim Banda = Filas.LastIndexOf(2) - Filas.IndexOf(2) + 1, Hueco = Filas.IndexOf(2) - Filas.LastIndexOf(1) - 1
            Assert.True(Banda > 0 And Hueco > Banda, "Band " & Banda & ", gap " & Hueco)

            ' Only a double click on the Y axis opens the scale dialog.
            Cas.Funcion = Cascada.EnumFuncionalidad.RMS
            Dim Abierta As Boolean
            AlAbrirse("FormEscalas", Sub(D)
                                         Abierta = True
                                         D.Close()
                                     End Sub)
            DobleClic(Cas, Cas.Width \ 2, Cas.Height \ 2)
            Assert.False(Abierta)
            DobleClic(Cas, 5, Cas.Height \ 2)
            Assert.True(Abierta)
        Finally
            F.Close()
        End Try
    End Sub

End Class
