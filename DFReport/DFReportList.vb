Imports System.Drawing
Imports MediaBases.CodeLib.Strings

Imports MediaBases

''' <summary>
''' Typed list of DFReport entries. Each entry is subscribed to its FormNameChanged event while in
''' the list, and the list passes it on as ItemFormNameChanged with the entry's position.
''' </summary>
<Serializable()> Public Class DFReportList : Inherits MediaListBase

#Region " Properties "

    '------------------------------------------------------------------------------
    ' Property:		Item
    ' Description:	Item access to the list
    ' Modification history:
    '------------------------------------------------------------------------------
    Default Public Property Item(ByVal index As Integer) As DFReport
        Get
            ' Throws InvalidCastException if the slot holds something other than a DFReport.
            Return CType(List(index), DFReport)
        End Get
        Set(ByVal Value As DFReport)
            ' Compares by reference. Assigning the instance already at this index changes nothing
            ' and raises no Dirtied notification. An equal but separate instance still replaces
            ' it.
            If Item(index) IsNot Value Then
                List(index) = Value
                RaiseDirtied()
            End If
        End Set
    End Property

#End Region

#Region " Methods "

    '------------------------------------------------------------------------------
    ' Method:		Add
    ' Description:	Add a DFReport to the collection
    ' Parameters:	value - DFReport to be added to the collection
    ' Returns:		The index at which the DFReport was added
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Overloads Function Add(ByVal value As DFReport) As Integer
        ' The other Add overloads build an entry and pass it here, so every addition takes the
        ' same path through List.
        Return List.Add(value)
    End Function

    '-------------------------------------------------------------------------------
    ' Method:       Add
    ' Description:  Add a DFReport to the collection
    ' Parameters:   
    ' Returns:      
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Overloads Sub Add(ByVal name As String, ByVal formName As String)
        ' The entry is built before it joins the list. Its constructor sets the form name while
        ' nobody is subscribed, so adding never raises ItemFormNameChanged.
        Add(New DFReport(name, formName))
    End Sub

    '-------------------------------------------------------------------------------
    ' Method:       Add
    ' Description:  Add a DFReport to the collection
    ' Parameters:   
    ' Returns:      
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Overloads Sub Add(ByVal icon As Icon, ByVal formName As String)
        Add(New DFReport(icon, formName))
    End Sub

    '-------------------------------------------------------------------------------
    ' Method:       Add
    ' Description:  Add a DFReport to the collection
    ' Parameters:   
    ' Returns:      
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Overloads Sub Add( _
                ByVal name As String, _
                ByVal category As String, _
                ByVal formName As String)

        Add(New DFReport(name, category, formName))
    End Sub

    '-------------------------------------------------------------------------------
    ' Method:       Add
    ' Description:  Add a DFReport to the collection
    ' Parameters:   
    ' Returns:      
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Overloads Sub Add( _
                ByVal name As String, _
                ByVal icon As Icon, _
                ByVal formName As String)

        Add(New DFReport(name, icon, formName))
    End Sub

    '-------------------------------------------------------------------------------
    ' Method:       Add
    ' Description:  Add a DFReport to the collection
    ' Parameters:   
    ' Returns:      
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Overloads Sub Add( _
                ByVal name As String, _
                ByVal category As String, _
                ByVal icon As Icon, _
                ByVal formName As String)

        Add(New DFReport(name, category, icon, formName))
    End Sub


    '------------------------------------------------------------------------------
    ' Method:		Contains
    ' Description:	Search list for given DFReport
    ' Parameters:	value - DFReport to be searched for
    ' Returns:		True if DFReportList contains given DFReport, False if not
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Function Contains(ByVal value As DFReport) As Boolean
        Return List.Contains(value)
    End Function

    '------------------------------------------------------------------------------
    ' Method:		CopyTo
    ' Description:	Copy DFReportList to array
    ' Parameters:	array - Array that list is copied to
    '				index - Starting position in array that list is copied to
    ' Returns:		
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Sub CopyTo(ByRef array As Array, ByVal index As Integer)
        List.CopyTo(array, index)
    End Sub

    '------------------------------------------------------------------------------
    ' Method:		IndexOf
    ' Description:	Return index of given DFReport
    ' Parameters:	value - DFReport to be searched for
    ' Returns:		Index of DFReport, otherwise -1
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Function IndexOf(ByVal value As DFReport) As Integer
        ' Returns only the first matching position. With duplicates, later positions are never
        ' returned.
        Return List.IndexOf(value)
    End Function

    '------------------------------------------------------------------------------
    ' Method:		Insert
    ' Description:	Insert a DFReport at a given index within the list
    ' Parameters:	index - Starting position where DFReport to be inserted into list
    '				value - DFReport to be inserted into collection
    ' Returns:		
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Sub Insert(ByVal index As Integer, ByVal value As DFReport)
        List.Insert(index, value)
    End Sub

    '------------------------------------------------------------------------------
    ' Method:		Remove
    ' Description:	Remove a given DFReport from the list
    ' Parameters:	value - DFReport to be removed from list
    ' Returns:		
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Sub Remove(ByVal value As DFReport)
        List.Remove(value)
    End Sub

