Imports System.xml
Imports System.xml.serialization

''' <summary>
''' One trigger of a job, either time-based (TTime) or event-based (TEvent), with expiry and timeout
''' settings.
''' </summary>
<Serializable()> _
Public Class TriggerClass
    Implements ICloneable

#Region "Enums"
    Public Enum TriggerT
        TimeType
        EventType
    End Enum
    Public Enum ExpireT
        Times
        DateTime
    End Enum
    Public Enum ExpireActionT
        Inactivate
        Delete
    End Enum
    Public Enum TimeOutActionT
        FireTrigger
        ResetCounter
    End Enum
#End Region

#Region "Properties"
    ''' <summary>
    ''' Each new instance gets a fresh GUID string. Clone overwrites it with this instance's Id, so
    ''' a copy keeps the same identity.
    ''' </summary>
    Private _id As String = System.Guid.NewGuid().ToString()
    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal Value As String)
            _id = Value
        End Set
    End Property
    ''' <summary>
    ''' JobId starts as Nothing. Clone copies it as is, so a copy stays attached to the same job
    ''' value.
    ''' </summary>
    Private _jobId As String
    Public Property JobId() As String
        Get
            Return _jobId
        End Get
        Set(ByVal Value As String)
            _jobId = Value
        End Set
    End Property
    Private _description As String
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
        End Set
    End Property
    Private _active As Boolean = True
    Public Property Active() As Boolean
        Get
            Return _active
        End Get
        Set(ByVal Value As Boolean)
            _active = Value
        End Set
    End Property
    ''' <summary>
    ''' Date.Now is read at construction, and the same goes for ExpirationDate below.
    ''' </summary>
    Private _firstRun As Date = Date.Now
    ''' <summary>
    ''' FirstRun and ExpirationDate each read Date.Now separately during construction, so they can
    ''' differ by a few ticks. Clone overwrites both, so a copy keeps the original's dates rather
    ''' than its own creation time.
    ''' </summary>
    Public Property FirstRun() As Date
        Get
            Return _firstRun
        End Get
        Set(ByVal Value As Date)
            _firstRun = Value
        End Set
    End Property
    Private _expirationEnabled As Boolean
    Public Property ExpirationEnabled() As Boolean
        Get
            Return _expirationEnabled
        End Get
        Set(ByVal Value As Boolean)
            _expirationEnabled = Value
        End Set
    End Property
    Private _expirationDate As Date = Date.Now
    Public Property ExpirationDate() As Date
        Get
            Return _expirationDate
        End Get
        Set(ByVal Value As Date)
            _expirationDate = Value
        End Set
    End Property
    ''' <summary>
    ''' New triggers default to expiry by date and time, with Delete as the action.
    ''' ExpirationEnabled starts False.
    ''' </summary>
    Public ExpireActionType As ExpireActionT = ExpireActionT.Delete
    Public ExpireType As ExpireT = ExpireT.DateTime
    ''' <summary>
    ''' TimesUntilExpire starts at 1 and is stored as given, with no check for zero or negative
    ''' values.
    ''' </summary>
    Private _timesUntilExpire As Integer = 1
    Public Property TimesUntilExpire() As Integer
        Get
            Return _timesUntilExpire
        End Get
        Set(ByVal Value As Integer)
            _timesUntilExpire = Value
        End Set
    End Property
    Private _useTimeOut As Boolean = False
    Public Property UseTimeOut() As Boolean
        Get
            Return _useTimeOut
        End Get
        Set(ByVal Value As Boolean)
            _useTimeOut = Value
        End Set
    End Property
    ''' <summary>
    ''' The timeout hours, minutes and seconds are separate integers that start at 0 and are not
    ''' range-checked. No member in this class combines them into TimeOutTime.
    ''' </summary>
    Private _timeOutHours As Integer
    Public Property TimeOutHours() As Integer
        Get
            Return _timeOutHours
        End Get
        Set(ByVal Value As Integer)
            _timeOutHours = Value
        End Set
    End Property
    Private _timeOutMinutes As Integer
    Public Property TimeOutMinutes() As Integer
        Get
            Return _timeOutMinutes
        End Get
        Set(ByVal Value As Integer)
            _timeOutMinutes = Value
        End Set
    End Property
    Private _timeOutSeconds As Integer
    Public Property TimeOutSeconds() As Integer
        Get
            Return _timeOutSeconds
        End Get
        Set(ByVal Value As Integer)
            _timeOutSeconds = Value
        End Set
    End Property
    ''' <summary>
    ''' Date.MaxValue is the starting value until set.
    ''' </summary>
    Private _timeOutTime As Date = Date.MaxValue
    ''' <summary>
    ''' Clone copies TimeOutTime as is, so a copy does not go back to Date.MaxValue.
    ''' </summary>
    Public Property TimeOutTime() As Date
        Get
            Return _timeOutTime
        End Get
        Set(ByVal Value As Date)
            _timeOutTime = Value
        End Set
    End Property
    ''' <summary>
    ''' Clone does not assign Result, so a copy always has Result = Nothing.
    ''' </summary>
    Public Result As TriggerResultClass
    ''' <summary>
    ''' TriggerType has no initializer, so a new trigger starts as TimeType, the enum's first
    ''' member, with value 0.
    ''' </summary>
    Public TriggerType As TriggerT
    Public TEvent As EventClass
    Public TTime As TimeClass
#End Region

#Region "Images"
    ''' <summary>
    ''' The image shown for an event trigger of the given kind.
    ''' </summary>
    Public Shared Function GetEventTriggerImage(ByVal eventType As EventClass.EventTy) As Image
        ' Any value not listed here, including an EventTy member not named in these cases, falls
        ' through to the TriggerAlraLor image below.
        Select Case eventType
            Case EventClass.EventTy.Service
                Return My.Resources.TriggerService
            Case EventClass.EventTy.File
                Return My.Resources.TriggerFile
            Case EventClass.EventTy.Process
                Return My.Resources.TriggerProcess
            Case EventClass.EventTy.Registry
                Return My.Resources.TriggerRegistry
            Case EventClass.EventTy.EventLog
                Return My.Resources.TriggerEventLog
        End Select
        Return My.Resources.TriggerAlraLor
    End Function
