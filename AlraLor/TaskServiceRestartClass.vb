''' <summary>
''' Names a service, host and credential for a restart task, plus a list of service arguments and a
''' scope that defaults to Local; Clone returns a copy with its own argument list.
''' </summary>
<Serializable()> _
Public Class TaskServiceRestartClass
Implements ICloneable

#Region "Fields"
Private _credential As String = ""
Private _serviceName As String = ""
Private _hostName As String = ""
#End Region

#Region "Properties"
Public Property Credential() As String
    Get
        Return _credential
    End Get
    Set(ByVal value As String)
        _credential = value
    End Set
End Property

Public Property ServiceName() As String
    Get
        Return _serviceName
    End Get
    Set(ByVal value As String)
        _serviceName = value
    End Set
End Property

Public Property HostName() As String
    Get
        Return _hostName
    End Get
    Set(ByVal value As String)
        _hostName = value
    End Set
End Property
#End Region

Public Function Clone() As Object Implements System.ICloneable.Clone
    Dim newTaskServiceRestartClass As New TaskServiceRestartClass
    ' The shallow copy still shares the original's Arguments list until that list is swapped
    ' below.
    newTaskServiceRestartClass = Me.MemberwiseClone

    'create a new list of arguments
    Dim lnewList As New List(Of ServiceArgumentClass)
    ' Rebuilds the list from each argument's Clone result, so adding or removing arguments on the
    ' copy leaves the original's list unchanged.
    For Each arg As ServiceArgumentClass In Me.Arguments
        lnewList.Add(arg.Clone)
    Next

    'add the new list to the new object
    newTaskServiceRestartClass.Arguments = lnewList

    Return newTaskServiceRestartClass
End Function

Public Arguments As New List(Of ServiceArgumentClass)
Public Scope As EnumClass.Scope = EnumClass.Scope.Local
End Class
