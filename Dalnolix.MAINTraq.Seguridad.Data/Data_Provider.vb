Imports System.Data.SqlClient
Imports System.Globalization
Imports Dalnolix.MAINTraq.Seguridad.Entity

#Const _System = "Dalnolix.MAINTraq.Seguridad.Data"

#Region "Base de Datos."
''' <summary>
''' Base for every data class in this module; the connection, message flag and number formats are
''' Shared, so all subclasses work against the single connection that SeguridadDB.Open creates, and
''' Open must succeed before any other method here is called.
''' </summary>
<DebuggerStepThrough()> _
Public MustInherit Class DB
    Protected Shared _StrConexion
    ''' <summary>
    ''' Shared connection used by every command in every subclass; SeguridadDB.Open replaces it and
    ''' SeguridadDB.Close closes it, so all data classes see the same open or closed state.
    ''' </summary>
    Protected Shared Conexion As OleDb.OleDbConnection
    Private StrComando As String
    Private Command As OleDb.OleDbCommand
    ''' <summary>
    ''' Set from the Mensaje argument of SeguridadDB.Open; when True, querying shows the failing SQL
    ''' text in a message box before returning 0.
    ''' </summary>
    Protected Shared MostrarMensaje As Boolean
    ''' <summary>
    ''' Number format used when writing Single values into SQL text, so the decimal separator is
    ''' always "." whatever the machine culture is.
    ''' </summary>
    Protected Shared NFI As New NumberFormatInfo 'Formato
    ''' <summary>
    ''' Month-first date pattern and 24-hour time pattern, kept beside NFI as the shared formats for
    ''' building SQL text.
    ''' </summary>
    Protected Shared DFI As New DateTimeFormatInfo
    ''' <summary>
    ''' Runs once, before the first use of DB or any subclass, so NFI is already configured when
    ''' SetCampo(Single) first runs.
    ''' </summary>
    Shared Sub New()
        NFI.NumberDecimalSeparator = "." 'Establecer Formato de accesso
        NFI.PerMilleSymbol = ""
        NFI.NegativeSign = "-"
        DFI.ShortDatePattern = "MM/dd/yyyy"
        DFI.LongTimePattern = "HH:mm:ss"
    End Sub
    ''' <summary>
    ''' Runs a non-query on the shared connection and returns the rows affected; any exception gives
    ''' 0, so callers that test for 1 or for more than 0 treat a failed command the same as one that
    ''' matched no row.
    ''' </summary>
    Protected Function querying(ByVal StrComando As String) As Integer
        Command = New OleDb.OleDbCommand(StrComando, DB.Conexion)
        Try
            Return Command.ExecuteNonQuery()
        Catch ex As Exception
            If MostrarMensaje Then
                MsgBox(ex.Message + Chr(13) + Chr(10) + Chr(13) + Chr(10) & _
                "Comando SQL:" & StrComando)
            End If
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' DBNull becomes -1, and SetCampo(Integer) turns -1 back into "null", so a NULL integer column
    ''' survives a read and write round trip.
    ''' </summary>
    Protected Function GetCampo_Int(ByVal value) As Integer
        If value Is DBNull.Value Then
            Return -1
        End If
        Return CType(value, Integer)
    End Function

    ''' <summary>
    ''' Unlike the other readers there is no DBNull mapping here; the value goes straight to CType.
    ''' </summary>
    Protected Function GetCampo_Bol(ByVal value) As Boolean
        Return CType(value, Boolean)
    End Function
    ''' <summary>
    ''' DBNull becomes an empty string, which SetCampo(String) writes back as null.
    ''' </summary>
    Protected Function GetCampo_String(ByVal value) As String
        If value Is DBNull.Value Then
            Return ""
        End If
        Return CType(value, String)
    End Function
    ''' <summary>
    ''' Same -1 sentinel as GetCampo_Int, matched by SetCampo(Single).
    ''' </summary>
    Protected Function GetCampo_Single(ByVal value) As Single
        If value Is DBNull.Value Then
            Return -1
        End If
        Return CType(value, Single)
    End Function
    ''' <summary>
    ''' Maps the three-letter Tipo code to the enum, ignoring case through ToUpper, so "adm" and
    ''' "ADM" both give Administrador; any other code falls out of the Select and returns the enum's
    ''' zero value.
    ''' </summary>
    Protected Function GetCampo_Tipo(ByVal value) As Usuario.TipoUsuario
        Select Case value.toupper
            Case "ADM"
                Return Usuario.TipoUsuario.Administrador
            Case "ANL"
                Return Usuario.TipoUsuario.Analista
            Case "INS"
                Return Usuario.TipoUsuario.Inspector
            Case "INV"
                Return Usuario.TipoUsuario.Invitado
            Case "PER"
                Return Usuario.TipoUsuario.Personalizado
        End Select

    End Function
    ''' <summary>
    ''' -1 is the null sentinel, so a real value of -1 can never be stored; for example 5 gives "5"
    ''' and -1 gives the SQL keyword null.
    ''' </summary>
    Protected Function SetCampo(ByVal value As Integer) As String
        If value = -1 Then Return "null"
        Return value.ToString
    End Function
    ''' <summary>
    ''' Uses NFI so 2.5 is written as "2.5" even on a machine whose culture uses a comma.
    ''' </summary>
    Protected Function SetCampo(ByVal value As Single) As String
        If value = -1 Then Return "null"
        Return value.ToString(NFI)
    End Function
    ''' <summary>
    ''' Both "" and Nothing compare equal to "" in Visual Basic, so either becomes null; any other
    ''' text is wrapped in single quotes with embedded quotes doubled, so it's becomes 'it''s'.
    ''' </summary>
    Protected Function SetCampo(ByVal value As String) As String
        If value = "" Then Return "null"
        Return "'" + value.Replace("'", "''") + "'"
    End Function
    ''' <summary>
    ''' Written unquoted as the literal True or False.
    ''' </summary>
    Protected Function SetCampo(ByVal value As Boolean) As String
        Return value.ToString
    End Function
    ''' <summary>
    ''' Inverse of GetCampo_Tipo; it has no declared return type, so it returns Object, and a value
    ''' outside the five cases returns Nothing.
    ''' </summary>
    Protected Function SetCampo(ByVal value As Usuario.TipoUsuario)
        Select Case value
            Case Usuario.TipoUsuario.Administrador
                Return "'ADM'"
            Case Usuario.TipoUsuario.Analista
                Return "'ANL'"
            Case Usuario.TipoUsuario.Inspector
                Return "'INS'"
            Case Usuario.TipoUsuario.Invitado
                Return "'INV'"
            Case Usuario.TipoUsuario.Personalizado
                Return "'PER'"
        End Select

    End Function
