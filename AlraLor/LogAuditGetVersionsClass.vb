' Serializable criteria naming one object by kind and id, with a date range. It mirrors
' LogAuditGetHistoryClass but has no user id, event kind or text setters.
Imports System
Imports System.ServiceModel

<System.Serializable()> _
Public Class LogAuditGetVersionsClass

    Private typObjectType As AuditLogItemClass.AuditLogObjectT = AuditLogItemClass.AuditLogObjectT.Any
    Property ObjectType() As AuditLogItemClass.AuditLogObjectT
        Get
            Return Me.typObjectType
        End Get
        Set(ByVal value As AuditLogItemClass.AuditLogObjectT)
            Me.typObjectType = value
        End Set
    End Property

    Private strObjectId As String = String.Empty
    Property ObjectId() As String
        Get
            Return Me.strObjectId
        End Get
        Set(ByVal value As String)
            Me.strObjectId = value
        End Set
    End Property

    ''' <summary>
    ''' Dates default to DateTime.MinValue and DateTime.MaxValue, so a caller that sets only one end
    ''' leaves the other at the extreme of the DateTime range.
    ''' </summary>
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
