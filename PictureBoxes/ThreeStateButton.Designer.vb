Partial Class ThreeStateButton
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picButton As System.Windows.Forms.PictureBox
    Friend WithEvents imlImages As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ThreeStateButton))
        Me.picButton = New System.Windows.Forms.PictureBox
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'picButton
        '
        Me.picButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picButton.Image = CType(resources.GetObject("picButton.Image"), System.Drawing.Image)
        Me.picButton.Location = New System.Drawing.Point(0, 0)
        Me.picButton.Name = "picButton"
        Me.picButton.Size = New System.Drawing.Size(70, 24)
        Me.picButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picButton.TabIndex = 0
        Me.picButton.TabStop = False
        '
        'imlImages
        '
        Me.imlImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlImages.ImageSize = New System.Drawing.Size(13, 13)
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'ThreeStateButton
        '
        Me.Controls.Add(Me.picButton)
        Me.Name = "ThreeStateButton"
        Me.Size = New System.Drawing.Size(70, 24)
        Me.ResumeLayout(False)

    End Sub

End Class
