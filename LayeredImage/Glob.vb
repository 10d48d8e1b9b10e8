<Serializable()> _
Partial Public Class Glob
	Implements ICloneable
	
	'Event that is raised when a part of the glob changes.
	Public Event Dirtied(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'Event that is raised when the graphic of the glob changes.
	Public Event GraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
	
	'The image of the glob.
	Private mGraphic As System.Drawing.Image
	
	'The location of the glob (of it's upper-left corner).
	Private mLocation As System.Drawing.Point
	
	'The size of the glob.
	Private mSize As System.Drawing.Size
	
	'How many degrees to rotate the glob.
	Private mRotation As Single
	
	'If the glob is locked.
	Public Locked As Boolean = False
	
	''' <summary>
	''' Kept private so callers always go through a constructor taking a graphic, which may still be
	''' Nothing.
	''' </summary>
	Private Sub New()
		'nothing to initialize manually
	End Sub

	'Creates a glob out of an image and a location.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point)
		Me.New()
		' mGraphic starts as Nothing, so a Nothing graphic raises no events. Any other value
		' raises them before a listener can be attached.
		Me.Graphic = graphic
		Me.mLocation = location
		' Without an image the size stays 0x0, and IsAtPoint is then false for every point.
		If graphic IsNot Nothing Then
			Me.mSize = graphic.Size
		End If
	End Sub

	'Creates a glob out of an image, a location, and a size.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size)
		Me.New()
		Me.Graphic = graphic
		Me.mLocation = location
		Me.mSize = size
	End Sub

	'Creates a glob out of an image, a location, a width and a height.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer)
		Me.New(graphic, location, New System.Drawing.Size(width, height))
	End Sub

	'Creates a glob out of an image, with the upper-left corner at point1 and the lower-right at point2.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point)
		Me.New()
		Me.Graphic = graphic
		Dim highY As Integer
		Dim lowY As Integer
		' The two corners may be given in either order, and each axis is sorted on its own.
		If point1.Y >= point2.Y Then
			highY = point1.Y
			lowY = point2.Y
		Else
			highY = point2.Y
			lowY = point1.Y
		End If
		Dim highX As Integer
		Dim lowX As Integer
		If point1.X >= point2.X Then
			highX = point1.X
			lowX = point2.X
		Else
			highX = point2.X
			lowX = point1.X
		End If
		Me.mLocation = New System.Drawing.Point(lowX, lowY)
		Me.mSize = New System.Drawing.Size(highX - lowX, highY - lowY)
	End Sub

	'Creates a glob out of an image, a location, and whether it's locked at the start.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal locked As Boolean)
		Me.New(graphic, location)
		Me.Locked = locked
	End Sub

	'Creates a glob out of an image, a location, a size, and whether it's locked at the start.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size, ByVal locked As Boolean)
		Me.New(graphic, location, size)
		Me.Locked = locked
	End Sub

	'Creates a glob out of an image, a location, a width and a height, and an indication if it's locked at the start.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer, ByVal locked As Boolean)
		Me.New(graphic, location, width, height)
		Me.Locked = locked
	End Sub

	'Creates a glob out of an image, with the upper-left corner at point1 and the lower-right at point2, and an indication if it's locked at the start.
	Public Sub New(ByVal graphic As System.Drawing.Image, ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point, ByVal locked As Boolean)
		Me.New(graphic, point1, point2)
		Me.Locked = locked
	End Sub

	'Creates a glob with all the common elements initialized.
	Private Sub New(ByVal graphic As System.Drawing.Image, ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size, ByVal rotation As Single, ByVal locked As Boolean)
		Me.New(graphic, location, size)
		' Set through the property, which raises events that nothing can receive yet.
		Me.Rotation = rotation
		Me.Locked = locked
	End Sub

	'Exposes the image.
	Public Property Graphic() As System.Drawing.Image
		Get
			Return Me.mGraphic
		End Get
		Set(ByVal value As System.Drawing.Image)
			' This is a reference comparison, so a different Image object with the same pixels
			' still counts as a change.
			If Me.Graphic Is value Then
				Return
			End If

			Me.mGraphic = value
			RaiseEvent GraphicsChanged(Me, New System.EventArgs())
			RaiseEvent Dirtied(Me, New System.EventArgs())
		End Set
	End Property

	'Exposes the location.
	Public ReadOnly Property Location() As System.Drawing.Point
		Get
			Return Me.mLocation
		End Get
	End Property

	'Exposes the size.
	Public ReadOnly Property [Size]() As System.Drawing.Size
		Get
			Return Me.mSize
		End Get
	End Property

	'Exposes the rotation.
	Public Property Rotation() As Single
		Get
			Return Me.mRotation
		End Get
		Set(ByVal value As Single)
			' Single.Equals treats NaN as equal to NaN, so assigning NaN twice raises the events
			' once.
			If Me.mRotation.Equals(value) Then
				Return
			End If

			Me.mRotation = value
			RaiseEvent GraphicsChanged(Me, New System.EventArgs())
			RaiseEvent Dirtied(Me, New System.EventArgs())
		End Set
	End Property

	'Returns a copy.
	Public Function Clone() As Glob
		' The image is shared, not copied. Position, size, rotation and lock state are copied, but
		' event subscribers are not.
		Return New Glob(Me.Graphic, Me.Location, Me.Size, Me.Rotation, Me.Locked)
	End Function
	Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
		Return Me.Clone()
	End Function

	'Returns true if the given point is within the glob.
	Public Function IsAtPoint(ByVal point As System.Drawing.Point) As Boolean
		' The test uses the unrotated rectangle and excludes the right and bottom edges. Location
		' (10,10) with Size (20,5) contains (29,14) but not (30,14).
		Dim rectangle As New System.Drawing.Rectangle(Me.Location, Me.Size)
		Return rectangle.Contains(point)
	End Function

	'Returns true if the given point is within the glob.
	Public Function IsAtPoint(ByVal x As Integer, ByVal y As Integer) As Boolean
		Return Me.IsAtPoint(New System.Drawing.Point(x, y))
	End Function

	'Moves and resizes.
	Public Sub Resize(ByVal location As System.Drawing.Point, ByVal size As System.Drawing.Size)
		' Moving and resizing in one call raises a single GraphicsChanged and Dirtied pair. When
		' both values already match, no events are raised.
		Dim changed As Boolean = False
		If Me.Location.Equals(location) = False Then
			Me.mLocation = location
			changed = True
		End If
		If Me.Size.Equals(size) = False Then
			Me.mSize = size
			changed = True
		End If
		If changed = True Then
			RaiseEvent GraphicsChanged(Me, New System.EventArgs())
			RaiseEvent Dirtied(Me, New System.EventArgs())
		End If
	End Sub

	'Moves and resizes.
	Public Sub Resize(ByVal location As System.Drawing.Point, ByVal width As Integer, ByVal height As Integer)
		Me.Resize(location, New System.Drawing.Size(width, height))
	End Sub

	'Moves and resizes.
	Public Sub Resize(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
		Me.Resize(New System.Drawing.Point(x, y), New System.Drawing.Size(width, height))
	End Sub

End Class
