''' <summary>
''' Holds the settings for changing audit status. AuditActionType says Enable or Disable and
''' defaults to Enable. Two flags choose organization-level and entity-level auditing and both start
''' False. Entity names the target entity. Clone is a memberwise copy: the enum and Boolean values
''' are copied outright, while the Entity pair object stays shared with the source.
''' </summary>
Public Class TaskDynamicsCRMSetAuditStatusClass
    Inherits TaskDynamicsCRMSharedClass
    Implements ICloneable

#Region "Variables"
    ''' <summary>
    ''' The enum is declared in TaskDynamicsCRMSharedClass, so it is reached through the base class;
    ''' Enable is its first member.
    ''' </summary>
    Private typAuditActionType As DynamicsCRMAuditActionT = TaskDynamicsCRMSharedClass.DynamicsCRMAuditActionT.Enable
    ''' <summary>
    ''' Both flags are Boolean fields without initializers, so each starts False until a caller sets
    ''' it.
    ''' </summary>
    Private bolAuditingForOrganization As Boolean
    Private bolAuditingForEntity As Boolean
    Private typEntity As New StringKeyValuePair
#End Region

#Region "Public Properties"
    Public Property AuditActionType As DynamicsCRMAuditActionT
        Get
            Return typAuditActionType
        End Get
        Set(value As DynamicsCRMAuditActionT)
            typAuditActionType = value
        End Set
    End Property

    Public Property AuditingForOrganization As Boolean
        Get
            Return bolAuditingForOrganization
        End Get
        Set(value As Boolean)
            bolAuditingForOrganization = value
        End Set
    End Property

    Public Property AuditingForEntity As Boolean
        Get
            Return bolAuditingForEntity
        End Get
        Set(value As Boolean)
            bolAuditingForEntity = value
        End Set
    End Property

    Public Overloads Property Entity As StringKeyValuePair
        Get
            Return typEntity
        End Get
        Set(value As StringKeyValuePair)
            typEntity = value
        End Set
    End Property
#End Region

    Public Overloads Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function


    Public Overloads Function CloneType() As TaskDynamicsCRMSetAuditStatusClass
        Return Me.Clone
    End Function
End Class
