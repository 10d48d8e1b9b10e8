' Keeps an ordered list of FileInfo objects with typed access and a move operation. The image
' subclass checks every add, insert and item set with an extension test before passing the file to
' the base list. A rejected file raises BadImageFormatException and leaves the list unchanged.
Option Explicit On 
Option Strict On

Imports System
Imports System.Collections
Imports System.IO

Namespace CodeLib.IO

Public Class FileList
    Inherits CollectionBase

    ''' <summary>
    ''' Reads go through InnerList directly and writes through List, so CollectionBase's change
    ''' hooks run only on writes.
    ''' </summary>
    Default Public Overridable Property Item(ByVal index As Integer) As FileInfo
        Get
            Return DirectCast(InnerList.Item(index), FileInfo)
        End Get
        Set(ByVal value As FileInfo)
            List.Item(index) = value
        End Set
    End Property

    Public Overridable Sub Add(ByVal fileInfo As FileInfo)
        List.Add(fileInfo)
    End Sub

    Public Overridable Sub Insert(ByVal index As Integer, ByVal fileInfo As FileInfo)
        List.Insert(index, fileInfo)
    End Sub

    ''' <summary>
    ''' The item is inserted first and the old copy removed after. Moving left, the insert pushes
    ''' the old copy one place right, hence the adjusted index. Moving right, the removal shifts the
    ''' item back one: moving 0 to 2 in [a,b,c,d] gives [b,a,c,d].
    ''' </summary>
    Public Sub MoveTo(ByVal currentIndex As Integer, ByVal newIndex As Integer)
        Dim item As FileInfo
        item = Me.Item(currentIndex)
        If newIndex < currentIndex Then
            currentIndex += 1
        End If
        Me.Insert(newIndex, item)
        Me.RemoveAt(currentIndex)
    End Sub

End Class

Public Class ImageFileList
    Inherits FileList

    Default Public Overrides Property Item(ByVal index As Integer) As FileInfo
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal fileInfo As FileInfo)
            If IsValidImageFormat(fileInfo) Then
                MyBase.Item(index) = fileInfo
            Else
                Throw New BadImageFormatException
            End If
        End Set
    End Property

    Public Overrides Sub Add(ByVal fileInfo As FileInfo)
        If IsValidImageFormat(fileInfo) Then
            MyBase.Add(fileInfo)
        Else
            Throw New BadImageFormatException
        End If
    End Sub

    Public Overrides Sub Insert(ByVal index As Integer, ByVal fileInfo As FileInfo)
        If IsValidImageFormat(fileInfo) Then
            MyBase.Insert(index, fileInfo)
        Else
            Throw New BadImageFormatException
        End If
    End Sub

    ''' <summary>
    ''' Only the extension is checked, case-insensitively: "photo.jpg" and "PHOTO.Jpg" pass,
    ''' "photo.jpeg" does not.
    ''' </summary>
    Public Shared Function IsValidImageFormat(ByVal fileInfo As FileInfo) As Boolean
        Dim extension As String = fileInfo.Extension.ToUpper()
        Return (extension = ".JPG" OrElse extension = ".BMP" OrElse extension = ".GIF")
    End Function

End Class
End Namespace
