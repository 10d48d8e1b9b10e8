Imports System.Reflection
Imports LayeredImage

' The job tests call DFDiagram and its LayeredImage the way DiagramForm does; DiagramForm itself
' is not opened (its resources live elsewhere).
Public Class DiagramTests
    Private Shared Function Mark() As Bitmap
        Return New Bitmap(24, 24)
    End Function

    ' A diagram added from a seed, as MainForm.AddDiagramDialog_SelectionOK does.
    Private Shared Function AddDiagram(list As DFDiagram.DFDiagramList) As DFDiagram.DFDiagram
        ' AddDiagram returns list(0), so it only gives the new diagram when the list starts empty.
        ' Each test therefore builds a fresh DFDiagramList.
        list.Add("Body", "Front", Nothing, New Bitmap(200, 200))
        Return list(0)
    End Function

    ''' <summary>
    ''' LegendNotation is non-public, so it is reached by reflection through names written as
    ''' strings. If the type is renamed, GetType returns Nothing and the call chain throws at run
    ''' time; no build error appears.
    ''' </summary>
    Private Shared Function Legend(index As Integer) As String
        Return CStr(GetType(FenveNex.DemoDialog).Assembly.GetType("FenveNex.CodeLib.Integers.Format") _
            .GetMethod("LegendNotation", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {index}))
    End Function

    Private Shared Function Bounds(g As Glob) As Rectangle
        Return New Rectangle(g.Location, g.Size)
    End Function

    <Fact>
    Public Sub TraumaAddsLetteredLayerWithItsTypeAndMarksCaseModified()
        Dim list As New DFDiagram.DFDiagramList, d = AddDiagram(list), dirty = 0
        Dim added As New List(Of LayerListItemEventArgs)
        AddHandler d.LayerAdded, Sub(s, e) added.Add(e)
        AddHandler list.Dirtied, Sub(s, e) dirty += 1
        ' The loop adds 27 layers at indices 0 to 26. Index 26 is the first with a two-letter
        ' legend, "AA". Each add raises one Dirtied, which gives the count of 27.
        For i = 0 To 26 ' AddLayerAtPoint: a 24x24 mark centred on the drop point
            d.Diagram.Layers.Add("", "Trauma" & i, Mark(), New Point(88, 88))
        Next
        Assert.Equal({"A", "Z", "AA"}, {Legend(added(0).Index), Legend(added(25).Index), Legend(added(26).Index)})
        Assert.Equal("Trauma26", added(26).Layer.Category)
        ' The expected bounds put the glob's location at the point passed to Add, with the mark's
        ' own 24x24 size.
        Assert.Equal(New Rectangle(88, 88, 24, 24), Bounds(added(0).Layer.Globs(0)))
        Assert.Equal(27, dirty)
    End Sub

    <Fact>
    Public Sub MarkIsSelectedMovedResizedAndDeletedWithItsLayer()
        Dim list As New DFDiagram.DFDiagramList, d = AddDiagram(list), img = d.Diagram, dirty = 0
        img.Layers.Add("", "Cut", Mark(), New Point(10, 10))
        img.Layers.Add("", "Burn", Mark(), New Point(50, 50))
        Dim removed As New List(Of Integer), selections = 0
        AddHandler d.LayerRemoved, Sub(s, e) removed.Add(e.Index)
        AddHandler d.SelectedIndicesChanged, Sub(s, e) selections += 1
        AddHandler list.Dirtied, Sub(s, e) dirty += 1

        ' Burn's mark covers 50 to 73 on each axis, so (55, 55) hits only Burn. Cut at 10 to 33
        ' does not contain it. The hit selects layer 1, glob 0.
        img.SelectIndicesAtPoint(55, 55) ' click on the mark
        Assert.Same(img.Layers(1).Globs(0), img.SelectedGlob)
        img.SelectedIndices.SetIndices(0, 0) ' legend row A
        Assert.Same(img.Layers(0), img.SelectedLayer)
        With img.SelectedGlob
            .Resize(New Point(100, 100), .Size) ' move
            ' The new size is the dragged corner minus the location: 130 - 100 = 30 and 140 - 100
            ' = 40. That gives Rectangle(100, 100, 30, 40).
            .Resize(.Location, New Size(130 - .Location.X, 140 - .Location.Y)) ' SE box dragged to (130,140)
        End With
        Assert.Equal(New Rectangle(100, 100, 30, 40), Bounds(img.Layers(0).Globs(0)))
        ' The right and bottom edges sit at 130 and 140. So (129, 139) is the last pixel inside
        ' the moved mark, and the click lands on Cut's glob.
        img.SelectIndicesAtPoint(129, 139)
        img.SelectedLayer.Globs.Remove(img.SelectedGlob) ' Delete key

        Assert.Equal({0}, removed)
        Assert.Equal("Burn", img.Layers.Cast(Of Layer).Single().Category)
        Assert.Equal({-1, -1}, {img.SelectedIndices.layerIndex, img.SelectedIndices.globIndex})
        Assert.Equal(3, selections)
        Assert.Equal(3, dirty)
    End Sub

    <Fact>
    Public Sub EditTraumaOkWritesFieldsIntoTheLayer()
        Dim list As New DFDiagram.DFDiagramList, d = AddDiagram(list), img = d.Diagram, dirty = 0
        img.Layers.Add("", "Cut", Mark(), Point.Empty)
        Dim changed As New List(Of Integer)
        AddHandler d.LayerFieldsChanged, Sub(s, e) changed.Add(e.Index)
        AddHandler list.Dirtied, Sub(s, e) dirty += 1
        img.SelectedIndices.SetIndices(0, 0)
        With img.SelectedLayer ' EditTraumaForm.btnOK_Click
            .Fields("Location") = "Left arm"
            .Fields("Dimensions") = "2 cm"
            .Fields("Notes") = ""
        End With
        Assert.Equal({"Left arm", "2 cm"}, {img.Layers(0).Fields("LOCATION"), img.Layers(0).Fields("dimensions")})
        Assert.Equal({0, 0}, changed)
        Assert.Equal(2, dirty)
    End Sub

    <Fact>
    Public Sub NotesRenameAndDeleteReachTheWindowAndTheCase()
        Dim list As New DFDiagram.DFDiagramList, d = AddDiagram(list)
        Dim seen As New List(Of String)
        AddHandler list.Dirtied, Sub(s, e) seen.Add("dirty")
        AddHandler d.NameChanged, Sub(s, e) seen.Add("name " & d.Name)
        AddHandler d.Deleting, Sub(s, e) seen.Add("deleting")
        d.Fields("Notes") = "Bruised" ' txtNotes_TextChanged
        ' Writing the same Notes value a second time adds no event. The expected sequence shows
        ' that a rename raises Dirtied before NameChanged, and Remove raises Deleting before
        ' Dirtied.
        d.Fields("Notes") = "Bruised"
        d.Name = "Back"
        list.Remove(d)
        Assert.Equal("Bruised", d.Fields("Notes"))
        Assert.Equal({"dirty", "name Back", "dirty", "deleting", "dirty"}, seen)
    End Sub

    <Fact>
    Public Sub LayerListForwardsLayerAndGlobEventsWithIndicesWhileHeld()
        Dim img As New LayeredImage.LayeredImage(New Bitmap(10, 10)), log As New List(Of String)
        AddHandler img.LayerAdded, Sub(s, e) log.Add("L+" & e.Index)
        AddHandler img.LayerRemoved, Sub(s, e) log.Add("L-" & e.Index)
        AddHandler img.GlobAdded, Sub(s, e) log.Add("G+" & e.Indices.LayerIndex & e.Indices.GlobIndex)
        AddHandler img.GlobRemoved, Sub(s, e) log.Add("G-" & e.Indices.LayerIndex & e.Indices.GlobIndex)
        Dim a As New Layer("a"), b As New Layer("b")
        img.Layers.Add(a)
        ' Inserting b at index 0 moves a to index 1. The glob events concatenate layer and glob
        ' indices, so "G+10" means layer 1, glob 0. The final RemoveAt on a, made after a left the
        ' image, logs nothing.
        img.Layers.Insert(0, b)
        a.Globs.Add(Mark(), Point.Empty)
        a.Globs.Add(Mark(), Point.Empty)
        a.Globs.RemoveAt(0)
        img.Layers.Remove(a)
        a.Globs.RemoveAt(0)
        Assert.Equal({"L+0", "L+0", "G+10", "G+11", "G-10", "L-1"}, log)
    End Sub

    <Fact>
    Public Sub HitTestFindsTheTopmostLayerAndGlob()
        Dim img As New LayeredImage.LayeredImage(New Bitmap(10, 10))
        img.Layers.Add("", "Under", Mark(), New Point(0, 0))
        img.Layers.Add("", "Over", Mark(), New Point(10, 10))
        img.Layers(1).Globs.Add(Mark(), New Point(12, 12))
        ' Under spans 0 to 23, Over spans 10 to 33, and Over's second glob spans 12 to 35. So (11,
        ' 11) resolves to the higher layer and (15, 15) to its later glob. (24, 5) is just past
        ' Under's right edge and above Over, so it hits nothing.
        Dim hits = {New Point(5, 5), New Point(11, 11), New Point(15, 15), New Point(24, 5), New Point(40, 40)} _
            .Select(Function(p) img.GetIndicesAtPoint(p)).Select(Function(i) i.LayerIndex & "," & i.GlobIndex)
        Assert.Equal({"0,0", "1,0", "1,1", "-1,-1", "-1,-1"}, hits)
    End Sub

    <Fact>
    Public Sub SelectionIsClearedOnlyWhenItsGlobOrLayerGoes()
        Dim img As New LayeredImage.LayeredImage(New Bitmap(10, 10))
        For i = 0 To 2
            img.Layers.Add("", "T", Mark(), Point.Empty)
        Next
        img.Layers(1).Globs.Add(Mark(), Point.Empty)
        img.SelectedIndices = New DoubleIndex(0, 0)
        ' Both removals come after the selected (0, 0), so the selection is left unchanged.
        ' Removing the selected glob itself clears the layer index. Removing the selected layer
        ' clears both indices.
        img.Layers.RemoveAt(2)
        img.Layers(1).Globs.RemoveAt(1)
        Assert.Equal({0, 0}, {img.SelectedIndices.layerIndex, img.SelectedIndices.globIndex})
        img.SelectedIndices.SetIndices(1, 0)
        img.Layers(1).Globs.RemoveAt(0)
        Assert.Equal(-1, img.SelectedIndices.layerIndex)
        img.SelectedIndices.SetIndices(0, 0)
        img.Layers.RemoveAt(0)
        Assert.Equal({-1, -1}, {img.SelectedIndices.layerIndex, img.SelectedIndices.globIndex})
    End Sub

    <Fact>
    Public Sub SelectionFollowsItsGlobWhenAnEarlierGlobOrLayerGoes()
        Dim img As New LayeredImage.LayeredImage(New Bitmap(10, 10))
        For i = 0 To 2
            img.Layers.Add("", "T", Mark(), Point.Empty)
        Next
        img.Layers(2).Globs.Add(Mark(), Point.Empty)
        img.SelectedIndices = New DoubleIndex(2, 1)
        Dim selected = img.SelectedGlob
        ' Removing glob 0 shifts the selection from (2, 1) to (2, 0). Removing layer 0 then shifts
        ' it to (1, 0). The assertion checks that it still refers to the same glob object.
        img.Layers(2).Globs.RemoveAt(0)
        img.Layers.RemoveAt(0)
        Assert.Same(selected, img.SelectedGlob)
    End Sub

    <Fact>
    Public Sub ListsForwardOnlyItemsHeldAfterReplaceOrClear()
        Dim layers As New LayerList, globs As New GlobList, log As New List(Of String)
        AddHandler layers.LayerNameChanged, Sub(s, e) log.Add("L" & e.Index)
        AddHandler globs.Dirtied, Sub(s, e) log.Add("G")
        Dim a As New Layer("a"), b As New Layer("b"), g As New Glob(Mark(), Point.Empty), h As New Glob(Mark(), Point.Empty)
        layers.Add(a)
        globs.Add(g)
        layers(0) = b
        globs(0) = h
        log.Clear()
        a.Name = "x" : g.Rotation = 1 ' replaced
        b.Name = "y" : h.Rotation = 1 ' held
        layers.Clear()
        globs.Clear()
        b.Name = "z" : h.Rotation = 2 ' cleared
        Assert.Equal({"L0", "G"}, log)
    End Sub

    <Fact>
    Public Sub LoadedPictureStartsWithNoSelectionAndSelects()
        Dim img As New LayeredImage.LayeredImage(New Bitmap(10, 10)), stream As New IO.MemoryStream, changes = 0
        img.Layers.Add("", "T", Mark(), Point.Empty)
        Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' The image is round-tripped through BinaryFormatter, and the handler is attached only to
        ' the loaded copy. The test expects no selection after loading, and exactly one change
        ' event once it is set.
        formatter.Serialize(stream, img)
        stream.Position = 0
        Dim loaded = CType(formatter.Deserialize(stream), LayeredImage.LayeredImage)
        AddHandler loaded.SelectedIndicesChanged, Sub(s, e) changes += 1
        Assert.Null(loaded.SelectedGlob)
        loaded.SelectedIndices.SetIndices(0, 0)
        Assert.Same(loaded.Layers(0).Globs(0), loaded.SelectedGlob)
        Assert.Equal(1, changes)
    End Sub

    <Fact>
    Public Sub DiagramRemovesALayerOnlyWithItsFirstGlob()
        Dim list As New DFDiagram.DFDiagramList, layers = AddDiagram(list).Diagram.Layers
        layers.Add("", "A", Mark(), Point.Empty)
        layers.Add("", "B", Mark(), Point.Empty)
        layers(0).Globs.Add(Mark(), Point.Empty)
        ' Removing glob 1 of layer A keeps both layers. Only removing glob 0 deletes the layer,
        ' which leaves B alone.
        layers(0).Globs.RemoveAt(1)
        Assert.Equal(2, layers.Count)
        layers(0).Globs.RemoveAt(0)
        Assert.Equal("B", layers.Cast(Of Layer).Single().Category)
    End Sub

    <Fact>
    Public Sub GlobTakesEitherCornerOrderAndResizesWithOneEvent()
        ' The corners are given bottom-right first, and the glob still takes the smaller one as
        ' its location: (10, 20) with size 30 - 10 = 20 by 40 - 20 = 20. A Resize to its current
        ' bounds raises nothing, so only the second Resize counts.
        Dim g As New Glob(Mark(), New Point(30, 40), New Point(10, 20)), events = 0
        Assert.Equal(New Rectangle(10, 20, 20, 20), Bounds(g))
        Assert.True(g.IsAtPoint(15, 25))
        AddHandler g.Dirtied, Sub(s, e) events += 1
        g.Resize(g.Location, g.Size)
        g.Resize(5, 6, 7, 8)
        Assert.Equal(New Rectangle(5, 6, 7, 8), Bounds(g))
        Assert.Equal(1, events)
    End Sub

    <Fact>
    Public Sub LegendNotationCountsLikeSpreadsheetColumns()
        ' Each length adds a block of 26^n indices. One letter covers 0 to 25, two letters 26 to
        ' 701, and three letters 702 to 18277. As a worked case, AZY is 702 + 0 * 676 + 25 * 26 +
        ' 24 = 1376. The test also expects -1 to give Nothing.
        Assert.Equal({"A", "Z", "AA", "AZ", "BA", "ZZ", "AAA"}, {0, 25, 26, 51, 52, 701, 702}.Select(Function(i) Legend(i)))
        Assert.Equal({"AZY", "AZZ", "BAA", "ZZZ", "AAAA"}, {1376, 1377, 1378, 18277, 18278}.Select(Function(i) Legend(i)))
        Assert.Null(Legend(-1))
    End Sub

    <Fact>
    Public Sub SelectionBoxesRingTheSelectedGlobClockwiseFromNorthWest()
        Dim img As New LayeredImage.LayeredImage(New Bitmap(100, 100))
        img.Layers.Add("", "Cut", New Bitmap(31, 21), New Point(10, 20))
        Using box As New LayeredImagePictureBox.LayeredImagePictureBox With {.Size = New Size(100, 100), .LayeredImage = img}
            Dim shot As New Bitmap(100, 100)
            ' OnPaint is invoked by reflection, so the box draws into the bitmap without being
            ' shown. The selection boxes are only found after a paint.
            Dim paint = Sub()
                            Using g = Graphics.FromImage(shot)
                                GetType(Control).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance) _
                                    .Invoke(box, {New PaintEventArgs(g, box.ClientRectangle)})
                            End Using
                        End Sub
            ' The points are listed clockwise from the north-west around a glob spanning x 10 to
            ' 41 and y 20 to 41: north, north-east, east, south-east, south, south-west, west.
            ' They map to box indices 0 to 7.
            Dim corners = {New Point(3, 13), New Point(22, 13), New Point(41, 13), New Point(41, 27),
                           New Point(41, 41), New Point(22, 41), New Point(3, 41), New Point(3, 27)}
            img.SelectedIndices.SetIndices(0, 0)
            paint()
            Assert.Equal(Enumerable.Range(0, 8), corners.Select(Function(p) box.GetSelectionBoxIndexAtPoint(p)))
            Assert.Equal(Color.Lime.ToArgb(), shot.GetPixel(28, 19).ToArgb())
            ' (20, 30) is inside the glob but on no box, so it returns -1. After the selection is
            ' cleared and the box repainted, every corner returns -1.
            Assert.Equal(-1, box.GetSelectionBoxIndexAtPoint(20, 30))
            img.SelectedIndices.SetIndices(-1, -1)
            paint()
            Assert.All(corners, Sub(p) Assert.Equal(-1, box.GetSelectionBoxIndexAtPoint(p)))
        End Using
    End Sub
End Class
