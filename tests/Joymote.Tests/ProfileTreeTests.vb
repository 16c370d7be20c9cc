Public Class ProfileTreeTests

    ''' <summary>
    ''' Runs Act on the dialog of type T once it is open; the dialogs are modal, so the caller
    ''' opens them after this.
    ''' </summary>
    Private Shared Sub OnDialog(Of T As Form)(ByVal Act As Action(Of T))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick,
            Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                If f Is Nothing OrElse Not f.Visible Then Exit Sub
                tmr.Stop()
                Act(f)
            End Sub
        tmr.Start()
    End Sub

    Private Shared Function Cmd(ByVal Button As Integer) As ICommands
        Return New Mouse_Command With {.ExecuteButton = New ButtonData(Button, 0)}
    End Function

    ''' <summary>
    ''' New > Application refuses an empty process and the Default node's, strips ".exe",
    ''' and adds the node under the selected command list, found by its process.
    ''' </summary>
    <Fact>
    Public Sub NewApplicationRefusesEmptyAndDuplicateAndStripsExe()
        Dim main As New frmMain
        frmMain.Instance = main
        Dim tree = main.treeControlNodes
        tree.Nodes.Add(New TreeNode("Default") With {.Name = "joymote_default_node",
            .Tag = New App With {.Name = "Default", .Process = "joymote_default_node"}})
        Dim games As New TreeNode("Games") With {.Tag = New CommandList With {.Name = "Games"}}
        tree.Nodes.Add(games)
        tree.SelectedNode = games

        Dim okEnabled As New List(Of Boolean)
        OnDialog(Of frmApplication)(
            Sub(f)
                f.txtNodeText.Text = "Editor"
                okEnabled.Add(f.btnOK.Enabled)
                f.txtProcessName.Text = "joymote_default_node"
                okEnabled.Add(f.btnOK.Enabled)
                f.txtProcessName.Text = "gedit.exe"
                okEnabled.Add(f.btnOK.Enabled)
                f.btnOK.PerformClick()
            End Sub)
        App.Add(tree, False)

        Assert.Equal({False, False, True}, okEnabled)
        Dim added As TreeNode = Assert.Single(games.Nodes.Cast(Of TreeNode))
        Assert.Equal("Editor", added.Text)
        Assert.Equal("gedit", added.Name)
        Assert.Equal(1, added.ImageIndex)
    End Sub

    ''' <summary>
    ''' A command deleted and the name changed in frmCommandList, then Cancel: the
    ''' node and its list come back as they were, two commands on one button included.
    ''' </summary>
    <Fact>
    Public Sub CommandListEditedThenCancelledComesBackAsItWas()
        frmMain.Instance = New frmMain
        Dim first As ICommands = Cmd(1), second As ICommands = Cmd(2), third As ICommands = Cmd(2)
        Dim list As New CommandList With {.Name = "Games"}
        list.Commands.AddRange({first, second, third})
        Dim node As New TreeNode("Games") With {.Tag = list}

        Dim listedAfterDelete As Integer = -1
        OnDialog(Of frmCommandList)(
            Sub(f)
                f.txtName.Text = "Renamed"
                f.lstCommands.SelectedIndex = 0
                f.btnDelete.PerformClick()
                listedAfterDelete = f.lstCommands.Items.Count
                f.btnCancel.PerformClick()
            End Sub)
        CommandList.Edit(node, Nothing)

        Assert.Equal(2, listedAfterDelete)
        Assert.Equal("Games", node.Text)
        Dim restored As CommandList = node.Tag
        Assert.Equal("Games", restored.Name)
        Assert.Equal({first, second, third}, restored.Commands)
    End Sub

    ''' <summary>
    ''' Deleting the locked application, once confirmed, unlocks it.
    ''' </summary>
    <Fact>
    Public Sub DeletingTheLockedApplicationUnlocksIt()
        Dim main As New frmMain
        frmMain.Instance = main
        Dim appNode As New TreeNode("Editor") With {.Name = "gedit",
            .Tag = New App With {.Name = "Editor", .Process = "gedit"}}
        main.treeControlNodes.Nodes.Add(appNode)
        main.treeControlNodes.SelectedNode = appNode
        main.btnLock_Click(Nothing, Nothing)

        OnDialog(Of Form)(Sub(f) f.DialogResult = DialogResult.Yes)
        main.btnDelete.PerformClick()

        Assert.Empty(main.treeControlNodes.Nodes)
        Assert.Null(main.LockedNode)
        Assert.True(main.tmrActiveWindowChecker.Enabled)
    End Sub

    ''' <summary>
    ''' The application's ancestor lists make the composite, the nearer list winning a
    ''' button; the application is found by its process (here through the lock).
    ''' </summary>
    <Fact>
    Public Sub ApplicationGetsCommandsOfItsAncestorListsNearerFirst()
        Dim main As New frmMain
        frmMain.Instance = main
        Dim allOne As ICommands = Cmd(1), allTwo As ICommands = Cmd(2)
        Dim gamesTwo As ICommands = Cmd(2), gamesThree As ICommands = Cmd(3)
        Dim all As New CommandList With {.Name = "All"}
        all.Commands.AddRange({allOne, allTwo})
        Dim games As New CommandList With {.Name = "Games"}
        games.Commands.AddRange({gamesTwo, gamesThree})
        Dim allNode As New TreeNode("All") With {.Tag = all}
        Dim gamesNode As New TreeNode("Games") With {.Tag = games}
        Dim appNode As New TreeNode("Editor") With {.Name = "gedit",
            .Tag = New App With {.Name = "Editor", .Process = "gedit"}}
        allNode.Nodes.Add(gamesNode)
        gamesNode.Nodes.Add(appNode)
        main.treeControlNodes.Nodes.Add(allNode)

        ' The checker first needs a foreground window of some process: this one's. Xvfb has no
        ' window manager, so the focus stays PointerRoot: the window under the pointer.
        Dim focus As New Form
        focus.Show()
        Cursor.Position = focus.PointToScreen(New Drawing.Point(10, 10))
        Application.DoEvents()
        main.LockedNode = appNode
        main.LockStateUpdate(False)
        focus.Close()

        Assert.Equal("gedit", main.ActiveCommandComposite.Name)
        Assert.Equal({gamesTwo, gamesThree, allOne}, main.ActiveCommandComposite.Commands)
    End Sub
End Class
