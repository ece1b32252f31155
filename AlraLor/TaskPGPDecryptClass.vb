''' <summary>
''' Holds the settings for a PGP decryption task: a FileFilterClass for the input files, the
''' destination folder type, folder and mask, the password as bytes, and the id of the private key
''' ring. Clone is a memberwise copy, so a clone shares the FileFilter and the Password array with
''' the original.
''' </summary>
<Serializable()> _
Public Class TaskPGPDecryptClass
    Implements ICloneable

#Region "Declarations"

    Private objFileFilter As New FileFilterClass
    Private strDestinationFolder As String = String.Empty
    ''' <summary>
    ''' The default is "*.*", while the symmetric decryption settings default to "*".
    ''' </summary>
    Private strDestinationFileMask As String = "*.*"
    ''' <summary>
    ''' The field has no initialiser, so Password is Nothing until set, and the getter hands out the
    ''' stored array itself.
    ''' </summary>
    Private bytPassword As Byte()
    ''' <summary>
    ''' This starts as an empty string rather than Nothing.
    ''' </summary>
    Private strPrivateKeyRingId As String = ""
    Private typDestinationFolderType As FileFilterClass.DestinationFolderT = FileFilterClass.DestinationFolderT.Custom
#End Region

#Region "Properties"

    Public Property FileFilter() As FileFilterClass
        Get
            Return objFileFilter
        End Get
        Set(value As FileFilterClass)
            objFileFilter = value
        End Set
    End Property

    Public Property DestinationFolder() As String
        Get
            Return strDestinationFolder
        End Get
        Set(value As String)
            strDestinationFolder = value
        End Set
    End Property

    Public Property DestinationFileMask() As String
        Get
            Return strDestinationFileMask
        End Get
        Set(value As String)
            strDestinationFileMask = value
        End Set
    End Property

    Public Property Password() As Byte()
        Get
            Return bytPassword
        End Get
        Set(value As Byte())
            bytPassword = value
        End Set
    End Property

    Public Property PrivateKeyRingId() As String
        Get
            Return strPrivateKeyRingId
        End Get
        Set(value As String)
            strPrivateKeyRingId = value
        End Set
    End Property

    Public Property DestinationFolderType() As FileFilterClass.DestinationFolderT
        Get
            Return typDestinationFolderType
        End Get
        Set(value As FileFilterClass.DestinationFolderT)
            typDestinationFolderType = value
        End Set
    End Property

#End Region

#Region "Clone"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskPGPDecryptClass
        Return DirectCast(Clone(), TaskPGPDecryptClass)
    End Function

#End Region

End Class
