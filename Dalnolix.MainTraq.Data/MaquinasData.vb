' Reads and writes machine rows over the inherited OleDb connection, building each SQL statement
' as text with values passed through SetCampo. Queries go through one of three private readers.
' Leer_Maquinas maps full rows to Entity.Maquina, Leer_Liviano maps four columns to
' Entity.MaquinaLiviana and then counts points per machine, and Leer_Consultas maps grouped report
' rows to InfoParaConsulta with a folder path built by GetPath. Each reader catches its errors and
' returns an empty list instead of raising. Inserts run in a transaction to recover the new id,
' updates report success from the value querying returns, and deletes also remove spectrum and
' waveform files through SerializacionArchivos once the delete succeeds.
Imports System.Data.OleDb
Imports System.IO
Public Class MaquinasData
    Inherits DataBase
#Region "Select"
    'Procedure
    ' Return: Collection de Maquinas liviana para el Browser 
    'Parameters: Carpeta del que contiene las Máquinas
    'Remarks: -
    'Modify: 14/07/2004
    Public Function GetMaquinasDeCarpeta(ByVal Carpeta As Integer) As IList
        ' Returns full Entity.Maquina objects for every machine whose Carpeta matches, ordered by
        ' Nombre; an empty list can mean either no machines or a failed query, since Leer_Maquinas
        ' hides errors.
        Return Leer_Maquinas("SELECT * FROM Maquinas WHERE Maquinas.Carpeta=" & SetCampo(Carpeta) & " ORDER By Nombre")
    End Function

    'Procedure
    ' Return: Collection de Maquinas liviana para el Browser 
    'Parameters: Carpeta que contiene las Máquinas
    'Remarks: -
    'Modify: 14/07/2004
    Public Function GetMaquinasEnAlarma(ByVal Carpeta As Integer) As IList
        ' Matches only the state code 'A' within one folder, unlike GetMaquinasLivianasEnAlarma,
        ' which also accepts 'P' and ignores folders.
        Return Leer_Maquinas("SELECT * FROM Maquinas WHERE Maquinas.Estado ='A' And Maquinas.Carpeta=" & SetCampo(Carpeta) & " ORDER By Nombre")
    End Function
    'Return: ColeccionMaquinas de una Ruta
    'Parameters:Ruta
    Public Function GetMaquinasDeRuta(ByVal Ruta As Integer) As IList
        ' DISTINCT is needed because the join yields one row per point, so a machine with three
        ' points on the route would otherwise come back three times.
        Return Leer_Maquinas("SELECT DISTINCT Maquinas.* FROM Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina WHERE Puntos.Ruta=" & SetCampo(Ruta) & " ORDER By Maquinas.Nombre")
    End Function
    'Return: Entrada o nothing en caso de que NO exista
    'Parameters:Maquina
    Public Function GetMaquina(ByVal Maquina As Integer) As Entity.Maquina
        Dim l_Colmaquinas As IList = Leer_Maquinas("SELECT * FROM Maquinas WHERE Maquinas.Maquina=" & SetCampo(Maquina))
        ' An empty list, from either no match or a caught error, becomes Nothing; otherwise the
        ' first row read is returned.
        If l_Colmaquinas.Count = 0 Then
            Return Nothing
        Else
            Return l_Colmaquinas.Item(0)
        End If
    End Function
    'Return: Imagen de la Maquina
    'Parameters:Maquina
    Public Function GetImagenDeMaquina(ByVal Maquina As Integer) As Drawing.Image
        ' The image comes from SerializacionArchivos keyed by the machine id, not from a query on
        ' the connection.
        Return SerializacionArchivos.GetFile(Maquina)
    End Function
    'Return: Entrada o nothing en caso de que NO exista
    'Parameters:Nombre Carpeta
    Public Function GetIdMaquina(ByVal Nombre As String, ByVal Carpeta As Integer, ByRef ExisteMaquina As Boolean) As Integer
        Try
            Dim Oleco As New OleDbCommand("SELECT Maquina FROM Maquinas WHERE Carpeta=" & SetCampo(Carpeta) & " AND Nombre =" & SetCampo(Nombre), Me.Conexion)
            ' With no matching row ExecuteScalar returns Nothing, which the implicit conversion
            ' turns into 0; a DBNull result fails to convert and lands in the Catch.
            Dim IdMaquina As Integer = Oleco.ExecuteScalar
            ' Comparing an Integer with Nothing compares it with 0, so ExisteMaquina is False both
            ' when no row matched and when the stored id is 0.
            ExisteMaquina = IdMaquina <> Nothing
            Return IdMaquina
        Catch
            ' Any error reports the machine as absent and returns 0.
            ExisteMaquina = False
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns only the ids of the folder's machines, added as read from the reader, in no set
    ''' order because the query has no ORDER BY.
    ''' </summary>
    Public Function GetIdMaquinasDeCarpeta(ByVal Carpeta As Integer) As IList
        Dim l_colMaquinas As ArrayList = New ArrayList
        Dim reader As OleDbDataReader
        Try
            Dim cmstr As String = "Select Maquina FROM Maquinas WHERE Maquinas.Carpeta=" & SetCampo(Carpeta)
            Dim Oleco As New OleDbCommand(cmstr, Me.Conexion)
            reader = Oleco.ExecuteReader
            While reader.Read
                l_colMaquinas.Add(reader.Item("Maquina"))
            End While
        Catch ex As Exception
            ' Ids already read before the error are discarded, so the caller gets either all ids
            ' or none.
            l_colMaquinas = New ArrayList
        End Try
        ' Closed outside the Try so the reader is released after both success and failure.
        If reader IsNot Nothing Then reader.Close()
        Return l_colMaquinas
    End Function

    'Return: Las últimas n fechas de una máquina (sin repetirse)
    'Parameters:cantidad de fechas
    Public Function GetFechasUltimasMediciones(ByVal Cantidad As Integer, ByVal Maquina As Integer) As IList
        ' The inner query reduces each measurement date on the machine's points to "yyyy/MM/dd"
        ' text, so several measurements on one day collapse into one row and descending text order
        ' equals date order. The outer TOP keeps the first Cantidad rows and splits each back into
        ' day, month and year. With Cantidad 3 and measurements on four distinct days, the three
        ' latest days come back, with the time of day dropped.
        Dim msstr As String = _
        "SELECT TOP " & Cantidad.ToString & " format (Expr,""dd"") as Dia, format (Expr,""MM"") as Mes, format (Expr,""yyyy"") as Anio FROM " & _
        "((SELECT DISTINCT (Format(Mediciones.Fecha,""yyyy/MM/dd"")) as Expr From Mediciones Inner Join Puntos On Mediciones.Punto=Puntos.Punto WHERE Puntos.Maquina= " & Maquina.ToString & "  " & _
        "ORDER BY (Format(Mediciones.Fecha,""yyyy/MM/dd"")) DESC))"

        Dim l_Spectras As ArrayList = New ArrayList
        Dim dr As OleDbDataReader = Nothing

        Try
            Dim Oleco As New OleDbCommand(msstr, Me.Conexion)
            dr = Oleco.ExecuteReader
            Dim Dia As Integer, Mes As Integer, Año As Integer
            While dr.Read
                Dia = GetCampo_Int(dr("Dia"))
                Mes = GetCampo_Int(dr("Mes"))
                Año = GetCampo_Int(dr("Anio"))
                ' Each DateTime is rebuilt at midnight from the three integer parts.
                l_Spectras.Add(New DateTime(Año, Mes, Dia))
            End While
            dr.Close()
        Catch ex As Exception
            ' Closed here as well because the Close inside the Try is skipped when an exception is
            ' thrown; any dates already read are then discarded.
            If dr IsNot Nothing Then dr.Close()
            l_Spectras = New ArrayList
        End Try
        Return l_Spectras
    End Function

    ''Return: Coleccion de Maquinas segun los filtros definidos
    'Parameters:
    Public Function GetConsultaDeMaquinas( _
    ByVal PorFechaMedicion As Boolean, _
    ByVal Desde As DateTime, _
    ByVal Hasta As DateTime, _
    ByVal PorEstado As Boolean, _
    ByVal Estado As Entity.Enu.Estado, _
    ByVal PorDiagnostico As Boolean, _
    ByVal Diagnostico As Entity.Enu.DiagnosticoDeMaquina) As IList


        ' Max(Puntos.Fecha) is taken per machine after the WHERE filter, so with a date filter the
        ' reported Fecha is the latest point date inside the range, not the latest overall; the
        ' inner join leaves out machines without points.
        Dim campos As String = _
        "SELECT Maquinas.Maquina,Maquinas.Nombre, Max(Puntos.Fecha) AS Fecha, Maquinas.Carpeta, Maquinas.Estado, Maquinas.Diagnostico"

        Dim tablas As String = _
        " FROM Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina"
        Dim Grupos As String = _
        " GROUP BY Maquinas.Maquina,Maquinas.Nombre, Maquinas.Carpeta, Maquinas.Estado, Maquinas.Diagnostico"

        Dim filtro As String

        ' The three flags choose one of eight WHERE clauses, each set flag adding one condition
        ' joined with AND; for example PorFechaMedicion and PorDiagnostico set with PorEstado
        ' clear give the date range plus the Diagnostico condition.
        If PorFechaMedicion Then
            If PorEstado Then
                If PorDiagnostico Then
                    filtro = _
                    " WHERE (Puntos.Fecha>=" & SetCampo(Desde) & " And Puntos.Fecha<=" & SetCampo(Hasta) & " AND Maquinas.Estado=" & SetCampo(Estado) & " AND Maquinas.Diagnostico=" & SetCampo(Diagnostico) & ")"
                Else
                    filtro = _
                    " WHERE (Puntos.Fecha>=" & SetCampo(Desde) & " And Puntos.Fecha<=" & SetCampo(Hasta) & " AND Maquinas.Estado=" & SetCampo(Estado) & ")"
                End If
            Else
                If PorDiagnostico Then
                    filtro = _
                    " WHERE (Puntos.Fecha>=" & SetCampo(Desde) & " And Puntos.Fecha<=" & SetCampo(Hasta) & " AND Maquinas.Diagnostico=" & SetCampo(Diagnostico) & ")"
                Else
                    filtro = _
                    " WHERE (Puntos.Fecha>=" & SetCampo(Desde) & " And Puntos.Fecha<=" & SetCampo(Hasta) & ")"
                End If
            End If
        Else
            If PorEstado Then
                If PorDiagnostico Then
                    filtro = _
                    " WHERE (Maquinas.Estado=" & SetCampo(Estado) & " AND Maquinas.Diagnostico=" & SetCampo(Diagnostico) & ")"
                Else
                    filtro = _
                    " WHERE (Maquinas.Estado=" & SetCampo(Estado) & ")"
                End If
            Else
                If PorDiagnostico Then
                    filtro = _
                    " WHERE (Maquinas.Diagnostico=" & SetCampo(Diagnostico) & ")"
                Else
                    ' With no flag set the query is not run at all and an empty list is returned,
                    ' so this method never lists every machine.
                    Return New ArrayList
                End If
            End If
        End If
        ' WHERE comes before GROUP BY because the conditions filter individual point rows before
        ' they are aggregated.
        Dim mStr As String = campos & " " & tablas & " " & filtro & " " & Grupos
        Return Leer_Consultas(mStr)
    End Function


    ''Return: Coleccion de Maquinas segun los filtros definidos
    'Parameters:
    Public Function GetConsultaDeMaquinasEnAlarma() As IList


        Dim campos As String = _
        "SELECT Maquinas.Maquina,Maquinas.Nombre, Max(Puntos.Fecha) AS Fecha, Maquinas.Carpeta, Maquinas.Estado, Maquinas.Diagnostico"

        Dim tablas As String = _
        " FROM Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina"
        Dim Grupos As String = _
        " GROUP BY Maquinas.Maquina,Maquinas.Nombre, Maquinas.Carpeta, Maquinas.Estado, Maquinas.Diagnostico"

        Dim filtro As String


        ' Selects machines in either the Peligro or the Alarma state across all folders; the inner
        ' join still leaves out machines that have no points.
        filtro = _
            " WHERE (Maquinas.Estado=" & SetCampo(Entity.Enu.Estado.Peligro) & _
            " OR Maquinas.Estado=" & SetCampo(Entity.Enu.Estado.Alarma) & ")"

        Dim mStr As String = campos & " " & tablas & " " & filtro & " " & Grupos
        Return Leer_Consultas(mStr)
    End Function

    ''Return: Coleccion de Maquinas segun los filtros definidos
    'Parameters:
    Public Function GetConsultaDeMaquinasNuncaMedidas() As IList


        Dim campos As String = _
        "SELECT Maquinas.Maquina,Maquinas.Nombre, Max(Puntos.Fecha) AS Fecha, Maquinas.Carpeta, Maquinas.Estado, Maquinas.Diagnostico"

        Dim tablas As String = _
        " FROM Maquinas LEFT JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina"
        Dim Grupos As String = _
        " GROUP BY Maquinas.Maquina,Maquinas.Nombre, Maquinas.Carpeta, Maquinas.Estado, Maquinas.Diagnostico"

        Dim filtro As String


        ' The LEFT JOIN keeps machines with no points, and HAVING keeps only machines none of
        ' whose points has a date.
        filtro = _
            " HAVING (Max(Puntos.Fecha) Is Null)"

        ' Grupos comes before filtro here, unlike the other report queries, because a HAVING
        ' clause must follow GROUP BY.
        Dim mStr As String = campos & " " & tablas & " " & Grupos & " " & filtro
        Return Leer_Consultas(mStr)
    End Function


