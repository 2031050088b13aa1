' Reads and writes rows of the Puntos table for three kinds of point (current, temperature and
' vibration) over the Conexion connection inherited from DataBase, with SetCampo formatting each
' value into the SQL text. The selects that return full Punto objects build their SQL and hand it
' to Leer_Puntos, which picks the subclass from the Tipo column and then fills the shared fields.
' The light selects go through LeerLiviano, which also counts related Analisis rows for each
' point. Inserts and updates branch on the runtime type of the point to decide which columns to
' write. Deleting a point also removes the spectrum and waveform files that were listed for it
' before the row went.
Imports System.Drawing
Imports Dalnolix.MainTraq.Entity
Public Class PuntosData
    Inherits DataBase


    Public Sub New()
        MyBase.New()
    End Sub

#Region "Select"

    'Provee una lista de puntos de acuerdo a una ruta
    Public Function GetPuntosDeRuta(ByVal Ruta As Integer) As System.Collections.IList
        ' Ordered by Secuencia, so the list follows the order in which the route visits its
        ' points.
        Return Leer_Puntos("SELECT * FROM Puntos WHERE Puntos.Ruta=" & SetCampo(Ruta) & " ORDER BY Puntos.Secuencia")
    End Function

    'Provee una lista de puntos de acuerdo a un id de maquina
    Public Function GetPuntosSinRuta(ByVal Maquina As Integer) As System.Collections.IList
        ' Only points of this machine that have no route (Ruta is NULL) are returned, in no set
        ' order because there is no ORDER BY.
        Return Leer_Puntos("SELECT * FROM Puntos WHERE Puntos.Ruta Is null AND Maquina=" & SetCampo(Maquina))
    End Function

    'Provee una lista de puntos de acuerdo a un estado
    Public Function GetPuntos(ByVal Estado As Enu.Estado) As System.Collections.IList

        ' NoDefinido is stored as NULL, so it is matched with Is null rather than by value.
        If Estado = Enu.Estado.NoDefinido Then
            Return Leer_Puntos("SELECT * FROM Puntos WHERE Puntos.Estado Is null")
        Else
            ' Every other state is compared by value, so a state stored as NULL never matches
            ' here.
            Return Leer_Puntos("SELECT * FROM Puntos WHERE Puntos.Estado=" & SetCampo(Estado))
        End If

    End Function

    'Provee una lista con todos los puntos de una maquina
    Public Function GetPuntosDeMaquina(ByVal Maquina As Integer) As System.Collections.IList
        ' Ordering by Numero and then Direccion descending keeps the rows that share a point
        ' number together, for example the directions of one vibration measuring position.
        Return Leer_Puntos("SELECT * FROM Puntos Where Puntos.Maquina=" & SetCampo(Maquina) & " ORDER BY Puntos.Numero, Puntos.Direccion DESC")
    End Function

    'Provee una lista de los Ids de puntos de una maquina
    Public Function GetIDPuntosDeMaquina(ByVal Maquina As Integer) As System.Collections.IList
        ' Returns the raw Punto column values as objects, unconverted, rather than Punto entities,
        ' and in whatever order the database gives.
        Dim cmd As New OleDb.OleDbCommand("SELECT Punto FROM Puntos Where Puntos.Maquina=" & SetCampo(Maquina), Conexion)
        Dim lector As OleDb.OleDbDataReader
        Dim list As New ArrayList
        lector = cmd.ExecuteReader
        While lector.Read
            list.Add(lector("Punto"))
        End While
        lector.Close()
        Return list
    End Function

    'Provee una lista con los Ids de todos los puntos existentes en la base de datos
    Public Function GetTodosLosPuntos() As System.Collections.IList
        Dim Lector As OleDb.OleDbDataReader
        Dim list As New ArrayList
        Try
            ' Same raw Punto values as GetIDPuntosDeMaquina, but for the whole table and with the
            ' reader closed on the error path before rethrowing.
            Dim cmd As New OleDb.OleDbCommand("SELECT Punto FROM Puntos", Conexion)
            Lector = cmd.ExecuteReader
            While Lector.Read
                list.Add(Lector("Punto"))
            End While
            Lector.Close()
            Return list
        Catch ex As Exception
            ' On error the reader is closed and the error is passed on to the caller.
            list = New ArrayList
            Try
                Lector.Close()
            Catch ex2 As Exception

            End Try
            Throw
        End Try
    End Function

    'Provee un punto
    Public Function GetPunto(ByVal Punto As Integer) As Entity.Punto
        Dim list As IList
        list = Leer_Puntos("SELECT * FROM Puntos Where Puntos.Punto=" & SetCampo(Punto))
        ' Nothing is returned when no row has this id; a failed read reaches the caller as an
        ' error from Leer_Puntos.
        If list.Count = 0 Then Return Nothing
        ' If several rows came back, only the first one is used.
        Return CType(list(0), Entity.Punto)
    End Function

    'Proporciona el ID de un punto según los parametros dados
    Public Function GetIdPunto(ByVal P As Entity.Punto, ByRef ExistePunto As Boolean) As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim i As Integer
        Try
            ' TypeName gives the simple name of the runtime class, so only these three exact class
            ' names match. For any other type cmd stays Nothing, ExecuteScalar throws, and the
            ' Catch returns -1 with ExistePunto set to False.
            Select Case TypeName(P)   'Selecciona Punto según el Tipo
                Case "PuntoDeCorriente" 'Para Punto de corriente

                    ' Current points are matched on Tipo 'I' and Direccion 'N', the same constants
                    ' that SetPunto writes for this type, so a point stored by SetPunto can be
                    ' found again here.
                    cmd = New OleDb.OleDbCommand("SELECT Punto FROM Puntos WHERE Maquina=" & SetCampo(P.Maquina) & " AND Numero =" & SetCampo(P.Numero) & " AND Tipo ='I' AND Direccion='N'", Conexion)

                Case "PuntoDeTemperatura"  'Selecciona para Punto de Temperatura

                    cmd = New OleDb.OleDbCommand("SELECT Punto FROM Puntos WHERE Maquina=" & SetCampo(P.Maquina) & " AND Numero =" & SetCampo(P.Numero) & " AND Tipo ='T' AND Direccion='N'", Conexion)

                Case "PuntoDeVibracion"  'Selecciona para Punto de Vibracion
                    Dim iVib As PuntoDeVibracion
                    iVib = CType(P, PuntoDeVibracion)
                    ' For vibration points, Tipo holds the sensor value and Direccion holds the
                    ' point's own direction, just as SetPunto stores them, so two points on the
                    ' same machine and number differ only by sensor or direction.
                    cmd = New OleDb.OleDbCommand("SELECT Punto FROM Puntos WHERE Maquina=" & SetCampo(P.Maquina) & " AND Numero =" & SetCampo(P.Numero) & " AND Tipo =" & SetCampo(P.Sensor) & " AND Direccion=" & SetCampo(iVib.Direccion), Conexion)
            End Select
            ' When no row matches, ExecuteScalar returns Nothing, which CType turns into 0. So
            ' with no match the result is 0 and ExistePunto is False, and a found id of 57 returns
            ' 57 with ExistePunto True.
            i = CType(cmd.ExecuteScalar, Integer)
            ExistePunto = IIf(i = 0, False, True)
        Catch ex As Exception
            ' Any failure, including a bad point type, is reported as -1 rather than being
            ' rethrown, so callers must check for -1 separately from 0.
            ExistePunto = False
            Return -1
        End Try

        Return i
    End Function

    'Genera un listado de puntos
    Private Function Leer_Puntos(ByVal StrComando As Object) As System.Collections.IList
        ' Turns each row of the given SELECT into a Punto subclass and returns them in reader
        ' order. The SQL must return every column read below (Tipo, the threshold columns, x, y,
        ' Fecha and the rest), so callers pass SELECT * queries.
        Dim Lector As OleDb.OleDbDataReader
        Dim list As New ArrayList
        Dim cmd As OleDb.OleDbCommand
        Dim item As Punto
        Dim iVib As PuntoDeVibracion
        Dim iTemp As PuntoDeTemperatura
        Dim iCorr As PuntoDeCorriente

        Try
            cmd = New OleDb.OleDbCommand(CType(StrComando, System.String), Conexion)
            Lector = cmd.ExecuteReader
            While Lector.Read
                ' The Tipo column decides which subclass is built. For vibration points the same
                ' column is read again below to set the sensor, because vibration rows store the
                ' sensor in Tipo.
                Select Case GetCampo_TPun(Lector("Tipo"))
                    Case Enu.TipoDePunto.Vibracion
                        iVib = New PuntoDeVibracion
                        iVib.SetSensor(GetCampo_Sensor(Lector("Tipo")))
                        iVib.Aceleracion = GetCampo_Bol(Lector("Aceleracion"))
                        iVib.AceleracionHigh = GetCampo_Single(Lector("AceleracionHigh"))
                        iVib.AceleracionHighHigh = GetCampo_Single(Lector("AceleracionHighHigh"))
                        iVib.Desplazamiento = GetCampo_Bol(Lector("Desplazamiento"))
                        iVib.DesplazamientoHigh = GetCampo_Single(Lector("DesplazamientoHigh"))
                        iVib.DesplazamientoHighHigh = GetCampo_Single(Lector("DesplazamientoHighHigh"))
                        iVib.Direccion = GetCampo_Dir(Lector("Direccion"))
                        iVib.DuracionImpacto = GetCampo_Int(Lector("DuracionImpacto"))
                        iVib.Envolvente = GetCampo_Bol(Lector("Envolvente"))
                        iVib.EnvolventeHigh = GetCampo_Single(Lector("EnvolventeHigh"))
                        iVib.EnvolventeHighHigh = GetCampo_Single(Lector("EnvolventeHighHigh"))
                        iVib.FmaxPasabanda = GetCampo_Int(Lector("FmaxPasabanda"))
                        iVib.FminPasabanda = GetCampo_Int(Lector("FminPasabanda"))
                        iVib.Rpm = GetCampo_Single(Lector("Rpm"))
                        iVib.RpmMaxima = GetCampo_Int(Lector("RpmMaxima"))
                        iVib.RpmMinima = GetCampo_Int(Lector("RpmMinima"))
                        iVib.TiempoObservacion = GetCampo_Int(Lector("TiempoObservacion"))
                        iVib.Velocidad = GetCampo_Bol(Lector("Velocidad"))
                        iVib.VelocidadHigh = GetCampo_Single(Lector("VelocidadHigh"))
                        iVib.VelocidadHighHigh = GetCampo_Single(Lector("velocidadHighHigh"))
                        ' item holds the subclass built for this row, so the shared fields below
                        ' are set on that same object.
                        item = iVib
                    Case Enu.TipoDePunto.Temperatura
                        iTemp = New PuntoDeTemperatura
                        iTemp.TemperaturaHigh = GetCampo_Single(Lector("TemperaturaHigh"))
                        iTemp.TemperaturaHighHigh = GetCampo_Single(Lector("TemperaturaHighHigh"))
                        item = iTemp
                    Case Enu.TipoDePunto.Corriente
                        iCorr = New PuntoDeCorriente
                        iCorr.CorrienteHigh = GetCampo_Single(Lector("CorrienteHigh"))
                        iCorr.CorrienteHighHigh = GetCampo_Single(Lector("CorrienteHighHigh"))
                        item = iCorr
                End Select
                ' These columns are common to all three point kinds and are filled after the
                ' subclass is chosen, whatever branch ran.
                item.Apoyo = GetCampo_Apo(Lector("Apoyo"))
                item.Eje = GetCampo_Int(Lector("Eje"))
                item.Estado = GetCampo_Est(Lector("Estado"))
                item.Lubricacion = GetCampo_Lub(Lector("Lubricacion"))
                item.Maquina = GetCampo_Int(Lector("Maquina"))
                item.Numero = GetCampo_Int(Lector("Numero"))
                item.IdPunto = GetCampo_Int(Lector("Punto"))
                item.Rodamiento = GetCampo_String(Lector("Rodamiento"))
                item.Ruta = GetCampo_Int(Lector("Ruta"))
                item.Secuencia = GetCampo_Int(Lector("Secuencia"))
                item.Ubicacion = GetCampo_Ubi(Lector("Ubicacion"))
                ' The stored x and y columns become the point's PointF coordinate;
                ' UpdateCoordenadaDePunto writes them back.
                item.Coordenada = New PointF(GetCampo_Single(Lector("x")), GetCampo_Single(Lector("y")))
                item.Nombre = GetCampo_String(Lector("Nombre"))
                item.Fecha = GetCampo_Date(Lector("Fecha"))
                ' Rows are added in reader order, so any ORDER BY in the caller's SQL is kept in
                ' the list.
                list.Add(item)
            End While
        Catch ex As Exception
            ' An error on any row closes the reader and is passed on to the caller, so a
            ' failure is not mistaken for having no matching points.
            Try
                Lector.Close()
            Catch ex2 As Exception

            End Try
            Throw

        End Try
        Try
            ' On the normal path the reader is closed only after the loop, and an error while
            ' closing is ignored so the list that was built is still returned.
            Lector.Close()
        Catch ex As Exception

        End Try

        Return list
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is typed Object even though LeerLiviano returns an
    ''' IList; it is ordered like GetPuntosDeMaquina.
    ''' </summary>
    Public Function GetPuntosLivianos(ByVal Maquina As Integer)
        Return LeerLiviano("SELECT Tipo,Estado,Maquina,Numero,Punto,Nombre,x,y,Direccion FROM Puntos Where Puntos.Maquina=" & SetCampo(Maquina) & " ORDER BY Puntos.Numero, Puntos.Direccion DESC")
    End Function

    ''' <summary>
    ''' The light version of GetPuntosDeRuta, ordered by Secuencia.
    ''' </summary>
    Public Function GetPuntosLivianosDeRuta(ByVal Ruta As Integer)
        Return LeerLiviano("SELECT Tipo,Estado,Maquina,Numero,Punto,Nombre,x,y,Direccion FROM Puntos WHERE Puntos.Ruta=" & SetCampo(Ruta) & " ORDER BY Puntos.Secuencia")
    End Function

    'Genera un listado de puntos livianos
    Private Function LeerLiviano(ByVal StrComando As Object) As System.Collections.IList
        ' Builds PuntoLiviano items from the nine columns named in the light selects, then marks
        ' which points have Analisis rows. The SQL must return exactly those columns: Tipo,
        ' Estado, Maquina, Numero, Punto, Nombre, x, y and Direccion.
        Dim Lector As OleDb.OleDbDataReader
        Dim list As New ArrayList
        Dim cmd As OleDb.OleDbCommand
        Dim item As PuntoLiviano

        Try
            cmd = New OleDb.OleDbCommand(CType(StrComando, System.String), Conexion)
            Lector = cmd.ExecuteReader
            While Lector.Read
                item = New PuntoLiviano
                item.Tipo = GetCampo_TPun(Lector("Tipo"))
                item.Estado = GetCampo_Est(Lector("Estado"))
                item.Maquina = GetCampo_Int(Lector("Maquina"))
                item.Numero = GetCampo_Int(Lector("Numero"))
                item.Punto = GetCampo_Int(Lector("Punto"))
                item.Nombre = GetCampo_String(Lector("Nombre"))
                item.Coordenada = New PointF(GetCampo_Single(Lector("x")), GetCampo_Single(Lector("y")))
                item.Direccion = GetCampo_Dir(Lector("Direccion"))
                list.Add(item)
            End While
        Catch ex As Exception
            Try
                Lector.Close()
            Catch ex2 As Exception

            End Try
            Throw
        End Try
        Try
            ' The reader is closed before the loop below because the count commands reuse the same
            ' connection, and ADO.NET allows only one open data reader per connection.
            Lector.Close()
        Catch ex As Exception

        End Try

        ' Runs one COUNT query per point. For example, 20 points mean 20 extra round trips after
        ' the main select.
        For Each i As PuntoLiviano In list
            Try


                Dim cmd2 As New OleDb.OleDbCommand("SELECT Count(Analisis.Punto)  FROM Analisis  Where Punto=" & SetCampo(i.Punto), Conexion)
                ' TieneHijos is True when the point has at least one Analisis row. A failing count
                ' is swallowed, leaving TieneHijos at whatever value the new item started with.
                i.TieneHijos = (cmd2.ExecuteScalar > 0)

            Catch ex As Exception

            End Try
        Next
        Return list
    End Function

#End Region

#Region "Insert"

    'Crea un nuevo punto
    Public Function SetPunto(ByRef Punto As Entity.Punto) As Boolean
        'Abrir Cmd
        Dim cmd As OleDb.OleDbCommand = Conexion.CreateCommand
        ' The insert and the identity read run in one transaction on the same connection, so
        ' @@IDENTITY returns the id created by this insert before Commit.
        Dim tran As OleDb.OleDbTransaction = Conexion.BeginTransaction
        cmd.Connection = Conexion
        cmd.Transaction = tran
        Try
            ' TypeName picks the column set by exact class name. Any other type leaves CommandText
            ' empty, so ExecuteNonQuery throws, the transaction is rolled back and False is
            ' returned.
            Select Case TypeName(Punto)
                Case "PuntoDeCorriente"
                    Dim iCorr As PuntoDeCorriente
                    iCorr = CType(Punto, PuntoDeCorriente)
                    ' Current points always store Direccion 'N' and Tipo 'I', the values
                    ' GetIdPunto searches for.
                    cmd.CommandText = "INSERT INTO Puntos " & _
                    "(Maquina,Numero,Direccion,Eje,Rodamiento,Lubricacion,Ubicacion,Apoyo,Tipo,Estado,CorrienteHigh,CorrienteHighHigh,Ruta,Secuencia,x,y,Nombre,Fecha)" & _
                    "values (" & _
                    SetCampo(Punto.Maquina) & "," & SetCampo(Punto.Numero) & ",'N'," & SetCampo(Punto.Eje) & "," & SetCampo(Punto.Rodamiento) & "," & _
                    SetCampo(Punto.Lubricacion) & "," & SetCampo(Punto.Ubicacion) & "," & SetCampo(Punto.Apoyo) & ",'I'," & _
                    SetCampo(Punto.Estado) & "," & SetCampo(iCorr.CorrienteHigh) & "," & SetCampo(iCorr.CorrienteHighHigh) & "," & _
                    SetCampo(Punto.Ruta) & "," & SetCampo(Punto.Secuencia) & "," & SetCampo(Punto.Coordenada.X) & "," & Me.SetCampo(Punto.Coordenada.Y) & "," & _
                    SetCampo(Punto.Nombre) & "," & SetCampo(Punto.Fecha) & ")"

                Case "PuntoDeTemperatura"
                    Dim iTemp As PuntoDeTemperatura
                    iTemp = CType(Punto, PuntoDeTemperatura)
                    ' Temperature points store Direccion 'N' and Tipo 'T'; only the two
                    ' temperature thresholds are written besides the shared columns.
                    cmd.CommandText = "INSERT INTO Puntos " & _
                    "(Maquina,Numero,Direccion,Eje,Rodamiento,Lubricacion,Ubicacion,Apoyo,Tipo,Estado,TemperaturaHigh,TemperaturaHighHigh,Ruta,Secuencia,x,y,Nombre,Fecha)" & _
                    "values (" & _
                    SetCampo(Punto.Maquina) & "," & SetCampo(Punto.Numero) & ",'N'," & SetCampo(Punto.Eje) & "," & SetCampo(Punto.Rodamiento) & "," & _
                    SetCampo(Punto.Lubricacion) & "," & SetCampo(Punto.Ubicacion) & "," & SetCampo(Punto.Apoyo) & ",'T'," & _
                    SetCampo(Punto.Estado) & "," & SetCampo(iTemp.TemperaturaHigh) & "," & SetCampo(iTemp.TemperaturaHighHigh) & "," & _
                    SetCampo(Punto.Ruta) & "," & SetCampo(Punto.Secuencia) & "," & SetCampo(Punto.Coordenada.X) & "," & Me.SetCampo(Punto.Coordenada.Y) & "," & _
                    SetCampo(Punto.Nombre) & "," & SetCampo(Punto.Fecha) & ")"

                Case "PuntoDeVibracion"
                    Dim iVib As PuntoDeVibracion
                    iVib = CType(Punto, PuntoDeVibracion)
                    ' Vibration points store the sensor in Tipo and their own direction in
                    ' Direccion, plus all the vibration settings and thresholds that Leer_Puntos
                    ' reads back.
                    cmd.CommandText = "INSERT INTO Puntos " & _
                    "(Maquina,Numero,Eje,Rodamiento,Lubricacion,Ubicacion,Apoyo,Tipo,Estado,Direccion, Aceleracion, Velocidad,Desplazamiento,Envolvente," & _
                    "Rpm,RpmMinima,RpmMaxima,FminPasabanda,FmaxPasabanda,DuracionImpacto,TiempoObservacion,AceleracionHigh,AceleracionHighHigh," & _
                    "VelocidadHigh,VelocidadHighHigh,DesplazamientoHigh,DesplazamientoHighHigh,EnvolventeHigh,EnvolventeHighHigh,Ruta,Secuencia,x,y,Nombre,Fecha)" & _
                    "values (" & _
                    SetCampo(Punto.Maquina) & "," & SetCampo(Punto.Numero) & "," & SetCampo(Punto.Eje) & "," & SetCampo(Punto.Rodamiento) & "," & _
                    SetCampo(Punto.Lubricacion) & "," & SetCampo(Punto.Ubicacion) & "," & SetCampo(Punto.Apoyo) & "," & SetCampo(Punto.Sensor) & "," & _
                    SetCampo(Punto.Estado) & "," & SetCampo(iVib.Direccion) & "," & SetCampo(iVib.Aceleracion) & "," & SetCampo(iVib.Velocidad) & "," & _
                    SetCampo(iVib.Desplazamiento) & "," & SetCampo(iVib.Envolvente) & "," & SetCampo(iVib.Rpm) & "," & SetCampo(CType(iVib.RpmMinima, Integer)) & "," & _
                    SetCampo(CType(iVib.RpmMaxima, Integer)) & "," & SetCampo(CType(iVib.FminPasabanda, Integer)) & "," & SetCampo(CType(iVib.FmaxPasabanda, Integer)) & "," & _
                    SetCampo(iVib.DuracionImpacto) & "," & SetCampo(iVib.TiempoObservacion) & "," & SetCampo(iVib.AceleracionHigh) & "," & SetCampo(iVib.AceleracionHighHigh) & "," & _
                    SetCampo(iVib.VelocidadHigh) & "," & SetCampo(iVib.VelocidadHighHigh) & "," & SetCampo(iVib.DesplazamientoHigh) & "," & SetCampo(iVib.DesplazamientoHighHigh) & "," & _
                    SetCampo(iVib.EnvolventeHigh) & "," & SetCampo(iVib.EnvolventeHighHigh) & "," & SetCampo(Punto.Ruta) & "," & SetCampo(Punto.Secuencia) & "," & _
                    SetCampo(Punto.Coordenada.X) & "," & SetCampo(Punto.Coordenada.Y) & "," & SetCampo(Punto.Nombre) & "," & SetCampo(Punto.Fecha) & ")"

            End Select
            ' Only when exactly one row went in, the new id is read as the last identity generated
            ' on this connection, on the same transaction and before Commit. It is written back into the caller's object
            ' through ByRef, so after a True result Punto.Punto holds the stored id.
            If cmd.ExecuteNonQuery = 1 Then
                cmd.CommandText = "SELECT @@IDENTITY"
                ' The new id is written into IdPunto on the object the caller passed ByRef.
                Punto.IdPunto = cmd.ExecuteScalar
                tran.Commit()
                Return True
            End If
        Catch ex As Exception
            Try
                ' Any failure rolls back the transaction; an error from Rollback itself is
                ' ignored, and the method then returns False.
                tran.Rollback()
            Catch ex2 As Exception

            End Try
        End Try
        ' False is returned when the insert failed or did not affect exactly one row.
        Return False
    End Function


#End Region

#Region "Updates"

    ''' <summary>
    ''' The shared columns, including Ruta and Secuencia, are built once in cadena. Each branch
    ''' appends its type-specific columns and the WHERE on the point id, and the result is True only
    ''' when querying returns 1.
    ''' </summary>
    Public Function UpdatePunto(ByVal Punto As Punto) As Boolean
        Dim cadena As String
        cadena = "UPDATE Puntos Set Maquina=" & SetCampo(Punto.Maquina) & ",Numero=" & SetCampo(Punto.Numero) & _
                ",Eje=" & SetCampo(Punto.Eje) & ",Rodamiento=" & SetCampo(Punto.Rodamiento) & ",Lubricacion=" & SetCampo(Punto.Lubricacion) & _
                ",Ubicacion=" & SetCampo(Punto.Ubicacion) & ",Apoyo=" & SetCampo(Punto.Apoyo) & ",Estado=" & SetCampo(Punto.Estado) & _
                ",Ruta=" & SetCampo(Punto.Ruta) & ",Secuencia=" & SetCampo(Punto.Secuencia) & ",x=" & Me.SetCampo(Punto.Coordenada.X) & ",y=" & Me.SetCampo(Punto.Coordenada.Y) & _
                ",Nombre=" & SetCampo(Punto.Nombre) & ",Fecha=" & SetCampo(Punto.Fecha)

        ' TypeOf also matches subclasses, unlike the TypeName checks in SetPunto and GetIdPunto.
        ' If the point is none of the three types, no branch returns, so the function yields the
        ' default Boolean, False.
        If TypeOf Punto Is PuntoDeCorriente Then
            Dim iCorr As PuntoDeCorriente
            iCorr = CType(Punto, PuntoDeCorriente)
            Return 1 = querying(cadena & ",CorrienteHigh=" & SetCampo(iCorr.CorrienteHigh) & ",CorrienteHighHigh=" & SetCampo(iCorr.CorrienteHighHigh) & " WHERE Puntos.Punto=" & SetCampo(iCorr.IdPunto))

        ElseIf TypeOf Punto Is PuntoDeTemperatura Then
            Dim iTemp As PuntoDeTemperatura
            iTemp = CType(Punto, PuntoDeTemperatura)
            Return 1 = querying(cadena & ",TemperaturaHigh=" & SetCampo(iTemp.TemperaturaHigh) & ",TemperaturaHighHigh=" & SetCampo(iTemp.TemperaturaHighHigh) & " WHERE Puntos.Punto=" & SetCampo(iTemp.IdPunto))

        ElseIf TypeOf Punto Is PuntoDeVibracion Then
            Dim iVib As PuntoDeVibracion
            iVib = CType(Punto, PuntoDeVibracion)
            ' The Tipo column is not updated, so a point's kind and sensor stay as inserted, while
            ' its direction can change.
            Return 1 = querying(cadena & ",Direccion=" & Me.SetCampo(iVib.Direccion) & _
                                ", Aceleracion=" & SetCampo(iVib.Aceleracion) & ", Velocidad=" & SetCampo(iVib.Velocidad) & ",Desplazamiento=" & SetCampo(iVib.Desplazamiento) & _
                                ",Envolvente=" & SetCampo(iVib.Envolvente) & ",Rpm=" & SetCampo(iVib.Rpm) & ",RpmMinima=" & SetCampo(CType(iVib.RpmMinima, Integer)) & _
                                ",RpmMaxima=" & SetCampo(CType(iVib.RpmMaxima, Integer)) & ",FminPasabanda=" & SetCampo(CType(iVib.FminPasabanda, Integer)) & ",FmaxPasabanda=" & SetCampo(CType(iVib.FmaxPasabanda, Integer)) & _
                                ",DuracionImpacto=" & SetCampo(iVib.DuracionImpacto) & ",TiempoObservacion=" & SetCampo(iVib.TiempoObservacion) & ",AceleracionHigh=" & SetCampo(iVib.AceleracionHigh) & _
                                ",AceleracionHighHigh=" & SetCampo(iVib.AceleracionHighHigh) & ",VelocidadHigh=" & SetCampo(iVib.VelocidadHigh) & ",VelocidadHighHigh=" & SetCampo(iVib.VelocidadHighHigh) & _
                                ",DesplazamientoHigh=" & SetCampo(iVib.DesplazamientoHigh) & ",DesplazamientoHighHigh=" & SetCampo(iVib.DesplazamientoHighHigh) & ",EnvolventeHigh=" & SetCampo(iVib.EnvolventeHigh) & _
                                ",EnvolventeHighHigh=" & SetCampo(iVib.EnvolventeHighHigh) & " WHERE Puntos.Punto=" & Me.SetCampo(iVib.IdPunto))
        End If
    End Function

    ''' <summary>
    ''' Same as UpdatePunto but without Ruta and Secuencia, so an imported point keeps the route and
    ''' sequence it already has in the database.
    ''' </summary>
    Public Function UpdatePuntoImportados(ByVal Punto As Punto) As Boolean
        Dim cadena As String
        cadena = "UPDATE Puntos Set Maquina=" & SetCampo(Punto.Maquina) & ",Numero=" & SetCampo(Punto.Numero) & _
                ",Eje=" & SetCampo(Punto.Eje) & ",Rodamiento=" & SetCampo(Punto.Rodamiento) & ",Lubricacion=" & SetCampo(Punto.Lubricacion) & _
                ",Ubicacion=" & SetCampo(Punto.Ubicacion) & ",Apoyo=" & SetCampo(Punto.Apoyo) & ",Estado=" & SetCampo(Punto.Estado) & _
                ",x=" & SetCampo(Punto.Coordenada.X) & ",y=" & SetCampo(Punto.Coordenada.Y) & _
                ",Nombre=" & SetCampo(Punto.Nombre) & ",Fecha=" & SetCampo(Punto.Fecha)

        If TypeOf Punto Is PuntoDeCorriente Then
            Dim iCorr As PuntoDeCorriente
            iCorr = CType(Punto, PuntoDeCorriente)
            Return 1 = querying(cadena & ",CorrienteHigh=" & SetCampo(iCorr.CorrienteHigh) & ",CorrienteHighHigh=" & SetCampo(iCorr.CorrienteHighHigh) & " WHERE Puntos.Punto=" & SetCampo(iCorr.IdPunto))

        ElseIf TypeOf Punto Is PuntoDeTemperatura Then
            Dim iTemp As PuntoDeTemperatura
            iTemp = CType(Punto, PuntoDeTemperatura)
            Return 1 = querying(cadena & ",TemperaturaHigh=" & SetCampo(iTemp.TemperaturaHigh) & ",TemperaturaHighHigh=" & SetCampo(iTemp.TemperaturaHighHigh) & " WHERE Puntos.Punto=" & SetCampo(iTemp.IdPunto))

        ElseIf TypeOf Punto Is PuntoDeVibracion Then
            Dim iVib As PuntoDeVibracion
            iVib = CType(Punto, PuntoDeVibracion)
            Return 1 = querying(cadena & ",Direccion=" & Me.SetCampo(iVib.Direccion) & _
                                ", Aceleracion=" & SetCampo(iVib.Aceleracion) & ", Velocidad=" & SetCampo(iVib.Velocidad) & ",Desplazamiento=" & SetCampo(iVib.Desplazamiento) & _
                                ",Envolvente=" & SetCampo(iVib.Envolvente) & ",Rpm=" & SetCampo(iVib.Rpm) & ",RpmMinima=" & SetCampo(CType(iVib.RpmMinima, Integer)) & _
                                ",RpmMaxima=" & SetCampo(CType(iVib.RpmMaxima, Integer)) & ",FminPasabanda=" & SetCampo(CType(iVib.FminPasabanda, Integer)) & ",FmaxPasabanda=" & SetCampo(CType(iVib.FmaxPasabanda, Integer)) & _
                                ",DuracionImpacto=" & SetCampo(iVib.DuracionImpacto) & ",TiempoObservacion=" & SetCampo(iVib.TiempoObservacion) & ",AceleracionHigh=" & SetCampo(iVib.AceleracionHigh) & _
                                ",AceleracionHighHigh=" & SetCampo(iVib.AceleracionHighHigh) & ",VelocidadHigh=" & SetCampo(iVib.VelocidadHigh) & ",VelocidadHighHigh=" & SetCampo(iVib.VelocidadHighHigh) & _
                                ",DesplazamientoHigh=" & SetCampo(iVib.DesplazamientoHigh) & ",DesplazamientoHighHigh=" & SetCampo(iVib.DesplazamientoHighHigh) & ",EnvolventeHigh=" & SetCampo(iVib.EnvolventeHigh) & _
                                ",EnvolventeHighHigh=" & SetCampo(iVib.EnvolventeHighHigh) & " WHERE Puntos.Punto=" & Me.SetCampo(iVib.IdPunto))
        End If
    End Function

    'Actualizar Estado de punto
    Public Function UpdatePunto(ByVal Punto As Integer, ByVal Estado As Enu.Estado) As Boolean
        ' Changes only the state of the point with this id; the result is True when querying
        ' returns 1.
        Return 1 = querying("UPDATE Puntos SET Puntos.Estado =" & Me.SetCampo(Estado) & " WHERE Puntos.Punto=" & Me.SetCampo(Punto))
    End Function

    'Actualiza la Ruta de un punto
    Public Function UpdateRutaDePunto(ByVal Punto As Integer, ByVal Ruta As Integer, ByVal Secuencia As Integer) As Boolean
        ' Route and sequence are set together, so a point moved to another route also gets its
        ' position in that route.
        Return 1 = querying("UPDATE Puntos SET Puntos.Ruta =" & SetCampo(Ruta) & ",Puntos.Secuencia =" & SetCampo(Secuencia) & " WHERE Puntos.Punto=" & SetCampo(Punto))
    End Function

    'Actualiza la coordenada de un punto
    Public Function UpdateCoordenadaDePunto(ByVal Punto As Integer, ByVal Coordenada As PointF) As Boolean
        ' Only the stored coordinate changes; the column names X and Y refer to the x and y
        ' columns that Leer_Puntos reads.
        Return 1 = querying("UPDATE Puntos SET Puntos.X=" & SetCampo(Coordenada.X) & ",Puntos.Y=" & SetCampo(Coordenada.Y) & " WHERE Puntos.Punto=" & SetCampo(Punto))
    End Function

    'Actualiza el Nombre de un punto
    Public Function UpdateNombreDePunto(ByVal Punto As Integer, ByVal Nombre As String) As Boolean
        Return 1 = querying("UPDATE Puntos SET Puntos.Nombre=" & SetCampo(Nombre) & " WHERE Puntos.Punto=" & SetCampo(Punto))
    End Function

    'Actualiza Rpm de punto a traves de Tarot
    Public Function UpdateRpmDePunto(ByVal Punto As Integer, ByVal Rpm As Single) As Boolean
        ' Changes only the Rpm column, which Leer_Puntos uses only for vibration points.
        Return 1 = querying("UPDATE Puntos SET Puntos.Rpm=" & SetCampo(Rpm) & " WHERE Puntos.Punto=" & SetCampo(Punto))
    End Function

#End Region

#Region "Delete"

    ''' <summary>
    ''' The spectra and waveforms of the point are listed before the DELETE runs. Their files are
    ''' removed only when at least one Puntos row was deleted, and False is returned with no files
    ''' touched otherwise.
    ''' </summary>
    Public Function DeletePunto(ByVal Punto As Integer) As Boolean
        'Variables
        Dim dEsp As New EspectrosData
        Dim dFdo As New FormaDeOndasData
        Dim list As ArrayList = dEsp.GetEspectrosDePunto(Punto)
        Dim list2 As ArrayList = dFdo.GetFormasDeOndaDePunto(Punto)

        If 0 < querying("DELETE * FROM puntos WHERE Puntos.Punto=" & SetCampo(Punto)) Then
            'Borrar archivos
            For Each Esp As Espectro In list
                ' Files are removed one by one through SerializacionArchivos. An exception here
                ' leaves the row already deleted and the remaining files in place.
                SerializacionArchivos.DelEspFile(Esp)
            Next
            For Each Fdo As FormaDeOnda In list2
                SerializacionArchivos.DelFdoFile(Fdo)
            Next
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
