' Defines serializable settings objects for task actions such as PGP encryption, event log reading
' and writing, Exchange item operations, file concatenation and listing, instant messages, serial
' port sends, FTP listing and rexec, rlogin, rsh and telnet sessions, plus a static wildcard
' matcher. Each settings class keeps private fields with defaults behind plain get/set properties,
' and most pair an ICloneable Clone with a typed CloneType that casts its result. In most classes
' Clone is a plain MemberwiseClone, so list, filter and byte array fields end up shared between
' copies; the PGP CloneType and the terminal task Clone methods rebuild their nested lists and
' output settings so those copies stand alone. The terminal tasks each own a
' TerminalOutputSettingsClass, the file tasks inherit their enums from TaskFileCommonClass, and
' the Exchange tasks inherit their connection fields from TaskExchangeBaseClass. WildCardClass
' wraps the Visual Basic Like operator with optional lowercasing.
Imports System.Net.Mail
Imports System.IO
Imports System.Collections.Generic
Imports system.Collections.ObjectModel
Imports System.Security.Cryptography
Imports System.IO.Ports
Imports System.ComponentModel

#Region "TaskActionClasses"

#Region "PGP"

''' <summary>
''' Holds the settings for a PGP encryption task: where output goes, how data is encrypted, signed
''' and armored, which key rings and users take part, and the passwords. Serializable lets the
''' runtime serializer store it, which also needs FileFilterClass, PGPUserItemClass and the enum
''' types it holds to be serializable.
''' </summary>
<Serializable()> _
Public Class TaskPGPEncryptClass : Implements ICloneable

    ''' <summary>
    ''' Output folder choice defaults to Custom with an empty folder path, and output file names
    ''' follow the mask, which defaults to "*.pgp".
    ''' </summary>
    Private typDestinationFolderType As FileFilterClass.DestinationFolderT = FileFilterClass.DestinationFolderT.Custom
    Private strDestinationFolder As String = String.Empty
    Private strDestinationFileMask As String = "*.pgp"
    ''' <summary>
    ''' Each instance starts with its own FileFilterClass; neither Clone nor CloneType copies it, so
    ''' clones refer to the same filter object.
    ''' </summary>
    Private objFileFilter As New FileFilterClass

    ''' <summary>
    ''' Algorithm defaults to CAST5 and protection level to Low; both enums belong to TaskPGPClass.
    ''' </summary>
    Private typEngryptionAlgorithm As TaskPGPClass.EncryptionAlgorithmT = TaskPGPClass.EncryptionAlgorithmT.CAST5
    Private typProtectionLevel As TaskPGPClass.ProtectionLevelT = TaskPGPClass.ProtectionLevelT.Low
    ''' <summary>
    ''' Encryption and ASCII armor are on by default; the boundary text defaults to "PGP MESSAGE",
    ''' the label that OpenPGP armor places in its BEGIN and END lines for an encrypted message.
    ''' </summary>
    Private bolEncryptSource As Boolean = True
    Private bolArmor As Boolean = True
    Private strArmorBoundary As String = "PGP MESSAGE"

    ''' <summary>
    ''' Both password fields start as Nothing and are held as byte arrays; the properties hand out
    ''' and take the array itself, so a caller that changes or clears the returned array changes the
    ''' stored password, and clones share the same arrays.
    ''' </summary>
    Private bytPassword As Byte()
    Private bytSignPassword As Byte()
    ''' <summary>
    ''' These four options start False because Boolean fields without an initializer default to
    ''' False.
    ''' </summary>
    Private bolUseConventionalEncryption As Boolean
    Private bolCompressData As Boolean
    Private bolSignSource As Boolean
    Private bolTreatInputAsText As Boolean

    ''' <summary>
    ''' Key ring ids start as empty strings rather than Nothing.
    ''' </summary>
    Private strPrivateKeyRingId As String = ""
    Private strPublicKeyRingId As String = ""

    ''' <summary>
    ''' UseNewFeatures starts True while SignDetached starts False.
    ''' </summary>
    Private bolUseNewFeatures As Boolean = True

    Private bolSignDetached As Boolean = False

    ''' <summary>
    ''' Recipients and Signers are public fields, not properties, so any holder can replace or edit
    ''' the lists directly; each instance starts with two empty lists.
    ''' </summary>
    Public Recipients As New List(Of PGPUserItemClass)
    Public Signers As New List(Of PGPUserItemClass)

    Public Property DestinationFolderType() As FileFilterClass.DestinationFolderT
        Get
            Return Me.typDestinationFolderType
        End Get
        Set(ByVal value As FileFilterClass.DestinationFolderT)
            Me.typDestinationFolderType = value
        End Set
    End Property

    Public Property DestinationFolder() As String
        Get
            Return Me.strDestinationFolder
        End Get
        Set(ByVal value As String)
            Me.strDestinationFolder = value
        End Set
    End Property

    Public Property DestinationFileMask() As String
        Get
            Return Me.strDestinationFileMask
        End Get
        Set(ByVal value As String)
            Me.strDestinationFileMask = value
        End Set
    End Property

    Public Property FileFilter() As FileFilterClass
        Get
            Return Me.objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            Me.objFileFilter = value
        End Set
    End Property

    Public Property EncryptionAlgorithm() As TaskPGPClass.EncryptionAlgorithmT
        Get
            Return Me.typEngryptionAlgorithm
        End Get
        Set(ByVal value As TaskPGPClass.EncryptionAlgorithmT)
            Me.typEngryptionAlgorithm = value
        End Set
    End Property

    Public Property ProtectionLevel() As TaskPGPClass.ProtectionLevelT
        Get
            Return Me.typProtectionLevel
        End Get
        Set(ByVal value As TaskPGPClass.ProtectionLevelT)
            Me.typProtectionLevel = value
        End Set
    End Property

    Public Property EncryptSource() As Boolean
        Get
            Return Me.bolEncryptSource
        End Get
        Set(ByVal value As Boolean)
            Me.bolEncryptSource = value
        End Set
    End Property

    Public Property Armor() As Boolean
        Get
            Return Me.bolArmor
        End Get
        Set(ByVal value As Boolean)
            Me.bolArmor = value
        End Set
    End Property

    Public Property ArmorBoundary() As String
        Get
            Return Me.strArmorBoundary
        End Get
        Set(ByVal value As String)
            Me.strArmorBoundary = value
        End Set
    End Property

    ''' <summary>
    ''' Returns and stores the array reference; no copy is made in either direction.
    ''' </summary>
    Public Property Password() As Byte()
        Get
            Return Me.bytPassword
        End Get
        Set(ByVal value As Byte())
            Me.bytPassword = value
        End Set
    End Property

    Public Property SignPassword() As Byte()
        Get
            Return Me.bytSignPassword
        End Get
        Set(ByVal value As Byte())
            Me.bytSignPassword = value
        End Set
    End Property

    Public Property UseConventionalEncryption() As Boolean
        Get
            Return Me.bolUseConventionalEncryption
        End Get
        Set(ByVal value As Boolean)
            Me.bolUseConventionalEncryption = value
        End Set
    End Property

    Public Property CompressData() As Boolean
        Get
            Return Me.bolCompressData
        End Get
        Set(ByVal value As Boolean)
            Me.bolCompressData = value
        End Set
    End Property

    Public Property SignSource() As Boolean
        Get
            Return Me.bolSignSource
        End Get
        Set(ByVal value As Boolean)
            Me.bolSignSource = value
        End Set
    End Property

    Public Property TreatInputAsText() As Boolean
        Get
            Return Me.bolTreatInputAsText
        End Get
        Set(ByVal value As Boolean)
            Me.bolTreatInputAsText = value
        End Set
    End Property

    Public Property PrivateKeyRingId() As String
        Get
            Return Me.strPrivateKeyRingId
        End Get
        Set(ByVal value As String)
            Me.strPrivateKeyRingId = value
        End Set
    End Property

    Public Property PublicKeyRingId() As String
        Get
            Return Me.strPublicKeyRingId
        End Get
        Set(ByVal value As String)
            Me.strPublicKeyRingId = value
        End Set
    End Property

    Public Property UseNewFeatures() As Boolean
        Get
            Return Me.bolUseNewFeatures
        End Get
        Set(ByVal value As Boolean)
            Me.bolUseNewFeatures = value
        End Set
    End Property

    Public Property SignDetached() As Boolean
        Get
            Return Me.bolSignDetached
        End Get
        Set(ByVal value As Boolean)
            Me.bolSignDetached = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies every field as is, so the copy shares Recipients, Signers, FileFilter
    ''' and the password arrays with this instance; adding a recipient to one list shows in both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Builds a copy whose recipient and signer lists are new, each item replaced by the result of
    ''' its own Clone; the FileFilter and the password arrays still refer to the same objects as in
    ''' this instance.
    ''' </summary>
    Public Function CloneType() As TaskPGPEncryptClass
        Dim temp As TaskPGPEncryptClass = DirectCast(Me.MemberwiseClone(), TaskPGPEncryptClass)

        ' Fresh lists are needed because MemberwiseClone left temp pointing at this instance's
        ' lists; without them, edits to the clone's users would change the original too.
        temp.Recipients = New List(Of PGPUserItemClass)
        For Each kvpObject As PGPUserItemClass In Me.Recipients
            ' DirectCast throws InvalidCastException if an item's Clone returns anything other
            ' than a PGPUserItemClass.
            temp.Recipients.Add(DirectCast(kvpObject.Clone, PGPUserItemClass))
        Next

        temp.Signers = New List(Of PGPUserItemClass)
        For Each kvpObject As PGPUserItemClass In Me.Signers
            temp.Signers.Add(DirectCast(kvpObject.Clone, PGPUserItemClass))
        Next

        Return temp
    End Function
End Class
#End Region

#Region "EventLogRead"
''' <summary>
''' Settings for reading from an event log: machine, credential, log name, source, message text,
''' entry type and numeric ids.
''' </summary>
<Serializable()> _
Public Class TaskEventLogReadClass : Implements ICloneable
    ''' <summary>
    ''' "." is the name System.Diagnostics.EventLog uses for the local computer, and the log
    ''' defaults to "Application"; credential, source and message start as Nothing.
    ''' </summary>
    Private strMachineName As String = "."
    Private strCredentialId As String
    Private strEventLog As String = "Application"
    Private strEventSource As String
    Private strEventMessage As String
    ''' <summary>
    ''' Entry type defaults to Information; both ids are integers that start at 0.
    ''' </summary>
    Private typEventLogEntryType As Diagnostics.EventLogEntryType = Diagnostics.EventLogEntryType.Information
    Private intEventId As Integer = 0
    Private intCategoryId As Integer = 0

    Public Property MachineName() As String
        Get
            Return Me.strMachineName
        End Get
        Set(ByVal value As String)
            Me.strMachineName = value
        End Set
    End Property

    Public Property CredentialId() As String
        Get
            Return Me.strCredentialId
        End Get
        Set(ByVal value As String)
            Me.strCredentialId = value
        End Set
    End Property

    Public Property EventLog() As String
        Get
            Return Me.strEventLog
        End Get
        Set(ByVal value As String)
            Me.strEventLog = value
        End Set
    End Property

    Public Property EventSource() As String
        Get
            Return Me.strEventSource
        End Get
        Set(ByVal value As String)
            Me.strEventSource = value
        End Set
    End Property

    Public Property EventMessage() As String
        Get
            Return Me.strEventMessage
        End Get
        Set(ByVal value As String)
            Me.strEventMessage = value
        End Set
    End Property

    Public Property EventLogEntryType() As Diagnostics.EventLogEntryType
        Get
            Return Me.typEventLogEntryType
        End Get
        Set(ByVal value As Diagnostics.EventLogEntryType)
            Me.typEventLogEntryType = value
        End Set
    End Property

    Public Property EventId() As Integer
        Get
            Return Me.intEventId
        End Get
        Set(ByVal value As Integer)
            Me.intEventId = value
        End Set
    End Property

    Public Property CategoryId() As Integer
        Get
            Return Me.intCategoryId
        End Get
        Set(ByVal value As Integer)
            Me.intCategoryId = value
        End Set
    End Property

    ''' <summary>
    ''' All fields are strings, integers or an enum, so the memberwise copy is independent of the
    ''' original; strings are immutable and cannot be changed through the clone.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Typed wrapper around Clone, saving callers the cast from Object.
    ''' </summary>
    Public Function CloneType() As TaskEventLogReadClass
        Return DirectCast(Clone(), TaskEventLogReadClass)
    End Function

