' Models one scheduled task as a serializable object graph. TaskClass carries the task's identity,
' its job link, its position in the job, output-capture flags, notifications and statistics, plus
' one payload object for each kind of work, and TaskType decides which payload counts. Editing
' code sets TaskType, calls CreateTaskTypeObject to build that payload, and can call SetToNothing
' to drop the others. CreateEmptyTasks does the reverse and fills every unset payload with a
' default. CloneType copies a task with its set payloads, ResetStats detaches and clears the run
' statistics, and CompareTo sorts by Order, while the copy-file payload clones its item rules one
' by one.
#Region " Namespace Imports "

Imports System.Collections.Generic
Imports System.Text
Imports System.Xml.Serialization
Imports System.IO
Imports AlraLor.Tasks
Imports System.Security.Cryptography
Imports System.Security

#End Region

#Region " Namespace "

#Region " Task "

''' <summary>
''' Marked for runtime serialization, which requires the type of every field to be serializable as
''' well, including each payload class and the collections. The public fields and read/write
''' properties are also what XmlSerializer writes.
''' </summary>
<Serializable()> _
Public Class TaskClass
    Implements System.IComparable

#Region " Private members "

    ''' <summary>
    ''' Holds the GUID string set in the constructor. Reassigning it through Id later does not touch
    ''' Stats.TaskId, which keeps the value copied at construction.
    ''' </summary>
    Private _id As String
    ''' <summary>
    ''' Has no default and stays Nothing until a caller links the task to a job.
    ''' </summary>
    Private _JobId As String
    ''' <summary>
    ''' Starts at 1, so a fresh task sorts as the first of its job; CompareTo orders tasks by this
    ''' value alone.
    ''' </summary>
    Private _Order As Integer = 1
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so reading Name on a new task never yields
    ''' Nothing.
    ''' </summary>
    Private _Name As String = ""
    ''' <summary>
    ''' Both capture flags start True, so a new task keeps standard output and standard error unless
    ''' a caller turns them off.
    ''' </summary>
    Private _StoreSTDOut As Boolean = True
    Private _StoreSTDErr As Boolean = True
    ''' <summary>
    ''' Each task gets its own ExecutionContextClass instance here, but CloneType copies this
    ''' reference as it is, so a clone shares the instance with its source.
    ''' </summary>
    Private _ExecutionContext As New ExecutionContextClass
    ''' <summary>
    ''' GetEncoding(65001) returns the UTF-8 encoding, and reading its CodePage gives back 65001, so
    ''' the default is the UTF-8 code page number. The setter accepts any integer without checking
    ''' it against an installed encoding.
    ''' </summary>
    Private _CodePage As Integer = System.Text.Encoding.GetEncoding(65001).CodePage

#End Region

#Region " Properties "

    ''' <summary>
    ''' The setter does not copy the new value into Stats.TaskId.
    ''' </summary>
    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    ''' <summary>
    ''' Reference to task relation (job id)
    ''' </summary>
    Public Property JobId() As String
        Get
            Return _JobId
        End Get
        Set(ByVal value As String)
            _JobId = value
        End Set
    End Property

    ''' <summary>
    ''' Order number of the task within the job
    ''' </summary>
    Public Property Order() As Integer
        Get
            Return _Order
        End Get
        Set(ByVal Value As Integer)
            _Order = Value
        End Set
    End Property

    ''' <summary>
    ''' The name of the task
    ''' </summary>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Boolean determining if standard output should be stored
    ''' </summary>
    Public Property StoreSTDOut() As Boolean
        Get
            Return _StoreSTDOut
        End Get
        Set(ByVal Value As Boolean)
            _StoreSTDOut = Value
        End Set
    End Property

    ''' <summary>
    ''' Boolean determining if standard error should be stored
    ''' </summary>
    Public Property StoreSTDErr() As Boolean
        Get
            Return _StoreSTDErr
        End Get
        Set(ByVal Value As Boolean)
            _StoreSTDErr = Value
        End Set
    End Property

    ''' <summary>
    ''' Execution task object containing information about a task execution
    ''' </summary>
    Public Property ExecutionContext() As ExecutionContextClass
        Get
            Return _ExecutionContext
        End Get
        Set(ByVal Value As ExecutionContextClass)
            _ExecutionContext = Value
        End Set
    End Property

    ''' <summary>
    ''' The culture setting for the code page for this task
    ''' </summary>
    Public Property CodePage() As Integer
        Get
            Return _CodePage
        End Get
        Set(ByVal Value As Integer)
            _CodePage = Value
        End Set
    End Property

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Field initializers run before this body, so Stats already exists when its TaskId is set.
    ''' Each new task gets a fresh GUID, and its Stats start out linked to it.
    ''' </summary>
    Public Sub New()
        'New Guid
        Me.Id = System.Guid.NewGuid.ToString
        Me.Stats.TaskId = Me.Id
    End Sub

#End Region

#Region " Public methods "

    ''' <summary>
    ''' Creates a clone of the object
    ''' </summary>
    Public Function CloneType() As TaskClass

        ' MemberwiseClone copies every field by reference. The payloads replaced below become
        ' independent copies, but Stats, TimeOut, OnError, ExecutionContext, Conditions and the
        ' three notification collections stay shared between the original and the clone. A payload
        ' that is Nothing is simply left Nothing in the copy.
        Dim _obj As TaskClass = CType(Me.MemberwiseClone, TaskClass)

        'Property requires custom deep copy
        If Me.Execute IsNot Nothing Then _obj.Execute = Me.Execute.Clone
        ' RemoteExecute and RemoteKill are copied with their typed CloneType, while the other
        ' payloads go through Clone.
        If Me.RemoteExecute IsNot Nothing Then _obj.RemoteExecute = Me.RemoteExecute.CloneType
        ' Where Clone returns Object, as TaskCopyFileClass.Clone does, this assignment relies on
        ' an implicit narrowing conversion at run time. A Clone that returned some other type
        ' would fail here with an InvalidCastException.
        If Me.HTTP IsNot Nothing Then _obj.HTTP = Me.HTTP.Clone
        If Me.Kill IsNot Nothing Then _obj.Kill = Me.Kill.Clone
        If Me.RemoteKill IsNot Nothing Then _obj.RemoteKill = Me.RemoteKill.CloneType
        If Me.SendKeys IsNot Nothing Then _obj.SendKeys = Me.SendKeys.Clone
        If Me.SQL IsNot Nothing Then _obj.SQL = Me.SQL.Clone
        ' TaskCopyFileClass.Clone also rebuilds its item list, so the clone's copy rules can be
        ' edited without touching the source task.
        If Me.CopyFile IsNot Nothing Then _obj.CopyFile = Me.CopyFile.Clone
        If Me.Archive IsNot Nothing Then _obj.Archive = Me.Archive.Clone
        If Me.FTP IsNot Nothing Then _obj.FTP = Me.FTP.Clone
        If Me.PGP IsNot Nothing Then _obj.PGP = Me.PGP.Clone
        If Me.Wait IsNot Nothing Then _obj.Wait = Me.Wait.Clone
        If Me.FileDelete IsNot Nothing Then _obj.FileDelete = Me.FileDelete.Clone
        If Me.FileRename IsNot Nothing Then _obj.FileRename = Me.FileRename.Clone
        If Me.FileRead IsNot Nothing Then _obj.FileRead = Me.FileRead.Clone
        If Me.FileWrite IsNot Nothing Then _obj.FileWrite = Me.FileWrite.Clone
        If Me.FileTouch IsNot Nothing Then _obj.FileTouch = Me.FileTouch.Clone
        If Me.FolderCreate IsNot Nothing Then _obj.FolderCreate = Me.FolderCreate.Clone
        If Me.FolderDelete IsNot Nothing Then _obj.FolderDelete = Me.FolderDelete.Clone
        If Me.FolderRename IsNot Nothing Then _obj.FolderRename = Me.FolderRename.Clone
        If Me.ExportSettings IsNot Nothing Then _obj.ExportSettings = Me.ExportSettings.Clone
        If Me.Email IsNot Nothing Then _obj.Email = Me.Email.Clone
        If Me.SSH IsNot Nothing Then _obj.SSH = Me.SSH.Clone
        If Me.SystemHibernate IsNot Nothing Then _obj.SystemHibernate = Me.SystemHibernate.Clone
        If Me.SystemLock IsNot Nothing Then _obj.SystemLock = Me.SystemLock.Clone
        If Me.SystemLogoff IsNot Nothing Then _obj.SystemLogoff = Me.SystemLogoff.Clone
        If Me.SystemRestart IsNot Nothing Then _obj.SystemRestart = Me.SystemRestart.Clone
        If Me.SystemShutdown IsNot Nothing Then _obj.SystemShutdown = Me.SystemShutdown.Clone
        If Me.SystemStandby IsNot Nothing Then _obj.SystemStandby = Me.SystemStandby.Clone
        If Me.SystemUnLock IsNot Nothing Then _obj.SystemUnLock = Me.SystemUnLock.Clone
        If Me.SystemWakeUp IsNot Nothing Then _obj.SystemWakeUp = Me.SystemWakeUp.Clone
        If Me.SystemWakeUpOnLan IsNot Nothing Then _obj.SystemWakeUpOnLan = Me.SystemWakeUpOnLan.Clone
        If Me.SystemControlMonitor IsNot Nothing Then _obj.SystemControlMonitor = Me.SystemControlMonitor.Clone
        If Me.ServiceStart IsNot Nothing Then _obj.ServiceStart = Me.ServiceStart.Clone
        If Me.ServiceRestart IsNot Nothing Then _obj.ServiceRestart = Me.ServiceRestart.Clone
        If Me.ServiceStop IsNot Nothing Then _obj.ServiceStop = Me.ServiceStop.Clone
        If Me.SSIS IsNot Nothing Then _obj.SSIS = Me.SSIS.Clone
        If Me.DTS IsNot Nothing Then _obj.DTS = Me.DTS.Clone
        If Me.PrintDocument IsNot Nothing Then _obj.PrintDocument = Me.PrintDocument.Clone
        If Me.NetPing IsNot Nothing Then _obj.NetPing = Me.NetPing.Clone
        If Me.JobTaskControl IsNot Nothing Then _obj.JobTaskControl = Me.JobTaskControl.Clone
        If Me.DesktopMacro IsNot Nothing Then _obj.DesktopMacro = Me.DesktopMacro.Clone
        If Me.PlaySound IsNot Nothing Then _obj.PlaySound = Me.PlaySound.Clone
        If Me.Registry IsNot Nothing Then _obj.Registry = Me.Registry.Clone

        If Me.VariableSet IsNot Nothing Then _obj.VariableSet = Me.VariableSet.Clone
        If Me.VariableCalculate IsNot Nothing Then _obj.VariableCalculate = Me.VariableCalculate.Clone
        If Me.VariableRemove IsNot Nothing Then _obj.VariableRemove = Me.VariableRemove.Clone

        ' The returned task keeps the same Id, JobId and Order as its source, since nothing here
        ' assigns new ones; a distinct identity must be set by the caller.
        Return _obj

    End Function

    ''' <summary>
    ''' Clears the run history kept in Stats. If Stats is Nothing, the call does nothing.
    ''' </summary>
    Public Sub ResetStats()

        If Me.Stats IsNot Nothing Then
            ' Stats is replaced with a copy before it is cleared because CloneType leaves a clone
            ' sharing Stats with its source. Clearing the shared object would wipe the source's
            ' history as well.
            Me.Stats = Me.Stats.CloneType

            Me.Stats.StandardError = Nothing
            Me.Stats.StandardOutput = Nothing
            Me.Stats.DateLastExecution = Nothing
            Me.Stats.Result = "Not run yet"
            Me.Stats.ExitCode = 0
            Me.Stats.NoExecutes = 0
            Me.Stats.ExecutionTime = 0
            Me.Stats.Status = TaskStatsClass.TaskStatusT.Waiting
        End If

    End Sub

    'Create empty tasks (used to avoid crashing the GUI if a property is missing)
    Public Sub CreateEmptyTasks()

        ' Only payloads that are Nothing are replaced, so any configured payload, including the
        ' active one, keeps its settings. After this call no payload field is Nothing, and
        ' SetToNothing can prune back to the active one.
        If Me.Execute Is Nothing Then Me.Execute = New TaskExecuteClass
        If Me.RemoteExecute Is Nothing Then Me.RemoteExecute = New TaskRemoteExecuteClass
        If Me.HTTP Is Nothing Then Me.HTTP = New TaskHTTPClass
        If Me.Kill Is Nothing Then Me.Kill = New TaskKillClass
        If Me.RemoteKill Is Nothing Then Me.RemoteKill = New TaskRemoteKillClass
        If Me.SendKeys Is Nothing Then Me.SendKeys = New TaskSendKeysClass
        If Me.SQL Is Nothing Then Me.SQL = New TaskSQLClass
        If Me.CopyFile Is Nothing Then Me.CopyFile = New TaskCopyFileClass
        If Me.Archive Is Nothing Then Me.Archive = New TaskArchiveClass
        If Me.FTP Is Nothing Then Me.FTP = New TaskFTPClass
        If Me.PGP Is Nothing Then Me.PGP = New TaskPGPClass
        If Me.Wait Is Nothing Then Me.Wait = New TaskWaitClass
        If Me.FileDelete Is Nothing Then Me.FileDelete = New TaskFileDeleteClass
        If Me.FileRename Is Nothing Then Me.FileRename = New TaskFileRenameClass
        If Me.FileRead Is Nothing Then Me.FileRead = New TaskFileReadClass
        If Me.FileWrite Is Nothing Then Me.FileWrite = New TaskFileWriteClass
        If Me.FileTouch Is Nothing Then Me.FileTouch = New TaskFileTouchClass
        If Me.FolderCreate Is Nothing Then Me.FolderCreate = New TaskFolderCreateClass
        If Me.FolderDelete Is Nothing Then Me.FolderDelete = New TaskFolderDeleteClass
        If Me.FolderRename Is Nothing Then Me.FolderRename = New TaskFolderRenameClass
        If Me.ExportSettings Is Nothing Then Me.ExportSettings = New TaskExportSettingsClass
        If Me.Email Is Nothing Then Me.Email = New TaskEmailClass
        If Me.SSH Is Nothing Then Me.SSH = New TaskSSHClass
        If Me.SystemLock Is Nothing Then Me.SystemLock = New TaskSystemLockClass
        If Me.SystemUnLock Is Nothing Then Me.SystemUnLock = New TaskSystemUnLockClass
        If Me.SystemShutdown Is Nothing Then Me.SystemShutdown = New TaskSystemShutdownClass
        If Me.SystemRestart Is Nothing Then Me.SystemRestart = New TaskSystemRestartClass
        If Me.SystemHibernate Is Nothing Then Me.SystemHibernate = New TaskSystemHibernateClass
        If Me.SystemStandby Is Nothing Then Me.SystemStandby = New TaskSystemStandByClass
        If Me.SystemWakeUp Is Nothing Then Me.SystemWakeUp = New TaskSystemWakeUpClass
        If Me.SystemWakeUpOnLan Is Nothing Then Me.SystemWakeUpOnLan = New TaskSystemWakeUpOnLanClass
        If Me.SystemLogoff Is Nothing Then Me.SystemLogoff = New TaskSystemLogoffClass
        If Me.SystemControlMonitor Is Nothing Then Me.SystemControlMonitor = New TaskSystemControlMonitorClass
        If Me.ServiceStart Is Nothing Then Me.ServiceStart = New TaskServiceStartClass
        If Me.ServiceRestart Is Nothing Then Me.ServiceRestart = New TaskServiceRestartClass
        If Me.ServiceStop Is Nothing Then Me.ServiceStop = New TaskServiceStopClass
        If Me.SSIS Is Nothing Then Me.SSIS = New TaskSSISClass
        If Me.DTS Is Nothing Then Me.DTS = New TaskDTSClass
        If Me.NetPing Is Nothing Then Me.NetPing = New TaskPingClass
        If Me.PrintDocument Is Nothing Then Me.PrintDocument = New TaskPrintDocumentClass
        If Me.JobTaskControl Is Nothing Then Me.JobTaskControl = New TaskJobTaskControlClass
        If Me.DesktopMacro Is Nothing Then Me.DesktopMacro = New TaskDesktopMacroClass
        If Me.PlaySound Is Nothing Then Me.PlaySound = New TaskPlaySoundClass
        If Me.Registry Is Nothing Then Me.Registry = New TaskRegistryClass

        If Me.VariableSet Is Nothing Then Me.VariableSet = New TaskVariableSetClass
        If Me.VariableCalculate Is Nothing Then Me.VariableCalculate = New TaskVariableCalculateClass
        If Me.VariableRemove Is Nothing Then Me.VariableRemove = New TaskVariableRemoveClass

    End Sub

    ''' <summary>
    ''' Create a new task-type object
    ''' </summary>
    Public Sub CreateTaskTypeObject()

        ' Dispatches on TaskType, so TaskType must be set first. The matching payload is replaced
        ' with a fresh default, discarding any settings it had, and no other payload is touched.
        ' Field names do not always follow the enum names: StartService fills ServiceStart and
        ' Ping fills NetPing. A new kind therefore needs both an enum member and its own Case
        ' here.
        Select Case Me.TaskType

            Case TaskT.Execute
                Me.Execute = New TaskExecuteClass

            Case TaskT.RemoteExecute
                Me.RemoteExecute = New TaskRemoteExecuteClass

            Case TaskT.HTTP
                Me.HTTP = New TaskHTTPClass

            Case TaskT.Kill
                Me.Kill = New TaskKillClass

            Case TaskT.RemoteKill
                Me.RemoteKill = New TaskRemoteKillClass

            Case TaskT.SendKeys
                Me.SendKeys = New TaskSendKeysClass

            Case TaskT.SQL
                Me.SQL = New TaskSQLClass

            Case TaskT.CopyFile
                Me.CopyFile = New TaskCopyFileClass

            Case TaskT.Archive
                Me.Archive = New TaskArchiveClass

            Case TaskT.FTP
                Me.FTP = New TaskFTPClass

            Case TaskT.PGP
                Me.PGP = New TaskPGPClass

            Case TaskT.Wait
                Me.Wait = New TaskWaitClass

            Case TaskT.FileDelete
                Me.FileDelete = New TaskFileDeleteClass

            Case TaskT.FileRename
                Me.FileRename = New TaskFileRenameClass

            Case TaskT.FileTouch
                Me.FileTouch = New TaskFileTouchClass

            Case TaskT.FolderCreate
                Me.FolderCreate = New TaskFolderCreateClass

            Case TaskT.FolderRename
                Me.FolderRename = New TaskFolderRenameClass

            Case TaskT.FolderDelete
                Me.FolderDelete = New TaskFolderDeleteClass

            Case TaskT.ExportSettings
                Me.ExportSettings = New TaskExportSettingsClass

            Case TaskT.FileRead
                Me.FileRead = New TaskFileReadClass

            Case TaskT.FileWrite
                Me.FileWrite = New TaskFileWriteClass

            Case TaskT.Email
                Me.Email = New TaskEmailClass

            Case TaskT.SSH
                Me.SSH = New TaskSSHClass

            Case TaskT.SystemHibernate
                Me.SystemHibernate = New TaskSystemHibernateClass

            Case TaskT.SystemLock
                Me.SystemLock = New TaskSystemLockClass

            Case TaskT.SystemLogoff
                Me.SystemLogoff = New TaskSystemLogoffClass

            Case TaskT.SystemRestart
                Me.SystemRestart = New TaskSystemRestartClass

            Case TaskT.SystemShutdown
                Me.SystemShutdown = New TaskSystemShutdownClass

            Case TaskT.SystemStandby
                Me.SystemStandby = New TaskSystemStandByClass

            Case TaskT.SystemUnLock
                Me.SystemUnLock = New TaskSystemUnLockClass

            Case TaskT.SystemWakeUp
                Me.SystemWakeUp = New TaskSystemWakeUpClass

            Case TaskT.SystemWakeUpOnLan
                Me.SystemWakeUpOnLan = New TaskSystemWakeUpOnLanClass

            Case TaskT.StartService
                Me.ServiceStart = New TaskServiceStartClass

            Case TaskT.RestartService
                Me.ServiceRestart = New TaskServiceRestartClass

            Case TaskT.StopService
                Me.ServiceStop = New TaskServiceStopClass

            Case TaskT.SystemControlMonitor
                Me.SystemControlMonitor = New TaskSystemControlMonitorClass

            Case TaskT.SSIS
                Me.SSIS = New TaskSSISClass

            Case TaskT.DTS
                Me.DTS = New TaskDTSClass

            Case TaskT.PrintDocument
                Me.PrintDocument = New TaskPrintDocumentClass

            Case TaskT.Ping
                Me.NetPing = New TaskPingClass

            Case TaskT.JobTaskControl
                Me.JobTaskControl = New TaskJobTaskControlClass

            Case TaskT.DesktopMacro
                Me.DesktopMacro = New TaskDesktopMacroClass

            Case TaskT.PlaySound
                Me.PlaySound = New TaskPlaySoundClass

            Case TaskT.Registry
                Me.Registry = New TaskRegistryClass

            Case TaskT.VariableSet
                Me.VariableSet = New TaskVariableSetClass

            Case TaskT.VariableCalculate
                Me.VariableCalculate = New TaskVariableCalculateClass

            Case TaskT.VariableRemove
                Me.VariableRemove = New TaskVariableRemoveClass


        End Select

    End Sub

    '''<summary>
    '''Set all task-properties to nothing expect property of sought TaskType
    '''</summary>
    Public Sub SetToNothing()

        ' Each line keeps its field only when TaskType names that kind, so at most one payload
        ' survives. For example, with TaskType = Ping every line clears its field except the
        ' NetPing line, and NetPing stays as it was, which is Nothing if CreateTaskTypeObject was
        ' never called. A payload field missing from this list would keep data from an earlier
        ' type.
        If Me.TaskType <> TaskT.Kill Then Me.Kill = Nothing
        If Me.TaskType <> TaskT.SendKeys Then Me.SendKeys = Nothing
        If Me.TaskType <> TaskT.SQL Then Me.SQL = Nothing
        If Me.TaskType <> TaskT.HTTP Then Me.HTTP = Nothing
        If Me.TaskType <> TaskT.CopyFile Then Me.CopyFile = Nothing
        If Me.TaskType <> TaskT.Archive Then Me.Archive = Nothing
        If Me.TaskType <> TaskT.FTP Then Me.FTP = Nothing
        If Me.TaskType <> TaskT.PGP Then Me.PGP = Nothing
        If Me.TaskType <> TaskT.Wait Then Me.Wait = Nothing
        If Me.TaskType <> TaskT.FileDelete Then Me.FileDelete = Nothing
        If Me.TaskType <> TaskT.FileRead Then Me.FileRead = Nothing
        If Me.TaskType <> TaskT.FileRename Then Me.FileRename = Nothing
        If Me.TaskType <> TaskT.FileWrite Then Me.FileWrite = Nothing
        If Me.TaskType <> TaskT.FileTouch Then Me.FileTouch = Nothing
        If Me.TaskType <> TaskT.FolderCreate Then Me.FolderCreate = Nothing
        If Me.TaskType <> TaskT.FolderDelete Then Me.FolderDelete = Nothing
        If Me.TaskType <> TaskT.FolderRename Then Me.FolderRename = Nothing
        If Me.TaskType <> TaskT.Execute Then Me.Execute = Nothing
        If Me.TaskType <> TaskT.ExportSettings Then Me.ExportSettings = Nothing
        If Me.TaskType <> TaskT.Email Then Me.Email = Nothing
        If Me.TaskType <> TaskT.SSH Then Me.SSH = Nothing
        If Me.TaskType <> TaskT.SystemHibernate Then Me.SystemHibernate = Nothing
        If Me.TaskType <> TaskT.SystemControlMonitor Then Me.SystemControlMonitor = Nothing
        If Me.TaskType <> TaskT.SystemLock Then Me.SystemLock = Nothing
        If Me.TaskType <> TaskT.SystemShutdown Then Me.SystemShutdown = Nothing
        If Me.TaskType <> TaskT.SystemLogoff Then Me.SystemLogoff = Nothing
        If Me.TaskType <> TaskT.SystemRestart Then Me.SystemRestart = Nothing
        If Me.TaskType <> TaskT.SystemStandby Then Me.SystemStandby = Nothing
        If Me.TaskType <> TaskT.SystemUnLock Then Me.SystemUnLock = Nothing
        If Me.TaskType <> TaskT.SystemWakeUp Then Me.SystemWakeUp = Nothing
        If Me.TaskType <> TaskT.SystemWakeUpOnLan Then Me.SystemWakeUpOnLan = Nothing
        If Me.TaskType <> TaskT.StartService Then Me.ServiceStart = Nothing
        If Me.TaskType <> TaskT.RestartService Then Me.ServiceRestart = Nothing
        If Me.TaskType <> TaskT.StopService Then Me.ServiceStop = Nothing
        If Me.TaskType <> TaskT.SSIS Then Me.SSIS = Nothing
        If Me.TaskType <> TaskT.DTS Then Me.DTS = Nothing
        If Me.TaskType <> TaskT.RemoteExecute Then Me.RemoteExecute = Nothing
        If Me.TaskType <> TaskT.RemoteKill Then Me.RemoteKill = Nothing
        If Me.TaskType <> TaskT.PrintDocument Then Me.PrintDocument = Nothing
        If Me.TaskType <> TaskT.Ping Then Me.NetPing = Nothing
        If Me.TaskType <> TaskT.JobTaskControl Then Me.JobTaskControl = Nothing
        If Me.TaskType <> TaskT.DesktopMacro Then Me.DesktopMacro = Nothing
        If Me.TaskType <> TaskT.PlaySound Then Me.PlaySound = Nothing
        If Me.TaskType <> TaskT.Registry Then Me.Registry = Nothing

        If Me.TaskType <> TaskT.VariableSet Then Me.VariableSet = Nothing
        If Me.TaskType <> TaskT.VariableCalculate Then Me.VariableCalculate = Nothing
        If Me.TaskType <> TaskT.VariableRemove Then Me.VariableRemove = Nothing

    End Sub

    ''' <summary>
    ''' A new list with the same strings, so adding to or removing from the copy leaves the
    ''' original alone.
    ''' </summary>
    Public Shared Function CloneList(ByVal stringList As List(Of String)) As List(Of String)
        ' The List constructor copies the references, and strings are immutable, so the copy
        ' behaves as independent. Passing Nothing makes the constructor throw
        ' ArgumentNullException.
        Return New List(Of String)(stringList)
    End Function

    ''' <summary>
    ''' Each of these typed wrappers hands its list to CloneItems. Every element is copied through
    ''' its own Clone, so the result runs only as deep as that Clone does.
    ''' </summary>
    Public Shared Function CloneStringKeyValuePairList(ByVal pairList As List(Of StringKeyValuePair)) As List(Of StringKeyValuePair)
        Return CloneItems(pairList)
    End Function

    Public Shared Function CloneFieldValueList(ByVal fieldList As List(Of FieldValueClass)) As List(Of FieldValueClass)
        Return CloneItems(fieldList)
    End Function

    Public Shared Function CloneBooleanKeyValuePairList(ByVal pairList As List(Of BooleanKeyValuePair)) As List(Of BooleanKeyValuePair)
        Return CloneItems(pairList)
    End Function

    ''' <summary>
    ''' A new list of copies of each item, in order, made by the item's own Clone.
    ''' </summary>
    Private Shared Function CloneItems(Of T As ICloneable)(ByVal items As List(Of T)) As List(Of T)
        ' A Nothing list fails at the For Each with a NullReferenceException, as does a Nothing
        ' element when Clone is called on it. An empty list yields a new empty list.
        Dim lst As New List(Of T)
        For Each item As T In items
            ' The ICloneable constraint lets Clone be called on T. Clone returns Object, so CType
            ' casts it back and throws InvalidCastException if an item's Clone returns some other
            ' type.
            lst.Add(CType(item.Clone(), T))
        Next
        Return lst
    End Function


