Imports System.Runtime.Serialization.Formatters.Binary
Imports TaldeTo

Public Class SeedAndPlugInInfoTests
    <Fact>
    Public Sub SeedListLoadsWithCategoriesInFirstSeenOrder()
        Dim saved As New DFReportSeedList
        For Each pair In {({"Body", "Exam"}), ({"Toxicology", "Lab"}), ({"Internal", "Exam"})}
            ' Casting to IList reaches Add. The category sequence is Exam, Lab, Exam, so the
            ' second Exam is a duplicate that Categories must drop.
            CType(saved, IList).Add(New DFReportSeed With {.Name = pair(0), .Category = pair(1), .FormName = pair(0) & "Form"})
        Next
        Dim path As String = IO.Path.GetTempFileName()
        Using stream As New IO.FileStream(path, IO.FileMode.Create)
            ' The list is written with BinaryFormatter, the same format that FromFile reads back
            ' into an existing list.
            Call New BinaryFormatter().Serialize(stream, saved)
        End Using

        Dim loaded As New DFReportSeedList
        ' FromFile returns Nothing when the load succeeds.
        Assert.Null(loaded.FromFile(path))
        Assert.Equal(3, loaded.Count)
        Assert.Equal("InternalForm", loaded(2).FormName)
        Assert.Equal(New Object() {"Exam", "Lab"}, loaded.Categories.ToArray())
        ' A missing file gives a non-null result, and the items loaded earlier stay, so the count
        ' is still 3.
        Assert.NotNull(loaded.FromFile(path & ".missing"))
        Assert.Equal(3, loaded.Count)
    End Sub

    <Fact>
    Public Sub PlugInInfoSortsByNameIgnoringCase()
        Dim infos As New ArrayList From {
            New PlugInInfo.PlugInInfo("zeta", New Version(1, 0), ""),
            New PlugInInfo.PlugInInfo("Alpha", New Version(2, 0), ""),
            Nothing,
            New PlugInInfo.PlugInInfo("beta", New Version(3, 0), "")}
        ' After sorting by name with case ignored, the Nothing entry ends up after all three named
        ' entries.
        infos.Sort(New PlugInInfo.PlugInInfo.ComparerByName)
        Assert.Equal({"Alpha", "beta", "zeta"}, infos.Cast(Of PlugInInfo.PlugInInfo).Take(3).Select(Function(p) p.Name))
        Assert.Null(infos(3))
    End Sub
End Class
