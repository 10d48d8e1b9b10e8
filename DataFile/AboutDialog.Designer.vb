Partial Class AboutDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblLicencedLabel As System.Windows.Forms.Label
    Friend WithEvents lblLicencedTo As System.Windows.Forms.Label
    Friend WithEvents lblPlugIns As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents picSideBar As System.Windows.Forms.PictureBox
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblProductVersion As System.Windows.Forms.Label
    Friend WithEvents lblProductCopyright As System.Windows.Forms.Label
    Friend WithEvents lstPlugIns As System.Windows.Forms.ListBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AboutDialog))
        Me.lblLicencedLabel = New System.Windows.Forms.Label()
        Me.lblLicencedTo = New System.Windows.Forms.Label()
        Me.lblPlugIns = New System.Windows.Forms.Label()
        Me.picSideBar = New System.Windows.Forms.PictureBox()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.lblProductVersion = New System.Windows.Forms.Label()
        Me.lblProductCopyright = New System.Windows.Forms.Label()
        Me.lstPlugIns = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblLicencedLabel
        '
        Me.lblLicencedLabel.Location = New System.Drawing.Point(88, 56)
        Me.lblLicencedLabel.Name = "lblLicencedLabel"
        Me.lblLicencedLabel.Size = New System.Drawing.Size(168, 23)
        Me.lblLicencedLabel.TabIndex = 1
        Me.lblLicencedLabel.Text = "This product is licensed to:"
        '
        'lblLicencedTo
        '
        Me.lblLicencedTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLicencedTo.Location = New System.Drawing.Point(88, 72)
        Me.lblLicencedTo.Name = "lblLicencedTo"
        Me.lblLicencedTo.Size = New System.Drawing.Size(384, 32)
        Me.lblLicencedTo.TabIndex = 2
        Me.lblLicencedTo.Text = "Demo Version"
        '
        'lblPlugIns
        '
        Me.lblPlugIns.Location = New System.Drawing.Point(88, 112)
        Me.lblPlugIns.Name = "lblPlugIns"
        Me.lblPlugIns.TabIndex = 4
        Me.lblPlugIns.Text = "Plug-Ins"
        '
        'picSideBar
        '
        Me.picSideBar.Image = CType(resources.GetObject("picSideBar.Image"), System.Drawing.Image)
        Me.picSideBar.Location = New System.Drawing.Point(8, 8)
        Me.picSideBar.Name = "picSideBar"
        Me.picSideBar.Size = New System.Drawing.Size(72, 176)
        Me.picSideBar.TabIndex = 6
        Me.picSideBar.TabStop = False
        '
        'lblWarning
        '
        Me.lblWarning.Location = New System.Drawing.Point(8, 192)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(368, 64)
        Me.lblWarning.TabIndex = 7
        Me.lblWarning.Text = "Warning: This program is protected by copyright law and international treaties." & _
        "  Unauthorized reproduction of this program, or any portion of it, may result in s" & _
        "evere civil and criminal penalties, and will be prosecuted to the maximum extent " & _
        "possible under the law."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(384, 192)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'lblProductName
        '
        Me.lblProductName.Location = New System.Drawing.Point(88, 8)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(240, 23)
        Me.lblProductName.TabIndex = 8
        '
        'lblProductVersion
        '
        Me.lblProductVersion.Location = New System.Drawing.Point(328, 8)
        Me.lblProductVersion.Name = "lblProductVersion"
        Me.lblProductVersion.Size = New System.Drawing.Size(144, 23)
        Me.lblProductVersion.TabIndex = 9
        '
        'lblProductCopyright
        '
        Me.lblProductCopyright.Location = New System.Drawing.Point(88, 24)
        Me.lblProductCopyright.Name = "lblProductCopyright"
        Me.lblProductCopyright.Size = New System.Drawing.Size(384, 23)
        Me.lblProductCopyright.TabIndex = 10
        '
        'lstPlugIns
        '
        Me.lstPlugIns.Location = New System.Drawing.Point(88, 128)
        Me.lstPlugIns.Name = "lstPlugIns"
        Me.lstPlugIns.Size = New System.Drawing.Size(384, 56)
        Me.lstPlugIns.TabIndex = 14
        '
        'AboutDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(482, 264)
        Me.Controls.Add(Me.lstPlugIns)
        Me.Controls.Add(Me.lblProductCopyright)
        Me.Controls.Add(Me.lblProductVersion)
        Me.Controls.Add(Me.lblProductName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.picSideBar)
        Me.Controls.Add(Me.lblLicencedTo)
        Me.Controls.Add(Me.lblLicencedLabel)
        Me.Controls.Add(Me.lblPlugIns)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(488, 296)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(488, 296)
        Me.Name = "AboutDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About DataFile"
        Me.ResumeLayout(False)

    End Sub

End Class
