Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Serializable so that a BinaryFormatter can write it; all six public fields go into the stream,
''' including the Icon and Cursor objects.
''' </summary>
<Serializable()> _
Public Class DataIcon
    Implements ICloneable

    Public Name As String
    Public Category As String
    Public Icon As Icon
    Public HotIcon As Icon
    Public Cursor As Cursor
    Public HotCursor As Cursor

    Sub New(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal hotIcon As Icon, ByVal cursor As Cursor, ByVal hotCursor As Cursor)
        Me.Name = name
        Me.Category = category
        Me.Icon = icon
        Me.HotIcon = hotIcon
        Me.Cursor = cursor
        Me.HotCursor = hotCursor
    End Sub

    ''' <summary>
    ''' Shallow copy: Icon and Cursor are reference types, so the copy points at the same icon and
    ''' cursor objects as the original.
    ''' </summary>
    Public Overloads Function Clone() As DataIcon
        Return New DataIcon(Name, Category, Icon, HotIcon, Cursor, HotCursor)
    End Function
    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
        ICloneable_Clone = Clone()
    End Function

    ''' <summary>
    ''' Orders by Name ignoring case, so "arrow" and "Arrow" compare equal, and puts Nothing after
    ''' every non-null item; any other non-null type makes the CType throw InvalidCastException.
    ''' </summary>
    Public Class ComparerByName
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            If (x Is Nothing) AndAlso (y Is Nothing) Then
                Return 0
            ElseIf (x Is Nothing) Then
                Return 1
            ElseIf (y Is Nothing) Then
                Return -1
            End If

            Return String.Compare(CType(x, DataIcon).Name, CType(y, DataIcon).Name, True)
        End Function
    End Class

    ''' <summary>
    ''' Same rules as ComparerByName, applied to Category.
    ''' </summary>
    Public Class ComparerByCategory
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            If (x Is Nothing) AndAlso (y Is Nothing) Then
                Return 0
            ElseIf (x Is Nothing) Then
                Return 1
            ElseIf (y Is Nothing) Then
                Return -1
            End If

            Return String.Compare(CType(x, DataIcon).Category, CType(y, DataIcon).Category, True)
        End Function
    End Class

End Class