#Region "PRIVADOS"
    ''' <summary>
    ''' All folders are loaded once before reading, so each row's path is resolved from memory by
    ''' GetPath rather than with one query per row.
    ''' </summary>
    Private Function Leer_Consultas(ByVal str As String)
        Dim l_Carp As CarpetaData = New CarpetaData
        Dim l_Carpetas As Hashtable = l_Carp.GetCarpetas()
        Dim reader As OleDbDataReader
        Dim l_Col As ArrayList = New ArrayList
        Try
            Dim Oleco As New OleDbCommand(str, Me.Conexion)
            reader = Oleco.ExecuteReader
            While reader.Read
                Dim ICP As Entity.Maquina.InfoParaConsulta = New Entity.Maquina.InfoParaConsulta

                ICP.Carpeta = GetCampo_Int(reader.Item("Carpeta"))
                ICP.Estado = GetCampo_Est(reader.Item("Estado"))
                ' Fecha is the alias given to Max(Puntos.Fecha), so every query passed in must
                ' produce that alias along with the other five columns.
                ICP.Fecha = GetCampo_Date(reader.Item("Fecha"))
                ICP.Maquina = GetCampo_Int(reader.Item("Maquina"))
                ICP.Nombre = GetCampo_String(reader.Item("Nombre"))
                ICP.Path = GetPath(l_Carpetas, ICP.Carpeta)
                ICP.Diagnostico = GetCampo_DiagDeMaq(reader.Item("Diagnostico"))

                l_Col.Add(ICP)
            End While
        Catch ex As Exception
            ' Rows already read are discarded, so a failure part way through yields an empty list
            ' rather than a partial one.
            l_Col = New ArrayList
        End Try
        ' Close has its own Try because reader is still Nothing when the command failed before
        ' ExecuteReader returned, and that error is ignored.
        Try
            reader.Close()
        Catch ex As Exception
        End Try
        Return l_Col
    End Function

    ''' <summary>
    ''' Builds a backslash-separated path from the top folder down by recursing through parents,
    ''' stopping at a folder whose Padre is 1 or is itself. Folder 7 with Padre 4 and folder 4 with
    ''' Padre 1 gives "name of 4\name of 7". An id missing from the table yields "", so if folder
    ''' 7's parent 9 is absent the result is "\" followed by folder 7's name.
    ''' </summary>
    Private Function GetPath(ByVal Carpetas As Hashtable, ByVal IdCarpeta As Integer) As String
        If Carpetas.Contains(IdCarpeta) Then
            Dim carp As Entity.Carpeta = Carpetas.Item(IdCarpeta)
            If carp.Padre = 1 Then
                Return carp.Nombre
            Else
                If carp.Padre = IdCarpeta Then
                    Return carp.Nombre
                Else
                    Return GetPath(Carpetas, carp.Padre) & "\" & carp.Nombre
                End If
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Every query handed to this reader must return all the columns read below; a missing column
    ''' raises, and the Catch then turns the whole result into an empty list.
    ''' </summary>
    Private Function Leer_Maquinas(ByVal StrComando As String) As IList
        Dim reader As OleDbDataReader
        Dim l_Col As ArrayList = New ArrayList
        Try
            Dim Oleco As New OleDbCommand(StrComando, Me.Conexion)
            reader = Oleco.ExecuteReader
            While reader.Read
                Dim l_Maq = New Entity.Maquina()

                ' The lowercase "carpeta" still resolves because the data reader falls back to a
                ' case-insensitive column name match.
                l_Maq.Carpeta = GetCampo_Int(reader.Item("carpeta"))
                l_Maq.Criticidad = GetCampo_Cri(reader.Item("Criticidad"))
                l_Maq.Descripcion = GetCampo_String(reader.Item("Descripcion"))
                l_Maq.IdMaquina = GetCampo_Int(reader.Item("Maquina"))
                l_Maq.Estado = GetCampo_Est(reader.Item("Estado"))
                l_Maq.Fundacion = GetCampo_Fun(reader.Item("Fundacion"))
                l_Maq.Nombre = GetCampo_String(reader.Item("Nombre"))
                l_Maq.Potencia = GetCampo_Single(reader.Item("Potencia"))
                l_Maq.Rpm = GetCampo_Single(reader.Item("Rpm"))
                l_Maq.RpmMaxima = GetCampo_Int(reader.Item("RpmMaxima"))
                l_Maq.RpmMinima = GetCampo_Int(reader.Item("RpmMinima"))
                ' RpmVariable takes the raw field value directly, without going through a GetCampo
                ' helper as the other columns do.
                l_Maq.RpmVariable = reader.Item("RpmVariable")
                l_Maq.GrupoIso = GetCampo_Gru(reader.Item("GrupoIso"))
                l_Maq.Datos = GetCampo_String(reader.Item("Datos"))
                l_Maq.Diagnostico = GetCampo_DiagDeMaq(reader.Item("Diagnostico"))


                l_Col.Add(l_Maq)
            End While
        Catch ex As Exception
            l_Col = New ArrayList
        End Try
        Try
            reader.Close()
        Catch ex As Exception
        End Try
        Return l_Col
    End Function

    ''' <summary>
    ''' Light list of one folder for browsing, four columns per machine plus the TieneHijos flag
    ''' that Leer_Liviano fills in.
    ''' </summary>
    Public Function GetMaquinasLivianas(ByVal Carpeta As Integer) As IList
        Return Leer_Liviano("SELECT Carpeta,Maquina,Estado,Nombre FROM Maquinas WHERE Maquinas.Carpeta=" & SetCampo(Carpeta) & " ORDER By Nombre")
    End Function

    Public Function GetMaquinasLivianasEnAlarma() As IList
        ' Compares the literal state codes 'P' and 'A' across all folders instead of passing enum
        ' values through SetCampo.
        Return Leer_Liviano("SELECT Carpeta,Maquina,Estado,Nombre FROM Maquinas WHERE Maquinas.Estado= 'P' OR Maquinas.Estado='A' ORDER By Nombre")
    End Function
    Public Function GetMaquinasLivianasObservadas() As IList
        ' Literal Diagnostico codes are compared directly, 'O' here and 'S' in the next method,
        ' across all folders.
        Return Leer_Liviano("SELECT Carpeta,Maquina,Estado,Nombre FROM Maquinas WHERE Maquinas.Diagnostico= 'O'  ORDER By Nombre")
    End Function
    Public Function GetMaquinasLivianasSinDiagnosticar() As IList
        Return Leer_Liviano("SELECT Carpeta,Maquina,Estado,Nombre FROM Maquinas WHERE Maquinas.Diagnostico= 'S'  ORDER By Nombre")
    End Function
    ''' <summary>
    ''' Keeps machines with at least one point dated strictly after Desde; the GROUP BY collapses
    ''' the join's one row per point into one row per machine.
    ''' </summary>
    Public Function GetMaquinasLivianasMedidasRecientemente(ByVal Desde As DateTime) As IList
        Dim campos As String = _
        "SELECT Maquinas.Maquina,Maquinas.Nombre, Maquinas.Carpeta, Maquinas.Estado"
        Dim tablas As String = _
        " FROM Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina"
        Dim filtro As String = _
        " WHERE (Puntos.Fecha >" & SetCampo(Desde) & ")"
        Dim Grupos As String = _
        " GROUP BY Maquinas.Maquina,Maquinas.Nombre, Maquinas.Carpeta, Maquinas.Estado"
        Dim Orden As String = _
         " ORDER by Maquinas.Nombre"
        ' The pieces are joined with no separator because each one already begins with a space.
        Dim mStr As String = campos & tablas & filtro & Grupos & Orden
        Return Leer_Liviano(mStr)
    End Function

    Private Function Leer_Liviano(ByVal StrComando As String) As IList
        Dim reader As OleDbDataReader
        Dim l_Col As ArrayList = New ArrayList
        Try
            Dim Oleco As New OleDbCommand(StrComando, Me.Conexion)
            reader = Oleco.ExecuteReader
            While reader.Read
                Dim l_Maq = New Entity.MaquinaLiviana()
                l_Maq.Carpeta = GetCampo_Int(reader.Item("carpeta"))
                l_Maq.Maquina = GetCampo_Int(reader.Item("Maquina"))
                l_Maq.Estado = GetCampo_Est(reader.Item("Estado"))
                l_Maq.Nombre = GetCampo_String(reader.Item("Nombre"))
                l_Col.Add(l_Maq)
            End While
        Catch ex As Exception
            l_Col = New ArrayList
        End Try
        Try
            reader.Close()
        Catch
        End Try
        ' The counts run only after the reader is closed, because an OleDb connection cannot run
        ' another command while a data reader is open on it; each machine then costs one more
        ' query, so a folder of 50 machines issues 51 commands.
        For Each m As Entity.MaquinaLiviana In l_Col
            Try
                Dim Oleco As New OleDbCommand("SELECT Count(Puntos.Punto)  FROM Puntos Where (Puntos.Maquina)=" & SetCampo(m.Maquina), Me.Conexion)
                ' TieneHijos becomes True when the machine has at least one point; a failed count
                ' is ignored and leaves the flag as the new object had it.
                m.TieneHijos = Oleco.ExecuteScalar > 0
            Catch ex As Exception
            End Try
        Next
        Return l_Col
    End Function
