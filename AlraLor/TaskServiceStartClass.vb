''' <summary>
''' Stores a service-start task: the service name, host and credential, a scope that starts as Local
''' and a list of arguments; the three strings start empty rather than Nothing. Clone first makes a
''' MemberwiseClone and then gives it a new Arguments list filled with each argument's own Clone, so
''' editing the copy's arguments or their items leaves the original's untouched.
''' </summary>
<Serializable()> _
Public Class TaskServiceStartClass
    Implements ICloneable

    Private _Credential As String = ""
    Private _ServiceName As String = ""
    Private _HostName As String = ""

    Public Arguments As List(Of ServiceArgumentClass) = New List(Of ServiceArgumentClass)
    Public Scope As EnumClass.Scope = EnumClass.Scope.Local

    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal Value As String)
            _Credential = Value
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

    Public Property HostName() As String
        Get
            Return _HostName
        End Get
        Set(ByVal Value As String)
            _HostName = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim oTask As New TaskServiceStartClass
        oTask = MyBase.MemberwiseClone()

        Dim oList As New List(Of ServiceArgumentClass)
        Dim oPointer As ServiceArgumentClass
        For Each oPointer In Arguments
            oList.Add(oPointer.Clone)
        Next

        oTask.Arguments = oList

        Return oTask
    End Function

End Class