End Class
#End Region

#Region "Acceso para datos de Usuarios."
''' <summary>
''' Reads and writes the Usuarios table as Usuario entities; the numeric key column is named Usuario
''' and is mapped to IdUsuario.
''' </summary>
Public Class UsuariosData : Inherits DB

    Public Function GetUsuarios() As IList
        Return LeerUsuarios("SELECT * FROM Usuarios")

    End Function
    ''' <summary>
    ''' Returns the first row whose name matches, or Nothing; an empty name builds "Nombre=null",
    ''' which in SQL matches no row, so the result is Nothing.
    ''' </summary>
    Public Function GetUsuario(ByVal Nombre As String) As Usuario
        Dim U As IList = LeerUsuarios("SELECT * FROM Usuarios WHERE Nombre=" & SetCampo(Nombre))
        If U.Count = 0 Then Return Nothing
        Return U.Item(0)
    End Function
    ''' <summary>
    ''' Count(Usuario) counts only non-null keys; the scalar comes back as Object and is compared
    ''' late-bound, and any error reaches the caller.
    ''' </summary>
    Public Function HayUsuarios() As Boolean
        Try
            Dim Select_Comand As New OleDb.OleDbCommand("SELECT Count(Usuario) FROM Usuarios", DB.Conexion)
            Return 0 < Select_Comand.ExecuteScalar()
        Catch
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Builds one Usuario per row; unlike LeerModulos and LeerCarpetas, an error here is rethrown
    ''' rather than turned into an empty list, and the reader is closed on both paths so the shared
    ''' connection is free for the next command.
    ''' </summary>
    Private Function LeerUsuarios(ByVal StrComando As String) As IList
        Dim DataReader As OleDb.OleDbDataReader
        Dim U As New ArrayList
        Try
            Dim Select_Comand As New OleDb.OleDbCommand(StrComando, DB.Conexion)
            DataReader = Select_Comand.ExecuteReader
            While DataReader.Read
                Dim NewUsuario As New Usuario
                NewUsuario.Nombre = GetCampo_String(DataReader.Item("Nombre"))
                NewUsuario.NombreCompleto = GetCampo_String(DataReader.Item("NombreCompleto"))
                NewUsuario.Password = GetCampo_String(DataReader.Item("Password"))
                ' The Usuario column holds the numeric id; NULL becomes -1.
                NewUsuario.IdUsuario = GetCampo_Int(DataReader.Item("Usuario"))
                NewUsuario.Tipo = GetCampo_Tipo(DataReader.Item("Tipo"))
                U.Add(NewUsuario)
            End While
        Catch ex As Exception
            If DataReader IsNot Nothing Then DataReader.Close()
            Throw
        End Try
        If DataReader IsNot Nothing Then DataReader.Close()
        Return U
    End Function
    ''' <summary>
    ''' Runs the insert and the identity read inside one transaction on the shared connection, and
    ''' writes the new id back into the caller's object through ByRef; it returns True only when
    ''' exactly one row was inserted and committed.
    ''' </summary>
    Public Function InsertUsuario(ByRef U As Usuario) As Boolean
        Dim comand As OleDb.OleDbCommand = Conexion.CreateCommand()
        Dim Transaction As OleDb.OleDbTransaction = Conexion.BeginTransaction()
        comand.Connection = Conexion
        comand.Transaction = Transaction
        Try
            comand.CommandText = "INSERT INTO Usuarios (Nombre, NombreCompleto,[Password],Tipo) values (" & _
                                  SetCampo(U.Nombre) & "," & Me.SetCampo(U.NombreCompleto) & "," & Me.SetCampo(U.Password) & "," & Me.SetCampo(U.Tipo) & ")"
            If comand.ExecuteNonQuery() = 1 Then
                ' @@IDENTITY returns the last identity value generated on this connection, so it
                ' has to run right after the insert, on the same connection.
                comand.CommandText = "SELECT @@IDENTITY"

                U.IdUsuario = comand.ExecuteScalar()
                Transaction.Commit()
                Return True
            End If
        Catch ex As Exception
            Try
                Transaction.Rollback()
            Catch
            End Try
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Overwrites all four columns of the row with this IdUsuario; empty strings become NULL, and
    ''' it returns True only when exactly one row changed.
    ''' </summary>
    Public Function UpdateUsuario(ByVal U As Usuario) As Boolean
        Return 1 = querying("UPDATE Usuarios" & _
                            " SET Nombre=" + Me.SetCampo(U.Nombre) & _
                            ",NombreCompleto=" & Me.SetCampo(U.NombreCompleto) & ",[Password]=" & Me.SetCampo(U.Password) & ",Tipo=" & Me.SetCampo(U.Tipo) & _
                            " WHERE Usuario=" + Me.SetCampo(U.IdUsuario))
    End Function
    ''' <summary>
    ''' Password-only overload keyed by the numeric user id; an empty password is stored as NULL.
    ''' </summary>
    Public Function UpdateUsuario(ByVal U As Integer, ByVal Password As String) As Boolean
        Return 1 = querying("UPDATE Usuarios" & _
                            " SET [Password]=" & Me.SetCampo(Password) & _
                            " WHERE Usuario=" + Me.SetCampo(U))
    End Function
    ''' <summary>
    ''' Copies a user's folder and module rows to another user by inserting rows selected from the
    ''' source with the destination id as a constant column, so source 3 row (3, 12) becomes (7, 12)
    ''' for destination 7; INSERT without a column list fills columns by position, so the SELECT
    ''' order must match the table's column order.
    ''' </summary>
    Public Sub CopiarDatosDeUsuario(ByVal UsuarioFuente As Integer, ByVal UsuarioDestino As Integer)
        Dim StrComando As String
        StrComando = "INSERT INTO CarpetasDeUsuarios SELECT " & UsuarioDestino.ToString
        StrComando &= " AS Usuario,Carpeta FROM CarpetasDeUsuarios WHERE Usuario=" & UsuarioFuente.ToString
        ' The result of querying is ignored, so the module copy below runs even if this one fails.
        querying(StrComando)
        StrComando = "INSERT INTO ModulosDeUsuarios SELECT " & UsuarioDestino.ToString
        StrComando &= " AS Usuario,Modulo,Lectura,Escritura FROM ModulosDeUsuarios WHERE Usuario=" & UsuarioFuente.ToString
        querying(StrComando)
    End Sub
    ''' <summary>
    ''' Deletes only the Usuarios row, inside a transaction; rows in CarpetasDeUsuarios and
    ''' ModulosDeUsuarios are not touched here. It returns True when at least one row was deleted
    ''' and False after a rollback.
    ''' </summary>
    Public Function DeleteUsuario(ByVal Usuario As Integer) As Boolean
        Dim comand As OleDb.OleDbCommand = Conexion.CreateCommand()
        Dim Transaction As OleDb.OleDbTransaction = Conexion.BeginTransaction()
        comand.Connection = Conexion
        comand.Transaction = Transaction
        Try
            comand.CommandText = "DELETE * FROM Usuarios" & _
                                    " WHERE Usuario=" & Me.SetCampo(Usuario)
            Dim rows As Integer = comand.ExecuteNonQuery()
            Transaction.Commit()
            Return rows > 0
        Catch ex As Exception
            Try
                Transaction.Rollback()
            Catch
            End Try
            Return False
        End Try
    End Function
