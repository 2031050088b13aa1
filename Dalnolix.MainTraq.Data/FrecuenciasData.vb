' Reads and maintains the Frecuencias rows that belong to a machine. Each row is mapped by
' Leer_Frecuencias into a Frecuencia entity. A row is identified either by its numeric Frecuencia
' key or by the pair Maquina and Nombre. SetFrecuencia inserts inside a transaction, then reads
' back the generated key and stores it on the caller's object.
Imports Dalnolix.MainTraq.Entity
Imports System.Data.OleDb
Imports System.Math
Public Class FrecuenciasData
    Inherits DataBase

    Public Sub New()
        MyBase.New()
    End Sub


    Public Function GetFrecuencias(ByVal Maquina As Integer) As IList
        Return Leer_Frecuencias("SELECT * FROM Frecuencias WHERE Maquina =" & Maquina.ToString)
    End Function
    Public Function GetFrecuencia(ByVal Frecuencia As Integer) As Frecuencia
        Dim l As IList

        ' Nothing means there is no row with that key.
        l = Leer_Frecuencias("SELECT * FROM frecuencias WHERE Frecuencia=" & Frecuencia.ToString)
        If l.Count = 0 Then Return Nothing
        Return CType(l(0), Frecuencia)

    End Function

    ''' <summary>
    ''' On any read error the rows already read are discarded and an empty list is returned. The
    ''' second Try also swallows the error raised when the reader was never opened.
    ''' </summary>
    Private Function Leer_Frecuencias(ByVal StrComando As String) As IList
        Dim readeer As OleDbDataReader
        Dim Lista As New ArrayList
        Try
            Dim cmdSelect As New OleDbCommand(StrComando, Conexion)
            readeer = cmdSelect.ExecuteReader

            Do While readeer.Read
                Dim Frecuencia As New Frecuencia
                Frecuencia.Constante = GetCampo_Single(readeer("Constante"))
                Frecuencia.IdFrecuencia = GetCampo_Int(readeer("Frecuencia"))
                Frecuencia.Maquina = GetCampo_Int(readeer("Maquina"))
                Frecuencia.Nombre = GetCampo_String(readeer("Nombre"))
                Frecuencia.Orden = GetCampo_Single(readeer("Orden"))
                Frecuencia.RpmDependiente = GetCampo_Bol(readeer("RpmDependiente"))
                Lista.Add(Frecuencia)
            Loop

        Catch
            Lista = New ArrayList

        End Try
        Try
            readeer.Close()
        Catch ex As Exception

        End Try
        Return Lista
    End Function

    Public Function ExisteFrecuencia(ByVal Maquina As Integer, ByVal Nombre As String) As Boolean
        Try
            Dim cmd As New OleDbCommand("SELECT Count(Maquina) FROM Frecuencias WHERE (Maquina=" & SetCampo(Maquina) & " AND Nombre =" & _
                                        SetCampo(Nombre) & ")", Conexion)
            ' True only for exactly one row with this machine and name. Errors return False.
            Return 1 = cmd.ExecuteScalar

        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function UpdateFrecuencia(ByVal Frecuencia As Frecuencia) As Boolean
        ' Locates the row by IdFrecuencia, so every other field, including Maquina and Nombre, can
        ' be changed.
        Return 1 = querying("UPDATE Frecuencias SET Constante=" & SetCampo(Frecuencia.Constante) & ",Maquina=" & SetCampo(Frecuencia.Maquina) & _
                            ",Nombre=" & SetCampo(Frecuencia.Nombre) & ",Orden=" & SetCampo(Frecuencia.Orden) & _
                            ",RpmDependiente=" & SetCampo(Frecuencia.RpmDependiente) & " WHERE Frecuencia=" & SetCampo(Frecuencia.IdFrecuencia))


    End Function
    Public Function UpdateFrecuenciaPorClaveSec(ByVal Frecuencia As Frecuencia) As Boolean
        ' Locates the row by Maquina and Nombre, so only Constante, Orden and RpmDependiente are
        ' updated.
        Return 1 = querying("UPDATE Frecuencias SET Constante=" & SetCampo(Frecuencia.Constante) & ",Orden=" & SetCampo(Frecuencia.Orden) & _
                            ",RpmDependiente=" & SetCampo(Frecuencia.RpmDependiente) & " WHERE (Maquina=" & _
                            SetCampo(Frecuencia.Maquina) & "AND Nombre=" & SetCampo(Frecuencia.Nombre) & ")")
    End Function
    ''' <summary>
    ''' ByRef lets the new identity key reach the caller's variable.
    ''' </summary>
    Public Function SetFrecuencia(ByRef Frecuencia As Frecuencia) As Boolean
        Dim cmd As OleDbCommand = Conexion.CreateCommand
        Dim trans As OleDbTransaction

        trans = Conexion.BeginTransaction
        cmd.Connection = Conexion
        cmd.Transaction = trans

        Try
            cmd.CommandText = "INSERT INTO Frecuencias(Constante,Maquina,Nombre,Orden,RpmDependiente) values (" & SetCampo(Frecuencia.Constante) & "," & _
                                SetCampo(Frecuencia.Maquina) & "," & SetCampo(Frecuencia.Nombre) & "," & SetCampo(Frecuencia.Orden) & _
                                "," & SetCampo(Frecuencia.RpmDependiente) & ")"

            If cmd.ExecuteNonQuery = 1 Then
                ' @@IDENTITY is read on the same connection and transaction, so it returns the key
                ' created by the insert just above.
                cmd.CommandText = "SELECT @@IDENTITY"
                Frecuencia.IdFrecuencia = CInt(cmd.ExecuteScalar)
                trans.Commit()
                Return True
            End If

        Catch ex As Exception
            Try
                ' Rollback is wrapped in its own Try so that a failed rollback does not replace
                ' the original error. The method then returns False.
                trans.Rollback()
            Catch
            End Try
        End Try
        Return False
    End Function
    Public Function DeleteFrecuencia(ByVal Frecuencia As Integer) As Boolean
        ' True when at least one row was deleted.
        Return 0 < querying("DELETE * FROM Frecuencias WHERE frecuencia=" & SetCampo(Frecuencia))
    End Function
End Class
