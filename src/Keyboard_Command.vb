Imports System.Runtime.InteropServices

''' <summary>
''' Sends its key events when the bound button is pressed and when it is released. The codes are
''' saved; the INPUT arrays built from them are not, and are rebuilt after loading.
''' </summary>
<System.Serializable()> Public Class Keyboard_Command
    Inherits ICommands

    ''' <summary>
    ''' Value is the repeat interval in ms. isExecuting is True while the button is held.
    ''' </summary>
    <System.Serializable()> Public Structure RepeatData
        Public isEnabled As Boolean
        <XmlIgnore()> Public isExecuting As Boolean
        Public Value As Integer
    End Structure

    ''' <summary>
    ''' One key and whether it is pressed (isDown True) or released.
    ''' </summary>
    <System.Serializable()> Public Class CommandCode
        Public Key As Keys
        Public isDown As Boolean

        Public Sub New()

        End Sub
        Public Sub New(ByVal Key As Keys, ByVal isDown As Boolean)
            Me.Key = Key
            Me.isDown = isDown
        End Sub

        ''' <summary>
        ''' The text frmCommand's lists show, e.g. "A down" or "ShiftKey up".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Key.ToString & If(isDown, " down", " up")
        End Function
    End Class

    Public Repeat As RepeatData
    Public ButtonDownCode As New List(Of CommandCode)
    Public ButtonUpCode As New List(Of CommandCode)
    <XmlIgnore()> Public ButtonDownCommand() As INPUT = {}
    <XmlIgnore()> Public ButtonUpCommand() As INPUT = {}

    <NonSerialized()> Private LastTick As Integer = 0

    ''' <summary>
    ''' One keyboard event per code, in list order, pressing or releasing as each code says.
    ''' ButtonDown only names the list the codes come from; the down list may hold releases too.
    ''' </summary>
    Public Shared Function CommandsToInputArray(ByVal ButtonDown As Boolean, ByVal Codes As List(Of CommandCode)) As INPUT()
        Dim inputs(Codes.Count - 1) As INPUT
        For i As Integer = 0 To Codes.Count - 1
            inputs(i) = CreateInput(Codes(i).Key, Codes(i).isDown)
        Next
        Return inputs
    End Function

    Public Overrides Sub ButtonDown(ByVal FocusWindowName As String)
        SendInput(ButtonDownCommand.Length, ButtonDownCommand, Marshal.SizeOf(GetType(INPUT)))
        ' The first repeat comes one interval after the press.
        LastTick = Environment.TickCount
        Repeat.isExecuting = True
    End Sub

    Public Overrides Sub Repeater(ByVal FocusWindowName As String)
        If Repeat.isEnabled AndAlso Repeat.isExecuting Then
            If Environment.TickCount - LastTick >= Repeat.Value Then
                SendInput(ButtonDownCommand.Length, ButtonDownCommand, Marshal.SizeOf(GetType(INPUT)))
                LastTick = Environment.TickCount
            End If
        End If
    End Sub

    Public Overrides Sub ButtonUp(ByVal FocusWindowName As String)
        Repeat.isExecuting = False
        SendInput(ButtonUpCommand.Length, ButtonUpCommand, Marshal.SizeOf(GetType(INPUT)))
    End Sub

    Public Overrides ReadOnly Property Type() As eCommandTypes
        Get
            Return eCommandTypes.Keyboard
        End Get
    End Property

    Public Overrides Function getDescription() As String
        Dim sTmp As String = "Keyboard: " & ButtonToString(ExecuteButton) & " executes "
        For Each code As CommandCode In ButtonDownCode
            sTmp &= "[" & code.ToString & "] "
        Next
        For Each code As CommandCode In ButtonUpCode
            sTmp &= "[" & code.ToString & "] "
        Next
        Return sTmp
    End Function
End Class
