Option Strict On

Imports FenveNex.CodeLib.UI
Imports System.Reflection

Partial Public Class IdentificationForm
    Inherits System.Windows.Forms.Form

#Region "Properties and Variables"

    Private WithEvents mDFReport As DFReport.DFReport

#End Region

#Region "Events"

    ''' <summary>
    ''' The caption keeps the same "Report - " format that the constructor sets.
    ''' </summary>
    Private Sub mDFReport_NameChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mDFReport.NameChanged
        Me.Text = "Report - " & Me.DFReport.Name
    End Sub

    Private Sub mDFReport_Activating(ByVal sender As Object, ByVal e As EventArgs) Handles mDFReport.Activating
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Deleting the report closes this form, which runs Closed and clears IsOpen.
    ''' </summary>
    Private Sub mDFReport_Deleting(ByVal sender As Object, ByVal e As EventArgs) Handles mDFReport.Deleting
        Me.Close()
    End Sub

#End Region

#Region "Constructors and Destructors"

    Public Sub New(ByVal report As DFReport.DFReport)
        InitializeComponent()

        'Hand It
        Me.mDFReport = report
        ' The report is marked open for as long as this form lives; the Closed handler clears
        ' the flag again.
        Me.DFReport.IsOpen = True

        'Set The Form Caption
        Me.Text = "Report - " & Me.DFReport.Name

        'Set Up The Menus
        InitMenus()

        'Init The Data
        InitData()
    End Sub

    Private Sub InitMenus()
        ' This lets the context menu offer the same Edit and View commands as the main menu.
        Me.cmuReport.MergeMenu(Me.mnuEdit)
        Me.cmuReport.MergeMenu(Me.mnuView)
    End Sub

    Private Sub InitData()
        With Me.DFReport.Fields

            ' The "Notes" key must match the one written back in txtNotes_TextChanged.
            Me.txtNotes.Text = .Item("Notes")

        End With

        ' The notes panel starts visible only when the report already has notes.
        If Not Me.txtNotes.Text.Equals("") Then
            MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, True)
        Else
            MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, False)
        End If
    End Sub

#End Region

#Region "Public Methods & Functions"

    ''' <summary>
    ''' This is the report passed to the constructor; the Closed handler sets it back to Nothing.
    ''' </summary>
    Public ReadOnly Property DFReport() As DFReport.DFReport
        Get
            Return mDFReport
        End Get
    End Property

#End Region

#Region "Control Events"

    Private Sub tsbCloseNotes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbCloseNotes.Click
        MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes, False)
    End Sub


#End Region

#Region "Event Handlers"

    Private Sub IdentificationForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' This pairs with the IsOpen = True set in the constructor.
        Me.DFReport.IsOpen = False
        Me.mDFReport = Nothing

    End Sub

#End Region

#Region "File Menu Event Handlers"

    Private Sub mmiExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mmiExport.Click

        Dim pr As AssemblyProductAttribute
        Dim demo As DemoDialog

        pr = DirectCast(Assembly.GetCallingAssembly.GetCustomAttributes(GetType(AssemblyProductAttribute), False)(0), AssemblyProductAttribute)

        demo = New DemoDialog("Export", Assembly.GetAssembly(Me.GetType))

        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiPageSetup_Click( _
    ByVal sender As Object, ByVal e As EventArgs) Handles mmiPageSetup.Click

        Dim demo As New DemoDialog("Page Setup", Assembly.GetAssembly(Me.GetType))

        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiPrintPreview_Click( _
    ByVal sender As Object, ByVal e As EventArgs) Handles mmiPrintPreview.Click

        Dim demo As New DemoDialog("Print Preview", Assembly.GetAssembly(Me.GetType))

        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mmiPrint.Click

        Dim demo As New DemoDialog("Print", Assembly.GetAssembly(Me.GetType))

        demo.ShowDialog()
        demo.Dispose()

    End Sub

#End Region

#Region "Edit Menu Event Handlers"

    ''' <summary>
    ''' The states are recomputed each time the menu pops up, so they match the focus and
    ''' selection at that moment.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEdit.Popup

        'Set Up The Copy, Cut, Paste And Delete Menus
        StateMachineMenus()

    End Sub

    Private Sub mmiCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mmiCut.Click

        Dim demo As New DemoDialog("Cut", Assembly.GetAssembly(Me.GetType))

        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mmiCopy.Click

        Dim demo As New DemoDialog("Copy", Assembly.GetAssembly(Me.GetType))

        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mmiPaste.Click

        Dim demo As New DemoDialog("Paste", Assembly.GetAssembly(Me.GetType))

        demo.ShowDialog()
        demo.Dispose()

    End Sub

    Private Sub mmiDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mmiDelete.Click

        ' Delete is the only edit command that acts: it removes the selection in the TextBox
        ' that enabled the menu.
        CType(Me.ActiveControl, TextBox).SelectedText = ""

    End Sub

#End Region

#Region "Show Menu Event Handlers"

    Private Sub mmiNotes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mmiNotes.Click
        MultiControls.ToggleVisible(Me.panNotes, Me.splNotes, Me.mmiNotes)
    End Sub

#End Region

#Region "Other Sub-Routines"

    ''' <summary>
    ''' This Sub Sets Up The Copy, Cut, Paste And Delete Menus
    ''' </summary>
    Private Sub StateMachineMenus()

        ' Menus are enabled only when the focused control is exactly a TextBox with some text
        ' selected. A control derived from TextBox fails this type check and leaves them
        ' disabled. Paste then depends on the clipboard holding text, not on a selection.
        If Me.ActiveControl.GetType.Equals(GetType(TextBox)) AndAlso CType(Me.ActiveControl, TextBox).SelectionLength > 0 Then

            Me.mmiCut.Enabled = True
            Me.mmiCopy.Enabled = True
            Me.mmiDelete.Enabled = True

        Else

            Me.mmiCut.Enabled = False
            Me.mmiCopy.Enabled = False
            Me.mmiDelete.Enabled = False

        End If
        Me.mmiPaste.Enabled = Me.ActiveControl.GetType.Equals(GetType(TextBox)) AndAlso Clipboard.ContainsText()

    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNotes.TextChanged

        Me.DFReport.Fields("Notes") = Me.txtNotes.Text

    End Sub

#End Region

End Class
