''' <summary>
''' Cloneable directory group change task holding an action type that defaults to AddUsers, a new
''' group name and a list of user names, alongside the inherited credential and parent path.
''' </summary>
<Serializable()> _
Public Class TaskADModifyGroupClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    Private actionTypeValue As ModifyGroupTypeEnum = ModifyGroupTypeEnum.AddUsers
    Public Property ActionType() As ModifyGroupTypeEnum
        Get
            Return actionTypeValue
        End Get
        Set(ByVal value As ModifyGroupTypeEnum)
            actionTypeValue = value
        End Set
    End Property

    Private newGroupNameValue As String
    Public Property NewGroupName() As String
        Get
            Return newGroupNameValue
        End Get
        Set(ByVal value As String)
            newGroupNameValue = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list, not Nothing, so callers can add names straight away.
    ''' </summary>
    Private usersListValue As List(Of String) = New List(Of String)
    Public Property UserList() As List(Of String)
        Get
            Return usersListValue
        End Get
        Set(ByVal value As List(Of String))
            usersListValue = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim obj As TaskADModifyGroupClass
        ' This is a memberwise copy only, so the copy and the original share one UserList; adding
        ' a user to the copy's list also adds it to the original's.
        obj = Me.MemberwiseClone
        Return obj
    End Function

    Public Shadows Function CloneType() As TaskADModifyGroupClass
        Return CType(Clone(), TaskADModifyGroupClass)
    End Function

End Class
