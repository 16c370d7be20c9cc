''' <summary>
''' Base class for commands of the Special type. It reports UNSPECIFIED, no options and no options
''' form, and subclasses such as TaskSwitching override these to give their own kind and a settings
''' dialog.
''' </summary>
Public Class Special
    Inherits ICommands

    Enum eSpecialCommandTypes
        UNSPECIFIED
        TASK_SWITCHING
    End Enum
    Public Overrides ReadOnly Property Type() As ICommands.eCommandTypes
        Get
            Return eCommandTypes.Special
        End Get
    End Property
    Public Overridable ReadOnly Property SpecialType() As eSpecialCommandTypes
        Get
            Return eSpecialCommandTypes.UNSPECIFIED
        End Get
    End Property
    Public Overridable ReadOnly Property HasOptions() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property GetOptionsForm() As Form
        Get
            Return Nothing
        End Get
    End Property
End Class
