' Composites a base image with layers of positioned graphics ("globs") into one bitmap, and tracks
' a selection as a (layer, glob) index pair in which -1 means nothing is selected. Change events
' from the layer list are re-raised with this object as sender, and removals first shift or clear
' the selection so that it keeps pointing at the same item. The selection is not serialized and is
' reset after loading. Clone shares the base image and clones the layer list.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

<Serializable()> _
Public Class LayeredImage
    Implements ICloneable

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below follow whichever list is assigned
    ''' here, including the clone that replaces it in the private constructor.
    ''' </summary>
    Private WithEvents mLayers As New LayerList

    <NonSerialized()> _
    Private WithEvents mSelectedIndices As New DoubleIndex(-1, -1)

    Private mBaseImage As Image

#Region "Constructors"

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Setting the image through the property raises GraphicsChanged and Dirtied, but no outside
    ''' handler can be attached yet, so nobody receives them.
    ''' </summary>
    Public Sub New(ByVal baseImage As Image)
        Me.BaseImage = baseImage
    End Sub

    ''' <summary>
    ''' Used only by Clone: the base image object is shared by reference, while the layers go
    ''' through LayerList.Clone.
    ''' </summary>
    Private Sub New(ByVal baseImage As Image, ByVal layers As LayerList)
        Me.BaseImage = baseImage
        Me.mLayers = layers.Clone
    End Sub

    ''' <summary>
    ''' Field initializers do not run on deserialization, so a loaded picture starts here with no
    ''' selection.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        mSelectedIndices = New DoubleIndex(-1, -1)
    End Sub

#End Region

#Region "Public Properties"

    Public Property BaseImage() As Image
        Get
            Return mBaseImage
        End Get
        Set(ByVal Value As Image)
            ' The check compares references, so assigning the current image again raises no
            ' events; a different image raises GraphicsChanged and then Dirtied.
            If Not mBaseImage Is Value Then
                mBaseImage = Value
                RaiseEvent GraphicsChanged(Me, New EventArgs)
                RaiseEvent Dirtied(Me, New EventArgs)
            End If
        End Set
    End Property

    Public ReadOnly Property Layers() As LayerList
        Get
            Return mLayers
        End Get
    End Property

    Public Property SelectedIndices() As DoubleIndex
        Get
            Return mSelectedIndices
        End Get
        Set(ByVal Value As DoubleIndex)
            ' An equal value leaves the existing object in place and raises nothing; otherwise the
            ' new object becomes the one whose IndicesChanged is handled.
            If Not (SelectedIndices.Equals(Value)) Then
                mSelectedIndices = Value
                RaiseEvent SelectedIndicesChanged(Me, New EventArgs)
            End If
        End Set
    End Property

    Public ReadOnly Property SelectedLayer() As Layer
        Get
            ' Any layer index of -1 or below yields Nothing.
            If SelectedIndices.layerIndex > -1 Then
                Return Layers(SelectedIndices.layerIndex)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property SelectedGlob() As Glob
        Get
            ' The glob is looked up inside SelectedLayer, so a valid glob index needs a valid
            ' layer index.
            If SelectedIndices.globIndex > -1 Then
                Return SelectedLayer.Globs(SelectedIndices.globIndex)
            Else
                Return Nothing
            End If
        End Get
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' BaseImage must be set, since its size fixes the bitmap's size, and the bitmap takes its
    ''' resolution from the given graphics. Layers are painted in list order and globs in their
    ''' layer's order, so later items cover earlier ones, and each glob is scaled into its own
    ''' Location and Size. The caller owns the returned bitmap.
    ''' </summary>
    Public Function ToBitmap(ByVal graphics As Graphics) As Bitmap
        'Create a new bitmap and get a graphics context from it
        Dim newBitmap As New Bitmap(BaseImage.Width, BaseImage.Height, graphics)
        Dim bmpGraphics As Graphics = Graphics.FromImage(newBitmap)
        'Draw the base image
        bmpGraphics.DrawImage(BaseImage, New Rectangle(0, 0, newBitmap.Width, newBitmap.Height))
        'Draw the layered images in order
        For Each layer As Layer In Layers
            For Each glob As Glob In layer.Globs
                bmpGraphics.DrawImage(glob.Graphic, New Rectangle(glob.Location, glob.Size))
            Next
        Next
        bmpGraphics.Dispose()
        Return newBitmap
    End Function

    ''' <summary>
    ''' Hit-testing is left entirely to the layer list, and the result comes back read-only.
    ''' </summary>
    Public Function GetIndicesAtPoint(ByVal point As Point) As ReadOnlyDoubleIndex
        Return Layers.GetIndicesAtPoint(point)
    End Function

    Public Function GetIndicesAtPoint(ByVal x As Integer, ByVal y As Integer) As ReadOnlyDoubleIndex
        Return Layers.GetIndicesAtPoint(New Point(x, y))
    End Function

    Public Function Clone() As LayeredImage
        Return New LayeredImage(BaseImage, Layers)
    End Function