End Class
#End Region

#Region "EventLogWrite"
''' <summary>
''' Settings for writing an entry to an event log; it matches the read settings but has no machine
''' name and keeps the ids as text.
''' </summary>
<Serializable()> _
Public Class TaskEventLogWriteClass : Implements ICloneable
    Private strCredentialId As String
    Private strEventLog As String = "Application"
    Private strEventSource As String
    Private strEventMessage As String
    Private typEventLogEntryType As Diagnostics.EventLogEntryType = Diagnostics.EventLogEntryType.Information
    ''' <summary>
    ''' EventId and CategoryId are strings defaulting to "0"; this class does no parsing or range
    ''' check, so any text, including a non-number, is accepted and stored.
    ''' </summary>
    Private strEventId As String = "0"
    Private strCategoryId As String = "0"

    Public Property CredentialId() As String
        Get
            Return Me.strCredentialId
        End Get
        Set(ByVal value As String)
            Me.strCredentialId = value
        End Set
    End Property

    Public Property EventLog() As String
        Get
            Return Me.strEventLog
        End Get
        Set(ByVal value As String)
            Me.strEventLog = value
        End Set
    End Property

    Public Property EventSource() As String
        Get
            Return Me.strEventSource
        End Get
        Set(ByVal value As String)
            Me.strEventSource = value
        End Set
    End Property

    Public Property EventMessage() As String
        Get
            Return Me.strEventMessage
        End Get
        Set(ByVal value As String)
            Me.strEventMessage = value
        End Set
    End Property

    Public Property EventLogEntryType() As Diagnostics.EventLogEntryType
        Get
            Return Me.typEventLogEntryType
        End Get
        Set(ByVal value As Diagnostics.EventLogEntryType)
            Me.typEventLogEntryType = value
        End Set
    End Property

    Public Property EventId() As String
        Get
            Return Me.strEventId
        End Get
        Set(ByVal value As String)
            Me.strEventId = value
        End Set
    End Property

    Public Property CategoryId() As String
        Get
            Return Me.strCategoryId
        End Get
        Set(ByVal value As String)
            Me.strCategoryId = value
        End Set
    End Property

    ''' <summary>
    ''' As with the read settings, the memberwise copy is independent here because every field is a
    ''' string or an enum.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskEventLogWriteClass
        Return DirectCast(Clone(), TaskEventLogWriteClass)
    End Function
End Class
#End Region

#Region "Exchange"
''' <summary>
''' Common connection settings for the Exchange tasks below, which inherit them; it is not
''' ICloneable itself, and the derived Clone methods carry these fields over through MemberwiseClone
''' of the derived object.
''' </summary>
<Serializable()> _
Public Class TaskExchangeBaseClass

    ''' <summary>
    ''' Explicit numbers keep each member's value fixed even if the members are reordered, which
    ''' matters for any stored value held as a number.
    ''' </summary>
    Public Enum ExchangeItemT
        Appointment = 0
        Contact = 1
        Task = 2
    End Enum

    ''' <summary>
    ''' CredentialId starts as an empty string, while MailBoxURL starts as Nothing and forms-based
    ''' authentication as False.
    ''' </summary>
    Private strCredentialId As String = String.Empty
    Private strMailBoxURL As String
    Private bolUseFormsBasedAuthentication As Boolean


    Public Property CredentialId() As String
        Get
            Return Me.strCredentialId
        End Get
        Set(ByVal value As String)
            Me.strCredentialId = value
        End Set
    End Property

    Public Property MailBoxURL() As String
        Get
            Return Me.strMailBoxURL
        End Get
        Set(ByVal value As String)
            Me.strMailBoxURL = value
        End Set
    End Property

    Public Property UseFormsBasedAuthentication() As Boolean
        Get
            Return Me.bolUseFormsBasedAuthentication
        End Get
        Set(ByVal value As Boolean)
            Me.bolUseFormsBasedAuthentication = value
        End Set
    End Property
