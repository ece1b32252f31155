' Serializable full audit entry. It has the same id, user id, date, event and object kinds, object
' id and description as LogAuditHistoryClass, plus the diff text, a byte array, and a job id and
' name. The job id and name are marked XmlIgnore, so XmlSerializer output leaves them out while it
' writes the rest.
Imports System
Imports System.ServiceModel

<System.Serializable()> _
Public Class LogAuditObjectClass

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
    ''' Event and object kinds default to Any (0) when not set.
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
    ''' Diff is Nothing until set, unlike ObjectId, which starts empty.
    ''' </summary>
    Private strDiff As String
    Property Diff() As String
        Get
            Return Me.strDiff
        End Get
        Set(ByVal value As String)
            strDiff = value
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter pass the array reference itself, so any change made to the bytes after
    ''' setting also shows through this property.
    ''' </summary>
    Private bytBinaryObject() As Byte
    Property BinaryObject() As Byte()
        Get
            Return bytBinaryObject
        End Get
        Set(ByVal value As Byte())
            bytBinaryObject = value
        End Set
    End Property

    'Ignore not needed variables in serialization
    Private strJobId As String = String.Empty
    ''' <summary>
    ''' XmlIgnore affects only XmlSerializer; formatters driven by the Serializable attribute still
    ''' write the backing field.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Property JobId() As String
        Get
            Return Me.strJobId
        End Get
        Set(ByVal value As String)
            Me.strJobId = value
        End Set
    End Property

    Private strJobName As String = String.Empty
    ''' <summary>
    ''' Same as JobId: left out of XmlSerializer output and starting as an empty string.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Property JobName() As String
        Get
            Return Me.strJobName
        End Get
        Set(ByVal value As String)
            Me.strJobName = value
        End Set
    End Property

End Class
