''' <summary>
''' Keeps an ordered collection of media items and republishes their changes as list events. On
''' insert each item's name, category, icon, field, presentation and Dirtied events are hooked to
''' handlers that re-raise them with the item and its current index; on removal the same handlers
''' are unhooked and the item is told to Delete. ItemAdded or ItemRemoved, then Dirtied, follow once
''' the collection change has finished. Categories and the item events read the live list, so they
''' reflect positions and values at the moment they run.
''' </summary>
<Serializable()> Public MustInherit Class MediaListBase : Inherits CollectionBase : Implements ICloneable
#Region "Events"
  Public Event ItemAdded As ItemAddedEventHandler
  Public Event ItemRemoved As ItemRemovedEventHandler
  'Raised By A List Containing The Item
  Public Event ItemNameChanged As ItemNameChangedEventHandler
  Public Event ItemCategoryChanged As ItemCategoryChangedEventHandler
  Public Event ItemIconChanged As ItemIconChangedEventHandler
  Public Event ItemFieldsChanged As ItemFieldsChangedEventHandler
  Public Event ItemInPresentationChanged As ItemInPresentationChangedEventHandler
  Public Event Dirtied As DirtiedEventHandler

  Public Delegate Sub ItemAddedEventHandler(sender As Object, e As MediaListItemEventArgs)
  Public Delegate Sub ItemRemovedEventHandler(sender As Object, e As MediaListItemEventArgs)

  Public Delegate Sub ItemNameChangedEventHandler(sender As Object, e As MediaListItemEventArgs)
  Public Delegate Sub ItemCategoryChangedEventHandler(sender As Object, e As MediaListItemEventArgs)
  Public Delegate Sub ItemIconChangedEventHandler(sender As Object, e As MediaListItemEventArgs)
  Public Delegate Sub ItemFieldsChangedEventHandler(sender As Object, e As MediaListItemEventArgs)
  Public Delegate Sub ItemInPresentationChangedEventHandler(sender As Object, e As MediaListItemEventArgs)
  Public Delegate Sub DirtiedEventHandler(sender As Object, e As EventArgs)
#End Region

#Region "Construction"
  Public Sub New()
  End Sub
#End Region

#Region "Properties: Categories"
  ''' <summary>
  ''' Built fresh on each read, in first-seen order: items with categories Song, Hymn, Song give
  ''' Song, Hymn. ArrayList.Contains uses Equals, so the test is case-sensitive.
  ''' </summary>
  Public ReadOnly Property Categories() As ArrayList
    Get
      Dim listCategories As New ArrayList
      Dim item As MediaBase
      For Each item In Me
        If Not listCategories.Contains(item.Category) Then listCategories.Add(item.Category)
      Next item
      Return listCategories
    End Get
  End Property
#End Region

#Region "Handle: Event Bubbles"
  Private Sub HandleItemNameChanged(ByVal sender As Object, ByVal e As EventArgs)
    Dim item As MediaBase = CType(sender, MediaBase)
    ' The index is looked up when the event fires, so it is the item's current position, costs a
    ' scan of the list, and is the first position if the item appears twice.
    RaiseEvent ItemNameChanged(Me, New MediaListItemEventArgs(List.IndexOf(item), item))
  End Sub
  Private Sub HandleItemCategoryChanged(ByVal sender As Object, ByVal e As EventArgs)
    Dim item As MediaBase = CType(sender, MediaBase)
    RaiseEvent ItemCategoryChanged(Me, New MediaListItemEventArgs(List.IndexOf(item), item))
  End Sub
  Private Sub HandleItemIconChanged(ByVal sender As Object, ByVal e As EventArgs)
    Dim item As MediaBase = CType(sender, MediaBase)
    RaiseEvent ItemIconChanged(Me, New MediaListItemEventArgs(List.IndexOf(item), item))
  End Sub
  Private Sub HandleItemFieldsChanged(ByVal sender As Object, ByVal e As EventArgs)
    Dim item As MediaBase = CType(sender, MediaBase)
    RaiseEvent ItemFieldsChanged(Me, New MediaListItemEventArgs(List.IndexOf(item), item))
  End Sub
  Private Sub HandleItemInPresentationChanged(ByVal sender As Object, ByVal e As EventArgs)
    Dim item As MediaBase = CType(sender, MediaBase)
    RaiseEvent ItemInPresentationChanged(Me, New MediaListItemEventArgs(List.IndexOf(item), item))
  End Sub
  Private Sub HandleItemDirtied(ByVal sender As Object, ByVal e As EventArgs)
    ' The sender is passed through unchanged, so a listener sees the item that changed, not this
    ' list; the list's own Dirtied uses the list as sender.
    RaiseEvent Dirtied(sender, e)
  End Sub
