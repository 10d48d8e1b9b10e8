' Keeps an ordered list of Layer objects and turns each layer's own events into list-level events
' carrying the layer's current index. OnInsert and OnSet attach the same handlers to every layer
' entering the list, and OnRemove, OnSet and OnClear detach them; the insert and remove completion
' hooks then announce the change and raise GraphicsChanged and Dirtied. Hit-testing walks the
' layers from the highest index down and reports a layer and glob index pair through
' ReadOnlyDoubleIndex.
Imports System.Drawing

Public Class ReadOnlyDoubleIndex
    'This class only exists to expose the Glob and Layer indices at a certain 
    'coordinate that are derived from from the internal structures that hold
    'the list of layers. This ensures that accidental modification will not 
    'cause a bug. Makes the DoubleIndex class 'kind of' redundant, but that class
    'is used to hold the same information in the Selection collections. It is
    'easier for public consumination though.

    Public LayerIndex As Integer
    ''' <summary>
    ''' Both fields are -1 when GetIndicesAtPoint finds nothing under the point.
    ''' </summary>
    Public GlobIndex As Integer

    Public Sub New(ByVal layerIndex As Integer, ByVal globIndex As Integer)
        Me.LayerIndex = layerIndex
        Me.GlobIndex = globIndex
    End Sub

    ''' <summary>
    ''' Builds a separate DoubleIndex from the same two integers, so later changes to either object
    ''' leave the other untouched.
    ''' </summary>
    Friend Function ToDoubleIndex() As DoubleIndex
        Return New DoubleIndex(LayerIndex, GlobIndex)
    End Function

End Class

''' <summary>
''' Describes a glob-level change: Indices pairs the layer's position in the list with the glob's
''' index inside that layer, and Layer and Glob are the objects themselves, all set once in a
''' constructor.
''' </summary>
Public Class LayerListSubItemEventArgs
    Public ReadOnly Indices As ReadOnlyDoubleIndex
    Public ReadOnly Layer As Layer
    Public ReadOnly Glob As Glob

    Public Sub New(ByVal indices As ReadOnlyDoubleIndex, ByVal layer As Layer, ByVal glob As Glob)
        Me.Indices = indices
        Me.Layer = layer
        Me.Glob = glob
    End Sub

    Public Sub New(ByVal layerIndex As Integer, ByVal globIndex As Integer, ByVal layer As Layer, ByVal glob As Glob)
        Me.Indices = New ReadOnlyDoubleIndex(layerIndex, globIndex)
        Me.Layer = layer
        Me.Glob = glob
    End Sub
End Class

''' <summary>
''' Describes a layer-level change: Index is the layer's position when the event is raised, found by
''' IndexOf for forwarded layer events or supplied by CollectionBase for adds and removes.
''' </summary>
Public Class LayerListItemEventArgs
    Public ReadOnly Index As Integer
    Public ReadOnly Layer As Layer

    Public Sub New(ByVal index As Integer, ByVal layer As Layer)
        Me.Index = index
        Me.Layer = layer
    End Sub

End Class

