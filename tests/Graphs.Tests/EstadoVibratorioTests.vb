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
        Puntos.Remove(New ClsPunto)
        Puntos.Remove(P1)
        Puntos.Clear()
        Assert.Equal({"alta", "baja", "vacia"}, Avisos.ToArray())
        Assert.Equal(0, Puntos.Count)
    End Sub

End Class
