' Serializable record of one audit entry: its id, a user id, the event date, the event and object
' kinds, the object id, a description and whether a diff exists. It matches LogAuditObjectClass
' field for field up to Description. Where that class carries the diff text and a byte array, this
' one holds only the HasDiff flag.
Imports System
Imports System.ServiceModel

<System.Serializable()> _
Public Class LogAuditHistoryClass

    Private strId As String
    Property Id() As String
        Get
            Return Me.strId
        End Get
        Set(ByVal value As String)
            Me.strId = value
        End Set
    End Property

    Private strUserId As String
    Property UserId() As String
        Get
            Return Me.strUserId
        End Get
        Set(ByVal value As String)
            Me.strUserId = value
        End Set
    End Property

    Private dteEventDate As DateTime
    Property EventDate() As DateTime
        Get
            Return Me.dteEventDate
        End Get
        Set(ByVal value As DateTime)
            Me.dteEventDate = value
        End Set
    End Property

    ''' <summary>
    ''' Unset enum fields hold 0, which is Any for both EventType and ObjectType.
    ''' </summary>
    Private typEventType As AuditLogItemClass.AuditLogEventT
    Property EventType() As AuditLogItemClass.AuditLogEventT
        Get
            Return Me.typEventType
        End Get
        Set(ByVal value As AuditLogItemClass.AuditLogEventT)
            Me.typEventType = value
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

    ''' <summary>
    ''' Only ObjectId starts as an empty string; the other strings start as Nothing.
    ''' </summary>
    Private strObjectId As String = String.Empty
    Property ObjectId() As String
        Get
            Return Me.strObjectId
        End Get
        Set(ByVal value As String)
            Me.strObjectId = value
        End Set
    End Property

    Private strDescription As String
    Property Description() As String
        Get
            Return Me.strDescription
        End Get
        Set(ByVal value As String)
            Me.strDescription = value
        End Set
    End Property

    ''' <summary>
    ''' A flag only; the diff text itself is held by LogAuditObjectClass.Diff.
    ''' </summary>
    Private bolHasDiff As Boolean
    Property HasDiff() As Boolean
        Get
            Return Me.bolHasDiff
        End Get
        Set(ByVal value As Boolean)
            Me.bolHasDiff = value
        End Set
    End Property

End Class
