Partial Public Class DemoDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFunction As System.Windows.Forms.Label
    Friend WithEvents lblPurchase As System.Windows.Forms.Label
    Friend WithEvents lnkGalraVan As System.Windows.Forms.LinkLabel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DemoDialog))
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblFunction = New System.Windows.Forms.Label
        Me.lblPurchase = New System.Windows.Forms.Label
        Me.lnkGalraVan = New System.Windows.Forms.LinkLabel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(192, 128)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'lblFunction
        '
        Me.lblFunction.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblFunction.Location = New System.Drawing.Point(120, 16)
        Me.lblFunction.Name = "lblFunction"
        Me.lblFunction.Size = New System.Drawing.Size(344, 24)
        Me.lblFunction.TabIndex = 1
        Me.lblFunction.Text = "This function not available in demo version."
        Me.lblFunction.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPurchase
        '
        Me.lblPurchase.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblPurchase.Location = New System.Drawing.Point(120, 48)
        Me.lblPurchase.Name = "lblPurchase"
        Me.lblPurchase.Size = New System.Drawing.Size(344, 32)
        Me.lblPurchase.TabIndex = 2
        Me.lblPurchase.Text = "To purchase a full version of DataFile and the current plug-in, visit:"
        Me.lblPurchase.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnkGalraVan
        '
        Me.lnkGalraVan.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.lnkGalraVan.Location = New System.Drawing.Point(120, 96)
        Me.lnkGalraVan.Name = "lnkGalraVan"
        Me.lnkGalraVan.Size = New System.Drawing.Size(344, 24)
        Me.lnkGalraVan.TabIndex = 3
        Me.lnkGalraVan.TabStop = True
        Me.lnkGalraVan.Text = "www.GalraVan.com"
        Me.lnkGalraVan.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkGalraVan.VisitedLinkColor = System.Drawing.Color.Blue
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
        'DemoDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(474, 160)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lnkGalraVan)
        Me.Controls.Add(Me.lblPurchase)
        Me.Controls.Add(Me.lblFunction)
        Me.Controls.Add(Me.btnOK)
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
