''' <summary>
''' A layer owns its fields dictionary and glob list and re-raises their notifications with itself
''' as sender. A listener on the layer needs no handlers on the collections inside it. Every change
''' ends in Dirtied, raised after the more specific event.
''' </summary>
<Serializable()> _
Public Class Layer
	Implements ICloneable
	
	'The name of the layer.
	Private mName As String
	
	'The category of the layer.
	Private mCategory As String
	
	'The icon representing the layer.
	Private mIcon As System.Drawing.Icon
	
	'The fields for the layer.
	Private WithEvents mFields As New CodeLib.Strings.CaseInsensitiveStringDictionary
	
	'The globs that make up the layer.
	Private WithEvents mGlobs As New GlobList
	
	'Event that is raised when the Locked property is changed.
	Public Event LockedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when the Name property is changed.
	Public Event NameChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when the Category property is changed.
	Public Event CategoryChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when the Icon property is changed.
	Public Event IconChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when the Fields property is changed.
	Public Event FieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when a glob is added to the Globs collection.
	Public Event GlobAdded(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
	
	'Event that is raised when the GlobSelectable property is changed.
	Public Event GlobSelectableChanged(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
	
	'Event that is raised when a glob is removed from the Globs collection.
	Public Event GlobRemoved(ByVal sender As Object, ByVal e As GlobListItemEventArgs)
	
	'Event that is raised when any of the subglobs is moved or resized.
	Public Event GraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when the layer is changed.
	Public Event Dirtied(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Forwards the GlobSelectableChanged event of the Globs collection (and adds the sender parameter).
	Private Sub mGlobs_GlobSelectableChanged(ByVal sender As Object, ByVal e As GlobListItemEventArgs) Handles mGlobs.GlobSelectableChanged
		' The collection's own sender is dropped, so listeners always receive the layer. The index
		' inside e still refers to this layer's Globs list.
		RaiseEvent GlobSelectableChanged(Me, e)
	End Sub
	
	'Forwards the GlobAdded event of the Globs collection (and adds the sender parameter).
	Private Sub mGlobs_GlobAdded(ByVal sender As Object, ByVal e As GlobListItemEventArgs) Handles mGlobs.GlobAdded
		RaiseEvent GlobAdded(Me, e)
	End Sub
	
	'Forwards the GlobRemoved event of the Globs collection (and adds the sender parameter).
	Private Sub mGlobs_GlobRemoved(ByVal sender As Object, ByVal e As GlobListItemEventArgs) Handles mGlobs.GlobRemoved
		RaiseEvent GlobRemoved(Me, e)
	End Sub
	
	'Handles the GraphicsChanged event of the Globs collection, triggering the GraphicsChanged event of the Layer.
	Private Sub mGlobs_GraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mGlobs.GraphicsChanged
		RaiseEvent GraphicsChanged(Me, e)
	End Sub
	
	'Handles the Dirtied event of the Globs collection, triggering the Dirtied event of the Layer.
	Private Sub mGlobs_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mGlobs.Dirtied
		' The list raises Dirtied for additions, removals, replacement and changes inside any glob
		' it holds, so this one handler covers all glob edits.
		RaiseEvent Dirtied(Me, e)
	End Sub
	
	'Handles the Dirtied event of the Fields collection, triggering the FieldsChanged and Dirtied events of the Layer.
	Private Sub mFields_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFields.Dirtied
		' FieldsChanged is raised before Dirtied, the same order the property setters use.
		' Handlers of Dirtied run after the specific event.
		RaiseEvent FieldsChanged(Me, e)
		RaiseEvent Dirtied(Me, e)
	End Sub

	'Creates an empty layer.
	Public Sub New()
		'nothing to initialize
	End Sub

	'Creates a layer with a name.
	Public Sub New(ByVal name As String)
		' Events raised by the property setters during construction reach no outside listener,
		' since none can subscribe before the constructor returns.
		Me.New()
		Me.Name = name
	End Sub

	'Creates a layer with an icon.
	Public Sub New(ByVal icon As System.Drawing.Icon)
		Me.New()
		Me.Icon = icon
	End Sub

	'Creates a layer with a name and category.
	Public Sub New(ByVal name As String, ByVal category As String)
		Me.New(name)
		Me.Category = category
	End Sub

	'Creates a layer with a name and icon.
	Public Sub New(ByVal name As String, ByVal icon As System.Drawing.Icon)
		Me.New(name)
		Me.Icon = icon
	End Sub

	'Creates a layer with a name, category, and icon.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal icon As System.Drawing.Icon)
		Me.New(name, category)
		Me.Icon = icon
	End Sub

	'Creates a layer with a name and a glob.
	Public Sub New(ByVal name As String, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point)
		Me.New(name)
		' Adding through Globs runs the list's insert hooks, so the new glob's changes are
		' forwarded to this layer from the start.
		Me.Globs.Add(New Glob(graphic, location))
	End Sub

	'Creates a layer with a name and a glob.
	Public Sub New(ByVal name As String, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size)
		Me.New(name)
		Me.Globs.Add(New Glob(graphic, location, size))
	End Sub

	'Creates a layer with a name and a glob.
	Public Sub New(ByVal name As String, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer)
		Me.New(name)
		Me.Globs.Add(New Glob(graphic, location, width, height))
	End Sub

	'Creates a layer with a name and a glob.
	Public Sub New(ByVal name As String, ByVal graphic As System.Drawing.Image, ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point)
		Me.New(name)
		Me.Globs.Add(New Glob(graphic, point1, point2))
	End Sub

	'Creates a layer with an icon and a glob.
	Public Sub New(ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point)
		Me.New(icon)
		Me.Globs.Add(New Glob(graphic, location))
	End Sub

	'Creates a layer with an icon and a glob.
	Public Sub New(ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size)
		Me.New(icon)
		Me.Globs.Add(New Glob(graphic, location, size))
	End Sub

	'Creates a layer with an icon and a glob.
	Public Sub New(ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer)
		Me.New(icon)
		Me.Globs.Add(New Glob(graphic, location, width, height))
	End Sub

	'Creates a layer with an icon and a glob.
	Public Sub New(ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point)
		Me.New(icon)
		Me.Globs.Add(New Glob(graphic, point1, point2))
	End Sub

	'Creates a layer with a name, category, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point)
		Me.New(name, category)
		Me.Globs.Add(New Glob(graphic, location))
	End Sub

	'Creates a layer with a name, category, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size)
		Me.New(name, category)
		Me.Globs.Add(New Glob(graphic, location, size))
	End Sub

	'Creates a layer with a name, category, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer)
		Me.New(name, category)
		Me.Globs.Add(New Glob(graphic, location, width, height))
	End Sub

	'Creates a layer with a name, category, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal graphic As System.Drawing.Image, ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point)
		Me.New(name, category)
		Me.Globs.Add(New Glob(graphic, point1, point2))
	End Sub

	'Creates a layer with a name, category, icon, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point)
		Me.New(name, category, icon)
		Me.Globs.Add(New Glob(graphic, location))
	End Sub

	'Creates a layer with a name, category, icon, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size)
		Me.New(name, category, icon)
		Me.Globs.Add(New Glob(graphic, location, size))
	End Sub

	'Creates a layer with a name, category, icon, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer)
		Me.New(name, category, icon)
		Me.Globs.Add(New Glob(graphic, location, width, height))
	End Sub

	'Creates a layer with a name, category, icon, and glob.
	Public Sub New(ByVal name As String, ByVal category As String, ByVal icon As System.Drawing.Icon, ByVal graphic As System.Drawing.Image, ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point)
		Me.New(name, category, icon)
		Me.Globs.Add(New Glob(graphic, point1, point2))
	End Sub

	'Creates a layer with all the common elements initialized.
	Private Sub New(ByVal name As String, ByVal category As String, ByVal icon As System.Drawing.Icon, ByVal fields As CodeLib.Strings.CaseInsensitiveStringDictionary, ByVal globs As GlobList)
		' The chained constructors first create empty collections. Replacing the WithEvents fields
		' moves the Handles wiring to the copies, so the clone reports its own changes and never
		' the source's.
		Me.New(name, category, icon)
		Me.mFields = fields.Clone()
		' GlobList.Clone gives new Glob objects that still share their images with the source.
		Me.mGlobs = globs.Clone()
	End Sub

	'Exposes the name of the layer.
	Public Property Name() As String
		Get
			Return Me.mName
		End Get
		Set(ByVal value As String)
			' VB string comparison treats Nothing and "" as equal. Assigning "" to an unset name
			' keeps it Nothing and raises no events.
			If Me.Name = value Then
				Return
			End If

			Me.mName = value
			RaiseEvent NameChanged(Me, New System.EventArgs())
			RaiseEvent Dirtied(Me, New System.EventArgs())
		End Set
	End Property

	'Exposes the category of the layer.
	Public Property Category() As String
		Get
			Return Me.mCategory
		End Get
		Set(ByVal value As String)
			If Me.Category = value Then
				Return
			End If

			Me.mCategory = value
			RaiseEvent CategoryChanged(Me, New System.EventArgs())
			RaiseEvent Dirtied(Me, New System.EventArgs())
		End Set
	End Property

	'Exposes the icon of the layer.
	Public Property Icon() As System.Drawing.Icon
		Get
			Return Me.mIcon
		End Get
		Set(ByVal value As System.Drawing.Icon)
			' Comparison is by reference, so a different Icon object with the same picture still
			' counts as a change.
			If Me.Icon Is value Then
				Return
			End If

			Me.mIcon = value
			RaiseEvent IconChanged(Me, New System.EventArgs())
			RaiseEvent Dirtied(Me, New System.EventArgs())
		End Set
	End Property

	'Exposes the fields of the layer.
	Public ReadOnly Property Fields() As CodeLib.Strings.StringDictionary
		Get
			' The live dictionary is returned, and edits made through it are reported through
			' mFields_Dirtied.
			Return Me.mFields
		End Get
	End Property

	'Exposes the globs making up the extra graphics of the layer.
	Public ReadOnly Property Globs() As GlobList
		Get
			' The live list is returned. Globs added or removed through it raise this layer's
			' events.
			Return Me.mGlobs
		End Get
	End Property

	'Creates a copy.
	Public Function Clone() As Layer
		' The clone gets new collections and new globs but shares the icon and every glob's image
		' with this layer. No event subscribers are copied.
		Return New Layer(Me.Name, Me.Category, Me.Icon, Me.Fields, Me.Globs)
	End Function
	Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
		Return Me.Clone()
	End Function

	'Returns the index of the glob at the given point.
	Public Function GetGlobIndexAtPoint(ByVal point As System.Drawing.Point) As Integer
		' Returns -1 when no glob contains the point. Where globs overlap, the highest index wins.
		Return Me.Globs.GetIndexAtPoint(point)
	End Function

	'Returns the index of the glob at the given point.
	Public Function GetGlobIndexAtPoint(ByVal x As Integer, ByVal y As Integer) As Integer
		Return Me.GetGlobIndexAtPoint(New System.Drawing.Point(x, y))
	End Function

End Class
