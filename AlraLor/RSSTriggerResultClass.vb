''' <summary>
''' Serializable, cloneable record of one feed item's values: id, category, title, description,
''' link, linked-page content, author, comments, content and publish date. Unlike RSSEventClass, it
''' carries no conditions or feed settings, and LinkContent is a stored string, not a download.
''' Every property is a plain get/set with no validation.
''' </summary>
<Serializable()> _
Public Class RSSTriggerResultClass
    Implements ICloneable

    Property Id() As String
        Get
            Return m_id
        End Get
        Set(ByVal value As String)
            m_id = value
        End Set
    End Property
    Private m_id As String
    Property Category() As String
        Get
            Return m_category
        End Get
        Set(ByVal value As String)
            m_category = value
        End Set
    End Property
    Private m_category As String
    Property Title() As String
        Get
            Return m_title
        End Get
        Set(ByVal value As String)
            m_title = value
        End Set
    End Property
    Private m_title As String
    Property Description() As String
        Get
            Return m_description
        End Get
        Set(ByVal value As String)
            m_description = value
        End Set
    End Property
    Private m_description As String
    Property Link() As String
        Get
            Return m_link
        End Get
        Set(ByVal value As String)
            m_link = value
        End Set
    End Property
    Private m_link As String
    ''' <summary>
    ''' Only holds whatever text a caller assigns; reading it never touches the network.
    ''' </summary>
    Property LinkContent() As String
        Get
            Return m_linkContent
        End Get
        Set(ByVal value As String)
            m_linkContent = value
        End Set
    End Property
    Private m_linkContent As String
    Property Author() As String
        Get
            Return m_author
        End Get
        Set(ByVal value As String)
            m_author = value
        End Set
    End Property
    Private m_author As String
    Property Comments() As String
        Get
            Return m_comments
        End Get
        Set(ByVal value As String)
            m_comments = value
        End Set
    End Property
    Private m_comments As String
    Property Content() As String
        Get
            Return m_content
        End Get
        Set(ByVal value As String)
            m_content = value
        End Set
    End Property
    Private m_content As String
    ''' <summary>
    ''' Left unset, PubDate is DateTime.MinValue.
    ''' </summary>
    Property PubDate() As DateTime
        Get
            Return m_pubDate
        End Get
        Set(ByVal value As DateTime)
            m_pubDate = value
        End Set
    End Property
    Private m_pubDate As DateTime

    ''' <summary>
    ''' Shallow copy. Every field is a string or a DateTime, so the copy shares nothing that can
    ''' change, and later sets on either object stay separate.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    ''' <summary>
    ''' Typed wrapper over Clone. The cast cannot fail, because MemberwiseClone keeps the runtime
    ''' type.
    ''' </summary>
    Public Function CloneType() As RSSTriggerResultClass
        Return CType(Me.Clone, RSSTriggerResultClass)
    End Function
End Class
