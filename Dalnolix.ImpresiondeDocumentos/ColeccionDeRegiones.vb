''' <summary>
''' Typed list of I_Region items built on CollectionBase: Add, IndexOf, Insert, Remove and Contains
''' forward to the inner List, and the indexer casts each stored object back to I_Region. Documento
''' keeps its page regions here and walks them in order, so list order is print order. That walk
''' happens both when laying the regions out and when drawing each page.
''' </summary>
Public Class ColeccionDeRegiones
    Inherits System.Collections.CollectionBase

    Default Public Property Item(ByVal index As Integer) As I_Region
        Get
            Return CType(List(index), I_Region)
        End Get
        Set(ByVal value As I_Region)
            List(index) = value
        End Set
    End Property

    Public Function Add(ByVal value As I_Region) As Integer
        Return (List.Add(value))
	End Function 'Add

	Public Function IndexOf(ByVal value As I_Region) As Integer
		Return (List.IndexOf(value))
	End Function 'IndexOf

	Public Sub Insert(ByVal index As Integer, ByVal value As I_Region)
		List.Insert(index, value)
    End Sub 'Insert

	Public Sub Remove(ByVal value As I_Region)
		List.Remove(value)
	End Sub 'Remove


	Public Function Contains(ByVal value As I_Region) As Boolean
		Return (List.Contains(value))
	End Function 'Contains

	Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
		If value.GetType() IsNot GetType(I_Region) Then

        End If
	End Sub 'OnInsert

	Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
		If value.GetType() IsNot GetType(I_Region) Then

        End If
	End Sub 'OnRemove

	Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
		If newValue.GetType() IsNot GetType(I_Region) Then

        End If
    End Sub 'OnSet


    Protected Overrides Sub OnValidate(ByVal value As Object)
        If value.GetType() IsNot GetType(I_Region) Then

        End If
    End Sub
End Class
