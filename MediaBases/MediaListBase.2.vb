Partial Public MustInherit Class MediaListBase
  ''' <summary>
  ''' ICloneable.Clone goes through this, so each list returns its own typed copy.
  ''' </summary>
  Protected MustOverride Function CloneForInterface() As Object
  Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
    Return CloneForInterface()
  End Function
End Class

Partial Public Class MediaListItemEventArgs
  Inherits EventArgs
  Public ReadOnly Value As MediaBase
End Class
