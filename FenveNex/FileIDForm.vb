Public Class FileIDForm
    Inherits System.Windows.Forms.Form

    Public Event FileIDOK(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New(ByVal fileID As String)
        Me.New()
        txtFileID.Text = fileID
        If (fileID <> "") Then btnOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the text box directly and returns the case number exactly as typed, untrimmed.
    ''' </summary>
    Public ReadOnly Property FileID() As String
        Get
            Return txtFileID.Text
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RaiseEvent FileIDOK(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' OK starts disabled in the designer and is enabled only while the box holds text.
    ''' </summary>
    Private Sub txtFileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileID.TextChanged
        btnOK.Enabled = (txtFileID.Text <> "")
    End Sub

End Class
