' ClsEtiqueta holds a text and a frequency, and raises OnChanges only when one of them actually
' changes. ClsColeccionDeEtiquetas subscribes to each member's OnChanges and re-raises it as its
' own event. Every add, insert, replace and remove re-sorts the inner list by ascending frequency
' and then raises OnChanges, so an index given to or returned by these calls does not stay valid.
Option Explicit On
Option Strict On
Imports VentanasDeDialogo
Imports Dalnolix.VentanasDeDialogo

Public Class ClsEtiqueta
    ''' <summary>
    ''' The frequency is stored as text and converted with CStr and CSng on every read and
    ''' comparison.
    ''' </summary>
    Private _Texto, _Frecuencia As String

    Friend Event OnChanges()

    Sub New(ByVal Texto As String, ByVal Frecuencia As Single)
        _Texto = Texto
        _Frecuencia = CStr(Frecuencia)
    End Sub

    Friend Visible As Boolean

    Public Property Texto() As String
        Get
            Return _Texto
        End Get
        Set(ByVal Value As String)
            If _Texto <> Value Then
                _Texto = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Public Property Frecuencia() As Single
        Get
            Return CSng(_Frecuencia)
        End Get
        Set(ByVal Value As Single)
            ' The stored text is converted back before comparing, so assigning the same value
            ' raises no event.
            If CSng(_Frecuencia) <> Value Then
                _Frecuencia = CStr(Value)
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

End Class

Public Class ClsColeccionDeEtiquetas : Inherits CollectionBase


    ''' <summary>
    ''' Orders labels by ascending Frecuencia and returns 0 for equal frequencies, so after
    ''' ArrayList.Sort, which is not stable, labels with the same frequency have no fixed relative
    ''' order.
    ''' </summary>
    Private Class Comparador : Implements IComparer
        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim a, b As Single
            a = CType(x, ClsEtiqueta).Frecuencia
            b = CType(y, ClsEtiqueta).Frecuencia
            If a = b Then
                Return 0
            ElseIf a > b Then
                Return 1
            Else
                Return -1
            End If
        End Function
    End Class

    Public Event OnChanges()

    ''' <summary>
    ''' Only re-raises the event, so if a member's Frecuencia changes, the list order is not updated
    ''' until the next add, insert, replace or remove.
    ''' </summary>
    Private Sub CambioEnEtiqueta()
        RaiseEvent OnChanges()
    End Sub

    Default Property Item(ByVal index As Integer) As ClsEtiqueta
        Get
            Return CType(List(index), ClsEtiqueta)
        End Get
        Set(ByVal value As ClsEtiqueta)
            ' Detaches the old label before the swap, so it no longer triggers this collection's
            ' event.
            RemoveHandler CType(List(index), ClsEtiqueta).OnChanges, AddressOf CambioEnEtiqueta
            AddHandler value.OnChanges, AddressOf CambioEnEtiqueta
            List(index) = value
            Sort()
            RaiseEvent OnChanges()
        End Set
    End Property

    Function Add(ByVal value As ClsEtiqueta) As Integer
        AddHandler value.OnChanges, AddressOf CambioEnEtiqueta
        ' This index is taken before sorting; e.g. adding frequency 5 to labels at 10 and 20
        ' returns 2, but the label ends up at position 0.
        Dim indice As Integer = List.Add(value)
        Sort()
        RaiseEvent OnChanges()
        Return indice
    End Function

    Function IndexOf(ByVal value As ClsEtiqueta) As Integer
        Return List.IndexOf(value)
    End Function

    ''' <summary>
    ''' The index only places the item until the following Sort decides its final position.
    ''' </summary>
    Sub Insert(ByVal index As Integer, ByVal value As ClsEtiqueta)
        AddHandler value.OnChanges, AddressOf CambioEnEtiqueta
        List.Insert(index, value)
        Sort()
        RaiseEvent OnChanges()
    End Sub

    Sub Remove(ByVal value As ClsEtiqueta)
        List.Remove(value)
        RemoveHandler value.OnChanges, AddressOf CambioEnEtiqueta
        Sort()
        RaiseEvent OnChanges()
    End Sub

    Function Contains(ByVal value As ClsEtiqueta) As Boolean
        Return List.Contains(value)
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If value.GetType IsNot GetType(ClsEtiqueta) Then
        End If
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If value.GetType IsNot GetType(ClsEtiqueta) Then
        End If
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If newValue.GetType IsNot GetType(ClsEtiqueta) Then
        End If
    End Sub

    Protected Overrides Sub OnValidate(ByVal value As Object)
        If value.GetType IsNot GetType(ClsEtiqueta) Then
        End If
    End Sub

    Sub Clear()

        Dim temp As ClsEtiqueta
        ' Handlers are detached before the list is emptied, because MyBase.Clear does not call
        ' this class's Remove.
        For Each temp In Me
            RemoveHandler temp.OnChanges, AddressOf CambioEnEtiqueta
        Next
        MyBase.Clear()
        RaiseEvent OnChanges()

    End Sub

    Private Sub Sort()
        ' Sorting InnerList directly moves the items without going through the OnSet and
        ' OnValidate hooks.
        InnerList.Sort(New Comparador)
    End Sub


End Class