''' <summary>
''' Typed CollectionBase of Layer; changes made through List and the public members pass through the
''' protected hooks below, which keep handler wiring and change events in step with the contents.
''' </summary>
<Serializable()> Public Class LayerList
    Inherits System.Collections.CollectionBase
    Implements ICloneable

    Default Public Property Item(ByVal index As Integer) As Layer
        Get
            Return CType(List.Item(index), Layer)
        End Get
        Set(ByVal Value As Layer)
            ' Reference comparison, so assigning the layer already at this index does nothing.
            ' Otherwise the indexer runs OnSet, which rewires handlers, but not the insert or
            ' remove completion hooks, so a replacement raises only GraphicsChanged and Dirtied
            ' here, never LayerAdded or LayerRemoved.
            If List.Item(index) IsNot Value Then
                List.Item(index) = Value
                RaiseEvent GraphicsChanged(Me, New EventArgs)
                RaiseEvent Dirtied(Me, New EventArgs)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every overload below constructs a Layer and ends here, so all of them get the same wiring
    ''' from OnInsert and the same LayerAdded, GraphicsChanged and Dirtied events from
    ''' OnInsertComplete.
    ''' </summary>
    Public Sub Add(ByVal value As Layer)
        MyBase.List.Add(value)
    End Sub

    Public Sub Add(ByVal name As String)
        Add(New Layer(name))
    End Sub

    Public Sub Add(ByVal icon As Icon)
        Add(New Layer(icon))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String)
        Add(New Layer(name, category))
    End Sub

    Public Sub Add(ByVal name As String, ByVal icon As Icon)
        Add(New Layer(name, icon))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal icon As Icon)
        Add(New Layer(name, category, icon))
    End Sub

    Public Sub Add(ByVal name As String, ByVal graphic As Image, ByVal location As Point)
        Add(New Layer(name, graphic, location))
    End Sub

    Public Sub Add(ByVal name As String, ByVal graphic As Image, ByVal location As Point, ByVal size As Size)
        Add(New Layer(name, graphic, location, size))
    End Sub

    Public Sub Add(ByVal name As String, ByVal graphic As Image, ByVal location As Point, ByVal width As Integer, ByVal height As Integer)
        Add(New Layer(name, graphic, location, width, height))
    End Sub

    Public Sub Add(ByVal name As String, ByVal graphic As Image, ByVal point1 As Point, ByVal point2 As Point)
        Add(New Layer(name, graphic, point1, point2))
    End Sub

    Public Sub Add(ByVal icon As Icon, ByVal graphic As Image, ByVal location As Point)
        Add(New Layer(icon, graphic, location))
    End Sub

    Public Sub Add(ByVal icon As Icon, ByVal graphic As Image, ByVal location As Point, ByVal size As Size)
        Add(New Layer(icon, graphic, location, size))
    End Sub

    Public Sub Add(ByVal icon As Icon, ByVal graphic As Image, ByVal location As Point, ByVal width As Integer, ByVal height As Integer)
        Add(New Layer(icon, graphic, location, width, height))
    End Sub

    Public Sub Add(ByVal icon As Icon, ByVal graphic As Image, ByVal point1 As Point, ByVal point2 As Point)
        Add(New Layer(icon, graphic, point1, point2))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal graphic As Image, ByVal location As Point)
        Add(New Layer(name, category, graphic, location))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal graphic As Image, ByVal location As Point, ByVal size As Size)
        Add(New Layer(name, category, graphic, location, size))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal graphic As Image, ByVal location As Point, ByVal width As Integer, ByVal height As Integer)
        Add(New Layer(name, category, graphic, location, width, height))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal graphic As Image, ByVal point1 As Point, ByVal point2 As Point)
        Add(New Layer(name, category, graphic, point1, point2))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal graphic As Image, ByVal location As Point)
        Add(New Layer(name, category, icon, graphic, location))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal graphic As Image, ByVal location As Point, ByVal size As Size)
        Add(New Layer(name, category, icon, graphic, location, size))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal graphic As Image, ByVal location As Point, ByVal width As Integer, ByVal height As Integer)
        Add(New Layer(name, category, icon, graphic, location, width, height))
    End Sub

    Public Sub Add(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal graphic As Image, ByVal point1 As Point, ByVal point2 As Point)
        Add(New Layer(name, category, icon, graphic, point1, point2))
    End Sub

    Public Function Contains(ByVal value As Layer) As Boolean
        Return List.Contains(value)
    End Function

    Public Sub CopyTo(ByRef array As System.Array, ByVal index As Integer)
        List.CopyTo(array, index)
    End Sub

    Public Function IndexOf(ByVal value As Layer) As Integer
        Return List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Layer)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As Layer)
        List.Remove(value)
    End Sub

    ''' <summary>
    ''' Pattern shared by the forwarding handlers: the sender is the Layer that raised the event,
    ''' and its index is looked up at event time by a linear IndexOf, so the reported index reflects
    ''' any earlier inserts or removals.
    ''' </summary>
    Private Sub HandleItemNameChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim lyr As Layer = CType(sender, Layer)
        RaiseEvent LayerNameChanged(Me, New LayerListItemEventArgs(IndexOf(lyr), lyr))
    End Sub

    Private Sub HandleItemCategoryChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim lyr As Layer = CType(sender, Layer)
        RaiseEvent LayerCategoryChanged(Me, New LayerListItemEventArgs(IndexOf(lyr), lyr))
    End Sub

    Private Sub HandleItemIconChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim lyr As Layer = CType(sender, Layer)
        RaiseEvent LayerIconChanged(Me, New LayerListItemEventArgs(IndexOf(lyr), lyr))
    End Sub

    Private Sub HandleItemFieldsChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim lyr As Layer = CType(sender, Layer)
        RaiseEvent LayerFieldsChanged(Me, New LayerListItemEventArgs(IndexOf(lyr), lyr))
    End Sub

    ''' <summary>
    ''' Combines the layer's list position with the glob index from the layer's own event args; glob
    ''' 3 of the layer at position 1 is reported as indices (1, 3).
    ''' </summary>
    Private Sub HandleItemSubItemAdded(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
        Dim lyr As Layer = CType(sender, Layer)
        RaiseEvent GlobAdded(Me, New LayerListSubItemEventArgs(IndexOf(lyr), e.Index, lyr, e.Glob))
    End Sub

    Private Sub HandleItemSubItemRemoved(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
        Dim lyr As Layer = CType(sender, Layer)
        RaiseEvent GlobRemoved(Me, New LayerListSubItemEventArgs(IndexOf(lyr), e.Index, lyr, e.Glob))
    End Sub

    Private Sub HandleItemSubSelectableChanged(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
        Dim lyr As Layer = CType(sender, Layer)
        RaiseEvent GlobSelectableChanged(Me, New LayerListSubItemEventArgs(IndexOf(lyr), e.Index, lyr, e.Glob))
    End Sub

    Private Sub HandleItemGraphicsChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent GraphicsChanged(Me, New EventArgs)
    End Sub

    Private Sub HandleItemDirtied(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Dirtied(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Each layer is cloned with Layer.Clone and added through Add, so the copies are hooked to the
    ''' new list; handlers subscribed to this list's events are not carried over, and how deep each
    ''' layer copy goes depends on Layer.Clone.
    ''' </summary>
    Public Function Clone() As LayerList
        Dim newList As New LayerList
        Dim l As Layer
        For Each l In Me
            newList.Add(l.Clone)
        Next l
        Return newList
    End Function

    Private Function ICloneable_Clone() As Object Implements System.ICloneable.Clone
        Return Clone()
    End Function

    Public Function GetIndicesAtPoint(ByVal point As Point) As ReadOnlyDoubleIndex
        'returns a ReadOnlyDoubleIndex which exposes the internal indices of a certain coordinate
        Dim i As Integer
        Dim g As Integer
        Dim lyr As Layer
        ' Walks from the last index down so the highest-index layer claiming the point wins: if
        ' layers 0 and 2 both report a glob there, the result is (2, g) and layer 0 is never
        ' asked. Any negative glob index counts as a miss.
        For i = Count - 1 To 0 Step -1
            lyr = Item(i)
            g = lyr.GetGlobIndexAtPoint(point)
            If g > -1 Then Return New ReadOnlyDoubleIndex(i, g)
        Next i
        ' No layer claimed the point, or the list is empty, so both indices are -1.
        Return New ReadOnlyDoubleIndex(-1, -1)
    End Function

    Public Function GetIndicesAtPoint(ByVal x As Integer, ByVal y As Integer) As ReadOnlyDoubleIndex
        Return GetIndicesAtPoint(New Point(x, y))
    End Function

    ''' <summary>
    ''' Runs before the layer is placed in the inner list and subscribes this list to the nine
    ''' forwarded layer events; the same layer added twice gets each handler twice and so produces
    ''' doubled list events.
    ''' </summary>
    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        Dim lyr As Layer = CType(value, Layer)
        AddHandler lyr.NameChanged, AddressOf HandleItemNameChanged
        AddHandler lyr.CategoryChanged, AddressOf HandleItemCategoryChanged
        AddHandler lyr.IconChanged, AddressOf HandleItemIconChanged
        AddHandler lyr.FieldsChanged, AddressOf HandleItemFieldsChanged
        AddHandler lyr.GraphicsChanged, AddressOf HandleItemGraphicsChanged
        AddHandler lyr.GlobAdded, AddressOf HandleItemSubItemAdded
        AddHandler lyr.GlobRemoved, AddressOf HandleItemSubItemRemoved
        AddHandler lyr.GlobSelectableChanged, AddressOf HandleItemSubSelectableChanged
        AddHandler lyr.Dirtied, AddressOf HandleItemDirtied

    End Sub

    ''' <summary>
    ''' Runs after the insert succeeds, with index being the position the layer now holds;
    ''' LayerAdded is raised first, then GraphicsChanged and Dirtied.
    ''' </summary>
    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        RaiseEvent LayerAdded(Me, New LayerListItemEventArgs(index, CType(value, Layer)))
        RaiseEvent GraphicsChanged(Me, New EventArgs)
        RaiseEvent Dirtied(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' RemoveHandler with AddressOf builds a delegate equal to the one added (same method, same
    ''' list instance), so it detaches the earlier subscription; any event added to OnInsert must
    ''' also be removed here, or a removed layer keeps raising this list's events.
    ''' </summary>
    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        Dim lyr As Layer = CType(value, Layer)
        RemoveHandler lyr.NameChanged, AddressOf HandleItemNameChanged
        RemoveHandler lyr.CategoryChanged, AddressOf HandleItemCategoryChanged
        RemoveHandler lyr.IconChanged, AddressOf HandleItemIconChanged
        RemoveHandler lyr.FieldsChanged, AddressOf HandleItemFieldsChanged
        RemoveHandler lyr.GraphicsChanged, AddressOf HandleItemGraphicsChanged
        RemoveHandler lyr.GlobAdded, AddressOf HandleItemSubItemAdded
        RemoveHandler lyr.GlobRemoved, AddressOf HandleItemSubItemRemoved
        RemoveHandler lyr.GlobSelectableChanged, AddressOf HandleItemSubSelectableChanged
        RemoveHandler lyr.Dirtied, AddressOf HandleItemDirtied

    End Sub

    ''' <summary>
    ''' A replacing layer is hooked and the replaced one unhooked, as Insert and Remove do.
    ''' </summary>
    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        ' Only the wiring happens here; the Item setter raises the change events itself.
        OnInsert(index, newValue)
        OnRemove(index, oldValue)
    End Sub

    ''' <summary>
    ''' Clear unhooks every layer it takes out.
    ''' </summary>
    Protected Overrides Sub OnClear()
        ' Called before the inner list is emptied, so List.Item(i) still returns each layer; the
        ' loop bound Count is read once when the loop starts.
        For i As Integer = 0 To Count - 1
            OnRemove(i, List.Item(i))
        Next i
    End Sub

    ''' <summary>
    ''' index is where the layer sat before removal and may now belong to another layer;
    ''' LayerRemoved is raised first, then GraphicsChanged and Dirtied.
    ''' </summary>
    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        RaiseEvent LayerRemoved(Me, New LayerListItemEventArgs(index, CType(value, Layer)))
        RaiseEvent GraphicsChanged(Me, New EventArgs)
        RaiseEvent Dirtied(Me, New EventArgs)
    End Sub

    Public Event LayerFieldsChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event LayerAdded(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event LayerRemoved(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event LayerSelectableChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event LayerIconChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event LayerLockedChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event LayerCategoryChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event GraphicsChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event LayerNameChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)
    Public Event GlobRemoved(ByVal sender As Object, ByVal e As LayerListSubItemEventArgs)
    Public Event GlobAdded(ByVal sender As Object, ByVal e As LayerListSubItemEventArgs)
    Public Event Dirtied(ByVal sender As Object, ByVal e As EventArgs)
    Public Event GlobSelectableChanged(ByVal sender As Object, ByVal e As LayerListSubItemEventArgs)

    ''' <summary>
    ''' Builds a new ArrayList on every read, holding each distinct category once in order of first
    ''' appearance; for layers with categories "A", "B", "A" it returns A, B. ArrayList.Contains
    ''' compares with Equals, so string categories match case-sensitively.
    ''' </summary>
    Public ReadOnly Property Categories() As ArrayList
        Get
            Dim cats As New ArrayList()
            For Each lyr As Layer In Me
                If Not cats.Contains(lyr.Category) Then cats.Add(lyr.Category)
            Next
            Return cats
        End Get
    End Property

End Class
