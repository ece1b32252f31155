''' <summary>
''' Download settings. Clone is shallow, and every field is a string, boolean or enum, so nothing
''' mutable is shared.
''' </summary>
<Serializable()> _
Public Class TaskCloudDownloadFilesClass
    Implements ICloneable

#Region "Properties"

    Private strConnection As String
    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            ' Connection and ResourceId are stored as given and never checked against each other
            ' or against Bucket.
            strConnection = value
        End Set
    End Property

    ''' <summary>
    ''' Starts empty, while Connection and ResourceId start as Nothing.
    ''' </summary>
    Private strCredential As String = String.Empty
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    Private strBucket As String = String.Empty
    ''' <summary>
    ''' Bucket, like ExistAction, omits an access modifier and so is Public, matching the other
    ''' properties.
    ''' </summary>
    Property Bucket() As String
        Get
            Return strBucket
        End Get
        Set(value As String)
            strBucket = value
        End Set
    End Property

    Private strSourceFolder As String = String.Empty
    ''' <summary>
    ''' SourceFolder and ResourceId are two separate fields; this class neither picks one nor clears
    ''' one when the other is set, so both can hold values at once.
    ''' </summary>
    Public Property SourceFolder() As String
        Get
            Return strSourceFolder
        End Get
        Set(ByVal value As String)
            strSourceFolder = value
        End Set
    End Property

    Private strResourceId As String
    Public Property ResourceId() As String
        Get
            Return strResourceId
        End Get
        Set(ByVal value As String)
            strResourceId = value
        End Set
    End Property

    ''' <summary>
    ''' False by default.
    ''' </summary>
    Private bolDeleteSource As Boolean
    ''' <summary>
    ''' DeleteSource is only a stored flag; this class moves or deletes nothing itself, it just
    ''' carries the choice along with the other settings.
    ''' </summary>
    Public Property DeleteSource() As Boolean
        Get
            Return bolDeleteSource
        End Get
        Set(ByVal value As Boolean)
            bolDeleteSource = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "*", with IncludeSubFolders False and CaseSensitive True, the same defaults as
    ''' TaskCloudDeleteItemsClass.
    ''' </summary>
    Private strSourceFileMask As String = "*"
    Public Property SourceFileMask() As String
        Get
            Return strSourceFileMask
        End Get
        Set(ByVal value As String)
            strSourceFileMask = value
        End Set
    End Property

    Private bolIncludeSubFolders As Boolean = False
    Public Property IncludeSubFolders() As Boolean
        Get
            Return bolIncludeSubFolders
        End Get
        Set(ByVal value As Boolean)
            bolIncludeSubFolders = value
        End Set
    End Property

    Private strDestinationPath As String
    ''' <summary>
    ''' DestinationPath starts as Nothing, unlike SourceFolder, and the setter neither validates nor
    ''' normalizes it, so relative paths and trailing separators are kept exactly as given.
    ''' </summary>
    Public Property DestinationPath() As String
        Get
            Return strDestinationPath
        End Get
        Set(ByVal value As String)
            strDestinationPath = value
        End Set
    End Property

    Private bolCaseSensitive As Boolean = True
    Public Property CaseSensitive() As Boolean
        Get
            Return bolCaseSensitive
        End Get
        Set(ByVal value As Boolean)
            bolCaseSensitive = value
        End Set
    End Property

    ''' <summary>
    ''' Off by default.
    ''' </summary>
    Private bolKeepCreatedModifiedDate As Boolean
    Public Property KeepCreatedModifiedDate() As Boolean
        Get
            Return bolKeepCreatedModifiedDate
        End Get
        Set(ByVal value As Boolean)
            bolKeepCreatedModifiedDate = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Overwrite.
    ''' </summary>
    Private typExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
    ''' <summary>
    ''' ExistActionT comes from EnumClass. Unlike TaskCloudDeleteItemsClass, this class has no
    ''' ContentFilterType, so its filtering settings are only the mask, subfolder and case flags.
    ''' </summary>
    Property ExistAction() As EnumClass.ExistActionT
        Get
            Return typExistAction
        End Get
        Set(value As EnumClass.ExistActionT)
            typExistAction = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Returns the Clone result cast to this class. The cast holds because MemberwiseClone keeps
    ''' the runtime type of Me.
    ''' </summary>
    Public Shadows Function CloneType() As TaskCloudDownloadFilesClass
        Return CType(Clone(), TaskCloudDownloadFilesClass)
    End Function

    ''' <summary>
    ''' MemberwiseClone copies all twelve fields into a new instance. Since each is a string,
    ''' boolean or enum, reassigning any property on the copy leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class
