''' <summary>
''' Shows one of three images from an image list on an inner picture box, chosen by the mouse state.
''' Index 0 shows after the pointer leaves, 1 while hovering or after release, and 2 while the left
''' button is down. Clicks are re-raised as the control's own Click.
''' </summary>
Public Class ThreeStateButton

    Public Shadows Event Click(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Event Handlers "
    'picButton events

    Private Sub picButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picButton.Click
        RaiseEvent Click(Me, New EventArgs)
    End Sub

    Private Sub picButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picButton.MouseEnter
        ' Entering with the left button already held, as when dragging back over the button after
        ' pressing it, shows the pressed image straight away.
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
            Me.picButton.Image = imlImages.Images(2)
        Else
            Me.picButton.Image = imlImages.Images(1)
        End If
    End Sub

    Private Sub picButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picButton.MouseDown
        Me.picButton.Image = imlImages.Images(2)
    End Sub

    Private Sub picButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picButton.MouseUp
        Me.picButton.Image = imlImages.Images(1)
    End Sub

    Private Sub picButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picButton.MouseLeave
        Me.picButton.Image = imlImages.Images(0)
    End Sub


#End Region

End Class
