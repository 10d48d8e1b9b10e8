''' <summary>
''' Shows a dialog whose purchase message is built from a plug-in assembly's product name, and opens
''' a link's target when it is clicked. The parameterless constructor stores that target, which the
''' click handler later passes to Process.Start.
''' </summary>
Public Class DemoDialog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.lnkGalraVan.Links(0).LinkData = "http://www.galravan.com"

    End Sub

    Public Sub New(ByVal title As String, ByVal plugIn As System.Reflection.Assembly)
        ' Runs the designer setup first, so the label exists before it is assigned.
        Me.New()

        Me.Text = title

        ' The assembly must carry an AssemblyProductAttribute; otherwise indexing element 0 fails.
        Dim product As System.Reflection.AssemblyProductAttribute = _
            CType(plugIn.GetCustomAttributes(GetType(System.Reflection.AssemblyProductAttribute), False)(0),  _
                  System.Reflection.AssemblyProductAttribute)
        ' Drops the name's last five characters, so a 12-character name keeps 7. A name shorter
        ' than five characters makes Substring throw.
        Me.lblPurchase.Text = "To purchase a full version of DataFile " + _
            "and the " + product.Product.Substring(0, product.Product.Length - 5) + ", visit:"

    End Sub

    Private Sub lnkGalraVan_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGalraVan.LinkClicked
        Process.Start(CStr(e.Link.LinkData))
    End Sub
End Class