End Class

''' <summary>
''' Settings for creating one Exchange item of the chosen type from a list of ObjectValuePair
''' entries.
''' </summary>
<Serializable()> _
Public Class TaskExchangeCreateObjectClass : Inherits TaskExchangeBaseClass : Implements System.ICloneable

    Private typExchangeItemType As ExchangeItemT = ExchangeItemT.Appointment
    ''' <summary>
    ''' The pair list is created empty for each instance; it is exposed through ObjectKeyValues
    ''' here, whereas the sibling classes expose their lists as ObjectValues.
    ''' </summary>
    Private kvpNameValues As New List(Of ObjectValuePair)

    Public Property ExchangeItemType() As ExchangeItemT
        Get
            Return Me.typExchangeItemType
        End Get
        Set(ByVal value As ExchangeItemT)
            Me.typExchangeItemType = value
        End Set
    End Property

    Public Property ObjectKeyValues() As List(Of ObjectValuePair)
        Get
            Return Me.kvpNameValues
        End Get
        Set(ByVal value As List(Of ObjectValuePair))
            Me.kvpNameValues = value
        End Set
    End Property

    ''' <summary>
    ''' The returned object is the memberwise copy, so it shares the ObjectValuePair list with this
    ''' instance; adding a pair through either changes both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim new_TaskExchangeCreateObjectClass As New TaskExchangeCreateObjectClass
        new_TaskExchangeCreateObjectClass = DirectCast(Me.MemberwiseClone(), TaskExchangeCreateObjectClass)
        Return new_TaskExchangeCreateObjectClass
    End Function

    Public Function CloneType() As TaskExchangeCreateObjectClass
        Return DirectCast(Clone(), TaskExchangeCreateObjectClass)
    End Function
End Class

''' <summary>
''' Settings for deleting one Exchange object identified by its address string, plus the inherited
''' connection fields.
''' </summary>
<Serializable()> _
Public Class TaskExchangeDeleteObjectClass : Inherits TaskExchangeBaseClass : Implements System.ICloneable

    Private strExchangeObjectAddress As String

    Public Property ExchangeObjectAddress() As String
        Get
            Return Me.strExchangeObjectAddress
        End Get
        Set(ByVal value As String)
            Me.strExchangeObjectAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Every field here and in the base class is a string or Boolean, so the memberwise copy shares
    ''' no mutable state.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim new_TaskExchangeDeleteObjectClass As New TaskExchangeDeleteObjectClass
        new_TaskExchangeDeleteObjectClass = DirectCast(Me.MemberwiseClone(), TaskExchangeDeleteObjectClass)
        Return new_TaskExchangeDeleteObjectClass
    End Function

    Public Function CloneType() As TaskExchangeDeleteObjectClass
        Return DirectCast(Clone(), TaskExchangeDeleteObjectClass)
    End Function
