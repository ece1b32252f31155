Imports System
Imports System.Collections.Generic

''' <summary>
''' Settings for a mail-arrival trigger: connection, conditions and actions. Clone is shallow,
''' so a copy shares the CheckedIds list with the original.
''' </summary>
<Serializable()> Public Class MailEventClass
    Implements ICloneable

    'MAIL_CONNECTION
    Private strConnectionId As String = ""
    ''' <summary>
    ''' ConnectionId starts as an empty string. The setter accepts any text, including Nothing, and
    ''' nothing in this class checks that the id matches an existing connection.
    ''' </summary>
    Public Property ConnectionId() As String
        Get
            Return strConnectionId
        End Get
        Set(ByVal value As String)
            strConnectionId = value
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class checks its number. Zero or negative values for Timeout,
    ''' RetryTimes or Interval are stored as given. Defaults are 180, 3 and 60.
    ''' </summary>
    Private intTimeout As Integer = 180
    Public Property Timeout() As Integer
        Get
            Return intTimeout
        End Get
        Set(ByVal value As Integer)
            intTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' UseDefaultFolder starts True, and CustomFolder starts empty.
    ''' </summary>
    Private bolUseDefaultFolder As Boolean = True
    ''' <summary>
    ''' UseDefaultFolder and CustomFolder are not linked. Setting CustomFolder does not clear this
    ''' flag, and setting the flag does not clear the folder text, so callers must read the flag to
    ''' know whether CustomFolder applies.
    ''' </summary>
    Public Property UseDefaultFolder() As Boolean
        Get
            Return bolUseDefaultFolder
        End Get
        Set(ByVal value As Boolean)
            bolUseDefaultFolder = value
        End Set
    End Property

    Private strCustomFolder As String = String.Empty
    Public Property CustomFolder() As String
        Get
            Return strCustomFolder
        End Get
        Set(ByVal value As String)
            strCustomFolder = value
        End Set
    End Property

    Private strNetworkCredential As String = String.Empty
    ''' <summary>
    ''' This holds a String, not a System.Net.NetworkCredential object. It is stored exactly as
    ''' given, with no parsing or validation here.
    ''' </summary>
    Public Property NetworkCredential() As String
        Get
            Return strNetworkCredential
        End Get
        Set(ByVal value As String)
            strNetworkCredential = value
        End Set
    End Property

    Private intRetryTimes As Integer = 3
    Public Property RetryTimes() As Integer
        Get
            Return intRetryTimes
        End Get
        Set(ByVal value As Integer)
            intRetryTimes = value
        End Set
    End Property

    Private intInterval As Integer = 60
    Public Property Interval() As Integer
        Get
            Return intInterval
        End Get
        Set(ByVal value As Integer)
            intInterval = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list, not Nothing. The setter accepts Nothing, and clones then carry
    ''' that Nothing too.
    ''' </summary>
    Private lstCheckedIds As New List(Of String)
    ''' <summary>
    ''' The getter hands out the live list, not a copy. After b = a.CloneType(), calling
    ''' b.CheckedIds.Add("x") makes a.CheckedIds.Count grow by one as well. Assigning a new List to
    ''' the clone's CheckedIds is what separates the two.
    ''' </summary>
    Public Property CheckedIds() As List(Of String)
        Get
            Return lstCheckedIds
        End Get
        Set(ByVal value As List(Of String))
            lstCheckedIds = value
        End Set
    End Property

    Private strDecryptionId As String = String.Empty
    ''' <summary>
    ''' DecryptionId is kept as plain text, like ConnectionId. It keeps whatever value it is given,
    ''' even when no other setting here refers to it.
    ''' </summary>
    Public Property DecryptionId() As String
        Get
            Return strDecryptionId
        End Get
        Set(ByVal value As String)
            strDecryptionId = value
        End Set
    End Property

    'CONDITIONS
    Private typFromAddressCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    ''' <summary>
    ''' All four conditions start as NotCheck, with their text fields empty.
    ''' </summary>
    Public Property FromAddressCondition() As ConditionClass.ConditionCheckT
        Get
            Return typFromAddressCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typFromAddressCondition = value
        End Set
    End Property

    Private strFromAddress As String = String.Empty
    ''' <summary>
    ''' The text stays stored while FromAddressCondition is NotCheck. If the condition is later
    ''' switched to another check type, the earlier FromAddress text comes back into use unchanged.
    ''' </summary>
    Public Property FromAddress() As String
        Get
            Return strFromAddress
        End Get
        Set(ByVal value As String)
            strFromAddress = value
        End Set
    End Property

    Private typSubjectCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Public Property SubjectCondition() As ConditionClass.ConditionCheckT
        Get
            Return typSubjectCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typSubjectCondition = value
        End Set
    End Property

    Private strSubject As String = String.Empty
    ''' <summary>
    ''' Subject follows the same pairing as FromAddress: SubjectCondition selects the check, and
    ''' this text is kept whatever the condition value is.
    ''' </summary>
    Public Property Subject() As String
        Get
            Return strSubject
        End Get
        Set(ByVal value As String)
            strSubject = value
        End Set
    End Property

    Private typBodyCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Public Property BodyCondition() As ConditionClass.ConditionCheckT
        Get
            Return typBodyCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typBodyCondition = value
        End Set
    End Property

    Private strBody As String = String.Empty
    ''' <summary>
    ''' Body pairs with BodyCondition in the same way. The text is not cleared when BodyCondition is
    ''' set to NotCheck.
    ''' </summary>
    Public Property Body() As String
        Get
            Return strBody
        End Get
        Set(ByVal value As String)
            strBody = value
        End Set
    End Property

    Private typReceivedDateCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Public Property ReceivedDateCondition() As ConditionClass.ConditionCheckT
        Get
            Return typReceivedDateCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typReceivedDateCondition = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a variable expression in text, not as a DateTime. Nothing in this class parses
    ''' it.
    ''' </summary>
    Private strReceivedDateVariable As String = "{DATENOWADD(Minutes,10,T)}"
    ''' <summary>
    ''' The setter replaces the whole expression string. An empty or malformed value is accepted
    ''' here, because this class never evaluates the text.
    ''' </summary>
    Public Property ReceivedDateVariable() As String
        Get
            Return strReceivedDateVariable
        End Get
        Set(ByVal value As String)
            strReceivedDateVariable = value
        End Set
    End Property


    'ACTIONS
    Private typTriggerAction As EventClass.EventMatchT = EventClass.EventMatchT.AllMatch
    ''' <summary>
    ''' TriggerAction starts as AllMatch and MessageOnServerAction as Always. The copy, save and
    ''' attachment actions start as Never.
    ''' </summary>
    Public Property TriggerAction() As EventClass.EventMatchT
        Get
            ' TriggerAction uses the same EventClass.EventMatchT type as the per-action settings
            ' below. Any member of that enum can therefore be assigned here, and this class does
            ' not restrict which ones are meaningful for a trigger.
            Return typTriggerAction
        End Get
        Set(ByVal value As EventClass.EventMatchT)
            typTriggerAction = value
        End Set
    End Property

    Private typMessageOnServerAction As EventClass.EventMatchT = EventClass.EventMatchT.Always
    Public Property MessageOnServerAction() As EventClass.EventMatchT
        Get
            Return typMessageOnServerAction
        End Get
        Set(ByVal value As EventClass.EventMatchT)
            typMessageOnServerAction = value
        End Set
    End Property

    ''' <summary>
    ''' The members take the implicit values 0 and 1 in declaration order. Because the class is
    ''' Serializable and enum fields are stored by number, reordering or inserting members would
    ''' make existing serialized data load as different actions.
    ''' </summary>
    Public Enum MailActionT
        LeaveMessage
        DeleteMessage
    End Enum
    ''' <summary>
    ''' DeleteMessage is the default, not LeaveMessage, which is the first member.
    ''' </summary>
    Private typMailAction As MailActionT = MailActionT.DeleteMessage
    Public Property MailAction() As MailActionT
        Get
            Return typMailAction
        End Get
        Set(ByVal value As MailActionT)
            typMailAction = value
        End Set
    End Property

    ''' <summary>
    ''' This field has no initializer and gets False from the language default.
    ''' </summary>
    Private bolMarkAsRead As Boolean
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Public Property MarkAsRead() As Boolean
        Get
            Return bolMarkAsRead
        End Get
        Set(ByVal value As Boolean)
            bolMarkAsRead = value
        End Set
    End Property

    Private typEmailCopyAction As EventClass.EventMatchT = EventClass.EventMatchT.Never
    Public Property EmailCopyAction() As EventClass.EventMatchT
        Get
            Return typEmailCopyAction
        End Get
        Set(ByVal value As EventClass.EventMatchT)
            typEmailCopyAction = value
        End Set
    End Property

    Private strCopyToFolder As String = String.Empty
    ''' <summary>
    ''' CopyToFolder is independent of EmailCopyAction. With the action left at Never, the folder
    ''' text is still kept and copied by Clone.
    ''' </summary>
    Public Property CopyToFolder() As String
        Get
            Return strCopyToFolder
        End Get
        Set(ByVal value As String)
            strCopyToFolder = value
        End Set
    End Property

    Private typEmailSaveAction As EventClass.EventMatchT = EventClass.EventMatchT.Never
    Public Property EmailSaveAction() As EventClass.EventMatchT
        Get
            Return typEmailSaveAction
        End Get
        Set(ByVal value As EventClass.EventMatchT)
            typEmailSaveAction = value
        End Set
    End Property

    ''' <summary>
    ''' SaveDefault is the first member, so its value is 0. That means a zero-initialized
    ''' SaveActionT field already reads as SaveDefault.
    ''' </summary>
    Public Enum SaveActionT
        SaveDefault
        SaveCustom
    End Enum
    Private typEmailSaveType As SaveActionT = SaveActionT.SaveDefault
    ''' <summary>
    ''' SaveDefault is the default, and EmailSaveLocation starts empty.
    ''' </summary>
    Public Property EmailSaveType() As SaveActionT
        Get
            Return typEmailSaveType
        End Get
        Set(ByVal value As SaveActionT)
            typEmailSaveType = value
        End Set
    End Property

    Private strEmailSaveLocation As String = String.Empty
    ''' <summary>
    ''' Nothing here requires a location when EmailSaveType is SaveCustom. The empty default is also
    ''' kept when SaveDefault is chosen.
    ''' </summary>
    Public Property EmailSaveLocation() As String
        Get
            Return strEmailSaveLocation
        End Get
        Set(ByVal value As String)
            strEmailSaveLocation = value
        End Set
    End Property

    ''' <summary>
    ''' The field name differs from the property name AttachmentAction. Serializable types are
    ''' written field by field under their field names, so renaming this field changes the stored
    ''' form even though the property stays the same.
    ''' </summary>
    Private typAttachmentSaveAction As EventClass.EventMatchT = EventClass.EventMatchT.Never
    Public Property AttachmentAction() As EventClass.EventMatchT
        Get
            Return typAttachmentSaveAction
        End Get
        Set(ByVal value As EventClass.EventMatchT)
            typAttachmentSaveAction = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies every field value. The strings and enums need no deeper copy because
    ''' strings are immutable and enums are values, so the list is the only state the two instances
    ''' share.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Shallow copy: CheckedIds is the same list object in both instances.
        Return Me.MemberwiseClone
    End Function
    ''' <summary>
    ''' CloneType is a typed wrapper over Clone. The conversion from Object cannot fail, because
    ''' MemberwiseClone returns an object of this instance's runtime type, which is MailEventClass
    ''' or a subclass of it.
    ''' </summary>
    Public Function CloneType() As MailEventClass
        Return Clone()
    End Function
End Class
