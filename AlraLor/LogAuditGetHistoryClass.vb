' Serializable set of criteria for fetching audit history: object kind, event kind, user id,
' object id and a date range. The kind fields start at Any, the ids at empty strings, and the
' dates at DateTime.MinValue and DateTime.MaxValue. The two string setters let a caller fill the
' kinds from text that matches a member name.
Imports System
Imports System.ServiceModel

<System.Serializable()> _
Public Class LogAuditGetHistoryClass

    Private typObjectType As AuditLogItemClass.AuditLogObjectT = AuditLogItemClass.AuditLogObjectT.Any
    Property ObjectType() As AuditLogItemClass.AuditLogObjectT
        Get
            Return Me.typObjectType
        End Get
        Set(ByVal value As AuditLogItemClass.AuditLogObjectT)
            Me.typObjectType = value
        End Set
    End Property

    ''' <summary>
    ''' Walks every object kind in numeric order and takes the first whose member name equals the
    ''' text. For example, UserGroup matches but the description text User Group does not. Text that
    ''' matches no name leaves the current value in place and raises no error.
    ''' </summary>
    Public Sub SetObjectTypeByString(ByVal strObjectType As String)
        For Each ot As AuditLogItemClass.AuditLogObjectT In [Enum].GetValues(GetType(AuditLogItemClass.AuditLogObjectT))
            If ot.ToString = strObjectType Then
                Me.typObjectType = ot
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same lookup for event kinds: ServerOn matches, Server - On does not, and unknown text keeps
    ''' the previous event kind.
    ''' </summary>
    Public Sub SetLogEventTypeByString(ByVal strLogEventType As String)
        For Each eventType As AuditLogItemClass.AuditLogEventT In [Enum].GetValues(GetType(AuditLogItemClass.AuditLogEventT))
            If eventType.ToString = strLogEventType Then
                Me.typEventType = eventType
                Exit Sub
            End If
        Next
    End Sub


    Private typEventType As AuditLogItemClass.AuditLogEventT = AuditLogItemClass.AuditLogEventT.Any
    Property EventType() As AuditLogItemClass.AuditLogEventT
        Get
            Return Me.typEventType
        End Get
        Set(ByVal value As AuditLogItemClass.AuditLogEventT)
            Me.typEventType = value
        End Set
    End Property

    Private strUserId As String = String.Empty
    Public Property UserId() As String
        Get
            Return strUserId
        End Get
        Set(ByVal value As String)
            strUserId = value
        End Set
    End Property

    Private strObjectId As String = String.Empty
    Public Property ObjectId() As String
        Get
            Return strObjectId
        End Get
        Set(ByVal value As String)
            strObjectId = value
        End Set
    End Property

    Private dteStartDate As DateTime = DateTime.MinValue
    Public Property DateFrom() As DateTime
        Get
            Return dteStartDate
        End Get
        Set(ByVal value As DateTime)
            dteStartDate = value
        End Set
    End Property

    Private dteEndDate As DateTime = DateTime.MaxValue
    Public Property DateTo() As DateTime
        Get
            Return dteEndDate
        End Get
        Set(ByVal value As DateTime)
            dteEndDate = value
        End Set
    End Property

End Class