End Class

''' <summary>
''' Settings for deleting Exchange items of one type, with a list of ObjectValuePair entries held
''' alongside the item type.
''' </summary>
<Serializable()> _
Public Class TaskExchangeDeleteObjectsClass : Inherits TaskExchangeBaseClass : Implements System.ICloneable

    Private typExchangeItemType As ExchangeItemT = ExchangeItemT.Appointment
    Private kvpNameValues As New List(Of ObjectValuePair)

    Public Property ExchangeItemType() As ExchangeItemT
        Get
            Return Me.typExchangeItemType
        End Get
        Set(ByVal value As ExchangeItemT)
            Me.typExchangeItemType = value
        End Set
    End Property

    Public Property ObjectValues() As List(Of ObjectValuePair)
        Get
            Return Me.kvpNameValues
        End Get
        Set(ByVal value As List(Of ObjectValuePair))
            Me.kvpNameValues = value
        End Set
    End Property

    ''' <summary>
    ''' Memberwise copy; the ObjectValuePair list is shared with the clone.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim new_TaskExchangeDeleteObjectsClass As New TaskExchangeDeleteObjectsClass
        new_TaskExchangeDeleteObjectsClass = DirectCast(Me.MemberwiseClone(), TaskExchangeDeleteObjectsClass)
        Return new_TaskExchangeDeleteObjectsClass
    End Function

    Public Function CloneType() As TaskExchangeDeleteObjectsClass
        Return DirectCast(Clone(), TaskExchangeDeleteObjectsClass)
    End Function
End Class

''' <summary>
''' Settings for getting Exchange items of one type, with the same item-type and pair-list fields as
''' the delete-many settings.
''' </summary>
<Serializable()> _
Public Class TaskExchangeGetObjectsClass : Inherits TaskExchangeBaseClass : Implements System.ICloneable

    Private typExchangeItemType As ExchangeItemT = ExchangeItemT.Appointment
    Private kvpNameValues As New List(Of ObjectValuePair)

    Public Property ExchangeItemType() As ExchangeItemT
        Get
            Return Me.typExchangeItemType
        End Get
        Set(ByVal value As ExchangeItemT)
            Me.typExchangeItemType = value
        End Set
    End Property

    Public Property ObjectValues() As List(Of ObjectValuePair)
        Get
            Return Me.kvpNameValues
        End Get
        Set(ByVal value As List(Of ObjectValuePair))
            Me.kvpNameValues = value
        End Set
    End Property

    ''' <summary>
    ''' Memberwise copy, so the pair list is shared between this instance and the clone.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim new_TaskExchangeGetObjectsClass As New TaskExchangeGetObjectsClass
        new_TaskExchangeGetObjectsClass = DirectCast(Me.MemberwiseClone(), TaskExchangeGetObjectsClass)
        Return new_TaskExchangeGetObjectsClass
    End Function

    Public Function CloneType() As TaskExchangeGetObjectsClass
        Return DirectCast(Clone(), TaskExchangeGetObjectsClass)
    End Function
End Class

''' <summary>
''' Settings for modifying one Exchange object: its address, its item type and a list of
''' ObjectValuePair entries.
''' </summary>
<Serializable()> _
Public Class TaskExchangeModifyObjectClass : Inherits TaskExchangeBaseClass : Implements System.ICloneable

    Private strExchangeObjectAddress As String
    Private typExchangeItemType As ExchangeItemT = ExchangeItemT.Appointment
    Private kvpNameValues As New List(Of ObjectValuePair)

    Public Property ExchangeObjectAddress() As String
        Get
            Return Me.strExchangeObjectAddress
        End Get
        Set(ByVal value As String)
            Me.strExchangeObjectAddress = value
        End Set
    End Property

    Public Property ExchangeItemType() As ExchangeItemT
        Get
            Return Me.typExchangeItemType
        End Get
        Set(ByVal value As ExchangeItemT)
            Me.typExchangeItemType = value
        End Set
    End Property

    Public Property ObjectValues() As List(Of ObjectValuePair)
        Get
            Return Me.kvpNameValues
        End Get
        Set(ByVal value As List(Of ObjectValuePair))
            Me.kvpNameValues = value
        End Set
    End Property

    ''' <summary>
    ''' Memberwise copy; the address string and item type are independent, but the pair list is
    ''' shared.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim new_TaskExchangeModifyObjectClass As New TaskExchangeModifyObjectClass
        new_TaskExchangeModifyObjectClass = DirectCast(Me.MemberwiseClone(), TaskExchangeModifyObjectClass)
        Return new_TaskExchangeModifyObjectClass
    End Function

    Public Function CloneType() As TaskExchangeModifyObjectClass
        Return DirectCast(Clone(), TaskExchangeModifyObjectClass)
    End Function
End Class
#End Region

#Region "FileCommon"
''' <summary>
''' Holds only nested enums for the file tasks; file task classes inherit it so they can name these
''' enums without qualification.
''' </summary>
<Serializable()> _
Public Class TaskFileCommonClass

    ''' <summary>
    ''' The Description attributes give each option display text that can be read through
    ''' reflection, for example "Overwrite if newer" for OverwriteIfNewer; members carry no explicit
    ''' numbers, so they count up from 0 in declared order.
    ''' </summary>
    Public Enum OverwriteOptionsT
        <System.ComponentModel.Description("Overwrite")> _
        Overwrite
        <System.ComponentModel.Description("Overwrite if newer")> _
        OverwriteIfNewer
        <System.ComponentModel.Description("Append")> _
        Append
        <System.ComponentModel.Description("Do not overwrite")> _
        NotOverwrite
    End Enum

    Public Enum FolderProcessOptionsT
        Folders
    End Enum

    Public Enum FileSystemRightsT
        FullControl
    End Enum

    Public Enum AccessControlT
        Allow
    End Enum
