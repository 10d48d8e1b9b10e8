/*
 * Xunit tests for the two persistence classes, the image list's change events and two toolbar
 * controls. The persistence tests log the order of raised events and expect failed loads and saves
 * to come back as returned exception objects. The toolbar tests host each bar on a shown form so
 * buttons get real rectangles, then drive clicks through Control's protected mouse handlers by
 * reflection.
 */
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using System.Windows.Forms;
using BinarySerialization;
using Toolbars;
using Xunit;

public class BinarySerializationTests
{
    [Fact]
    public void ClosedPersistSavesLoadsAndReturnsFailures()
    {
        var persist = new ClosedFormatFilePersist();
        var log = new List<string>();
        persist.FileNameChanged += (s, e) => log.Add("name");
        persist.IsNewChanged += (s, e) => log.Add("new");
        persist.IsDirtyChanged += (s, e) => log.Add("dirty");
        string path = Path.GetTempFileName();
        // The expected log reads as Dirty raising dirty, the save raising name, dirty and new, and
        // NewFile raising name and new; the two loads of the same path add nothing.
        persist.Dirty();
        Assert.Null(persist.ToFile(path, new ArrayList { "case", 7 }));
        Assert.Equal(new ArrayList { "case", 7 }, (ArrayList)persist.FromFile(path));
        // This second load succeeds only if FromFile opens the file with sharing that allows the
        // reader already holding it.
        using (new FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read))
            Assert.Equal(new ArrayList { "case", 7 }, (ArrayList)persist.FromFile(path));
        Assert.Equal(path, persist.FileName);
        Assert.False(persist.IsNew || persist.IsDirty);
        persist.NewFile();
        Assert.Equal(new[] { "dirty", "name", "dirty", "new", "name", "new" }, log);

        // A missing file yields FileNotFoundException as the return value.
        Assert.IsType<FileNotFoundException>(persist.FromFile(path + ".missing"));
        // Treating the temp file as a directory makes the save fail with an IOException; FileName
        // stays empty and IsNew stays true afterwards.
        Assert.IsAssignableFrom<IOException>(persist.ToFile(Path.Combine(path, "x"), "text"));
        Assert.Equal("", persist.FileName);
        Assert.True(persist.IsNew);

        // An empty Hashtable saves, yet loading it back returns SerializationException, so
        // FromFile does not read back every type ToFile writes.
        Assert.Null(persist.ToFile(path, new Hashtable()));
        Assert.IsType<SerializationException>(persist.FromFile(path));
    }

    [Fact]
    public void OpenPersistWalksFileStates()
    {
        var persist = new OpenFormatFilePersist();
        var steps = new List<string>();
        int dirtied = 0;
        // Each transition is logged as previous>current, building the list checked at the end.
        persist.FileStateChanged += (s, e) => steps.Add(e.PreviousFileState + ">" + e.CurrentFileState);
        persist.IsDirtyChanged += (s, e) => dirtied++;
        string path = Path.GetTempFileName();
        persist.NewFile();
        persist.Dirty();
        // Open-format ToFile takes the object first and the path second and reports success as a
        // bool.
        Assert.True(persist.ToFile("saved", path));
        Assert.False(persist.IsDirty);
        persist.CloseFile();
        // The file holds the BinaryFormatter serialization of the saved object.
        Assert.Equal("saved", new BinaryFormatter().Deserialize(new MemoryStream(File.ReadAllBytes(path))));
        persist.FromFile(path);
        Assert.Equal(path, persist.FileInfo.FullName);
        persist.CloseFile();
        Assert.Equal(new[] { "NoFile>NewFile", "NewFile>Open", "Open>NoFile", "NoFile>Open", "Open>NoFile" }, steps);
        // Two dirty changes match Dirty setting the flag and the save clearing it.
        Assert.Equal(2, dirtied);
    }
}

