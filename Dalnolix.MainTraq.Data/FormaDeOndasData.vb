' Reads, writes and deletes waveform records in the FormasDeOnda table, where each record is keyed
' by Punto, Fecha and Variable. The sample arrays live outside the table and are reached through
' SerializacionArchivos, using the same record. Every list query funnels through Leer_FDO, which
' maps the six header columns into FormaDeOnda objects. GetFormaDeOndaMemo joins the sample file
' with the row's comment and layout. SetFormaDeOnda with samples inserts the row before writing
' the file, and removes the row again if the file write fails. ChequearExistenciaMemoDeFdOs
' deletes rows whose sample file can no longer be read, raising progress events as it goes.
Imports System.Windows.Forms
Imports System.Collections
Imports Dalnolix.MainTraq.Entity
Imports System.Data.OleDb
Imports System.Math
Public Class FormaDeOndasData
    Inherits DataBase

    Public Sub New()
        MyBase.New()
    End Sub


#Region "Obtener FDO"
    Public Function GetFormasDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Desde As DateTime, ByVal Hasta As DateTime) As IList
        ' Both date bounds are inclusive, so a record stamped exactly at Desde or Hasta is
        ' returned.
        Return Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda " & _
                        "WHERE(Punto =" & SetCampo(Punto) & " And Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & "AND Variable=" & SetCampo(Variable) & ")")
    End Function
    Public Function GetFormasDeOnda(ByVal Punto As Integer, ByVal Desde As DateTime, ByVal Hasta As DateTime) As IList
        Return Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda " & _
                        "WHERE(Punto =" & SetCampo(Punto) & " And Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & ")")
    End Function
    ''' <summary>
    ''' Narrows the previous overload by an inclusive Rpm band, so a record at exactly RpmMin or
    ''' RpmMax is included.
    ''' </summary>
    Public Function GetFormasDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal RpmMin As Integer, ByVal RpmMax As Integer, ByVal Desde As DateTime, ByVal Hasta As DateTime) As IList
        Return Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda " & _
                        "WHERE(Punto =" & SetCampo(Punto) & " AND Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & " AND Variable=" & SetCampo(Variable) & _
                        " AND Rpm <=" & SetCampo(RpmMax) & " AND Rpm >=" & SetCampo(RpmMin) & ")")
    End Function
    Public Function GetLastFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As FormaDeOnda
        Dim lista As IList

        ' The subquery finds the latest Fecha for this point and variable. The outer filter
        ' repeats Punto and Variable so that only that series matches the date.
        lista = Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda " & _
                        "WHERE (Fecha=(SELECT Max (Fecha) From FormasDeOnda WHERE Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & ")" & _
                        " AND Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & ")")


        ' Nothing means the series has no records. If several rows share the maximum date, the
        ' first one read is returned.
        If lista.Count = 0 Then Return Nothing
        Return CType(lista(0), FormaDeOnda)

    End Function

    Public Function GetFirstFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable) As FormaDeOnda
        Dim lista As IList

        ' Same shape as GetLastFormaDeOnda, but with Min, so it yields the earliest record of the
        ' series.
        lista = Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda " & _
                        "WHERE (Fecha=(SELECT Min (Fecha) From FormasDeOnda WHERE Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & ")" & _
                        " AND Punto=" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & ")")


        If lista.Count = 0 Then Return Nothing
        Return CType(lista(0), FormaDeOnda)

    End Function
    ''' <summary>
    ''' Returns Nothing if the sample file cannot be read or any step throws. A missing table row
    ''' only leaves Comentarios and Layout unset.
    ''' </summary>
    Public Function GetFormaDeOndaMemo(ByVal FDO As FormaDeOnda, ByVal Tipo As Type) As FormaDeOndaMemo
        Dim Readeer As OleDbDataReader
        Dim FDOMemo As New FormaDeOndaMemo
        Try
            Dim cmdSelect As New OleDbCommand("SELECT Comentarios,Layout FROM FormasDeOnda WHERE(Punto =" & SetCampo(FDO.Punto) & " And Fecha =" & SetCampo(FDO.Fecha) & " AND Variable =" & SetCampo(FDO.Variable) & ")", Conexion)

            Readeer = cmdSelect.ExecuteReader

            ' The samples come from the file store, not from the database; the reader only
            ' supplies the two text columns.
            FDOMemo.Muestras = SerializacionArchivos.GetFile(FDO)
            If FDOMemo.Muestras Is Nothing Then Readeer.Close() : Return Nothing

            FDOMemo.Comentarios = Nothing
            If Readeer.Read Then
                If Readeer("Comentarios") IsNot DBNull.Value Then FDOMemo.Comentarios = CType(Readeer("Comentarios"), String)
                ' Layout is stored as serialized text and rebuilt as an object of the
                ' caller-supplied Tipo.
                If Readeer("Layout") IsNot DBNull.Value Then FDOMemo.Layout = SerializacionTexto.DesSerializar(CType(Readeer("Layout"), String), Tipo)
            End If

        Catch
            FDOMemo = Nothing
        End Try
        If Readeer IsNot Nothing Then Readeer.Close()
        Return FDOMemo
    End Function

    ''' <summary>
    ''' Cantidad 0 means no limit. Otherwise TOP picks the Cantidad records nearest after Fecha.
    ''' </summary>
    Public Function GetNextFormasDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As DateTime, Optional ByVal Cantidad As Integer = 0) As IList
        Dim l As New ArrayList
        Dim x As Integer
        Dim lst As IList

        If Cantidad = 0 Then
            lst = Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda WHERE(Punto =" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & _
                           " AND Fecha >" & SetCampo(Fecha) & " ) ORDER BY Fecha")
        Else
            lst = Leer_FDO("SELECT TOP " & SetCampo(Cantidad) & "  Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda WHERE(Punto =" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & _
                           " AND Fecha >" & SetCampo(Fecha) & " ) ORDER BY Fecha")
        End If

        ' The query runs ascending so TOP takes the nearest records; reversing gives newest-first
        ' order, like GetPreviusFormasDeOnda. For example, dates 2, 3, 4 after Fecha 1 come back
        ' as 4, 3, 2.
        For x = lst.Count - 1 To 0 Step -1
            l.Add(lst(x))
        Next

        Return l
    End Function
    ''' <summary>
    ''' Fecha itself is excluded. With Cantidad above 0, the descending sort lets TOP keep the
    ''' Cantidad records closest before Fecha.
    ''' </summary>
    Public Function GetPreviusFormasDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As DateTime, Optional ByVal Cantidad As Integer = 0) As IList
        If Cantidad = 0 Then
            Return Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda WHERE(Punto =" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & _
                            " AND Fecha <" & SetCampo(Fecha) & ") ORDER BY Fecha DESC")
        Else
            Return Leer_FDO("SELECT TOP " & SetCampo(Cantidad) & "  Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda WHERE(Punto =" & SetCampo(Punto) & " AND Variable=" & SetCampo(Variable) & _
                            " AND Fecha <" & SetCampo(Fecha) & ") ORDER BY Fecha DESC")
        End If
    End Function
#End Region

    Public Function ExistsFormaDeOnda(ByVal Punto As Integer, ByVal Variable As Enu.Variable, ByVal Fecha As DateTime) As Boolean
        Try
            Dim cmd As New OleDbCommand("SELECT COUNT(Punto) FROM FormasDeOnda WHERE(Punto =" & SetCampo(Punto) & " AND Fecha =" & _
                                        SetCampo(Fecha) & " AND Variable=" & SetCampo(Variable) & ")", Conexion)
            ' True only when exactly one row matches the key. Zero matches, any other count, or a
            ' failed query all give False.
            If cmd.ExecuteScalar = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetCantidadDeFormasDeOnda(ByVal Punto As Integer, ByVal Desde As DateTime, ByVal Hasta As DateTime) As Integer

        Try
            Dim cmd As New OleDbCommand("SELECT Count(Punto) FROM FormasDeOnda WHERE Fecha<=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde) & " AND Punto=" & SetCampo(Punto), Conexion)
            ' Any database error yields 0, so the caller cannot tell a failure apart from an empty
            ' range.
            Return CInt(cmd.ExecuteScalar)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Friend Function GetFormasDeOndaDePunto(ByVal Punto As Integer) As IList
        Return Leer_FDO("SELECT Punto, Fecha, Variable, CantidadMuestras, FrecuenciaMuestreo,Rpm FROM FormasDeOnda WHERE Punto =" & SetCampo(Punto))
    End Function
    Friend Function GetFormasDeOndaDeCarpeta(ByVal Carpeta As Integer) As IList
        ' Walks Carpetas, then Maquinas, then Puntos, then FormasDeOnda, to gather every waveform
        ' under one folder.
        Return Leer_FDO("SELECT FormasDeOnda.Punto, FormasDeOnda.Fecha, FormasDeOnda.Variable, FormasDeOnda.CantidadMuestras, FormasDeOnda.FrecuenciaMuestreo,FormasDeOnda.Rpm FROM ((Carpetas INNER JOIN Maquinas ON Carpetas.Carpeta = Maquinas.Carpeta) INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina) INNER JOIN FormasDeOnda ON Puntos.Punto = FormasDeOnda.Punto WHERE Carpetas.Carpeta=" & SetCampo(Carpeta))
    End Function
    Friend Function GetFormasDeOndaDeMaquina(ByVal maquina As Integer) As IList
        Return Leer_FDO("SELECT FormasDeOnda.Punto, FormasDeOnda.Fecha, FormasDeOnda.Variable, FormasDeOnda.CantidadMuestras, FormasDeOnda.FrecuenciaMuestreo,FormasDeOnda.Rpm FROM (Maquinas INNER JOIN Puntos ON Maquinas.Maquina = Puntos.Maquina) INNER JOIN FormasDeOnda ON Puntos.Punto = FormasDeOnda.Punto WHERE Maquinas.Maquina=" & maquina.ToString)
    End Function

    ''' <summary>
    ''' Shared mapper for every query in this class. The SQL must return all six columns read below,
    ''' or the lookup throws. An exception discards any rows already read and returns an empty list,
    ''' never Nothing.
    ''' </summary>
    Private Function Leer_FDO(ByVal StrComando As String) As IList
        Dim readeer As OleDbDataReader
        Dim Lista As New ArrayList
        Try
            Dim cmdSelect As New OleDbCommand(StrComando, Conexion)
            readeer = cmdSelect.ExecuteReader

            Do While readeer.Read
                Dim FDO As New FormaDeOnda
                FDO.CantidadMuestras = GetCampo_Int(readeer("CantidadMuestras"))
                FDO.Fecha = GetCampo_Date(readeer("Fecha"))
                FDO.FrecuenciaMuestreo = GetCampo_Int(readeer("FrecuenciaMuestreo"))
                FDO.Punto = GetCampo_Int(readeer("Punto"))
                FDO.Rpm = GetCampo_Single(readeer("Rpm"))
                FDO.Variable = GetCampo_Var(readeer("Variable"))
                Lista.Add(FDO)
            Loop

        Catch ex As Exception
            Lista = New ArrayList
        End Try
        If readeer IsNot Nothing Then readeer.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Returns True only when both the row insert and the sample file write succeed.
    ''' </summary>
    Public Function SetFormaDeOnda(ByVal FDO As FormaDeOnda, ByVal Muestras() As Single) As Boolean

        If 1 = querying("INSERT INTO FormasDeOnda (Punto,Fecha,Variable,FrecuenciaMuestreo,CantidadMuestras,Rpm) VALUES (" & _
                             SetCampo(FDO.Punto) & "," & SetCampo(FDO.Fecha) & "," & SetCampo(FDO.Variable) & "," & _
                             SetCampo(FDO.FrecuenciaMuestreo) & "," & SetCampo(FDO.CantidadMuestras) & "," & SetCampo(FDO.Rpm) & ")") Then

            ' If the file cannot be written, the row just inserted is deleted, so no header stays
            ' without its samples.
            If SerializacionArchivos.SetFile(FDO, Muestras) Then Return True
            querying("DELETE * FROM FormasDeOnda WHERE(FormasDeOnda.Punto =" & SetCampo(FDO.Punto) & " AND FormasDeOnda.Fecha = " & _
                     SetCampo(FDO.Fecha) & " And FormasDeOnda.Variable =" & SetCampo(FDO.Variable) & ")")

        End If

        Return False
    End Function


    ''' <summary>
    ''' Updates exactly one row found by the composite key; False if no row, or more than one, was
    ''' affected.
    ''' </summary>
    Public Function SetFormaDeOnda(ByVal FDO As FormaDeOnda, ByVal Comentarios As String) As Boolean

        Return 1 = querying("UPDATE FormasDeOnda Set Comentarios=" & SetCampo(Comentarios) & _
                 " WHERE(FormasDeOnda.Punto =" & SetCampo(FDO.Punto) & "  AND FormasDeOnda.Fecha = " & _
                 SetCampo(FDO.Fecha) & " AND FormasDeOnda.Variable =" & SetCampo(FDO.Variable) & ")")

    End Function
    Public Function SetFormaDeOnda(ByVal FDO As FormaDeOnda, ByVal Layout As Object) As Boolean
        ' Serializar gives the text already between quotes, or null; the text inside goes
        ' through SetCampo so that its own quotes are doubled.
        Dim Texto As String = SerializacionTexto.Serializar(Layout)
        If Texto <> "null" Then Texto = SetCampo(Texto.Substring(1, Texto.Length - 2))
        Return 1 = querying("UPDATE FormasDeOnda Set Layout=" & Texto & _
                 " WHERE(FormasDeOnda.Punto =" & SetCampo(FDO.Punto) & "  AND FormasDeOnda.Fecha = " & _
                 SetCampo(FDO.Fecha) & " AND FormasDeOnda.Variable =" & SetCampo(FDO.Variable) & ")")

    End Function


    Public Function SetFormaDeOnda(ByVal FDO As FormaDeOnda, ByVal Rpm As Single) As Boolean

        Return 1 = querying("UPDATE FormasDeOnda Set Rpm=" & SetCampo(Rpm) & _
                 " WHERE(FormasDeOnda.Punto =" & SetCampo(FDO.Punto) & "  AND FormasDeOnda.Fecha = " & _
                 SetCampo(FDO.Fecha) & " AND FormasDeOnda.Variable =" & SetCampo(FDO.Variable) & ")")

    End Function

    ''' <summary>
    ''' AndAlso means the sample file is deleted only after exactly one row was removed.
    ''' </summary>
    Public Function DeleteFormaDeOnda(ByVal FDO As FormaDeOnda) As Boolean
        Return 1 = querying("DELETE * FROM FormasDeOnda WHERE(FormasDeOnda.Punto =" & SetCampo(FDO.Punto) & "  AND FormasDeOnda.Fecha = " & _
                     SetCampo(FDO.Fecha) & " AND FormasDeOnda.Variable =" & SetCampo(FDO.Variable) & ")") AndAlso SerializacionArchivos.DelFdoFile(FDO)


    End Function
    ''' <summary>
    ''' Returns the number of rows querying reports as deleted within the inclusive date range.
    ''' </summary>
    Public Function DeleteFormasDeOnda(ByVal Desde As DateTime, ByVal Hasta As DateTime) As Integer
        Return querying("DELETE * FROM FormasDeOnda WHERE Fecha <=" & SetCampo(Hasta) & " AND Fecha >=" & SetCampo(Desde))
    End Function


    Friend Event ChequeandoFdo(ByVal Porcentaje As Single)
    Friend Event BorrandoFdo(ByVal Porcentaje As Single)
    ''' <summary>
    ''' Two passes: the first collects every record whose sample file cannot be read, the second
    ''' deletes those rows. Any exception ends the run silently.
    ''' </summary>
    Friend Sub ChequearExistenciaMemoDeFdOs()
        Dim arr As ArrayList
        Dim Salida As Integer

        Try
            Dim l As New ArrayList

            arr = Leer_FDO("SELECT * FROM FormasDeOnda")


            Salida = 0
            For Each fdo As FormaDeOnda In arr
                ' The percentage is taken before each item, so it runs from 0 to just under 100.
                ' For example, four records give 0, 25, 50 and 75. An empty table skips the loop,
                ' so there is no division by zero.
                RaiseEvent ChequeandoFdo(CSng(100 * Salida / arr.Count))
                If SerializacionArchivos.GetFile(fdo) Is Nothing Then l.Add(fdo)
                Salida += 1
            Next

            Salida = 0

            For Each Fdo As FormaDeOnda In l
                ' Same progress scheme as the checking pass, over the records to delete only.
                RaiseEvent BorrandoFdo(CSng(100 * Salida / l.Count))
                querying("DELETE * FROM FormasDeOnda WHERE(FormasDeOnda.Punto =" & SetCampo(Fdo.Punto) & "  AND FormasDeOnda.Fecha = " & _
                          SetCampo(Fdo.Fecha) & " AND FormasDeOnda.Variable =" & SetCampo(Fdo.Variable) & ")")
                Salida += 1
            Next


        Catch ex As Exception

        End Try

    End Sub

End Class
