' Works with the Rodamientos table and its join to Fabricantes. RodamientosDB opens and closes the
' connection shared by every DB subclass and reads a schema version; Open must succeed before any
' other data class can query. RodamientosData builds SQL from values formatted by DB.SetCampo. It
' maps full rows into Rodamiento objects through LeerRodamientos and maps name searches into
' RodamientoBuscado objects. Reads swallow errors and return empty lists or Nothing, Insert and
' Delete use a transaction on the shared connection, and Update relies on DB.querying.
Imports System.Data.OleDb

Public Class RodamientosDB
    Inherits DB

    ''' <summary>
    ''' Sets the message flag for all DB subclasses and replaces the shared connection; returns
    ''' False, optionally showing the error and connection string, if the open fails.
    ''' </summary>
    Public Function Open(ByVal StrConexion As String, Optional ByVal Mensaje As Boolean = False) As Boolean

        MostrarMensaje = Mensaje

        Try
            Conexion = New System.Data.OleDb.OleDbConnection(StrConexion)
            Conexion.Open()
        Catch Ex As Exception
            If Mensaje Then
                MsgBox(Ex.Message & vbCrLf & StrConexion)
            End If
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Shared so it can be called without an instance; returns False if closing throws, including
    ''' when no connection was ever created.
    ''' </summary>
    Public Shared Function Close() As Boolean

        Try
            Conexion.Close()
        Catch Ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns Version from the first row of the Database table. If there is no row, ExecuteScalar
    ''' gives Nothing, which converts to 0, and any error also returns 0.
    ''' </summary>
    Public Function GetDataBaseVersion() As Integer

        Dim Command As OleDbCommand
        Command = New OleDbCommand("SELECT Version FROM [Database]", Conexion)

        Try
            Return Command.ExecuteScalar()
        Catch
            Return 0
        End Try

    End Function

End Class

