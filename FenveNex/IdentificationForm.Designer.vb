Partial Class IdentificationForm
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
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents lblNotesLabel As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents lblNotesSymbols As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents mmiViewSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents mmiNotes As System.Windows.Forms.MenuItem
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents panNotes As System.Windows.Forms.Panel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents panNotesTitle As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents splNotes As System.Windows.Forms.Splitter
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents DateTimePicker7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents picNortheast As System.Windows.Forms.PictureBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents tsbCloseNotes As PictureBoxes.ThreeStateButton
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents mmuReportForm As System.Windows.Forms.MainMenu
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents cmuReport As System.Windows.Forms.ContextMenu
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DateTimePicker8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker10 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents dtpPhysicalFeaturesDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPhysicalFeaturesDeformitiesAbnormalities As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesEyeColor As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesHairStyleLength As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesFacialHair As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesHairColorTexture As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesTattosPiercings As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesScars As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesDescription As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysicalFeaturesPerformedBy As System.Windows.Forms.TextBox
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents Label401 As System.Windows.Forms.Label
    Friend WithEvents Label400 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents txtRaceOfDeceased As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents mmiExport As System.Windows.Forms.MenuItem
    Friend WithEvents txtSexOfDeceased As System.Windows.Forms.TextBox
    Friend WithEvents txtAgeOfDeceased As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtPhysicalFeaturesHeight As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtPhysicalFeaturesWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tabPreviousIdentification As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tabSpecial As System.Windows.Forms.TabPage
    Friend WithEvents mmiPageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tabPersonalEffects As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tabSkeletalIdentification As System.Windows.Forms.TabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tabDentalIdentification As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tabFingerPrints As System.Windows.Forms.TabPage
    Friend WithEvents txtNameOfDeceased As System.Windows.Forms.TextBox
    Friend WithEvents tabPhysicalFeatures As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mmiPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents mmiCut As System.Windows.Forms.MenuItem
    Friend WithEvents mmiCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mmiPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mmiDelete As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(IdentificationForm))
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabPhysicalFeatures = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.dtpPhysicalFeaturesDate = New System.Windows.Forms.DateTimePicker
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtPhysicalFeaturesDeformitiesAbnormalities = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesEyeColor = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesHairStyleLength = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesFacialHair = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesHairColorTexture = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesWeight = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesHeight = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesTattosPiercings = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesScars = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesDescription = New System.Windows.Forms.TextBox
        Me.txtPhysicalFeaturesPerformedBy = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label401 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label400 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tabPersonalEffects = New System.Windows.Forms.TabPage
        Me.Label71 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.tabSpecial = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.DateTimePicker10 = New System.Windows.Forms.DateTimePicker
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.DateTimePicker9 = New System.Windows.Forms.DateTimePicker
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.tabFingerPrints = New System.Windows.Forms.TabPage
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.tabDentalIdentification = New System.Windows.Forms.TabPage
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.tabSkeletalIdentification = New System.Windows.Forms.TabPage
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.tabPreviousIdentification = New System.Windows.Forms.TabPage
        Me.DateTimePicker11 = New System.Windows.Forms.DateTimePicker
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtRaceOfDeceased = New System.Windows.Forms.TextBox
        Me.txtSexOfDeceased = New System.Windows.Forms.TextBox
        Me.txtAgeOfDeceased = New System.Windows.Forms.TextBox
        Me.txtNameOfDeceased = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNotesSymbols = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lblNotesLabel = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.cmuReport = New System.Windows.Forms.ContextMenu
        Me.panNotes.SuspendLayout()
        Me.panNotesTitle.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabPhysicalFeatures.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabPersonalEffects.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabSpecial.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tabFingerPrints.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabDentalIdentification.SuspendLayout()
        Me.tabSkeletalIdentification.SuspendLayout()
        Me.tabPreviousIdentification.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(256, 32)
        Me.lblTitle.TabIndex = 20
        Me.lblTitle.Text = "Identification"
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
        Me.panNotes.Location = New System.Drawing.Point(0, 433)
        Me.panNotes.Name = "panNotes"
        Me.panNotes.Size = New System.Drawing.Size(712, 104)
        Me.panNotes.TabIndex = 3
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(0, 24)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(712, 80)
        Me.txtNotes.TabIndex = 0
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
        Me.panNotesTitle.Size = New System.Drawing.Size(712, 24)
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
        Me.tsbCloseNotes.Location = New System.Drawing.Point(693, 6)
        Me.tsbCloseNotes.Name = "tsbCloseNotes"
        Me.tsbCloseNotes.Size = New System.Drawing.Size(13, 13)
        Me.tsbCloseNotes.TabIndex = 1
        '
        'picNortheast
        '
        Me.picNortheast.Dock = System.Windows.Forms.DockStyle.Right
        Me.picNortheast.Image = CType(resources.GetObject("picNortheast.Image"), System.Drawing.Image)
        Me.picNortheast.Location = New System.Drawing.Point(677, 0)
        Me.picNortheast.Name = "picNortheast"
        Me.picNortheast.Size = New System.Drawing.Size(35, 22)
        Me.picNortheast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNortheast.TabIndex = 3
        Me.picNortheast.TabStop = False
        '
        'splNotes
        '
        Me.splNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splNotes.Location = New System.Drawing.Point(0, 430)
        Me.splNotes.Name = "splNotes"
        Me.splNotes.Size = New System.Drawing.Size(712, 3)
        Me.splNotes.TabIndex = 40
        Me.splNotes.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabPhysicalFeatures)
        Me.TabControl1.Controls.Add(Me.tabPersonalEffects)
        Me.TabControl1.Controls.Add(Me.tabSpecial)
        Me.TabControl1.Controls.Add(Me.tabFingerPrints)
        Me.TabControl1.Controls.Add(Me.tabDentalIdentification)
        Me.TabControl1.Controls.Add(Me.tabSkeletalIdentification)
        Me.TabControl1.Controls.Add(Me.tabPreviousIdentification)
        Me.TabControl1.Location = New System.Drawing.Point(8, 128)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(528, 400)
        Me.TabControl1.TabIndex = 0
        '
        'tabPhysicalFeatures
        '
        Me.tabPhysicalFeatures.Controls.Add(Me.GroupBox3)
        Me.tabPhysicalFeatures.Controls.Add(Me.GroupBox2)
        Me.tabPhysicalFeatures.Controls.Add(Me.CheckBox2)
        Me.tabPhysicalFeatures.Controls.Add(Me.CheckBox1)
        Me.tabPhysicalFeatures.Controls.Add(Me.dtpPhysicalFeaturesDate)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label22)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesDeformitiesAbnormalities)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesEyeColor)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesHairStyleLength)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesFacialHair)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesHairColorTexture)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesWeight)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesHeight)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesTattosPiercings)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesScars)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesDescription)
        Me.tabPhysicalFeatures.Controls.Add(Me.txtPhysicalFeaturesPerformedBy)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label21)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label20)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label401)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label12)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label400)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label10)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label9)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label8)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label7)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label6)
        Me.tabPhysicalFeatures.Controls.Add(Me.Label5)
        Me.tabPhysicalFeatures.Location = New System.Drawing.Point(4, 40)
        Me.tabPhysicalFeatures.Name = "tabPhysicalFeatures"
        Me.tabPhysicalFeatures.Size = New System.Drawing.Size(520, 356)
        Me.tabPhysicalFeatures.TabIndex = 0
        Me.tabPhysicalFeatures.Text = "Physical Features"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox19)
        Me.GroupBox3.Controls.Add(Me.TextBox18)
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Location = New System.Drawing.Point(32, 304)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(480, 48)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Photo ID"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(64, 16)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(88, 20)
        Me.TextBox19.TabIndex = 0
        Me.TextBox19.Text = ""
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(328, 16)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(144, 20)
        Me.TextBox18.TabIndex = 2
        Me.TextBox18.Text = ""
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(264, 16)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox3.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(160, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 23)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Post Mortem Photo"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(288, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Other"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "License"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox17)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox2.Location = New System.Drawing.Point(32, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 96)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Family View"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(144, 64)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(328, 20)
        Me.TextBox17.TabIndex = 2
        Me.TextBox17.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(144, 40)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(328, 20)
        Me.TextBox11.TabIndex = 1
        Me.TextBox11.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Date"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 23)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Family Member Name"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Relationship to Deceased"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(144, 16)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker2.TabIndex = 0
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 304)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox2.TabIndex = 27
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 200)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox1.TabIndex = 26
        '
        'dtpPhysicalFeaturesDate
        '
        Me.dtpPhysicalFeaturesDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpPhysicalFeaturesDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPhysicalFeaturesDate.Location = New System.Drawing.Point(408, 8)
        Me.dtpPhysicalFeaturesDate.Name = "dtpPhysicalFeaturesDate"
        Me.dtpPhysicalFeaturesDate.Size = New System.Drawing.Size(104, 20)
        Me.dtpPhysicalFeaturesDate.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(368, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Date"
        '
        'txtPhysicalFeaturesDeformitiesAbnormalities
        '
        Me.txtPhysicalFeaturesDeformitiesAbnormalities.Location = New System.Drawing.Point(104, 168)
        Me.txtPhysicalFeaturesDeformitiesAbnormalities.Name = "txtPhysicalFeaturesDeformitiesAbnormalities"
        Me.txtPhysicalFeaturesDeformitiesAbnormalities.Size = New System.Drawing.Size(408, 20)
        Me.txtPhysicalFeaturesDeformitiesAbnormalities.TabIndex = 11
        Me.txtPhysicalFeaturesDeformitiesAbnormalities.Text = ""
        '
        'txtPhysicalFeaturesEyeColor
        '
        Me.txtPhysicalFeaturesEyeColor.Location = New System.Drawing.Point(104, 120)
        Me.txtPhysicalFeaturesEyeColor.Name = "txtPhysicalFeaturesEyeColor"
        Me.txtPhysicalFeaturesEyeColor.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesEyeColor.TabIndex = 7
        Me.txtPhysicalFeaturesEyeColor.Text = ""
        '
        'txtPhysicalFeaturesHairStyleLength
        '
        Me.txtPhysicalFeaturesHairStyleLength.Location = New System.Drawing.Point(104, 144)
        Me.txtPhysicalFeaturesHairStyleLength.Name = "txtPhysicalFeaturesHairStyleLength"
        Me.txtPhysicalFeaturesHairStyleLength.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesHairStyleLength.TabIndex = 9
        Me.txtPhysicalFeaturesHairStyleLength.Text = ""
        '
        'txtPhysicalFeaturesFacialHair
        '
        Me.txtPhysicalFeaturesFacialHair.Location = New System.Drawing.Point(360, 144)
        Me.txtPhysicalFeaturesFacialHair.Name = "txtPhysicalFeaturesFacialHair"
        Me.txtPhysicalFeaturesFacialHair.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesFacialHair.TabIndex = 10
        Me.txtPhysicalFeaturesFacialHair.Text = ""
        '
        'txtPhysicalFeaturesHairColorTexture
        '
        Me.txtPhysicalFeaturesHairColorTexture.Location = New System.Drawing.Point(360, 120)
        Me.txtPhysicalFeaturesHairColorTexture.Name = "txtPhysicalFeaturesHairColorTexture"
        Me.txtPhysicalFeaturesHairColorTexture.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesHairColorTexture.TabIndex = 8
        Me.txtPhysicalFeaturesHairColorTexture.Text = ""
        '
        'txtPhysicalFeaturesWeight
        '
        Me.txtPhysicalFeaturesWeight.Location = New System.Drawing.Point(360, 72)
        Me.txtPhysicalFeaturesWeight.Name = "txtPhysicalFeaturesWeight"
        Me.txtPhysicalFeaturesWeight.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesWeight.TabIndex = 4
        Me.txtPhysicalFeaturesWeight.Text = ""
        '
        'txtPhysicalFeaturesHeight
        '
        Me.txtPhysicalFeaturesHeight.Location = New System.Drawing.Point(104, 72)
        Me.txtPhysicalFeaturesHeight.Name = "txtPhysicalFeaturesHeight"
        Me.txtPhysicalFeaturesHeight.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesHeight.TabIndex = 3
        Me.txtPhysicalFeaturesHeight.Text = ""
        '
        'txtPhysicalFeaturesTattosPiercings
        '
        Me.txtPhysicalFeaturesTattosPiercings.Location = New System.Drawing.Point(360, 96)
        Me.txtPhysicalFeaturesTattosPiercings.Name = "txtPhysicalFeaturesTattosPiercings"
        Me.txtPhysicalFeaturesTattosPiercings.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesTattosPiercings.TabIndex = 6
        Me.txtPhysicalFeaturesTattosPiercings.Text = ""
        '
        'txtPhysicalFeaturesScars
        '
        Me.txtPhysicalFeaturesScars.Location = New System.Drawing.Point(104, 96)
        Me.txtPhysicalFeaturesScars.Name = "txtPhysicalFeaturesScars"
        Me.txtPhysicalFeaturesScars.Size = New System.Drawing.Size(152, 20)
        Me.txtPhysicalFeaturesScars.TabIndex = 5
        Me.txtPhysicalFeaturesScars.Text = ""
        '
        'txtPhysicalFeaturesDescription
        '
        Me.txtPhysicalFeaturesDescription.Location = New System.Drawing.Point(104, 32)
        Me.txtPhysicalFeaturesDescription.Multiline = True
        Me.txtPhysicalFeaturesDescription.Name = "txtPhysicalFeaturesDescription"
        Me.txtPhysicalFeaturesDescription.Size = New System.Drawing.Size(408, 36)
        Me.txtPhysicalFeaturesDescription.TabIndex = 2
        Me.txtPhysicalFeaturesDescription.Text = ""
        '
        'txtPhysicalFeaturesPerformedBy
        '
        Me.txtPhysicalFeaturesPerformedBy.Location = New System.Drawing.Point(104, 8)
        Me.txtPhysicalFeaturesPerformedBy.Name = "txtPhysicalFeaturesPerformedBy"
        Me.txtPhysicalFeaturesPerformedBy.Size = New System.Drawing.Size(256, 20)
        Me.txtPhysicalFeaturesPerformedBy.TabIndex = 0
        Me.txtPhysicalFeaturesPerformedBy.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 24)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "Performed By"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 168)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 32)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "Deformities/ Anomalies"
        '
        'Label401
        '
        Me.Label401.Location = New System.Drawing.Point(264, 144)
        Me.Label401.Name = "Label401"
        Me.Label401.Size = New System.Drawing.Size(104, 24)
        Me.Label401.TabIndex = 21
        Me.Label401.Text = "Facial Hair"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 24)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Hair Style/Length"
        '
        'Label400
        '
        Me.Label400.Location = New System.Drawing.Point(264, 120)
        Me.Label400.Name = "Label400"
        Me.Label400.Size = New System.Drawing.Size(104, 24)
        Me.Label400.TabIndex = 6
        Me.Label400.Text = "Hair Color/Texture"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 24)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Eye Color"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(264, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 24)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Weight"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 24)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Height"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 24)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Scars"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(264, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 24)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Tattoos/Piercings"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 24)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Description"
        '
        'tabPersonalEffects
        '
        Me.tabPersonalEffects.Controls.Add(Me.Label71)
        Me.tabPersonalEffects.Controls.Add(Me.GroupBox5)
        Me.tabPersonalEffects.Controls.Add(Me.DateTimePicker6)
        Me.tabPersonalEffects.Controls.Add(Me.Label37)
        Me.tabPersonalEffects.Controls.Add(Me.TextBox33)
        Me.tabPersonalEffects.Controls.Add(Me.TextBox37)
        Me.tabPersonalEffects.Controls.Add(Me.TextBox41)
        Me.tabPersonalEffects.Controls.Add(Me.TextBox43)
        Me.tabPersonalEffects.Controls.Add(Me.TextBox44)
        Me.tabPersonalEffects.Controls.Add(Me.TextBox45)
        Me.tabPersonalEffects.Controls.Add(Me.Label42)
        Me.tabPersonalEffects.Controls.Add(Me.Label45)
        Me.tabPersonalEffects.Controls.Add(Me.Label47)
        Me.tabPersonalEffects.Controls.Add(Me.Label49)
        Me.tabPersonalEffects.Controls.Add(Me.Label50)
        Me.tabPersonalEffects.Controls.Add(Me.Label52)
        Me.tabPersonalEffects.Location = New System.Drawing.Point(4, 40)
        Me.tabPersonalEffects.Name = "tabPersonalEffects"
        Me.tabPersonalEffects.Size = New System.Drawing.Size(520, 356)
        Me.tabPersonalEffects.TabIndex = 4
        Me.tabPersonalEffects.Text = "Personal Effects*"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 312)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(504, 24)
        Me.Label71.TabIndex = 49
        Me.Label71.Text = "Use personal effects only in conjunction with other forms of ID."
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox53)
        Me.GroupBox5.Controls.Add(Me.TextBox29)
        Me.GroupBox5.Controls.Add(Me.TextBox39)
        Me.GroupBox5.Controls.Add(Me.TextBox40)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label67)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(504, 136)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Person Identifying Effects"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(96, 40)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(400, 20)
        Me.TextBox53.TabIndex = 1
        Me.TextBox53.Text = ""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(96, 16)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(400, 20)
        Me.TextBox29.TabIndex = 0
        Me.TextBox29.Text = ""
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(96, 64)
        Me.TextBox39.Multiline = True
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(400, 36)
        Me.TextBox39.TabIndex = 2
        Me.TextBox39.Text = ""
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(96, 104)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(152, 20)
        Me.TextBox40.TabIndex = 3
        Me.TextBox40.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 64)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(104, 24)
        Me.Label44.TabIndex = 45
        Me.Label44.Text = "Address"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 104)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(104, 24)
        Me.Label46.TabIndex = 32
        Me.Label46.Text = "Phone Number"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 40)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(96, 32)
        Me.Label67.TabIndex = 48
        Me.Label67.Text = "Relation"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(96, 32)
        Me.Label43.TabIndex = 46
        Me.Label43.Text = "Name"
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker6.Location = New System.Drawing.Point(408, 8)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker6.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(368, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 48
        Me.Label37.Text = "Date"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(104, 120)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(408, 20)
        Me.TextBox33.TabIndex = 5
        Me.TextBox33.Text = ""
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(104, 144)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(408, 20)
        Me.TextBox37.TabIndex = 6
        Me.TextBox37.Text = ""
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(104, 72)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(408, 20)
        Me.TextBox41.TabIndex = 3
        Me.TextBox41.Text = ""
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(104, 96)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(408, 20)
        Me.TextBox43.TabIndex = 4
        Me.TextBox43.Text = ""
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(104, 32)
        Me.TextBox44.Multiline = True
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(408, 36)
        Me.TextBox44.TabIndex = 2
        Me.TextBox44.Text = ""
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(104, 8)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(256, 20)
        Me.TextBox45.TabIndex = 0
        Me.TextBox45.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(104, 24)
        Me.Label42.TabIndex = 47
        Me.Label42.Text = "Performed By"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 144)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(104, 24)
        Me.Label45.TabIndex = 33
        Me.Label45.Text = "Other"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(8, 120)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(104, 24)
        Me.Label47.TabIndex = 31
        Me.Label47.Text = "Shoes"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 72)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(104, 24)
        Me.Label49.TabIndex = 29
        Me.Label49.Text = "Clothing"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 96)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(104, 24)
        Me.Label50.TabIndex = 28
        Me.Label50.Text = "Jewelry/Adornment"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(8, 32)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(104, 24)
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "Description"
        '
        'tabSpecial
        '
        Me.tabSpecial.Controls.Add(Me.GroupBox9)
        Me.tabSpecial.Controls.Add(Me.CheckBox7)
        Me.tabSpecial.Controls.Add(Me.GroupBox7)
        Me.tabSpecial.Controls.Add(Me.CheckBox5)
        Me.tabSpecial.Controls.Add(Me.GroupBox6)
        Me.tabSpecial.Controls.Add(Me.CheckBox4)
        Me.tabSpecial.Controls.Add(Me.GroupBox8)
        Me.tabSpecial.Controls.Add(Me.CheckBox6)
        Me.tabSpecial.Location = New System.Drawing.Point(4, 40)
        Me.tabSpecial.Name = "tabSpecial"
        Me.tabSpecial.Size = New System.Drawing.Size(520, 356)
        Me.tabSpecial.TabIndex = 5
        Me.tabSpecial.Text = "Special Analytical Techniques"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox50)
        Me.GroupBox9.Controls.Add(Me.DateTimePicker10)
        Me.GroupBox9.Controls.Add(Me.TextBox51)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Controls.Add(Me.Label63)
        Me.GroupBox9.Location = New System.Drawing.Point(32, 272)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(480, 72)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Facial Reproduction"
        '
        'TextBox50
        '
        Me.TextBox50.AcceptsReturn = True
        Me.TextBox50.Location = New System.Drawing.Point(88, 40)
        Me.TextBox50.Multiline = True
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(384, 24)
        Me.TextBox50.TabIndex = 2
        Me.TextBox50.Text = ""
        '
        'DateTimePicker10
        '
        Me.DateTimePicker10.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker10.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker10.Location = New System.Drawing.Point(368, 16)
        Me.DateTimePicker10.Name = "DateTimePicker10"
        Me.DateTimePicker10.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker10.TabIndex = 1
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(88, 16)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(232, 20)
        Me.TextBox51.TabIndex = 0
        Me.TextBox51.Text = ""
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(8, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(104, 24)
        Me.Label61.TabIndex = 59
        Me.Label61.Text = "Performed By"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(8, 40)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(96, 24)
        Me.Label62.TabIndex = 50
        Me.Label62.Text = "Comments"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(328, 16)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 60
        Me.Label63.Text = "Date"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(8, 272)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.TabIndex = 70
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox42)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker8)
        Me.GroupBox7.Controls.Add(Me.TextBox46)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.Label55)
        Me.GroupBox7.Controls.Add(Me.Label56)
        Me.GroupBox7.Location = New System.Drawing.Point(32, 112)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(480, 72)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Photographic Superimposition"
        '
        'TextBox42
        '
        Me.TextBox42.AcceptsReturn = True
        Me.TextBox42.Location = New System.Drawing.Point(88, 40)
        Me.TextBox42.Multiline = True
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(384, 24)
        Me.TextBox42.TabIndex = 2
        Me.TextBox42.Text = ""
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker8.Location = New System.Drawing.Point(368, 16)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker8.TabIndex = 1
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(88, 16)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(232, 20)
        Me.TextBox46.TabIndex = 0
        Me.TextBox46.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(8, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(104, 24)
        Me.Label54.TabIndex = 59
        Me.Label54.Text = "Performed By"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(8, 40)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(96, 24)
        Me.Label55.TabIndex = 50
        Me.Label55.Text = "Comments"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(328, 16)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 60
        Me.Label56.Text = "Date"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(8, 112)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 68
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBox9)
        Me.GroupBox6.Controls.Add(Me.CheckBox8)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.TextBox52)
        Me.GroupBox6.Controls.Add(Me.Label66)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.TextBox38)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker7)
        Me.GroupBox6.Controls.Add(Me.TextBox48)
        Me.GroupBox6.Controls.Add(Me.Label51)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label48)
        Me.GroupBox6.Location = New System.Drawing.Point(32, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(480, 96)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "DNA Matching"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(200, 40)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox9.TabIndex = 3
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(128, 40)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox8.TabIndex = 2
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(152, 40)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 23)
        Me.Label65.TabIndex = 68
        Me.Label65.Text = "Tissue"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(264, 40)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(208, 20)
        Me.TextBox52.TabIndex = 4
        Me.TextBox52.Text = ""
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(224, 40)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(56, 23)
        Me.Label66.TabIndex = 64
        Me.Label66.Text = "Other"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(88, 40)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 62
        Me.Label64.Text = "Bone"
        '
        'TextBox38
        '
        Me.TextBox38.AcceptsReturn = True
        Me.TextBox38.Location = New System.Drawing.Point(88, 64)
        Me.TextBox38.Multiline = True
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(384, 24)
        Me.TextBox38.TabIndex = 5
        Me.TextBox38.Text = ""
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker7.Location = New System.Drawing.Point(368, 16)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker7.TabIndex = 1
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(88, 16)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(232, 20)
        Me.TextBox48.TabIndex = 0
        Me.TextBox48.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(8, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(104, 24)
        Me.Label51.TabIndex = 59
        Me.Label51.Text = "Performed By"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 64)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(96, 24)
        Me.Label57.TabIndex = 50
        Me.Label57.Text = "Comments"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(328, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 60
        Me.Label48.Text = "Date"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 62
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox47)
        Me.GroupBox8.Controls.Add(Me.DateTimePicker9)
        Me.GroupBox8.Controls.Add(Me.TextBox49)
        Me.GroupBox8.Controls.Add(Me.Label58)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Location = New System.Drawing.Point(32, 192)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(480, 72)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Bone Histology"
        '
        'TextBox47
        '
        Me.TextBox47.AcceptsReturn = True
        Me.TextBox47.Location = New System.Drawing.Point(88, 40)
        Me.TextBox47.Multiline = True
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(384, 24)
        Me.TextBox47.TabIndex = 2
        Me.TextBox47.Text = ""
        '
        'DateTimePicker9
        '
        Me.DateTimePicker9.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker9.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker9.Location = New System.Drawing.Point(368, 16)
        Me.DateTimePicker9.Name = "DateTimePicker9"
        Me.DateTimePicker9.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker9.TabIndex = 1
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(88, 16)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(232, 20)
        Me.TextBox49.TabIndex = 0
        Me.TextBox49.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(8, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(104, 24)
        Me.Label58.TabIndex = 59
        Me.Label58.Text = "Performed By"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(8, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 24)
        Me.Label59.TabIndex = 50
        Me.Label59.Text = "Comments"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(328, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 60
        Me.Label60.Text = "Date"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(8, 192)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 68
        '
        'tabFingerPrints
        '
        Me.tabFingerPrints.Controls.Add(Me.TextBox25)
        Me.tabFingerPrints.Controls.Add(Me.TextBox23)
        Me.tabFingerPrints.Controls.Add(Me.TextBox24)
        Me.tabFingerPrints.Controls.Add(Me.Label27)
        Me.tabFingerPrints.Controls.Add(Me.Label28)
        Me.tabFingerPrints.Controls.Add(Me.DateTimePicker3)
        Me.tabFingerPrints.Controls.Add(Me.TextBox20)
        Me.tabFingerPrints.Controls.Add(Me.TextBox21)
        Me.tabFingerPrints.Controls.Add(Me.TextBox22)
        Me.tabFingerPrints.Controls.Add(Me.Label26)
        Me.tabFingerPrints.Controls.Add(Me.Label25)
        Me.tabFingerPrints.Controls.Add(Me.GroupBox4)
        Me.tabFingerPrints.Controls.Add(Me.Label24)
        Me.tabFingerPrints.Controls.Add(Me.Label23)
        Me.tabFingerPrints.Controls.Add(Me.Label29)
        Me.tabFingerPrints.Location = New System.Drawing.Point(4, 40)
        Me.tabFingerPrints.Name = "tabFingerPrints"
        Me.tabFingerPrints.Size = New System.Drawing.Size(520, 356)
        Me.tabFingerPrints.TabIndex = 1
        Me.tabFingerPrints.Text = "Finger Prints"
        '
        'TextBox25
        '
        Me.TextBox25.AcceptsReturn = True
        Me.TextBox25.Location = New System.Drawing.Point(8, 200)
        Me.TextBox25.Multiline = True
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(504, 36)
        Me.TextBox25.TabIndex = 6
        Me.TextBox25.Text = ""
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(360, 160)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(152, 20)
        Me.TextBox23.TabIndex = 6
        Me.TextBox23.Text = ""
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(104, 160)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(152, 20)
        Me.TextBox24.TabIndex = 5
        Me.TextBox24.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(264, 160)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Father's Name"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 160)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "Mother's Name"
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(408, 8)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker3.TabIndex = 1
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(360, 136)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(152, 20)
        Me.TextBox20.TabIndex = 4
        Me.TextBox20.Text = ""
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(104, 136)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(152, 20)
        Me.TextBox21.TabIndex = 3
        Me.TextBox21.Text = ""
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(104, 8)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(256, 20)
        Me.TextBox22.TabIndex = 0
        Me.TextBox22.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(264, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Social Security #"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 136)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Date of Birth"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.ListBox1)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(504, 96)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Aliases Or Other Names Listed Under These Prints"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(424, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 3
        Me.Button3.TabStop = False
        Me.Button3.Text = "Edit"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 16)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(408, 69)
        Me.ListBox1.TabIndex = 2
        Me.ListBox1.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(424, 64)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 1
        Me.Button2.TabStop = False
        Me.Button2.Text = "Remove"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(424, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Add"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(368, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Date"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Taken By"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 184)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(248, 23)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "Deceased's Last Known Address"
        '
        'tabDentalIdentification
        '
        Me.tabDentalIdentification.Controls.Add(Me.DateTimePicker4)
        Me.tabDentalIdentification.Controls.Add(Me.Label30)
        Me.tabDentalIdentification.Controls.Add(Me.TextBox26)
        Me.tabDentalIdentification.Controls.Add(Me.TextBox32)
        Me.tabDentalIdentification.Controls.Add(Me.TextBox34)
        Me.tabDentalIdentification.Controls.Add(Me.TextBox35)
        Me.tabDentalIdentification.Controls.Add(Me.TextBox36)
        Me.tabDentalIdentification.Controls.Add(Me.Label31)
        Me.tabDentalIdentification.Controls.Add(Me.Label36)
        Me.tabDentalIdentification.Controls.Add(Me.Label38)
        Me.tabDentalIdentification.Controls.Add(Me.Label39)
        Me.tabDentalIdentification.Controls.Add(Me.Label41)
        Me.tabDentalIdentification.Location = New System.Drawing.Point(4, 40)
        Me.tabDentalIdentification.Name = "tabDentalIdentification"
        Me.tabDentalIdentification.Size = New System.Drawing.Size(520, 356)
        Me.tabDentalIdentification.TabIndex = 2
        Me.tabDentalIdentification.Text = "Dental Identification"
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(408, 8)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker4.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(368, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 48
        Me.Label30.Text = "Date"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(8, 48)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(504, 20)
        Me.TextBox26.TabIndex = 2
        Me.TextBox26.Text = ""
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(8, 88)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(504, 20)
        Me.TextBox32.TabIndex = 3
        Me.TextBox32.Text = ""
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(8, 128)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(504, 20)
        Me.TextBox34.TabIndex = 4
        Me.TextBox34.Text = ""
        '
        'TextBox35
        '
        Me.TextBox35.AcceptsReturn = True
        Me.TextBox35.Location = New System.Drawing.Point(8, 168)
        Me.TextBox35.Multiline = True
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(504, 184)
        Me.TextBox35.TabIndex = 5
        Me.TextBox35.Text = ""
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(104, 8)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(256, 20)
        Me.TextBox36.TabIndex = 0
        Me.TextBox36.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(104, 24)
        Me.Label31.TabIndex = 47
        Me.Label31.Text = "Performed By"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(504, 24)
        Me.Label36.TabIndex = 31
        Me.Label36.Text = "Comments"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(504, 24)
        Me.Label38.TabIndex = 29
        Me.Label38.Text = "Restorations/Appliances"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 112)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(504, 24)
        Me.Label39.TabIndex = 28
        Me.Label39.Text = "Bone Microstructure"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 32)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(504, 24)
        Me.Label41.TabIndex = 26
        Me.Label41.Text = "Antemotem/Postmortem Radiograph Comparison"
        '
        'tabSkeletalIdentification
        '
        Me.tabSkeletalIdentification.Controls.Add(Me.DateTimePicker5)
        Me.tabSkeletalIdentification.Controls.Add(Me.Label32)
        Me.tabSkeletalIdentification.Controls.Add(Me.TextBox27)
        Me.tabSkeletalIdentification.Controls.Add(Me.TextBox28)
        Me.tabSkeletalIdentification.Controls.Add(Me.TextBox30)
        Me.tabSkeletalIdentification.Controls.Add(Me.TextBox31)
        Me.tabSkeletalIdentification.Controls.Add(Me.Label33)
        Me.tabSkeletalIdentification.Controls.Add(Me.Label34)
        Me.tabSkeletalIdentification.Controls.Add(Me.Label35)
        Me.tabSkeletalIdentification.Controls.Add(Me.Label40)
        Me.tabSkeletalIdentification.Location = New System.Drawing.Point(4, 40)
        Me.tabSkeletalIdentification.Name = "tabSkeletalIdentification"
        Me.tabSkeletalIdentification.Size = New System.Drawing.Size(520, 356)
        Me.tabSkeletalIdentification.TabIndex = 3
        Me.tabSkeletalIdentification.Text = "Skeletal Identification"
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker5.Location = New System.Drawing.Point(408, 8)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker5.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(368, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 60
        Me.Label32.Text = "Date"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(8, 48)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(504, 20)
        Me.TextBox27.TabIndex = 2
        Me.TextBox27.Text = ""
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(8, 88)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(504, 20)
        Me.TextBox28.TabIndex = 3
        Me.TextBox28.Text = ""
        '
        'TextBox30
        '
        Me.TextBox30.AcceptsReturn = True
        Me.TextBox30.Location = New System.Drawing.Point(8, 128)
        Me.TextBox30.Multiline = True
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(504, 224)
        Me.TextBox30.TabIndex = 4
        Me.TextBox30.Text = ""
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(104, 8)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(256, 20)
        Me.TextBox31.TabIndex = 0
        Me.TextBox31.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 24)
        Me.Label33.TabIndex = 59
        Me.Label33.Text = "Performed By"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 112)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(504, 24)
        Me.Label34.TabIndex = 53
        Me.Label34.Text = "Comments"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(8, 72)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(504, 24)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "Antemortem/Postmortem Radiograph Comparison"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(504, 24)
        Me.Label40.TabIndex = 50
        Me.Label40.Text = "Anthropological Profile Matching"
        '
        'tabPreviousIdentification
        '
        Me.tabPreviousIdentification.Controls.Add(Me.DateTimePicker11)
        Me.tabPreviousIdentification.Controls.Add(Me.TextBox55)
        Me.tabPreviousIdentification.Controls.Add(Me.TextBox56)
        Me.tabPreviousIdentification.Controls.Add(Me.Label68)
        Me.tabPreviousIdentification.Controls.Add(Me.Label69)
        Me.tabPreviousIdentification.Controls.Add(Me.Label70)
        Me.tabPreviousIdentification.Location = New System.Drawing.Point(4, 40)
        Me.tabPreviousIdentification.Name = "tabPreviousIdentification"
        Me.tabPreviousIdentification.Size = New System.Drawing.Size(520, 356)
        Me.tabPreviousIdentification.TabIndex = 6
        Me.tabPreviousIdentification.Text = "Previous Identification"
        '
        'DateTimePicker11
        '
        Me.DateTimePicker11.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker11.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker11.Location = New System.Drawing.Point(104, 56)
        Me.DateTimePicker11.Name = "DateTimePicker11"
        Me.DateTimePicker11.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker11.TabIndex = 62
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(104, 8)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(408, 20)
        Me.TextBox55.TabIndex = 49
        Me.TextBox55.Text = ""
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(104, 32)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(408, 20)
        Me.TextBox56.TabIndex = 48
        Me.TextBox56.Text = ""
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(8, 56)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(104, 24)
        Me.Label68.TabIndex = 46
        Me.Label68.Text = "Date"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(8, 8)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(104, 24)
        Me.Label69.TabIndex = 45
        Me.Label69.Text = "Agency"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(8, 32)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(104, 24)
        Me.Label70.TabIndex = 44
        Me.Label70.Text = "Method(s)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtRaceOfDeceased)
        Me.GroupBox1.Controls.Add(Me.txtSexOfDeceased)
        Me.GroupBox1.Controls.Add(Me.txtAgeOfDeceased)
        Me.GroupBox1.Controls.Add(Me.txtNameOfDeceased)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Identification of Deceased"
        '
        'txtRaceOfDeceased
        '
        Me.txtRaceOfDeceased.Location = New System.Drawing.Point(344, 40)
        Me.txtRaceOfDeceased.Name = "txtRaceOfDeceased"
        Me.txtRaceOfDeceased.Size = New System.Drawing.Size(104, 20)
        Me.txtRaceOfDeceased.TabIndex = 3
        Me.txtRaceOfDeceased.Text = ""
        '
        'txtSexOfDeceased
        '
        Me.txtSexOfDeceased.Location = New System.Drawing.Point(184, 40)
        Me.txtSexOfDeceased.Name = "txtSexOfDeceased"
        Me.txtSexOfDeceased.Size = New System.Drawing.Size(104, 20)
        Me.txtSexOfDeceased.TabIndex = 2
        Me.txtSexOfDeceased.Text = ""
        '
        'txtAgeOfDeceased
        '
        Me.txtAgeOfDeceased.Location = New System.Drawing.Point(56, 40)
        Me.txtAgeOfDeceased.Name = "txtAgeOfDeceased"
        Me.txtAgeOfDeceased.Size = New System.Drawing.Size(56, 20)
        Me.txtAgeOfDeceased.TabIndex = 1
        Me.txtAgeOfDeceased.Text = ""
        '
        'txtNameOfDeceased
        '
        Me.txtNameOfDeceased.Location = New System.Drawing.Point(56, 16)
        Me.txtNameOfDeceased.Name = "txtNameOfDeceased"
        Me.txtNameOfDeceased.Size = New System.Drawing.Size(392, 20)
        Me.txtNameOfDeceased.TabIndex = 0
        Me.txtNameOfDeceased.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(296, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Race"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(128, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sex"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Age"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'lblNotesSymbols
        '
        Me.lblNotesSymbols.Location = New System.Drawing.Point(536, 160)
        Me.lblNotesSymbols.Name = "lblNotesSymbols"
        Me.lblNotesSymbols.Size = New System.Drawing.Size(24, 160)
        Me.lblNotesSymbols.TabIndex = 46
        Me.lblNotesSymbols.Text = "*"
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(560, 160)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(144, 160)
        Me.lblNotes.TabIndex = 45
        Me.lblNotes.Text = "Use personal effects only in conjunction with other forms of ID."
        '
        'lblNotesLabel
        '
        Me.lblNotesLabel.Location = New System.Drawing.Point(536, 136)
        Me.lblNotesLabel.Name = "lblNotesLabel"
        Me.lblNotesLabel.Size = New System.Drawing.Size(168, 16)
        Me.lblNotesLabel.TabIndex = 44
        Me.lblNotesLabel.Text = "NOTES:"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(472, 56)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(232, 64)
        Me.Label53.TabIndex = 47
        Me.Label53.Text = "One means of identification should not preclude the use of other means of identif" & _
        "ication if available. Personal effects identification can only be used in conjun" & _
        "ction with other means."
        '
        'IdentificationForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(712, 537)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.lblNotesLabel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.splNotes)
        Me.Controls.Add(Me.panNotes)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.lblNotesSymbols)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mmuReportForm
        Me.Name = "IdentificationForm"
        Me.Text = "Report - IDENTIFICATION"
        Me.panNotes.ResumeLayout(False)
        Me.panNotesTitle.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabPhysicalFeatures.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tabPersonalEffects.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tabSpecial.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.tabFingerPrints.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.tabDentalIdentification.ResumeLayout(False)
        Me.tabSkeletalIdentification.ResumeLayout(False)
        Me.tabPreviousIdentification.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
