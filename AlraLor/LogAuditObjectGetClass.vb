' Serializable request for one audit object, given by an id, an object kind and a query type that
' is either Id or ObjectId.
Imports System
Imports System.ServiceModel

<Serializable()> _
Public Class LogAuditObjectGetClass

    ''' <summary>
    ''' The enum's implicit numbers make ObjectId 0 and Id 1, so without this initializer a new
    ''' request would default to ObjectId.
    ''' </summary>
    Private typLogAuditQueryT As LogAuditQueryT = LogAuditQueryT.Id
    Property LogAuditQueryType() As LogAuditQueryT
        Get
            Return Me.typLogAuditQueryT
        End Get
        Set(ByVal value As LogAuditQueryT)
            Me.typLogAuditQueryT = value
        End Set
    End Property

    Private strId As String
    Property Id() As String
        Get
            Return Me.strId
        End Get
        Set(ByVal value As String)
            Me.strId = value
        End Set
    End Property

    Private typObjectType As AuditLogItemClass.AuditLogObjectT
    Property ObjectType() As AuditLogItemClass.AuditLogObjectT
        Get
            Return Me.typObjectType
        End Get
        Set(ByVal value As AuditLogItemClass.AuditLogObjectT)
            Me.typObjectType = value
        End Set
    End Property

    Enum LogAuditQueryT
        ObjectId
        Id
    End Enum
End Class
