Imports FenveNex.CodeLib.UI

''' <summary>
''' Window for one DFReport. It marks the report open for the life of the form and follows the
''' report's rename, activate and delete events.
''' </summary>
Public Class InternalExamForm

    ''' <summary>
    ''' Assigned in the constructor and cleared in the Closed handler. Because the field is
    ''' WithEvents, assigning it hooks the NameChanged, Activating and Deleting handlers to the report.
    ''' </summary>
    Private WithEvents mDFReport As DFReport.DFReport

#Region " Constructors "
    ''' <summary>
    ''' report must not be Nothing, because the next lines read its members at once.
    ''' </summary>
    Public Sub New(ByVal report As DFReport.DFReport)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' This assignment must come before any use of Me.DFReport, since the property returns this
        ' field and would be Nothing until then.
        mDFReport = report
        ' Stays True until the form's Closed event sets it back to False.
        Me.DFReport.IsOpen = True

        'Add any initialization after the InitializeComponent() call
        Me.Text = "Report - " & Me.DFReport.Name

        'Initialize the UI
        InitMenus()

        'Initialize the data
        InitData()

    End Sub

    ''' <summary>
    ''' Uses the same "Report - " prefix as the constructor, so the title matches after a rename.
    ''' </summary>
    Private Sub mDFReport_NameChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mDFReport.NameChanged
        Me.Text = "Report - " & Me.DFReport.Name
    End Sub

    Private Sub mDFReport_Activating(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mDFReport.Activating
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Close raises Closed, which clears IsOpen, so a deleted report is not left marked open.
    ''' </summary>
    Private Sub mDFReport_Deleting(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mDFReport.Deleting
        Close()
    End Sub

#End Region

#Region "GUI Functions"
    ' InitMenus()
    ' 1) Merge the Edit and View menus into the context menu
    '
    ' Arguments: (none)
    ' Returns:   (nothing)
    Private Sub InitMenus()
        ' Edit is merged before View so the context menu lists them in that order, matching merge
        ' orders 10 and 20.
        cmuReport.MergeMenu(mnuEdit)
        cmuReport.MergeMenu(mnuView)
    End Sub
    ' InitData()
    ' 1) Initialize all controls to the data they represent
    '
    ' Arguments: (none)
    ' Returns:   (nothing)
    Private Sub InitData()
        Me.txtNotes.Text = Me.DFReport.Fields("Notes")
        ' 1) Show Notes if they contain text

        If Not txtNotes.Text.Equals(String.Empty) Then
            ' Any text, even spaces alone, keeps the notes panel shown. Only an exactly empty box
            ' hides it.
            MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, True)
        Else
            'If the Notes box is empty, toggle the notesbox off.
            MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, False)
        End If

    End Sub

#End Region

#Region " Properties "

    Public ReadOnly Property DFReport() As DFReport.DFReport
        Get
            Return mDFReport
        End Get
    End Property

#End Region

#Region " Event Handlers "

    ' tsbCloseNotes Click
    ' 1) Toggle the notes off
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub tsbCloseNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCloseNotes.Click
        ' Delegate to the utility method to handle the rest.
        MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, False)
    End Sub

    ' InternalExam Form

    Private Sub InternalExamForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Set IsOpen.
        Me.DFReport.IsOpen = False
        Me.mDFReport = Nothing
    End Sub

#Region " MenuItems "

    ' mmiExport Click
    ' 1) Handle the Export process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiExport.Click
        Dim myAssemblyProductAttribute As System.Reflection.AssemblyProductAttribute = CType(System.Reflection.Assembly.GetCallingAssembly().GetCustomAttributes(GetType(System.Reflection.AssemblyProductAttribute), False)(0), System.Reflection.AssemblyProductAttribute)

        Dim myDialog As DemoDialog = New DemoDialog("Export", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        myDialog.ShowDialog()
        myDialog.Dispose()
    End Sub

    ' mmiPageSetup Click
    ' 1) Handle PageSetup process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPageSetup.Click
        Dim myDialog As DemoDialog = New DemoDialog("Page Setup", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        myDialog.ShowDialog()
        myDialog.Dispose()
    End Sub

    ' mmiPrintPreview Click
    ' 1) Handle the PrintPreview process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrintPreview.Click
        Dim myDialog As DemoDialog = New DemoDialog("Print Preview", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        myDialog.ShowDialog()
        myDialog.Dispose()
    End Sub

    ' mmiPrint Click
    ' 1) Handle the Print process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrint.Click
        Dim myDialog As DemoDialog = New DemoDialog("Print", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        myDialog.ShowDialog()
        myDialog.Dispose()
    End Sub

    ' mnuEdit Popup
    ' 1) Based on the form state, gray or enable the Edit Menu items.
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mnuEdit_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        ' Enabled states are recomputed on every popup, since the focus and the selection can
        ' change between openings.
        StateMachineMenus()
    End Sub

    ' mmiCut Click
    ' 1) Handle the Cut Edit process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCut.Click
        Dim myDialog As DemoDialog = New DemoDialog("Cut", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        myDialog.ShowDialog()
        myDialog.Dispose()
    End Sub

    ' mmiCopy Click
    ' 1) Handle the Copy process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCopy.Click
        Dim myDialog As DemoDialog = New DemoDialog("Copy", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        myDialog.ShowDialog()
        myDialog.Dispose()
    End Sub

    ' mmiPaste Click
    ' 1) Handle the Paste process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPaste.Click
        Dim myDialog As DemoDialog = New DemoDialog("Paste", System.Reflection.Assembly.GetAssembly(Me.GetType()))
        myDialog.ShowDialog()
        myDialog.Dispose()
    End Sub

    ' mmiDelete Click
    ' 1) Handle the Delete process
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiDelete.Click
        ' Blank the text to the selected text if any

        txtNotes.SelectedText = ""

    End Sub

    ' mmiNotes Click
    ' 1) Display/Hide Notes
    '
    ' Arguments:
    '   sender - The event source.
    '   e - The event arguments.
    Private Sub mmiNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiNotes.Click
        ' Delegate to the utility method to handle the rest.
        MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes)
    End Sub


#End Region

#End Region

#Region "State Machine Functions"
    ' StateMachineMenus()
    ' 1) Based on the state of the form, determine which menus should be
    '    grayed and which should be enabled.
    '
    ' Arguments: (none)
    ' Returns:   (nothing)
    Private Sub StateMachineMenus()
        ' TextBox handler: Enable the Edit Menu items only if text is selected
        If Not Me.ActiveControl Is Nothing AndAlso Me.ActiveControl.GetType().Equals(GetType(TextBox)) AndAlso CType(Me.ActiveControl, TextBox).SelectionLength > 0 Then
            ' Something is selected in the text box

            ' Set the edit menu items.
            mmiCut.Enabled = True
            mmiCopy.Enabled = True
            mmiDelete.Enabled = True

        Else
            ' No text is selected in the text box

            ' Set the edit menu items.
            mmiCut.Enabled = False
            ' This branch runs when no control has focus, when the focused control is not exactly
            ' a TextBox (a subclass fails the type test), or when nothing is selected.
            mmiCopy.Enabled = False
            mmiDelete.Enabled = False
        End If
        ' Paste needs text on the clipboard, not a selection.
        mmiPaste.Enabled = Not Me.ActiveControl Is Nothing AndAlso Me.ActiveControl.GetType().Equals(GetType(TextBox)) AndAlso Clipboard.ContainsText()
    End Sub
#End Region

#Region " Property Sets "
    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        ' Stores the whole notes text into the report's "Notes" field on each change, replacing
        ' the previous value.
        Me.DFReport.Fields.Item("Notes") = txtNotes.Text
    End Sub
#End Region

End Class
