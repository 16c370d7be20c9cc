' The forms share one X connection and frmMain's Shared state: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartupTests

    ''' <summary>
    ''' MyApplication opens frmMain; on a first start the settings are written at once, the
    ''' Default node is added, and closing writes the configuration holding it.
    ''' </summary>
    <Fact>
    Public Sub FirstStartOpensMainWindowAndWritesSettingsAndConfiguration()
        Dim settingsFolder As String = Settings.AppDataPath
        If Directory.Exists(settingsFolder) Then Directory.Delete(settingsFolder, True)

        Dim sawDefaultNode As Boolean = False
        Dim ticks As Integer = 0
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick,
            Sub()
                ' The first start asks about the missing configuration file; answer it, then close.
                For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                    If f IsNot frmMain.Instance Then f.Close()
                Next
                ticks += 1
                If frmMain.Instance Is Nothing Then Exit Sub
                sawDefaultNode = frmMain.Instance.treeControlNodes.Nodes.Find("joymote_default_node", True).Length = 1
                If sawDefaultNode OrElse ticks > 50 Then
                    closer.Stop()
                    frmMain.Instance.Close()
                End If
            End Sub
        closer.Start()

        Dim app As New Global.Joymote.My.MyApplication
        app.Run(New String() {})

        Assert.True(sawDefaultNode)
        Assert.NotEmpty(Directory.GetFiles(settingsFolder))
        Dim configuration As String = Path.Combine(settingsFolder, frmMain.Settings.ConfigurationFile)
        Assert.Contains("joymote_default_node", File.ReadAllText(configuration))
    End Sub
End Class
