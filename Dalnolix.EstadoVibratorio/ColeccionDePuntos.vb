''' <summary>
''' Stores ClsPunto items in the base class's inner list, and raises an event after each add, each
''' actual removal and each clear so listeners can react. CantidadEspectros counts Add calls since
''' the last Clear. Remove leaves it unchanged, so it can differ from Count. The default Item
''' property casts each stored object back to ClsPunto.
''' </summary>
Public Class ColeccionDePuntos
    Inherits System.Collections.CollectionBase
    Public Event OnCleared()
    Public Event OnPuntoAdded()
    Public Event OnPuntoRemoved()
    Private CantidadEspectros As Integer = 0
    Default Public ReadOnly Property Item(ByVal index As Integer) As ClsPunto
        Get
            Return CType(List(index), ClsPunto)
        End Get
    End Property

    Public Function Add(ByVal value As ClsPunto) As Integer
        ' List.Add returns the zero-based position of the new item, for example 0 for the first
        ' point, and that position is returned to the caller.
        Dim retorno As Integer = List.Add(value)
        CantidadEspectros += 1
        RaiseEvent OnPuntoAdded()
        Return retorno
    End Function
    Public Function IndexOf(ByVal value As ClsPunto) As Integer
        Return (List.IndexOf(value))
    End Function
    Public Sub Remove(ByVal value As ClsPunto)
        ' Removing a point that is not in the list does nothing and raises no event.
        If Contains(value) Then
            List.Remove(value)
            RaiseEvent OnPuntoRemoved()
        End If
    End Sub
    Public Function Contains(ByVal value As ClsPunto) As Boolean
        Return (List.Contains(value))
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If value.GetType() IsNot GetType(ClsPunto) Then
        End If
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If value.GetType() IsNot GetType(ClsPunto) Then
        End If
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If newValue.GetType() IsNot GetType(ClsPunto) Then
        End If
    End Sub

    Protected Overrides Sub OnValidate(ByVal value As Object)
        If value.GetType() IsNot GetType(ClsPunto) Then
        End If
    End Sub

    ''' <summary>
    ''' Overloads hides the base Clear rather than overriding it. A call made through a
    ''' CollectionBase reference runs the base Clear and skips the counter reset and OnCleared.
    ''' </summary>
    Public Overloads Sub Clear()
        CantidadEspectros = 0
        MyBase.Clear()
        RaiseEvent OnCleared()
    End Sub
End Class
