''' <summary>
''' One server-side event record. Every reference field starts as Nothing, and nothing here ties
''' which fields are filled to InternalEventType, so readers check each one before use.
''' </summary>
Public Class InternalResultObjectClass
    ''' <summary>
    ''' Members are numbered from 0 in declaration order. Inserting a member anywhere but the end
    ''' shifts the numbers of the later ones wherever those values are stored or compared as
    ''' integers.
    ''' </summary>
    Public Enum InternalEventT
        ''' <summary>
        ''' JobStarted has the value 0, the same as the field default, so a record whose type was
        ''' never set cannot be told apart from a real JobStarted by its value alone.
        ''' </summary>
        JobStarted
        JobCompleted
        JobCompletedSuccessfully
        JobCompletedFailed
        JobActivated
        JobDeactivated
        JobAdded
        JobUpdated
        JobDeleted
        JobMissed
        ''' <summary>
        ''' ServerUnhandledException is 10, and the three ServerStatus members after it are 11, 12
        ''' and 13.
        ''' </summary>
        ServerUnhandledException
        ServerStatusChanged
        ServerStatusOn
        ServerStatusOff
        TriggerExpired
        TriggerExpireInactivated
        TriggerExpireDeleted
        ConditionSetAdded
        ConditionSetUpdated
        ConditionSetDeleted
        ConditionSetNotFound
        ''' <summary>
        ''' ConnectionAdded is 21, and ConnectionFailed, four members below it, is 25.
        ''' </summary>
        ConnectionAdded
        ConnectionUpdated
        ConnectionDeleted
        ConnectionNotFound
        ConnectionFailed
        CredentialAdded
        CredentialUpdated
        CredentialDeleted
        CredentialNotFound
        NotificationAdded
        NotificationUpdated
        NotificationDeleted
        NotificationNotFound
        ''' <summary>
        ''' UserLogon is 34, and the last member, UserGroupDeleted, is 40, giving 41 members in all.
        ''' </summary>
        UserLogon
        UserAdded
        UserUpdated
        UserDeleted
        UserGroupAdded
        UserGroupUpdated
        UserGroupDeleted
    End Enum
    ''' <summary>
    ''' Both accessors pass the value straight through with no check, so Nothing or an empty string
    ''' is stored as given, and every property in this class follows the same pattern.
    ''' </summary>
    Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal value As String)
            strMessage = value
        End Set
    End Property
    Private strMessage As String
    ''' <summary>
    ''' The getter returns the very Exception instance that was assigned, not a copy, and setting it
    ''' leaves InternalEventType untouched.
    ''' </summary>
    Property Exception() As Exception
        Get
            Return typException
        End Get
        Set(ByVal value As Exception)
            typException = value
        End Set
    End Property
    Private typException As Exception
    ''' <summary>
    ''' The setter does no range check, so an integer outside 0 to 40 that is cast to InternalEventT
    ''' is stored and returned as is.
    ''' </summary>
    Property InternalEventType() As InternalEventT
        Get
            Return typInternalEventType
        End Get
        Set(ByVal value As InternalEventT)
            typInternalEventType = value
        End Set
    End Property
    ''' <summary>
    ''' Reads as JobStarted, member 0, until it is assigned.
    ''' </summary>
    Private typInternalEventType As InternalEventT
    ''' <summary>
    ''' User and UserGroup are separate fields, so setting one never fills or clears the other.
    ''' </summary>
    Property User() As SecUserClass
        Get
            Return typUser
        End Get
        Set(ByVal value As SecUserClass)
            typUser = value
        End Set
    End Property
    Private typUser As SecUserClass
    Property UserGroup() As SecGroupClass
        Get
            Return typUserGroup
        End Get
        Set(ByVal value As SecGroupClass)
            typUserGroup = value
        End Set
    End Property
    Private typUserGroup As SecGroupClass
    ''' <summary>
    ''' Job, Task and Trigger are just as independent, so a record may carry a Task with no Job.
    ''' </summary>
    Property Job() As JobClass
        Get
            Return typJob
        End Get
        Set(ByVal value As JobClass)
            typJob = value
        End Set
    End Property
    Private typJob As JobClass
    Property Task() As TaskClass
        Get
            Return typTask
        End Get
        Set(ByVal value As TaskClass)
            typTask = value
        End Set
    End Property
    Private typTask As TaskClass
    Property Trigger() As TriggerClass
        Get
            Return typTrigger
        End Get
        Set(ByVal value As TriggerClass)
            typTrigger = value
        End Set
    End Property
    Private typTrigger As TriggerClass
    Property ConditionSet() As ConditionSetClass
        Get
            Return typConditionSet
        End Get
        Set(ByVal value As ConditionSetClass)
            typConditionSet = value
        End Set
    End Property
    Private typConditionSet As ConditionSetClass
    Property Credential() As NetworkCredentialClass
        Get
            Return typCredential
        End Get
        Set(ByVal value As NetworkCredentialClass)
            typCredential = value
        End Set
    End Property
    Private typCredential As NetworkCredentialClass
    ''' <summary>
    ''' Connection and Credential are stored separately, and nothing in this class links a
    ''' credential to a connection.
    ''' </summary>
    Property Connection() As ConnectionClass
        Get
            Return typConnection
        End Get
        Set(ByVal value As ConnectionClass)
            typConnection = value
        End Set
    End Property
    Private typConnection As ConnectionClass
    Property Notification() As TaskNotificationClass
        Get
            Return typNotification
        End Get
        Set(ByVal value As TaskNotificationClass)
            typNotification = value
        End Set
    End Property
    Private typNotification As TaskNotificationClass
    ''' <summary>
    ''' NetworkDrive, like each field here, is read only through its own getter, so no other member
    ''' of this class depends on its value.
    ''' </summary>
    Property NetworkDrive() As NetworkDriveClass
        Get
            Return typNetworkDrive
        End Get
        Set(ByVal value As NetworkDriveClass)
            typNetworkDrive = value
        End Set
    End Property
    Private typNetworkDrive As NetworkDriveClass

End Class
