''' <summary>
''' Describes one tray pop-up in a serializable form: caption, body text, footer, image kind, pin
''' state, pin-button visibility and a string key.
''' </summary>
<Serializable()> _
Public Class TrayPopupInfoClass

#Region "Enums"
    Public Enum ImageT
        AlertImage
        InfoImage
        NoImage
    End Enum
#End Region

#Region "Properties"
    ''' <summary>
    ''' Caption and Text start as Nothing, while FooterText and Key start as empty strings, so code
    ''' reading the first two must allow for Nothing.
    ''' </summary>
    Private _caption As String
    Public Property Caption() As String
        Get
            Return _caption
        End Get
        Set(ByVal Value As String)
            _caption = Value
        End Set
    End Property
    Private _footerText As String = String.Empty
    Public Property FooterText() As String
        Get
            Return _footerText
        End Get
        Set(ByVal Value As String)
            _footerText = Value
        End Set
    End Property
    Private _pinned As Boolean = False
    Public Property Pinned() As Boolean
        Get
            Return _pinned
        End Get
        Set(ByVal Value As Boolean)
            _pinned = Value
        End Set
    End Property
    Private _pinButtonVisisble As Boolean = False
    Public Property PinButtonVisisble() As Boolean
        Get
            Return _pinButtonVisisble
        End Get
        Set(ByVal Value As Boolean)
            _pinButtonVisisble = Value
        End Set
    End Property
    Private _key As String = String.Empty
    Public Property Key() As String
        Get
            Return _key
        End Get
        Set(ByVal Value As String)
            _key = Value
        End Set
    End Property
    Private _text As String
    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal Value As String)
            _text = Value
        End Set
    End Property
    ''' <summary>
    ''' Left out of serialization. With binary serialization, field initializers do not run on
    ''' deserialization, so a deserialized instance has FirstCall False rather than True.
    ''' </summary>
    <NonSerialized()> _
    Public FirstCall As Boolean = True
    ''' <summary>
    ''' Unlike FirstCall, this is serialized and keeps its value across a round trip.
    ''' </summary>
    Public ImageType As ImageT = ImageT.InfoImage
#End Region

End Class
