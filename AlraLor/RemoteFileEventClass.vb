' Data classes with no behaviour beyond copying. RemoteFileEventClass holds the settings for a
' remote file watch, a filter and a list of RemoteFileInfoClass entries, and its Clone gives each
' copy its own file list and filter. RemoteFileFilterResultClass and the two test classes add job
' identifiers, a success flag and an error text to those settings. The other types are small
' carriers: a list item that displays its name, serializable service documentation records, a
' login result, and two WCF service contracts whose operations pass task information and results.
#Region "Remote File"

''' <summary>
''' Every field starts with a value, so no property of a new instance returns Nothing unless a
''' setter stored Nothing.
''' </summary>
Public Class RemoteFileEventClass
    Implements ICloneable

    'Variables needed
    Private intInterval As Integer = 60
    Private strConnection As String = String.Empty
    ''' <summary>
    ''' Starts empty, and nothing here stops the same watch type being added twice.
    ''' </summary>
    Private typWatchTypes As List(Of RemoteFileWatchT) = New List(Of RemoteFileWatchT)
    Private bolResetList As Boolean = True
    Private bolWaitForRelease As Boolean = True 'The file needs to not be in use before we add it to the list
    ''' <summary>
    ''' The FileList setter stores the list it is given, so that list stays shared with the caller.
    ''' Clone is the only member of this class that builds a separate list.
    ''' </summary>
    Private lstFileList As List(Of RemoteFileInfoClass) = New List(Of RemoteFileInfoClass)
    Private intReconnectInterval As Integer = 10 'Seconds between reconnect
    ''' <summary>
    ''' Taken with the default of 10 seconds between reconnects, the default of 60 attempts spans 60
    ''' × 10 = 600 seconds.
    ''' </summary>
    Private intReconnectAttempts As Integer = 60 'How many times to retry the connection before failing

    Private typFileFilter As RemoteFileFilterClass = New RemoteFileFilterClass()

    ''' <summary>
    ''' The explicit values keep each member's number fixed even if the members are reordered.
    ''' </summary>
    Public Enum RemoteFileWatchT
        Created = 0
        Modified = 1
        Deleted = 2
    End Enum

    'Interval
    Public Property Interval() As Integer
        Get
            Return intInterval
        End Get
        Set(value As Integer)
            intInterval = value
        End Set
    End Property
    'Connection
    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(value As String)
            strConnection = value
        End Set
    End Property
    'Watch Types
    Public Property WatchTypes() As List(Of RemoteFileWatchT)
        Get
            Return typWatchTypes
        End Get
        Set(value As List(Of RemoteFileWatchT))
            typWatchTypes = value
        End Set
    End Property
    'Reset list
    Public Property ResetList() As Boolean
        Get
            Return bolResetList
        End Get
        Set(value As Boolean)
            bolResetList = value
        End Set
    End Property
    'WaitForRelease
    Public Property WaitForRelease() As Boolean
        Get
            Return bolWaitForRelease
        End Get
        Set(value As Boolean)
            bolWaitForRelease = value
        End Set
    End Property
    'The file list
    Public Property FileList() As List(Of RemoteFileInfoClass)
        Get
            Return lstFileList
        End Get
        Set(value As List(Of RemoteFileInfoClass))
            lstFileList = value
        End Set
    End Property
    'ReconnectInterval
    Public Property ReconnectInterval() As Integer
        Get
            Return intReconnectInterval
        End Get
        Set(value As Integer)
            intReconnectInterval = value
        End Set
    End Property
    'ReconnectAttempts
    Public Property ReconnectAttempts() As Integer
        Get
            Return intReconnectAttempts
        End Get
        Set(value As Integer)
            intReconnectAttempts = value
        End Set
    End Property
    'File filter
    Public Property FileFilter() As RemoteFileFilterClass
        Get
            Return typFileFilter
        End Get
        Set(value As RemoteFileFilterClass)
            typFileFilter = value
        End Set
    End Property

    ''' <summary>
    ''' FileFilter must not be Nothing when this runs, and neither may FileList or any entry in it,
    ''' or the copy throws. WatchTypes is not replaced, so the original and the copy share one list
    ''' of watch types.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim addr As RemoteFileEventClass = New RemoteFileEventClass()
        ' MemberwiseClone keeps the runtime type, so cloning either test subclass returns that
        ' subclass with its own fields copied. At this point the copy's FileList still points at
        ' this object's list. A new list is therefore assigned before the loop, because adding
        ' into the shared list would change the list being enumerated and throw.
        addr = DirectCast(MemberwiseClone(), RemoteFileEventClass)
        'Create a new list
        addr.FileList = New List(Of RemoteFileInfoClass)
        'Filter
        addr.FileFilter = FileFilter.CloneType()

        'Add each entry
        For Each typEntry As RemoteFileInfoClass In FileList
            ' Each entry is copied, so the entries in the two lists are separate objects.
            addr.FileList.Add(typEntry.CloneType())
        Next
        Return addr
    End Function

    ''' <summary>
    ''' Saves callers the cast from Object. On a subclass the result is still the subclass, typed as
    ''' the base class.
    ''' </summary>
    Public Function CloneType() As RemoteFileEventClass
        Return DirectCast(Clone(), RemoteFileEventClass)
    End Function

