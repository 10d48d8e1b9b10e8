''' <summary>
''' Index is the position at the moment the event is raised. A later insert or removal can shift it.
''' </summary>
Public Class GlobListItemEventArgs
	
	'The index of the affected glob.
	Public ReadOnly Index As Integer
	
	'The glob affected.
	Public ReadOnly Glob As Glob
	
	'Creates an event args with the given values.
	Public Sub New(ByVal index As Integer, ByVal glob As Glob)
		Me.Index = index
		Me.Glob = glob
	End Sub
	
End Class

''' <summary>
''' Glob handlers are attached in OnInsert and detached in OnRemove, so only globs currently held
''' forward GraphicsChanged and Dirtied to the list.
''' </summary>
<Serializable()> _
Public Class GlobList
	Inherits System.Collections.CollectionBase
	Implements ICloneable
	
	'Event that is raised when a glob is inserted.
	Public Event GlobAdded(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
	
	'Event that is raised when the GlobSelectable property of a child glob is changed.
	Public Event GlobSelectableChanged(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
	
	'Event that is raised when a glob is removed.
	Public Event GlobRemoved(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
	
	'Event that is raised when any of the child globs is moved or resized.
	Public Event GraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when the list is changed.
	Public Event Dirtied(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Exposes an item in the list.
	Default Public Property Item(ByVal index As Integer) As Glob
		Get
			Return List.Item(index)
		End Get
		Set(ByVal value As Glob)
			' The lock check comes before the identity check, so even assigning the same glob to a
			' locked slot throws GlobLockedException.
			If Me.Item(index).Locked Then
				Throw New GlobLockedException()
			End If

			If List.Item(index) Is value Then
				Return
			End If

			List.Item(index) = value
			RaiseEvent GraphicsChanged(Me, New System.EventArgs())
			RaiseEvent Dirtied(Me, New System.EventArgs())
		End Set
	End Property

	'Appends a glob to the end of the collection.
	Public Sub Add(ByVal value As Glob)
		' CollectionBase rejects Nothing before OnInsert runs. The same glob may be added twice;
		' its handlers are then attached twice and each of its changes is forwarded twice.
		List.Add(value)
	End Sub

	'Appends a glob at a location to the end of the collection.
	Public Sub Add(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point)
		Me.Add(New Glob(graphic, location))
	End Sub

	'Appends a glob at a location with a size to the end of the collection.
	Public Sub Add(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size)
		Me.Add(New Glob(graphic, location, size))
	End Sub

	'Appends a glob at a location with a size to the end of the collection.
	Public Sub Add(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer)
		Me.Add(New Glob(graphic, location, width, height))
	End Sub

	'Appends a glob with the upper-left corner at point1 and the lower-right at point2 to the end of the collection.
	Public Sub Add(ByVal graphic As System.Drawing.Image, ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point)
		Me.Add(New Glob(graphic, point1, point2))
	End Sub

	'Determines whether a value is in the collection.
	Public Function Contains(ByVal value As Glob) As Boolean
		Return List.Contains(value)
	End Function

	'Copies to an array.
	Public Overloads Sub CopyTo(ByRef array As System.Array, ByVal index As Integer)
		List.CopyTo(array, index)
	End Sub

	'Returns the index of a value in the collection, or -1 if not found.
	Public Function IndexOf(ByVal value As Glob) As Integer
		Return List.IndexOf(value)
	End Function

	'Inserts a glob into the collection.
	Public Sub Insert(ByVal index As Integer, ByVal value As Glob)
		List.Insert(index, value)
	End Sub

	'Removes a glob from the collection.
	Public Sub Remove(ByVal value As Glob)
		' CollectionBase throws ArgumentException when the glob is not in the list, before
		' OnRemove runs.
		List.Remove(value)
	End Sub

	'Handles the glob's GraphicsChanged event.
	Private Sub HandleItemGraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		RaiseEvent GraphicsChanged(Me, New System.EventArgs())
	End Sub

	'Handles a change of the glob's selectable state.
	Private Sub HandleItemSelectableChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim changedGlob As Glob = DirectCast(sender, Glob)
		' IndexOf returns the first match, so a glob held twice is reported at its lower index.
		RaiseEvent GlobSelectableChanged(Me, New GlobListItemEventArgs(Me.IndexOf(changedGlob), changedGlob))
	End Sub

	'Handles the glob's Dirtied event.
	Private Sub HandleItemDirtied(ByVal sender As Object, ByVal e As System.EventArgs)
		RaiseEvent Dirtied(Me, New System.EventArgs())
	End Sub

	'Copies the collection.
	Public Function Clone() As GlobList
		Dim listCopy As New GlobList()

		Dim currentGlob As Glob
		For Each currentGlob In Me
			' Add is used so each copy is hooked to the new list. Subscribers of this list are not
			' carried over.
			listCopy.Add(currentGlob.Clone())
		Next

		Return listCopy
	End Function
	Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
		Return Me.Clone()
	End Function

	'Returns the index of the uppermost glob at the given point.
	Public Function GetIndexAtPoint(ByVal point As System.Drawing.Point) As Integer
		'cycle through the globs, from the top down
		Dim idx As Integer
		' Later items lie above earlier ones, so the search runs from the end and the first hit is
		' the uppermost. An empty list skips the loop and gives -1.
		For idx = Me.Count - 1 To 0 Step -1

			Dim currentGlob As Glob = Me.Item(idx)
			'check if it contains the point
			If currentGlob.IsAtPoint(point) = True Then
				Return idx
			End If

		Next

		'no, doesn't seem to be near the given point
		Return -1
	End Function

	'Returns the index of the uppermost glob at the given point.
	Public Function GetIndexAtPoint(ByVal x As Integer, ByVal y As Integer) As Integer
		Return Me.GetIndexAtPoint(New System.Drawing.Point(x, y))
	End Function

	'Overrides the default behaviour, to add event handling.
	Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
		' This runs before the item is stored. A non-Glob passed through IList fails the cast here
		' and never enters the list.
		Dim insertedGlob As Glob = DirectCast(value, Glob)
		AddHandler insertedGlob.GraphicsChanged, AddressOf HandleItemGraphicsChanged
		AddHandler insertedGlob.Dirtied, AddressOf HandleItemDirtied
	End Sub

	'Overrides the default behaviour, to add event handling.
	Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
		' Raised after the item is stored, so handlers find it at index.
		RaiseEvent GlobAdded(Me, New GlobListItemEventArgs(index, DirectCast(value, Glob)))
		RaiseEvent GraphicsChanged(Me, New System.EventArgs())
		RaiseEvent Dirtied(Me, New System.EventArgs())
	End Sub

	'Overrides the default behaviour, to add event handling.
	Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
		' Detaching uses the same handler methods as OnInsert, and each call removes one
		' attachment.
		Dim removedGlob As Glob = DirectCast(value, Glob)
		RemoveHandler removedGlob.GraphicsChanged, AddressOf HandleItemGraphicsChanged
		RemoveHandler removedGlob.Dirtied, AddressOf HandleItemDirtied
	End Sub

	'Overrides the default behaviour, so the new glob is hooked and the replaced one unhooked.
	Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
		Me.OnInsert(index, newValue)
		Me.OnRemove(index, oldValue)
	End Sub

	'Overrides the default behaviour, so the cleared globs are unhooked.
	Protected Overrides Sub OnClear()
		For idx As Integer = 0 To Me.Count - 1
			Me.OnRemove(idx, List.Item(idx))
		Next
	End Sub

	'Overrides the default behaviour, to add event handling.
	Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
		RaiseEvent GlobRemoved(Me, New GlobListItemEventArgs(index, DirectCast(value, Glob)))
		RaiseEvent GraphicsChanged(Me, New System.EventArgs())
		RaiseEvent Dirtied(Me, New System.EventArgs())
	End Sub

End Class
