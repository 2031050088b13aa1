' Presentation-side operations on one machine, addressed by its integer id: exporting and copying
' its latest measurements, renaming, moving between folders, changing rpm, adding points,
' diagnoses and maintenance, configuring alarms and spectral masks on its points, copy and paste,
' deletion and evaluating its state. Most methods either open a modal form or call a service
' (MaquinaService, PuntoService, MedicionService and others), and report failures through
' MsgService. The matching event on the single shared MaquinasEvents instance is raised only after
' the dialog returned OK or the service call went through, so other views can refresh. Bulk alarm
' methods loop over the machine's points and fold each result into one success flag that picks the
' closing message. Measurement deletion runs on a background thread that reads its inputs from
' shared fields and reports to a modal progress form.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion.Propiedades

Public Class MaquinaPresentacion

    ''' <summary>
    ''' Orders items newest first, because the arguments are swapped in Date.Compare: if
    ''' x.entity.fecha is earlier than y.entity.fecha, the result is positive and x sorts after y.
    ''' The members are reached by late binding on Object, so an item without entity or fecha fails
    ''' at run time, not at compile time.
    ''' </summary>
    Private Class Comparador : Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return Date.Compare(y.entity.fecha, x.entity.fecha)
        End Function
    End Class
#Region " Properties "
#Region " Maquinas public "
    ''' <summary>
    ''' Carries every machine-change notification. The raise methods are Friend, so only this
    ''' assembly can fire them, while any code can subscribe through the shared Events property.
    ''' Handlers run synchronously on the raising thread, inside the method that raised them.
    ''' </summary>
    Public Class MaquinasEvents
        Public Event OnDeleted(ByVal Maquina As Integer)
        Public Event OnUpdated(ByVal Maquina As Maquina)

        Friend Sub RaiseOnDeleted(ByVal Maquina As Integer)
            RaiseEvent OnDeleted(Maquina)
        End Sub
        ''' <summary>
        ''' Takes only the id and reloads the machine from MaquinaService, so subscribers receive
        ''' the entity as the service returns it at raise time, not the caller's copy.
        ''' </summary>
        Friend Sub RaiseOnUpdated(ByVal Maquina As Integer)
            RaiseEvent OnUpdated(MaquinaService.GetMaquina(Maquina))
        End Sub

        Public Event OnPathUpdated(ByVal Maquina As Integer)
        Friend Sub RaiseOnPathUpdate(ByVal Maquina As Integer)
            RaiseEvent OnPathUpdated(Maquina)
        End Sub

        Public Event OnRpmUpdated(ByVal Maquina As Integer, ByVal PuntosIncluidos As Boolean, ByVal Rpm As Single)
        Friend Sub RaiseOnRpmUpdated(ByVal Maquina As Integer, ByVal PuntosIncluidos As Boolean, ByVal Rpm As Single)
            RaiseEvent OnRpmUpdated(Maquina, PuntosIncluidos, Rpm)
        End Sub

        ''' <summary>
        ''' Both folder ids are passed through unchanged; CarpetaVieja comes from the caller of
        ''' CambiarDeCarpeta and is not checked against the stored machine.
        ''' </summary>
        Public Event OnMoved(ByVal Maquina As Integer, ByVal CarpetaNueva As Integer, ByVal CarpetaVieja As Integer)
        Friend Sub RaiseOnMoved(ByVal Maquina As Integer, ByVal CarpetaNueva As Integer, ByVal CarpetaVieja As Integer)
            RaiseEvent OnMoved(Maquina, CarpetaNueva, CarpetaVieja)
        End Sub

        Public Event OnPuntoAdded(ByVal Maquina As Integer, ByVal Punto As Punto)
        Friend Sub RaiseOnPuntoAdded(ByVal Maquina As Integer, ByVal Punto As Punto)
            RaiseEvent OnPuntoAdded(Maquina, Punto)
        End Sub

        Public Event OnDiagnosticoAdded(ByVal Maquina As Integer, ByVal Diagnostico As Diagnostico)
        Friend Sub RaiseOnDiagnosticoAdded(ByVal Maquina As Integer, ByVal Diagnostico As Diagnostico)
            RaiseEvent OnDiagnosticoAdded(Maquina, Diagnostico)
        End Sub

        Public Event OnMantenimientoAdded(ByVal Maquina As Integer, ByVal Mantenimiento As Mantenimiento)
        Friend Sub RaiseOnMantenimientoAdded(ByVal Maquina As Integer, ByVal Mantenimiento As Mantenimiento)
            RaiseEvent OnMantenimientoAdded(Maquina, Mantenimiento)
        End Sub

        Public Event OnMedicionesEliminadas(ByVal Maquina As Integer)
        Friend Sub RaiseOnMedicionesEliminadas(ByVal Maquina As Integer)
            RaiseEvent OnMedicionesEliminadas(Maquina)
        End Sub

        Public Event OnEstadoUpdated(ByVal Maquina As Integer, ByVal Estado As Enu.Estado)
        Friend Sub RaiseOnEstadoUpdated(ByVal Maquina As Integer, ByVal Estado As Enu.Estado)
            RaiseEvent OnEstadoUpdated(Maquina, Estado)
        End Sub
    End Class
    ''' <summary>
    ''' One instance, created when the type is first used. Every method below raises through it, and
    ''' Events always hands out this same object, so handlers attached once keep receiving later
    ''' notifications.
    ''' </summary>
    Private Shared _MaquinasEvents As New MaquinasEvents
    Public Shared ReadOnly Property Events() As MaquinasEvents
        Get
            Return _MaquinasEvents
        End Get
    End Property

    ''' <summary>
    ''' With ShortPath only the machine name is returned; otherwise the folder path from
    ''' CarpetaPresentacion is joined to the name with the same separator. Example: folder path A\B
    ''' and name P1 give A\B\P1, or A/B/P1 with Separador "/"c.
    ''' </summary>
    Public Shared ReadOnly Property GetPath(ByVal Maquina As Integer, Optional ByVal Separador As Char = "\"c, Optional ByVal ShortPath As Boolean = False) As String
        Get
            Dim M As Maquina = MaquinaService.GetMaquina(Maquina)
            If ShortPath Then
                Return M.Nombre
            Else
                Return CarpetaPresentacion.GetPath(M.Carpeta, Separador) & Separador & M.Nombre
            End If
        End Get
    End Property

    ''' <summary>
    ''' Exports one machine's latest values as a delimited text file (tab by default), then shows a
    ''' success or error message. The caller gets no result back; only the message tells whether the
    ''' file was written.
    ''' </summary>
    Public Shared Sub GuardarEnArchivoUltimasMediciones(ByVal Maquina As Integer, ByVal FileName As String, Optional ByVal Separador As Char = ControlChars.Tab)
        Dim Fs As System.IO.FileStream
        Dim SW As System.IO.StreamWriter

        Try
            ' FileMode.Create truncates an existing file of the same name.
            Fs = New System.IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write)
            ' Header row of eleven localized column titles, ending with CRLF. The data rows come
            ' from PuntoPresentacion.GuardarEnArchivoUltimasMediciones, which must keep this
            ' column order for the file to line up.
            SW = New System.IO.StreamWriter(Fs)

            'Identificacion de variables
            SW.Write(MsgService.GetMsg("CARPETA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("MAQUINA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("PUNTO"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("NUMERO"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("DIRECCION"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("VARIABLE"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("VALOR"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("ALARMA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("PELIGRO"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("M_FECHA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("HORA"))
            SW.Write(vbCrLf)
            SW.Flush()

            'Datos
            GuardarEnArchivoUltimasMediciones(Maquina, SW, Separador, False)

            ' The writer is closed before the stream, so its buffered text is flushed into Fs
            ' before the file handle is released.
            SW.Close()
            Fs.Close()

            MsgService.ShowMsg("ArchivoGeneradoSatisfactoriamente", MsgBoxStyle.Information)
        Catch ex As Exception
            ' A file that was never opened is not deleted. Close and delete errors are ignored
            ' so the error is still shown.
            Try
                SW.Close()
                Fs.Close()
                System.IO.File.Delete(FileName)
            Catch w As Exception
            End Try
            MsgService.ShowMsg("ErrorGenerarArchivo", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Writes only data rows for one machine to a writer owned by the caller, which stays open, so
    ''' several machines can be appended to one file. The caller writes any header.
    ''' </summary>
    Public Shared Sub GuardarEnArchivoUltimasMediciones(ByVal Maquina As Integer, ByVal SW As System.IO.StreamWriter, ByVal Separador As Char, ByVal SoloConAlarmas As Boolean)
        Dim CarpetaString As String
        Dim Punto As PuntoLiviano
        Dim M As Maquina

        M = MaquinaService.GetMaquina(Maquina)
        ' The folder path is built once with the column separator and reused for every point's
        ' rows.
        CarpetaString = CarpetaPresentacion.GetPath(M.Carpeta, Separador)

        ' With SoloConAlarmas set, a machine whose Estado is 0 or 3 writes nothing. With it False,
        ' every machine is written whatever its state. The path above is still looked up before
        ' this check.
        If (SoloConAlarmas And (M.Estado = 0 Or M.Estado = 3)) Then Return

        ' Each lightweight point writes its own rows, with the shared folder string and machine
        ' name as leading columns.
        For Each Punto In PuntoService.GetPuntosLivianos(Maquina)
            PuntoPresentacion.GuardarEnArchivoUltimasMediciones(CarpetaString, M.Nombre, Punto.Punto, SW, Separador)
        Next

    End Sub

    Public Shared Function GetEntity(ByVal Maquina As Integer) As Maquina
        Return MaquinaService.GetMaquina(Maquina)
    End Function

    ''' <summary>
    ''' Returns False on any failure without a message. OnUpdated is raised only after the rename is
    ''' stored, and it reloads the machine so listeners see the new name.
    ''' </summary>
    Public Shared Function CambiarNombre(ByVal M As Integer, ByVal NuevoNombre As String) As Boolean

        Try
            MaquinaService.UpdateMaquina(M, NuevoNombre)
            Events.RaiseOnUpdated(M)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Moving a machine first detaches every point that belongs to a route, because route
    ''' membership is not kept across folders. It returns True only if the folder change is stored.
    ''' </summary>
    Public Shared Function CambiarDeCarpeta(ByVal Maquina As Integer, ByVal CarpetaNueva As Integer, ByVal CarpetaVieja As Integer) As Boolean
        Dim Puntos As ArrayList
        Dim Punto As Punto
        Dim Resp As MsgBoxResult

        ' Ruta = -1 marks a point with no route. The first routed point found triggers a single
        ' Yes/No question. Yes stops asking, and No returns False before anything changes. With no
        ' routed points the question never appears.
        Puntos = PuntoService.GetPuntosDeMaquina(Maquina)
        For Each Punto In Puntos
            If Punto.Ruta <> -1 Then
                Resp = MsgService.ShowMsg("MaquinaConPuntosAsginadosARutaPregContinuar", vbCrLf, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If Resp = MsgBoxResult.Yes Then
                    Exit For
                Else
                    Return False
                End If
            End If
        Next
        ' Each routed point gets route and sequence -1. A failure stops here and returns False:
        ' points already detached stay detached and the machine is not moved.
        For Each Punto In Puntos
            If Punto.Ruta <> -1 Then
                Try
                    PuntoService.UpdateRutaDelPunto(Punto.IdPunto, -1, -1)
                Catch ex As Exception
                    MsgService.ShowMsg("ErrorDesasociarPuntosDeRuta", MsgBoxStyle.Critical)
                    Return False
                End Try
            End If
        Next

        Try
            ' The Integer argument selects the folder-update overload of UpdateMaquina;
            ' CambiarNombre reaches the rename overload with a String.
            MaquinaService.UpdateMaquina(Maquina, CarpetaNueva)
            Events.RaiseOnMoved(Maquina, CarpetaNueva, CarpetaVieja)
            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorMoverMaquinaACarpeta", MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Stores the new rpm on the machine, and on its points as well when IncluirPuntos is True, as
    ''' decided by the service. The event repeats the same two values so listeners know whether
    ''' point rows changed. Failures are only shown.
    ''' </summary>
    Public Shared Sub CambiarRPM(ByVal Maquina As Integer, ByVal Rpm As Single, ByVal IncluirPuntos As Boolean)

        Try
            MaquinaService.UpdateMaquina(Maquina, Rpm, IncluirPuntos)
            Events.RaiseOnRpmUpdated(Maquina, IncluirPuntos, Rpm)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorActualizarRpmMaquina", MsgBoxStyle.Critical)
        End Try

    End Sub
#End Region

#Region " Nuevo Punto "
    ''' <summary>
    ''' Each NuevoPunto method opens the form for its point type, optionally at a drawing position.
    ''' OnPuntoAdded fires only when the form closes with OK and passes the form's Punto, so Cancel
    ''' adds nothing and raises nothing.
    ''' </summary>
    Public Shared Sub NuevoPuntoDeCorriente(ByVal Maquina As Integer)
        Dim frm As FormPuntoDeCorriente = New FormPuntoDeCorriente(Maquina)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Events.RaiseOnPuntoAdded(Maquina, frm.Punto)
        End If
    End Sub
    Public Shared Sub NuevoPuntoDeCorriente(ByVal Maquina As Integer, ByVal Posicion As System.Drawing.PointF)
        Dim frm As FormPuntoDeCorriente = New FormPuntoDeCorriente(Maquina, Posicion)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Events.RaiseOnPuntoAdded(Maquina, frm.Punto)
        End If
    End Sub
    Public Shared Sub NuevoPuntoDeTemperatura(ByVal Maquina As Integer)
        Dim frm As FormPuntoDeTemperatura = New FormPuntoDeTemperatura(Maquina)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Events.RaiseOnPuntoAdded(Maquina, frm.Punto)
        End If
    End Sub
    Public Shared Sub NuevoPuntoDeTemperatura(ByVal Maquina As Integer, ByVal Posicion As System.Drawing.PointF)
        Dim frm As FormPuntoDeTemperatura = New FormPuntoDeTemperatura(Maquina, Posicion)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Events.RaiseOnPuntoAdded(Maquina, frm.Punto)
        End If
    End Sub
    Public Shared Sub NuevoPuntoVibracion(ByVal Maquina As Integer)
        Dim frm As FormPuntoDeVibracion = New FormPuntoDeVibracion(Maquina)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Events.RaiseOnPuntoAdded(Maquina, frm.Punto)
        End If
    End Sub
    Public Shared Sub NuevoPuntoVibracion(ByVal Maquina As Integer, ByVal Posicion As System.Drawing.PointF)
        Dim frm As FormPuntoDeVibracion = New FormPuntoDeVibracion(Maquina, Posicion)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Events.RaiseOnPuntoAdded(Maquina, frm.Punto)
        End If
    End Sub

#End Region
#Region " Diagnostico "
    ''' <summary>
    ''' Observada needs user input, so it goes through FormDiagnostico. SinDiagnosticar records
    ''' nothing. Every other type is stored at once as an automatic diagnosis.
    ''' </summary>
    Public Shared Sub Diagnosticar(ByVal Maquina As Integer, ByVal Tipo As Enu.DiagnosticoDeMaquina)
        Dim Diagnostico As Diagnostico

        Select Case Tipo
            Case Enu.DiagnosticoDeMaquina.Observada
                ' The blank responsible name " " matches the one used for automatic diagnoses
                ' below.
                Dim frm As FormDiagnostico = New FormDiagnostico(Maquina, " ")

                If frm.ShowDialog() = DialogResult.OK Then
                    Events.RaiseOnDiagnosticoAdded(Maquina, frm.Diagnostico)
                End If
            Case Enu.DiagnosticoDeMaquina.SinDiagnosticar
                Return
            Case Else
                ' Automatic diagnoses are stamped with the current local time, a blank
                ' responsible, empty failure and observation text, and an observation not yet
                ' fulfilled.
                Diagnostico = New Diagnostico
                Diagnostico.Fecha = Now
                Diagnostico.Maquina = Maquina
                Diagnostico.Responsable = " "
                Diagnostico.Tipo = Tipo
                Diagnostico.Falla = ""
                Diagnostico.Observacion = ""
                Diagnostico.ObservacionCumplida = False

                Try
                    DiagnosticoService.InsertDiagnostico(Diagnostico)
                    ' Raised only after the insert succeeds, so listeners never see a diagnosis
                    ' that was not stored.
                    Events.RaiseOnDiagnosticoAdded(Maquina, Diagnostico)
                Catch ex As Exception
                    MsgService.ShowMsg("ErrorDiagnosticarMaquina", MsgBoxStyle.Critical)
                End Try
        End Select

    End Sub
#End Region

    Public Shared Sub NuevoMantenimiento(ByVal Maquina As Integer)
        Dim Frm As New FormMantenimiento(Maquina, "")

        If Frm.ShowDialog() = DialogResult.OK Then
            Events.RaiseOnMantenimientoAdded(Maquina, Frm.Mantenimiento)
        End If
    End Sub
    ''' <summary>
    ''' Loads the machine and its image separately, because the image is not set from the entity.
    ''' With SoloLectura the form is opened read-only.
    ''' </summary>
    Public Shared Sub ShowProperty(ByVal Maquina As Integer, Optional ByVal SoloLectura As Boolean = False)
        Dim M As Maquina = MaquinaService.GetMaquina(Maquina)
        Dim frm As FormMaquina = New FormMaquina(M, SoloLectura)

        frm.Imagen = MaquinaService.GetImagenDeMaquina(Maquina)

        If frm.ShowDialog() = DialogResult.OK Then
            ' Raised with the id, so the machine is read again from the service and listeners get
            ' what the service now holds, not the M passed to the form.
            Events.RaiseOnUpdated(M.IdMaquina)
        End If
    End Sub

    ''' <summary>
    ''' Vibration and current blocks are copied one after the other, separated by CRLF when both
    ''' exist. If the machine has no measurement of either kind, the clipboard is left untouched.
    ''' </summary>
    Public Shared Sub CopiarUltimasMediciones(ByVal Maquina As Integer)
        Dim Texto1 As String
        Dim Texto2 As String

        Texto1 = GetStringUltimasMedicionesVibracion(Maquina)
        Texto2 = GetStringUltimasMedicionesCorriente(Maquina)

        If Texto1 <> "" And Texto2 = "" Then Clipboard.SetDataObject(Texto1) : Exit Sub
        If Texto1 = "" And Texto2 <> "" Then Clipboard.SetDataObject(Texto2) : Exit Sub
        If Texto1 <> "" And Texto2 <> "" Then Clipboard.SetDataObject(Texto1 & vbCrLf & Texto2) : Exit Sub
    End Sub
    Public Shared Sub CopiarUltimasMedicionesVibracion(ByVal Maquina As Integer)
        Dim Texto As String
        Texto = GetStringUltimasMedicionesVibracion(Maquina)
        Clipboard.SetDataObject(Texto)
    End Sub
    Public Shared Sub CopiarUltimasMedicionesCorriente(ByVal Maquina As Integer)
        Dim Texto As String
        Texto = GetStringUltimasMedicionesCorriente(Maquina)
        Clipboard.SetDataObject(Texto)
    End Sub
    ''' <summary>
    ''' Builds a tab-separated table, header first, with one row per vibration point that has at
    ''' least one measurement. Returns an empty string, not a header alone, when no such row exists,
    ''' which is what CopiarUltimasMediciones tests.
    ''' </summary>
    Private Shared Function GetStringUltimasMedicionesVibracion(ByVal Maquina As Integer) As String
        Dim P As Punto
        Dim M As Medicion
        Dim H As New System.Text.StringBuilder
        Dim Existe As Boolean
        Dim Numero As Double

        H.Append(MsgService.GetMsg("PUNTO")).Append(vbTab)
        H.Append(MsgService.GetMsg("M_FECHA")).Append(vbTab)
        ' Each variable's unit is appended straight after its title, with no space, e.g. title
        ' plus unit, then a tab.
        H.Append(MsgService.GetMsg("M_ACELERACION")).Append(PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Aceleracion)).Append(vbTab)
        H.Append(MsgService.GetMsg("M_VELOCIDAD")).Append(PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Velocidad)).Append(vbTab)
        H.Append(MsgService.GetMsg("M_ENVOLVENTE")).Append(PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Envolvente)).Append(vbTab)
        H.Append(MsgService.GetMsg("M_DESPLAZAMIENTO")).Append(PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Desplazamiento))

        Existe = False
        For Each P In PuntoService.GetPuntosDeMaquina(Maquina)
            ' The casts to PuntoDeVibracion below rely on every point of type Vibracion being that
            ' subclass.
            If P.Tipo = Enu.TipoDePunto.Vibracion Then
                M = MedicionService.GetLastMedicion(P.IdPunto)
                If Not M Is Nothing Then
                    Existe = True
                    ' Row label is name, number and the direction letter, separated by spaces;
                    ' date and time use the current culture's short formats.
                    H.Append(vbCrLf).Append(P.Nombre & " " & P.Numero.ToString & " " & PuntoPresentacion.DireccionToChar(CType(P, PuntoDeVibracion).Direccion)).Append(vbTab)
                    H.Append(M.Fecha.ToShortDateString & " " & M.Fecha.ToShortTimeString).Append(vbTab)
                    ' A variable the point does not measure leaves its cell empty, but the tab is
                    ' still written so later columns stay aligned. Values are rounded to the
                    ' decimals from VariableToExactitud, e.g. 2 decimals turn 1.2371 into 1.24.
                    If CType(P, PuntoDeVibracion).Aceleracion Then
                        Numero = Math.Round(M.Aceleracion, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Aceleracion))
                        H.Append(Numero.ToString)
                    End If
                    H.Append(vbTab)
                    If CType(P, PuntoDeVibracion).Velocidad Then
                        Numero = Math.Round(M.Velocidad, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Velocidad))
                        H.Append(Numero.ToString)
                    End If
                    H.Append(vbTab)
                    If CType(P, PuntoDeVibracion).Envolvente Then
                        Numero = Math.Round(M.Envolvente, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Envolvente))
                        H.Append(Numero.ToString)
                    End If
                    H.Append(vbTab)
                    If CType(P, PuntoDeVibracion).Desplazamiento Then
                        Numero = Math.Round(M.Desplazamiento, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Desplazamiento))
                        H.Append(Numero.ToString)
                    End If
                End If
            End If
        Next

        If Existe Then
            Return H.ToString
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Same scheme as the vibration table, but with a single current column that is always filled
    ''' for points of type Corriente with a measurement.
    ''' </summary>
    Private Shared Function GetStringUltimasMedicionesCorriente(ByVal Maquina As Integer) As String

        Dim P As Punto
        Dim M As Medicion
        Dim H As New System.Text.StringBuilder
        Dim Existe As Boolean
        Dim Numero As Double

        H.Append(MsgService.GetMsg("PUNTO")).Append(vbTab)
        H.Append(MsgService.GetMsg("M_FECHA")).Append(vbTab)
        H.Append(MsgService.GetMsg("M_CORRIENTE")).Append(PuntoPresentacion.GetVariableUnit(PuntoPresentacion.VariablePresentacion.Corriente)).Append(vbTab)

        Existe = False
        For Each P In PuntoService.GetPuntosDeMaquina(Maquina)
            If P.Tipo = Enu.TipoDePunto.Corriente Then
                M = MedicionService.GetLastMedicion(P.IdPunto)
                If Not M Is Nothing Then
                    Existe = True
                    H.Append(vbCrLf).Append(P.Nombre & " " & P.Numero.ToString).Append(vbTab)
                    H.Append(M.Fecha.ToShortDateString & " " & M.Fecha.ToShortTimeString).Append(vbTab)
                    Numero = Math.Round(M.Corriente, PuntoPresentacion.VariableToExactitud(PuntoPresentacion.VariablePresentacion.Corriente))
                    H.Append(Numero.ToString)
                End If
            End If
        Next

        If Existe Then
            Return H.ToString
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Defaults for ConfigurarTodasLasAlarmas: alarm and danger percentages, per-variable minimum
    ''' levels, and the band count and lower frequency for masks. PORCENTAJE_PELIGRO is also the
    ''' full value and wrap point of the progress bar in EliminarDeMaquina.
    ''' </summary>
    Const PORCENTAJE_ALARMA As Integer = 50
    Const PORCENTAJE_PELIGRO As Integer = 100

    Const MINIMO_ACELERACION As Double = 0.1
    Const MINIMO_VELOCIDAD As Double = 0.1
    Const MINIMO_ENVOLVENTE As Double = 0.1
    Const MINIMO_DESPLAZAMIENTO As Integer = 1

    Const CANTIDAD_BANDAS As Integer = 10
    Const FRECUENCIA_INFERIOR As Integer = 10

    ''' <summary>
    ''' Configures global alarms from measurements and generates every spectral mask for each point,
    ''' then shows one summary message.
    ''' </summary>
    Public Shared Sub ConfigurarTodasLasAlarmas(ByVal Maquina As Integer)
        Dim OK As Boolean = True

        For Each P As Punto In PuntoService.GetPuntosDeMaquina(Maquina)
            ' OK = OK And call() uses VB's non-short-circuit And, so every point is still
            ' processed after a failure and the flag only records that one happened. 1.5F and 2.0F
            ' follow the 1 + percent / 100 scheme used below for 50 and 100 percent.
            OK = OK And PuntoPresentacion.ConfigurarAlarmasConMedicion(P, 1.5F, 2.0F)
            ' Only MINIMO_ACELERACION is passed as the minimum level, and existing masks are
            ' overwritten.
            OK = OK And PuntoPresentacion.GenerarTodasLasMascaras(P.IdPunto, CANTIDAD_BANDAS, FRECUENCIA_INFERIOR, PORCENTAJE_ALARMA, PORCENTAJE_PELIGRO, MINIMO_ACELERACION, True)
        Next

        If OK Then
            MsgService.ShowMsg("AlarmasConfiguradasCorrectamente", MsgBoxStyle.Information)
        Else
            MsgService.ShowMsg("AlgunasAlarmasNoFueronConfiguradas", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Reads band count, lower frequency, percentages and minimum level from the dialog, then
    ''' applies them with overwrite on. Cancel does nothing.
    ''' </summary>
    Public Shared Sub GenerarMascara(ByVal Maquina As Integer, ByVal Variable As Enu.Variable)
        Dim frm As FormMascaraCreate = New FormMascaraCreate(Variable)

        If frm.ShowDialog() = DialogResult.OK Then
            GenerarMascara(Maquina, Variable, frm.MC_CantidadDeBandas, frm.MC_FrecuenciaInferior, frm.MC_PorcentajeAlarma, frm.MC_PorcentajePeligro, frm.MC_NivelMinimo, True)
        End If
    End Sub
    ''' <summary>
    ''' Applies the same mask parameters to every point of the machine, whatever its type; the
    ''' non-short-circuit And keeps going after a failed point.
    ''' </summary>
    Private Shared Sub GenerarMascara(ByVal Maquina As Integer, ByVal Variable As Enu.Variable, ByVal CantBandas As Integer, ByVal Finf As Single, ByVal PAlr As Integer, ByVal PPlr As Integer, ByVal ValorMinimo As Single, ByVal SobreEscribir As Boolean)
        Dim OK As Boolean = True

        For Each P As Punto In PuntoService.GetPuntosDeMaquina(Maquina)
            OK = OK And PuntoPresentacion.GenerarMascara(P.IdPunto, Variable, CantBandas, Finf, PAlr, PPlr, ValorMinimo, SobreEscribir)
        Next

        If OK Then
            MsgService.ShowMsg("AlarmasEspectralesConfiguradasCorrectamente", MsgBoxStyle.Information)
        Else
            MsgService.ShowMsg("AlgunasAlarmasEspectralesNoFueronConfiguradas", MsgBoxStyle.Critical)
        End If
    End Sub

    Public Shared Sub ConfigurarAlarmasAceleracionConConfiguracion(ByVal Maquina As Integer)
        Dim OK As Boolean = True

        ' Thresholds come from each point's configuration. A point that cannot be configured makes
        ' OK False, and the warning shown depends on whether the machine's Rpm is -1.
        For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
            OK = OK And PuntoPresentacion.ConfigurarAlarmasAceleracionConConfiguracion(P.Punto)
        Next

        If OK Then
            MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information)
        Else
            If (MaquinaService.GetMaquina(Maquina).Rpm = -1) Then
                MsgService.ShowMsg("PuntoRpmFaltanteDefault1500", MsgBoxStyle.Exclamation)
            Else
                MsgService.ShowMsg("PuntoRpmFaltanteDefaultRpmMaquina", MsgBoxStyle.Exclamation)
            End If
        End If

    End Sub

    Public Shared Sub ConfigurarAlarmasAceleracionConMedicion(ByVal Maquina As Integer)
        Dim frm As New FormConfigAlarmas

        If frm.ShowDialog() = DialogResult.OK Then
            Dim OK As Boolean = True
            For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
                ' FormConfigAlarmas percentages become multipliers: VB's / always divides in
                ' floating point, so 30 percent gives 1 + 30 / 100 = 1.3, even for integer inputs.
                OK = OK And PuntoPresentacion.ConfigurarAlarmasAceleracionConMedicion(P.Punto, 1 + frm.PorcentajeAlarma / 100, 1 + frm.PorcentajePeligro / 100)
            Next
            If OK Then MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information) Else MsgService.ShowMsg("AlgunasAlarmasGlobalesNoFueronConfiguradas", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Picks alarm and danger velocity thresholds from the machine's Potencia and foundation, then
    ''' applies them to every point.
    ''' </summary>
    Public Shared Sub ConfigurarAlarmasVelocidadConIso(ByVal Maquina As Integer)
        Dim Maq As Maquina = MaquinaService.GetMaquina(Maquina)
        Dim AlarmaAlr, AlarmaPlr As Single
        Dim OK As Boolean

        ' Potencia -1 and Fundacion.NoDefinido mark missing data. No point is touched, and the
        ' message names whichever of the two is missing.
        If (Maq.Fundacion = Enu.Fundacion.NoDefinido Or Maq.Potencia = -1) Then
            If (Maq.Potencia = -1 And Maq.Fundacion = Enu.Fundacion.NoDefinido) Then
                MsgService.ShowMsg("FaltaConfigurarFundacionYPotencia", MsgBoxStyle.Exclamation)
            ElseIf (Maq.Potencia = -1) Then
                MsgService.ShowMsg("FaltaConfigurarPotencia", MsgBoxStyle.Exclamation)
            Else
                MsgService.ShowMsg("FaltaConfigurarFundacion", MsgBoxStyle.Exclamation)
            End If
            Exit Sub
        End If

        ' Potencia bands are checked in order: below 15, below 300, below 50000. Flexible
        ' foundations get the lower pair in each band. Example: Potencia 100 with a non-flexible
        ' foundation falls in the second band and gets 7.1 and 11.
        If (Maq.Potencia < 15) Then
            If (Maq.Fundacion = Enu.Fundacion.Flexible) Then
                AlarmaAlr = 2.8
                AlarmaPlr = 7.1
            Else
                AlarmaAlr = 4.5
                AlarmaPlr = 7.1
            End If
        ElseIf (Maq.Potencia < 300) Then
            If (Maq.Fundacion = Enu.Fundacion.Flexible) Then
                AlarmaAlr = 3.5
                AlarmaPlr = 7.1
            Else
                AlarmaAlr = 7.1
                AlarmaPlr = 11
            End If
        ElseIf (Maq.Potencia < 50000) Then
            If (Maq.Fundacion = Enu.Fundacion.Flexible) Then
                AlarmaAlr = 7.1
                AlarmaPlr = 11
            Else
                AlarmaAlr = 11
                AlarmaPlr = 15
            End If
        End If

        ' The non-short-circuit And configures every point even after one fails.
        OK = True
        For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
            OK = OK And PuntoPresentacion.ConfigurarAlarmasVelocidadConIso(P.Punto, AlarmaAlr, AlarmaPlr)
        Next

        If OK Then
            MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information)
        Else
            MsgService.ShowMsg("AlgunasAlarmasGlobalesNoFueronConfiguradas", MsgBoxStyle.Critical)
        End If
    End Sub

    Public Shared Sub ConfigurarAlarmasVelocidadConMedicion(ByVal Maquina As Integer)
        Dim frm As New FormConfigAlarmas
        Dim OK As Boolean

        If frm.ShowDialog() = DialogResult.OK Then
            OK = True
            For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
                OK = OK And PuntoPresentacion.ConfigurarAlarmasVelocidadConMedicion(P.Punto, 1 + frm.PorcentajeAlarma / 100, 1 + frm.PorcentajePeligro / 100)
            Next
            If OK Then MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information) Else MsgService.ShowMsg("AlgunasAlarmasGlobalesNoFueronConfiguradas", MsgBoxStyle.Critical)
        End If
    End Sub

    Public Shared Sub ConfigurarAlarmasEnvolventeConConfiguracion(ByVal Maquina As Integer)
        Dim OK As Boolean = True
        Dim Msg As String

        For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
            OK = OK And PuntoPresentacion.ConfigurarAlarmasEnvolventeConConfiguracion(P.Punto)
        Next

        If OK Then
            MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information)
        Else

            ' The warning is two localized messages joined: a general one, then one chosen by
            ' whether the machine's Rpm is -1. It is shown with MsgBox and a fixed title instead
            ' of MsgService.ShowMsg.
            Msg = MsgService.GetMsg("PuntosFaltaInfoValoresDefaultPropuestos", vbCrLf)

            If MaquinaService.GetMaquina(Maquina).Rpm = -1 Then
                Msg += MsgService.GetMsg("PuntoSinRpmSeTomo1500", vbCrLf)
                MsgBox(Msg, MsgBoxStyle.Exclamation, "MAINTraq Predictive")
            Else
                Msg += MsgService.GetMsg("PuntoSinRpmSeTomoLasDeLaMaquina", vbCrLf)
                MsgBox(Msg, MsgBoxStyle.Exclamation, "MAINTraq Predictive")
            End If
        End If
    End Sub

    Public Shared Sub ConfigurarAlarmasEnvolventeConMedicion(ByVal Maquina As Integer)
        Dim frm As New FormConfigAlarmas
        Dim OK As Boolean

        If frm.ShowDialog() = DialogResult.OK Then
            OK = True
            For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
                OK = OK And PuntoPresentacion.ConfigurarAlarmasEnvolventeConMedicion(P.Punto, 1 + frm.PorcentajeAlarma / 100, 1 + frm.PorcentajePeligro / 100)
            Next
            If OK Then
                MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information)
            Else
                MsgService.ShowMsg("AlgunasAlarmasGlobalesNoFueronConfiguradas", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Public Shared Sub ConfigurarAlarmasDesplazamientoConMedicion(ByVal Maquina As Integer)
        Dim frm As New FormConfigAlarmas
        Dim OK As Boolean

        If frm.ShowDialog() = DialogResult.OK Then
            OK = True
            For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
                OK = OK And PuntoPresentacion.ConfigurarAlarmasDesplazamientoConMedicion(P.Punto, 1 + frm.PorcentajeAlarma / 100, 1 + frm.PorcentajePeligro / 100)
            Next
            If OK Then MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information) Else MsgService.ShowMsg("AlgunasAlarmasGlobalesNoFueronConfiguradas", MsgBoxStyle.Critical)
        End If
    End Sub

    Public Shared Sub ConfigurarAlarmasCorrienteConMedicion(ByVal Maquina As Integer)
        Dim frm As New FormConfigAlarmas
        Dim OK As Boolean

        If frm.ShowDialog() = DialogResult.OK Then
            OK = True
            For Each P As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
                OK = OK And PuntoPresentacion.ConfigurarAlarmasCorrienteConMedicion(P.Punto, 1 + frm.PorcentajeAlarma / 100, 1 + frm.PorcentajePeligro / 100)
            Next
            If OK Then MsgService.ShowMsg("AlarmasGlobalesConfiguradasCorrectamente", MsgBoxStyle.Information) Else MsgService.ShowMsg("AlgunasAlarmasGlobalesNoFueronConfiguradas", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Inserts a copy of a clipboard point into this machine and then pastes its analyses. Any
    ''' exception, including one while pasting analyses, shows a single error; a point already
    ''' inserted stays in place.
    ''' </summary>
    Friend Shared Sub PegarPunto(ByVal PPack As PuntoPack, ByVal Maquina As Integer, ByVal NuevoNombre As Boolean)
        Dim P As Punto
        Dim Puntos As ArrayList
        Try

            ' The entity from the pack is changed in place and becomes the new point.
            P = PPack.PuntoEntity
            Puntos = PuntoService.GetPuntosDeMaquina(Maquina)

            P.Maquina = Maquina
            ' Numbering is checked against this machine's current points, starting at the copied
            ' point's own number.
            P.Numero = SetNuevoNumeroDePunto(P, Puntos)
            ' Route and sequence -1 mean no route, so a pasted point never joins the source
            ' machine's route. Its state is reset so it is evaluated anew.
            P.Ruta = -1
            P.Secuencia = -1
            P.Estado = Enu.Estado.NoDefinido
            If NuevoNombre Then P.Nombre = GetNombreCopiaPunto(P.Nombre, Puntos)

            ' The insert comes before the analyses, which are attached under P.IdPunto.
            ' OnPuntoAdded is raised before they are copied.
            PuntoService.InsertPunto(P)
            Events.RaiseOnPuntoAdded(Maquina, P)


            ' Only current and vibration points carry analyses; other point types paste the point
            ' alone.
            Select Case P.Tipo
                Case Enu.TipoDePunto.Corriente
                    For Each A As AnalisisPack In PPack.AnalisisPack
                        PuntoPresentacion.PegarAnalisis(A, P.IdPunto)
                    Next
                Case Enu.TipoDePunto.Vibracion
                    For Each A As AnalisisPack In PPack.AnalisisPack
                        PuntoPresentacion.PegarAnalisis(A, P.IdPunto)
                    Next
            End Select


        Catch ex As Exception
            MsgService.ShowMsg("ErrorCopiarPuntoAMaquina", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first candidate copy name, index 1, 2, 3 and so on, that no point of the machine
    ''' already uses. If all 65535 collide, the last candidate is returned anyway.
    ''' </summary>
    Private Shared Function GetNombreCopiaPunto(ByVal Original As String, ByVal Puntos As IList) As String
        Dim i As Integer
        Dim NewName As String
        Dim OK As Boolean = True

        For i = 1 To 65535
            OK = True
            NewName = GetNombreCopiaPunto(Original, i)
            For Each P As Punto In Puntos
                If P.Nombre = NewName Then OK = False : Exit For
            Next
            If OK Then Exit For
        Next

        Return NewName
    End Function
    Private Shared Function GetNombreCopiaPunto(ByVal Original As String, ByVal Index As Integer) As String
        Dim ret As String
        If Index > 1 Then
            ret = MsgService.GetMsg("CopiaXDe", New String() {Index.ToString, Original})
        Else
            ret = MsgService.GetMsg("CopiaDe", Original)
        End If

        ' Names are cut to 20 characters. With a long original, several indexes can truncate to
        ' the same text, which the caller's loop then rejects and moves past.
        If ret.Length > 20 Then ret = ret.Substring(0, 20)
        Return ret
    End Function

    ''' <summary>
    ''' Finds the first number, from the point's own number upward, not already used by a point of
    ''' the same type. Vibration points may share a number when their directions differ. If none is
    ''' free up to 65535, the For loop ends with A = 65536.
    ''' </summary>
    Private Shared Function SetNuevoNumeroDePunto(ByVal Punto As Punto, ByVal Puntos As ArrayList) As Integer
        Dim P As Punto
        Dim OK As Boolean
        Dim A As Integer

        For A = Punto.Numero To 65535
            OK = True
            For Each P In Puntos
                If (P.Tipo = Punto.Tipo) And (A = P.Numero) Then
                    ' Continue For skips to the next existing point, so an equal number with
                    ' another direction is no conflict. Example: with 3 in direction X existing, a
                    ' pasted 3 in direction Y keeps 3, while a pasted 3 in direction X moves to 4
                    ' if 4 is free.
                    If Punto.Tipo = Enu.TipoDePunto.Vibracion Then
                        If CType(P, PuntoDeVibracion).Direccion <> CType(Punto, PuntoDeVibracion).Direccion Then
                            Continue For
                        End If
                    End If
                    OK = False
                    Exit For
                End If
            Next
            If OK Then Exit For
        Next

        Return A
    End Function

    ''' <summary>
    ''' State for one deletion run, shared with the worker thread because ThreadStart takes no
    ''' arguments. Set before the thread starts and only read afterwards.
    ''' </summary>
    Private Shared Fpro As FormProgreso
    Private Shared Desde, Hasta As Date

    ''' <summary>
    ''' Asks for a date range, then deletes that machine's spectra, waveforms and measurements in
    ''' the range on a background thread, while a modal progress form blocks this window.
    ''' </summary>
    Public Shared Sub EliminarMediciones(ByVal Maquina As Integer, ByVal NombreDeMaquina As String)
        Dim Frm As FormBorrarMediciones
        Dim T As Threading.Thread

        Frm = New FormBorrarMediciones(NombreDeMaquina)
        If Frm.ShowDialog = DialogResult.OK Then
            Desde = Frm.Desde
            Hasta = Frm.Hasta

            Fpro = New FormProgreso

            ' Must be assigned before T.Start, because EliminarDeMaquina reads it from the shared
            ' field.
            MaquinaABorrarDatos = Maquina

            T = New Threading.Thread(AddressOf EliminarDeMaquina)
            T.Priority = Threading.ThreadPriority.Lowest
            ' Copies the UI culture so messages fetched on the worker use the same language as the
            ' interface.
            T.CurrentUICulture = Threading.Thread.CurrentThread.CurrentUICulture
            T.Start()

            ' Blocks until the user closes the progress form, so the event below is raised only
            ' after the worker has finished and the accept button was pressed.
            Fpro.ShowDialog()

            Events.RaiseOnMedicionesEliminadas(Maquina)
        End If

    End Sub
    Private Shared MaquinaABorrarDatos As Integer

    ''' <summary>
    ''' Matches Avance's signature so Avance can marshal itself onto the form's thread.
    ''' </summary>
    Private Delegate Sub AvanceDelegate(ByVal Texto As String, ByVal Progreso As Integer, ByVal Fin As Boolean)
    ' Updates the progress form on its own thread. A Nothing text leaves the label as it is.
    Private Shared Sub Avance(ByVal Texto As String, ByVal Progreso As Integer, ByVal Fin As Boolean)
        ' Invoke is synchronous, so the worker waits for each update to be drawn before it
        ' continues deleting.
        If Fpro.InvokeRequired Then
            Fpro.Invoke(New AvanceDelegate(AddressOf Avance), New Object() {Texto, Progreso, Fin})
            Return
        End If
        If Texto IsNot Nothing Then Fpro.Label.Text = Texto
        Fpro.SetearProgreso(Progreso)
        If Fin Then
            Fpro.MostrarBotonAceptar()
            Fpro.Cursor = Cursors.Default
        Else
            Fpro.Cursor = Cursors.WaitCursor
        End If
    End Sub

    Private Shared Sub EliminarDeMaquina()
        Dim Cont As Integer
        Dim Puntos As IList

        ' InvokeRequired and Invoke need the form's window handle, which exists only once
        ' ShowDialog on the UI thread has created it. The loop polls every 10 ms until then.
        Do While Not Fpro.IsHandleCreated
            Threading.Thread.Sleep(10)
        Loop
        Avance(MsgService.GetMsg("EliminandoEspyFdo"), 0, False)
        Cont = 0

        Puntos = PuntoService.GetPuntosLivianos(MaquinaABorrarDatos)
        For Each P As PuntoLiviano In Puntos

            ' Each spectrum and waveform in the range is deleted on its own. A failed deletion is
            ' skipped silently and not counted.
            For Each Esp As Espectro In EspectroService.GetEspectros(P.Punto, Desde, Hasta)
                Try
                    EspectroService.DeleteEspectro(Esp)
                    Cont += 1
                    Avance(Nothing, Cont, False)
                    ' The counter wraps at 100, so the bar cycles instead of showing a true
                    ' percentage. Example: 250 deletions fill it twice and leave it at 50.
                    If Cont = PORCENTAJE_PELIGRO Then Cont = 0
                Catch
                End Try
            Next

            For Each Fdo As FormaDeOnda In FormaDeOndaService.GetFormasDeOndas(P.Punto, Desde, Hasta)
                Try
                    FormaDeOndaService.DeleteFormaDeOnda(Fdo)
                    Cont += 1
                    Avance(Nothing, Cont, False)
                    If Cont = PORCENTAJE_PELIGRO Then Cont = 0
                Catch
                End Try
            Next
        Next

        Cont = 0
        Avance(MsgService.GetMsg("EliminandoMediciones"), 0, False)
        ' Reuses the point list from the first phase. One DeleteMedicion call per point removes
        ' that point's measurements in the range, so here the bar advances per point, not per
        ' measurement.
        For Each P As PuntoLiviano In Puntos
            Try
                MedicionService.DeleteMedicion(P.Punto, Desde, Hasta)
                Cont += 1
                Avance(Nothing, Cont, False)
                If Cont = PORCENTAJE_PELIGRO Then Cont = 0
            Catch ex As Exception
            End Try
        Next

        ' Fin True shows the accept button and restores the cursor; only then can the user close
        ' the form and release EliminarMediciones.
        Avance(MsgService.GetMsg("DatosEliminadosSatisfactoriamente"), PORCENTAJE_PELIGRO, True)
    End Sub

    ''' <summary>
    ''' A copied point can be pasted into a machine. Otherwise the answer is whether
    ''' CarpetaPresentacion can paste the clipboard content as a root folder.
    ''' </summary>
    Public Shared Function CanPasteFromClipboard() As Boolean
        If Clipboard.GetDataObject().GetDataPresent(GetType(PuntoPack)) Then
            Return True
        End If

        Return CarpetaPresentacion.CanPasteCarpetaRaizFromClipBoard()
    End Function
#End Region
#Region " Methods "
    ''' <summary>
    ''' Puts a MaquinaPack built from this machine's id on the clipboard.
    ''' </summary>
    Public Shared Sub CopyToClipBoard(ByVal Maquina As Integer)
        Dim MPack As MaquinaPack = New MaquinaPack(Maquina)
        Clipboard.SetDataObject(MPack)
    End Sub

    ''' <summary>
    ''' Deletes the machine; nothing is put on the clipboard here. Confirmation is asked only when
    ''' the machine still has points, and OnDeleted fires only after the delete succeeds.
    ''' </summary>
    Public Shared Sub Cortar(ByVal Maquina As Integer, ByVal NombreDeMaquina As String)
        Try
            If PuntoService.GetPuntosLivianos(Maquina).Count > 0 Then
                If MsgService.ShowMsg("MaquinaNoVaciaPregEliminar", New String() {NombreDeMaquina, vbCrLf}, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
            End If
            MaquinaService.DeleteMaquina(Maquina)
            Events.RaiseOnDeleted(Maquina)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarMaquina", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same decision as CanPasteFromClipboard: a point pack goes into this machine with a new copy
    ''' name, anything else goes to the folder paste for Carpeta.
    ''' </summary>
    Public Shared Sub PasteFromClipBoard(ByVal Maquina As Integer, ByVal Carpeta As Integer)
        If Clipboard.GetDataObject.GetDataPresent(GetType(PuntoPack)) Then
            Dim PPack As PuntoPack = Clipboard.GetDataObject.GetData(GetType(PuntoPack))
            Dim P As Punto = PPack.PuntoEntity
            ' Coordinate (-1, -1) is set on the entity taken here, while PegarPunto reads
            ' PPack.PuntoEntity again. The reset only carries through if that property returns the
            ' same instance each time.
            Dim C As System.Drawing.PointF = New System.Drawing.PointF(-1, -1)
            P.Coordenada = C
            PegarPunto(PPack, Maquina, True)
        Else : CarpetaPresentacion.PasteFromClipBoard(Carpeta)
        End If
    End Sub

    ''' <summary>
    ''' Derives the machine state from its points: start at Normal, keep the worst point result, and
    ''' store and announce it only when it differs from the saved state. A machine without points
    ''' evaluates to Normal. Save errors are swallowed, and then no event is raised.
    ''' </summary>
    Public Shared Sub Evaluar(ByVal Maquina As Integer)
        Dim M As Maquina
        Dim Estado As Enu.Estado
        Dim Puntos As IList

        M = MaquinaService.GetMaquina(Maquina)
        Estado = Enu.Estado.Normal

        Puntos = PuntoService.GetPuntosLivianos(Maquina)
        For Each P As PuntoLiviano In Puntos
            Estado = GetHighEstado(Estado, PuntoPresentacion.EvaluarPunto(P.Punto))
        Next

        If M.Estado <> Estado Then
            M.Estado = Estado
            Try
                MaquinaService.UpdateMaquina(M)
                Events.RaiseOnEstadoUpdated(M.IdMaquina, M.Estado)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ranks Peligro above Alarma above everything else. Any other pair, NoDefinido included,
    ''' yields Normal. Example: Normal, Alarma and Normal points give Alarma, and one Peligro point
    ''' makes the machine Peligro.
    ''' </summary>
    Private Shared Function GetHighEstado(ByVal Estado1 As Enu.Estado, ByVal Estado2 As Enu.Estado) As Enu.Estado
        If Estado1 = Enu.Estado.Peligro OrElse Estado2 = Enu.Estado.Peligro Then Return Enu.Estado.Peligro
        If Estado1 = Enu.Estado.Alarma OrElse Estado2 = Enu.Estado.Alarma Then Return Enu.Estado.Alarma
        Return Enu.Estado.Normal
    End Function

#End Region
End Class
