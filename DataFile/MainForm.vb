Imports BinarySerialization
Imports FileStates = BinarySerialization.IOpenFormatFilePersist.FileStates

Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The splash screen stays on screen while plug-ins, menus and toolbar icons load, and it is
    ''' closed and disposed only after InitApplication returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Show splash screen
        mSplashScreen = New SplashScreen
        ' Owning the splash screen keeps it above the main form while start-up runs.
        mSplashScreen.Owner = Me
        mSplashScreen.Show()
        ' No message loop is running yet inside the constructor, so Refresh forces the splash
        ' screen to paint before the long start-up work begins.
        mSplashScreen.Refresh()

        'Initialize application
        InitApplication()

        mSplashScreen.Close()
        mSplashScreen.Dispose()

    End Sub


#Region " Member Variables "

    ''' <summary>
    ''' Application.StartupPath has no trailing separator, so this name keeps its leading backslash.
    ''' </summary>
    Private Const mToolbarIconsPath As String = "\tbric.dat"
    Private mSplashScreen As SplashScreen
    ''' <summary>
    ''' Holds the window state of the last MDI child that closed while it was the only one open. The
    ''' next child opens maximized only when this is Maximized. It starts as Maximized, so the first
    ''' child always opens maximized.
    ''' </summary>
    Private mWindowState As FormWindowState = FormWindowState.Maximized

#End Region


#Region " PlugIn Manager Members "

    'Used to load, manage and release plug-ins
    Friend WithEvents PlugIns As PlugInManager.PlugInList

    Private Sub PlugIns_SplashScreenClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles PlugIns.SplashScreenClosed

        'Occurs when the plug-in's splash screen is closed. Repaint this form's splash screen.
        mSplashScreen.Refresh()

    End Sub
    Private Sub PlugIns_DiagramAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.DiagramAdded
        '
        'Occurs when diagram is added
        '

        Dim Item As ListViewItem

        ' The image goes into the image list before the item that refers to it is created. This
        ' relies on e.Index being the next free slot, so that image index, list position and
        ' collection index stay the same number. The icon is rebuilt at the list's 64x64 size.
        imlDiagrams.Images.Add(New Icon(e.Value.Icon, imlDiagrams.ImageSize))

        ' e.Index serves as both the image index and the list position. Every add, remove and
        ' rename handler assumes the three lists line up one to one.
        Item = New ListViewItem(e.Value.Name, e.Index)
        lsvDiagrams.Items.Add(Item)
        ' Adding any diagram makes the toolbox visible and brings its tab forward, even if the
        ' user had closed it.
        CodeLib.UI.MultiControls.ToggleVisible(panFileToolBox, splFileToolBox, mmiFileToolBox, True)
        tacMedia.SelectedTab = tabDiagrams
        Item.EnsureVisible()

    End Sub
    Private Sub PlugIns_DiagramRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.DiagramRemoved
        '
        'Occurs when a diagram is removed
        '

        lsvDiagrams.Items.RemoveAt(e.Index)

        ' Images after the removed slot move down by one. For example, removing index 2 of five
        ' leaves the items that used images 3 and 4 pointing at 2 and 3. Indices are shifted
        ' before the image is removed, so no item is left pointing past the end of the list.
        Dim Item As ListViewItem
        For Each Item In lsvDiagrams.Items
            If Item.ImageIndex > e.Index Then
                Item.ImageIndex -= 1
            End If
        Next

        ' The image is removed last, once no item still refers to a slot above the new count.
        imlDiagrams.Images.RemoveAt(e.Index)

    End Sub
    Private Sub PlugIns_DiagramNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.DiagramNameChanged
        '
        'Occurs when a diagram name changes
        '

        If lsvDiagrams.Items(e.Index).Text <> e.Value.Name Then
            ' Writing the text only when it differs avoids setting the label again when the change
            ' came from this form's own label edit.
            lsvDiagrams.Items(e.Index).Text = e.Value.Name
        End If

    End Sub
    Private Sub PlugIns_DiagramInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.DiagramInPresentationChanged
        '
        'Occurs when diagram app added to presentation is changed
        '

        lsvDiagrams.Items(e.Index).Checked = e.Value.InPresentation

    End Sub
    Private Sub PlugIns_ImageAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ImageAdded
        '
        'Occurs when image is added
        '

        Dim Item As ListViewItem

        ' Images are added as they are, and the image list scales them to 64x64.
        imlImages.Images.Add(CType(e.Value, DFImage.DFImage).Image)

        Item = New ListViewItem(e.Value.Name, e.Index)
        lsvImages.Items.Add(Item)
        CodeLib.UI.MultiControls.ToggleVisible(panFileToolBox, splFileToolBox, mmiFileToolBox, True)
        tacMedia.SelectedTab = tabImages
        Item.EnsureVisible()

    End Sub
    Private Sub PlugIns_ImageRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ImageRemoved
        '
        'Occurs when an image is removed
        '

        lsvImages.Items.RemoveAt(e.Index)

        ' Same index shift as for diagrams; the image, list item and collection index must stay
        ' equal.
        Dim Item As ListViewItem
        For Each Item In lsvImages.Items
            If Item.ImageIndex > e.Index Then
                Item.ImageIndex -= 1
            End If
        Next

        imlImages.Images.RemoveAt(e.Index)

    End Sub
    Private Sub PlugIns_ImageNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ImageNameChanged
        '
        'Occurs when an image name changes
        '

        If lsvImages.Items(e.Index).Text <> e.Value.Name Then
            lsvImages.Items(e.Index).Text = e.Value.Name
        End If

    End Sub
    Private Sub PlugIns_ImageInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ImageInPresentationChanged
        '
        'Occurs when image app added to presentation is changed
        '

        lsvImages.Items(e.Index).Checked = e.Value.InPresentation

    End Sub
    Private Sub PlugIns_ReportAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ReportAdded
        '
        'Occurs when a report is added
        '

        Dim Item As ListViewItem

        imlReports.Images.Add(New Icon(e.Value.Icon, imlReports.ImageSize))

        Item = New ListViewItem(e.Value.Name, e.Index)
        lsvReports.Items.Add(Item)
        CodeLib.UI.MultiControls.ToggleVisible(panFileToolBox, splFileToolBox, mmiFileToolBox, True)
        tacMedia.SelectedTab = tabReports
        Item.EnsureVisible()

    End Sub
    Private Sub PlugIns_ReportRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ReportRemoved
        '
        'Occurs when the report is removed
        '

        lsvReports.Items.RemoveAt(e.Index)

        ' Same index shift as for diagrams; the report icon, list item and collection index must
        ' stay equal.
        Dim Item As ListViewItem
        For Each Item In lsvReports.Items
            If Item.ImageIndex > e.Index Then
                Item.ImageIndex -= 1
            End If
        Next

        imlReports.Images.RemoveAt(e.Index)

    End Sub
    Private Sub PlugIns_ReportNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ReportNameChanged
        '
        'Occurs when the report name is changed
        '

        If lsvReports.Items(e.Index).Text <> e.Value.Name Then
            lsvReports.Items(e.Index).Text = e.Value.Name
        End If

    End Sub
    Private Sub PlugIns_ReportInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) _
     Handles PlugIns.ReportInPresentationChanged
        '
        'Occurs when report app added to presentation is changed
        '

        lsvReports.Items(e.Index).Checked = e.Value.InPresentation

    End Sub

#End Region


#Region " Dialog Form Members "

    'Add diagram dialog form
    Friend WithEvents AddDiagramDialog As MediaDialogs.NewDiagramDialog
    'Add report dialog form
    Friend WithEvents AddReportDialog As MediaDialogs.NewReportDialog

#End Region


#Region " Main Form Methods "

    ''' <summary>
    ''' Order matters. Plug-ins must exist before the New menu items and the toolbar state can be
    ''' built. ChangeStatePlugIn runs last because it builds the add dialogs from the selected
    ''' plug-in.
    ''' </summary>
    Private Sub InitApplication()

        'Initialize plug-ins
        InitPlugIns()

        'Add new menu items for each plug-in
        InitMenus()

        'Add icons to toolbar imagelist
        InitToolbarIcons()

        'Initialize states of main form, menus, toolbars, toolboxes and status bars
        ChangeStateFileState()
        ChangeStatePlugIn()

    End Sub

    ''' <summary>
    ''' If only one plug-in offers a New item, it is clicked at once, so a new file is open at
    ''' start-up. At that point there is no selected file, so CheckCloseFile does not prompt.
    ''' </summary>
    Private Sub InitPlugIns()
        '
        'Initialize plug-ins
        '

        'Create new instance of plug-in manager
        PlugIns = New PlugInManager.PlugInList

        'Add New menu items
        InitNewMenuItems()

        'If there is only one plug-in, select it as the active plug-in (open a new file)
        If mmiNew.MenuItems.Count = 1 Then mmiNew.MenuItems(0).PerformClick()

    End Sub

    Private Sub InitNewMenuItems()

        Dim Item As MenuItem
        ' Each New item comes from the plug-in manager. The click handler is attached here so the
        ' current file can be checked and cleared before the plug-in acts.
        For Each Item In PlugIns.NewMenuItems

            'Add event handler
            AddHandler Item.Click, AddressOf HandleNewMenuItemClick

            'Add item to file menu
            mmiNew.MenuItems.Add(Item)

        Next

    End Sub

    ''' <summary>
    ''' The same Open, Rename, Delete and Presentation items appear in all three context menus.
    ''' Their handlers therefore decide which list is meant from ActiveControl.
    ''' </summary>
    Private Sub InitMenus()
        '
        'Add menu items from list view context menu to context menus for diagrams, images and reports.
        '

        cmuDiagrams.MergeMenu(cmuListView)
        cmuImages.MergeMenu(cmuListView)
        cmuReports.MergeMenu(cmuListView)

    End Sub

    Private Sub InitToolbarIcons()
        '
        'Initialize toolbar icons
        '

        Dim Icon As DataIcon.DataIcon
        Dim Icons As New DataIcon.DataIconList

        'Load icons from file
        Icons.FromFile(Application.StartupPath & mToolbarIconsPath)

        'Add icons to toolbar imagelists
        For Each Icon In Icons
            imlToolbar.Images.Add(Icon.Icon)
        Next

    End Sub

    ''' <summary>
    ''' The dialogs are rebuilt from the bases of the selected plug-in each time the active plug-in
    ''' changes. When no plug-in is selected, the dialogs from before are kept.
    ''' </summary>
    Private Sub InitDialogForms()
        '
        'Initialize dialog forms
        '

        'Initialize Add Report and Add Diagram dialogs
        With PlugIns.SelectedMain
            If Not PlugIns.SelectedMain Is Nothing Then
                AddDiagramDialog = New MediaDialogs.NewDiagramDialog(.DiagramBases)
                AddReportDialog = New MediaDialogs.NewReportDialog(.ReportBases)
            End If
        End With

    End Sub

    Private Sub tsbCloseToolbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles tsbCloseToolbox.Click
        '
        'Closes file tool box
        '

        CodeLib.UI.MultiControls.ToggleVisible(panFileToolBox, splFileToolBox, mmiFileToolBox, False)

    End Sub

    Private Sub AddDiagramDialog_SelectionOK(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles AddDiagramDialog.SelectionOK
        '
        'Occurs when the ok button on the new diagram dialog is clicked
        '
        Dim diagramSeed As TaldeTo.DFDiagramSeed
        diagramSeed = AddDiagramDialog.DiagramBase

        'Create instance of diagram and add it to presentation
        PlugIns.SelectedMain.Diagrams.Add(diagramSeed.Name, diagramSeed.Category, diagramSeed.Icon, diagramSeed.BaseImage)

        diagramSeed = Nothing

    End Sub

    Private Sub cdlAddImage_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
     Handles cdlAddImage.FileOk

        ' The item is named after the file's title, and the image is loaded from disk with
        ' Image.FromFile.
        PlugIns.SelectedMain.Images.Add( _
         New DFImage.DFImage(CodeLib.IO.FileInformation.GetFileTitle(cdlAddImage.FileName), Image.FromFile(cdlAddImage.FileName)))

    End Sub

    Private Sub AddReportDialog_SelectionOK(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles AddReportDialog.SelectionOK
        '
        'Occurs when the ok button on the new report dialog is clicked
        '
        Dim reportSeed As TaldeTo.DFReportSeed
        reportSeed = AddReportDialog.ReportSeed

        'Create instance of report and add it to presentation
        PlugIns.SelectedMain.Reports.Add(reportSeed.Name, reportSeed.Category, reportSeed.Icon, reportSeed.FormName)

        reportSeed = Nothing

    End Sub

    ''' <summary>
    ''' MDI children close first, and the lists are then cleared. List views and image lists are
    ''' always cleared together so their indices stay aligned.
    ''' </summary>
    Public Sub ClearForm()
        '
        'Clears out all open MDI children and resets media info
        '

        Dim f As Form
        For Each f In Me.MdiChildren
            f.Close()
        Next

        lsvDiagrams.Clear()
        lsvImages.Clear()
        lsvReports.Clear()

        imlDiagrams.Images.Clear()
        imlImages.Images.Clear()
        imlReports.Images.Clear()

    End Sub

    ''' <summary>
    ''' The save prompt only applies while a file is New or Open. Answering Cancel, or a save that
    ''' does not succeed, keeps the application open.
    ''' </summary>
    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
     Handles MyBase.Closing
        '
        'Occurs when the form is being closed
        '

        If Not PlugIns.SelectedMain Is Nothing Then
            'If file is New or Open
            If PlugIns.SelectedMain.FileState = FileStates.NewFile Or _
             PlugIns.SelectedMain.FileState = FileStates.Open Then
                'Ask to save changes
                If CheckCloseFile() Then
                    'Close all open forms
                    PlugIns.Dispose()
                Else
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A list view with check boxes changes an item's check state on a double click. Toggling it
    ''' back here keeps presentation membership unchanged when an item is only being opened.
    ''' </summary>
    Private Sub lsvDiagrams_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles lsvDiagrams.DoubleClick
        '
        'Occurs when a diagram is double clicked
        '

        Dim diagram As DFDiagram.DFDiagram

        'Toggle the check box
        lsvDiagrams.SelectedItems(0).Checked = Not lsvDiagrams.SelectedItems(0).Checked

        'Open the selected diagram
        diagram = PlugIns.SelectedMain.Diagrams(lsvDiagrams.SelectedIndices(0))
        OpenDiagram(diagram)

    End Sub

    Private Sub lsvDiagrams_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles lsvDiagrams.KeyUp
        '
        'Occurs when a key up event is fired by the diagram list view.
        '

        Select Case e.KeyValue
            ' Nothing happens when no item is selected.
            Case Keys.Delete
                If lsvDiagrams.SelectedItems.Count > 0 Then
                    DeleteDiagram()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' e.Label is Nothing when the edit is cancelled or the text is left as it was; the name then
    ''' stays as it was.
    ''' </summary>
    Private Sub lsvDiagrams_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) _
     Handles lsvDiagrams.AfterLabelEdit
        '
        'Occurs when the diagram name is edited
        '

        If Not e.Label Is Nothing Then PlugIns.SelectedMain.Diagrams(e.Item).Name = e.Label

    End Sub

    ''' <summary>
    ''' During ItemCheck the item's Checked property still holds the old state. e.NewValue is the
    ''' state about to be applied, so that is the value stored.
    ''' </summary>
    Private Sub lsvDiagrams_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) _
     Handles lsvDiagrams.ItemCheck
        '
        'Occurs when a diagram is added or removed from the presentation
        '

        PlugIns.SelectedMain.Diagrams(e.Index).InPresentation = e.NewValue

    End Sub

    Private Sub lsvImages_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles lsvImages.DoubleClick
        '
        'Occurs when an image is double clicked
        '

        Dim selectedImage As DFImage.DFImage
        'Toggle the check box
        lsvImages.SelectedItems(0).Checked = Not lsvImages.SelectedItems(0).Checked

        'Open the selected image
        selectedImage = PlugIns.SelectedMain.Images(lsvImages.SelectedIndices(0))
        OpenImage(selectedImage)

    End Sub

    Private Sub lsvImages_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles lsvImages.KeyUp
        '
        'Occurs when a key up event is fired by the image list view.
        '

        Select Case e.KeyValue
            Case Keys.Delete
                If lsvImages.SelectedItems.Count > 0 Then
                    DeleteImage()
                End If
        End Select

    End Sub

    Private Sub lsvImages_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) _
     Handles lsvImages.AfterLabelEdit
        '
        'Occurs when the image name is edited
        '

        If Not e.Label Is Nothing Then PlugIns.SelectedMain.Images(e.Item).Name = e.Label

    End Sub

    Private Sub lsvImages_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) _
     Handles lsvImages.ItemCheck
        '
        'Occurs when a image is added or removed from the presentation
        '

        PlugIns.SelectedMain.Images(e.Index).InPresentation = e.NewValue

    End Sub

    Private Sub lsvReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles lsvReports.DoubleClick
        '
        'Occurs when a report is double clicked
        '

        Dim report As DFReport.DFReport

        'Toggle the check box
        lsvReports.SelectedItems(0).Checked = Not lsvReports.SelectedItems(0).Checked

        'Open the selected report
        report = PlugIns.SelectedMain.Reports(lsvReports.SelectedIndices(0))
        OpenReport(report)

    End Sub

    Private Sub lsvReports_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles lsvReports.KeyUp
        '
        'Occurs when a key up event is fired by the report list view.
        '

        Select Case e.KeyValue
            Case Keys.Delete
                If lsvReports.SelectedItems.Count > 0 Then
                    DeleteReport()
                End If
        End Select

    End Sub

    Private Sub lsvReports_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) _
     Handles lsvReports.AfterLabelEdit
        '
        'Occurs when the report name is edited
        '

        If Not e.Label Is Nothing Then PlugIns.SelectedMain.Reports(e.Item).Name = e.Label

    End Sub

    Private Sub lsvReports_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) _
     Handles lsvReports.ItemCheck
        '
        'Occurs when a report is added or removed from the presentation
        '

        PlugIns.SelectedMain.Reports(e.Index).InPresentation = e.NewValue

    End Sub


