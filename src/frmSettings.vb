''' <summary>
''' Edits frmMain.Settings. The form is the default instance, reused between openings, so the
''' controls are filled each time it is shown rather than once in Load.
''' </summary>
Public Class frmSettings

    ''' <summary>
    ''' VisibleChanged fires on hiding as well as showing, and only a showing refills the controls.
    ''' Each opening therefore starts from the stored values, and edits left behind by Cancel are
    ''' dropped.
    ''' </summary>
    Private Sub frmSettings_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        With frmMain.Settings
            ' DefaultController, MainWindowSize and MainWindowLocation have no control here, so
            ' this form never changes them.
            txtConfigurationFile.Text = .ConfigurationFile
            chkSaveToAppData.Checked = .SaveToAppData
            chkSaveLockedApplication.Checked = .SaveLockedApplication
            chkStartInTray.Checked = .StartInTray
            chkMinimizeToTray.Checked = .MinimizeToTray
            chkRememberWindowSize.Checked = .RememberWindowSize
            chkRememberWindowLocation.Checked = .RememberWindowLocation
            chkAlwaysOnTop.Checked = .AlwaysOnTop
            chkHideTelemetry.Checked = .HideTelemetry
            chkShowTooltips.Checked = .ShowTooltips
            chkAllowTreeCollapse.Checked = .AllowTreeCollapse
            chkShowLinesInTree.Checked = .ShowLinesInTree
            ' Tooltips follow the stored ShowTooltips, so ticking the box takes effect only after
            ' OK and a reopening.
            TipsSettings.Active = .ShowTooltips
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The settings are only changed on OK, so Cancel leaves them as they were.
        With frmMain.Settings
            .ConfigurationFile = txtConfigurationFile.Text
            .SaveToAppData = chkSaveToAppData.Checked
            .SaveLockedApplication = chkSaveLockedApplication.Checked
            .StartInTray = chkStartInTray.Checked
            .MinimizeToTray = chkMinimizeToTray.Checked
            .RememberWindowSize = chkRememberWindowSize.Checked
            .RememberWindowLocation = chkRememberWindowLocation.Checked
            .AlwaysOnTop = chkAlwaysOnTop.Checked
            .HideTelemetry = chkHideTelemetry.Checked
            .ShowTooltips = chkShowTooltips.Checked
            .AllowTreeCollapse = chkAllowTreeCollapse.Checked
            .ShowLinesInTree = chkShowLinesInTree.Checked
            ' SaveToXml writes the whole Settings object. Fields this form does not show are saved
            ' too, with their current values.
            .SaveToXml()
        End With

        ' DialogResult tells the opener which button closed the form.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Nothing is written back, so frmMain.Settings and Settings.xml keep their earlier values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