End Class
#End Region

#Region "MODULOS DE USUARIOS"
''' <summary>
''' Module permissions per user, keyed by user id plus module id in ModulosDeUsuarios.
''' </summary>
<DebuggerStepThrough()> Public Class ModulosDeUsuarioData : Inherits DB
    Public Function GetModulosDeUsuario(ByVal U As Integer) As IList
        Return LeerModulos("SELECT * FROM ModulosDeUsuarios WHERE Usuario=" & Me.SetCampo(U))
    End Function
    ''' <summary>
    ''' Any read error is swallowed and an empty list is returned, so a failed query looks the same
    ''' as a user with no modules.
    ''' </summary>
    Private Function LeerModulos(ByVal StrComando As String) As IList
        Dim DataReader As OleDb.OleDbDataReader
        Dim M As New ArrayList
        Try
            Dim Select_Comand As New OleDb.OleDbCommand(StrComando, Me.Conexion)
            DataReader = Select_Comand.ExecuteReader
            While DataReader.Read
                Dim NewModuloDeUsuario As New ModuloDeUsuario
                NewModuloDeUsuario.Modulo = Me.GetCampo_Int(DataReader.Item("Modulo"))
                ' Read and write flags go through SetearPermiso rather than being assigned one by
                ' one.
                NewModuloDeUsuario.SetearPermiso(Me.GetCampo_Bol(DataReader.Item("Lectura")), Me.GetCampo_Bol(DataReader.Item("Escritura")))
                M.Add(NewModuloDeUsuario)
            End While
        Catch ex As Exception
            M = New ArrayList
        End Try
        If DataReader IsNot Nothing Then DataReader.Close()
        Return M
    End Function
    ''' <summary>
    ''' Lectura and Escritura are written as the literals True and False; it returns True only when
    ''' exactly one row was inserted.
    ''' </summary>
    Public Function InsertModuloDeUsuario(ByVal U As Integer, ByVal M As ModuloDeUsuario) As Boolean
        Dim StrComando As String = "INSERT INTO ModulosDeUsuarios" & _
                                   " (Usuario, Modulo,Lectura,Escritura) values (" & _
                                        SetCampo(U) & "," & Me.SetCampo(M.Modulo) & "," & Me.SetCampo(M.R) & "," & Me.SetCampo(M.W) & ")"
        Return 1 = querying(StrComando)
    End Function
    ''' <summary>
    ''' Changes only the two permission flags of the row matching both user and module; True only
    ''' when exactly one row changed.
    ''' </summary>
    Public Function UpdateModulodeUsuario(ByVal U As Integer, ByVal M As ModuloDeUsuario) As Boolean
        Return 1 = querying("UPDATE ModulosDeUsuarios" & _
                            " SET Lectura=" + Me.SetCampo(M.R) & _
                                " ,Escritura=" + Me.SetCampo(M.W) & _
                            " WHERE Usuario=" & Me.SetCampo(U) & _
                                " AND Modulo=" & Me.SetCampo(M.Modulo))
    End Function
    Public Function DeleteModulodeUsuario(ByVal Usuario As Integer, ByVal Modulo As ModuloDeUsuario) As Boolean
        ' Any positive count counts as success here, whereas update and insert require exactly one
        ' row.
        Return 0 < querying("DELETE * FROM ModulosDeUsuarios" & _
                            " WHERE Usuario=" & Me.SetCampo(Usuario) & _
                                " AND Modulo=" & Me.SetCampo(Modulo.Modulo))
    End Function
    ''' <summary>
    ''' Removes every module row of the user; the row count is ignored.
    ''' </summary>
    Public Sub DeleteModulosdeUsuario(ByVal Usuario As Integer)
        querying("DELETE * FROM ModulosDeUsuarios WHERE Usuario=" & Me.SetCampo(Usuario))
    End Sub
