''' <summary>
''' Holds the serializable settings naming the connection and the instance to stop, plus a Force
''' flag. Instance starts as String.Empty, Connection as Nothing and Force as False. Clone is
''' memberwise, and the fields are strings and a Boolean, so the copy shares no state that can be
''' changed in place.
''' </summary>
<Serializable()> _
Public Class TaskEC2StopInstanceClass
    Implements ICloneable

#Region "Variables"
    Private strConnection As String
    Private strInstance As String = String.Empty
    ''' <summary>
    ''' Force has no initializer, so a new task carries False unless the caller sets it.
    ''' </summary>
    Private bolForce As Boolean
#End Region

#Region "Public Properties"
    Public Property Connection As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            strConnection = value
        End Set
    End Property

    Public Property Instance As String
        Get
            Return strInstance
        End Get
        Set(ByVal value As String)
            strInstance = value
        End Set
    End Property

    Public Property Force As Boolean
        Get
            Return bolForce
        End Get
        Set(ByVal value As Boolean)
            bolForce = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskEC2StopInstanceClass
        Return Me.Clone
    End Function
End Class
