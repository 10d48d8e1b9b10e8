''' <summary>
''' Shows one DFReport record's body measurements and notes in text boxes, and writes each edit
''' straight back into the record's Fields collection through one TextChanged handler per box. The
''' constructor stores the report, sets IsOpen, titles the window and loads the fields. The Closed
''' handler clears IsOpen and drops the report. Events raised by the report rename the window, bring
''' it forward or close it. The Edit menu's item states are recomputed each time it pops up, and the
''' export, print, page setup, cut, copy and paste items only show a DemoDialog.
''' </summary>
Public Class BodyMeasurementsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the field is WithEvents, assigning a report attaches the Handles methods below to
    ''' it, and setting it to Nothing on close detaches them.
    ''' </summary>
    Private WithEvents mDFReport As DFReport.DFReport

    Private Sub mDFReport_NameChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFReport.NameChanged

        ' Rebuilds the caption in the same "Report - " form the constructor uses, so a rename
        ' shows at once.
        Me.Text = "Report - " & DFReport.Name

    End Sub

    Private Sub mDFReport_Activating(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFReport.Activating
        ' Lets code holding the report bring this window to the front without a reference to the
        ' form.
        Activate()

    End Sub

    Private Sub mDFReport_Deleting(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFReport.Deleting
        ' Closing this window also runs the Closed handler, so a deleted record is marked not
        ' open.
        Close()

    End Sub


    Public Sub New(ByVal report As DFReport.DFReport)
        MyBase.New()

        InitializeComponent()

        ' This must come before any use of the DFReport property, which only returns this field;
        ' the lines below would otherwise read Nothing.
        mDFReport = report

        ' This is paired with the Closed handler, which sets IsOpen back to False.
        DFReport.IsOpen = True

        Me.Text = "Report - " & DFReport.Name

        ' **************************************************************

        InitMenus()

        ' **************************************************************

        InitData()

    End Sub

    Private Sub InitMenus()

        ' The context menu takes in the Edit and View items, so right-click offers the same
        ' commands as the main menus.
        cmuReport.MergeMenu(mnuEdit)
        cmuReport.MergeMenu(mnuView)

    End Sub

    Private Sub InitData()

        With DFReport.Fields

            ' A box whose text changes here raises TextChanged, and its handler writes the text
            ' back into the same field. Loading therefore re-stores each non-empty value as the
            ' box's string.
            txtHeelToKnee.Text = .Item("HeelToKnee")
            txtHeelToCrotch.Text = .Item("HeelToCrotch")
            txtHeelToNavel.Text = .Item("HeelToNavel")
            txtHeelToClavicle.Text = .Item("HeelToClavicle")
            txtHeelToTopOfHead.Text = .Item("HeelToTopOfHead")
            txtFingertipsToElbow.Text = .Item("FingertipsToElbow")
            txtFingertipsToArmpitCenter.Text = .Item("FingertipsToArmpitCenter")
            txtNavelToClavicle.Text = .Item("NavelToClavicle")
            txtUpperBodyWidth.Text = .Item("UpperBodyWidth")
            txtLowerBodyWidth.Text = .Item("LowerBodyWidth")

            txtNotes.Text = .Item("Notes")

        End With

        ' The notes pane starts visible only when the record already holds notes. An empty Notes
        ' field keeps the pane, its splitter and the menu state hidden.
        If Not txtNotes.Text.Equals(String.Empty) Then
            CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, True)
        Else
            CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, False)
        End If

    End Sub

    ''' <summary>
    ''' Every handler reaches the record through this property. After the form closes it returns
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property DFReport() As DFReport.DFReport
        Get
            Return mDFReport
        End Get
    End Property

    ''' <summary>
    ''' This only hides the pane. The notes text stays in the box and in the record.
    ''' </summary>
    Private Sub tsbCloseNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCloseNotes.Click

        CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, False)

    End Sub

    Private Sub BodyMeasurementsForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' IsOpen must be cleared before the field is set to Nothing, because DFReport reads that
        ' field.
        DFReport.IsOpen = False
        mDFReport = Nothing

    End Sub

    Private Sub mmiExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiExport.Click

        Dim asmbly As System.Reflection.AssemblyProductAttribute
        Dim dlgDemo As DemoDialog

        asmbly = CType(System.Reflection.Assembly.GetCallingAssembly.GetCustomAttributes(GetType(System.Reflection.AssemblyProductAttribute), False)(0), System.Reflection.AssemblyProductAttribute)
        ' Each DemoDialog gets the command's caption and the assembly that contains this form's
        ' type.
        dlgDemo = New DemoDialog("Export", System.Reflection.Assembly.GetAssembly(Me.GetType))

        dlgDemo.ShowDialog()
        dlgDemo.Dispose()

    End Sub

    Private Sub mmiPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPageSetup.Click
        Dim frmDemo As DemoDialog

        frmDemo = New DemoDialog("Page Setup", System.Reflection.Assembly.GetAssembly(Me.GetType))

        frmDemo.ShowDialog()
        frmDemo.Dispose()

    End Sub

    Private Sub mmiPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrintPreview.Click
        Dim frmDemo As DemoDialog

        frmDemo = New DemoDialog("Print Preview", System.Reflection.Assembly.GetAssembly(Me.GetType))

        frmDemo.ShowDialog()
        frmDemo.Dispose()

    End Sub

    Private Sub mmiPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrint.Click
        Dim frmDemo As DemoDialog

        frmDemo = New DemoDialog("Print", System.Reflection.Assembly.GetAssembly(Me.GetType))

        frmDemo.ShowDialog()
        frmDemo.Dispose()

    End Sub

    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        ' The states are computed on each popup, so they follow the current focus, selection and
        ' clipboard rather than being set once.
        StateMachineMenus()
    End Sub

    Private Sub mmiCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCut.Click
        Dim frmDemo As DemoDialog

        frmDemo = New DemoDialog("Cut", System.Reflection.Assembly.GetAssembly(Me.GetType))

        frmDemo.ShowDialog()
        frmDemo.Dispose()

    End Sub

    Private Sub mmiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCopy.Click
        Dim frmDemo As DemoDialog

        frmDemo = New DemoDialog("Copy", System.Reflection.Assembly.GetAssembly(Me.GetType))

        frmDemo.ShowDialog()
        frmDemo.Dispose()

    End Sub

    Private Sub mmiPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPaste.Click
        Dim frmDemo As DemoDialog

        frmDemo = New DemoDialog("Paste", System.Reflection.Assembly.GetAssembly(Me.GetType))

        frmDemo.ShowDialog()
        frmDemo.Dispose()

    End Sub

    Private Sub mmiDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiDelete.Click

        ' This removes the selection in the text box that enabled Delete. The resulting TextChanged
        ' stores the shortened text in the record.
        CType(ActiveControl, TextBox).SelectedText = ""

    End Sub

    Private Sub mmiNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmiNotes.Click

        ' Unlike InitData and the close button, this call passes no visibility flag.
        CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes)

    End Sub

    ''' <summary>
    ''' The check matches the exact TextBox type only, so a control derived from TextBox is treated
    ''' as not a text box. Cut, Copy and Delete switch on and off together, keyed only on whether a
    ''' selection exists; Paste on whether the clipboard holds text.
    ''' </summary>
    Private Sub StateMachineMenus()

        ' **************************************************************

        If ActiveControl.GetType.Equals(GetType(TextBox)) Then
            ' The active control is a text box - enable the cut, copy,
            '  paste, and delete menu items IF APPROPRIATE

            If CType(ActiveControl, TextBox).SelectionLength > 0 Then
                ' The textbox has selected text - enable cut, copy and delete
                mmiCut.Enabled = True
                ' Copy and Delete follow Cut exactly, so all three are always in the same state.
                mmiCopy.Enabled = True
                mmiDelete.Enabled = True

            Else
                ' The textbox has no selected text (i.e. the caret or no
                '  selection) - disable cut, copy and delete
                mmiCut.Enabled = False
                mmiCopy.Enabled = False
                mmiDelete.Enabled = False

            End If
            ' Paste depends only on the clipboard, not on the selection. For example, with the
            ' caret in txtHeelToKnee, nothing selected and text on the clipboard, Cut, Copy and
            ' Delete are disabled and Paste is enabled.
            mmiPaste.Enabled = Clipboard.ContainsText()

        Else
            ' The active control is NOT a text box - disable the cut,
            '  copy, paste, and delete menu items OUTRIGHT

            mmiCut.Enabled = False
            ' A focused control that is not exactly a TextBox, such as a subclass or a non-text
            ' control, turns all four edit items off.
            mmiCopy.Enabled = False
            mmiPaste.Enabled = False
            mmiDelete.Enabled = False

        End If

        ' **************************************************************

    End Sub

    Private Sub txtHeelToKnee_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeelToKnee.TextChanged

        ' Each keystroke stores the box's whole current text under the same key InitData read, so
        ' the two key lists must stay identical for a field to load and save.
        DFReport.Fields.Item("HeelToKnee") = txtHeelToKnee.Text

    End Sub

    Private Sub txtHeelToCrotch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeelToCrotch.TextChanged

        DFReport.Fields.Item("HeelToCrotch") = txtHeelToCrotch.Text

    End Sub

    Private Sub txtHeelToNavel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeelToNavel.TextChanged

        ' No value is checked or converted. Any text, including an empty or non-numeric string,
        ' goes into the record as typed.
        DFReport.Fields.Item("HeelToNavel") = txtHeelToNavel.Text

    End Sub

    Private Sub txtHeelToClavicle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeelToClavicle.TextChanged

        DFReport.Fields.Item("HeelToClavicle") = txtHeelToClavicle.Text

    End Sub

    Private Sub txtHeelToTopOfHead_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeelToTopOfHead.TextChanged

        DFReport.Fields.Item("HeelToTopOfHead") = txtHeelToTopOfHead.Text

    End Sub

    Private Sub txtFingertipsToElbow_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFingertipsToElbow.TextChanged

        ' Like the other handlers, this writes through DFReport. It relies on the report still
        ' being assigned, which holds until the Closed handler runs.
        DFReport.Fields.Item("FingertipsToElbow") = txtFingertipsToElbow.Text

    End Sub

    Private Sub txtFingertipsToArmpitCenter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFingertipsToArmpitCenter.TextChanged

        DFReport.Fields.Item("FingertipsToArmpitCenter") = txtFingertipsToArmpitCenter.Text

    End Sub

    Private Sub txtNavelToClavicle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNavelToClavicle.TextChanged

        DFReport.Fields.Item("NavelToClavicle") = txtNavelToClavicle.Text

    End Sub

    Private Sub txtUpperBodyWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUpperBodyWidth.TextChanged

        DFReport.Fields.Item("UpperBodyWidth") = txtUpperBodyWidth.Text

    End Sub

    Private Sub txtLowerBodyWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLowerBodyWidth.TextChanged

        ' The last measurement box. Its key mirrors the LowerBodyWidth read in InitData.
        DFReport.Fields.Item("LowerBodyWidth") = txtLowerBodyWidth.Text

    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged

        ' Clearing the notes stores an empty string, but the pane stays visible. Its visibility is
        ' only set at load time, by the close button and by the Notes menu item.
        DFReport.Fields.Item("Notes") = txtNotes.Text

    End Sub

End Class
