' Keeps a tree of configuration nodes, persists it as XML and lets the user rearrange it by drag
' and drop. Saving converts the live tree into TreeViewData and TreeNodeData structures that
' XmlSerializer writes; loading reads them back and rebuilds TreeNodes with ToTreeNode. During a
' drag, OnDragOver keeps SelectedNode set to the node under the cursor, and OnDragDrop then uses
' SelectedNode as the drop parent, so the two handlers share that state. FindMatches gives a
' predicate search over the same node hierarchy.
Option Strict On
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Public Class TreeView

    ''' <summary>
    ''' AllowDrop must be on for the drag handlers below to receive any events.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.AllowDrop = True
    End Sub

    Public Delegate Function Evaluator(ByVal TreeNode As TreeNode) As Boolean

    ''' <summary>
    ''' Depth-first, parent before children, and only descendants are tested, never StartingNode
    ''' itself. Nothing searches the whole tree from its roots. For example, roots A (with child B)
    ''' and C give the order A, B, C.
    ''' </summary>
    Public Function FindMatches(ByRef Evaluate As Evaluator, Optional ByRef StartingNode As TreeNode = Nothing) As Collections.Generic.List(Of TreeNode)
        Dim Match As New Collections.Generic.List(Of TreeNode)
        Dim childNode As TreeNode
        If StartingNode Is Nothing Then
            For Each childNode In Nodes
                If Evaluate(childNode) Then Match.Add(childNode)
                Match.AddRange(FindMatches(Evaluate, childNode))
            Next
        Else
            For Each childNode In StartingNode.Nodes
                If Evaluate(childNode) Then Match.Add(childNode)
                Match.AddRange(FindMatches(Evaluate, childNode))
            Next
        End If
        Return Match
    End Function

    Public Sub LoadFromDefaultLocations()
        ' The plain setting value is used as a path relative to the current directory, while
        ' conffile is the same name placed under Settings.AppDataPath.
        Dim conffilepath As String = frmMain.Settings.ConfigurationFile
        Dim conffile As String = System.IO.Path.Combine(Settings.AppDataPath, frmMain.Settings.ConfigurationFile)
        If frmMain.Settings.SaveToAppData Then
            ' Any failure here returns False, including a file that exists but won't deserialize,
            ' so that case also ends in the "not found" message.
            If LoadFromXml(conffile) = False Then
                MessageBox.Show("Configuration file not found." & Environment.NewLine & Environment.NewLine & "Creating a new one.", "No Configuration File", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Else
            ' Saving falls back to AppData when this path can't be written, so that copy is read next.
            If LoadFromXml(conffilepath) = False AndAlso LoadFromXml(conffile) = False Then
                MessageBox.Show("Configuration file not found." & Environment.NewLine & Environment.NewLine & "Creating a new one.", "No Configuration File", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In AppData mode the result of SaveToXml is ignored. Otherwise Path.Combine("", filename)
    ''' yields just filename, so it is written relative to the current directory, and on failure the
    ''' AppData copy is written instead, matching the load order above.
    ''' </summary>
    Public Sub SaveAccordingToSettings()
        Dim filename As String = frmMain.Settings.ConfigurationFile
        Dim folder As String = Settings.AppDataPath

        If frmMain.Settings.SaveToAppData Then
            SaveToXml(folder, filename)
        Else
            If SaveToXml("", filename) = False Then
                MessageBox.Show("Saving to AppData instead.")
                SaveToXml(folder, filename)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False without a message if the file can't be opened, and shows the exception text
    ''' before returning False if deserialization fails. The tree is replaced only after a
    ''' successful read.
    ''' </summary>
    Public Function LoadFromXml(ByVal path As String) As Boolean
        Dim serializer As New XmlSerializer(GetType(TreeViewData))
        Dim stream As FileStream
        Try
            stream = New FileStream(path, FileMode.Open)
        Catch ex As Exception
            Return False
        End Try
        Dim xmltr As New XmlTextReader(stream)
        ' Stops the reader from resolving external DTDs or entities named in the file.
        xmltr.XmlResolver = Nothing
        Dim treeData As TreeViewData
        Try
            treeData = CType(serializer.Deserialize(xmltr), TreeViewData)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            xmltr.Close()
            stream.Close()
            Return False
        End Try
        treeData.PopulateTree(Me)
        xmltr.Close()
        stream.Close()
        stream = Nothing
        Return True
    End Function
    ''' <summary>
    ''' A missing folder is created once and the open is retried; any other open error shows a
    ''' message and returns False.
    ''' </summary>
    Public Function SaveToXml(ByVal path As String, ByVal filename As String) As Boolean
        Dim serializer As New XmlSerializer(GetType(TreeViewData))
        Dim filestream As StreamWriter
        Dim fileloc As String = System.IO.Path.Combine(path, filename)
        Try
            filestream = New StreamWriter(fileloc)
        Catch ex As System.IO.DirectoryNotFoundException
            Try
                System.IO.Directory.CreateDirectory(path)
            Catch ex2 As Exception
                MessageBox.Show("Could not create folder: " & ex2.Message)
                Return False
            End Try
            'try again.
            Try
                filestream = New StreamWriter(fileloc)
            Catch ex2 As Exception
                MessageBox.Show("Could not save configuration. " & ex2.Message)
                Return False
            End Try
        Catch ex As Exception
            MessageBox.Show("Could not save configuration. " & ex.Message)
            Return False
        End Try
        ' Serialization errors are not caught here and propagate to the caller, for example a Tag
        ' whose type is not in the XmlElement list on TreeNodeData.Tag.
        serializer.Serialize(filestream, New TreeViewData(Me))
        filestream.Close()
        Return True
    End Function

    Protected Overrides Sub OnItemDrag(ByVal e As System.Windows.Forms.ItemDragEventArgs)
        MyBase.OnItemDrag(e)
        ' The dragged TreeNode itself is the drag data, which is why the other handlers look for
        ' the "System.Windows.Forms.TreeNode" format.
        Me.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub
    Protected Overrides Sub OnDragEnter(ByVal e As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragEnter(e)
        ' Confirm that the data being dragged is acceptable to the target.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Protected Overrides Sub OnDragOver(ByVal e As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragOver(e)
        If Not e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then Exit Sub
        ' e.X and e.Y are in screen coordinates and must be converted before hit-testing.
        Dim pt As Point = Me.PointToClient(New Point(e.X, e.Y))
        Dim n As TreeNode = Me.GetNodeAt(pt)
        ' Highlights the hover target and also records it for OnDragDrop, which reads SelectedNode
        ' as the drop parent.
        Me.SelectedNode = n
        If n Is Nothing Then
            ' Empty space is a valid target: the drop adds the node at root level.
            e.Effect = DragDropEffects.Move
            Exit Sub
        End If
        Dim nd As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        If nd Is n Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Move
        End If
        ' Checks after this point only ever set None, so they can refuse a move but never restore
        ' one. Nodes tagged App are never accepted as drop parents.
        If n.Tag.GetType Is GetType(App) Then
            e.Effect = DragDropEffects.None
        End If
        ' Only a target deeper than the dragged node can be one of its descendants, so the
        ' ancestor walk is skipped otherwise. For example, with nd at level 0 and n at level 2,
        ' the walk visits n's parent and grandparent and refuses the drop if either is nd.
        If nd.Level < n.Level Then 'this node is not a sub node
            Dim ancestor As TreeNode = n.Parent
            Do Until ancestor Is Nothing OrElse ancestor Is nd
                ancestor = ancestor.Parent
            Loop
            If ancestor Is nd Then 'this code tests to make sure that the moving node is not a parent of the destination node.
                e.Effect = DragDropEffects.None
                Exit Sub
            End If
        End If
    End Sub
    Protected Overrides Sub OnDragDrop(ByVal e As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragDrop(e)
        ' If it exists, retrieve the data and add it to the TreeView.
        Dim node As TreeNode, location As TreeNode
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            node = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            location = Me.SelectedNode
            ' A TreeNode can belong to only one collection, so it is detached before being
            ' re-added.
            node.Remove()
            If location Is Nothing Then
                Me.Nodes.Add(node)
            Else
                location.Nodes.Add(node)
            End If
            node.EnsureVisible()
            Me.SelectedNode = node
            frmMain.SuspendCommands()
            frmMain.ResumeCommands()
        End If
    End Sub
#Region " XML Serializable Structures "
    <Serializable()> _
    Public Structure TreeNodeData
        Public [Checked] As Boolean
        Public Expanded As Boolean
        ''' <summary>
        ''' Tag is declared as Object, so XmlSerializer needs every concrete type listed here to
        ''' write it and to choose the class when reading.
        ''' </summary>
        <XmlElement(GetType(CommandList)), _
            XmlElement(GetType(Keyboard_Command)), _
            XmlElement(GetType(App)), _
            XmlElement(GetType(Mouse_Command)), _
            XmlElement(GetType(TaskSwitching)), _
            XmlElement(GetType(Special))> _
        Public Tag As Object
        Public Nodes() As TreeNodeData

        ''' <summary>
        ''' Recursively rebuilds a TreeNode and its subtree. Only App and CommandList tags set text
        ''' and Tag; any other tag type, or Nothing, gives a node with empty text and no Tag. Image
        ''' indexes: 0 for CommandList, 1 for App, 3 for the App whose Process is
        ''' "joymote_default_node", and 2 when restored as locked, which overrides the others.
        ''' </summary>
        Public Function ToTreeNode() As TreeNode
            Dim node As New TreeNode("")
            node.Checked = False
            If Not Tag Is Nothing Then
                If Tag.GetType Is GetType(App) Then
                    node.Text = CType(Tag, App).Name
                    node.Name = CType(Tag, App).Process
                    node.ImageIndex = 1
                    node.SelectedImageIndex = 1
                    node.Tag = Tag
                    If node.Name = "joymote_default_node" Then
                        node.ImageIndex = 3
                        node.SelectedImageIndex = 3
                    End If
                ElseIf Tag.GetType Is GetType(CommandList) Then
                    Dim cmdList As CommandList = CType(Tag, CommandList)
                    For Each cmd As ICommands In cmdList.Commands
                        If cmd.Type = ICommands.eCommandTypes.Keyboard Then
                            Dim cmdK As Keyboard_Command = CType(cmd, Keyboard_Command)
                            ' The input arrays are rebuilt from the stored codes on every load,
                            ' with True for button-down and False for button-up.
                            cmdK.ButtonDownCommand = Keyboard_Command.CommandsToInputArray(True, cmdK.ButtonDownCode)
                            cmdK.ButtonUpCommand = Keyboard_Command.CommandsToInputArray(False, cmdK.ButtonUpCode)
                        End If
                    Next
                    node.Text = cmdList.Name
                    node.ImageIndex = 0
                    node.SelectedImageIndex = 0
                    node.Tag = Tag
                End If
            End If
            ' Each checked node processed reassigns frmMain.LockedNode. Parents are built before
            ' their children, so the last checked node in that order ends up as the one recorded.
            If frmMain.Settings.SaveLockedApplication And Checked Then
                frmMain.LockedNode = node
                frmMain.LockStateUpdate(False)
                node.ImageIndex = 2
                node.SelectedImageIndex = 2
            End If
            If Expanded Then
                node.Expand()
            End If
            If Not Nodes Is Nothing Then
                If Nodes.Length <> 0 Then
                    For i As Integer = 0 To Nodes.Length - 1
                        node.Nodes.Add(Nodes(i).ToTreeNode)
                    Next
                End If
            End If
            Return node
        End Function


    End Structure
    <Serializable()> _
    Public Structure TreeViewData
        Public Nodes() As TreeNodeData
        ''' <summary>
        ''' Copies only Checked, IsExpanded and Tag; node text and images are rebuilt from Tag on
        ''' load. A node without children keeps Nodes as Nothing, which ToTreeNode accepts.
        ''' </summary>
        Public Sub New(ByVal treeview As TreeView)
            Nodes = {}
            For Each node As TreeNode In treeview.Nodes
                Dim tnd As New TreeNodeData
                tnd.Checked = node.Checked
                tnd.Expanded = node.IsExpanded
                tnd.Tag = node.Tag
                If node.Nodes.Count <> 0 Then
                    Me.AddNode(node.Nodes, tnd)
                End If
                Dim arraysize As Integer = Nodes.Length
                ' The array grows by one per node. With length 2, ReDim to upper bound 2 gives
                ' three slots, and the new entry goes at index 2.
                ReDim Preserve Nodes(arraysize)
                Nodes(arraysize) = tnd
            Next
        End Sub
        ''' <summary>
        ''' node is ByRef because TreeNodeData is a structure: without it, the children would be
        ''' added to a copy and lost.
        ''' </summary>
        Private Sub AddNode(ByVal nodes As TreeNodeCollection, ByRef node As TreeNodeData)
            If node.Nodes Is Nothing Then node.Nodes = {}
            For Each _node As TreeNode In nodes
                Dim tnd As New TreeNodeData
                tnd.Tag = _node.Tag
                tnd.Checked = _node.Checked
                tnd.Expanded = _node.IsExpanded
                If _node.Nodes.Count <> 0 Then
                    Me.AddNode(_node.Nodes, tnd)
                End If
                Dim narraysize As Integer
                narraysize = node.Nodes.Length
                ReDim Preserve node.Nodes(narraysize)
                node.Nodes(narraysize) = tnd
                ' Resets the local before the next iteration, so each child starts from default
                ' values.
                tnd = New TreeNodeData
            Next
        End Sub
        Public Sub PopulateTree(ByVal treeview As TreeView)
            ' Missing or empty data leaves the current tree untouched instead of clearing it.
            If Nodes Is Nothing Then Exit Sub
            If Nodes.Length = 0 Then Exit Sub
            treeview.Nodes.Clear()
            treeview.BeginUpdate()
            For i As Integer = 0 To Nodes.Length - 1
                treeview.Nodes.Add(Nodes(i).ToTreeNode)
            Next
            treeview.EndUpdate()
        End Sub


    End Structure
#End Region
End Class
