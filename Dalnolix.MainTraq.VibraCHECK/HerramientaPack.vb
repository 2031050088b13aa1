' Collects route or machine entities into serializable packs, each tied to one folder string.
' Callers add items, check whether any exist, read them back through the live internal list and
' clear them for reuse.
Imports System.Collections
Imports System
<Serializable()> _
Public Class RutaPack

    Private m_Carpeta As String
    Private m_Rutas As New ArrayList

    Public Sub AddRuta(ByVal Entity As Dalnolix.MainTraq.Entity.Ruta, ByVal Carpeta As String)
        m_Rutas.Add(Entity)
        ' Each call overwrites the folder, so only the last value passed is kept.
        m_Carpeta = Carpeta
    End Sub

    Public ReadOnly Property Carpeta() As String
        Get
            Return m_Carpeta
        End Get
    End Property

    Public Sub ClearRutas()
        m_Rutas.Clear()
    End Sub

    Public Function GetRutas() As IList
        ' Returns the internal list itself, so changes made through it alter the pack.
        Return m_Rutas
    End Function

    Public Function RutaNotEmpty() As Boolean
        Return m_Rutas.Count > 0
    End Function

End Class

<Serializable()> _
Public Class MaquinaPack

    Private m_Maquinas As New ArrayList
    Private m_Carpeta As String

    Public Sub AddMaquina(ByVal Entity As Dalnolix.MainTraq.Entity.Maquina, ByVal Carpeta As String)
        m_Maquinas.Add(Entity)
        ' As in RutaPack, the last folder passed wins.
        m_Carpeta = Carpeta
    End Sub

    Public ReadOnly Property Carpeta() As String
        Get
            Return m_Carpeta
        End Get
    End Property

    Public Sub ClearMaquinas()
        m_Maquinas.Clear()
    End Sub

    Public Function GetMaquinas() As IList
        Return m_Maquinas
    End Function

    Public Function MaquinaNotEmpty() As Boolean
        Return m_Maquinas.Count > 0
    End Function


End Class