Public Class RodamientosData
    Inherits DB

    ''' <summary>
    ''' All rows whose Fabricante column equals the given key, or an empty list.
    ''' </summary>
    Public Function GetRodamientosDeFabricante(ByVal Fabricante As Integer) As IList
        Return LeerRodamientos("SELECT * FROM Rodamientos WHERE Fabricante=" & SetCampo(Fabricante))
    End Function

    ''' <summary>
    ''' First row with that key, or Nothing when none is found or the read fails.
    ''' </summary>
    Public Function GetRodamiento(ByVal Rodamiento As Integer) As Rodamiento
        Dim Res As IList
        Res = LeerRodamientos("SELECT * FROM Rodamientos WHERE Rodamiento=" & SetCampo(Rodamiento))
        If Res.Count = 0 Then Return Nothing
        Return Res.Item(0)

    End Function

    ''' <summary>
    ''' Looks up a row by both names through the Fabricantes join and returns the first match or
    ''' Nothing; names are compared exactly, with no wildcards.
    ''' </summary>
    Public Function GetRodamiento(ByVal NombreFabricante As String, ByVal NombreRodamiento As String) As Rodamiento
        Dim Res As IList
        Res = LeerRodamientos("SELECT Rodamientos.* FROM Fabricantes INNER JOIN Rodamientos ON Fabricantes.Fabricante = Rodamientos.Fabricante " & _
                   "WHERE (((Rodamientos.Nombre)=" & SetCampo(NombreRodamiento) & ") AND ((Fabricantes.Nombre)=" & SetCampo(NombreFabricante) & "))")
        If Res.Count = 0 Then Return Nothing
        Return Res.Item(0)

    End Function

    ''' <summary>
    ''' A row matches when either name matches, because the condition uses OR. Each input is wrapped
    ''' in % and its * characters become %, so "62*2" becomes "%62%2%". An empty input becomes "%%"
    ''' and matches every row. A Nothing input throws, because Replace runs before the Try.
    ''' </summary>
    Public Function BuscarRodamientos(ByVal NombreFabricante As String, ByVal NombreRodamiento As String) As IList
        NombreFabricante = "%" & NombreFabricante.Replace("*", "%") & "%"
        NombreRodamiento = "%" & NombreRodamiento.Replace("*", "%") & "%"
        Dim DR As OleDbDataReader
        Dim StrComando As String = "SELECT  " & _
                    "Rodamientos.Rodamiento, Rodamientos.Nombre, Fabricantes.Nombre " & _
                    "FROM Fabricantes INNER JOIN Rodamientos ON Fabricantes.Fabricante = Rodamientos.Fabricante " & _
                    "WHERE (Fabricantes.Nombre LIKE " & SetCampo(NombreFabricante) & " OR Rodamientos.Nombre LIKE " & SetCampo(NombreRodamiento) & ")"

        Dim Rodamientos As New ArrayList


        Try
            Dim Command As New OleDbCommand(StrComando, Conexion)
            DR = Command.ExecuteReader
            Dim RB As RodamientoBuscado
            While DR.Read
                RB = New RodamientoBuscado
                ' Both tables have a Nombre column, so the names are read by table-qualified keys,
                ' while Rodamiento is unique and read bare.
                RB.NombreRodamiento = GetCampo_String(DR.Item("Rodamientos.Nombre"))
                RB.NombreFabricante = GetCampo_String(DR.Item("Fabricantes.Nombre"))
                RB.Rodamiento = GetCampo_Int(DR.Item("Rodamiento"))
                Rodamientos.Add(RB)
            End While
        Catch ex As Exception
            Rodamientos = New ArrayList
        End Try

        If DR IsNot Nothing Then DR.Close()
        Return Rodamientos

    End Function

    ''' <summary>
    ''' Shared mapper for the SELECT * queries above; it expects every listed column to be present.
    ''' Null numeric columns become -1 and null text becomes Nothing. Any error returns an empty
    ''' list, so callers cannot tell a failure from no rows.
    ''' </summary>
    Private Function LeerRodamientos(ByVal StrComando As String) As IList
        Dim DR As OleDbDataReader
        Dim Rodamientos As New ArrayList

        Try
            Dim Command As New OleDbCommand(StrComando, Conexion)
            DR = Command.ExecuteReader

            Dim Rodamiento As Rodamiento
            While DR.Read

                Rodamiento = New Rodamiento
                Rodamiento.AnguloContacto = GetCampo_Single(DR("AnguloContacto"))
                Rodamiento.DiametroExterior = GetCampo_Single(DR("DiametroExterior"))
                Rodamiento.DiametroInterior = GetCampo_Single(DR("DiametroInterior"))
                Rodamiento.DiametroBola = GetCampo_Single(DR("DiametroBola"))
                Rodamiento.Fabricante = GetCampo_Int(DR("Fabricante"))
                Rodamiento.FactorBpfi = GetCampo_Single(DR("FactorBpfi"))
                Rodamiento.FactorBpfo = GetCampo_Single(DR("FactorBpfo"))
                Rodamiento.FactorBsf = GetCampo_Single(DR("FactorBsf"))
                Rodamiento.FactorFtf = GetCampo_Single(DR("FactorFtf"))
                Rodamiento.Nombre = GetCampo_String(DR("Nombre"))
                Rodamiento.NumeroBolas = GetCampo_Int(DR("NumeroBolas"))
                Rodamiento.Rodamiento = GetCampo_Int(DR("Rodamiento"))
                Rodamientos.Add(Rodamiento)

            End While
        Catch Ex As Exception
            Rodamientos = New ArrayList
        End Try

        ' Releases the shared connection for the next command.
        If DR IsNot Nothing Then DR.Close()
        Return Rodamientos
    End Function

    ''' <summary>
    ''' True only when a row was deleted and the transaction committed; errors roll back and fall
    ''' through to False.
    ''' </summary>
    Public Function Delete(ByVal Rodamiento As Integer) As Boolean

        Dim Command As OleDbCommand = Conexion.CreateCommand
        Dim Transaction As OleDbTransaction = Conexion.BeginTransaction

        Command.Connection = Conexion
        Command.Transaction = Transaction

        Try
            Command.CommandText = "DELETE * FROM Rodamientos" & _
                     " WHERE Rodamiento=" & SetCampo(Rodamiento)

            Dim N As Integer = Command.ExecuteNonQuery
            Transaction.Commit()

            Return N > 0
        Catch
            Try
                Transaction.Rollback()
            Catch
            End Try
        End Try

        Return False
    End Function

    ''' <summary>
    ''' On success the generated key is written back into R through ByRef. Fields holding -1, or an
    ''' empty Nombre, are stored as NULL. The column list and the value list must stay in the same
    ''' order.
    ''' </summary>
    Public Function Insert(ByRef R As Rodamiento) As Boolean

        Dim Command As OleDbCommand = Conexion.CreateCommand
        Dim Transaction As OleDbTransaction = Conexion.BeginTransaction

        Command.Connection = Conexion
        Command.Transaction = Transaction

        Try

            Command.CommandText = "INSERT INTO Rodamientos (AnguloContacto, DiametroExterior, DiametroInterior,DiametroBola, " & _
                "Fabricante,FactorBpfi,FactorBpfo, FactorBsf,FactorFtf,Nombre,NumeroBolas)" & _
                "values (" & _
                SetCampo(R.AnguloContacto) & "," & _
                SetCampo(R.DiametroExterior) & "," & _
                SetCampo(R.DiametroInterior) & "," & _
                SetCampo(R.DiametroBola) & "," & _
                SetCampo(R.Fabricante) & "," & _
                SetCampo(R.FactorBpfi) & "," & _
                SetCampo(R.FactorBpfo) & "," & _
                SetCampo(R.FactorBsf) & "," & _
                SetCampo(R.FactorFtf) & "," & _
                SetCampo(R.Nombre) & "," & _
                SetCampo(R.NumeroBolas) & _
                ")"

            ' Anything other than exactly one inserted row skips the commit and returns False.
            If 1 = Command.ExecuteNonQuery Then


                ' The new key is read as the last identity generated on this connection, inside
                ' the same transaction, before commit.
                Command.CommandText = "SELECT @@IDENTITY"

                ' ExecuteScalar returns an Object, which is converted implicitly to Integer here.
                R.Rodamiento = Command.ExecuteScalar
                Transaction.Commit()
                Return True

            End If

        Catch Ex As Exception
            ' Shown only when Open was called with Mensaje set to True.
            If MostrarMensaje Then MsgBox(Ex.Message)
            Try
                Transaction.Rollback()
            Catch
            End Try
        End Try

        Return False

    End Function

    ''' <summary>
    ''' True only when exactly one row is updated; an error makes querying return 0, so the result
    ''' is False. All columns are overwritten, including with NULL for -1 values.
    ''' </summary>
    Public Function Update(ByVal R As Rodamiento) As Boolean
        Return 1 = querying("UPDATE Rodamientos SET AnguloContacto=" & SetCampo(R.AnguloContacto) & _
            ",DiametroInterior=" & SetCampo(R.DiametroInterior) & _
            ",DiametroExterior=" & SetCampo(R.DiametroExterior) & _
            ",DiametroBola=" & SetCampo(R.DiametroBola) & _
            ",Fabricante=" & SetCampo(R.Fabricante) & _
            ",FactorBpfi = " & SetCampo(R.FactorBpfi) & _
            ",FactorBpfo=" & SetCampo(R.FactorBpfo) & _
            ",FactorBsf=" & SetCampo(R.FactorBsf) & _
            ",FactorFtf=" & SetCampo(R.FactorFtf) & _
            ",Nombre=" & SetCampo(R.Nombre) & _
            ",NumeroBolas=" & SetCampo(R.NumeroBolas) & _
            " WHERE Rodamiento=" & SetCampo(R.Rodamiento))
    End Function

End Class

''' <summary>
''' Result row of BuscarRodamientos, holding only the key and the two names from the join.
''' </summary>
<Serializable()> Public Class RodamientoBuscado
    Implements ICloneable

    Private _NombreFabricante As String
    Private _NombreRodamiento As String
    Private _Rodamiento As Integer

    Public Property Rodamiento() As Integer
        Get
            Return _Rodamiento
        End Get
        Set(ByVal Value As Integer)
            _Rodamiento = Value
        End Set
    End Property

    Public Property NombreRodamiento() As String
        Get
            Return _NombreRodamiento
        End Get
        Set(ByVal Value As String)
            _NombreRodamiento = Value
        End Set
    End Property

    Public Property NombreFabricante() As String
        Get
            Return _NombreFabricante
        End Get
        Set(ByVal Value As String)
            _NombreFabricante = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class

