' Builds a serializable snapshot of a folder from its integer id. The snapshot holds the Carpeta
' entity, one MaquinaPack for each lightweight machine in the folder, and one nested CarpetaPack
' for each lightweight subfolder, all loaded eagerly in the constructor.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports System.Collections
<Serializable()> _
Public Class CarpetaPack
    Private _CarpetaEntity As Carpeta
    Private _MaquinaPack As New ArrayList
    Private _CarpetaPack As New ArrayList

    Friend Sub New(ByVal Carpeta As Integer)
        Me._CarpetaEntity = CarpetaService.GetCarpeta(Carpeta)

        For Each ml As MaquinaLiviana In MaquinaService.GetMaquinasLivianas(Carpeta)
            Me._MaquinaPack.Add(New MaquinaPack(ml.Maquina))
        Next
        For Each cl As CarpetaLiviana In CarpetaService.GetCarpetasLivianas(Carpeta)
            ' This call is recursive: each child constructor loads its own subfolders and
            ' machines, so building one pack walks the whole tree below the folder through the
            ' services.
            Me._CarpetaPack.Add(New CarpetaPack(cl.Carpeta))
        Next
    End Sub

    Public ReadOnly Property CarpetaEntity() As Carpeta
        Get
            Return Me._CarpetaEntity
        End Get
    End Property

    ''' <summary>
    ''' Returns the internal ArrayList itself rather than a copy, so callers can change the pack's
    ''' contents.
    ''' </summary>
    Public ReadOnly Property CarpetaPack() As Collections.IList
        Get
            Return Me._CarpetaPack
        End Get
    End Property

    Public ReadOnly Property MaquinaPack() As Collections.IList
        Get
            Return Me._MaquinaPack
        End Get
    End Property
End Class