End Class


''' <summary>
''' Pairs a job and task with a connection, a full set of watch settings and a list of file strings,
''' plus the outcome.
''' </summary>
Public Class RemoteFileFilterResultClass

    Private strJobId As String = String.Empty
    Private strTaskId As String = String.Empty
    Private strConnection As String = String.Empty
    ''' <summary>
    ''' Starts as a new settings object carrying all the RemoteFileEventClass defaults.
    ''' </summary>
    Private objFileFilter As RemoteFileEventClass = New RemoteFileEventClass()
    Private lstFiles As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Defaults to False, so a result whose outcome was never set reads as unsuccessful.
    ''' </summary>
    Private bolSuccess As Boolean
    ''' <summary>
    ''' Starts as Nothing, unlike the identifiers above, which start empty. Check for Nothing before
    ''' using it.
    ''' </summary>
    Private strErrorString As String

    'JobId
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property
    'TaskId
    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(value As String)
            strTaskId = value
        End Set
    End Property

    'Connection
    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(value As String)
            strConnection = value
        End Set
    End Property
    'Filter
    Public Property FileFilter() As RemoteFileEventClass
        Get
            Return objFileFilter
        End Get
        Set(value As RemoteFileEventClass)
            objFileFilter = value
        End Set
    End Property
    'Files
    Public Property Files() As List(Of String)
        Get
            Return lstFiles
        End Get
        Set(value As List(Of String))
            lstFiles = value
        End Set
    End Property
    'Success
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property
    'ErrorString
    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property
End Class

#End Region

#Region "Remote File Filter test"
''' <summary>
''' Adds job, trigger and outcome fields to a full set of watch settings. Because it inherits Clone,
''' a clone keeps these fields too.
''' </summary>
Public Class RemoteFileFilterTestClass
    Inherits RemoteFileEventClass

    Private bolSuccess As Boolean
    Private strErrorString As String

    Private strJobId As String = String.Empty
    Private strTriggerId As String = String.Empty

    'Success
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    'ErrorString
    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property

    'JobId
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property
    'TriggerId
    Public Property TriggerId() As String
        Get
            Return strTriggerId
        End Get
        Set(value As String)
            strTriggerId = value
        End Set
    End Property

End Class
#End Region

#Region "Remote File Info"
''' <summary>
''' XmlType gives this type the name RFI in XmlSerializer output.
''' </summary>
<Serializable()> _
<System.Xml.Serialization.XmlType("RFI")> _
Public Class RemoteFileInfoClass
    Implements ICloneable

    'Declare variables
    Private strPath As String
    Private strName As String
    ''' <summary>
    ''' Folder and SourceFolder carry XmlIgnore, so XmlSerializer leaves them out, while Path (as
    ''' element P), Name, Size, Created and Modified are written.
    ''' </summary>
    Private strFolder As String 'Path to the folder
    Private strSourceFolder As String
    <System.Xml.Serialization.XmlElement("S")> _
    Private lngSize As Long
    <System.Xml.Serialization.XmlElement("M")> _
    Private dteCreated As DateTime
    <System.Xml.Serialization.XmlElement("M")> _
    Private dteModified As DateTime

    'Path
    <System.Xml.Serialization.XmlElement("P")> _
    Public Property Path() As String
        Get
            Return strPath
        End Get
        Set(value As String)
            strPath = value
        End Set
    End Property
    'Name
    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(value As String)
            strName = value
        End Set
    End Property
    'Folder
    <System.Xml.Serialization.XmlElement("F")> _
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Folder() As String
        Get
            Return strFolder
        End Get
        Set(value As String)
            strFolder = value
        End Set
    End Property
    'SourceFolder
    <System.Xml.Serialization.XmlElement("SF")> _
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property SourceFolder() As String
        Get
            Return strSourceFolder
        End Get
        Set(value As String)
            strSourceFolder = value
        End Set
    End Property
    'Size
    Public Property Size() As Long
        Get
            Return lngSize
        End Get
        Set(value As Long)
            lngSize = value
        End Set
    End Property
    'Created
    Public Property Created() As DateTime
        Get
            Return dteCreated
        End Get
        Set(value As DateTime)
            dteCreated = value
        End Set
    End Property
    'Modified
    Public Property Modified() As DateTime
        Get
            Return dteModified
        End Get
        Set(value As DateTime)
            dteModified = value
        End Set
    End Property

    ''' <summary>
    ''' A memberwise copy is fully independent here because every field is a String, which cannot
    ''' change in place, or a Long or DateTime value.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As RemoteFileInfoClass
        Return DirectCast(Clone(), RemoteFileInfoClass)
    End Function
