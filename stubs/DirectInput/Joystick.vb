' Stand-in for SharpDX.DirectInput's Joystick and its buffered data (DirectInput is part of Windows).
' An acquired joystick reads its Linux device file's 8-byte js_event records (uint32 time in ms,
' int16 value, uint8 type: 1 button, 2 axis, 0x80 initial state; uint8 number) on a background
' thread. At the end of the file it waits and reads on, so a FIFO or a growing file serves as one.
Imports System.IO
Imports System.Threading

Namespace SharpDX.DirectInput

    ''' <summary>
    ''' Offsets in DirectInput's joystick state; button n is Buttons0 + n.
    ''' </summary>
    Public Enum JoystickOffset
        X = 0
        Y = 4
        Z = 8
        RotationX = 12
        RotationY = 16
        RotationZ = 20
        PointOfViewControllers0 = 32
        Buttons0 = 48
    End Enum

    Public Structure JoystickUpdate
        Public Property Offset As JoystickOffset
        Public Property Value As Integer
    End Structure

    Public Structure InputRange
        Public Minimum As Integer
        Public Maximum As Integer

        Public Sub New(ByVal minimum As Integer, ByVal maximum As Integer)
            Me.Minimum = minimum
            Me.Maximum = maximum
        End Sub
    End Structure

    Public Class DeviceProperties
        ''' <summary>
        ''' How many updates are kept between two GetBufferedData calls; later ones are dropped.
        ''' </summary>
        Public Property BufferSize As Integer
        ''' <summary>
        ''' The range every axis is scaled into.
        ''' </summary>
        Public Property Range As InputRange
    End Class

    Public Class Joystick
        Implements IDisposable

        Public ReadOnly Property Properties As New DeviceProperties
        Private ReadOnly DevicePath As String
        Private ReadOnly Buffer As New List(Of JoystickUpdate)
        Private Acquired As Boolean
        ' js axes 0 to 5 in DirectInput's order.
        Private Shared ReadOnly Axes As JoystickOffset() = {JoystickOffset.X, JoystickOffset.Y, JoystickOffset.Z, JoystickOffset.RotationX, JoystickOffset.RotationY, JoystickOffset.RotationZ}

        Public Sub New(ByVal directInput As DirectInput, ByVal deviceGuid As Guid)
            DevicePath = directInput.Paths(deviceGuid)
        End Sub

        ''' <summary>
        ''' Starts reading the device file. The file is opened on the reader thread, since opening a
        ''' FIFO waits for its writer.
        ''' </summary>
        Public Sub Acquire()
            Acquired = True
            Dim reader As New Thread(AddressOf Read)
            reader.IsBackground = True
            reader.Start()
        End Sub

        ''' <summary>
        ''' The reader stops after its current read returns.
        ''' </summary>
        Public Sub Unacquire()
            Acquired = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Unacquire()
        End Sub

        ''' <summary>
        ''' What arrived since the last call, oldest first.
        ''' </summary>
        Public Function GetBufferedData() As JoystickUpdate()
            SyncLock Buffer
                Dim updates As JoystickUpdate() = Buffer.ToArray()
                Buffer.Clear()
                Return updates
            End SyncLock
        End Function

        Private Sub Read()
            Dim record(7) As Byte
            Dim filled As Integer = 0
            Dim hatX, hatY As Integer
            Using stream As New FileStream(DevicePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Do While Acquired
                    Dim count As Integer = stream.Read(record, filled, 8 - filled)
                    If count = 0 Then Thread.Sleep(10)
                    filled += count
                    If filled < 8 Then Continue Do
                    filled = 0

                    Dim value As Integer = BitConverter.ToInt16(record, 4)
                    Dim number As Integer = record(7)
                    ' The initial-state flag (&H80) is dropped: such a record counts as any other.
                    Dim type As Integer = record(6) And &H7F
                    If type = 1 Then
                        Add(JoystickOffset.Buttons0 + number, If(value = 0, 0, 128))
                    ElseIf type = 2 AndAlso number < 6 Then
                        Add(Axes(number), Properties.Range.Minimum + CInt((CLng(value) + 32767) * (Properties.Range.Maximum - Properties.Range.Minimum) \ 65534))
                    ElseIf type = 2 AndAlso number < 8 Then
                        ' The hat's two axes make POV 0: an angle in hundredths of a degree clockwise
                        ' from up, or -1 when centred.
                        If number = 6 Then hatX = Math.Sign(value) Else hatY = Math.Sign(value)
                        If hatX = 0 AndAlso hatY = 0 Then
                            Add(JoystickOffset.PointOfViewControllers0, -1)
                        Else
                            Add(JoystickOffset.PointOfViewControllers0, CInt(Math.Atan2(hatX, -hatY) * 18000 / Math.PI + 36000) Mod 36000)
                        End If
                    End If
                Loop
            End Using
        End Sub

        Private Sub Add(ByVal offset As JoystickOffset, ByVal value As Integer)
            SyncLock Buffer
                If Buffer.Count < Properties.BufferSize Then Buffer.Add(New JoystickUpdate With {.Offset = offset, .Value = value})
            End SyncLock
        End Sub
    End Class

End Namespace
