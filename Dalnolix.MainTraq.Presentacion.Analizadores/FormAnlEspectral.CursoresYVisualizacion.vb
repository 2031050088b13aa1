' Handles the spectral analysis form's menus and context menus for the spectrum and waterfall
' (cascade) views: cursor and scale toggles, zoom, RPM entry, labels, CSV export and JPG output.
' Most handlers refresh menu state in a Popup event and forward the click to Interfase or to the
' VisEspectro and VisCascada viewers. CM_Espectro_Popup stores the label under the mouse in the
' Etiqueta field, and the label rename, frequency and remove handlers act on that stored label.
' RPM changes are saved through EspectroService and PuntoPresentacion before the displayed
' spectrum is touched. Export and image file names are built from the machine name, point name,
' variable and the current spectrum's date.
Imports Dalnolix.MainTraq.Presentacion.Controles
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.Visualizadores
Imports Dalnolix.MainTraq.Service
Imports System.IO

Partial Public Class FormAnlEspectral
    Inherits System.Windows.Forms.Form

#Region "Campos Privados"

#End Region

#Region "Propiedades de Control"

    'Menues del Espectral

    'Toolbar

    'Espectro

    'Cascada

    'ContextMenu de Espectro

    'Menúes de Espectros

    'Interfase de Control

    'Analisis Actual
    Private _Anl As Analisis
#End Region

#Region "Funciones Privadas"

    ''' <summary>
    ''' Orders two Espectro objects by Fecha, earliest first. An argument of any other type makes
    ''' the CType cast throw.
    ''' </summary>
    Private Class CompEsp
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return DateTime.Compare(CType(x, Espectro).Fecha, CType(y, Espectro).Fecha)
        End Function
    End Class

    ''' <summary>
    ''' Ties a drawable spectrum to the Espectro and EspectroMemo it was built from, so handlers can
    ''' reach the stored entity from the plotted object.
    ''' </summary>
    Private Class ClsEspectroConEntidad
        Inherits Visualizadores.ClsEspectro
        Implements ICloneable

        Private Esp As Espectro, EspMemo As EspectroMemo
        Property CurrentEsp() As Espectro
            Get
                Return Esp
            End Get
            Set(ByVal value As Espectro)
                Esp = value
            End Set
        End Property
        Property CurrentEspMemo() As EspectroMemo
            Get
                Return EspMemo
            End Get
            Set(ByVal value As EspectroMemo)
                EspMemo = value
            End Set
        End Property

        Sub New(ByVal Esp As Espectro, ByVal EspMemo As EspectroMemo, ByVal anl As Entity.Analisis, ByVal NombreDePunto As String, ByVal NombreDeMaquina As String)
            ' The base is given the minimum frequency, the adjusted maximum from GetRealFmax, the
            ' memo's line values as the amplitudes, the variable's unit and name, and a fixed
            ' constant.
            MyBase.New(Esp.FrecuenciaMinima, EspectroService.GetRealFmax(Esp.FrecuenciaMaxima), EspMemo.Lineas, AnalisisPresentacion.GetVariableUnit(anl.Variable), anl.Variable.ToString, 1.3856415F)

            Me.Esp = Esp
            Me.EspMemo = EspMemo

            ' The display name is the spectrum date in short date form, and the path reads
            ' "machine - point".
            Nombre = Esp.Fecha.ToShortDateString
            Path = NombreDeMaquina + " - " + NombreDePunto
            Tipo = MsgService.GetMsg("Seleccionado")

        End Sub
        Function Clone() As Object Implements System.ICloneable.Clone
            ' MemberwiseClone is shallow, so a clone shares the same Espectro and EspectroMemo
            ' references as the original.
            Return MemberwiseClone()
        End Function
    End Class

#End Region

