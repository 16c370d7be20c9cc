' Turns a controller button into Windows mouse input sent through SendInput. ButtonDown and
' ButtonUp press and release one mouse button, and Repeater sends one move or wheel step per call,
' scaled by how far the mapped button is pressed. Repeater reads the pressed buttons from the
' shared Active object under ActiveLock, then stores the current reading in ExecuteButton before
' working out the step. Each call builds a one-element INPUT array of type 0 (mouse) and sends it.
' getDescription builds the summary text from the same flags.
Imports System.Runtime.InteropServices

<System.Serializable()> Public Class Mouse_Command
    Inherits ICommands

    <System.ComponentModel.DefaultValue(False)> Public MoveVertical As Boolean
    <System.ComponentModel.DefaultValue(False)> Public MoveHorizontal As Boolean
    <System.ComponentModel.DefaultValue(False)> Public ScrollVertical As Boolean
    <System.ComponentModel.DefaultValue(False)> Public ScrollHorizontal As Boolean
    ''' <summary>
    ''' Scale factor for Repeater. A value of 0 makes every move or scroll step zero.
    ''' </summary>
    <System.ComponentModel.DefaultValue(0)> Public Speed As Integer
    Enum eMouseButtons
        Left
        Middle
        Right
        Scroll
    End Enum
    <System.ComponentModel.DefaultValue(False)> Public ButtonLeft As Boolean = False
    <System.ComponentModel.DefaultValue(False)> Public ButtonMiddle As Boolean = False
    <System.ComponentModel.DefaultValue(False)> Public ButtonRight As Boolean = False

    ''' <summary>
    ''' Only the first set flag is used, in the order Left, Right, Middle. ButtonUp checks in the
    ''' same order, so the release always matches the press. If no flag is set, nothing is sent.
    ''' </summary>
    Public Overrides Sub ButtonDown(ByVal FocusWindowName As String)
        Dim action(0) As INPUT
        Dim action_any_down_up_click As New MOUSEINPUT
        ' Position and wheel data stay zero because only the button flag matters for a press.
        action_any_down_up_click.dwExtraInfo = IntPtr.Zero
        action_any_down_up_click.dx = 0
        action_any_down_up_click.dy = 0
        action_any_down_up_click.mouseData = 0

        If ButtonLeft = True Then
            action_any_down_up_click.dwFlags = MOUSEEVENTF_LEFTDOWN
        ElseIf ButtonRight = True Then
            action_any_down_up_click.dwFlags = MOUSEEVENTF_RIGHTDOWN
        ElseIf ButtonMiddle = True Then
            action_any_down_up_click.dwFlags = MOUSEEVENTF_MIDDLEDOWN
        Else
            Exit Sub
        End If
        action(0).dwType = 0
        action(0).mkhi.mi = action_any_down_up_click
        SendInput(1, action, Marshal.SizeOf(GetType(INPUT)))
    End Sub

    Public Overrides Sub Repeater(ByVal FocusWindowName As String)
        Dim hasButtonPressed As Boolean = False
        Dim bl As List(Of ButtonData)

        ' Only fetching the list is locked. The loop below works on the returned list outside the
        ' lock.
        SyncLock ActiveLock
            If Active Is Nothing Then Exit Sub
            bl = Active.GetPressedButtonList()
        End SyncLock

        For Each button As ButtonData In bl
            ' ExecuteButton is replaced with a new ButtonData that keeps its button and takes the
            ' latest reading. If the button appears more than once, the last entry wins.
            If button.Button = ExecuteButton.Button Then
                ExecuteButton = New ButtonData(ExecuteButton.Button, button.Value)
                hasButtonPressed = True
            End If
        Next
        ' When the mapped button is not in the pressed list, nothing is sent for this call.
        If hasButtonPressed = False Then Exit Sub
        Dim action(0) As INPUT
        Dim mi As New MOUSEINPUT
        ' Only the first axis flag acts, in the order MoveHorizontal, MoveVertical,
        ' ScrollVertical, ScrollHorizontal.
        If MoveHorizontal = True Then
            mi.dwFlags = MOUSEEVENTF_MOVE
            mi.mouseData = 0
            ' The zero check means 1 / Speed is never evaluated with a zero Speed.
            If Speed = 0 Then
                mi.dx = 0
            Else
                ' This works out to Value * Speed / 1000, for example Value 500 and Speed 4 give
                ' 500 / 0.25 / 1000 = 2 pixels of relative movement.
                mi.dx = ExecuteButton.Value / (1 / Speed) / 1000.0
            End If
            mi.dy = 0
        ElseIf MoveVertical = True Then
            mi.dwFlags = MOUSEEVENTF_MOVE
            mi.mouseData = 0
            mi.dx = 0
            If Speed = 0 Then
                mi.dy = 0
            Else
                mi.dy = ExecuteButton.Value / (1 / Speed) / 1000.0
            End If
        ElseIf ScrollVertical = True Then
            mi.dwFlags = MOUSEEVENTF_WHEEL
            If Speed = 0 Then
                mi.mouseData = 0
            Else
                ' The reading is negated, so a positive value gives negative wheel data, which is
                ' rotation toward the user. The divisor is 100, so Value 500 with Speed 4 gives
                ' -20.
                mi.mouseData = (0 - ExecuteButton.Value) / (1 / Speed) / 100.0
            End If
            mi.dx = 0
            mi.dy = 0
        ElseIf ScrollHorizontal = True Then
            mi.dwFlags = MOUSEEVENTF_HWHEEL
            If Speed = 0 Then
                mi.mouseData = 0
            Else
                ' Unlike vertical scrolling, this value is not negated and uses a divisor of 50,
                ' so Value 500 with Speed 4 gives 40.
                mi.mouseData = ExecuteButton.Value / (1 / Speed) / 50.0
            End If
            mi.dx = 0
            mi.dy = 0
        Else
            Exit Sub
        End If

        mi.dwExtraInfo = IntPtr.Zero
        action(0).dwType = 0
        action(0).mkhi.mi = mi
        SendInput(1, action, Marshal.SizeOf(GetType(INPUT)))
    End Sub

    ''' <summary>
    ''' The flag order here mirrors ButtonDown so that the release matches the press.
    ''' </summary>
    Public Overrides Sub ButtonUp(ByVal FocusWindowName As String)
        Dim action(0) As INPUT
        Dim action_any_down_up_click As New MOUSEINPUT
        action_any_down_up_click.dwExtraInfo = IntPtr.Zero
        action_any_down_up_click.dx = 0
        action_any_down_up_click.dy = 0
        action_any_down_up_click.mouseData = 0
        If ButtonLeft = True Then
            action_any_down_up_click.dwFlags = MOUSEEVENTF_LEFTUP
        ElseIf ButtonRight = True Then
            action_any_down_up_click.dwFlags = MOUSEEVENTF_RIGHTUP
        ElseIf ButtonMiddle = True Then
            action_any_down_up_click.dwFlags = MOUSEEVENTF_MIDDLEUP
        Else
            Exit Sub
        End If
        action(0).dwType = 0
        action(0).mkhi.mi = action_any_down_up_click
        SendInput(1, action, Marshal.SizeOf(GetType(INPUT)))
    End Sub

    Public Overrides ReadOnly Property Type() As eCommandTypes
        Get
            Return eCommandTypes.Mouse
        End Get
    End Property


    ''' <summary>
    ''' Every set flag is listed, even though Repeater and the button methods act only on the first
    ''' one in their order.
    ''' </summary>
    Public Overrides Function getDescription() As String
        Dim sTmp As String = "Mouse: " & ButtonToString(ExecuteButton) & " executes "
        If MoveHorizontal = True Then
            sTmp &= "[Mouse Horizontal Move @ " & Speed.ToString & "] "

        End If
        If MoveVertical = True Then
            sTmp &= "[Mouse Vertical Move @ " & Speed.ToString & "] "

        End If
        If ScrollVertical = True Then
            sTmp &= "[Mouse Vertical Scroll @ " & Speed.ToString & "] "

        End If
        If ScrollHorizontal = True Then
            sTmp &= "[Mouse Horizontal Scroll @ " & Speed.ToString & "] "

        End If
        If ButtonLeft = True Then sTmp &= "[Mouse Left Button] "
        If ButtonMiddle = True Then sTmp &= "[Mouse Middle Button] "
        If ButtonRight = True Then sTmp &= "[Mouse Right Button] "
        Return sTmp
    End Function
End Class