#End Region

#End Region
#Region "Insert"
    Public Function SetMaquina(ByRef Maquina As Entity.Maquina) As Boolean
        Dim Oleco As OleDbCommand
        Oleco = Conexion.CreateCommand
        Dim Transaction As OleDbTransaction
        ' The command must carry the transaction, since OleDb refuses to run a command on a
        ' connection with a pending transaction unless it is attached to it.
        Transaction = Conexion.BeginTransaction
        Oleco.Connection = Me.Conexion
        Oleco.Transaction = Transaction
        Try
            Oleco.CommandText = _
            "INSERT INTO Maquinas (Carpeta,Nombre,Descripcion,RpmVariable,Rpm,Rpmminima,Rpmmaxima,Potencia,Fundacion,Criticidad,Estado,GrupoIso,Datos,Diagnostico ) " & _
            "values (" & _
            SetCampo(Maquina.Carpeta) & "," & _
            SetCampo(Maquina.Nombre) & "," & _
            SetCampo(Maquina.Descripcion) & "," & _
            Maquina.RpmVariable.ToString & "," & _
            SetCampo(Maquina.Rpm) & "," & _
            SetCampo(Maquina.RpmMinima) & "," & _
            SetCampo(Maquina.RpmMaxima) & "," & _
            SetCampo(Maquina.Potencia) & "," & _
            SetCampo(Maquina.Fundacion) & "," & _
            SetCampo(Maquina.Criticidad) & "," & _
            SetCampo(Maquina.Estado) & "," & _
            SetCampo(Maquina.GrupoIso) & "," & _
            SetCampo(Maquina.Datos) & "," & _
            SetCampo(Maquina.Diagnostico) & ")"
            'Ejecutamos la transaccion
            If Oleco.ExecuteNonQuery = 1 Then
                '---Actualizamos el id de la Máquina.
                Oleco.CommandText = "SELECT @@IDENTITY"
                ' @@IDENTITY is read on the same connection and transaction right after the
                ' insert, so it returns the key just generated; it is stored back into the
                ' caller's entity before the commit.
                Maquina.IdMaquina = Oleco.ExecuteScalar
                Transaction.Commit()
                Return True
            End If
        Catch ex As Exception
            Try
                ' The rollback has its own Try so a failure while rolling back does not escape;
                ' the method then returns False.
                Transaction.Rollback()
            Catch
            End Try
        End Try
        Return False
    End Function
