' Holds settings for watching Windows services through System.ServiceProcess. ServiceEventClass
' names a service, the machine it runs on, a credential string, an Interval and a list of
' ServiceControllerStatus values. ServiceTriggerResultClass carries the facts reported about one
' service. ServiceArgumentClass holds one argument string with an Order, so a list of arguments
' can be sorted. All are serializable data holders, and none of them queries or controls a service
' itself.
Imports System.ServiceProcess
Imports System.Xml.Serialization
<Serializable()>
Public Class ServiceArgumentClass
    Implements ICloneable
    Implements IComparable

    ''' <summary>
    ''' Order has no initializer, so new arguments all start at 0 and tie when sorted.
    ''' </summary>
    Private _Order As Integer
    Private _Value As String

    Public Property Order() As Integer
        Get
            Return _Order
        End Get
        Set(ByVal Value As Integer)
            _Order = Value
        End Set
    End Property
    Public Property Argument() As String
        Get
            Return _Value
        End Get
        Set(ByVal value As String)
            _Value = value
        End Set
    End Property
    ''' <summary>
    ''' Compares by Order only, ascending. An object of another type throws InvalidCastException,
    ''' and Nothing fails when its Order is read.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim Argument As ServiceArgumentClass = CType(obj, ServiceArgumentClass)
        Return Me.Order.CompareTo(Argument.Order)
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        ' A shallow copy; both fields are a value and a string, so the copy is independent.
        Return MemberwiseClone()
    End Function
End Class

<Serializable()>
Public Class ServiceEventClass
    Implements ICloneable

    Private _Machine As String
    ''' <summary>
    ''' Starts empty rather than Nothing, so callers reading it get a string.
    ''' </summary>
    Private _NetworkCredential As String = String.Empty
    Private _Interval As Integer = 60
    Private _ServiceName As String
    ''' <summary>
    ''' The list is untyped, so this attribute tells the XML serializer that each item is a
    ''' ServiceControllerStatus value.
    ''' </summary>
    <XmlArrayItem(GetType(ServiceControllerStatus))>
    Public ServiceStatusArray As ArrayList = New ArrayList()

    Public Sub New()
        ' "." is the ServiceController notation for the local computer, so a new event targets
        ' this machine until Machine is set.
        _Machine = "."
    End Sub

    Public Property Machine() As String
        Get
            Return _Machine
        End Get
        Set(ByVal value As String)
            _Machine = value
        End Set
    End Property
    Public Property NetworkCredential() As String
        Get
            Return _NetworkCredential
        End Get
        Set(ByVal value As String)
            _NetworkCredential = value
        End Set
    End Property
    Public Property Interval() As Integer
        Get
            Return _Interval
        End Get
        Set(ByVal value As Integer)
            _Interval = value
        End Set
    End Property
    Public Property ServiceName() As String
        Get
            Return _ServiceName
        End Get
        Set(ByVal Value As String)
            _ServiceName = Value
        End Set
    End Property
    ''' <summary>
    ''' Typed wrapper over Clone, so callers skip the cast from Object.
    ''' </summary>
    Public Function CloneType() As ServiceEventClass
        Return CType(Me.Clone(), ServiceEventClass)
    End Function
    ''' <summary>
    ''' Copies each property by hand, but ServiceStatusArray is assigned, not copied. The clone and
    ''' the original therefore share one status list, and a change to either shows in both.
    ''' </summary>
    Public Overloads Function Clone() As Object Implements ICloneable.Clone
        Dim Info As New ServiceEventClass
        Info.Interval = Interval
        Info.Machine = Machine
        Info.NetworkCredential = NetworkCredential
        Info.ServiceName = ServiceName
        Info.ServiceStatusArray = ServiceStatusArray
        Return Info
    End Function

End Class

<Serializable()>
Public Class ServiceTriggerResultClass
    Private _Name As String
    Private _DisplayName As String
    Private _Description As String
    ''' <summary>
    ''' State holds the status as the enum, while Status holds it as free text. The class keeps them
    ''' separately and does not keep them in step.
    ''' </summary>
    Private _State As ServiceProcess.ServiceControllerStatus
    Private _Status As String
    Private _PathName As String
    Private _ProcessId As Integer
    Private _ExitCode As Integer
    Private _ServiceSpecificExitCode As Integer

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
        End Set
    End Property
    Public Property DisplayName() As String
        Get
            Return _DisplayName
        End Get
        Set(ByVal Value As String)
            _DisplayName = Value
        End Set
    End Property
    Public Property PathName() As String
        Get
            Return _PathName
        End Get
        Set(ByVal Value As String)
            _PathName = Value
        End Set
    End Property
    Public Property ProcessId() As Integer
        Get
            Return _ProcessId
        End Get
        Set(ByVal Value As Integer)
            _ProcessId = Value
        End Set
    End Property
    Public Property ExitCode() As Integer
        Get
            Return _ExitCode
        End Get
        Set(ByVal Value As Integer)
            _ExitCode = Value
        End Set
    End Property
    Public Property ServiceSpecificExitCode() As Integer
        Get
            Return _ServiceSpecificExitCode
        End Get
        Set(ByVal Value As Integer)
            _ServiceSpecificExitCode = Value
        End Set
    End Property
    Public Property State() As ServiceProcess.ServiceControllerStatus
        Get
            Return _State
        End Get
        Set(ByVal Value As ServiceProcess.ServiceControllerStatus)
            _State = Value
        End Set
    End Property
    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(ByVal Value As String)
            _Status = Value
        End Set
    End Property
End Class
