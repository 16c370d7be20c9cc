' Stand-in for SharpDX.DirectInput's DirectInput and DeviceInstance (DirectInput is part of Windows).
' The attached controllers are the Linux joystick device files js* in /dev/input, or in the folder
' JOYSTICK_DEVICE_DIR names; each is named by its file name.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace SharpDX.DirectInput

    Public Enum DeviceClass
        GameControl = 4
    End Enum

    Public Enum DeviceEnumerationFlags
        AttachedOnly = 1
    End Enum

    Public Class DeviceInstance
        Public Property InstanceGuid As Guid
        Public Property InstanceName As String
    End Class

    Public Class DirectInput
        ''' <summary>
        ''' The device file behind each instance guid handed out, for Joystick's constructor.
        ''' </summary>
        Friend ReadOnly Paths As New Dictionary(Of Guid, String)

        ''' <summary>
        ''' Every js* file is a game controller, and attached while it exists.
        ''' </summary>
        Public Function GetDevices(ByVal deviceClass As DeviceClass, ByVal enumerationFlags As DeviceEnumerationFlags) As IList(Of DeviceInstance)
            Dim folder As String = If(Environment.GetEnvironmentVariable("JOYSTICK_DEVICE_DIR"), "/dev/input")
            Dim devices As New List(Of DeviceInstance)
            If Not Directory.Exists(folder) Then Return devices
            For Each file As String In Directory.GetFiles(folder, "js*").OrderBy(Function(f) f)
                ' The guid follows from the path, so a device keeps its guid between listings.
                Dim guid As New Guid(MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(file)))
                Paths(guid) = file
                devices.Add(New DeviceInstance With {.InstanceGuid = guid, .InstanceName = Path.GetFileName(file)})
            Next
            Return devices
        End Function
    End Class

End Namespace