End Class
#End Region

#Region "FileConcatenate"
''' <summary>
''' Settings for combining files: a filter for the inputs, a second file named FileB, the
''' destination file and what to do if the destination exists.
''' </summary>
<Serializable()> _
Public Class TaskFileConcatenateClass : Inherits TaskFileCommonClass : Implements ICloneable

    Private objFileFilter As New FileFilterClass
    ''' <summary>
    ''' FileB starts as an empty string, DestinationFile as Nothing, and the overwrite option as
    ''' Overwrite.
    ''' </summary>
    Private strFileB As String = String.Empty
    Private strDestinationFile As String
    Private typOverwriteOption As OverwriteOptionsT = OverwriteOptionsT.Overwrite

    Public Property FileFilter() As FileFilterClass
        Get
            Return Me.objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            Me.objFileFilter = value
        End Set
    End Property

    Public Property FileB() As String
        Get
            Return Me.strFileB
        End Get
        Set(ByVal value As String)
            Me.strFileB = value
        End Set
    End Property

    Public Property DestinationFile() As String
        Get
            Return Me.strDestinationFile
        End Get
        Set(ByVal value As String)
            Me.strDestinationFile = value
        End Set
    End Property

    Public Property OverwriteOption() As OverwriteOptionsT
        Get
            Return Me.typOverwriteOption
        End Get
        Set(ByVal value As OverwriteOptionsT)
            Me.typOverwriteOption = value
        End Set
    End Property

    ''' <summary>
    ''' Memberwise copy; the FileFilterClass object is shared between this instance and the clone.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskFileConcatenateClass
        Return DirectCast(Clone(), TaskFileConcatenateClass)
    End Function
End Class
#End Region

#Region "FilesList"
''' <summary>
''' Settings for listing files, made of a single FileFilterClass.
''' </summary>
<Serializable()> _
Public Class TaskFilesListClass : Implements ICloneable

    Private objFileFilter As New FileFilterClass

    Public Property FileFilter() As FileFilterClass
        Get
            Return Me.objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            Me.objFileFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Memberwise copy, so the clone and this instance refer to the same FileFilterClass; changing
    ''' the filter through either changes both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskFilesListClass
        Return DirectCast(Me.Clone(), TaskFilesListClass)
    End Function
End Class

#End Region

#Region "FileFilterClass"
''' <summary>
''' Carries a list of file strings together with job, task and credential ids and a FileFilterClass;
''' unlike the task classes it is not ICloneable.
''' </summary>
<Serializable()> _
Public Class FileFilterResultClass
    ''' <summary>
    ''' The ids start as empty strings, the filter as a new FileFilterClass and the list as empty,
    ''' so no property returns Nothing until a caller assigns Nothing.
    ''' </summary>
    Private strJobId As String = String.Empty
    Private strTaskId As String = String.Empty
    Private strCredentialId As String = String.Empty
    Private objFileFilter As New FileFilterClass
    Private lstFiles As New List(Of String)

    Public Property JobId() As String
        Get
            Return Me.strJobId
        End Get
        Set(ByVal value As String)
            Me.strJobId = value
        End Set
    End Property

    Public Property TaskId() As String
        Get
            Return Me.strTaskId
        End Get
        Set(ByVal value As String)
            Me.strTaskId = value
        End Set
    End Property

    Public Property CredentialId() As String
        Get
            Return Me.strCredentialId
        End Get
        Set(ByVal value As String)
            Me.strCredentialId = value
        End Set
    End Property

    Public Property FileFilter() As FileFilterClass
        Get
            Return Me.objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            Me.objFileFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the list itself, so callers add to or clear the stored list directly.
    ''' </summary>
    Public Property Files() As List(Of String)
        Get
            Return Me.lstFiles
        End Get
        Set(ByVal value As List(Of String))
            Me.lstFiles = value
        End Set
    End Property
End Class
#End Region

#End Region

#Region "Globbing"
''' <summary>
''' Static helper for wildcard matching built on the Visual Basic Like operator, where * matches any
''' run of characters, ? any one character and # any one digit.
''' </summary>
Public Class WildCardClass
' Wildcards
Private Shared Wildcards As Char() = New Char() {"*"c, "?"c, "#"c}

''' <summary>
''' A private constructor stops instances being created; every member is Shared.
''' </summary>
Private Sub New()
End Sub

''' <summary>
''' Checks if s matches pattern. The compare is not case sensitive.
''' </summary>
''' <param name="pattern">The pattern to check for.</param>
''' <param name="s">The string to check in.</param>
''' <returns>true if match, otherwise false.</returns>
Public Shared Function Match(ByVal pattern As String, ByVal s As String) As Boolean
    ' Passes False for case sensitivity, so for example pattern "*.TXT" matches "notes.txt".
    Return Match(pattern, s, False)
End Function

