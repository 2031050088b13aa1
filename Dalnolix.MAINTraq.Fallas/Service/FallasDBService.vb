' Locates the Fallas database file and opens or closes it through FallasDBBusiness. On first use,
' the shared constructor copies the database from the application folder into the current
' directory when it is absent there, so queries run against that working copy and the file in the
' application folder is left untouched.
Imports Dalnolix.MAINTraq.Fallas.Business
Imports System.IO
Imports System.Windows.Forms

Namespace Service
    Public Class FallasDBService

        '///////////////////////////////////////////////////////////////////
        ' Members
        '///////////////////////////////////////////////////////////////////
        ' private 
        Protected Shared mFallaDBBusiness As New FallasDBBusiness
        Private Shared DataPath As String = System.IO.Directory.GetCurrentDirectory()
        Private Shared AppPath As String = Application.StartupPath
        Private Const VERSION_ACTUAL As Integer = 2

        Shared Sub New()
            Dim STestFile As String = DataPath + "\MAINTraq-Fallas.mdb"
            Dim SFile As String = AppPath + "\MAINTraq-Fallas.mdb"
            If Not File.Exists(STestFile) Then
                If File.Exists(SFile) Then
                    ' An existing copy in the current directory is never overwritten.
                    File.Copy(SFile, STestFile)
                End If
            End If
        End Sub
        ' public 
        Public Shared Function SelectDataBase(ByRef TextoError As Object) As Boolean
            Dim Conexion As String
            Conexion = "Provider=Microsoft.Jet.OLEDB.4.0 ;Data Source=" _
                + DataPath _
                + "\MAINTraq-Fallas.mdb;" _
                + "JET OLEDB:DataBase Password=YOUR_DB_PASSWORD;"

            ' TextoError is written only on failure and keeps its incoming value on success.
            If mFallaDBBusiness.SelectDataBase(Conexion) Then
                Return True
            Else
                TextoError = "No se pudo abrir la Base de Datos de Fallas"
                Return False
            End If

        End Function
        Public Shared Function CloseDataBase() As Boolean
            Return mFallaDBBusiness.CloseDataBase()
        End Function

    End Class
End Namespace
