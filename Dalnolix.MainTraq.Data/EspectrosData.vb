Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
''' <summary>
''' Data access for the Espectros table. A spectrum row is identified by Punto, Fecha and
''' Variable together. Its reading vector lives in a file handled by SerializacionArchivos, not
''' in the table.
''' </summary>
Public Class EspectrosData
    Inherits DataBase
#Region " Delegados y eventor "
    ''' <summary>
    ''' Reports progress of the existence scan as a percentage from 0 up to below 100.
    ''' </summary>
    Friend Delegate Sub ChequeandoEspectroEventHandler(ByVal Porcentaje As Single)
    Friend Event ChequeandoEspectro As ChequeandoEspectroEventHandler
    ''' <summary>
    ''' Reports progress of deleting rows whose files are missing, as a percentage from 0 up to
    ''' below 100.
    ''' </summary>
    Friend Delegate Sub BorrandoEspectroEventHandler(ByVal Porcentaje As Single)
    Friend Event BorrandoEspectro As BorrandoEspectroEventHandler
#End Region

#Region " Lectura de datos "
    ''' <summary>
    ''' Devuelve una lista de los espectros de una determinada maquina en un determinado período de tiempo.
    ''' </summary>
    ''' <param name="Punto">Número de punto que define la máquina de la cual se desean obtener los espectros.</param>
    ''' <param name="Variable">Tipo de sensor de la máquina.</param>
    ''' <param name="Desde">Período de tiempo desde.</param>
    ''' <param name="Hasta">Período de tiempo hasta.</param>
    ''' <returns>Una IList con los espectros, vacía si no encontro ninguno.</returns>
    ''' <remarks>Solo obtiene los datos de los espectros no obtiene el vector de datos.</remarks>
    Public Function GetEspectros(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Desde As Date, ByVal Hasta As Date) As IList
        ' Both date bounds are inclusive.
        Return Leer_Espectro("SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " AND Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & " AND Variable=" & SetCampo(Variable) & ")")
    End Function
    ''' <summary>
    ''' Devuelve una lista de los espectros de una determinada maquina en un determinado período de tiempo.
    ''' </summary>
    ''' <param name="Punto">Número de punto que define la máquina de la cual se desean obtener los espectros.</param>
    ''' <param name="Desde">Período de tiempo desde.</param>
    ''' <param name="Hasta">Período de tiempo hasta.</param>
    ''' <returns>Una IList con los espectros, vacía si no encontro ninguno.</returns>
    ''' <remarks>Solo obtiene los datos de los espectros no obtiene el vector de datos.</remarks>
    Public Function GetEspectros(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
        Return Leer_Espectro("SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " AND Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & ")")
    End Function
    ''' <summary>
    ''' Devuelve una lista de los espectros de una determinada maquina en un determinado período de tiempo.
    ''' </summary>
    ''' <param name="Punto">Número de punto que define la máquina de la cual se desean obtener los espectros.</param>
    ''' <param name="Variable">Tipo de sensor de la máquina.</param>
    ''' <param name="RpmMin">Rpm mínimo para los espectros.</param>
    ''' <param name="RpmMax">Rpm maximo para los espectros.</param>
    ''' <param name="Desde">Período de tiempo desde.</param>
    ''' <param name="Hasta">Período de tiempo hasta.</param>
    ''' <returns>Una IList con los espectros, vacía si no encontro ninguno.</returns>
    ''' <remarks>Solo obtiene los datos de los espectros no obtiene el vector de datos.</remarks>
    Public Function GetEspectros(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal RpmMin As Integer, ByVal RpmMax As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
        ' Both Rpm bounds are inclusive, as are the date bounds.
        Return Leer_Espectro("SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " AND Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & " AND Variable=" & SetCampo(Variable) & " AND Rpm <=" & SetCampo(RpmMax) & " AND Rpm >=" & SetCampo(RpmMin) & ")")
    End Function
    ''' <summary>
    ''' Devuelve cierta cantidad de espectros superiores a la fecha establecida.
    ''' </summary>
    ''' <param name="Punto">Número de punto.</param>
    ''' <param name="Fecha">Fecha de exclusión, los espectros obtenidos son posteriores a esta fecha.</param>
    ''' <param name="Cantidad">Cantidad de espectros a obtener.</param>
    ''' <returns>Una IList con los espectros, vacía si no encontro ninguno.</returns>
    ''' <remarks>Los espectros se ordenan de mayor a menor.</remarks>
    Public Function GetNextEspectros(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date, Optional ByVal Cantidad As Integer = 0) As IList
        Dim Comando As String
        Dim Listas As IList
        Dim Lista As New ArrayList()
        Dim Index As Integer
        ' Only 0 skips the TOP limit. Any other value is written into the SQL text as given.
        If Cantidad = 0 Then
            ' Fecha itself is excluded by the strict ">".
            Comando = "SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " AND Fecha >" & SetCampo(Fecha) & " AND Variable=" & SetCampo(Variable) & ") ORDER BY Fecha"
            Listas = Leer_Espectro(Comando)
        Else
            Comando = "SELECT TOP " & Cantidad.ToString & "  Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " AND Fecha >" & SetCampo(Fecha) & " AND Variable=" & SetCampo(Variable) & ") ORDER BY Fecha"
            Listas = Leer_Espectro(Comando)
        End If
        ' The query takes the Cantidad spectra nearest after Fecha in ascending order, and
        ' this loop reverses them to newest first. For example, with later dates d1<d2<d3<d4
        ' and Cantidad 2, TOP gives d1,d2 and the caller gets d2,d1. Using ORDER BY Fecha DESC
        ' in the query instead would return d4,d3, which are the furthest, not the nearest.
        For Index = Listas.Count - 1 To 0 Step -1
            Lista.Add(Listas(Index))
        Next
        Return Lista

    End Function
    ''' <summary>
    ''' Devuelve cierta cantidad de espectros inferiores a la fecha establecida.
    ''' </summary>
    ''' <param name="Punto">Número de punto.</param>
    ''' <param name="Variable">Variable de trabajo.</param>
    ''' <param name="Fecha">Fecha de exclusión, los espectros obtenidos son anteriores a esta fecha.</param>
    ''' <param name="Cantidad">OPCIONAL. Cantidad de espectros a obtener, X defecto 0</param>
    ''' <returns>Una IList con los espectros, vacía si no encontro ninguno.</returns>
    ''' <remarks>Los espectros se ordenan de mayor a menor.</remarks>
    Public Function GetPreviusEspectros(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date, Optional ByVal Cantidad As Integer = 0) As IList
        Dim Comando As String
        If Cantidad = 0 Then
            ' Fecha itself is excluded by the strict "<". DESC makes TOP keep the nearest
            ' earlier spectra, already newest first.
            Comando = "SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " And Fecha <" & SetCampo(Fecha) & " AND Variable=" & SetCampo(Variable) & ")ORDER BY Fecha DESC"
            Return Leer_Espectro(Comando)
        Else
            Comando = "SELECT TOP " & Cantidad.ToString & " Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " And Fecha <" & SetCampo(Fecha) & " AND Variable=" & SetCampo(Variable) & ")ORDER BY Fecha DESC"
            Return Leer_Espectro(Comando)
        End If
    End Function
    ''' <summary>
    ''' Devuelve una IList de los espectros que se encuentran en alarma.
    ''' </summary>
    ''' <param name="Punto">Número de punto.</param>
    ''' <param name="Variable">Variable de trabajo.</param>
    ''' <returns>Lista de espectros.</returns>
    Public Function GetEspectrosEnAlarma(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As IList
        ' Alarm is matched against the stored code 'A' directly, not through SetCampo.
        Return Leer_Espectro("SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " AND Estado='A' AND Variable=" & SetCampo(Variable) & ")")
    End Function
    ''' <summary>
    ''' Devuelve el último espectro de un punto en una determinada variable.
    ''' </summary>
    ''' <param name="Punto">Número de punto.</param>
    ''' <returns>Un espectro.</returns>
    ''' <remarks>NO carga los datos same (Lineas) del nuevo espectro.</remarks>
    Public Function GetLastEspectro(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As Espectro
        Dim Lista As IList
        ' The subquery finds the latest Fecha for this Punto and Variable. The outer filter
        ' repeats both because other points or variables may share that same date. If several
        ' rows match, the first one read is returned.
        Lista = Leer_Espectro("SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE (Fecha=(SELECT Max (Fecha) From Espectros WHERE (Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & "))AND Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & ")")
        ' An empty list means either no spectra or a failed query; both give Nothing.
        If Lista.Count = 0 Then
            Return Nothing
        Else
            Return CType(Lista.Item(0), Espectro)
        End If
    End Function
    ''' <summary>
    ''' Devuelve el primer espectro de un punto en una determinada variable.
    ''' </summary>
    ''' <param name="Punto">Número de punto.</param>
    ''' <returns>Un espectro.</returns>
    ''' <remarks>NO carga los datos same (Lineas) del nuevo espectro</remarks>
    Public Function GetFirstEspectro(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As Espectro
        Dim Lista As IList
        ' Same as GetLastEspectro, but the subquery takes the earliest Fecha.
        Lista = Leer_Espectro("SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE (Fecha=(SELECT Min (Fecha) From Espectros WHERE (Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & "))AND Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & ")")
        If Lista.Count = 0 Then
            Return Nothing
        Else
            Return CType(Lista.Item(0), Espectro)
        End If
    End Function
    ''' <summary>
    ''' Devuele un espectro con sus datos de emcisión (Lineas)
    ''' </summary>
    ''' <param name="Espectro">Espectro al cual se le quieren tomar las lineas.</param>
    ''' <returns>Un nuevo espectro con los mismos datos y las lineas cargadas.</returns>
    Public Function GetEspectroMemo(ByVal Espectro As Espectro, ByVal Tipo As Type) As EspectroMemo
        Dim Datos As New EspectroMemo
        Dim CursorRecord As OleDb.OleDbDataReader
        Try
            Dim Strcmd As New OleDb.OleDbCommand("SELECT Comentarios,Layout FROM Espectros WHERE(Punto =" & SetCampo(Espectro.Punto) & " And Fecha =" & SetCampo(Espectro.Fecha) & " AND Variable =" & SetCampo(Espectro.Variable) & ")", Conexion)
            ' The reader is opened before the file is read. When GetFile yields Nothing, the
            ' reader is closed here because the early return skips the close at the end.
            CursorRecord = Strcmd.ExecuteReader
            Datos.Lineas = SerializacionArchivos.GetFile(Espectro)
            If Datos.Lineas Is Nothing Then
                CursorRecord.Close()
                Return Nothing
            End If
            Datos.Comentarios = Nothing
            Datos.Layout = Nothing
            ' When no row matches, Datos is still returned with its Lineas loaded and with
            ' Comentarios and Layout left as Nothing.
            If CursorRecord.Read = True Then
                If (CursorRecord.Item("Comentarios") IsNot DBNull.Value) Then
                    Datos.Comentarios = CType(CursorRecord.Item("Comentarios"), String)
                End If
                If (CursorRecord.Item("Layout") IsNot DBNull.Value) Then
                    If TypeOf CursorRecord.Item("Layout") Is String Then
                        ' Text saved from a layout object comes back as Tipo; other text, such as the
                        ' analyzer's tool configuration, or text that is not of Tipo stays as it is.
                        Datos.Layout = SerializacionTexto.DesSerializar(CType(CursorRecord.Item("Layout"), String), Tipo)
                        If Datos.Layout Is Nothing Then Datos.Layout = CursorRecord.Item("Layout")
                    Else
                        Datos.Layout = CursorRecord.Item("Layout")
                    End If
                End If
            End If
        Catch
            ' Any failure returns Nothing, the same result as a missing reading file.
            Datos = Nothing
        End Try
        ' CursorRecord may be Nothing if the command or ExecuteReader threw, so the close is
        ' guarded and its error ignored.
        Try : CursorRecord.Close() : Catch Err As Exception : End Try
        Return Datos
    End Function
    ''' <summary>
    ''' Informa si existe o no determinado espectro.
    ''' </summary>
    ''' <param name="Punto">Número de punto.</param>
    ''' <param name="Variable">Variable de trabajo.</param>
    Public Function ExistsEspectro(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As Date) As Boolean
        Try
            Dim Strcmd As New OleDb.OleDbCommand("SELECT COUNT(Punto) FROM Espectros WHERE(Punto =" & SetCampo(Punto) & " AND Fecha =" & SetCampo(Fecha) & " AND Variable=" & SetCampo(Variable) & ")", Conexion)
            ' Only a count of exactly 1 counts as existing. A duplicated key gives False, and
            ' so does any database error.
            If Strcmd.ExecuteScalar = 1 Then
                Return True
            End If
            Return False
        Catch Err As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Devuelve la Cantidad de espectros en el DB.
    ''' </summary>
    ''' <returns>Cantidad de espectros.</returns>
    ''' <remarks>En caso de que no haya ninguno o se produzca cualquier error devuelve 0.</remarks>
    Public Function GetCantidadDeEspectros(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As Integer
        Try
            Dim Strcmd As New OleDb.OleDbCommand("SELECT Count(Punto) FROM Espectros WHERE Fecha<=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & " AND Punto=" & SetCampo(Punto), Conexion)
            ' This count does not filter by Variable, unlike some GetEspectros overloads.
            ' Errors give 0.
            Return CInt(Strcmd.ExecuteScalar)
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Carga todos los espectros de un Punto 
    ''' </summary>
    ''' <param name="Punto">Numero de punto.</param>
    ''' <returns>Lista.</returns>
    ''' <remarks>Loose Coupling.</remarks>
    Friend Function GetEspectrosDePunto(ByVal Punto As Integer) As IList
        ' Only table properties are loaded; Lineas stays empty, as in Leer_Espectro.
        Return Leer_Espectro("SELECT Punto, Fecha, Variable, CantidadLineas, FrecuenciaMinima, FrecuenciaMaxima, Rpm, Estado FROM Espectros WHERE(Punto =" & SetCampo(Punto) & ")")
    End Function
    ''' <summary>
    ''' Carga todos los espectros de una carpeta (de todos los puntos de sus maquinas)
    ''' </summary>
    ''' <param name="Carpeta">Identificador de la carpeta.</param>
    ''' <returns>Lista.</returns>
    ''' <remarks>Loose Coupling.</remarks>
    Friend Function GetEspectrosDeCarpeta(ByVal Carpeta As Integer) As IList
        ' Only the Espectros columns are selected, so the names Leer_Espectro reads by stay
        ' unqualified.
        Return Leer_Espectro("SELECT Espectros.* FROM ((Carpetas INNER JOIN Maquinas ON Carpetas.Carpeta = Maquinas.Carpeta) INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina) INNER JOIN Espectros ON Puntos.Punto = Espectros.Punto WHERE Carpetas.Carpeta=" & SetCampo(Carpeta))
    End Function
    Friend Function GetEspectrosDeMaquina(ByVal maquina As Integer) As IList
        Return Leer_Espectro("SELECT Espectros.* FROM (Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina) INNER JOIN Espectros ON Puntos.Punto = Espectros.Punto WHERE Maquinas.Maquina=" & SetCampo(maquina))
    End Function
    ''' <summary>
    ''' Genera espectros con toda la información cargada a partir de un comando determinado.
    ''' </summary>
    ''' <param name="StrComando">String con el comando a ejecutar.</param>
    ''' <returns>Una lista de espectros.</returns>
    ''' <remarks>Solo carga los datos de propiedades de las tablas (CATVA);
    ''' las lecturas de datos (vector) es nulo. Los espectros se deben instanciar
    ''' con la propiedad Espectro.Lineas.</remarks>
    Private Function Leer_Espectro(ByVal StrComando As String) As IList
        Dim Lista As New ArrayList()
        Dim Espectro As Espectro
        Dim Cursor As OleDb.OleDbDataReader
        ' Any error, even after some rows were read, discards them all and returns an empty
        ' list. Callers therefore cannot tell a failed query from one with no matching rows.
        Try
            Dim Cmd As New OleDb.OleDbCommand(StrComando, Conexion)
            Cursor = Cmd.ExecuteReader
            While Cursor.Read
                Espectro = New Espectro
                Espectro.CantidadLineas = GetCampo_Int(Cursor.Item("CantidadLineas"))
                Espectro.Estado = GetCampo_Est(Cursor.Item("Estado"))
                Espectro.Fecha = GetCampo_Date(Cursor.Item("Fecha"))
                Espectro.FrecuenciaMaxima = GetCampo_Int(Cursor.Item("FrecuenciaMaxima"))
                Espectro.FrecuenciaMinima = GetCampo_Int(Cursor.Item("FrecuenciaMinima"))
                Espectro.Punto = GetCampo_Int(Cursor.Item("Punto"))
                Espectro.Rpm = GetCampo_Single(Cursor.Item("Rpm"))
                Espectro.Variable = GetCampo_Var(Cursor.Item("Variable"))
                Lista.Add(Espectro)
            End While
        Catch
            Lista = New ArrayList()
        End Try
        ' Cursor is Nothing when the command or ExecuteReader threw, so it is closed only when
        ' it was opened.
        If Cursor IsNot Nothing Then Cursor.Close()
        Return Lista
    End Function
#End Region

#Region " Inserción de datos "
    ''' <summary>
    ''' Crea un espectro en la base de datos.
    ''' </summary>
    ''' <param name="Espectro">Espectro a crear (Puede surgir de una camioneta samehar).</param>
    ''' <param name="Lineas">Vector de lectura.</param>
    ''' <returns>Verdadero si tiene exito, falso en caso contrario.</returns>
    ''' <remarks>NO REQUIERE CONFIRMACIÓN!, el espectro se crea en la base de datos.</remarks>
    Public Function SetEspectro(ByVal Espectro As Espectro, ByVal Lineas() As Single) As Boolean
        Dim Columnas As Integer
        ' The row is inserted before the reading file is written. If SetFile fails, the row is
        ' deleted again so the table keeps no spectrum without a file. If the insert does not
        ' affect exactly one row, no file is written and False is returned.
        Columnas = querying("INSERT INTO Espectros (Punto,Fecha,Variable,CantidadLineas,FrecuenciaMinima,FrecuenciaMaxima,Rpm,Estado) VALUES (" & SetCampo(Espectro.Punto) & "," & SetCampo(Espectro.Fecha) & "," & SetCampo(Espectro.Variable) & "," & SetCampo(CInt(Espectro.CantidadLineas)) & "," & SetCampo(CInt(Espectro.FrecuenciaMinima)) & "," & SetCampo(CInt(Espectro.FrecuenciaMaxima)) & "," & SetCampo(Espectro.Rpm) & "," & SetCampo(Espectro.Estado) & ")")
        If Columnas = 1 Then
            If SerializacionArchivos.SetFile(Espectro, Lineas) = True Then
                Return True
            Else
                querying("DELETE * FROM Espectros WHERE(Espectros.Punto =" & SetCampo(Espectro.Punto) & "  And Espectros.Fecha = " & SetCampo(Espectro.Fecha) & " AND Espectros.Variable =" & SetCampo(Espectro.Variable) & ")")
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Modifica los comentarios de un espectro en la base de datos.
    ''' </summary>
    ''' <param name="Espectro">Punto a modificar junto con la fecha a modificar.</param>
    ''' <param name="Comentarios">Comentario a grabar.</param>
    ''' <returns>Verdadero si tiene exito, falso en caso contrario.</returns>
    ''' <remarks>NO REQUIERE CONFIRMACIÓN!, el espectro se modifica en la base de datos.</remarks>
    Public Function SetEspectro(ByVal Espectro As Espectro, ByVal Comentarios As String) As Boolean
        ' Success means exactly one row was affected. A key that matches nothing gives False.
        Return 1 = querying("UPDATE Espectros Set Comentarios=" & SetCampo(Comentarios) & " WHERE(Espectros.Punto =" & SetCampo(Espectro.Punto) & "  And Espectros.Fecha = " & SetCampo(Espectro.Fecha) & " AND Espectros.Variable =" & SetCampo(Espectro.Variable) & ")")
    End Function
    ''' <summary>
    ''' Modifica el layout de un espectro en la base de datos.
    ''' </summary>
    ''' <param name="Espectro">Punto a modificar junto con la fecha a modificar.</param>
    ''' <param name="Layout">Layout a grabar.</param>
    ''' <returns>Verdadero si tiene exito, falso en caso contrario.</returns>
    ''' <remarks>NO REQUIERE CONFIRMACIÓN!, el espectro se modifica en la base de datos.</remarks>
    Public Function SetLayout(ByVal Espectro As Espectro, ByVal Layout As Object) As Boolean
        ' Serializar gives the text already between quotes, or null; the text inside goes
        ' through SetCampo so that its own quotes are doubled.
        Dim Texto As String = SerializacionTexto.Serializar(Layout)
        If Texto <> "null" Then Texto = SetCampo(Texto.Substring(1, Texto.Length - 2))
        Return 1 = querying("UPDATE Espectros Set Layout=" & Texto & " WHERE(Espectros.Punto =" & SetCampo(Espectro.Punto) & "  And Espectros.Fecha = " & SetCampo(Espectro.Fecha) & " AND Espectros.Variable =" & SetCampo(Espectro.Variable) & ")")
    End Function
    ''' <summary>
    ''' Modifica el layout de un espectro en la base de datos.
    ''' </summary>
    ''' <param name="Espectro">Punto a modificar junto con la fecha a modificar.</param>
    ''' <param name="Layout">Layout a grabar.</param>
    ''' <returns>Verdadero si tiene exito, falso en caso contrario.</returns>
    ''' <remarks>NO REQUIERE CONFIRMACIÓN!, el espectro se modifica en la base de datos.</remarks>
    Public Function SetLayout(ByVal Espectro As Espectro, ByVal Layout As String) As Boolean
        Return 1 = querying("UPDATE Espectros Set Layout=" & SetCampo(Layout) & " WHERE(Espectros.Punto =" & SetCampo(Espectro.Punto) & "  And Espectros.Fecha = " & SetCampo(Espectro.Fecha) & " AND Espectros.Variable =" & SetCampo(Espectro.Variable) & ")")
    End Function
    ''' <summary>
    ''' Modifica las rpm de un espectro en la base de datos.
    ''' </summary>
    ''' <param name="Espectro">Punto a modificar junto con la fecha a modificar.</param>
    ''' <param name="Rpm">Rpm a grabar.</param>
    ''' <returns>Verdadero si tiene exito, falso en caso contrario.</returns>
    ''' <remarks>NO REQUIERE CONFIRMACIÓN!, el espectro se modifica en la base de datos.</remarks>
    Public Function SetEspectro(ByVal Espectro As Espectro, ByVal Rpm As Single) As Boolean
        ' Only the stored Rpm changes; the reading file is untouched.
        Return 1 = querying("UPDATE Espectros Set Rpm=" & SetCampo(Rpm) & " WHERE(Espectros.Punto =" & SetCampo(Espectro.Punto) & "  And Espectros.Fecha = " & SetCampo(Espectro.Fecha) & " AND Espectros.Variable =" & SetCampo(Espectro.Variable) & ")")
    End Function
#End Region

#Region " Borrado de datos "
    ''' <summary>
    ''' Borra un espectro de la base de datos (Archivo físico y datos en la base).
    ''' </summary>
    ''' <param name="Espectro">Espectro a borrar.</param>
    ''' <returns>Verdadero en caso de tener exito, falso en caso de error.</returns>
    ''' <remarks>Requiere confirmación.</remarks>
    Public Function DeleteEspectro(ByVal Espectro As Espectro) As Boolean
        ' AndAlso makes the file deletion run only when exactly one row was deleted. If
        ' DelEspFile then fails, the row is already gone and the result is still False.
        Return 1 = _
        querying("DELETE * FROM Espectros WHERE(Espectros.Punto =" & SetCampo(Espectro.Punto) & "  And Espectros.Fecha = " & SetCampo(Espectro.Fecha) & " AND Espectros.Variable =" & SetCampo(Espectro.Variable) & ")") _
        AndAlso SerializacionArchivos.DelEspFile(Espectro)
    End Function
    ''' <summary>
    ''' Borra espectros de la base de datos (solo los datos en la base).
    ''' </summary>
    ''' <param name="Desde">Fecha desde.</param>
    ''' <param name="Hasta">Fecha hasta.</param>
    ''' <returns>Cantidad de espectros borrados.</returns>
    ''' <remarks>Requiere confirmación.</remarks>
    Public Function DeleteEspectros(ByVal Desde As Date, ByVal Hasta As Date) As Integer
        ' Rows are deleted across all points and variables within the inclusive date range.
        ' Their reading files are left on disk. The count returned is what querying reports.
        Return querying("DELETE * FROM Espectros WHERE Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde))
    End Function
#End Region

#Region " Mantenimiento "
    ''' <summary>
    ''' Revisa la concistencia de los datos z la realidad.
    ''' </summary>
    ''' <remarks>Si algún espectro esta registrado pero no tiene el archivo físico se lo 
    ''' borra del DB.</remarks>
    Friend Sub ChequearExistenciaMemoDeEspectros()
        Try
            Dim Espectro As Espectro
            Dim EspectrosABorrar As New ArrayList()
            ' The CType works because Leer_Espectro always builds an ArrayList. Every spectrum
            ' in the table is loaded into memory at once.
            Dim Espectros As ArrayList = CType(Leer_Espectro("SELECT * FROM Espectros"), ArrayList)
            Dim Index As Integer = 0
            For Each Espectro In Espectros
                ' VB "/" is floating division, so the value is a fraction. For example, the
                ' 4th of 8 spectra reports 3*100/8 = 37.5. The last event reports (n-1)*100/n
                ' and never 100. With no spectra the loop body never runs, so there is no
                ' division by zero.
                RaiseEvent ChequeandoEspectro(Index * 100 / Espectros.Count)
                ' GetFile reads the whole reading file only to test that it exists. A Nothing
                ' result, for any reason GetFile returns it, marks the row for deletion.
                If SerializacionArchivos.GetFile(Espectro) Is Nothing Then
                    EspectrosABorrar.Add(Espectro)
                End If
                Index += 1
            Next
            Index = 0
            ' Deletion starts only after the scan is complete, so each pass reports its own
            ' progress through its own event.
            For Each Espectro In EspectrosABorrar
                RaiseEvent BorrandoEspectro(Index * 100 / EspectrosABorrar.Count)
                ' Only the row is deleted, since its file was not found.
                querying("DELETE * FROM Espectros WHERE(Espectros.Punto =" & SetCampo(Espectro.Punto) & "  And Espectros.Fecha = " & SetCampo(Espectro.Fecha) & " AND Espectros.Variable =" & SetCampo(Espectro.Variable) & ")")
                Index += 1
            Next
        Catch Err As Exception : End Try
    End Sub
#End Region
End Class
