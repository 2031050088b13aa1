' Reads, queries, inserts, updates and deletes rows of the Diagnosticos table over the inherited
' connection Conexion. Every SQL statement is built by joining text with values passed through
' SetCampo. Plain reads go through Leer_Diagnosticos, which maps each row to an
' Entity.Diagnostico. The Consulta queries join Maquinas and go through Leer_Consulta, which also
' builds a folder path per row with GetPath from the Hashtable returned by
' CarpetaData.GetCarpetas. Writes keep the Diagnostico column of Maquinas in step: SetDiagnostico
' sets it in the same transaction as the insert, and the two delete methods recompute it from the
' newest remaining diagnostic and the latest measurement date from MaquinasData.
Imports Dalnolix.MainTraq.Entity.Enu
Public Class DiagnosticosData
    Inherits DataBase
#Region "lectura de diagnosticos"
    ''' <summary>
    ''' Returns the first row read for that id, or Nothing when the list is empty. Leer_Diagnosticos
    ''' returns an empty list when the query fails, so a database error also ends up as Nothing
    ''' here.
    ''' </summary>
    Public Function GetDiagnostico(ByVal Diagnostico As Integer) As Entity.Diagnostico
        Dim res As IList = Leer_Diagnosticos( _
                    "SELECT * FROM Diagnosticos Where Diagnostico=" & SetCampo(Diagnostico))
        If res.Count = 0 Then Return Nothing
        Return res(0)
    End Function
    ''' <summary>
    ''' All diagnostics of one Maquina, newest Fecha first. No match and a failed query both give an
    ''' empty list.
    ''' </summary>
    Public Function GetDiagnosticos(ByVal Maquina As Integer) As IList
        Return Leer_Diagnosticos( _
        "SELECT * FROM Diagnosticos Where Maquina=" & SetCampo(Maquina) & _
        " ORDER BY Fecha DESC")
    End Function

    ''' <summary>
    ''' Cantidad is written straight into the TOP clause, so with ORDER BY Fecha DESC the list holds
    ''' at most the Cantidad newest rows. With Cantidad = 1 it yields only the latest diagnostic,
    ''' which is how both delete methods find the one that remains.
    ''' </summary>
    Public Function GetLastDiagnosticos(ByVal _
Maquina As Integer, ByVal Cantidad As Integer) As IList
        Return Leer_Diagnosticos("SELECT TOP " & Cantidad.ToString & _
        " * FROM Diagnosticos Where Maquina=" & SetCampo(Maquina) & _
        " ORDER BY Fecha DESC")
    End Function
    ''' <summary>
    ''' Both bounds are inclusive (&gt;= and &lt;=), and the result is newest first for one Maquina.
    ''' </summary>
    Public Function GetDiagnosticos(ByVal Desde As DateTime, ByVal _
    Hasta As DateTime, ByVal Maquina As Integer) As IList
        Return Leer_Diagnosticos("SELECT * FROM Diagnosticos WHERE " & _
        "Fecha>=" & SetCampo(Desde) & " AND Fecha<=" & SetCampo(Hasta) & _
         " AND Maquina=" & SetCampo(Maquina) & " ORDER BY Fecha DESC")
    End Function
    ''' <summary>
    ''' Same inclusive Fecha range as the overload above, but across every Maquina.
    ''' </summary>
    Public Function GetDiagnosticos(ByVal Desde As DateTime, ByVal _
    Hasta As DateTime) As IList
        Return Leer_Diagnosticos("SELECT * FROM Diagnosticos WHERE " & _
        "Fecha>=" & SetCampo(Desde) & " AND Fecha<=" & SetCampo(Hasta) & _
        " ORDER BY Fecha DESC")
    End Function
    ''' <summary>
    ''' True when the count is above zero. Any exception, such as a closed connection or a bad
    ''' value, is caught and also returns False, so False does not prove that no rows exist.
    ''' </summary>
    Public Function HayDiagnosticos(ByVal Maquina As Integer) As Boolean
        Try
            Dim Adot As New OleDb.OleDbCommand( _
            "SELECT COUNT(Maquina) FROM Diagnosticos WHERE Maquina=" & SetCampo(Maquina), _
            Conexion)
            Return (Adot.ExecuteScalar > 0)
        Catch
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Collects only the Diagnostico ids, in whatever order the database returns them, since there
    ''' is no ORDER BY. Unlike the other reads, an exception from ExecuteReader is not caught and
    ''' reaches the caller.
    ''' </summary>
    Public Function GetIdDiagnosticosDeMaquina(ByVal Maquina As Integer) As IList
        Dim a As New ArrayList
        Dim Adot As New OleDb.OleDbCommand( _
        "SELECT Diagnostico FROM Diagnosticos Where Maquina=" & SetCampo(Maquina), _
           Conexion)
        Dim Dr As OleDb.OleDbDataReader = Adot.ExecuteReader()
        Try
            Do While Dr.Read = True
                a.Add(Dr("Diagnostico"))
            Loop
        Finally
            ' Closing in Finally frees the reader on the shared connection even if Read throws
            ' partway through.
            Dr.Close()
        End Try
        Return a
    End Function
    ''' <summary>
    ''' Maquina plus Fecha act as a second key, the same pair UpdateDiagnosticoPorClaveSecundaria
    ''' matches on.
    ''' </summary>
    Public Function ExisteDiagnostico(ByVal Maquina As Integer, ByVal _
        Fecha As Date) As Boolean
        Try
            Dim Adot As New OleDb.OleDbCommand( _
"SELECT Count(Maquina) FROM Diagnosticos WHERE (Maquina=" & SetCampo(Maquina) & _
" AND Fecha =" & SetCampo(Fecha) & ")", Conexion)

            ' True only for a count of exactly 1. Two duplicate rows give False, the same result
            ' as no rows or a caught error.
            Return 1 = Adot.ExecuteScalar

        Catch
            Return False
        End Try
    End Function

#End Region

#Region "Consulta"
    ''' <summary>
    ''' Consulta queries share one pattern: StrS is the column list, StrF the join to Maquinas, and
    ''' StrW the filter. The three are joined with spaces and handed to Leer_Consulta.
    ''' </summary>
    Function GetConsultaPorMaquina(ByVal NombreMaquina As String, ByVal _
   Desde As Date, ByVal Hasta As Date) As IList

        ' Wrapping in % makes LIKE match the name anywhere, and each * typed by the user becomes
        ' %. For example "bomba*2" becomes "%bomba%2%", which matches "Bomba de agua 2" as well.
        NombreMaquina = "%" & NombreMaquina.Replace("*", "%") & "%"
        ' Leer_Consulta reads every one of these columns by name, including Maquinas.Nombre and
        ' Maquinas.Carpeta. Removing one makes each row throw there, and the whole result becomes
        ' an empty list.
        Dim StrS As String = _
        "SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
            "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
            "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        ' The Fecha bounds are inclusive, and the name filter applies only within that range.
        Dim StrW As String = _
        " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
        " AND Maquinas.Nombre LIKE " & SetCampo(NombreMaquina) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' Same name search as the overload above, with no date limit.
    ''' </summary>
    Function GetConsultaPorMaquina(ByVal NombreMaquina As String) As IList
        NombreMaquina = "%" & NombreMaquina.Replace("*", "%") & "%"
        Dim StrS As String = _
         "SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
             "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
             "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE Maquinas.Nombre LIKE " & SetCampo(NombreMaquina)
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' Falla must match exactly; unlike the name search, no wildcards are added.
    ''' </summary>
    Public Function GetConsultaPorFalla(ByVal Falla As String) As IList
        Dim StrS As String = _
        "SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
            "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
            "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE Diagnosticos.Falla=" & SetCampo(Falla)
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' The Prioridad enum value goes through SetCampo like any other field.
    ''' </summary>
    Public Function GetConsultaPorPrioridad(ByVal Prioridad As Prioridad) As IList
        Dim StrS As String = _
       "SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
           "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
           "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE Diagnosticos.Prioridad=" & SetCampo(Prioridad)
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)

    End Function
    ''' <summary>
    ''' Inclusive date range combined with an exact Prioridad.
    ''' </summary>
    Public Function GetConsultaPorPrioridad(ByVal Prioridad As Prioridad, ByVal _
    Desde As Date, ByVal Hasta As Date) As IList
        Dim StrS As String = _
        "SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
                   "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
                   "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
                " FROM Diagnosticos " & _
                "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
                " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
                " AND Diagnosticos.Prioridad=" & SetCampo(Prioridad) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)

    End Function
    ''' <summary>
    ''' Inclusive date range combined with an exact Falla.
    ''' </summary>
    Public Function GetConsultaPorFalla(ByVal Falla As String, ByVal _
   Desde As Date, ByVal Hasta As Date) As IList
        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
           "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
           "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
        " AND Diagnosticos.Falla=" & SetCampo(Falla) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' Every diagnostic in the inclusive range, for any Maquina whose row exists in Maquinas. The
    ''' INNER JOIN drops diagnostics that have no matching machine.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, _
                                    ByVal Hasta As Date) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
           "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
           "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
        ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function

    ''' <summary>
    ''' Adds a Tipo filter to the date range. From here on, Tipo, ObservacionCumplida and Prioridad
    ''' are written without the Diagnosticos prefix.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, _
                                     ByVal Hasta As Date, ByVal Tipo As DiagnosticoDeMaquina) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
           "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
           "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
        "AND Tipo=" & SetCampo(Tipo) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' Date range, Tipo and ObservacionCumplida must all hold at once.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, _
                                        ByVal Hasta As Date, ByVal Tipo As _
                                        DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
     "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
     "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
                " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
                "AND Tipo=" & SetCampo(Tipo) & " AND ObservacionCumplida=" & SetCampo(ObsCumplida) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' Filters by Tipo alone, over all dates.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Tipo As DiagnosticoDeMaquina) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
         "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
         "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE (Tipo=" & SetCampo(Tipo) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' Tipo and ObservacionCumplida together, over all dates.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Tipo As _
    DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
           "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
           "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
                " WHERE (Tipo=" & SetCampo(Tipo) & " AND ObservacionCumplida=" & SetCampo(ObsCumplida) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function

    ''' <summary>
    ''' Date range, Tipo and Prioridad together.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, _
                                ByVal Hasta As Date, ByVal Tipo As DiagnosticoDeMaquina, ByVal _
                                Prioridad As Prioridad) As IList
        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
          "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
          "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
                " FROM Diagnosticos " & _
                "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
        "AND Tipo=" & SetCampo(Tipo) & " AND Prioridad=" & SetCampo(Prioridad) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' The narrowest of these overloads: date range, Tipo, ObservacionCumplida and Prioridad all at
    ''' once.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Desde As Date, _
                                    ByVal Hasta As Date, ByVal Tipo As DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean, ByVal _
                                    Prioridad As Prioridad) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
             "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
             "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE (Diagnosticos.Fecha>=" & SetCampo(Desde) & " And Diagnosticos.Fecha<=" & SetCampo(Hasta) & _
        "AND Tipo=" & SetCampo(Tipo) & " AND ObservacionCumplida=" & SetCampo(ObsCumplida) & " AND Prioridad=" & SetCampo(Prioridad) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function

    ''' <summary>
    ''' Tipo and Prioridad together, over all dates.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Tipo As DiagnosticoDeMaquina, ByVal _
Prioridad As Prioridad) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
     "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
     "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
        " WHERE (Tipo=" & SetCampo(Tipo) & " AND Prioridad=" & SetCampo(Prioridad) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function
    ''' <summary>
    ''' Tipo, ObservacionCumplida and Prioridad together, over all dates.
    ''' </summary>
    Public Function GetConsultaPorDiagnostico(ByVal Tipo As _
                    DiagnosticoDeMaquina, ByVal ObsCumplida As Boolean, ByVal _
                    Prioridad As Prioridad) As IList

        Dim StrS As String = _
