Imports System.Data.OleDb
Imports Dalnolix.MainTraq.Entity


Public Class MantenimientosData
    Inherits DataBase

    Public Function GetMantenimiento(ByVal Mantenimiento As Integer) As Entity.Mantenimiento
        ' Leer_Mantenimientos returns an empty list both when no row matches and when the query
        ' fails, so either case yields Nothing.
        Dim lst As IList = Leer_Mantenimientos("SELECT * FROM Mantenimientos WHERE Mantenimiento=" & SetCampo(Mantenimiento))
        If lst.Count = 0 Then
            Return Nothing
        Else
            ' Any rows after the first are ignored.
            Return CType(lst.Item(0), Entity.Mantenimiento)
        End If

    End Function

    ''' <summary>
    ''' Devuelve todos los Mantenimientos de una maquina 
    ''' </summary>
    ''' <param name="Maquina">Maquina </param>
    ''' <returns>IList de Mantenimientos</returns>
    Public Function GetMantenimientos(ByVal Maquina As Integer) As IList
        Return Leer_Mantenimientos("SELECT * FROM Mantenimientos WHERE Maquina=" & SetCampo(Maquina) & " ORDER BY Fecha DESC")
    End Function

    Public Function GetMantenimientos(ByVal Maquina As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
        ' Both date bounds are inclusive, and rows come back newest first.
        Return Leer_Mantenimientos("SELECT * FROM Mantenimientos WHERE Maquina=" & SetCampo(Maquina) & " AND Fecha>=" & SetCampo(Desde) & " AND Fecha<=" & SetCampo(Hasta) & " ORDER BY Fecha DESC")

    End Function

    Public Function GetMantenimientos(ByVal Desde As Date, ByVal Hasta As Date) As IList
        ' Same inclusive range as the overload above, but across every machine.
        Return Leer_Mantenimientos("SELECT * FROM Mantenimientos WHERE Fecha>=" & SetCampo(Desde) & " AND Fecha<=" & SetCampo(Hasta) & " ORDER BY Fecha DESC")

    End Function

    ''' <summary>
    ''' Responde si la maquina tiene Mantenimientos, no lee.
    ''' </summary>
    ''' <param name="Maquina">Maquina </param>
    ''' <returns>True si hay Mantenimientos</returns>
    Public Function HayMantenimientos(ByVal Maquina As Integer) As Boolean
        Try
            ' Counts rows instead of reading them, so no entity is built. Nothing here opens
            ' Conexion, so it must already be open.
            Dim command As New OleDbCommand("SELECT COUNT(Maquina) FROM Mantenimientos WHERE Maquina=" & SetCampo(Maquina), Dalnolix.MainTraq.Data.DataBase.Conexion)
            ' Any exception, including one from a closed connection, is reported as False, the
            ' same as a machine with no maintenance.
            Return command.ExecuteScalar > 0
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Devuelve los id de todos los Mantenimientos de una maquina 
    ''' </summary>
    ''' <param name="Maquina">Maquina </param>
    ''' <returns>IList de ids de Mantenimientos</returns>
    Public Function GetIdMantenimientosDeMaquina(ByVal Maquina As Integer) As IList
        Dim lst As New ArrayList
        ' Unlike the other readers, errors from building or executing this command are not caught
        ' and reach the caller.
        Dim comReader As OleDbCommand = New OleDbCommand("SELECT Mantenimiento FROM Mantenimientos Where Maquina=" & SetCampo(Maquina), Conexion)
        Dim dr As OleDbDataReader = comReader.ExecuteReader()
        Try
            While dr.Read()
                ' The raw column objects are stored as they are, without the GetCampo_Int
                ' conversion.
                lst.Add(dr("Mantenimiento"))
            End While
        Finally
            ' Closing in Finally releases the connection's reader even when Read throws, so later
            ' commands on Conexion can run.
            dr.Close()
        End Try
        Return lst
    End Function
    Public Function ExisteMantenimiento(ByVal Maquina As Integer, ByVal Fecha As Date, ByVal Titulo As String) As Boolean
        Try
            Dim command As New OleDbCommand("SELECT Count(Maquina) FROM Mantenimientos WHERE Maquina=" & SetCampo(Maquina) & " AND Fecha =" & SetCampo(Fecha) & " AND Titulo=" & SetCampo(Titulo), Dalnolix.MainTraq.Data.DataBase.Conexion)
            ' True only when exactly one row matches Maquina, Fecha and Titulo. Two duplicates
            ' give False, and so does any error.
            Return 1 = command.ExecuteScalar
        Catch
            Return False
        End Try
    End Function

    Public Function GetConsultaDeMantenimiento(ByVal Desde As Date, ByVal Hasta As Date) As IList
        ' These columns are shared by all three consultation queries. Leer_Consulta reads them by
        ' name, including Nombre and Carpeta from Maquinas.
        Dim SelectFrom As String = "SELECT Mantenimientos.Mantenimiento,Mantenimientos.Descripcion,Mantenimientos.Fecha,Mantenimientos.Maquina,Mantenimientos.Titulo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim JoinOn As String = " FROM Mantenimientos INNER JOIN Maquinas ON Maquinas.Maquina = Mantenimientos.Maquina"
        Dim DC As String = " WHERE (Mantenimientos.Fecha>=" & SetCampo(Desde) & " And Mantenimientos.Fecha<=" & SetCampo(Hasta) & ")"

        Dim str As String = SelectFrom & " " & JoinOn & " " & DC
        Return Leer_Consulta(str)
    End Function

    Public Function GetConsultaDeMantenimiento(ByVal NombreMaquina As String) As IList
        ' Turns the user's * into SQL % and wraps the pattern so the name can match anywhere. For
        ' example, "pren*a" becomes "%pren%a%".
        NombreMaquina = "%" & NombreMaquina.Replace("*", "%") & "%"
        Dim SelectFrom As String = "SELECT Mantenimientos.Mantenimiento,Mantenimientos.Descripcion,Mantenimientos.Fecha,Mantenimientos.Maquina,Mantenimientos.Titulo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim JoinOn As String = " FROM Mantenimientos INNER JOIN Maquinas ON Maquinas.Maquina = Mantenimientos.Maquina"
        Dim DC As String = " WHERE (Maquinas.Nombre LIKE" & SetCampo(NombreMaquina) & ")"

        Dim str As String = SelectFrom & " " & JoinOn & " " & DC
        Return Leer_Consulta(str)
    End Function

    Public Function GetConsultaDeMantenimientoPorTexto(ByVal Texto As String) As IList

        Texto = "%" & Texto.Replace("*", "%") & "%"

        Dim SelectFrom As String = "SELECT Mantenimientos.Mantenimiento,Mantenimientos.Descripcion,Mantenimientos.Fecha,Mantenimientos.Maquina,Mantenimientos.Titulo,Maquinas.Nombre,Maquinas.Carpeta"
        Dim JoinOn As String = " FROM Mantenimientos INNER JOIN Maquinas ON Maquinas.Maquina = Mantenimientos.Maquina"
        ' The same pattern is tested against the machine name, the title and the description, so a
        ' row matches if any one of them contains it.
        Dim DC As String = " WHERE (Maquinas.Nombre LIKE" & SetCampo(Texto) & " OR Mantenimientos.Titulo LIKE " & SetCampo(Texto) & " OR Mantenimientos.Descripcion LIKE " & SetCampo(Texto) & ")"

        Dim str As String = SelectFrom & " " & JoinOn & " " & DC
        Return Leer_Consulta(str)
    End Function

    Private Function Leer_Consulta(ByVal str As String) As IList

        ' All folders are loaded once per query, so GetPath can resolve each row's folder from
        ' memory.
        Dim dt As New CarpetaData
        Dim top As Hashtable = dt.GetCarpetas
        Dim dr As OleDbDataReader
        Dim lst As New ArrayList
        Try
            Dim commandReader As OleDbCommand = New OleDbCommand(str, Conexion)

            dr = commandReader.ExecuteReader

            While dr.Read
                Dim it As New Mantenimiento.InfoParaConsulta
                it.Fecha = GetCampo_Date(dr("Fecha"))
                it.Mantenimiento = GetCampo_Int(dr("Mantenimiento"))
                it.Maquina = GetCampo_Int(dr("Maquina"))
                it.Titulo = GetCampo_String(dr("Titulo"))
                it.Descripcion = GetCampo_String(dr("Descripcion"))
                it.NombreDeMaquina = GetCampo_String(dr("Nombre"))
                ' An unknown folder id gives an empty path.
                it.Path = GetPath(top, GetCampo_Int(dr("carpeta")))
                lst.Add(it)
            End While
        Catch ex As Exception
            ' Any failure discards the rows already read and returns an empty list.
            lst = New ArrayList
        End Try
        Try
            ' If ExecuteReader failed, dr is Nothing, and the resulting exception is swallowed
            ' here.
            dr.Close()
        Catch ex As Exception

        End Try
        Return lst
    End Function

    ''' <summary>
    ''' Builds the path recursively by following Padre links upward and joining names with a
    ''' backslash. For example, folder 7 named B whose parent is folder 4 named A, whose own Padre
    ''' is 1, gives "A\B". A folder that is its own parent also ends the walk. If a parent id is
    ''' missing from the table, the result starts with a backslash, as in "\B".
    ''' </summary>
    Private Function GetPath(ByVal Carpetas As Hashtable, ByVal IdCarpeta As Integer) As String
        If Carpetas.Contains(IdCarpeta) Then
            Dim Ch As Carpeta = CType(Carpetas(IdCarpeta), Carpeta)
            If Ch.Padre = 1 Then 'estoy en la raiz
                Return Ch.Nombre
            ElseIf Ch.Padre = IdCarpeta Then
                Return Ch.Nombre
            Else
                Return GetPath(Carpetas, Ch.Padre) & "\" & Ch.Nombre
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' StrComando is untyped and is converted to String when the command is built.
    ''' </summary>
    Private Function Leer_Mantenimientos(ByVal StrComando) As IList
        Dim dr As OleDbDataReader
        Dim lst As New ArrayList
        Try
            Dim commandReader As OleDbCommand = New OleDbCommand(CType(StrComando, String), Conexion)

            dr = commandReader.ExecuteReader

            While dr.Read
                Dim c As New Entity.Mantenimiento
                c.Descripcion = GetCampo_String(dr("Descripcion"))
                c.Fecha = GetCampo_Date(dr("Fecha"))
                c.IdMantenimiento = GetCampo_Int(dr("Mantenimiento"))
                c.Maquina = GetCampo_Int(dr("Maquina"))
                c.Titulo = GetCampo_String(dr("Titulo"))
                lst.Add(c)
            End While
        Catch ex As Exception
            ' On failure, any partly filled list is replaced by an empty one.
            lst = New ArrayList
        End Try
        ' dr is still Nothing if the failure happened before ExecuteReader returned.
        If dr IsNot Nothing Then dr.Close()
        Return lst
    End Function
    ''' <summary>
    ''' Inserta en la tabla .
    ''' Propiedades obligatorias   :  Maquina,Fecha
    ''' </summary>
    ''' <param name="M">Mantenimiento</param>
    ''' <returns>True si afecto a un único registro.
    ''' Asigna a M.Mantenimiento la clave generada.</returns>
    Public Function SetMantenimiento(ByRef M As Entity.Mantenimiento) As Boolean
        ' The insert and the identity query share one transaction on Conexion, so @@IDENTITY is
        ' read on the same connection right after the insert.
        Dim comando As OleDbCommand = Conexion.CreateCommand
        Dim Tran As OleDbTransaction = Conexion.BeginTransaction
        comando.Connection = Conexion
        comando.Transaction = Tran
        Try
            comando.CommandText = "INSERT INTO Mantenimientos (Maquina,Fecha,Titulo,Descripcion)values (" & _
                    SetCampo(M.Maquina) & "," & SetCampo(M.Fecha) & "," & _
                    SetCampo(M.Titulo) & "," & SetCampo(M.Descripcion) & ")"


            ' Only an affected count of one reads the key and commits. Any other count skips to
            ' return False.
            If comando.ExecuteNonQuery = 1 Then
                comando.CommandText = "SELECT @@IDENTITY"
                ' The generated key is written into M, which is passed ByRef, so the caller sees
                ' it.
                M.IdMantenimiento = CType(comando.ExecuteScalar, Integer)
                Tran.Commit()
                Return True
            End If
        Catch
            Try
                ' A failing rollback is ignored, so the method still returns False.
                Tran.Rollback()
            Catch

            End Try
        End Try
        Return False
    End Function

    Public Function UpdateMantenimiento(ByVal M As Entity.Mantenimiento) As Boolean
        ' Rewrites every column of the row found by its primary key. Returns True only when
        ' exactly one row changed.
        Return 1 = querying("UPDATE Mantenimientos Set Maquina=" & SetCampo(M.Maquina) & ",Fecha=" & SetCampo(M.Fecha) & ",Titulo=" & SetCampo(M.Titulo) & ",Descripcion=" & SetCampo(M.Descripcion) & " WHERE Mantenimiento=" & SetCampo(M.IdMantenimiento))
    End Function

    ''' <summary>
    ''' Solo puede cambiarse la descripcion.
    ''' </summary>
    Public Function UpdateMantenimientoPorClaveSecundaria(ByVal M As Entity.Mantenimiento) As Boolean
        ' Matches on Maquina, Fecha and Titulo, the same three values ExisteMantenimiento checks.
        ' Succeeds only when exactly one row has that combination.
        Return 1 = querying("UPDATE Mantenimientos Set Descripcion=" & SetCampo(M.Descripcion) & " WHERE Maquina=" & SetCampo(M.Maquina) & " AND Fecha=" & SetCampo(M.Fecha) & " AND Titulo=" & SetCampo(M.Titulo))
    End Function

    ''' <summary>
    ''' Borra el registro.
    ''' </summary>
    ''' <param name="Mantenimiento"></param>
    ''' <returns>True si borró algún registro.
    ''' La elimina si es que existe</returns>
    Public Function DeleteMantenimiento(ByVal Mantenimiento As Integer) As Boolean
        ' True when any row was deleted, so a key that does not exist returns False rather than
        ' raising an error.
        Return 0 < querying("DELETE * FROM Mantenimientos WHERE Mantenimiento=" & SetCampo(Mantenimiento))
    End Function

    Public Function DeleteMantenimientos(ByVal Desde As Date, ByVal Hasta As Date) As Integer
        ' Both bounds are inclusive. Returns the deleted count, for example 0 when no Fecha falls
        ' between Desde and Hasta.
        Return querying("DELETE * FROM Mantenimientos WHERE Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde))
    End Function

End Class
