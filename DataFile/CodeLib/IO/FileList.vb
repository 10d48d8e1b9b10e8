' Keeps FileInfo objects in order on CollectionBase, and the indexer casts stored items back to
' FileInfo. Add, Insert and the indexer are overridable, and MoveTo goes through Insert, so a
' subclass's filtering also applies to moves.
Imports System.IO

Namespace CodeLib.IO

    Public Class FileList
        Inherits CollectionBase


#Region " Construction "

        Public Sub New()

        End Sub

#End Region

#Region " Methods "

#Region " Add() "

        Public Overridable Overloads Sub Add(ByVal fileInfo As FileInfo)

            List.Add(fileInfo)

        End Sub

#End Region

#Region " Insert() "

        Public Overridable Overloads Sub Insert(ByVal index As Integer, ByVal fileInfo As FileInfo)

            List.Insert(index, fileInfo)

        End Sub

#End Region

#Region " MoveTo() "

        Public Sub MoveTo(ByVal currentIndex As Integer, ByVal newIndex As Integer)

            Dim fileInfo As FileInfo = Me(currentIndex)

            ' Insert runs first, so a lower target shifts the original right: moving 3 to 1
            ' inserts at 1 and removes 4. A higher target leaves the item one place before it.
            If newIndex < currentIndex Then

                currentIndex += 1

            End If

            Insert(newIndex, fileInfo)
            RemoveAt(currentIndex)

        End Sub

#End Region

#End Region

#Region " Properties "

        Default Public Overridable Overloads Property Item(ByVal index As Integer) As FileInfo
            Get

                Return CType(InnerList(index), FileInfo)

            End Get
            Set(ByVal value As FileInfo)

                List(index) = value

            End Set
        End Property

#End Region

    End Class

End Namespace
