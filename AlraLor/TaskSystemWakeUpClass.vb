''' <summary>
''' Stores wake-up timing alone, with no credential or host: a WakeUp flag that starts False, a
''' WakeUpType starting at AtDateTime, an absolute WakeUpAt time and separate hour, minute and
''' second offsets that start at zero. WakeUpAt takes the value of Now when the instance is
''' constructed. The offsets are not checked or normalised, so 0 hours and 150 seconds are kept as
''' entered. Clone is a MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskSystemWakeUpClass
    Implements ICloneable

    Private _WakeUp As Boolean = False
    Private _WakeUpAfterHours As Integer = 0
    Private _WakeUpAfterMinutes As Integer = 0
    Private _WakeUpAfterSeconds As Integer = 0
    Private _WakeUpAt As DateTime = Now

    Public WakeUpType As EnumClass.WakeUpT = EnumClass.WakeUpT.AtDateTime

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