#End Region

    Enum TaskResultT
        Success
    End Enum

    ''' <summary>
    ''' Members are numbered by position starting at 0, so a task whose TaskType was never set is
    ''' Execute. Inserting a member anywhere but the end shifts the numbers of all later members,
    ''' and a task stored by number would then map to a different kind. CreateTaskTypeObject and
    ''' SetToNothing each handle every member and must be kept in step with this list.
    ''' </summary>
    Enum TaskT
        Execute
        RemoteExecute
        HTTP
        Kill
        RemoteKill
        SendKeys
        SQL
        SSIS
        DTS
        CopyFile
        Archive
        FTP
        PGP
        Wait
        FileDelete
        FileRename
        FileRead
        FileWrite
        FileTouch
        FolderCreate
        FolderDelete
        FolderRename
        ExportSettings
        JobTaskControl
        Email
        SSH
        SystemShutdown
        SystemRestart
        SystemLogoff
        SystemHibernate
        SystemStandby
        SystemWakeUp
        SystemWakeUpOnLan
        SystemUnlock
        SystemLock
        SystemControlMonitor
        StartService
        StopService
        VariableSet
        VariableRemove
        VariableCalculate
        RestartService
        PrintDocument
        Ping
        DesktopMacro
        PlaySound
        Registry
    End Enum