''' <summary>
''' True when s holds at least one of *, ? or #; for "data?.csv" IndexOfAny finds index 4 and the
''' result is True, for "data.csv" it returns -1 and the result is False. A Nothing string throws
''' NullReferenceException.
''' </summary>
Public Shared Function ContainsWildCard(ByVal s As String) As Boolean
    If s.IndexOfAny(Wildcards) = -1 Then
        Return False
    End If
    Return True
End Function

''' <summary>
''' Checks if s matches any of the patterns.
''' </summary>
''' <param name="pattern">The patterns to check for.</param>
''' <param name="s">The string to check in.</param>
''' <returns>true if match, otherwise false.</returns>
Public Shared Function MatchAny(ByVal pattern As String(), ByVal s As String, ByVal caseSensitive As Boolean) As Boolean
    ' match__1 is never set to True, so the early return inside the loop is the only way to get
    ' True; an empty pattern array gives False.
    Dim match__1 As Boolean = False
    For Each pat As String In pattern
        ' Patterns are tried in array order and the first match ends the loop; for {"*.doc",
        ' "*.txt"} and "a.txt", "*.doc" fails and "*.txt" returns True.
        If Match(pat, s, caseSensitive) Then
            Return True
        End If
    Next
    Return match__1
End Function

''' <summary>
''' Checks if stringToCheck matches pattern
''' </summary>
''' <param name="pattern">The pattern to check for.</param>
''' <param name="stringToCheck">The string to check in.</param>
''' <param name="isCaseSensitive">true to be case sensetive.</param>
''' <returns>true if match, otherwise false.</returns>
Public Shared Function Match(ByVal pattern As String, ByVal stringToCheck As String, ByVal isCaseSensitive As Boolean) As Boolean
    ' Lowercasing both sides makes case irrelevant to Like whatever compare mode is in effect;
    ' ToLower uses the current culture, and on this path a Nothing pattern or string throws.
    If Not isCaseSensitive Then
        pattern = pattern.ToLower()
        stringToCheck = stringToCheck.ToLower()
    End If
    ' Like tests the whole string, not a substring: "report1.doc" Like "report#.*" is True, while
    ' "reportA.doc" is False because # needs a digit. When case sensitivity is requested, the
    ' result still depends on the Option Compare setting in effect.
    Return stringToCheck Like pattern
End Function
End Class
#End Region

#Region "InstantMessaging"
''' <summary>
''' Settings for sending an instant message: protocol, connection, message text and recipient id.
''' </summary>
<Serializable()> _
Public Class TaskInstantMessagingClass : Implements ICloneable

Public Enum MessengerProtocolT
    MSN
    Yahoo
    GTalk
    AIM
    ICQ
    Jabber
End Enum

''' <summary>
''' Protocol defaults to MSN and the three strings to empty, so none starts as Nothing.
''' </summary>
Private typMessengerProtocolType As MessengerProtocolT = MessengerProtocolT.MSN
Private strConnection As String = String.Empty
Private strMessage As String = String.Empty
Private strRecipientId As String = String.Empty

Public Property MessengerProtocolType() As MessengerProtocolT
    Get
        Return Me.typMessengerProtocolType
    End Get
    Set(ByVal value As MessengerProtocolT)
        Me.typMessengerProtocolType = value
    End Set
End Property

Public Property Connection() As String
    Get
        Return Me.strConnection
    End Get
    Set(ByVal value As String)
        Me.strConnection = value
    End Set
End Property

Public Property Message() As String
    Get
        Return Me.strMessage
    End Get
    Set(ByVal value As String)
        Me.strMessage = value
    End Set
End Property

Public Property RecipientId() As String
    Get
        Return Me.strRecipientId
    End Get
    Set(ByVal value As String)
        Me.strRecipientId = value
    End Set
End Property

''' <summary>
''' Every field is a string or an enum, so the memberwise copy is independent of this instance.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Return MemberwiseClone()
End Function

Public Function CloneType() As TaskInstantMessagingClass
    Return DirectCast(Clone(), TaskInstantMessagingClass)
End Function

End Class
#End Region

#Region "Serial Send"
''' <summary>
''' Settings for sending text over a serial port, using the Handshake, Parity and StopBits enums
''' from System.IO.Ports.
''' </summary>
<Serializable()> _
Public Class TaskSerialSendClass : Implements ICloneable

''' <summary>
''' Defaults are COM1 at 9600 baud, 8 data bits, no parity, one stop bit and no handshake; Text
''' starts as Nothing.
''' </summary>
Private strCOMPort As String = "COM1"
Private strText As String
''' <summary>
''' Baud rate and data bits are stored as given, with no range check here.
''' </summary>
Private intBaudRate As Integer = 9600
Private intDataBits As Integer = 8
Private typHandShake As Handshake = Handshake.None
''' <summary>
''' NewLineT comes from ConnectionClass and defaults to None.
''' </summary>
Private typNewLine As ConnectionClass.NewLineT = ConnectionClass.NewLineT.None
Private typParity As Parity = Parity.None
Private typStopBits As StopBits = StopBits.One

Public Property COMPort() As String
    Get
        Return Me.strCOMPort
    End Get
    Set(ByVal value As String)
        Me.strCOMPort = value
    End Set
End Property

Public Property Text() As String
    Get
        Return Me.strText
    End Get
    Set(ByVal value As String)
        Me.strText = value
    End Set
End Property

Public Property BaudRate() As Integer
    Get
        Return Me.intBaudRate
    End Get
    Set(ByVal value As Integer)
        Me.intBaudRate = value
    End Set
End Property

Public Property DataBits() As Integer
    Get
        Return Me.intDataBits
    End Get
    Set(ByVal value As Integer)
        Me.intDataBits = value
    End Set
End Property

Public Property HandShake() As Handshake
    Get
        Return Me.typHandShake
    End Get
    Set(ByVal value As Handshake)
        Me.typHandShake = value
    End Set
End Property

Public Property NewLine() As ConnectionClass.NewLineT
    Get
        Return Me.typNewLine
    End Get
    Set(ByVal value As ConnectionClass.NewLineT)
        Me.typNewLine = value
    End Set
End Property

Public Property Parity() As Parity
    Get
        Return Me.typParity
    End Get
    Set(ByVal value As Parity)
        Me.typParity = value
    End Set
End Property

Public Property StopBits() As StopBits
    Get
        Return Me.typStopBits
    End Get
    Set(ByVal value As StopBits)
        Me.typStopBits = value
    End Set
