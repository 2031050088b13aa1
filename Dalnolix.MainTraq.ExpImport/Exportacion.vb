' Exports a folder's machines, or a single machine, with their points and history into a binary
' file the user picks. The file is written on a background thread while a progress dialog is
' shown. The save button checks the date ranges of the checked sections, opens the file and calls
' ComenzarExportacion. That method builds the list of machine ids and starts Exportar on a
' low-priority thread. Exportar writes a header, a machine count and an offset table, then hands
' each machine to ExportarMaquina, which calls the per-point and per-machine section writers in a
' fixed order that defines the file layout. The writer, stream, file name and cancel flag are
' shared by the UI thread and the worker, and the progress form's cancel event stops the worker
' and removes the partial file.
Option Explicit On
Imports Dalnolix.MainTraq
Imports Dalnolix.MainTraq.Service
Imports System.IO

Public Class Exportacion
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Id of the folder whose machines are exported. When it is non-zero it takes precedence over
    ''' Maquina, and when both are zero the export is aborted before anything is written.
    ''' </summary>
    Public Carpeta As Integer = 0
    ''' <summary>
    ''' Id of a single machine to export, used only when Carpeta is zero.
    ''' </summary>
    Public Maquina As Integer = 0
    Private BW As BinaryWriter
    Private FS As FileStream
    ''' <summary>
    ''' Set by the cancel handler before the worker is aborted, so the worker's error path can tell
    ''' a cancel from a write failure and leave cleanup to the handler.
    ''' </summary>
    Private SeCanceloEscritura As Boolean = False
    ''' <summary>
    ''' Written at the start of every file as 25 single-byte characters, since BinaryWriter encodes
    ''' these ASCII characters one byte each with its default UTF-8 encoding.
    ''' </summary>
    Private Const STRINGID As String = "ARCHIVO MTP VERSION 1.0  "
    ''' <summary>
    ''' Kept so the partial file can be deleted on a write failure or a cancel.
    ''' </summary>
    Private Filename As String
    Private TExportar As Threading.Thread
    ''' <summary>
    ''' Machine ids to export, in file order. Its count sizes the offset table and each machine's
    ''' share of the progress bar.
    ''' </summary>
    Private ArregloMaquinas As ArrayList
    ''' <summary>
    ''' Appends Titulo to the designer caption, which ComenzarExportacion also copies to the
    ''' progress form.
    ''' </summary>
    Public Sub New(ByVal Titulo As String)
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.Text = Me.Text & " " & Titulo
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Each of the three sections starts with a range covering the last month up to now.
        Dim Hasta As Date = Now()
        Dim Desde As Date = Hasta.AddMonths(-1)
        DTP_Espectros_Hasta.Value = Hasta
        DTP_Espectros_Desde.Value = Desde
        DTP_FDO_Hasta.Value = Hasta
        DTP_FDO_Desde.Value = Desde
        DTP_Mediciones_Hasta.Value = Hasta
        DTP_Mediciones_Desde.Value = Desde
    End Sub

    Private Sub B_GuardarComo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_GuardarComo.Click
        'Verificar que el intervalo de tiempo sea correcto y es todo
        Dim Str As String = MsgService.GetMsg("ErrorConfiguarFechas")
        ' Every bad range is collected before one message is shown, so the user sees all problems
        ' at once. Only checked sections are validated, and an equal Desde and Hasta counts as an
        ' error.
        Dim HayError As Boolean = False

        If CB_Mediciones.Checked And DTP_Mediciones_Hasta.Value <= DTP_Mediciones_Desde.Value Then
            HayError = True
            Str &= vbCrLf & MsgService.GetMsg("FechaHastaPosteriorADesdeEnMed")
        End If
        If CB_FdO.Checked And DTP_FDO_Hasta.Value <= DTP_FDO_Desde.Value Then
            HayError = True
            Str &= vbCrLf & MsgService.GetMsg("FechaHastaPosteriorADesdeEnFdo")
        End If
        If CB_Espectros.Checked And DTP_Espectros_Hasta.Value <= DTP_Espectros_Desde.Value Then
            HayError = True
            Str &= vbCrLf & MsgService.GetMsg("FechaHastaPosteriorADesdeEnEsp")
        End If

        If HayError Then 'Manejar errores
            MsgBox(Str, MsgBoxStyle.Exclamation)
            ' Resetting the result keeps this dialog open so the user can correct the dates.
            DialogResult = DialogResult.None
            Exit Sub
        End If

        SFD_Exportar.DefaultExt = "mtq"
        SFD_Exportar.Filter = MsgService.GetMsg("FiltroArchivoMTQ")
        SFD_Exportar.AddExtension = True
        SFD_Exportar.RestoreDirectory = True
        If SFD_Exportar.ShowDialog() = DialogResult.OK Then
            ' Stored in the field so the worker and the cancel handler can delete the file later.
            Filename = SFD_Exportar.FileName
            'Abrir el archivo FileStream y el BinaryWriter
            Me.Hide()
            Try
                FS = New FileStream(Filename, FileMode.Create, FileAccess.Write)
                BW = New BinaryWriter(FS)
            Catch Ex As Exception
                'El archivo esta en uso (obvio, porque la operacion de guardar como lo abrio para leer y saber si queremos reemplazarlo)
                MsgService.ShowMsg("ErrorIntentandoEscribirArchivo", MsgBoxStyle.Critical)
                Try
                    ' Removes any file the save dialog may have left, ignoring a failure to do so.
                    File.Delete(Filename)
                Catch
                End Try
                DialogResult = DialogResult.None
                Exit Sub
            End Try
            ' Runs the whole export; this form's result then becomes whatever the progress dialog
            ' returns.
            ComenzarExportacion()
        Else
            ' Cancelling the save dialog leaves this form open.
            DialogResult = DialogResult.None
        End If
    End Sub

    ''' <summary>
    ''' Each section's date group is enabled only while its checkbox is checked.
    ''' </summary>
    Private Sub CB_Mediciones_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_Mediciones.CheckedChanged
        GB_Mediciones.Enabled = CB_Mediciones.Checked
    End Sub
    Private Sub CB_FdO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_FdO.CheckedChanged
        GB_FDO.Enabled = CB_FdO.Checked
    End Sub
    Private Sub CB_Espectros_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_Espectros.CheckedChanged
        GB_Espectros.Enabled = CB_Espectros.Checked
    End Sub
    ''' <summary>
    ''' The height is the button and export panels plus a 30-pixel margin, plus the panel of each
    ''' checked section. For example, panels of 40 and 60 with only a 120-high Mediciones panel
    ''' checked give 40+60+30+120 = 250.
    ''' </summary>
    Private Sub AjustarForm()
        Dim AlturaTotal As Integer
        AlturaTotal = PanelBotones.Height + PanelExportar.Height + 30
        If CB_Mediciones.Checked Then
            AlturaTotal += PanelMediciones.Height
        End If
        If CB_FdO.Checked Then
            AlturaTotal += PanelFdO.Height
        End If
        If CB_Espectros.Checked Then
            AlturaTotal += PanelEspectros.Height
        End If
        Me.Height = AlturaTotal
    End Sub
    ''' <summary>
    ''' WithEvents lets Form_Progress_OnUpLoadCancel handle the cancel event of this progress form.
    ''' </summary>
    Private WithEvents Form_Progress As New FormProgress 'Para definirla como evento del formulario
    Private Sub ComenzarExportacion()
        If Carpeta <> 0 Then 'Carpeta
            ' For a folder, the machine ids come from the folder in the order the service returns
            ' them.
            ArregloMaquinas = MaquinaService.GetIdMaquinasDeCarpeta(Carpeta)
            TExportar = New Threading.Thread(AddressOf Exportar)
        ElseIf Maquina <> 0 Then 'Maquina
            ' A single machine is wrapped in a list so Exportar handles both cases the same way.
            ArregloMaquinas = New ArrayList
            ArregloMaquinas.Add(Maquina)
            TExportar = New Threading.Thread(AddressOf Exportar)
        Else
            ' With neither id set there is nothing to export, so Abort is returned without showing
            ' progress.
            DialogResult = Windows.Forms.DialogResult.Abort
            Exit Sub
        End If

        Form_Progress.Text = Me.Text
        Form_Progress.SetDetalle(MsgService.GetMsg("PreparandoParaExportar"))
        Form_Progress.SetProgreso(FormProgress.ProgressImage.Ninguna, 0)

        ' Copying the UI culture makes the messages fetched on the worker use the same culture as
        ' the form.
        TExportar.CurrentUICulture = System.Threading.Thread.CurrentThread.CurrentUICulture
        TExportar.Priority = Threading.ThreadPriority.Lowest
        TExportar.Start()
        ' ShowDialog blocks this thread until the progress form closes, while the worker writes
        ' the file.
        DialogResult = Form_Progress.ShowDialog()
    End Sub
    ''' <summary>
    ''' The layout is: the header characters, an Int32 machine count, one Int32 offset per machine,
    ''' then each machine's block. The table is first filled with the machine ids as placeholders,
    ''' so the blocks begin after it. Once all blocks are written, the writer seeks back and
    ''' overwrites the table with each block's start position. With two machines, 25 header bytes
    ''' plus 4 count bytes put the table at 29, so the first block starts at 37.
    ''' </summary>
    Private Sub Exportar()
        Try
            'Escribo Stringid
            Dim SIDChar As Char() = STRINGID.ToCharArray

            'Escribiendo las cosas en su lugar
            BW.Write(SIDChar)
            Dim PosArregloOffset As Long

            ' A null list gives a file whose count is zero, with no offset table.
            If ArregloMaquinas Is Nothing Then
                BW.Write(0)
            Else
                'Escribo la cantidad de maquinas
                BW.Write(ArregloMaquinas.Count)

                'Recuerdo en donde empieza mi arreglo de offsets
                PosArregloOffset = BW.Seek(0, SeekOrigin.Current)

                'y lo creo, todavia con datos comodin
                For Each M As Integer In ArregloMaquinas
                    BW.Write(M)
                Next
                BW.Flush()

                'Ahora escribo las cosas en orden, comenzando por en donde estoy
                Dim Offset(ArregloMaquinas.Count - 1) As Integer
                Dim i As Integer = 0
                For Each M As Integer In ArregloMaquinas
                    ' The position where this machine's block begins, kept for the offset table.
                    Offset(i) = BW.Seek(0, SeekOrigin.Current)
                    'Exportar una máquina
                    ExportarMaquina(M, 100 * i / ArregloMaquinas.Count, 100 / ArregloMaquinas.Count)
                    i += 1
                    BW.Flush()
                Next

                'Ahora tendria que actualizar la tabla de offsets, y para ello me voy al Start
                BW.Seek(PosArregloOffset, SeekOrigin.Begin)
                For i = 0 To ArregloMaquinas.Count - 1
                    BW.Write(Offset(i))
                Next

            End If

            BW.Close()
            FS.Close()

            ' Reports completion to the progress form with the success message and a full bar.
            Form_Progress.UpLoadFinish(False, "")
            Form_Progress.SetDetalle(MsgService.GetMsg("ExportacionExitosa"))
            Form_Progress.SetProgreso(FormProgress.ProgressImage.Ninguna, 100)
        Catch Ex As Exception
            ' Closing is attempted again on failure, and errors are ignored because the writer may
            ' already be closed.
            Try
                BW.Close()
                FS.Close()
            Catch
            End Try
            ' On cancel the handler closes and deletes the file itself, so only real failures
            ' report an error and delete the partial file here.
            If Not SeCanceloEscritura Then
                Form_Progress.UpLoadFinish(False, "")
                Form_Progress.SetDetalle(MsgService.GetMsg("ErrorEscribirArchivo"))
                Form_Progress.SetProgreso(FormProgress.ProgressImage.Ninguna, 0)
                Try
                    File.Delete(Filename)
                Catch
                End Try
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Writes one machine block in this order: the machine record, the Datos length and content, an
    ''' optional JPEG image, its points with their sections, then diagnostics, maintenance and
    ''' frequencies. PorcentajeActual is where this machine's progress starts and
    ''' PorcentajeDeMaquina is its share.
    ''' </summary>
    Private Sub ExportarMaquina(ByVal M As Integer, ByVal PorcentajeActual As Single, ByVal PorcentajeDeMaquina As Single)
        Dim MaquinaBDA As Entity.Maquina = MaquinaService.GetMaquina(M)
        Form_Progress.SetDetalle(MsgService.GetMsg("Exportando", MaquinaBDA.Nombre))
        Form_Progress.SetProgreso(FormProgress.ProgressImage.Maquinas, CShort(PorcentajeActual))
        'Escribir: Maquina
        BW.Write(ObjectToByte(Convertir.A_Estructura(MaquinaBDA)))

        'Escribir Info / campos tipo sting
        If MaquinaBDA.Datos Is Nothing OrElse MaquinaBDA.Datos.Length = 0 Then
            BW.Write(0)
        Else
            BW.Write(MaquinaBDA.Datos.Length)
            BW.Write(MaquinaBDA.Datos)
        End If

        'Grabar imagen - Convertirla a JPG para ahorrar algun espacio
        If CB_Imagen.Checked Then
            Dim Imagen As Image = MaquinaService.GetImagenDeMaquina(M)
            If Imagen Is Nothing Then
                BW.Write(0)
            Else
                'Cambiando el tamaño
                Dim ratiox As Single = Imagen.Width / 1024
                Dim ratioy As Single = Imagen.Height / 768
                ' Scaling by the larger ratio fits the image inside 1024x768 and keeps its aspect.
                ' For example, 2048x1024 gives ratios 2 and 1.33, so it is reduced to 1024x512.
                ' Images already inside the box keep their size and are only re-encoded as JPEG.
                Dim ratio As Single = Math.Max(ratiox, ratioy)
                Dim PMat As MemoryStream = New MemoryStream
                Dim bm2 As Bitmap
                If ratio > 1 Then
                    bm2 = New Bitmap(Imagen, CInt(Imagen.Width / ratio), CInt(Imagen.Height / ratio))
                    Dim g As Graphics = Graphics.FromImage(bm2)
                    g.DrawImage(Imagen, 0, 0, Imagen.Width / ratio, Imagen.Height / ratio)
                    g.Dispose()
                Else
                    bm2 = CType(Imagen, Bitmap)
                End If
                bm2.Save(PMat, Imaging.ImageFormat.Jpeg)
                Dim Bt(CInt(PMat.Length - 1)) As Byte
                ' GetBuffer can be longer than the data written, so only Length bytes are copied.
                Array.Copy(PMat.GetBuffer, Bt, PMat.Length)
                BW.Write(Bt.Length)
                BW.Write(Bt)
                BW.Flush()
                PMat.Close()
                ' When no resize was needed, bm2 is the same object as Imagen, so that object is
                ' disposed only once.
                If bm2 IsNot Imagen Then bm2.Dispose()
                Imagen.Dispose()
            End If
        Else
            BW.Write(0)
        End If

        ExportarPuntos(M, PorcentajeActual, PorcentajeDeMaquina, MaquinaBDA.Nombre)

        'Escribir Diagnosticos
        ExportarDiagnosticos(M, MaquinaBDA.Nombre)

        'Mantenimientos
        ExportarMantenimientos(M, MaquinaBDA.Nombre)

        'Agendas
        ExportarFrecuencias(M, MaquinaBDA.Nombre)

    End Sub
    ''' <summary>
    ''' Writes a point count, then for each point its record followed by analysis, measurements,
    ''' spectra and waveforms. A point's progress advances in quarters of its share. With a machine
    ''' starting at 50 with share 25 and 2 points, point i = 1 starts at 62.5 and the steps add
    ''' 3.125, 6.25, 9.375 and 12.5. A null id list writes a zero count.
    ''' </summary>
    Private Sub ExportarPuntos(ByVal M As Integer, ByVal PorcentajeActual As Single, ByVal PorcentajeDeMaquina As Single, ByVal NombreDeMaquina As String)
        Dim Puntos As ArrayList = PuntoService.GetIdPuntosDeMaquina(M)
        If Puntos Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(Puntos.Count)
        Dim PuntoBDA As Entity.Punto
        Dim i As Integer = 0
        For Each P As Integer In Puntos

            PuntoBDA = PuntoService.GetPunto(P)

            Form_Progress.SetDetalle(MsgService.GetMsg("Exportando", NombreDeMaquina & "-" & PuntoBDA.Nombre))
            Form_Progress.SetProgreso(FormProgress.ProgressImage.Puntos, CShort(PorcentajeActual + (PorcentajeDeMaquina * i / Puntos.Count)))

            'Meterlo en el archivo
            BW.Write(ObjectToByte(Convertir.A_Estructura(PuntoBDA)))
            BW.Flush()

            'Saco Analisis
            ExportarAnalisis(P, NombreDeMaquina & "-" & PuntoBDA.Nombre)
            Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, CShort(PorcentajeActual + (PorcentajeDeMaquina * i / Puntos.Count) + PorcentajeDeMaquina / Puntos.Count / 4))
            'Saco Mediciones
            ExportarMediciones(P, NombreDeMaquina & "-" & PuntoBDA.Nombre)
            Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, CShort(PorcentajeActual + (PorcentajeDeMaquina * i / Puntos.Count) + PorcentajeDeMaquina / Puntos.Count / 2))
            ' Espectros
            ExportarEspectros(P, NombreDeMaquina & "-" & PuntoBDA.Nombre)
            Form_Progress.SetProgreso(FormProgress.ProgressImage.Espectro, CShort(PorcentajeActual + (PorcentajeDeMaquina * i / Puntos.Count) + PorcentajeDeMaquina / Puntos.Count * 3 / 4))
            ' Formas de onda
            ExportarFormasDeOnda(P, NombreDeMaquina & "-" & PuntoBDA.Nombre)
            Form_Progress.SetProgreso(FormProgress.ProgressImage.FormaDeOnda, CShort(PorcentajeActual + (PorcentajeDeMaquina * i / Puntos.Count) + PorcentajeDeMaquina / Puntos.Count))
            i += 1
        Next
        ' Progress ends at the end of this machine's share, even when the machine has no points.
        Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, CShort(PorcentajeActual + (PorcentajeDeMaquina)))

    End Sub
    ''' <summary>
    ''' Writes the analysis count, then each record followed by its mask. The mask is written as an
    ''' Int32 length and that many Single values, or a zero length when there is no mask. Mascara
    ''' must be castable to a Single array.
    ''' </summary>
    Private Sub ExportarAnalisis(ByVal P As Integer, ByVal Nombre As String)
        Dim Analisis As ArrayList = AnalisisService.GetAnalisisDePunto(P)
        If Analisis Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(Analisis.Count)
        For Each A As Entity.Analisis In Analisis
            Form_Progress.SetDetalle(MsgService.GetMsg("ExportandoAnalisis", Nombre))
            BW.Write(ObjectToByte(Convertir.A_Estructura(A)))
            If A.Mascara Is Nothing Then
                BW.Write(0)
            Else
                Dim ArregloMascara() As Single = CType(A.Mascara, Single())
                BW.Write(ArregloMascara.Length)
                For i As Integer = 0 To ArregloMascara.Length - 1
                    BW.Write(ArregloMascara(i))
                Next
            End If
            BW.Flush()
        Next
    End Sub
    Private Sub ExportarMediciones(ByVal P As Integer, ByVal Nombre As String)
        ' An unchecked section still writes a zero count, so every point keeps the same sequence
        ' of sections.
        If Not CB_Mediciones.Checked Then
            BW.Write(0)
            Return
        End If
        ' Only measurements inside the chosen Desde to Hasta range are fetched.
        Dim Mediciones As ArrayList = MedicionService.GetMediciones(P, DTP_Mediciones_Desde.Value, DTP_Mediciones_Hasta.Value)
        If Mediciones Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(Mediciones.Count)
        For Each M As Entity.Medicion In MedicionService.GetMediciones(P, DTP_Mediciones_Desde.Value, DTP_Mediciones_Hasta.Value)
            Form_Progress.SetDetalle(MsgService.GetMsg("ExportandoMediciones", Nombre))
            BW.Write(ObjectToByte(Convertir.A_Estructura(M)))
            BW.Flush()
        Next

    End Sub
    ''' <summary>
    ''' Writes the spectra in the chosen range. For each one it writes the record, then three
    ''' length-prefixed fields from its memo: the comment, the serialized layout and the line
    ''' values. A missing memo writes three zero lengths, so the same three fields are always
    ''' present.
    ''' </summary>
    Private Sub ExportarEspectros(ByVal P As Integer, ByVal Nombre As String)
        If Not CB_Espectros.Checked Then
            BW.Write(0)
            Return
        End If
        Dim lCantidad As Integer = 0
        Dim esps As ArrayList = EspectroService.GetEspectros(P, DTP_Espectros_Desde.Value, DTP_Espectros_Hasta.Value)
        If esps Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(esps.Count)
        For Each esp As Entity.Espectro In esps
            Dim Mensaje() As String = New String() {Nombre, esp.Variable.ToString}
            Form_Progress.SetDetalle(MsgService.GetMsg("ExportandoEspectro", Mensaje))
            Dim espEM As Entity.EspectroMemo = EspectroService.GetEspectroMemo(esp, Nothing)
            BW.Write(ObjectToByte(Convertir.A_Estructura(esp)))

            If espEM Is Nothing Then
                BW.Write(0) 'Comentario
                BW.Write(0) 'Layout
                BW.Write(0) 'Lineas
            Else
                'Comentario
                If espEM.Comentarios Is Nothing OrElse espEM.Comentarios.Length = 0 Then
                    BW.Write(0)
                Else
                    BW.Write(espEM.Comentarios.Length)
                    BW.Write(espEM.Comentarios)
                End If
                'Layout
                If espEM.Layout Is Nothing Then
                    BW.Write(0)
                Else
                    'Convirtiendo el estado en una cadena binaria
                    Dim BinaryFormatter1 As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    Dim PMat As New MemoryStream
                    BinaryFormatter1.Serialize(PMat, espEM.Layout)
                    Dim Bt(CInt(PMat.Length - 1)) As Byte
                    Array.Copy(PMat.GetBuffer, Bt, PMat.Length)
                    BW.Write(Bt.Length)
                    BW.Write(Bt)
                    PMat.Close()
                End If

                'Datos del espectro en si
                Dim Muestras() As Single = espEM.Lineas
                If Muestras Is Nothing Then
                    BW.Write(0)
                Else
                    BW.Write(Muestras.Length)
                    For i As Integer = 0 To Muestras.Length - 1
                        BW.Write(Muestras(i))
                    Next
                End If
            End If
            BW.Flush()

        Next
    End Sub
    ''' <summary>
    ''' Uses the same per-record layout as ExportarEspectros, taking the comment, layout and
    ''' Muestras from the waveform memo.
    ''' </summary>
    Private Sub ExportarFormasDeOnda(ByVal P As Integer, ByVal Nombre As String)
        If Not CB_FdO.Checked Then
            BW.Write(0)
            Return
        End If
        Dim fdos As ArrayList = FormaDeOndaService.GetFormasDeOndas(P, DTP_FDO_Desde.Value, DTP_FDO_Hasta.Value)
        If fdos Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(fdos.Count)
        For Each Fdo As Entity.FormaDeOnda In fdos
            Dim Mensaje() As String = New String() {Nombre, Fdo.Variable.ToString}
            Form_Progress.SetDetalle(MsgService.GetMsg("ExportandoFdo", Mensaje))
            Dim fdoEM As Entity.FormaDeOndaMemo = FormaDeOndaService.GetFormaDeOndaMemo(Fdo, Nothing)
            BW.Write(ObjectToByte(Convertir.A_Estructura(Fdo)))
            If fdoEM Is Nothing Then
                BW.Write(0) 'Comentario
                BW.Write(0) 'Layout
                BW.Write(0) 'Muestras
            Else
                'Comentario
                If fdoEM.Comentarios Is Nothing OrElse fdoEM.Comentarios.Length = 0 Then
                    BW.Write(0)
                Else
                    BW.Write(fdoEM.Comentarios.Length)
                    BW.Write(fdoEM.Comentarios)
                End If
                'Layout
                If fdoEM.Layout Is Nothing Then
                    BW.Write(0)
                Else
                    'Convirtiendo el estado en una cadena binaria
                    Dim BinaryFormatter1 As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    Dim PMat As New MemoryStream
                    BinaryFormatter1.Serialize(PMat, fdoEM.Layout)
                    Dim Bt(CInt(PMat.Length - 1)) As Byte
                    Array.Copy(PMat.GetBuffer, Bt, PMat.Length)
                    BW.Write(Bt.Length)
                    BW.Write(Bt)
                    PMat.Close()
                End If

                'Datos del Fdo en si
                Dim Muestras() As Single = fdoEM.Muestras
                If Muestras Is Nothing Then
                    BW.Write(0)
                Else
                    BW.Write(Muestras.Length)
                    For i As Integer = 0 To Muestras.Length - 1
                        BW.Write(Muestras(i))
                    Next
                End If
            End If
            BW.Flush()
        Next
    End Sub
    ''' <summary>
    ''' Writes the diagnostic count, then each diagnostic record fetched by id. No variable-length
    ''' data follows a record.
    ''' </summary>
    Private Sub ExportarDiagnosticos(ByVal M As Integer, ByVal NombreDeMaquina As String)
        Dim Diagnosticos As ArrayList = DiagnosticoService.GetIdDiagnosticosDeMaquina(M)
        If Diagnosticos Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(Diagnosticos.Count)
        Form_Progress.SetDetalle(MsgService.GetMsg("ExportandoDiagnosticos", NombreDeMaquina))
        Dim D As Entity.Diagnostico
        For Each d1 As Integer In Diagnosticos
            D = DiagnosticoService.GetDiagnostico(d1)
            BW.Write(ObjectToByte(Convertir.A_Estructura(D)))
            BW.Flush()
        Next
    End Sub
    ''' <summary>
    ''' Each maintenance record is followed by its description length and content. Null and empty
    ''' descriptions both become a zero length.
    ''' </summary>
    Private Sub ExportarMantenimientos(ByVal Maq As Integer, ByVal NombreDeMaquina As String)
        Dim Mantenimientos As ArrayList = MantenimientoService.GetIdMantenimientosDeMaquina(Maq)
        If Mantenimientos Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(Mantenimientos.Count)
        Form_Progress.SetDetalle(MsgService.GetMsg("ExportandoMantenimientos", NombreDeMaquina))
        For Each M As Integer In Mantenimientos
            Dim Mant As Entity.Mantenimiento = MantenimientoService.GetMantenimiento(M)
            BW.Write(ObjectToByte(Convertir.A_Estructura(Mant)))
            If Mant.Descripcion Is Nothing Then
                BW.Write(0)
            ElseIf Mant.Descripcion.Length = 0 Then
                BW.Write(0)
            Else
                BW.Write(Mant.Descripcion.Length)
                BW.Write(Mant.Descripcion)
            End If
            BW.Flush()
        Next
    End Sub
    ''' <summary>
    ''' Writes the frequency count and their fixed-size records, with no extra data after each one.
    ''' </summary>
    Private Sub ExportarFrecuencias(ByVal Maq As Integer, ByVal NombreDeMaquina As String)
        Dim Frecuencias As ArrayList = FrecuenciaService.GetFrecuencias(Maq)
        If Frecuencias Is Nothing Then
            BW.Write(0)
            Return
        End If
        BW.Write(Frecuencias.Count)
        Form_Progress.SetDetalle(MsgService.GetMsg("ExportandoFrecuencias", NombreDeMaquina))
        For Each Fr As Entity.Frecuencia In Frecuencias
            BW.Write(ObjectToByte(Convertir.A_Estructura(Fr)))
            BW.Flush()
        Next
    End Sub
    ''' <summary>
    ''' Copies a structure into a byte array of its unmanaged size. The array is pinned so its
    ''' address stays fixed while StructureToPtr writes into it, and the pin is released before the
    ''' array is returned. Passing False skips freeing old contents, since the new array holds none.
    ''' </summary>
    Private Function ObjectToByte(ByVal Obj As Object) As Byte()
        Dim ByteArray(System.Runtime.InteropServices.Marshal.SizeOf(Obj.GetType) - 1) As Byte
        Dim Handler As Runtime.InteropServices.GCHandle = Runtime.InteropServices.GCHandle.Alloc(ByteArray, Runtime.InteropServices.GCHandleType.Pinned)
        Runtime.InteropServices.Marshal.StructureToPtr(Obj, Handler.AddrOfPinnedObject(), False)
        Handler.Free()
        Return ByteArray
    End Function
    ''' <summary>
    ''' Runs when the user cancels in the progress form. The flag is set before Abort so the
    ''' worker's catch skips its own error handling. Join waits until the worker has stopped, and
    ''' only then are the writer and stream closed and the partial file deleted, ignoring any
    ''' failure.
    ''' </summary>
    Private Sub Form_Progress_OnUpLoadCancel() Handles Form_Progress.OnUpLoadCancel
        SeCanceloEscritura = True
        TExportar.Abort()
        TExportar.Join()
        Try
            BW.Close()
            FS.Close()
            File.Delete(Filename)
        Catch
        End Try
    End Sub
End Class