#Region " Inner objects "

    ''' <summary>
    ''' XmlArrayItem tells XmlSerializer to treat the entries of this collection as strings when
    ''' writing and reading XML.
    ''' </summary>
    <XmlArrayItem(GetType(String))> _
    Public StartNotifications As New Notifications
    <XmlArrayItem(GetType(String))> _
    Public CompleteNotifications As New Notifications
    <XmlArrayItem(GetType(String))> _
    Public ErrorNotifications As New Notifications
    ''' <summary>
    ''' Each new task gets its own instances of these collections and helper objects. CloneType then
    ''' shares them with the clone rather than copying them.
    ''' </summary>
    Public Conditions As New List(Of String)
    Public TimeOut As New TimeOutClass
    ''' <summary>
    ''' ResetStats replaces and clears this object, and the constructor links it to the task's Id.
    ''' </summary>
    Public Stats As New TaskStatsClass
    Public OnError As New OnTaskErrorClass
    ''' <summary>
    ''' Selects which payload below is the active one. CreateTaskTypeObject and SetToNothing both
    ''' read it.
    ''' </summary>
    Public TaskType As TaskT
    ''' <summary>
    ''' The payload fields have no initializers, so on a new task they are all Nothing until
    ''' CreateTaskTypeObject or CreateEmptyTasks fills them.
    ''' </summary>
    Public Execute As TaskExecuteClass
    Public RemoteExecute As TaskRemoteExecuteClass
    Public HTTP As TaskHTTPClass
    Public Kill As TaskKillClass
    Public RemoteKill As TaskRemoteKillClass
    Public SendKeys As TaskSendKeysClass
    Public SQL As TaskSQLClass
    Public SSIS As TaskSSISClass
    Public DTS As TaskDTSClass
    Public CopyFile As TaskCopyFileClass
    Public Archive As TaskArchiveClass
    Public FTP As TaskFTPClass
    Public PGP As TaskPGPClass
    Public Wait As TaskWaitClass
    Public FileDelete As TaskFileDeleteClass
    Public FileRename As TaskFileRenameClass
    Public FileRead As TaskFileReadClass
    Public FileWrite As TaskFileWriteClass
    Public FileTouch As TaskFileTouchClass
    Public FolderDelete As TaskFolderDeleteClass
    Public FolderCreate As TaskFolderCreateClass
    Public FolderRename As TaskFolderRenameClass
    Public JobTaskControl As TaskJobTaskControlClass
    Public ExportSettings As TaskExportSettingsClass
    Public Email As TaskEmailClass
    Public SSH As TaskSSHClass
    Public SystemLogoff As TaskSystemLogoffClass
    Public SystemShutdown As TaskSystemShutdownClass
    Public SystemRestart As TaskSystemRestartClass
    Public SystemLock As TaskSystemLockClass
    Public SystemUnLock As TaskSystemUnLockClass
    Public SystemHibernate As TaskSystemHibernateClass
    Public SystemStandby As TaskSystemStandByClass
    Public SystemWakeUp As TaskSystemWakeUpClass
    Public SystemWakeUpOnLan As TaskSystemWakeUpOnLanClass
    Public SystemControlMonitor As TaskSystemControlMonitorClass
    Public ServiceStart As TaskServiceStartClass
    Public ServiceRestart As TaskServiceRestartClass
    Public ServiceStop As TaskServiceStopClass
    Public VariableSet As TaskVariableSetClass
    Public VariableRemove As TaskVariableRemoveClass
    Public VariableCalculate As TaskVariableCalculateClass
    Public PrintDocument As TaskPrintDocumentClass
    Public NetPing As TaskPingClass
    Public DesktopMacro As TaskDesktopMacroClass
    Public PlaySound As TaskPlaySoundClass
    Public Registry As TaskRegistryClass

#End Region

#Region " IComparable "

    ''' <summary>
    ''' Sorts tasks in ascending Order. For tasks with Order 1 and 3, 1.CompareTo(3) is negative, so
    ''' the first one comes first. Equal orders return 0, and because List.Sort is not stable, such
    ''' tasks can end up in either order.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        ' An argument that is not a TaskClass makes CType throw InvalidCastException. Nothing
        ' passes the cast but then fails on o.Order with a NullReferenceException.
        Dim o As TaskClass = CType(obj, TaskClass)
        Return Me.Order.CompareTo(o.Order)
    End Function

#End Region

End Class

#End Region

#Region " Task - FileCopy Item "

''' <summary>
''' Payload for copy-file tasks: an ordered list of item rules, each with its own source,
''' destination and mask.
''' </summary>
<Serializable()> _
Public Class TaskCopyFileClass
    Implements System.ICloneable

    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so Clone's loop also works on a brand-new
    ''' payload.
    ''' </summary>
    Public FileCopyItems As New List(Of TaskCopyFileItemClass)

#Region " ICloneable "

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Dim _newSCCL As New TaskCopyFileClass

        ' MemberwiseClone alone would leave the copy pointing at the same FileCopyItems list, so
        ' the list is rebuilt below from cloned items.
        _newSCCL = CType(Me.MemberwiseClone, TaskCopyFileClass)

        'share references for first level assignment
        Dim _newCFIC As New List(Of TaskCopyFileItemClass)

        'clone each and every object
        For Each _CFIC As TaskCopyFileItemClass In Me.FileCopyItems
            ' Each item's Clone copies its integers, strings and flags, so edits to a cloned item
            ' leave the source's item alone. CopyFileId is copied too, so the matching items in
            ' source and clone carry the same id.
            _newCFIC.Add(CType(_CFIC.Clone, TaskCopyFileItemClass))
        Next

        'reassignment to desired list
        _newSCCL.FileCopyItems = _newCFIC

        ' The clone's list keeps the source's item order. A Nothing FileCopyItems would already
        ' have failed in the loop above with a NullReferenceException.
        Return _newSCCL


    End Function

#End Region

End Class

#End Region

#Region " Task - File Copy Item "

''' <summary>
''' One copy rule inside a copy-file payload. Every field is a string, integer or boolean, which is
''' why a memberwise copy is enough for Clone.
''' </summary>
<Serializable()> _
Public Class TaskCopyFileItemClass
    Implements System.ICloneable

#Region " Properties "

    ''' <summary>
    ''' Each new instance draws a fresh GUID string here. Clone copies this field, so a cloned item
    ''' keeps its source's CopyFileId until a caller sets a new one.
    ''' </summary>
    Dim _CopyFileId As String = System.Guid.NewGuid.ToString
    Dim _NetworkCrendential As String = ""
    ''' <summary>
    ''' Defaults to 0, unlike TaskClass.Order, which starts at 1.
    ''' </summary>
    Dim _Order As Integer
    ''' <summary>
    ''' The two directories have no default and stay Nothing until set.
    ''' </summary>
    Dim _SourceDirectory As String
    Dim _DestinationDirectory As String
    ''' <summary>
    ''' The mask defaults to "*.*". IncludeSubfolders and OverwriteIfExisting start True, while
    ''' OverwriteIfNewer, DeleteSourceFileAfterCopy and LogToOutput start False.
    ''' </summary>
    Dim _FileMask As String = "*.*"
    Dim _IncludeSubfolders As Boolean = True
    Dim _OverwriteIfExisting As Boolean = True
    Dim _OverwriteIfNewer As Boolean
    Dim _DeleteSourceFileAfterCopy As Boolean
    Dim _LogToOutput As Boolean = False


    Public Property CopyFileId() As String
        Get
            Return _CopyFileId
        End Get
        Set(ByVal value As String)
            _CopyFileId = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string rather than Nothing.
    ''' </summary>
    Public Property NetworkCredential() As String
        Get
            Return _NetworkCrendential
        End Get
        Set(ByVal value As String)
            _NetworkCrendential = value
        End Set
    End Property

    Public Property Order() As Integer
        Get
            Return _Order
        End Get
        Set(ByVal Value As Integer)
            _Order = Value
        End Set
    End Property

    Public Property SourceDirectory() As String
        Get
            Return _SourceDirectory
        End Get
        Set(ByVal Value As String)
            _SourceDirectory = Value
        End Set
    End Property

    Public Property DestinationDirectory() As String
        Get
            Return _DestinationDirectory
        End Get
        Set(ByVal Value As String)
            _DestinationDirectory = Value
        End Set
    End Property

    Public Property FileMask() As String
        Get
            Return _FileMask
        End Get
        Set(ByVal Value As String)
            _FileMask = Value
        End Set
    End Property

    Public Property IncludeSubfolders() As Boolean
        Get
            Return _IncludeSubfolders
        End Get
        Set(ByVal Value As Boolean)
            _IncludeSubfolders = Value
        End Set
    End Property

    Public Property OverwriteIfExisting() As Boolean
        Get
            Return _OverwriteIfExisting
        End Get
        Set(ByVal Value As Boolean)
            _OverwriteIfExisting = Value
        End Set
    End Property

    Public Property OverwriteIfNewer() As Boolean
        Get
            Return _OverwriteIfNewer
        End Get
        Set(ByVal Value As Boolean)
            _OverwriteIfNewer = Value
        End Set
    End Property

    Public Property DeleteSourceFileAfterCopy() As Boolean
        Get
            Return _DeleteSourceFileAfterCopy
        End Get
        Set(ByVal Value As Boolean)
            _DeleteSourceFileAfterCopy = Value
        End Set
    End Property

    Public Property LogToOutput() As Boolean
        Get
            Return _LogToOutput
        End Get
        Set(ByVal Value As Boolean)
            _LogToOutput = Value
        End Set
    End Property

#End Region

#Region " ICloneable "

    ''' <summary>
    ''' Strings are immutable, so after this memberwise copy, setting a property on either item
    ''' cannot change the other.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return CType(Me.MemberwiseClone, TaskCopyFileItemClass)
    End Function

#End Region

End Class

#End Region

#Region " Task - Delete "

''' <summary>
''' Holds only a job id and a task id, with no defaults and no Clone; both stay Nothing until set.
''' </summary>
<Serializable()> _
Public Class TaskDeleteClass

#Region " Properties "

    Dim _JobId As String
    Dim _TaskId As String

    Public Property JobId() As String
        Get
            Return _JobId
        End Get
        Set(ByVal value As String)
            _JobId = value
        End Set
    End Property

    Public Property TaskId() As String
        Get
            Return _TaskId
        End Get
        Set(ByVal value As String)
            _TaskId = value
        End Set
    End Property

#End Region

End Class

#End Region
#End Region
