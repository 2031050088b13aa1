''' <summary>
''' Deletes stored files that no longer match database records and reports progress through the
''' single CambioEstado event. EliminarDatosSobrantes runs three passes in order: the spectrum check
''' in EspectrosData, then the waveform check in FormaDeOndasData, then its own scan of the Analisis
''' folder under SerializacionArchivos.Directorio. Progress events from the two helper objects are
''' relabelled and forwarded as CambioEstado, so a listener only needs to subscribe here.
''' </summary>
Public Class CompactadoData
    Inherits DataBase
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses at the end of the class receive these objects'
    ''' progress events.
    ''' </summary>
    Dim WithEvents Edata As New EspectrosData
    Dim WithEvents Fdata As New FormaDeOndasData
    Event CambioEstado(ByVal Estado As String, ByVal Porcentaje As Single)
    Sub EliminarDatosSobrantes()
        RaiseEvent CambioEstado("Leyendo espectros", 0)
        Edata.ChequearExistenciaMemoDeEspectros()
        RaiseEvent CambioEstado("Leyendo Formas de Onda", 0)
        Fdata.ChequearExistenciaMemoDeFdOs()
        ChequearExistenciaAnalisisDeMemo()
    End Sub
    Private Sub ChequearExistenciaAnalisisDeMemo()
        Dim Pendientes As New ArrayList
        Dim esEspectro As Boolean
        Dim fecha As Date
        Dim porcentaje As Single = 0F, Punto As Integer, Tipo As Entity.Enu.Variable
        Try
            ' Walks exactly three folder levels below Analisis and examines only files in the
            ' third level. Files at other depths are left alone.
            If IO.Directory.Exists(SerializacionArchivos.Directorio & "\" & "Analisis") Then
                For Each Dir1 As String In IO.Directory.GetDirectories(SerializacionArchivos.Directorio & "\" & "Analisis")
                    For Each Dir2 As String In IO.Directory.GetDirectories(Dir1)
                        For Each Dir3 As String In IO.Directory.GetDirectories(Dir2)
                            ' Not a true percentage: it rises by one per third-level folder and
                            ' wraps every 100. For example, the 100th folder reports 0 and the
                            ' 150th reports 50.
                            porcentaje = (porcentaje + 1F) Mod 100F
                            For Each File As String In IO.Directory.GetFiles(Dir3)
                                ' The file name after the last slash is parsed. A name that
                                ' GetInfoDeFile rejects is queued for deletion outright; otherwise
                                ' the file is kept only if the matching spectrum or waveform
                                ' exists for its point, variable and date.
                                If SerializacionArchivos.GetInfoDeFile(File.Substring(File.LastIndexOfAny({"\"c, "/"c}) + 1), Punto, Tipo, fecha, esEspectro) Then
                                    RaiseEvent CambioEstado("Verificando archivos de la fecha " & fecha.ToShortDateString, porcentaje)
                                    If esEspectro Then
                                        If Not Edata.ExistsEspectro(Punto, Tipo, fecha) Then Pendientes.Add(File)
                                    Else
                                        If Not Fdata.ExistsFormaDeOnda(Punto, Tipo, fecha) Then Pendientes.Add(File)
                                    End If
                                Else
                                    Pendientes.Add(File)
                                End If
                            Next
                        Next
                    Next
                Next
            End If
            ' Deletion starts only after the whole scan, so an exception during the scan skips
            ' every deletion. A failure on a single file is ignored and the loop moves on to the
            ' rest.
            For Each Archivo As String In Pendientes
                Try
                    IO.File.Delete(Archivo)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Edata_BorrandoEspectro(ByVal Porcentaje As Single) Handles Edata.BorrandoEspectro
        RaiseEvent CambioEstado("Borrando espectros sobrantes", Porcentaje)
    End Sub
    Private Sub Edata_ChequeandoEspectro(ByVal Porcentaje As Single) Handles Edata.ChequeandoEspectro
        RaiseEvent CambioEstado("Corroborando espectros", Porcentaje)
    End Sub
    Private Sub Fdata_BorrandoFdo(ByVal Porcentaje As Single) Handles Fdata.BorrandoFdo
        RaiseEvent CambioEstado("Borrando formas de onda sobrantes", Porcentaje)
    End Sub
    Private Sub Fdata_ChequeandoFdo(ByVal Porcentaje As Single) Handles Fdata.ChequeandoFdo
        RaiseEvent CambioEstado("Corroborando formas de onda", Porcentaje)
    End Sub
End Class
