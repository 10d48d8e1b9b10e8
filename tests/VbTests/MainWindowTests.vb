Imports System.Reflection
Imports DataFileInterfaces

Public Class MainWindowTests

    ''' <summary>The plug-in side of Data > Add, Rename, Presentation, Delete and File Close.</summary>
    <Fact>
    Public Sub PlugInForwardsMediaEventsAndKeepsTheDirtyState()
        Dim main As IDataFilePlugIn = New FenveNex.Main
        Dim seen As New List(Of String)
        Dim dirtyChanges As Integer
        ' Each entry records the event, index, item name and whether the sender is the plug-in
        ' itself. Every trailing "True" therefore shows the media lists' events re-raised with the
        ' plug-in as sender.
        Dim note = Sub(what As String, s As Object, e As MediaBases.MediaListItemEventArgs) seen.Add(what & e.Index & e.Value.Name & (s Is main))
        AddHandler main.DiagramAdded, Sub(s, e) note("diagram+", s, e)
        AddHandler main.ImageAdded, Sub(s, e) note("image+", s, e)
        AddHandler main.ReportAdded, Sub(s, e) note("report+", s, e)
        AddHandler main.ReportNameChanged, Sub(s, e) note("name", s, e)
        AddHandler main.ReportInPresentationChanged, Sub(s, e) note("shown", s, e)
        AddHandler main.ReportRemoved, Sub(s, e) note("report-", s, e)
        AddHandler main.IsDirtyChanged, Sub(s, e) dirtyChanges += 1
        main.NewFile()
        Assert.False(main.IsDirty)

        main.Diagrams.Add("Body", "Diagrams", SystemIcons.Application, New Bitmap(8, 8))
        main.Images.Add(New DFImage.DFImage("scan", New Bitmap(8, 8)))
        main.Reports.Add("Identification", "Forms", SystemIcons.Application, "IdentificationForm")
        main.Reports.Add("Body", "Forms", SystemIcons.Application, "BodyMeasurementsForm")
        main.Reports(1).Name = "Body Measurements"
        main.Reports(1).InPresentation = True
        main.Reports.RemoveAt(0)

        ' The removal reports index 0 together with the item that was removed, Identification.
        Assert.Equal({"diagram+0BodyTrue", "image+0scanTrue", "report+0IdentificationTrue", "report+1BodyTrue",
                      "name1Body MeasurementsTrue", "shown1Body MeasurementsTrue", "report-0IdentificationTrue"}, seen)
        Assert.True(main.IsDirty)
        ' Seven changes raise IsDirtyChanged once, on the move from clean to dirty.
        Assert.Equal(1, dirtyChanges)

        main.CloseFile()
        Assert.False(main.IsDirty)
        ' CloseFile clears the dirty flag, returns to NoFile and, as the next line checks, empties
        ' all three lists.
        Assert.Equal(BinarySerialization.IOpenFormatFilePersist.FileStates.NoFile, main.FileState)
        Assert.Equal(0, main.Reports.Count + main.Images.Count + main.Diagrams.Count)
    End Sub

    ''' <summary>Opens the report's form the way MainForm.OpenReport does.</summary>
    Private Shared Function OpenForm(ByVal typeName As String, ByVal item As MediaBases.MediaBase) As Form
        ' The form type is found by name in the FenveNex assembly and built with the media item as
        ' its only constructor argument. Show creates its controls before the test reads them.
        OpenForm = CType(GetType(FenveNex.Main).Assembly.CreateInstance("FenveNex." & typeName, False,
            BindingFlags.CreateInstance, Nothing, {item}, Nothing, Nothing), Form)
        OpenForm.Show()
    End Function

    Private Shared Function Box(ByVal form As Form, ByVal name As String) As TextBox
        ' Find searches nested containers too; a missing name makes the (0) index throw.
        Return CType(form.Controls.Find(name, True)(0), TextBox)
    End Function

    <Fact>
    Public Sub ReportFormsKeepTypedTextInFieldsAndShowItAgain()
        Dim main As IDataFilePlugIn = New FenveNex.Main
        Dim changes As Integer
        AddHandler main.Reports.Dirtied, Sub(s, e) changes += 1
        main.NewFile()
        Dim measurements = {"HeelToKnee", "HeelToCrotch", "HeelToNavel", "HeelToClavicle", "HeelToTopOfHead",
            "FingertipsToElbow", "FingertipsToArmpitCenter", "NavelToClavicle", "UpperBodyWidth", "LowerBodyWidth"}
        For Each formName In {"IdentificationForm", "BodyMeasurementsForm", "InternalExamForm", "ToxicologyAndVitreousForm"}
            main.Reports.Add(formName, "Forms", SystemIcons.Application, formName)
            Dim report As DFReport.DFReport = main.Reports(main.Reports.Count - 1)
            ' The reset limits the count to this form's two openings. For BodyMeasurementsForm the
            ' notes box plus ten measurement boxes give 11.
            changes = 0
            Using form = OpenForm(report.FormName, report)
                Assert.True(report.IsOpen)
                Box(form, "txtNotes").Text = "notes of " & formName
                If formName = "BodyMeasurementsForm" Then
                    ' Each value is the key's length as text, for example "10" for HeelToKnee, so
                    ' every box gets a distinct, checkable value.
                    For Each key In measurements : Box(form, "txt" & key).Text = key.Length.ToString() : Next
                End If
                form.Close()
            End Using
            Assert.False(report.IsOpen)
            ' After the form closes, the typed notes are found in the report's Fields under
            ' "Notes".
            Assert.Equal("notes of " & formName, report.Fields("Notes"))
            Using form = OpenForm(report.FormName, report)
                Assert.Equal("notes of " & formName, Box(form, "txtNotes").Text)
                If formName = "BodyMeasurementsForm" Then
                    ' The values are checked twice, in the report's fields and in the boxes of the
                    ' reopened form.
                    Assert.Equal(measurements.Select(Function(k) k.Length.ToString()), measurements.Select(Function(k) report.Fields(k)))
                    Assert.Equal(measurements.Select(Function(k) k.Length.ToString()), measurements.Select(Function(k) Box(form, "txt" & k).Text))
                End If
            End Using
            Assert.Equal(If(formName = "BodyMeasurementsForm", 11, 1), changes) ' each typed box once, reopening none
        Next
    End Sub

    <Fact>
    Public Sub ReportFormsEditDeleteRemovesTheSelectionOfTheActiveBox()
        Dim main As IDataFilePlugIn = New FenveNex.Main
        main.NewFile()
        For Each names In {({"IdentificationForm", "txtPhysicalFeaturesEyeColor"}), ({"BodyMeasurementsForm", "txtHeelToKnee"}), ({"ToxicologyAndVitreousForm", "TextBox1"})}
            main.Reports.Add(names(0), "Forms", SystemIcons.Application, names(0))
            Using form = OpenForm(names(0), main.Reports(main.Reports.Count - 1))
                Dim notes = Box(form, "txtNotes"), active = Box(form, names(1))
                notes.Text = "notes" : notes.SelectAll()
                active.Text = "12" : form.ActiveControl = active : active.SelectAll()
                ' The Edit menu's popup handler has to run first; the next line then finds
                ' mmiDelete enabled.
                form.GetType().GetMethod("mnuEdit_Popup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
                Dim delete = CType(form.GetType().GetProperty("mmiDelete", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), MenuItem)
                Assert.True(delete.Enabled)
                delete.PerformClick()
                ' Delete clears only the selection of the active box, even though the notes box
                ' also has all its text selected.
                Assert.Equal({"", "notes"}, {active.Text, notes.Text})
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ImageFormKeepsNotesAndFollowsRenameAndDelete()
        Dim main As IDataFilePlugIn = New FenveNex.Main
        main.NewFile()
        main.Images.Add(New DFImage.DFImage("scan", New Bitmap(8, 8)))
        Dim image As DFImage.DFImage = main.Images(0)
        Using form = OpenForm("ImageForm", image)
            Box(form, "txtNotes").Text = "scar"
            ' The notes reach the image's fields while the form is still open, before any close.
            Assert.Equal("scar", image.Fields("Notes"))
            image.Name = "left arm"
            ' The open form's title follows a rename, keeping the "Image - " prefix.
            Assert.Equal("Image - left arm", form.Text)
            main.Images.RemoveAt(0)
            ' Removing the image from the list closes its form.
            Assert.False(image.IsOpen)
        End Using
    End Sub
End Class
