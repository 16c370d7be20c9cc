''' <summary>
''' Dialog that edits an App's name and process name. The constructor fills both text boxes from the
''' App it is given, and CheckContent re-validates on every edit, enabling OK only when the input is
''' valid. OK writes the text back into that same App before closing with an OK result. Cancel
''' leaves the App untouched.
''' </summary>
Public Class frmApplication

    Private CurrentApplication As App
    Private ExistingApplicationNames As List(Of String)
    Public Sub New(ByRef Application As App, ByVal pExistingApplicationNames As List(Of String))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        TipsApplication.Active = frmMain.Settings.ShowTooltips

        CurrentApplication = Application
        ExistingApplicationNames = pExistingApplicationNames
        txtNodeText.Text = CurrentApplication.Name
        txtProcessName.Text = CurrentApplication.Process

        ' Validate once at start so the OK button and status reflect the loaded values.
        CheckContent()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CurrentApplication.Name = txtNodeText.Text
        CurrentApplication.Process = txtProcessName.Text

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub CheckContent() Handles txtNodeText.TextChanged, txtProcessName.TextChanged
        btnOK.Enabled = True
        lblApplicationStatus.Text = "Application is valid."
        pctStatus.Image = My.Resources.Valid

        If txtProcessName.Text.EndsWith(".exe") Then
            ' Changing Text fires TextChanged again, so CheckContent reruns on the trimmed value,
            ' for example "notepad.exe" becomes "notepad". The match is case-sensitive, so ".EXE"
            ' is kept.
            txtProcessName.Text = txtProcessName.Text.Remove(txtProcessName.Text.Length - 4, 4)
            txtProcessName.SelectionStart = txtProcessName.Text.Length
        End If

        ' The process text, not the name, is compared against the existing names, and only exact
        ' matches count.
        For Each App As String In ExistingApplicationNames
            If txtProcessName.Text = App Then
                pctStatus.Image = My.Resources.Invalid
                lblApplicationStatus.Text = "Application already exists."
                btnOK.Enabled = False
            End If
        Next

        If txtProcessName.Text = "" Then
            pctStatus.Image = My.Resources.Invalid
            lblApplicationStatus.Text = "Enter Process."
            btnOK.Enabled = False
        End If

        ' The checks run in sequence, so the last failing one sets the message: an empty name
        ' overrides all others.
        If txtNodeText.Text = "" Then
            pctStatus.Image = My.Resources.Invalid
            lblApplicationStatus.Text = "Enter Name."
            btnOK.Enabled = False
        End If
    End Sub

End Class
