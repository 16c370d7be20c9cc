''' <summary>
''' An About dialog that fills in the version label and the changelog text when it loads. Its link
''' labels and picture open web pages, or the mail client, through the system shell. The handlers
''' share no state, and each one acts only on its own click.
''' </summary>
Public NotInheritable Class frmAbout

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub lnkSilk_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSilk.LinkClicked
        ' The string overload of Process.Start passes the URL to the shell, which opens it in the
        ' user's default browser.
        System.Diagnostics.Process.Start("http://www.famfamfam.com/lab/icons/silk/")
    End Sub

    Private Sub lnkNuvola_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://commons.wikimedia.org/wiki/Nuvola/all")
    End Sub

    Private Sub lnkFugue_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.pinvoke.com/")
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ProductVersion is read from the assembly's version attributes, so the label follows each
        ' build.
        lblVersion.Text = "Version " & Application.ProductVersion
        ' The changelog comes from an embedded string resource, so no file has to ship beside the
        ' program.
        txtChangelog.Text = My.Resources.Changelog
    End Sub

    Private Sub linkFeedback_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' A mailto URI opens the default mail client with the recipient already filled in.
        System.Diagnostics.Process.Start("mailto:feedback@mail.example")
    End Sub

    Private Sub linkDonate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub pctDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctDonate.Click
        ' The query string is already percent-encoded, so the shell receives it unchanged.
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=feedback%40mail%2eexample&lc=FI&item_name=Joymote%20Team&currency_code=EUR&bn=PP%2dDonationsBF%3abtn_donate_LG%2egif%3aNonHosted")
    End Sub

    Private Sub linkLicenseInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLicenseInfo.LinkClicked
        System.Diagnostics.Process.Start("http://creativecommons.org/licenses/by-nc-nd/3.0/")
    End Sub
End Class