#End Region
#Region "Update"
    ''' <summary>
    ''' Overwrites every column from the entity, keyed by IdMaquina; True only when querying returns
    ''' exactly 1, so an unknown id gives False.
    ''' </summary>
    Public Function UpdateMaquina(ByVal Maquina As Entity.Maquina) As Boolean
        Return 1 = querying("UPDATE Maquinas SET Carpeta=" & SetCampo(Maquina.Carpeta) & _
            ",Nombre=" & SetCampo(Maquina.Nombre) & _
            ",Descripcion=" & SetCampo(Maquina.Descripcion) & _
            ",RpmVariable=" & Maquina.RpmVariable.ToString & _
            ",Rpm=" & SetCampo(Maquina.Rpm) & _
            ",RpmMinima=" & SetCampo(Maquina.RpmMinima) & _
            ",RpmMaxima=" & SetCampo(Maquina.RpmMaxima) & _
            ",Potencia=" & SetCampo(Maquina.Potencia) & _
            ",Fundacion=" & SetCampo(Maquina.Fundacion) & _
            ",Criticidad=" & SetCampo(Maquina.Criticidad) & _
            ",Estado=" & SetCampo(Maquina.Estado) & _
            ",GrupoIso=" & SetCampo(Maquina.GrupoIso) & _
            ",Datos=" & SetCampo(Maquina.Datos) & _
            ",Diagnostico=" & SetCampo(Maquina.Diagnostico) & _
            " WHERE Maquinas.Maquina=" & SetCampo(Maquina.IdMaquina))
    End Function
    Public Function SetImagenMaquina(ByVal Maquina As Integer, ByVal Imagen As Drawing.Image) As Boolean
        Return SerializacionArchivos.SetFile(Maquina, Imagen)
    End Function
    'Return: True en caso de éxito
    'Parameters:Maquina y Diagnostico
    'Remarks:La Alarma debe ser calculada fuera de esta función
    Public Function UpdateMaquina(ByVal Maquina As Integer, ByVal Diagnostico As Entity.Enu.DiagnosticoDeMaquina) As Boolean
        Return 1 = querying("UPDATE Maquinas SET Diagnostico=" & SetCampo(Diagnostico) & " WHERE Maquinas.Maquina=" & SetCampo(Maquina))
    End Function
    'Procedure
    ' Return: Boolean asegurando el éxito de la operación   
    'Parameters: Nombre y Maquina
    'Remarks: -
    'Modify: 14/07/2004
    Public Function UpdateNombreDeMaquina(ByVal Maquina As Integer, ByVal Nombre As String) As Boolean
        Return 1 = querying("UPDATE Maquinas SET Maquinas.Nombre=" & SetCampo(Nombre) & " WHERE Maquinas.Maquina=" & SetCampo(Maquina))
    End Function
    Public Function UpdateCarpetaDeMaquina(ByVal Maquina As Integer, ByVal Carpeta As Integer) As Boolean
        Return 1 = querying("UPDATE Maquinas SET Maquinas.Carpeta=" & SetCampo(Carpeta) & " WHERE Maquinas.Maquina=" & SetCampo(Maquina))
    End Function
    Public Function UpdateRPMDeMaquina(ByVal Maquina As Integer, ByVal RPM As Single, ByVal IncluirPuntos As Boolean) As Boolean
        ' Points are updated only when the machine row was updated. Only vibration points,
        ' with proximity or acceleration sensors, get the new RPM.
        Dim l_RPM As Boolean = 1 = querying("UPDATE Maquinas SET Maquinas.RPM=" & SetCampo(RPM) & " WHERE Maquinas.Maquina=" & SetCampo(Maquina))
        If l_RPM And IncluirPuntos Then
            querying("UPDATE Puntos SET Puntos.RPM=" & SetCampo(RPM) & " WHERE Puntos.Maquina=" & SetCampo(Maquina) & " AND (Puntos.Tipo=" & SetCampo(Entity.Enu.Sensor.Proximidad) & " OR Puntos.Tipo=" & SetCampo(Entity.Enu.Sensor.Aceleracion) & ")")
        End If
        ' The result reflects only the machine update; the outcome of the point update is not
        ' checked.
        Return l_RPM
    End Function
