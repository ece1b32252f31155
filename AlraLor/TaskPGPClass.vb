' Holds the settings of one PGP encrypt or decrypt task: the action, the cipher, the
' password-to-key protection level, the key rings, the source and destination files, the passwords
' and output options, and which users receive or sign the data. Each property is a plain get/set
' over a private field with a default. A new instance therefore already describes an encryption
' with CAST5, Low protection, armor on and compression off. Clone returns a copy whose Recipients
' and Signers lists are rebuilt from cloned items, while every other field is copied shallowly by
' MemberwiseClone.
Imports System.ComponentModel

<Serializable()> _
Public Class TaskPGPClass
    Implements ICloneable

#Region "Enumerators"
    Public Enum PGPActionT
        Encrypt
        Decrypt
    End Enum

    ''' <summary>
    ''' Members take implicit values 0 to 6 in declaration order, so inserting or reordering them
    ''' changes which cipher a stored number maps back to.
    ''' </summary>
    Public Enum EncryptionAlgorithmT
        CAST5
        TRIDES
        AES128
        AES256
        IDEA
        BLOWFISH
        TWOFISH256
    End Enum

    ''' <summary>
    ''' The Description texts can be read through System.ComponentModel, for example for display,
    ''' and the implicit values run from 0 for Low to 2 for High.
    ''' </summary>
    Public Enum ProtectionLevelT
        <Description("To get the key from password only password hash is used.")> Low
        <Description("Hash from password and salt concatenation is used.")> Normal
        <Description("Hash from multiple password and salt concatenation is used.")> High
    End Enum

#End Region

