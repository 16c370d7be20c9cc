Imports System.Runtime.InteropServices

''' <summary>
''' The structures and flags SendInput takes, laid out as Windows lays them: on 64-bit INPUT is 40
''' bytes with the union at offset 8, on 32-bit 28 bytes with the union at offset 4.
''' </summary>
Public Module InputConstants
    Public Const MOUSEEVENTF_MOVE As Integer = &H1
    Public Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Public Const MOUSEEVENTF_LEFTUP As Integer = &H4
    Public Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8
    Public Const MOUSEEVENTF_RIGHTUP As Integer = &H10
    Public Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20
    Public Const MOUSEEVENTF_MIDDLEUP As Integer = &H40
    Public Const MOUSEEVENTF_WHEEL As Integer = &H800
    Public Const MOUSEEVENTF_HWHEEL As Integer = &H1000
    Public Const KEYEVENTF_KEYUP As Integer = &H2

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure MOUSEINPUT
        Public dx As Integer
        Public dy As Integer
        Public mouseData As Integer
        Public dwFlags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure KEYBDINPUT
        Public wVk As Short
        Public wScan As Short
        Public dwFlags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    ''' <summary>
    ''' mi and ki share the same bytes; dwType says which one SendInput reads.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> _
    Public Structure MOUSEKEYBDHARDWAREINPUT
        <FieldOffset(0)> Public mi As MOUSEINPUT
        <FieldOffset(0)> Public ki As KEYBDINPUT
    End Structure

    ''' <summary>
    ''' dwType 0 is a mouse event, 1 a keyboard event.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure INPUT
        Public dwType As Integer
        Public mkhi As MOUSEKEYBDHARDWAREINPUT
    End Structure

    ''' <summary>
    ''' One keyboard event for the virtual-key code, a press when down is True, else a release.
    ''' </summary>
    Public Function CreateInput(ByVal virtualKey As Integer, ByVal down As Boolean) As INPUT
        Dim input As New INPUT
        input.dwType = 1
        input.mkhi.ki.wVk = virtualKey
        input.mkhi.ki.dwFlags = If(down, 0, KEYEVENTF_KEYUP)
        Return input
    End Function
End Module
