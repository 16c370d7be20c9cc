Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices


<ComClass()> Partial Public Class frmMain
    Public Shared Instance As frmMain
    ''' <summary>
    ''' Shared initializers run before instance ones, so Settings is loaded before inTray reads
    ''' StartInTray.
    ''' </summary>
    Public Shared Settings As Settings = Settings.LoadFromXml

    Public WithEvents tmrRepeater As New System.Timers.Timer
    Public WithEvents tmrActiveWindowChecker As New Windows.Forms.Timer

    Public ActiveCommandComposite As CommandList
    Dim ACCbackup As CommandList
    Public LockedNode As Windows.Forms.TreeNode
    Private CancelNodeExpansionOrCollapse As Boolean
    Private NodeIsSelected As Boolean

    Private ActiveCommandCompositeLock As New Object
    Public inTray As Boolean = Settings.StartInTray

    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_MINIMIZE As Int32 = &HF020
    Private Const SC_RESTORE As Int32 = &HF120

    <DllImport("user32.dll", EntryPoint:="GetWindowThreadProcessId", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function GetWindowThreadProcessId(ByVal handle As IntPtr, <Out()> ByRef processId As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="GetForegroundWindow", SetLastError:=True)> _
    Private Shared Function GetForegroundWindow() As IntPtr
    End Function

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.Instance = Me
        Settings.SaveToXml()

        'Start in tray
        If Settings.StartInTray Then Me.StartMinimized()

        'Remember window size
        If Settings.RememberWindowSize Then Me.Size = Settings.MainWindowSize

        'Remember window location
        If Settings.RememberWindowLocation Then Me.Location = Settings.MainWindowLocation

        'Allow tree to collapse
        treeControlNodes.ShowPlusMinus = Settings.AllowTreeCollapse
        treeControlNodes.ShowRootLines = Settings.AllowTreeCollapse
        treeControlNodes.ShowLines = Settings.ShowLinesInTree

        'Set always on top
        TopMost = Settings.AlwaysOnTop

        'Hide telemetry
        Splitter.Panel2Collapsed = Settings.HideTelemetry

        'Show tooltips
        TipsController.Active = Settings.ShowTooltips
        TipsControlNodes.Active = Settings.ShowTooltips
        TipsTelemetry.Active = Settings.ShowTooltips

        'Load the icons for the treeview
        imgTree.Images.Add(My.Resources.Command_List)
        ' The order sets the image indices used elsewhere: 0 command list, 1 application, 2 locked
        ' application, 3 default node.
        imgTree.Images.Add(My.Resources.Application)
        imgTree.Images.Add(My.Resources.Application_Lock)
        imgTree.Images.Add(My.Resources.Application_Default)

        'Set the tray icon
        TrayIcon.Icon = New Icon(Me.Icon, 16, 16)

        'Activate directinput
        Controller.InitializeDirectInput()

        'Activate current controller 
        Controller.Activate(Settings.DefaultController)

        'Populate the controllers combobox
        Controller.PopulateControllerComboBox(cmbControllers)

        'Load configuration file
        treeControlNodes.LoadFromDefaultLocations()

        'Expand all nodes
        If Not Settings.AllowTreeCollapse Then treeControlNodes.ExpandAll()

        'Add the default node
        CheckForDefaultNode()

        'Start the active window checker
        tmrActiveWindowChecker.Interval = 10
        tmrActiveWindowChecker.Start()

        'Start the command executor
        tmrRepeater.Interval = 1
        tmrRepeater.Start()

        'Start the controller check timer
        Controller.StartControllerCheck()
    End Sub

    Public Sub Repeater() Handles tmrRepeater.Elapsed
        'Test if controller is active.
        If Controller.Active Is Nothing Then Exit Sub

        ' Elapsed on this System.Timers.Timer runs on a thread-pool thread because no
        ' SynchronizingObject is set. The lock keeps the loop from running while the UI thread
        ' changes ActiveCommandComposite in ActiveWindowChecker and LockStateUpdate.
        SyncLock ActiveCommandCompositeLock
            If ActiveCommandComposite Is Nothing Then Exit Sub
            For Each Command As ICommands In ActiveCommandComposite.Commands
                Command.Repeater(ActiveCommandComposite.Name)
            Next
        End SyncLock
    End Sub

    Public Sub ActiveWindowChecker() Handles tmrActiveWindowChecker.Tick
        Dim processid As Integer
        Dim hwnd As IntPtr = GetForegroundWindow()
        frmMain.GetWindowThreadProcessId(hwnd, processid)
        Dim foregroundProcess As Process
        Dim currentProcess As String

        'Get ID of the active window
        Try
            foregroundProcess = Process.GetProcessById(processid)
            currentProcess = foregroundProcess.ProcessName
        Catch ex As Exception
            Exit Sub
        End Try

        'Check if process is already active
        SyncLock ActiveCommandCompositeLock
            ' The composite is named after the process it was built for, so an unchanged
            ' foreground process skips the rebuild.
            If Not ActiveCommandComposite Is Nothing AndAlso ActiveCommandComposite.Name = currentProcess Then
                Exit Sub
            End If
        End SyncLock
        Dim ActiveProcess As String
        Dim CommandsForActiveProcess As New CommandList

        'Application lock buildup.
        If LockedNode Is Nothing Then
            ActiveProcess = currentProcess
            ' In VB a string compared to Nothing also matches "", so an empty process name exits
            ' here as well.
            If ActiveProcess = Nothing Then Exit Sub

            'Notify only if active application haven't been locked
            stripActiveProfile.Text = "Application: " & currentProcess
        Else
            ActiveProcess = LockedNode.Name

            'Notify only if active application have been locked
            stripActiveProfile.Text = "Application locked to: " & ActiveProcess

        End If

        ' Nodes are matched by Name, the tree key, across the whole tree. An application node's
        ' Name must equal the process name for it to be found.
        Dim Nodes As TreeNode() = treeControlNodes.Nodes.Find(ActiveProcess, True)
        If Nodes.Length > 1 Then
            Throw New Exception("Same application defined in multiple nodes.")
        End If
        If Nodes.Length = 0 Then
            'we couldn't find the process, use the default node
            Nodes = treeControlNodes.Nodes.Find("joymote_default_node", True)
            ' If there is no single default node, no commands apply to this window.
            If Nodes Is Nothing OrElse Nodes.Length <> 1 Then
                'we have existing Command Composite, so clean
                clearCommandComposite()
                Exit Sub
            Else
                'Continue with the default node
            End If

        End If

        Dim NextNode As TreeNode

        ' Only the ancestors' CommandLists are merged, starting at the parent and walking outward;
        ' the matched node's own Tag is not. For Default under "Games" under "All", Games is
        ' combined first, then All. Every ancestor's Tag must be a CommandList or the CType
        ' throws. A root node has no parent, so its composite is empty.
        NextNode = Nodes(0).Parent
        Do While NextNode IsNot Nothing
            CommandsForActiveProcess.Combine(CType(NextNode.Tag, CommandList))
            NextNode = NextNode.Parent
        Loop

        'First clear the current Command Composite
        clearCommandComposite()

        CommandsForActiveProcess.Name = ActiveProcess
        ChangeCommandComposite(CommandsForActiveProcess)
    End Sub

    Public Sub SuspendCommands()
        ' Both timers stop before the composite is cleared, so the checker cannot rebuild it in
        ' between. An Elapsed already in progress on another thread may still finish.
        tmrActiveWindowChecker.Stop()
        tmrRepeater.Stop()
        clearCommandComposite()
    End Sub

    Public Sub ResumeCommands()
        tmrActiveWindowChecker.Start()
        tmrRepeater.Start()
    End Sub

    Public Sub StartMinimized()
        Me.WindowState = FormWindowState.Minimized
        Me.ShowInTaskbar = False
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        TrayIcon.Visible = False
        'Shut down the timers
        Controller.StopTimers()
        SuspendCommands()

        'Save the tree structure
        treeControlNodes.SaveAccordingToSettings()

        'Remember window size
        If Settings.RememberWindowSize AndAlso Me.WindowState <> FormWindowState.Minimized Then Settings.MainWindowSize = Me.Size

        'Save window location
        If Settings.RememberWindowLocation AndAlso Me.Location.X > 0 AndAlso Me.Location.Y > 0 Then
            Settings.MainWindowLocation = Me.Location
        End If

        'Save configuration and settings
        Settings.SaveToXml()
    End Sub

    Private Sub cmbControllers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbControllers.SelectedIndexChanged
        Controller.Activate(cmbControllers.SelectedItem.ToString)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Save tree structure
        treeControlNodes.SaveAccordingToSettings()

        'Save configuration and settings
        Settings.SaveToXml()
    End Sub

    Private Sub btnSetDefaultController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDefaultController.Click
        If Controller.Active Is Nothing Then
            MessageBox.Show("Can't set as default controller. No controller has been selected.", "Set as default controller", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Controller.SetAsDefaultController(cmbControllers.SelectedItem.ToString)
            MessageBox.Show("The currently active controller has been saved. It will be used as the default controller when attached.", "Set as default controller", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ImportDialog.FileName = ""
        MessageBox.Show("Importing a configuration file will erase the current configuration.", "Please note...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        If ImportDialog.ShowDialog(Me) = DialogResult.OK Then treeControlNodes.LoadFromXml(ImportDialog.FileName)
        ' These calls run whether or not a file was chosen. The cleared composite is rebuilt from
        ' the current tree on the next checker tick.
        SuspendCommands()
        ResumeCommands()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' The suggested file name uses the local date in yyyy-MM-dd form.
        ExportDialog.FileName = "Joymote Configuration " & My.Computer.Clock.LocalTime.Date.ToString("yyyy-MM-dd") & ".xml"
        If ExportDialog.ShowDialog(Me) = DialogResult.OK Then treeControlNodes.SaveToXml("", ExportDialog.FileName)
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        frmSettings.ShowDialog(Me)
    End Sub

    Private Sub btnTelemetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelemetry.Click
        If Not Splitter.Panel2Collapsed Then
            Splitter.Panel2Collapsed = True
            Settings.HideTelemetry = True
            lstTelemetry.Visible = False
        Else
            Splitter.Panel2Collapsed = False
            Settings.HideTelemetry = False
            lstTelemetry.Visible = True
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click, btnTrayExit.Click
        Me.Close()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        frmAbout.ShowDialog(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SYSCOMMAND Then

            If m.WParam.ToInt32() = SC_MINIMIZE Then
                If Settings.MinimizeToTray AndAlso Not inTray Then ShowHideTray()
            End If
        End If

        ' The message is always forwarded, so the minimize itself still happens after the form is
        ' hidden.
        MyBase.WndProc(m)
    End Sub

    Private Sub ShowHideTray() Handles TrayIcon.DoubleClick, btnTrayShowHide.Click
        If Not inTray Then
            Me.WindowState = FormWindowState.Minimized
            Me.Hide()
            inTray = True
        Else
            ' StartMinimized turns ShowInTaskbar off, so it must be turned back on when restoring
            ' from the tray.
            Me.ShowInTaskbar = True
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            'Expand all nodes
            If Not Settings.AllowTreeCollapse Then treeControlNodes.ExpandAll()
            inTray = False
        End If
    End Sub

    Public Function isProcessNode(ByVal Node As System.Windows.Forms.TreeNode) As Boolean
        'is the tag a App?
        If Not Node.Tag Is Nothing AndAlso Node.Tag.GetType Is GetType(Joymote.App) Then Return True
        Return False
    End Function

    Private Sub TrayContext_Opened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrayContext.Opened
        ' The submenu is rebuilt on every open so it reflects the current tree and lock. Old items
        ' go with Clear, and their handlers go with them.
        btnTrayLock.DropDownItems.Clear()
        ' find all the "processes"
        Dim matches As List(Of TreeNode) = treeControlNodes.FindMatches(AddressOf isProcessNode, Nothing)
        ' add process entries on sub menu
        For Each n As TreeNode In matches
            Dim menu As ToolStripItem = btnTrayLock.DropDownItems.Add(n.Text)
            ' The item carries the node's Name so btnTrayLock_Click can find the node again.
            menu.Name = n.Name
            If (Not LockedNode Is Nothing AndAlso LockedNode.Equals(n)) Then
                menu.Image = My.Resources.Application_Lock
                ' Clicking the currently locked application unlocks it instead.
                AddHandler menu.Click, AddressOf btnUnlock_Click
            Else
                AddHandler menu.Click, AddressOf btnTrayLock_Click
            End If
        Next
        ' add unlock to the bottom of list
        btnTrayLock.DropDownItems.Add(New ToolStripSeparator)
        Dim unLockMenu As ToolStripItem = btnTrayLock.DropDownItems.Add("Unlock")
        If LockedNode Is Nothing Then unLockMenu.Enabled = False
        AddHandler unLockMenu.Click, AddressOf btnUnlock_Click
    End Sub

    Private Sub btnTrayLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Nodes As TreeNode() = treeControlNodes.Nodes.Find(CType(sender, ToolStripItem).Name, True)
        If Nodes.Length > 1 Then
            Throw New Exception("Same process defined in multiple places")
        End If

        ' btnLock_Click locks whatever is selected, so the selection is set first.
        treeControlNodes.SelectedNode = Nodes(0)
        btnLock_Click(Nothing, Nothing)

    End Sub

    Private Sub TreeContext_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TreeContext.Opening
        btnLock.Enabled = False
        btnUnlock.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False

        If Not LockedNode Is Nothing Then btnUnlock.Enabled = True
        If Not treeControlNodes.SelectedNode Is Nothing Then
            'Show edit or lock
            If treeControlNodes.SelectedNode.Name = "joymote_default_node" Then
                btnLock.Enabled = True
            Else
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                ' Every other node must have a Tag here, or GetType throws.
                If treeControlNodes.SelectedNode.Tag.GetType Is GetType(Joymote.App) Then btnLock.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnNewCommandList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCommandList.Click
        CommandList.Add(treeControlNodes, Not NodeIsSelected)
    End Sub

    Private Sub btnNewProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewProcess.Click
        App.Add(treeControlNodes, Not NodeIsSelected)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim DeleteNode As TreeNode = treeControlNodes.SelectedNode

        If DeleteNode Is Nothing Then Exit Sub
        If MessageBox.Show("Are you sure you want to remove """ & DeleteNode.Text & """ and all of its sub nodes?", "Delete", MessageBoxButtons.YesNo) = vbYes Then
            'check if the selected node contains the active locked node
            'in the case in which the subsequent code is cutting off the branch of the locked node
            If Not LockedNode Is Nothing Then
                ' Find searches only the nodes below DeleteNode, so DeleteNode itself is compared apart.
                Dim Nodes As TreeNode() = DeleteNode.Nodes.Find(LockedNode.Name, True)
                If Nodes.Length = 1 OrElse DeleteNode Is LockedNode Then
                    LockStateUpdate(True)
                End If
            End If
            ' The removed node keeps its children, so the default node can still be found under
            ' DeleteNode afterwards.
            treeControlNodes.SelectedNode.Remove()

            'if our delete node contains the default node then move the default node back
            'to the root of the tree.
            Dim defaultNodes As TreeNode() = DeleteNode.Nodes.Find("joymote_default_node", True)
            If defaultNodes.Length = 1 Then
                'add it to the root of the tree
                treeControlNodes.Nodes.Add(defaultNodes(0))
            End If

        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        SuspendCommands()
        'disable the active window checker timers
        Dim node As TreeNode = treeControlNodes.SelectedNode
        If node.Tag.GetType Is GetType(Joymote.CommandList) Then
            CommandList.Edit(node, treeControlNodes)
        ElseIf node.Tag.GetType Is GetType(Joymote.App) AndAlso node.Name <> "joymote_default_node" Then
            App.Edit(node, treeControlNodes)
        End If
        ' Clearing again after the dialog drops any composite built from the pre-edit tree, so the
        ' resumed checker rebuilds from the edited nodes.
        SuspendCommands()
        ResumeCommands()
    End Sub

    Friend Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click
        ' Releasing the previous lock first restores its icon. If SelectedNode is Nothing, the
        ' lock call below does nothing because LockedNode is Nothing.
        LockStateUpdate(True)
        LockedNode = treeControlNodes.SelectedNode
        LockStateUpdate(False)
    End Sub

    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        LockStateUpdate(True)
    End Sub


    Private Sub treeControlNodes_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeControlNodes.BeforeCollapse
        'if CancelNodeExpansionOrCollapse has been set to true by the user then cancel the collapse
        If Settings.AllowTreeCollapse = False Then CancelNodeExpansionOrCollapse = True
        ' The flag is one-shot and is cleared after each use. A double-click sets it in MouseDown,
        ' so the toggle from that double-click is cancelled while the editor opens.
        e.Cancel = CancelNodeExpansionOrCollapse
        CancelNodeExpansionOrCollapse = False
    End Sub

    Private Sub treeControlNodes_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeControlNodes.BeforeExpand
        'if CancelNodeExpansionOrCollapse has been set to true by the user then cancel the expansion
        e.Cancel = CancelNodeExpansionOrCollapse
        CancelNodeExpansionOrCollapse = False
    End Sub

    Private Sub treeControlNodes_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeControlNodes.MouseDown
        'if the deepest node at the point that was clicked on was NOT the same as the one
        'that is currently selected then clear the selected node (i.e we have "unselected"
        'any node since no node is at the current mouse point).
        Dim pt As New Point(e.X, e.Y)
        If treeControlNodes.GetNodeAt(pt) Is Nothing Then
            'remember that a node is no longer selected
            NodeIsSelected = False
            'and tell the treeview to not have anything selected
            treeControlNodes.SelectedNode = Nothing
        End If

        'if the user clicked twice on something then disable the expansion or collapse of the node
        If e.Clicks > 1 Then CancelNodeExpansionOrCollapse = True
    End Sub

    Private Sub treeControlNodes_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeControlNodes.NodeMouseClick
        'remember that a node is now selected
        NodeIsSelected = True
        'select the node at the point (if any node is at the selected point)
        treeControlNodes.SelectedNode = e.Node
    End Sub

    Private Sub treeControlNodes_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeControlNodes.NodeMouseDoubleClick
        btnEdit_Click(Nothing, Nothing)
    End Sub

    Friend Sub LockStateUpdate(ByVal UnlockIt As Boolean)
        ' With nothing locked, both locking and unlocking are no-ops.
        If LockedNode Is Nothing Then Exit Sub

        If Not UnlockIt Then
            'if unlockit = false then we are locking onto a node
            stripActiveProfile.Text = "Application locked to: " & CType(LockedNode.Tag, App).Process

            LockedNode.ImageIndex = 2
            LockedNode.SelectedImageIndex = 2
            LockedNode.Checked = True

            ' While a lock is active the checker timer stays stopped. The direct call below builds
            ' the locked node's composite once, and nothing rebuilds it on later ticks until
            ' unlocking restarts the timer.
            tmrActiveWindowChecker.Stop()
            'kill the current command composite
            clearCommandComposite()
            'restart the active window checker
            '(so that a commandcomposite gets formed for the process immediately)
            ActiveWindowChecker()
        Else
            'if unlockit = true then we are unlocking a active locked node
            LockedNode.ImageIndex = 1
            LockedNode.SelectedImageIndex = 1
            LockedNode.Checked = False
            ' The default node returns to its own icon rather than the application icon.
            If LockedNode.Name = "joymote_default_node" Then
                LockedNode.ImageIndex = 3
                LockedNode.SelectedImageIndex = 3
            End If

            LockedNode = Nothing
            tmrActiveWindowChecker.Start()
        End If
    End Sub

    Public Sub clearCommandComposite()
        ' Releases whatever is held on the current composite before dropping it.
        SyncLock ActiveCommandCompositeLock
            If ActiveCommandComposite Is Nothing Then Exit Sub
            SyncLock Controller.ActiveLock
                If Controller.Active IsNot Nothing Then
                    For Each b As ButtonData In Controller.Active.GetPressedButtonList()
                        ActiveCommandComposite.ButtonUp(b.Button)
                    Next
                End If
            End SyncLock
            ActiveCommandComposite = Nothing
        End SyncLock
    End Sub

    Public Sub ChangeCommandComposite(ByVal NewCommandComposite As CommandList)
        SyncLock ActiveCommandCompositeLock
            ActiveCommandComposite = NewCommandComposite
        End SyncLock
    End Sub

    Private Sub CheckForDefaultNode()
        'look for the default node
        Dim NodeMatches As TreeNode() = treeControlNodes.Nodes.Find("joymote_default_node", True)

        If NodeMatches.Length = 0 Then
            'the default node is missing, add it to the treeview.
            Dim defaultNode As New TreeNode("Default", 0, 0)
            ' Find locates the default node by this Name, and the checker uses it as the fallback.
            defaultNode.Name = "joymote_default_node"
            Dim DefaultApp As New App
            DefaultApp.Name = "Default"
            DefaultApp.Process = "joymote_default_node"

            defaultNode.Tag = DefaultApp
            defaultNode.ImageIndex = 3
            defaultNode.SelectedImageIndex = 3

            treeControlNodes.Nodes.Add(defaultNode)

        End If

    End Sub

End Class