End Property

''' <summary>
''' All fields are value types or strings, so the clone is independent.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Return MemberwiseClone()
End Function

Public Function CloneType() As TaskSerialSendClass
    Return DirectCast(Clone(), TaskSerialSendClass)
End Function
End Class

#End Region

#Region "FTP"

#Region "ListFilesCommand"

''' <summary>
''' Settings for listing files in an FTP folder: the folder, whether subfolders are included, the
''' name mask, case sensitivity and how each name is reported.
''' </summary>
<Serializable()> _
Public Class FTPListFilesCommandClass : Implements ICloneable
''' <summary>
''' Determins how the file name will be provided
''' </summary>
''' <remarks></remarks>
Public Enum ListFilesOutputFormatT
    ''' <summary>
    ''' A file name
    ''' </summary>
    ''' <remarks></remarks>
    NameOnly

    ''' <summary>
    ''' A full path to the file . ex ftp://server/test.txt
    ''' </summary>
    ''' <remarks></remarks>
    FullPath
End Enum


Private strSourceFolder As String
Private bolIncludeSubFolders As Boolean
''' <summary>
''' The mask defaults to "*" and the output format to NameOnly; SourceFolder starts as Nothing and
''' both flags as False.
''' </summary>
Private strFileMask As String = "*"
Private bolCaseSensitive As Boolean
Private typOutputFormat As ListFilesOutputFormatT = ListFilesOutputFormatT.NameOnly

