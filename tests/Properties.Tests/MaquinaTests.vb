''' <summary>The machine dialog, as 017 opens it from a folder (NuevaMaquina) and from a machine (ShowProperty).</summary>
<Collection("Planta")>
Public Class MaquinaTests

    ''' <summary>MaquinaPresentacion.ShowProperty: the dialog on the stored machine, with its stored picture.</summary>
    Private Shared Function Propiedades(IdMaquina As Integer, SoloLectura As Boolean) As FormMaquina
        ' The picture is stored apart from the machine record, so it is loaded and set on the form
        ' after construction, before the dialog is shown.
        Dim F As New FormMaquina(MaquinaService.GetMaquina(IdMaquina), SoloLectura)
        F.Imagen = MaquinaService.GetImagenDeMaquina(IdMaquina)
        Return F
    End Function

    <Fact>
    Public Sub CrearMaquina_ConSusDatosYUnaFrecuenciaCaracteristica()
        Dim C = NuevaCarpeta("Planta de bombeo")
        ' Built from a folder id, the dialog creates a new machine in that folder.
        Dim F As New FormMaquina(C.IdCarpeta)
        Dim P As New Pantalla(
            Sub(Frm)
                Parte(Of TextBox)(Frm, "TB_Nombre").Text = "Bomba 1"
                ElegirEnLista(Frm, "CB_Criticidad", "Alta")
                ElegirEnLista(Frm, "CB_Fundacion", "Flexible")
                ' The control is taken as Object so Value is set by late binding without naming
                ' the control's type.
                Parte(Of Object)(Frm, "NB_Potencia").Value = 75
                Parte(Of Object)(Frm, "NB_RpmNominal").Value = 2950
                Pestaña(Frm, "TC_Maquina", "TP_Frecuencias")
                ' This button opens the frequency dialog, which the next step fills in.
                Clic(Frm, "B_NuevaFrecuencia")
            End Sub,
            Sub(Frec)
                Parte(Of TextBox)(Frec, "TB_Nombre").Text = "Paso de álabes"
                Parte(Of CheckBox)(Frec, "CB_DepRPM").Checked = True
                Parte(Of Object)(Frec, "NB_Valor").Value = 6
                Clic(Frec, "B_Aceptar")
            End Sub,
            Sub(Frm) Clic(Frm, "B_Aceptar"))

        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))

        ' The machine is reloaded by the id the dialog assigned, so the asserts read what was
        ' stored.
        Dim M As Maquina = MaquinaService.GetMaquina(F.Maquina.IdMaquina)
        Assert.Equal("Bomba 1", M.Nombre)
        Assert.Equal(C.IdCarpeta, M.Carpeta)
        Assert.Equal(Enu.Criticidad.Alta, M.Criticidad)
        Assert.Equal(Enu.Fundacion.Flexible, M.Fundacion)
        Assert.Equal(75.0F, M.Potencia)
        Assert.Equal(2950.0F, M.Rpm)
        Dim Frecuencia As Frecuencia = FrecuenciaService.GetFrecuencias(M.IdMaquina).Cast(Of Frecuencia)().Single()
        Assert.Equal("Paso de álabes", Frecuencia.Nombre)
        Assert.True(Frecuencia.RpmDependiente)
        Assert.Equal(6.0F, Frecuencia.Orden)
    End Sub

    <Fact>
    Public Sub EditarMaquina_NombreImagenYBorrarFrecuenciaDesdeSuMenu()
        Dim M = Planta.NuevaMaquina("Ventilador")
        For Each Nombre In {"Paso de álabes", "Engrane"}
            ' Two frequencies are inserted through the service so the list has one row to delete
            ' and one that must remain.
            FrecuenciaService.InsertFrecuencia(New Frecuencia With {.Maquina = M.IdMaquina, .Nombre = Nombre, .Constante = 1200})
        Next
        Dim Foto As String = Path.GetFullPath("ventilador.png")
        ' A 40×20 bitmap with one red pixel at (3, 4) is easy to tell from any default picture;
        ' Using disposes it after saving so the file is not held open.
        Using B As New Bitmap(40, 20)
            B.SetPixel(3, 4, Color.Red)
            B.Save(Foto, Imaging.ImageFormat.Png)
        End Using
        Dim F = Propiedades(M.IdMaquina, False)
        Dim P As New Pantalla(
            Sub(Frm)
                Parte(Of TextBox)(Frm, "TB_Nombre").Text = "Ventilador de tiro"
                Pestaña(Frm, "TC_Maquina", "TP_Imagen")
                Clic(Frm, "B_Examinar")
            End Sub,
            ElegirArchivo(Foto),
            Sub(Frm)
                Pestaña(Frm, "TC_Maquina", "TP_Frecuencias")
                Dim Lista = Parte(Of ListView)(Frm, "LV_Frecuencias")
                Assert.Same(Parte(Of ContextMenu)(Frm, "CM_Frecuencias"), Lista.ContextMenu)
                ' Single fails if the "Engrane" row is missing or doubled; the 4-pixel offset puts
                ' the click inside the row's bounds.
                Dim Item = Lista.Items.Cast(Of ListViewItem)().Single(Function(I) I.Text = "Engrane")
                ' A right click on the row, then the menu's delete.
                Invocar(Frm, "LV_MouseUp", Lista, New MouseEventArgs(MouseButtons.Right, 1, Item.Bounds.X + 4, Item.Bounds.Y + 4, 0))
                Parte(Of MenuItem)(Frm, "MI_EliminarFrec").PerformClick()
                ' Only one row is left after the delete.
                Assert.Equal(1, Lista.Items.Count)
                Clic(Frm, "B_Aceptar")
            End Sub)

        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))

        Assert.Equal("Ventilador de tiro", MaquinaService.GetMaquina(M.IdMaquina).Nombre)
        ' The stored picture is compared by size and by one pixel's ARGB value, because Color
        ' equality also compares whether a color is named, so Color.Red never equals a pixel read
        ' back.
        Using Imagen = CType(MaquinaService.GetImagenDeMaquina(M.IdMaquina), Bitmap)
            Assert.Equal(New Size(40, 20), Imagen.Size)
            Assert.Equal(Color.Red.ToArgb(), Imagen.GetPixel(3, 4).ToArgb())
        End Using
        ' The delete was saved on accept: only "Paso de álabes" remains.
        Assert.Equal({"Paso de álabes"}, FrecuenciaService.GetFrecuencias(M.IdMaquina).Cast(Of Frecuencia)().Select(Function(X) X.Nombre))
    End Sub

    <Fact>
    Public Sub Maquina_SinNombreNoSeGuardaYSoloLecturaNoDejaEditar()
        Dim C = NuevaCarpeta("Sin nombres")
        Dim Nueva As New FormMaquina(C.IdCarpeta)
        ' Accepting with no name raises a message answered OK; the dialog stays open until Cancel.
        Dim P As New Pantalla(
            Sub(Frm) Clic(Frm, "B_Aceptar"),
            Responder(DialogResult.OK),
            Sub(Frm) Clic(Frm, "B_Cancelar"))
        Assert.Equal(DialogResult.Cancel, P.Correr(Function() Nueva.ShowDialog()))
        Assert.Equal({"Ingrese un nombre para la máquina."}, P.Mensajes)
        ' Nothing was stored in the folder after the refused accept.
        Assert.Empty(MaquinaService.GetMaquinasDeCarpeta(C.IdCarpeta))

        Dim M = Planta.NuevaMaquina("Molino")
        ' Read-only opening locks the name, criticality and picture controls, and hides Accept.
        Dim Lectura = Propiedades(M.IdMaquina, True)
        P = New Pantalla(
            Sub(Frm)
                Assert.True(Parte(Of TextBox)(Frm, "TB_Nombre").ReadOnly)
                Assert.False(Parte(Of ComboBox)(Frm, "CB_Criticidad").Enabled)
                Assert.False(Parte(Of Button)(Frm, "B_Examinar").Enabled)
                Assert.False(Parte(Of Button)(Frm, "B_Aceptar").Visible)
                Clic(Frm, "B_Cancelar")
            End Sub)
        Assert.Equal(DialogResult.Cancel, P.Correr(Function() Lectura.ShowDialog()))
    End Sub

End Class
