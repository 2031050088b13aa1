Imports Dalnolix.MainTraq.Preview

''' <summary>The alarm masks of an analysis, as 017's AnalisisPresentacion.ConfigurarMascaras opens them and
''' saves what the dialog returns.</summary>
<Collection("Planta")>
Public Class MascarasTests

    ''' <summary>A velocity spectrum analysis with one measured spectrum: 1250 Hz in 400 lines,
    ''' peaks of 2 mm/s at 312.5 Hz and 1 mm/s at 937.5 Hz.</summary>
    Private Shared Function AnalisisMedido(Maquina As String, Optional Variable As Enu.Variable = Enu.Variable.Velocidad) As Analisis
        Dim M = Planta.NuevaMaquina(Maquina)
        Dim P As New PuntoDeVibracion With {.Maquina = M.IdMaquina, .Numero = 1, .Nombre = "LA", .Velocidad = True}
        PuntoService.InsertPunto(P)
        Dim A As New Analisis With {.Punto = P.IdPunto, .Tipo = Enu.TipoDeAnalisis.Espectro, .Variable = Variable,
            .Cantidad = 400, .FrecuenciaMaxima = 1200, .Promedios = 1, .FrecuenciaMuestreo = 3000, .Mascara = {0.0F}}
        AnalisisService.InsertAnalisis(A)
        ' In Visual Basic, Lineas(400) has upper bound 400, so it holds 401 values, matching
        ' CantidadLineas.
        Dim Lineas(400) As Single
        For i = 0 To 400 : Lineas(i) = 0.1F : Next
        ' Every line is 0.1 except the two peaks, index 100 at 2 and index 300 at 1, which set
        ' each band's level when a mask is generated.
        Lineas(100) = 2 : Lineas(300) = 1
        EspectroService.InsertEspectro(New Espectro With {.Punto = P.IdPunto, .Fecha = Now.AddHours(-1), .Variable = Variable,
            .CantidadLineas = 401, .FrecuenciaMaxima = 1200}, Lineas)
        Return A
    End Function

    ''' <summary>AnalisisPresentacion.ConfigurarMascaras: the dialog, then on OK the analysis saved with its masks.</summary>
    Private Shared Function Configurar(A As Analisis, P As Pantalla) As DialogResult
        ' False opens the dialog editable; the masks are saved only when it returns OK, and are
        ' put on a clone of the analysis.
        Dim FM As New FormMascarasConfig(A, False)
        Dim R = P.Correr(Function() FM.ShowDialog())
        If R = DialogResult.OK Then
            Dim AA As Analisis = A.Clone
            AA.Mascara = FM.GetMascaras
            AnalisisService.UpdateAnalisis(AA)
        End If
        Return R
    End Function

    ''' <summary>
    ''' Reads the mask back from the database; Single holds because the point has only the one
    ''' analysis made by AnalisisMedido.
    ''' </summary>
    Private Shared Function Guardada(A As Analisis) As Single()
        Return AnalisisService.GetAnalisisDePunto(A.Punto).Cast(Of Analisis)().Single().Mascara
    End Function

    <Fact>
    Public Sub GenerarMascara_GuardarEnArchivoBorrarYCargar()
        Dim A = AnalisisMedido("Bomba con máscara")
        Dim Archivo As String = Path.GetFullPath("bomba.mcv")
        Dim Generada As Single() = Nothing
        Dim P As New Pantalla(
            Sub(FM) Pulsar(FM, "TBB_GenerarMascara"),
            Sub(FC)
                ' Danger under alarm is refused before it can be accepted.
                Parte(Of NumericUpDown)(FC, "NB_PorcentajeAlarma").Value = 120
                Assert.False(Parte(Of Button)(FC, "B_Finalizar").Enabled)
                Assert.Equal("El porcentaje de peligro debe ser mayor o igual que el de alarma.",
                             Parte(Of ErrorProvider)(FC, "ErrorProvider").GetError(Parte(Of Control)(FC, "NB_PorcentajeAlarma")))
                ' With danger at 200 % and alarm at 120 %, the rule is met and Finalizar can be
                ' used.
                Parte(Of NumericUpDown)(FC, "NB_PorcentajePeligro").Value = 200
                Parte(Of NumericUpDown)(FC, "NB_CantidadBandas").Value = 2
                Parte(Of NumericUpDown)(FC, "NB_FecuenciaInferior").Value = 0
                Clic(FC, "B_Finalizar")
            End Sub,
            Sub(FM)
                ' The generated mask is captured before it is saved to a file and cleared, so
                ' later asserts can compare against it.
                Generada = CType(FM, FormMascarasConfig).GetMascaras()
                Pulsar(FM, "TBB_Guardar")
            End Sub,
            ElegirArchivo(Archivo),
            Sub(FM)
                ' Clearing leaves {0}; loading the saved file restores the mask, and that loaded
                ' mask is the one accepted.
                Pulsar(FM, "TBB_BorrarMascara")
                Assert.Equal({0.0F}, CType(FM, FormMascarasConfig).GetMascaras())
                Pulsar(FM, "TBB_Cargar")
            End Sub,
            ElegirArchivo(Archivo),
            Sub(FM) Clic(FM, "B_Aceptar"))

        Assert.Equal(DialogResult.OK, Configurar(A, P))

        ' Two bands from 0 to 1250 Hz, each at its peak raised 120 % (alarm) and 200 % (danger).
        Dim Esperada = {0, 4.4F, 6, 625, 2.2F, 3, 1250}
        ' The layout is the start frequency, then for each band its alarm, danger and end
        ' frequency: band 0–625 Hz with peak 2 gives 2 × 2.2 = 4.4 and 2 × 3 = 6; band 625–1250 Hz
        ' with peak 1 gives 2.2 and 3. Aproximado absorbs rounding in the floats.
        Assert.Equal(Esperada, Generada, New Aproximado())
        Assert.True(File.Exists(Archivo))
        ' The stored mask equals the generated one, so the file round trip lost nothing.
        Assert.Equal(Esperada, Guardada(A), New Aproximado())
    End Sub

    <Fact>
    Public Sub CambiarLaEscalaDeCorriente_ConservaLaMascaraSinGuardar()
        ' Same setup, but the analysis and spectrum use the current variable, whose dialog has the
        ' scale toggle.
        Dim A = AnalisisMedido("Motor con máscara", Enu.Variable.Corriente)
        Dim Generada As Single() = Nothing
        Dim P As New Pantalla(
            Sub(FM) Pulsar(FM, "TBB_GenerarMascara"),
            Sub(FC)
                Parte(Of NumericUpDown)(FC, "NB_CantidadBandas").Value = 2
                Parte(Of NumericUpDown)(FC, "NB_FecuenciaInferior").Value = 0
                Clic(FC, "B_Finalizar")
            End Sub,
            Sub(FM)
                Generada = CType(FM, FormMascarasConfig).GetMascaras()
                ' From the logarithmic axis to the linear one, the generated mask stays.
                Pulsar(FM, "TBB_Escala")
                Clic(FM, "B_Aceptar")
            End Sub)

        Assert.Equal(DialogResult.OK, Configurar(A, P))

        ' One start value plus three per band: 1 + 3 × 2 = 7.
        Assert.Equal(7, Generada.Length)
        ' The mask saved after the scale change equals the one generated before it.
        Assert.Equal(Generada, Guardada(A), New Aproximado())
    End Sub

    <Fact>
    Public Sub DibujarMascaraNuevaYModificarla_SoloLecturaNoEdita()
        Dim A = AnalisisMedido("Bomba dibujada")
        Dim P As New Pantalla(
            Sub(FM)
                Dim AP = Parte(Of AnalisisPreview)(FM, "AnalisisPreview")
                Dim PB = Parte(Of PictureBox)(AP, "PB_Grafico")
                ' Maps a frequency to a pixel column: (F − EjeX.Min) × escalaX, read from a
                ' private field of the grid. For example, with Min 0 and escalaX 0.5, 100 Hz lands
                ' at x = 50.
                Dim X = Function(F As Single) CInt((F - AP.EjeX.Min) * Parte(Of Single)(AP.Grilla, "escalaX"))
                ' Maps a value to a pixel row counted from the bottom, since screen y grows
                ' downward: Height − (V − EjeY.Min) × escalaY.
                Dim Y = Function(V As Single) CInt(PB.Height - (V - AP.EjeY.Min) * Parte(Of Single)(AP.Grilla, "escalaY"))
                ' The scales the mouse handlers read are those of the last paint.
                PB.DrawToBitmap(New Bitmap(PB.Width, PB.Height), PB.ClientRectangle)
                ' New-mask mode switches the preview into mask creation.
                Pulsar(FM, "TBB_NuevaMascara")
                Assert.Equal(AnalisisPreview.EnumFuncionalidad.CrearMascaras, AP.Funcionalidad)
                ' One level at 3 mm/s from 100 to 1000 Hz; the right button ends it.
                ClicEn(PB, X(100), Y(3))
                ' The move before the click gives the preview the pointer position the click then
                ' uses as the level's end.
                MoverA(PB, X(1000), Y(3))
                ClicEn(PB, X(1000), Y(3))
                ClicEn(PB, X(1000), Y(3), MouseButtons.Right)
                ' The right button returns the preview to normal mode.
                Assert.Equal(AnalisisPreview.EnumFuncionalidad.Normal, AP.Funcionalidad)
                ' Modifying: the level dragged up to 4 mm/s.
                Pulsar(FM, "TBB_ModificarMascara")
                Assert.Equal(AnalisisPreview.EnumFuncionalidad.ConfigDeMascaras, AP.Funcionalidad)
                ' Hovering first over the level at 500 Hz lets the preview pick it before the
                ' press, drag and release move it from 3 to 4 mm/s.
                MoverA(PB, X(500), Y(3))
                Invocar(PB, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, X(500), Y(3), 0))
                Invocar(PB, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, X(500), Y(4), 0))
                Invocar(PB, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, X(500), Y(4), 0))
                ' Pressing the button again leaves modify mode before accepting.
                Pulsar(FM, "TBB_ModificarMascara")
                Clic(FM, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, Configurar(A, P))

        Dim M = Guardada(A)
        ' One level is stored as four values: start frequency, two levels and end frequency. The
        ' ranges allow for CInt rounding when clicks are turned into pixels; index 1 is not
        ' checked.
        Assert.Equal(4, M.Length)
        Assert.InRange(M(0), 95, 105)
        Assert.InRange(M(2), 3.9F, 4.1F)
        Assert.InRange(M(3), 995, 1005)

        ' The first stored analysis of the point opens read-only.
        Dim Lectura As New FormMascarasConfig(AnalisisService.GetAnalisisDePunto(A.Punto)(0), True)
        P = New Pantalla(
            Sub(FM)
                ' Every editing and loading button is disabled; the button's name is the assert
                ' message, to show which one failed.
                For Each Boton In {"TBB_NuevaMascara", "TBB_ModificarMascara", "TBB_BorrarMascara", "TBB_GenerarMascara", "TBB_Cargar"}
                    Assert.False(Parte(Of ToolBarButton)(FM, Boton).Enabled, Boton)
                Next
                Assert.False(Parte(Of Button)(FM, "B_Aceptar").Visible)
                Clic(FM, "B_Cancelar")
            End Sub)
        Assert.Equal(DialogResult.Cancel, P.Correr(Function() Lectura.ShowDialog()))
    End Sub

    ''' <summary>
    ''' Compares floats within 0.001. GetHashCode returns 0 for every value so that nearly equal
    ''' values never fall into different hash buckets; Equals alone decides.
    ''' </summary>
    Private Class Aproximado
        Implements IEqualityComparer(Of Single)
        Public Function Equals1(A As Single, B As Single) As Boolean Implements IEqualityComparer(Of Single).Equals
            Return Math.Abs(A - B) < 0.001
        End Function
        Public Function GetHashCode1(A As Single) As Integer Implements IEqualityComparer(Of Single).GetHashCode
            Return 0
        End Function
    End Class

End Class
