Imports System.IO

''' <summary>
''' The user's settings, kept as XML in Settings.xml under AppDataPath. The field values are the
''' defaults of a first start.
''' </summary>
Public Class Settings
    ''' <summary>
    ''' The program's folder under the user's application data. It holds the settings file, and
    ''' the configuration file when SaveToAppData is on.
    ''' </summary>
    Public Shared ReadOnly AppDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Joymote")
    Private Shared ReadOnly SettingsFile As String = Path.Combine(AppDataPath, "Settings.xml")

    Public ConfigurationFile As String = "Configuration.xml"
    Public SaveToAppData As Boolean = True
    Public StartInTray As Boolean = False
    Public MinimizeToTray As Boolean = False
    ''' <summary>
    ''' MainWindowSize and MainWindowLocation are only written on closing while these are on, so
    ''' they are off until the user turns them on.
    ''' </summary>
    Public RememberWindowSize As Boolean = False
    Public MainWindowSize As Size
    Public RememberWindowLocation As Boolean = False
    Public MainWindowLocation As Point
    Public AllowTreeCollapse As Boolean = True
    Public ShowLinesInTree As Boolean = True
    Public AlwaysOnTop As Boolean = False
    Public HideTelemetry As Boolean = False
    Public ShowTooltips As Boolean = True
    Public SaveLockedApplication As Boolean = False
    Public DefaultController As String = ""

    ''' <summary>
    ''' Returns the defaults when the file is missing or can't be read. This runs in frmMain's
    ''' Shared initializer, before any window, so it shows no message.
    ''' </summary>
    Public Shared Function LoadFromXml() As Settings
        Dim serializer As New XmlSerializer(GetType(Settings))
        Try
            Using stream As New FileStream(SettingsFile, FileMode.Open)
                Return CType(serializer.Deserialize(stream), Settings)
            End Using
        Catch ex As Exception
            Return New Settings
        End Try
    End Function

    Public Sub SaveToXml()
        Dim serializer As New XmlSerializer(GetType(Settings))
        ' Does nothing when the folder already exists.
        Directory.CreateDirectory(AppDataPath)
        Using filestream As New StreamWriter(SettingsFile)
            serializer.Serialize(filestream, Me)
        End Using
    End Sub
End Class
