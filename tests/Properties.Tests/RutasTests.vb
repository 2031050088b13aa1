''' <summary>The route dialog, as 024's route tree opens it to create a route in a folder and to edit one.</summary>
<Collection("Planta")>
Public Class RutasTests

    <Fact>
    Public Sub CrearRuta_EditarlaYSinNombreNoSeGuarda()
        Dim C = NuevaCarpeta("Rutas norte")
        Dim Proxima As New Date(2025, 6, 2)
        ' Nothing as the third argument opens the dialog to create a route in folder C. Further
        ' down, False opens a saved route for editing and True opens it read-only.
        Dim F As New FormRuta(C.IdCarpeta, "Rutas norte", Nothing)
        ' The steps run in order on the forms that open. The first accepts an empty name,
        ' Responder closes the warning with OK, and the next step finds the same dialog still open
        ' and fills it in.
        Dim P As New Pantalla(
            Sub(Frm)
                Assert.Equal("Nueva ruta", Parte(Of TextBox)(Frm, "TB_Nombre").Text)
                Parte(Of TextBox)(Frm, "TB_Nombre").Text = ""
                Clic(Frm, "B_Aceptar")
            End Sub,
            Responder(DialogResult.OK),
            Sub(Frm)
                Parte(Of TextBox)(Frm, "TB_Nombre").Text = "Ruta semanal"
                Parte(Of Object)(Frm, "NB_Periodo").Value = 7
                Parte(Of DateTimePicker)(Frm, "DTP_ProximaInspeccion").Value = Proxima
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))
        Assert.Equal({"Ingrese un nombre para la ruta."}, P.Mensajes)

        Dim R As Ruta = RutaService.GetRutasDeCarpeta(C.IdCarpeta).Cast(Of Ruta)().Single()
        Assert.Equal("Ruta semanal", R.Nombre)
        Assert.Equal(7S, R.Periodo)
        ' Only the date part is compared, so a time of day kept in ProximaInspeccion does not
        ' affect the check.
        Assert.Equal(Proxima, R.ProximaInspeccion.Date)

        ' The route is read again from the service so the dialog edits the saved values.
        Dim Edicion As New FormRuta(RutaService.GetRuta(R.IdRuta), "Rutas norte", False)
        P = New Pantalla(
            Sub(Frm)
                Parte(Of Object)(Frm, "NB_Periodo").Value = 14
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, P.Correr(Function() Edicion.ShowDialog()))
        Assert.Equal(14S, RutaService.GetRuta(R.IdRuta).Periodo)

        Dim Lectura As New FormRuta(RutaService.GetRuta(R.IdRuta), "Rutas norte", True)
        P = New Pantalla(
            Sub(Frm)
                Assert.False(Parte(Of TextBox)(Frm, "TB_Nombre").Enabled)
                Assert.False(Parte(Of Button)(Frm, "B_Aceptar").Visible)
                Clic(Frm, "B_Cancelar")
            End Sub)
        Assert.Equal(DialogResult.Cancel, P.Correr(Function() Lectura.ShowDialog()))
    End Sub

End Class
