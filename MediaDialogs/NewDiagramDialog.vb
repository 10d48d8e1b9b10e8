' Shows the diagram seeds in one tab per category, each tab holding a large-icon list, and returns
' a clone of the seed the user picks. The constructor builds the tabs first. It then adds one icon
' per seed in list order, so an item's image index equals its seed's position in the list.
' Selecting an item enables OK. OK or a double-click maps that image index back to a seed, stores
' its clone and raises the base class's selection event.
Imports System.ComponentModel

Imports TaldeTo

Public Class NewDiagramDialog
    Inherits MediaDialogs.SelectDialogBase

#Region " Private Data Members "
    Private mDiagramSeeds As New DFDiagramSeedList
    Private mDiagramSeed As DFDiagramSeed
#End Region
#Region " Constructor "
    Public Sub New(ByVal diagramSeeds As DFDiagramSeedList)
        MyBase.New()
        InitializeComponent()
        ' Must be set before InitControls and InitDiagramSeeds, because both read it; it replaces
        ' the empty list made by the field initializer.
        mDiagramSeeds = diagramSeeds
        InitControls()
        InitDiagramSeeds()
        ' Needs at least one category; with none, TabPages(0) throws.
        tacCategories.TabPages(0).Controls(0).Focus()

    End Sub
#End Region

    Private Sub InitControls()

        lblName.Text = "Diagram &Name:"
        InitTabControls(mDiagramSeeds.Categories)

    End Sub

    Private Sub InitTabControls(ByVal categories As ArrayList)

        Dim category As String
        For Each category In categories
            ' Tabs are added in the order of the category list, so a category's index in that list
            ' can later be used as its tab index.
            Dim tab As New TabPage(category)
            Dim listview As New ListView

            With listview
                .Dock = System.Windows.Forms.DockStyle.Fill
                .LargeImageList = imlIcons
                .MultiSelect = False
                .View = View.LargeIcon
                AddHandler .SelectedIndexChanged, AddressOf HandleListViewSelectedIndexChanged
                AddHandler .DoubleClick, AddressOf HandleListViewDoubleClick
            End With

            tab.Controls.Add(listview)
            tacCategories.TabPages.Add(tab)
        Next


    End Sub

    Private Sub InitDiagramSeeds()
        Dim diagramSeed As DFDiagramSeed
        Dim i As Integer

        For Each diagramSeed In mDiagramSeeds
            Using icon As New System.Drawing.Icon(diagramSeed.Icon, imlIcons.ImageSize)
                imlIcons.Images.Add(icon)
            End Using

            ' IndexOf gives -1 for a category missing from the list, and this tab lookup then
            ' throws.
            Dim tab As TabPage = tacCategories.TabPages(mDiagramSeeds.Categories.IndexOf(diagramSeed.Category))

            ' The counter advances with each added icon, so the third seed gets image index 2,
            ' which OnOkClick later uses as its list position.
            CType(tab.Controls(0), ListView).Items.Add(diagramSeed.Name, i)
            i += 1
        Next

    End Sub

    Public ReadOnly Property DiagramBase() As DFDiagramSeed
        Get
            Return mDiagramSeed
        End Get
    End Property

    Private Sub HandleListViewSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim lv As ListView = CType(sender, ListView)
        If lv.SelectedItems.Count > 0 Then
            btnOk.Enabled = True
            lblMediaName.Text = lv.SelectedItems(0).Text
        Else
            btnOk.Enabled = False
            lblMediaName.Text = ""
        End If

    End Sub

    Private Sub HandleListViewDoubleClick(ByVal sender As Object, ByVal e As EventArgs)

        btnOk.PerformClick()

    End Sub

    Private Sub HandleListViewLeave(ByVal sender As Object, ByVal e As EventArgs)

        Dim lv As ListView = CType(sender, ListView)
        lv.SelectedItems.Clear()

    End Sub

    Protected Overrides Sub OnCategoriesSelectedIndexChanged()
        Dim tabPage As TabPage
        For Each tabPage In tacCategories.TabPages
            ' Clearing every tab's selection raises each list's SelectedIndexChanged, which
            ' disables OK and blanks the name label, so no choice made on a hidden tab carries
            ' over.
            CType(tabPage.Controls(0), ListView).SelectedItems.Clear()
        Next
    End Sub

    Protected Overrides Sub OnOkClick()
        ' Only reached with a selection, because OK is enabled only while a list has one selected
        ' item.
        Dim index As Int32 = CType(tacCategories.SelectedTab.Controls(0), ListView).SelectedItems(0).ImageIndex
        mDiagramSeed = mDiagramSeeds(index).Clone

        RaiseSelectionOK()
    End Sub
End Class
