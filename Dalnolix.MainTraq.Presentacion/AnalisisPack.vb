' Holds one Analisis entity supplied by code in the same assembly and exposes it read-only; the
' class is marked serializable.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion.Propiedades
Imports System.Windows.Forms
<Serializable()> _
Public Class AnalisisPack

    Private _AnalisisEntity As Analisis

    Friend Sub New(ByVal Anl As Analisis)
        _AnalisisEntity = Anl
    End Sub

    Public ReadOnly Property AnalisisEntity() As Analisis
        Get
            Return Me._AnalisisEntity
        End Get
    End Property
End Class
