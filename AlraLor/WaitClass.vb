''' <summary>
''' Holds an optional pause: a Use flag and separate hour, minute and second counts, all False or
''' zero by default.
''' </summary>
<Serializable()> _
Public Class WaitClass

#Region "Declarations"
    Private bolUse As Boolean
    Private intHours As Integer
    Private intMinutes As Integer
    ''' <summary>
    ''' Values are stored as given, with no range check or normalising; Minutes 90 stays 90 rather
    ''' than becoming 1 hour 30.
    ''' </summary>
    Private intSeconds As Integer
#End Region

#Region "Properties"
    Public Property Use As Boolean
        Get
            Return bolUse
        End Get
        Set(value As Boolean)
            bolUse = value
        End Set
    End Property

    Public Property Hours As Integer
        Get
            Return intHours
        End Get
        Set(value As Integer)
            intHours = value
        End Set
    End Property

    Public Property Minutes As Integer
        Get
            Return intMinutes
        End Get
        Set(value As Integer)
            intMinutes = value
        End Set
    End Property

    Public Property Seconds As Integer
        Get
            Return intSeconds
        End Get
        Set(value As Integer)
            intSeconds = value
        End Set
    End Property
#End Region

    Public Function CloneType() As WaitClass
        ' A memberwise copy; every field is a value type, so the copy is fully independent of the
        ' original.
        Return DirectCast(MemberwiseClone(), WaitClass)
    End Function
End Class
