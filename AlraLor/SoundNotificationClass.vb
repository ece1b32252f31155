''' <summary>
''' Holds a sound notification choice: one of three built-in reminder sounds, Reminder1 by default,
''' or OwnSound alongside a SoundPath string.
''' </summary>
<Serializable()>
Public Class SoundNotificationClass

    Public Enum SoundType
        OwnSound
        Reminder1
        Reminder2
        Reminder3
    End Enum
    Public SoundToPlay As SoundType = SoundType.Reminder1
    Private _SoundPath As String
    Public Property SoundPath() As String
        Get
            Return _SoundPath
        End Get
        Set(ByVal Value As String)
            _SoundPath = Value
        End Set
    End Property
End Class
