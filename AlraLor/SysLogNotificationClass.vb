''' <summary>
''' Holds the settings of a syslog notification: target Host, Message text, a Facility and a
''' severity Level.
''' </summary>
<Serializable()>
Public Class SysLogNotificationClass

    Public Enum FacilityType
        Kernel = 0
        User = 1
        Mail = 2
        Daemon = 3
        Auth = 4
        Syslog = 5
        Lpr = 6
        News = 7
        UUCP = 8
        Cron = 9
        ''' <summary>
        ''' Local0 to Local7 are numbered 10 to 17 here, directly after Cron.
        ''' </summary>
        Local0 = 10
        Local1 = 11
        Local2 = 12
        Local3 = 13
        Local4 = 14
        Local5 = 15
        Local6 = 16
        Local7 = 17
    End Enum

    ''' <summary>
    ''' Values run from 0 for Emergency to 7 for Debug. Level and Facility have no initializer, so a
    ''' new object starts at Emergency and Kernel.
    ''' </summary>
    Public Enum LevelType
        Emergency
        Alert
        Critical
        LevelError
        Warning
        Notice
        Information
        Debug
    End Enum

    Private _Host As String
    Public Level As LevelType
    Private _Message As String
    Public Facility As FacilityType

    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal Value As String)
            _Message = Value
        End Set
    End Property
    Public Property Host() As String
        Get
            Return _Host
        End Get
        Set(ByVal Value As String)
            _Host = Value
        End Set
    End Property
End Class
