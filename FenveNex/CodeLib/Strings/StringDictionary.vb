Namespace CodeLib.Strings

#Region " Class: StringDictionary "

    ''' <summary>Dictionary of string keys and string values that reports changes.</summary>
    <Serializable()> _
    Public Class StringDictionary
        Inherits DictionaryBase
        Implements ICloneable

#Region " Events "

        ''' <summary>Raised when the contents of the dictionary change.</summary>
        Public Event Dirtied(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#Region " Constructor & Destructor "

        Public Sub New()
        End Sub

#End Region

#Region " Code "

        ''' <summary>Value stored under the specified key.</summary>
        ''' <param name="key">Key of the value.</param>
        Default Public Overridable Property Item(ByVal key As String) As String
            Get
                ' A missing key returns Nothing rather than throwing.
                Return CStr(MyBase.Dictionary(key))
            End Get
            Set(ByVal value As String)
                ' Compares through Me so an override of Item applies to the lookup; an equal value
                ' on an existing key writes nothing and raises no event. VB's <> takes Nothing as
                ' "", so a missing key is checked apart.
                If Not MyBase.Dictionary.Contains(key) OrElse Me(key) <> value Then
                    MyBase.Dictionary(key) = value
                    ' Writing through the Dictionary indexer runs OnSet and OnSetComplete, never
                    ' OnInsertComplete, so Dirtied is raised here even when the key is new.
                    RaiseEvent Dirtied(Me, New EventArgs)
                End If
            End Set
        End Property

        ''' <summary>Adds a value under the specified key.</summary>
        ''' <param name="key">Key of the value.</param>
        ''' <param name="value">Value to be added.</param>
        Public Overridable Sub Add(ByVal key As String, ByVal value As String)
            ' A duplicate or Nothing key throws; on success OnInsertComplete raises Dirtied.
            MyBase.Dictionary.Add(key, value)
        End Sub

        ''' <summary>Determines whether the dictionary contains the specified key.</summary>
        ''' <param name="key">Key to look for.</param>
        Public Overridable Function Contains(ByVal key As String) As Boolean
            Return MyBase.Dictionary.Contains(key)
        End Function

        ''' <summary>Removes the value stored under the specified key.</summary>
        ''' <param name="key">Key of the value.</param>
        Public Overridable Sub Remove(ByVal key As String)
            ' Removing a missing key does nothing and raises no Dirtied.
            MyBase.Dictionary.Remove(key)
        End Sub

        ''' <summary>Creates a copy of the dictionary.</summary>
        Public Function Clone() As StringDictionary
            ' The copy starts without Dirtied handlers; values are immutable strings, so copy and
            ' original cannot affect each other through them.
            Dim copy As New StringDictionary
            Dim entry As DictionaryEntry
            Dim enumerator As IDictionaryEnumerator = GetEnumerator()
            While enumerator.MoveNext()
                entry = CType(enumerator.Current, DictionaryEntry)
                copy.Add(CStr(entry.Key), CStr(entry.Value))
            End While
            Return copy
        End Function

        ''' <summary>
        ''' Implements ICloneable.Clone under another name so the public Clone can return the typed
        ''' dictionary; overridable so subclasses return their own type through the interface.
        ''' </summary>
        Protected Overridable Function CloneForInterface() As Object Implements ICloneable.Clone
            Return Clone()
        End Function

        Protected Overrides Sub OnInsertComplete(ByVal key As Object, ByVal value As Object)
            RaiseEvent Dirtied(Me, New EventArgs)
        End Sub

        Protected Overrides Sub OnRemoveComplete(ByVal key As Object, ByVal value As Object)
            RaiseEvent Dirtied(Me, New EventArgs)
        End Sub

#End Region

    End Class

#End Region

End Namespace
