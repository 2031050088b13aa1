''' <summary>
''' Keeps up to ten ClsFdo objects in a list and notifies listeners of changes made through it. Add,
''' Remove and Clear keep the private counter CantidadFdo in step with the items they handle, and
''' raise OnFdoAdded, OnFdoRemoved or OnCleared. Items are read back by index through the default
''' Item property. The constructor is Friend, so instances can only be created inside this assembly.
''' </summary>
Public Class ClsColeccionDeFdos
    Inherits CollectionBase

    Public Event OnFdoRemoved(ByVal F As ClsFdo)
    Public Event OnFdoAdded(ByVal F As ClsFdo)
    Public Event OnCleared()

    Friend Sub New()

    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As ClsFdo
        Get
            Return Me.List(index)
        End Get
    End Property

    Private CantidadFdo As Integer = 0

    Public Function Add(ByVal value As ClsFdo) As Integer
        ' At ten items Add returns -1, leaves the list and counter unchanged, and raises no event.
        If CantidadFdo = 10 Then Return -1
        CantidadFdo += 1

        ' The event fires before List.Add, so handlers run while the new item is not yet in the
        ' list.
        RaiseEvent OnFdoAdded(value)

        Return List.Add(value)

    End Function

    Public Function IndexOf(ByVal value As ClsFdo) As Integer
        Return Me.List.IndexOf(value)
    End Function

    Public Sub Remove(ByVal value As ClsFdo)
        If Not Me.Contains(value) Then Exit Sub
        CantidadFdo -= 1
        List.Remove(value)

        RaiseEvent OnFdoRemoved(value)
    End Sub

    Public Function Contains(ByVal value As ClsFdo) As Boolean
        Return List.Contains(value)
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If value.GetType IsNot GetType(ClsFdo) Then
            'El elemento a insertar no es un FDO
        End If
    End Sub
    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If value.GetType IsNot GetType(ClsFdo) Then
            'El elemento a borrar no es un FDO
        End If
    End Sub
    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If newValue.GetType IsNot GetType(ClsFdo) Then
            'El elemento a sustituir no es un FDO
        End If
    End Sub
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If value.GetType IsNot GetType(ClsFdo) Then
            'Se esta validando un objeto que no es un FDO
        End If
    End Sub


    Public Shadows Sub Clear()
        CantidadFdo = 0

        MyBase.Clear()
        RaiseEvent OnCleared()
    End Sub

End Class
