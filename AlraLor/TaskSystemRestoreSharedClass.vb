' Describes system restore operations as serializable settings: a base class holds the target
' scope, host name and credential plus two enums of restore-point and event codes, and four
' derived classes add the fields each operation needs. Create adds a description, an event type
' and a restore-point type, Restore adds a sequence number, and Delete and List add nothing. Each
' derived class clones itself with MemberwiseClone, which copies the inherited fields as well.
Imports System
Imports System.ComponentModel

<Serializable()> Public Class TaskSystemRestoreCreateClass
    Inherits TaskSystemRestoreSharedClass
    Implements ICloneable

    Private strDescription As String = String.Empty
    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal value As String)
            strDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to BEGIN_SYSTEM_CHANGE (100).
    ''' </summary>
    Private typEventType As SystemRestoreEventT = SystemRestoreEventT.BEGIN_SYSTEM_CHANGE
    Public Property EventType() As SystemRestoreEventT
        Get
            Return typEventType
        End Get
        Set(ByVal value As SystemRestoreEventT)
            typEventType = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to MODIFY_SETTINGS (12).
    ''' </summary>
    Private typRestorePointType As RestorePointT = RestorePointT.MODIFY_SETTINGS
    Public Property RestorePointType() As RestorePointT
        Get
            Return typRestorePointType
        End Get
        Set(ByVal value As RestorePointT)
            typRestorePointType = value
        End Set
    End Property

    ''' <summary>
    ''' Shallow copy; every field, inherited ones included, is a string or an enum, so the copy can
    ''' be changed without affecting the source.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As TaskSystemRestoreCreateClass
        Return Clone()
    End Function
End Class

''' <summary>
''' Carries only the inherited scope, credential and host name.
''' </summary>
<Serializable()> Public Class TaskSystemRestoreDeleteClass
    Inherits TaskSystemRestoreSharedClass
    Implements ICloneable

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As TaskSystemRestoreDeleteClass
        Return Clone()
    End Function
End Class

<Serializable()> Public Class TaskSystemRestoreListClass
    Inherits TaskSystemRestoreSharedClass
    Implements ICloneable

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As TaskSystemRestoreListClass
        Return Clone()
    End Function
End Class

<Serializable()> Public Class TaskSystemRestoreRestoreClass
    Inherits TaskSystemRestoreSharedClass
    Implements ICloneable

    ''' <summary>
    ''' Held as a string and starts empty; nothing here checks that it is numeric.
    ''' </summary>
    Private strSequenceNumber As String = String.Empty
    Public Property SequenceNumber() As String
        Get
            Return strSequenceNumber
        End Get
        Set(ByVal value As String)
            strSequenceNumber = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As TaskSystemRestoreRestoreClass
        Return Clone()
    End Function
End Class

<Serializable()> Public Class TaskSystemRestoreSharedClass
    ''' <summary>
    ''' Numeric values are set explicitly, and each member carries a DescriptionAttribute text
    ''' readable through reflection for display. CANCELLED_OPERATION and BACKUP_RECOVERY share the
    ''' value 13, so the two compare equal and a stored 13 cannot say which one was meant.
    ''' </summary>
    Public Enum RestorePointT
        <Description("Application installation")> APPLICATION_INSTALL = 0
        <Description("Application removal")> APPLICATION_UNINSTALL = 1
        <Description("Restore")> RESTORE = 6
        <Description("Checkpoint")> CHECKPOINT = 7
        <Description("Device driver installation")> DEVICE_DRIVER_INSTALL = 10
        <Description("First run")> FIRST_RUN = 11
        <Description("Application modification")> MODIFY_SETTINGS = 12
        <Description("Cancelled operation")> CANCELLED_OPERATION = 13
        <Description("Backup recovery")> BACKUP_RECOVERY = 13
        <Description("Critical update")> CRITICAL_UPDATE = 18
        <Description("Unknown")> UNKNOWN = 999
    End Enum

    ''' <summary>
    ''' Values run from 100 to 103 but are declared out of numeric order; the begin/end pair is
    ''' 100/101 and the nested pair is 102/103.
    ''' </summary>
    Public Enum SystemRestoreEventT
        <Description("Begin nested system change")> BEGIN_NESTED_SYSTEM_CHANGE = 102
        <Description("Begin system change")> BEGIN_SYSTEM_CHANGE = 100
        <Description("End nested system change")> END_NESTED_SYSTEM_CHANGE = 103
        <Description("End system change")> END_SYSTEM_CHANGE = 101
    End Enum

    ''' <summary>
    ''' New instances target Local scope, and Credential and HostName start empty.
    ''' </summary>
    Private typScope As EnumClass.Scope = EnumClass.Scope.Local
    Public Property Scope() As EnumClass.Scope
        Get
            Return typScope
        End Get
        Set(value As EnumClass.Scope)
            typScope = value
        End Set
    End Property

    Private strCredential As String = ""
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    Private strHostName As String = ""
    Public Property HostName() As String
        Get
            Return strHostName
        End Get
        Set(ByVal value As String)
            strHostName = value
        End Set
    End Property
End Class
