' Shows a purchase prompt. The parameterless constructor sets the link's target, and the titled
' overload reuses it, naming the plug-in from its product attribute. Clicking the link opens that
' target through Process.Start.
#Region " Imports Statements "

Imports System.Reflection

#End Region

Public Class DemoDialog

    Public Sub New()

        InitializeComponent()

        Me.lnkGalraVan.Links(0).LinkData = "http://www.vendor.example"

    End Sub

    Public Sub New(ByVal title As String, ByVal plugIn As Assembly)

        Me.New()

        Me.Text = title

        ' Product Attribute
        Dim productAttribute As AssemblyProductAttribute = CType(plugIn.GetCustomAttributes _
            (GetType(AssemblyProductAttribute), False)(0), AssemblyProductAttribute)

        ' The last five characters of the product name are dropped, so a name shorter than five
        ' throws.
        Me.lblPurchase.Text = "To purchase a full version of DataFile and the " & _
            productAttribute.Product.Substring(0, productAttribute.Product.Length - 5) & ", visit:"

    End Sub

    Private Sub lblGalraVan_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Process.Start(CStr(e.Link.LinkData))

    End Sub

    Private Sub lnkGalraVan_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGalraVan.LinkClicked

        Process.Start(CStr(e.Link.LinkData))

    End Sub

End Class
