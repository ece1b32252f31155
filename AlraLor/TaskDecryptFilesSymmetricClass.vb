''' <summary>
''' Holds the settings for a symmetric file decryption task: a FileFilterClass picking the input
''' files, the type, folder and mask for the output, and an optional post-processing expression. The
''' algorithm, key size and key bytes are inherited from TaskEncryptionCommonClass. Clone is a
''' memberwise copy of the whole object, base fields included, so the clone shares the FileFilter
''' and the PasswordKey array with the original.
''' </summary>
<Serializable()> _
Public Class TaskDecryptFilesSymmetricClass
    Inherits TaskEncryptionCommonClass
    Implements ICloneable

#Region "Declarations"

    Private objFileFilter As New FileFilterClass
    Private typDestinationFolderType As FileFilterClass.DestinationFolderT = FileFilterClass.DestinationFolderT.Custom
    Private strDestinationFolder As String = String.Empty
    ''' <summary>
    ''' The default is "*", unlike the "*.enc" default in the encryption settings.
    ''' </summary>
    Private strDestinationFileMask As String = "*"
    Private bolPostProcessWithVariable As Boolean = False
    ''' <summary>
    ''' The expression is stored as plain text; nothing in this class parses or checks it, and
    ''' PostProcessWithVariable starts as False.
    ''' </summary>
    Private strPostProcessVariable As String = "{STRING(Replace|{NEWNAME()}|oldValue|newValue)}"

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

    Public Property DestinationFolderType() As FileFilterClass.DestinationFolderT
        Get
            Return typDestinationFolderType
        End Get
        Set(value As FileFilterClass.DestinationFolderT)
            typDestinationFolderType = value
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


    Public Property PostProcessWithVariable() As Boolean
        Get
            Return bolPostProcessWithVariable
        End Get
        Set(value As Boolean)
            bolPostProcessWithVariable = value
        End Set
    End Property

    Public Property PostProcessVariable() As String
        Get
            Return strPostProcessVariable
        End Get
        Set(value As String)
            strPostProcessVariable = value
        End Set
    End Property

#End Region

#Region "Clone "

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskDecryptFilesSymmetricClass
        ' A typed wrapper over Clone that performs the cast from Object.
        Return DirectCast(Clone(), TaskDecryptFilesSymmetricClass)
    End Function

#End Region

End Class
