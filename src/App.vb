<Serializable()> Public Class App
    Public Name As String
    ''' <summary>
    ''' The process name without ".exe"; the application node's Name, by which it is found.
    ''' </summary>
    Public Process As String

    Public Shared Sub Add(ByRef Tree As TreeView, ByVal AddToRoot As Boolean)
        Dim NewApp As New App
        Dim Form As New frmApplication(NewApp, ExistingProcesses(Tree, Nothing))

        ' Cancelling returns before any node is created, so the tree is left untouched.
        If Form.ShowDialog(frmMain.Instance) = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim newNode As New TreeNode
        newNode.Text = NewApp.Name
        newNode.Name = NewApp.Process
        newNode.Tag = NewApp
        newNode.ImageIndex = 1
        newNode.SelectedImageIndex = 1

        ' Placed as CommandList.Add places a list: under a selected command list, else at the root.
        If AddToRoot OrElse Tree.SelectedNode.Tag.GetType IsNot GetType(CommandList) Then
            Tree.Nodes.Add(newNode)
        Else
            Tree.SelectedNode.Nodes.Add(newNode)
        End If
        newNode.EnsureVisible()
        Tree.SelectedNode = newNode

    End Sub

    Public Shared Sub Edit(ByRef Node As TreeNode, ByRef Tree As TreeView)
        Dim editedApp As App = Node.Tag
        ' frmApplication writes to the App only on OK, so Cancel leaves it and the node as they were.
        Dim form As New frmApplication(editedApp, ExistingProcesses(Tree, Node))

        If form.ShowDialog(frmMain.Instance) = DialogResult.OK Then
            Node.Text = editedApp.Name
            Node.Name = editedApp.Process
        End If
    End Sub

    ''' <summary>
    ''' The processes of all application nodes, the Default node's included, except Skip's.
    ''' </summary>
    Private Shared Function ExistingProcesses(ByVal Tree As TreeView, ByVal Skip As TreeNode) As List(Of String)
        Dim Names As New List(Of String)
        For Each n As TreeNode In Tree.FindMatches(AddressOf frmMain.Instance.isProcessNode)
            If n IsNot Skip Then Names.Add(CType(n.Tag, App).Process)
        Next
        Return Names
    End Function
End Class