#End Region


#Region " Main Menu Methods "

    ''' <summary>
    ''' Clearing the form before the plug-in creates the file removes the old file's windows and
    ''' list entries before the new file's add events arrive.
    ''' </summary>
    Private Sub HandleNewMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If CheckCloseFile() Then
            'Remove all open files and initialize state 
            'after previous file is closed
            ClearForm()
            PlugIns.HandleNewMenuItemClick(CType(sender, MenuItem))
        End If

    End Sub

    Private Sub mmiOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiOpen.Click

        If CheckCloseFile() Then
            PlugIns.SelectedMain.FromFile("")
        End If

    End Sub

    Private Sub mmiClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiClose.Click

        If CheckCloseFile() Then
            'Remove all open files and initialize state 
            'after previous file is closed
            PlugIns.SelectedMain.CloseFile()
        End If

    End Sub

    Private Sub mmiSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiSave.Click

        SaveFile()

    End Sub

    Private Sub mmiSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiSaveAs.Click
        '
        'Occurs when save as menu item is clicked
        '

        SaveFileAs()

    End Sub

    Private Sub mmiExportToDataPlayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiExportToDataPlayer.Click
        '
        'Displays demo dialog.
        '

        Dim demo As DemoDialog
        demo = New DemoDialog("Export To DataPlayer", PlugIns.SelectedAssembly)
        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiExit.Click
        '
        'Causes form to close
        '

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns True when it is fine to go on and close or replace the file. Choosing Yes returns
    ''' the result of the save, so a save that fails or is cancelled keeps the file open. With no
    ''' selected plug-in, or a clean file, there is nothing to ask about.
    ''' </summary>
    Private Function CheckCloseFile() As Boolean
        '
        'Saves the file prior to closing it
        '

        If Not PlugIns.SelectedMain Is Nothing Then
            'Save file
            If PlugIns.SelectedMain.IsDirty Then
                Select Case MessageBox.Show("Save changes before closing file?", "Close", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Case DialogResult.Yes
                        Return SaveFile()
                    Case DialogResult.No
                        Return True
                    Case DialogResult.Cancel
                        'User canceled, do not close the file
                        Return False
                End Select
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Only a file in the Open state is saved in place. A New file always goes through Save As.
    ''' </summary>
    Private Function SaveFile() As Boolean

        If PlugIns.SelectedMain.FileState = FileStates.Open Then
            Return PlugIns.SelectedMain.ToFile()
        Else
            Return SaveFileAs()
        End If

    End Function

    Private Function SaveFileAs() As Boolean
        '
        'Saves the file by calling save as from the selected plugin.
        '

        Return PlugIns.SelectedMain.ToFile("")

    End Function

    Private Sub mmiFileToolBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiFileToolBox.Click
        '
        'Opens or closes the file toolbox
        '

        CodeLib.UI.MultiControls.ToggleVisible(panFileToolBox, splFileToolBox, mmiFileToolBox)

    End Sub

    Private Sub mmiAddDiagram_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiAddDiagram.Click
        '
        'Displays a new diagram dialog. 
        '

        'Display new diagram dialog
        AddDiagramDialog.ShowDialog()

    End Sub

    Private Sub mmiAddImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiAddImage.Click
        '
        'Displays a new image dialog. 
        '

        'Display new image dialog
        cdlAddImage.ShowDialog()

    End Sub

    Private Sub mmiAddReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiAddReport.Click
        '
        'Displays a new Report dialog. 
        '

        'Display new Report dialog
        AddReportDialog.ShowDialog()

    End Sub

    Private Sub mmiOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiOptions.Click
        '
        'Displays the options dialog
        '

        Dim options As OptionsDialog
        options = New OptionsDialog
        options.ShowDialog()
        options.Dispose()

    End Sub

    Private Sub mmiContents_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiContents.Click
        '
        'Contents help (not yet implemented)
        '

        Dim demo As DemoDialog
        demo = New DemoDialog("Help Contents", PlugIns.SelectedAssembly)
        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiIndex.Click
        '
        'Index help (not yet implemented)
        '

        Dim demo As DemoDialog
        demo = New DemoDialog("Help Index", PlugIns.SelectedAssembly)
        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiSearch.Click
        '
        'Search help (not yet implemented)
        '

        Dim demo As DemoDialog
        demo = New DemoDialog("Help Search", PlugIns.SelectedAssembly)
        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles mmiAbout.Click
        '
        'Displays the about dialog.
        '
        Dim about As AboutDialog

        about = New AboutDialog(PlugIns.PlugInInfo)
        about.ShowDialog()
        about.Dispose()

    End Sub

