Partial Class MainForm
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

    Friend WithEvents mmuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mmiFileSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiFileSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiExport As System.Windows.Forms.MenuItem
    Friend WithEvents mmiFileSep3 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mmiFileSep4 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mmiOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mmiContents As System.Windows.Forms.MenuItem
    Friend WithEvents mmiIndex As System.Windows.Forms.MenuItem
    Friend WithEvents mmiSearch As System.Windows.Forms.MenuItem
    Friend WithEvents mmiHelpSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mmiNew As System.Windows.Forms.MenuItem
    Friend WithEvents mmiOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mmiClose As System.Windows.Forms.MenuItem
    Friend WithEvents mmiSave As System.Windows.Forms.MenuItem
    Friend WithEvents mmiSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuData As System.Windows.Forms.MenuItem
    Friend WithEvents tlbMain As System.Windows.Forms.ToolBar
    Friend WithEvents tbbNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents cmiPresentation As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbMainSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbPrintPreview As System.Windows.Forms.ToolBarButton
    Friend WithEvents stbMain As System.Windows.Forms.StatusBar
    Friend WithEvents stpPlugIn As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stpMessage As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mmiCut As System.Windows.Forms.MenuItem
    Friend WithEvents mmiCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mmiEditSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiDelete As System.Windows.Forms.MenuItem
    Friend WithEvents tbbMainSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbNewDiagram As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbNewImage As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbNewReport As System.Windows.Forms.ToolBarButton
    Friend WithEvents stpFileState As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mmiFileSep5 As System.Windows.Forms.MenuItem
    Friend WithEvents stpModified As System.Windows.Forms.StatusBarPanel
    Friend WithEvents imlToolbar As System.Windows.Forms.ImageList
    Friend WithEvents stpFileID As System.Windows.Forms.StatusBarPanel
    Friend WithEvents panFileToolBox As System.Windows.Forms.Panel
    Friend WithEvents panFileToolBoxTitleBar As System.Windows.Forms.Panel
    Friend WithEvents splFileToolBox As System.Windows.Forms.Splitter
    Friend WithEvents cmuReports As System.Windows.Forms.ContextMenu
    Friend WithEvents cmuListView As System.Windows.Forms.ContextMenu
    Friend WithEvents cmiOpen As System.Windows.Forms.MenuItem
    Friend WithEvents cmiRename As System.Windows.Forms.MenuItem
    Friend WithEvents cmiDelete As System.Windows.Forms.MenuItem
    Friend WithEvents imlReports As System.Windows.Forms.ImageList
    Friend WithEvents imlImages As System.Windows.Forms.ImageList
    Friend WithEvents cmuImages As System.Windows.Forms.ContextMenu
    Friend WithEvents cmuDiagrams As System.Windows.Forms.ContextMenu
    Friend WithEvents imlDiagrams As System.Windows.Forms.ImageList
    Friend WithEvents tacMedia As System.Windows.Forms.TabControl
    Friend WithEvents tabDiagrams As System.Windows.Forms.TabPage
    Friend WithEvents tabImages As System.Windows.Forms.TabPage
    Friend WithEvents tabReports As System.Windows.Forms.TabPage
    Friend WithEvents tsbCloseToolbox As PictureBoxes.ThreeStateButton
    Friend WithEvents lsvDiagrams As System.Windows.Forms.ListView
    Friend WithEvents lsvImages As System.Windows.Forms.ListView
    Friend WithEvents lsvReports As System.Windows.Forms.ListView
    Friend WithEvents picFileToolBoxNE As System.Windows.Forms.PictureBox
    Friend WithEvents picFileToolBoxNW As System.Windows.Forms.PictureBox
    Friend WithEvents mmiFileToolBox As System.Windows.Forms.MenuItem
    Friend WithEvents mmiAddDiagram As System.Windows.Forms.MenuItem
    Friend WithEvents mmiAddImage As System.Windows.Forms.MenuItem
    Friend WithEvents mmiAddReport As System.Windows.Forms.MenuItem
    Friend WithEvents cdlAddImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mmiExportToDataPlayer As System.Windows.Forms.MenuItem
    Friend WithEvents cmiListViewSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents cmiAddDiagram As System.Windows.Forms.MenuItem
    Friend WithEvents cmiAddImage As System.Windows.Forms.MenuItem
    Friend WithEvents cmiAddReport As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.mmuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mmiNew = New System.Windows.Forms.MenuItem
        Me.mmiOpen = New System.Windows.Forms.MenuItem
        Me.mmiClose = New System.Windows.Forms.MenuItem
        Me.mmiFileSep1 = New System.Windows.Forms.MenuItem
        Me.mmiSave = New System.Windows.Forms.MenuItem
        Me.mmiSaveAs = New System.Windows.Forms.MenuItem
        Me.mmiFileSep2 = New System.Windows.Forms.MenuItem
        Me.mmiExportToDataPlayer = New System.Windows.Forms.MenuItem
        Me.mmiFileSep3 = New System.Windows.Forms.MenuItem
        Me.mmiExport = New System.Windows.Forms.MenuItem
        Me.mmiFileSep4 = New System.Windows.Forms.MenuItem
        Me.mmiPageSetup = New System.Windows.Forms.MenuItem
        Me.mmiPrintPreview = New System.Windows.Forms.MenuItem
        Me.mmiPrint = New System.Windows.Forms.MenuItem
        Me.mmiFileSep5 = New System.Windows.Forms.MenuItem
        Me.mmiExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mmiCut = New System.Windows.Forms.MenuItem
        Me.mmiCopy = New System.Windows.Forms.MenuItem
        Me.mmiPaste = New System.Windows.Forms.MenuItem
        Me.mmiEditSep1 = New System.Windows.Forms.MenuItem
        Me.mmiDelete = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mmiFileToolBox = New System.Windows.Forms.MenuItem
        Me.mnuData = New System.Windows.Forms.MenuItem
        Me.mmiAddDiagram = New System.Windows.Forms.MenuItem
        Me.mmiAddImage = New System.Windows.Forms.MenuItem
        Me.mmiAddReport = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mmiOptions = New System.Windows.Forms.MenuItem
        Me.mnuWindow = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mmiContents = New System.Windows.Forms.MenuItem
        Me.mmiIndex = New System.Windows.Forms.MenuItem
        Me.mmiSearch = New System.Windows.Forms.MenuItem
        Me.mmiHelpSep1 = New System.Windows.Forms.MenuItem
        Me.mmiAbout = New System.Windows.Forms.MenuItem
        Me.tlbMain = New System.Windows.Forms.ToolBar
        Me.tbbNew = New System.Windows.Forms.ToolBarButton
        Me.tbbOpen = New System.Windows.Forms.ToolBarButton
        Me.tbbSave = New System.Windows.Forms.ToolBarButton
        Me.tbbMainSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbbPrint = New System.Windows.Forms.ToolBarButton
        Me.tbbPrintPreview = New System.Windows.Forms.ToolBarButton
        Me.tbbMainSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbbNewDiagram = New System.Windows.Forms.ToolBarButton
        Me.tbbNewImage = New System.Windows.Forms.ToolBarButton
        Me.tbbNewReport = New System.Windows.Forms.ToolBarButton
        Me.imlToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.stbMain = New System.Windows.Forms.StatusBar
        Me.stpMessage = New System.Windows.Forms.StatusBarPanel
        Me.stpPlugIn = New System.Windows.Forms.StatusBarPanel
        Me.stpFileID = New System.Windows.Forms.StatusBarPanel
        Me.stpFileState = New System.Windows.Forms.StatusBarPanel
        Me.stpModified = New System.Windows.Forms.StatusBarPanel
        Me.cdlAddImage = New System.Windows.Forms.OpenFileDialog
        Me.panFileToolBox = New System.Windows.Forms.Panel
        Me.tacMedia = New System.Windows.Forms.TabControl
        Me.tabDiagrams = New System.Windows.Forms.TabPage
        Me.lsvDiagrams = New System.Windows.Forms.ListView
        Me.cmuDiagrams = New System.Windows.Forms.ContextMenu
        Me.cmiAddDiagram = New System.Windows.Forms.MenuItem
        Me.imlDiagrams = New System.Windows.Forms.ImageList(Me.components)
        Me.tabImages = New System.Windows.Forms.TabPage
        Me.lsvImages = New System.Windows.Forms.ListView
        Me.cmuImages = New System.Windows.Forms.ContextMenu
        Me.cmiAddImage = New System.Windows.Forms.MenuItem
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.tabReports = New System.Windows.Forms.TabPage
        Me.lsvReports = New System.Windows.Forms.ListView
        Me.cmuReports = New System.Windows.Forms.ContextMenu
        Me.cmiAddReport = New System.Windows.Forms.MenuItem
        Me.imlReports = New System.Windows.Forms.ImageList(Me.components)
        Me.panFileToolBoxTitleBar = New System.Windows.Forms.Panel
        Me.tsbCloseToolbox = New PictureBoxes.ThreeStateButton
        Me.picFileToolBoxNE = New System.Windows.Forms.PictureBox
        Me.picFileToolBoxNW = New System.Windows.Forms.PictureBox
        Me.splFileToolBox = New System.Windows.Forms.Splitter
        Me.cmuListView = New System.Windows.Forms.ContextMenu
        Me.cmiOpen = New System.Windows.Forms.MenuItem
        Me.cmiRename = New System.Windows.Forms.MenuItem
        Me.cmiDelete = New System.Windows.Forms.MenuItem
        Me.cmiListViewSep1 = New System.Windows.Forms.MenuItem
        Me.cmiPresentation = New System.Windows.Forms.MenuItem
        CType(Me.stpMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpPlugIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpFileID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpFileState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpModified, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFileToolBox.SuspendLayout()
        Me.tacMedia.SuspendLayout()
        Me.tabDiagrams.SuspendLayout()
        Me.tabImages.SuspendLayout()
        Me.tabReports.SuspendLayout()
        Me.panFileToolBoxTitleBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'mmuMain
        '
        Me.mmuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuData, Me.mnuTools, Me.mnuWindow, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiNew, Me.mmiOpen, Me.mmiClose, Me.mmiFileSep1, Me.mmiSave, Me.mmiSaveAs, Me.mmiFileSep2, Me.mmiExportToDataPlayer, Me.mmiFileSep3, Me.mmiExport, Me.mmiFileSep4, Me.mmiPageSetup, Me.mmiPrintPreview, Me.mmiPrint, Me.mmiFileSep5, Me.mmiExit})
        Me.mnuFile.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuFile.Text = "&File"
        '
        'mmiNew
        '
        Me.mmiNew.Index = 0
        Me.mmiNew.Text = "&New"
        '
        'mmiOpen
        '
        Me.mmiOpen.Index = 1
        Me.mmiOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mmiOpen.Text = "&Open..."
        '
        'mmiClose
        '
        Me.mmiClose.Index = 2
        Me.mmiClose.Text = "&Close"
        '
        'mmiFileSep1
        '
        Me.mmiFileSep1.Index = 3
        Me.mmiFileSep1.MergeOrder = 1
        Me.mmiFileSep1.Text = "-"
        '
        'mmiSave
        '
        Me.mmiSave.Index = 4
        Me.mmiSave.MergeOrder = 1
        Me.mmiSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mmiSave.Text = "&Save"
        '
        'mmiSaveAs
        '
        Me.mmiSaveAs.Index = 5
        Me.mmiSaveAs.MergeOrder = 1
        Me.mmiSaveAs.Text = "Save &As..."
        '
        'mmiFileSep2
        '
        Me.mmiFileSep2.Index = 6
        Me.mmiFileSep2.MergeOrder = 2
        Me.mmiFileSep2.Text = "-"
        '
        'mmiExportToDataPlayer
        '
        Me.mmiExportToDataPlayer.Index = 7
        Me.mmiExportToDataPlayer.MergeOrder = 2
        Me.mmiExportToDataPlayer.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftE
        Me.mmiExportToDataPlayer.Text = "Export to &DataPlayer File..."
        '
        'mmiFileSep3
        '
        Me.mmiFileSep3.Index = 8
        Me.mmiFileSep3.MergeOrder = 3
        Me.mmiFileSep3.Text = "-"
        '
        'mmiExport
        '
        Me.mmiExport.Enabled = False
        Me.mmiExport.Index = 9
        Me.mmiExport.MergeOrder = 3
        Me.mmiExport.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiExport.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mmiExport.Text = "&Export..."
        '
        'mmiFileSep4
        '
        Me.mmiFileSep4.Index = 10
        Me.mmiFileSep4.MergeOrder = 4
        Me.mmiFileSep4.Text = "-"
        '
        'mmiPageSetup
        '
        Me.mmiPageSetup.Enabled = False
        Me.mmiPageSetup.Index = 11
        Me.mmiPageSetup.MergeOrder = 4
        Me.mmiPageSetup.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiPageSetup.Text = "Page Set&up..."
        '
        'mmiPrintPreview
        '
        Me.mmiPrintPreview.Enabled = False
        Me.mmiPrintPreview.Index = 12
        Me.mmiPrintPreview.MergeOrder = 4
        Me.mmiPrintPreview.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiPrintPreview.Text = "Print Pre&view..."
        '
        'mmiPrint
        '
        Me.mmiPrint.Enabled = False
        Me.mmiPrint.Index = 13
        Me.mmiPrint.MergeOrder = 4
        Me.mmiPrint.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mmiPrint.Text = "&Print..."
        '
        'mmiFileSep5
        '
        Me.mmiFileSep5.Index = 14
        Me.mmiFileSep5.MergeOrder = 5
        Me.mmiFileSep5.Text = "-"
        '
        'mmiExit
        '
        Me.mmiExit.Index = 15
        Me.mmiExit.MergeOrder = 5
        Me.mmiExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiCut, Me.mmiCopy, Me.mmiPaste, Me.mmiEditSep1, Me.mmiDelete})
        Me.mnuEdit.MergeOrder = 10
        Me.mnuEdit.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuEdit.Text = "&Edit"
        '
        'mmiCut
        '
        Me.mmiCut.Enabled = False
        Me.mmiCut.Index = 0
        Me.mmiCut.MergeOrder = 10
        Me.mmiCut.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mmiCut.Text = "Cu&t"
        '
        'mmiCopy
        '
        Me.mmiCopy.Enabled = False
        Me.mmiCopy.Index = 1
        Me.mmiCopy.MergeOrder = 10
        Me.mmiCopy.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mmiCopy.Text = "&Copy"
        '
        'mmiPaste
        '
        Me.mmiPaste.Enabled = False
        Me.mmiPaste.Index = 2
        Me.mmiPaste.MergeOrder = 10
        Me.mmiPaste.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mmiPaste.Text = "&Paste"
        '
        'mmiEditSep1
        '
        Me.mmiEditSep1.Index = 3
        Me.mmiEditSep1.MergeOrder = 11
        Me.mmiEditSep1.Text = "-"
        '
        'mmiDelete
        '
        Me.mmiDelete.Enabled = False
        Me.mmiDelete.Index = 4
        Me.mmiDelete.MergeOrder = 11
        Me.mmiDelete.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mmiDelete.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mmiDelete.Text = "&Delete"
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiFileToolBox})
        Me.mnuView.MergeOrder = 20
        Me.mnuView.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuView.Text = "&View"
        '
        'mmiFileToolBox
        '
        Me.mmiFileToolBox.Checked = True
        Me.mmiFileToolBox.Index = 0
        Me.mmiFileToolBox.MergeOrder = 20
        Me.mmiFileToolBox.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftF
        Me.mmiFileToolBox.Text = " &File Toolbox"
        '
        'mnuData
        '
        Me.mnuData.Index = 3
        Me.mnuData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiAddDiagram, Me.mmiAddImage, Me.mmiAddReport})
        Me.mnuData.MergeOrder = 30
        Me.mnuData.Text = "&Data"
        '
        'mmiAddDiagram
        '
        Me.mmiAddDiagram.Index = 0
        Me.mmiAddDiagram.MergeOrder = 30
        Me.mmiAddDiagram.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.mmiAddDiagram.Text = "Add &Diagram..."
        '
        'mmiAddImage
        '
        Me.mmiAddImage.Index = 1
        Me.mmiAddImage.MergeOrder = 30
        Me.mmiAddImage.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.mmiAddImage.Text = "Add &Image..."
        '
        'mmiAddReport
        '
        Me.mmiAddReport.Index = 2
        Me.mmiAddReport.MergeOrder = 30
        Me.mmiAddReport.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mmiAddReport.Text = "Add &Report..."
        '
        'mnuTools
        '
        Me.mnuTools.Index = 4
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiOptions})
        Me.mnuTools.MergeOrder = 40
        Me.mnuTools.Text = "&Tools"
        '
        'mmiOptions
        '
        Me.mmiOptions.Index = 0
        Me.mmiOptions.MergeOrder = 40
        Me.mmiOptions.Text = "&Options..."
        '
        'mnuWindow
        '
        Me.mnuWindow.Index = 5
        Me.mnuWindow.MdiList = True
        Me.mnuWindow.MergeOrder = 50
        Me.mnuWindow.Text = "&Window"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 6
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiContents, Me.mmiIndex, Me.mmiSearch, Me.mmiHelpSep1, Me.mmiAbout})
        Me.mnuHelp.MergeOrder = 60
        Me.mnuHelp.Text = "&Help"
        '
        'mmiContents
        '
        Me.mmiContents.Index = 0
        Me.mmiContents.MergeOrder = 60
        Me.mmiContents.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mmiContents.Text = "&Contents..."
        '
        'mmiIndex
        '
        Me.mmiIndex.Index = 1
        Me.mmiIndex.MergeOrder = 60
        Me.mmiIndex.Text = "&Index..."
        '
        'mmiSearch
        '
        Me.mmiSearch.Index = 2
        Me.mmiSearch.MergeOrder = 60
        Me.mmiSearch.Text = "&Search..."
        '
        'mmiHelpSep1
        '
        Me.mmiHelpSep1.Index = 3
        Me.mmiHelpSep1.MergeOrder = 61
        Me.mmiHelpSep1.Text = "-"
        '
        'mmiAbout
        '
        Me.mmiAbout.Index = 4
        Me.mmiAbout.MergeOrder = 61
        Me.mmiAbout.Text = "&About DataFile..."
        '
        'tlbMain
        '
        Me.tlbMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbNew, Me.tbbOpen, Me.tbbSave, Me.tbbMainSep1, Me.tbbPrint, Me.tbbPrintPreview, Me.tbbMainSep2, Me.tbbNewDiagram, Me.tbbNewImage, Me.tbbNewReport})
        Me.tlbMain.DropDownArrows = True
        Me.tlbMain.ImageList = Me.imlToolbar
        Me.tlbMain.Location = New System.Drawing.Point(0, 0)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.ShowToolTips = True
        Me.tlbMain.Size = New System.Drawing.Size(848, 36)
        Me.tlbMain.TabIndex = 0
        '
        'tbbNew
        '
        Me.tbbNew.ImageIndex = 0
        Me.tbbNew.ToolTipText = "New"
        '
        'tbbOpen
        '
        Me.tbbOpen.ImageIndex = 1
        Me.tbbOpen.ToolTipText = "Open"
        '
        'tbbSave
        '
        Me.tbbSave.ImageIndex = 2
        Me.tbbSave.ToolTipText = "Save"
        '
        'tbbMainSep1
        '
        Me.tbbMainSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbPrint
        '
        Me.tbbPrint.Enabled = False
        Me.tbbPrint.ImageIndex = 3
        Me.tbbPrint.ToolTipText = "Print"
        '
        'tbbPrintPreview
        '
        Me.tbbPrintPreview.Enabled = False
        Me.tbbPrintPreview.ImageIndex = 4
        Me.tbbPrintPreview.ToolTipText = "Print Preview"
        '
        'tbbMainSep2
        '
        Me.tbbMainSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbNewDiagram
        '
        Me.tbbNewDiagram.ImageIndex = 5
        Me.tbbNewDiagram.ToolTipText = "New Diagram"
        '
        'tbbNewImage
        '
        Me.tbbNewImage.ImageIndex = 6
        Me.tbbNewImage.ToolTipText = "New Image"
        '
        'tbbNewReport
        '
        Me.tbbNewReport.ImageIndex = 7
        Me.tbbNewReport.ToolTipText = "New Report"
        '
        'imlToolbar
        '
        Me.imlToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlToolbar.ImageSize = New System.Drawing.Size(24, 24)
        Me.imlToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'stbMain
        '
        Me.stbMain.Location = New System.Drawing.Point(0, 633)
        Me.stbMain.Name = "stbMain"
        Me.stbMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stpMessage, Me.stpPlugIn, Me.stpFileID, Me.stpFileState, Me.stpModified})
        Me.stbMain.ShowPanels = True
        Me.stbMain.Size = New System.Drawing.Size(848, 24)
        Me.stbMain.TabIndex = 1
        '
        'stpMessage
        '
        Me.stpMessage.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.stpMessage.ToolTipText = "Message"
        Me.stpMessage.Width = 572
        '
        'stpPlugIn
        '
        Me.stpPlugIn.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.stpPlugIn.ToolTipText = "Current Plug-In"
        Me.stpPlugIn.Width = 10
        '
        'stpFileID
        '
        Me.stpFileID.ToolTipText = "File ID"
        '
        'stpFileState
        '
        Me.stpFileState.ToolTipText = "File State"
        Me.stpFileState.Width = 75
        '
        'stpModified
        '
        Me.stpModified.ToolTipText = "Modified"
        Me.stpModified.Width = 75
        '
        'cdlAddImage
        '
        Me.cdlAddImage.Filter = "Image Files (.jpg, .gif, .bmp)|*.jpg;*.gif;*.bmp"
        Me.cdlAddImage.Title = "Add Image"
        '
        'panFileToolBox
        '
        Me.panFileToolBox.Controls.Add(Me.tacMedia)
        Me.panFileToolBox.Controls.Add(Me.panFileToolBoxTitleBar)
        Me.panFileToolBox.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFileToolBox.Location = New System.Drawing.Point(0, 457)
        Me.panFileToolBox.Name = "panFileToolBox"
        Me.panFileToolBox.Size = New System.Drawing.Size(848, 176)
        Me.panFileToolBox.TabIndex = 3
        '
        'tacMedia
        '
        Me.tacMedia.Controls.Add(Me.tabDiagrams)
        Me.tacMedia.Controls.Add(Me.tabImages)
        Me.tacMedia.Controls.Add(Me.tabReports)
        Me.tacMedia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tacMedia.ItemSize = New System.Drawing.Size(56, 18)
        Me.tacMedia.Location = New System.Drawing.Point(0, 22)
        Me.tacMedia.Multiline = True
        Me.tacMedia.Name = "tacMedia"
        Me.tacMedia.SelectedIndex = 0
        Me.tacMedia.Size = New System.Drawing.Size(848, 154)
        Me.tacMedia.TabIndex = 7
        '
        'tabDiagrams
        '
        Me.tabDiagrams.Controls.Add(Me.lsvDiagrams)
        Me.tabDiagrams.Location = New System.Drawing.Point(4, 22)
        Me.tabDiagrams.Name = "tabDiagrams"
        Me.tabDiagrams.Size = New System.Drawing.Size(840, 128)
        Me.tabDiagrams.TabIndex = 0
        Me.tabDiagrams.Text = "Diagrams"
        '
        'lsvDiagrams
        '
        Me.lsvDiagrams.CheckBoxes = True
        Me.lsvDiagrams.ContextMenu = Me.cmuDiagrams
        Me.lsvDiagrams.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvDiagrams.LabelEdit = True
        Me.lsvDiagrams.LargeImageList = Me.imlDiagrams
        Me.lsvDiagrams.Location = New System.Drawing.Point(0, 0)
        Me.lsvDiagrams.MultiSelect = False
        Me.lsvDiagrams.Name = "lsvDiagrams"
        Me.lsvDiagrams.Size = New System.Drawing.Size(840, 128)
        Me.lsvDiagrams.TabIndex = 0
        '
        'cmuDiagrams
        '
        Me.cmuDiagrams.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmiAddDiagram})
        '
        'cmiAddDiagram
        '
        Me.cmiAddDiagram.Index = 0
        Me.cmiAddDiagram.Text = "Add &Diagram..."
        '
        'imlDiagrams
        '
        Me.imlDiagrams.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlDiagrams.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlDiagrams.TransparentColor = System.Drawing.Color.Transparent
        '
        'tabImages
        '
        Me.tabImages.Controls.Add(Me.lsvImages)
        Me.tabImages.Location = New System.Drawing.Point(4, 22)
        Me.tabImages.Name = "tabImages"
        Me.tabImages.Size = New System.Drawing.Size(840, 128)
        Me.tabImages.TabIndex = 1
        Me.tabImages.Text = "Images"
        Me.tabImages.Visible = False
        '
        'lsvImages
        '
        Me.lsvImages.CheckBoxes = True
        Me.lsvImages.ContextMenu = Me.cmuImages
        Me.lsvImages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvImages.LabelEdit = True
        Me.lsvImages.LargeImageList = Me.imlImages
        Me.lsvImages.Location = New System.Drawing.Point(0, 0)
        Me.lsvImages.MultiSelect = False
        Me.lsvImages.Name = "lsvImages"
        Me.lsvImages.Size = New System.Drawing.Size(840, 128)
        Me.lsvImages.TabIndex = 1
        '
        'cmuImages
        '
        Me.cmuImages.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmiAddImage})
        '
        'cmiAddImage
        '
        Me.cmiAddImage.Index = 0
        Me.cmiAddImage.Text = "Add Image..."
        '
        'imlImages
        '
        Me.imlImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlImages.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'tabReports
        '
        Me.tabReports.Controls.Add(Me.lsvReports)
        Me.tabReports.Location = New System.Drawing.Point(4, 22)
        Me.tabReports.Name = "tabReports"
        Me.tabReports.Size = New System.Drawing.Size(840, 128)
        Me.tabReports.TabIndex = 2
        Me.tabReports.Text = "Reports"
        Me.tabReports.Visible = False
        '
        'lsvReports
        '
        Me.lsvReports.CheckBoxes = True
        Me.lsvReports.ContextMenu = Me.cmuReports
        Me.lsvReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvReports.LabelEdit = True
        Me.lsvReports.LargeImageList = Me.imlReports
        Me.lsvReports.Location = New System.Drawing.Point(0, 0)
        Me.lsvReports.MultiSelect = False
        Me.lsvReports.Name = "lsvReports"
        Me.lsvReports.Size = New System.Drawing.Size(840, 128)
        Me.lsvReports.TabIndex = 1
        '
        'cmuReports
        '
        Me.cmuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmiAddReport})
        '
        'cmiAddReport
        '
        Me.cmiAddReport.Index = 0
        Me.cmiAddReport.Text = "Add Report..."
        '
        'imlReports
        '
        Me.imlReports.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlReports.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlReports.TransparentColor = System.Drawing.Color.Transparent
        '
        'panFileToolBoxTitleBar
        '
        Me.panFileToolBoxTitleBar.BackgroundImage = CType(resources.GetObject("panFileToolBoxTitleBar.BackgroundImage"), System.Drawing.Image)
        Me.panFileToolBoxTitleBar.Controls.Add(Me.tsbCloseToolbox)
        Me.panFileToolBoxTitleBar.Controls.Add(Me.picFileToolBoxNE)
        Me.panFileToolBoxTitleBar.Controls.Add(Me.picFileToolBoxNW)
        Me.panFileToolBoxTitleBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFileToolBoxTitleBar.Location = New System.Drawing.Point(0, 0)
        Me.panFileToolBoxTitleBar.Name = "panFileToolBoxTitleBar"
        Me.panFileToolBoxTitleBar.Size = New System.Drawing.Size(848, 22)
        Me.panFileToolBoxTitleBar.TabIndex = 0
        '
        'tsbCloseToolbox
        '
        Me.tsbCloseToolbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsbCloseToolbox.Location = New System.Drawing.Point(829, 6)
        Me.tsbCloseToolbox.Name = "tsbCloseToolbox"
        Me.tsbCloseToolbox.Size = New System.Drawing.Size(13, 13)
        Me.tsbCloseToolbox.TabIndex = 2
        '
        'picFileToolBoxNE
        '
        Me.picFileToolBoxNE.BackgroundImage = CType(resources.GetObject("picFileToolBoxNE.BackgroundImage"), System.Drawing.Image)
        Me.picFileToolBoxNE.Dock = System.Windows.Forms.DockStyle.Right
        Me.picFileToolBoxNE.Location = New System.Drawing.Point(813, 0)
        Me.picFileToolBoxNE.Name = "picFileToolBoxNE"
        Me.picFileToolBoxNE.Size = New System.Drawing.Size(35, 22)
        Me.picFileToolBoxNE.TabIndex = 1
        Me.picFileToolBoxNE.TabStop = False
        '
        'picFileToolBoxNW
        '
        Me.picFileToolBoxNW.BackgroundImage = CType(resources.GetObject("picFileToolBoxNW.BackgroundImage"), System.Drawing.Image)
        Me.picFileToolBoxNW.Dock = System.Windows.Forms.DockStyle.Left
        Me.picFileToolBoxNW.Location = New System.Drawing.Point(0, 0)
        Me.picFileToolBoxNW.Name = "picFileToolBoxNW"
        Me.picFileToolBoxNW.Size = New System.Drawing.Size(71, 22)
        Me.picFileToolBoxNW.TabIndex = 0
        Me.picFileToolBoxNW.TabStop = False
        '
        'splFileToolBox
        '
        Me.splFileToolBox.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splFileToolBox.Location = New System.Drawing.Point(0, 454)
        Me.splFileToolBox.Name = "splFileToolBox"
        Me.splFileToolBox.Size = New System.Drawing.Size(848, 3)
        Me.splFileToolBox.TabIndex = 4
        Me.splFileToolBox.TabStop = False
        '
        'cmuListView
        '
        Me.cmuListView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmiOpen, Me.cmiRename, Me.cmiDelete, Me.cmiListViewSep1, Me.cmiPresentation})
        '
        'cmiOpen
        '
        Me.cmiOpen.Index = 0
        Me.cmiOpen.MergeOrder = 110
        Me.cmiOpen.Text = "&Open"
        '
        'cmiRename
        '
        Me.cmiRename.Index = 1
        Me.cmiRename.MergeOrder = 110
        Me.cmiRename.Text = "&Rename"
        '
        'cmiDelete
        '
        Me.cmiDelete.Index = 2
        Me.cmiDelete.MergeOrder = 110
        Me.cmiDelete.Text = "&Delete"
        '
        'cmiListViewSep1
        '
        Me.cmiListViewSep1.Index = 3
        Me.cmiListViewSep1.MergeOrder = 111
        Me.cmiListViewSep1.Text = "-"
        '
        'cmiPresentation
        '
        Me.cmiPresentation.Index = 4
        Me.cmiPresentation.MergeOrder = 111
        Me.cmiPresentation.Text = "Add To Data&Player File"
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(848, 657)
        Me.Controls.Add(Me.splFileToolBox)
        Me.Controls.Add(Me.panFileToolBox)
        Me.Controls.Add(Me.stbMain)
        Me.Controls.Add(Me.tlbMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.mmuMain
        Me.Name = "MainForm"
        Me.Text = "DataFile"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.stpMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpPlugIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpFileID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpFileState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpModified, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFileToolBox.ResumeLayout(False)
        Me.tacMedia.ResumeLayout(False)
        Me.tabDiagrams.ResumeLayout(False)
        Me.tabImages.ResumeLayout(False)
        Me.tabReports.ResumeLayout(False)
        Me.panFileToolBoxTitleBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
