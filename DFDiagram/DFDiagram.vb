' Wraps a LayeredImage as a MediaBase item, relaying the image's events with this object as sender
' and turning its Dirtied into this item's RaiseDirtied. Constructors either take an existing
' LayeredImage or build one from a base image, and pass name, category and icon to MediaBase.
' Because mDiagram is a WithEvents field, every assignment to it, in a constructor or in the
' Diagram setter, moves the Handles subscriptions to the new image. DFDiagramList listens to
' DiagramChanged and GraphicsChanged to learn of changes to this item.
Option Strict On
Option Explicit On

#Const Verbose = False
#Const cTraceOn = False

Imports System.Drawing

Imports MediaBases
Imports DFDiagram.CodeLib.Strings

<Serializable()> Public Class DFDiagram
  Inherits MediaBase

#Region "Interface"

#Region " Notifications "

  Public Event GraphicsChanged(ByVal sender As Object, ByVal e As EventArgs)

  Public Event LayerCategoryChanged(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs)
  Public Event LayerIconChanged(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs)
  Public Event GlobRemoved(ByVal sender As Object, ByVal e As LayeredImage.LayerListSubItemEventArgs)
  Public Event LayerNameChanged(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs)
  Public Event LayerFieldsChanged(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs)
  Public Event SelectedIndicesChanged(ByVal sender As Object, ByVal e As EventArgs)
  Public Event LayerAdded(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs)
  Public Event GlobAdded(ByVal sender As Object, ByVal e As LayeredImage.LayerListSubItemEventArgs)
  Public Event LayerRemoved(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs)

  ''' <summary>
  ''' The initializer runs right after MyBase.New in each constructor, so the parameterless
  ''' constructor still leaves an image in place; the other constructors replace it at once.
  ''' </summary>
  Private WithEvents mDiagram As New LayeredImage.LayeredImage

  Private Sub mDiagram_LayerNameChanged(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs) Handles mDiagram.LayerNameChanged
    RaiseEvent LayerNameChanged(Me, e)
  End Sub

  Private Sub mDiagram_LayerCategoryChanged(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs) Handles mDiagram.LayerCategoryChanged
    RaiseEvent LayerCategoryChanged(Me, e)
  End Sub

  Private Sub mDiagram_LayerFieldsChanged(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs) Handles mDiagram.LayerFieldsChanged
    RaiseEvent LayerFieldsChanged(Me, e)
  End Sub

  Private Sub mDiagram_LayerAdded(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs) Handles mDiagram.LayerAdded
    RaiseEvent LayerAdded(Me, e)
  End Sub

  Private Sub mDiagram_LayerRemoved(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs) Handles mDiagram.LayerRemoved
    RaiseEvent LayerRemoved(Me, e)
  End Sub

  Private Sub mDiagram_GlobRemoved(ByVal sender As Object, ByVal e As LayeredImage.LayerListSubItemEventArgs) Handles mDiagram.GlobRemoved

    ' The glob removal is announced before its layer is removed, so listeners see GlobRemoved
    ' first.
    RaiseEvent GlobRemoved(Me, e)

    ' Removing the glob at index 0 of a layer removes that whole layer. Glob removals at other
    ' indices are only passed on.
    If e.Indices.GlobIndex = 0 Then
      ' For example, removing glob 0 of layer 2 removes layer 2 from Diagram.Layers, while
      ' removing glob 3 of that layer leaves the layer in place.
      Diagram.Layers.RemoveAt(e.Indices.LayerIndex)
    End If

  End Sub

  Private Sub mDiagram_GraphicsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mDiagram.GraphicsChanged
    RaiseEvent GraphicsChanged(Me, e)
  End Sub

  Private Sub mDiagram_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDiagram.Dirtied
    ' Image edits mark this item dirty through MediaBase instead of being relayed as an event of
    ' the same name.
    RaiseDirtied()
  End Sub

  Private Sub mDiagram_SelectedIndicesChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mDiagram.SelectedIndicesChanged
    RaiseEvent SelectedIndicesChanged(Me, e)
  End Sub