public class DFImageListTests
{
    [Fact]
    public void ReplacedImageIsUnhookedAndNewOneHooked()
    {
        var images = new DFImage.DFImageList();
        var changed = new List<int>();
        images.ItemImageChanged += (s, e) => changed.Add(e.Index);
        images.Add("Front", new Bitmap(1, 1));
        DFImage.DFImage front = images[0], back = new DFImage.DFImage("Back", new Bitmap(1, 1));
        // Two events at index 0 are expected in total, so front, once replaced, must no longer
        // raise ItemImageChanged.
        images[0] = back;
        front.Image = new Bitmap(1, 1);
        back.Image = new Bitmap(1, 1);
        Assert.Equal(new[] { 0, 0 }, changed);
    }
}

public class ToolbarTests
{
    /// <summary>
    /// Showing the form lays out the buttons, giving the rectangles that Click and the hit tests
    /// use.
    /// </summary>
    static Form Host(ToolBar bar, int buttons)
    {
        for (int i = 0; i < buttons; i++)
            bar.Buttons.Add(new ToolBarButton { Style = ToolBarButtonStyle.ToggleButton });
        var form = new Form();
        form.Controls.Add(bar);
        form.Show();
        return form;
    }

    static void Click(ToolBar bar, int index)
    {
        Rectangle r = bar.Buttons[index].Rectangle;
        // Aims at the button's centre and invokes press, then release.
        var e = new MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width / 2, r.Y + r.Height / 2, 0);
        foreach (string name in new[] { "OnMouseDown", "OnMouseUp" })
            typeof(Control).GetMethod(name, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(bar, new object[] { e });
    }

    [Fact]
    public void RadioToolbarSelectsAndClicksOneButton()
    {
        var bar = new RadioToolbar();
        var clicked = new List<ToolBarButton>();
        bar.ButtonClick += (s, e) => clicked.Add(e.Button);
        using (Host(bar, 3))
        {
            // Three buttons make 3 out of range, so DefaultIndex stays -1; setting -1 later does
            // not clear the default of 2.
            bar.DefaultIndex = 3;
            Assert.Equal(-1, bar.DefaultIndex);
            bar.DefaultIndex = 2;
            bar.DefaultIndex = -1;
            Assert.Equal(2, bar.DefaultIndex);

            bar.SelectedIndex = 1;
            bar.SelectedItem = bar.Buttons[2];
            Assert.Equal(2, bar.SelectedIndex);
            Assert.True(!bar.Buttons[1].Pushed && bar.Buttons[2].Pushed);
            // A button not on this bar clears the selection and unpushes the old one.
            bar.SelectedItem = new ToolBarButton();
            Assert.Null(bar.SelectedItem);
            Assert.False(bar.Buttons[2].Pushed);

            Click(bar, 0);
            // Clicking the selected button again raises no second ButtonClick and leaves it
            // pushed.
            Click(bar, 0);
            Assert.Equal(new[] { bar.Buttons[0] }, clicked);
            Assert.True(bar.Buttons[0].Pushed);
            Assert.False(bar.Buttons[1].Pushed);
            Assert.Equal(0, bar.SelectedIndex);

            // Disabling a child control inside the bar only has to run without throwing.
            var box = new TextBox();
            bar.Controls.Add(box);
            box.Enabled = false;
        }
    }

    [Fact]
    public void DragDropToolbarFindsButtonUnderPoint()
    {
        var bar = new DragDropToolbar();
        using (Host(bar, 3))
        {
            Rectangle r = bar.Buttons[2].Rectangle;
            // A point inside button 2's bottom-left corner maps to 2, button 0's top-left corner
            // to 0, and a point past button 2's right edge to -1.
            Assert.Equal(2, bar.IndexAtPoint(r.X + 1, r.Bottom - 1));
            Assert.Equal(0, bar.IndexAtPoint(bar.Buttons[0].Rectangle.Location));
            Assert.Equal(-1, bar.IndexAtPoint(r.Right + 1, r.Y));
        }
    }
}