''' <summary>
''' In-memory form of one Rodamientos row. Integer and Single properties use -1 as the null marker
''' in both directions: a NULL AnguloContacto is read as -1 and written back as NULL.
''' </summary>
<Serializable()> Public Class Rodamiento
    Implements ICloneable

    Private _Rodamiento As Integer
    Private _Fabricante As Integer
    Private _NumeroBolas As Integer
    Private _FactorFtf As Single
    Private _FactorBpfo As Single
    Private _FactorBpfi As Single
    Private _FactorBsf As Single
    Private _DiametroExterior As Single
    Private _DiametroInterior As Single
    Private _DiametroBola As Single
    Private _AnguloContacto As Single
    Private _Nombre As String

    Public Property Rodamiento() As Integer
        Get
            Return _Rodamiento
        End Get
        Set(ByVal Value As Integer)
            _Rodamiento = Value
        End Set
    End Property

    Public Property Fabricante() As Integer
        Get
            Return _Fabricante
        End Get
        Set(ByVal Value As Integer)
            _Fabricante = Value
        End Set
    End Property

    Public Property NumeroBolas() As Integer
        Get
            Return _NumeroBolas
        End Get
        Set(ByVal Value As Integer)
            _NumeroBolas = Value
        End Set
    End Property

    Public Property FactorBpfo() As Single
        Get
            Return _FactorBpfo
        End Get
        Set(ByVal Value As Single)
            _FactorBpfo = Value
        End Set
    End Property

    Public Property FactorBpfi() As Single
        Get
            Return _FactorBpfi
        End Get
        Set(ByVal Value As Single)
            _FactorBpfi = Value
        End Set
    End Property

    Public Property FactorBsf() As Single
        Get
            Return _FactorBsf
        End Get
        Set(ByVal Value As Single)
            _FactorBsf = Value
        End Set
    End Property

    Public Property FactorFtf() As Single
        Get
            Return _FactorFtf
        End Get
        Set(ByVal Value As Single)
            _FactorFtf = Value
        End Set
    End Property

    Public Property DiametroExterior() As Single
        Get
            Return _DiametroExterior
        End Get
        Set(ByVal Value As Single)
            _DiametroExterior = Value
        End Set
    End Property

    Public Property DiametroInterior() As Single
        Get
            Return _DiametroInterior
        End Get
        Set(ByVal Value As Single)
            _DiametroInterior = Value
        End Set
    End Property

    Public Property DiametroBola() As Single
        Get
            Return _DiametroBola
        End Get
        Set(ByVal Value As Single)
            _DiametroBola = Value
        End Set
    End Property

    Public Property AnguloContacto() As Single
        Get
            Return _AnguloContacto
        End Get
        Set(ByVal Value As Single)
            _AnguloContacto = Value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal Value As String)
            _Nombre = Value
        End Set
    End Property

    ''' <summary>
    ''' Shallow copy; all fields are value types or immutable strings, so the clone does not share
    ''' mutable state.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
