' Handlers for this form's main menus and its two context menus, working on two viewer controls,
' VisFdo and VisEspectral, shown in panels P_FormaDeOnda and P_Espectro. Each Popup handler runs
' just before its menu opens and sets item Enabled, Checked or Visible from the current panel
' visibility and viewer state. The matching Click handlers then pass the action to Interfase, to a
' viewer, to the form's navigation methods, or to the printing and JPEG export code here. Printing
' is two-phase: Imprimir fills the shared Doc with regions and starts Pd, then Pd_PrintPage asks
' Doc for one page at a time. The file also loads characteristic frequencies into the selected
' spectrum and declares two nested helper types.
#Region " Imports "
Imports System.IO
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
#End Region

Partial Public Class FormAnlSeniales
    Inherits System.Windows.Forms.Form

#Region " Declaraciones "

#End Region

#Region " Interfase con los Viewers "

#Region " Menu Window "

    ''' <summary>
    ''' Runs on every opening of the cursor menu, so items follow the viewers as they are now.
    ''' Checked marks are refreshed only in the enabled branches, so a disabled item keeps whatever
    ''' check it last showed.
    ''' </summary>
    Private Sub MI_Cursores_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Cursores.Popup

        ' Either condition alone disables all three items: no FormaDeOnda is loaded in VisFdo, or
        ' its panel is hidden.
        If VisFdo.FormaDeOnda Is Nothing Or P_FormaDeOnda.Visible = False Then
            MI_CursorPeriodico_FDO.Enabled = False
            MI_CursorPrincipal_FDO.Enabled = False
            MI_CursorSecundario_FDO.Enabled = False
        Else
            MI_CursorPeriodico_FDO.Enabled = True
            MI_CursorPrincipal_FDO.Enabled = True
            MI_CursorSecundario_FDO.Enabled = True

            MI_CursorPeriodico_FDO.Checked = VisFdo.CursorPeriodicoVisible
            MI_CursorPrincipal_FDO.Checked = VisFdo.CursorPrincipalVisible
            MI_CursorSecundario_FDO.Checked = VisFdo.CursorSecundarioVisible
        End If

        ' Same rule for the spectrum items, keyed on EspectroSeleccionado and the visibility of
        ' P_Espectro.
        If VisEspectral.EspectroSeleccionado Is Nothing Or P_Espectro.Visible = False Then
            MI_CursorArmonicas_Esp.Enabled = False
            MI_CursorBL_Esp.Enabled = False
            MI_CursorPrincipal_Esp.Enabled = False
            MI_CursorPicos_Esp.Enabled = False
        Else
            MI_CursorArmonicas_Esp.Enabled = True
            MI_CursorBL_Esp.Enabled = True
            MI_CursorPrincipal_Esp.Enabled = True
            MI_CursorPicos_Esp.Enabled = True

            MI_CursorArmonicas_Esp.Checked = VisEspectral.CursorArmonicasVisible
            MI_CursorBL_Esp.Checked = VisEspectral.CursorBandasVisible
            MI_CursorPrincipal_Esp.Checked = VisEspectral.CursorPrincipalVisible
            MI_CursorPicos_Esp.Checked = VisEspectral.CursorPicosVisible
        End If

    End Sub

    ''' <summary>
    ''' None of the cursor click handlers sets Checked. The mark is rebuilt from the viewer's
    ''' visibility flags the next time MI_Cursores opens.
    ''' </summary>
    Private Sub MI_CursorPrincipal_FDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorPrincipal_FDO.Click
        Interfase.CambiarVisibilidadCursorPrincipalFdo()
    End Sub

    Private Sub MI_CursorSecundario_FDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorSecundario_FDO.Click
        Interfase.CambiarVisibilidadCursorSecundario()
    End Sub

    Private Sub MI_CursorPeriodico_FDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorPeriodico_FDO.Click
        Interfase.CambiarVisibilidadCursorPeriodico()
    End Sub


    Private Sub MI_CursorPrincipal_Esp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorPrincipal_Esp.Click
        Interfase.CambiarVisibilidadCursorPrincipalEspectral()
    End Sub

    Private Sub MI_CursorArmonicas_Esp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorArmonicas_Esp.Click
        Interfase.CambiarVisibilidadCursorArmonicas()
    End Sub

    Private Sub MI_CursorBL_Esp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorBL_Esp.Click
        Interfase.CambiarVisibilidadCursorBandas()
    End Sub

    Private Sub MI_CursorPicos_Esp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorPicos_Esp.Click
        Interfase.CambiarVisibilidadCursorPicos()
    End Sub
#End Region

#Region " Archivo "
    ''' <summary>
    ''' Copy items depend only on panel visibility. Unlike the cursor menu, this does not check
    ''' whether a waveform or spectrum is loaded.
    ''' </summary>
    Private Sub MI_Archivo_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Archivo.Popup

        MI_CopiarCursoresEspectro.Enabled = P_Espectro.Visible
        MI_CopiarEspectro.Enabled = P_Espectro.Visible
        MI_CopiarEspectroCompleto.Enabled = P_Espectro.Visible
        MI_CopiarCursoresFDO.Enabled = P_FormaDeOnda.Visible
        MI_CopiarFDO.Enabled = P_FormaDeOnda.Visible
        MI_CopiarFDO_Completo.Enabled = P_FormaDeOnda.Visible

    End Sub

    Private Sub MI_CopiarFDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CopiarFDO.Click
        ' The only difference from MI_CopiarFDO_Completo is the Boolean argument: False here, True
        ' there. The spectrum pair below follows the same pattern.
        VisFdo.CopiarGraficoJpeg(False)
    End Sub

    Private Sub MI_CopiarFDO_Completo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CopiarFDO_Completo.Click
        VisFdo.CopiarGraficoJpeg(True)
    End Sub

    Private Sub MI_CopiarCursoresFDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CopiarCursoresFDO.Click
        VisFdo.CopiarTablas()
    End Sub

    Private Sub MI_CopiarEspectro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CopiarEspectro.Click
        VisEspectral.CopiarGraficoJpeg(False)
    End Sub

    Private Sub MI_CopiarEspectroCompleto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CopiarEspectroCompleto.Click
        VisEspectral.CopiarGraficoJpeg(True)
    End Sub

    Private Sub MI_CopiarCursoresEspectro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CopiarCursoresEspectro.Click
        VisEspectral.CopiarTablas()
    End Sub

    Private Sub MI_ImprimirFdo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Imprimir.Click
        Imprimir()
    End Sub

    Private Sub MI_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Salir.Click
        Close()
    End Sub

#Region " Impresion "
    ''' <summary>
    ''' Declared WithEvents so that Pd_PrintPage stays attached even though Imprimir assigns a new
    ''' PrintDocument on each call.
    ''' </summary>
    Private WithEvents Pd As Printing.PrintDocument

    ''' <summary>
    ''' Builds a fresh print job from whichever panels are visible and sends it to the printer the
    ''' user picks. Selection, page ranges and print-to-file are turned off, so the whole document
    ''' is always printed.
    ''' </summary>
    Private Sub Imprimir()
        Pd = New Printing.PrintDocument
        Dim Pdlg As New PrintDialog
        With Pdlg
            .Document = Pd
            .AllowSelection = False
            .AllowPrintToFile = False
            .AllowSomePages = False
        End With

        ' Cancelling the dialog leaves Doc and its regions untouched from the last print.
        If Pdlg.ShowDialog <> DialogResult.OK Then Exit Sub


        Pd.PrinterSettings = Pdlg.PrinterSettings
        Pd.DocumentName = MsgService.GetMsg("FORMADEONDA") & " " & _
            AnalisisPresentacion.DescripcionCompletaDelAnalisis(Punto, Variable).ToUpper
        ' Backslashes and slashes in the job name become dashes, so a description such as "A/B"
        ' appears as "A-B".
        Pd.DocumentName = Pd.DocumentName.Replace("\", "-").Replace("/", "-")
        ' PrintDocument margins are in hundredths of an inch, in the order left, right, top,
        ' bottom. That gives one inch on the left and 0.6 inch on the other sides.
        Pd.DefaultPageSettings.Margins = New Printing.Margins(100, 60, 60, 60)
        ' Doc is shared across print jobs, so its old regions must be cleared here or they would
        ' print again.
        Doc.Regiones.Clear()
        Doc.Encabezado = ImpresiondeDocumentos.EncabezadoService.GetEncabezado("MAINTraq", "")

        ' Each visible panel adds a text heading followed by the viewer's own region. The waveform
        ' always comes before the spectrum.
        If P_FormaDeOnda.Visible Then
            Dim reg As New ImpresiondeDocumentos.RegionTexto
            With reg
                .Texto = MsgService.GetMsg("FORMADEONDA") & ": " & _
                AnalisisPresentacion.DescripcionCompletaDelAnalisis(Punto, Variable).ToUpper
                ' The location line is the database name, a backslash, then the machine path for
                ' Punto.
                .Texto &= vbCrLf & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & MaquinaPresentacion.GetPath(Punto.Maquina)
                .DejarEspacio = False
                .DibujarMarco = False
            End With
            Doc.Regiones.Add(reg)
            Doc.Regiones.Add(VisFdo.GetRegionImpresion)
        End If
        If P_Espectro.Visible Then
            Dim reg As New ImpresiondeDocumentos.RegionTexto
            With reg
                .Texto = MsgService.GetMsg("ESPECTRO") & ": " & _
                    AnalisisPresentacion.DescripcionCompletaDelAnalisis(Punto, Variable).ToUpper
                .Texto &= vbCrLf & MsgService.GetMsg("UBICACION") & ": " & CarpetaPresentacion.DataBase & "\" & MaquinaPresentacion.GetPath(Punto.Maquina)
                .DejarEspacio = False
                .DibujarMarco = False
            End With
            Doc.Regiones.Add(reg)
            Doc.Regiones.Add(VisEspectral.GetRegionImpresion)
        End If
        ' Print runs synchronously and raises PrintPage once per page until HasMorePages is False.
        Pd.Print()
    End Sub

    Private Sub Pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pd.PrintPage
        ' Doc has to remember its position between calls. Each call draws the next page inside the
        ' margin bounds and returns whether another page follows.
        e.HasMorePages = Doc.ImprimirProximaPagina(e.Graphics, e.MarginBounds)
    End Sub

#End Region

#End Region

#Region " Navegacion "
    Private Sub MI_Nav_Primera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nav_Primera.Click
        MostrarPrimeroFdO()
    End Sub

    Private Sub MI_Nav_Ant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nav_Ant.Click
        MostrarAnteriorFdO()
    End Sub

    Private Sub MI_Nav_Sig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nav_Sig.Click
        MostrarSiguienteFdO()
    End Sub

    Private Sub MI_Nav_Ultima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nav_Ultima.Click
        MostrarUltimoFdO()
    End Sub

    ''' <summary>
    ''' Jumps to whichever stored record is nearer the date the user enters, using the nearest
    ''' records on each side of it. If neither side has a record, or the dialog is cancelled,
    ''' nothing changes.
    ''' </summary>
    Private Sub MI_Nav_Fecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nav_Fecha.Click
        Dim Frm As New FormAnalisisDeFecha(MsgService.GetMsg("FechaDelEspectro"))
        If Frm.ShowDialog = DialogResult.OK Then
            Dim Fdobajo As FormaDeOnda = AnalisisPresentacion.GetPreviusFormaDeOnda(Anl, Frm.Fecha)
            Dim FdoArriba As FormaDeOnda = AnalisisPresentacion.GetNextFormaDeOnda(Anl, Frm.Fecha)
            If FdoArriba Is Nothing Then 'No Hay Fdo arriba de la Fecha
                If Fdobajo Is Nothing Then
                    Exit Sub
                End If
                ' The instant passed is one second after Fdobajo's date, so it lies just past that
                ' record when looking for the one before it.
                MostrarAnteriorFdO(Fdobajo.Fecha.AddSeconds(1), True)
            ElseIf Fdobajo Is Nothing Then 'No Hay Fdo abajo de la Fecha
                ' Likewise one second before FdoArriba's date when looking forward.
                MostrarSiguienteFdO(FdoArriba.Fecha.AddSeconds(-1), True)
            Else 'la fecha contenida entre 2 espectros
                ' Compares the two distances in ticks, and ties go to the later record. Example:
                ' chosen 10:00, previous 09:00, next 10:30 gives 1 h < 30 min, which is False, so
                ' the later record is shown.
                If Frm.Fecha.Subtract(Fdobajo.Fecha).Ticks < FdoArriba.Fecha.Subtract(Frm.Fecha).Ticks Then
                    MostrarAnteriorFdO(Fdobajo.Fecha.AddSeconds(1), True)
                Else
                    MostrarSiguienteFdO(FdoArriba.Fecha.AddSeconds(-1), True)
                End If
            End If
        End If
    End Sub

    Private Sub MI_Nav_AnteriorPunto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nav_AnteriorPunto.Click
        MostrarPuntoAnterior()
    End Sub

    Private Sub MI_Nav_SigPunto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nav_SigPunto.Click
        MostrarPuntoSiguiente()
    End Sub
#End Region

#Region " Ver "

    ''' <summary>
    ''' Each panel item is enabled only while the other panel is visible. This menu therefore can
    ''' never hide both panels at once. The tree item has no such limit.
    ''' </summary>
    Private Sub MI_Ver_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Ver.Popup
        MI_VerArbol.Checked = TV_Analisis.Visible
        MI_VerEspectro.Checked = P_Espectro.Visible
        MI_VerFormaDeOnda.Checked = P_FormaDeOnda.Visible
        MI_VerFormaDeOnda.Enabled = P_Espectro.Visible
        MI_VerEspectro.Enabled = P_FormaDeOnda.Visible
    End Sub

    Private Sub MI_VerFdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_VerFormaDeOnda.Click
        P_FormaDeOnda.Visible = Not P_FormaDeOnda.Visible
    End Sub

    Private Sub MI_VerEspectro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerEspectro.Click
        P_Espectro.Visible = Not P_Espectro.Visible
    End Sub

    Private Sub MI_VerArbol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerArbol.Click
        TV_Analisis.Visible = Not TV_Analisis.Visible
    End Sub
#End Region

#End Region

#Region " Menu Contextual de Espectro "

#Region " Promedios "
    ''' <summary>
    ''' All six marks are cleared first so that exactly one ends up checked. A Promedios value
    ''' outside 2, 5, 10, 20 and 50, such as 3, shows as MI_Pro1.
    ''' </summary>
    Private Sub CM_EspPromedios_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Promedios.Popup
        MI_Pro1.Checked = False
        MI_Pro2.Checked = False
        MI_Pro5.Checked = False
        MI_Pro10.Checked = False
        MI_Pro20.Checked = False
        MI_Pro50.Checked = False
        Select Case Promedios
            Case 50
                MI_Pro50.Checked = True
            Case 20
                MI_Pro20.Checked = True
            Case 10
                MI_Pro10.Checked = True
            Case 5
                MI_Pro5.Checked = True
            Case 2
                MI_Pro2.Checked = True
            Case Else
                MI_Pro1.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Each Pro item stores one of the six values the popup recognises, then redraws the spectrum
    ''' with it.
    ''' </summary>
    Private Sub MI_Pro1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Pro1.Click
        Promedios = 1
        ActualizarEspectro()
    End Sub

    Private Sub MI_Pro2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Pro2.Click
        Promedios = 2
        ActualizarEspectro()
    End Sub

    Private Sub MI_Pro5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Pro5.Click
        Promedios = 5
        ActualizarEspectro()
    End Sub

    Private Sub MI_Pro10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Pro10.Click
        Promedios = 10
        ActualizarEspectro()
    End Sub

    Private Sub MI_Pro20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Pro20.Click
        Promedios = 20
        ActualizarEspectro()
    End Sub

    Private Sub MI_Pro50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Pro50.Click
        Promedios = 50
        ActualizarEspectro()
    End Sub

#End Region

#End Region

#Region " Menu Contextual del Visualizador "
    ''' <summary>
    ''' The same context menu serves both viewers. SourceControl tells which one was clicked, and if
    ''' it is neither viewer the item visibility stays as it was last set.
    ''' </summary>
    Private Sub CM_Visualizador_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Visualizador.Popup
        Dim conFdo As Boolean = Not VisFdo.FormaDeOnda Is Nothing
        ' The cursor position is in screen coordinates, so it is converted into the source
        ' control's client space before GetMousePlace is called.
        Dim pMouse As Point = CM_Visualizador.SourceControl.PointToClient(System.Windows.Forms.Cursor.Position)

        If CM_Visualizador.SourceControl Is VisFdo Then
            ' Over the Y axis only the scale item is shown. Anywhere else in the plot only the JPG
            ' and copy items are shown.
            Dim IsInEscala As Boolean = VisFdo.GetMousePlace(pMouse.X, pMouse.Y) = GraficadorBase.EMousePlace.EjeY
            MI_CM_GenerarJPG.Visible = conFdo And P_FormaDeOnda.Visible And Not IsInEscala
            MI_CM_Copiar.Visible = conFdo And P_FormaDeOnda.Visible And Not IsInEscala
            MI_CM_Escala.Visible = conFdo And P_FormaDeOnda.Visible And IsInEscala
        ElseIf CM_Visualizador.SourceControl Is VisEspectral Then
            Dim IsInEscala As Boolean = VisEspectral.GetMousePlace(pMouse.X, pMouse.Y) = GraficadorBase.EMousePlace.EjeY
            MI_CM_GenerarJPG.Visible = conFdo And P_Espectro.Visible And Not IsInEscala
            MI_CM_Copiar.Visible = conFdo And P_Espectro.Visible And Not IsInEscala
            MI_CM_Escala.Visible = conFdo And P_Espectro.Visible And IsInEscala
        End If

    End Sub

    ''' <summary>
    ''' Draws the clicked viewer into a bitmap at ImgService's resolution and writes it as a JPEG
    ''' under a "JPG" folder in the selected database's path. The folder is created if it is
    ''' missing. Any exception is reported through MsgService instead of being raised.
    ''' </summary>
    Private Sub MI_CM_GenerarJPG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CM_GenerarJPG.Click
        If CM_Visualizador.SourceControl Is VisFdo Then
            'Genero el JPG del Fdo en el directorio de la Base
            Try
                Dim Res As Size = ImgService.GetResolicion()
                Dim BMP As New Bitmap(Res.Width, Res.Height)
                Dim g As Graphics = Graphics.FromImage(BMP)
                ' The target rectangle is the whole bitmap, so the chart fills the image edge to
                ' edge.
                VisFdo.ImprimirGrafico(g, New RectangleF(0, 0, Res.Width, Res.Height))
                g.Dispose()
                Dim Nombre As String = Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG")
                If Not Directory.Exists(Nombre) Then
                    Directory.CreateDirectory(Nombre)
                End If
                Dim nombreDelArchivo As String = Maquina.Nombre & "@" & _
                    Punto.Nombre & "@" & _
                    AnalisisPresentacion.VariableToString(Variable) & "@FDO@" & _
                    CurrentFdo.Fecha.ToString("yyyyMMdd") & "@" & _
                    CurrentFdo.Fecha.ToString("HHmmss") & ".jpg"

                ' File.Create overwrites an existing file. Exporting the same record and variable
                ' twice replaces the earlier image.
                Nombre = Path.Combine(Nombre, nombreDelArchivo)
                ' Saved through a stream, which takes the database path's "\" separators as the file
                ' system's; the image's own Save(path) does not.
                Using Archivo As IO.Stream = IO.File.Create(Nombre)
                    BMP.Save(Archivo, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
            Catch ex As Exception
                MsgService.ShowMsg("ErrorGenerarJPG")
            End Try
        ElseIf CM_Visualizador.SourceControl Is VisEspectral Then
            'Genero el Jpg del Espectro en el directorio de la Base
            Try
                Dim Res As Size = ImgService.GetResolicion()
                Dim BMP As New Bitmap(Res.Width, Res.Height)
                Dim g As Graphics = Graphics.FromImage(BMP)
                VisEspectral.ImprimirGrafico(g, New RectangleF(0, 0, Res.Width, Res.Height))
                g.Dispose()
                Dim Nombre As String = Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG")
                If Not Directory.Exists(Nombre) Then
                    Directory.CreateDirectory(Nombre)
                End If
                ' The spectrum image uses the "ESP" tag but still takes its timestamp from
                ' CurrentFdo's date.
                Dim nombreDelArchivo As String = Maquina.Nombre & "@" & _
                    Punto.Nombre & "@" & _
                    AnalisisPresentacion.VariableToString(Variable) & "@ESP@" & _
                    CurrentFdo.Fecha.ToString("yyyyMMdd") & "@" & _
                    CurrentFdo.Fecha.ToString("HHmmss") & ".jpg"

                Nombre = Path.Combine(Nombre, nombreDelArchivo)
                ' Saved through a stream, which takes the database path's "\" separators as the file
                ' system's; the image's own Save(path) does not.
                Using Archivo As IO.Stream = IO.File.Create(Nombre)
                    BMP.Save(Archivo, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
            Catch ex As Exception
                MsgService.ShowMsg("ErrorGenerarJPG")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Both viewers are copied with True, the same argument the _Completo items in the Archivo menu
    ''' pass.
    ''' </summary>
    Private Sub MI_CM_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CM_Copiar.Click
        If CM_Visualizador.SourceControl Is VisFdo Then
            VisFdo.CopiarGraficoJpeg(True)
        ElseIf CM_Visualizador.SourceControl Is VisEspectral Then
            VisEspectral.CopiarGraficoJpeg(True)
        End If
    End Sub

    Private Sub MI_CM_Escala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CM_Escala.Click
        If CM_Visualizador.SourceControl Is VisFdo Then
            VisFdo.CambiarEscala()
        ElseIf CM_Visualizador.SourceControl Is VisEspectral Then
            VisEspectral.CambiarEscala()
        End If
    End Sub

    ''' <summary>
    ''' Removes this form from FdoViewers once it is disposed, so the collection no longer holds
    ''' closed forms.
    ''' </summary>
    Private Sub Visualizador_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        FdoViewers.Remove(Me)
    End Sub

#End Region

#Region " Frecuencias Caracteristicas "
    ''' <summary>
    ''' Rebuilds the list of characteristic frequencies on the selected spectrum, which therefore
    ''' must not be Nothing. The list is cleared first, so repeated calls replace the labels rather
    ''' than adding to them. Orden is recorded in OrdenCargado.
    ''' </summary>
    Private Sub CargarFrecCar(ByVal Orden As Integer, Optional ByVal MostrarFc As Boolean = True)
        VisEspectral.BeginUpdate()
        OrdenCargado = Orden
        VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Clear()
        Dim Rod As Rodamientos.Rodamiento = PuntoPresentacion.GetRodamiento(Punto.IdPunto)

        ' Bearing labels are added only when the point has a bearing and the spectrum's Rpm is
        ' above zero.
        If Not (Rod Is Nothing Or VisEspectral.EspectroSeleccionado.Rpm <= 0) Then
            ' Orden sets how many multiples of each bearing frequency are added: four labels per
            ' multiple, none when Orden is 0 or less. Example: Rpm 1800, i = 2, factor 5.4 gives
            ' 2*1800*5.4/60 = 324.
            For i As Integer = 1 To Orden
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New Visualizadores.ClsEtiqueta(i.ToString & "X - BPFI", i * VisEspectral.EspectroSeleccionado.Rpm * Rod.FactorBpfi / 60))
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New Visualizadores.ClsEtiqueta(i.ToString & "X - BPFO", i * VisEspectral.EspectroSeleccionado.Rpm * Rod.FactorBpfo / 60))
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New Visualizadores.ClsEtiqueta(i.ToString & "X - BSF", i * VisEspectral.EspectroSeleccionado.Rpm * Rod.FactorBsf / 60))
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New Visualizadores.ClsEtiqueta(i.ToString & "X - FTF", i * VisEspectral.EspectroSeleccionado.Rpm * Rod.FactorFtf / 60))
            Next
        End If
        For Each fc As Frecuencia In FrecuenciaService.GetFrecuencias(Maquina.IdMaquina)
            ' The machine's own frequencies are added whatever Orden is. An Rpm-dependent one is
            ' Rpm/60 times its own fc.Orden, so 1800 rpm and order 2 give 60. A constant one is
            ' Constante/60, so 3000 gives 50.
            If fc.RpmDependiente Then
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New Visualizadores.ClsEtiqueta(fc.Nombre, VisEspectral.EspectroSeleccionado.Rpm / 60 * fc.Orden))
            Else
                VisEspectral.EspectroSeleccionado.FrecuenciasCaracteristicas.Add(New Visualizadores.ClsEtiqueta(fc.Nombre, fc.Constante / 60))
            End If
        Next
        ' This can only turn the display on. If it is already visible, or MostrarFc is False,
        ' visibility is left as it is.
        If MostrarFc And VisEspectral.FrecuenciasCaracteristicasVisibles = False Then
            Interfase.CambiarVisibilidadFrecuenciasCaracteristicas()
        End If
    End Sub
#End Region

#Region " Clases Auxiliares y propiedades "

    ''' <summary>
    ''' A ClsFdo that also keeps the FormaDeOnda entity and memo it was built from, plus the machine
    ''' and point names. Callers can therefore get back to the stored record from what a viewer
    ''' shows.
    ''' </summary>
    Private Class ClsFdoConEntidad
        Inherits Visualizadores.ClsFdo
        Implements ICloneable

        Private Fdo As FormaDeOnda
        Private FdoMemo As FormaDeOndaMemo
        Private m_Maquina As String
        Private m_Punto As String

        Public Property CurrentFdo() As FormaDeOnda
            Get
                Return Fdo
            End Get
            Set(ByVal value As FormaDeOnda)
                Fdo = value
            End Set
        End Property

        Public Property CurrentFdoMemo() As FormaDeOndaMemo
            Get
                Return FdoMemo
            End Get
            Set(ByVal value As FormaDeOndaMemo)
                FdoMemo = value
            End Set
        End Property


        Public Sub New(ByVal Fdo As FormaDeOnda, ByVal FdoMemo As FormaDeOndaMemo, ByVal anl As Analisis, _
            ByVal NombreDePunto As String, ByVal NombreDeMaquina As String)
            ' The sample interval passed to the base is the reciprocal of the sampling frequency,
            ' so 2560 gives 1/2560 = 0.000390625. Samples come from the memo, and unit and label
            ' come from the analysis variable.
            MyBase.New(FdoMemo.Muestras, AnalisisPresentacion.GetVariableUnit(anl.Variable), AnalisisPresentacion.VariableToString(anl.Variable), 1 / Fdo.FrecuenciaMuestreo)
            Me.Fdo = Fdo
            Me.FdoMemo = FdoMemo
            ' The viewer path reads "Machine - Point", and the name is the record's date in short
            ' form.
            Path = NombreDeMaquina & " - " & NombreDePunto
            Nombre = Fdo.Fecha.ToShortDateString
            DigitosSignificativos = 3
            m_Maquina = NombreDeMaquina
            m_Punto = NombreDePunto
        End Sub

        ''' <summary>
        ''' MemberwiseClone is shallow. The clone shares Fdo, FdoMemo and every other reference
        ''' field with this instance instead of getting copies.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Return MyBase.MemberwiseClone
        End Function
    End Class

    ''' <summary>
    ''' Plain data holder for a waveform viewer's layout: cursor states and times, labels with their
    ''' times, zoom limits, and the time scale. It is marked Serializable, so renaming, retyping or
    ''' removing a field changes its serialized form and can stop earlier saved data from loading.
    ''' </summary>
    <Serializable()> _
    Public Class FdoLayOut
        Public CursorSimple As Boolean
        Public CursorIntervalo As Boolean
        Public Etiquetas() As String
        Public TiempoEtiquetas() As Single
        Public TiempoCursorSimple As Single
        Public TiempoCursorIntervalo As Single
        Public TiempoMinimaZoom As Single
        Public TiempoMaximaZoom As Single
        Public AmplitudMinimaZoom As Single
        Public AmplitudMaximaZoom As Single
        Public EscalaTiempo As Short
    End Class

#End Region

End Class
