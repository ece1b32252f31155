''' <summary>
''' Holds SSH notification data. SSHSendTextClass carries one text, and SSHCommandClass carries a
''' command text with a GUID Id and an Order; both are cloned by shallow copy.
''' </summary>
<Serializable()>
Public Class SSHSendCommandClass

End Class

<Serializable()>
Public Class SSHSendTextClass
    Implements ICloneable

    Private _Text As String
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As String)
            _Text = Value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function
End Class

<Serializable()>
Public Class SSHCommandClass
    Implements ICloneable
    Implements IComparable

    Private _Id As String = System.Guid.NewGuid().ToString()
    Private _Order As Integer = 1
    Private _Text As String

    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As String)
            _Text = Value
        End Set
    End Property
    Public Property Id() As String
        Get
            Return _Id
        End Get
        Set(ByVal Value As String)
            _Id = Value
        End Set
    End Property
    Public Property Order() As Integer
        Get
            Return _Order
        End Get
        Set(ByVal Value As Integer)
            _Order = Value
        End Set
    End Property
    ''' <summary>
    ''' Sorts commands by Order, ascending, and equal Orders compare as 0. Since Order starts at 1,
    ''' new commands tie until it is set. An object of another type throws InvalidCastException, and
    ''' Nothing fails when its Order is read.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim Command As SSHCommandClass = CType(obj, SSHCommandClass)
        Return Me.Order.CompareTo(Command.Order)
    End Function
    Public Sub SetToNothing()

    End Sub
    Public Function Clone() As Object Implements ICloneable.Clone
        ' The copy keeps the same Id as the source.
        Dim Connection As SSHCommandClass = CType(Me.MemberwiseClone(), SSHCommandClass)
        Return Connection
    End Function
    Public Function CloneType() As SSHCommandClass
        Return CType(Me.Clone(), SSHCommandClass)
    End Function
End Class
