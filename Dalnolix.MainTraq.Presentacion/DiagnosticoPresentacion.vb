' Presentation entry points for a Diagnostico identified by an integer id: fetching it, showing it
' in an edit dialog, and deleting it. Changes are broadcast through a single shared
' DiagnosticosEvents instance, so every subscriber to Events hears updates and deletions made by
' any caller. ShowProperty raises OnUpdated only when the dialog returns OK. Eliminar deletes the
' record through the service, removes the diagnostic's folder on disk, and then raises OnDeleted.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion.Propiedades
Imports System.Windows.Forms

Public Class DiagnosticoPresentacion

    ''' <summary>
    ''' Outside code can subscribe to these events, while the Friend Raise methods let only this
    ''' assembly trigger them.
    ''' </summary>
    Public Class DiagnosticosEvents
        Public Event OnUpdated(ByVal Diagnostico As Diagnostico)
        Public Event OnDeleted(ByVal Diagnostico As Integer)

        Friend Sub RaiseOnDeleted(ByVal Diagnostico As Integer)
            RaiseEvent OnDeleted(Diagnostico)
        End Sub

        Friend Sub RaiseOnUpdated(ByVal Diagnostico As Diagnostico)
            RaiseEvent OnUpdated(Diagnostico)
        End Sub
    End Class

    Private Shared _DiagnosticosEvents As New DiagnosticosEvents
    Public Shared ReadOnly Property Events() As DiagnosticosEvents
        Get
            Return DiagnosticoPresentacion._DiagnosticosEvents
        End Get
    End Property

    Public Shared Function GetEntity(ByVal Diagnostico As Integer) As Diagnostico
        Return DiagnosticoService.GetDiagnostico(Diagnostico)
    End Function

    Public Shared Sub ShowProperty(ByVal Diagnostico As Integer, _
                                Optional ByVal SoloLectura As Boolean = False)
        Using ofrm As New FormDiagnostico(DiagnosticoService.GetDiagnostico(Diagnostico), SoloLectura)
            If ofrm.ShowDialog() = DialogResult.OK Then
                DiagnosticoPresentacion._DiagnosticosEvents.RaiseOnUpdated(ofrm.Diagnostico)
            End If
        End Using
    End Sub

    Public Shared Sub Eliminar(ByVal Diagnostico As Integer, ByVal MaquinaPadre As Integer)
        DiagnosticoService.DeleteDiagnostico(Diagnostico, MaquinaPadre)
        Dim PathDiagnostico As String
        Dim c As String = System.IO.Path.DirectorySeparatorChar
        ' The path is built as the database path, the message text for "Diagnosticos", and the id,
        ' joined by the platform separator; for id 42 the final folder is named 42.
        PathDiagnostico = DataBaseService.GetDataBaseSeleccionada.Path & c & _
                        MsgService.GetMsg("Diagnosticos") & c & _
                        Diagnostico.ToString
        If System.IO.Directory.Exists(PathDiagnostico) Then
            ' Folder removal is best effort: any exception is caught and ignored, so OnDeleted is
            ' still raised even if the files remain.
            Try
                System.IO.Directory.Delete(PathDiagnostico, True)
            Catch ex As Exception
            End Try
        End If
        _DiagnosticosEvents.RaiseOnDeleted(Diagnostico)
    End Sub
End Class