#End Region

#Region "Add Item"
  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' A value that is not a MediaBase fails this cast, which throws before CollectionBase stores
    ' it, so the list holds only media items.
    Dim item As MediaBase = CType(value, MediaBase)
    AddHandler item.NameChanged, AddressOf HandleItemNameChanged
    AddHandler item.CategoryChanged, AddressOf HandleItemCategoryChanged
    AddHandler item.IconChanged, AddressOf HandleItemIconChanged
    AddHandler item.FieldsChanged, AddressOf HandleItemFieldsChanged
    AddHandler item.InPresentationChanged, AddressOf HandleItemInPresentationChanged
    ' Adding the same item twice attaches each handler twice, so each of its changes is then
    ' reported twice.
    AddHandler item.Dirtied, AddressOf HandleItemDirtied
  End Sub
  Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
    ' Runs after the item is stored, so the index in the event is valid for lookups.
    RaiseEvent ItemAdded(Me, New MediaListItemEventArgs(index, CType(value, MediaBase)))
    RaiseDirtied()
  End Sub
#End Region

#Region "Remove Item"
  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    Dim item As MediaBase = CType(value, MediaBase)
    RemoveHandler item.NameChanged, AddressOf HandleItemNameChanged
    RemoveHandler item.CategoryChanged, AddressOf HandleItemCategoryChanged
    RemoveHandler item.IconChanged, AddressOf HandleItemIconChanged
    RemoveHandler item.FieldsChanged, AddressOf HandleItemFieldsChanged
    RemoveHandler item.InPresentationChanged, AddressOf HandleItemInPresentationChanged
    RemoveHandler item.Dirtied, AddressOf HandleItemDirtied
    ' Delete raises the item's Deleting while it is still in the list, before ItemRemoved.
    item.Delete()
  End Sub
  Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
    RaiseEvent ItemRemoved(Me, New MediaListItemEventArgs(index, CType(value, MediaBase)))
    RaiseDirtied()
  End Sub
#End Region

#Region "Set Item"
  ''' <summary>
  ''' Setting through the indexer runs neither OnInsert nor OnRemove, so the new item is hooked and
  ''' the replaced one unhooked here, as Add and Remove do.
  ''' </summary>
  Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
    ' Hooking the new item first means a value that fails the cast throws before the old one is
    ' unhooked, leaving the slot unchanged; the replaced item also receives Delete.
    OnInsert(index, newValue)
    OnRemove(index, oldValue)
  End Sub
#End Region

#Region "Raise Dirtied"
  Protected Sub RaiseDirtied()
    RaiseEvent Dirtied(Me, New EventArgs)
  End Sub
#End Region

#Region "Clone"
  ''' <summary>
  ''' ICloneable.Clone goes through this, so each list returns its own typed copy.
  ''' </summary>
  Protected MustOverride Function CloneForInterface() As Object
  Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
    Return CloneForInterface()
  End Function
#End Region
End Class

'
#Region "MediaListItemEventArgs"
Public Class MediaListItemEventArgs
  Inherits EventArgs
  Public ReadOnly Value As MediaBase
  ''' <summary>
  ''' For ItemRemoved this is the position the item held before removal.
  ''' </summary>
  Public ReadOnly Index As Integer
  Public Sub New(ByVal index As Integer, ByVal value As MediaBase)
    Me.Index = index
    Me.Value = value
  End Sub
End Class
#End Region
