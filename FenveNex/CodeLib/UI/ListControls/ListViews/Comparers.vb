#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports "

Imports System.Windows.Forms.ListView
Imports System.Collections

#End Region

Namespace CodeLib.UI.ListControls.ListViews

#Region " Class: ListView "

    ''' <summary>
    ''' Shares its name with the Windows Forms ListView, so the method names that control in full.
    ''' GetItemIndexFromImageIndex returns the first match in item order, or -1 when none matches.
    ''' </summary>
    Friend NotInheritable Class ListView

#Region " Constructor & Destructor "

        Public Sub New()
        End Sub

#End Region

#Region " Public Code "

        ''' <summary>
        ''' Retrieves the index of the first item in a list view whose imagelist index matches the specified imagelist index.
        ''' </summary>
        ''' <param name="imageIndex">Image index to check.</param>
        ''' <param name="listView">ListView to search.</param>
        ''' <returns>The index of the first ListViewItem with a matching image index.</returns>
        Friend Shared Function GetItemIndexFromImageIndex(ByVal imageIndex As Integer, ByRef listView As System.Windows.Forms.ListView) As Integer

            ' Loop through items
            For Each item As ListViewItem In listView.Items

                ' If the item's image index matches, return its index
                If item.ImageIndex = imageIndex Then Return item.Index

            Next

            ' If no matching item exists, return -1
            Return -1

        End Function

#End Region

    End Class

#End Region

#Region " Class: ComparerByIndex "

    ''' <summary>ListView item comparer by index.</summary>
    Public Class ComparerByIndex
        Implements IComparer

#Region " Public Code "

        ''' <summary>Compares two list view items by their index.</summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            ' x and y must be ListViewItem; DirectCast throws InvalidCastException for any other
            ' type.
            If DirectCast(x, ListViewItem).Index > DirectCast(y, ListViewItem).Index Then Return 1
            If DirectCast(x, ListViewItem).Index = DirectCast(y, ListViewItem).Index Then Return 0

            Return -1

        End Function

#End Region

    End Class

#End Region

End Namespace
