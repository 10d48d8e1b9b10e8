' A typed list of FileInfo objects built on CollectionBase. It adds indexed access, add, insert
' and a move that reorders an entry in place.
Imports System.IO

Namespace CodeLib.IO
    Public Class FileList
        Inherits CollectionBase

        Public Default Overridable Property Item(ByVal index As Integer) As FileInfo
            Get
                Return CType(InnerList.Item(index), FileInfo)
            End Get
            Set(ByVal Value As FileInfo)
                List.Item(index) = value
            End Set
        End Property
        Public Overridable Sub Add(ByVal fileInfo As FileInfo)
            MyBase.List.Add(fileInfo)
        End Sub
        Public Overridable Sub Insert(ByVal index As Integer, ByVal fileInfo As FileInfo)
            MyBase.List.Insert(index, fileInfo)
        End Sub

        ''' <summary>
        ''' It inserts the item at newIndex and then removes the old slot. Moving from 3 to 1
        ''' inserts at 1, which pushes the original to 4, so index 4 is removed.
        ''' </summary>
        Public Sub MoveTo(ByVal currentIndex As Integer, ByVal newIndex As Integer)
            Dim fileinfo As FileInfo = Item(currentIndex)
            If newIndex < currentIndex Then
                currentIndex = currentIndex + 1
            End If
            Insert(newIndex, fileinfo)
            RemoveAt(currentIndex)
        End Sub

    End Class

End Namespace
