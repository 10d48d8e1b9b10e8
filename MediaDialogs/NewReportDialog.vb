' Offers the report seeds grouped into category tabs of large-icon lists and keeps a clone of the
' chosen seed for the caller. Loading pairs each seed with an icon of the same index, and OK
' relies on that pairing to turn the selected item's image index back into a seed before raising
' the selection event.
Imports System.ComponentModel

Imports TaldeTo

Public Class NewReportDialog
    Inherits MediaDialogs.SelectDialogBase

#Region " Private Data Members "
    Private mReportSeeds As New DFReportSeedList
    Private mReportSeed As DFReportSeed
#End Region
#Region " Constructor "
    Public Sub New(ByVal reportSeeds As DFReportSeedList)
        MyBase.New()
        InitializeComponent()
        ' Stored first, because InitControls and LoadReportSeeds both read it.
        mReportSeeds = reportSeeds
        InitControls()
        LoadReportSeeds()
        ' Throws if the seed list has no categories, since no first tab exists.
        tacCategories.TabPages(0).Controls(0).Focus()

    End Sub
#End Region

    Private Sub InitControls()

        lblName.Text = "Report &Name:"
        InitTabControls(mReportSeeds.Categories)

    End Sub

    Private Sub InitTabControls(ByVal categories As ArrayList)

        Dim category As String
        For Each category In categories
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

    Private Sub LoadReportSeeds()

        Dim reportSeed As DFReportSeed
        Dim tab As TabPage
        ' i serves as both the seed's position and its icon's index, because exactly one icon is
        ' added per seed, in this order.
        For i As Int32 = 0 To mReportSeeds.Count - 1
            reportSeed = mReportSeeds.Item(i)
            Using icon As New System.Drawing.Icon(reportSeed.Icon, imlIcons.ImageSize)
                imlIcons.Images.Add(icon)
            End Using

            ' Tabs were created in the order of the category list, so the category's index selects
            ' its tab; a category missing from the list gives -1 and throws.
            tab = tacCategories.TabPages(mReportSeeds.Categories.IndexOf(reportSeed.Category))

            CType(tab.Controls(0), ListView).Items.Add(reportSeed.Name, i)
        Next i

    End Sub

    Public ReadOnly Property ReportSeed() As DFReportSeed
        Get
            Return mReportSeed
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

    ''' <summary>
    ''' Goes through the OK button so a double-click takes the same path as clicking OK.
    ''' </summary>
    Private Sub HandleListViewDoubleClick(ByVal sender As Object, ByVal e As EventArgs)

        btnOk.PerformClick()

    End Sub

    Private Sub HandleListViewLeave(ByVal sender As Object, ByVal e As EventArgs)

        Dim lv As ListView = CType(sender, ListView)
        lv.SelectedItems.Clear()

    End Sub

    Protected Overrides Sub OnCategoriesSelectedIndexChanged()
        Dim tabPage As TabPage
        ' Clearing the lists fires their selection handler, which disables OK until an item on the
        ' newly shown tab is picked.
        For Each tabPage In tacCategories.TabPages
            CType(tabPage.Controls(0), ListView).SelectedItems.Clear()
        Next
    End Sub

    Protected Overrides Sub OnOkClick()
        Dim index As Int32 = CType(tacCategories.SelectedTab.Controls(0), ListView).SelectedItems(0).ImageIndex
        ' Stores the clone rather than the list's own entry, e.g. image index 4 yields a clone of
        ' the fifth seed.
        mReportSeed = mReportSeeds(index).Clone
        RaiseSelectionOK()
    End Sub
End Class
