''' <summary>
''' A message between the server and its clients: the one field that is set holds it. Each field's
''' type is a known type of VCMessage.
''' </summary>
<Serializable()> _
Public Class MessageClass
    ''' <summary>
    ''' No constructor or initializer is declared, so every field starts as Nothing and a new
    ''' MessageClass holds no message until one field is assigned.
    ''' </summary>
    Public AlraLorProcessInfo As Messages.AlraLorProcessInfoClass
    Public AssemblyInfoBytes As Messages.AssemblyInfoBytesClass
    Public AssemblyInfo As Messages.AssemblyInfoClass
    Public AssemblyInfoGet As Messages.AssemblyInfoGetClass
    ''' <summary>
    ''' Each field in the Messages group is named as its type without the trailing Class, so
    ''' DynamicsCRMGetEntities holds a DynamicsCRMGetEntitiesClass.
    ''' </summary>
    Public DynamicsCRMGetEntities As Messages.DynamicsCRMGetEntitiesClass
    Public DynamicsCRMGetEntitiesResult As Messages.DynamicsCRMGetEntitiesResultClass
    Public ExitCodeCollectionDelete As Messages.ExitCodeCollectionDeleteClass
    Public ExitCodeDelete As Messages.ExitCodeDeleteClass
    Public HyperVVMListsResult As Messages.HyperVVMListsResultClass
    Public HyperVVMListGet As Messages.HyperVVMListGetClass
    ''' <summary>
    ''' Field and type both spell Snaphots while the next field spells Snapshots; renaming either
    ''' changes the member name that any serializer writing member names would record.
    ''' </summary>
    Public HyperVSnaphotsResult As Messages.HyperVSnaphotsResultClass
    Public HyperVSnapshotsGet As Messages.HyperVSnapshotsGetClass
    Public JobsRun As Messages.JobsRunClass
    Public LocalGroupsGet As Messages.LocalGroupsGetClass
    Public LocalGroupsResult As Messages.LocalGroupsResultClass
    Public LocalUsersGet As Messages.LocalUsersGetClass
    Public LocalUsersResult As Messages.LocalUsersResultClass
    Public MailFoldersGet As Messages.MailFoldersGetClass
    Public MailFoldersResult As Messages.MailFoldersResultClass
    Public MessageBox As Messages.MessageBoxClass
    Public MessageReceived As Messages.MessageReceivedClass
    Public Ping As Messages.PingClass
    Public SSISDBData As Messages.SSISDBDataClass
    Public ServerInfo As Messages.ServerInfoClass
    Public Sync As Messages.SyncClass
    Public CrystalReportParametersGet As Messages.CrystalReportParametersGetClass
    Public CrystalReportParametersResult As Messages.CrystalReportParametersResultClass
    Public CrystalReportRecordFilterGet As Messages.CrystalReportRecordFilterGetClass
    Public CrystalReportRecordFilterResult As Messages.CrystalReportRecordFilterResultClass
    Public TaskFlowAdd As Messages.TaskFlowAddClass
    Public TaskFlowDelete As Messages.TaskFlowDeleteClass
    Public TaskVariableSetValueUpdate As Messages.TaskVariableSetValueUpdateClass
    Public TriggerChangeStatus As Messages.TriggerChangeStatusClass
    Public TriggerChangeStatusResult As Messages.TriggerChangeStatusResultClass
    Public VMWareGetServers As Messages.VMWareGetServersClass
    Public VMWareGetVMServersResult As Messages.VMWareGetVMServersResultClass
    Public XMLCommand As Messages.XMLCommandClass
    ''' <summary>
    ''' From here the types come from Communication instead of Messages, and each field carries its
    ''' type's exact name, with no Class suffix to drop.
    ''' </summary>
    Public JobItemsGet As Communication.JobItemsGet
    Public JobItemsResult As Communication.JobItemsResult
    Public JobVariableDelete As Communication.JobVariableDelete
    Public JobVariableUpdate As Communication.JobVariableUpdate
    Public JobVariablesGet As Communication.JobVariablesGet
    ''' <summary>
    ''' Like the others this is a plain public field, so assigning it runs no code and leaves every
    ''' other field as it was.
    ''' </summary>
    Public JobVariablesResult As Communication.JobVariablesResult
End Class
