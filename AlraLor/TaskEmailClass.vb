''' <summary>
''' Settings for one e-mail task. Clone gives the copy its own EncryptionIdList; every other
''' reference field, including Attachments and the SignPassword array, stays shared with the
''' original.
''' </summary>
<Serializable()> _
Public Class TaskEmailClass
    Implements ICloneable
    'PGP
    Private _PGPPublicKeyRingId As String = String.Empty
    ''' <summary>
    ''' PGP Public Id.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PGPPublicKeyRingId() As String
        Get
            Return _PGPPublicKeyRingId
        End Get
        Set(ByVal value As String)
            _PGPPublicKeyRingId = value
        End Set
    End Property
    Private _PGPPrivateKeyRingId As String = String.Empty
    ''' <summary>
    ''' PGP Private Id and password.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PGPPrivateKeyRingId() As String
        Get
            Return _PGPPrivateKeyRingId
        End Get
        Set(ByVal value As String)
            _PGPPrivateKeyRingId = value
        End Set
    End Property
    ''' <summary>
    ''' Backs PGPUseNewFeatures. It starts True, so a new task uses the newer algorithms unless this
    ''' is switched off.
    ''' </summary>
    Private _UseNewAlgorithms As Boolean = True
    ''' <summary>
    ''' Is Not backward compatible, use only if all users support BC 3.4. WinZip 12+, 7-Zip 4.5+
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PGPUseNewFeatures() As Boolean
        Get
            Return _UseNewAlgorithms
        End Get
        Set(ByVal value As Boolean)
            _UseNewAlgorithms = value
        End Set
    End Property
    ''' <summary>
    ''' Specifies if the email should be signed. Requires PGPSecretKey and PGPPassword
    ''' </summary>
    ''' <remarks></remarks>
    Private _Sign As Boolean
    Public Property Sign() As Boolean
        Get
            Return _Sign
        End Get
        Set(ByVal value As Boolean)
            _Sign = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies if the email should be encrypted. Requires PGPPublicKeyList
    ''' </summary>
    ''' <remarks></remarks>
    Private _Encrypt As Boolean
    Public Property Encrypt() As Boolean
        Get
            Return _Encrypt
        End Get
        Set(ByVal value As Boolean)
            _Encrypt = value
        End Set
    End Property
    Private _SignId As String = String.Empty
    Public Property SignId() As String
        Get
            Return _SignId
        End Get
        Set(ByVal Value As String)
            _SignId = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing rather than an empty array, so readers must allow for no password. Clone
    ''' copies only the reference, so changing the bytes in place through either copy changes both.
    ''' </summary>
    Private _SignPassword() As Byte
    Public Property SignPassword() As Byte()
        Get
            Return _SignPassword
        End Get
        Set(ByVal value() As Byte)
            _SignPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Default value overrides this value is not Nothing or "".
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SecurityMethodT
        ''' <summary>
        ''' NoMethod is 0, the value an unset enum field holds. Binary serialization stores the
        ''' number, so inserting a member before an existing one changes the meaning of stored
        ''' tasks.
        ''' </summary>
        NoMethod
        PGP
        [SMIME]
    End Enum

    ''' <summary>
    ''' Starts True, while SignRootHeader below starts False.
    ''' </summary>
    Private _SignClearFormat As Boolean = True
    Public Property SignClearFormat() As Boolean
        Get
            Return _SignClearFormat
        End Get
        Set(ByVal value As Boolean)
            _SignClearFormat = value
        End Set
    End Property
    Private _SignRootHeader As Boolean
    Public Property SignRootHeader() As Boolean
        Get
            Return _SignRootHeader
        End Get
        Set(ByVal value As Boolean)
            _SignRootHeader = value
        End Set
    End Property

    Private _SecurityMethod As SecurityMethodT = SecurityMethodT.NoMethod
    Public Property SecurityMethod() As SecurityMethodT
        Get
            Return _SecurityMethod
        End Get
        Set(ByVal value As SecurityMethodT)
            _SecurityMethod = value
        End Set
    End Property

    ''' <summary>
    ''' Clone enumerates this list, so setting it to Nothing makes Clone throw a
    ''' NullReferenceException.
    ''' </summary>
    Private _EncryptionIdList As New List(Of String)
    Public Property EncryptionIdList() As List(Of String)
        Get
            Return _EncryptionIdList
        End Get
        Set(ByVal value As List(Of String))
            _EncryptionIdList = value
        End Set
    End Property

    Private _Subject As String = ""
    ''' <summary>
    ''' Subject
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Subject() As String
        Get
            Return _Subject
        End Get
        Set(ByVal value As String)
            _Subject = value
        End Set
    End Property
    Private _Connection As String = ""
    ''' <summary>
    ''' Connection Id (not yet implemented).
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Connection() As String
        Get
            Return _Connection
        End Get
        Set(ByVal value As String)
            _Connection = value
        End Set
    End Property

    Private _ReplyToEmail As String = ""
    Public Property ReplyToEmail() As String
        Get
            Return _ReplyToEmail
        End Get
        Set(ByVal value As String)
            _ReplyToEmail = value
        End Set
    End Property
    ''' <summary>
    ''' The sender's email address.
    ''' </summary>
    ''' <remarks></remarks>
    Private _FromEmail As String = ""
    Public Property FromEmail() As String
        Get
            Return _FromEmail
        End Get
        Set(ByVal value As String)
            _FromEmail = value
        End Set
    End Property
    ''' <summary>
    ''' The sender's name.
    ''' </summary>
    ''' <remarks></remarks>
    Private _FromName As String = ""
    Public Property FromName() As String
        Get
            Return _FromName
        End Get
        Set(ByVal value As String)
            _FromName = value
        End Set
    End Property
    ''' <summary>
    ''' Specifies if the email should contain plain text.
    ''' </summary>
    ''' <remarks></remarks>
    Private _SendText As Boolean = True
    Public Property SendText() As Boolean
        Get
            Return _SendText
        End Get
        Set(ByVal value As Boolean)
            _SendText = value
        End Set
    End Property
    ''' <summary>
    ''' Specifies if the email should contain HTML.
    ''' </summary>
    ''' <remarks></remarks>
    Private _SendHTML As Boolean = False
    Public Property SendHTML() As Boolean
        Get
            Return _SendHTML
        End Get
        Set(ByVal value As Boolean)
            _SendHTML = value
        End Set
    End Property
    ''' <summary>
    ''' The email priory. [Low, High, Normal]
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EmailPriorityT
        ''' <summary>
        ''' Low is 0, so an enum that is never set means Low. The field below starts at Normal
        ''' instead.
        ''' </summary>
        [Low]
        [Normal]
        [High]
    End Enum
    Private _EmailPriority As EmailPriorityT = EmailPriorityT.Normal
    Public Property EmailPriority() As EmailPriorityT
        Get
            Return _EmailPriority
        End Get
        Set(ByVal value As EmailPriorityT)
            _EmailPriority = value
        End Set
    End Property

    ''' <summary>
    ''' Need to pay for mail server
    ''' </summary>
    ''' <remarks></remarks>
    Private _RequestDeliveryReceipt As Boolean = False
    Public Property RequestDeliveryReceipt() As Boolean
        Get
            Return _RequestDeliveryReceipt
        End Get
        Set(ByVal value As Boolean)
            _RequestDeliveryReceipt = value
        End Set
    End Property

    ''' <summary>
    ''' Need to pay for mail server
    ''' </summary>
    ''' <remarks></remarks>
    Private _RequestReadReceipt As Boolean = False
    Public Property RequestReadReceipt() As Boolean
        Get
            Return _RequestReadReceipt
        End Get
        Set(ByVal value As Boolean)
            _RequestReadReceipt = value
        End Set
    End Property

    ''' <summary>
    ''' The text to send.
    ''' </summary>
    ''' <remarks></remarks>
    Private _TextToSend As String = ""
    Public Property TextToSend() As String
        Get
            Return _TextToSend
        End Get
        Set(ByVal value As String)
            _TextToSend = value
        End Set
    End Property

    ''' <summary>
    ''' The html to send.
    ''' </summary>
    ''' <remarks></remarks>
    Private _HTMLToSend As String = ""
    Public Property HTMLToSend() As String
        Get
            Return _HTMLToSend
        End Get
        Set(ByVal value As String)
            _HTMLToSend = value
        End Set
    End Property

    ''' <summary>
    ''' This option requires that the file path is entered in the Text property. Each email address is separated by a line break.
    ''' </summary>
    ''' <remarks></remarks>
    Private _RecipientFile As String
    ''' <summary>
    ''' Starts as Nothing, unlike most of the other e-mail strings, which start empty.
    ''' RecipientString below does the same.
    ''' </summary>
    Public Property RecipientFile() As String
        Get
            Return _RecipientFile
        End Get
        Set(ByVal value As String)
            _RecipientFile = value
        End Set
    End Property
    Private _RecipientString As String
    Public Property RecipientString() As String
        Get
            Return _RecipientString
        End Get
        Set(ByVal value As String)
            _RecipientString = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies if the recipients should be added from a file or manualy.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum RecipientSourceT
        ''' <summary>
        ''' File is 0, but the RecipientSource field starts at Manual.
        ''' </summary>
        <ComponentModel.Description("The recipient list is read from a file (RecipientFile).")> File
        <ComponentModel.Description("The recipient list is manually entered in the RecipientString")> Manual
        <ComponentModel.Description("The recipient list is read from a list system. Not yet available.")> List
    End Enum
    ''' <summary>
    ''' The reciepient separator used. Semicolon, Comma and Newline.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum RecipientSeparatorT
        <ComponentModel.Description("The recipient list is separated by "";"".")> Semicolon
        <ComponentModel.Description("The recipient list is separated by "","".")> Comma
        <ComponentModel.Description("The recipient list is separated by ""\n"".")> Newline
    End Enum
    ''' <summary>
    ''' These are public fields rather than properties. The binary and the XML serializer both still
    ''' write them.
    ''' </summary>
    Public RecipientSeparator As RecipientSeparatorT = RecipientSeparatorT.Semicolon
    Public RecipientSource As RecipientSourceT = RecipientSourceT.Manual
    ''' <summary>
    ''' Not copied by Clone. A clone and its original hold the same attachment list, so adding or
    ''' removing an attachment on one shows on the other.
    ''' </summary>
    Public Attachments As New List(Of AttachmentClass)

    Public Function Clone() As Object Implements ICloneable.Clone
        ' MemberwiseClone copies value fields and references. Strings need no more than that
        ' because they cannot change.
        Dim Copy As TaskEmailClass = Me.MemberwiseClone()
        'EncryptionIdList
        Copy.EncryptionIdList = New List(Of String)
        For Each Item As String In Me.EncryptionIdList
            Copy.EncryptionIdList.Add(Item)
        Next
        Return Copy
    End Function
End Class