"SELECT Diagnosticos.Diagnostico,Diagnosticos.Prioridad,Diagnosticos.Fecha,Diagnosticos.Maquina," & _
           "Diagnosticos.Observacion,Diagnosticos.ObservacionCumplida,Diagnosticos.Responsable," & _
           "Diagnosticos.Falla,Diagnosticos.Tipo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim StrF As String = _
        " FROM Diagnosticos " & _
        "INNER JOIN Maquinas ON Maquinas.Maquina = Diagnosticos.Maquina"
        Dim StrW As String = _
                " WHERE (Tipo=" & SetCampo(Tipo) & " AND ObservacionCumplida=" & SetCampo(ObsCumplida) & " AND Prioridad=" & SetCampo(Prioridad) & ")"
        Dim C As String = StrS & " " & StrF & " " & StrW
        Return Leer_Consulta(C)
    End Function

    ''' <summary>
    ''' Runs a joined query and maps each row to an InfoParaConsulta. The folder table is loaded
    ''' once, before the query, so each row's Path is built from memory rather than by another
    ''' query.
    ''' </summary>
    Private Function Leer_Consulta(ByVal StrComando As String) As IList
        Dim CarpetaData As New CarpetaData
        Dim Carpetas As Hashtable = CarpetaData.GetCarpetas
        Dim Dr As OleDb.OleDbDataReader
        Dim R As New ArrayList
        Try
            Dim Adot As New OleDb.OleDbCommand(StrComando, Conexion)
            Dr = Adot.ExecuteReader()
            Do While Dr.Read
                Dim a As New Entity.Diagnostico.InfoParaConsulta
                a.Diagnostico = GetCampo_Int(Dr("Diagnostico"))
                a.Prioridad = GetCampo_Pri(Dr("Prioridad"))
                a.Falla = GetCampo_String(Dr("Falla"))
                a.Fecha = GetCampo_Date(Dr("Fecha"))
                a.Maquina = GetCampo_Int(Dr("Maquina"))
                a.NombreDeMaquina = GetCampo_String(Dr("Nombre"))
                a.Observacion = GetCampo_String(Dr("Observacion"))
                a.ObservacionCumplida = GetCampo_Bol(Dr("ObservacionCumplida"))
                a.Responsable = GetCampo_String(Dr("Responsable"))
                a.Tipo = GetCampo_DiagDeMaq(Dr("Tipo"))
                ' Looks up the Carpeta column from Maquinas in the folder table and turns it into
                ' a backslash-separated path.
                a.Path = GetPath(Carpetas, GetCampo_Int(Dr("carpeta")))
                R.Add(a)
            Loop
        Catch ex As Exception
            ' Any exception while reading throws away the rows already collected, so callers get
            ' all rows or none.
            R = New ArrayList
        End Try
        ' Closing sits in its own Try because Dr is still Nothing when ExecuteReader failed.
        ' Calling Close on it then throws, and that exception is ignored.
        Try
            Dr.Close()
        Catch ex As Exception

        End Try
        Return R
    End Function
    ''' <summary>
    ''' Builds the path recursively by walking up Padre links and putting each ancestor's name in
    ''' front. The walk stops when Padre is 1, so folder 1's own name never appears, or when a
    ''' folder is its own parent. For example, folder 7 "B" with Padre 5, and folder 5 "A" with
    ''' Padre 1, gives GetPath(7) = GetPath(5) &amp; "\B" = "A\B".
    ''' </summary>
    Private Function GetPath(ByVal Carpetas As Hashtable, ByVal IdCarpeta As Integer) As String
        If Carpetas.Contains(IdCarpeta) Then
            Dim C As Entity.Carpeta = Carpetas(IdCarpeta)
            If C.Padre = 1 Then
                Return C.Nombre
            ElseIf C.Padre = IdCarpeta Then
                Return C.Nombre
            Else
                Return GetPath(Carpetas, C.Padre) & "\" & C.Nombre
            End If
        Else
            ' An id missing from the table gives "". If the missing id is a parent, the result
            ' starts with a backslash, as in "\B".
            Return ""
        End If
    End Function
#End Region
    ''' <summary>
    ''' Maps each row to an Entity.Diagnostico without the machine name or path. On any exception it
    ''' returns an empty list instead of the rows read so far.
    ''' </summary>
    Private Function Leer_Diagnosticos(ByVal StrComando As Object) As IList
        Dim Dr As OleDb.OleDbDataReader
        Dim R As New ArrayList
        Try
            Dim Adot As New OleDb.OleDbCommand(StrComando, Conexion)
            Dr = Adot.ExecuteReader()
            Do While Dr.Read
                Dim a As New Entity.Diagnostico
                a.IdDiagnostico = GetCampo_Int(Dr("Diagnostico"))
                a.Prioridad = GetCampo_Pri(Dr("Prioridad"))
                a.Falla = GetCampo_String(Dr("Falla"))
                a.Fecha = GetCampo_Date(Dr("Fecha"))
                a.Maquina = GetCampo_Int(Dr("Maquina"))
                a.Observacion = GetCampo_String(Dr("Observacion"))
                a.ObservacionCumplida = GetCampo_Bol(Dr("ObservacionCumplida"))
                a.Responsable = GetCampo_String(Dr("Responsable"))
                a.Tipo = GetCampo_DiagDeMaq(Dr("Tipo"))
                R.Add(a)
            Loop
        Catch ex As Exception
            R = New ArrayList
        End Try
        ' Dr stays Nothing when the command or ExecuteReader threw, hence the check before
        ' closing.
        If Not Dr Is Nothing Then Dr.Close()
        Return R
    End Function
    ''' <summary>
    ''' D is ByRef so that the caller's entity receives the new IdDiagnostico. The insert and the
    ''' Maquinas update run in one transaction, so both are committed together or neither is.
    ''' </summary>
    Public Function SetDiagnostico(ByRef D As Entity.Diagnostico) As Boolean
        Dim Ad As OleDb.OleDbCommand = Conexion.CreateCommand
        ' The transaction is begun on the shared Conexion, and the command must be enlisted in it
        ' before it can run.
        Dim myTrans As OleDb.OleDbTransaction = Conexion.BeginTransaction
        Ad.Connection = Conexion
        Ad.Transaction = myTrans
        Try
            Ad.CommandText = "INSERT INTO Diagnosticos " & _
                "(Maquina,Fecha,Responsable,Observacion,ObservacionCumplida" & _
                ",Tipo,Falla,Prioridad)values (" & SetCampo(D.Maquina) & _
                "," & SetCampo(D.Fecha) & "," & SetCampo(D.Responsable) & _
                "," & SetCampo(D.Observacion) & "," & SetCampo(D.ObservacionCumplida) & _
                "," & SetCampo(D.Tipo) & "," & SetCampo(D.Falla) & "," & _
                SetCampo(D.Prioridad) & ")"
            ' Work continues only when exactly one row was inserted. Any other count skips the
            ' commit and returns False.
            If Ad.ExecuteNonQuery = 1 Then
                ' The new row's id, as the last identity generated on this connection.
                Ad.CommandText = "SELECT @@IDENTITY"
                D.IdDiagnostico = Ad.ExecuteScalar
                ' The machine's Diagnostico column takes the new diagnostic's Tipo without any
                ' date comparison, unlike the recompute done after deletes.
                Ad.CommandText = "UPDATE Maquinas SET Diagnostico=" & SetCampo(D.Tipo) & " WHERE Maquinas.Maquina=" & SetCampo(D.Maquina)
                Ad.ExecuteNonQuery()
                myTrans.Commit()
                Return True
            End If
        Catch ex As Exception
            Try
                myTrans.Rollback()
            Catch
            End Try
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Overwrites every stored column of the row chosen by IdDiagnostico. True only when querying
    ''' returns 1. Maquinas.Diagnostico is left as it was, even when Tipo changes.
    ''' </summary>
    Public Function UpdateDiagnostico(ByVal D As Entity.Diagnostico) As Boolean
        Dim Check As Integer = 1
        Return Check = querying("UPDATE Diagnosticos Set" & _
                " Maquina=" & SetCampo(D.Maquina) & ",Fecha=" & _
                SetCampo(D.Fecha) & ",Responsable=" & _
                SetCampo(D.Responsable) & ",Observacion=" & _
                SetCampo(D.Observacion) & ",ObservacionCumplida=" & _
                SetCampo(D.ObservacionCumplida) & ",Tipo=" & _
                SetCampo(D.Tipo) & ",Falla=" & SetCampo(D.Falla) & _
                 ",Prioridad=" & SetCampo(D.Prioridad) & " WHERE Diagnostico =" & SetCampo(D.IdDiagnostico))
    End Function
    ' SE EDITA SOLO LOS CAMPOS EDITABLES POR EL USUARIO
    Public Function UpdateDiagnosticoPorClaveSecundaria(ByVal D As Entity.Diagnostico) As Boolean
        ' Finds the row by Maquina and Fecha instead of by id, so those two fields are only
        ' matched, never changed. Any return from querying other than 1 gives False.
        Dim Check As Integer = 1
        Return Check = querying("UPDATE Diagnosticos Set" & _
                                      " Responsable=" & SetCampo(D.Responsable) & _
                                      " ,Observacion=" & SetCampo(D.Observacion) & _
                                      " ,ObservacionCumplida=" & SetCampo(D.ObservacionCumplida) & _
                                      " ,Tipo=" & SetCampo(D.Tipo) & _
                                      " ,Falla=" & SetCampo(D.Falla) & _
                                       ",Prioridad=" & SetCampo(D.Prioridad) & _
                                       " WHERE (Maquina=" & SetCampo(D.Maquina) & " AND Fecha=" & SetCampo(D.Fecha) & ")")
    End Function
    Public Function DeleteDiagnostico(ByVal Diagnostico As Integer, _
        ByVal Maquina As Integer) As Boolean
        ' The delete runs first; the machine's state is then recomputed from what remains, whether
        ' or not a row was actually removed.
        Dim cant As Integer = querying("DELETE * FROM Diagnosticos WHERE Diagnostico=" & SetCampo(Diagnostico))
        ' TOP 1 newest remaining diagnostic for this Maquina. A failed read gives an empty list,
        ' which is handled the same as having no diagnostics.
        Dim a As ArrayList = GetLastDiagnosticos(Maquina, 1)
        Dim UD As Entity.Diagnostico = Nothing
        If (Not a Is Nothing) AndAlso (a.Count > 0) Then UD = a(0)
        Dim MD As New Data.MaquinasData
        ' With no diagnostics left, the machine's Diagnostico value is set to 0.
        If UD Is Nothing Then
            MD.UpdateMaquina(Maquina, 0)
        Else
            ' The newest remaining diagnostic counts only if it is later than the latest
            ' measurement date. For example, a diagnostic on day 10 and a measurement on day 8 set
            ' the machine to that diagnostic's Tipo. With a measurement on day 12, Maquinas is
            ' left untouched. With no measurements at all, it is set to 0.
            Dim f As ArrayList = MD.GetFechasUltimasMediciones(1, Maquina)
            If (f Is Nothing) OrElse (f.Count = 0) Then
                MD.UpdateMaquina(Maquina, 0)
            ElseIf UD.Fecha > f(0) Then
                MD.UpdateMaquina(Maquina, UD.Tipo)
            End If
        End If
        ' The result reflects only whether the delete removed rows, not the outcome of the
        ' Maquinas updates.
        Return cant > 0
    End Function
    ''' <summary>
    ''' Deletes every diagnostic in the inclusive Fecha range, then recomputes each affected machine
    ''' the same way DeleteDiagnostico does. Returns the value from querying for the delete.
    ''' </summary>
    Public Function DeleteDiagnosticos(ByVal Desde As Date, ByVal Hasta As Date) As Integer
        Dim Dr As OleDb.OleDbDataReader
        Dim Maquinas As New ArrayList
        ' The distinct machines must be collected before the delete, because afterwards their rows
        ' in the range no longer exist to be found.
        Dim Adot As New OleDb.OleDbCommand( _
"SELECT DISTINCT Maquina FROM Diagnosticos WHERE Fecha <=" & _
            SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde), Conexion)
        Try
            Dr = Adot.ExecuteReader
            Do While Dr.Read
                Maquinas.Add(Dr("Maquina"))
            Loop
            Dr.Close()
        Catch ex As Exception
            Try
                Dr.Close()
            Catch
            End Try
        End Try
        Dim cant As Integer = querying("DELETE * FROM Diagnosticos WHERE Fecha <=" & _
            SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde))
        ' When nothing in the range was found, Maquinas is not touched at all.
        If Maquinas.Count = 0 Then Return cant
        Dim MD As New Data.MaquinasData
        ' Each value read from the reader is converted to Integer by the loop variable. The rules
        ' match DeleteDiagnostico: 0 when no diagnostic or no measurement is left, Tipo when the
        ' diagnostic is newer than the last measurement, and no change otherwise.
        For Each Maquina As Integer In Maquinas
            Dim a As ArrayList = GetLastDiagnosticos(Maquina, 1)
            Dim UD As Entity.Diagnostico
            If (a Is Nothing) OrElse (a.Count = 0) Then
                UD = Nothing
            Else
                UD = a(0)
            End If
            If UD Is Nothing Then
                MD.UpdateMaquina(Maquina, 0)
            Else
                Dim f As ArrayList = MD.GetFechasUltimasMediciones(1, Maquina)
                If (f Is Nothing) OrElse (f.Count = 0) Then
                    MD.UpdateMaquina(Maquina, 0)
                ElseIf UD.Fecha > f(0) Then
                    MD.UpdateMaquina(Maquina, UD.Tipo)
                End If
            End If
        Next
        Return cant
    End Function

    ''' <summary>
    ''' The constructor does nothing of its own; all state, including Conexion, comes from DataBase.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
