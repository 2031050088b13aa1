Imports System.IO
Imports System.xml
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion
Imports Dalnolix.MainTraq.Service
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.InteropServices

''' <summary>
''' Imports a user-chosen binary file of machine data into the data services, on a low-priority
''' background thread while a modal progress dialog is shown. After the header text is checked, a
''' table of byte offsets is read and the reader seeks to each machine in turn. Each machine's
''' fixed-size marshaled records are interleaved with length-prefixed strings, images, float arrays
''' and serialized layouts, and each record is inserted or updated through its service. All readers
''' share one FileStream and BinaryReader, so each must consume exactly its own bytes in file order.
''' Error flags and the accumulated TextoError feed FinalizarImportacion, and a cancel from the
''' dialog aborts the thread.
''' </summary>
Public Class Importacion

#Region "Declaraciones Varias"

    ''' <summary>
    ''' Created once per instance and declared WithEvents, so its cancel event reaches
    ''' Form_Progress_OnUpLoadCancel; Importar shows it modally while the worker thread reports into
    ''' it.
    ''' </summary>
    Dim WithEvents Form_Progress As New FormProgress
    Dim OPF As OpenFileDialog
    Dim Hilo As System.Threading.Thread
    'Identificador del archivo
    Const STRINGID As String = "ARCHIVO MTP VERSION 1.0  "

    'Variables Para Importar
    Dim FS As FileStream
    ''' <summary>
    ''' Reads straight from FS, so FS.Seek calls elsewhere also move where the next BR read starts.
    ''' </summary>
    dim BR As BinaryReader
    ''' <summary>
    ''' Byte offsets of each machine block, filled by LeerIndices and walked in file order by
    ''' LeerConHilo.
    ''' </summary>
    Dim IndicesMaquinas As New ArrayList
    ''' <summary>
    ''' Destination folder set by Importar and stamped on every imported machine.
    ''' </summary>
    Dim CarpetaDestino As Int32
    ''' <summary>
    ''' Error report text, reset to a header by LeerConHilo and then extended by one line per failed
    ''' record.
    ''' </summary>
    Dim TextoError As String
    ''' <summary>
    ''' Set when single records fail but the file as a whole was read; it does not change the result
    ''' of Importar.
    ''' </summary>
    Dim ErroresDuranteImportacion As Boolean = False
    ''' <summary>
    ''' Fatal flags: a read exception or a header mismatch. Importar returns False if either is set.
    ''' </summary>
    Dim ErrorLectura As Boolean
    dim ErrorArchivo As Boolean
    ''' <summary>
    ''' Once the user agrees to overwrite existing machines, no further prompt is shown for this
    ''' instance.
    ''' </summary>
    Dim MensajeMostrado As Boolean = False
#End Region

