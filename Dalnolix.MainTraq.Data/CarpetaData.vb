''' <summary>
''' Reads and writes folder rows of the Carpetas table over the inherited OleDb connection, turning
''' each row into a folder entity with id, name and parent. Folder 1 is the top of the tree and is
''' never returned by the main readers; folders whose parent is 1 are the roots, and children are
''' fetched one level at a time by parent id. A group of Boolean checks tells whether a folder has
''' subfolders or, failing that, machines or routes that meet a condition. Writes go through
''' inherited helpers: inserts run inside a transaction, and deletes also remove the spectrum and
''' waveform files found below the folder.
''' </summary>
Public Class CarpetaData
   Inherits DataBase

#Region "Leer"

   ''' <summary>
   ''' Roots are the direct children of folder 1, sorted by name; folder 1 itself is filtered out by
   ''' the second condition.
   ''' </summary>
   Public Function GetRaiz() As IList
       Return leer_carpetas("SELECT * FROM Carpetas WHERE Carpetas.Padre=1 AND Carpetas.carpeta<>1 ORDER By Nombre")
   End Function
   Public Function GetCarpeta(ByVal carpeta As Integer) As Entity.Carpeta
       ' Only the first matching row is used, and the numeric id is placed straight into the SQL
       ' text.
       Dim Los As IList = leer_carpetas("SELECT * FROM Carpetas WHERE Carpetas.Carpeta=" & carpeta.ToString)
       ' Returns Nothing when the id does not exist; a read failure is raised to the caller.
       If (Los.Count = 0) Then Return Nothing
       Return CType(Los.Item(0), Entity.Carpeta)
   End Function
   Public Function GetCarpetas(ByVal Padre As Integer) As IList
       ' Children are sorted by name, and folder 1 is filtered out, so asking for Padre 1 gives
       ' the same list as GetRaiz.
       Return leer_carpetas("SELECT * FROM Carpetas WHERE Carpetas.carpeta<>1 AND Carpetas.padre=" & Padre.ToString & " ORDER By Nombre")
   End Function

   ''' <summary>
   ''' Each of these checks returns True as soon as the folder has any subfolder, without running
   ''' the second query; only a folder with no subfolders is tested for machines or routes. For
   ''' example, a folder with no subfolders and two machines returns True from the machine count.
   ''' </summary>
   Public Function MCHijos(ByVal carpeta As Integer) As Boolean
       If CarpetasHijas(carpeta) Then Return True
       Return MaquinasHijas(carpeta)
   End Function
   ''' <summary>
   ''' Machines count here only when their state is alarm or danger, so a folder without subfolders
   ''' whose machines are all in other states gives False.
   ''' </summary>
   Public Function MEnAlarmaCHijos(ByVal carpeta As Integer) As Boolean
       If CarpetasHijas(carpeta) Then Return True
       Return MaquinasAlarmasHijas(carpeta)
   End Function
   Public Function RCHijos(ByVal carpeta As Integer) As Boolean
       If CarpetasHijas(carpeta) Then Return True
       Return RutasHijas(carpeta)
   End Function
   ''' <summary>
   ''' This checks routes due within the coming week, while RVencidasCHijos checks routes already
   ''' overdue.
   ''' </summary>
   Public Function RProxSemCHijos(ByVal carpeta As Integer) As Boolean
       If CarpetasHijas(carpeta) Then Return True
       Return RutasHijasProxSemana(carpeta)
   End Function
   Public Function RVencidasCHijos(ByVal carpeta As Integer) As Boolean
       If CarpetasHijas(carpeta) Then Return True
       Return RutasHijasVencidas(carpeta)
   End Function
   ''' <summary>
   ''' Loads every folder except folder 1 into a table keyed by id, for lookup by id rather than by
   ''' parent. Any read error, including a duplicate id rejected by Hashtable.Add, replaces the
   ''' table with an empty one instead of raising, so callers get no partial data.
   ''' </summary>
   Friend Function GetCarpetas() As Hashtable
       Dim LeerCarpeta As OleDb.OleDbDataReader
       Dim Todas As New Hashtable
       Try
           Dim Comando As New OleDb.OleDbCommand("SELECT * FROM Carpetas WHERE Carpetas.carpeta<>1", Conexion)
           LeerCarpeta = Comando.ExecuteReader
           Do While LeerCarpeta.Read
               Dim Carp As New Entity.Carpeta
               Carp = New Entity.Carpeta
               Carp.IdCarpeta = GetCampo_Int(LeerCarpeta.Item("Carpeta"))
               Carp.Nombre = GetCampo_String(LeerCarpeta.Item("Nombre"))
               Carp.Padre = GetCampo_Int(LeerCarpeta.Item("Padre"))
               Todas.Add(Carp.IdCarpeta, Carp)
           Loop
       Catch ex As Exception
           Todas = New Hashtable
       End Try
       ' An OleDb connection cannot run another command while a reader is open on it, so the
       ' reader is closed before returning; a failure while closing is ignored.
       Try
           LeerCarpeta.Close()
       Catch ex As Exception
       End Try
       Return Todas
   End Function


   ''' <summary>
   ''' Counts the machines filed directly in the folder; any query error is reported as no machines.
   ''' </summary>
   Private Function MaquinasHijas(ByVal Carpeta As Integer) As Boolean
       Try
           Dim Comando As New OleDb.OleDbCommand("SELECT Count(Maquinas.Maquina)" & _
                                                 "FROM Maquinas Where(Maquinas.Carpeta) = " & SetCampo(Carpeta), Conexion)
           Return Comando.ExecuteScalar > 0
       Catch ex As Exception
           Return False
       End Try
   End Function
   Private Function MaquinasAlarmasHijas(ByVal Carpeta As Integer) As Boolean
       Try
           Dim Comando As New OleDb.OleDbCommand("SELECT Count(Maquinas.Maquina)" & _
                                                 "FROM Maquinas Where(Maquinas.Carpeta) = " & SetCampo(Carpeta) & _
                                                 " AND (Maquinas.Estado=" & SetCampo(Entity.Enu.Estado.Alarma) & " OR Maquinas.Estado=" & SetCampo(Entity.Enu.Estado.Peligro) & ")", Conexion)
           Return Comando.ExecuteScalar > 0
       Catch ex As Exception
           Return False
       End Try
   End Function
   ''' <summary>
   ''' Counts folders whose parent is this one. An error reads as False, which makes the folder look
   ''' empty, so the caller falls through to its second check.
   ''' </summary>
   Private Function CarpetasHijas(ByVal Carpeta As Integer) As Boolean
       Try
           Dim Comando As New OleDb.OleDbCommand("SELECT Count(carpetas.Carpeta) " & _
                                                 " FROM Carpetas Where (Carpetas.Padre)=" & SetCampo(Carpeta), Conexion)
           Return Comando.ExecuteScalar > 0
       Catch ex As Exception
           Return False
       End Try
   End Function
   ''' <summary>
   ''' Overdue means the next inspection is strictly before today. A route due today is neither
   ''' overdue nor caught by the next-week check, which needs a date after today.
   ''' </summary>
   Private Function RutasHijasVencidas(ByVal Carpeta As Integer) As Boolean
       Try
           Dim Comando As New OleDb.OleDbCommand("SELECT Count(Rutas.Ruta)" & _
                                                 " FROM Rutas Where(Rutas.Carpeta) = " & SetCampo(Carpeta) & _
                                                 " AND Rutas.ProximaInspeccion <" & SetCampo(Today), Conexion)
           Return Comando.ExecuteScalar > 0
       Catch ex As Exception
           Return False
       End Try
   End Function
   ''' <summary>
   ''' The window is strictly between today and seven days ahead: for plain dates with today the
   ''' 10th, the 11th through the 16th match, while the 10th and the 17th do not.
   ''' </summary>
   Private Function RutasHijasProxSemana(ByVal Carpeta As Integer) As Boolean
       Try
           Dim Comando As New OleDb.OleDbCommand("SELECT Count(Rutas.Ruta)" & _
                                                 " FROM Rutas Where(Rutas.Carpeta) = " & SetCampo(Carpeta) & _
                                                 " AND Rutas.ProximaInspeccion >" & SetCampo(Today) & " AND Rutas.ProximaInspeccion <" & SetCampo(Today.AddDays(7)), Conexion)
           Return Comando.ExecuteScalar > 0
       Catch ex As Exception
           Return False
       End Try
   End Function
   ''' <summary>
   ''' Any route in the folder counts here, whatever its date.
   ''' </summary>
   Private Function RutasHijas(ByVal Carpeta As Integer) As Boolean
       Try
           Dim Comando As New OleDb.OleDbCommand("SELECT Count(Rutas.Ruta)" & _
                                                 " FROM Rutas Where(Rutas.Carpeta) = " & SetCampo(Carpeta), Conexion)
           Return Comando.ExecuteScalar > 0
       Catch ex As Exception
           Return False
       End Try
   End Function

#End Region
#Region "Privado"
   ''' <summary>
   ''' Shared reader for the public list queries. StrComando must return the Carpeta, Nombre and
   ''' Padre columns. Unlike the Hashtable loader, errors are passed on, so an empty list means no
   ''' rows matched.
   ''' </summary>
   Private Function leer_carpetas(ByVal StrComando As String) As IList
       Dim LeerCarpeta As OleDb.OleDbDataReader
       Dim Todas As New ArrayList
       Try
           Dim Comando As New OleDb.OleDbCommand(StrComando, Conexion)
           LeerCarpeta = Comando.ExecuteReader
           Do While LeerCarpeta.Read
               Dim Carp As New Entity.Carpeta
               Carp = New Entity.Carpeta
               Carp.IdCarpeta = GetCampo_Int(LeerCarpeta.Item("Carpeta"))
               Carp.Nombre = GetCampo_String(LeerCarpeta.Item("Nombre"))
               Carp.Padre = GetCampo_Int(LeerCarpeta.Item("Padre"))
               Todas.Add(Carp)
           Loop
       Catch ex As Exception
           ' A read error is passed on to the caller once the reader is closed.
           If LeerCarpeta IsNot Nothing Then LeerCarpeta.Close()
           Throw
       End Try
       ' Reached only after a full read; the reader is closed so the connection can take the next
       ' command.
       Try
           LeerCarpeta.Close()
       Catch ex As Exception
       End Try
       Return Todas
   End Function
