<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BodyMeasurementsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblHeelToKneeLetters As System.Windows.Forms.Label
    Friend WithEvents lblHeelToCrotchLetters As System.Windows.Forms.Label
    Friend WithEvents lblHeelToNavelLetters As System.Windows.Forms.Label
    Friend WithEvents lblHeelToClavicleLetters As System.Windows.Forms.Label
    Friend WithEvents lblHeelToTopOfHeadLetters As System.Windows.Forms.Label
    Friend WithEvents lblFingertipsToElbowLetters As System.Windows.Forms.Label
    Friend WithEvents lblFingertipsToArmpitCenterLetters As System.Windows.Forms.Label
    Friend WithEvents lblNavelToClavicleLetters As System.Windows.Forms.Label
    Friend WithEvents lblUpperBodyWidthLetters As System.Windows.Forms.Label
    Friend WithEvents lblLowerBodyWidthLetters As System.Windows.Forms.Label
    Friend WithEvents lblHeelToKneeDescription As System.Windows.Forms.Label
    Friend WithEvents lblHeelToCrotchDescription As System.Windows.Forms.Label
    Friend WithEvents lblHeelToNavelDescription As System.Windows.Forms.Label
    Friend WithEvents lblHeelToClavicleDescription As System.Windows.Forms.Label
    Friend WithEvents lblHeelToTopOfHeadDescription As System.Windows.Forms.Label
    Friend WithEvents lblFingertipsToElbowDescription As System.Windows.Forms.Label
    Friend WithEvents lblFingertipsToArmpitCenterDescription As System.Windows.Forms.Label
    Friend WithEvents lblNavelToClavicleDescription As System.Windows.Forms.Label
    Friend WithEvents lblUpperBodyWidthDescription As System.Windows.Forms.Label
    Friend WithEvents lblLowerBodyWidthDescription As System.Windows.Forms.Label
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblNotesLabel As System.Windows.Forms.Label
    Friend WithEvents txtHeelToKnee As System.Windows.Forms.TextBox
    Friend WithEvents txtHeelToCrotch As System.Windows.Forms.TextBox
    Friend WithEvents txtHeelToNavel As System.Windows.Forms.TextBox
    Friend WithEvents txtHeelToClavicle As System.Windows.Forms.TextBox
    Friend WithEvents txtHeelToTopOfHead As System.Windows.Forms.TextBox
    Friend WithEvents txtNavelToClavicle As System.Windows.Forms.TextBox
    Friend WithEvents txtUpperBodyWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtLowerBodyWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblNotesSymbols As System.Windows.Forms.Label
    Friend WithEvents txtFingertipsToArmpitCenter As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents picDiagram As System.Windows.Forms.PictureBox
    Friend WithEvents txtFingertipsToElbow As System.Windows.Forms.TextBox
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mmiExport As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mmiCut As System.Windows.Forms.MenuItem
    Friend WithEvents mmiCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mmiDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mmiViewSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiNotes As System.Windows.Forms.MenuItem
    Friend WithEvents panNotes As System.Windows.Forms.Panel
    Friend WithEvents panNotesTitle As System.Windows.Forms.Panel
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents splNotes As System.Windows.Forms.Splitter
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents picNortheast As System.Windows.Forms.PictureBox
    Friend WithEvents tsbCloseNotes As PictureBoxes.ThreeStateButton
    Friend WithEvents mmuReportForm As System.Windows.Forms.MainMenu
    Friend WithEvents cmuReport As System.Windows.Forms.ContextMenu


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BodyMeasurementsForm))
        Me.lblHeelToKneeLetters = New System.Windows.Forms.Label
        Me.lblHeelToCrotchLetters = New System.Windows.Forms.Label
        Me.lblHeelToNavelLetters = New System.Windows.Forms.Label
        Me.lblHeelToClavicleLetters = New System.Windows.Forms.Label
        Me.lblHeelToTopOfHeadLetters = New System.Windows.Forms.Label
        Me.lblFingertipsToElbowLetters = New System.Windows.Forms.Label
        Me.lblFingertipsToArmpitCenterLetters = New System.Windows.Forms.Label
        Me.lblNavelToClavicleLetters = New System.Windows.Forms.Label
        Me.lblUpperBodyWidthLetters = New System.Windows.Forms.Label
        Me.lblLowerBodyWidthLetters = New System.Windows.Forms.Label
        Me.lblHeelToKneeDescription = New System.Windows.Forms.Label
        Me.lblHeelToCrotchDescription = New System.Windows.Forms.Label
        Me.lblHeelToNavelDescription = New System.Windows.Forms.Label
        Me.lblHeelToClavicleDescription = New System.Windows.Forms.Label
        Me.lblHeelToTopOfHeadDescription = New System.Windows.Forms.Label
        Me.lblFingertipsToElbowDescription = New System.Windows.Forms.Label
        Me.lblFingertipsToArmpitCenterDescription = New System.Windows.Forms.Label
        Me.lblNavelToClavicleDescription = New System.Windows.Forms.Label
        Me.lblUpperBodyWidthDescription = New System.Windows.Forms.Label
        Me.lblLowerBodyWidthDescription = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.lblNotesLabel = New System.Windows.Forms.Label
        Me.txtHeelToKnee = New System.Windows.Forms.TextBox
        Me.txtHeelToCrotch = New System.Windows.Forms.TextBox
        Me.txtHeelToNavel = New System.Windows.Forms.TextBox
        Me.txtHeelToClavicle = New System.Windows.Forms.TextBox
        Me.txtHeelToTopOfHead = New System.Windows.Forms.TextBox
        Me.txtFingertipsToElbow = New System.Windows.Forms.TextBox
        Me.txtNavelToClavicle = New System.Windows.Forms.TextBox
        Me.txtUpperBodyWidth = New System.Windows.Forms.TextBox
        Me.txtLowerBodyWidth = New System.Windows.Forms.TextBox
        Me.lblNotesSymbols = New System.Windows.Forms.Label
        Me.txtFingertipsToArmpitCenter = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.picDiagram = New System.Windows.Forms.PictureBox
        Me.mmuReportForm = New System.Windows.Forms.MainMenu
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
        Me.mmiNotes = New System.Windows.Forms.MenuItem
        Me.panNotes = New System.Windows.Forms.Panel
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.panNotesTitle = New System.Windows.Forms.Panel
        Me.picTitle = New System.Windows.Forms.PictureBox
        Me.tsbCloseNotes = New PictureBoxes.ThreeStateButton
        Me.picNortheast = New System.Windows.Forms.PictureBox
        Me.splNotes = New System.Windows.Forms.Splitter
        Me.cmuReport = New System.Windows.Forms.ContextMenu
        Me.panNotes.SuspendLayout()
        Me.panNotesTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeelToKneeLetters
        '
        Me.lblHeelToKneeLetters.Location = New System.Drawing.Point(8, 80)
        Me.lblHeelToKneeLetters.Name = "lblHeelToKneeLetters"
        Me.lblHeelToKneeLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblHeelToKneeLetters.TabIndex = 0
        Me.lblHeelToKneeLetters.Text = "A-B"
        '
        'lblHeelToCrotchLetters
        '
        Me.lblHeelToCrotchLetters.Location = New System.Drawing.Point(8, 104)
        Me.lblHeelToCrotchLetters.Name = "lblHeelToCrotchLetters"
        Me.lblHeelToCrotchLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblHeelToCrotchLetters.TabIndex = 1
        Me.lblHeelToCrotchLetters.Text = "A-C"
        '
        'lblHeelToNavelLetters
        '
        Me.lblHeelToNavelLetters.Location = New System.Drawing.Point(8, 128)
        Me.lblHeelToNavelLetters.Name = "lblHeelToNavelLetters"
        Me.lblHeelToNavelLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblHeelToNavelLetters.TabIndex = 2
        Me.lblHeelToNavelLetters.Text = "A-D"
        '
        'lblHeelToClavicleLetters
        '
        Me.lblHeelToClavicleLetters.Location = New System.Drawing.Point(8, 152)
        Me.lblHeelToClavicleLetters.Name = "lblHeelToClavicleLetters"
        Me.lblHeelToClavicleLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblHeelToClavicleLetters.TabIndex = 3
        Me.lblHeelToClavicleLetters.Text = "A-E"
        '
        'lblHeelToTopOfHeadLetters
        '
        Me.lblHeelToTopOfHeadLetters.Location = New System.Drawing.Point(8, 176)
        Me.lblHeelToTopOfHeadLetters.Name = "lblHeelToTopOfHeadLetters"
        Me.lblHeelToTopOfHeadLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblHeelToTopOfHeadLetters.TabIndex = 4
        Me.lblHeelToTopOfHeadLetters.Text = "A-F"
        '
        'lblFingertipsToElbowLetters
        '
        Me.lblFingertipsToElbowLetters.Location = New System.Drawing.Point(8, 200)
        Me.lblFingertipsToElbowLetters.Name = "lblFingertipsToElbowLetters"
        Me.lblFingertipsToElbowLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblFingertipsToElbowLetters.TabIndex = 5
        Me.lblFingertipsToElbowLetters.Text = "G-H"
        '
        'lblFingertipsToArmpitCenterLetters
        '
        Me.lblFingertipsToArmpitCenterLetters.Location = New System.Drawing.Point(8, 224)
        Me.lblFingertipsToArmpitCenterLetters.Name = "lblFingertipsToArmpitCenterLetters"
        Me.lblFingertipsToArmpitCenterLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblFingertipsToArmpitCenterLetters.TabIndex = 6
        Me.lblFingertipsToArmpitCenterLetters.Text = "G-I"
        '
        'lblNavelToClavicleLetters
        '
        Me.lblNavelToClavicleLetters.Location = New System.Drawing.Point(8, 248)
        Me.lblNavelToClavicleLetters.Name = "lblNavelToClavicleLetters"
        Me.lblNavelToClavicleLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblNavelToClavicleLetters.TabIndex = 7
        Me.lblNavelToClavicleLetters.Text = "D-E"
        '
        'lblUpperBodyWidthLetters
        '
        Me.lblUpperBodyWidthLetters.Location = New System.Drawing.Point(8, 272)
        Me.lblUpperBodyWidthLetters.Name = "lblUpperBodyWidthLetters"
        Me.lblUpperBodyWidthLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblUpperBodyWidthLetters.TabIndex = 8
        Me.lblUpperBodyWidthLetters.Text = "J-K"
        '
        'lblLowerBodyWidthLetters
        '
        Me.lblLowerBodyWidthLetters.Location = New System.Drawing.Point(8, 296)
        Me.lblLowerBodyWidthLetters.Name = "lblLowerBodyWidthLetters"
        Me.lblLowerBodyWidthLetters.Size = New System.Drawing.Size(40, 24)
        Me.lblLowerBodyWidthLetters.TabIndex = 9
        Me.lblLowerBodyWidthLetters.Text = "L-M"
        '
        'lblHeelToKneeDescription
        '
        Me.lblHeelToKneeDescription.Location = New System.Drawing.Point(120, 80)
        Me.lblHeelToKneeDescription.Name = "lblHeelToKneeDescription"
        Me.lblHeelToKneeDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblHeelToKneeDescription.TabIndex = 10
        Me.lblHeelToKneeDescription.Text = "heel to knee (rear crease)"
        '
        'lblHeelToCrotchDescription
        '
        Me.lblHeelToCrotchDescription.Location = New System.Drawing.Point(120, 104)
        Me.lblHeelToCrotchDescription.Name = "lblHeelToCrotchDescription"
        Me.lblHeelToCrotchDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblHeelToCrotchDescription.TabIndex = 11
        Me.lblHeelToCrotchDescription.Text = "heel to crotch"
        '
        'lblHeelToNavelDescription
        '
        Me.lblHeelToNavelDescription.Location = New System.Drawing.Point(120, 128)
        Me.lblHeelToNavelDescription.Name = "lblHeelToNavelDescription"
        Me.lblHeelToNavelDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblHeelToNavelDescription.TabIndex = 12
        Me.lblHeelToNavelDescription.Text = "heel to navel"
        '
        'lblHeelToClavicleDescription
        '
        Me.lblHeelToClavicleDescription.Location = New System.Drawing.Point(120, 152)
        Me.lblHeelToClavicleDescription.Name = "lblHeelToClavicleDescription"
        Me.lblHeelToClavicleDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblHeelToClavicleDescription.TabIndex = 13
        Me.lblHeelToClavicleDescription.Text = "heel to clavicle"
        '
        'lblHeelToTopOfHeadDescription
        '
        Me.lblHeelToTopOfHeadDescription.Location = New System.Drawing.Point(120, 176)
        Me.lblHeelToTopOfHeadDescription.Name = "lblHeelToTopOfHeadDescription"
        Me.lblHeelToTopOfHeadDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblHeelToTopOfHeadDescription.TabIndex = 14
        Me.lblHeelToTopOfHeadDescription.Text = "heel to top of head*"
        '
        'lblFingertipsToElbowDescription
        '
        Me.lblFingertipsToElbowDescription.Location = New System.Drawing.Point(120, 200)
        Me.lblFingertipsToElbowDescription.Name = "lblFingertipsToElbowDescription"
        Me.lblFingertipsToElbowDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblFingertipsToElbowDescription.TabIndex = 15
        Me.lblFingertipsToElbowDescription.Text = "fingertips to elbow"
        '
        'lblFingertipsToArmpitCenterDescription
        '
        Me.lblFingertipsToArmpitCenterDescription.Location = New System.Drawing.Point(120, 224)
        Me.lblFingertipsToArmpitCenterDescription.Name = "lblFingertipsToArmpitCenterDescription"
        Me.lblFingertipsToArmpitCenterDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblFingertipsToArmpitCenterDescription.TabIndex = 16
        Me.lblFingertipsToArmpitCenterDescription.Text = "fingertips to armpit center"
        '
        'lblNavelToClavicleDescription
        '
        Me.lblNavelToClavicleDescription.Location = New System.Drawing.Point(120, 248)
        Me.lblNavelToClavicleDescription.Name = "lblNavelToClavicleDescription"
        Me.lblNavelToClavicleDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblNavelToClavicleDescription.TabIndex = 17
        Me.lblNavelToClavicleDescription.Text = "navel to clavicle"
        '
        'lblUpperBodyWidthDescription
        '
        Me.lblUpperBodyWidthDescription.Location = New System.Drawing.Point(120, 272)
        Me.lblUpperBodyWidthDescription.Name = "lblUpperBodyWidthDescription"
        Me.lblUpperBodyWidthDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblUpperBodyWidthDescription.TabIndex = 18
        Me.lblUpperBodyWidthDescription.Text = "upper body width"
        '
        'lblLowerBodyWidthDescription
        '
        Me.lblLowerBodyWidthDescription.Location = New System.Drawing.Point(120, 296)
        Me.lblLowerBodyWidthDescription.Name = "lblLowerBodyWidthDescription"
        Me.lblLowerBodyWidthDescription.Size = New System.Drawing.Size(144, 24)
        Me.lblLowerBodyWidthDescription.TabIndex = 19
        Me.lblLowerBodyWidthDescription.Text = "lower body width"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(256, 32)
        Me.lblTitle.TabIndex = 20
        Me.lblTitle.Text = "Body Measurements"
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(8, 48)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(256, 24)
        Me.lblInstructions.TabIndex = 21
        Me.lblInstructions.Text = "To the nearest 1/2 inch, preferably"
        '
        'lblNotesLabel
        '
        Me.lblNotesLabel.Location = New System.Drawing.Point(8, 328)
        Me.lblNotesLabel.Name = "lblNotesLabel"
        Me.lblNotesLabel.Size = New System.Drawing.Size(256, 16)
        Me.lblNotesLabel.TabIndex = 22
        Me.lblNotesLabel.Text = "NOTES:"
        '
        'txtHeelToKnee
        '
        Me.txtHeelToKnee.Location = New System.Drawing.Point(48, 80)
        Me.txtHeelToKnee.Name = "txtHeelToKnee"
        Me.txtHeelToKnee.Size = New System.Drawing.Size(64, 20)
        Me.txtHeelToKnee.TabIndex = 0
        Me.txtHeelToKnee.Text = ""
        '
        'txtHeelToCrotch
        '
        Me.txtHeelToCrotch.Location = New System.Drawing.Point(48, 104)
        Me.txtHeelToCrotch.Name = "txtHeelToCrotch"
        Me.txtHeelToCrotch.Size = New System.Drawing.Size(64, 20)
        Me.txtHeelToCrotch.TabIndex = 1
        Me.txtHeelToCrotch.Text = ""
        '
        'txtHeelToNavel
        '
        Me.txtHeelToNavel.Location = New System.Drawing.Point(48, 128)
        Me.txtHeelToNavel.Name = "txtHeelToNavel"
        Me.txtHeelToNavel.Size = New System.Drawing.Size(64, 20)
        Me.txtHeelToNavel.TabIndex = 2
        Me.txtHeelToNavel.Text = ""
        '
        'txtHeelToClavicle
        '
        Me.txtHeelToClavicle.Location = New System.Drawing.Point(48, 152)
        Me.txtHeelToClavicle.Name = "txtHeelToClavicle"
        Me.txtHeelToClavicle.Size = New System.Drawing.Size(64, 20)
        Me.txtHeelToClavicle.TabIndex = 3
        Me.txtHeelToClavicle.Text = ""
        '
        'txtHeelToTopOfHead
        '
        Me.txtHeelToTopOfHead.Location = New System.Drawing.Point(48, 176)
        Me.txtHeelToTopOfHead.Name = "txtHeelToTopOfHead"
        Me.txtHeelToTopOfHead.Size = New System.Drawing.Size(64, 20)
        Me.txtHeelToTopOfHead.TabIndex = 4
        Me.txtHeelToTopOfHead.Text = ""
        '
        'txtFingertipsToElbow
        '
        Me.txtFingertipsToElbow.Location = New System.Drawing.Point(48, 200)
        Me.txtFingertipsToElbow.Name = "txtFingertipsToElbow"
        Me.txtFingertipsToElbow.Size = New System.Drawing.Size(64, 20)
        Me.txtFingertipsToElbow.TabIndex = 5
        Me.txtFingertipsToElbow.Text = ""
        '
        'txtNavelToClavicle
        '
        Me.txtNavelToClavicle.Location = New System.Drawing.Point(48, 248)
        Me.txtNavelToClavicle.Name = "txtNavelToClavicle"
        Me.txtNavelToClavicle.Size = New System.Drawing.Size(64, 20)
        Me.txtNavelToClavicle.TabIndex = 7
        Me.txtNavelToClavicle.Text = ""
        '
        'txtUpperBodyWidth
        '
        Me.txtUpperBodyWidth.Location = New System.Drawing.Point(48, 272)
        Me.txtUpperBodyWidth.Name = "txtUpperBodyWidth"
        Me.txtUpperBodyWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtUpperBodyWidth.TabIndex = 8
        Me.txtUpperBodyWidth.Text = ""
        '
        'txtLowerBodyWidth
        '
        Me.txtLowerBodyWidth.Location = New System.Drawing.Point(48, 296)
        Me.txtLowerBodyWidth.Name = "txtLowerBodyWidth"
        Me.txtLowerBodyWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtLowerBodyWidth.TabIndex = 9
        Me.txtLowerBodyWidth.Text = ""
        '
        'lblNotesSymbols
        '
        Me.lblNotesSymbols.Location = New System.Drawing.Point(8, 352)
        Me.lblNotesSymbols.Name = "lblNotesSymbols"
        Me.lblNotesSymbols.Size = New System.Drawing.Size(16, 56)
        Me.lblNotesSymbols.TabIndex = 35
        Me.lblNotesSymbols.Text = "*"
        '
        'txtFingertipsToArmpitCenter
        '
        Me.txtFingertipsToArmpitCenter.Location = New System.Drawing.Point(48, 224)
        Me.txtFingertipsToArmpitCenter.Name = "txtFingertipsToArmpitCenter"
        Me.txtFingertipsToArmpitCenter.Size = New System.Drawing.Size(64, 20)
        Me.txtFingertipsToArmpitCenter.TabIndex = 6
        Me.txtFingertipsToArmpitCenter.Text = ""
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(24, 352)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(240, 56)
        Me.lblNotes.TabIndex = 34
        Me.lblNotes.Text = "Foot positioned perpendicular to body plane (as if standing). Measurement will be" & _
            " slightly greater than standing height."
        '
        'picDiagram
        '
        Me.picDiagram.Image = CType(resources.GetObject("picDiagram.Image"), System.Drawing.Image)
        Me.picDiagram.Location = New System.Drawing.Point(272, 8)
        Me.picDiagram.Name = "picDiagram"
        Me.picDiagram.Size = New System.Drawing.Size(253, 517)
        Me.picDiagram.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDiagram.TabIndex = 36
        Me.picDiagram.TabStop = False
        '
        'mmuReportForm
        '
        Me.mmuReportForm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView})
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
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmiViewSep1, Me.mmiNotes})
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
        'mmiNotes
        '
        Me.mmiNotes.Checked = True
        Me.mmiNotes.Index = 1
        Me.mmiNotes.MergeOrder = 21
        Me.mmiNotes.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftN
        Me.mmiNotes.Text = "&Notes"
        '
        'panNotes
        '
        Me.panNotes.Controls.Add(Me.txtNotes)
        Me.panNotes.Controls.Add(Me.panNotesTitle)
        Me.panNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panNotes.Location = New System.Drawing.Point(0, 430)
        Me.panNotes.Name = "panNotes"
        Me.panNotes.Size = New System.Drawing.Size(536, 104)
        Me.panNotes.TabIndex = 39
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(0, 24)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(536, 80)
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
        Me.panNotesTitle.Size = New System.Drawing.Size(536, 24)
        Me.panNotesTitle.TabIndex = 0
        '
        'picTitle
        '
        Me.picTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.picTitle.Image = CType(resources.GetObject("picTitle.Image"), System.Drawing.Image)
        Me.picTitle.Location = New System.Drawing.Point(0, 0)
        Me.picTitle.Name = "picTitle"
        Me.picTitle.Size = New System.Drawing.Size(35, 22)
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTitle.TabIndex = 2
        Me.picTitle.TabStop = False
        '
        'tsbCloseNotes
        '
        Me.tsbCloseNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsbCloseNotes.Location = New System.Drawing.Point(517, 6)
        Me.tsbCloseNotes.Name = "tsbCloseNotes"
        Me.tsbCloseNotes.Size = New System.Drawing.Size(13, 13)
        Me.tsbCloseNotes.TabIndex = 1
        '
        'picNortheast
        '
        Me.picNortheast.Dock = System.Windows.Forms.DockStyle.Right
        Me.picNortheast.Image = CType(resources.GetObject("picNortheast.Image"), System.Drawing.Image)
        Me.picNortheast.Location = New System.Drawing.Point(501, 0)
        Me.picNortheast.Name = "picNortheast"
        Me.picNortheast.Size = New System.Drawing.Size(35, 22)
        Me.picNortheast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNortheast.TabIndex = 3
        Me.picNortheast.TabStop = False
        '
        'splNotes
        '
        Me.splNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splNotes.Location = New System.Drawing.Point(0, 427)
        Me.splNotes.Name = "splNotes"
        Me.splNotes.Size = New System.Drawing.Size(536, 3)
        Me.splNotes.TabIndex = 40
        Me.splNotes.TabStop = False
        '
        'BodyMeasurementsForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(536, 534)
        Me.Controls.Add(Me.splNotes)
        Me.Controls.Add(Me.panNotes)
        Me.Controls.Add(Me.txtLowerBodyWidth)
        Me.Controls.Add(Me.txtUpperBodyWidth)
        Me.Controls.Add(Me.txtNavelToClavicle)
        Me.Controls.Add(Me.txtFingertipsToArmpitCenter)
        Me.Controls.Add(Me.txtFingertipsToElbow)
        Me.Controls.Add(Me.txtHeelToTopOfHead)
        Me.Controls.Add(Me.txtHeelToClavicle)
        Me.Controls.Add(Me.txtHeelToNavel)
        Me.Controls.Add(Me.txtHeelToCrotch)
        Me.Controls.Add(Me.txtHeelToKnee)
        Me.Controls.Add(Me.picDiagram)
        Me.Controls.Add(Me.lblNotesSymbols)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.lblNotesLabel)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblLowerBodyWidthDescription)
        Me.Controls.Add(Me.lblUpperBodyWidthDescription)
        Me.Controls.Add(Me.lblNavelToClavicleDescription)
        Me.Controls.Add(Me.lblFingertipsToArmpitCenterDescription)
        Me.Controls.Add(Me.lblFingertipsToElbowDescription)
        Me.Controls.Add(Me.lblHeelToTopOfHeadDescription)
        Me.Controls.Add(Me.lblHeelToClavicleDescription)
        Me.Controls.Add(Me.lblHeelToNavelDescription)
        Me.Controls.Add(Me.lblHeelToCrotchDescription)
        Me.Controls.Add(Me.lblHeelToKneeDescription)
        Me.Controls.Add(Me.lblLowerBodyWidthLetters)
        Me.Controls.Add(Me.lblUpperBodyWidthLetters)
        Me.Controls.Add(Me.lblNavelToClavicleLetters)
        Me.Controls.Add(Me.lblFingertipsToArmpitCenterLetters)
        Me.Controls.Add(Me.lblFingertipsToElbowLetters)
        Me.Controls.Add(Me.lblHeelToTopOfHeadLetters)
        Me.Controls.Add(Me.lblHeelToClavicleLetters)
        Me.Controls.Add(Me.lblHeelToNavelLetters)
        Me.Controls.Add(Me.lblHeelToCrotchLetters)
        Me.Controls.Add(Me.lblHeelToKneeLetters)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mmuReportForm
        Me.Name = "BodyMeasurementsForm"
        Me.Text = "Report - BODY MEASUREMENTS"
        Me.panNotes.ResumeLayout(False)
        Me.panNotesTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
