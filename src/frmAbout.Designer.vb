<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.OKButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lnkSilk = New System.Windows.Forms.LinkLabel
        Me.lblSilk = New System.Windows.Forms.Label
        Me.pctLogo = New System.Windows.Forms.PictureBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.grpCredits = New System.Windows.Forms.GroupBox
        Me.lblNames = New System.Windows.Forms.Label
        Me.lblCopyrightFreeware = New System.Windows.Forms.Label
        Me.lblFeedback = New System.Windows.Forms.Label
        Me.txtMail = New System.Windows.Forms.TextBox
        Me.tabAbout = New System.Windows.Forms.TabControl
        Me.tabCredits = New System.Windows.Forms.TabPage
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.tabChangelog = New System.Windows.Forms.TabPage
        Me.txtChangelog = New System.Windows.Forms.TextBox
        Me.tabDonate = New System.Windows.Forms.TabPage
        Me.pctDonate = New System.Windows.Forms.PictureBox
        Me.lblDonateText = New System.Windows.Forms.Label
        Me.tabLicense = New System.Windows.Forms.TabPage
        Me.pctLicense = New System.Windows.Forms.PictureBox
        Me.linkLicenseInfo = New System.Windows.Forms.LinkLabel
        Me.lblLicenseInfo = New System.Windows.Forms.Label
        Me.pctCreativeCommons = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCredits.SuspendLayout()
        Me.tabAbout.SuspendLayout()
        Me.tabCredits.SuspendLayout()
        Me.tabChangelog.SuspendLayout()
        Me.tabDonate.SuspendLayout()
        CType(Me.pctDonate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLicense.SuspendLayout()
        CType(Me.pctLicense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctCreativeCommons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(299, 328)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 1
        Me.OKButton.Text = "&OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lnkSilk)
        Me.GroupBox1.Controls.Add(Me.lblSilk)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(339, 49)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thanks to"
        '
        'lnkSilk
        '
        Me.lnkSilk.AutoSize = True
        Me.lnkSilk.LinkColor = System.Drawing.Color.Blue
        Me.lnkSilk.Location = New System.Drawing.Point(209, 23)
        Me.lnkSilk.Name = "lnkSilk"
        Me.lnkSilk.Size = New System.Drawing.Size(24, 13)
        Me.lnkSilk.TabIndex = 4
        Me.lnkSilk.TabStop = True
        Me.lnkSilk.Text = "Silk"
        '
        'lblSilk
        '
        Me.lblSilk.AutoSize = True
        Me.lblSilk.Location = New System.Drawing.Point(72, 23)
        Me.lblSilk.Name = "lblSilk"
        Me.lblSilk.Size = New System.Drawing.Size(195, 13)
        Me.lblSilk.TabIndex = 0
        Me.lblSilk.Text = "Sam Rivers for the fantastic         icons."
        '
        'pctLogo
        '
        Me.pctLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctLogo.Image = My.Resources.Resources.Joymote_Logo
        Me.pctLogo.Location = New System.Drawing.Point(24, 12)
        Me.pctLogo.Name = "pctLogo"
        Me.pctLogo.Size = New System.Drawing.Size(335, 95)
        Me.pctLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctLogo.TabIndex = 4
        Me.pctLogo.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(286, 96)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(66, 13)
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "Version x.x.x"
        '
        'grpCredits
        '
        Me.grpCredits.Controls.Add(Me.lblNames)
        Me.grpCredits.Location = New System.Drawing.Point(6, 6)
        Me.grpCredits.Name = "grpCredits"
        Me.grpCredits.Size = New System.Drawing.Size(339, 61)
        Me.grpCredits.TabIndex = 6
        Me.grpCredits.TabStop = False
        Me.grpCredits.Text = "Created by"
        '
        'lblNames
        '
        Me.lblNames.AutoSize = True
        Me.lblNames.Font = New System.Drawing.Font("Bell MT", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNames.Location = New System.Drawing.Point(22, 22)
        Me.lblNames.Name = "lblNames"
        Me.lblNames.Size = New System.Drawing.Size(295, 27)
        Me.lblNames.TabIndex = 0
        Me.lblNames.Text = "Anna Example && Ben Sample"
        '
        'lblCopyrightFreeware
        '
        Me.lblCopyrightFreeware.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyrightFreeware.AutoSize = True
        Me.lblCopyrightFreeware.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyrightFreeware.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblCopyrightFreeware.Location = New System.Drawing.Point(30, 333)
        Me.lblCopyrightFreeware.Name = "lblCopyrightFreeware"
        Me.lblCopyrightFreeware.Size = New System.Drawing.Size(228, 14)
        Me.lblCopyrightFreeware.TabIndex = 7
        Me.lblCopyrightFreeware.Text = "Copyright © 2009. This software is freeware."
        '
        'lblFeedback
        '
        Me.lblFeedback.AutoSize = True
        Me.lblFeedback.Location = New System.Drawing.Point(4, 131)
        Me.lblFeedback.Name = "lblFeedback"
        Me.lblFeedback.Size = New System.Drawing.Size(58, 13)
        Me.lblFeedback.TabIndex = 8
        Me.lblFeedback.Text = "Feedback:"
        '
        'txtMail
        '
        Me.txtMail.BackColor = System.Drawing.SystemColors.Window
        Me.txtMail.Location = New System.Drawing.Point(68, 128)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.ReadOnly = True
        Me.txtMail.Size = New System.Drawing.Size(277, 20)
        Me.txtMail.TabIndex = 9
        Me.txtMail.Text = "feedback@mail.example"
        Me.txtMail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tabAbout
        '
        Me.tabAbout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabAbout.Controls.Add(Me.tabCredits)
        Me.tabAbout.Controls.Add(Me.tabChangelog)
        Me.tabAbout.Controls.Add(Me.tabDonate)
        Me.tabAbout.Controls.Add(Me.tabLicense)
        Me.tabAbout.Location = New System.Drawing.Point(12, 113)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.SelectedIndex = 0
        Me.tabAbout.Size = New System.Drawing.Size(362, 208)
        Me.tabAbout.TabIndex = 10
        '
        'tabCredits
        '
        Me.tabCredits.Controls.Add(Me.txtWebsite)
        Me.tabCredits.Controls.Add(Me.lblWebsite)
        Me.tabCredits.Controls.Add(Me.grpCredits)
        Me.tabCredits.Controls.Add(Me.txtMail)
        Me.tabCredits.Controls.Add(Me.GroupBox1)
        Me.tabCredits.Controls.Add(Me.lblFeedback)
        Me.tabCredits.Location = New System.Drawing.Point(4, 22)
        Me.tabCredits.Name = "tabCredits"
        Me.tabCredits.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCredits.Size = New System.Drawing.Size(354, 182)
        Me.tabCredits.TabIndex = 0
        Me.tabCredits.Text = "Credits"
        Me.tabCredits.UseVisualStyleBackColor = True
        '
        'txtWebsite
        '
        Me.txtWebsite.BackColor = System.Drawing.SystemColors.Window
        Me.txtWebsite.Location = New System.Drawing.Point(68, 154)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.ReadOnly = True
        Me.txtWebsite.Size = New System.Drawing.Size(277, 20)
        Me.txtWebsite.TabIndex = 11
        Me.txtWebsite.Text = "app.website.example"
        Me.txtWebsite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Location = New System.Drawing.Point(13, 157)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(49, 13)
        Me.lblWebsite.TabIndex = 10
        Me.lblWebsite.Text = "Website:"
        '
        'tabChangelog
        '
        Me.tabChangelog.Controls.Add(Me.txtChangelog)
        Me.tabChangelog.Location = New System.Drawing.Point(4, 22)
        Me.tabChangelog.Name = "tabChangelog"
        Me.tabChangelog.Padding = New System.Windows.Forms.Padding(3)
        Me.tabChangelog.Size = New System.Drawing.Size(354, 182)
        Me.tabChangelog.TabIndex = 1
        Me.tabChangelog.Text = "Changelog"
        Me.tabChangelog.UseVisualStyleBackColor = True
        '
        'txtChangelog
        '
        Me.txtChangelog.BackColor = System.Drawing.SystemColors.Window
        Me.txtChangelog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtChangelog.Location = New System.Drawing.Point(3, 3)
        Me.txtChangelog.Multiline = True
        Me.txtChangelog.Name = "txtChangelog"
        Me.txtChangelog.ReadOnly = True
        Me.txtChangelog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtChangelog.Size = New System.Drawing.Size(348, 176)
        Me.txtChangelog.TabIndex = 0
        Me.txtChangelog.WordWrap = False
        '
        'tabDonate
        '
        Me.tabDonate.Controls.Add(Me.pctDonate)
        Me.tabDonate.Controls.Add(Me.lblDonateText)
        Me.tabDonate.Location = New System.Drawing.Point(4, 22)
        Me.tabDonate.Name = "tabDonate"
        Me.tabDonate.Size = New System.Drawing.Size(354, 182)
        Me.tabDonate.TabIndex = 2
        Me.tabDonate.Text = "Donate"
        Me.tabDonate.UseVisualStyleBackColor = True
        '
        'pctDonate
        '
        Me.pctDonate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctDonate.Image = My.Resources.Resources.PayPal_Donate
        Me.pctDonate.Location = New System.Drawing.Point(92, 58)
        Me.pctDonate.Name = "pctDonate"
        Me.pctDonate.Size = New System.Drawing.Size(170, 69)
        Me.pctDonate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctDonate.TabIndex = 4
        Me.pctDonate.TabStop = False
        '
        'lblDonateText
        '
        Me.lblDonateText.AutoSize = True
        Me.lblDonateText.Location = New System.Drawing.Point(10, 12)
        Me.lblDonateText.Name = "lblDonateText"
        Me.lblDonateText.Size = New System.Drawing.Size(334, 13)
        Me.lblDonateText.TabIndex = 2
        Me.lblDonateText.Text = "Please search your soul and find it in yourself to donate for the cause."
        '
        'tabLicense
        '
        Me.tabLicense.Controls.Add(Me.pctLicense)
        Me.tabLicense.Controls.Add(Me.linkLicenseInfo)
        Me.tabLicense.Controls.Add(Me.lblLicenseInfo)
        Me.tabLicense.Controls.Add(Me.pctCreativeCommons)
        Me.tabLicense.Location = New System.Drawing.Point(4, 22)
        Me.tabLicense.Name = "tabLicense"
        Me.tabLicense.Size = New System.Drawing.Size(354, 182)
        Me.tabLicense.TabIndex = 3
        Me.tabLicense.Text = "License"
        Me.tabLicense.UseVisualStyleBackColor = True
        '
        'pctLicense
        '
        Me.pctLicense.Image = My.Resources.Resources.License
        Me.pctLicense.Location = New System.Drawing.Point(133, 119)
        Me.pctLicense.Name = "pctLicense"
        Me.pctLicense.Size = New System.Drawing.Size(88, 31)
        Me.pctLicense.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctLicense.TabIndex = 4
        Me.pctLicense.TabStop = False
        '
        'linkLicenseInfo
        '
        Me.linkLicenseInfo.AutoSize = True
        Me.linkLicenseInfo.Location = New System.Drawing.Point(286, 144)
        Me.linkLicenseInfo.Name = "linkLicenseInfo"
        Me.linkLicenseInfo.Size = New System.Drawing.Size(65, 13)
        Me.linkLicenseInfo.TabIndex = 3
        Me.linkLicenseInfo.TabStop = True
        Me.linkLicenseInfo.Text = "License Info"
        '
        'lblLicenseInfo
        '
        Me.lblLicenseInfo.AutoSize = True
        Me.lblLicenseInfo.Location = New System.Drawing.Point(29, 83)
        Me.lblLicenseInfo.Name = "lblLicenseInfo"
        Me.lblLicenseInfo.Size = New System.Drawing.Size(296, 26)
        Me.lblLicenseInfo.TabIndex = 2
        Me.lblLicenseInfo.Text = "Joymote is licensed under a Creative Commons " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attribution-Noncommercial-No Derivative Works 3.0 License. "
        '
        'pctCreativeCommons
        '
        Me.pctCreativeCommons.Image = My.Resources.Resources.Creative_Commons
        Me.pctCreativeCommons.Location = New System.Drawing.Point(77, 19)
        Me.pctCreativeCommons.Name = "pctCreativeCommons"
        Me.pctCreativeCommons.Size = New System.Drawing.Size(200, 55)
        Me.pctCreativeCommons.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctCreativeCommons.TabIndex = 0
        Me.pctCreativeCommons.TabStop = False
        '
        'frmAbout
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(383, 363)
        Me.Controls.Add(Me.tabAbout)
        Me.Controls.Add(Me.lblCopyrightFreeware)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.pctLogo)
        Me.Controls.Add(Me.OKButton)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCredits.ResumeLayout(False)
        Me.grpCredits.PerformLayout()
        Me.tabAbout.ResumeLayout(False)
        Me.tabCredits.ResumeLayout(False)
        Me.tabCredits.PerformLayout()
        Me.tabChangelog.ResumeLayout(False)
        Me.tabChangelog.PerformLayout()
        Me.tabDonate.ResumeLayout(False)
        Me.tabDonate.PerformLayout()
        CType(Me.pctDonate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLicense.ResumeLayout(False)
        Me.tabLicense.PerformLayout()
        CType(Me.pctLicense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctCreativeCommons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSilk As System.Windows.Forms.Label
    Friend WithEvents lnkSilk As System.Windows.Forms.LinkLabel
    Friend WithEvents pctLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents grpCredits As System.Windows.Forms.GroupBox
    Friend WithEvents lblNames As System.Windows.Forms.Label
    Friend WithEvents lblCopyrightFreeware As System.Windows.Forms.Label
    Friend WithEvents lblFeedback As System.Windows.Forms.Label
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents tabAbout As System.Windows.Forms.TabControl
    Friend WithEvents tabCredits As System.Windows.Forms.TabPage
    Friend WithEvents tabChangelog As System.Windows.Forms.TabPage
    Friend WithEvents txtChangelog As System.Windows.Forms.TextBox
    Friend WithEvents tabDonate As System.Windows.Forms.TabPage
    Friend WithEvents lblDonateText As System.Windows.Forms.Label
    Friend WithEvents pctDonate As System.Windows.Forms.PictureBox
    Friend WithEvents tabLicense As System.Windows.Forms.TabPage
    Friend WithEvents pctCreativeCommons As System.Windows.Forms.PictureBox
    Friend WithEvents linkLicenseInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLicenseInfo As System.Windows.Forms.Label
    Friend WithEvents pctLicense As System.Windows.Forms.PictureBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents lblWebsite As System.Windows.Forms.Label

End Class