#End Region

  Public Sub New()

  End Sub

  Public Sub New(ByVal name As String, ByVal diagram As LayeredImage.LayeredImage)

    ' Create new diagram from object (name and diagram)

    MyBase.New(name)
    ' Assigning after MyBase.New replaces the default image and moves the event handlers onto the
    ' one passed in.
    Me.mDiagram = diagram

  End Sub

  Public Sub New(ByVal icon As Icon, ByVal diagram As LayeredImage.LayeredImage)

    ' Create new diagram from object (icon and diagram)

    MyBase.New(icon)
    Me.mDiagram = diagram

  End Sub

  Public Sub New(ByVal name As String, ByVal category As String, ByVal diagram As LayeredImage.LayeredImage)

    ' Create new diagram from object (name, category, and diagram)

    MyBase.New(name, category)
    Me.mDiagram = diagram

  End Sub

  Public Sub New(ByVal name As String, ByVal icon As Icon, ByVal diagram As LayeredImage.LayeredImage)

    ' Create new diagram from object (name, icon, and diagram)

    MyBase.New(name, icon)
    Me.mDiagram = diagram

  End Sub

  Public Sub New(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal diagram As LayeredImage.LayeredImage)

    ' Create new diagram from object (name, category, icon, and diagram)

    MyBase.New(name, category, icon)
    Me.mDiagram = diagram

  End Sub

  Public Sub New(ByVal name As String, ByVal baseImage As Image)

    ' Create new diagram from image (name and image)

    MyBase.New(name)
    ' Constructors given a base image build a fresh LayeredImage around it instead of taking one
    ' from the caller.
    Me.mDiagram = New LayeredImage.LayeredImage(baseImage)

  End Sub

  Public Sub New(ByVal icon As Icon, ByVal baseImage As Image)

    ' Create new diagram from image (icon and image)

    MyBase.New(icon)
    Me.mDiagram = New LayeredImage.LayeredImage(baseImage)

  End Sub

  Public Sub New(ByVal name As String, ByVal category As String, ByVal baseImage As Image)

    ' Create new diagram from image (name, category, and image)

    MyBase.New(name, category)
    Me.mDiagram = New LayeredImage.LayeredImage(baseImage)

  End Sub

  Public Sub New(ByVal name As String, ByVal icon As Icon, ByVal baseImage As Image)

    ' Create new diagram from image (name, icon, and image)

    MyBase.New(name, icon)
    Me.mDiagram = New LayeredImage.LayeredImage(baseImage)

  End Sub

  Public Sub New(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal baseImage As Image)

    ' Create new diagram from image (name, category, icon, and image)

    MyBase.New(name, category, icon)
    Me.mDiagram = New LayeredImage.LayeredImage(baseImage)

  End Sub

#Region " Members "

  Public Property Diagram() As LayeredImage.LayeredImage
    Get
      Return mDiagram
    End Get
    Set(ByVal Value As LayeredImage.LayeredImage)
      ' Equals decides sameness, which is reference equality unless LayeredImage overrides it; a
      ' matching value raises nothing.
      If Me.Diagram.Equals(Value) Then
        'same diagram -- do nothing
      Else
        Me.mDiagram = Value
        ' DiagramChanged is raised first, then GraphicsChanged, then Dirtied, and by then the
        ' WithEvents field already points at the new image.
        RaiseEvent DiagramChanged(Me, New EventArgs)
        RaiseEvent GraphicsChanged(Me, New EventArgs)
        RaiseDirtied()
      End If
    End Set
  End Property
  Public Event DiagramChanged(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#Region " Overrides "

  Public Overrides Function ToBitmaps(ByVal graphics As Graphics) As Array
    Dim myBitmaps(0) As Bitmap

    ' Exactly one bitmap is produced, rendered by the image's ToBitmap with the given Graphics.
    myBitmaps(0) = Me.Diagram.ToBitmap(graphics)
    Return myBitmaps
  End Function
#End Region

#Region " Methods "
  Public Overloads Function Clone() As DFDiagram
    ' The clone gets this item's name, category, icon, fields and presentation flag along with the
    ' same LayeredImage reference, so both items handle that image's events.
    Return New DFDiagram(Me.Name, Me.Category, Me.Icon, Me.Fields, Me.InPresentation, Me.Diagram)
  End Function

  Protected Overrides Function CloneForInterface() As Object
    Return Me.Clone
  End Function
#End Region

#Region " Private "

  ''' <summary>
  ''' Takes every MediaBase setting, including the fields dictionary and the presentation flag, so
  ''' Clone can pass them all through in one call.
  ''' </summary>
  Private Sub New(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal fields As MediaBases.CodeLib.Strings.CaseInsensitiveStringDictionary, ByVal inPresentation As Boolean, ByVal diagram As LayeredImage.LayeredImage)
    MyBase.New(name, category, icon, fields, inPresentation)
    Me.mDiagram = diagram
  End Sub

#End Region

#End Region

End Class
