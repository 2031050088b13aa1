' Shared layer between screens and the service layer for maintenance records: it loads one by id,
' opens its property dialog, and deletes it along with its folder on disk. Changes go out through
' one shared MantenimientosEvents instance, so every subscriber hears updates and deletions from
' any caller.
Imports System.IO
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class MantenimientoPresentacion

#Region "Eventos"
    Private Shared _MantenimientosEvents As New MantenimientosEvents
    Public Shared ReadOnly Property Events() As MantenimientosEvents
        Get
            Return _MantenimientosEvents
        End Get
    End Property
    Public Class MantenimientosEvents
        Public Event OnUpdated(ByVal Mantenimiento As Mantenimiento)
        Public Event OnDeleted(ByVal Mantenimiento As Integer)
        ''' <summary>
        ''' Raisers are Friend, so code outside this assembly can subscribe but not fire the events.
        ''' </summary>
        Friend Sub RaiseOnDeleted(ByVal Mantenimiento As Integer)
            RaiseEvent OnDeleted(Mantenimiento)
        End Sub
        Friend Sub RaiseOnUpdated(ByVal Mantenimiento As Mantenimiento)
            RaiseEvent OnUpdated(Mantenimiento)
        End Sub
    End Class
#End Region

#Region "Obtener Datos"
    Public Shared Function GetEntity(ByVal Mantenimiento As Integer) As Mantenimiento
        Return MantenimientoService.GetMantenimiento(Mantenimiento)
    End Function
#End Region

#Region "Ventanas"
    Public Shared Overloads Sub ShowProperty(ByVal Mantenimiento As Integer, Optional ByVal SoloLectura As Boolean = False)
        Using Datos As New MainTraq.Presentacion.Propiedades.FormMantenimiento(MantenimientoService.GetMantenimiento(Mantenimiento), SoloLectura)
            ' Subscribers are told only when the dialog closes with OK; a cancel raises nothing.
            If Datos.ShowDialog() = DialogResult.OK Then
                _MantenimientosEvents.RaiseOnUpdated(Datos.Mantenimiento)
            End If
        End Using
    End Sub
#End Region

#Region "Acciones"
    Public Shared Overloads Sub Eliminar(ByVal Mantenimiento As Integer)
        MantenimientoService.DeleteMantenimiento(Mantenimiento)
        ' For id 42 this is the database path, the localized "Mantenimientos" text and "42",
        ' joined by separators.
        Dim DirectoryPath As String = DataBaseService.GetDataBaseSeleccionada.Path & System.IO.Path.DirectorySeparatorChar & MsgService.GetMsg("Mantenimientos") & System.IO.Path.DirectorySeparatorChar & Mantenimiento.ToString
        If System.IO.Directory.Exists(DirectoryPath) Then
            ' Folder removal errors are swallowed, so OnDeleted still fires even if files remain.
            Try
                System.IO.Directory.Delete(DirectoryPath, True)
            Catch ex As Exception
            End Try

        End If
        _MantenimientosEvents.RaiseOnDeleted(Mantenimiento)
    End Sub
#End Region

End Class
