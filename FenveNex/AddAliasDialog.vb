Public Class AddAliasDialog

    ''' <summary>
    ''' InitializeComponent creates the components container and title that Dispose relies on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
