Imports Microsoft.VisualBasic
Partial Class ImageForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mmuImageForm As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mmiExport As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mmiNotes As System.Windows.Forms.MenuItem
    Friend WithEvents mmiToolbox As System.Windows.Forms.MenuItem
    Friend WithEvents mmiViewSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents imlToolbox As System.Windows.Forms.ImageList
    Friend WithEvents picImage As PictureBoxes.AspectPictureBox
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mmiCut As System.Windows.Forms.MenuItem
    Friend WithEvents mmiCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mmiDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mmiViewSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiZoom As System.Windows.Forms.MenuItem
    Friend WithEvents mmiZoomIn As System.Windows.Forms.MenuItem
    Friend WithEvents mmiZoomOut As System.Windows.Forms.MenuItem
    Friend WithEvents cmuImageForm As System.Windows.Forms.ContextMenu
    Friend WithEvents panNotes As System.Windows.Forms.Panel
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents panNotesTitle As System.Windows.Forms.Panel
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents tsbCloseNotes As PictureBoxes.ThreeStateButton
    Friend WithEvents picNortheast As System.Windows.Forms.PictureBox
    Friend WithEvents splNotes As System.Windows.Forms.Splitter
    Friend WithEvents tlbToolbox As Toolbars.RadioToolbar
    Friend WithEvents tbbPointer As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbZoomIn As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbZoomOut As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbRotate As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDirectionOfTrauma As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbAreaOfTrauma As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ImageForm))
        Me.mmuImageForm = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mmiExport = New System.Windows.Forms.MenuItem
        Me.mmiPageSetup = New System.Windows.Forms.MenuItem
        Me.mmiPrintPreview = New System.Windows.Forms.MenuItem
        Me.mmiPrint = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mmiCut = New System.Windows.Forms.MenuItem
        Me.mmiCopy = New System.Windows.Forms.MenuItem
        Me.mmiPaste = New System.Windows.Forms.MenuItem
        Me.mmiDelete = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mmiViewSep1 = New System.Windows.Forms.MenuItem
        Me.mmiToolbox = New System.Windows.Forms.MenuItem
        Me.mmiNotes = New System.Windows.Forms.MenuItem
        Me.mmiViewSep2 = New System.Windows.Forms.MenuItem
        Me.mmiZoom = New System.Windows.Forms.MenuItem
        Me.mmiZoomIn = New System.Windows.Forms.MenuItem
        Me.mmiZoomOut = New System.Windows.Forms.MenuItem
        Me.imlToolbox = New System.Windows.Forms.ImageList(Me.components)
        Me.picImage = New PictureBoxes.AspectPictureBox
        Me.cmuImageForm = New System.Windows.Forms.ContextMenu
        Me.panNotes = New System.Windows.Forms.Panel
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.panNotesTitle = New System.Windows.Forms.Panel
        Me.picTitle = New System.Windows.Forms.PictureBox
        Me.tsbCloseNotes = New PictureBoxes.ThreeStateButton
        Me.picNortheast = New System.Windows.Forms.PictureBox
        Me.splNotes = New System.Windows.Forms.Splitter
        Me.tlbToolbox = New Toolbars.RadioToolbar
        Me.tbbPointer = New System.Windows.Forms.ToolBarButton
        Me.tbbZoomIn = New System.Windows.Forms.ToolBarButton
        Me.tbbZoomOut = New System.Windows.Forms.ToolBarButton
        Me.tbbRotate = New System.Windows.Forms.ToolBarButton
        Me.tbbDirectionOfTrauma = New System.Windows.Forms.ToolBarButton
        Me.tbbAreaOfTrauma = New System.Windows.Forms.ToolBarButton
        Me.panNotes.SuspendLayout()
        Me.panNotesTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'mmuImageForm
        '
        Me.mmuImageForm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiExport, Me.mmiPageSetup, Me.mmiPrintPreview, Me.mmiPrint})
        Me.mnuFile.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuFile.Text = "&File"
        '
        'mmiExport
        '
        Me.mmiExport.Index = 0
        Me.mmiExport.MergeOrder = 3
        Me.mmiExport.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mmiExport.Text = "&Export..."
        '
        'mmiPageSetup
        '
        Me.mmiPageSetup.Index = 1
        Me.mmiPageSetup.MergeOrder = 4
        Me.mmiPageSetup.Text = "Page Set&up..."
        '
        'mmiPrintPreview
        '
        Me.mmiPrintPreview.Index = 2
        Me.mmiPrintPreview.MergeOrder = 4
        Me.mmiPrintPreview.Text = "Print Pre&view..."
        '
        'mmiPrint
        '
        Me.mmiPrint.Index = 3
        Me.mmiPrint.MergeOrder = 4
        Me.mmiPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mmiPrint.Text = "&Print..."
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiCut, Me.mmiCopy, Me.mmiPaste, Me.mmiDelete})
        Me.mnuEdit.MergeOrder = 10
        Me.mnuEdit.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuEdit.Text = "&Edit"
        '
        'mmiCut
        '
        Me.mmiCut.Enabled = False
        Me.mmiCut.Index = 0
        Me.mmiCut.MergeOrder = 10
        Me.mmiCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mmiCut.Text = "Cu&t"
        '
        'mmiCopy
        '
        Me.mmiCopy.Enabled = False
        Me.mmiCopy.Index = 1
        Me.mmiCopy.MergeOrder = 10
        Me.mmiCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mmiCopy.Text = "&Copy"
        '
        'mmiPaste
        '
        Me.mmiPaste.Enabled = False
        Me.mmiPaste.Index = 2
        Me.mmiPaste.MergeOrder = 10
        Me.mmiPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mmiPaste.Text = "&Paste"
        '
        'mmiDelete
        '
        Me.mmiDelete.Enabled = False
        Me.mmiDelete.Index = 3
        Me.mmiDelete.MergeOrder = 11
        Me.mmiDelete.Text = "&Delete"
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiViewSep1, Me.mmiToolbox, Me.mmiNotes, Me.mmiViewSep2, Me.mmiZoom})
        Me.mnuView.MergeOrder = 20
        Me.mnuView.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuView.Text = "&View"
        '
        'mmiViewSep1
        '
        Me.mmiViewSep1.Index = 0
        Me.mmiViewSep1.MergeOrder = 21
        Me.mmiViewSep1.Text = "-"
        '
        'mmiToolbox
        '
        Me.mmiToolbox.Checked = True
        Me.mmiToolbox.Index = 1
        Me.mmiToolbox.MergeOrder = 21
        Me.mmiToolbox.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftT
        Me.mmiToolbox.Text = "&Toolbox"
        '
        'mmiNotes
        '
        Me.mmiNotes.Checked = True
        Me.mmiNotes.Index = 2
        Me.mmiNotes.MergeOrder = 21
        Me.mmiNotes.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftN
        Me.mmiNotes.Text = "&Notes"
        '
        'mmiViewSep2
        '
        Me.mmiViewSep2.Index = 3
        Me.mmiViewSep2.MergeOrder = 22
        Me.mmiViewSep2.Text = "-"
        '
        'mmiZoom
        '
        Me.mmiZoom.Index = 4
        Me.mmiZoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiZoomIn, Me.mmiZoomOut})
        Me.mmiZoom.MergeOrder = 22
        Me.mmiZoom.Text = "&Zoom"
        '
        'mmiZoomIn
        '
        Me.mmiZoomIn.Index = 0
        Me.mmiZoomIn.MergeOrder = 22
        Me.mmiZoomIn.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftI
        Me.mmiZoomIn.Text = "Zoom &In"
        '
        'mmiZoomOut
        '
        Me.mmiZoomOut.Index = 1
        Me.mmiZoomOut.MergeOrder = 22
        Me.mmiZoomOut.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftO
        Me.mmiZoomOut.Text = "Zoom &Out"
        '
        'imlToolbox
        '
        Me.imlToolbox.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlToolbox.ImageSize = New System.Drawing.Size(24, 24)
        Me.imlToolbox.TransparentColor = System.Drawing.Color.Transparent
        '
        'picImage
        '
        Me.picImage.AutoScroll = True
        Me.picImage.BackColor = System.Drawing.SystemColors.ControlDark
        Me.picImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picImage.Image = Nothing
        Me.picImage.Location = New System.Drawing.Point(0, 0)
        Me.picImage.Name = "picImage"
        Me.picImage.PictureBackColor = System.Drawing.SystemColors.Control
        Me.picImage.Size = New System.Drawing.Size(624, 481)
        Me.picImage.SizeMode = PictureBoxes.AspectPictureBox.AspectPictureBoxSizeMode.PreserveAspect
        Me.picImage.TabIndex = 41
        Me.picImage.TabStop = False
        '
        'panNotes
        '
        Me.panNotes.Controls.Add(Me.txtNotes)
        Me.panNotes.Controls.Add(Me.panNotesTitle)
        Me.panNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panNotes.Location = New System.Drawing.Point(0, 377)
        Me.panNotes.Name = "panNotes"
        Me.panNotes.Size = New System.Drawing.Size(624, 104)
        Me.panNotes.TabIndex = 42
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(0, 24)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(624, 80)
        Me.txtNotes.TabIndex = 38
        Me.txtNotes.Text = ""
        '
        'panNotesTitle
        '
        Me.panNotesTitle.BackgroundImage = CType(resources.GetObject("panNotesTitle.BackgroundImage"), System.Drawing.Image)
        Me.panNotesTitle.Controls.Add(Me.picTitle)
        Me.panNotesTitle.Controls.Add(Me.tsbCloseNotes)
        Me.panNotesTitle.Controls.Add(Me.picNortheast)
        Me.panNotesTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.panNotesTitle.Location = New System.Drawing.Point(0, 0)
        Me.panNotesTitle.Name = "panNotesTitle"
        Me.panNotesTitle.Size = New System.Drawing.Size(624, 24)
        Me.panNotesTitle.TabIndex = 0
        '
        'picTitle
        '
        Me.picTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.picTitle.Image = CType(resources.GetObject("picTitle.Image"), System.Drawing.Image)
        Me.picTitle.Location = New System.Drawing.Point(0, 0)
        Me.picTitle.Name = "picTitle"
        Me.picTitle.Size = New System.Drawing.Size(35, 22)
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTitle.TabIndex = 2
        Me.picTitle.TabStop = False
        '
        'tsbCloseNotes
        '
        Me.tsbCloseNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsbCloseNotes.Location = New System.Drawing.Point(605, 6)
        Me.tsbCloseNotes.Name = "tsbCloseNotes"
        Me.tsbCloseNotes.Size = New System.Drawing.Size(13, 13)
        Me.tsbCloseNotes.TabIndex = 1
        '
        'picNortheast
        '
        Me.picNortheast.Dock = System.Windows.Forms.DockStyle.Right
        Me.picNortheast.Image = CType(resources.GetObject("picNortheast.Image"), System.Drawing.Image)
        Me.picNortheast.Location = New System.Drawing.Point(589, 0)
        Me.picNortheast.Name = "picNortheast"
        Me.picNortheast.Size = New System.Drawing.Size(35, 22)
        Me.picNortheast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNortheast.TabIndex = 3
        Me.picNortheast.TabStop = False
        '
        'splNotes
        '
        Me.splNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splNotes.Location = New System.Drawing.Point(0, 374)
        Me.splNotes.Name = "splNotes"
        Me.splNotes.Size = New System.Drawing.Size(624, 3)
        Me.splNotes.TabIndex = 44
        Me.splNotes.TabStop = False
        '
        'tlbToolbox
        '
        Me.tlbToolbox.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbPointer, Me.tbbZoomIn, Me.tbbZoomOut, Me.tbbRotate, Me.tbbDirectionOfTrauma, Me.tbbAreaOfTrauma})
        Me.tlbToolbox.DefaultIndex = 0
        Me.tlbToolbox.Dock = System.Windows.Forms.DockStyle.Left
        Me.tlbToolbox.DropDownArrows = True
        Me.tlbToolbox.ImageList = Me.imlToolbox
        Me.tlbToolbox.Location = New System.Drawing.Point(0, 0)
        Me.tlbToolbox.Name = "tlbToolbox"
        Me.tlbToolbox.SelectedIndex = -1
        Me.tlbToolbox.SelectedItem = Nothing
        Me.tlbToolbox.ShowToolTips = True
        Me.tlbToolbox.Size = New System.Drawing.Size(32, 374)
        Me.tlbToolbox.TabIndex = 45
        '
        'tbbPointer
        '
        Me.tbbPointer.ImageIndex = 0
        Me.tbbPointer.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbPointer.ToolTipText = "Pointer"
        '
        'tbbZoomIn
        '
        Me.tbbZoomIn.ImageIndex = 1
        Me.tbbZoomIn.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbZoomIn.ToolTipText = "Zoom In"
        '
        'tbbZoomOut
        '
        Me.tbbZoomOut.ImageIndex = 2
        Me.tbbZoomOut.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbZoomOut.ToolTipText = "Zoom Out"
        '
        'tbbRotate
        '
        Me.tbbRotate.ImageIndex = 3
        Me.tbbRotate.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbRotate.ToolTipText = "Rotate"
        '
        'tbbDirectionOfTrauma
        '
        Me.tbbDirectionOfTrauma.ImageIndex = 4
        Me.tbbDirectionOfTrauma.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbDirectionOfTrauma.ToolTipText = "DirectionOfTrauma"
        '
        'tbbAreaOfTrauma
        '
        Me.tbbAreaOfTrauma.ImageIndex = 5
        Me.tbbAreaOfTrauma.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbAreaOfTrauma.ToolTipText = "Area of Trauma"
        '
        'ImageForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(624, 481)
        Me.ContextMenu = Me.cmuImageForm
        Me.Controls.Add(Me.tlbToolbox)
        Me.Controls.Add(Me.splNotes)
        Me.Controls.Add(Me.panNotes)
        Me.Controls.Add(Me.picImage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mmuImageForm
        Me.Name = "ImageForm"
        Me.Text = "Image - Untitled"
        Me.panNotes.ResumeLayout(False)
        Me.panNotesTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
