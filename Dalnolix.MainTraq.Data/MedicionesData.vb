' Reads and writes vibration and process measurements in the Mediciones table through the
' connection and helpers inherited from DataBase, and keeps each point's last-measurement date in
' Puntos in step with its measurements. Every read that returns measurements goes through
' Leer_Mediciones, which maps each row to a Medicion and returns an empty list on any error.
' Callers therefore get Nothing or an empty list both when there is no data and when the query
' fails. Inserts and deletes first change Mediciones and only then, if that succeeded, recompute
' or advance Puntos.Fecha.
Imports Dalnolix.MainTraq.Entity
Imports System.Data.OleDb

Public Class MedicionesData
    Inherits DataBase

#Region "Interface Publica"

    Public Function GetFirstMedicion(ByVal Punto As Integer) As Medicion
        ' The subquery finds the earliest Fecha for this point, and the outer filter repeats Punto
        ' so that a row of another point with that same date is not returned; an empty list yields
        ' Nothing.
        Dim _Lista As IList = Leer_Mediciones("SELECT * FROM Mediciones WHERE (Mediciones.Fecha=(SELECT Min (Mediciones.Fecha) From Mediciones WHERE Punto=" & _
                                            SetCampo(Punto) & ")" & _
                                            " AND Punto=" & SetCampo(Punto) & ")")
        If _Lista.Count = 0 Then
            Return Nothing
        Else
            Return CType(_Lista(0), Medicion)
        End If
    End Function

    Public Function GetLastMedicion(ByVal Punto As Integer) As Medicion
        ' Same shape as GetFirstMedicion but with Max, so the newest measurement of the point is
        ' returned.
        Dim _Lista As IList = Leer_Mediciones("SELECT * FROM Mediciones WHERE (Mediciones.Fecha=(SELECT Max (Mediciones.Fecha) From Mediciones WHERE Punto=" & _
                                            SetCampo(Punto) & ")" & _
                                            " AND Punto=" & SetCampo(Punto) & ")")
        If _Lista.Count = 0 Then
            Return Nothing
        Else
            Return CType(_Lista(0), Medicion)
        End If
    End Function

    Public Function GetLastMedicionDeFecha(ByVal Punto As Integer, ByVal Fecha As DateTime) As Medicion
        ' The day window runs from 00:00:00 to 23:59:59 of Fecha's date, so a Fecha of 14:30 on
        ' some day selects every measurement of that whole day.
        Dim _Desde As DateTime = New DateTime(Fecha.Year, Fecha.Month, Fecha.Day, 0, 0, 0)
        Dim _Hasta As DateTime = New DateTime(Fecha.Year, Fecha.Month, Fecha.Day, 23, 59, 59)

        ' Sorting by Fecha descending with TOP 1 keeps the latest measurement inside that day.
        Dim _Lista As IList = Leer_Mediciones("SELECT TOP 1 * FROM Mediciones WHERE Mediciones.Fecha<=" & SetCampo(_Hasta) & _
                                       " AND Mediciones.Fecha >=" & SetCampo(_Desde) & _
                                       " AND Mediciones.Punto=" & SetCampo(Punto) & _
                                       " ORDER BY Fecha DESC")
        If _Lista.Count = 0 Then
            Return Nothing
        Else
            Return CType(_Lista(0), Medicion)
        End If
    End Function


    Public Function GetCantidadDeMediciones(ByVal Punto As Integer, ByVal Desde As DateTime, ByVal Hasta As DateTime) As Integer
        Try
            ' Both bounds are inclusive.
            Dim query As OleDbCommand = New OleDbCommand("SELECT Count(Punto) FROM Mediciones WHERE Mediciones.Fecha<=" & SetCampo(Hasta) & _
                                                        " AND Mediciones.Fecha >=" & SetCampo(Desde) & _
                                                        " AND Mediciones.Punto=" & SetCampo(Punto) _
                                                        , Conexion)
            Return CType(query.ExecuteScalar, Integer)
        Catch
            ' Any failure yields 0, so callers cannot tell an error from a range with no
            ' measurements.
            Return 0
        End Try
    End Function

    Public Function GetMediciones(ByVal Punto As Integer, ByVal Desde As DateTime, ByVal Hasta As DateTime) As IList
        ' Both bounds are inclusive, and with no ORDER BY the rows come back in whatever order the
        ' provider returns them.
        Return Leer_Mediciones("SELECT * FROM Mediciones WHERE Mediciones.Fecha<=" & SetCampo(Hasta) & _
                " AND Mediciones.Fecha >=" & SetCampo(Desde) & _
                " AND Mediciones.Punto=" & SetCampo(Punto))
    End Function

    Public Function GetTodasLasMediciones() As IList
        Return Leer_Mediciones("SELECT * FROM Mediciones")
    End Function

    Public Function GetNextMediciones(ByVal Punto As Integer, ByVal Fecha As DateTime, Optional ByVal Cantidad As Integer = 0) As IList
        Dim _Lista As New ArrayList
        Dim i As Integer
        Dim _List As IList

        ' Cantidad 0 means no limit, so every later measurement is read.
        If Cantidad = 0 Then
            _List = Leer_Mediciones("SELECT * FROM Mediciones WHERE(Punto =" & SetCampo(Punto) & " AND Fecha >" & SetCampo(Fecha) & ") ORDER BY Fecha")
        Else
            ' The query sorts ascending so TOP picks the Cantidad measurements closest after
            ' Fecha; the strict greater-than excludes a measurement at exactly Fecha.
            _List = Leer_Mediciones("SELECT TOP " & Cantidad.ToString & " * FROM Mediciones WHERE(Punto =" & SetCampo(Punto) & " AND Fecha >" & SetCampo(Fecha) & ") ORDER BY Fecha")
        End If

        ' The list is reversed to newest-first, matching GetPreviusMediciones: with later
        ' measurements t1 < t2 < t3 and Cantidad 2, the query returns t1, t2 and the result is t2,
        ' t1.
        For i = _List.Count - 1 To 0 Step -1
            _Lista.Add(_List(i))
        Next

        Return _Lista
    End Function

    Public Function GetPreviusMediciones(ByVal Punto As Integer, ByVal Fecha As DateTime, Optional ByVal Cantidad As Integer = 0) As IList

        If Cantidad = 0 Then
            Return Leer_Mediciones("SELECT * FROM Mediciones WHERE(Punto =" & SetCampo(Punto) & " And Fecha <" & SetCampo(Fecha) & ")ORDER BY Fecha DESC")
        End If

        ' Descending order makes TOP take the Cantidad measurements nearest before Fecha, newest
        ' first; a measurement at exactly Fecha is excluded.
        Return Leer_Mediciones("SELECT TOP " & Cantidad.ToString & " * FROM Mediciones WHERE(Punto =" & SetCampo(Punto) & " And Fecha <" & SetCampo(Fecha) & ")ORDER BY Fecha DESC")
    End Function

    ''' <summary>
    ''' With no declared return type this returns Object; the value is True only when the count for
    ''' this Punto and Fecha is exactly 1.
    ''' </summary>
    Public Function ExisteMedicion(ByVal M As Medicion)
        Try
            Dim querycomprobar As OleDbCommand = New OleDbCommand("SELECT COUNT(Punto) FROM Mediciones WHERE(Punto =" & SetCampo(M.Punto) & " AND Fecha =" & SetCampo(M.Fecha) & ")", Conexion)
            Return querycomprobar.ExecuteScalar() = 1
        Catch ex As Exception
            ' Any query failure is reported as not existing.
            Return False
        End Try

    End Function