End Class
#End Region

#Region "Remote folder filter test"
''' <summary>
''' Has the same added members as RemoteFileFilterTestClass but is a separate type, so a variable of
''' one cannot hold the other.
''' </summary>
Public Class RemoteFolderFilterTestClass
    Inherits RemoteFileEventClass

    Private bolSuccess As Boolean
    Private strErrorString As String

    Private strJobId As String = String.Empty
    Private strTriggerId As String = String.Empty

    'Success
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    'ErrorString
    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property

    'JobId
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property
    'TriggerId
    Public Property TriggerId() As String
        Get
            Return strTriggerId
        End Get
        Set(value As String)
            strTriggerId = value
        End Set
    End Property

End Class
#End Region

#Region "HelperClasses"
''' <summary>
''' Pairs an identifier with a display name and a checked flag for use as an item in list controls.
''' </summary>
Public Class ListViewItemObject

    Private strId As String
    Private strName As String

    Public Property Id() As String
        Get
            Return Me.strId
        End Get
        Set(value As String)
            Me.strId = value
        End Set
    End Property


    Public Property Name() As String
        Get
            Return Me.strName
        End Get
        Set(value As String)
            Me.strName = value
        End Set
    End Property

    ''' <summary>
    ''' Controls that list objects display ToString, so the item appears by its Name. With no Name
    ''' set this returns Nothing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    ''' <summary>
    ''' Starts False, and the constructor does not set it.
    ''' </summary>
    Private bolChecked As Boolean

    Public Property Checked() As Boolean
        Get
            Return Me.bolChecked
        End Get
        Set(value As Boolean)
            Me.bolChecked = value
        End Set
    End Property


    ''' <summary>
    ''' Goes through the property setters rather than the fields. Both values may be Nothing.
    ''' </summary>
    Public Sub New(ByVal idIn As String, ByVal nameIn As String)
        Me.Id = idIn
        Me.Name = nameIn
    End Sub
End Class
#End Region

#Region "Documentation"
' Holds the documentation for a service
<Serializable()> _
Public Class Documentation
    Public Comment As String
    Public Fields As String
    Public Method As String
    Public ReturnComment As String
    Public ReturnType As String
    Public UriTemplate As String
    Public ParameterComment As List(Of ParameterDocumentation)

    ''' <summary>
    ''' The arguments arrive in the order method, comment, fields, return comment, return type, URI
    ''' template. This differs from the order the fields are declared in, so match by position
    ''' against this list.
    ''' </summary>
    Public Sub New(ByVal method As String, _
                   ByVal comment As String, _
                   ByVal fileds As String, _
                   ByVal retCom As String, _
                   ByVal retType As String, _
                   ByVal uriTemplate As String)

        Me.Method = method
        Me.Comment = comment
        Me.Fields = fileds
        Me.ReturnComment = retCom
        Me.ReturnType = retType
        Me.UriTemplate = uriTemplate

        ' Always starts empty, so callers can add ParameterDocumentation entries without checking
        ' for Nothing.
        ParameterComment = New List(Of ParameterDocumentation)
    End Sub

End Class

'Parameter docs
<Serializable()> _
Public Class ParameterDocumentation
    Public PType As String
    Public Name As String
    Public Comment As String

    Public Sub New(ByVal pType As String, ByVal name As String, ByVal comment As String)
        Me.PType = pType
        Me.Name = name
        Me.Comment = comment
    End Sub
End Class
#End Region

#Region "Login"

Public Class LogonResult
    ''' <summary>
    ''' Starts at WrongPassWord, so a LogonResult that is never given a result reads as
    ''' WrongPassWord rather than any other value.
    ''' </summary>
    Private typResult As LoginResultClass.ResultT = LoginResultClass.ResultT.WrongPassWord

    Public Property Result() As LoginResultClass.ResultT

        Get
            Return typResult
        End Get

        Set(ByVal value As LoginResultClass.ResultT)
            typResult = value
        End Set

    End Property

    ''' <summary>
    ''' Nothing until set. Nothing in this class ties the token to the Result value.
    ''' </summary>
    Private strToken As String

    Public Property Token() As String

        Get
            Return strToken
        End Get

        Set(ByVal value As String)
            strToken = value
        End Set

    End Property

