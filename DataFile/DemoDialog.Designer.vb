Partial Class DemoDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lnkGalraVan As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPurchase As System.Windows.Forms.Label
    Friend WithEvents lblDemoVersion As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DemoDialog))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblPurchase = New System.Windows.Forms.Label()
        Me.lnkGalraVan = New System.Windows.Forms.LinkLabel()
        Me.lblDemoVersion = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(192, 128)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(8, 8)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 100)
        Me.picLogo.TabIndex = 4
        Me.picLogo.TabStop = False
        '
        'lblPurchase
        '
        Me.lblPurchase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchase.Location = New System.Drawing.Point(120, 48)
        Me.lblPurchase.Name = "lblPurchase"
        Me.lblPurchase.Size = New System.Drawing.Size(344, 40)
        Me.lblPurchase.TabIndex = 2
        Me.lblPurchase.Text = "To purchase a full version of DataFile and the current plug-in, visit:"
        Me.lblPurchase.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnkGalraVan
        '
        Me.lnkGalraVan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkGalraVan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkGalraVan.Location = New System.Drawing.Point(120, 96)
        Me.lnkGalraVan.Name = "lnkGalraVan"
        Me.lnkGalraVan.Size = New System.Drawing.Size(344, 24)
        Me.lnkGalraVan.TabIndex = 3
        Me.lnkGalraVan.TabStop = True
        Me.lnkGalraVan.Text = "www.vendor.example"
        Me.lnkGalraVan.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkGalraVan.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lblDemoVersion
        '
        Me.lblDemoVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDemoVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemoVersion.Location = New System.Drawing.Point(120, 16)
        Me.lblDemoVersion.Name = "lblDemoVersion"
        Me.lblDemoVersion.Size = New System.Drawing.Size(344, 24)
        Me.lblDemoVersion.TabIndex = 5
        Me.lblDemoVersion.Text = "This function not available in demo version."
        Me.lblDemoVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DemoDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(474, 160)
        Me.Controls.Add(Me.lblDemoVersion)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPurchase)
        Me.Controls.Add(Me.lnkGalraVan)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DemoDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Demo"
        Me.ResumeLayout(False)

    End Sub

End Class
