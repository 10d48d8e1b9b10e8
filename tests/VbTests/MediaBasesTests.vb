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

        Assert.Equal({0, 1}, added.Select(Function(e) e.Index))
        Assert.Same(second, added(1).Value)
        Assert.Equal(1, renamed.Single().Index)
        Assert.Equal("Toxicology And Vitreous", renamed.Single().Value.Name)
        Assert.Equal(0, removed.Single().Index)
        Assert.Equal("Identification", removed.Single().Value.Name)
    End Sub

    <Fact>
    Public Sub CloneKeepsFieldsApart()
        Dim report As New DFReport.DFReport("Identification", "Forms", "IdentificationForm")
        report.Fields("Notes") = "first"
        report.InPresentation = True
        Dim copy As DFReport.DFReport = CType(CType(report, ICloneable).Clone(), DFReport.DFReport)
        copy.Fields("Notes") = "second"

        Assert.Equal("first", report.Fields("Notes"))
        Assert.Equal("Identification", copy.Name)
        Assert.Equal("IdentificationForm", copy.FormName)
        Assert.True(copy.InPresentation)
    End Sub
End Class