#End Region

#Region " Events "

    '------------------------------------------------------------------------------
    ' Event:		ItemFormNameChanged
    ' Description:	Indicates that one of the lists items has been changed
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Event ItemFormNameChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)

#End Region

#Region " Event Handlers "

    '------------------------------------------------------------------------------
    ' Method:		HandleItemFormNameChanged
    ' Description:	Handles FormNameChanged event from each list item
    ' Parameters:	Standard change notification event parameters
    ' Returns:		
    ' Modification history:
    '------------------------------------------------------------------------------
    Private Sub HandleItemFormNameChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only OnInsert wires this handler, and only to DFReport.FormNameChanged, so the sender is
        ' always a DFReport. An entry added twice is subscribed twice. One change then raises
        ' ItemFormNameChanged twice, and both report the first position IndexOf finds.
        Dim tempItem As DFReport = CType(sender, DFReport)

        ' Raise an event to indicate an item has been modified
        RaiseEvent ItemFormNameChanged(Me, New MediaListItemEventArgs(IndexOf(tempItem), tempItem))
    End Sub

#End Region

#Region " Cloning Methods "

    '------------------------------------------------------------------------------
    ' Method:		Clone
    ' Description:	Create a deep copy of the list
    ' Parameters:	
    ' Returns:		A deep copy of the list
    ' Modification history:
    '------------------------------------------------------------------------------
    Public Function Clone() As DFReportList
        ' Create a new list to hold the values
        Dim theList As New DFReportList

        ' Iterate through the list and clone each item
        Dim item As DFReport
        ' Enumerates this list while adding to a separate one, so this list is not changed during
        ' the loop.
        For Each item In Me
            ' Each clone goes through Add on the new list. Form name changes in the copy are
            ' reported by the copy, not by this list.
            theList.Add(item.Clone)
        Next

        Return theList
    End Function

    '------------------------------------------------------------------------------
    ' Method:		CloneForInterface
    ' Description:	Create a deep copy of the list
    ' Returns:		A deep copy of the list as type object
    ' Modification history:
    '------------------------------------------------------------------------------
    Protected Overrides Function CloneForInterface() As Object
        ' Returns the typed Clone, so copies made through the base type also clone each entry.
        Return Clone()
    End Function
#End Region

#Region " List Overrides "

    '------------------------------------------------------------------------------
    ' Method:		OnInsert
    ' Description:	Coordinate between FormName and DFReportList in new list member
    ' Parameters:	index - Index of inserted member
    '				value - Value of inserted member
    ' Returns:		
    ' Modification history:
    ' Notes:
    '------------------------------------------------------------------------------
    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        Dim tempItem As DFReport = CType(value, DFReport)

        ' This subscription lets a form name change on any entry surface as ItemFormNameChanged on
        ' the list.
        AddHandler tempItem.FormNameChanged, AddressOf HandleItemFormNameChanged

        MyBase.OnInsert(index, value)
    End Sub

    '-------------------------------------------------------------------------------
    ' Method:       OnRemove
    ' Description:  Remove links between FormName and DFReportList in removed member
    ' Parameters:   index - Index of removed member
    '               value - Value of removed member
    ' Returns:      
    ' Modification history:
    ' Notes:
    '------------------------------------------------------------------------------
    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        ' Remove the handler for the item
        Dim tempItem As DFReport = CType(value, DFReport)

        ' Without this, a removed entry would still raise ItemFormNameChanged through this list,
        ' with whatever IndexOf reports for a missing item. It would also keep the list reachable
        ' for as long as the entry lives.
        RemoveHandler tempItem.FormNameChanged, AddressOf HandleItemFormNameChanged

        MyBase.OnRemove(index, value)
    End Sub

#End Region

End Class
