Partial Class InternalExamForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region "Components"
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(InternalExamForm))
        Me.lblTitle = New System.Windows.Forms.Label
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.panNotes.SuspendLayout()
        Me.panNotesTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(256, 32)
        Me.lblTitle.TabIndex = 20
        Me.lblTitle.Text = "Internal Exam"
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
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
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
        Me.picNortheast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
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
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Coming soon."
        '
        'InternalExamForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(536, 534)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.splNotes)
        Me.Controls.Add(Me.panNotes)
        Me.Controls.Add(Me.lblTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mmuReportForm
        Me.Name = "InternalExamForm"
        Me.Text = "Report - INTERNAL EXAM"
        Me.panNotes.ResumeLayout(False)
        Me.panNotesTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
