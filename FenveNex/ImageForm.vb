' Displays one DFImage in a window where the user can zoom, use a toolbox and edit the image's
' Notes field. The constructor copies the image, name and notes into the controls and marks the
' DFImage as open; closing the form clears that mark and drops the reference. Events raised by the
' DFImage can retitle, bring forward or close the form. The toolbar and menus set mImageState
' through SetImageState, while ChangeStateSizeMode enables the zoom items from the picture box's
' size mode. Clicking the picture then moves between the two zoom states.
Imports Microsoft.VisualBasic
Imports DataIcon
Imports FenveNex.CodeLib.IO.FileInformation
Imports FenveNex.CodeLib.UI.MultiControls
Imports PictureBoxes
Imports System.Windows.Forms
Imports DFImage

Public Class ImageForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appended to the assembly's directory, so the icon file is read from beside the running
    ''' assembly, not from the working directory.
    ''' </summary>
    Private Const mToolboxIconsPath As String = "\imgtbxic.dat"

    ''' <summary>
    ''' Filled once by InitToolbars. Its order matters, because SetImageState takes the zoom cursors
    ''' from items 1 and 2.
    ''' </summary>
    Private mToolBoxIcons As New DataIcon.DataIconList

    ''' <summary>
    ''' Starts as Normal, the enum's first value, until a toolbar button or a picture click changes
    ''' it.
    ''' </summary>
    Private mImageState As ImageFormImageState

    Private WithEvents mDFImage As DFImage.DFImage

    Private Enum ImageFormImageState
        Normal
        ZoomIn
        ZoomOut
        Pan
    End Enum

    'Event Handler
    Private Sub mDFImage_NameChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mDFImage.NameChanged
        Me.Text = "Image - " & mDFImage.Name
    End Sub

    ''' <summary>
    ''' A minimized window is restored before Activate so that the user can see the form that was
    ''' brought forward.
    ''' </summary>
    Private Sub mDFImage_Activating(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFImage.Activating
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Closing the form runs ImageForm_Closed, which clears IsOpen and releases the DFImage.
    ''' </summary>
    Private Sub mDFImage_Deleting(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFImage.Deleting
        Me.Close()
    End Sub

    ''' <summary>
    ''' mDFImage is assigned before txtNotes.Text is set because setting the text raises
    ''' TextChanged, and that handler writes back into mDFImage.Fields.
    ''' </summary>
    Public Sub New(ByVal dfImage As DFImage.DFImage)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mDFImage = dfImage
        With dfImage
            Me.picImage.Image = .Image
            Me.Text = "Image - " & .Name
            txtNotes.Text = .Fields("Notes")
        End With

        mDFImage.IsOpen = True

        InitToolbars()
        InitContextMenus()

        ' An image with no notes opens with the notes panel, its splitter and menu check hidden.
        If txtNotes.Text = "" Then
            ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, False)
        End If

    End Sub

    ''' <summary>
    ''' Each loaded icon is added to the toolbox image list in file order. Button 0 is then pushed
    ''' so that the toolbar opens in its first tool.
    ''' </summary>
    Private Sub InitToolbars()
        'Toolbox
        Dim toolBoxIcon As DataIcon.DataIcon
        Dim assemblyDirectory As String = GetDirectory(System.Reflection.Assembly.GetAssembly(Me.GetType()).Location)

        mToolBoxIcons.FromFile(assemblyDirectory & mToolboxIconsPath)

        For Each toolBoxIcon In mToolBoxIcons
            imlToolbox.Images.Add(toolBoxIcon.Icon)
        Next

        Me.tlbToolbox.Buttons(0).Pushed = True
    End Sub

    ''' <summary>
    ''' Merging the Edit and View menus lets the context menu offer the same items as the menu bar.
    ''' </summary>
    Private Sub InitContextMenus()
        With Me.cmuImageForm
            .MergeMenu(Me.mnuEdit)
            .MergeMenu(Me.mnuView)
        End With
    End Sub

    Public ReadOnly Property DFImage() As DFImage.DFImage
        Get
            Return mDFImage
        End Get
    End Property

    ''' <summary>
    ''' The zoom items are refreshed on every activation, so their enabled state follows the current
    ''' size mode.
    ''' </summary>
    Private Sub ImageForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ChangeStateSizeMode()
    End Sub

    ''' <summary>
    ''' Clears IsOpen before dropping the reference. This order matters because the DFImage property
    ''' reads mDFImage.
    ''' </summary>
    Private Sub ImageForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.DFImage.IsOpen = False
        Me.mDFImage = Nothing
    End Sub

    ''' <summary>
    ''' Each export, page setup, print preview and print command only shows a DemoDialog named after
    ''' the command and disposes it once it closes.
    ''' </summary>
    Private Sub mmiExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiExport.Click
        Dim demoDialog As New DemoDialog("Export", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        demoDialog.ShowDialog()
        demoDialog.Dispose()
    End Sub

    Private Sub mmiPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPageSetup.Click
        Dim demoDialog As New DemoDialog("Page Setup", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        demoDialog.ShowDialog()
        demoDialog.Dispose()
    End Sub

    Private Sub mmiPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrintPreview.Click
        Dim demoDialog As New DemoDialog("Print Preview", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        demoDialog.ShowDialog()
        demoDialog.Dispose()
    End Sub

    Private Sub mmiPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrint.Click
        Dim demoDialog As New DemoDialog("Print", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        demoDialog.ShowDialog()
        demoDialog.Dispose()
    End Sub

    ''' <summary>
    ''' The Edit menu and the context menu both call StateMachineMenus just before they open, so the
    ''' edit items follow the current notes selection.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        StateMachineMenus()
    End Sub

    Private Sub mmiCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCut.Click
        Dim demoDialog As New DemoDialog("Cut", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        demoDialog.ShowDialog()
        demoDialog.Dispose()
    End Sub

    Private Sub mmiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCopy.Click
        Dim demoDialog As New DemoDialog("Copy", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        demoDialog.ShowDialog()
        demoDialog.Dispose()
    End Sub

    Private Sub mmiPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPaste.Click
        Dim demoDialog As New DemoDialog("Paste", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        demoDialog.ShowDialog()
        demoDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Deleting the selection raises TextChanged, which stores the shortened text back into the
    ''' Notes field.
    ''' </summary>
    Private Sub mmiDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiDelete.Click
        Me.txtNotes.SelectedText = ""
    End Sub

    Private Sub mmiToolbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmiToolbox.Click
        ToggleVisible(Me.tlbToolbox, Me.mmiToolbox)
    End Sub

    Private Sub mmiNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiNotes.Click
        ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes)
    End Sub

    ''' <summary>
    ''' Setting Full leads the picture box's SizeModeChanged handler to disable Zoom In and enable
    ''' Zoom Out. If the form was in ZoomIn, it switches to ZoomOut so that the next picture click
    ''' undoes this step.
    ''' </summary>
    Private Sub mmiZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiZoomIn.Click
        'Change Picture Box To normal
        picImage.SizeMode = AspectPictureBox.AspectPictureBoxSizeMode.Full
        If mImageState = ImageFormImageState.ZoomIn Then
            SetImageState(ImageFormImageState.ZoomOut)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors mmiZoomIn_Click: PreserveAspect enables Zoom In, and a ZoomOut state turns into
    ''' ZoomIn.
    ''' </summary>
    Private Sub mmiZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiZoomOut.Click
        'Change Picture Box To Zoom
        picImage.SizeMode = AspectPictureBox.AspectPictureBoxSizeMode.PreserveAspect
        If mImageState = ImageFormImageState.ZoomOut Then
            SetImageState(ImageFormImageState.ZoomIn)
        End If
    End Sub

    Private Sub cmuImageForm_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuImageForm.Popup
        StateMachineMenus()
    End Sub

    ''' <summary>
    ''' With no selected notes text, Cut, Copy, Paste and Delete are all disabled, Paste included.
    ''' </summary>
    Private Sub StateMachineMenus()
        If Me.txtNotes.SelectedText <> "" Then
            Me.mmiCut.Enabled = True
            Me.mmiCopy.Enabled = True
            Me.mmiPaste.Enabled = True
            Me.mmiDelete.Enabled = True
        Else
            Me.mmiCut.Enabled = False
            Me.mmiCopy.Enabled = False
            Me.mmiPaste.Enabled = False
            Me.mmiDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Pointer, Zoom In and Zoom Out only change the state. Rotate and both trauma buttons show a
    ''' DemoDialog, then release their own button, push Pointer and return to Normal.
    ''' </summary>
    Private Sub tlbToolbox_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbToolbox.ButtonClick
        If e.Button Is Me.tbbPointer Then
            SetImageState(ImageFormImageState.Normal)
        ElseIf e.Button Is Me.tbbZoomIn Then
            SetImageState(ImageFormImageState.ZoomIn)
        ElseIf e.Button Is Me.tbbZoomOut Then
            SetImageState(ImageFormImageState.ZoomOut)
        ElseIf e.Button Is Me.tbbRotate Then
            Dim demoDialog As New DemoDialog("Rotate", System.Reflection.Assembly.GetAssembly(Me.GetType()))
            demoDialog.ShowDialog()
            demoDialog.Dispose()
            e.Button.Pushed = False
            tbbPointer.Pushed = True
            SetImageState(ImageFormImageState.Normal)
        ElseIf e.Button Is Me.tbbAreaOfTrauma Then
            Dim demoDialog As New DemoDialog("Area of Trauma", System.Reflection.Assembly.GetAssembly(Me.GetType()))
            demoDialog.ShowDialog()
            demoDialog.Dispose()
            e.Button.Pushed = False
            tbbPointer.Pushed = True
            SetImageState(ImageFormImageState.Normal)
        ElseIf e.Button Is Me.tbbDirectionOfTrauma Then
            Dim demoDialog As New DemoDialog("Direction of Trauma", System.Reflection.Assembly.GetAssembly(Me.GetType()))
            demoDialog.ShowDialog()
            demoDialog.Dispose()
            e.Button.Pushed = False
            tbbPointer.Pushed = True
            SetImageState(ImageFormImageState.Normal)
        End If
    End Sub

    Private Sub picImage_SizeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImage.SizeModeChanged
        ChangeStateSizeMode()
    End Sub

    ''' <summary>
    ''' Example: in ZoomIn, a click makes mmiZoomIn set the size mode to Full and switch to ZoomOut.
    ''' SetImageState(ZoomOut) then repeats that state. The next click follows the ZoomOut branch
    ''' and goes back to PreserveAspect and ZoomIn. Normal and Pan ignore clicks.
    ''' </summary>
    Private Sub picImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImage.Click
        Select Case mImageState
            Case ImageFormImageState.ZoomIn
                mmiZoomIn.PerformClick()
                SetImageState(ImageFormImageState.ZoomOut)
            Case ImageFormImageState.ZoomOut
                mmiZoomOut.PerformClick()
                SetImageState(ImageFormImageState.ZoomIn)
        End Select
    End Sub

    ''' <summary>
    ''' Every edit is written straight into the DFImage's Notes field. There is no separate save
    ''' step.
    ''' </summary>
    Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        mDFImage.Fields("Notes") = txtNotes.Text
    End Sub

    ''' <summary>
    ''' Showing the notes puts the caret in them at once.
    ''' </summary>
    Private Sub txtNotes_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.VisibleChanged
        If txtNotes.Visible = True Then
            txtNotes.Focus()
        End If
    End Sub

    ''' <summary>
    ''' If the picture box is not zoomable, all four zoom items are disabled. Otherwise exactly one
    ''' direction is enabled: Full allows only Zoom Out, and PreserveAspect allows only Zoom In. Any
    ''' other size mode leaves them as they were.
    ''' </summary>
    Private Sub ChangeStateSizeMode()
        If picImage.Zoomable Then
            Select Case picImage.SizeMode
                Case AspectPictureBox.AspectPictureBoxSizeMode.Full
                    Me.mmiZoomIn.Enabled = False
                    Me.mmiZoomOut.Enabled = True
                    Me.tbbZoomIn.Enabled = False
                    Me.tbbZoomOut.Enabled = True
                Case AspectPictureBox.AspectPictureBoxSizeMode.PreserveAspect
                    Me.mmiZoomIn.Enabled = True
                    Me.mmiZoomOut.Enabled = False
                    Me.tbbZoomIn.Enabled = True
                    Me.tbbZoomOut.Enabled = False
            End Select
        Else
            Me.mmiZoomIn.Enabled = False
            Me.mmiZoomOut.Enabled = False
            Me.tbbZoomIn.Enabled = False
            Me.tbbZoomOut.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The state is stored before the cursor and buttons change. The zoom cursors come from the
    ''' loaded toolbox icons, so they depend on InitToolbars having run. ZoomIn and ZoomOut each
    ''' disable and release the opposite button. Normal and Pan change only the cursor.
    ''' </summary>
    Private Sub SetImageState(ByVal imageState As ImageFormImageState)
        mImageState = imageState

        Select Case imageState
            Case ImageFormImageState.Normal
                picImage.Cursor = Cursors.Default
            Case ImageFormImageState.ZoomIn
                Me.picImage.Cursor = Me.mToolBoxIcons.Item(1).Cursor
                Me.tbbZoomOut.Enabled = False
                Me.tbbZoomOut.Pushed = False
                Me.tbbZoomIn.Pushed = True
            Case ImageFormImageState.ZoomOut
                Me.picImage.Cursor = Me.mToolBoxIcons.Item(2).Cursor
                Me.tbbZoomIn.Enabled = False
                Me.tbbZoomIn.Pushed = False
                Me.tbbZoomOut.Pushed = True
            Case ImageFormImageState.Pan
                picImage.Cursor = Cursors.Hand
        End Select
    End Sub

    ''' <summary>
    ''' Unlike mmiNotes_Click, this always hides the notes rather than toggling them.
    ''' </summary>
    Private Sub tsbCloseNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCloseNotes.Click
        ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, False)
    End Sub

End Class
