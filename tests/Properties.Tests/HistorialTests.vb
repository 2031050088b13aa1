Imports Dalnolix.MAINTraq.Fallas.Entity
Imports Dalnolix.MAINTraq.Fallas.Service

''' <summary>Diagnoses and maintenance of a machine, with their attachments, as 017 opens them
''' (MaquinaPresentacion.Diagnosticar / NuevoMantenimiento, Diagnostico/MantenimientoPresentacion.ShowProperty).</summary>
<Collection("Planta")>
Public Class HistorialTests

    ''' <summary>
    ''' Writes the text to a file named relative to the current directory and returns its absolute
    ''' path, since the file-chooser step needs a full path. File.WriteAllText overwrites an
    ''' existing file of that name, so a rerun starts from the same content.
    ''' </summary>
    Private Shared Function Adjunto(Nombre As String, Texto As String) As String
        Dim Ruta As String = Path.GetFullPath(Nombre)
        File.WriteAllText(Ruta, Texto)
        Return Ruta
    End Function

    ''' <summary>The folder of a record's attachments, as 017 names it when it deletes one.</summary>
    Private Shared Function Carpeta(Cajon As String, Id As Integer) As String
        ' C is the platform's separator turned into a string, so the path has the same shape on
        ' any system. Example: Cajon "Diagnosticos" and Id 7 give the selected database's Path,
        ' then "/Diagnosticos/7" on Unix-like systems.
        Dim C As String = Path.DirectorySeparatorChar
        Return DataBaseService.GetDataBaseSeleccionada.Path & C & Cajon & C & Id.ToString
    End Function

    ''' <summary>
    ''' The fault code "DES" must exist in the fault database before the dialog opens, because the
    ''' dialog fills its fault combo from there.
    ''' </summary>
    <Fact>
    Public Sub Diagnosticar_ConFallaPrioridadObservacionYAdjunto_YEditarlo()
        Dim Msg As Object = Nothing
        ' Assert.True stops the test at once if the fault database cannot be selected, before any
        ' insert is tried.
        Assert.True(FallasDBService.SelectDataBase(Msg))
        ' The insert happens only when the code is missing, because the Planta fixture is shared
        ' by every test class in the collection and may already hold it.
        If Not FallasService.GetFallas().Cast(Of Falla)().Any(Function(X) X.Codigo = "DES") Then
            FallasService.Insert(New Falla With {.Codigo = "DES", .Falla = "Desbalanceo"})
        End If
        FallasDBService.CloseDataBase()
        Dim M = Planta.NuevaMaquina("Ventilador diagnost.")
        Dim Informe = Adjunto("informe.txt", "1X alto")
        Dim F As New FormDiagnostico(M.IdMaquina, " ")
        ' The steps run in the order the windows come up: fill the diagnosis and open the attach
        ' menu, answer the file chooser with Informe, then accept.
        Dim P As New Pantalla(
            Sub(Frm)
                Parte(Of TextBox)(Frm, "TB_Observación").Text = "Vibración alta a 1X"
                Dim Fallas = Parte(Of ComboBox)(Frm, "CB_Fallas")
                ' The combo holds Falla objects rather than strings, so the matching item is taken
                ' from its own Items; Single fails if "DES" is missing or appears twice.
                Fallas.SelectedItem = Fallas.Items.Cast(Of Falla)().Single(Function(X) X.Codigo = "DES")
                ElegirEnLista(Frm, "CB_Prioridad", "Alta")
                Parte(Of MenuItem)(Parte(Of Control)(Frm, "Archivero"), "CM_Adjuntar").PerformClick()
            End Sub,
            ElegirArchivo(Informe),
            Sub(Frm) Clic(Frm, "B_Aceptar"))
        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))

        ' Single holds because each test makes a fresh machine, so diagnoses from other tests
        ' never show up here.
        Dim D As Diagnostico = DiagnosticoService.GetDiagnosticosDeMaquina(M.IdMaquina).Cast(Of Diagnostico)().Single()
        Assert.Equal(F.Diagnostico.IdDiagnostico, D.IdDiagnostico)
        ' Tipo is never set by the test, so this checks what the dialog itself assigns to a new
        ' diagnosis.
        Assert.Equal(Enu.DiagnosticoDeMaquina.Observada, D.Tipo)
        Assert.Equal("DES", D.Falla)
        Assert.Equal(Enu.Prioridad.Alta, D.Prioridad)
        Assert.Equal("Vibración alta a 1X", D.Observacion)
        ' Reading the content back proves the attachment was copied into the record's folder under
        ' the database path, not just linked from where it was picked.
        Assert.Equal("1X alto", File.ReadAllText(Path.Combine(Carpeta("Diagnosticos", D.IdDiagnostico), "informe.txt")))

        Dim Edicion As New FormDiagnostico(DiagnosticoService.GetDiagnostico(D.IdDiagnostico), False)
        P = New Pantalla(
            Sub(Frm)
                ' The attachment list shows the one file added in the first dialog.
                Assert.Equal(1, Parte(Of ListView)(Parte(Of Control)(Frm, "Archivero"), "Lista").Items.Count)
                Assert.Equal("DES", CType(Parte(Of ComboBox)(Frm, "CB_Fallas").SelectedItem, Falla).Codigo)
                ElegirEnLista(Frm, "CB_Prioridad", "Baja")
                Parte(Of CheckBox)(Frm, "CB_ObservaciónCumplida").Checked = True
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, P.Correr(Function() Edicion.ShowDialog()))
        ' The record is read again from the service, so the asserts below check what was stored
        ' and not the form's object.
        D = DiagnosticoService.GetDiagnostico(D.IdDiagnostico)
        Assert.Equal(Enu.Prioridad.Baja, D.Prioridad)
        Assert.True(D.ObservacionCumplida)
    End Sub

    <Fact>
    Public Sub Diagnostico_SinObservacionNoSeGuarda_ElDeMaquinaParadaYSoloLecturaNoSeEditan()
        Dim M = Planta.NuevaMaquina("Prensa")
        Dim F As New FormDiagnostico(M.IdMaquina, " ")
        ' Accepting with an empty observation brings up a message, answered OK; the dialog stays
        ' open, so Cancel is what closes it.
        Dim P As New Pantalla(Sub(Frm) Clic(Frm, "B_Aceptar"), Responder(DialogResult.OK), Sub(Frm) Clic(Frm, "B_Cancelar"))
        Assert.Equal(DialogResult.Cancel, P.Correr(Function() F.ShowDialog()))
        ' P.Mensajes holds exactly one text, so no other message came up on the refused accept.
        Assert.Equal({"Ingrese la observación del diagnóstico."}, P.Mensajes)
        ' The refused accept stored nothing for the machine.
        Assert.Empty(DiagnosticoService.GetDiagnosticosDeMaquina(M.IdMaquina))

        ' Diagnosticar stores a stopped machine without a dialog; opening it shows the fixed text, read-only.
        Dim Parada As New Diagnostico With {.Fecha = Now, .Maquina = M.IdMaquina, .Responsable = " ", .Tipo = Enu.DiagnosticoDeMaquina.Parada,
            .Falla = "", .Observacion = ""}
        ' The insert fills Parada.IdDiagnostico, which the loop uses to reload the record.
        DiagnosticoService.InsertDiagnostico(Parada)
        ' A stopped-machine diagnosis opens with the same locked view whether or not read-only is
        ' asked for.
        For Each SoloLectura In {False, True}
            Dim Abierto As New FormDiagnostico(DiagnosticoService.GetDiagnostico(Parada.IdDiagnostico), SoloLectura)
            P = New Pantalla(
                Sub(Frm)
                    ' The stored observation is empty, yet the dialog shows this fixed text.
                    Assert.Equal("Máquina parada", Parte(Of TextBox)(Frm, "TB_Observación").Text)
                    Assert.True(Parte(Of TextBox)(Frm, "TB_Observación").ReadOnly)
                    Assert.False(Parte(Of Button)(Frm, "B_Aceptar").Visible)
                    Assert.Equal("Cerrar", Parte(Of Button)(Frm, "B_Cancelar").Text)
                    Clic(Frm, "B_Cancelar")
                End Sub)
            Assert.Equal(DialogResult.Cancel, P.Correr(Function() Abierto.ShowDialog()))
        Next
    End Sub

    <Fact>
    Public Sub RegistrarMantenimientoConAdjunto_EditarloYSinTituloNoSeGuarda()
        Dim M = Planta.NuevaMaquina("Bomba mantenida")
        Dim Orden = Adjunto("orden.txt", "Cambio de rodamientos")
        Dim F As New FormMantenimiento(M.IdMaquina, "")
        ' Accepting with no title first raises a message answered OK; then the fields are filled,
        ' a file attached, and accept tried again.
        Dim P As New Pantalla(
            Sub(Frm) Clic(Frm, "B_Aceptar"),
            Responder(DialogResult.OK),
            Sub(Frm)
                Parte(Of TextBox)(Frm, "TB_Titulo").Text = "Cambio de rodamientos"
                Parte(Of TextBox)(Frm, "TB_Descripcion").Text = "Lado acople y libre"
                Parte(Of DateTimePicker)(Frm, "DTP_Fecha").Value = New Date(2024, 3, 5)
                Parte(Of MenuItem)(Parte(Of Control)(Frm, "Archivero"), "CM_Adjuntar").PerformClick()
            End Sub,
            ElegirArchivo(Orden),
            Sub(Frm) Clic(Frm, "B_Aceptar"))
        Assert.Equal(DialogResult.OK, P.Correr(Function() F.ShowDialog()))
        ' Only the empty-title message came up, so the second accept passed validation.
        Assert.Equal({"Ingrese un título para el mantenimiento."}, P.Mensajes)

        Dim Mant As Mantenimiento = MantenimientoService.GetMantenimientosDeMaquina(M.IdMaquina).Cast(Of Mantenimiento)().Single()
        Assert.Equal("Cambio de rodamientos", Mant.Titulo)
        Assert.Equal("Lado acople y libre", Mant.Descripcion)
        ' Only the date part is compared, since the stored Fecha may carry a time of day.
        Assert.Equal(New Date(2024, 3, 5), Mant.Fecha.Date)
        ' Maintenance attachments go under their own "Mantenimientos" folder, named by the
        ' record's id.
        Assert.True(File.Exists(Path.Combine(Carpeta("Mantenimientos", Mant.IdMantenimiento), "orden.txt")))

        Dim Edicion As New FormMantenimiento(MantenimientoService.GetMantenimiento(Mant.IdMantenimiento), False)
        P = New Pantalla(
            Sub(Frm)
                Assert.Equal(1, Parte(Of ListView)(Parte(Of Control)(Frm, "Archivero"), "Lista").Items.Count)
                Parte(Of TextBox)(Frm, "TB_Titulo").Text = "Rodamientos 6205"
                Clic(Frm, "B_Aceptar")
            End Sub)
        Assert.Equal(DialogResult.OK, P.Correr(Function() Edicion.ShowDialog()))
        Assert.Equal("Rodamientos 6205", MantenimientoService.GetMantenimiento(Mant.IdMantenimiento).Titulo)

        ' True opens the record read-only: the title is locked and only Cancel closes the dialog.
        Dim Lectura As New FormMantenimiento(MantenimientoService.GetMantenimiento(Mant.IdMantenimiento), True)
        P = New Pantalla(
            Sub(Frm)
                Assert.True(Parte(Of TextBox)(Frm, "TB_Titulo").ReadOnly)
                Assert.False(Parte(Of Button)(Frm, "B_Aceptar").Visible)
                Clic(Frm, "B_Cancelar")
            End Sub)
        Assert.Equal(DialogResult.Cancel, P.Correr(Function() Lectura.ShowDialog()))
    End Sub

End Class