#End Region
#Region "Delete"

    ''' <summary>
    ''' The spectrum and waveform lists are fetched before the row is deleted, and their files are
    ''' removed only when the delete returns exactly 1; otherwise nothing on disk is touched.
    ''' </summary>
    Public Function DeleteMaquina(ByVal Maquina As Integer) As Boolean
        Dim l_Esp As EspectrosData = New EspectrosData()
        Dim l_Fdo As FormaDeOndasData = New FormaDeOndasData()
        Dim Esp As ArrayList = l_Esp.GetEspectrosDeMaquina(Maquina)
        Dim Fdo As ArrayList = l_Fdo.GetFormasDeOndaDeMaquina(Maquina)
        If 1 = querying("DELETE * FROM Maquinas WHERE Maquinas.Maquina=" & SetCampo(Maquina)) Then
            For Each l_Espectra As Entity.Espectro In Esp
                SerializacionArchivos.DelEspFile(l_Espectra)
            Next
            For Each l_FormaDeOnda As Entity.FormaDeOnda In Fdo
                SerializacionArchivos.DelFdoFile(l_FormaDeOnda)
            Next
            Return True
        Else
            Return False
        End If
    End Function
    Public Function DeleteMaquinas(ByVal Carpeta As Integer) As Boolean
        Dim l_Esp As EspectrosData = New EspectrosData()
        Dim l_Fdo As FormaDeOndasData = New FormaDeOndasData()
        Dim Esp As ArrayList = l_Esp.GetEspectrosDeCarpeta(Carpeta)
        Dim Fdo As ArrayList = l_Fdo.GetFormasDeOndaDeCarpeta(Carpeta)
        ' Any count above 0 counts as success because a folder can hold many machines; an empty
        ' folder returns False and deletes no files.
        If 0 < querying("DELETE * FROM Maquinas WHERE Maquinas.Carpeta=" & SetCampo(Carpeta)) Then
            For Each l_Espectra As Entity.Espectro In Esp
                SerializacionArchivos.DelEspFile(l_Espectra)
            Next
            For Each l_FormaDeOnda As Entity.FormaDeOnda In Fdo
                SerializacionArchivos.DelFdoFile(l_FormaDeOnda)
            Next
            Return True
        Else
            Return False
        End If
    End Function
    Public Function DeleteImagenDeMaquina(ByVal Maquina As Integer) As Boolean
        ' The machine's image is removed through SerializacionArchivos, separately from
        ' DeleteMaquina, which does not touch it.
        Return SerializacionArchivos.DelMaqFile(Maquina)
    End Function
#End Region
End Class