#End Region


#Region " Context Menu Methods "

    ''' <summary>
    ''' The Popup handlers refresh the shared items for whichever list owns the menu, just before it
    ''' appears.
    ''' </summary>
    Private Sub cmuDiagrams_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmuDiagrams.Popup

        'Update enabled status of all appropriate items in context menu
        EnableDisableContextMenuItems(lsvDiagrams.SelectedItems)

    End Sub

    Private Sub cmuImages_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmuImages.Popup

        'Update enabled status of all appropriate items in context menu
        EnableDisableContextMenuItems(lsvImages.SelectedItems)

    End Sub

    Private Sub cmuReports_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmuReports.Popup

        'Update enabled status of all appropriate items in context menu
        EnableDisableContextMenuItems(lsvReports.SelectedItems)

    End Sub

    Private Sub cmiAddImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmiAddImage.Click
        '
        'Duplicates main menu item for add image
        '

        mmiAddImage.PerformClick()

    End Sub

    Private Sub cmiAddDiagram_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmiAddDiagram.Click
        '
        'Duplicates main menu item for add diagram
        '

        mmiAddDiagram.PerformClick()

    End Sub

    Private Sub cmiAddReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmiAddReport.Click
        '
        'Duplicates main menu item for add report
        '

        mmiAddReport.PerformClick()

    End Sub

    ''' <summary>
    ''' The same item sits in all three context menus, so the focused list decides which kind of
    ''' media to open.
    ''' </summary>
    Private Sub cmiOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmiOpen.Click
        '
        'Duplicates double clicking listview item and opens media base in appropriate form
        '

        If Me.ActiveControl Is lsvDiagrams Then
            OpenDiagram(PlugIns.SelectedMain.Diagrams(lsvDiagrams.SelectedIndices(0)))
        ElseIf Me.ActiveControl Is lsvImages Then
            OpenImage(PlugIns.SelectedMain.Images(lsvImages.SelectedIndices(0)))
        ElseIf Me.ActiveControl Is lsvReports Then
            OpenReport(PlugIns.SelectedMain.Reports(lsvReports.SelectedIndices(0)))
        End If

    End Sub

    Private Sub cmiRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmiRename.Click
        '
        'Starts editing the name of the selected item.
        '

        If Me.ActiveControl Is lsvDiagrams Then
            lsvDiagrams.SelectedItems(0).BeginEdit()
        ElseIf Me.ActiveControl Is lsvImages Then
            lsvImages.SelectedItems(0).BeginEdit()
        ElseIf Me.ActiveControl Is lsvReports Then
            lsvReports.SelectedItems(0).BeginEdit()
        End If

    End Sub

    Private Sub cmiDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmiDelete.Click
        '
        'Duplicates keyup event with delete button pressed 
        '

        If Me.ActiveControl Is lsvDiagrams Then
            DeleteDiagram()
        ElseIf Me.ActiveControl Is lsvImages Then
            DeleteImage()
        ElseIf Me.ActiveControl Is lsvReports Then
            DeleteReport()
        End If

    End Sub

    Private Sub cmiPresentation_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmiPresentation.Click
        '
        'Changes media base item's presentation status
        '

        If Me.ActiveControl Is lsvDiagrams Then
            With PlugIns.SelectedMain.Diagrams(lsvDiagrams.SelectedIndices(0))
                .InPresentation = Not .InPresentation
            End With
        ElseIf Me.ActiveControl Is lsvImages Then
            With PlugIns.SelectedMain.Images(lsvImages.SelectedIndices(0))
                .InPresentation = Not .InPresentation
            End With
        ElseIf Me.ActiveControl Is lsvReports Then
            With PlugIns.SelectedMain.Reports(lsvReports.SelectedIndices(0))
                .InPresentation = Not .InPresentation
            End With
        End If

    End Sub

    ''' <summary>
    ''' MultiSelect is False on all three lists, so item 0 is the only selection. Its check state
    ''' decides whether the item offers to add to or remove from the presentation.
    ''' </summary>
    Private Sub EnableDisableContextMenuItems(ByVal selectedItems As ListView.SelectedListViewItemCollection)
        '
        'Enable or disable context menu items based on how many items are selected.
        '

        'Find out if any items are selected in the listview control
        If selectedItems.Count > 0 Then
            cmiOpen.Enabled = True
            cmiRename.Enabled = True
            cmiDelete.Enabled = True
            cmiPresentation.Enabled = True
            If selectedItems(0).Checked Then
                cmiPresentation.Text = "Remove From Data&Player File"
            Else
                cmiPresentation.Text = "Add To Data&Player File"
            End If
        Else
            cmiOpen.Enabled = False
            cmiRename.Enabled = False
            cmiDelete.Enabled = False
            cmiPresentation.Enabled = False
            cmiPresentation.Text = "Add To &Presentation"
        End If

    End Sub

