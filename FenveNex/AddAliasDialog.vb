Public Class AddAliasDialog

    ''' <summary>
    ''' InitializeComponent creates the components container that Dispose relies on, and sets the title.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
