' Provides a string-keyed, string-valued dictionary that raises Dirtied whenever its contents
' change, plus a subclass that uppercases every key it is given so lookups ignore case. Adds and
' removes are reported through DictionaryBase's completion callbacks, while the indexer raises the
' event itself and only when the stored value differs. Clone rebuilds a dictionary entry by entry,
' and ICloneable.Clone goes through the overridable CloneForInterface so each class returns a copy
' of its own type.
Namespace CodeLib.Strings
#Region "StringDictionary"
  <Serializable()> _
  Public Class StringDictionary : Inherits DictionaryBase : Implements ICloneable
    Public Event Dirtied As DirtiedEventHandler
    Public Delegate Sub DirtiedEventHandler(sender As Object, e As EventArgs)

    Public Sub New()
    End Sub
    Default Public Overridable Property Item(key As String) As String
      Get
        Return CStr(Dictionary.Item(key))
      End Get
      Set(ByVal Value As String)
        ' Writing through the Dictionary indexer runs DictionaryBase's set callbacks, not
        ' OnInsertComplete, so a new key or changed value is reported here; assigning the value
        ' already stored raises nothing.
        If Me.Item(key) <> Value Then
          Dictionary.Item(key) = Value
          RaiseEvent Dirtied(Me, New EventArgs)
        End If
      End Set
    End Property
    Public Overridable Sub Add(key As String, value As String)
      Dictionary.Add(key, value)
    End Sub
    Public Overridable Function Contains(key As String) As Boolean
      Return Dictionary.Contains(key)
    End Function
    Public Overridable Sub Remove(key As String)
      Dictionary.Remove(key)
    End Sub
    Public Overloads Function Clone() As StringDictionary
      ' The copy gets its own entries but none of this dictionary's Dirtied handlers.
      Dim copy As New StringDictionary
      Dim current As DictionaryEntry
      Dim enumerator As IDictionaryEnumerator = GetEnumerator()
      While enumerator.MoveNext
        current = CType(enumerator.Current, DictionaryEntry)
        copy.Add(CStr(current.Key), CStr(current.Value))
      End While
      Return copy
    End Function
    Protected Overridable Function CloneForInterface() As Object
      Return Clone()
    End Function
    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
      Return CloneForInterface()
    End Function
    Protected Overrides Sub OnInsertComplete(key As Object, value As Object)
      RaiseEvent Dirtied(Me, New EventArgs)
    End Sub
    Protected Overrides Sub OnRemoveComplete(key As Object, value As Object)
      RaiseEvent Dirtied(Me, New EventArgs)
    End Sub
  End Class
#End Region
  '
#Region "CaseInsensitiveStringDictionary"
  <Serializable()> _
  Public Class CaseInsensitiveStringDictionary : Inherits StringDictionary
    Public Sub New()
    End Sub
    Default Public Overrides Property Item(key As String) As String
      Get
        ' Keys are uppercased on every read, write, add, test and removal, so "Title" and "TITLE"
        ' reach the same entry; a Nothing key throws here.
        Return MyBase.Item(key.ToUpper())
      End Get
      Set(ByVal Value As String)
        MyBase.Item(key.ToUpper()) = Value
      End Set
    End Property
    Public Overrides Sub Add(key As String, value As String)
      MyBase.Add(key.ToUpper(), value)
    End Sub
    Public Overrides Function Contains(key As String) As Boolean
      Return MyBase.Contains(key.ToUpper())
    End Function
    Public Overrides Sub Remove(key As String)
      MyBase.Remove(key.ToUpper())
    End Sub
    Public Overloads Function Clone() As CaseInsensitiveStringDictionary
      Dim copy As New CaseInsensitiveStringDictionary
      Dim current As DictionaryEntry
      Dim enumerator As IDictionaryEnumerator = GetEnumerator()
      While enumerator.MoveNext
        current = CType(enumerator.Current, DictionaryEntry)
        ' Keys read back are already uppercase, and Add uppercases them again without change.
        copy.Add(CStr(current.Key), CStr(current.Value))
      End While
      Return copy
    End Function
    Protected Overrides Function CloneForInterface() As Object
      Return Clone()
    End Function
  End Class
#End Region
End Namespace