End Class
#End Region

#Region "ProcessTaskMessages"

''' <summary>
''' Each OperationContract method becomes a WCF service operation. IsOneWay is not set, so by WCF
''' default every Sub still waits for the service's reply and can receive faults.
''' </summary>
<System.ServiceModel.ServiceContract()> _
Public Interface ITaskService

#Region "ProcessTask"

    ''' <summary>
    ''' The only operation here that returns a value.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetTaskPId() As Integer
    <System.ServiceModel.OperationContract()> _
    Sub ProcessLog(ByVal VCTaskPId As Integer, _
                   strExecutable As String, _
                   bolIsError As Boolean, _
                   strMessage As String)

    <System.ServiceModel.OperationContract()> _
    Sub ProcessTaskResult(ByVal VCTaskPId As Integer, ptr As ProcessTaskResult)
    <System.ServiceModel.OperationContract()> _
    Sub RequestTaskInfo(ByVal VCTaskPId As Integer)

    <System.ServiceModel.OperationContract()> _
    Sub RequestAssemblyInformation(ByVal UniqueRequestId As String)


    <System.ServiceModel.OperationContract()> _
    Sub ProcessAssemblyTaskInformation(ByVal UniqueRequestId As String, aic As AlraLor.Messages.AssemblyInfoBytesClass)

    ''' <summary>
    ''' These four operations each take a UniqueRequestId string plus a task-specific information
    ''' object. The same AS400, Office macro, SSISDB and PowerShell info classes also appear as
    ''' parameters on IProcessTaskService.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub ProcessAS400TaskInformation(ByVal UniqueRequestId As String, ti As ProcessAS400TaskInfoClass)
    <System.ServiceModel.OperationContract()> _
    Sub ProcessOfficeMacroInformation(ByVal UniqueRequestId As String, ti As ProcessOfficeMacroTaskInfoClass)
    <System.ServiceModel.OperationContract()> _
    Sub ProcessSSISDBInformation(ByVal UniqueRequestId As String, ti As ProcessSSISDBTaskInfoClass)
    <System.ServiceModel.OperationContract()> _
    Sub ProcessPowerShellInformation(ByVal UniqueRequestId As String, ti As ProcessPowerShellTaskInfoClass)
#End Region

End Interface


''' <summary>
''' Unlike ITaskService, these operations carry no task id or request id, so each information object
''' travels alone.
''' </summary>
<System.ServiceModel.ServiceContract()> _
Public Interface IProcessTaskService

#Region "ProcessExecuteTask"
    ''' <summary>
    ''' The only operation in this contract that takes no arguments.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub Terminate()

    <System.ServiceModel.OperationContract()> _
    Sub ProcessTaskInformation(ti As ProcessExecuteTaskAssemblyInfoClass)

    <System.ServiceModel.OperationContract()> _
    Sub ProcessTaskInformationAS400(ti As ProcessAS400TaskInfoClass)

    <System.ServiceModel.OperationContract()> _
    Sub ProcessAssemblyTaskGetInformation(ByVal atgi As AlraLor.Messages.AssemblyInfoGetClass)

    <System.ServiceModel.OperationContract()> _
    Sub ProcessTaskOfficeMacroGetInformation(ByVal om As ProcessOfficeMacroTaskInfoClass)

    <System.ServiceModel.OperationContract()> _
    Sub ProcessTaskSSISDBGetInformation(ByVal ti As ProcessSSISDBTaskInfoClass)

    <System.ServiceModel.OperationContract()> _
    Sub ProcessTaskPowerShellGetInformation(ByVal ti As ProcessPowerShellTaskInfoClass)

#End Region

End Interface
#End Region
