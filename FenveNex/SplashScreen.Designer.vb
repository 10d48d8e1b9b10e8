Partial Public Class SplashScreen

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblPatent As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblLicencedTo As System.Windows.Forms.Label
    Friend WithEvents lblLicencedToLabel As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SplashScreen))
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblPatent = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblLicencedTo = New System.Windows.Forms.Label
        Me.lblLicencedToLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.FromArgb(CType(57, Byte), CType(96, Byte), CType(173, Byte))
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblVersion.Location = New System.Drawing.Point(216, 120)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(216, 24)
        Me.lblVersion.TabIndex = 11
        '
        'lblPatent
        '
        Me.lblPatent.BackColor = System.Drawing.Color.FromArgb(CType(57, Byte), CType(96, Byte), CType(173, Byte))
        Me.lblPatent.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.lblPatent.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblPatent.Location = New System.Drawing.Point(248, 16)
        Me.lblPatent.Name = "lblPatent"
        Me.lblPatent.Size = New System.Drawing.Size(184, 16)
        Me.lblPatent.TabIndex = 10
        Me.lblPatent.Text = "Patent Pending"
        Me.lblPatent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCopyright
        '
        Me.lblCopyright.BackColor = System.Drawing.Color.FromArgb(CType(57, Byte), CType(96, Byte), CType(173, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblCopyright.Location = New System.Drawing.Point(24, 280)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(264, 32)
        Me.lblCopyright.TabIndex = 8
        '
        'lblLicencedTo
        '
        Me.lblLicencedTo.BackColor = System.Drawing.Color.FromArgb(CType(57, Byte), CType(96, Byte), CType(173, Byte))
        Me.lblLicencedTo.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblLicencedTo.Location = New System.Drawing.Point(216, 176)
        Me.lblLicencedTo.Name = "lblLicencedTo"
        Me.lblLicencedTo.Size = New System.Drawing.Size(176, 56)
        Me.lblLicencedTo.TabIndex = 7
        Me.lblLicencedTo.Text = "Demo Version"
        '
        'lblLicencedToLabel
        '
        Me.lblLicencedToLabel.BackColor = System.Drawing.Color.FromArgb(CType(57, Byte), CType(96, Byte), CType(173, Byte))
        Me.lblLicencedToLabel.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblLicencedToLabel.Location = New System.Drawing.Point(216, 160)
        Me.lblLicencedToLabel.Name = "lblLicencedToLabel"
        Me.lblLicencedToLabel.Size = New System.Drawing.Size(144, 16)
        Me.lblLicencedToLabel.TabIndex = 9
        Me.lblLicencedToLabel.Text = "This product is licenced to:"
        '
        'SplashScreen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(448, 336)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblPatent)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblLicencedTo)
        Me.Controls.Add(Me.lblLicencedToLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximumSize = New System.Drawing.Size(448, 336)
        Me.MinimumSize = New System.Drawing.Size(448, 336)
        Me.Name = "SplashScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
