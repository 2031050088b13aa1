Imports Dalnolix.MainTraq.Preview

''' <summary>
''' The spectrum mask editor (004 AnalisisPreview) set up as 020's FormMascarasConfig sets it up:
''' a spectrum shown, masks drawn and edited with the mouse, read back with GetMascaras.
''' </summary>
Public Class AnalisisPreviewTests
    Implements IDisposable

    Private ReadOnly AP As New AnalisisPreview With {.ColorAnalisis = Color.Blue, .ColorAlarma = Color.Peru, .ColorPeligro = Color.Red}
    Private ReadOnly Ventana As Form
    Private ReadOnly PB As PictureBox
    Private Creadas As Integer

    Public Sub New()
        Ventana = Mostrar(AP, 600, 400)
        PB = Buscar(Of PictureBox)(AP, "PB_Grafico")
        AddHandler AP.MascaraCreada, Sub() Creadas += 1
        Dim EjeX As New AnalisisPreview.ClsEje With {.Texto = "Frecuencia", .Unidad = "[Hz]", .Min = 0, .Max = 1000, .MaxDivisiones = 4, .Fuente = New Font("Arial", 10), .ColorFuente = Color.Black}
        Dim EjeY As New AnalisisPreview.ClsEje With {.Texto = "Velocidad", .Unidad = "mm/s", .Min = 0, .Max = 10, .MaxDivisiones = 4, .Fuente = New Font("Arial", 10), .ColorFuente = Color.Black, .Exactitud = 2}
        Dim Grilla As New AnalisisPreview.ClsGrilla With {.ColorBorde = Color.Black, .ColorFondo = Color.White, .ColorLineas = Color.Gray, .DivX = 4, .DivY = 4}
        Dim L(400) As Single
        For i = 0 To 400 : L(i) = 0.1F : Next
        L(100) = 3
        AP.BeginEdit()
        AP.EjeX = EjeX
        AP.EjeY = EjeY
        AP.Grilla = Grilla
        AP.Titulo = New AnalisisPreview.ClsTitulo With {.Texto = "Máscara", .Fuente = New Font("Arial", 10), .ColorFuente = Color.Black}
        AP.MostrarAnalisis(L, Nothing, 0, 1000)
        AP.EndEdit()
        PB.Refresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ventana.Close()
    End Sub

    Private Function X(ByVal F As Single) As Integer
        Return CInt(F * PB.Width / 1000)
    End Function

    Private Function Y(ByVal Valor As Single) As Integer
        Return CInt(PB.Height - Valor * PB.Height / AP.EjeY.Max)
    End Function

    Private Function Imagen() As Bitmap
        Dim B As New Bitmap(PB.Width, PB.Height)
        PB.DrawToBitmap(B, New Rectangle(0, 0, PB.Width, PB.Height))
        Return B
    End Function

    ''' <summary>Draws a mask of two levels: danger 4 up to 500 Hz, then 3 up to 1000 Hz.</summary>
    Private Sub DibujarMascara()
        AP.Funcionalidad = AnalisisPreview.EnumFuncionalidad.CrearMascaras
        Clic(PB, X(0), Y(4))
        Mover(PB, X(500), Y(4))
        Clic(PB, X(500), Y(4))
        Mover(PB, X(500), Y(3))
        Clic(PB, X(500), Y(3))
        Mover(PB, X(1000), Y(3))
        Clic(PB, X(1000), Y(3))
        Clic(PB, X(1000), Y(3), MouseButtons.Right)
    End Sub

    <Fact>
    Public Sub MuestraElEspectroYDibujaUnaMascaraNueva()
        ' Autoscaled: the peak of 3 with 10% room rounds up to 5.
        Assert.Equal(5.0F, AP.EjeY.Max)
        ' The title across the top, the X axis labels across the bottom, the plot between them.
        Dim Titulo = Buscar(Of PictureBox)(AP, "PB_Titulo"), EjeX = Buscar(Of PictureBox)(AP, "PB_X")
        Assert.Equal({0, PB.Top, PB.Bottom, AP.Height}, {Titulo.Top, Titulo.Bottom, EjeX.Top, EjeX.Bottom})
        Dim B = Imagen()
        B.Save(IO.Path.Combine(IO.Path.GetTempPath(), "mascara-espectro.png"))
        Assert.True(Contar(B, Color.Blue) > 300)
        Assert.Equal(0, Contar(B, Color.Red))

        DibujarMascara()
        Assert.Equal(1, Creadas)
        Assert.Equal(AnalisisPreview.EnumFuncionalidad.Normal, AP.Funcionalidad)
        Dim M = AP.GetMascaras()
        Assert.Equal(3, M.Frecuencias.Length)
        Assert.InRange(M.Frecuencias(0), 0.0F, 3.0F)
        Assert.InRange(M.Frecuencias(1), 497.0F, 503.0F)
        Assert.InRange(M.Frecuencias(2), 997.0F, 1000.0F)
        Assert.InRange(M.Peligro(0), 3.95F, 4.05F)
        Assert.InRange(M.Peligro(1), 2.95F, 3.05F)
        ' Alarm is read a little below the pointer, so it starts under danger.
        Assert.True(M.Alarma(0) < M.Peligro(0) And M.Alarma(0) > 3, M.Alarma(0).ToString)
        Assert.True(M.Alarma(1) < M.Peligro(1) And M.Alarma(1) > 2, M.Alarma(1).ToString)

        B = Imagen()
        B.Save(IO.Path.Combine(IO.Path.GetTempPath(), "mascara-dibujada.png"))
        Assert.True(Contar(B, Color.Red) > 300)
        Assert.True(Contar(B, Color.Peru) > 300)
    End Sub

    <Fact>
    Public Sub EditaNivelesYFrecuenciasArrastrandoYCancelaConElBotonDerecho()
        DibujarMascara()
        AP.Funcionalidad = AnalisisPreview.EnumFuncionalidad.ConfigDeMascaras

        ' The first danger level dragged from 4 up to 4.5.
        Mover(PB, X(250), Y(4))
        Presionar(PB, X(250), Y(4))
        Mover(PB, X(250), Y(4.5F))
        Soltar(PB, X(250), Y(4.5F))
        Assert.InRange(AP.GetMascaras().Peligro(0), 4.45F, 4.55F)

        ' The step between the levels dragged from 500 Hz to 600 Hz.
        Mover(PB, X(500), Y(3.7F))
        Presionar(PB, X(500), Y(3.7F))
        Mover(PB, X(600), Y(3.7F))
        Soltar(PB, X(600), Y(3.7F))
        Assert.InRange(AP.GetMascaras().Frecuencias(1), 597.0F, 603.0F)

        ' A right click during a drag puts the level back where it was.
        Dim Antes = AP.GetMascaras().Peligro(1)
        Mover(PB, X(800), Y(3))
        Presionar(PB, X(800), Y(3))
        Mover(PB, X(800), Y(3.5F))
        Assert.InRange(AP.GetMascaras().Peligro(1), 3.45F, 3.55F)
        Presionar(PB, X(800), Y(3.5F), MouseButtons.Right)
        Mover(PB, X(800), Y(3.5F))
        Soltar(PB, X(800), Y(3.5F))
        Assert.Equal(Antes, AP.GetMascaras().Peligro(1))
    End Sub

    <Fact>
    Public Sub EscapeTerminaLaMascaraEnCurso()
        AP.Funcionalidad = AnalisisPreview.EnumFuncionalidad.CrearMascaras
        ' Creating starts from no mask, whatever was shown.
        Assert.Null(AP.GetMascaras())
        Clic(PB, X(100), Y(2))
        Mover(PB, X(700), Y(2))
        Clic(PB, X(700), Y(2))
        Tecla(AP, Keys.Escape)
        Assert.Equal(1, Creadas)
        ' The segment opened by the last click had no width yet and is dropped.
        Dim M = AP.GetMascaras()
        Assert.Equal(2, M.Frecuencias.Length)
        Assert.InRange(M.Frecuencias(1), 697.0F, 703.0F)
        Assert.Single(M.Peligro)
    End Sub

    <Fact>
    Public Sub OtroEspectroMostradoMientrasSeCreaLaMascara_LaCreacionEmpiezaDeNuevo()
        Dim L(400) As Single
        For i = 0 To 400 : L(i) = 0.1F : Next
        L(200) = 3
        AP.Funcionalidad = AnalisisPreview.EnumFuncionalidad.CrearMascaras
        Clic(PB, X(100), Y(2))
        AP.MostrarAnalisis(L, Nothing, 0, 1000)
        Mover(PB, X(700), Y(2))
        Assert.Null(AP.GetMascaras())
        ' The next click starts a new mask.
        Clic(PB, X(200), Y(2))
        Mover(PB, X(600), Y(2))
        Clic(PB, X(600), Y(2))
        Tecla(AP, Keys.Escape)
        Dim M = AP.GetMascaras()
        Assert.Equal(2, M.Frecuencias.Length)
        Assert.InRange(M.Frecuencias(0), 197.0F, 203.0F)
        Assert.InRange(M.Frecuencias(1), 597.0F, 603.0F)
    End Sub

    <Fact>
    Public Sub EscalaLogaritmica_ConUnPicoDeCienMillones()
        Dim L(400) As Single
        For i = 0 To 400 : L(i) = 0.1F : Next
        L(100) = 200000000.0F
        AP.EjeY.Logaritmico = True
        AP.MostrarAnalisis(L, Nothing, 0, 1000)
        PB.Refresh()
        ' The top stops at 10^8, the highest decade offered.
        Assert.Equal(100000000.0F, AP.EjeY.Max)
        Assert.True(Contar(Imagen(), Color.Blue) > 300)
    End Sub

    <Fact>
    Public Sub EjeDeMenosDeUnaUnidad_ElPuntoArrastradoFueraDelEjeQuedaDentro()
        Dim L(400) As Single
        For i = 0 To 400 : L(i) = 0.1F : Next
        L(100) = 0.3F
        AP.MostrarAnalisis(L, New ClsMascara({0.2F}, {0.3F}, {100.0F, 900.0F}), 0, 1000)
        PB.Refresh()
        Assert.Equal(0.5F, AP.EjeY.Max)
        AP.Funcionalidad = AnalisisPreview.EnumFuncionalidad.ConfigDeMascaras

        ' The danger level dragged by its first point above the top stays just under the top.
        Mover(PB, X(100), Y(0.3F))
        Presionar(PB, X(100), Y(0.3F))
        Mover(PB, X(100), -20)
        Soltar(PB, X(100), -20)
        Assert.InRange(AP.GetMascaras().Peligro(0), 0.49F, 0.5F)

        ' The alarm level dragged by its first point below the bottom stays just over it.
        Mover(PB, X(100), Y(0.2F))
        Presionar(PB, X(100), Y(0.2F))
        Mover(PB, X(100), PB.Height + 20)
        Soltar(PB, X(100), PB.Height + 20)
        Assert.InRange(AP.GetMascaras().Alarma(0), 0.0F, 0.01F)
    End Sub

End Class