''' <summary>
''' Represents the folder e.g ( root, /test/,ftp://server/test )
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property SourceFolder() As String
    Get
        Return Me.strSourceFolder
    End Get
    Set(ByVal value As String)
        Me.strSourceFolder = value
    End Set
End Property

Public Property IncludeSubFolders() As Boolean
    Get
        Return Me.bolIncludeSubFolders
    End Get
    Set(ByVal value As Boolean)
        Me.bolIncludeSubFolders = value
    End Set
End Property
Public Property FileMask() As String
    Get
        Return Me.strFileMask
    End Get
    Set(ByVal value As String)
        Me.strFileMask = value
    End Set
End Property
Public Property CaseSensitive() As Boolean
    Get
        Return Me.bolCaseSensitive
    End Get
    Set(ByVal value As Boolean)
        Me.bolCaseSensitive = value
    End Set
End Property
Public Property OutputFormatType() As ListFilesOutputFormatT
    Get
        Return Me.typOutputFormat
    End Get
    Set(ByVal value As ListFilesOutputFormatT)
        Me.typOutputFormat = value
    End Set
End Property
''' <summary>
''' Memberwise copy, independent because every field is a string, Boolean or enum.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Return MemberwiseClone()
End Function

Public Function CloneType() As FTPListFilesCommandClass
    Return DirectCast(Clone(), FTPListFilesCommandClass)
End Function
End Class

#End Region

#End Region

#Region "rExec"
''' <summary>
''' Settings for an rexec task: the connection id, a TerminalOutputSettingsClass and a single
''' command string.
''' </summary>
<Serializable()> _
Public Class TaskRExecClass : Implements ICloneable

Private strConnectionId As String = String.Empty
''' <summary>
''' Each instance starts with its own output settings object, which Clone replaces with a copy.
''' </summary>
Private typOutputSettings As New TerminalOutputSettingsClass
Private strCommand As String

Public Property ConnectionId() As String
    Get
        Return Me.strConnectionId
    End Get
    Set(ByVal value As String)
        Me.strConnectionId = value
    End Set
End Property

Public Property OutputSettings() As TerminalOutputSettingsClass
    Get
        Return Me.typOutputSettings
    End Get
    Set(ByVal value As TerminalOutputSettingsClass)
        Me.typOutputSettings = value
    End Set
End Property

Public Property Command() As String
    Get
        Return Me.strCommand
    End Get
    Set(ByVal value As String)
        Me.strCommand = value
    End Set
End Property

''' <summary>
''' Goes through Clone, so the typed copy also gets its own output settings.
''' </summary>
Public Function CloneType() As TaskRExecClass
    Return DirectCast(Clone(), TaskRExecClass)
End Function

''' <summary>
''' MemberwiseClone alone would leave the copy pointing at this instance's output settings;
''' replacing them with a CloneType copy lets each task change its output type separately. If
''' OutputSettings has been set to Nothing, this call throws NullReferenceException.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Dim new_Task As TaskRExecClass = DirectCast(Me.MemberwiseClone(), TaskRExecClass)
    new_Task.OutputSettings = Me.OutputSettings.CloneType
    Return new_Task
End Function

End Class
#End Region

#Region "rLogin"
''' <summary>
''' Settings for an rlogin task: connection id, output settings and a list of TerminalCommandClass
''' commands.
''' </summary>
<Serializable()> _
Public Class TaskRLoginClass : Implements ICloneable

Private strConnectionId As String = String.Empty
Private typOutputSettings As New TerminalOutputSettingsClass
Private lstCommands As New List(Of TerminalCommandClass)

Public Property ConnectionId() As String
    Get
        Return Me.strConnectionId
    End Get
    Set(ByVal value As String)
        Me.strConnectionId = value
    End Set
End Property

Public Property OutputSettings() As TerminalOutputSettingsClass
    Get
        Return Me.typOutputSettings
    End Get
    Set(ByVal value As TerminalOutputSettingsClass)
        Me.typOutputSettings = value
    End Set
End Property

Public Property Commands() As List(Of TerminalCommandClass)
    Get
        Return Me.lstCommands
    End Get
    Set(ByVal value As List(Of TerminalCommandClass))
        Me.lstCommands = value
    End Set
End Property

''' <summary>
''' Builds a new list holding the CloneType result of each command in the current order; an empty
''' command list gives an empty new list.
''' </summary>
Public Function CloneCommands() As List(Of TerminalCommandClass)
    Dim temp As New List(Of TerminalCommandClass)
    For Each strCommand As TerminalCommandClass In Me.Commands
        temp.Add(strCommand.CloneType)
    Next
    Return temp
End Function

Public Function CloneType() As TaskRLoginClass
    Return DirectCast(Clone(), TaskRLoginClass)
End Function

''' <summary>
''' Replaces both reference fields after MemberwiseClone so the copy has its own output settings and
''' its own command list; the connection id string needs no copy. Either field set to Nothing makes
''' this throw.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Dim new_Task As TaskRLoginClass = DirectCast(Me.MemberwiseClone(), TaskRLoginClass)
    new_Task.OutputSettings = Me.OutputSettings.CloneType
    new_Task.Commands = Me.CloneCommands
    Return new_Task
End Function

End Class

#End Region

#Region "rSH"
''' <summary>
''' Settings for an rsh task, with the same shape as the rexec settings: connection id, output
''' settings and one command string.
''' </summary>
<Serializable()> _
Public Class TaskRSHClass : Implements ICloneable

Private strConnectionId As String = String.Empty
Private typOutputSettings As New TerminalOutputSettingsClass
Private strCommand As String

Public Property ConnectionId() As String
    Get
        Return Me.strConnectionId
    End Get
    Set(ByVal value As String)
        Me.strConnectionId = value
    End Set
End Property

Public Property OutputSettings() As TerminalOutputSettingsClass
    Get
        Return Me.typOutputSettings
    End Get
    Set(ByVal value As TerminalOutputSettingsClass)
        Me.typOutputSettings = value
    End Set
End Property


Public Property Command() As String
    Get
        Return Me.strCommand
    End Get
    Set(ByVal value As String)
        Me.strCommand = value
    End Set
End Property

Public Function CloneType() As TaskRSHClass
    Return DirectCast(Clone(), TaskRSHClass)
End Function

''' <summary>
''' As in the rexec settings, the output settings are copied so the two tasks do not share them.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Dim new_Task As TaskRSHClass = DirectCast(Me.MemberwiseClone(), TaskRSHClass)
    new_Task.OutputSettings = Me.OutputSettings.CloneType
    Return new_Task
End Function


End Class
#End Region

#Region "Telnet"
''' <summary>
''' Settings for a telnet task, with the same fields as the rlogin settings plus a helper that
''' computes the next command order number.
''' </summary>
<Serializable()> _
Public Class TaskTelnetClass : Implements ICloneable


Private strConnectionId As String = String.Empty
Private typOutputSettings As New TerminalOutputSettingsClass
Private lstCommands As New List(Of TerminalCommandClass)

Public Property ConnectionId() As String
    Get
        Return Me.strConnectionId
    End Get
    Set(ByVal value As String)
        Me.strConnectionId = value
    End Set
End Property

Public Property OutputSettings() As TerminalOutputSettingsClass
    Get
        Return Me.typOutputSettings
    End Get
    Set(ByVal value As TerminalOutputSettingsClass)
        Me.typOutputSettings = value
    End Set
End Property
Public Property Commands() As List(Of TerminalCommandClass)
    Get
        Return Me.lstCommands
    End Get
    Set(ByVal value As List(Of TerminalCommandClass))
        Me.lstCommands = value
    End Set
End Property

''' <summary>
''' Same as CloneCommands in the rlogin settings: a new list, with each command replaced by its
''' CloneType result.
''' </summary>
Public Function CloneCommands() As List(Of TerminalCommandClass)
    Dim temp As New List(Of TerminalCommandClass)
    For Each strCommand As TerminalCommandClass In Me.Commands
        temp.Add(strCommand.CloneType)
    Next
    Return temp
End Function

''' <summary>
''' Returns one more than the largest Order among the given commands, counting from 0; orders 2, 5
''' and 3 give 6, and an empty list or one whose orders are all 0 or negative gives 1. It reads the
''' list passed in, not this task's Commands.
''' </summary>
Public Function FindCommandOrder(ByVal CommandList As List(Of TerminalCommandClass)) As Integer
    Dim intLargest As Integer = 0

    For Each Command As TerminalCommandClass In CommandList
        If Command.Order > intLargest Then
            intLargest = Command.Order
        End If
    Next

    Return intLargest + 1
End Function

Public Function CloneType() As TaskTelnetClass
    Return DirectCast(Clone(), TaskTelnetClass)
End Function

''' <summary>
''' Copies output settings and commands so edits to the clone's command list or output type leave
''' this task unchanged.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Dim new_Task As TaskTelnetClass = DirectCast(Me.MemberwiseClone(), TaskTelnetClass)
    new_Task.OutputSettings = Me.OutputSettings.CloneType
    new_Task.Commands = Me.CloneCommands

    Return new_Task
End Function
End Class
#End Region

#Region "TerminalOutputSettingsClass"

''' <summary>
''' Holds a terminal output kind and a line number; the rexec, rlogin, rsh and telnet settings each
''' own one and copy it when cloned.
''' </summary>
<Serializable()> _
Public Class TerminalOutputSettingsClass : Implements ICloneable
Public Enum TerminalOutputT
    FullOutput
    Screen
    CurrentLine
    SpecificLine
End Enum

''' <summary>
''' Output defaults to FullOutput and the line number to 1; nothing here checks that the number is
''' positive or ties it to OutputType.
''' </summary>
Private typOutputType As TerminalOutputT = TerminalOutputT.FullOutput
Private intSpecificLine As Integer = 1

Public Property OutputType() As TerminalOutputT
    Get
        Return Me.typOutputType
    End Get
    Set(ByVal value As TerminalOutputT)
        Me.typOutputType = value
    End Set
End Property

Public Property SpecificLine() As Integer
    Get
        Return Me.intSpecificLine
    End Get
    Set(ByVal value As Integer)
        Me.intSpecificLine = value
    End Set
End Property

Public Function CloneType() As TerminalOutputSettingsClass
    Return DirectCast(Clone(), TerminalOutputSettingsClass)
End Function

''' <summary>
''' Both fields are value types, so the memberwise copy is fully independent, which is what lets the
''' terminal task classes rely on CloneType for their own copies.
''' </summary>
Public Function Clone() As Object Implements System.ICloneable.Clone
    Return MemberwiseClone()
End Function

End Class

#End Region