#End Region

#Region "Clone"
    ''' <summary>
    ''' CloneType copies exactly what Clone copies. Its DirectCast cannot fail, because Clone always
    ''' builds a TriggerClass.
    ''' </summary>
    Public Function CloneType() As TriggerClass
        Return DirectCast(Clone(), TriggerClass)
    End Function
    ''' <summary>
    ''' TEvent and TTime are deep-copied through CloneType only when present. Otherwise they stay
    ''' Nothing in the copy.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' New runs the field initializers, giving a fresh GUID, Date.Now dates and Date.MaxValue.
        ' The lines below overwrite each of these, so the copy's values come from this instance.
        Dim tc As New TriggerClass
        tc.Active = Active
        tc.Description = Description
        tc.ExpirationDate = ExpirationDate
        tc.ExpirationEnabled = ExpirationEnabled
        tc.ExpireActionType = ExpireActionType
        tc.ExpireType = ExpireType
        tc.FirstRun = FirstRun
        tc.Id = Id
        tc.JobId = JobId
        ' TEvent and TTime have no initializer, so skipping the copy when the source is Nothing
        ' leaves the matching field Nothing without any extra assignment.
        If TEvent IsNot Nothing Then
            tc.TEvent = TEvent.CloneType()
        End If
        tc.TriggerType = TriggerType
        If TTime IsNot Nothing Then
            tc.TTime = TTime.CloneType()
        End If
        tc.TimesUntilExpire = TimesUntilExpire
        tc.TimeOutTime = TimeOutTime
        tc.UseTimeOut = UseTimeOut
        tc.TimeOutHours = TimeOutHours
        tc.TimeOutMinutes = TimeOutMinutes
        tc.TimeOutSeconds = TimeOutSeconds

        Return tc
    End Function
#End Region

End Class
