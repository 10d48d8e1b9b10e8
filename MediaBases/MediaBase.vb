' Defines the abstract media item: a name, category, icon, presentation flag and a
' case-insensitive field dictionary, each change of which is announced. Every setter compares
' first and, only on a real change, stores the value, raises its own event and then Dirtied; edits
' made through Fields arrive via the dictionary's Dirtied and go out as FieldsChanged then
' Dirtied. Activate and Delete only raise Activating and Deleting for whoever listens. Subclasses
' supply ToBitmaps and a typed copy through CloneForInterface, and a protected constructor accepts
' all state for building copies.
Imports System.Drawing

#Region "MediaBase"
<Serializable()> Public MustInherit Class MediaBase : Implements ICloneable
#Region "Variables: Properties"
  Private mName As String
  Private mCategory As String
  Private mIcon As Icon
  Private mInPresentation As Boolean
#End Region

#Region "Properties: Window"
  ''' <summary>
  ''' Set by the window that shows the item, so the host activates it instead of opening it twice.
  ''' </summary>
  Public Property IsOpen() As Boolean
#End Region

#Region "Events: Managed"
  Public Event Activating As ActivatingEventHandler
  Public Event InPresentationChanged As InPresentationChangedEventHandler
  Public Event FieldsChanged As FieldsChangedEventHandler
  Public Event Deleting As DeletingEventHandler

  Public Delegate Sub ActivatingEventHandler(sender As Object, e As EventArgs)
  Public Delegate Sub InPresentationChangedEventHandler(sender As Object, e As EventArgs)
  Public Delegate Sub FieldsChangedEventHandler(sender As Object, e As EventArgs)
  Public Delegate Sub DeletingEventHandler(sender As Object, e As EventArgs)
#End Region

#Region "Events: Self"
  Public Event NameChanged As NameChangedEventHandler
  Public Event CategoryChanged As CategoryChangedEventHandler
  Public Event Dirtied As DirtiedEventHandler
  Public Event IconChanged As IconChangedEventHandler

  Public Delegate Sub NameChangedEventHandler(sender As Object, e As EventArgs)
  Public Delegate Sub IconChangedEventHandler(sender As Object, e As EventArgs)
  Public Delegate Sub CategoryChangedEventHandler(sender As Object, e As EventArgs)
  Public Delegate Sub DirtiedEventHandler(sender As Object, e As EventArgs)
#End Region

#Region "Variables"
  ''' <summary>
  ''' WithEvents ties the handler below to whichever dictionary this field holds, so replacing it in
  ''' the cloning constructor moves the subscription to the copy.
  ''' </summary>
  Private WithEvents mFields As CodeLib.Strings.CaseInsensitiveStringDictionary
  Private Sub mFields_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFields.Dirtied
    RaiseEvent FieldsChanged(Me, e)
    RaiseDirtied()
  End Sub
#End Region

#Region "Construction"
#Region "New: Code-Only"
  ''' <summary>
  ''' Every other constructor chains here, so the field dictionary exists before any property setter
  ''' runs.
  ''' </summary>
  Protected Sub New()
    Me.mFields = New CodeLib.Strings.CaseInsensitiveStringDictionary
  End Sub
  Protected Sub New(ByVal name As String)
    Me.New()
    Me.Name = name
  End Sub
  Protected Sub New(ByVal icon As Icon)
    Me.New()
    Me.Icon = icon
  End Sub
#End Region

#Region "New: With Properties"
  Protected Sub New(ByVal name As String, ByVal category As String)
    Me.New(name)
    Me.Category = category
  End Sub
  Protected Sub New(ByVal name As String, ByVal icon As Icon)
    Me.New(name)
    Me.Icon = icon
  End Sub
  Protected Sub New(ByVal name As String, ByVal category As String, ByVal icon As Icon)
    Me.New(name, category)
    Me.Icon = icon
  End Sub
#End Region

#Region "New: Cloning"
  Protected Sub New(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal fields As CodeLib.Strings.CaseInsensitiveStringDictionary, ByVal inPresentation As Boolean)
    Me.New(name, category, icon)
    ' Cloning the dictionary keeps the new item's fields apart from the source's, so editing one
    ' does not dirty the other.
    Me.mFields = fields.Clone()
    Me.InPresentation = inPresentation
  End Sub
#End Region
#End Region

#Region "Properties: General"
  Public Property Name() As String
    Get
      Return Me.mName
    End Get
    Set(ByVal Value As String)
      ' VB string comparison treats Nothing as empty, so on a new item setting Name to "" raises
      ' nothing and leaves mName Nothing.
      If Me.Name <> Value Then
        Me.mName = Value
        RaiseEvent NameChanged(Me, New EventArgs)
        RaiseDirtied()
      End If
    End Set
  End Property
  Public Property Category() As String
    Get
      Return Me.mCategory
    End Get
    Set(ByVal Value As String)
      If Me.Category <> Value Then
        Me.mCategory = Value
        RaiseEvent CategoryChanged(Me, New EventArgs)
        RaiseDirtied()
      End If
    End Set
  End Property
  Public Property Icon() As Icon
    Get
      Return Me.mIcon
    End Get
    Set(ByVal Value As Icon)
      ' Icons are compared by reference, so assigning a different Icon object counts as a change
      ' even if it shows the same image.
      If Me.Icon IsNot Value Then
        Me.mIcon = Value
        RaiseEvent IconChanged(Me, New EventArgs)
        RaiseDirtied()
      End If
    End Set
  End Property
  ''' <summary>
  ''' The dictionary itself is returned, not a copy; callers edit fields through it and those edits
  ''' raise FieldsChanged and Dirtied.
  ''' </summary>
  Public ReadOnly Property Fields() As CodeLib.Strings.CaseInsensitiveStringDictionary
    Get
      Return Me.mFields
    End Get
  End Property
  Public Property InPresentation() As Boolean
    Get
      Return Me.mInPresentation
    End Get
    Set(ByVal Value As Boolean)
      If Me.InPresentation <> Value Then
        Me.mInPresentation = Value
        RaiseEvent InPresentationChanged(Me, New EventArgs)
        RaiseDirtied()
      End If
    End Set
  End Property
#End Region

#Region "Methods"
  Protected Sub RaiseDirtied()
    RaiseEvent Dirtied(Me, New EventArgs)
  End Sub
  Public Sub Activate()
    RaiseEvent Activating(Me, New EventArgs)
  End Sub
  ''' <summary>
  ''' Friend, so only this assembly can call it; MediaListBase calls it when an item leaves the
  ''' list.
  ''' </summary>
  Friend Sub Delete()
    RaiseEvent Deleting(Me, New EventArgs)
  End Sub
#End Region

#Region "Methods: Derived"
  Public MustOverride Function ToBitmaps(ByVal graphics As Graphics) As Array
  ''' <summary>
  ''' ICloneable.Clone goes through this, so each media type returns its own typed copy.
  ''' </summary>
  Protected MustOverride Function CloneForInterface() As Object
  Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
    Return CloneForInterface()
  End Function
#End Region
End Class
#End Region
