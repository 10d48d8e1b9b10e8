Imports DFReport
Imports MediaBases

Public Class MediaBasesTests
    <Fact>
    Public Sub ListItemEventsCarryIndexAndValue()
        Dim reports As New DFReportList
        Dim added As New List(Of MediaListItemEventArgs)
        Dim removed As New List(Of MediaListItemEventArgs)
        Dim renamed As New List(Of MediaListItemEventArgs)
        AddHandler reports.ItemAdded, Sub(s, e) added.Add(e)
        AddHandler reports.ItemRemoved, Sub(s, e) removed.Add(e)
        AddHandler reports.ItemNameChanged, Sub(s, e) renamed.Add(e)
        reports.Add("Identification", "Forms", "IdentificationForm")
        reports.Add("Toxicology", "Forms", "ToxicologyAndVitreousForm")
        Dim second As DFReport.DFReport = reports(1)
        second.Name = "Toxicology And Vitreous"
        reports.RemoveAt(0)

        ' Each event carries the item's index at the time of the change, along with the item
        ' itself.
        Assert.Equal({0, 1}, added.Select(Function(e) e.Index))
        Assert.Same(second, added(1).Value)
        Assert.Equal(1, renamed.Single().Index)
        Assert.Equal("Toxicology And Vitreous", renamed.Single().Value.Name)
        ' The removal reports the old index and the item that was removed.
        Assert.Equal(0, removed.Single().Index)
        Assert.Equal("Identification", removed.Single().Value.Name)
    End Sub

    <Fact>
    Public Sub ReplacedItemIsUnhookedAndNewOneHooked()
        Dim reports As New DFReportList, log As New List(Of String)
        AddHandler reports.ItemNameChanged, Sub(s, e) log.Add("name " & e.Index)
        AddHandler reports.ItemFormNameChanged, Sub(s, e) log.Add("form " & e.Index)
        reports.Add("Identification", "IdentificationForm")
        Dim old As DFReport.DFReport = reports(0), report As New DFReport.DFReport("Toxicology", "ToxicologyAndVitreousForm")
        AddHandler old.Deleting, Sub() log.Add("deleting")
        ' Replacing an item through the indexer raises Deleting on the old item. Its later Name
        ' and FormName changes are no longer reported, while the new item's changes are reported
        ' at index 0.
        reports(0) = report
        old.Name = "Old" : old.FormName = "OldForm"
        report.Name = "New" : report.FormName = "NewForm"
        Assert.Equal({"deleting", "name 0", "form 0"}, log)

        Dim diagrams As New DFDiagram.DFDiagramList, changed As New List(Of Integer)
        AddHandler diagrams.ItemDiagramChanged, Sub(s, e) changed.Add(e.Index)
        diagrams.Add("Front", New Bitmap(1, 1))
        Dim front As DFDiagram.DFDiagram = diagrams(0), back As New DFDiagram.DFDiagram("Back", New Bitmap(1, 1))
        diagrams(0) = back
        front.Diagram = New LayeredImage.LayeredImage(New Bitmap(1, 1))
        back.Diagram = New LayeredImage.LayeredImage(New Bitmap(1, 1))
        ' The same holds for diagrams: only the replacement's change is reported, at index 0.
        Assert.Equal({0}, changed)
    End Sub

    <Fact>
    Public Sub CloneKeepsFieldsApart()
        Dim report As New DFReport.DFReport("Identification", "Forms", "IdentificationForm")
        report.Fields("Notes") = "first"
        report.InPresentation = True
        ' The clone copies name, form name and InPresentation but gets its own Fields, so the
        ' later edit to the copy leaves the original's "first".
        Dim copy As DFReport.DFReport = CType(CType(report, ICloneable).Clone(), DFReport.DFReport)
        copy.Fields("Notes") = "second"

        Assert.Equal("first", report.Fields("Notes"))
        Assert.Equal("Identification", copy.Name)
        Assert.Equal("IdentificationForm", copy.FormName)
        Assert.True(copy.InPresentation)
    End Sub
End Class
