''' <summary>
''' Stores a serializable time-out setting: an on/off switch, a duration split into hours, minutes
''' and seconds, and a ConsiderError flag.
''' </summary>
<Serializable()> _
Public Class TimeOutClass

#Region "Properties"
    Private _use As Boolean
    Public Property Use() As Boolean
        Get
            Return _use
        End Get
        Set(ByVal Value As Boolean)
            _use = Value
        End Set
    End Property
    ''' <summary>
    ''' The three duration parts are kept separately and are never combined or range-checked here,
    ''' so a value such as 90 minutes is stored as given.
    ''' </summary>
    Private _hours As Integer
    Public Property Hours() As Integer
        Get
            Return _hours
        End Get
        Set(ByVal Value As Integer)
            _hours = Value
        End Set
    End Property
    Private _minutes As Integer
    Public Property Minutes() As Integer
        Get
            Return _minutes
        End Get
        Set(ByVal Value As Integer)
            _minutes = Value
        End Set
    End Property
    Private _seconds As Integer
    Public Property Seconds() As Integer
        Get
            Return _seconds
        End Get
        Set(ByVal Value As Integer)
            _seconds = Value
        End Set
    End Property
    Private _considerError As Boolean
    Public Property ConsiderError() As Boolean
        Get
            Return _considerError
        End Get
        Set(ByVal Value As Boolean)
            _considerError = Value
        End Set
    End Property
#End Region

#Region "Clone"
    ''' <summary>
    ''' MemberwiseClone copies all five fields, and all of them are value types, so the returned
    ''' copy is fully independent of the original.
    ''' </summary>
    Public Function CloneType() As TimeOutClass
        Return DirectCast(MemberwiseClone(), TimeOutClass)
    End Function
#End Region

End Class
