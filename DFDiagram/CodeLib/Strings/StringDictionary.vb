' String-keyed, string-valued dictionaries on DictionaryBase that raise Dirtied when their
' contents change. The base class raises it after Add and Remove through the OnInsertComplete and
' OnRemoveComplete hooks, and raises it itself from the Item setter. The derived class upper-cases
' every key before handing it to the base, so keys that differ only in case share one entry. Both
' classes clone by copying every entry into a fresh instance.
Option Strict On
Option Explicit On

#Const cTraceOn = False

Imports System.Collections.Specialized

Namespace CodeLib.Strings
  <Serializable()> Public Class StringDictionary
    Inherits DictionaryBase
    Implements ICloneable

#Region "Interface"

#Region " Notifications "

#Region " Dirtied "

    Public Event Dirtied(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#End Region

#Region " Members "

    Default Public Overloads Overridable Property Item(ByVal key As String) As String
      Get
        ' A missing key yields Nothing from the underlying dictionary, and CStr passes that on as
        ' Nothing rather than throwing.
        Return CStr(Me.Dictionary.Item(key))
      End Get
      Set(ByVal Value As String)
        ' Dirtied is raised only when the key is new or the stored text actually changes, so
        ' assigning the same value again stays quiet. VB's <> takes Nothing as "", so a missing
        ' key is checked apart.
        If Not Me.Dictionary.Contains(key) OrElse Me.Item(key) <> Value Then
          ' Assigning through Dictionary.Item does not run OnInsertComplete, so Dirtied is raised
          ' once, by the line below.
          Me.Dictionary.Item(key) = Value
          RaiseEvent Dirtied(Me, New EventArgs)
        End If
      End Set
    End Property

    Public Overloads Overridable Sub Add(ByVal key As String, ByVal value As String)
      Me.Dictionary.Add(key, value)
    End Sub

    Public Overloads Overridable Function Contains(ByVal key As String) As Boolean
      Return Me.Dictionary.Contains(key)
    End Function

    Public Overloads Overridable Sub Remove(ByVal key As String)
      Me.Dictionary.Remove(key)
    End Sub

    Public Overloads Function Clone() As StringDictionary
      Dim myNewCollection As New StringDictionary
      Dim myCurrentEntry As DictionaryEntry

      ' Entries go in through Add, so the copy raises its own Dirtied for each one before anyone
      ' can have subscribed; the new instance starts with no handlers.
      For Each myCurrentEntry In Me
        myNewCollection.Add(CStr(myCurrentEntry.Key), CStr(myCurrentEntry.Value))
      Next
      Return myNewCollection
    End Function

    ''' <summary>
    ''' Implements ICloneable.Clone, and the derived class overrides it so the interface call
    ''' returns that derived type.
    ''' </summary>
    Protected Overridable Function CloneForInterface() As Object Implements System.ICloneable.Clone
      Return Me.Clone
    End Function

#End Region

#Region " Overrides "

    Protected Overrides Sub OnInsertComplete(ByVal key As Object, ByVal value As Object)
      ' Let the outside world know you're dirty...
      RaiseEvent Dirtied(Me, New EventArgs)
    End Sub

    Protected Overrides Sub OnRemoveComplete(ByVal key As Object, ByVal value As Object)
      ' Let the outside world know you're dirty...
      RaiseEvent Dirtied(Me, New EventArgs)
    End Sub

#End Region

#End Region

  End Class

  <Serializable()> Public Class CaseInsensitiveStringDictionary
    Inherits StringDictionary

#Region "Interface"

#Region " Members "

    Default Public Overloads Overrides Property Item(ByVal key As String) As String
      Get
        ' ToUpper uses the current culture, and a Nothing key throws here before the base is
        ' reached.
        Return MyBase.Item(key.ToUpper)
      End Get
      Set(ByVal Value As String)
        ' The base setter reads Me.Item, which dispatches back to this override and upper-cases
        ' the key again, so the comparison is made against the stored upper-case entry.
        MyBase.Item(key.ToUpper) = Value
      End Set
    End Property

    Public Overloads Overrides Sub Add(ByVal key As String, ByVal value As String)
      MyBase.Add(key.ToUpper, value)
    End Sub

    Public Overloads Overrides Function Contains(ByVal key As String) As Boolean
      Return MyBase.Contains(key.ToUpper)
    End Function

    Public Overloads Overrides Sub Remove(ByVal key As String)
      MyBase.Remove(key.ToUpper)
    End Sub

    Public Overloads Function Clone() As CaseInsensitiveStringDictionary
      Dim myNewCollection As New CaseInsensitiveStringDictionary
      Dim myCurrentEntry As DictionaryEntry

      For Each myCurrentEntry In Me
        myNewCollection.Add(CStr(myCurrentEntry.Key), CStr(myCurrentEntry.Value))
      Next
      Return myNewCollection
    End Function

    Protected Overrides Function CloneForInterface() As Object
      Return Me.Clone
    End Function

#End Region

#End Region

  End Class

End Namespace
