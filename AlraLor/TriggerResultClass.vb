''' <summary>
''' Holds one trigger's id, its last run time and six per-source result objects, and can be cloned.
''' </summary>
<Serializable()> _
Public Class TriggerResultClass
    Implements ICloneable

#Region "Properties"
    Private _id As String
    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal Value As String)
            _id = Value
        End Set
    End Property
    Private _lastRun As Date
    Public Property LastRun() As Date
        Get
            Return _lastRun
        End Get
        Set(ByVal Value As Date)
            _lastRun = Value
        End Set
    End Property
    Public Service As ServiceTriggerResultClass
    Public AlraLor As AlraLorTriggerResultClass
    Public File As FileTriggerResultClass
    Public Process As ProcessTriggerResultClass
    Public Registry As RegistryTriggerResultClass
    Public EventLog As EventLogTriggerResultClass
#End Region

#Region "Clone"
    ''' <summary>
    ''' MemberwiseClone is shallow. Id and LastRun are copied, but the six result fields still point
    ''' to the same objects, so changes made through one copy's Service or File result show in the
    ''' other.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function
#End Region

End Class
