Imports Dalnolix.MAINTraq.Fallas.Entity
Imports Dalnolix.MAINTraq.Fallas.Service

<Collection("BaseDeFallas")>
Public Class FallasTests

    Private Shared Function NuevaFalla(ByVal Codigo As String, ByVal Texto As String) As Falla
        Return New Falla With {.Codigo = Codigo, .Falla = Texto}
    End Function

    Private Shared Function Codigos() As List(Of String)
        Dim Lista As New List(Of String)
        For Each F As Falla In FallasService.GetFallas()
            Lista.Add(F.Codigo & "=" & F.Falla)
        Next
        Return Lista
    End Function

    <Fact>
    Public Sub DefinirFalla_SeGuardaYApareceEnLaLista()
        Assert.True(FallasService.Insert(NuevaFalla("DES1", "Desbalanceo, ángulo 'fijo'")))

        Assert.Equal("Desbalanceo, ángulo 'fijo'", FallasService.GetFalla("DES1").Falla)
        Assert.Contains("DES1=Desbalanceo, ángulo 'fijo'", Codigos())
    End Sub

    <Fact>
    Public Sub ModificarFalla_CambiaSuTexto()
        FallasService.Insert(NuevaFalla("HOL", "Holgura"))

        Assert.True(FallasService.Update(NuevaFalla("HOL", "Holgura mecánica")))

        Assert.Equal("Holgura mecánica", FallasService.GetFalla("HOL").Falla)
        Assert.False(FallasService.Update(NuevaFalla("NOHAY", "Sin fila")))
    End Sub

    <Fact>
    Public Sub EliminarFalla_LaQuitaUnaSolaVez()
        FallasService.Insert(NuevaFalla("ROD", "Rodamiento dañado"))

        Assert.True(FallasService.Delete("ROD"))

        Assert.DoesNotContain("ROD=Rodamiento dañado", Codigos())
        Assert.Null(FallasService.GetFalla("ROD").Falla)
        Assert.False(FallasService.Delete("ROD"))
    End Sub

    <Fact>
    Public Sub CodigoRepetido_SeRechazaSinTocarLaPrimera()
        FallasService.Insert(NuevaFalla("ALI", "Desalineación"))

        Dim Ex As Exception = Assert.Throws(Of Exception)(Function() FallasService.Insert(NuevaFalla("ali", "Otra")))

        Assert.Contains("mismo código", Ex.Message)
        Assert.Equal("Desalineación", FallasService.GetFalla("ALI").Falla)
    End Sub

    <Fact>
    Public Sub FallaInvalida_SeRechazaConTodosLosMotivosYNoSeGuarda()
        Dim Ex As Exception = Assert.Throws(Of Exception)(Function() FallasService.Insert(NuevaFalla("", New String("x"c, 101))))
        Assert.Contains("mayor a 100", Ex.Message)
        Assert.Contains("sin código", Ex.Message)

        Ex = Assert.Throws(Of Exception)(Function() FallasService.Insert(NuevaFalla("LARGO6", "")))
        Assert.Contains("mayor a 5", Ex.Message)
        Assert.Contains("sin texto", Ex.Message)

        Assert.DoesNotContain(Codigos(), Function(C) C.StartsWith("LARGO6"))
    End Sub

End Class
