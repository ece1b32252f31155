''' <summary>
''' Stores a wait length split into days, hours, minutes, seconds and milliseconds, each zero by
''' default. The parts are kept as entered with no range check or carrying, so 90 seconds is not
''' turned into 1 minute 30, and nothing here sums them into one duration. Clone copies all five
''' with MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskWaitClass
    Implements ICloneable

    Private _Days As Integer
    Private _Hours As Integer
    Private _Minutes As Integer
    Private _Seconds As Integer
    Private _MilliSeconds As Integer

    Public Property Days() As Integer
        Get
            Return _Days
        End Get
        Set(ByVal Value As Integer)
            _Days = Value
        End Set
    End Property

    Public Property Hours() As Integer
        Get
            Return _Hours
        End Get
        Set(ByVal Value As Integer)
            _Hours = Value
        End Set
    End Property

    Public Property Minutes() As Integer
        Get
            Return _Minutes
        End Get
        Set(ByVal Value As Integer)
            _Minutes = Value
        End Set
    End Property

    Public Property Seconds() As Integer
        Get
            Return _Seconds
        End Get
        Set(ByVal Value As Integer)
            _Seconds = Value
        End Set
    End Property

    Public Property MilliSeconds() As Integer
        Get
            Return _MilliSeconds
        End Get
        Set(ByVal Value As Integer)
            _MilliSeconds = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
