''' <summary>
''' Holds the details for sending one email: server host and port, an authentication flag with user
''' name and password, recipient and sender addresses, sender name, subject and body. The
''' constructor gives each instance its own identifier, which callers may overwrite through Id. The
''' class only stores values and never reads them itself.
''' </summary>
<Serializable()> _
Public Class EmailClass

    Public Sub New()
        ' Guid.NewGuid gives a new random value on each construction, so two new instances get
        ' different Id strings unless Id is set afterwards.
        _Id = System.Guid.NewGuid.ToString
    End Sub

    Private _Id As String
    Public Property Id() As String
        Get
            Return _Id
        End Get
        Set(ByVal value As String)
            _Id = value
        End Set
    End Property
    Private _HostName As String
    Public Property HostName() As String
        Get
            Return _HostName
        End Get
        Set(ByVal Value As String)
            _HostName = Value
        End Set
    End Property

    Private _Port As Integer
    Public Property Port() As Integer
        Get
            Return _Port
        End Get
        Set(ByVal Value As Integer)
            _Port = Value
        End Set
    End Property

    ''' <summary>
    ''' Only stored here; nothing in this class checks it to decide whether UserName and PassWord
    ''' apply.
    ''' </summary>
    Private _AuthReq As Boolean
    Public Property AuthReq() As Boolean
        Get
            Return _AuthReq
        End Get
        Set(ByVal Value As Boolean)
            _AuthReq = Value
        End Set
    End Property

    ''' <summary>
    ''' UserName reads and writes the field _Login, so the field name differs from the property
    ''' name.
    ''' </summary>
    Private _Login As String
    Public Property UserName() As String
        Get
            Return _Login
        End Get
        Set(ByVal Value As String)
            _Login = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as an ordinary field, so it is part of what serialization of this object writes out.
    ''' </summary>
    Private _Password As String
    Public Property PassWord() As String
        Get
            Return _Password
        End Get
        Set(ByVal Value As String)
            _Password = Value
        End Set
    End Property

    Private _ToEmail As String
    Public Property ToEmail() As String
        Get
            Return _ToEmail
        End Get
        Set(ByVal Value As String)
            _ToEmail = Value
        End Set
    End Property

    ''' <summary>
    ''' FromEmail reads and writes StrToEmail, while ToEmail uses the separate field _ToEmail.
    ''' </summary>
    Private StrToEmail As String
    Public Property FromEmail() As String
        Get
            Return StrToEmail
        End Get
        Set(ByVal value As String)
            StrToEmail = value
        End Set
    End Property

    Private StrFromName As String
    Public Property FromName() As String
        Get
            Return StrFromName
        End Get
        Set(ByVal value As String)
            StrFromName = value
        End Set
    End Property

    Private StrSubject As String
    Public Property Subject() As String
        Get
            Return StrSubject
        End Get
        Set(ByVal value As String)
            StrSubject = value
        End Set
    End Property

    Private StrBody As String
    Public Property Body() As String
        Get
            Return StrBody
        End Get
        Set(ByVal value As String)
            StrBody = value
        End Set
    End Property

End Class