#End Region

#Region "Escribir"
   ''' <summary>
   ''' Rewrites both parent and name, so a folder is moved by changing Padre. The result is True
   ''' only when querying reports exactly one row, so an unknown id gives False.
   ''' </summary>
   Public Function UpdateCarpeta(ByVal carpeta As Entity.Carpeta) As Boolean
       Return 1 = querying("UPDATE Carpetas SET Padre=" & SetCampo(carpeta.Padre) & _
                           ",Nombre=" & SetCampo(carpeta.Nombre) & _
                           " WHERE carpeta=" & SetCampo(carpeta.IdCarpeta))
   End Function
   ''' <summary>
   ''' ByRef lets the caller's entity receive the new id, which is assigned only on the success
   ''' path.
   ''' </summary>
   Public Function SetCarpeta(ByRef carpeta As Entity.Carpeta) As Boolean
       Dim Comando As OleDb.OleDbCommand = Conexion.CreateCommand
       ' The transaction is opened on the shared connection, and OleDb will not execute a command
       ' on that connection unless the command is bound to the transaction.
       Dim Transact As OleDb.OleDbTransaction = Conexion.BeginTransaction
       Comando.Connection = Conexion
       Comando.Transaction = Transact
       Try
           Comando.CommandText = "INSERT INTO Carpetas(Padre,Nombre) values (" & SetCampo(carpeta.Padre) & "," & SetCampo(carpeta.Nombre) & ")"
           ' Commit happens only when the insert affected exactly one row; the new id is read as
           ' the last identity generated on this connection inside the same transaction.
           If 1 = Comando.ExecuteNonQuery Then
               Comando.CommandText = "SELECT @@IDENTITY"
               carpeta.IdCarpeta = CType(Comando.ExecuteScalar, Integer)
               Transact.Commit()
               Return True
           End If
       Catch ex As Exception
           Try : Transact.Rollback() : Catch ex2 As Exception : End Try
       End Try
       Return False
   End Function
   ''' <summary>
   ''' Changes only the name and keeps the parent, with the same one-row rule as UpdateCarpeta.
   ''' </summary>
   Public Function UpdateNombreDeCarpeta(ByVal Carpeta As Integer, ByVal Nombre As String) As Boolean
       Return 1 = querying("UPDATE Carpetas SET Carpetas.Nombre=" & SetCampo(Nombre) & " " & _
                           "WHERE Carpetas.Carpeta=" & SetCampo(Carpeta))
   End Function
   ''' <summary>
   ''' Files are gathered before the delete because the child folders can no longer be listed once
   ''' the rows are gone.
   ''' </summary>
   Public Function DeleteCarpeta(ByVal carpeta As Integer) As Boolean
       Dim EspDat As New Data.EspectrosData
       Dim FdoDat As New Data.FormaDeOndasData
       Dim Carp As New Entity.Carpeta
       Dim EspHijos As New ArrayList
       Dim FormHijo As New ArrayList
       ' The folder's own files and those of every folder below it, as the delete cascades to
       ' all of them.
       Dim Carpetas As New ArrayList
       Carpetas.Add(carpeta)
       ' Breadth-first walk: Carpetas grows while it is read, and i advances until every folder
       ' found has been visited. For example, deleting folder 5, with children 7 and 8 and folder
       ' 9 under 7, visits 5, 7, 8 and then 9. The Contains check stops a folder from being walked
       ' twice.
       Dim i As Integer = 0
       Do While i < Carpetas.Count
           EspHijos.AddRange(EspDat.GetEspectrosDeCarpeta(Carpetas(i)))
           FormHijo.AddRange(FdoDat.GetFormasDeOndaDeCarpeta(Carpetas(i)))
           For Each Carp In GetCarpetas(Carpetas(i))
               If Not Carpetas.Contains(Carp.IdCarpeta) Then Carpetas.Add(Carp.IdCarpeta)
           Next
           i += 1
       Loop
       ' Files are removed only after the database delete reports at least one row, so a failed
       ' delete leaves every file in place.
       If 0 < querying("DELETE * FROM Carpetas WHERE carpeta=" & SetCampo(carpeta)) Then
           For Each Esp As Entity.Espectro In EspHijos
               SerializacionArchivos.DelEspFile(Esp)
           Next
           For Each Fpd As Entity.FormaDeOnda In FormHijo
               SerializacionArchivos.DelFdoFile(Fpd)
           Next
           Return True
       End If
       Return False

   End Function

#End Region


#Region "Livianos"

   ''' <summary>
   ''' The light entities carry id, name, parent and a has-children flag; this roots query matches
   ''' GetRaiz.
   ''' </summary>
   Public Function GetCarpetasLivianasRaices() As IList
       Return LeerLiviano("SELECT * FROM Carpetas WHERE Carpetas.Padre=1 AND Carpetas.carpeta<>1 ORDER By Nombre")
   End Function
   Public Function GetCarpetasLivianas(ByVal Padre As Integer) As IList
       ' Unlike GetCarpetas, this neither sorts by name nor filters out folder 1.
       Return LeerLiviano("SELECT * FROM Carpetas WHERE Carpetas.Padre=" & Padre.ToString)
   End Function
   ''' <summary>
   ''' Any read error yields an empty list instead of an exception.
   ''' </summary>
   Private Function LeerLiviano(ByVal Str As String) As IList
       Dim LeerCarpeta As OleDb.OleDbDataReader
       Dim Todas As New ArrayList
       Try
           Dim Comando As New OleDb.OleDbCommand(Str, Conexion)
           LeerCarpeta = Comando.ExecuteReader
           Do While LeerCarpeta.Read
               Dim Carp As New Entity.CarpetaLiviana
               Carp = New Entity.CarpetaLiviana
               Carp.Carpeta = GetCampo_Int(LeerCarpeta.Item("Carpeta"))
               Carp.Nombre = GetCampo_String(LeerCarpeta.Item("Nombre"))
               Carp.Padre = GetCampo_Int(LeerCarpeta.Item("Padre"))
               Todas.Add(Carp)
           Loop
       Catch ex As Exception
           Todas = New ArrayList
       End Try
       Try
           LeerCarpeta.Close()
       Catch ex As Exception
       End Try
       ' The second pass runs only after the reader is closed, because the counts cannot run while
       ' it is open. The flag counts subfolders and machines but not routes, so a folder that
       ' holds only routes gets False. A failing count leaves the flag unset and moves on to the
       ' next folder.
       For Each carp As Entity.CarpetaLiviana In Todas
           Try
               Dim Comando As New OleDb.OleDbCommand("SELECT Count(carpetas.Carpeta) " & _
                                                     " FROM Carpetas Where (Carpetas.Padre)=" & SetCampo(carp.Carpeta), Conexion)
               Dim CD2 As New OleDb.OleDbCommand("SELECT Count(Maquinas.Maquina)" & _
                                                  "FROM Maquinas Where(Maquinas.Carpeta) = " & SetCampo(carp.Carpeta), Conexion)
               ' OrElse skips the machine count once a subfolder is found.
               carp.TieneHijos = CType(CType(Comando.ExecuteScalar > 0, Boolean) OrElse _
                                 CType(CD2.ExecuteScalar > 0, Boolean), Boolean)

           Catch ex As Exception
           End Try

       Next
       Return Todas
   End Function
#End Region
   End Class
