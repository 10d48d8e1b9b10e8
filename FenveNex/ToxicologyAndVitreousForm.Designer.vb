Partial Class ToxicologyAndVitreousForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Required by the Windows Form Designer
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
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
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents mmuReportForm As System.Windows.Forms.MainMenu
    Friend WithEvents mmiCut As System.Windows.Forms.MenuItem
    Friend WithEvents mmiCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mmiDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mmiViewSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mmiNotes As System.Windows.Forms.MenuItem
    Friend WithEvents panNotes As System.Windows.Forms.Panel
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents panNotesTitle As System.Windows.Forms.Panel
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents picNortheast As System.Windows.Forms.PictureBox
    Friend WithEvents tsbCloseNotes As PictureBoxes.ThreeStateButton
    Friend WithEvents splNotes As System.Windows.Forms.Splitter
    Friend WithEvents cmuReport As System.Windows.Forms.ContextMenu
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Required method for Designer support.
    ''' Do not change the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ToxicologyAndVitreousForm))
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.panNotes.SuspendLayout()
        Me.panNotesTitle.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(256, 32)
        Me.lblTitle.TabIndex = 20
        Me.lblTitle.Text = "Toxicology and Vitreous"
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
        Me.mmiDelete.Shortcut = System.Windows.Forms.Shortcut.Del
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
        Me.panNotes.Location = New System.Drawing.Point(0, 281)
        Me.panNotes.Name = "panNotes"
        Me.panNotes.Size = New System.Drawing.Size(328, 104)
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
        Me.txtNotes.Size = New System.Drawing.Size(328, 80)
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
        Me.panNotesTitle.Size = New System.Drawing.Size(328, 24)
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
        Me.tsbCloseNotes.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.tsbCloseNotes.Location = New System.Drawing.Point(309, 6)
        Me.tsbCloseNotes.Name = "tsbCloseNotes"
        Me.tsbCloseNotes.Size = New System.Drawing.Size(13, 13)
        Me.tsbCloseNotes.TabIndex = 1
        '
        'picNortheast
        '
        Me.picNortheast.Dock = System.Windows.Forms.DockStyle.Right
        Me.picNortheast.Image = CType(resources.GetObject("picNortheast.Image"), System.Drawing.Image)
        Me.picNortheast.Location = New System.Drawing.Point(293, 0)
        Me.picNortheast.Name = "picNortheast"
        Me.picNortheast.Size = New System.Drawing.Size(35, 22)
        Me.picNortheast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNortheast.TabIndex = 3
        Me.picNortheast.TabStop = False
        '
        'splNotes
        '
        Me.splNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splNotes.Location = New System.Drawing.Point(0, 278)
        Me.splNotes.Name = "splNotes"
        Me.splNotes.Size = New System.Drawing.Size(328, 3)
        Me.splNotes.TabIndex = 40
        Me.splNotes.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Urine"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Liver"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Blood"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Blood Alcohol"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Urine Alcohol"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Glucose"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "BUN"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Na"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "K"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 152)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Toxicology"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.TextBox12)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 208)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(312, 168)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vitreous"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(104, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1.TabIndex = 51
        Me.TextBox1.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(208, 24)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2.TabIndex = 52
        Me.TextBox2.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(104, 48)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3.TabIndex = 53
        Me.TextBox3.Text = ""
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(208, 48)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4.TabIndex = 54
        Me.TextBox4.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(208, 72)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(96, 20)
        Me.TextBox5.TabIndex = 55
        Me.TextBox5.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(104, 72)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(96, 20)
        Me.TextBox6.TabIndex = 56
        Me.TextBox6.Text = ""
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(104, 96)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(200, 20)
        Me.TextBox7.TabIndex = 57
        Me.TextBox7.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(104, 120)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(200, 20)
        Me.TextBox8.TabIndex = 58
        Me.TextBox8.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Cl"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(104, 40)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(200, 20)
        Me.TextBox10.TabIndex = 53
        Me.TextBox10.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(104, 64)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(200, 20)
        Me.TextBox11.TabIndex = 54
        Me.TextBox11.Text = ""
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(104, 88)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(200, 20)
        Me.TextBox12.TabIndex = 55
        Me.TextBox12.Text = ""
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(104, 112)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(200, 20)
        Me.TextBox13.TabIndex = 56
        Me.TextBox13.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(104, 136)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(200, 20)
        Me.TextBox14.TabIndex = 58
        Me.TextBox14.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "CO2"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(104, 16)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(200, 20)
        Me.TextBox9.TabIndex = 52
        Me.TextBox9.Text = ""
        '
        'ToxicologyAndVitreousForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(328, 385)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.splNotes)
        Me.Controls.Add(Me.panNotes)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mmuReportForm
        Me.Name = "ToxicologyAndVitreousForm"
        Me.Text = "Report - TOXICOLOGY AND VITREOUS"
        Me.panNotes.ResumeLayout(False)
        Me.panNotesTitle.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
