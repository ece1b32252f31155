' Request message naming what to fetch over a stored connection: EntityType picks one of six kinds
' of list and defaults to Entities, while ConnectionId, EntityName and EntityId narrow the
' request. The properties only store values and check nothing, so EntityName and EntityId stay
' Nothing until a caller sets them.
Namespace Messages
Public Class DynamicsCRMGetEntitiesClass
    Private typEntityType As DynamicsCRMEntityRequestT = DynamicsCRMEntityRequestT.Entities
    Public Property EntityType() As DynamicsCRMEntityRequestT
        Get
            Return Me.typEntityType
        End Get
        Set(ByVal value As DynamicsCRMEntityRequestT)
            Me.typEntityType = value
        End Set
    End Property
    ''' <summary>
    ''' Members are numbered from zero in declaration order, so Entities is 0 and Workflows is 5;
    ''' inserting or reordering members changes those numbers.
    ''' </summary>
    Public Enum DynamicsCRMEntityRequestT
        Entities
        EntityIds
        RequiredFields
        Attachments
        Attributes
        Workflows
    End Enum

    Private strConnectionId As String
    Public Property ConnectionId() As String
        Get
            Return strConnectionId
        End Get
        Set(ByVal value As String)
            strConnectionId = value
        End Set
    End Property
    Private strEntityName As String
    Public Property EntityName() As String
        Get
            Return strEntityName
        End Get
        Set(ByVal value As String)
            strEntityName = value
        End Set
    End Property
    Private strEntityId As String
    Public Property EntityId() As String
        Get
            Return strEntityId
        End Get
        Set(ByVal value As String)
            strEntityId = value
        End Set
    End Property
End Class
End Namespace
