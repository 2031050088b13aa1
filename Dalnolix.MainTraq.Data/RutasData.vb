' Reads and writes routes (Rutas) and the figures derived from their points, machines and
' analyses, using the connection inherited from DataBase. Each query is built by joining SQL text
' with values passed through SetCampo. Row reads share Leer_Rutas, which maps each Rutas row to a
' Ruta entity. Insert and deletes run inside a transaction on the shared connection, while updates
' go through the inherited querying helper. Read failures are swallowed and turned into 0, Nothing
' or an empty list, so callers cannot tell an error from an empty result.
Imports System.Data.OleDb

Public Class RutasData
    Inherits Dalnolix.MainTraq.Data.DataBase
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Counts the Puntos rows joined to the given route; any failure returns 0, the same as a route
    ''' with no points.
    ''' </summary>
    Public Function GetCantidadDePuntos(ByVal Ruta As Integer) As Integer
        Try
            Dim Cmd As New OleDbCommand("SELECT Count(Puntos.Punto) FROM Rutas INNER JOIN Puntos ON Rutas.Ruta = Puntos.Ruta WHERE Rutas.Ruta=" + SetCampo(Ruta), Conexion)
            Return CInt(Cmd.ExecuteScalar())
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' The inner GROUP BY collapses repeated machines, and the outer COUNT counts the groups. For
    ''' example, points on machines 5, 5 and 7 give 2, not 3.
    ''' </summary>
    Public Function GetCantidadDeMaquinas(ByVal Ruta As Integer) As Integer
        Try
            Dim Cmd As New OleDbCommand("SELECT COUNT(Maquina) FROM (SELECT Maquinas.Maquina FROM Maquinas INNER JOIN Puntos ON Maquinas.Maquina=Puntos.Maquina WHERE Puntos.Ruta=" + SetCampo(Ruta) + " GROUP BY Maquinas.Maquina)", Conexion)
            Return CInt(Cmd.ExecuteScalar())
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Sum over no matching rows yields a null scalar, unlike Count which yields 0, so the result
    ''' goes through GetCampo_Int rather than CInt.
    ''' </summary>
    Public Function GetEspacioDeAnalisis(ByVal Ruta As Integer) As Integer
        Try
            Dim Cmd As New OleDbCommand("SELECT Sum(Analisis.Cantidad) FROM Puntos INNER JOIN Analisis ON Puntos.Punto = Analisis.Punto WHERE Puntos.Ruta=" + SetCampo(Ruta), Conexion)
            Return GetCampo_Int(Cmd.ExecuteScalar)
        Catch
            Return 0
        End Try
    End Function
    Public Function GetCantidadDeAnalisis(ByVal Ruta As Integer) As Integer
        Try
            Dim Cmd As New OleDbCommand("SELECT Count(Analisis.Punto) FROM Puntos INNER JOIN Analisis ON Puntos.Punto = Analisis.Punto WHERE Puntos.Ruta=" + SetCampo(Ruta), Conexion)
            Return CInt(Cmd.ExecuteScalar())
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' On failure this returns Nothing, which for a Date is its default value rather than a null
    ''' reference.
    ''' </summary>
    Public Function GetMaxFechaDeRuta(ByVal Ruta As Integer) As Date
        Try
            Dim Cmd As New OleDbCommand("SELECT MAX(Fecha) FROM Puntos WHERE Puntos.Ruta=" + SetCampo(Ruta), Conexion)
            Return GetCampo_Date(Cmd.ExecuteScalar())
        Catch
            Return Nothing
        End Try
    End Function

    Public Function GetRutasDeCarpeta(ByVal Carpeta As Integer) As IList

        Return Leer_Rutas("SELECT * FROM Rutas WHERE (Rutas.Carpeta =" + SetCampo(Carpeta) + ") ORDER By Nombre")

    End Function
    ''' <summary>
    ''' Leer_Rutas returns an empty list on error, so Nothing here means either no such route or a
    ''' failed read.
    ''' </summary>
    Public Function GetRuta(ByVal Ruta As Integer) As Dalnolix.MainTraq.Entity.Ruta
        Dim Lista As IList

        Lista = Leer_Rutas("SELECT * FROM Rutas WHERE Rutas.Ruta =" + SetCampo(Ruta) + " ORDER By Nombre")
        If Lista.Count = 0 Then Return Nothing
        Return CType(Lista(0), Dalnolix.MainTraq.Entity.Ruta)

    End Function
    ''' <summary>
    ''' The comparison is inclusive: a route due exactly on Fecha counts as overdue.
    ''' </summary>
    Public Function GetRutasVencidas(ByVal Fecha As Date) As IList

        Return Leer_Rutas("SELECT * FROM Rutas WHERE( Rutas.ProximaInspeccion <=" + SetCampo(Fecha) + " ) ORDER By Carpeta")

    End Function
    ''' <summary>
    ''' Both bounds are inclusive, and rows are ordered by folder as in GetRutasVencidas.
    ''' </summary>
    Public Function GetRutasEntreFechas(ByVal Desde As Date, ByVal Hasta As Date) As IList

        Return Leer_Rutas("SELECT * FROM Rutas WHERE( Rutas.ProximaInspeccion <=" + SetCampo(Hasta) + "AND Rutas.ProximaInspeccion>=" + SetCampo(Desde) + " ) ORDER By Carpeta")

    End Function
    Public Function GetRutasDeMaquina(ByVal Maquina As Integer) As IList

        ' DISTINCT is needed because a route with several points on the same machine would
        ' otherwise appear once per point.
        Return Leer_Rutas("SELECT DISTINCT Rutas.* FROM Rutas INNER JOIN (Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina) ON Rutas.Ruta = Puntos.Ruta WHERE Maquinas.Maquina=" + SetCampo(Maquina) + " ORDER By Rutas.Nombre")

    End Function

    ''' <summary>
    ''' Shared reader for every query that returns Rutas rows. The query must expose the columns
    ''' Carpeta, Ruta, Nombre, Periodo, ProximaInspeccion and UltimaInspeccion.
    ''' </summary>
    Private Function Leer_Rutas(ByVal StrComando As String) As IList

        Dim Lector As OleDbDataReader = Nothing
        Dim Lista As New ArrayList
        Dim ObjRuta As Dalnolix.MainTraq.Entity.Ruta

        Try
            Dim Cmd As New OleDbCommand(StrComando, Conexion)
            Lector = Cmd.ExecuteReader
            Do While Lector.Read()
                ObjRuta = New Dalnolix.MainTraq.Entity.Ruta
                ObjRuta = New Dalnolix.MainTraq.Entity.Ruta
                ObjRuta.Carpeta = GetCampo_Int(Lector.Item("Carpeta"))
                ObjRuta.IdRuta = GetCampo_Int(Lector.Item("Ruta"))
                ObjRuta.Nombre = GetCampo_String(Lector.Item("Nombre"))
                ' CType to Short throws OverflowException for values outside the Short range, and
                ' the Catch below turns that into an empty result.
                ObjRuta.Periodo = CType(GetCampo_Int(Lector.Item("Periodo")), Short)
                ObjRuta.ProximaInspeccion = GetCampo_Date(Lector.Item("ProximaInspeccion"))
                ObjRuta.UltimaInspeccion = GetCampo_Date(Lector.Item("UltimaInspeccion"))
                Lista.Add(ObjRuta)
            Loop
        Catch
            ' Any error discards the rows read so far, so the caller gets either all routes or
            ' none.
            Lista = New ArrayList
        End Try
        ' Runs after both the normal and the error path because the Catch swallows the exception.
        If Lector IsNot Nothing Then Lector.Close()
        Return Lista

    End Function
    ''' <summary>
    ''' IdRuta is left out of the INSERT so the database generates the key; the caller's entity
    ''' receives it through ByRef.
    ''' </summary>
    Public Function SetRuta(ByRef Ruta As Dalnolix.MainTraq.Entity.Ruta) As Boolean

        Dim Cmd As OleDbCommand = Conexion.CreateCommand()
        Dim Tns As OleDbTransaction = Conexion.BeginTransaction()

        Cmd.Connection = Conexion
        Cmd.Transaction = Tns
        Try
            Cmd.CommandText = _
            "INSERT INTO Rutas (Carpeta,Nombre,Periodo,UltimaInspeccion,ProximaInspeccion)values (" + SetCampo(Ruta.Carpeta) + "," + _
            SetCampo(Ruta.Nombre) + "," + _
            SetCampo(CInt(Ruta.Periodo)) + "," + _
            SetCampo(Ruta.UltimaInspeccion) + "," + _
            SetCampo(Ruta.ProximaInspeccion) + ")"
            ' The commit happens only when exactly one row was inserted and the identity has been
            ' read.
            If Cmd.ExecuteNonQuery = 1 Then
                Cmd.CommandText = _
                    "SELECT @@IDENTITY"
                ' The new key is read as the last identity generated on this connection inside
                ' the same transaction, before commit, and written back to the caller's object
                ' through ByRef.
                Ruta.IdRuta = CInt(Cmd.ExecuteScalar())
                Tns.Commit()
                Return True
            End If
        Catch ex As Exception
            ' The rollback is wrapped in its own Try so a failed rollback does not escape, and the
            ' method still returns False.
            Try
                Tns.Rollback()
            Catch
            End Try
        End Try
        Return False
    End Function
    Public Function UpdateRuta(ByVal Ruta As Dalnolix.MainTraq.Entity.Ruta) As Boolean

        ' Returns True only when querying reports exactly one row, so an IdRuta that matches no
        ' row gives False.
        Return 1 = querying("UPDATE Rutas SET" + " Carpeta=" + SetCampo(Ruta.Carpeta) + _
                                            ",Nombre=" + SetCampo(Ruta.Nombre) + _
                                            ",Periodo=" + SetCampo(CInt(Ruta.Periodo)) + _
                                            ",UltimaInspeccion = " + SetCampo(Ruta.UltimaInspeccion) + _
                                            ",ProximaInspeccion=" + SetCampo(Ruta.ProximaInspeccion) + _
                                            " WHERE Ruta=" + SetCampo(Ruta.IdRuta))
    End Function
    Public Function DeleteRuta(ByVal Ruta As Integer) As Boolean

        Dim Cmd As OleDbCommand = Conexion.CreateCommand()
        Dim Tns As OleDbTransaction = Conexion.BeginTransaction()
        Dim i As Integer

        Cmd.Connection = Conexion
        Cmd.Transaction = Tns
        Try
            ' Points are detached from the route by setting Ruta to null before the route row is
            ' deleted, so they are kept. Both steps share one transaction, so a failed delete also
            ' undoes the detach.
            Cmd.CommandText = _
                    "UPDATE Puntos SET Ruta=null WHERE Puntos.Ruta=" + SetCampo(Ruta)
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = _
                    "DELETE * FROM Rutas WHERE Ruta=" + SetCampo(Ruta)
            i = Cmd.ExecuteNonQuery()
            Tns.Commit()
            ' If the route did not exist, the transaction still commits the empty update, but the
            ' result is False.
            Return i > 0

        Catch
            Try
                Tns.Rollback()
            Catch
            End Try

        End Try
        Return False
    End Function
    Public Function DeleteRutas(ByVal Carpeta As Integer) As Boolean

        Dim Cmd As OleDbCommand = Conexion.CreateCommand()
        Dim Tns As OleDbTransaction = Conexion.BeginTransaction()
        Dim i As Integer

        Cmd.Connection = Conexion
        Cmd.Transaction = Tns
        Try
            ' The join limits the update to points of routes in this folder. For example, a folder
            ' holding two routes detaches the points of both, and the delete then reports 2,
            ' giving True.
            Cmd.CommandText = _
                    "UPDATE Rutas INNER JOIN Puntos ON Rutas.Ruta = Puntos.Ruta SET Puntos.Ruta = Null WHERE Rutas.Carpeta=" + SetCampo(Carpeta)
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = _
                    "DELETE * FROM Rutas WHERE Carpeta=" + SetCampo(Carpeta)
            i = Cmd.ExecuteNonQuery()
            Tns.Commit()
            Return i > 0

        Catch ex As Exception
            Try
                Tns.Rollback()
            Catch
            End Try

        End Try
        Return False
    End Function
End Class
