''' <summary>
''' Holds the target host and echo settings for a ping task, with defaults of 2000 for the timeout,
''' 32 for TTL and 32 for the data size; Clone returns a shallow copy.
''' </summary>
<Serializable()> _
Public Class TaskPingClass
    Implements ICloneable

#Region "Fields"
    Private _hostName As String
    Private _timeOut As Integer = 2000
    Private _ttl As Byte = 32
    Private _dataSize As Long = 32
#End Region

#Region "Properties"
    Public Property HostName() As String
        Get
            Return _hostName
        End Get
        Set(ByVal value As String)
            _hostName = value
        End Set
    End Property


    Public Property TimeOut() As Integer
        Get
            Return _timeOut
        End Get
        Set(ByVal value As Integer)
            _timeOut = value
        End Set
    End Property

    ''' <summary>
    ''' The Byte type limits TTL to 0–255, so a larger value cannot be stored.
    ''' </summary>
    Public Property TTL() As Byte
        Get
            Return _ttl
        End Get
        Set(ByVal value As Byte)
            _ttl = value
        End Set
    End Property

    Public Property DataSize() As Long
        Get
            Return _dataSize
        End Get
        Set(ByVal value As Long)
            _dataSize = value
        End Set
    End Property


    ''' <summary>
    ''' A shallow copy is enough because every field is a value type or an immutable string.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

#End Region

End Class
