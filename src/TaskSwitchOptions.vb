''' <summary>
''' Dialog for one TaskSwitching object. It shows that object's useAeroSwitching flag in a checkbox
''' and writes the checkbox back only when OK is pressed, so Cancel leaves the object unchanged.
''' </summary>
Public Class TaskSwitchOptions
    Private aTaskSwitching As TaskSwitching
    Public Sub New(ByVal pTaskSwitching As TaskSwitching)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        aTaskSwitching = pTaskSwitching
        chkAeroSwitching.Checked = aTaskSwitching.useAeroSwitching
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        aTaskSwitching.useAeroSwitching = chkAeroSwitching.Checked
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