#Region "Proceso de Importacion"

    ''' <summary>
    ''' Returns False when the dialog is cancelled. Otherwise the result reflects only the fatal
    ''' flags, so an import with some failed records still returns True.
    ''' </summary>
    Public Function Importar(ByVal CarpetaDestino As Int32) As Boolean
        Me.CarpetaDestino = CarpetaDestino

        'Preparo El diálogo para buscar archivo
        OPF = New OpenFileDialog
        ' AddExtension appends the default extension when the user types a file name without one.
        OPF.DefaultExt = "mtq"
        OPF.Filter = MsgService.GetMsg("FiltroArchivoMTQ")
        OPF.AddExtension = True
        OPF.RestoreDirectory = True

        'Si el usuario apretó ok
        If OPF.ShowDialog() = DialogResult.OK Then
            'Inicio importacion
            Hilo = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Me.LeerConHilo))
            ' The thread starts before ShowDialog because ShowDialog blocks the calling thread
            ' until the progress form closes; the return value is read only after that.
            Hilo.Priority = Threading.ThreadPriority.Lowest
            Hilo.Start()

            Form_Progress.Text = MsgService.GetMsg("ImportaciondeMAINTraq")
            Form_Progress.ShowDialog()
            'Si está todo OK
            Return (Not ErrorLectura) And (not ErrorArchivo)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs on the worker thread. Any exception not caught inside a machine lands in the outer
    ''' Catch and marks the whole read as failed.
    ''' </summary>
    Private Sub LeerConHilo()
        Dim Posicion As Int32

        ' The per-record error lines appended during the import follow this header.
        TextoError = MsgService.GetMsg("ErroresDuranteImportacion") + ":" + vbNewLine + vbNewLine
        ErroresDuranteImportacion = False

        ' The header is read with ReadChars of as many characters as STRINGID has; how many bytes
        ' that takes depends on the reader's text encoding.
        Try
            'Abro archivo y binary reader
            FS = New System.IO.FileStream(OPF.FileName, FileMode.Open, FileAccess.Read)
            BR = New BinaryReader(FS)

            'Recupero el ID
            Dim CharID As Char() = BR.ReadChars(STRINGID.Length)

            'Si ambos ID son iguales...
            If New String(CharID) = STRINGID Then
                'Llamo al metodo que lee los indices. A su vez este carga la coleccion de indices
                LeerIndices()
                'Recorro cada punto segun los indices
                Dim I As Int32 = 0
                ' Offsets are absolute, so a failure inside one machine (caught in LeerMaquina)
                ' does not misalign the next one. VB division is floating point: with 3 machines
                ' they start at 0, 33.3 and 66.7, each with a share of 33.3.
                For Each Posicion In IndicesMaquinas
                    LeerMaquina(Posicion, 100 * I / IndicesMaquinas.Count, 100 / IndicesMaquinas.Count)
                    I += 1
                Next
            Else
                ' Nothing past the header is read, and no data is written.
                ErrorArchivo = true
            End If

        Catch ex As Exception
            Dim error1 As String = ex.Message
            ErrorLectura = True
        Finally
            ' The inner Try swallows failures while closing, such as BR being Nothing when the
            ' file could not be opened.
            Try
                BR.Close()
                FS.Close()
            Catch
            End Try
        End Try

        ' Reached after normal completion or a caught error. After Thread.Abort the abort is
        ' re-raised at the end of the Catch, so this line is not reached in that case.
        FinalizarImportacion(ErrorLectura, ErrorArchivo)
    End Sub


    ''' <summary>
    ''' Layout: an Int32 count followed by that many Int32 offsets. A count of zero or less leaves
    ''' the list unchanged.
    ''' </summary>
    Private Sub LeerIndices()
        Dim CantIndices, I As Int32

        'Recupero la cantidad de indices
        CantIndices = BR.ReadInt32

        'Recupero los indices
        For I = 1 To CantIndices
            IndicesMaquinas.Add(BR.ReadInt32)
        Next
    End Sub

    ''' <summary>
    ''' Reads one machine block in the fixed order of struct, data string, image, points,
    ''' diagnostics, maintenance records and frequencies. The machine's progress share is split 80%
    ''' to points, 10% to diagnostics and 10% to maintenance, and frequencies report no progress.
    ''' With a share of 25 starting at 25, diagnostics start at 45 and maintenance at 47.5, each
    ''' with a share of 2.5.
    ''' </summary>
    Private Sub LeerMaquina(ByVal Posicion As Int32, ByVal PorcentajeActual As Single, ByVal PorcentajeMaquina As Single)
        Dim Maquina As Maquina
        Dim Id As Int32
        Dim N_P As Boolean
        Dim Cant As Int32
        Dim Img As Image

        Try
            'Me posiciono en la primera linea despues del cabecer
            Cant = FS.Seek(Posicion, SeekOrigin.Begin)

            'instancio registro de Maquina
            Maquina = LeerBytesyConvertirAClaseMT(GetType(ST_Maquina))
            Form_Progress.SetDetalle(MsgService.GetMsg("Importando", Maquina.Nombre))
            Form_Progress.SetProgreso(FormProgress.ProgressImage.Maquinas, PorcentajeActual)

            Maquina.Datos = LeerString()
            Maquina.Carpeta = CarpetaDestino

            'Verifico si la maquina existe
            N_P = False
            ' N_P is cleared first and read after the call; the code treats True as "a machine
            ' with this name already exists in the folder", with Id as its key.
            Id = MaquinaService.GetIdMaquina(Maquina.Nombre, Maquina.Carpeta, N_P)

            'Leo la imagen
            Img = LeerImagen()

            ' An existing machine is overwritten under its old Id, after the one-time
            ' confirmation. The child records below are keyed by Maquina.IdMaquina.
            If N_P Then
                MostrarAdvertencia()
                Maquina.IdMaquina = Id
                MaquinaService.UpdateMaquina(Maquina)
            Else
                MaquinaService.InsertMaquina(Maquina)
            End If

            'Asigno imagen
            If Img IsNot Nothing Then
                MaquinaService.SetImagenDeMaquina(Maquina.IdMaquina, Img)
            End If

            'Recupero los Puntos
            LeerPuntos(Maquina.IdMaquina, Maquina.Nombre, PorcentajeActual, PorcentajeMaquina * 0.8)

            'Recupero los Diagnosticos
            LeerDiagnosticos(Maquina.IdMaquina, Maquina.Nombre, PorcentajeActual + (PorcentajeMaquina * 0.8), PorcentajeMaquina / 10)

            'Recupero los Mantenimientos
            LeerMantenimientos(Maquina.IdMaquina, Maquina.Nombre, PorcentajeActual + (PorcentajeMaquina * 0.9), PorcentajeMaquina / 10)

            'Recupero los Frecuencias
            LeerFrecuencias(Maquina.IdMaquina, Maquina.Nombre)
        Catch ex As Exception
            ' Maquina is Nothing only if the failure happened while its struct was read or
            ' converted. Either way the rest of this machine is skipped and LeerConHilo moves on
            ' to the next offset.
            If Maquina Is Nothing Then
                TextoError = TextoError + MsgService.GetMsg("ErrorLeerMaquina") + vbNewLine
            Else
                TextoError = TextoError + MsgService.GetMsg("ErrorImportarMaquina", Maquina.Nombre, vbNewLine)
            End If
            ErroresDuranteImportacion = True
        End Try
    End Sub
    ''' <summary>
    ''' Layout: an Int32 byte count, then the encoded image bytes. A count of zero means the machine
    ''' has no image.
    ''' </summary>
    Private Function LeerImagen() As Drawing.Image
        Dim CantBytes As Int32
        Dim BytesImagen As Byte()

        'Obtengo la cantidad de bytes que componen la imagen
        CantBytes = BR.ReadInt32
        If CantBytes = 0 Then Return Nothing
        'Obtengo los bytes que componen la imagen
        BytesImagen = BR.ReadBytes(CantBytes)

        ' The MemoryStream is left open because an Image made by FromStream needs its stream for
        ' the image's lifetime.
        Dim MS As New MemoryStream(BytesImagen)
        Return Image.FromStream(MS)
    End Function
    ''' <summary>
    ''' Each point gets PorcentajePuntos/CantPuntos, split 10% analyses, 30% measurements, 30%
    ''' spectra and 30% waveforms. With a share of 20 and 2 points, point 2 starts at +10, analyses
    ''' get 1, measurements start at +11 with 3, spectra at +14 with 3, and waveforms at +17 with 3.
    ''' </summary>
    Private Sub LeerPuntos(ByVal Maquina As Int32, ByVal NombreMaquina As String, ByVal PorcentajeActual As single, ByVal PorcentajePuntos As Single)
        Dim CantPuntos, I As Int32
        Dim Punto As Punto
        Dim Id As Int32
        Dim N_P As Boolean

        'Obtengo la Cantidad de Puntos Leidos
        CantPuntos = BR.ReadInt32

        'Leo los puntos
        For I = 1 To CantPuntos
            'Creo el objeto
            Punto = LeerBytesyConvertirAClaseMT(GetType(ST_Punto))
            punto.Maquina = Maquina
            Form_Progress.SetDetalle(MsgService.GetMsg("Importando", NombreMaquina + "-" + Punto.Nombre))

            'Busco si el punto existe
            Id = PuntoService.GetIDPunto(Punto, N_P)

            ' Same upsert pattern as machines, but without a confirmation prompt. The lookup and
            ' write are not wrapped in a Try, so a failure here abandons the rest of the machine.
            If N_P Then
                Punto.IdPunto = Id
                PuntoService.UpdatePuntoImportado(Punto)
            Else
                PuntoService.InsertPunto(Punto)
            End If

            Form_Progress.SetProgreso(FormProgress.ProgressImage.Puntos, (PorcentajeActual + (I - 1) * PorcentajePuntos / (CantPuntos)))

            'Leo Analisis
            LeerAnalisis(Punto.IdPunto, NombreMaquina + "-" + Punto.Nombre, PorcentajeActual + (I - 1) * PorcentajePuntos / (CantPuntos), PorcentajePuntos * 0.1 / CantPuntos)

            'Leo Mediciones
            LeerMediciones(Punto.IdPunto, NombreMaquina + "-" + Punto.Nombre, PorcentajeActual + (I - 1) * PorcentajePuntos / (CantPuntos) + (PorcentajePuntos * 0.1 / CantPuntos), PorcentajePuntos * 0.3 / CantPuntos)

            'Leo Espectros
            LeerEspectros(Punto.IdPunto, NombreMaquina + "-" + Punto.Nombre, PorcentajeActual + (I - 1) * PorcentajePuntos / (CantPuntos) + (PorcentajePuntos * 0.4 / CantPuntos), PorcentajePuntos * 0.3 / CantPuntos)

            'Leo FdOs
            LeerFormasDeOnda(Punto.IdPunto, NombreMaquina + "-" + Punto.Nombre, PorcentajeActual + (I - 1) * PorcentajePuntos / (CantPuntos) + (PorcentajePuntos * 0.7 / CantPuntos), PorcentajePuntos * 0.3 / CantPuntos)
        Next
    End Sub

    ''' <summary>
    ''' Each analysis is a struct followed by an Int32-counted float array used as the mask.
    ''' Existence is decided by point, type and variable.
    ''' </summary>
    Private Sub LeerAnalisis(ByVal Punto As Int32, ByVal PathDePunto As String, ByVal PorcentajeActual As Single, ByVal PorcentajeAnalisis As Single)
        Dim Analisis As Analisis
        Dim I, Cantidad As Int32

        'Obtengo la Cantidad de Analisis
        Cantidad = BR.ReadInt32

        'Leemos Los análisis
        Form_Progress.SetDetalle(MsgService.GetMsg("ImportandoAnalisisDe", PathDePunto))
        For I = 1 To Cantidad
            'Creo el objeto
            Analisis = LeerBytesyConvertirAClaseMT(GetType(ST_Analisis))
            Analisis.Mascara = LeerSingles()
            Analisis.Punto = Punto

            'Asigno Fecha de referencia
            If Analisis.Referencia < #1/1/2001# Then Analisis.Referencia = Nothing

            'Verifico si grabo o actualizo
            If AnalisisService.ExisteAnalisis(Analisis.Punto, Analisis.Tipo, Analisis.Variable) Then
                AnalisisService.UpdateAnalisis(Analisis)
            Else
                AnalisisService.InsertAnalisis(Analisis)
            End If
            ' Uses I - 1, so the last analysis reports the start of its slot rather than the end
            ' of the share.
            Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, (PorcentajeActual + (I - 1) * PorcentajeAnalisis / (Cantidad)))
        Next
    End Sub
    ''' <summary>
    ''' Measurements are always inserted, with no existence check. An insert failure adds a report
    ''' line and the loop continues with the next record.
    ''' </summary>
    Private Sub LeerMediciones(ByVal Punto As Int32, ByVal PathDePunto As String, ByVal PorcentajeActual As Single, ByVal PorcentajeMediciones As Single)
        Dim Medicion As Medicion
        Dim I, Cantidad As Int32

        'Obtengo la Cantidad de Mediciones
        Cantidad = BR.ReadInt32

        'Leemos las mediciones
        Form_Progress.SetDetalle(MsgService.GetMsg("ImportandoMedicionesDe", PathDePunto))
        Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, (PorcentajeActual))
        For I = 1 To Cantidad
            'Creo el objeto
            Medicion = LeerBytesyConvertirAClaseMT(GetType(ST_Medicion))
            Medicion.Punto = Punto
            Try
                MedicionService.InsertMedicion(Medicion)
            Catch
                TextoError = TextoError + MsgService.GetMsg("ErrorImportarMedicion", PathDePunto, Medicion.Fecha.ToShortDateString + vbNewLine)
                ErroresDuranteImportacion = True
            End Try
            Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, (PorcentajeActual + (I - 1) * PorcentajeMediciones / (Cantidad)))
        Next
    End Sub
    ''' <summary>
    ''' Each spectrum is a struct, then comments, layout and lines, each with an Int32 prefix. The
    ''' skip path must move the stream exactly as far as the read path would, or every later record
    ''' would be misread.
    ''' </summary>
    Private Sub LeerEspectros(ByVal Punto As Int32, ByVal PathDePunto As String, ByVal PorcentajeActual As Single, ByVal PorcentajeEspectros As Single)
        Dim Espectro As Espectro
        Dim EspectroMemo As New EspectroMemo
        Dim I, Cantidad, Aux As Int32

        'Obtengo la cantidad de espectros
        Aux = BR.ReadInt32

        'Leemos los espectros
        Cantidad = Aux
        Form_Progress.SetDetalle(MsgService.GetMsg("ImportandoEspectrosDe", PathDePunto))
        For I = 1 To Cantidad
            Form_Progress.SetProgreso(FormProgress.ProgressImage.Espectro, PorcentajeActual + (PorcentajeEspectros * I / Cantidad))
            'Creo el objeto
            Espectro = LeerBytesyConvertirAClaseMT(GetType(ST_Espectro))
            Espectro.Punto = Punto

            ' Identified by point, variable and date. Existing spectra are consumed but not
            ' written.
            If EspectroService.ExistsEspectro(Espectro.Punto, Espectro.Variable, Espectro.Fecha) Then
                'SALTEAR ESPECTRO;
                'Leo los comentarios
                Aux = BR.ReadInt32
                ' For strings the Int32 is only a presence flag; ReadString reads its own length
                ' prefix, exactly as LeerString does.
                If Aux <> 0 Then BR.ReadString()

                'Leo el lay-out
                Aux = BR.ReadInt32
                ' Marshal.SizeOf of Char is one byte, so this skips the same Aux bytes that
                ' LeerLayOut would read.
                If Aux <> 0 Then FS.Seek(Aux * Marshal.SizeOf(GetType(Char)), SeekOrigin.Current)

                'Leo las lineas
                Aux = BR.ReadInt32
                ' Skips Aux four-byte singles, matching what LeerSingles would read.
                If Aux <> 0 Then FS.Seek(Aux * Marshal.SizeOf(GetType(Single)), SeekOrigin.Current)
            Else
                ' These reads sit outside the Try below, so a malformed string, layout or array
                ' ends the whole machine through LeerMaquina's Catch. Only the service calls are
                ' caught per record.
                EspectroMemo.Comentarios = LeerString()
                EspectroMemo.Layout = LeerLayOut()
                EspectroMemo.Lineas = LeerSingles()

                ' Spectra with fewer than two lines are read but not stored.
                If EspectroMemo.Lineas.Length > 1 Then
                    'GRABAR ESPECTRO
                    Try
                        EspectroService.InsertEspectro(Espectro, EspectroMemo.Lineas)
                        If EspectroMemo.Layout IsNot Nothing Then EspectroService.InsertLayout(Espectro, EspectroMemo.Layout)
                        If EspectroMemo.Comentarios IsNot Nothing Then EspectroService.InsertEspectro(Espectro, EspectroMemo.Comentarios)
                    Catch ex As Exception
                        TextoError = TextoError + MsgService.GetMsg("ErrorImportarEspectro", PathDePunto, Espectro.Fecha.ToShortDateString + vbNewLine)
                        ErroresDuranteImportacion = True
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors LeerEspectros byte for byte, with samples in place of lines and the same skip rules
    ''' for existing waveforms.
    ''' </summary>
    Private Sub LeerFormasDeOnda(ByVal Punto As Int32, ByVal PathDePunto As String, ByVal PorcentajeActual As Single, ByVal PorcentajeFdo As Single)
        Dim FormaDeOnda As FormaDeOnda
        Dim FdoMemo As New FormaDeOndaMemo
        Dim I, Cantidad, Aux As Int32

        'Obtengo la cantidad de formas de onda
        Aux = BR.ReadInt32

        'Leemos las formas de onda
        Cantidad = Aux
        Form_Progress.SetDetalle(MsgService.GetMsg("ImportandoFormasDeOndaDe", PathDePunto))
        For I = 1 To Cantidad
            Form_Progress.SetProgreso(FormProgress.ProgressImage.FormaDeOnda, CSng(PorcentajeActual + (I * PorcentajeFdo / Cantidad)))
            'Creo el objeto FdO
            FormaDeOnda = LeerBytesyConvertirAClaseMT(GetType(ST_FdO))
            FormaDeOnda.Punto = Punto

            If FormaDeOndaService.ExistsFormaDeOnda(FormaDeOnda.Punto, FormaDeOnda.Variable, FormaDeOnda.Fecha) Then
                'SALTEAR fdo;
                'Leo los comentarios
                Aux = BR.ReadInt32
                If Aux <> 0 Then BR.ReadString()

                'Leo el lay-out
                Aux = BR.ReadInt32
                If Aux <> 0 Then FS.Seek(Aux * Marshal.SizeOf(GetType(Char)), SeekOrigin.Current)

                'Leo las muestras
                Aux = BR.ReadInt32
                ' Each sample is a four-byte Single.
                If Aux <> 0 Then FS.Seek(Aux * Marshal.SizeOf(GetType(Single)), SeekOrigin.Current)
            Else
                FdoMemo.Comentarios = LeerString()
                FdoMemo.Layout = LeerLayOut()
                FdoMemo.Muestras = LeerSingles()

                'GRABAR FORMA DE ONDA
                If FdoMemo.Muestras.Length > 1 Then
                    Try
                        FormaDeOndaService.InsertFormaDeOnda(FormaDeOnda, FdoMemo.Muestras)
                        If FdoMemo.Layout IsNot Nothing Then FormaDeOndaService.InsertFormaDeOnda(FormaDeOnda, FdoMemo.Layout)
                        If FdoMemo.Comentarios IsNot Nothing Then FormaDeOndaService.InsertFormaDeOnda(FormaDeOnda, FdoMemo.Comentarios)
                    Catch ex As Exception
                        TextoError = TextoError + MsgService.GetMsg("ErrorImportarFdo", PathDePunto, FormaDeOnda.Fecha.ToShortDateString() + vbNewLine)
                        ErroresDuranteImportacion = True
                    End Try
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Upsert keyed by machine and date. Progress uses I, so the last diagnostic reaches the full
    ''' share.
    ''' </summary>
    Private Sub LeerDiagnosticos(ByVal Maquina As Int32, ByVal NombreDeMaquina As String, ByVal PorcentajeActual As single, ByVal PorcentajeDiagnosticos As Single)
        Dim Diagnostico As Diagnostico
        Dim I, Cantidad As Int32

        'Obtengo la Cantidad de Diagnosticos
        Form_Progress.SetDetalle(MsgService.GetMsg("ImportandoDiagnosticosDe", NombreDeMaquina))
        Cantidad = BR.ReadInt32
        For I = 1 To Cantidad
            Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, (PorcentajeActual + I * PorcentajeDiagnosticos / (Cantidad)))
            'Creo el objeto
            Diagnostico = LeerBytesyConvertirAClaseMT(GetType(ST_Diagnostico))
            Diagnostico.Maquina = Maquina

            'Insert Diagnostico
            Try
                ' A failure in the lookup or the write is recorded per diagnostic, and reading
                ' continues because the struct was already consumed.
                If DiagnosticoService.ExisteDiagnostico(Diagnostico.Maquina, Diagnostico.Fecha) Then
                    DiagnosticoService.UpdateDiagnosticoPorClaveSecundaria(Diagnostico)
                Else
                    DiagnosticoService.InsertDiagnostico(Diagnostico)
                End If
            Catch ex As Exception
                TextoError = TextoError + MsgService.GetMsg("ErrorImportarDiag", NombreDeMaquina, Diagnostico.Fecha.ToShortDateString + vbNewLine)
                ErroresDuranteImportacion = True
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Each maintenance record is a struct followed by a length-prefixed description. Upsert is
    ''' keyed by machine, date and title.
    ''' </summary>
    Private Sub LeerMantenimientos(ByVal Maquina As Int32, ByVal NombreDeMaquina As String, ByVal PorcentajeActual As single, ByVal PorcentajeMantenimientos As Single)
        Dim Mantenimiento As Mantenimiento
        Dim I, Cantidad As Int32

        'Obtengo la Cantidad de Mantenimientos
        Form_Progress.SetDetalle(MsgService.GetMsg("ImportandoMantenimientosDe", NombreDeMaquina))
        Cantidad = BR.ReadInt32
        For I = 1 To Cantidad
            Form_Progress.SetProgreso(FormProgress.ProgressImage.ListaDeAnalisis, (PorcentajeActual + I * PorcentajeMantenimientos / (Cantidad)))
            'Creo el objeto
            Mantenimiento = LeerBytesyConvertirAClaseMT(GetType(ST_Mantenimiento))
            Mantenimiento.Descripcion = LeerString()
            Mantenimiento.Maquina = Maquina

            'Insert Mantenimiento
            Try
                If MantenimientoService.ExisteMantenimiento(Mantenimiento.Maquina, Mantenimiento.Fecha, Mantenimiento.Titulo) Then
                    MantenimientoService.UpdateMantenimientoPorClaveSecundaria(Mantenimiento)
                Else
                    MantenimientoService.InsertMantenimiento(Mantenimiento)
                End If
            Catch
                TextoError = TextoError + MsgService.GetMsg("ErrorImportarMantenimiento", NombreDeMaquina, Mantenimiento.Fecha.ToShortDateString + vbNewLine)
                ErroresDuranteImportacion = True
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Upsert keyed by machine and frequency name. These are the last records of a machine block.
    ''' </summary>
    Private Sub LeerFrecuencias(ByVal Maquina As Int32, ByVal NombreDeMaquina As String)
        Dim Frecuencia As Frecuencia
        Dim I, Cantidad As Int32

        'Obtengo la Cantidad de frecuencias
        Form_Progress.SetDetalle(MsgService.GetMsg("ImportandoFrecuenciasDe", NombreDeMaquina))
        Cantidad = BR.ReadInt32
        For I = 1 To Cantidad
            'Creo el objeto
            Frecuencia = LeerBytesyConvertirAClaseMT(GetType(ST_Frecuencia))
            Frecuencia.Maquina = Maquina

            'Insert Frecuencia
            Try
                If FrecuenciaService.ExisteFrecuencia(Frecuencia.Maquina, Frecuencia.Nombre) Then
                    FrecuenciaService.UpdateFrecuenciaPorClaveSec(Frecuencia)
                Else
                    FrecuenciaService.InsertFrecuencia(Frecuencia)
                End If
            Catch ex As Exception
                TextoError = TextoError + MsgService.GetMsg("ErrorImportarFrecuencia", Frecuencia.Nombre, NombreDeMaquina + vbNewLine)
                ErroresDuranteImportacion = True
            End Try
        Next

    End Sub

    ''' <summary>
    ''' An Int32 count, then that many four-byte singles. A count of zero gives an empty array,
    ''' which the callers' Length &gt; 1 checks leave unsaved.
    ''' </summary>
    Private Function LeerSingles() As Object
        Dim Temp As Single()
        Dim I, Cantidad As Int32

        'Dimensiono el array segun la cantidad indicada
        Cantidad = BR.ReadInt32
        ReDim Temp(Cantidad - 1)

        'Leo los valores
        For I = 0 To Cantidad - 1
            Temp(I) = BR.ReadSingle
        Next

        Return Temp
    End Function
    ''' <summary>
    ''' An Int32 acting as a presence flag; zero gives Nothing. Otherwise ReadString reads its own
    ''' length-prefixed text.
    ''' </summary>
    Private Function LeerString() As String
        Dim Cantidad As Int32

        'Obtengo la cantidad
        Cantidad = BR.ReadInt32
        If Cantidad = 0 Then Return Nothing

        'Leo los valores
        Return BR.ReadString()
    End Function
    ''' <summary>
    ''' An Int32 byte count, then a BinaryFormatter payload restricted by LayOutBinder. A binder
    ''' refusal throws out of Deserialize to the caller.
    ''' </summary>
    Private Function LeerLayOut() As Object
        Dim Formatter As BinaryFormatter
        Dim Cantidad As Int32
        Dim data() As Byte
        Dim FS As MemoryStream
        Dim Temp As Object

        'Obtengo la cantidad
        Cantidad = BR.ReadInt32
        If Cantidad = 0 Then Return Nothing

        ReDim data(Cantidad - 1)
        data = BR.ReadBytes(Cantidad)
        Formatter = New BinaryFormatter
        Formatter.Binder = New LayOutBinder
        FS = New MemoryStream(data)

        Temp = Formatter.Deserialize(FS)
        FS.Close()

        Return Temp

    End Function
    'A layout holds only the analyzers' EspLayOut or FdoLayOut, strings and primitives (or arrays of them); any other type is refused
    Private Class LayOutBinder
        Inherits System.Runtime.Serialization.SerializationBinder
        ''' <summary>
        ''' Returning Nothing leaves the formatter to resolve the named type itself; throwing aborts
        ''' the whole deserialization.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim Tipo As Type
            ' Keeps only the simple assembly name before the first comma, dropping version,
            ' culture and key details.
            Dim Ensamblado As String = assemblyName.Split(","c)(0)
            If Ensamblado = "DalnolixMainTraqPresentacionAnal" AndAlso _
               (typeName = "Dalnolix.MainTraq.Presentacion.Analizadores.FormAnlEspectral+EspLayOut" OrElse typeName = "Dalnolix.MainTraq.Presentacion.Analizadores.FormAnlSeniales+FdoLayOut") Then Return Nothing
            If Ensamblado = "mscorlib" Then
                ' Looks the name up in the assembly that holds String. For "System.Single[]" the
                ' element type Single is primitive and is allowed, while
                ' "System.Collections.ArrayList" is neither primitive nor String and falls through
                ' to the throw.
                Tipo = GetType(String).Assembly.GetType(typeName)
                If Tipo IsNot Nothing AndAlso Tipo.IsArray Then Tipo = Tipo.GetElementType
                If Tipo IsNot Nothing AndAlso (Tipo.IsPrimitive OrElse Tipo Is GetType(String)) Then Return Nothing
            End If
            Throw New System.Runtime.Serialization.SerializationException(typeName)
        End Function
    End Class

    ''' <summary>
    ''' Reads exactly Marshal.SizeOf(Tipo) bytes, so file records must use the struct's marshaled
    ''' layout. The bytes go to unmanaged memory and back out as the struct, which
    ''' Convertir.A_ClaseMT then turns into the entity.
    ''' </summary>
    Private Function LeerBytesyConvertirAClaseMT(ByVal Tipo As Type) As Object
        Dim Temp As IntPtr
        Dim TempBytes As Byte()
        Dim Retorno As Object

        'Obtengo el tamaño del tipo requerido (pasado por parametro)
        Temp = Marshal.AllocHGlobal(Marshal.SizeOf(Tipo))
        Try
            'Copio los bytes necesarios
            TempBytes = BR.ReadBytes(Marshal.SizeOf(Tipo))
            Marshal.Copy(TempBytes, 0, Temp, TempBytes.Length)

            'Vuelco al tipo indicado
            Retorno = Convertir.A_ClaseMT(Marshal.PtrToStructure(Temp, Tipo))
        Finally
            'libero
            Marshal.FreeHGlobal(Temp)
        End Try

        Return Retorno
    End Function

    ''' <summary>
    ''' VB "/" yields a Double that is rounded on assignment: Total 3 and Parcial 1 give 33.33,
    ''' returned as 33. The result is clamped to 0 to 100.
    ''' </summary>
    Private Function CalcularParcial(ByVal Total As Integer, ByVal Parcial As Integer) As Int32
        Dim Porcentaje As Integer = (100 * Parcial) / Total
        If Porcentaje > 100 Then Porcentaje = 100
        If Porcentaje < 0 Then Porcentaje = 0
        Return Porcentaje
    End Function

    ''' <summary>
    ''' Asks at most until the user answers Yes. A No closes the progress dialog, which lets
    ''' ShowDialog in Importar return.
    ''' </summary>
    Private Sub MostrarAdvertencia()
        If Not MensajeMostrado Then
            If MsgService.ShowMsg("MaquinaExistentePregContinuar", vbNewLine, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                MensajeMostrado = True
            Else
                Form_Progress.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fatal states take priority: read error, then wrong file, then per-record errors. Progress
    ''' goes to 100 only when the file was processed.
    ''' </summary>
    Private Sub FinalizarImportacion(ByVal ErrorLectura As Boolean, ByVal ErrorArchivo As Boolean)
        Dim Texto As String
        Dim HayErrores As Boolean = False
        Dim DatoProgreso As Int32 = 0

        If ErrorLectura Then
            Texto = MsgService.GetMsg("ErrorLeerArchivo")
        ElseIf ErrorArchivo Then
            Texto = MsgService.GetMsg("ArchivoIncorrecto")
        ElseIf ErroresDuranteImportacion Then
            HayErrores = True
            Texto = MsgService.GetMsg("ErrorImportacionVerDetalle")
            DatoProgreso = 100
        Else
            Texto = MsgService.GetMsg("ImportacionExitosa")
            DatoProgreso = 100
        End If

        ' The accumulated TextoError is handed to the dialog, along with whether per-record errors
        ' occurred.
        Form_Progress.UpLoadFinish(HayErrores, TextoError)
        Form_Progress.SetDetalle(Texto)
        Form_Progress.SetProgreso(FormProgress.ProgressImage.Ninguna, DatoProgreso)
    End Sub
    ''' <summary>
    ''' Abort raises ThreadAbortException on the worker, so its Finally closes the file. Join then
    ''' blocks this thread until the worker has ended.
    ''' </summary>
    Private Sub Form_Progress_OnUpLoadCancel() Handles Form_Progress.OnUpLoadCancel
        Hilo.Abort()
        Hilo.Join()
    End Sub

#End Region

End Class