End Class
#End Region

#Region "Carpetas de usuarios"
''' <summary>
''' Link rows between users and folders in CarpetasDeUsuarios.
''' </summary>
<DebuggerStepThrough()> Public Class CarpetasDeUsuariosData : Inherits DB
    Public Function InsertCarpeta(ByRef Carpeta As Integer, ByVal Usuario As Integer) As Boolean
        ' The Carpeta argument is ByRef but is only read; True only when exactly one link row was
        ' inserted.
        Return 1 = querying("INSERT INTO CarpetasDeUsuarios (carpeta," & _
                                "Usuario) values (" & Me.SetCampo(Carpeta) & "," & Me.SetCampo(Usuario) & ")")
    End Function
    ''' <summary>
    ''' True only when exactly one link matched both folder and user.
    ''' </summary>
    Public Function DeleteCarpeta(ByRef Carpeta As Integer, ByVal Usuario As Integer) As Boolean
        Return 1 = querying("DELETE * FROM CarpetasDeUsuarios" & _
                            " WHERE Carpeta=" & Me.SetCampo(Carpeta) & _
                                    " AND Usuario= " & Me.SetCampo(Usuario))
    End Function
End Class
#End Region

#Region "CARPETAS"
''' <summary>
''' Folder rows in Carpetas, each with an id, a code and the name of the database it belongs to.
''' </summary>
Public Class CarpetasData : Inherits DB
    ''' <summary>
    ''' First match or Nothing; because LeerCarpetas turns errors into an empty list, a failed query
    ''' also gives Nothing.
    ''' </summary>
    Public Function GetCarpeta(ByVal Carpeta As Integer) As Entity.Carpeta
        Dim CR As IList = LeerCarpetas("SELECT * FROM  Carpetas WHERE Carpeta=" & Me.SetCampo(Carpeta))
        If CR.Count = 0 Then Return Nothing
        Return CR.Item(0)
    End Function
    Public Function GetCarpetasDeDataBase(ByVal DataBase As String) As IList
        ' An empty database name becomes "=null" and matches no row.
        Return LeerCarpetas("SELECT * FROM  Carpetas WHERE Carpetas.DataBase=" & Me.SetCampo(DataBase))
    End Function
    Public Function GetCarpetasDeUsuario(ByVal Usuario As Integer) As IList
        ' Joins through CarpetasDeUsuarios, so only folders linked to this user are returned.
        Return LeerCarpetas("SELECT Carpetas.* FROM Usuarios INNER JOIN (Carpetas INNER JOIN CarpetasDeUsuarios ON Carpetas.Carpeta = CarpetasDeUsuarios.Carpeta) ON Usuarios.Usuario = CarpetasDeUsuarios.Usuario" & _
                            " WHERE Usuarios.Usuario=" & Me.SetCampo(Usuario))

    End Function
    Public Function GetCarpetasDeUsuario(ByVal Usuario As Integer, ByVal DataBase As String) As IList
        ' Same join as the single-argument overload, narrowed to one database name.
        Return LeerCarpetas("SELECT Carpetas.* FROM Usuarios INNER JOIN (Carpetas INNER JOIN CarpetasDeUsuarios ON Carpetas.Carpeta = CarpetasDeUsuarios.Carpeta) ON Usuarios.Usuario = CarpetasDeUsuarios.Usuario" & _
                            " WHERE Usuarios.Usuario=" & Me.SetCampo(Usuario) & _
                            " AND Carpetas.DataBase=" & Me.SetCampo(DataBase))

    End Function
    ''' <summary>
    ''' Distinct database names among the user's linked folders; errors give an empty list and NULL
    ''' names become "".
    ''' </summary>
    Public Function GetDataBasesDeUsuario(ByVal Usuario As Integer) As IList
        Dim DataReader As OleDb.OleDbDataReader
        Dim Cs As New ArrayList
        Try
            Dim Select_Comand As New OleDb.OleDbCommand("SELECT DISTINCT Carpetas.Database FROM Usuarios INNER JOIN (Carpetas INNER JOIN CarpetasDeUsuarios ON Carpetas.Carpeta = CarpetasDeUsuarios.Carpeta) ON Usuarios.Usuario = CarpetasDeUsuarios.Usuario" & _
                            " WHERE Usuarios.Usuario=" & Me.SetCampo(Usuario), Me.Conexion)
            DataReader = Select_Comand.ExecuteReader
            While DataReader.Read
                Cs.Add(Me.GetCampo_String(DataReader.Item("DataBase")))
            End While
        Catch ex As Exception
            Cs = New ArrayList
        End Try
        If DataReader IsNot Nothing Then DataReader.Close()
        Return Cs
    End Function
    ''' <summary>
    ''' Distinct database names across all folders, with the same empty-list handling of errors.
    ''' </summary>
    Public Function GetDataBases() As IList
        Dim DataReader As OleDb.OleDbDataReader
        Dim Cs As New ArrayList
        Try
            Dim Select_Comand As New OleDb.OleDbCommand("SELECT DISTINCT Carpetas.Database FROM Carpetas", Me.Conexion)
            DataReader = Select_Comand.ExecuteReader
            While DataReader.Read
                Cs.Add(Me.GetCampo_String(DataReader.Item("DataBase")))
            End While
        Catch
            Cs = New ArrayList
        End Try
        If DataReader IsNot Nothing Then DataReader.Close()
        Return Cs
    End Function
    ''' <summary>
    ''' One Carpeta per row, with NULL ids and codes as -1 and a NULL database as ""; any error
    ''' replaces the partial list with an empty one.
    ''' </summary>
    Private Function LeerCarpetas(ByVal StrComando As String) As IList
        Dim DataReader As OleDb.OleDbDataReader
        Dim C As New ArrayList
        Try
            Dim Select_Comand As New OleDb.OleDbCommand(StrComando, Me.Conexion)
            DataReader = Select_Comand.ExecuteReader
            While DataReader.Read
                Dim NewCarpeta As New Carpeta
                NewCarpeta.IdCarpeta = Me.GetCampo_Int(DataReader.Item("Carpeta"))
                NewCarpeta.Codigo = Me.GetCampo_Int(DataReader.Item("Codigo"))
                NewCarpeta.DataBase = Me.GetCampo_String(DataReader.Item("DataBase"))
                C.Add(NewCarpeta)
            End While
        Catch ex As Exception
            C = New ArrayList
        End Try
        If DataReader IsNot Nothing Then DataReader.Close()
        Return C
    End Function
    Public Function InsertCarpeta(ByRef C As Carpeta) As Boolean
        Dim comand As OleDb.OleDbCommand = Conexion.CreateCommand()
        Dim Transaction As OleDb.OleDbTransaction = Conexion.BeginTransaction()
        comand.Connection = Conexion
        comand.Transaction = Transaction
        Try
            comand.CommandText = "INSERT INTO Carpetas ([DataBase], Codigo) values (" & _
                                    Me.SetCampo(C.DataBase) & "," & Me.SetCampo(C.Codigo) & ")"
            If comand.ExecuteNonQuery() = 1 Then
                comand.CommandText = "SELECT @@IDENTITY"
                C.IdCarpeta = comand.ExecuteScalar()
                Transaction.Commit()
                Return True
            End If
        Catch ex As Exception
            Try
                Transaction.Rollback()
            Catch
            End Try
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Renames a database on every folder that uses the old name; it commits even when no row
    ''' matched and then returns False, and it has no declared return type, so the result is Object.
    ''' </summary>
    Public Function UpdateCarpeta(ByVal DataBaseAnterior As String, ByVal DataBaseNueva As String)
        Dim comand As OleDb.OleDbCommand = Conexion.CreateCommand()
        Dim Transaction As OleDb.OleDbTransaction = Conexion.BeginTransaction()
        comand.Connection = Conexion
        comand.Transaction = Transaction
        Try
            comand.CommandText = "UPDATE Carpetas set [DataBase]=" & Me.SetCampo(DataBaseNueva) & "WHERE [DataBase]=" & Me.SetCampo(DataBaseAnterior)
            Dim rows As Integer = comand.ExecuteNonQuery()
            Transaction.Commit()
            If rows > 0 Then
                Return True
            End If
        Catch ex As Exception
            Try
                Transaction.Rollback()
            Catch
            End Try
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Deletes one folder by id; True when at least one row went, False after a rollback on error.
    ''' </summary>
    Public Function DeleteCarpeta(ByVal Carpeta As Integer) As Boolean
        Dim comand As OleDb.OleDbCommand = Conexion.CreateCommand()
        Dim Transaction As OleDb.OleDbTransaction = Conexion.BeginTransaction()
        comand.Connection = Conexion
        comand.Transaction = Transaction
        Try
            comand.CommandText = "DELETE * FROM Carpetas" & _
                                    " WHERE Carpeta=" & Me.SetCampo(Carpeta)
            Dim rows As Integer = comand.ExecuteNonQuery()
            Transaction.Commit()
            Return rows > 0
        Catch ex As Exception
            Try
                Transaction.Rollback()
            Catch
            End Try
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes the folders matching both database name and code.
    ''' </summary>
    Public Function DeleteCarpeta(ByVal DataBase As String, ByVal Codigo As Integer) As Boolean
        Dim comand As OleDb.OleDbCommand = Conexion.CreateCommand()
        Dim Transaction As OleDb.OleDbTransaction = Conexion.BeginTransaction()
        comand.Connection = Conexion
        comand.Transaction = Transaction
        Try
            comand.CommandText = "DELETE * FROM Carpetas" & _
                                    " WHERE [DataBase]" & "=" & Me.SetCampo(DataBase) & _
                                    " AND Codigo=" & Me.SetCampo(Codigo)
            Dim rows As Integer = comand.ExecuteNonQuery()
            Transaction.Commit()
            Return rows > 0
        Catch ex As Exception
            Try
                Transaction.Rollback()
            Catch
            End Try
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes every folder of the named database; zero matches gives False without an error.
    ''' </summary>
    Public Function DeleteCarpetas(ByVal DataBase As String) As Boolean
        Dim comand As OleDb.OleDbCommand = Conexion.CreateCommand()
        Dim Transaction As OleDb.OleDbTransaction = Conexion.BeginTransaction()
        comand.Connection = Conexion
        comand.Transaction = Transaction
        Try
            comand.CommandText = "DELETE * FROM Carpetas" & _
                                    " WHERE [DataBase]" & "=" & Me.SetCampo(DataBase)
            Dim rows As Integer = comand.ExecuteNonQuery()
            Transaction.Commit()
            Return rows > 0
        Catch ex As Exception
            Try
                Transaction.Rollback()
            Catch
            End Try
            Return False
        End Try
    End Function
End Class
#End Region

#Region "Base de Datos"
''' <summary>
''' Opens and closes the connection shared by all DB subclasses.
''' </summary>
<DebuggerStepThrough()> Public Class SeguridadDB : Inherits DB
    ''' <summary>
    ''' Stores the message flag for every subclass and replaces the shared connection with a new one
    ''' before opening it; on failure it returns False and, when Mensaje is set, shows the error
    ''' with the connection string.
    ''' </summary>
    Function Open(ByVal StrConexion As String, Optional ByVal Mensaje As Boolean = False) As Boolean
        DB.MostrarMensaje = Mensaje
        Try
            Conexion = New OleDb.OleDbConnection(StrConexion)
            Conexion.Open()
        Catch ex As Exception
            If Mensaje Then MsgBox(ex.Message + Chr(13) + Chr(10) + StrConexion)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Shared, so it can be called without an instance; any exception, including a
    ''' NullReferenceException when Open was never called, gives False.
    ''' </summary>
    Shared Function Close() As Boolean
        Try
            Conexion.Close()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class
#End Region
