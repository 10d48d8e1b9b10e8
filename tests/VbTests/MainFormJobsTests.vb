Imports System.Reflection

Public Class MainFormJobsTests
    ''' <summary>Picks a seed in the dialog and presses OK, as a user does.</summary>
    Private Shared Sub PickSeed(ByVal dialog As Form, ByVal index As Integer)
        dialog.Show()
        Dim list = CType(dialog.Controls.OfType(Of TabControl)().Single().TabPages(0).Controls(0), ListView)
        list.Items(index).Selected = True
        CType(dialog.Controls.Find("btnOk", True)(0), Button).PerformClick()
        dialog.Hide()
    End Sub

    Private Shared Sub CallPrivate(ByVal main As DataFile.MainForm, ByVal name As String, ParamArray args() As Object)
        ' Runs a private MainForm method or handler directly, in place of the menu or list event
        ' that would call it.
        GetType(DataFile.MainForm).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, args)
    End Sub

    <Fact>
    Public Sub ReportsAddOpenOnceKeepTheirNameOnCancelAndLeaveInStep()
        Using main As New DataFile.MainForm
            main.Show()
            Dim reports = main.PlugIns.SelectedMain.Reports
            PickSeed(main.AddReportDialog, 0)
            PickSeed(main.AddReportDialog, 2)
            Assert.Equal({"Identification", "Internal Exam"}, main.lsvReports.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal("InternalExamForm", reports(1).FormName)
            ' Adding reports through the dialog marks the file modified in the status bar.
            Assert.Equal("Modified", main.stpModified.Text)

            CallPrivate(main, "OpenReport", reports(1))
            CallPrivate(main, "OpenReport", reports(1))
            ' Opening the same report twice leaves one window.
            Assert.IsType(Of FenveNex.InternalExamForm)(main.MdiChildren.Single())

            ' A LabelEditEventArgs without a label stands for a cancelled edit, so the report
            ' keeps its name.
            CallPrivate(main, "lsvReports_AfterLabelEdit", main.lsvReports, New LabelEditEventArgs(1))
            Assert.Equal("Internal Exam", reports(1).Name)
            CallPrivate(main, "lsvReports_AfterLabelEdit", main.lsvReports, New LabelEditEventArgs(1, "Internal"))
            Assert.Equal("Internal", reports(1).Name)

            reports.RemoveAt(0)
            Assert.Equal("Internal", main.lsvReports.Items.Cast(Of ListViewItem).Single().Text)
            ' Removing the first report renumbers the remaining item's image to 0 and drops its
            ' image from the list. The other report's window stays open.
            Assert.Equal(0, main.lsvReports.Items(0).ImageIndex)
            Assert.Equal(1, main.imlReports.Images.Count)
            Assert.Single(main.MdiChildren)

            reports.RemoveAt(0)
            ' Removing a report whose window is open closes that window.
            Assert.Empty(main.MdiChildren)
        End Using
    End Sub

    <Fact>
    Public Sub ClosedReportWindowDoesNotFollowARename()
        Using main As New DataFile.MainForm
            main.Show()
            Dim reports = main.PlugIns.SelectedMain.Reports
            PickSeed(main.AddReportDialog, 1)
            CallPrivate(main, "OpenReport", reports(0))
            main.MdiChildren.Single().Close()
            Assert.Empty(main.MdiChildren)

            CallPrivate(main, "lsvReports_AfterLabelEdit", main.lsvReports, New LabelEditEventArgs(0, "Measures"))
            Assert.Equal("Measures", reports(0).Name)
            Assert.True(main.Visible)

            CallPrivate(main, "OpenReport", reports(0))
            Assert.Equal("Report - Measures", main.MdiChildren.Single().Text)
        End Using
    End Sub
End Class
