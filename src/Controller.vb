Imports SharpDX.DirectInput

''' <summary>
''' The game controllers: lists the attached ones, keeps one of them active and passes its input to
''' frmMain's active command composite. The timers tick on the UI thread.
''' </summary>
Public Module Controller
    ''' <summary>
    ''' The active controller, Nothing when none. Active and its Pressed list change only under
    ''' ActiveLock, since Mouse_Command reads them from frmMain's timer thread.
    ''' </summary>
    Public Active As ActiveController
    Public ActiveLock As New Object

    ' Axis values (in -1000..1000) closer to the centre than this count as released.
    Private Const DeadZone As Integer = 200
    Private ReadOnly PovDirections As String() = {"Up", "Up-Right", "Right", "Down-Right", "Down", "Down-Left", "Left", "Up-Left"}
    Private ReadOnly AxisNames As String() = {"X Axis", "Y Axis", "Z Axis", "X Rotation", "Y Rotation", "Z Rotation", "Slider 1", "Slider 2"}

    Private Input As DirectInput
    ' The controllers attached at the last listing.
    Private ControllerNames As New List(Of String)
    Private WithEvents tmrPoll As New Timer
    Private WithEvents tmrControllerCheck As New Timer

    ''' <summary>
    ''' An acquired controller and the inputs it holds now.
    ''' </summary>
    Public Class ActiveController
        Public Name As String
        Public Device As Joystick
        ''' <summary>
        ''' The inputs held now, in the order they were pressed: Button is the offset in the
        ''' joystick state, Value its value.
        ''' </summary>
        Public Pressed As New List(Of ButtonData)

        ''' <summary>
        ''' A copy of Pressed with each POV entry turned into its bind code.
        ''' </summary>
        Public Function GetPressedButtonList() As List(Of ButtonData)
            Return Pressed.Select(Function(b) New ButtonData(BindCode(b), b.Value)).ToList()
        End Function
    End Class

    Public Sub InitializeDirectInput()
        Input = New DirectInput
    End Sub

    Private Function GetControllers() As IList(Of DeviceInstance)
        Return Input.GetDevices(DeviceClass.GameControl, DeviceEnumerationFlags.AttachedOnly)
    End Function

    ''' <summary>
    ''' Opens the attached controller of that name and makes it Active. An unknown name leaves
    ''' Active as it is.
    ''' </summary>
    Public Sub Activate(ByVal Name As String)
        If Active IsNot Nothing AndAlso Active.Name = Name Then Exit Sub
        For Each instance As DeviceInstance In GetControllers()
            If instance.InstanceName = Name Then
                Dim device As New Joystick(Input, instance.InstanceGuid)
                device.Properties.BufferSize = 128
                device.Properties.Range = New InputRange(-1000, 1000)
                device.Acquire()
                Deactivate()
                SyncLock ActiveLock
                    Active = New ActiveController With {.Name = Name, .Device = device}
                End SyncLock
                tmrPoll.Interval = 10
                tmrPoll.Start()
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Drops the active controller and releases what it held on the active composite.
    ''' </summary>
    Private Sub Deactivate()
        If Active Is Nothing Then Exit Sub
        Dim held As List(Of ButtonData)
        SyncLock ActiveLock
            held = Active.GetPressedButtonList()
            Active.Device.Unacquire()
            Active.Device.Dispose()
            Active = Nothing
        End SyncLock
        Dim composite As CommandList = frmMain.Instance?.ActiveCommandComposite
        For Each b As ButtonData In held
            composite?.ButtonUp(b.Button)
        Next
        frmMain.Instance?.lstTelemetry.Items.Clear()
    End Sub

    Public Sub PopulateControllerComboBox(ByVal Box As ComboBox)
        ControllerNames = GetControllers().Select(Function(d) d.InstanceName).ToList()
        Box.Items.Clear()
        Box.Items.AddRange(ControllerNames.ToArray())
        If Active IsNot Nothing Then Box.SelectedItem = Active.Name
    End Sub

    Public Sub StartControllerCheck()
        tmrControllerCheck.Interval = 1000
        tmrControllerCheck.Start()
    End Sub

    Private Sub ControllerCheck() Handles tmrControllerCheck.Tick
        Dim names As List(Of String) = GetControllers().Select(Function(d) d.InstanceName).ToList()
        If names.SequenceEqual(ControllerNames) Then Exit Sub
        ControllerNames = names
        If Active IsNot Nothing AndAlso Not names.Contains(Active.Name) Then Deactivate()
        If Active Is Nothing Then Activate(frmMain.Settings.DefaultController)
        If frmMain.Instance IsNot Nothing Then PopulateControllerComboBox(frmMain.Instance.cmbControllers)
    End Sub

    Public Sub StopTimers()
        tmrPoll.Stop()
        tmrControllerCheck.Stop()
    End Sub

    Public Sub SetAsDefaultController(ByVal Name As String)
        frmMain.Settings.DefaultController = Name
        frmMain.Settings.SaveToXml()
    End Sub

    ''' <summary>
    ''' Reads the active controller's buffered input, keeps Pressed current and calls ButtonDown
    ''' and ButtonUp on the active composite outside ActiveLock (frmMain takes its composite lock
    ''' before ActiveLock).
    ''' </summary>
    Private Sub Poll() Handles tmrPoll.Tick
        If Active Is Nothing Then Exit Sub
        Dim updates As JoystickUpdate() = Active.Device.GetBufferedData()
        For Each update As JoystickUpdate In updates
            Dim b As New ButtonData(update.Offset, update.Value)
            Dim up As Integer = -1
            Dim down As Integer = -1
            SyncLock ActiveLock
                Dim i As Integer = Active.Pressed.FindIndex(Function(p) p.Button = b.Button)
                ' A POV that turns to another direction releases the old one and presses the new.
                If i >= 0 AndAlso (Not IsHeld(b) OrElse BindCode(Active.Pressed(i)) <> BindCode(b)) Then
                    up = BindCode(Active.Pressed(i))
                    Active.Pressed.RemoveAt(i)
                    i = -1
                End If
                If IsHeld(b) AndAlso i = -1 Then
                    down = BindCode(b)
                    Active.Pressed.Add(b)
                ElseIf IsHeld(b) Then
                    Active.Pressed(i) = b
                End If
            End SyncLock
            Dim composite As CommandList = frmMain.Instance?.ActiveCommandComposite
            If up <> -1 Then composite?.ButtonUp(up)
            If down <> -1 Then composite?.ButtonDown(down)
        Next

        If updates.Length = 0 OrElse frmMain.Instance Is Nothing Then Exit Sub
        frmMain.Instance.lstTelemetry.Items.Clear()
        For Each b As ButtonData In Active.GetPressedButtonList()
            frmMain.Instance.lstTelemetry.Items.Add(ButtonToString(b) & ": " & b.Value)
        Next
    End Sub

    ''' <summary>
    ''' An axis is held outside the dead zone, a POV when not centred, a button when pressed.
    ''' </summary>
    Private Function IsHeld(ByVal b As ButtonData) As Boolean
        If b.Button < JoystickOffset.PointOfViewControllers0 Then Return Math.Abs(b.Value) > DeadZone
        If b.Button < JoystickOffset.Buttons0 Then Return b.Value <> -1
        Return (b.Value And 128) <> 0
    End Function

    ''' <summary>
    ''' The code commands are bound to: a POV's is Value + 10000 + its index (as frmCommand.Poller
    ''' makes it), every other input's its offset.
    ''' </summary>
    Private Function BindCode(ByVal b As ButtonData) As Integer
        If b.Button >= JoystickOffset.PointOfViewControllers0 AndAlso b.Button < JoystickOffset.Buttons0 Then
            Return b.Value + 10000 + (b.Button - JoystickOffset.PointOfViewControllers0) \ 4
        End If
        Return b.Button
    End Function

    ''' <summary>
    ''' The name of a controller input by its bind code, e.g. "X Axis", "POV 1 Up-Right",
    ''' "Button 1".
    ''' </summary>
    Public Function ButtonToString(ByVal Button As ButtonData) As String
        If Button.Button = -1 Then Return "No button pressed."
        If Button.Button >= 10000 Then
            Dim index As Integer = (Button.Button - 10000) Mod 4500
            Return "POV " & (index + 1) & " " & PovDirections((Button.Button - 10000 - index) \ 4500)
        End If
        If Button.Button < JoystickOffset.PointOfViewControllers0 Then Return AxisNames(Button.Button \ 4)
        Return "Button " & (Button.Button - JoystickOffset.Buttons0 + 1)
    End Function
End Module
