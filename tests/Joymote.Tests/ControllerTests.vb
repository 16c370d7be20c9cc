''' <summary>
''' Controller input through the DirectInput stand-in: each test writes js_event records to a device
''' file in its own JOYSTICK_DEVICE_DIR.
''' </summary>
Public Class ControllerTests
    Implements IDisposable

    Private Class RecordingCommand
        Inherits ICommands
        Public Events As New List(Of String)

        Public Overrides Sub ButtonDown(ByVal FocusWindowName As String)
            Events.Add("down")
        End Sub

        Public Overrides Sub ButtonUp(ByVal FocusWindowName As String)
            Events.Add("up")
        End Sub
    End Class

    Private ReadOnly DeviceFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(DeviceFolder)
        Environment.SetEnvironmentVariable("JOYSTICK_DEVICE_DIR", DeviceFolder)
        Controller.InitializeDirectInput()
        frmMain.Instance = New frmMain
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Controller.StopTimers()
        frmMain.Settings.DefaultController = ""
        Directory.Delete(DeviceFolder, True)
    End Sub

    ''' <summary>
    ''' Appends one js_event record: time, value, type (1 button, 2 axis, &H80 initial), number.
    ''' </summary>
    Private Sub Send(ByVal device As String, ByVal type As Byte, ByVal number As Byte, ByVal value As Short)
        Using writer As New BinaryWriter(New FileStream(Path.Combine(DeviceFolder, device), FileMode.Append, FileAccess.Write, FileShare.ReadWrite))
            writer.Write(0UI)
            writer.Write(value)
            writer.Write(type)
            writer.Write(number)
        End Using
    End Sub

    ''' <summary>
    ''' Pumps messages, so the form timers tick, until the condition holds or 5 s have passed.
    ''' </summary>
    Private Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(5)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    Private Function Bind(ByVal code As Integer) As RecordingCommand
        Dim command As New RecordingCommand With {.ExecuteButton = New ButtonData(code, 0)}
        Dim list As New CommandList With {.Name = "test"}
        list.Commands.Add(command)
        frmMain.Instance.ChangeCommandComposite(list)
        Return command
    End Function

    ''' <summary>
    ''' A button held on the active controller reaches its command as ButtonDown and
    ''' shows in the telemetry; its release reaches it as ButtonUp.
    ''' </summary>
    <Fact>
    Public Sub ButtonPressAndReleaseReachTheBoundCommand()
        Send("js0", &H81, 2, 0)
        Controller.Activate("js0")
        Dim command As RecordingCommand = Bind(50)

        Send("js0", 1, 2, 1)
        Assert.True(WaitFor(Function() command.Events.Count = 1))
        Assert.Contains("Button 3: 128", frmMain.Instance.lstTelemetry.Items.Cast(Of String))
        Send("js0", 1, 2, 0)
        Assert.True(WaitFor(Function() command.Events.Count = 2))
        Assert.Equal({"down", "up"}, command.Events)
    End Sub

    ''' <summary>
    ''' The hat turning from right to up-right presses POV 1 Up-Right (bind code
    ''' 10000 + 4500), and turning on to up releases it.
    ''' </summary>
    <Fact>
    Public Sub HatDirectionIsDispatchedUnderItsPovBindCode()
        Send("js1", &H82, 6, 0)
        Controller.Activate("js1")
        Dim command As RecordingCommand = Bind(14500)

        Send("js1", 2, 6, 32767)
        Send("js1", 2, 7, -32767)
        Assert.True(WaitFor(Function() command.Events.Count = 1))
        Send("js1", 2, 6, 0)
        Assert.True(WaitFor(Function() command.Events.Count = 2))
        Assert.Equal({"down", "up"}, command.Events)
        Assert.Equal("POV 1 Up-Right", Controller.ButtonToString(command.ExecuteButton))
    End Sub

    ''' <summary>
    ''' The controller check activates the default controller once its device appears, and
    ''' selects it in the combo box.
    ''' </summary>
    <Fact>
    Public Sub DefaultControllerIsActivatedWhenItsDeviceAppears()
        frmMain.Settings.DefaultController = "js2"
        Controller.StartControllerCheck()
        Send("js2", &H81, 0, 0)

        Assert.True(WaitFor(Function() Controller.Active IsNot Nothing AndAlso Controller.Active.Name = "js2"))
        Assert.Equal("js2", frmMain.Instance.cmbControllers.SelectedItem)
    End Sub
End Class
