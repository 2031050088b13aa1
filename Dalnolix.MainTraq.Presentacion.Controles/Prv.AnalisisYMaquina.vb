' Fills and drives the preview panes of the Prv user control for the current point and machine.
' CargarAnalisis resets the spectrum and waveform previews and, for each analysis of PuntoActual,
' hands it to CargarEspectro or CargarFDO. Those two put the newest data in the slot for its
' variable and record the newest date in M_FechaEsp or M_FechaFdo. CargarMaquina wraps
' CargarPreviewDeMaquina, which clears everything through LimpiarControles and then rebuilds the
' point lists, diagnostics, maintenance and image tabs for MaquinaActual. Right-click handlers on
' the previews store the clicked item's TAG in ObjSel and open the shared menu CM, whose items act
' on ObjSel or on CM.SourceControl; JPG export reads the stored dates, so it depends on the load
' methods having run.
#Region " Imports "

Imports Dalnolix.MainTraq
Imports Dalnolix.MainTraq.Data
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
Imports System.IO
Imports Dalnolix.Previsualizadores

#End Region ' Imports

Partial Public Class Prv
    Inherits System.Windows.Forms.UserControl

#Region " Metodos Privados "

#Region " Analisis "

    ''' <summary>
    ''' Rebuilds both analysis previews for PuntoActual. Every slot is cleared first and only
    ''' CargarEspectro and CargarFDO fill them back, so any variable with no usable analysis stays
    ''' Nothing.
    ''' </summary>
    Private Sub CargarAnalisis()
        Dim Anl As Analisis
        Dim lstAn As ArrayList

        ' New Date has zero ticks, and the JPG export treats zero ticks as nothing loaded and
        ' falls back to Now, so these must be reset on each reload.
        M_FechaEsp = New Date
        M_FechaFdo = New Date

        ' Updates are suspended across the clearing and refilling so the previews redraw once;
        ' every exit path, including the early one below, must reach EndUpdate to keep the calls
        ' paired.
        PreviewEsp.BeginUpdate()
        PreviewFdo.BeginUpdate()

        PreviewEsp.EspectroAceleracion = Nothing
        PreviewEsp.EspectroCorriente = Nothing
        PreviewEsp.EspectroVelocidad = Nothing
        PreviewEsp.EspectroDesplazamiento = Nothing
        PreviewEsp.EspectroEnvolvente = Nothing

        PreviewFdo.FdOAceleracion = Nothing
        PreviewFdo.FdOCorriente = Nothing
        PreviewFdo.FdODesplazamiento = Nothing
        PreviewFdo.FdOEnvolvente = Nothing
        PreviewFdo.FdOVelocidad = Nothing

        ' With no point selected the previews are left empty, but the update brackets still close.
        If PuntoActual Is Nothing Then
            PreviewFdo.EndUpdate()
            PreviewEsp.EndUpdate()
            Exit Sub
        End If

        lstAn = AnalisisService.GetAnalisisDePunto(PuntoActual.IdPunto)

        ' Only TipoDeAnalisis.Espectro goes to the spectrum preview; every other analysis type is
        ' loaded as a waveform.
        For Each Anl In lstAn
            If Anl.Tipo = TipoDeAnalisis.Espectro Then
                CargarEspectro(Anl)
            Else
                CargarFDO(Anl)
            End If
        Next

        PreviewFdo.EndUpdate()
        PreviewEsp.EndUpdate()

    End Sub

    ''' <summary>
    ''' Turns the newest spectrum of one analysis into a ClsEspectro and puts it in the preview slot
    ''' matching the analysis variable. It returns without touching the preview when there is no
    ''' spectrum, no memo, or the memo has no lines. Two analyses with the same variable share a
    ''' slot, so the last one in the list wins.
    ''' </summary>
    Private Sub CargarEspectro(ByVal Anl As Analisis)
        Dim Esp As Espectro
        Dim EspMemo As EspectroMemo
        Dim CEsp As ClsEspectro

        Esp = AnalisisPresentacion.GetLastEspectro(Anl)
        If Esp Is Nothing Then Exit Sub

        EspMemo = AnalisisPresentacion.GetEspectroMemo(Esp)

        If EspMemo Is Nothing Then Exit Sub

        If EspMemo.Lineas.Length = 0 Then Exit Sub

        ' The second constructor argument is a fixed factor passed as given.
        CEsp = New ClsEspectro(EspMemo.Lineas, 1.3856415F)

        CEsp.Fmax = Esp.FrecuenciaMaxima
        CEsp.Fmin = Esp.FrecuenciaMinima

        ' GetMascara may return Nothing, in which case the spectrum has no mask.
        CEsp.Mascaras = GetMascara(Anl)
        ' The label shown is the spectrum's short date.
        CEsp.Nombre = Esp.Fecha.ToShortDateString()
        ' TAG keeps the Analisis so the click handlers can get back to it.
        CEsp.TAG = Anl
        CEsp.Unidad = AnalisisPresentacion.GetVariableUnit(Anl.Variable)
        CEsp.Variable = AnalisisPresentacion.VariableToString(Anl.Variable)

        ' Variables other than these five leave the built spectrum unplaced.
        Select Case Anl.Variable
            Case Variable.Aceleracion
                PreviewEsp.EspectroAceleracion = CEsp
            Case Variable.Corriente
                PreviewEsp.EspectroCorriente = CEsp
            Case Variable.Desplazamiento
                PreviewEsp.EspectroDesplazamiento = CEsp
            Case Variable.Envolvente
                PreviewEsp.EspectroEnvolvente = CEsp
            Case Variable.Velocidad
                PreviewEsp.EspectroVelocidad = CEsp
        End Select

        ' M_FechaEsp ends as the latest date among the loaded spectra; it starts at zero ticks, so
        ' the first spectrum always sets it.
        If Me.M_FechaEsp < Esp.Fecha Then
            Me.M_FechaEsp = Esp.Fecha
        End If
    End Sub

    ''' <summary>
    ''' Unpacks a flat Single array into a mask made of repeated triples of frequency, amplitude and
    ''' segment value, followed by one closing frequency. Example with 7 values: the triples (0,1,2)
    ''' and (3,4,5) fill indexes 0 and 1 of the amplitude and segment arrays, and values(6) becomes
    ''' the third frequency. Any length under 4, or not of the form 3k+1, returns Nothing.
    ''' </summary>
    Private Function GetMascara(ByVal Anl As Analisis) As ClsMascara
        If Anl.Mascara Is Nothing Then Return Nothing

        Dim values() As Single = Anl.Mascara
        Dim gfMax As Integer

        If values.Length < 4 Then Return Nothing
        ' Length minus one must be a multiple of 3: lengths 4, 7 and 10 pass, while 5 or 6 are
        ' rejected.
        If ((values.Length - 1) Mod 3) <> 0 Then Return Nothing

        ' Because of the check above the division is exact; for 10 values gfMax is 2.
        gfMax = (values.Length - 4) / 3

        ' VB array bounds are upper indexes, so these hold gfMax+1 entries, one per triple, and
        ' frcVals holds one more for the closing frequency.
        Dim ampIDs(gfMax) As Single
        Dim segIDs(gfMax) As Single
        Dim frcVals(gfMax + 1) As Single

        Dim i As Integer
        Dim n As Integer

        i = 0

        ' The loop stops at Length-4 so it visits every triple but leaves the last value alone;
        ' for 10 values n steps through 0, 3 and 6.
        For n = 0 To values.Length - 4 Step 3
            frcVals(i) = values(n)
            ampIDs(i) = values(n + 1)
            segIDs(i) = values(n + 2)
            i = i + 1
        Next

        ' The lone final value closes the frequency range of the last segment.
        frcVals(frcVals.Length - 1) = values(values.Length - 1)

        Return New ClsMascara(ampIDs, segIDs, frcVals)

    End Function


    ''' <summary>
    ''' Waveform counterpart of CargarEspectro: the newest FormaDeOnda of the analysis becomes a
    ''' ClsFdo in the slot for its variable. It skips when the waveform or its memo is Nothing, or
    ''' when the memo has no samples.
    ''' </summary>
    Private Sub CargarFDO(ByVal Anl As Analisis)
        Dim Fdo As FormaDeOnda
        Dim FdoMemo As FormaDeOndaMemo
        Dim CFdo As ClsFdo

        Fdo = AnalisisPresentacion.GetLastFormaDeOnda(Anl)
        If Fdo Is Nothing Then Exit Sub

        FdoMemo = AnalisisPresentacion.GetFormaDeOndaMemo(Fdo)
        If FdoMemo Is Nothing Then Exit Sub

        If FdoMemo.Muestras.Length = 0 Then Exit Sub

        CFdo = New ClsFdo(FdoMemo.Muestras)

        CFdo.Nombre = Fdo.Fecha.ToShortDateString()
        CFdo.TAG = Anl
        ' Ts is the sample period, the reciprocal of the rate FormaDeOndaService.GetRealFs derives
        ' from FrecuenciaMuestreo; for a rate of 2560 the period is 1/2560, about 0.00039 s.
        CFdo.Ts = 1 / FormaDeOndaService.GetRealFs(Fdo.FrecuenciaMuestreo)
        CFdo.Unidad = AnalisisPresentacion.GetVariableUnit(Anl.Variable)
        CFdo.Variable = AnalisisPresentacion.VariableToString(Anl.Variable)

        ' As with spectra, a later analysis with the same variable replaces an earlier one.
        Select Case Anl.Variable
            Case Variable.Aceleracion
                PreviewFdo.FdOAceleracion = CFdo
            Case Variable.Corriente
                PreviewFdo.FdOCorriente = CFdo
            Case Variable.Desplazamiento
                PreviewFdo.FdODesplazamiento = CFdo
            Case Variable.Envolvente
                PreviewFdo.FdOEnvolvente = CFdo
            Case Variable.Velocidad
                PreviewFdo.FdOVelocidad = CFdo
        End Select

        ' Keeps the latest waveform date, which the JPG export uses in its file name.
        If Me.M_FechaFdo < Fdo.Fecha Then
            Me.M_FechaFdo = Fdo.Fecha
        End If

    End Sub

    ''' <summary>
    ''' Remembers the clicked spectrum's Analisis in ObjSel, relabels the Open item for the spectral
    ''' analyser and opens CM at the click point, whose Single coordinates are converted to Integer.
    ''' </summary>
    Private Sub PreviewEsp_OnBotonDerecho(ByVal P As System.Drawing.PointF, ByVal E As Previsualizadores.ClsEspectro) Handles PreviewEsp.OnBotonDerecho
        Me.ObjSel = E.TAG
        MI_Abrir.Text = MsgService.GetMsg("AbrirAnalizadorEspectral")
        CM.Show(PreviewEsp, New Point(P.X, P.Y))
    End Sub

    ''' <summary>
    ''' Double-click skips the menu and asks the host for the analyser directly.
    ''' </summary>
    Private Sub PreviewEsp_OnDobleClick(ByVal E As Previsualizadores.ClsEspectro) Handles PreviewEsp.OnDobleClick
        RaiseEvent OnShowAnalizador(E.TAG)
    End Sub

    ''' <summary>
    ''' Same as the spectrum handler, but the Open item is relabelled for the signal analyser.
    ''' </summary>
    Private Sub PreviewFdo_OnBotonDerecho(ByVal P As System.Drawing.PointF, ByVal F As Previsualizadores.ClsFdo) Handles PreviewFdo.OnBotonDerecho
        Me.ObjSel = F.TAG
        MI_Abrir.Text = MsgService.GetMsg("AbrirAnalizadorSenales")
        CM.Show(PreviewFdo, New Point(P.X, P.Y))
    End Sub

    Private Sub PreviewFdo_OnDobleClick(ByVal F As Previsualizadores.ClsFdo) Handles PreviewFdo.OnDobleClick
        RaiseEvent OnShowAnalizador(F.TAG)
    End Sub

