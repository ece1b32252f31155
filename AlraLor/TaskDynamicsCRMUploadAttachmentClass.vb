''' <summary>
''' Settings for attaching files to a Dynamics CRM record: FileFilter selects the files, Entity and
''' EntityId identify the target, and AutoDetectMimeType and MimeType govern the content type, on
''' top of the members inherited from TaskDynamicsCRMSharedClass. AutoDetectMimeType defaults to
''' True and MimeType to "text/plain"; the two are stored separately, so MimeType keeps its value
''' whatever the flag says. Entity starts as a new pair, EntityId as Nothing. Clone is one
''' MemberwiseClone, a shallow copy of every field including inherited ones, so any reference-type
''' field points at the same object in original and copy; CloneType casts the result.
''' </summary>
Public Class TaskDynamicsCRMUploadAttachmentClass
    Inherits TaskDynamicsCRMSharedClass
    Implements System.ICloneable

    Private objFileFilter As FileFilterClass = New FileFilterClass
    Public Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(ByVal value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property
    ''' <summary>
    ''' Entity
    ''' </summary>
    ''' <remarks></remarks>
    Private typEntity As StringKeyValuePair = New StringKeyValuePair
        ''' <summary>
        ''' Entity
        ''' </summary>
        ''' <remarks></remarks>
    Public Property Entity() As StringKeyValuePair
        Get
            Return Me.typEntity
        End Get
        Set(ByVal value As StringKeyValuePair)
            Me.typEntity = value
        End Set
    End Property

    ''' <summary>
    ''' Entity id
    ''' </summary>
    ''' <remarks></remarks>
    Private typEntityId As StringKeyValuePair
    ''' <summary>
    ''' Entity id
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EntityId() As StringKeyValuePair
        Get
            Return Me.typEntityId
        End Get
        Set(ByVal value As StringKeyValuePair)
            Me.typEntityId = value
        End Set
    End Property
    Private bolAutoDetectMimeType As Boolean = True
    Public Property AutoDetectMimeType() As Boolean
        Get
            Return bolAutoDetectMimeType
        End Get
        Set(ByVal value As Boolean)
            bolAutoDetectMimeType = value
        End Set
    End Property
    Private strMimeType As String = "text/plain"
    Public Property MimeType() As String
        Get
            Return strMimeType
        End Get
        Set(ByVal value As String)
            strMimeType = value
        End Set
    End Property
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As TaskDynamicsCRMUploadAttachmentClass
        Return CType(Me.Clone, TaskDynamicsCRMUploadAttachmentClass)
    End Function
End Class
