Imports System.Reflection
Imports PlugInManager
Imports DI = DataIcon

Public Class LibraryTests
    ''' <summary>
    ''' Calls one of Control's protected On* handlers by reflection, so a test can fake mouse input
    ''' without a real pointer. The name must match a nonpublic instance method declared on Control.
    ''' Otherwise GetMethod returns Nothing and the Invoke fails.
    ''' </summary>
    Private Shared Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    <Fact>
    Public Sub DataIconListSavesAndLoads()
        Dim icon As New Icon(SystemIcons.Application, 16, 16), bytes As New IO.MemoryStream
        icon.Save(bytes)
        ' GetBuffer exposes the stream's own array, so this edit is seen by the ToArray call on
        ' the next line.
        bytes.GetBuffer()(2) = 2 ' type 2 makes the .ico stream a .cur stream
        Dim cursor As New Cursor(New IO.MemoryStream(bytes.ToArray()))
        Dim saved As New DI.DataIconList, log As String = ""
        AddHandler saved.IsDirtyChanged, Sub() log &= "dirty "
        AddHandler saved.FileNameChanged, Sub() log &= "name "
        AddHandler saved.IsNewChanged, Sub() log &= "new "
        saved.Add("Stab", "Sharp", icon, Nothing, cursor, Nothing)
        saved.Add("bruise", "Blunt", icon, icon, cursor, cursor)
        saved.Add("Cut", "Sharp", icon, Nothing, Nothing, Nothing)
        Dim path As String = IO.Path.GetTempFileName()
        Assert.Null(saved.ToFile(path))
        ' Three Adds and one save leave only two "dirty" entries, so IsDirtyChanged is expected to
        ' fire when the state flips, not once per Add.
        Assert.Equal("dirty name dirty new ", log)

        Dim loaded As New DI.DataIconList
        Assert.Null(loaded.FromFile(path))
        Assert.Equal({"Stab", "bruise", "Cut"}, loaded.Cast(Of DI.DataIcon).Select(Function(i) i.Name))
        ' "Sharp" is used twice but appears once, so Categories holds each category once, in
        ' first-seen order.
        Assert.Equal(New Object() {"Sharp", "Blunt"}, loaded.Categories.ToArray())
        Assert.Equal(icon.Size, loaded(1).HotIcon.Size)
        Assert.IsType(Of Cursor)(loaded(1).HotCursor) ' Mono deserializes a cursor empty
        Assert.Equal(path, loaded.FileName)
        Assert.False(loaded.IsDirty OrElse loaded.IsNew)
        Assert.IsType(Of IO.FileNotFoundException)(loaded.FromFile(path & ".missing"))
        Assert.Equal(3, loaded.Count)

        Dim icons As New ArrayList From {loaded(2), Nothing, loaded(1), loaded(0)}
        icons.Sort(New DI.DataIcon.ComparerByName)
        ' The order bruise, Cut, Stab means names compare without regard to case. An ordinal
        ' compare would put "bruise" after "Stab".
        Assert.Equal({"bruise", "Cut", "Stab"}, icons.Cast(Of DI.DataIcon).Take(3).Select(Function(i) i.Name))
        ' "Blunt" sorts before "Sharp", so the single Blunt item, bruise, comes first.
        icons.Sort(New DI.DataIcon.ComparerByCategory)
        Assert.Equal("bruise", icons(0).Name)
        Assert.Null(icons(3))
    End Sub

    <Fact>
    Public Sub DataIconListLoadsOnlyIconFiles()
        ' The four data files are expected next to the DataIcon assembly.
        Dim folder As String = IO.Path.GetDirectoryName(GetType(DI.DataIconList).Assembly.Location)
        For Each name In {"tbric.dat", "dgmtbxic.dat", "imgtbxic.dat", "dgmdatic.dat"}
            ' Held open by another reader: a load only reads.
            Using reader As New IO.FileStream(IO.Path.Combine(folder, name), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                ' Nothing from FromFile means each shipped file loaded. The open reader allows
                ' only other readers, so a load that asked for write access would fail here.
                Assert.Null(New DI.DataIconList().FromFile(reader.Name))
            End Using
        Next
        Dim path As String = IO.Path.GetTempFileName()
        ' This writes a well-formed file that holds a Hashtable instead of an icon list. The load
        ' on the next line must reject it by returning a SerializationException.
        Assert.Null(New DI.CodeLib.Serialization.Binary.ClosedFormatFilePersist().ToFile(path, New Hashtable))
        Assert.IsType(Of Runtime.Serialization.SerializationException)(New DI.DataIconList().FromFile(path))
    End Sub

    <Fact>
    Public Sub DataIconOpenPersistWalksFileStates()
        Dim persist As New DI.CodeLib.Serialization.Binary.OpenFormatFilePersist, log As String = ""
        ' Logging previous>current makes each transition visible, including the start from NoFile.
        AddHandler persist.FileStateChanged, Sub(s, e) log &= $"{e.PreviousFileState}>{e.CurrentFileState} "
        AddHandler persist.IsDirtyChanged, Sub() log &= "dirty "
        persist.NewFile()
        persist.Dirty()
        ' Unlike DataIconList.ToFile, this persister reports success with True.
        Assert.True(persist.ToFile("saved", IO.Path.GetTempFileName()))
        persist.CloseFile()
        ' Dirty logs once, and the save logs a second "dirty" as it clears the flag before moving
        ' NewFile>Open. CloseFile then returns to NoFile.
        Assert.Equal("NoFile>NewFile dirty dirty NewFile>Open Open>NoFile ", log)
    End Sub

    <Theory>
    <InlineData(GetType(FenveNex.CodeLib.Strings.CaseInsensitiveStringDictionary))>
    <InlineData(GetType(Global.DFDiagram.CodeLib.Strings.CaseInsensitiveStringDictionary))>
    <InlineData(GetType(LayeredImage.CodeLib.Strings.CaseInsensitiveStringDictionary))>
    <InlineData(GetType(MediaBases.CodeLib.Strings.CaseInsensitiveStringDictionary))>
    Public Sub StringDictionariesDirtyOncePerChange(type As Type)
        ' The dictionary is held as Object, so Add, Remove and the indexer bind late and the same
        ' code runs for each assembly's type.
        Dim fields As Object = Activator.CreateInstance(type)
        Dim dirtied As Integer, count As EventHandler = Sub() dirtied += 1, ev As EventInfo = type.GetEvent("Dirtied")
        ' CreateDelegate rebinds the EventHandler lambda to the event's own delegate type, which
        ' may differ between the tested types.
        ev.AddEventHandler(fields, [Delegate].CreateDelegate(ev.EventHandlerType, count.Target, count.Method))
        fields.Add("Name", "Ann")
        fields("name") = "Ann"
        fields("NAME") = "Bo"
        fields("Age") = "40"
        fields.Remove("age")
        fields.Remove("age")
        ' Worked count: the Add is 1, "name" = "Ann" keeps the value and counts 0, "NAME" = "Bo"
        ' is 2, "Age" is 3, and the first Remove is 4. The second Remove finds no key and counts
        ' 0.
        Assert.Equal(4, dirtied)
        ' Adding a key that differs only in case counts as a duplicate.
        Assert.Throws(Of ArgumentException)(Sub() fields.Add("nAme", "x"))
        Assert.True(fields.Contains("nAmE"))
        ' Only one entry is left, and its key carries the casing of the last write ("NAME"), not
        ' of the first Add.
        Assert.Equal("NAME", CType(fields, IEnumerable).Cast(Of DictionaryEntry).Single().Key)

        ' The clone has the same type and its own storage. Editing it leaves the original at "Bo"
        ' and raises no Dirtied on the original's handler, so the count stays 4.
        Dim copy As Object = CType(fields, ICloneable).Clone()
        Assert.IsType(type, copy)
        copy("name") = "Cy"
        Assert.Equal("Bo", fields("Name"))
        Assert.Equal(4, dirtied)
        ' The base type is a plain dictionary: its clone is independent too, but its keys are
        ' case-sensitive, so "KEY" is not found.
        Dim plain As Object = Activator.CreateInstance(type.BaseType)
        plain.Add("Key", "v")
        plain.Clone()("Key") = "w"
        Assert.Equal("v", plain("Key"))
        Assert.False(plain.Contains("KEY"))
    End Sub

    <Theory>
    <InlineData(GetType(FenveNex.CodeLib.Strings.CaseInsensitiveStringDictionary))>
    <InlineData(GetType(Global.DFDiagram.CodeLib.Strings.CaseInsensitiveStringDictionary))>
    Public Sub StringDictionariesStoreANewEmptyValue(type As Type)
        Dim fields As Object = Activator.CreateInstance(type)
        Dim dirtied As Integer, count As EventHandler = Sub() dirtied += 1, ev As EventInfo = type.GetEvent("Dirtied")
        ev.AddEventHandler(fields, [Delegate].CreateDelegate(ev.EventHandlerType, count.Target, count.Method))
        ' Setting a missing key to an empty string still adds it and counts as one change.
        fields("Blank") = ""
        Assert.True(fields.Contains("blank"))
        Assert.Equal(1, dirtied)
    End Sub

    <Theory>
    <InlineData(GetType(Global.DataFile.CodeLib.IO.ImageFileList))>
    <InlineData(GetType(FenveNex.CodeLib.IO.ImageFileList))>
    <InlineData(GetType(PlugInManager.CodeLib.IO.ImageFileList))>
    Public Sub ImageFileListsMoveAndTakeOnlyImages(type As Type)
        Dim files As Object = Activator.CreateInstance(type)
        For Each name In {"a.jpg", "b.BMP", "c.Gif", "d.JPG"}
            files.Add(New IO.FileInfo(name))
        Next
        ' Traced: a,b,c,d becomes a,d,b,c after MoveTo(3,1). MoveTo(0,3) then gives d,b,a,c, so an
        ' item moved forward lands just before the item that was at the target index (c).
        files.MoveTo(3, 1)
        files.MoveTo(0, 3)
        Dim names = Function() CType(files, IEnumerable).Cast(Of IO.FileInfo).Select(Function(f) f.Name).ToArray()
        Assert.Equal({"d.JPG", "b.BMP", "a.jpg", "c.Gif"}, names())
        ' Extensions are checked without regard to case (.BMP, .Gif, .JPG pass), yet .png, .jpeg
        ' and a name without an extension are refused. This happens through Add, Insert and the
        ' indexer alike.
        Assert.Throws(Of BadImageFormatException)(Sub() files.Add(New IO.FileInfo("e.png")))
        Assert.Throws(Of BadImageFormatException)(Sub() files.Insert(0, New IO.FileInfo("e.jpeg")))
        Assert.Throws(Of BadImageFormatException)(Sub() files(0) = New IO.FileInfo("e"))
        ' The refused calls leave the list exactly as it was.
        Assert.Equal({"d.JPG", "b.BMP", "a.jpg", "c.Gif"}, names())
    End Sub

    <Fact>
    Public Sub MenuItemReferencesSortByTextAndNumericIndex()
        Dim refs As New ArrayList From {New MenuItemReference(New MenuItem("zeta"), 10), Nothing,
            New MenuItemReference(New MenuItem("Alpha"), 9), New MenuItemReference(New MenuItem("beta"), 2)}
        ' Text compares without regard to case, so "Alpha" and "beta" come before "zeta".
        refs.Sort(New MenuItemReference.ComparerByText)
        Assert.Equal({"Alpha", "beta", "zeta"}, refs.Cast(Of MenuItemReference).Take(3).Select(Function(r) r.MenuItem.Text))
        refs.Sort(New MenuItemReference.ComparerByPlugInIndex)
        ' The order 2, 9, 10 shows a numeric compare; a text compare would give 10, 2, 9. The
        ' Nothing entry sorts last under both comparers.
        Assert.Equal({2, 9, 10}, refs.Cast(Of MenuItemReference).Take(3).Select(Function(r) r.PlugInIndex))
        Assert.Null(refs(3))
    End Sub

    <Fact>
    Public Sub ListViewItemsCompareByIndex()
        Dim list As New ListView, comparer As New FenveNex.CodeLib.UI.ListControls.ListViews.ComparerByIndex
        list.Items.AddRange({New ListViewItem("a"), New ListViewItem("b")})
        ' The comparer returns exactly -1, 1 and 0, taken from the items' positions in the
        ' ListView.
        Assert.Equal({-1, 1, 0}, {comparer.Compare(list.Items(0), list.Items(1)),
            comparer.Compare(list.Items(1), list.Items(0)), comparer.Compare(list.Items(1), list.Items(1))})
    End Sub

    <Fact>
    Public Sub AspectPictureBoxLaysOutImage()
        ' The form is shown so the box and its child picture control get real bounds.
        Using form As New Form, box As New PictureBoxes.AspectPictureBox With {.Size = New Size(88, 80)}
            form.Controls.Add(box)
            form.Show()
            Dim picture As Control = box.Controls(0), modeChanges As Integer
            AddHandler box.SizeModeChanged, Sub() modeChanges += 1
            box.Image = New Bitmap(100, 200)
            ' The image is scaled by the smaller ratio: min(88/100, 80/200) = 0.4 gives 40x80,
            ' centred at x = (88-40)/2 = 24.
            Assert.Equal(New Rectangle(24, 0, 40, 80), picture.Bounds)
            Assert.True(box.Zoomable)
            box.Image = New Bitmap(200, 50)
            ' The scale is min(88/200, 80/50) = 0.44, giving 88x22 at y = (80-22)/2 = 29.
            Assert.Equal(New Rectangle(0, 29, 88, 22), picture.Bounds)

            For i = 1 To 2
                box.SizeMode = PictureBoxes.AspectPictureBox.AspectPictureBoxSizeMode.Full
            Next
            ' Setting Full a second time raises no SizeModeChanged, since the mode is unchanged.
            Assert.Equal(1, modeChanges)
            ' In Full mode the image keeps its 200x50 size. y = (80-50)/2 = 15, and x stays 0
            ' although the image is wider than the box.
            Assert.Equal(New Rectangle(0, 15, 200, 50), picture.Bounds) ' Mono's AutoSize leaves the border out
            box.Image = New Bitmap(20, 10)
            ' The small image is centred at its own size: (88-20)/2 = 34 and (80-10)/2 = 35.
            Assert.Equal(New Rectangle(34, 35, 20, 10), picture.Bounds)
            ' Zoomable was True for the 100x200 image, which had to shrink. For the 20x10 image,
            ' which fits the 88x80 box, it is False.
            Assert.False(box.Zoomable)
        End Using
    End Sub

    <Fact>
    Public Sub ThreeStateButtonShowsStateImagesAndClicks()
        Using form As New Form, button As New PictureBoxes.ThreeStateButton
            form.Controls.Add(button)
            form.Show()
            Dim picture As PictureBox = button.Controls(0)
            ' Reads the red channel of one pixel of the current state image.
            Dim shade = Function() CType(picture.Image, Bitmap).GetPixel(6, 6).R
            Dim senders As New List(Of Object), mouse As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
            AddHandler button.Click, Sub(s, e) senders.Add(s)
            ' The events go to the child picture, the control the pointer is over, not to the
            ' button.
            Raise(picture, "OnMouseEnter", EventArgs.Empty)
            Assert.Equal(255, shade()) ' hover: white
            Raise(picture, "OnMouseDown", mouse)
            Assert.Equal(128, shade()) ' pressed: gray
            Raise(picture, "OnMouseUp", mouse)
            Raise(picture, "OnClick", mouse)
            ' After mouse-up the pointer is still over the control, so the hover image comes back
            ' instead of the normal one.
            Assert.Equal(255, shade())
            Raise(picture, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(211, shade()) ' normal: light gray
            ' The child's click reaches Click once, with the button as sender and not the inner
            ' picture.
            Assert.Same(button, senders.Single())
        End Using
    End Sub

    <Fact>
    Public Sub FileIDFormReportsIDAsTyped()
        Using form As New FenveNex.FileIDForm
            Dim ok As Button = form.Controls("btnOK"), raised As Integer
            AddHandler form.FileIDOK, Sub() raised += 1
            form.Show()
            ' OK starts disabled while no ID has been typed.
            Assert.False(ok.Enabled)
            form.Controls("txtFileID").Text = " ME-07/12 "
            ok.PerformClick()
            Assert.Equal(1, raised)
            ' The ID is passed on untrimmed, with its surrounding spaces kept.
            Assert.Equal(" ME-07/12 ", form.FileID)
        End Using
    End Sub

    <Fact>
    Public Sub AddAliasDialogOpensAndCloses()
        Using dialog As New FenveNex.AddAliasDialog
            dialog.Show()
            Assert.True(dialog.Visible)
            dialog.Close()
            ' Closing a modeless form that was shown disposes it; the Using block then disposes it
            ' a second time.
            Assert.True(dialog.IsDisposed)
        End Using
    End Sub
End Class
