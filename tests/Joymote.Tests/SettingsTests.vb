Imports System.Drawing

Public Class SettingsTests

    ''' <summary>
    ''' Settings written by SaveToXml come back from LoadFromXml.
    ''' </summary>
    <Fact>
    Public Sub SettingsAreSavedAndLoadedBack()
        ' Reading frmMain.Settings first loads it before the file is overwritten; it is put back last.
        Dim current As Settings = frmMain.Settings
        Dim saved As New Settings With {.ConfigurationFile = "Other.xml", .SaveToAppData = False,
            .StartInTray = True, .RememberWindowSize = True, .MainWindowSize = New Size(500, 600),
            .MainWindowLocation = New Point(30, 40), .HideTelemetry = True, .ShowTooltips = False,
            .SaveLockedApplication = True, .DefaultController = "Pad"}
        saved.SaveToXml()
        Dim loaded As Settings = Settings.LoadFromXml()
        current.SaveToXml()

        Assert.Equal("Other.xml", loaded.ConfigurationFile)
        Assert.False(loaded.SaveToAppData)
        Assert.True(loaded.StartInTray)
        Assert.True(loaded.RememberWindowSize)
        Assert.Equal(New Size(500, 600), loaded.MainWindowSize)
        Assert.Equal(New Point(30, 40), loaded.MainWindowLocation)
        Assert.True(loaded.HideTelemetry)
        Assert.False(loaded.ShowTooltips)
        Assert.True(loaded.SaveLockedApplication)
        Assert.Equal("Pad", loaded.DefaultController)
        Assert.True(loaded.ShowLinesInTree)
    End Sub

    ''' <summary>
    ''' An application locked from the tree is saved with the configuration and,
    ''' with SaveLockedApplication on, is locked again when the configuration is loaded.
    ''' </summary>
    <Fact>
    Public Sub LockedApplicationComesBackLocked()
        ' TreeView.vb locks on frmMain's default instance.
        Dim main As frmMain = Global.Joymote.My.MyProject.Forms.frmMain
        Dim node As New TreeNode("Editor") With {.Name = "editor",
            .Tag = New App With {.Name = "Editor", .Process = "editor"}}
        main.treeControlNodes.Nodes.Add(node)
        main.treeControlNodes.SelectedNode = node
        main.btnLock_Click(Nothing, Nothing)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Assert.True(main.treeControlNodes.SaveToXml(folder, "Locked.xml"))
        main.LockStateUpdate(True)

        Dim saveLocked As Boolean = frmMain.Settings.SaveLockedApplication
        frmMain.Settings.SaveLockedApplication = True
        Dim loaded As Boolean = main.treeControlNodes.LoadFromXml(Path.Combine(folder, "Locked.xml"))
        frmMain.Settings.SaveLockedApplication = saveLocked

        Assert.True(loaded)
        Dim loadedNode As TreeNode = main.treeControlNodes.Nodes.Find("editor", True)(0)
        Assert.Same(loadedNode, main.LockedNode)
        Assert.Equal(2, loadedNode.ImageIndex)
        ' The next use of the default instance gets a fresh form, without this tree.
        main.Dispose()
    End Sub

    ''' <summary>
    ''' With SaveToAppData off, a configuration that saving had to put in AppData, the
    ''' working folder not being writable, is found there at the next start.
    ''' </summary>
    <Fact>
    Public Sub ConfigurationSavedToAppDataInsteadIsLoadedFromThere()
        Dim saved As New Joymote.TreeView
        saved.Nodes.Add(New TreeNode("Kept") With {.Tag = New CommandList With {.Name = "Kept"}})
        Assert.True(saved.SaveToXml(Settings.AppDataPath, "Fallback.xml"))
        Dim configurationFile As String = frmMain.Settings.ConfigurationFile, toAppData As Boolean = frmMain.Settings.SaveToAppData
        Dim folder As String = Environment.CurrentDirectory
        frmMain.Settings.ConfigurationFile = "Fallback.xml"
        frmMain.Settings.SaveToAppData = False
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' A configuration not found is said in a message box: close it.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close())
        closer.Start()

        Dim loaded As New Joymote.TreeView
        loaded.LoadFromDefaultLocations()
        closer.Stop()
        Environment.CurrentDirectory = folder
        frmMain.Settings.ConfigurationFile = configurationFile
        frmMain.Settings.SaveToAppData = toAppData
        File.Delete(Path.Combine(Settings.AppDataPath, "Fallback.xml"))

        Assert.Equal("Kept", Assert.Single(loaded.Nodes.Cast(Of TreeNode)).Text)
    End Sub
End Class
