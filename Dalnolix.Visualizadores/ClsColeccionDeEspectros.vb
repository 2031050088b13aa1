' Keeps a list of ClsEspectro objects, capped at MaxEspectros entries, and gives each added
' spectrum the lowest color index from 0 to 9 not held by another member. Add, Remove and Clear
' keep the counter, the list of used color indices and the event subscriptions in step with the
' list. While a spectrum is a member, its name and line change events are re-raised as
' collection-level events.
Option Explicit On
Option Strict On
Imports Dalnolix.VentanasDeDialogo
Imports System.Math

Public Class ClsColeccionDeEspectros : Inherits CollectionBase


	Public Event OnNombresChanged()
	Public Event OnEspectroAdded(ByVal E As ClsEspectro)
	Public Event OnLineasChanged()

	''' <summary>
	''' Counts spectra added through Add minus those removed, and Add checks it against
	''' MaxEspectros; Clear resets it to zero.
	''' </summary>
	Private CantidadEspectros As Integer = 0
	''' <summary>
	''' Holds the color indices in use; Add takes the lowest free one, and Remove and Clear release
	''' them.
	''' </summary>
	Private ArregloIndices As New ArrayList

	Friend MaxEspectros As Integer = 10

	Sub New()
	End Sub

	Private Sub RaiserCambioDeNombre(ByVal E As ClsEspectro)

		' Events from a spectrum that is no longer in the list are ignored, so only current
		' members raise collection events.
		If Not Contains(E) Then Exit Sub
		RaiseEvent OnNombresChanged()

	End Sub

	Private Sub RaiserCambioDelineas(ByVal E As ClsEspectro)

		If Not Contains(E) Then Exit Sub
		RaiseEvent OnLineasChanged()

	End Sub

	Default ReadOnly Property Item(ByVal index As Integer) As ClsEspectro
		Get
			Return CType(List(index), ClsEspectro)
		End Get
	End Property

	Function Add(ByVal value As ClsEspectro) As Integer

		Dim ind As Integer
		Dim i As Integer


		' Returns -1 instead of a list position when the collection is full, e.g. on the eleventh
		' Add with the default MaxEspectros of 10.
		If CantidadEspectros = MaxEspectros Then
			Return -1
		End If

		ind = value.DigitosSignificativos

		' With indices 0, 1 and 3 in use, the new spectrum gets 2; if all ten are taken,
		' IndiceColor keeps whatever value it had.
		For i = 0 To 9
			If ArregloIndices.Contains(i) Then
			Else
				value.IndiceColor = i
				ArregloIndices.Add(i)
				Exit For
			End If
		Next

		ind = List.Add(value)
		CantidadEspectros += 1
		RaiseEvent OnEspectroAdded(value)


		' The handlers are attached after the item is in the list, so the Contains check in the
		' raisers passes; Remove and Clear detach them.
		AddHandler value.OnNombreChanges, AddressOf RaiserCambioDeNombre
		AddHandler value.OnLineasChanges, AddressOf RaiserCambioDelineas
		Return ind

	End Function


	Function IndexOf(ByVal value As ClsEspectro) As Integer
		Return List.IndexOf(value)
	End Function

	Event OnCleared()
	Event OnEspectroRemoved(ByVal E As ClsEspectro)

	Sub Remove(ByVal value As ClsEspectro)
		' Non-members return early, so the counter and color list are never decremented for an
		' item that was not added.
		If Not Contains(value) Then Exit Sub
		CantidadEspectros -= 1
		List.Remove(value)
		' Frees the spectrum's color so the next Add can reuse it.
		ArregloIndices.Remove(value.IndiceColor)
		RaiseEvent OnEspectroRemoved(value)

		RemoveHandler value.OnNombreChanges, AddressOf RaiserCambioDeNombre
		RemoveHandler value.OnLineasChanges, AddressOf RaiserCambioDelineas

	End Sub

	Function Contains(ByVal value As ClsEspectro) As Boolean
		Return List.Contains(value)
	End Function

	Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
		If value.GetType IsNot GetType(ClsEspectro) Then
		End If
	End Sub

	Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
		If value.GetType IsNot GetType(ClsEspectro) Then
		End If
	End Sub

	Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
		If newValue.GetType IsNot GetType(ClsEspectro) Then
		End If
	End Sub

	Protected Overrides Sub OnValidate(ByVal value As Object)
		If value.GetType IsNot GetType(ClsEspectro) Then
		End If
	End Sub

	Sub Clear()

		Dim temp As ClsEspectro
		' Handlers are detached while the items can still be enumerated, because MyBase.Clear
		' empties the list.
		For Each temp In Me
			RemoveHandler temp.OnNombreChanges, AddressOf RaiserCambioDeNombre
			RemoveHandler temp.OnLineasChanges, AddressOf RaiserCambioDelineas
		Next
		CantidadEspectros = 0
		MyBase.Clear()
		ArregloIndices.Clear()
		RaiseEvent OnCleared()

	End Sub

End Class
