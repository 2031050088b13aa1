Imports Dalnolix.EstadoVibratorio

Public Class EstadoVibratorioTests

    <Fact>
    Public Sub ColeccionDePuntos_AvisaAltasYBorradosSoloDePuntosPresentes()
        Dim Puntos As New ColeccionDePuntos
        Dim Avisos As New List(Of String)
        AddHandler Puntos.OnPuntoAdded, Sub() Avisos.Add("alta")
        AddHandler Puntos.OnPuntoRemoved, Sub() Avisos.Add("baja")
        AddHandler Puntos.OnCleared, Sub() Avisos.Add("vacia")
        Dim P1 As New ClsPunto With {.Nombre = "1H", .Horizontal = 2.5F, .TieneHorizontal = True}
        Puntos.Add(P1)
        ' Removing a point that was never added raises no removal event, so only one "baja" is
        ' recorded.
        Puntos.Remove(New ClsPunto)
        Puntos.Remove(P1)
        ' Clear on an already empty collection still raises OnCleared.
        Puntos.Clear()
        Assert.Equal({"alta", "baja", "vacia"}, Avisos.ToArray())
        Assert.Equal(0, Puntos.Count)
    End Sub

    <Fact>
    Public Sub BarrasDeVariosPuntos_SeDibujanALaEscalaComunYSeImprimen()
        Dim V As New EstadoVibratorio
        Dim F = Mostrar(V, 600, 400)
        Try
            ' The shared scale is checked only after EndUpdate closes the batch of additions.
            V.BeginUpdate()
            V.Puntos.Add(New ClsPunto With {.Nombre = "1", .TieneHorizontal = True, .Horizontal = 4, .ColorHorizontal = Color.Red,
                                            .TieneVertical = True, .Vertical = 2, .ColorVertical = Color.Lime})
            V.Puntos.Add(New ClsPunto With {.Nombre = "2", .TieneHorizontal = True, .Horizontal = 1, .ColorHorizontal = Color.Yellow})
            V.Puntos.Add(New ClsPunto With {.Nombre = "3", .TieneAxial = True, .Axial = 3, .ColorAxial = Color.Blue})
            V.EndUpdate()
            Dim B = Dibujar(600, 400, Sub(G) V.Imprimir(New RectangleF(0, 0, 600, 400), G))
            B.Save(IO.Path.Combine(IO.Path.GetTempPath(), "estado-vibratorio.png"))
            ' One scale for all bands (4 * 1.01 rounds up to 5), so bars of the same width cover
            ' areas in the ratio of their readings: 4 : 1 in the horizontal band, and the 2 and 3
            ' of the other bands in between.
            Dim Rojo = Contar(B, Color.Red), Amarillo = Contar(B, Color.Yellow)
            Dim Verde = Contar(B, Color.Lime), Azul = Contar(B, Color.Blue)
            ' Yellow must cover more than 100 pixels so that the ratios rest on a real area.
            Assert.True(Amarillo > 100, "yellow " & Amarillo)
            Assert.InRange(Rojo / Amarillo, 3.5, 4.5)
            Assert.InRange(Verde / Amarillo, 1.6, 2.4)
            Assert.InRange(Azul / Amarillo, 2.5, 3.5)

            ' Below 200 wide nothing but white is printed.
            Assert.Equal(0, Tinta(Dibujar(150, 400, Sub(G) V.Imprimir(New RectangleF(0, 0, 150, 400), G)), New Rectangle(0, 0, 150, 400)))

            ' Reloaded with other readings (another variable chosen): the scale column, in its
            ' own panel, is repainted with the new top, 3.
            Dim Escala As Single = 0
            ' Reads the private field Maximo through reflection each time PB_Orientaciones paints;
            ' the name must match the control's field.
            AddHandler Buscar(Of PictureBox)(V, "PB_Orientaciones").Paint, Sub() Escala = CSng(V.GetType().GetField("Maximo", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(V))
            V.BeginUpdate()
            V.Puntos.Clear()
            V.Puntos.Add(New ClsPunto With {.Nombre = "1", .TieneHorizontal = True, .Horizontal = 2.5F, .ColorHorizontal = Color.Red})
            V.EndUpdate()
            ' Lets the pending repaint run, so the handler has fired before the check.
            Application.DoEvents()
            ' 2.5 · 1.01 rounded up gives the new top of 3.
            Assert.Equal(3.0F, Escala)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LecturasEnCero_LaEscalaLlegaAUnDecimo()
        Dim V As New EstadoVibratorio
        V.BeginUpdate()
        V.Puntos.Add(New ClsPunto With {.Nombre = "1", .TieneHorizontal = True, .Horizontal = 0, .ColorHorizontal = Color.Red})
        V.EndUpdate()
        ' Reads private fields by name, so renaming Maximo or Presicion breaks this test.
        Dim Campo = Function(Nombre As String) V.GetType().GetField(Nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(V)
        ' With every reading at 0, the top becomes 0.1 and the precision 2.
        Assert.Equal(0.1F, CSng(Campo("Maximo")))
        Assert.Equal(2, CInt(Campo("Presicion")))
    End Sub

End Class
