' Builds a serializable snapshot of one machine from its integer id. The snapshot holds the
' Maquina entity, its image, one PuntoPack for each lightweight point, and each Frecuencia the
' service returns. Everything is fetched eagerly in the constructor, and the lists are exposed
' through read-only properties.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports System.Collections
<Serializable()> _
Public Class MaquinaPack
    Private _MaquinaEntity As Maquina
    Private _MaquinaImage As Image
    Private _PuntosPack As New ArrayList
    Private _FrecuenciasPack As New ArrayList

    Friend Sub New(ByVal Maquina As Integer)
        Me._MaquinaEntity = MaquinaService.GetMaquina(Maquina)
        Me._MaquinaImage = MaquinaService.GetImagenDeMaquina(Maquina)
        For Each pl As PuntoLiviano In PuntoService.GetPuntosLivianos(Maquina)
            ' Each point is wrapped in its own PuntoPack, built from the point's id.
            Me._PuntosPack.Add(New PuntoPack(pl.Punto))
        Next
        For Each f As Frecuencia In FrecuenciaService.GetFrecuencias(Maquina)
            ' Frequencies are stored as the entities themselves, unlike points, which are wrapped.
            Me._FrecuenciasPack.Add(f)
        Next
    End Sub

    Public ReadOnly Property MaquinaImage() As Image
        Get
            Return Me._MaquinaImage
        End Get
    End Property

    Public ReadOnly Property MaquinaEntity() As Maquina
        Get
            Return Me._MaquinaEntity
        End Get
    End Property

    Public ReadOnly Property PuntosPack() As Collections.IList
        Get
            Return Me._PuntosPack
        End Get
    End Property

    Public ReadOnly Property FrecuenciasPack() As Collections.IList
        Get
            Return Me._FrecuenciasPack
        End Get
    End Property
End Class
