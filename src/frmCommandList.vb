Public Class frmCommandList

    Private CurrentList As CommandList
    Public Sub New(ByRef List As CommandList)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        TipsCommandList.Active = frmMain.Settings.ShowTooltips

        ' Commands are added, edited and deleted in this list itself; the caller keeps a copy to
        ' restore on Cancel.
        CurrentList = List
        txtName.Text = CurrentList.Name
        RefreshCommands()

        ' Run the check once at start so OK is disabled without a name.
        CheckContent()
    End Sub

    ''' <summary>
    ''' The list box holds the commands themselves; lstCommands_Format shows their descriptions.
    ''' </summary>
    Private Sub RefreshCommands()
        lstCommands.Items.Clear()
        For Each cmd As ICommands In CurrentList.Commands
            lstCommands.Items.Add(cmd)
        Next
    End Sub

    Private Sub lstCommands_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ListControlConvertEventArgs) Handles lstCommands.Format
        e.Value = CType(e.ListItem, ICommands).getDescription()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' frmCommand inserts the new command into the list itself on OK.
        Dim form As New frmCommand(Nothing, CurrentList.Commands)
        form.ShowDialog(Me)
        RefreshCommands()
        CheckContent()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, lstCommands.DoubleClick
        If lstCommands.SelectedItem Is Nothing Then Exit Sub
        ' On OK frmCommand puts a new command in the old one's place, so the old one is never
        ' changed.
        Dim cmd As ICommands = lstCommands.SelectedItem
        Dim form As New frmCommand(cmd, CurrentList.Commands)
        form.ShowDialog(Me)
        RefreshCommands()
        CheckContent()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        CurrentList.Commands.Remove(lstCommands.SelectedItem)
        RefreshCommands()
        CheckContent()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The name is only changed on OK, so Cancel leaves it as it was.
        CurrentList.Name = txtName.Text

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' OK needs a name; Edit and Delete need a selected command.
    ''' </summary>
    Private Sub CheckContent() Handles txtName.TextChanged, lstCommands.SelectedIndexChanged
        btnEdit.Enabled = lstCommands.SelectedItem IsNot Nothing
        btnDelete.Enabled = btnEdit.Enabled

        btnOK.Enabled = True
        lblCommandListStatus.Text = "Command list is valid."
        pctStatus.Image = My.Resources.Valid

        If txtName.Text = "" Then
            pctStatus.Image = My.Resources.Invalid
            lblCommandListStatus.Text = "Enter Name."
            btnOK.Enabled = False
        End If
    End Sub

End Class
