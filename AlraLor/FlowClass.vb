' Describes one flow rule for a task. It holds the event that triggers the rule, an optional
' condition tested against a value of a chosen type, and the action to take, with retry, timing,
' target ids and activation flags for that action. All settings are plain fields with defaults, so
' a new instance is set to StopJob on OnComplete with condition Always. Clone copies every field
' and gives the copy its own timeout object, and the enums nested here carry Description
' attributes for display text.
Imports System.ComponentModel

''' <summary>
''' VariableTimeoutClass, held in TimeOut, carries the same Serializable attribute, as binary
''' serialization of this class requires of every field type.
''' </summary>
<Serializable()> Public Class FlowClass
    Implements ICloneable

#Region "Variables - Public"
    ''' <summary>
    ''' A new GUID for each instance, so each new flow gets a distinct id. A clone copies this id,
    ''' so original and clone share it until one is given another.
    ''' </summary>
    Private strId As String = Guid.NewGuid.ToString
    Private typActionType As FlowActionT = FlowActionT.StopJob
    Private typRetryFailAction As RetryFailActionT = RetryFailActionT.StopJob
    ''' <summary>
    ''' Each instance starts with its own timeout object, shared with no other flow until the
    ''' TimeOut property is assigned.
    ''' </summary>
    Private typTimeOut As New VariableTimeoutClass
    Private typEventType As FlowEventT = FlowEventT.OnComplete
    Private typEventCondition As FlowEventConditionT = FlowEventConditionT.Always
    ''' <summary>
    ''' Stored as a TypeCode; the two condition values themselves remain strings whatever this is
    ''' set to.
    ''' </summary>
    Private typType As TypeCode = TypeCode.String

    Private typConditionType As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.Equal 'If-condition
    Private strConditionValue1 As String = String.Empty 'If-Value
    Private strConditionValue2 As String = String.Empty 'If-Value2

    ''' <summary>
    ''' Minutes starts at 0 and Seconds at 1, so the default pair is 0 minutes and 1 second; neither
    ''' is range-checked here.
    ''' </summary>
    Private intMinutes As Integer
    Private intSeconds As Integer = 1
    Private strNotificationId As String = String.Empty
    Private strTaskId As String = String.Empty
    Private strJobId As String = String.Empty
    Private bolRunJobAsynchronous As Boolean
    Private bolDeactivateJob As Boolean
    ''' <summary>
    ''' Defaults to 3; the value is not bounded here, so 0 or a negative number is stored as given.
    ''' </summary>
    Private intRetryTimes As Integer = 3
    Private bolRunFollowingTasks As Boolean = True
    Private bolDeactivateTask As Boolean
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

    Public Property ActionType() As FlowActionT
        Get
            Return typActionType
        End Get
        Set(ByVal value As FlowActionT)
            typActionType = value
        End Set
    End Property

    Public Property RetryFailAction() As RetryFailActionT
        Get
            Return typRetryFailAction
        End Get
        Set(ByVal value As RetryFailActionT)
            typRetryFailAction = value
        End Set
    End Property

    Public Property TimeOut() As VariableTimeoutClass
        Get
            Return typTimeOut
        End Get
        Set(ByVal value As VariableTimeoutClass)
            typTimeOut = value
        End Set
    End Property

    Public Property EventType() As FlowEventT
        Get
            Return typEventType
        End Get
        Set(ByVal value As FlowEventT)
            typEventType = value
        End Set
    End Property

    Public Property EventCondition() As FlowEventConditionT
        Get
            Return typEventCondition
        End Get
        Set(ByVal value As FlowEventConditionT)
            typEventCondition = value
        End Set
    End Property

    Public Property ValueType() As TypeCode
        Get
            Return typType
        End Get
        Set(ByVal value As TypeCode)
            typType = value
        End Set
    End Property

    Public Property ConditionType() As ConditionClass.ConditionCheckT
        Get
            Return typConditionType
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typConditionType = value
        End Set
    End Property

    Public Property ConditionValue1() As String
        Get
            Return strConditionValue1
        End Get
        Set(ByVal value As String)
            strConditionValue1 = value
        End Set
    End Property

    Public Property ConditionValue2() As String
        Get
            Return strConditionValue2
        End Get
        Set(ByVal value As String)
            strConditionValue2 = value
        End Set
    End Property

    Public Property Minutes() As Integer
        Get
            Return intMinutes
        End Get
        Set(ByVal value As Integer)
            intMinutes = value
        End Set
    End Property

    Public Property Seconds() As Integer
        Get
            Return intSeconds
        End Get
        Set(ByVal value As Integer)
            intSeconds = value
        End Set
    End Property

    Public Property NotificationId() As String
        Get
            Return strNotificationId
        End Get
        Set(ByVal value As String)
            strNotificationId = value
        End Set
    End Property

    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal value As String)
            strTaskId = value
        End Set
    End Property

    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal value As String)
            strJobId = value
        End Set
    End Property

    Public Property RunJobAsynchronous() As Boolean
        Get
            Return bolRunJobAsynchronous
        End Get
        Set(ByVal value As Boolean)
            bolRunJobAsynchronous = value
        End Set
    End Property

    Public Property DeactivateJob() As Boolean
        Get
            Return bolDeactivateJob
        End Get
        Set(ByVal value As Boolean)
            bolDeactivateJob = value
        End Set
    End Property

    Public Property RetryTimes() As Integer
        Get
            Return intRetryTimes
        End Get
        Set(ByVal value As Integer)
            intRetryTimes = value
        End Set
    End Property

    Public Property RunFollowingTasks() As Boolean
        Get
            Return bolRunFollowingTasks
        End Get
        Set(ByVal value As Boolean)
            bolRunFollowingTasks = value
        End Set
    End Property

    Public Property DeactivateTask() As Boolean
        Get
            Return bolDeactivateTask
        End Get
        Set(ByVal value As Boolean)
            bolDeactivateTask = value
        End Set
    End Property
#End Region 'Properties - Public


#Region "ICloneable Members"
    ''' <summary>
    ''' MemberwiseClone alone would leave the copy sharing the TimeOut object, so editing the copy's
    ''' hours would change the original too; replacing it with TimeOut.CloneType separates them.
    ''' TimeOut must not be Nothing when this runs, and the strings and enums need no copying.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim objTaskFlow As FlowClass = DirectCast(Me.MemberwiseClone, FlowClass)
        objTaskFlow.TimeOut = Me.TimeOut.CloneType

        Return objTaskFlow
    End Function

    Public Function CloneType() As FlowClass
        Return DirectCast(Me.Clone, FlowClass)
    End Function

#End Region 'ICloneable Members

    ''' <summary>
    ''' Starts at 1 with no member for 0, and unlike the other enums here it has no Description
    ''' attributes.
    ''' </summary>
    Public Enum FlowActionT
        ContinueNextTask = 1
        StopJob = 2
        RetryTask = 3
        GotoTask = 4
        RunJob = 5
        RunNotification = 6
        RetryJob = 7
    End Enum

    ''' <summary>
    ''' Unnumbered, so members run from 0 (Always) to 4. The Description text can be read through
    ''' reflection to show these choices by name.
    ''' </summary>
    Public Enum FlowEventConditionT
        <Description("Always")> Always
        <Description("If exit code")> IfExitCode
        <Description("If output")> IfOutput
        <Description("If error output")> IfOutputError
        <Description("If other value")> IfOtherValue
    End Enum

    ''' <summary>
    ''' Also numbered from 0 (OnStart) through 4 (OnRunningLongerThan), so reordering members
    ''' changes the stored numbers.
    ''' </summary>
    Public Enum FlowEventT
        <Description("On start")> OnStart
        <Description("On error")> OnError
        <Description("On success")> OnSuccess
        <Description("On complete")> OnComplete
        <Description("On running longer than")> OnRunningLongerThan
    End Enum

    ''' <summary>
    ''' Numbered explicitly as 0 and 1, so StopJob is also the value of an uninitialised field.
    ''' </summary>
    Public Enum RetryFailActionT
        StopJob = 0
        GotoTask = 1
    End Enum
End Class
