Imports System.Drawing.Printing

''' <summary>The third-octave window, on what the analyzers give it.</summary>
<Collection("Planta")>
Public Class TdoTests

    ''' <summary>The bands as the window copies them (Edición, Copiar): centre frequency and value.</summary>
    Public Shared Function Bandas(T As FormTerciosdeOctavas) As Dictionary(Of Double, Double)
        Parte(Of MenuItem)(T, "MI_Copiar").PerformClick()
        Dim Filas = Clipboard.GetDataObject().GetData(DataFormats.Text).ToString().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.StartsWith(T.TituloEjeX & vbTab, Filas(0))
        Return Filas.Skip(1).Select(Function(F) F.Split(vbTab(0))).ToDictionary(Function(C) Double.Parse(C(0)), Function(C) Double.Parse(C(1)))
    End Function

    <Fact>
    Public Sub Ventana_DibujaEImprimeLasBandas()
        Dim Vista As PreviewPrintController = Nothing
        Dim T As FormTerciosdeOctavas = Nothing
        Dim Pan As New Pantalla(
            Sub(D)
                Vista = VistaPrevia(Parte(Of PrintDocument)(T, "PrintDocument"))
                D.DialogResult = DialogResult.OK
            End Sub)
        Pan.Correr(
            Sub()
                Dim F As New FormAnlEspectral(New Maquinaria("Bomba").Espectro1, False)
                F.Show()
                Menu(F, "MI_TerciosDeOctava")
                T = CType(F.OwnedForms.Single(), FormTerciosdeOctavas)
                Assert.Equal("Velocidad [mm/s]", T.TituloEjeY)
                ' The picture (Edición, Exportar) is the chart at the window's size, written to TdO.gif: the bar in blue.
                Parte(Of MenuItem)(T, "MI_Exportar").PerformClick()
                Using Imagen = New Bitmap("TdO.gif")
                    Assert.Equal(T.ClientSize, Imagen.Size)
                    Assert.True(Azules(Imagen) > 100)
                End Using
                Parte(Of MenuItem)(T, "MI_Imprimir").PerformClick()
            End Sub)
        Dim Hoja = CType(Vista.GetPreviewPageInfo().Single().Image, Bitmap)
        Assert.True(Azules(Hoja) > 100)
    End Sub

    ''' <summary>Pixels of the chart's bar colour (blue well above red), every other row and column.</summary>
    Private Shared Function Azules(B As Bitmap) As Integer
        Dim N As Integer
        For X As Integer = 0 To B.Width - 1 Step 2
            For Y As Integer = 0 To B.Height - 1 Step 2
                Dim C = B.GetPixel(X, Y)
                If CInt(C.B) > C.R + 60 Then N += 1
            Next
        Next
        Return N
    End Function

End Class
