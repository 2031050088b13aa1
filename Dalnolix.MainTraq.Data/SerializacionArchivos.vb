Imports Dalnolix.MainTraq.Entity.Enu
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Drawing

Public Class SerializacionArchivos
    ''' <summary>
    ''' Month names used as folder names: IntegerAMes casts a month number to this enum and takes
    ''' its name (3 gives "March"), and MesAInteger maps that name back when DelFiles walks the
    ''' folders.
    ''' </summary>
    Private Enum Meses
        January = 1
        February = 2
        March = 3
        April = 4
        May = 5
        June = 6
        July = 7
        August = 8
        September = 9
        October = 10
        November = 11
        December = 12
    End Enum
    ''' <summary>
    ''' Receives the share of matching day folders already deleted by DelFiles, as a whole-number
    ''' percentage.
    ''' </summary>
    Public Delegate Sub BorrandoDatosDeFechaEventHandler(ByVal Porcetaje As Integer)
    Public Shared Event BorrandoDatosDeFecha As BorrandoDatosDeFechaEventHandler

    ''' <summary>
    ''' Every method below shares these fields and reassigns Carpeta, Archivo, FS and ObjFile before
    ''' it uses them, so nothing carries over from one call to the next.
    ''' </summary>
    Private Shared BF As New BinaryFormatter
    Private Shared _directorio As String
    Private Shared Carpeta, Archivo As String
    Private Shared FS As FileStream
    Private Shared ObjFile As File_Info

    ''' <summary>
    ''' Root folder for all files; it must be set before any other member is called, because every
    ''' path starts with it.
    ''' </summary>
    Friend Shared Property Directorio() As String
        Get
            Return _directorio
        End Get
        Set(ByVal value As String)
            _directorio = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the samples stored for a spectrum from Directorio\Analisis\&lt;year&gt;\&lt;month
    ''' name&gt;\&lt;day&gt;\. It returns Nothing when the file is missing, cannot be read or
    ''' deserialized, or holds a different name.
    ''' </summary>
    Friend Shared Function GetFile(ByVal Espectro As Entity.Espectro) As Single()
        Dim TmpCarpeta() As String = GenerarDirectory(Espectro.Fecha)
        Try
            Carpeta = Directorio & "\" & TmpCarpeta(0) & "\" & TmpCarpeta(1) & "\" & TmpCarpeta(2) & "\" & TmpCarpeta(3) & "\"
            Archivo = GenerarFile(Espectro)
            If File.Exists(Carpeta & Archivo) Then
                FS = New FileStream(Carpeta & Archivo, FileMode.Open, FileAccess.Read)
                Try
                    ' The Finally closes the stream even when deserialization throws; the outer
                    ' Catch then turns that failure into Nothing.
                    ObjFile = CType(BF.Deserialize(FS), File_Info)
                Finally
                    FS.Close()
                End Try
                ' Data is returned only when the name stored inside the file equals the name built
                ' from the entity; otherwise execution falls through to Nothing.
                If ObjFile.Archivo = Archivo Then
                    Return ObjFile.Datos
                End If
            End If
            Return Nothing
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as the spectrum overload, but for a waveform, whose file name ends in ".fdo"
    ''' instead of ".esp".
    ''' </summary>
    Friend Shared Function GetFile(ByVal FDO As Entity.FormaDeOnda) As Single()
        Dim TmpCarpeta() As String = GenerarDirectory(FDO.Fecha)
        Try
            Carpeta = Directorio & "\" & TmpCarpeta(0) & "\" & TmpCarpeta(1) & "\" & TmpCarpeta(2) & "\" & TmpCarpeta(3) & "\"
            Archivo = GenerarFile(FDO)
            If File.Exists(Carpeta & Archivo) Then
                FS = New FileStream(Carpeta & Archivo, FileMode.Open, FileAccess.Read)
                Try
                    ObjFile = CType(BF.Deserialize(FS), File_Info)
                Finally
                    FS.Close()
                End Try
                If ObjFile.Archivo = Archivo Then
                    Return ObjFile.Datos
                End If
            End If
            Return Nothing
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads the machine image from Directorio\ImagenesDeMaquina\maquina@&lt;number&gt;.img. The
    ''' file holds the Image itself, not a File_Info, so no name check is made.
    ''' </summary>
    Friend Shared Function GetFile(ByVal Maquina As Integer) As Image
        Try
            Carpeta = Directorio & "\ImagenesDeMaquina\"
            Archivo = GenerarFile(Maquina)
            If File.Exists(Carpeta & Archivo) Then
                FS = New FileStream(Carpeta & Archivo, FileMode.Open, FileAccess.Read)
                Try
                    ' The Finally runs after Deserialize and before the value leaves the method,
                    ' so the stream is closed on every path.
                    Return CType(BF.Deserialize(FS), Image)
                Finally
                    FS.Close()
                End Try
            End If
            Return Nothing
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Stores spectrum data once. Existing files are never overwritten: a second call for the same
    ''' point, variable and second returns True and leaves the old data in place. The result is
    ''' False on any I/O or serialization error.
    ''' </summary>
    Friend Shared Function SetFile(ByVal Espectro As Entity.Espectro, ByRef Lineas() As Single) As Boolean
        Dim TmpCarpeta() As String = GenerarDirectory(Espectro.Fecha)
        Dim Subcarpeta As String
        Archivo = GenerarFile(Espectro)
        Try
            Carpeta = Directorio
            ' Builds the path one level at a time (Directorio\Analisis, then the year, the month
            ' and the day) and creates each missing level.
            For Each Subcarpeta In TmpCarpeta
                Carpeta &= "\" & Subcarpeta
                If Not Directory.Exists(Carpeta) Then
                    Directory.CreateDirectory(Carpeta).Attributes = FileAttributes.Normal
                End If
            Next
            Carpeta &= "\"
            If File.Exists(Carpeta & Archivo) Then
                Return True
            End If
            ' CreateNew throws if the file appeared after the Exists check; the outer Catch then
            ' reports False.
            FS = New FileStream(Carpeta & Archivo, FileMode.CreateNew)
            Try
                BF.Serialize(FS, New File_Info(Archivo, Lineas))
                FS.Close()
            Catch
                FS.Close()
                File.Delete(Carpeta & Archivo)
                Throw
            End Try
            File.SetAttributes(Carpeta & Archivo, FileAttributes.Normal)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Waveform counterpart of the spectrum SetFile, with the same create-once rule and cleanup on
    ''' failure.
    ''' </summary>
    Friend Shared Function SetFile(ByVal FDO As Entity.FormaDeOnda, ByVal Muestras() As Single) As Boolean
        Dim TmpCarpeta() As String = GenerarDirectory(FDO.Fecha)
        Dim Subcarpeta As String
        Archivo = GenerarFile(FDO)
        Try
            Carpeta = Directorio
            For Each Subcarpeta In TmpCarpeta
                Carpeta &= "\" & Subcarpeta
                If Not Directory.Exists(Carpeta) Then
                    Directory.CreateDirectory(Carpeta).Attributes = FileAttributes.Normal
                End If
            Next
            Carpeta &= "\"
            If File.Exists(Carpeta & Archivo) Then
                Return True
            End If
            FS = New FileStream(Carpeta & Archivo, FileMode.CreateNew)
            Try
                BF.Serialize(FS, New File_Info(Archivo, Muestras))
                FS.Close()
            Catch
                FS.Close()
                File.Delete(Carpeta & Archivo)
                Throw
            End Try
            File.SetAttributes(Carpeta & Archivo, FileAttributes.Normal)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unlike the data files, a machine image is replaced: an existing file is truncated and
    ''' rewritten, otherwise a new one is created.
    ''' </summary>
    Friend Shared Function SetFile(ByVal Maquina As Integer, ByVal Imagen As Image) As Boolean
        Carpeta = Directorio & "\ImagenesDeMaquina\"
        Archivo = GenerarFile(Maquina)
        Try
            If Not Directory.Exists(Carpeta) Then
                Directory.CreateDirectory(Carpeta).Attributes = FileAttributes.Normal
            End If
            If File.Exists(Carpeta & Archivo) Then
                FS = New FileStream(Carpeta & Archivo, FileMode.Truncate, FileAccess.Write)
            Else
                FS = New FileStream(Carpeta & Archivo, FileMode.CreateNew, FileAccess.Write)
            End If
            Try
                BF.Serialize(FS, Imagen)
            Finally
                FS.Close()
            End Try
            File.SetAttributes(Carpeta & Archivo, FileAttributes.Normal)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the file existed and was deleted. A missing file or a failed delete
    ''' gives False. The date folders stay in place even when they end up empty.
    ''' </summary>
    Friend Shared Function DelEspFile(ByVal Espectro As Entity.Espectro) As Boolean
        Dim TmpCarpeta() As String = GenerarDirectory(Espectro.Fecha)
        Carpeta = Directorio & "\" & TmpCarpeta(0) & "\" & TmpCarpeta(1) & "\" & TmpCarpeta(2) & "\" & TmpCarpeta(3) & "\"
        Archivo = GenerarFile(Espectro)
        If File.Exists(Carpeta & Archivo) Then
            Try
                File.Delete(Carpeta & Archivo)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Waveform counterpart of DelEspFile.
    ''' </summary>
    Friend Shared Function DelFdoFile(ByVal FDO As Entity.FormaDeOnda) As Boolean
        Dim TmpCarpeta() As String = GenerarDirectory(FDO.Fecha)
        Carpeta = Directorio & "\" & TmpCarpeta(0) & "\" & TmpCarpeta(1) & "\" & TmpCarpeta(2) & "\" & TmpCarpeta(3) & "\"
        Archivo = GenerarFile(FDO)
        If File.Exists(Carpeta & Archivo) Then
            Try
                File.Delete(Carpeta & Archivo)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Deletes the stored machine image and returns True only when a file existed and was removed.
    ''' </summary>
    Friend Shared Function DelMaqFile(ByVal Maquina As Integer) As Boolean
        Carpeta = Directorio & "\ImagenesDeMaquina\"
        Archivo = GenerarFile(Maquina)
        If File.Exists(Carpeta & Archivo) Then
            Try
                File.Delete(Carpeta & Archivo)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End If
        Return False
    End Function

    Friend Shared Function ClearDirectory() As Object
    End Function
    ''' <summary>
    ''' Deletes whole day folders under Analisis whose date lies in the inclusive range
    ''' Desde..Hasta. The first pass only counts the matching folders, so the second pass can report
    ''' progress as a percentage of that count. Each folder date is midnight, so a Hasta with a time
    ''' of day still includes its own day, while a Desde after midnight excludes its own day.
    ''' </summary>
    Public Shared Sub DelFiles(ByVal Desde As Date, ByVal Hasta As Date)
        Carpeta = Directorio & "\Analisis\"
        Dim Year, Month, Day As Integer

        Dim DateTmp As Date

        Dim cont As Integer = 0
        Dim Borrados As Integer
        If Not Directory.Exists(Carpeta) Then Exit Sub
        For Each DownDirectory In Directory.GetDirectories(Carpeta)
            Try
                ' A year folder whose name is not a number throws here, and the outer Catch skips
                ' that whole year.
                Year = CType(DownDirectory.Substring(DownDirectory.LastIndexOfAny({"\"c, "/"c}) + 1), Integer)
                For Each DownSubDirectory In Directory.GetDirectories(DownDirectory)
                    ' An unknown month name gives 0, so New Date throws for every day below it and
                    ' each one is skipped by the inner Catch.
                    Month = MesAInteger(DownSubDirectory.Substring(DownSubDirectory.LastIndexOfAny({"\"c, "/"c}) + 1)) 'convertir a entero
                    For Each DownSubSubDirectory In Directory.GetDirectories(DownSubDirectory)
                        Try
                            Day = CType(DownSubSubDirectory.Substring(DownSubSubDirectory.LastIndexOfAny({"\"c, "/"c}) + 1), Integer)
                            DateTmp = New Date(Year, Month, Day)
                            If (Desde <= DateTmp) And (DateTmp <= Hasta) Then
                                cont += 1
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                Next
            Catch ex As Exception

            End Try
        Next
        Borrados = 0
        For Each DownDirectory In Directory.GetDirectories(Carpeta)
            Try
                Year = CType(DownDirectory.Substring(DownDirectory.LastIndexOfAny({"\"c, "/"c}) + 1), Integer)
                For Each DownSubDirectory In Directory.GetDirectories(DownDirectory)
                    Month = MesAInteger(DownSubDirectory.Substring(DownSubDirectory.LastIndexOfAny({"\"c, "/"c}) + 1)) 'convertir a entero
                    For Each DownSubSubDirectory In Directory.GetDirectories(DownSubDirectory)
                        Try
                            Day = CType(DownSubSubDirectory.Substring(DownSubSubDirectory.LastIndexOfAny({"\"c, "/"c}) + 1), Integer)
                            DateTmp = New Date(Year, Month, Day)
                            If (Desde <= DateTmp) And (DateTmp <= Hasta) Then
                                ' The percentage is raised before each deletion. With four
                                ' matching folders the values are 0, 25, 50 and 75.
                                RaiseEvent BorrandoDatosDeFecha(CInt(100 * Borrados / cont))
                                Directory.Delete(DownSubSubDirectory, True)
                                Borrados += 1
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                    ' After its days are processed, a month folder that has no subfolders left is
                    ' removed. The non-recursive delete throws on a folder that still holds files,
                    ' and that error is ignored.
                    If Directory.GetDirectories(DownSubDirectory).Length = 0 Then
                        Try
                            Directory.Delete(DownSubDirectory, False)
                        Catch ex As Exception

                        End Try
                    End If
                Next
                ' Same cleanup one level up for the year folder.
                If Directory.GetDirectories(DownDirectory).Length = 0 Then
                    Try
                        Directory.Delete(DownDirectory, False)
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    Friend Shared Function GetInfoDeFile(ByVal File As String, ByRef Punto As Integer, ByRef Variable As Entity.Enu.Variable, ByRef Fecha As DateTime, ByRef EsEspectro As Boolean) As Boolean
        Dim Año, Mes, Dia, Hora, Minutos, Segundos, strv, strf As String
        Try
            strv = File.Substring(1 + File.IndexOf("@"))
            strf = strv.Substring(1 + strv.IndexOf("@"))
            Año = strf.Substring(0, 4)
            Mes = strf.Substring(5, 2)
            Dia = strf.Substring(8, 2)
            Hora = strf.Substring(11, 2)
            Minutos = strf.Substring(14, 2)
            Segundos = strf.Substring(17, 2)

            Punto = CType(File.Substring(0, File.IndexOf("@")), Integer)
            ' The first character after the first "@" is the variable letter. An unlisted letter
            ' leaves Variable unchanged and still succeeds.
            Select Case strv(0)
                Case "A"c
                    Variable = Entity.Enu.Variable.Aceleracion
                Case "C"c
                    Variable = Entity.Enu.Variable.Corriente
                Case "D"c
                    Variable = Entity.Enu.Variable.Desplazamiento
                Case "E"c
                    Variable = Entity.Enu.Variable.Envolvente
                Case "F"c
                    Variable = Entity.Enu.Variable.Fuerza
                Case "P"c
                    Variable = Entity.Enu.Variable.Presion
                Case "T"c
                    Variable = Entity.Enu.Variable.Tension
                Case "V"c
                    Variable = Entity.Enu.Variable.Velocidad
            End Select
            Fecha = New DateTime(CType(Año, Integer), CType(Mes, Integer), CType(Dia, Integer), CType(Hora, Integer), CType(Minutos, Integer), CType(Segundos, Integer))
            ' The extension test is case-sensitive, so only a lowercase "esp" marks a spectrum;
            ' every other extension gives False.
            EsEspectro = (File.Substring(File.LastIndexOf(".") + 1) = "esp")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Casting the enum name to Char keeps only its first letter (Velocidad gives "V"), which is
    ''' what GetInfoDeFile maps back. Times stop at whole seconds, so two records for the same point
    ''' and variable within one second share a file name.
    ''' </summary>
    Private Shared Function GenerarFile(ByVal espectro As Entity.Espectro) As String
        Return espectro.Punto.ToString() & "@" &
        CType(espectro.Variable.ToString(), Char) & "@" &
        espectro.Fecha.ToString("yyyy.MM.dd@HH.mm.ss") &
        ".esp"
    End Function
    Private Shared Function GenerarFile(ByVal FDO As Entity.FormaDeOnda) As String
        Return FDO.Punto.ToString() & "@" &
        CType(FDO.Variable.ToString(), Char) & "@" &
        FDO.Fecha.ToString("yyyy.MM.dd@HH.mm.ss") &
        ".fdo"
    End Function
    ''' <summary>
    ''' Machine images are keyed only by the machine number.
    ''' </summary>
    Private Shared Function GenerarFile(ByVal Maquina As Integer) As String
        Return "maquina@" & Maquina.ToString() & ".img"
    End Function
    ''' <summary>
    ''' Returns the four path segments: "Analisis", the year, the English month name, and the day
    ''' without zero padding (day 5 gives "5"). DelFiles parses these same segments back.
    ''' </summary>
    Private Shared Function GenerarDirectory(ByVal Fecha As Date) As String()
        Dim Directorio(3) As String
        Directorio(0) = "Analisis"
        Directorio(1) = Fecha.Year.ToString
        Directorio(2) = IntegerAMes(Fecha.Month)
        Directorio(3) = Fecha.Day.ToString
        Return Directorio
    End Function
    ''' <summary>
    ''' Matching ignores case; any unrecognized name returns 0.
    ''' </summary>
    Private Shared Function MesAInteger(ByVal Mes As String) As Integer
        Mes = Mes.ToLower
        If Mes = "january" Then
            Return 1
        ElseIf Mes = "february" Then
            Return 2
        ElseIf Mes = "march" Then
            Return 3
        ElseIf Mes = "april" Then
            Return 4
        ElseIf Mes = "may" Then
            Return 5
        ElseIf Mes = "june" Then
            Return 6
        ElseIf Mes = "july" Then
            Return 7
        ElseIf Mes = "august" Then
            Return 8
        ElseIf Mes = "september" Then
            Return 9
        ElseIf Mes = "october" Then
            Return 10
        ElseIf Mes = "november" Then
            Return 11
        ElseIf Mes = "december" Then
            Return 12
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Month values from a Date are always 1 to 12, so the cast always yields a defined enum name.
    ''' </summary>
    Private Shared Function IntegerAMes(ByVal Mes As Integer) As String
        Return CType(Mes, Meses).ToString
    End Function
End Class