#End Region

#Region "Medicion"

    ''' <summary>
    ''' Runs the given SELECT and maps each row by column name onto a new Medicion, so the statement
    ''' must return every column read below.
    ''' </summary>
    Private Function Leer_Mediciones(ByVal StrComando As String) As IList

        Dim lector As OleDbDataReader

        Dim _Lista As ArrayList = New ArrayList

        Try
            Dim commando = New OleDbCommand(StrComando, DataBase.Conexion)
            lector = commando.ExecuteReader()
            While lector.Read
                Dim M As Medicion = New Medicion
                M = New Medicion
                M.Aceleracion = GetCampo_Single(lector.Item("Aceleracion"))
                M.Amplitud = GetCampo_Single(lector.Item("Amplitud"))
                M.Corriente = GetCampo_Single(lector.Item("Corriente"))
                M.Desplazamiento = GetCampo_Single(lector.Item("Desplazamiento"))
                M.Envolvente = GetCampo_Single(lector.Item("Envolvente"))
                M.Estado = GetCampo_Est(lector.Item("Estado"))
                M.Fase = GetCampo_Single(lector.Item("Fase"))
                M.Fecha = GetCampo_Date(lector.Item("Fecha"))
                M.Punto = GetCampo_Int(lector.Item("Punto"))
                M.Rpm = GetCampo_Single(lector.Item("Rpm"))
                M.Temperatura = GetCampo_Single(lector.Item("Temperatura"))
                M.Velocidad = GetCampo_Single(lector.Item("Velocidad"))
                _Lista.Add(M)
            End While
        Catch
            ' On any exception the rows read so far are dropped, so a partial read is never
            ' returned.
            _Lista = New ArrayList
        End Try

        ' cerrar el lector
        If lector IsNot Nothing Then lector.Close()

        ' retorno de valor
        Return _Lista

    End Function

    Public Function SetMedicion(ByVal Medicion As Medicion) As Boolean
        Const OK As Integer = 1

        ' The positional VALUES list must follow the table's column order: Punto, Fecha, Rpm,
        ' Aceleracion, Velocidad, Desplazamiento, Envolvente, Amplitud, Fase, Temperatura,
        ' Corriente, Estado. The insert counts as done only when querying returns 1.
        If OK = querying("INSERT INTO Mediciones values (" & SetCampo(Medicion.Punto) & "," & _
                    SetCampo(Medicion.Fecha) & "," & _
                    SetCampo(Medicion.Rpm) & "," & _
                    SetCampo(Medicion.Aceleracion) & "," & _
                    SetCampo(Medicion.Velocidad) & "," & _
                    SetCampo(Medicion.Desplazamiento) & "," & _
                    SetCampo(Medicion.Envolvente) & "," & _
                    SetCampo(Medicion.Amplitud) & "," & _
                    SetCampo(Medicion.Fase) & "," & _
                    SetCampo(Medicion.Temperatura) & "," & _
                    SetCampo(Medicion.Corriente) & "," & _
                    SetCampo(Medicion.Estado) & ")") Then

            Try
                ' obtengo la ultima fecha del punto y la actualizo
                Dim Query As OleDbCommand = Conexion.CreateCommand
                ' Puntos.Fecha holds the point's latest measurement date, read here to decide
                ' whether this insert is newer.
                Query.CommandText = "SELECT Puntos.Fecha FROM puntos WHERE Puntos.Punto=" & SetCampo(Medicion.Punto)
                Dim LastDate As DateTime = GetCampo_Date(Query.ExecuteScalar)

                ' Only a measurement newer than the stored date advances Puntos.Fecha and resets
                ' the owning machine's Diagnostico to SinDiagnosticar; inserting an older
                ' measurement leaves both untouched.
                If Medicion.Fecha > LastDate Then
                    querying("UPDATE Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina" & _
                             " SET Puntos.Fecha =" & SetCampo(Medicion.Fecha) & _
                             " , Maquinas.Diagnostico=" & SetCampo(Entity.Enu.DiagnosticoDeMaquina.SinDiagnosticar) & _
                             " WHERE Puntos.Punto=" & SetCampo(Medicion.Punto))
                End If
            Catch ex As Exception

            End Try

            ' True reflects the insert alone; a failure while updating Puntos or Maquinas is
            ' swallowed.
            Return True
        Else
            Return False
        End If

    End Function

    Public Function UpdateMedicion(ByVal Medicion As Medicion) As Boolean
        Const OK As Integer = 1
        ' Punto and Fecha identify the row and are not changed; success requires querying to
        ' return exactly 1.
        Return _
        OK = querying("UPDATE Mediciones SET Rpm=" & SetCampo(Medicion.Rpm) & "," & _
                     "Aceleracion=" & SetCampo(Medicion.Aceleracion) & "," & _
                     "Velocidad=" & SetCampo(Medicion.Velocidad) & "," & _
                     "Desplazamiento=" & SetCampo(Medicion.Desplazamiento) & "," & _
                     "Envolvente=" & SetCampo(Medicion.Envolvente) & "," & _
                     "Amplitud=" & SetCampo(Medicion.Amplitud) & "," & _
                     "Fase=" & SetCampo(Medicion.Fase) & "," & _
                     "Temperatura=" & SetCampo(Medicion.Temperatura) & "," & _
                     "Corriente=" & SetCampo(Medicion.Corriente) & "," & _
                     "Estado=" & SetCampo(Medicion.Estado) & _
                     " WHERE Punto=" & SetCampo(Medicion.Punto) & _
                     " AND Fecha=" & SetCampo(Medicion.Fecha))
    End Function

    Public Function DeleteMedicion(ByVal Medicion As Medicion) As Boolean
        ' Any positive result counts as a deletion, after which the point's stored last date is
        ' recomputed from the measurements that remain.
        If 0 < querying("DELETE * FROM Mediciones WHERE Punto=" & SetCampo(Medicion.Punto) & " AND Fecha=" & SetCampo(Medicion.Fecha)) Then


            Try
                ' actualizo la fecha del punto
                Dim Query As OleDbCommand = Conexion.CreateCommand
                ' Grouping by Punto with HAVING restricts the Max to this point, giving its newest
                ' remaining Fecha.
                Query.CommandText = "SELECT Max(Mediciones.Fecha) FROM Mediciones GROUP BY Mediciones.Punto HAVING Mediciones.Punto=" & SetCampo(Medicion.Punto)
                Dim LastDate As DateTime = GetCampo_Date(Query.ExecuteScalar)
                Query.CommandText = "UPDATE Puntos SET Fecha=" & SetCampo(LastDate) & " WHERE Puntos.Punto=" & SetCampo(Medicion.Punto)
                Query.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' True reflects the delete alone; errors while refreshing Puntos.Fecha are ignored.
            Return True
        Else
            Return False

        End If

    End Function

    Public Function DeleteMedicion(ByVal Punto As Integer, ByVal Desde As DateTime, ByVal Hasta As DateTime) As Boolean
        Const OK As Integer = 0
        ' Deletes the point's measurements with Fecha in the inclusive range Desde to Hasta.
        If OK < querying("DELETE * FROM Mediciones WHERE Punto=" & SetCampo(Punto) & " And Fecha <=" & SetCampo(Hasta) & _
                         " AND Fecha >=" & SetCampo(Desde)) Then

            Try
                ' actualizo la fecha del punto
                Dim Query As OleDbCommand = Conexion.CreateCommand
                Query.CommandText = "SELECT Max(Mediciones.Fecha) FROM Mediciones GROUP BY Mediciones.Punto HAVING Mediciones.Punto=" & SetCampo(Punto)
                Dim LastDate As DateTime = GetCampo_Date(Query.ExecuteScalar)
                Query.CommandText = "UPDATE Puntos SET Fecha=" & SetCampo(LastDate) & " WHERE Puntos.Punto=" & SetCampo(Punto)
                Query.ExecuteNonQuery()
                ' Unlike the single-measurement overload, this returns False when refreshing
                ' Puntos.Fecha fails, even though the rows were already deleted.
                Return True
            Catch ex As Exception
                Return False
            End Try


        Else
            Return False

        End If

    End Function

    Public Function DeleteMediciones(ByVal Desde As DateTime, ByVal Hasta As DateTime) As Integer

        Dim Puntos As New ArrayList
        ' Points are collected before the delete, and only those whose last date falls in the
        ' range: a point with a later last date keeps its newest measurement, and one with an
        ' earlier last date loses nothing, so neither needs its date recomputed.
        Dim QueryP As New OleDbCommand("SELECT Punto FROM Puntos WHERE Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde), Conexion)

        Dim Lector As OleDbDataReader
        Try
            Lector = QueryP.ExecuteReader
            While Lector.Read
                Puntos.Add(Lector("Punto"))
            End While
            Lector.Close()
        Catch ex As Exception
            ' If closing the reader also fails, Puntos is set to Nothing and the date refresh
            ' below is skipped; otherwise the points read before the error are still refreshed.
            Try
                Lector.Close()
            Catch
                Puntos = Nothing
            End Try
        End Try

        ' The delete runs for every point in the range regardless of whether collecting the points
        ' succeeded; its result is what the method returns.
        Dim Result As Integer = querying("DELETE * FROM Mediciones WHERE Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde))
        If Puntos Is Nothing Then Return Result


        Dim Fecha As DateTime
        ' QueryP is reused by swapping its CommandText for each point; a failure on one point is
        ' ignored and the loop moves on.
        For Each Punto As Integer In Puntos
            Try
                ' actualizo las fechas de los puntos
                QueryP.CommandText = "SELECT Max(Mediciones.Fecha) FROM Mediciones GROUP BY Mediciones.Punto HAVING Mediciones.Punto=" & Punto.ToString
                Fecha = GetCampo_Date(QueryP.ExecuteScalar)
                QueryP.CommandText = "UPDATE Puntos SET Fecha=" & SetCampo(Fecha) & " WHERE Puntos.Punto=" & Punto.ToString
                QueryP.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Next

        Return Result
    End Function

#End Region

End Class
