''' <summary>
''' Stores a standby task: credential, host and a Scope that starts as Local, a Force flag that
''' starts True, and wake-up settings with WakeUp starting False. WakeUpType starts at AtDateTime,
''' and an absolute WakeUpAt time sits beside separate hour, minute and second offsets that all
''' start at zero. The offsets are not checked or normalised, so 0 hours and 150 seconds are kept
''' exactly as entered rather than turned into 2 minutes 30. WakeUpAt takes the value of Now when
''' the instance is constructed, so its default is the creation time. Clone is a MemberwiseClone of
''' these fields.
''' </summary>
<Serializable()> _
Public Class TaskSystemStandByClass
    Implements ICloneable

    Private _Credential As String = ""
    Private _HostName As String = ""
    Private _Force As Boolean = True
    Private _WakeUp As Boolean = False
    Private _WakeUpAfterHours As Integer = 0
    Private _WakeUpAfterMinutes As Integer = 0
    Private _WakeUpAfterSeconds As Integer = 0
    Private _WakeUpAt As DateTime = Now

    Public Scope As EnumClass.Scope = EnumClass.Scope.Local
    Public WakeUpType As EnumClass.WakeUpT = EnumClass.WakeUpT.AtDateTime

    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal Value As String)
            _Credential = Value
        End Set
    End Property

    Public Property HostName() As String
        Get
            Return _HostName
        End Get
        Set(ByVal Value As String)
            _HostName = Value
        End Set
    End Property

    Public Property Force() As Boolean
        Get
            Return _Force
        End Get
        Set(ByVal Value As Boolean)
            _Force = Value
        End Set
    End Property

    Public Property WakeUp() As Boolean
        Get
            Return _WakeUp
        End Get
        Set(ByVal Value As Boolean)
            _WakeUp = Value
        End Set
    End Property

    Public Property WakeUpAfterHours() As Integer
        Get
            Return _WakeUpAfterHours
        End Get
        Set(ByVal Value As Integer)
            _WakeUpAfterHours = Value
        End Set
    End Property

    Public Property WakeUpAfterMinutes() As Integer
        Get
            Return _WakeUpAfterMinutes
        End Get
        Set(ByVal Value As Integer)
            _WakeUpAfterMinutes = Value
        End Set
    End Property

    Public Property WakeUpAfterSeconds() As Integer
        Get
            Return _WakeUpAfterSeconds
        End Get
        Set(ByVal Value As Integer)
            _WakeUpAfterSeconds = Value
        End Set
    End Property

    Public Property WakeUpAt() As DateTime
        Get
            Return _WakeUpAt
        End Get
        Set(ByVal Value As DateTime)
            _WakeUpAt = Value
        End Set
    End Property
    
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
