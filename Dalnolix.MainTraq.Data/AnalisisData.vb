' Reads and writes rows of the Analisis table over the inherited OleDb connection, converting each
' row to an Analisis entity and back. The three list queries hand their SQL to Leer_Analisis,
' which does all row-to-entity mapping. Inserts, updates and deletes go through querying and judge
' success from its return value. A row is identified by Punto, Variable and Tipo together. Read
' failures surface as an empty list, 0 or False instead of exceptions.
Imports System.Data.OleDb
Imports Dalnolix.MainTraq.Entity
Public Class AnalisisData
    Inherits DataBase
    Function GetAnalisisDeMaquina(ByVal Maquina As Integer) As IList
        Return Leer_Analisis(" SELECT Analisis.* FROM Puntos INNER JOIN Analisis ON Puntos.Punto = Analisis.Punto WHERE Puntos.Maquina=" & Maquina.ToString)
    End Function
    Function GetAnalisisDePunto(ByVal Punto As Integer) As IList
        Return Leer_Analisis("SELECT * FROM Analisis WHERE Analisis.Punto=" & Punto.ToString)
    End Function
    ''' <summary>
    ''' ExecuteScalar's Object result is converted implicitly to Integer; any failure returns 0, the
    ''' same as a point with no analyses.
    ''' </summary>
    Function GetCantidadDeAnalisis(ByVal Punto As Integer) As Integer
        Try
            Dim comm As New OleDb.OleDbCommand("SELECT Count(Punto) FROM Analisis WHERE Analisis.Punto=" & Punto.ToString, Conexion)
            Return comm.ExecuteScalar
        Catch : Return 0
        End Try
    End Function
    Function ExisteAnalisis(ByVal Punto As Integer, ByVal Tipo As Enu.TipoDeAnalisis, ByVal variable As Enu.Variable) As Boolean
        Try
            Dim comm As New OleDb.OleDbCommand("SELECT Count(Punto) FROM Analisis WHERE Punto=" & SetCampo(Punto) & " AND Tipo =" & SetCampo(Tipo) & " AND Variable=" & SetCampo(variable), Conexion)
            ' True only when exactly one row matches, so a count of 0, a count of 2 or more, and
            ' any error all give False.
            Return 1 = comm.ExecuteScalar
        Catch : Return False
        End Try
    End Function
    Function GetAnalisisDeRuta(ByVal Ruta As Integer) As IList
        ' Routes reach analyses through Puntos.Ruta; DISTINCT drops identical rows the nested join
        ' may repeat.
        Return Leer_Analisis("SELECT DISTINCT Analisis.* FROM Rutas INNER JOIN (Puntos INNER JOIN Analisis ON Puntos.Punto = Analisis.Punto) ON Rutas.Ruta = Puntos.Ruta WHERE Rutas.Ruta=" & Ruta.ToString)
    End Function
    ''' <summary>
    ''' Runs the given SELECT and maps each row to a new Analisis. If anything throws part-way, the
    ''' rows already read are discarded and an empty list is returned, so callers cannot tell an
    ''' error from no data.
    ''' </summary>
    Private Function Leer_Analisis(ByVal StrComando As String) As IList
        Dim Lector As OleDbDataReader
        Dim lista As New ArrayList
        Try
            Dim comm As New OleDbCommand(StrComando, Conexion)
            Lector = comm.ExecuteReader
            Do While Lector.Read
                Dim Dato As New Analisis
                Dato = New Analisis
                Dato.Variable = GetCampo_Var(Lector("Variable"))
                Dato.Tipo = GetCampo_TAna(Lector("Tipo"))
                Dato.Referencia = GetCampo_Date(Lector("Referencia"))
                Dato.Punto = GetCampo_Int(Lector("Punto"))
                Dato.Promedios = GetCampo_Int(Lector("Promedios"))
                Dato.Cantidad = GetCampo_Int(Lector("Cantidad"))
                ' Mascara is read back as a Single array through DesSerializar, while SetAnalisis
                ' and UpdateAnalisis write it with Serializar.
                Dato.Mascara = SerializacionTexto.DesSerializar(Lector("Mascara"), GetType(Single()))
                Dato.FrecuenciaMuestreo = GetCampo_Int(Lector("FrecuenciaMuestreo"))
                Dato.FrecuenciaMinima = GetCampo_Int(Lector("FrecuenciaMinima"))
                Dato.FrecuenciaMaxima = GetCampo_Int(Lector("FrecuenciaMaxima"))
                Dato.Estado = GetCampo_Est(Lector("Estado"))
                Dato.CambioPeligro = GetCampo_Int(Lector("cambioPeligro"))
                Dato.CambioAlarma = GetCampo_Int(Lector("CambioAlarma"))
                Dato.Bandas = GetCampo_Int(Lector("Bandas"))
                lista.Add(Dato)
            Loop
        Catch
            lista = New ArrayList
        End Try
        ' Lector is still Nothing if the command failed before ExecuteReader returned, so there is
        ' no reader to close.
        If Lector IsNot Nothing Then Lector.Close()
        Return lista
    End Function
    Function SetAnalisis(ByVal Analisis As Analisis) As Boolean
        ' With no column list, the values must follow the table's column order. Mascara is
        ' inserted as Serializar's output, not through SetCampo. Success means querying returned
        ' exactly 1.
        Return 1 = querying("INSERT INTO Analisis values (" & SetCampo(Analisis.Punto) & "," & _
                     SetCampo(Analisis.Variable) & "," & SetCampo(Analisis.Tipo) & "," & _
                     SetCampo(Analisis.Estado) & "," & SetCampo(Analisis.Cantidad) & "," & _
                     SetCampo(Analisis.FrecuenciaMinima) & "," & SetCampo(Analisis.FrecuenciaMaxima) & "," & _
                     SetCampo(Analisis.Promedios) & "," & SetCampo(Analisis.FrecuenciaMuestreo) & "," & _
                     SetCampo(Analisis.Bandas) & "," & SerializacionTexto.Serializar(Analisis.Mascara) & "," & _
                     SetCampo(Analisis.Referencia) & "," & _
                     SetCampo(Analisis.CambioAlarma) & "," & SetCampo(Analisis.CambioPeligro) & ")")
    End Function
    ''' <summary>
    ''' Overwrites every non-key field of the row matched by Punto, Variable and Tipo; the key
    ''' fields themselves are never changed.
    ''' </summary>
    Function UpdateAnalisis(ByVal Analisis As Analisis) As Boolean
        Return 1 = querying("UPDATE Analisis SET Estado=" & SetCampo(Analisis.Estado) & "," & _
                    "Cantidad=" & SetCampo(Analisis.Cantidad) & "," & _
                    "FrecuenciaMinima=" & SetCampo(Analisis.FrecuenciaMinima) & "," & _
                    "FrecuenciaMaxima=" & SetCampo(Analisis.FrecuenciaMaxima) & "," & _
                    "Promedios=" & SetCampo(Analisis.Promedios) & "," & _
                    "FrecuenciaMuestreo=" & SetCampo(Analisis.FrecuenciaMuestreo) & "," & _
                    "Bandas=" & SetCampo(Analisis.Bandas) & "," & _
                    "Mascara=" & SerializacionTexto.Serializar(Analisis.Mascara) & "," & _
                    "Referencia=" & SetCampo(Analisis.Referencia) & "," & _
                    "CambioAlarma=" & SetCampo(Analisis.CambioAlarma) & "," & _
                    "CambioPeligro=" & SetCampo(Analisis.CambioPeligro) & " WHERE(Analisis.Punto =" & SetCampo(Analisis.Punto) & _
                    "  AND Analisis.Variable =" & SetCampo(Analisis.Variable) & _
                    " AND Analisis.Tipo=" & SetCampo(Analisis.Tipo) & ")")
    End Function
    ''' <summary>
    ''' Changes only Estado, taking the new value from the parameter rather than from the entity.
    ''' </summary>
    Function UpdateAnalisis(ByVal Analisis As Analisis, ByVal Estado As Enu.Estado) As Boolean
        Return 1 = querying("UPDATE Analisis SET Analisis.Estado =" & SetCampo(Estado) & " WHERE(Analisis.Punto =" & SetCampo(Analisis.Punto) & _
                    " AND Analisis.Variable =" & SetCampo(Analisis.Variable) & _
                    " AND Analisis.Tipo=" & SetCampo(Analisis.Tipo) & ")")
    End Function
    Function DeleteAnalisis(ByVal Analisis As Analisis) As Boolean
        ' Builds the key by hand: Punto and Variable are plain numbers, and Tipo is the quoted
        ' first character of the enum member's name, because CChar keeps only the first character
        ' of ToString. Returns True when querying returns more than zero.
        Return 0 < querying("DELETE * FROM Analisis WHERE(Analisis.Punto =" & Analisis.Punto.ToString & _
                    "  And Analisis.Variable =" & CInt(Analisis.Variable) & " AND Analisis.Tipo='" & CChar(Analisis.Tipo.ToString) & "')")
    End Function
End Class
