Imports System.ServiceModel
Imports System.ServiceModel.Web

''' <summary>
''' Defines the HTTP surface of a service that manages jobs, their tasks and triggers, and
''' supporting objects such as credentials, connections, users, variables and key rings. Every
''' operation is bound to a fixed URI path with query-string parameters, and all but Logon use HTTP
''' GET. Most object groups repeat the same shape: Get and Contains by id, List with no filter, and
''' Remove by id, returning the object, an array or a Boolean. Jobs and tasks add Run, Stop and
''' activation switches, and logs are read by date range. The contract namespace and the Wrapped
''' body style set the names of the XML or JSON elements that clients read results from.
''' </summary>
<ServiceContract(Namespace:="AlraLor/NWebService")> _
Public Interface IWebService
    ''' <summary>
    ''' With BodyStyle Wrapped the string is not sent bare: it is placed inside a wrapper element
    ''' named after the operation. This holds for every operation in the contract.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="docs", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
Function Docs() As String

    ''' <summary>
    ''' Logon is the only POST route. Only username is bound from the query string. Because password
    ''' is not in the UriTemplate, WCF reads it from the wrapped request body. The VB default of an
    ''' empty string reaches only direct VB callers and does not apply to HTTP requests.
    ''' </summary>
    <OperationContract(), WebInvoke(Method:="POST", UriTemplate:="logon?username={username}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
   Function Logon(ByVal username As String, Optional ByVal password As String = "") As LogonResult

    ''' <summary>
    ''' The token goes in the URL. The route returns only a Boolean, with no status object.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="logoff?token={token}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
Function Logoff(ByVal token As String) As Boolean

#Region "Job"
    ''' <summary>
    ''' Ids are declared as String throughout, so the query converter passes the value through
    ''' unchanged and any id format check happens in the implementation.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Job/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Job_Get(ByVal id As String) As JobClass

    ''' <summary>
    ''' This is the only lookup by name rather than by id in the contract.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Job/GetByName?name={name}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Job_GetByName(ByVal name As String) As JobClass

    <OperationContract(), WebGet(UriTemplate:="Job/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Job_Contains(ByVal id As String) As Boolean

    ''' <summary>
    ''' There are no filter or paging parameters, so the whole job set is returned as one array.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Job/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Job_List() As JobClass()

    ''' <summary>
    ''' This route changes state yet is bound to GET, so a plain GET request on Job/Remove performs
    ''' the removal. The same holds for the other Remove, Run, Stop and activation routes.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Job/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Job_Remove(ByVal id As String) As Boolean

    ''' <summary>
    ''' All seven parameters are bound by name from the query string, so their order in the URL does
    ''' not matter. The Boolean flags are parsed from their text form, such as "true". The VB
    ''' Optional defaults are filled in by the compiler only for VB call sites. When the dispatcher
    ''' invokes the method, it supplies each value from the request. So HTTP callers should pass
    ''' synchronous explicitly instead of relying on the True shown here. runFromTaskId and
    ''' runToTaskId appear to pair with their runFromTask and runToTask flags.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Job/Run?id={id}&checkConditions={checkConditions}&synchronous={synchronous}&runFromTask={runFromTask}&runFromTaskId={runFromTaskId}&runToTask={runToTask}&runToTaskId={runToTaskId}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Job_Run(
          ByVal id As String,
          Optional ByVal checkConditions As Boolean = False,
          Optional ByVal synchronous As Boolean = True,
          Optional ByVal runFromTask As Boolean = False,
          Optional ByVal runFromTaskId As String = "",
          Optional ByVal runToTask As Boolean = False,
          Optional ByVal runToTaskId As String = ""
    ) As JobRunResultClass

    ''' <summary>
    ''' Stopping is addressed by job id alone, unlike Task_Stop, which needs both a job id and a
    ''' task id.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Job/Stop?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Job_Stop(ByVal id As String) As Boolean

    ''' <summary>
    ''' Activation and deactivation are separate routes. Each returns only a Boolean, and neither
    ''' takes the desired state as a parameter.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Job/Activate?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Job_Activate(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Job/DeActivate?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Job_DeActivate(ByVal id As String) As Boolean
#End Region

#Region "Task"

    ''' <summary>
    ''' The template names taskId first, but binding is by name, so "jobId=...&amp;taskId=..." in
    ''' either order reaches the same parameters.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Task/Get?taskId={taskId}&jobId={jobId}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_Get(ByVal taskId As String, ByVal jobId As String) As TaskClass

    ''' <summary>
    ''' Unlike every other Task route, Contains takes a single id and no jobId.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Task/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_Contains(ByVal id As String) As Boolean

    ''' <summary>
    ''' Task listing is scoped to one job, whereas Job_List takes no scope.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Task/List?jobId={jobId}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_List(ByVal jobId As String) As TaskClass()

    <OperationContract(), WebGet(UriTemplate:="Task/Remove?jobId={jobId}&taskId={taskId}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_Remove(ByVal jobId As String, ByVal taskId As String) As Boolean

    ''' <summary>
    ''' This route follows the same query binding as Job_Run but has no from-task or to-task range.
    ''' Its two flags get their values from the request, not from these VB defaults.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Task/Run?jobId={jobId}&taskId={taskId}&checkConditions={checkConditions}&synchronous={synchronous}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_Run(
          ByVal jobId As String,
          ByVal taskId As String,
          Optional ByVal checkConditions As Boolean = False,
          Optional ByVal synchronous As Boolean = True
    ) As TaskRunResultClass

    ''' <summary>
    ''' Each of the Stop, Activate and DeActivate task routes needs the owning job id as well as the
    ''' task id.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Task/Stop?jobId={jobId}&taskId={taskId}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_Stop(ByVal jobId As String, ByVal taskId As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Task/Activate?jobId={jobId}&taskId={taskId}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_Activate(ByVal jobId As String, ByVal taskId As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Task/DeActivate?jobId={jobId}&taskId={taskId}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Task_DeActivate(ByVal jobId As String, ByVal taskId As String) As Boolean

    ''' <summary>
    ''' outputType is a free string. "Standard" is only the VB-side default, and the shown code
    ''' gives no other values.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Task/Output?jobId={jobId}&taskId={taskId}&outputType={outputType}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Task_Output(ByVal jobId As String, ByVal taskId As String, Optional ByVal outputType As String = "Standard") As String

    ''' <summary>
    ''' taskPId is the only Long parameter in the contract. The query converter parses it as a
    ''' 64-bit integer, so a non-numeric value cannot bind. Historic output is addressed by
    ''' executionId instead of jobId.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Task/OutputHistoric?executionId={executionId}&taskId={taskId}&taskPId={taskPId}&outputType={outputType}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Task_Output_Historic(ByVal executionId As String, ByVal taskId As String, ByVal taskPId As Long, Optional ByVal outputType As String = "Standard") As String

#End Region

#Region "Trigger"
    ''' <summary>
    ''' Triggers are always addressed by a job id plus a trigger id, including in Contains. This
    ''' differs from Task_Contains.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Trigger/Get?jobId={jobId}&triggerId={triggerId}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Trigger_Get(ByVal jobId As String, ByVal triggerId As String) As TriggerClass

    <OperationContract(), WebGet(UriTemplate:="Trigger/Contains?jobId={jobId}&triggerId={triggerId}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Trigger_Contains(ByVal jobId As String, ByVal triggerId As String) As Boolean

    ''' <summary>
    ''' Like Task_List, trigger listing is scoped to one job.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Trigger/List?jobId={jobId}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Trigger_List(ByVal jobId As String) As TriggerClass()

    ''' <summary>
    ''' Removal needs both ids, so the same trigger id under a different job is a different target.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Trigger/Remove?jobId={jobId}&triggerId={triggerId}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Trigger_Remove(ByVal jobId As String, ByVal triggerId As String) As Boolean
    <OperationContract(), WebGet(UriTemplate:="Trigger/Activate?jobId={jobId}&triggerId={triggerId}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Trigger_Activate(ByVal jobId As String, ByVal triggerId As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Trigger/DeActivate?jobId={jobId}&triggerId={triggerId}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Trigger_DeActivate(ByVal jobId As String, ByVal triggerId As String) As Boolean
#End Region

#Region "Log"
    ''' <summary>
    ''' The start and end dates arrive as raw strings, not DateTime. The query converter does no
    ''' date parsing here, so the accepted format is decided wherever these strings are interpreted.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Log/General/List?startDate={startDate}&endDate={endDate}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Log_General_List(ByVal startDate As String, ByVal endDate As String) As LogGeneralHistoryClass()

    ''' <summary>
    ''' This route takes the same raw-string date range as the general log, narrowed to one job.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Log/Job/List?jobId={jobId}&startDate={startDate}&endDate={endDate}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Log_Job_List(ByVal jobId As String, ByVal startDate As String, ByVal endDate As String) As LogJobHistoryClass()

    ''' <summary>
    ''' The task log is keyed by taskId alone, with no jobId.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Log/Task/List?taskId={taskId}&startDate={startDate}&endDate={endDate}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Log_Task_List(ByVal taskId As String, ByVal startDate As String, ByVal endDate As String) As LogTaskHistoryClass()

    ''' <summary>
    ''' userId and objectId sit in the template like the other parameters. If they are left out of
    ''' the URL, the parameters take the dispatcher's value, not these VB empty-string defaults.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Log/Audit/List?eventType={eventType}&objectType={objectType}&startDate={startDate}&endDate={endDate}&userId={userId}&objectId={objectId}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function Log_Audit_List(ByVal eventType As String, ByVal objectType As String, ByVal startDate As String, ByVal endDate As String, Optional ByVal userId As String = "", Optional ByVal objectId As String = "") As LogAuditHistoryClass()
#End Region

#Region "License"

    ''' <summary>
    ''' The activation code travels in the query string, and the outcome is returned as a plain
    ''' string rather than a Boolean.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="License/Activate?activationcode={activationcode}", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function License_Activate(ByVal activationcode As String) As String

    ''' <summary>
    ''' This route takes no parameters, so deactivation applies to whatever license is current.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="License/Deactivate", BodyStyle:=WebMessageBodyStyle.Wrapped)>
    Function License_Deactivate() As String
#End Region

#Region "Notification"

    ''' <summary>
    ''' Notifications are addressed by their own id, with no job or task id, even though the return
    ''' type is TaskNotificationClass.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Notification/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Notification_Get(ByVal id As String) As TaskNotificationClass

    <OperationContract(), WebGet(UriTemplate:="Notification/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Notification_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Notification/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Notification_List() As TaskNotificationClass()

    <OperationContract(), WebGet(UriTemplate:="Notification/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Notification_Remove(ByVal id As String) As Boolean

#End Region

#Region "ExitCodeCollection"
    ''' <summary>
    ''' This group exposes Get, Contains and List only. There is no Remove route for exit code
    ''' collections.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="ExitCodeCollection/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
Function ExitCodeCollection_Get(ByVal id As String) As ExitCodeCollectionClass

    <OperationContract(), WebGet(UriTemplate:="ExitCodeCollection/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function ExitCodeCollection_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="ExitCodeCollection/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function ExitCodeCollection_List() As ExitCodeCollectionClass()

#End Region

#Region "NetworkCredential"
     ''' <summary>
     ''' The path segment is "Credential", not the region name NetworkCredential. HTTP clients must
     ''' use the UriTemplate path.
     ''' </summary>
     <OperationContract(), WebGet(UriTemplate:="Credential/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
Function Credential_Get(ByVal id As String) As NetworkCredentialClass

    <OperationContract(), WebGet(UriTemplate:="Credential/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Credential_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Credential/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Credential_List() As NetworkCredentialClass()

    ''' <summary>
    ''' Removal by id follows the same GET pattern as the other groups.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Credential/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Credential_Remove(ByVal id As String) As Boolean
#End Region

#Region "Connection"
     ''' <summary>
     ''' Connection routes repeat the four-route pattern: Get, Contains, List and Remove.
     ''' </summary>
     <OperationContract(), WebGet(UriTemplate:="Connection/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
Function Connection_Get(ByVal id As String) As ConnectionClass

    <OperationContract(), WebGet(UriTemplate:="Connection/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Connection_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Connection/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Connection_List() As ConnectionClass()

    <OperationContract(), WebGet(UriTemplate:="Connection/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Connection_Remove(ByVal id As String) As Boolean

#End Region

#Region "ConditionSet"

    ''' <summary>
    ''' ConditionSet routes also follow the four-route pattern, keyed by a string id.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="ConditionSet/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
   Function ConditionSet_Get(ByVal id As String) As ConditionSetClass

    <OperationContract(), WebGet(UriTemplate:="ConditionSet/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function ConditionSet_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="ConditionSet/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function ConditionSet_List() As ConditionSetClass()

    <OperationContract(), WebGet(UriTemplate:="ConditionSet/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function ConditionSet_Remove(ByVal id As String) As Boolean

#End Region

#Region "Certificate"
    ''' <summary>
    ''' Certificates follow the same pattern. The id here is the service's own string id.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Certificate/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
   Function Certificate_Get(ByVal id As String) As CertificateClass

    <OperationContract(), WebGet(UriTemplate:="Certificate/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Certificate_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Certificate/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Certificate_List() As CertificateClass()

    <OperationContract(), WebGet(UriTemplate:="Certificate/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Certificate_Remove(ByVal id As String) As Boolean
#End Region

#Region "NetworkDrive"
    ''' <summary>
    ''' NetworkDrive routes follow the four-route pattern.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="NetworkDrive/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
Function NetworkDrive_Get(ByVal id As String) As NetworkDriveClass

    <OperationContract(), WebGet(UriTemplate:="NetworkDrive/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function NetworkDrive_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="NetworkDrive/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function NetworkDrive_List() As NetworkDriveClass()

    <OperationContract(), WebGet(UriTemplate:="NetworkDrive/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function NetworkDrive_Remove(ByVal id As String) As Boolean
#End Region

#Region "Secuser"
    ''' <summary>
    ''' The path segment is "User", while the return type is SecUserClass and the region is named
    ''' Secuser.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="User/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function User_Get(ByVal id As String) As SecUserClass

    <OperationContract(), WebGet(UriTemplate:="User/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function User_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="User/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function User_List() As SecUserClass()

    <OperationContract(), WebGet(UriTemplate:="User/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function User_Remove(ByVal id As String) As Boolean
#End Region

#Region "SecGroup"
    ''' <summary>
    ''' The path segment is "UserGroup", while the return type is SecGroupClass.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="UserGroup/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function UserGroup_Get(ByVal id As String) As SecGroupClass

    <OperationContract(), WebGet(UriTemplate:="UserGroup/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function UserGroup_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="UserGroup/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function UserGroup_List() As SecGroupClass()

    <OperationContract(), WebGet(UriTemplate:="UserGroup/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function UserGroup_Remove(ByVal id As String) As Boolean
#End Region

#Region "TimeExceptionCollection"
    ''' <summary>
    ''' These routes follow the same four-route pattern as the other collection groups.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="TimeExceptionCollection/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
Function TimeExceptionCollection_Get(ByVal id As String) As TimeExceptionCollectionClass

    <OperationContract(), WebGet(UriTemplate:="TimeExceptionCollection/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function TimeExceptionCollection_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="TimeExceptionCollection/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function TimeExceptionCollection_List() As TimeExceptionCollectionClass()

    <OperationContract(), WebGet(UriTemplate:="TimeExceptionCollection/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
     Function TimeExceptionCollection_Remove(ByVal id As String) As Boolean
#End Region

#Region "Variable"

    ''' <summary>
    ''' The path segment is "Variable", while the items returned are UserVariableClass.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="Variable/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Variable_Get(ByVal id As String) As UserVariableClass

    <OperationContract(), WebGet(UriTemplate:="Variable/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Variable_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="Variable/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Variable_List() As UserVariableClass()

    <OperationContract(), WebGet(UriTemplate:="Variable/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function Variable_Remove(ByVal id As String) As Boolean
#End Region

#Region "PGPKeyRing"

    ''' <summary>
    ''' Key rings are addressed by a string id like the other groups.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="PGPKeyRing/Get?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function PGPKeyRing_Get(ByVal id As String) As PGPKeyRingClass

    <OperationContract(), WebGet(UriTemplate:="PGPKeyRing/Contains?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function PGPKeyRing_Contains(ByVal id As String) As Boolean

    <OperationContract(), WebGet(UriTemplate:="PGPKeyRing/List", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function PGPKeyRing_List() As PGPKeyRingClass()

    ''' <summary>
    ''' This is the last route in the contract. Like every Remove here, it reports its result only
    ''' as a Boolean.
    ''' </summary>
    <OperationContract(), WebGet(UriTemplate:="PGPKeyRing/Remove?id={id}", BodyStyle:=WebMessageBodyStyle.Wrapped)> _
    Function PGPKeyRing_Remove(ByVal id As String) As Boolean
#End Region

End Interface
