''' <summary>
''' Serializable, cloneable record of one mail message: id, subject, text and HTML bodies, sender,
''' CC and To addresses, folder and path strings, an attachment folder and count, encryption and
''' signature flags, and the received time. Every property is a plain get/set over its own private
''' field, with no validation and no link between fields. Because all fields are strings, Integers,
''' Booleans or a DateTime, the shallow copy from Clone is fully independent: changing a property on
''' the copy never changes the original. CloneType is the typed form of Clone.
''' </summary>
<Serializable()> _
Public Class MailTriggerResultClass
    Implements ICloneable

    Property MessageId() As String
        Get
            Return strMessageId
        End Get
        Set(ByVal value As String)
            strMessageId = value
        End Set
    End Property
    Private strMessageId As String
    Property Subject() As String
        Get
            Return strSubject
        End Get
        Set(ByVal value As String)
            strSubject = value
        End Set
    End Property
    Private strSubject As String
    Property TextBody() As String
        Get
            Return strTextBody
        End Get
        Set(ByVal value As String)
            strTextBody = value
        End Set
    End Property
    Private strTextBody As String
    Property HTMLBody() As String
        Get
            Return strHTMLBody
        End Get
        Set(ByVal value As String)
            strHTMLBody = value
        End Set
    End Property
    Private strHTMLBody As String
    Property FromAddress() As String
        Get
            Return strFromAddress
        End Get
        Set(ByVal value As String)
            strFromAddress = value
        End Set
    End Property
    Private strFromAddress As String
    Property CCAddresses() As String
        Get
            Return strCCAddresses
        End Get
        Set(ByVal value As String)
            strCCAddresses = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty string, not Nothing. Unlike Subject or FromAddress, reading CCAddresses
    ''' on a new instance gives "".
    ''' </summary>
    Private strCCAddresses As String = String.Empty
    Property ToAddresses() As String
        Get
            Return strToAddresses
        End Get
        Set(ByVal value As String)
            strToAddresses = value
        End Set
    End Property
    ''' <summary>
    ''' Also starts as an empty string, so ToAddresses is never Nothing unless a caller sets it to
    ''' Nothing.
    ''' </summary>
    Private strToAddresses As String = String.Empty
    Property MailFolder() As String
        Get
            Return strMailFolder
        End Get
        Set(ByVal value As String)
            strMailFolder = value
        End Set
    End Property
    Private strMailFolder As String
    Property MailPath() As String
        Get
            Return strMailPath
        End Get
        Set(ByVal value As String)
            strMailPath = value
        End Set
    End Property
    Private strMailPath As String
    Property AttachmentFolder() As String
        Get
            Return strAttachmentFolder
        End Get
        Set(ByVal value As String)
            strAttachmentFolder = value
        End Set
    End Property
    Private strAttachmentFolder As String
    ''' <summary>
    ''' Integer count that defaults to 0. Nothing here keeps it in step with any files under
    ''' AttachmentFolder.
    ''' </summary>
    Property NoAttachments() As Integer
        Get
            Return intNoAttachments
        End Get
        Set(ByVal value As Integer)
            intNoAttachments = value
        End Set
    End Property
    Private intNoAttachments As Integer
    Property IsEncrypted() As Boolean
        Get
            Return bolEncrypted
        End Get
        Set(ByVal value As Boolean)
            bolEncrypted = value
        End Set
    End Property
    Private bolEncrypted As Boolean
    Property IsSigned() As Boolean
        Get
            Return bolSigned
        End Get
        Set(ByVal value As Boolean)
            bolSigned = value
        End Set
    End Property
    Private bolSigned As Boolean
    ''' <summary>
    ''' Stored separately from IsSigned, so the two flags can disagree. All three Boolean flags
    ''' default to False.
    ''' </summary>
    Property ValidSignature() As Boolean
        Get
            Return bolValidSignature
        End Get
        Set(ByVal value As Boolean)
            bolValidSignature = value
        End Set
    End Property
    Private bolValidSignature As Boolean
    ''' <summary>
    ''' An unset Received value is DateTime.MinValue, not the current time.
    ''' </summary>
    Property Received() As DateTime
        Get
            Return dteReceived
        End Get
        Set(ByVal value As DateTime)
            dteReceived = value
        End Set
    End Property
    Private dteReceived As DateTime

    ''' <summary>
    ''' MemberwiseClone copies each field. Strings are immutable and the rest are value types, so no
    ''' state is shared that a later change could alter.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone

    End Function

    ''' <summary>
    ''' The cast always succeeds, because MemberwiseClone returns an object of the same runtime
    ''' type.
    ''' </summary>
    Public Function CloneType() As MailTriggerResultClass
        Return CType(Me.Clone, MailTriggerResultClass)
    End Function
End Class
