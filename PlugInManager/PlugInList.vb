' Reads plugins.ini beside the host assembly, loads each plug-in assembly listed there and records
' its product information and its "new file" menu item. The info and the menu references are then
' each sorted for display. A click on one of those menu items maps back to the plug-in's ini
' position. That plug-in's assembly then becomes the selected one: its splash screen is shown, its
' Main object is created and NewFile is called. Events from the selected Main are re-raised by
' this list, so the host subscribes only here. The constructor must fill List before it builds the
' info and menu references.
Imports System
Imports System.Collections
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports BinarySerialization
Imports DataFileInterfaces
Imports MediaBases
Imports PlugInManager.CodeLib.IO

Public Class PlugInList
    Inherits CollectionBase
    Public Event ImageAdded(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event ActivePlugInChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event FileIsDirtyChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ImageInPresentationChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event FileStateChanged(ByVal sender As Object, ByVal e As FileStateChangedEventArgs)
    Public Event SplashScreenClosed(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ReportRemoved(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event DiagramAdded(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event DiagramRemoved(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event ReportInPresentationChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event DiagramNameChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event ImageNameChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event DiagramInPresentationChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event FileIDChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ReportNameChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event ImageRemoved(ByVal sender As Object, ByVal e As MediaListItemEventArgs)
    Public Event ReportAdded(ByVal sender As Object, ByVal e As MediaListItemEventArgs)

#Region "PlugIns.ini"
    ''' <summary>
    ''' GetDirectory returns the directory with no trailing separator, so the leading slash supplies
    ''' it.
    ''' </summary>
    Private Const mPlugInsIniPath As String = "/plugins.ini"
    ''' <summary>
    ''' Holds MenuItemReference objects, sorted by menu text after loading. HandleNewMenuItemClick
    ''' looks them up by the clicked item's Index, which relies on the host adding the menu items
    ''' from NewMenuItems in this order.
    ''' </summary>
    Private mNewMenuItemReferences As New ArrayList
#End Region

#Region "PlugInInfo"
    ''' <summary>
    ''' Sorted by product name, so its positions do not match the positions of the paths in List.
    ''' </summary>
    Private mPlugInInfo As New ArrayList
#End Region

#Region "SelectedPlugIn"
    ''' <summary>
    ''' An index into List; -1 means no plug-in is selected.
    ''' </summary>
    Private mSelectedIndex As Integer = -1
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever Main object is assigned
    ''' here.
    ''' </summary>
    Private WithEvents mSelectedMain As IDataFilePlugIn
    Private mSelectedAssembly As Assembly
#End Region

    Public Sub New()
        ' Loading fails if the assembly path has no separator, because GetDirectory throws.
        Dim applicationDirectory As String = FileInformation.GetDirectory(System.Reflection.Assembly.GetAssembly(Me.GetType()).Location)
        ' InitPlugInInfo iterates List, so the paths must be read first.
        InitPlugInList(applicationDirectory)
        InitPlugInInfo()
    End Sub

#Region "Initialise PlugInList"
    Private Sub InitPlugInList(ByVal applicationDirectory As String)
        ' Each line is appended unchanged to the directory, so entries need a leading separator,
        ' such as "/Foo.dll". A blank line yields the bare directory path, and loading that fails.
        Dim fileStream As New FileStream(applicationDirectory & mPlugInsIniPath, FileMode.Open)
        Dim streamReader As New StreamReader(fileStream)
        While streamReader.Peek <> -1
            List.Add(applicationDirectory & streamReader.ReadLine)
        End While
        streamReader.Close()
        fileStream.Close()
    End Sub
#End Region

#Region "Initialise PlugInInfo"
    Private Sub InitPlugInInfo()
        Dim newPlugIn As Assembly
        ' It counts in step with List, so each menu item records its plug-in's position in the
        ' ini order.
        Dim plugInIndex As Integer
        Dim plugInPath As String
        ' Any assembly that fails to load or lacks the required attributes aborts construction of
        ' the whole list.
        For Each plugInPath In List
            newPlugIn = Assembly.LoadFrom(plugInPath)
            AddPlugInToPlugInInfo(newPlugIn)
            AddNewMenuItemToNewMenuItemReferences(plugInIndex, newPlugIn)
            plugInIndex += 1
        Next
        ' After sorting, neither list lines up with List by position. Each menu reference keeps
        ' its plugInIndex for that reason.
        mPlugInInfo.Sort(New PlugInInfo.PlugInInfo.ComparerByName)
        mNewMenuItemReferences.Sort(New MenuItemReference.ComparerByText)
    End Sub

    Private Sub AddPlugInToPlugInInfo(ByVal plugIn As Assembly)
        Dim plugInProductAttribute As AssemblyProductAttribute = CType(plugIn.GetCustomAttributes(GetType(AssemblyProductAttribute), False)(0), AssemblyProductAttribute)
        Dim plugInCopyrightAttribute As AssemblyCopyrightAttribute = CType(plugIn.GetCustomAttributes(GetType(AssemblyCopyrightAttribute), False)(0), AssemblyCopyrightAttribute)
        mPlugInInfo.Add(New PlugInInfo.PlugInInfo(plugInProductAttribute.Product, plugIn.GetName.Version, plugInCopyrightAttribute.Copyright))
    End Sub

    Private Sub AddNewMenuItemToNewMenuItemReferences(ByVal plugInIndex As Integer, ByVal plugIn As Assembly)
        Dim plugInTitleAttribute As AssemblyTitleAttribute = CType(plugIn.GetCustomAttributes(GetType(AssemblyTitleAttribute), False)(0), AssemblyTitleAttribute)
        ' The entry type's name is the assembly title plus ".Main". This instance is only used to
        ' get its menu item and is separate from the one SetSelectedPlugIn creates.
        Dim plugInMain As IDataFilePlugIn = CType(plugIn.CreateInstance(plugInTitleAttribute.Title & ".Main"), IDataFilePlugIn)
        mNewMenuItemReferences.Add(New MenuItemReference(plugInMain.NewMenuItem, plugInIndex))
    End Sub
#End Region

#Region "SelectedIndex, SelectedAssembly, SelectedMain"
    Public ReadOnly Property SelectedIndex() As Integer
        Get
            Return mSelectedIndex
        End Get
    End Property
    Public ReadOnly Property SelectedAssembly() As Assembly
        Get
            Return mSelectedAssembly
        End Get
    End Property
    Public ReadOnly Property SelectedMain() As IDataFilePlugIn
        Get
            Return mSelectedMain
        End Get
    End Property
#End Region

#Region "NewMenuItems, PlugInInfo"
    ''' <summary>
    ''' Builds a new list on each call, in the menu-text order of the sorted references.
    ''' </summary>
    Public ReadOnly Property NewMenuItems() As ArrayList
        Get
            Dim menuItems As New ArrayList
            Dim menuItemReference As MenuItemReference
            For Each menuItemReference In mNewMenuItemReferences
                menuItems.Add(menuItemReference.MenuItem)
            Next
            Return menuItems
        End Get
    End Property
    ''' <summary>
    ''' Returns the internal list itself, so changes made by a caller affect this object.
    ''' </summary>
    Public ReadOnly Property PlugInInfo() As ArrayList
        Get
            Return mPlugInInfo
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Suppose the ini lists B.dll and then A.dll, with menu texts "B" and "A". The sorted
    ''' references are then [A(1), B(0)], so a click on the item at index 0 selects List(1).
    ''' </summary>
    Public Sub HandleNewMenuItemClick(ByVal menuItem As MenuItem)
        SetSelectedPlugIn(CType(mNewMenuItemReferences.Item(menuItem.Index).PlugInIndex, Integer))
        ' NewFile runs even when the clicked plug-in was already selected and no switch took
        ' place.
        SelectedMain.NewFile()
    End Sub

    ''' <summary>
    ''' Does nothing when the index is already selected. Otherwise it disposes the current Main and
    ''' then loads, clears or rejects the new index.
    ''' </summary>
    Private Sub SetSelectedPlugIn(ByVal index As Integer)
        ' Starts as a plain Form so that the Close and Dispose calls below have an object in every
        ' branch.
        Dim splashScreen As New Form()
        Dim fileStateChangedEventArgs As FileStateChangedEventArgs
        If Not SelectedIndex.Equals(index) Then
            If Not SelectedMain Is Nothing Then
                SelectedMain.Dispose()
            End If
            If index > -1 AndAlso index < Count Then
                mSelectedIndex = index
                mSelectedAssembly = Assembly.LoadFrom(CType(List(index), String))
                ' The assembly title prefixes both type names: Title & ".SplashScreen" and Title &
                ' ".Main".
                Dim titleAttribute As AssemblyTitleAttribute = CType(mSelectedAssembly.GetCustomAttributes(GetType(AssemblyTitleAttribute), False)(0), AssemblyTitleAttribute)
                splashScreen = CType(SelectedAssembly.CreateInstance(titleAttribute.Title & ".SplashScreen"), Form)
                splashScreen.Show()
                ' Refresh paints the splash screen right away, before the Main object is created.
                splashScreen.Refresh()
                ' Assigning the WithEvents field detaches the handlers from the previous object
                ' and attaches them to this one.
                mSelectedMain = CType(SelectedAssembly.CreateInstance(titleAttribute.Title & ".Main"), IDataFilePlugIn)
            ElseIf index = -1 Then
                mSelectedIndex = -1
                mSelectedAssembly = Nothing
                mSelectedMain = Nothing
            Else
                Throw New IndexOutOfRangeException("PlugIn index out of range.")
            End If
            ' Reports a change from NoFile to the new plug-in's initial file state.
            fileStateChangedEventArgs = New FileStateChangedEventArgs(IOpenFormatFilePersist.FileStates.NoFile, SelectedMain.FileState)
            ' Both events fire while the splash screen is still showing. SplashScreenClosed is
            ' raised only after it is closed.
            RaiseEvent ActivePlugInChanged(Me, New EventArgs)
            RaiseEvent FileStateChanged(Me, fileStateChangedEventArgs)
            splashScreen.Close()
            splashScreen.Dispose()
            RaiseEvent SplashScreenClosed(Me, New EventArgs)
        End If
    End Sub

#Region "MainForm"
#Region "SelectedMain"
    ''' <summary>
    ''' This handler and the IsDirtyChanged one pass on the plug-in's sender. The other forwarders
    ''' substitute Me as the sender.
    ''' </summary>
    Private Sub mSelectedMain_FileStateChanged(ByVal sender As Object, ByVal e As FileStateChangedEventArgs) Handles mSelectedMain.FileStateChanged
        RaiseEvent FileStateChanged(sender, e)
    End Sub
    Private Sub mSelectedMain_FileIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSelectedMain.FileIDChanged
        RaiseEvent FileIDChanged(Me, e)
    End Sub
    Private Sub mSelectedMain_IsDirtyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSelectedMain.IsDirtyChanged
        RaiseEvent FileIsDirtyChanged(sender, e)
    End Sub

    Private Sub mSelectedMain_DiagramAdded(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.DiagramAdded
        RaiseEvent DiagramAdded(Me, e)
    End Sub
    Private Sub mSelectedMain_DiagramRemoved(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.DiagramRemoved
        RaiseEvent DiagramRemoved(Me, e)
    End Sub
    Private Sub mSelectedMain_DiagramNameChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.DiagramNameChanged
        RaiseEvent DiagramNameChanged(Me, e)
    End Sub
    Private Sub mSelectedMain_DiagramInPresentationChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.DiagramInPresentationChanged
        RaiseEvent DiagramInPresentationChanged(Me, e)
    End Sub
    Private Sub mSelectedMain_ImageAdded(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ImageAdded
        RaiseEvent ImageAdded(Me, e)
    End Sub
    Private Sub mSelectedMain_ImageRemoved(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ImageRemoved
        RaiseEvent ImageRemoved(Me, e)
    End Sub
    Private Sub mSelectedMain_ImageNameChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ImageNameChanged
        RaiseEvent ImageNameChanged(Me, e)
    End Sub
    Private Sub mSelectedMain_ImageInPresentationChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ImageInPresentationChanged
        RaiseEvent ImageInPresentationChanged(Me, e)
    End Sub
    Private Sub mSelectedMain_ReportAdded(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ReportAdded
        RaiseEvent ReportAdded(Me, e)
    End Sub
    Private Sub mSelectedMain_ReportRemoved(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ReportRemoved
        RaiseEvent ReportRemoved(Me, e)
    End Sub
    Private Sub mSelectedMain_ReportNameChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ReportNameChanged
        RaiseEvent ReportNameChanged(Me, e)
    End Sub
    Private Sub mSelectedMain_ReportInPresentationChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs) Handles mSelectedMain.ReportInPresentationChanged
        RaiseEvent ReportInPresentationChanged(Me, e)
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Disposes only the selected Main object. Instances created in
    ''' AddNewMenuItemToNewMenuItemReferences are not tracked.
    ''' </summary>
    Public Sub Dispose()
        If Not SelectedMain Is Nothing Then
            SelectedMain.Dispose()
        End If
        GC.SuppressFinalize(Me)
    End Sub

End Class

''' <summary>
''' Pairs a plug-in's menu item with that plug-in's position in the ini order, so the link survives
''' sorting by text.
''' </summary>
Public Class MenuItemReference
#Region "PlugInIndex"
    Public ReadOnly MenuItem As MenuItem
    Public ReadOnly PlugInIndex As Integer
#End Region

    Public Sub New(ByVal menuItem As MenuItem, ByVal plugInIndex As Integer)
        Me.MenuItem = menuItem
        Me.PlugInIndex = plugInIndex
    End Sub

    ''' <summary>
    ''' Compares menu texts without regard to case.
    ''' </summary>
    Public Class ComparerByText
        Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' Nothing sorts after any non-null entry.
            If x Is Nothing And y Is Nothing Then Return 0
            If x Is Nothing Then Return 1
            If y Is Nothing Then Return -1
            Return String.Compare(CType(x, MenuItemReference).MenuItem.Text, CType(y, MenuItemReference).MenuItem.Text, True)
        End Function
    End Class

    ''' <summary>
    ''' Sorts references by PlugInIndex, using a string comparison of the indexes.
    ''' </summary>
    Public Class ComparerByPlugInIndex
        Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim menuItemReferenceX As MenuItemReference
            Dim menuItemReferenceY As MenuItemReference
            Dim lengthLargestPlugInIndex As Integer
            If x Is Nothing And y Is Nothing Then Return 0
            If x Is Nothing Then Return 1
            If y Is Nothing Then Return -1
            menuItemReferenceX = CType(x, MenuItemReference)
            menuItemReferenceY = CType(y, MenuItemReference)
            ' Both indexes are left-padded with spaces to the same width so that the string order
            ' follows numeric order. For 9 and 10 the strings are " 9" and "10", and the space
            ' sorts first, so 9 comes before 10.
            lengthLargestPlugInIndex = menuItemReferenceX.PlugInIndex.ToString().Length
            If menuItemReferenceY.PlugInIndex.ToString.Length > lengthLargestPlugInIndex Then
                lengthLargestPlugInIndex = menuItemReferenceY.PlugInIndex.ToString.Length
            End If
            Return String.Compare(menuItemReferenceX.PlugInIndex.ToString.PadLeft(lengthLargestPlugInIndex), menuItemReferenceY.PlugInIndex.ToString.PadLeft(lengthLargestPlugInIndex))
        End Function
    End Class
End Class