#End Region ' Analisis 

#Region " Tendencias "

    ''' <summary>
    ''' The trend's TAG goes to ObjSel; MI_Abrir only acts on it if it is an Analisis or a Punto.
    ''' </summary>
    Private Sub PreviewTend_OnBotonDerecho(ByVal P As System.Drawing.PointF, ByVal C As Previsualizadores.ClsTendencia) Handles PreviewTend.OnBotonDerecho
        Me.ObjSel = C.TAG
        MI_Abrir.Text = MsgService.GetMsg("AbrirNavegadorVariables")
        CM.Show(PreviewTend, New Point(P.X, P.Y))
    End Sub

    ''' <summary>
    ''' Raises the trends event with the trend's TAG, without going through the menu.
    ''' </summary>
    Private Sub PreviewTend_OnDobleClick(ByVal C As Previsualizadores.ClsTendencia) Handles PreviewTend.OnDobleClick
        RaiseEvent OnShowTendencias(C.TAG)
    End Sub

#End Region ' Tendencias

#Region " Menu contextual "

    ''' <summary>
    ''' Maneja el Click del Item Abrir del Menu Contextual
    ''' </summary>
    Private Sub MI_Abrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Abrir.Click

        ' The two checks are independent; an ObjSel of any other type, or Nothing, raises no
        ' event.
        If TypeOf Me.ObjSel Is Analisis Then
            RaiseEvent OnShowAnalizador(Me.ObjSel)
        End If

        If TypeOf Me.ObjSel Is Punto Then
            RaiseEvent OnShowTendencias(Me.ObjSel)
        End If

    End Sub

    ''' <summary>
    ''' Maneja el Click del Item Propiedades del Menu Contextual
    ''' </summary>
    Private Sub MI_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Propiedades.Click
        ' Properties open with this control's read-only flags, and analyses and machine points
        ' each have their own flag.
        If TypeOf Me.ObjSel Is Analisis Then
            AnalisisPresentacion.ShowProperty(CType(Me.ObjSel, Analisis), SoloLecturaAnalisis)
        End If
        If TypeOf Me.ObjSel Is Punto Then
            ' Points are passed by IdPunto, not as objects.
            PuntoPresentacion.ShowProperty(CType(Me.ObjSel, Punto).IdPunto, SoloLecturaMaquinas)
        End If
    End Sub

    ''' <summary>
    ''' Maneja el Click del Item Generar JPG del Menu Contextual
    ''' </summary>
    Private Sub MI_GenerarJPG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_GenerarJPG.Click

        ' CM.SourceControl is the preview that opened the menu, so the branch depends on which
        ' right-click handler showed it. The three branches differ only in the preview drawn, the
        ' date used and the tag in the file name. Any exception, including one from a Nothing
        ' machine or point, ends in the generic error message.
        If CM.SourceControl Is PreviewEsp Then
            Try
                Dim A As String
                Dim F As Date
                Dim nom As String
                Dim res As Size
                Dim img As Drawing.Bitmap
                Dim gfx As Drawing.Graphics
                Dim fullpath As String

                ' The image size comes from ImgService, not from the on-screen size of the
                ' preview.
                res = ImgService.GetResolicion
                img = New System.Drawing.Bitmap(res.Width, res.Height)
                gfx = Graphics.FromImage(img)

                ' The preview draws itself into the bitmap, and the Graphics is disposed before
                ' saving.
                PreviewEsp.Imprimir(gfx, New Rectangle(0, 0, res.Width, res.Height))

                gfx.Dispose()

                ' Images go into a JPG folder under the selected database's path, created on first
                ' use.
                A = System.IO.Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG")
                If IO.Directory.Exists(A) = False Then IO.Directory.CreateDirectory(A)

                F = M_FechaEsp
                ' Zero ticks means CargarAnalisis loaded no spectrum, so the current time is used.
                If F.Ticks = 0 Then F = Now

                nom = MaquinaActual.Nombre & "@" & PuntoActual.Nombre & "@ESPS@" & F.ToString("yyyyMMdd") & "@" & F.ToString("HHmmss") & ".jpg"
                fullpath = IO.Path.Combine(A, nom)

                ' Saved through a stream, which takes the database path's "\" separators as the
                ' file system's; the image's own Save(path) does not.
                Using Archivo As IO.Stream = IO.File.Create(fullpath)
                    img.Save(Archivo, Imaging.ImageFormat.Jpeg)
                End Using
                MsgService.ShowMsg("JPGGeneradoCorrectamente", MsgBoxStyle.Information)

            Catch ex As Exception
                MsgService.ShowMsg("ErrorGenerarJPG", MsgBoxStyle.Critical)
            End Try
        ElseIf CM.SourceControl Is PreviewFdo Then
            Try
                Dim A As String
                Dim F As Date
                Dim nom As String
                Dim res As Size
                Dim img As Bitmap
                Dim gfx As Graphics
                Dim fullpath As String

                res = ImgService.GetResolicion
                img = New System.Drawing.Bitmap(res.Width, res.Height)
                gfx = Graphics.FromImage(img)

                PreviewFdo.Imprimir(gfx, New Rectangle(0, 0, res.Width, res.Height))
                gfx.Dispose()

                A = System.IO.Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG")
                If IO.Directory.Exists(A) = False Then IO.Directory.CreateDirectory(A)

                ' Uses the newest waveform date, or the current time if none was loaded.
                F = M_FechaFdo
                If F.Ticks = 0 Then F = Now

                ' Same pattern as the spectrum export, tagged FDOS.
                nom = MaquinaActual.Nombre & "@" & PuntoActual.Nombre & "@FDOS@" & F.ToString("yyyyMMdd") & "@" & F.ToString("HHmmss") & ".jpg"
                fullpath = IO.Path.Combine(A, nom)

                ' Saved through a stream, which takes the database path's "\" separators as the
                ' file system's; the image's own Save(path) does not.
                Using Archivo As IO.Stream = IO.File.Create(fullpath)
                    img.Save(Archivo, Imaging.ImageFormat.Jpeg)
                End Using
                MsgService.ShowMsg("JPGGeneradoCorrectamente", MsgBoxStyle.Information)

            Catch ex As Exception
                MsgService.ShowMsg("ErrorGenerarJPG", MsgBoxStyle.Critical)

            End Try
        ElseIf CM.SourceControl Is PreviewTend Then
            Try

                Dim A As String
                Dim F As Date
                Dim nom As String
                Dim res As Size
                Dim img As Bitmap
                Dim gfx As Graphics
                Dim fullpath As String

                res = ImgService.GetResolicion
                img = New System.Drawing.Bitmap(res.Width, res.Height)
                gfx = Graphics.FromImage(img)

                PreviewTend.Imprimir(gfx, New Rectangle(0, 0, res.Width, res.Height))
                gfx.Dispose()

                A = System.IO.Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG")
                If IO.Directory.Exists(A) = False Then IO.Directory.CreateDirectory(A)

                ' Trend images take their date from the trend preview itself, with the same
                ' fallback to the current time on zero ticks.
                F = PreviewTend.GetFechaMaxima
                If F.Ticks = 0 Then F = Now

                ' Same pattern again, tagged TRENDS.
                nom = MaquinaActual.Nombre & "@" & PuntoActual.Nombre & "@TRENDS@" & F.ToString("yyyyMMdd") & "@" & F.ToString("HHmmss") & ".jpg"
                fullpath = IO.Path.Combine(A, nom)

                ' Saved through a stream, which takes the database path's "\" separators as the
                ' file system's; the image's own Save(path) does not.
                Using Archivo As IO.Stream = IO.File.Create(fullpath)
                    img.Save(Archivo, Imaging.ImageFormat.Jpeg)
                End Using
                MsgService.ShowMsg("JPGGeneradoCorrectamente", MsgBoxStyle.Information)

            Catch ex As Exception
                MsgService.ShowMsg("ErrorGenerarJPG", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Maneja el Click del Item Copiar del Menu Contextual
    ''' </summary>
    Private Sub MI_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Copiar.Click

        ' Copies the preview to the clipboard as an image. The bitmap takes the size of this whole
        ' control, not of the preview or of the export resolution.
        If CM.SourceControl Is PreviewEsp Then
            Try
                Dim height As Integer
                Dim width As Integer
                Dim img As System.Drawing.Bitmap
                Dim gfx As System.Drawing.Graphics
                Dim temp As System.Drawing.Bitmap
                Dim str As System.IO.MemoryStream

                height = Me.Height
                width = Me.Width

                img = New System.Drawing.Bitmap(width, height)
                gfx = Graphics.FromImage(img)

                PreviewEsp.Imprimir(gfx, New Rectangle(0, 0, width, height))

                gfx.Dispose()

                ' The bitmap passes through JPEG in memory, so the clipboard receives the decoded
                ' JPEG. The stream is left open because Image.FromStream needs its stream open for
                ' the life of the image.
                str = New IO.MemoryStream
                img.Save(str, System.Drawing.Imaging.ImageFormat.Jpeg)

                temp = System.Drawing.Image.FromStream(str)
                ' True keeps the image on the clipboard after the application exits.
                Clipboard.SetDataObject(temp, True)

            Catch ex As Exception
                MsgService.ShowMsg("ErrorCopiarEspectro", MsgBoxStyle.Critical)
            End Try
        ElseIf CM.SourceControl Is PreviewFdo Then
            ' Same steps for the waveform preview, with its own error message.
            Try
                Dim height As Integer
                Dim width As Integer
                Dim img As System.Drawing.Bitmap
                Dim gfx As System.Drawing.Graphics
                Dim temp As System.Drawing.Bitmap
                Dim str As System.IO.MemoryStream

                height = Me.Height
                width = Me.Width

                img = New System.Drawing.Bitmap(width, height)
                gfx = Graphics.FromImage(img)

                PreviewFdo.Imprimir(gfx, New Rectangle(0, 0, width, height))

                gfx.Dispose()

                str = New IO.MemoryStream
                img.Save(str, System.Drawing.Imaging.ImageFormat.Jpeg)

                temp = System.Drawing.Image.FromStream(str)
                Clipboard.SetDataObject(temp, True)

            Catch ex As Exception
                MsgService.ShowMsg("ErrorCopiarFormaDeOnda", MsgBoxStyle.Critical)
            End Try
        ElseIf CM.SourceControl Is PreviewTend Then
            ' Same steps for the trend preview, with its own error message.
            Try
                Dim height As Integer
                Dim width As Integer
                Dim img As System.Drawing.Bitmap
                Dim gfx As System.Drawing.Graphics
                Dim temp As System.Drawing.Bitmap
                Dim str As System.IO.MemoryStream

                height = Me.Height
                width = Me.Width

                img = New System.Drawing.Bitmap(width, height)
                gfx = Graphics.FromImage(img)

                PreviewTend.Imprimir(gfx, New Rectangle(0, 0, width, height))

                gfx.Dispose()

                str = New IO.MemoryStream
                img.Save(str, System.Drawing.Imaging.ImageFormat.Jpeg)

                temp = System.Drawing.Image.FromStream(str)
                Clipboard.SetDataObject(temp, True)

            Catch ex As Exception
                MsgService.ShowMsg("ErrorCopiarTendencia", MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

#End Region ' Menu Contextual

#Region " Seleccion de la Maquina "

    ''' <summary>
    ''' Carga la vista de previsualizacion de la Maquina Actual
    ''' </summary>
    Private Sub CargarMaquina()
        ' Layout is suspended and the three lists are held in update mode while
        ' CargarPreviewDeMaquina clears and refills them, so each redraws once.
        TC_Maquina.SuspendLayout()

        EstVib.BeginUpdate()
        ListaDeVibraciones.BeginUpdate()
        ListaDeCorriente.BeginUpdate()

        CargarPreviewDeMaquina()

        TC_Maquina.ResumeLayout()

        EstVib.EndUpdate()
        ListaDeVibraciones.EndUpdate()
        ListaDeCorriente.EndUpdate()
    End Sub

    ''' <summary>
    ''' Carga la vista de previsualizacion en el control de pestañas
    ''' </summary>
    Private Sub CargarPreviewDeMaquina()
        Dim selTab As TabPage
        Dim hayVib As Boolean
        Dim hayCorr As Boolean
        Dim index As Integer
        Dim Pn As Punto
        Dim lstM As ArrayList
        Dim M As Medicion
        Dim M2 As Medicion
        Dim D As Diagnostico
        Dim Ma As Mantenimiento

        ' The selected tab is captured before clearing so it can be selected again at the end if
        ' it is still there.
        selTab = Me.TC_Maquina.SelectedTab

        ' Clearing runs before the Nothing check, so with no machine the view stays empty.
        LimpiarControles()

        If MaquinaActual Is Nothing Then
            Exit Sub
        End If

        ' The header shows the machine's path, with "\" as separator.
        CtrlMaquina.HeaderText = MaquinaPresentacion.GetPath(MaquinaActual.IdMaquina, "\")

        Dim PuntosDeMaquina As ArrayList

        PuntosDeMaquina = PuntoService.GetPuntosDeMaquina(MaquinaActual.IdMaquina)

        hayVib = False
        hayCorr = False

        ' Each point goes to the list for its type: current points go to ListaDeCorriente, and
        ' vibration points go to ListaDeVibraciones and the EstVib tables. Points of other types
        ' are skipped.
        For Each Pn In PuntoService.GetPuntosDeMaquina(MaquinaActual.IdMaquina)
            If Pn.Tipo = TipoDePunto.Corriente Then
                ListaDeCorriente.AgregarPunto(Pn)
                hayCorr = True
            End If

            If Pn.Tipo = TipoDePunto.Vibracion Then
                M = Nothing
                M2 = Nothing
                ' Asks for at most two measurements before now. The first becomes M, and the
                ' second becomes M2 only when two come back; with none, both stay Nothing.
                lstM = MedicionService.GetPreviusMediciones(Pn.IdPunto, Now, 2)

                If lstM.Count > 0 Then
                    M = lstM(0)
                End If

                If lstM.Count = 2 Then
                    M2 = lstM(1)
                End If

                ListaDeVibraciones.AgregarPunto(Pn, M, M2)

                ' Only the first measurement M feeds the four per-variable tables and index lists
                ' that LimpiarControles recreated.
                CargarPuntoEnEstVib(Pn, M, Variable.Aceleracion, Me.PuntosEstVibAcel, Me.IndAcel)
                CargarPuntoEnEstVib(Pn, M, Variable.Velocidad, Me.PuntosEstVibVel, Me.IndVel)
                CargarPuntoEnEstVib(Pn, M, Variable.Desplazamiento, Me.PuntosEstVibDesp, Me.IndDesp)
                CargarPuntoEnEstVib(Pn, M, Variable.Envolvente, Me.PuntosEstVibEnv, Me.IndEnv)

                hayVib = True
            End If
        Next

        For Each D In DiagnosticoService.GetDiagnosticosDeMaquina(MaquinaActual.IdMaquina)
            Me.LV_Diagnosticos.Items.Add(New DiagnosticoItem(D))
        Next

        For Each Ma In MantenimientoService.GetMantenimientosDeMaquina(MaquinaActual.IdMaquina)
            Me.LV_Mantenimientos.Items.Add(New MantenimientoItem(Ma))
        Next

        SetImagen(MaquinaService.GetImagenDeMaquina(MaquinaActual.IdMaquina))

        ' index counts the pages kept so far in the fixed order vibrations, current, diagnostics,
        ' maintenance, image. It is the position passed to AgregarTabPage, so pages keep that
        ' order as they come and go.
        index = 0

        If hayVib Then
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Vibraciones) = False Then
                AgregarTabPage(Me.TC_Maquina, Me.TP_Vibraciones, index)
            End If
            ' The combo and its label show only when there is a vibration tab.
            CargarItemsEnCombo()
            CB_Vib.Visible = True
            L_Ver.Visible = True
            index += 1
        Else
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Vibraciones) = True Then
                Me.TC_Maquina.TabPages.Remove(Me.TP_Vibraciones)
            End If
            CB_Vib.Visible = False
            L_Ver.Visible = False
        End If

        If hayCorr Then
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Corriente) = False Then
                AgregarTabPage(Me.TC_Maquina, Me.TP_Corriente, index)
            End If
            index += 1
        Else
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Corriente) = True Then
                Me.TC_Maquina.TabPages.Remove(Me.TP_Corriente)
            End If
        End If


        ' The diagnostic and maintenance tabs depend on the list views just filled, not on the
        ' points.
        If Me.LV_Diagnosticos.Items.Count > 0 Then
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Diagnosticos) = False Then
                AgregarTabPage(Me.TC_Maquina, Me.TP_Diagnosticos, index)
            End If
            index += 1
        Else
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Diagnosticos) = True Then
                Me.TC_Maquina.TabPages.Remove(Me.TP_Diagnosticos)
            End If
        End If

        If Me.LV_Mantenimientos.Items.Count > 0 Then
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Mantenimientos) = False Then
                AgregarTabPage(Me.TC_Maquina, Me.TP_Mantenimientos, index)
            End If
            index += 1
        Else
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Mantenimientos) = True Then
                Me.TC_Maquina.TabPages.Remove(Me.TP_Mantenimientos)
            End If
        End If

        ' The image tab follows whatever SetImagen left in PB_Maquina; it is the last page, so
        ' index is not advanced.
        If PB_Maquina.Image Is Nothing Then
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Imagen) = True Then
                Me.TC_Maquina.TabPages.Remove(Me.TP_Imagen)
            End If
        Else
            If Me.TC_Maquina.TabPages.Contains(Me.TP_Imagen) = False Then
                AgregarTabPage(Me.TC_Maquina, Me.TP_Imagen, index)
            End If
        End If

        ' If the previously selected tab was removed, the tab control keeps its own current
        ' selection.
        If selTab IsNot Nothing Then
            If Me.TC_Maquina.TabPages.Contains(selTab) Then
                Me.TC_Maquina.SelectedTab = selTab
            End If
        End If

    End Sub

    ''' <summary>
    ''' Vacia los controles y las colleciones de la vista
    ''' </summary>
    Private Sub LimpiarControles()

        ' Runs at the start of each machine load. The tables and index lists are replaced by new
        ' objects rather than cleared, and the header falls back to the generic preview title
        ' until a machine sets its path.
        Me.EstVib.Puntos.Clear()
        Me.ListaDeCorriente.LimpiarLista()
        Me.ListaDeVibraciones.LimpiarLista()
        ' The shared i fields of both item classes go back to zero together with their list views.
        DiagnosticoItem.i = 0
        MantenimientoItem.i = 0
        Me.LV_Mantenimientos.Items.Clear()
        Me.LV_Diagnosticos.Items.Clear()

        Me.PuntosEstVibAcel = New Hashtable
        Me.PuntosEstVibVel = New Hashtable
        Me.PuntosEstVibDesp = New Hashtable
        Me.PuntosEstVibEnv = New Hashtable

        Me.IndAcel = New ArrayList
        Me.IndVel = New ArrayList
        Me.IndDesp = New ArrayList
        Me.IndEnv = New ArrayList

        Me.CtrlMaquina.HeaderText = MsgService.GetMsg("PrevisualizacionMaquina")

    End Sub

#End Region ' Seleccion de Maquina

#End Region ' Metodos Privados

#Region " Eventos de las listas "

    ''' <summary>
    ''' Both point lists share these handlers, so each action works the same for vibration and
    ''' current points.
    ''' </summary>
    Private Sub Lista_OnBorrarMediciones(ByVal P As Punto) Handles ListaDeVibraciones.OnBorrarMediciones, ListaDeCorriente.OnBorrarMediciones
        PuntoPresentacion.EliminarMediciones(P)
    End Sub

    Private Sub Lista_OnCopiarMediciones(ByVal P As Punto) Handles ListaDeVibraciones.OnCopiarMediciones, ListaDeCorriente.OnCopiarMediciones
        ' Copies the last measurements of the point's whole machine, not only of this point.
        MaquinaPresentacion.CopiarUltimasMediciones(P.Maquina)
    End Sub

    Private Sub Lista_OnMostrarTendencia(ByVal P As Punto) Handles ListaDeVibraciones.OnMostrarTendencia, ListaDeCorriente.OnMostrarTendencia
        RaiseEvent OnShowTendencias(P)
    End Sub

    Private Sub Lista_OnPuntoSeleccionado(ByVal P As Punto) Handles ListaDeVibraciones.OnPuntoSeleccionado, ListaDeCorriente.OnPuntoSeleccionado
        ' Selecting a point in either list shows it through MostrarPuntoDeMaquina.
        MostrarPuntoDeMaquina(P)
    End Sub

    Private Sub Lista_OnShowProperty(ByVal P As Punto) Handles ListaDeVibraciones.OnShowProperty, ListaDeCorriente.OnShowProperty
        PuntoPresentacion.ShowProperty(P.IdPunto, SoloLecturaMaquinas)
    End Sub

#End Region ' Eventos de las listas

End Class
