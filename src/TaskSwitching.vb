' Simulates holding a modifier key while tapping Tab, to switch between windows. ButtonDown
' presses Alt, or the left Windows key when useAeroSwitching is set, then taps Tab once. Repeater
' taps Tab again every 500 ms while the button is held. ButtonUp releases the same modifier. The
' isExecuting and LastTick fields carry state between these calls and are left out of
' serialization along with the prebuilt key events, so only the useAeroSwitching choice is stored.
Imports System.Runtime.InteropServices

<System.SerializableAttribute()> _
Public Class TaskSwitching
    Inherits Special

    ''' <summary>
    ''' Each key event is built once as a one-element array, because SendInput takes an array.
    ''' </summary>
    <NonSerializedAttribute()> Private alt_down() As InputConstants.INPUT = New InputConstants.INPUT() {InputConstants.CreateInput(Keys.Menu, True)}
    <NonSerializedAttribute()> Private alt_up() As InputConstants.INPUT = New InputConstants.INPUT() {InputConstants.CreateInput(Keys.Menu, False)}
    <NonSerializedAttribute()> Private win_down() As InputConstants.INPUT = New InputConstants.INPUT() {InputConstants.CreateInput(Keys.LWin, True)}
    <NonSerializedAttribute()> Private win_up() As InputConstants.INPUT = New InputConstants.INPUT() {InputConstants.CreateInput(Keys.LWin, False)}
    <NonSerializedAttribute()> Private tab_down() As InputConstants.INPUT = New InputConstants.INPUT() {InputConstants.CreateInput(Keys.Tab, True)}
    <NonSerializedAttribute()> Private tab_up() As InputConstants.INPUT = New InputConstants.INPUT() {InputConstants.CreateInput(Keys.Tab, False)}


    <NonSerializedAttribute()> Private isExecuting As Boolean = False
    <NonSerializedAttribute()> Private LastTick As Integer = 0
    <System.ComponentModel.DefaultValue(False)> Public useAeroSwitching As Boolean = False
    ''' <summary>
    ''' The modifier is left pressed until ButtonUp, so Windows keeps the switcher open while Tab is
    ''' tapped.
    ''' </summary>
    Public Overrides Sub ButtonDown(ByVal FocusWindowName As String)
        If useAeroSwitching = True Then
            SendInput(1, win_down, Marshal.SizeOf(GetType(InputConstants.INPUT)))
            SendInput(1, tab_down, Marshal.SizeOf(GetType(InputConstants.INPUT)))
            SendInput(1, tab_up, Marshal.SizeOf(GetType(InputConstants.INPUT)))
        Else
            SendInput(1, alt_down, Marshal.SizeOf(GetType(InputConstants.INPUT)))
            SendInput(1, tab_down, Marshal.SizeOf(GetType(InputConstants.INPUT)))
            SendInput(1, tab_up, Marshal.SizeOf(GetType(InputConstants.INPUT)))
        End If
        ' This time is the starting point for Repeater's 500 ms spacing.
        LastTick = Environment.TickCount
        isExecuting = True
    End Sub

    Public Overrides Sub Repeater(ByVal FocusWindowName As String)
        If isExecuting = True Then
            ' For example, after ButtonDown at tick 10000, a call at 10400 sends nothing, while a
            ' call at 10500 taps Tab and moves LastTick to 10500.
            If Environment.TickCount - LastTick >= 500 Then
                SendInput(1, tab_down, Marshal.SizeOf(GetType(InputConstants.INPUT)))
                SendInput(1, tab_up, Marshal.SizeOf(GetType(InputConstants.INPUT)))
                LastTick = Environment.TickCount
            End If
        End If
    End Sub

    ''' <summary>
    ''' ButtonUp reads useAeroSwitching again, so changing it while the button is held would release
    ''' a different modifier from the one pressed.
    ''' </summary>
    Public Overrides Sub ButtonUp(ByVal FocusWindowName As String)
        If useAeroSwitching = True Then
            SendInput(1, win_up, Marshal.SizeOf(GetType(InputConstants.INPUT)))
        Else
            SendInput(1, alt_up, Marshal.SizeOf(GetType(InputConstants.INPUT)))
        End If
        ' Clearing this flag stops Repeater from tapping Tab after the release.
        isExecuting = False
    End Sub

    Public Overrides ReadOnly Property SpecialType() As eSpecialCommandTypes
        Get
            Return eSpecialCommandTypes.TASK_SWITCHING
        End Get
    End Property

    Public Overrides ReadOnly Property HasOptions() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property GetOptionsForm() As System.Windows.Forms.Form
        Get
            ' A new dialog is created on each read, bound to this object so that OK writes
            ' straight into it.
            Return New TaskSwitchOptions(Me)
        End Get
    End Property

    Public Overrides Function getDescription() As String
        Return "Special: " & ButtonToString(ExecuteButton) & " executes Task Switching"
    End Function

    Public Overrides Function ToString() As String
        Return "Task Switching"
    End Function
End Class
