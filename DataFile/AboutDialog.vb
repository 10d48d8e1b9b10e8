#Region " Imports Statements "

Imports System.Reflection

#End Region

Public Class AboutDialog

    Public Sub New(ByVal plugInInfo As ArrayList)

        InitializeComponent()

        Dim thisAssembly As Assembly = Assembly.GetAssembly(Me.GetType)

        ' Taking element (0) needs the attribute to be present; an assembly without it makes this
        ' throw.
        Dim copyrightAttribute As AssemblyCopyrightAttribute = CType(thisAssembly.GetCustomAttributes _
            (GetType(AssemblyCopyrightAttribute), False)(0), AssemblyCopyrightAttribute)

        ' Product Attribute
        Dim productAttribute As AssemblyProductAttribute = CType(thisAssembly.GetCustomAttributes _
            (GetType(AssemblyProductAttribute), False)(0), AssemblyProductAttribute)

        lblProductName.Text = productAttribute.Product

        ' Display the version
        lblProductVersion.Text = "Version " & thisAssembly.GetName.Version.ToString

        ' Display the copyright
        lblProductCopyright.Text = copyrightAttribute.Copyright

        Dim plugIn As PlugInInfo.PlugInInfo

        ' Each element is cast to PlugInInfo.PlugInInfo as it is read, so any other type in the
        ' list throws.
        For Each plugIn In plugInInfo

            lstPlugIns.Items.Add(String.Concat(plugIn.Name, ControlChars.Tab, "Version ", plugIn.Version.ToString))

        Next

        ' Only a non-empty list gets a first selection.
        If lstPlugIns.Items.Count > 0 Then

            lstPlugIns.SelectedIndex = 0

        End If

    End Sub

End Class
