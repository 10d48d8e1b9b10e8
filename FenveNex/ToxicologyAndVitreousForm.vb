' Shows one DFReport in a window: the form flags the report open while it exists, takes its title
' from the report name, and shows the report's "Notes" field in a notes panel that starts visible
' only when the notes are non-empty. Events from the report keep the title current, bring the
' window forward and close it when the report is deleted. The Edit menu is enabled or disabled
' each time it opens, based on the focused control. Delete and notes edits act on the report
' directly, while export, print and the other clipboard commands open a DemoDialog.
Imports System.Data.OleDb
Imports FenveNex.CodeLib
Imports System.ComponentModel
Imports System.Drawing.Printing


Public Class ToxicologyAndVitreousForm

#Region " Media Base and Dynamic DFReport properties "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whichever report is assigned.
    ''' Setting it to Nothing on close detaches them again.
    ''' </summary>
    Private WithEvents mDFReport As DFReport.DFReport
    Private Sub mDFReport_NameChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFReport.NameChanged
        Me.Text = "Report - " & Me.DFReport.Name
    End Sub
    Private Sub mDFReport_Activating(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFReport.Activating
        Me.Activate()
    End Sub
    Private Sub mDFReport_Deleting(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDFReport.Deleting
        ' Closing the window also raises Closed, so deleting a report clears its IsOpen flag too.
        Me.Close()
    End Sub


#End Region

    Public Sub New(ByVal report As DFReport.DFReport)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mDFReport = report
        ' Cleared again in the Closed handler. Both steps must stay paired, or the report stays
        ' flagged open after the window closes.
        Me.DFReport.IsOpen = True

        'Set the text
        Me.Text = "Report - " & Me.DFReport.Name

        'Init Menus
        InitMenus()

        'Populate data elements, etc.
        InitData()

    End Sub

    Private Sub InitMenus()
        ' Merges the Edit and View menu items into the context menu, so both offer the same
        ' commands.
        cmuReport.MergeMenu(Me.mnuEdit)
        cmuReport.MergeMenu(Me.mnuView)
    End Sub

    Private Sub InitData()
        ' Assigning Text raises TextChanged, so the handler below writes this same value back into
        ' the report's "Notes" field during construction.
        Me.txtNotes.Text = Me.DFReport.Fields("Notes")
        ' Only an exactly empty string hides the panel. Notes of "x", or even a single space, show
        ' it.
        If Not txtNotes.Text.Equals("") Then
            CodeLib.UI.MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, True)
        Else
            CodeLib.UI.MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, False)
        End If

    End Sub

    Public ReadOnly Property DFReport() As DFReport.DFReport
        Get
            DFReport = mDFReport
        End Get
    End Property


    Private Sub tsbCloseNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCloseNotes.Click
        ' Passes an explicit False, so this button always hides the panel, whereas the menu item
        ' below toggles it.
        Call CodeLib.UI.MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, False)
    End Sub


    Private Sub ToxicologyAndVitreousForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Must run before the reference is released, because once mDFReport is Nothing the
        ' DFReport property returns Nothing.
        Me.DFReport.IsOpen = False
        Me.mDFReport = Nothing
    End Sub


    Private Sub mmiExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiExport.Click
        ' Indexing element zero throws if the calling assembly carries no product attribute, and
        ' the dialog never opens.
        Dim Copyright As System.Reflection.AssemblyProductAttribute = _
                CType(System.Reflection.Assembly.GetCallingAssembly.GetCustomAttributes( _
                  GetType(System.Reflection.AssemblyProductAttribute), False)(0), _
                    System.Reflection.AssemblyProductAttribute)
        ' Receives the form's own assembly. The dialog is shown modally and disposed here, since
        ' ShowDialog does not dispose it when it closes.
        Dim Output As New DemoDialog("Export", System.Reflection.Assembly.GetAssembly(Me.GetType))
        Output.ShowDialog()
        Output.Dispose()
    End Sub

    Private Sub mmiPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPageSetup.Click
        Dim Output As New DemoDialog("Page Setup", System.Reflection.Assembly.GetAssembly(Me.GetType))
        Output.ShowDialog()
        Output.Dispose()
    End Sub

    Private Sub mmiPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrintPreview.Click
        Dim Output As New DemoDialog("Print Preview", System.Reflection.Assembly.GetAssembly(Me.GetType))
        Output.ShowDialog()
        Output.Dispose()
    End Sub

    Private Sub mmiPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPrint.Click
        Dim Output As New DemoDialog("Print", System.Reflection.Assembly.GetAssembly(Me.GetType))
        Output.ShowDialog()
        Output.Dispose()
    End Sub

    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        ' Recomputed on every popup, so the enabled states match the focus and clipboard at the
        ' moment the menu opens.
        StateMachineMenus()
    End Sub


    Private Sub mmiCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCut.Click
        Dim Output As New DemoDialog("Cut", System.Reflection.Assembly.GetAssembly(Me.GetType))
        Output.ShowDialog()
        Output.Dispose()
    End Sub

    Private Sub mmiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiCopy.Click
        Dim Output As New DemoDialog("Copy", System.Reflection.Assembly.GetAssembly(Me.GetType))
        Output.ShowDialog()
        Output.Dispose()
    End Sub

    Private Sub mmiPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiPaste.Click
        Dim Output As New DemoDialog("Paste", System.Reflection.Assembly.GetAssembly(Me.GetType))
        Output.ShowDialog()
        Output.Dispose()
    End Sub

    Private Sub mmiDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiDelete.Click
        ' This acts on the focused text box, the one that enabled Delete.
        CType(Me.ActiveControl, TextBox).SelectedText = ""
    End Sub

    Private Sub mmiNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmiNotes.Click
        CodeLib.UI.MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes)
    End Sub

    Private Sub StateMachineMenus()
        ' The type check is exact, so a control derived from TextBox does not count. Paste then
        ' needs text on the clipboard, not a selection.
        If Me.ActiveControl.GetType.Equals(GetType(TextBox)) AndAlso CType(Me.ActiveControl, TextBox).SelectionLength > 0 Then
            mmiCut.Enabled = True
            mmiCopy.Enabled = True
            mmiDelete.Enabled = True
        Else
            mmiCut.Enabled = False
            mmiCopy.Enabled = False
            mmiDelete.Enabled = False
        End If
        ' Evaluated apart from the selection. A focused TextBox with nothing selected but text on
        ' the clipboard leaves Cut, Copy and Delete disabled and Paste enabled.
        mmiPaste.Enabled = Me.ActiveControl.GetType.Equals(GetType(TextBox)) AndAlso Clipboard.ContainsText()
    End Sub


    Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        ' Each change writes the whole text into the report's "Notes" field at once. This form has
        ' no separate save step for the notes.
        Me.DFReport.Fields.Item("Notes") = Me.txtNotes.Text
    End Sub
End Class
