Imports System.Drawing.Printing

''' <summary>
''' The query window (010) as the main window's toolbar opens it, driven through its menus and the
''' dialogs they open, on the database of BaseDeConsultas.
''' </summary>
<Collection("Consultas")>
Public Class ConsultasTests

    ''' <summary>
    ''' xUnit passes in the collection's shared BaseDeConsultas, so the fixture builds the database
    ''' once for the Consultas collection. Nothing of it is kept, because the tests only read its
    ''' rows.
    ''' </summary>
    Public Sub New(Base As BaseDeConsultas)
    End Sub

    ''' <summary>
    ''' The expected names come from the BaseDeConsultas rows. Bomba at 7 mm/s and Compresor at 12
    ''' both pass the alarm limit of 5, Ventilador at 1 does not, and Motor nuevo was never
    ''' measured. Bomba, measured 3 days ago, is the one in the last week, and Compresor, measured
    ''' 60 days ago, is the one missed this month.
    ''' </summary>
    <Theory>
    <InlineData("MI_MaquinasEnAlarma", "Bomba,Compresor")>
    <InlineData("MI_MaquinasSinDiag", "Motor nuevo")>
    <InlineData("MI_MaquinasConObs", "Bomba")>
    <InlineData("MI_MaquinasParadas", "Compresor")>
    <InlineData("MI_MaquinasMedidasUltSem", "Bomba")>
    <InlineData("MI_MaquinasNoMedidasMes", "Compresor")>
    <InlineData("MI_NuncaMedidas", "Motor nuevo")>
    Public Sub Maquinas_CadaConsultaListaLasQueCorresponden(Item As String, Esperadas As String)
        Dim F = NuevaConsulta()
        Try
            Menu(F, Item)
            ' Assert.Equal compares the sequences element by element, so the expected names are
            ' given in the order the list shows them.
            Assert.Equal(Esperadas.Split(","c), Maquinas(F))
        Finally
            ' The window is shown without blocking, so it is closed here even when an assertion
            ' fails.
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MaquinaPersonalizada_PorEstadoYDiagnostico_RechazaUnRangoDeFechasVacio()
        Dim F = NuevaConsulta()
        ' Cerrada is set by the dialog's FormClosing handler. CerradaTrasElAviso keeps its value
        ' as it was just after the rejected accept.
        Dim Cerrada, CerradaTrasElAviso As Boolean
        Try
            ' The first handler drives the filter dialog when it opens. The second answers the
            ' warning that the first accept raises.
            Using M As New Modales(Sub(D)
                                       AddHandler D.FormClosing, Sub() Cerrada = True
                                       Parte(Of CheckBox)(D, "CB_PorFecha").Checked = True
                                       ' Equal start and end dates make an empty range, which the
                                       ' dialog rejects with the message checked below.
                                       Parte(Of DateTimePicker)(D, "DTP_Hasta").Value = Parte(Of DateTimePicker)(D, "DTP_Desde").Value
                                       Clic(D, "B_Aceptar")
                                       CerradaTrasElAviso = Cerrada
                                       ' With the date filter off, diagnosis En observación leaves
                                       ' only Bomba, whose diagnosis is an observation.
                                       ' Compresor's diagnosis is Parada, and Ventilador's latest
                                       ' is Normal.
                                       Parte(Of CheckBox)(D, "CB_PorFecha").Checked = False
                                       Parte(Of CheckBox)(D, "CB_Estado").Checked = True
                                       ElegirEnLista(D, "ComboEstado", "Alarma")
                                       Parte(Of CheckBox)(D, "CB_Diagnostico").Checked = True
                                       ElegirEnLista(D, "ComboDiagnostico", "En observación")
                                       Clic(D, "B_Aceptar")
                                   End Sub, Sub(Aviso) Aviso.DialogResult = DialogResult.OK)
                Menu(F, "MI_MaquinasPersonalizada")
                Assert.Equal({"La fecha final debe ser posterior a la fecha inicial."}, M.Mensajes)
            End Using
            ' The rejected accept left the dialog open, which is why its filters could be changed
            ' and accepted a second time.
            Assert.False(CerradaTrasElAviso)
            Assert.Equal({"Bomba"}, Maquinas(F))
            Assert.Equal("Máquinas en estado alarma, en observación", Estado(F))
        Finally
            F.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Filas gives the machine and the third cell. That cell shows the observation, or the
    ''' diagnosis type where the observation is empty, as the Parada and Normal rows show. For the
    ''' last week, Bomba's diagnosis of 2 days ago and Ventilador's of 5 days ago qualify, but not
    ''' Ventilador's of 20 days ago.
    ''' </summary>
    <Theory>
    <InlineData("MI_DiagSinCumplir", "Bomba|Cambiar rodamiento")>
    <InlineData("MI_DiagUltSem", "Bomba|Cambiar rodamiento,Ventilador|Normal")>
    <InlineData("MI_DiagDeMaqObs", "Bomba|Cambiar rodamiento,Ventilador|Ajustar correa")>
    <InlineData("MI_AltaPrioridad", "Bomba|Cambiar rodamiento")>
    <InlineData("MI_MediaPrioridad", "")>
    <InlineData("MI_BajaPrioridad", "Ventilador|Ajustar correa")>
    <InlineData("MI_SinPrioridad", "Compresor|Parada,Ventilador|Normal")>
    Public Sub Diagnosticos_CadaConsultaListaLosQueCorresponden(Item As String, Esperados As String)
        Dim F = NuevaConsulta()
        Try
            Menu(F, Item)
            ' An empty string would split into one empty element, so "no expected rows" is written
            ' as an empty array.
            Assert.Equal(If(Esperados = "", {}, Esperados.Split(","c)), Filas(F))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Diagnosticos_PorMaquinaYPorFalla_ConElTextoYLaFallaElegidos()
        Dim F = NuevaConsulta()
        Try
            ' Lowercase bom* still finds Bomba, and no other machine.
            Using New Modales(Sub(D) Escribir(D, "bom*"))
                Menu(F, "MI_DiagDeMaq")
            End Using
            Assert.Equal({"Bomba|Cambiar rodamiento"}, Filas(F))
            ' The fault column shows the fault's name from the faults database.
            Assert.Equal("Desbalanceo", Parte(Of ListView)(F, "LV_Diagnosticos").Items(0).SubItems(5).Text)

            Using New Modales(Sub(D)
                                  Dim Combo = Parte(Of ComboBox)(D, "CB_Fallas")
                                  ' The combo holds Falla entities from the faults database. ROD
                                  ' is used only by Ventilador's diagnosis of 20 days ago.
                                  Combo.SelectedItem = Combo.Items.Cast(Of Dalnolix.MAINTraq.Fallas.Entity.Falla).First(Function(X) X.Codigo = "ROD")
                                  Clic(D, "B_Aceptar")
                              End Sub)
                Menu(F, "MI_DiagDeFalla")
            End Using
            Assert.Equal({"Ventilador|Ajustar correa"}, Filas(F))
            ' The status text names the chosen fault within a longer sentence, so only its
            ' presence is checked.
            Assert.Contains("Rodamiento dañado", Estado(F))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DiagnosticoPersonalizado_ObservacionesCumplidasPorPrioridad_RechazaUnRangoDeFechasVacio()
        Dim F = NuevaConsulta()
        Dim Cerrada, CerradaTrasElAviso As Boolean
        Try
            Using M As New Modales(Sub(D)
                                       AddHandler D.FormClosing, Sub() Cerrada = True
                                       ' Fin keeps the end date the dialog offers, so it can be
                                       ' restored after the rejected accept.
                                       Dim Hasta = Parte(Of DateTimePicker)(D, "DTP_Hasta"), Fin = Hasta.Value
                                       Hasta.Value = Parte(Of DateTimePicker)(D, "DTP_Desde").Value
                                       Clic(D, "B_Aceptar")
                                       CerradaTrasElAviso = Cerrada
                                       Hasta.Value = Fin
                                       Parte(Of CheckBox)(D, "CB_Diagnostico").Checked = True
                                       ' The observation is the one that offers the fulfilled and priority filters.
                                       ElegirEnLista(D, "ComboDiagnostico", "En observación")
                                       ' Fulfilled with low priority leaves Ventilador's
                                       ' observation of 20 days ago, inside the offered month.
                                       ' Bomba's observation is unfulfilled and high.
                                       Parte(Of CheckBox)(D, "CB_PorObsCumplida").Checked = True
                                       Parte(Of CheckBox)(D, "CB_ObsCumplida").Checked = True
                                       Parte(Of CheckBox)(D, "CB_PorPrioridad").Checked = True
                                       ElegirEnLista(D, "ComboPrioridad", "Baja")
                                       Clic(D, "B_Aceptar")
                                   End Sub, Sub(Aviso) Aviso.DialogResult = DialogResult.OK)
                Menu(F, "MI_DiagPersonalizada")
                Assert.Equal({"La fecha final debe ser posterior a la fecha inicial."}, M.Mensajes)
            End Using
            Assert.False(CerradaTrasElAviso)
            Assert.Equal({"Ventilador|Ajustar correa"}, Filas(F))
            ' The dialog offers the last month, the range of the query.
            Assert.StartsWith("Diagnósticos en observación cumplida, realizados entre el " & Today.AddMonths(-1).ToShortDateString, Estado(F))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Mantenimientos_PorFechasPorMaquinaYPorTexto()
        Dim F = NuevaConsulta()
        Try
            ' The range offered is the last month.
            Using New Modales(Sub(D) Clic(D, "B_Aceptar"))
                ' Over the last month only Bomba's maintenance of 3 days ago qualifies.
                ' Compresor's is 45 days old.
                Menu(F, "MI_MantenimientosFecha")
            End Using
            Assert.Equal({"Bomba|Cambio de rodamiento"}, Filas(F))
            ' The lowercase text still finds Compresor.
            Using New Modales(Sub(D) Escribir(D, "compresor"))
                Menu(F, "MI_MantenimientosMaquina")
            End Using
            Assert.Equal({"Compresor|Alineación"}, Filas(F))
            ' acople appears only in Bomba's description, not in any title, so this search reaches
            ' descriptions.
            Using New Modales(Sub(D) Escribir(D, "acople"))
                Menu(F, "MI_MantenimientosBuscar")
            End Using
            Assert.Equal({"Bomba|Cambio de rodamiento"}, Filas(F))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Detalles_DeMaquinaDiagnosticoYMantenimiento()
        Dim F = NuevaConsulta()
        Try
            ' The first row is Bomba: folder Norte, state Alarma from its 7 mm/s reading, and its
            ' observation diagnosis.
            Menu(F, "MI_MaquinasConObs")
            Assert.Equal({"Norte", "Bomba", "Alarma", "En observación"}, Detalle(F, Function(D) _
                {Texto(D, "L_Path"), Texto(D, "L_NombreDeMaquina"), Texto(D, "L_Estado"), Texto(D, "L_Diagnostico")}))

            Menu(F, "MI_DiagSinCumplir")
            ' Desbalanceo is the name of fault DES, and the unchecked fulfilled box reads as
            ' False.
            Assert.Equal({"Cambiar rodamiento", "Desbalanceo", "Alta", "False"}, Detalle(F, Function(D) _
                {Texto(D, "L_Observacion"), Texto(D, "L_NombreFalla"), Texto(D, "L_PrioridadDelDiag"), _
                 Parte(Of CheckBox)(D, "CB_ObservacionCumplida").Checked.ToString()}))

            Using New Modales(Sub(D) Escribir(D, "acople"))
                Menu(F, "MI_MantenimientosBuscar")
            End Using
            Assert.Equal({"Bomba", "Cambio de rodamiento", "Lado acople, con grasa nueva"}, Detalle(F, Function(D) _
                {Texto(D, "L_NombreDeMaquina"), Texto(D, "L_Mantenimiento"), Texto(D, "TB_Descripcion")}))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Imprimir_LaListaConEncabezadoYPieConLaLicencia()
        ' Both are set inside the handlers and read after Mostrar returns.
        Dim Vista As PreviewPrintController = Nothing
        Dim Consulta As Form = Nothing
        ' Mostrar opens the query window as a modal form here, so the first handler receives it,
        ' runs the alarm query and prints. The second handler runs on the dialog that printing
        ' opens, renders the document into a preview controller and accepts.
        Using New Modales(Sub(D)
                              Consulta = D
                              Menu(D, "MI_MaquinasEnAlarma")
                              Clic(D, "B_Imprimir")
                          End Sub,
                          Sub(Dialogo)
                              Vista = VistaPrevia(Parte(Of PrintDocument)(Consulta, "PDocument"))
                              Dialogo.DialogResult = DialogResult.OK
                          End Sub)
            Dalnolix.MAINTraq.Consultas.Mostrar("AAA")
        End Using
        ' Printing also closes the window.
        Assert.False(Consulta.Visible)
        ' The two rows fit on one page, so exactly one preview page exists.
        Dim Hoja = CType(Vista.GetPreviewPageInfo().Single().Image, Bitmap)
        ' Margins 100 left, 60 elsewhere on 827 x 1169: the header at the top of the margins, the
        ' footer 20 high ending 20 above the bottom one, with the date, the licence text centred and
        ' the page number.
        Assert.True(Tinta(Hoja, New Rectangle(100, 60, 667, 30)) > 0, "encabezado")
        ' The bottom margin is at 1169 − 60 = 1109, so the footer ends 20 above it at 1089 and,
        ' being 20 high, starts at 1069. The date is sampled at its left from 1076 to 1089.
        Assert.True(Tinta(Hoja, New Rectangle(100, 1076, 100, 13)) > 0, "fecha")
        ' The content runs from 100 to 767, centred near 433, and 322 plus half of 222 gives that
        ' same centre for the licence text.
        Assert.True(Tinta(Hoja, New Rectangle(322, 1076, 222, 13)) > 0, "licencia")
        ' The page number sits at the right, its box ending at 767, the right margin.
        Assert.True(Tinta(Hoja, New Rectangle(667, 1076, 100, 13)) > 0, "página")
        ' The column titles on their grey band and the two rows, the second one banded.
        Assert.True(Contar(Hoja, Color.FromArgb(200, 200, 200)) > 667 * 10, "títulos")
        Assert.True(Contar(Hoja, Color.FromArgb(224, 224, 224)) > 667 * 10, "filas")
    End Sub

    ''' <summary>Writes in FormTexto and accepts.</summary>
    Private Sub Escribir(D As Form, Texto As String)
        Parte(Of TextBox)(D, "TB_Texto").Text = Texto
        Clic(D, "B_Aceptar")
    End Sub

    Private Function Texto(D As Form, Nombre As String) As String
        ' Labels are trimmed so padding around their text does not affect the comparison.
        Return Parte(Of Control)(D, Nombre).Text.Trim()
    End Function

    ''' <summary>Selects the first row of the list on show, opens its detail from the context menu
    ''' and reads it.</summary>
    Private Function Detalle(F As Form, Leer As Func(Of Form, String())) As String()
        ' MI_Detalle acts on the selected row, so the first one is selected before the menu is
        ' used.
        Lista(F).Items(0).Selected = True
        Dim Textos As String() = Nothing
        Using New Modales(Sub(D)
                              Textos = Leer(D)
                              ' Cancel closes the detail form once it has been read, letting Menu
                              ' return.
                              D.DialogResult = DialogResult.Cancel
                          End Sub)
            Menu(F, "MI_Detalle")
        End Using
        ' Textos stays Nothing if no detail form opened.
        Return Textos
    End Function

End Class
