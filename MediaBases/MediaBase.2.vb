Imports System.Drawing

Partial Public MustInherit Class MediaBase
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