#End Region

    Function ICloneable_Clone() As Object Implements System.ICloneable.Clone
        Return Clone()
    End Function

    Public Sub SelectIndicesAtPoint(ByVal point As Point)
        ' Assigning through the property means SelectedIndicesChanged fires only when the hit
        ' differs from the current selection.
        SelectedIndices = Layers.GetIndicesAtPoint(point).ToDoubleIndex

    End Sub

    Public Sub SelectIndicesAtPoint(ByVal x As Integer, ByVal y As Integer)
        SelectedIndices = Layers.GetIndicesAtPoint(x, y).ToDoubleIndex

    End Sub

#Region "EventHandlers"
    ''' <summary>
    ''' These forwarding handlers swap in this object as sender, so listeners never need to know
    ''' about the inner list.
    ''' </summary>
    Private Sub mLayers_LayerNameChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs) Handles mLayers.LayerNameChanged
        RaiseEvent LayerNameChanged(Me, e)

    End Sub

    Private Sub mLayers_LayerCategoryChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs) Handles mLayers.LayerCategoryChanged
        RaiseEvent LayerCategoryChanged(Me, e)

    End Sub

    Private Sub mLayers_LayerIconChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs) Handles mLayers.LayerIconChanged
        RaiseEvent LayerIconChanged(Me, e)

    End Sub

    Private Sub mLayers_LayerFieldsChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs) Handles mLayers.LayerFieldsChanged
        RaiseEvent LayerFieldsChanged(Me, e)

    End Sub


    Private Sub mLayers_LayerAdded(ByVal sender As Object, ByVal e As LayerListItemEventArgs) Handles mLayers.LayerAdded
        RaiseEvent LayerAdded(Me, e)


    End Sub

    ''' <summary>
    ''' The selection is adjusted before LayerRemoved is raised, so listeners see the corrected
    ''' pair. For example, with (3, 1) selected and layer 1 removed, the selection becomes (2, 1).
    ''' </summary>
    Private Sub mLayers_LayerRemoved(ByVal sender As Object, ByVal e As LayerListItemEventArgs) Handles mLayers.LayerRemoved
        ' Removing the selected layer clears the whole selection; removing an earlier one moves
        ' the selection down with its layer.
        If e.Index = SelectedIndices.layerIndex Then
            SelectedIndices = New DoubleIndex(-1, -1)
        ElseIf e.Index < SelectedIndices.layerIndex Then
            SelectedIndices = New DoubleIndex(SelectedIndices.layerIndex - 1, SelectedIndices.globIndex)
        End If
        RaiseEvent LayerRemoved(Me, e)


    End Sub


    Private Sub mLayers_GlobAdded(ByVal sender As Object, ByVal e As LayerListSubItemEventArgs) Handles mLayers.GlobAdded
        RaiseEvent GlobAdded(Me, e)

    End Sub

    ''' <summary>
    ''' Example: with (2, 4) selected and glob 1 of layer 2 removed, the selection becomes (2, 3). A
    ''' removal in another layer leaves it untouched.
    ''' </summary>
    Private Sub mLayers_GlobRemoved(ByVal sender As Object, ByVal e As LayerListSubItemEventArgs) Handles mLayers.GlobRemoved
        ' The selection is cleared only when the removed glob is exactly the selected one, and
        ' moves down with its glob when an earlier glob of its layer goes.
        If SelectedIndices.Equals(e.Indices.ToDoubleIndex) Then
            SelectedIndices = New DoubleIndex(-1, -1)
        ElseIf e.Indices.LayerIndex = SelectedIndices.layerIndex AndAlso e.Indices.GlobIndex < SelectedIndices.globIndex Then
            SelectedIndices = New DoubleIndex(SelectedIndices.layerIndex, SelectedIndices.globIndex - 1)
        End If
        RaiseEvent GlobRemoved(Me, e)

    End Sub

    Private Sub mLayers_GraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLayers.GraphicsChanged
        RaiseEvent GraphicsChanged(Me, New EventArgs)
    End Sub

    Private Sub mLayers_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLayers.Dirtied
        ' Unlike the other forwarders, this one passes the list's own sender and arguments through
        ' unchanged.
        RaiseEvent Dirtied(sender, e)
    End Sub

    ''' <summary>
    ''' Covers edits made directly on the current DoubleIndex, which bypass the SelectedIndices
    ''' setter.
    ''' </summary>
    Private Sub mSelectedIndices_IndicesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSelectedIndices.IndicesChanged
        RaiseEvent SelectedIndicesChanged(Me, New EventArgs)
    End Sub

#End Region

#Region "Events"

    Public Event Dirtied(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event SelectedIndicesChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event GraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event LayerAdded(ByVal sender As Object, ByVal e As LayerListItemEventArgs)

    Public Event LayerRemoved(ByVal sender As Object, ByVal e As LayerListItemEventArgs)

    Public Event LayerIconChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)

    Public Event LayerNameChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs) 'Note that layers as whole have no special attributes, but subclasses may.  We use a de facto Layer "Name" field for compatibility with drawing layers, but it's not obligatory.
    Public Event LayerCategoryChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs) 'Ditto.
    Public Event LayerFieldsChanged(ByVal sender As Object, ByVal e As LayerListItemEventArgs)

    Public Event GlobAdded(ByVal sender As Object, ByVal e As LayerListSubItemEventArgs)

    Public Event GlobRemoved(ByVal sender As Object, ByVal e As LayerListSubItemEventArgs)

#End Region

End Class
