Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("AlraLor.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property AuditCertificate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditCertificate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditCondition() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditCondition", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditConnection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditConnection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditCredential() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditCredential", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventActivate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventActivate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventAdd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventConnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventConnect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventDeactivate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventDeactivate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventDisconnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventDisconnect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventImportSettings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventImportSettings", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventRun() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventRun", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventServerOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventServerOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventServerOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventServerOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventStop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventStop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditEventUpdate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditEventUpdate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditJob() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditJob", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditNetworkDrive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditNetworkDrive", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditNotification() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditNotification", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditPGPKeyRing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditPGPKeyRing", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditServer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditServer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditSettings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditSettings", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditTask() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditTask", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditTimeException() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditTimeException", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditTrigger() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditTrigger", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditUserGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditUserGroup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AuditUserVariable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AuditUserVariable", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADCreateGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADCreateGroup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADCreateObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADCreateObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADCreateUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADCreateUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADDeleteObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADDeleteObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADGetGroupMembers() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADGetGroupMembers", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADGetObjectPath() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADGetObjectPath", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADGetObjectProperty() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADGetObjectProperty", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADListObjectPaths() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADListObjectPaths", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADModifyGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADModifyGroup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADModifyUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADModifyUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADObjectSet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADObjectSet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskADRenameObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskADRenameObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskArchive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskArchive", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskArchiveCompress() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskArchiveCompress", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskArchiveDecompress() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskArchiveDecompress", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskAssemblyExecute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskAssemblyExecute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskCloudCreateFolder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskCloudCreateFolder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskCloudDeleteItems() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskCloudDeleteItems", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskCloudDownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskCloudDownload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskCloudListItems() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskCloudListItems", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskCloudUpload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskCloudUpload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskControlMonitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskControlMonitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskCopyFiles() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskCopyFiles", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskDecryptSymmetric() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDecryptSymmetric", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskDesktopMacro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDesktopMacro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskDotNETExecute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDotNETExecute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskDTSExecute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDTSExecute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskEmail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskEmail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskEncryptSymmetric() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskEncryptSymmetric", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskEnvironmentVariableDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskEnvironmentVariableDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskEnvironmentVariableSet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskEnvironmentVariableSet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskEnvironmentVariablesList() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskEnvironmentVariablesList", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskEventLogRead() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskEventLogRead", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskEventLogWrite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskEventLogWrite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExcelConvert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExcelConvert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExcelGetActiveCell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExcelGetActiveCell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExcelGetCell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExcelGetCell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExcelRecalculate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExcelRecalculate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExcelSetCell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExcelSetCell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExchangeCreateObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExchangeCreateObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExchangeDeleteObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExchangeDeleteObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExchangeDeleteSingleObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExchangeDeleteSingleObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExchangeGetObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExchangeGetObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExchangeObjectModify() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExchangeObjectModify", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExecute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExecute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskExecuteScript() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskExecuteScript", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFileConcatenate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFileConcatenate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFileDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFileDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFileRead() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFileRead", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFileRename() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFileRename", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFileTouch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFileTouch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFileWrite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFileWrite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFolderCreate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFolderCreate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFolderDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFolderDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFolderRename() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFolderRename", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskFTP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskFTP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskHTTP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskHTTP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskJobTaskControl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskJobTaskControl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskKill() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskKill", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskListFiles() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskListFiles", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMessaging() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMessaging", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSMQClearQueue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSMQClearQueue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSMQCreateQueue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSMQCreateQueue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSMQDeleteMessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSMQDeleteMessage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSMQReceive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSMQReceive", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSMQReceiveMessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSMQReceiveMessage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSMQSend() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSMQSend", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSMQSendMessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSMQSendMessage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSQMClearQueue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSQMClearQueue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskMSQMCreateQueue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskMSQMCreateQueue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskOfficeMacro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskOfficeMacro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskPGP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskPGP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskPing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskPing", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskPlaySound() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskPlaySound", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskPowershell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskPowershell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskRegistry() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskRegistry", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskRemoteExecute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskRemoteExecute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskRemoteKill() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskRemoteKill", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSendKeys() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSendKeys", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSerialSend() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSerialSend", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskServiceRestart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskServiceRestart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskServiceStart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskServiceStart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskServiceStop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskServiceStop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSettingsExport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSettingsExport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSMSSend() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSMSSend", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSNMPGet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSNMPGet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSNMPGetBulk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSNMPGetBulk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSNMPGetNext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSNMPGetNext", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSNMPSet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSNMPSet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSNMPTrap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSNMPTrap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSNMPWalk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSNMPWalk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSQL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSQL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemHibernate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemHibernate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemLock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemLogoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemLogoff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemRestart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemRestart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemRestore_Create() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemRestore_Create", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemRestore_delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemRestore_delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemRestore_List() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemRestore_List", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemRestore_Restore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemRestore_Restore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemShutdown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemShutdown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemStandby() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemStandby", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemUnlock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemUnlock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemWakeUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemWakeUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskSystemWakeUpOnLan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSystemWakeUpOnLan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskTerminal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskTerminal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskTerminalSSH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskTerminalSSH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskUnknown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskUnknown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskUnmanagedDLLCall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskUnmanagedDLLCall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskVariableAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskVariableAdd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskVariableCalculate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskVariableCalculate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskVariableRemove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskVariableRemove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWait() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWait", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWebDavCopyFiles() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWebDavCopyFiles", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWebDavCreateFolder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWebDavCreateFolder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWebDavDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWebDavDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWebDavDownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWebDavDownload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWebDavUpload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWebDavUpload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWebService() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWebService", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskWindowsUpdate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskWindowsUpdate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskXMLNodeCreate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskXMLNodeCreate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskXMLNodeDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskXMLNodeDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskXMLNodeEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskXMLNodeEdit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskXMLNodeExtract() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskXMLNodeExtract", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskXMLNodeRead() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskXMLNodeRead", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TaskXMLValidate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskXMLValidate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TranslationTree() As String
            Get
                Return ResourceManager.GetString("TranslationTree", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerAlraLor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerAlraLor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerCustom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerCustom", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerEventLog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerEventLog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerFile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerInterval() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerInterval", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerProcess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerProcess", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerRegistry() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerRegistry", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TriggerService() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TriggerService", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