#End Region


#Region " Toolbar Methods "

    Private Sub tlbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
     Handles tlbMain.ButtonClick

        If e.Button Is tbbNew Then
            ' The toolbar always uses the first New item, whatever the number of plug-ins.
            mmiNew.MenuItems(0).PerformClick()
        ElseIf e.Button Is tbbOpen Then
            mmiOpen.PerformClick()
        ElseIf e.Button Is tbbSave Then
            mmiSave.PerformClick()
        ElseIf e.Button Is tbbPrint Then
            ' This depends on the child form's menu layout: in its first menu, item 3 is Print and
            ' item 2 is Print Preview. The Print buttons are enabled only while at least one MDI
            ' child is open, so ActiveMdiChild is expected to be set.
            ActiveMdiChild.Menu.MenuItems(0).MenuItems(3).PerformClick()
        ElseIf e.Button Is tbbPrintPreview Then
            ActiveMdiChild.Menu.MenuItems(0).MenuItems(2).PerformClick()
        ElseIf e.Button Is tbbNewDiagram Then
            mmiAddDiagram.PerformClick()
        ElseIf e.Button Is tbbNewImage Then
            mmiAddImage.PerformClick()
        ElseIf e.Button Is tbbNewReport Then
            mmiAddReport.PerformClick()
        End If

    End Sub

