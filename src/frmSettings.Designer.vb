<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.grpConfiguration = New System.Windows.Forms.GroupBox
        Me.grpWindow = New System.Windows.Forms.GroupBox
        Me.grpDisplay = New System.Windows.Forms.GroupBox
        Me.lblConfigurationFile = New System.Windows.Forms.Label
        Me.txtConfigurationFile = New System.Windows.Forms.TextBox
        Me.chkSaveToAppData = New System.Windows.Forms.CheckBox
        Me.chkSaveLockedApplication = New System.Windows.Forms.CheckBox
        Me.chkStartInTray = New System.Windows.Forms.CheckBox
        Me.chkMinimizeToTray = New System.Windows.Forms.CheckBox
        Me.chkRememberWindowSize = New System.Windows.Forms.CheckBox
        Me.chkRememberWindowLocation = New System.Windows.Forms.CheckBox
        Me.chkAlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.chkHideTelemetry = New System.Windows.Forms.CheckBox
        Me.chkShowTooltips = New System.Windows.Forms.CheckBox
        Me.chkAllowTreeCollapse = New System.Windows.Forms.CheckBox
        Me.chkShowLinesInTree = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TipsSettings = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpConfiguration.SuspendLayout()
        Me.grpWindow.SuspendLayout()
        Me.grpDisplay.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpConfiguration
        '
        Me.grpConfiguration.Controls.Add(Me.lblConfigurationFile)
        Me.grpConfiguration.Controls.Add(Me.txtConfigurationFile)
        Me.grpConfiguration.Controls.Add(Me.chkSaveToAppData)
        Me.grpConfiguration.Controls.Add(Me.chkSaveLockedApplication)
        Me.grpConfiguration.Location = New System.Drawing.Point(12, 12)
        Me.grpConfiguration.Name = "grpConfiguration"
        Me.grpConfiguration.Size = New System.Drawing.Size(268, 93)
        Me.grpConfiguration.TabIndex = 0
        Me.grpConfiguration.TabStop = False
        Me.grpConfiguration.Text = "Configuration file"
        '
        'lblConfigurationFile
        '
        Me.lblConfigurationFile.AutoSize = True
        Me.lblConfigurationFile.Location = New System.Drawing.Point(6, 22)
        Me.lblConfigurationFile.Name = "lblConfigurationFile"
        Me.lblConfigurationFile.Size = New System.Drawing.Size(23, 13)
        Me.lblConfigurationFile.TabIndex = 0
        Me.lblConfigurationFile.Text = "File"
        '
        'txtConfigurationFile
        '
        Me.txtConfigurationFile.Location = New System.Drawing.Point(51, 19)
        Me.txtConfigurationFile.Name = "txtConfigurationFile"
        Me.txtConfigurationFile.Size = New System.Drawing.Size(211, 20)
        Me.txtConfigurationFile.TabIndex = 1
        Me.TipsSettings.SetToolTip(Me.txtConfigurationFile, "Name of the configuration file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Outside the application data folder it is kept in the working folder.")
        '
        'chkSaveToAppData
        '
        Me.chkSaveToAppData.AutoSize = True
        Me.chkSaveToAppData.Location = New System.Drawing.Point(9, 45)
        Me.chkSaveToAppData.Name = "chkSaveToAppData"
        Me.chkSaveToAppData.Size = New System.Drawing.Size(248, 17)
        Me.chkSaveToAppData.TabIndex = 2
        Me.chkSaveToAppData.Text = "Keep it in the application data folder"
        Me.TipsSettings.SetToolTip(Me.chkSaveToAppData, "Save the configuration file in the user's application data folder.")
        Me.chkSaveToAppData.UseVisualStyleBackColor = True
        '
        'chkSaveLockedApplication
        '
        Me.chkSaveLockedApplication.AutoSize = True
        Me.chkSaveLockedApplication.Location = New System.Drawing.Point(9, 68)
        Me.chkSaveLockedApplication.Name = "chkSaveLockedApplication"
        Me.chkSaveLockedApplication.Size = New System.Drawing.Size(206, 17)
        Me.chkSaveLockedApplication.TabIndex = 3
        Me.chkSaveLockedApplication.Text = "Remember the locked application"
        Me.TipsSettings.SetToolTip(Me.chkSaveLockedApplication, "Save the lock with the configuration and lock to the same application at start.")
        Me.chkSaveLockedApplication.UseVisualStyleBackColor = True
        '
        'grpWindow
        '
        Me.grpWindow.Controls.Add(Me.chkStartInTray)
        Me.grpWindow.Controls.Add(Me.chkMinimizeToTray)
        Me.grpWindow.Controls.Add(Me.chkRememberWindowSize)
        Me.grpWindow.Controls.Add(Me.chkRememberWindowLocation)
        Me.grpWindow.Controls.Add(Me.chkAlwaysOnTop)
        Me.grpWindow.Location = New System.Drawing.Point(12, 111)
        Me.grpWindow.Name = "grpWindow"
        Me.grpWindow.Size = New System.Drawing.Size(268, 137)
        Me.grpWindow.TabIndex = 1
        Me.grpWindow.TabStop = False
        Me.grpWindow.Text = "Main window"
        '
        'chkStartInTray
        '
        Me.chkStartInTray.AutoSize = True
        Me.chkStartInTray.Location = New System.Drawing.Point(9, 19)
        Me.chkStartInTray.Name = "chkStartInTray"
        Me.chkStartInTray.Size = New System.Drawing.Size(98, 17)
        Me.chkStartInTray.TabIndex = 0
        Me.chkStartInTray.Text = "Start in tray"
        Me.TipsSettings.SetToolTip(Me.chkStartInTray, "Start with the main window hidden in the notification area.")
        Me.chkStartInTray.UseVisualStyleBackColor = True
        '
        'chkMinimizeToTray
        '
        Me.chkMinimizeToTray.AutoSize = True
        Me.chkMinimizeToTray.Location = New System.Drawing.Point(9, 42)
        Me.chkMinimizeToTray.Name = "chkMinimizeToTray"
        Me.chkMinimizeToTray.Size = New System.Drawing.Size(116, 17)
        Me.chkMinimizeToTray.TabIndex = 1
        Me.chkMinimizeToTray.Text = "Minimize to tray"
        Me.TipsSettings.SetToolTip(Me.chkMinimizeToTray, "Hide the main window in the notification area when it is minimized.")
        Me.chkMinimizeToTray.UseVisualStyleBackColor = True
        '
        'chkRememberWindowSize
        '
        Me.chkRememberWindowSize.AutoSize = True
        Me.chkRememberWindowSize.Location = New System.Drawing.Point(9, 65)
        Me.chkRememberWindowSize.Name = "chkRememberWindowSize"
        Me.chkRememberWindowSize.Size = New System.Drawing.Size(140, 17)
        Me.chkRememberWindowSize.TabIndex = 2
        Me.chkRememberWindowSize.Text = "Remember window size"
        Me.TipsSettings.SetToolTip(Me.chkRememberWindowSize, "Open the main window with the size it had when it was closed.")
        Me.chkRememberWindowSize.UseVisualStyleBackColor = True
        '
        'chkRememberWindowLocation
        '
        Me.chkRememberWindowLocation.AutoSize = True
        Me.chkRememberWindowLocation.Location = New System.Drawing.Point(9, 88)
        Me.chkRememberWindowLocation.Name = "chkRememberWindowLocation"
        Me.chkRememberWindowLocation.Size = New System.Drawing.Size(164, 17)
        Me.chkRememberWindowLocation.TabIndex = 3
        Me.chkRememberWindowLocation.Text = "Remember window location"
        Me.TipsSettings.SetToolTip(Me.chkRememberWindowLocation, "Open the main window where it was when it was closed.")
        Me.chkRememberWindowLocation.UseVisualStyleBackColor = True
        '
        'chkAlwaysOnTop
        '
        Me.chkAlwaysOnTop.AutoSize = True
        Me.chkAlwaysOnTop.Location = New System.Drawing.Point(9, 111)
        Me.chkAlwaysOnTop.Name = "chkAlwaysOnTop"
        Me.chkAlwaysOnTop.Size = New System.Drawing.Size(98, 17)
        Me.chkAlwaysOnTop.TabIndex = 4
        Me.chkAlwaysOnTop.Text = "Always on top"
        Me.TipsSettings.SetToolTip(Me.chkAlwaysOnTop, "Keep the main window above other windows.")
        Me.chkAlwaysOnTop.UseVisualStyleBackColor = True
        '
        'grpDisplay
        '
        Me.grpDisplay.Controls.Add(Me.chkHideTelemetry)
        Me.grpDisplay.Controls.Add(Me.chkShowTooltips)
        Me.grpDisplay.Controls.Add(Me.chkAllowTreeCollapse)
        Me.grpDisplay.Controls.Add(Me.chkShowLinesInTree)
        Me.grpDisplay.Location = New System.Drawing.Point(12, 254)
        Me.grpDisplay.Name = "grpDisplay"
        Me.grpDisplay.Size = New System.Drawing.Size(268, 114)
        Me.grpDisplay.TabIndex = 2
        Me.grpDisplay.TabStop = False
        Me.grpDisplay.Text = "Display"
        '
        'chkHideTelemetry
        '
        Me.chkHideTelemetry.AutoSize = True
        Me.chkHideTelemetry.Location = New System.Drawing.Point(9, 19)
        Me.chkHideTelemetry.Name = "chkHideTelemetry"
        Me.chkHideTelemetry.Size = New System.Drawing.Size(104, 17)
        Me.chkHideTelemetry.TabIndex = 0
        Me.chkHideTelemetry.Text = "Hide telemetry"
        Me.TipsSettings.SetToolTip(Me.chkHideTelemetry, "Hide the live input of the active controller.")
        Me.chkHideTelemetry.UseVisualStyleBackColor = True
        '
        'chkShowTooltips
        '
        Me.chkShowTooltips.AutoSize = True
        Me.chkShowTooltips.Location = New System.Drawing.Point(9, 42)
        Me.chkShowTooltips.Name = "chkShowTooltips"
        Me.chkShowTooltips.Size = New System.Drawing.Size(98, 17)
        Me.chkShowTooltips.TabIndex = 1
        Me.chkShowTooltips.Text = "Show tooltips"
        Me.TipsSettings.SetToolTip(Me.chkShowTooltips, "Show tips like this one.")
        Me.chkShowTooltips.UseVisualStyleBackColor = True
        '
        'chkAllowTreeCollapse
        '
        Me.chkAllowTreeCollapse.AutoSize = True
        Me.chkAllowTreeCollapse.Location = New System.Drawing.Point(9, 65)
        Me.chkAllowTreeCollapse.Name = "chkAllowTreeCollapse"
        Me.chkAllowTreeCollapse.Size = New System.Drawing.Size(152, 17)
        Me.chkAllowTreeCollapse.TabIndex = 2
        Me.chkAllowTreeCollapse.Text = "Allow tree to collapse"
        Me.TipsSettings.SetToolTip(Me.chkAllowTreeCollapse, "Allow the nodes of the profiles tree to be collapsed.")
        Me.chkAllowTreeCollapse.UseVisualStyleBackColor = True
        '
        'chkShowLinesInTree
        '
        Me.chkShowLinesInTree.AutoSize = True
        Me.chkShowLinesInTree.Location = New System.Drawing.Point(9, 88)
        Me.chkShowLinesInTree.Name = "chkShowLinesInTree"
        Me.chkShowLinesInTree.Size = New System.Drawing.Size(128, 17)
        Me.chkShowLinesInTree.TabIndex = 3
        Me.chkShowLinesInTree.Text = "Show lines in tree"
        Me.TipsSettings.SetToolTip(Me.chkShowLinesInTree, "Draw lines between the nodes of the profiles tree.")
        Me.chkShowLinesInTree.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(178, 374)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(48, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.TipsSettings.SetToolTip(Me.btnOK, "Save the settings and close this window.")
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(232, 374)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(48, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.TipsSettings.SetToolTip(Me.btnCancel, "Disregard changes and close this window.")
        '
        'TipsSettings
        '
        Me.TipsSettings.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TipsSettings.ToolTipTitle = "Settings"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(292, 409)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpDisplay)
        Me.Controls.Add(Me.grpWindow)
        Me.Controls.Add(Me.grpConfiguration)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.grpConfiguration.ResumeLayout(False)
        Me.grpConfiguration.PerformLayout()
        Me.grpWindow.ResumeLayout(False)
        Me.grpWindow.PerformLayout()
        Me.grpDisplay.ResumeLayout(False)
        Me.grpDisplay.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpConfiguration As System.Windows.Forms.GroupBox
    Friend WithEvents grpWindow As System.Windows.Forms.GroupBox
    Friend WithEvents grpDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents lblConfigurationFile As System.Windows.Forms.Label
    Friend WithEvents txtConfigurationFile As System.Windows.Forms.TextBox
    Friend WithEvents chkSaveToAppData As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveLockedApplication As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartInTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinimizeToTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkRememberWindowSize As System.Windows.Forms.CheckBox
    Friend WithEvents chkRememberWindowLocation As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlwaysOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideTelemetry As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowTooltips As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowTreeCollapse As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowLinesInTree As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TipsSettings As System.Windows.Forms.ToolTip
End Class
