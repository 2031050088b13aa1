''' <summary>
''' Manages database copies, each a subfolder of the directory current at class load that holds
''' MAINTraq.mdb. Listing, creating (copying the startup folder's template and hiding it), renaming
''' and recursive deletion swallow exceptions and report failure as Nothing or False. The nested
''' DataBase rebuilds its Jet OLE DB connection string each time Path is set. OpenDataBase clears
''' the shared selection, opens through the business layer and caches number and version. A number
''' of 1 is replaced by a random non-negative Int32 other than 1, and the database is closed if
''' saving it fails. CloseActualDataBase resets all this state.
''' </summary>
Public Class DataBaseService

    Private Shared mDataBaseBusiness As New Business.DataBaseBusiness
    Private Shared DataPath As String = System.IO.Directory.GetCurrentDirectory()
    Private Shared AppPath As String = System.Windows.Forms.Application.StartupPath

    Public Class DataBase
        Public Property Nombre As String

        Public ReadOnly Property StringConnection() As String
            Get
                Return _StringConnection
            End Get
        End Property
        Private _StringConnection As String

        Public Property Path() As String
            Get
                Return _Path
            End Get
            Set(ByVal value As String)
                _Path = value
                _StringConnection = "Provider=Microsoft.Jet.OLEDB.4.0 ;Data Source=" & value & "\MAINTraq.mdb;JET OLEDB:DataBase Password=<password>;"
            End Set
        End Property
        Private _Path As String
    End Class

    Public Shared Function GetDataBase() As System.Collections.IList
        Dim lst As System.Collections.IList = New ArrayList
        Dim DB As DataBase
        For Each Directorio As String In System.IO.Directory.GetDirectories(DataPath)
            If System.IO.File.Exists(Directorio & "\" & "MAINTraq.mdb") Then
                DB = New DataBase
                DB.Nombre = Directorio.Substring(Directorio.LastIndexOfAny({"\"c, "/"c}) + 1)
                DB.Path = Directorio
                lst.Add(DB)
            End If
        Next
        Return lst
    End Function

    Public Shared ReadOnly Property CanCreateDataBase() As Boolean
        Get
            Return System.IO.File.Exists(AppPath & "\" & "MAINTraq.mdb")
        End Get
    End Property

    Private Shared DBSeleccionada As DataBase
    Public Shared Function GetDataBaseSeleccionada() As DataBase
        Return DBSeleccionada
    End Function

    Public Shared Function DataBaseNameExits(ByVal Nombre As String) As Boolean
        Return System.IO.Directory.Exists(DataPath & "\" & Nombre)
    End Function

    Public Shared Function CreateDataBase(ByVal Nombre As String) As DataBase
        Try
            If Not CanCreateDataBase Then Return Nothing
            If System.IO.Directory.Exists(DataPath & "\" & Nombre) Then
                Return Nothing
            End If

            Dim DirInfo As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(DataPath & "\" & Nombre)
            If DirInfo.Exists Then
                DirInfo.Attributes = System.IO.FileAttributes.Normal
                System.IO.File.Copy(AppPath & "\" & "MAINTraq.mdb", DataPath & "\" & Nombre & "\" & "MAINTraq.mdb")
                If System.IO.File.Exists(DataPath & "\" & Nombre & "\" & "MAINTraq.mdb") Then
                    Dim FileInfo As New System.IO.FileInfo(DataPath & "\" & Nombre & "\" & "MAINTraq.mdb")
                    FileInfo.Attributes = System.IO.FileAttributes.Hidden
                    Dim DB As New DataBase
                    DB.Nombre = Nombre
                    DB.Path = DataPath & "\" & Nombre
                    Return DB
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function DeleteDataBase(ByVal DB As DataBase) As Boolean
        Try
            If System.IO.Directory.Exists(DataPath & "\" & DB.Nombre) Then
                System.IO.Directory.Delete(DataPath & "\" & DB.Nombre, True)
                Return Not System.IO.Directory.Exists(DataPath & "\" & DB.Nombre)
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function UpdateDataBase(ByRef DB As DataBase, ByVal NuevoNombre As String) As Boolean
        Try
            If System.IO.Directory.Exists(DataPath & "\" & NuevoNombre) Then Return False
            Dim DirInfo As New System.IO.DirectoryInfo(DB.Path)
            If DirInfo.Exists Then
                System.IO.Directory.Move(DB.Path, DataPath & "\" & NuevoNombre)
                If System.IO.Directory.Exists(DataPath & "\" & NuevoNombre) Then
                    DB.Nombre = NuevoNombre
                    DB.Path = DataPath & "\" & NuevoNombre
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Shared Function OpenDataBase(ByVal DB As DataBase) As Boolean

        DBSeleccionada = Nothing
        If mDataBaseBusiness.OpenDataBase(DB.StringConnection) Then
            DBSeleccionada = DB
            _Numero = mDataBaseBusiness.GetNumero()
            _Version = mDataBaseBusiness.GetVersion()
            If _Numero = 1 Then
                If SetActualDataBaseNumero() Then Return True
                CloseActualDataBase()
                Return False
            End If
            Return True
        End If

        Return False
    End Function

    Private Shared _Version As Integer
    Public Shared Function GetDataBaseVersion() As Integer
        Return _Version
    End Function

    Private Shared _Numero As Integer
    Public Shared Function GetDataBaseNumero() As Integer
        Return _Numero
    End Function

    Public Shared Function GetApplicationPath() As String
        Return AppPath
    End Function


    Public Shared Sub CloseActualDataBase()
        mDataBaseBusiness.CloseDataBase()
        DBSeleccionada = Nothing
        _Version = 0
        _Numero = 0
    End Sub


    Private Shared Function SetActualDataBaseNumero() As Boolean
        Dim RNGServiceProvider As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim Bytes(3) As Byte
        Dim Numero As Int32

        Do
            'Obtiene 4 bytes random
            RNGServiceProvider.GetBytes(Bytes)
            'Para evitar que el numero sea negativo se setea el ultimo bit en 0
            Bytes(3) = Bytes(3) And Not 128
            'Arma el numero
            Numero = CInt(Bytes(3)) << 24 Or CInt(Bytes(2)) << 16 Or CInt(Bytes(1)) << 8 Or CInt(Bytes(0))
        Loop Until Numero <> 1

        If mDataBaseBusiness.ActualizarNumero(Numero) Then
            _Numero = Numero
            Return True
        Else
            Return False
        End If

    End Function

End Class
