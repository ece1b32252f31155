''' <summary>
''' Holds three serializable on/off settings for a tray client, all starting True, and can be
''' cloned.
''' </summary>
<Serializable()> _
Public Class TrayClientSettingsClass
    Implements ICloneable
#Region "Properties"
    Private _logToFile As Boolean = True
    Public Property LogToFile() As Boolean
        Get
            Return _logToFile
        End Get
        Set(ByVal Value As Boolean)
            _logToFile = Value
        End Set
    End Property
    Private _showJobStartNotification As Boolean = True
    Public Property ShowJobStartNotification() As Boolean
        Get
            Return _showJobStartNotification
        End Get
        Set(ByVal Value As Boolean)
            _showJobStartNotification = Value
        End Set
    End Property
    Private _showJobStopNotification As Boolean = True
    Public Property ShowJobStopNotification() As Boolean
        Get
            Return _showJobStopNotification
        End Get
        Set(ByVal Value As Boolean)
            _showJobStopNotification = Value
        End Set
    End Property
#End Region

#Region "Clone"
    ''' <summary>
    ''' MemberwiseClone gives a full copy because every field is a Boolean. The result is typed
    ''' Object, so callers cast it back to TrayClientSettingsClass.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function
#End Region

End Class
