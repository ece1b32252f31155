''' <summary>
''' Describes one archive task: whether to compress or decompress, the archive and extract paths,
''' the archive format, compression level, encryption method and strength, password bytes, how to
''' treat existing files, and the list of ArchiveItemClass entries to process. Clone produces a copy
''' whose item list is separate from the source's, so the copy can be edited without changing the
''' original's list.
''' </summary>
<Serializable()> _
Public Class TaskArchiveClass
    Implements ICloneable

    Public Enum ArchiveActionT
        Compress
        Decompress
    End Enum
    Public Enum CompressionLevelT
        High
        Normal
        Low
        None
    End Enum

    Public Enum EncryptionMethodT
        Compatible
        WinZipAES
    End Enum

    Public Enum ArchiveT
        Zip
        Tar
        TarGZip
    End Enum

    ''' <summary>
    ''' A new task gets a fresh GUID string; Clone keeps it, so a copy has the same Id as its
    ''' source.
    ''' </summary>
    Private _Id As String = Guid.NewGuid().ToString()
    Private _ArchivePath As String
    Private _ExtractPath As String
    Private _Credential As String = String.Empty
    Private _IncludeSubFolders As Boolean = True
    Private _PassWord As Byte() = Nothing
    ''' <summary>
    ''' Starts at 256, with the Compatible method and no password; nothing here ties the strength to
    ''' the method chosen.
    ''' </summary>
    Private _EncryptionStrength As Integer = 256
    Public CompressionLevel As CompressionLevelT = CompressionLevelT.Normal
    Public EncryptionMethod As EncryptionMethodT = EncryptionMethodT.Compatible
    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
    Public ArchiveItems As New List(Of ArchiveItemClass)
    Public ArchiveType As ArchiveT = ArchiveT.Zip
    Public ArchiveAction As ArchiveActionT = ArchiveActionT.Compress

    Public Property Id() As String
        Get
            Return _Id
        End Get
        Set(ByVal value As String)
            _Id = value
        End Set
    End Property
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property
    Public Property ArchivePath() As String
        Get
            Return _ArchivePath
        End Get
        Set(ByVal value As String)
            _ArchivePath = value
        End Set
    End Property
    Public Property ExtractPath() As String
        Get
            Return _ExtractPath
        End Get
        Set(ByVal value As String)
            _ExtractPath = value
        End Set
    End Property
    Public Property IncludeSubfolders() As Boolean
        Get
            Return _IncludeSubFolders
        End Get
        Set(ByVal value As Boolean)
            _IncludeSubFolders = value
        End Set
    End Property
    Public Property PassWord() As Byte()
        Get
            Return _PassWord
        End Get
        Set(ByVal value As Byte())
            _PassWord = value
        End Set
    End Property
    Public Property EncryptionStrength() As Integer
        Get
            Return _EncryptionStrength
        End Get
        Set(ByVal Value As Integer)
            _EncryptionStrength = Value
        End Set
    End Property

    Public Function CloneType() As TaskArchiveClass
        Return CType(Me.Clone(), TaskArchiveClass)
    End Function
    Public Overloads Function Clone() As Object Implements ICloneable.Clone
        Dim Archive As New TaskArchiveClass
        ' MemberwiseClone copies every field, so the copy still points to the source's
        ' ArchiveItems list and PassWord array until the next lines replace the list.
        Archive = CType(Me.MemberwiseClone(), TaskArchiveClass)
        Dim _ArchiveItems As New List(Of ArchiveItemClass)
        ' Each item is cloned through its own Clone, so the copy gets new item objects in the same
        ' order; an empty source list gives an empty new list.
        For Each Item As ArchiveItemClass In ArchiveItems
            _ArchiveItems.Add(CType(Item.Clone(), ArchiveItemClass))
        Next
        Archive.ArchiveItems = _ArchiveItems
        Return Archive
    End Function
End Class
