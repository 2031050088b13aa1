Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports System.Collections
Imports Dalnolix.MainTraq.Presentacion.Propiedades
Imports System.Windows.Forms
<Serializable()> _
Public Class PuntoPack

    Private _PuntoEntity As Punto
    Private _AnalisisPack As New ArrayList

    Friend Sub New(ByVal Punto As Integer)
        ' The point and its analyses are loaded once here by the same id; nothing in this class
        ' reloads them afterwards.
        Me._PuntoEntity = PuntoService.GetPunto(Punto)
        ' Items are AnalisisPack wrappers, not Analisis entities; readers unwrap them through
        ' AnalisisEntity.
        For Each a As Analisis In AnalisisService.GetAnalisisDePunto(Punto)
            Me._AnalisisPack.Add(New AnalisisPack(a))
        Next
    End Sub

    Public ReadOnly Property PuntoEntity() As Punto
        Get
            Return Me._PuntoEntity
        End Get
    End Property

    ''' <summary>
    ''' Returns the internal list itself rather than a copy, so a caller that adds or removes items
    ''' changes this pack's contents.
    ''' </summary>
    Public ReadOnly Property AnalisisPack() As Collections.IList
        Get
            Return Me._AnalisisPack
        End Get
    End Property
End Class