#Region "Estructuras Públicas"

    ''' <summary>
    ''' Serializable data holder for a spectrum view layout: cursor visibility flags and positions,
    ''' labels and their frequencies, RPM, zoom limits and frequency scale. It has only public
    ''' fields and no logic.
    ''' </summary>
    <Serializable()> _
    Public Class EspLayOut
        Public CursorSimple As Boolean, CursorArmonicas As Boolean, CursorBandas As Boolean, CursorPicos As Boolean, Ordenes As Boolean, Alarmas As Boolean, Ref As Boolean, Etiquetas() As String, FrecEtiquetas() As Single
        Public Rpm As Single, FreqCursorSimple As Single, FreqCursorArmonicas As Single, FrecCursorBandas As Single, DeltaCursorBandas As Single, NivelCursorPicos As Single
        Public FreqMinimaZoom As Single, FrecMaximaZoom As Single, AmplitudMinimaZoom As Single, AmplitudMaximaZoom As Single
        Public EscalaFrecuencia As Int16
    End Class

#End Region

#Region "Eventos Controles"

    Private Sub MI_Exportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Exportar.Click
        Dim SelectorExportar As New SaveFileDialog
        With SelectorExportar
            ' The suggested name joins machine, point, variable and "ESP" with "@", then adds the
            ' spectrum date as ddMMyy and time as hhmmss.
            .FileName = Maquina.Nombre + "@" + Punto.Nombre + "@" + AnalisisPresentacion.VariableToString(Anl.Variable) + "@ESP@" + CurrentEsp.Fecha.ToString("ddMMyy@hhmmss") + ".csv"
            .DefaultExt = "csv"
            .Filter = MsgService.GetMsg("FiltroCSV")
            .FilterIndex = 1
            .RestoreDirectory = True

            If .ShowDialog() = DialogResult.OK Then
                Dim fs As Stream = Nothing
                Try
                    fs = .OpenFile()
                    Dim Variable As String = AnalisisPresentacion.VariableToString(Me.Variable)
                    Dim Unidad As String = AnalisisPresentacion.GetVariableUnit(Me.Variable)

                    Dim Separador As String = GetListSeparator()

                    ' Step between rows is the adjusted maximum frequency divided by the number of
                    ' intervals (lines minus one). For example, 1000 Hz over 401 lines gives 2.5
                    ' Hz per row.
                    Dim DeltaF As Single = CType(EspectroService.GetRealFmax(CurrentEsp.FrecuenciaMaxima) / (CurrentEspMemo.Lineas.Length - 1), Single)
                    If VisEspectro.Unidad = Espectral.EnumUnidad.Hz Then
                        AddText(fs, MsgService.GetMsg("Frecuencia") + " [Hz]" + Separador + Variable + " " + Unidad + vbCrLf)
                    Else
                        ' In CPM mode the step is scaled by 60, so the same 2.5 Hz step becomes
                        ' 150 cpm, and the header unit changes to match.
                        DeltaF *= 60.0F
                        AddText(fs, MsgService.GetMsg("Frecuencia") + " [cpm]" + Separador + Variable + " " + Unidad + vbCrLf)
                    End If

                    ' The first column starts at 0 and grows by DeltaF on each row, paired with
                    ' the amplitude at the same index.
                    Dim kk As Single = 0
                    For i As Integer = 0 To CurrentEspMemo.Lineas.Length - 1
                        AddText(fs, kk.ToString + Separador + CurrentEspMemo.Lineas(i).ToString + vbCrLf)
                        kk = kk + DeltaF
                    Next

                    fs.Close()

                    MsgService.ShowMsg("ArchivoGeneradoSatisfactoriamente", MsgBoxStyle.Information)
                Catch ex As Exception
                    ' fs is still Nothing if OpenFile itself failed, so this Close is wrapped in
                    ' its own Try to keep that second error from hiding the message below.
                    Try
                        fs.Close()
                    Catch ex2 As Exception
                    End Try
                    MsgService.ShowMsg("ErrorGenerarArchivo", MsgBoxStyle.Critical)
                End Try
            End If
        End With
    End Sub

    Private Sub AddText(ByVal fs As Stream, ByVal value As String)
        ' Text is written in the system's default ANSI code page, not UTF-8.
        Dim info As Byte() = System.Text.Encoding.Default.GetBytes(value)
        fs.Write(info, 0, info.Length)
    End Sub

    ''' <summary>
    ''' Picks a CSV column separator that cannot be mistaken for the culture's decimal separator or
    ''' per-mille symbol. It starts from the culture's list separator and falls back to ",", then
    ''' ";", then tab.
    ''' </summary>
    Private Function GetListSeparator() As String

        Dim Ret As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
        Dim miles As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.PerMilleSymbol
        Dim Dec As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        ' The checks run in order, and each one only replaces a separator that still clashes. For
        ' example, list separator "," with decimal separator "," becomes "," at the first check,
        ' then ";" at the second.
        If Ret = miles Or Ret = Dec Then Ret = ","
        If Ret = miles Or Ret = Dec Then Ret = ";"
        If Ret = miles Or Ret = Dec Then Ret = Chr(9)

        Return Ret
    End Function

    Private Sub MI_Cursores_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Cursores.Popup
        ' With no spectrum selected or the spectrum panel hidden, every cursor item is disabled,
        ' and their Checked marks are left as they were.
        If VisEspectro.EspectroSeleccionado Is Nothing Or Not P_Espectro.Visible Then
            MI_CursorArmonicas.Enabled = False
            MI_CursorBL.Enabled = False
            MI_CursorEspectro.Enabled = False
            MI_CursorPicos.Enabled = False
            MI_AgregarEtiqueta.Enabled = False
            MI_CurBuscarMaximo.Enabled = False
        Else
            MI_CursorArmonicas.Enabled = True
            MI_CursorBL.Enabled = True
            MI_CursorEspectro.Enabled = True
            MI_CursorPicos.Enabled = True

            MI_CursorArmonicas.Checked = VisEspectro.CursorArmonicasVisible
            MI_CursorBL.Checked = VisEspectro.CursorBandasVisible
            MI_CursorEspectro.Checked = VisEspectro.CursorPrincipalVisible
            MI_CursorPicos.Checked = VisEspectro.CursorPicosVisible

            ' Searching for a maximum needs the principal, harmonic or band cursor. The peaks
            ' cursor alone does not enable it.
            MI_CurBuscarMaximo.Enabled = VisEspectro.CursorPrincipalVisible Or _
                                        VisEspectro.CursorArmonicasVisible Or _
                                        VisEspectro.CursorBandasVisible

            ' A new label is placed at the principal cursor frequency (see AgregarEtiqueta), so
            ' that cursor must be visible.
            MI_AgregarEtiqueta.Enabled = VisEspectro.CursorPrincipalVisible
        End If
    End Sub

    Private Sub MI_CursorEspectro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorEspectro.Click
        Interfase.CambiarVisibilidadCursorPrincipal()
    End Sub

    Private Sub MI_CursorArmonicas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorArmonicas.Click
        Interfase.CambiarVisibilidadCursorArmonicas()
    End Sub

    Private Sub MI_CursorBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorBL.Click
        Interfase.CambiarVisibilidadCursorBandas()
    End Sub

    Private Sub MI_CursorPicos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CursorPicos.Click
        Interfase.CambiarVisibilidadCursorPicos()
    End Sub

    Private Sub MI_AgregarEtiqueta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AgregarEtiqueta.Click
        AgregarEtiqueta()
    End Sub

    Private Sub MI_CurBuscarMaximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CurBuscarMaximo.Click
        Interfase.BuscarMaximo()
    End Sub

    Private Sub MI_Visualizacion_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Visualizacion.Popup
        MI_ZoomEnSelector.Enabled = VisEspectro.SelectorVisible
        MI_MostrarSelector.Checked = VisEspectro.SelectorVisible

        MI_CambiarEscCMP.Checked = VisEspectro.Unidad = Espectral.EnumUnidad.CPM
        MI_CambiarEscHz.Checked = VisEspectro.Unidad = Espectral.EnumUnidad.Hz

        MI_CambiarEscLin.Checked = VisEspectro.EscalaVertical = Espectral.EnumEscala.LINEAL
        MI_CambiarEscLog.Checked = VisEspectro.EscalaVertical = Espectral.EnumEscala.LOGARITMICA
    End Sub

    Private Sub MI_CambiarEscHz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CambiarEscHz.Click
        ' The switch is called only when the other unit is active, so choosing the unit already
        ' shown does nothing. The CPM and scale handlers below follow the same pattern.
        If VisEspectro.Unidad = Espectral.EnumUnidad.CPM Then Interfase.CambiarEscalaFrecuencia()
    End Sub

    Private Sub MI_CambiarEscCMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CambiarEscCMP.Click
        If VisEspectro.Unidad = Espectral.EnumUnidad.Hz Then Interfase.CambiarEscalaFrecuencia()
    End Sub

    Private Sub MI_CambiarEscLin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CambiarEscLin.Click
        If VisEspectro.EscalaVertical = Espectral.EnumEscala.LOGARITMICA Then Interfase.CambiarEscalaVertical()
    End Sub

    Private Sub MI_CambiarEscLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_CambiarEscLog.Click
        If VisEspectro.EscalaVertical = Espectral.EnumEscala.LINEAL Then Interfase.CambiarEscalaVertical()
    End Sub

    Private Sub MI_Zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_MostrarSelector.Click
        Interfase.CambiarVisibilidadSelector()
    End Sub

    Private Sub MI_ZoomOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Autoescalar.Click
        Interfase.AutoEscalar()
    End Sub

    Private Sub MI_ZoomMenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ZoomMenos.Click
        VisEspectro.ZoomMenos()
    End Sub

    Private Sub MI_ZoomMas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ZoomMas.Click
        VisEspectro.ZoomMas()
    End Sub

    Private Sub MI_ZoomEnSelector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ZoomEnSelector.Click
        Interfase.ZoomEnSelector()
    End Sub

    Private Sub MI_VerPreferencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VerPreferencias.Click
    End Sub

    Private Sub MI_RpmConCursor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_RpmConCursor.Click
        If VisEspectro.CursorPrincipalVisible Then
            ' Cursor frequency times 60 gives the RPM, so a cursor at 25 Hz sets 1500 RPM. The
            ' principal cursor wins when both cursors are visible.
            ActualizarRPM(VisEspectro.FrecuenciaCursorPrincipal * 60)
        ElseIf VisEspectro.CursorArmonicasVisible Then
            ActualizarRPM(VisEspectro.FrecuenciaCursorArmonicas * 60)
        End If
    End Sub

    Private Sub MI_IngresarRpm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_IngresarRpm.Click
        Dim FornNB As FormNumericBox
        ' The dialog opens on the spectrum's current RPM if it is positive, otherwise on 1200. It
        ' passes 2000000 and 0 in the positions where the label frequency editor passes the
        ' maximum and minimum.
        If EspSeleccionado.Rpm > 0 Then
            FornNB = New FormNumericBox(MsgService.GetMsg("IngreseRPM"), "", "RPM", EspSeleccionado.Rpm, 2000000, 0, 2)
        Else
            FornNB = New FormNumericBox(MsgService.GetMsg("IngreseRPM"), "", "RPM", 1200, 2000000, 0, 2)
        End If

        If FornNB.ShowDialog = DialogResult.OK Then
            ActualizarRPM(FornNB.Value)
        End If
    End Sub

    ''' <summary>
    ''' Saves the RPM to storage first. If InsertEspectro or CambiarRPM throws, an error is shown
    ''' and the display is left unchanged, so the view never shows an RPM that was not stored.
    ''' </summary>
    Private Sub ActualizarRPM(ByVal Rpm As Single)

        Dim e As Exception
        Try
            EspectroService.InsertEspectro(CurrentEsp, Rpm)
            PuntoPresentacion.CambiarRPM(Punto.IdPunto, Rpm, True)
        Catch e

            MsgService.ShowMsg("ErrorActualizarRpmDelEspectro", MsgBoxStyle.Critical)
            Return
        End Try

        ' The changes are batched between BeginUpdate and EndUpdate. Both the entity and the
        ' displayed spectrum get the new RPM, orders are switched on if hidden, and characteristic
        ' frequencies are reloaded for OrdenCargado.
        With VisEspectro
            .BeginUpdate()
            CurrentEsp.Rpm = Rpm
            VisEspectro.EspectroSeleccionado.Rpm = Rpm

            If Not VisEspectro.OrdenesVisibles Then
                Interfase.CambiarVisibilidadOrdenes()
            End If

            CargarFrecCar(OrdenCargado, False)

            .EndUpdate()
        End With
    End Sub

    Private Sub MI_Rpm_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Rpm.Popup
        Dim EspDis As Boolean = Not EspSeleccionado Is Nothing
        MI_RpmConCursor.Enabled = EspDis And VisEspectro.CursorPrincipalVisible
        MI_IngresarRpm.Enabled = EspDis
    End Sub

    Private Sub CM_Cascada_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Cascada.Popup
        Dim EspDis As Integer, MousePos As Point, EnCabezado As Boolean
        If Not P_Cascada.Visible OrElse VisCascada.Espectros.Count <= 0 Then EspDis = 0 Else EspDis = 1
        ' The cursor position is converted to the source control's client coordinates so the
        ' viewer can tell whether the menu opened over its Y axis header.
        MousePos = CM_Cascada.SourceControl.PointToClient(Cursor.Position)
        EnCabezado = VisCascada.GetMousePlace(MousePos.X, MousePos.Y) = GraficadorBase.EMousePlace.EjeY

        ' EspDis is 0 or 1, and And with a Boolean (True is -1) gives 1 or 0. Items therefore show
        ' only when spectra are loaded: image items off the axis header, the scale item on it.
        MI_Cas_GenerarJPG.Visible = (EspDis) And (Not EnCabezado)
        MI_Cas_Copiar.Visible = (EspDis) And (Not EnCabezado)
        MI_Cas_Escala.Visible = (EspDis) And (EnCabezado)
    End Sub

    Private Sub MI_Cas_GenerarJPG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Cas_GenerarJPG.Click
        Try
            Dim Resolucion As System.Drawing.Size = ImgService.GetResolicion()
            ' The cascade is drawn into an off-screen bitmap sized by ImgService, and its Graphics
            ' is disposed before the bitmap is saved.
            Dim MiBitMap As New Drawing.Bitmap(Resolucion.Width, Resolucion.Height)
            Dim MiGraphics = Drawing.Graphics.FromImage(MiBitMap)

            VisCascada.ImprimirGrafico(MiGraphics, New System.Drawing.RectangleF(0, 0, Resolucion.Width, Resolucion.Height))
            MiGraphics.Dispose()

            ' Images go into a "JPG" folder under the selected database's path, which is created
            ' on first use.
            Dim Carpeta As String = IO.Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG")
            If Not IO.Directory.Exists(Carpeta) Then IO.Directory.CreateDirectory(Carpeta)

            ' The name follows the export pattern with "CAS", then the date as yyyyMMdd and the
            ' time in 24-hour HHmmss.
            Dim FileName As String = Maquina.Nombre + "@" + Punto.Nombre + "@" + _
                AnalisisPresentacion.VariableToString(Variable) + "@CAS@" + _
                CurrentEsp.Fecha.ToString("yyyyMMdd") + "@" + CurrentEsp.Fecha.ToString("HHmmss") + ".jpg"
            Dim FullPath As String = IO.Path.Combine(Carpeta, FileName)

            ' Saved through a stream, which takes the database path's "\" separators as the file
            ' system's; the image's own Save(path) does not.
            Using Archivo As IO.Stream = IO.File.Create(FullPath)
                MiBitMap.Save(Archivo, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using

        Catch ex As Exception
            ' Any failure while drawing, creating the folder or writing the file ends here with
            ' one generic message.
            MsgService.ShowMsg("ErrorGenerarJPG", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub MI_Cas_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Cas_Copiar.Click
        VisCascada.CopiarGraficoJpeg()
    End Sub

    Private Sub MI_Cas_Escala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Cas_Escala.Click
        VisCascada.CambiarEscala()
    End Sub

    Private Sub CM_Espectro_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Espectro.Popup
        Dim EspDis As Integer, MousePos As Point, EnCabezado As Boolean
        If Not P_Espectro.Visible OrElse VisEspectro.EspectroSeleccionado Is Nothing Then EspDis = 0 Else EspDis = 1
        MousePos = CM_Espectro.SourceControl.PointToClient(Cursor.Position)
        ' The label under the mouse is kept in Etiqueta. The rename, frequency and remove handlers
        ' act on this stored value, so they rely on this popup having run first.
        Etiqueta = VisEspectro.GetEtiqueta(MousePos.X, MousePos.Y)

        ' Over a label, only the label items are shown. Elsewhere the image and scale items follow
        ' the same EspDis and axis header rules as the cascade menu.
        If Not Etiqueta Is Nothing Then
            MI_Esp_GenerarJpg.Visible = False
            MI_Esp_Copiar.Visible = False
            MI_Esp_Escala.Visible = False
            MI_Esp_EtqNombre.Visible = True
            MI_Esp_EtqFrec.Visible = True
            MI_Esp_Separador.Visible = True
            MI_Esp_EtqQuitar.Visible = True
        Else
            EnCabezado = VisEspectro.GetMousePlace(MousePos.X, MousePos.Y) = GraficadorBase.EMousePlace.EjeY
            MI_Esp_GenerarJpg.Visible = (EspDis) And (Not EnCabezado)
            MI_Esp_Copiar.Visible = (EspDis) And (Not EnCabezado)
            MI_Esp_Escala.Visible = (EspDis) And (EnCabezado)
            MI_Esp_EtqNombre.Visible = False
            MI_Esp_EtqFrec.Visible = False
            MI_Esp_Separador.Visible = False
            MI_Esp_EtqQuitar.Visible = False
        End If
    End Sub

    Private Sub MI_Esp_GenerarJpg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Esp_GenerarJpg.Click
        Try
            Dim Resolucion As System.Drawing.Size = ImgService.GetResolicion()
            Dim MiBitMap As New Drawing.Bitmap(Resolucion.Width, Resolucion.Height)
            Dim MiGraphics = Drawing.Graphics.FromImage(MiBitMap)

            ' Same flow as the cascade image, but the spectrum viewer receives an extra True
            ' argument and the file name uses "ESP".
            VisEspectro.ImprimirGrafico(MiGraphics, New System.Drawing.RectangleF(0, 0, Resolucion.Width, Resolucion.Height), True)
            MiGraphics.Dispose()

            Dim Carpeta As String = IO.Path.Combine(DataBaseService.GetDataBaseSeleccionada.Path, "JPG")
            If Not IO.Directory.Exists(Carpeta) Then IO.Directory.CreateDirectory(Carpeta)

            Dim FileName As String = Maquina.Nombre + "@" + Punto.Nombre + "@" + _
                AnalisisPresentacion.VariableToString(Variable) + "@ESP@" + _
                CurrentEsp.Fecha.ToString("yyyyMMdd") + "@" + CurrentEsp.Fecha.ToString("HHmmss") + ".jpg"
            Dim FullPath As String = IO.Path.Combine(Carpeta, FileName)

            ' Saved through a stream, which takes the database path's "\" separators as the file
            ' system's; the image's own Save(path) does not.
            Using Archivo As IO.Stream = IO.File.Create(FullPath)
                MiBitMap.Save(Archivo, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using

        Catch ex As Exception
            MsgService.ShowMsg("ErrorGenerarJPG", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub MI_Esp_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Esp_Copiar.Click
        VisEspectro.CopiarGraficoJpeg(True)
    End Sub

    Private Sub MI_Esp_Escala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Esp_Escala.Click
        VisEspectro.CambiarEscala()
    End Sub

#End Region

#Region "Funciones Privadas Propias"

    ''' <summary>
    ''' Current points hide the RPM, orders and characteristic frequency controls and use a
    ''' logarithmic vertical scale. Vibration points show them and use a linear scale. Any other
    ''' point type leaves both untouched.
    ''' </summary>
    Private Sub HabilitarFuncionesDeEspectro()
        If TypeOf Punto Is PuntoDeCorriente Then
            MI_Rpm.Visible = False
            MI_VerEjeOrdenes.Visible = False
            MI_VerFC.Visible = False

            TB_Control.Boton_Ordenes.Visible = False
            TB_Control.Boton_AjustarRPM.Visible = False
            TB_Control.Boton_FrecCar.Visible = False

            VisEspectro.EscalaVertical = Espectral.EnumEscala.LOGARITMICA
        ElseIf TypeOf Punto Is PuntoDeVibracion Then

            MI_Rpm.Visible = True
            MI_VerEjeOrdenes.Visible = True
            MI_VerFC.Visible = True

            TB_Control.Boton_Ordenes.Visible = True
            TB_Control.Boton_AjustarRPM.Visible = True
            TB_Control.Boton_FrecCar.Visible = True

            VisEspectro.EscalaVertical = Espectral.EnumEscala.LINEAL

        End If
    End Sub

    ''' <summary>
    ''' Adds a label named by the user at the principal cursor frequency on the selected spectrum. A
    ''' cancelled dialog, or a Nothing or empty name, adds nothing.
    ''' </summary>
    Private Sub AgregarEtiqueta()
        Dim FormEtiq As FormInputName = New FormInputName(MsgService.GetMsg("NombreEtiqueta"), "")

        If FormEtiq.ShowDialog() = DialogResult.OK Then
            Dim EtNombre As String = FormEtiq.Nombre
            If EtNombre Is Nothing Then Return
            If EtNombre.Length() = 0 Then Return

            Dim Etq As New ClsEtiqueta(EtNombre, VisEspectro.FrecuenciaCursorPrincipal)

            ' The label is added inside BeginUpdate and EndUpdate, and labels are made visible so
            ' the new one appears at once.
            VisEspectro.BeginUpdate()
            VisEspectro.EspectroSeleccionado.Etiquetas.Add(Etq)
            VisEspectro.EtiquetasVisibles = True
            VisEspectro.EndUpdate()
        End If
    End Sub

    Private Sub MI_Esp_EtqNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Esp_EtqNombre.Click
        ' The prompt text includes the label's current name. Only a non-empty new name replaces
        ' it.
        Dim FormEtiq As FormInputName = New FormInputName(MsgService.GetMsg("NombreEtiqueta", Etiqueta.Texto), "")

        If FormEtiq.ShowDialog() = DialogResult.OK Then
            Dim EtNombre As String = FormEtiq.Nombre
            If EtNombre Is Nothing Then Return
            If EtNombre.Length() = 0 Then Return
            Etiqueta.Texto = EtNombre
        End If
    End Sub

    Private Sub MI_Esp_EtqFrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Esp_EtqFrec.Click
        ' Label frequencies are kept in Hz. In CPM mode the value and limits are shown times 60
        ' and the result is divided back, so entering 1800 stores 30 Hz.
        Select Case VisEspectro.Unidad
            Case Espectral.EnumUnidad.CPM
                Dim FornNB As FormNumericBox = New FormNumericBox( _
                                                    Etiqueta.Texto, _
                                                    MsgService.GetMsg("FrecuenciaEtiqueta") + ":", _
                                                    "CPM", _
                                                    Etiqueta.Frecuencia * 60, _
                                                    VisEspectro.MaxFrec * 60, _
                                                    VisEspectro.MinFrec * 60, _
                                                    0)
                If FornNB.ShowDialog() = DialogResult.OK Then Etiqueta.Frecuencia = FornNB.Value / 60

            Case Espectral.EnumUnidad.Hz
                Dim FornNB As FormNumericBox = New FormNumericBox( _
                                                        Etiqueta.Texto, _
                                                        MsgService.GetMsg("FrecuenciaEtiqueta") + ":", _
                                                        "Hz", _
                                                        Etiqueta.Frecuencia, _
                                                        VisEspectro.MaxFrec, _
                                                        VisEspectro.MinFrec, _
                                                        0)
                If FornNB.ShowDialog() = DialogResult.OK Then Etiqueta.Frecuencia = FornNB.Value
        End Select

    End Sub

    Private Sub MI_Esp_EtqQuitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Esp_EtqQuitar.Click
        ' Removes the label stored by CM_Espectro_Popup from the selected spectrum's label list.
        VisEspectro.EspectroSeleccionado.Etiquetas.Remove(Etiqueta)
    End Sub

#End Region

#Region "Estado"

    ''' <summary>
    ''' Removes this form from EspViewers when it is disposed, so that collection does not keep
    ''' closed viewers.
    ''' </summary>
    Private Sub Visualizador_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        EspViewers.Remove(Me)
    End Sub

#End Region

End Class
