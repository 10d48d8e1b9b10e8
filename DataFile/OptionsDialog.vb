''' <summary>
''' Tools > Options. No options are kept yet, so the dialog only opens and closes.
''' </summary>
Public Class OptionsDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnOK As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Options"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(300, 120)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.Location = New Point(210, 85)
        Me.Controls.Add(btnOK)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
    End Sub
End Class