#Region "Fields"

    Private _actionType As PGPActionT = PGPActionT.Encrypt
    Private _cryptoAlgorithm As EncryptionAlgorithmT = EncryptionAlgorithmT.CAST5
    Private _protectionLevel As ProtectionLevelT = ProtectionLevelT.Low

    ''' <summary>
    ''' Key ring identifiers start as empty strings, while the source and destination paths start as
    ''' Nothing until they are set.
    ''' </summary>
    Private _publicKeyRingId As String = ""
    Private _privateKeyRingId As String = ""
    Private _sourceFile As String
    Private _destinationFile As String
    ''' <summary>
    ''' Backing field of UseDefaultDestinationNaming despite the different name; it starts False.
    ''' </summary>
    Private _generatedDestinationFile As Boolean = False
    Private _encryptSource As Boolean = True
    ''' <summary>
    ''' Passwords are held as byte arrays, and the getters hand out the stored array itself, so a
    ''' caller that changes its elements changes this task's password.
    ''' </summary>
    Private _password() As Byte
    Private _signPassword() As Byte
    Private _useConventionalEncryption As Boolean
    Private _compressData As Boolean
    Private _signSource As Boolean
    Private _treatInputAsText As Boolean
    Private _useNewFeatures As Boolean = True
    Private _armor As Boolean = True
    ''' <summary>
    ''' Initial ArmorBoundary text, kept until a caller assigns another; Armor itself starts True.
    ''' </summary>
    Private _boundary As String = "PGP MESSAGE"
    ''' <summary>
    ''' A plain string, empty by default, not a credential object.
    ''' </summary>
    Private _credential As String = ""

#End Region

#Region "Properties"
    Public Property ActionType() As PGPActionT
        Get
            Return _actionType
        End Get
        Set(ByVal value As PGPActionT)
            _actionType = value
        End Set
    End Property

    Public Property EncryptionAlgorithm() As EncryptionAlgorithmT
        Get
            Return _cryptoAlgorithm
        End Get
        Set(ByVal value As EncryptionAlgorithmT)
            _cryptoAlgorithm = value
        End Set
    End Property

    Public Property ProtectionLevel() As ProtectionLevelT
        Get
            Return _protectionLevel
        End Get
        Set(ByVal value As ProtectionLevelT)
            _protectionLevel = value
        End Set
    End Property

    Public Property PublicKeyRingId() As String
        Get
            Return _publicKeyRingId
        End Get
        Set(ByVal value As String)
            _publicKeyRingId = value
        End Set
    End Property

    Public Property PrivateKeyRingId() As String
        Get
            Return _privateKeyRingId
        End Get
        Set(ByVal value As String)
            _privateKeyRingId = value
        End Set
    End Property

    Public Property SourceFile() As String
        Get
            Return _sourceFile
        End Get
        Set(ByVal value As String)
            _sourceFile = value
        End Set
    End Property

    Public Property DestinationFile() As String
        Get
            Return _destinationFile
        End Get
        Set(ByVal value As String)
            _destinationFile = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes _generatedDestinationFile, so searching for the field name will not find
    ''' this property.
    ''' </summary>
    Public Property UseDefaultDestinationNaming() As Boolean
        Get
            Return _generatedDestinationFile
        End Get
        Set(ByVal value As Boolean)
            _generatedDestinationFile = value
        End Set
    End Property

    Public Property EncryptSource() As Boolean
        Get
            Return _encryptSource
        End Get
        Set(ByVal value As Boolean)
            _encryptSource = value
        End Set
    End Property

    Public Property Armor() As Boolean
        Get
            Return _armor
        End Get
        Set(ByVal value As Boolean)
            _armor = value
        End Set
    End Property

    Public Property ArmorBoundary() As String
        Get
            Return _boundary
        End Get
        Set(ByVal value As String)
            _boundary = value
        End Set
    End Property

    Public Property Password() As Byte()
        Get
            Return _password
        End Get
        Set(ByVal value As Byte())
            _password = value
        End Set
    End Property

    Public Property SignPassword() As Byte()
        Get
            Return _signPassword
        End Get
        Set(ByVal value As Byte())
            _signPassword = value
        End Set
    End Property

    Public Property UseConventionalEncryption() As Boolean
        Get
            Return _useConventionalEncryption
        End Get
        Set(ByVal value As Boolean)
            _useConventionalEncryption = value
        End Set
    End Property

    Public Property CompressData() As Boolean
        Get
            Return _compressData
        End Get
        Set(ByVal value As Boolean)
            _compressData = value
        End Set
    End Property

    Public Property SignSource() As Boolean
        Get
            Return _signSource
        End Get
        Set(ByVal value As Boolean)
            _signSource = value
        End Set
    End Property

    Public Property TreatInputAsText() As Boolean
        Get
            Return _treatInputAsText
        End Get
        Set(ByVal value As Boolean)
            _treatInputAsText = value
        End Set
    End Property

    Public Property Credential() As String
        Get
            Return _credential
        End Get
        Set(ByVal value As String)
            _credential = value
        End Set
    End Property

    Public Property UseNewFeatures() As Boolean
        Get
            Return _useNewFeatures
        End Get
        Set(ByVal value As Boolean)
            _useNewFeatures = value
        End Set
    End Property
#End Region

#Region "List"
    ''' <summary>
    ''' These are public fields rather than properties, created with each instance, so a new task
    ''' starts with two empty lists rather than Nothing.
    ''' </summary>
    Public Recipients As New List(Of PGPUserItemClass)
    Public Signers As New List(Of PGPUserItemClass)

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' MemberwiseClone copies every field shallowly: enums, Booleans and strings are fine to
        ' share, but both password arrays and both lists would still be the original's.
        Dim NewObj As TaskPGPClass = Me.MemberwiseClone

        'Create new objects for all lists
        NewObj.Recipients = New List(Of PGPUserItemClass)
        ' The copy gets a fresh list filled with each item's Clone result, so adding or removing
        ' recipients on the copy leaves the original's list unchanged; the same is done for
        ' Signers below.
        For Each itm As PGPUserItemClass In Recipients
            NewObj.Recipients.Add(itm.Clone)
        Next
        NewObj.Signers = New List(Of PGPUserItemClass)
        For Each itm As PGPUserItemClass In Signers
            NewObj.Signers.Add(itm.Clone)
        Next

        Return NewObj
    End Function
#End Region

End Class
