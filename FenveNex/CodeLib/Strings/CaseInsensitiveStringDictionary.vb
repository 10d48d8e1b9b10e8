' Upper-cases every key before passing it to the base StringDictionary, so "abc" and "ABC" address
' one entry. The base class keeps the storage and raises Dirtied, and Clone rebuilds a copy
' through the folded Add.
Namespace CodeLib.Strings

#Region " Class: CaseInsensitiveStringDictionary "

    ''' <summary>String dictionary whose keys are compared without regard to case.</summary>
    <Serializable()> _
    Public Class CaseInsensitiveStringDictionary
        Inherits StringDictionary

#Region " Constructor & Destructor "

        Public Sub New()
        End Sub

#End Region

#Region " Code "

        Default Public Overrides Property Item(ByVal key As String) As String
            Get
                ' ToUpper uses the current culture, and a Nothing key throws here before the base
                ' lookup.
                Return MyBase.Item(key.ToUpper())
            End Get
            Set(ByVal value As String)
                MyBase.Item(key.ToUpper()) = value
            End Set
        End Property

        Public Overrides Sub Add(ByVal key As String, ByVal value As String)
            ' After folding, Add("a") followed by Add("A") hits the same key, so the base Add
            ' rejects it as a duplicate.
            MyBase.Add(key.ToUpper(), value)
        End Sub

        Public Overrides Function Contains(ByVal key As String) As Boolean
            Return MyBase.Contains(key.ToUpper())
        End Function

        Public Overrides Sub Remove(ByVal key As String)
            MyBase.Remove(key.ToUpper())
        End Sub

        ''' <summary>Creates a copy of the dictionary.</summary>
        Public Shadows Function Clone() As CaseInsensitiveStringDictionary
            ' Add is this class's override; the keys are already upper-case.
            Dim copy As New CaseInsensitiveStringDictionary
            Dim entry As DictionaryEntry
            Dim enumerator As IDictionaryEnumerator = GetEnumerator()
            While enumerator.MoveNext()
                entry = CType(enumerator.Current, DictionaryEntry)
                copy.Add(CStr(entry.Key), CStr(entry.Value))
            End While
            Return copy
        End Function

        ''' <summary>
        ''' ICloneable.Clone callers reach this override, so they get a case-insensitive copy even
        ''' though Clone itself is shadowed.
        ''' </summary>
        Protected Overrides Function CloneForInterface() As Object
            Return Clone()
        End Function

#End Region

    End Class

#End Region

End Namespace
