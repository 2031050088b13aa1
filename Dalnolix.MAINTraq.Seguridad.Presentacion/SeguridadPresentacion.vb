' Reconciles the security folder records with the root folders of each database that can be
' opened, and builds per-database presentation objects from the result. It also passes user,
' module and folder-permission operations straight through to the security services.
' ChequearIntegridad opens each database in turn, matches root folders against security records
' keyed by code, inserts missing records and deletes leftovers. It closes every database it opened
' in a Finally block. SetearModulos diffs two module lists into updates, deletes and inserts, and
' the nested classes are plain holders filled by ChequearIntegridad.
Option Explicit On
Imports Dalnolix.MainTraq.Service

Public Class SeguridadPresentacion

    ''' <summary>
    ''' Returns one DataBasePresentacion for each database that opens, reports version 1 or 2, and
    ''' has at least one root folder. DataBases starts as the security side's list of database
    ''' names, and each processed database is removed from it. Any name still left at the end has
    ''' all its security folders dropped by DeleteCarpetas. That includes databases that failed to
    ''' open or reported another version.
    ''' </summary>
    Public Shared Function ChequearIntegridad() As ArrayList
        ' Keyed by the security folder's Codigo and reused across databases, so it is cleared
        ' after each one. Hashtable.Add throws on a duplicate Codigo, and the Finally block still
        ' closes the database.
        Dim CarpetasSeguridad As New Hashtable
        Dim Resultado As ArrayList = New ArrayList
        Dim DataBases As ArrayList = Seguridad.Service.CarpetaService.GetDataBases()
        Dim objDataPresentacion As DataBasePresentacion
        For Each DB As DataBaseService.DataBase In DataBaseService.GetDataBase
            If DataBaseService.OpenDataBase(DB) = True Then
                Try

                If DataBaseService.GetDataBaseVersion() = 1 Or DataBaseService.GetDataBaseVersion() = 2 Then
                    objDataPresentacion = New DataBasePresentacion
                    objDataPresentacion.Nombre = DB.Nombre
                    For Each objCarpeta As Seguridad.Entity.Carpeta In Seguridad.Service.CarpetaService.GetCarpetasDeDataBase(DB.Nombre)
                        CarpetasSeguridad.Add(objCarpeta.Codigo, objCarpeta)
                    Next

                    Dim objCarpetaPresentacion As CarpetaPresentacion
                    For Each objCarpetaMT As MainTraq.Entity.Carpeta In CarpetaService.GetRaices()
                        objCarpetaPresentacion = New CarpetaPresentacion

                        objCarpetaPresentacion.Nombre = objCarpetaMT.Nombre
                        objCarpetaPresentacion.CodigoMT = objCarpetaMT.IdCarpeta
                        ' Matched entries are removed so that only orphans remain for the delete
                        ' loop. For example, with security codes {3, 5, 8} and root ids {3, 5},
                        ' codes 3 and 5 are matched and removed, and code 8 is deleted.
                        If CarpetasSeguridad.Contains(objCarpetaMT.IdCarpeta) Then
                            objCarpetaPresentacion.Id = CType(CarpetasSeguridad.Item(objCarpetaMT.IdCarpeta), Seguridad.Entity.Carpeta).IdCarpeta
                            CarpetasSeguridad.Remove(objCarpetaMT.IdCarpeta)
                        Else
                            Dim objNuevoSer As New Seguridad.Entity.Carpeta
                            objNuevoSer.Codigo = objCarpetaMT.IdCarpeta
                            objNuevoSer.DataBase = DB.Nombre
                            Seguridad.Service.CarpetaService.InsertCarpeta(objNuevoSer)
                            ' Id takes whatever IdCarpeta holds once InsertCarpeta returns.
                            objCarpetaPresentacion.Id = objNuevoSer.IdCarpeta
                        End If

                        objDataPresentacion.Carpetas.Add(objCarpetaPresentacion)
                    Next
                    ' The table is not modified while its Keys are enumerated, because
                    ' DeleteCarpeta only touches storage. The Clear that follows leaves the table
                    ' empty for the next database.
                    For Each Key As Object In CarpetasSeguridad.Keys
                        Seguridad.Service.CarpetaService.DeleteCarpeta(CType(Key, Integer), objDataPresentacion.Nombre)
                    Next
                    CarpetasSeguridad.Clear()
                    If objDataPresentacion.Carpetas.Count > 0 Then
                        Resultado.Add(objDataPresentacion)
                    End If
                    ' ArrayList.Remove drops the first equal string and does nothing if the name
                    ' is absent.
                    DataBases.Remove(objDataPresentacion.Nombre)
                End If
                Finally
                    DataBaseService.CloseActualDataBase()
                End Try
            End If
        Next

        For Each sDB As String In DataBases
            Seguridad.Service.CarpetaService.DeleteCarpetas(sDB)
        Next

        Return Resultado
    End Function

    Public Shared Sub InsertPermisoCarpeta(ByVal Usuario As Integer, ByVal Carpeta As Integer)
        Seguridad.Service.CarpetasDeUsuariosService.InsertCarpeta(Carpeta, Usuario)
    End Sub

    Public Shared Sub DeletePermisoCarpeta(ByVal Usuario As Integer, ByVal Carpeta As Integer)
        Seguridad.Service.CarpetasDeUsuariosService.DeleteCarpeta(Carpeta, Usuario)
    End Sub

    Public Shared Function GetModulosDeUsuario(ByVal Usuario As Integer) As System.Collections.IList
        Return Seguridad.Service.ModulosDeUsuariosService.GetModulosDeUsuario(Usuario)
    End Function

    ''' <summary>
    ''' Always returns Nothing after deleting all of the user's modules.
    ''' </summary>
    Public Shared Function EliminarModulos(ByVal Usuario As Integer) As Object
        Seguridad.Service.ModulosDeUsuariosService.DeleteModulosDeUsuario(Usuario)
        Return Nothing
    End Function
    ''' <summary>
    ''' Modules are matched by Modulo. Borrar set to True means the existing module was found in the
    ''' new list and is kept, not deleted. ModulosNuevos is the caller's list and is emptied of
    ''' matched entries, so whatever is left afterwards is inserted. For example, existing {A:read,
    ''' B:write} and new {A:write, C:read} update A, delete B and insert C.
    ''' </summary>
    Public Shared Sub SetearModulos(ByVal Usuario As Integer, ByVal ModulosNuevos As ArrayList, ByVal ModulosExistentes As ArrayList)

        Dim Borrar As Boolean = False
        For Each ModuloE As Seguridad.Entity.ModuloDeUsuario In ModulosExistentes

            Borrar = False
            For Each ModuloN As Seguridad.Entity.ModuloDeUsuario In ModulosNuevos
                If ModuloE.Modulo = ModuloN.Modulo Then
                    Borrar = True
                    ' Removing from the list being enumerated is only workable because Exit For
                    ' follows at once. Continuing the loop would make the enumerator throw
                    ' InvalidOperationException.
                    ModulosNuevos.Remove(ModuloN)
                    ' Only a changed Permiso triggers a write, so unchanged modules cost no
                    ' service call.
                    If ModuloE.Permiso <> ModuloN.Permiso Then
                        Seguridad.Service.ModulosDeUsuariosService.UpdateModulodeUsuario(Usuario, ModuloN)
                    End If
                    Exit For
                End If
            Next

            If Not Borrar Then
                Seguridad.Service.ModulosDeUsuariosService.DeleteModulodeUsuario(Usuario, ModuloE)
            End If
        Next

        For Each Modulo As Seguridad.Entity.ModuloDeUsuario In ModulosNuevos
            Seguridad.Service.ModulosDeUsuariosService.InsertModuloDeUsuario(Usuario, Modulo)
        Next
    End Sub

    Public Shared Function SelectDataBase() As Boolean
        Return Seguridad.Service.SeguridadDBService.SelectDataBase()
    End Function
    Public Shared Function CloseDataBase() As Boolean
        Return Seguridad.Service.SeguridadDBService.CloseDataBase()
    End Function

    Public Shared Function GetUsuario(ByVal Usuario As String) As Seguridad.Entity.Usuario
        Return Seguridad.Service.UsuarioService.GetUsuario(Usuario)
    End Function

    ''' <summary>
    ''' Maps each database name to an ArrayList of the Codigo values of the user's folders in it. A
    ''' database name returned twice by the service would make Hashtable.Add throw.
    ''' </summary>
    Public Shared Function GetDByCarpetasDeUsuario(ByVal Usuario As Integer) As Collections.Hashtable
        Dim Resultado As New Collections.Hashtable
        Dim CarpetasDeUsuario As ArrayList
        For Each DB As String In Seguridad.Service.CarpetaService.GetDataBasesDeUsuario(Usuario)
            CarpetasDeUsuario = New ArrayList
            For Each Carpeta As Seguridad.Entity.Carpeta In Seguridad.Service.CarpetaService.GetCarpetasDeUsuario(Usuario, DB)
                CarpetasDeUsuario.Add(Carpeta.Codigo)
            Next
            Resultado.Add(DB, CarpetasDeUsuario)
        Next
        Return Resultado
    End Function

    Public Shared Function HayUsuarios() As Boolean
        Return Seguridad.Service.UsuarioService.HayUsuarios()
    End Function

    Public Shared Function GetUsuarios() As System.Collections.IList
        Return Seguridad.Service.UsuarioService.GetUsuarios()
    End Function

    Public Shared Sub InsertUsuario(ByRef entity As Seguridad.Entity.Usuario)
        Seguridad.Service.UsuarioService.InsertUsuario(entity)
    End Sub

    Public Shared Sub DeleteUsuario(ByVal Usuario As Integer)
        Seguridad.Service.UsuarioService.DeleteUsuario(Usuario)
    End Sub

    Public Shared Sub UpdateUsuario(ByVal Usuario As Seguridad.Entity.Usuario)
        Seguridad.Service.UsuarioService.UpdateUsuario(Usuario)
    End Sub

    Public Shared Sub CopiarDatosDeUsuario(ByVal UsuarioFuente As Integer, ByVal UsuarioDestino As Integer)
        Seguridad.Service.UsuarioService.CopiarDatosDeUsuario(UsuarioFuente, UsuarioDestino)
    End Sub

    ''' <summary>
    ''' Id holds the security folder's IdCarpeta. CodigoMT holds the root folder's IdCarpeta, which
    ''' the security record stores as Codigo.
    ''' </summary>
    Public Class CarpetaPresentacion
        Private _Nombre As String
        Public Property Nombre() As String
            Get
                Return _Nombre
            End Get
            Set(ByVal Value As String)
                _Nombre = Value
            End Set
        End Property
        Private _Id As Integer
        Public Property Id() As Integer
            Get
                Return _Id
            End Get
            Set(ByVal Value As Integer)
                _Id = Value
            End Set
        End Property
        Private _CodigoMT As Integer
        Public Property CodigoMT() As Integer
            Get
                Return _CodigoMT
            End Get
            Set(ByVal Value As Integer)
                _CodigoMT = Value
            End Set
        End Property
    End Class

    Public Class DataBasePresentacion
        Private _Nombre As String
        Public Property Nombre() As String
            Get
                Return _Nombre
            End Get
            Set(ByVal Value As String)
                _Nombre = Value
            End Set
        End Property
        ''' <summary>
        ''' Starts as an empty list, so ChequearIntegridad can add to it without any setup.
        ''' </summary>
        Private _Carpetas As New ArrayList
        Public Property Carpetas() As ArrayList
            Get
                Return _Carpetas
            End Get
            Set(ByVal Value As ArrayList)
                _Carpetas = Value
            End Set
        End Property
    End Class

End Class
