' Maps string keys to string values over DictionaryBase and raises Dirtied when contents change:
' Add and Remove reach the OnInsertComplete and OnRemoveComplete hooks, while the Item setter
' raises it itself. The case-insensitive subclass upper-cases every key before calling the base
' members, so its stored and enumerated keys are upper-case. Both Clone and ICloneable.Clone
' rebuild a dictionary of the object's own type.
Namespace CodeLib.Strings
    <Serializable()> Public Class StringDictionary
        Inherits System.Collections.DictionaryBase
        Implements ICloneable

        Default Public Overridable Property Item(ByVal key As String) As String
            Get
                Return CStr(Dictionary.Item(key))
            End Get
            Set(ByVal Value As String)
                ' The indexer set goes through OnSet, not OnInsert, so Dirtied comes only from
                ' here, and only on a real change. A missing key reads as Nothing, which VB string
                ' comparison treats as equal to "", so setting a new key to "" stores nothing.
                If Me.Item(key) <> Value Then
                    Dictionary.Item(key) = Value
                    RaiseEvent Dirtied(Me, New EventArgs)
                End If
            End Set
        End Property

        Public Event Dirtied(ByVal sender As Object, ByVal e As EventArgs)

        Public Overridable Sub Add(ByVal key As String, ByVal value As String)
            Dictionary.Add(key, value)
        End Sub

        Public Overridable Function Contains(ByVal key As String) As Boolean
            Return Dictionary.Contains(key)
        End Function

        Public Overridable Sub Remove(ByVal key As String)
            Dictionary.Remove(key)
        End Sub

        Public Function Clone() As StringDictionary
            Dim sd As New StringDictionary
            Dim d As DictionaryEntry
            For Each d In Me
                sd.Add(CStr(d.Key), CStr(d.Value))
            Next d
            Return sd
        End Function

        ''' <summary>
        ''' ICloneable.Clone calls this overridable hook so a subclass gets its own type back; the
        ''' subclass Clone uses Shadows because only its return type differs.
        ''' </summary>
        Protected Overridable Function CloneForInterface() As Object
            Return Me.Clone()
        End Function

        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return CloneForInterface()
        End Function

        Protected Overrides Sub OnInsertComplete(ByVal key As Object, ByVal value As Object)
            RaiseEvent Dirtied(Me, New EventArgs)
        End Sub

        Protected Overrides Sub OnRemoveComplete(ByVal key As Object, ByVal value As Object)
            RaiseEvent Dirtied(Me, New EventArgs)
        End Sub

    End Class

    <Serializable()> Public Class CaseInsensitiveStringDictionary
        Inherits StringDictionary

        ''' <summary>
        ''' Keys are upper-cased with the current culture; the base setter reads back through
        ''' Me.Item, which lands in this override again and upper-cases an already upper key.
        ''' </summary>
        Default Public Overrides Property Item(ByVal key As String) As String
            Get
                Return MyBase.Item(key.ToUpper)
            End Get
            Set(ByVal Value As String)
                MyBase.Item(key.ToUpper) = Value
            End Set
        End Property

        Public Overrides Sub Add(ByVal key As String, ByVal value As String)
            MyBase.Add(key.ToUpper, value)
        End Sub

        Public Overrides Function Contains(ByVal key As String) As Boolean
            Return MyBase.Contains(key.ToUpper)
        End Function

        Public Overrides Sub Remove(ByVal key As String)
            MyBase.Remove(key.ToUpper)
        End Sub

        Public Shadows Function Clone() As CaseInsensitiveStringDictionary
            Dim sd As New CaseInsensitiveStringDictionary
            Dim d As DictionaryEntry
            For Each d In Me
                sd.Add(CStr(d.Key), CStr(d.Value))
            Next d
            Return sd
        End Function

        Protected Overrides Function CloneForInterface() As Object
            Return Me.Clone()
        End Function

    End Class
End Namespace