#End Region


#Region " StatusBar Methods "

    Private Sub PlugIns_FileStateChanged(ByVal sender As System.Object, ByVal e As BinarySerialization.FileStateChangedEventArgs) _
     Handles PlugIns.FileStateChanged
        '
        'Occurs when file state changes. Updates the ui based on the state of the file.
        '

        ChangeStateFileState()

    End Sub

    ''' <summary>
    ''' With no selected plug-in the state counts as None, so every UI part is reset to its no-file
    ''' state.
    ''' </summary>
    Private Sub ChangeStateFileState()
        '
        'Updates the ui based on the state of the selected plug-in.
        '

        Dim fileState As IOpenFormatFilePersist.FileStates

        'See which is selected, and which is not
        If Not PlugIns.SelectedMain Is Nothing Then
            fileState = PlugIns.SelectedMain.FileState
        Else
            fileState = FileStates.NoFile
        End If

        'Change state
        ChangeStateFileStateForm(fileState)
        ChangeStateFileStateMenus(fileState)
        ChangeStateFileStateStatusBars(fileState)
        ChangeStateFileStateToolBars(fileState)
        ChangeStateFileStateToolBoxes(fileState)

    End Sub

    Private Sub ChangeStateFileStateForm(ByVal fileState As IOpenFormatFilePersist.FileStates)
        '
        'Updates the form based on the state of the selected plug-in.
        '

        Select Case fileState
            ' A new file also clears the form, so no windows or entries from an earlier file
            ' remain.
            Case FileStates.NoFile, FileStates.NewFile
                ClearForm()
        End Select

    End Sub

    Private Sub ChangeStateFileStateMenus(ByVal fileState As IOpenFormatFilePersist.FileStates)
        '
        'Updates the menus based on the state of the selected plug-in.
        '

        Select Case fileState
            Case FileStates.NewFile, FileStates.Open
                'Enable main menu items
                mmiClose.Enabled = True
                mmiSave.Enabled = True
                mmiSaveAs.Enabled = True
                mmiAddDiagram.Enabled = True
                mmiAddImage.Enabled = True
                mmiAddReport.Enabled = True
            Case FileStates.NoFile
                'Disable all main menu items
                mmiClose.Enabled = False
                mmiSave.Enabled = False
                mmiSaveAs.Enabled = False
                mmiAddDiagram.Enabled = False
                mmiAddImage.Enabled = False
                mmiAddReport.Enabled = False
        End Select

    End Sub

    Private Sub ChangeStateFileStateStatusBars(ByVal fileState As IOpenFormatFilePersist.FileStates)
        '
        'Updates the status bars based on the state of the selected plug-in.
        '

        Select Case fileState
            Case FileStates.NoFile
                stpFileState.Text = "No File"
            Case FileStates.NewFile
                stpFileState.Text = "New"
            Case FileStates.Open
                stpFileState.Text = "Open"
        End Select

    End Sub

    Private Sub ChangeStateFileStateToolBars(ByVal fileState As IOpenFormatFilePersist.FileStates)
        '
        'Updates the tool bars based on the state of the selected plug-in.
        '

        Select Case fileState
            Case FileStates.NoFile
                'disable toolbar buttons
                tbbSave.Enabled = False
                tbbNewDiagram.Enabled = False
                tbbNewImage.Enabled = False
                tbbNewReport.Enabled = False
            Case FileStates.NewFile, FileStates.Open
                'enable toolbar buttons
                tbbSave.Enabled = True
                tbbNewDiagram.Enabled = True
                tbbNewImage.Enabled = True
                tbbNewReport.Enabled = True
        End Select

    End Sub

    Private Sub ChangeStateFileStateToolBoxes(ByVal fileState As IOpenFormatFilePersist.FileStates)
        '
        'Updates the tool boxes based on the state of the selected plug-in.
        '

        Select Case fileState
            Case FileStates.NewFile, FileStates.Open
                'enable toolboxes
                panFileToolBox.Enabled = True
            ' Any state other than New or Open disables the toolbox.
            Case Else
                'disable toolboxes
                panFileToolBox.Enabled = False
        End Select

    End Sub

    Private Sub PlugIns_ActivePlugInChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles PlugIns.ActivePlugInChanged
        '
        'Occurs when a new plug-in is selected.
        '

        ChangeStatePlugIn()

    End Sub

    Private Sub ChangeStatePlugIn()
        '
        'Updates the ui based on the active plug-in.
        '

        If Not PlugIns.SelectedMain Is Nothing Then
            'Change status bar
            Dim description As System.Reflection.AssemblyDescriptionAttribute
            ' The selected plug-in assembly must declare an AssemblyDescriptionAttribute. Only the
            ' first one is read, and it is shown as the plug-in name.
            description = CType(PlugIns.SelectedAssembly.GetCustomAttributes( _
             GetType(System.Reflection.AssemblyDescriptionAttribute), False)(0), System.Reflection.AssemblyDescriptionAttribute)
            stpPlugIn.Text = description.Description
        Else
            'Clear status bar
            stpPlugIn.Text = ""
        End If
        ' The dialogs are rebuilt every time, because each plug-in supplies its own diagram and
        ' report bases.
        InitDialogForms()

    End Sub

    Private Sub PlugIns_FileIsDirtyChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles PlugIns.FileIsDirtyChanged

        ChangeFileIsDirty()

    End Sub

    ''' <summary>
    ''' An empty Modified panel means the file has no unsaved changes.
    ''' </summary>
    Private Sub ChangeFileIsDirty()

        Dim isDirty As Boolean = PlugIns.SelectedMain.IsDirty

        If Not isDirty Then
            stpModified.Text = ""
        ElseIf isDirty Then
            stpModified.Text = "Modified"
        End If

    End Sub

#End Region


#Region " Delete Media Methods "

    ''' <summary>
    ''' The default button is No, so pressing Enter does not delete. Only the collection is changed
    ''' here; the list view changes only in the DiagramRemoved handler.
    ''' </summary>
    Private Sub DeleteDiagram()

        Dim result As DialogResult

        'First display the dialog (can't pass in params to messagebox)
        result = MessageBox.Show( _
         "Are you sure you want to delete this diagram?" & vbCrLf & "Deleted items cannot be recovered.", "Delete Diagram", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If result = DialogResult.Yes Then
            'Delete the item
            PlugIns.SelectedMain.Diagrams.RemoveAt(lsvDiagrams.SelectedIndices(0))
        End If

    End Sub

    ''' <summary>
    ''' As for diagrams, the list view changes only in the ImageRemoved handler.
    ''' </summary>
    Private Sub DeleteImage()

        Dim result As DialogResult

        'First display the dialog (can't pass in params to messagebox)
        result = MessageBox.Show( _
         "Are you sure you want to delete this image?" & vbCrLf & "Deleted items cannot be recovered.", "Delete Image", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If result = DialogResult.Yes Then
            'Delete the item
            PlugIns.SelectedMain.Images.RemoveAt(lsvImages.SelectedIndices(0))
        End If

    End Sub

    ''' <summary>
    ''' As for diagrams, the list view changes only in the ReportRemoved handler.
    ''' </summary>
    Private Sub DeleteReport()

        Dim result As DialogResult

        'First display the dialog (can't pass in params to messagebox)
        result = MessageBox.Show( _
         "Are you sure you want to delete this report?" & vbCrLf & "Deleted items cannot be recovered.", "Delete Report", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If result = DialogResult.Yes Then
            'Delete the item
            PlugIns.SelectedMain.Reports.RemoveAt(lsvReports.SelectedIndices(0))
        End If

    End Sub

#End Region
  

#Region " Media Open Methods "

    ''' <summary>
    ''' An item that is already open is activated rather than opened a second time. Otherwise the
    ''' plug-in assembly's title is used as the namespace, and that assembly must hold a DiagramForm
    ''' type whose constructor takes the diagram as its only argument.
    ''' </summary>
    Private Sub OpenDiagram(ByVal dataDiagram As DFDiagram.DFDiagram)

        If dataDiagram.IsOpen Then
            dataDiagram.Activate()
        Else
            Dim params() As Object = New Object(0) {dataDiagram}
            Dim diagramForm As Form

            Dim titleAttribute As System.Reflection.AssemblyTitleAttribute
            titleAttribute = CType(PlugIns.SelectedAssembly.GetCustomAttributes( _
             GetType(System.Reflection.AssemblyTitleAttribute), False)(0), System.Reflection.AssemblyTitleAttribute)
            diagramForm = CType(PlugIns.SelectedAssembly.CreateInstance( _
             titleAttribute.Title & ".DiagramForm", _
             False, _
             Reflection.BindingFlags.CreateInstance, _
             Nothing, _
             params, _
             Nothing, _
             Nothing), Form)

            AddMDIChild(diagramForm)
        End If

    End Sub

    ''' <summary>
    ''' The form type is the assembly title followed by ".ImageForm", and its constructor takes the
    ''' image as its only argument.
    ''' </summary>
    Private Sub OpenImage(ByVal dataImage As DFImage.DFImage)

        If dataImage.IsOpen Then
            dataImage.Activate()
        Else
            Dim params() As Object = New Object(0) {dataImage}
            Dim imageForm As Form

            Dim titleAttribute As System.Reflection.AssemblyTitleAttribute
            titleAttribute = CType(PlugIns.SelectedAssembly.GetCustomAttributes( _
             GetType(System.Reflection.AssemblyTitleAttribute), False)(0), System.Reflection.AssemblyTitleAttribute)
            imageForm = CType(PlugIns.SelectedAssembly.CreateInstance( _
             titleAttribute.Title & ".ImageForm", _
             False, _
             Reflection.BindingFlags.CreateInstance, _
             Nothing, _
             params, _
             Nothing, _
             Nothing), Form)

            AddMDIChild(imageForm)
        End If

    End Sub

    ''' <summary>
    ''' Unlike diagrams and images, the form type name comes from the report's own FormName, so each
    ''' report can name a different form in the plug-in assembly.
    ''' </summary>
    Private Sub OpenReport(ByVal dataReport As DFReport.DFReport)

        If dataReport.IsOpen Then
            dataReport.Activate()
        Else
            Dim params() As Object = New Object(0) {dataReport}
            Dim reportForm As Form

            Dim titleAttribute As System.Reflection.AssemblyTitleAttribute
            titleAttribute = CType(PlugIns.SelectedAssembly.GetCustomAttributes( _
             GetType(System.Reflection.AssemblyTitleAttribute), False)(0), System.Reflection.AssemblyTitleAttribute)
            reportForm = CType(PlugIns.SelectedAssembly.CreateInstance( _
             titleAttribute.Title & "." & dataReport.FormName, _
             False, _
             Reflection.BindingFlags.CreateInstance, _
             Nothing, _
             params, _
             Nothing, _
             Nothing), Form)

            AddMDIChild(reportForm)
        End If

    End Sub

    ''' <summary>
    ''' Opening any child enables Print and Print Preview. The child is maximized only when the last
    ''' child to close was left maximized.
    ''' </summary>
    Private Sub AddMDIChild(ByVal childForm As Form)

        'Add handlers
        With childForm
            AddHandler .Closing, AddressOf HandleMDIChildClosing

            'Print and PrintPreview will be guaranteed enabled
            tbbPrint.Enabled = True
            tbbPrintPreview.Enabled = True

            .MdiParent = Me
            If mWindowState = FormWindowState.Maximized Then
                childForm.WindowState = FormWindowState.Maximized
            End If
            .Show()
        End With


    End Sub

    ''' <summary>
    ''' The handler is detached so a closed form holds no link back to this one.
    ''' </summary>
    Private Sub HandleMDIChildClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        '
        'Occurs when MDI child form is closed
        '

        Dim childForm As Form
        childForm = CType(sender, Form)
        RemoveHandler childForm.Closing, AddressOf HandleMDIChildClosing

        ' While Closing runs, the closing form is still in MdiChildren, so a length of 1 means the
        ' last child is closing. Its window state is then remembered for the next child to open.
        If Me.MdiChildren.Length = 1 Then
            tbbPrint.Enabled = False
            tbbPrintPreview.Enabled = False

            mWindowState = childForm.WindowState
        End If

    End Sub

#End Region

End Class
