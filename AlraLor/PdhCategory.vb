''' <summary>
''' Holds a category name, the machine it belongs to, and the names of its counters and instances as
''' plain string lists, marked Serializable so runtime serialization can copy the whole object,
''' lists included.
''' </summary>
<Serializable()> _
Public Class PdhCategory

    Private _machineName As String
    Private _categoryName As String

    ''' <summary>
    ''' Both lists start empty, so Counters and Instances return Nothing only if a caller assigns
    ''' Nothing.
    ''' </summary>
    Private _counters As List(Of String) = New List(Of String)
    Private _instances As List(Of String) = New List(Of String)

    Public Property CategoryName() As String
        Get
            Return _categoryName
        End Get
        Set(ByVal value As String)
            _categoryName = value
        End Set
    End Property

    Public Property MachineName() As String
        Get
            Return _machineName
        End Get
        Set(ByVal value As String)
            _machineName = value
        End Set
    End Property

    Public Property Counters() As List(Of String)
        Get
            Return _counters
        End Get
        Set(ByVal value As List(Of String))
            _counters = value
        End Set
    End Property

    Public Property Instances() As List(Of String)
        Get
            Return _instances
        End Get
        Set(ByVal value As List(Of String))
            _instances = value
        End Set
    End Property

    Public Sub New(ByVal machineName As String, ByVal categoryName As String)
        _machineName = machineName
        _categoryName = categoryName
    End Sub

    ''' <summary>
    ''' Leaves both names Nothing until the setters fill them.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
