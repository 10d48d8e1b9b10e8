Imports FileStates = BinarySerialization.IOpenFormatFilePersist.FileStates

Public Class StartTests
    ''' <summary>
    ''' Single throws unless the dialog holds exactly one TabControl, so this also checks the
    ''' dialog's layout.
    ''' </summary>
    Private Shared Function TabTexts(ByVal dialog As Form) As String()
        Return dialog.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray()
    End Function

    <Fact>
    Public Sub StartSelectsThePlugInWithANewCaseAndSeedDialogs()
        ' Building the form loads and selects the plug-in. The asserts expect exactly one plug-in,
        ' a new file, and status texts and dialogs that match that plug-in.
        Using main As New DataFile.MainForm
            Assert.Equal(1, main.PlugIns.Count)
            Assert.IsType(Of FenveNex.Main)(main.PlugIns.SelectedMain)
            Assert.Equal(FileStates.NewFile, main.PlugIns.SelectedMain.FileState)
            Assert.Equal("Medical Examiner Case File", main.stpPlugIn.Text)
            Assert.Equal("New", main.stpFileState.Text)
            ' The diagram dialog and the report dialog each show exactly one tab, and the selected
            ' plug-in has four report bases.
            Assert.Equal({"Body"}, TabTexts(main.AddDiagramDialog))
            Assert.Equal({"Reports"}, TabTexts(main.AddReportDialog))
            Assert.Equal(4, main.PlugIns.SelectedMain.ReportBases.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PathHelpersSplitOnBackslashAndThePlatformSeparator()
        Dim separator As String = IO.Path.DirectorySeparatorChar
        ' The first path always uses backslashes, and the second uses the current platform's
        ' separator. On Windows both forms use the same character, and elsewhere the helpers must
        ' accept either one.
        For Each path In {"C:\cases\b.c.jpg", String.Join(separator, {"", "cases", "b.c.jpg"})}
            ' Removing 8 characters strips the 7-character "b.c.jpg" and its separator, so
            ' "C:\cases\b.c.jpg" gives "C:\cases" and the expected folder has no trailing
            ' separator.
            Dim folder As String = path.Substring(0, path.Length - 8)
            Assert.Equal(folder, DataFile.CodeLib.IO.FileInformation.GetDirectory(path))
            Assert.Equal(folder, FenveNex.CodeLib.IO.FileInformation.GetDirectory(path))
            Assert.Equal(folder, PlugInManager.CodeLib.IO.FileInformation.GetDirectory(path))
            ' Only the last extension is removed, so "b.c.jpg" gives "b.c".
            Assert.Equal("b.c", DataFile.CodeLib.IO.FileInformation.GetFileTitle(path))
            Assert.Equal("b.c", FenveNex.CodeLib.IO.FileInformation.GetFileTitle(path))
            Assert.Equal("b.c", PlugInManager.CodeLib.IO.FileInformation.GetFileTitle(path))
            Assert.Equal("b.c.jpg", DataFile.CodeLib.IO.FileInformation.GetFileFullTitle(path))
            Assert.Equal("b.c.jpg", FenveNex.CodeLib.IO.FileInformation.GetFileFullTitle(path))
            Assert.Equal("b.c.jpg", PlugInManager.CodeLib.IO.FileInformation.GetFileFullTitle(path))
        Next
        ' A bare file name with no separator still gives its title in this copy of the helpers.
        Assert.Equal("b", PlugInManager.CodeLib.IO.FileInformation.GetFileTitle("b.jpg"))
        ' The dot in the folder "my.pics" is not taken as an extension, so the title is "photo"
        ' and the extension is empty.
        Assert.Equal("photo", DataFile.CodeLib.IO.FileInformation.GetFileTitle("C:\my.pics\photo"))
        Assert.Equal("", DataFile.CodeLib.IO.FileInformation.GetExtension("C:\my.pics\photo"))
        ' For a path with no separator, this copy of GetDirectory throws instead of returning an
        ' empty folder.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() DataFile.CodeLib.IO.FileInformation.GetDirectory("b.jpg"))
    End Sub
End Class
