' Models RSS feed monitoring: RSSEventClass holds feed settings (address, timeout, version,
' interval, error handling, already-seen ids) and, for each item field, a value paired with a
' ConditionCheckT that defaults to NotCheck. Its default indexer turns an ItemPropertyT into that
' field's text, and for LinkedPageContents it downloads the page at Link. RSSFeedItemCollection
' and RSSPropertyComparerCollection are typed lists over CollectionBase that reject other element
' types in OnValidate. RSSPropertyComparer pairs a field name, a condition and a value, and its
' collection's Add replaces an entry that has the same Name instead of keeping both.
Imports System.Collections.Generic
Imports System.Text
Imports System.Net
Imports System.IO

<Serializable()> _
Public Class RSSEventClass
    Implements ICloneable

    ''' <summary>
    ''' Backing field of Interval, declared ahead of the others and reached only through that
    ''' property. Starts at 300 and has no range check.
    ''' </summary>
    Private m_interval As Integer = 300
    Property FeedAddress() As String
        Get
            Return m_feedAddress
        End Get
        Set(ByVal value As String)
            m_feedAddress = value
        End Set
    End Property
    Private m_feedAddress As String
    Property Timeout() As Integer
        Get
            Return intTimeout
        End Get
        Set(ByVal value As Integer)
            intTimeout = value
        End Set
    End Property
    ''' <summary>
    ''' Timeout starts at 60. Negative or zero values are stored as given.
    ''' </summary>
    Private intTimeout As Integer = 60
    Property FeedVersion() As FeedVersionT
        Get
            Return m_feedVersion
        End Get
        Set(ByVal value As FeedVersionT)
            m_feedVersion = value
        End Set
    End Property
    ''' <summary>
    ''' Unknown is the first member of FeedVersionT, so it is also what a zero value means.
    ''' </summary>
    Private m_feedVersion As FeedVersionT = FeedVersionT.Unknown
    Property IgnoreErrors() As Boolean
        Get
            Return bolIgnoreErrors
        End Get
        Set(ByVal value As Boolean)
            bolIgnoreErrors = value
        End Set
    End Property
    Private bolIgnoreErrors As Boolean = False
    ''' <summary>
    ''' The setter stores the caller's list reference itself. Clone and CloneType copy only that
    ''' reference, so a clone and its original add ids to one shared List.
    ''' </summary>
    Property CheckedIds() As List(Of String)
        Get
            Return lstCheckedIds
        End Get
        Set(ByVal value As List(Of String))
            lstCheckedIds = value
        End Set
    End Property
    Private lstCheckedIds As New List(Of String)
    Property Interval() As Integer
        Get
            Return m_interval
        End Get
        Set(ByVal value As Integer)
            m_interval = value
        End Set
    End Property
    Property Id() As String
        Get
            Return m_id
        End Get
        Set(ByVal value As String)
            m_id = value
        End Set
    End Property
    Private m_id As String
    ''' <summary>
    ''' Each item field below comes as a pair: a ConditionCheckT property and the value it refers
    ''' to. Every condition starts at NotCheck.
    ''' </summary>
    Property CategoryCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_categoryCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_categoryCondition = value
        End Set
    End Property
    Private m_categoryCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    ''' <summary>
    ''' Category has no ItemPropertyT member, so the default Item indexer cannot return it.
    ''' </summary>
    Property Category() As String
        Get
            Return m_category
        End Get
        Set(ByVal value As String)
            m_category = value
        End Set
    End Property
    Private m_category As String
    Property TitleCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_titleCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_titleCondition = value
        End Set
    End Property
    Private m_titleCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Property Title() As String
        Get
            Return m_title
        End Get
        Set(ByVal value As String)
            m_title = value
        End Set
    End Property
    Private m_title As String
    Property DescriptionCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_descriptionCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_descriptionCondition = value
        End Set
    End Property
    Private m_descriptionCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Property Description() As String
        Get
            Return m_description
        End Get
        Set(ByVal value As String)
            m_description = value
        End Set
    End Property
    Private m_description As String
    Property LinkCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_linkCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_linkCondition = value
        End Set
    End Property
    Private m_linkCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Property Link() As String
        Get
            Return m_link
        End Get
        Set(ByVal value As String)
            m_link = value
        End Set
    End Property
    Private m_link As String
    Property LinkContentCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_linkContentCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_linkContentCondition = value
        End Set
    End Property
    Private m_linkContentCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Property LinkContent() As String
        Get
            Return m_linkContent
        End Get
        Set(ByVal value As String)
            m_linkContent = value
        End Set
    End Property
    Private m_linkContent As String
    Property AuthorCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_authorCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_authorCondition = value
        End Set
    End Property
    Private m_authorCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Property Author() As String
        Get
            Return m_author
        End Get
        Set(ByVal value As String)
            m_author = value
        End Set
    End Property
    Private m_author As String
    Property CommentsCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_commentsCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_commentsCondition = value
        End Set
    End Property
    Private m_commentsCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Property Comments() As String
        Get
            Return m_comments
        End Get
        Set(ByVal value As String)
            m_comments = value
        End Set
    End Property
    Private m_comments As String
    Property ContentCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_contentCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_contentCondition = value
        End Set
    End Property
    Private m_contentCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Property Content() As String
        Get
            Return m_content
        End Get
        Set(ByVal value As String)
            m_content = value
        End Set
    End Property
    Private m_content As String
    Property PubDateCondition() As ConditionClass.ConditionCheckT
        Get
            Return m_pubDateCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_pubDateCondition = value
        End Set
    End Property
    Private m_pubDateCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    ''' <summary>
    ''' A DateTime, not a string. Unset it is DateTime.MinValue, and the indexer returns it as text.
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
    ''' Defaults to False. It is only stored here.
    ''' </summary>
    Property TriggerForEachItem() As Boolean
        Get
            Return bolTriggerForEachItem
        End Get
        Set(ByVal value As Boolean)
            bolTriggerForEachItem = value
        End Set
    End Property
    Private bolTriggerForEachItem As Boolean
    Public Enum FeedVersionT
        Unknown
        Rss090
        Rss091
        Rss092
        Rss100
        Rss200
        Atom
    End Enum
    ''' <summary>
    ''' Guid is the first member (value 0), and the indexer maps it to the Id field.
    ''' LinkedPageContents has no backing field: it is fetched on demand.
    ''' </summary>
    Public Enum ItemPropertyT
        Guid
        Title
        Description
        Link
        Author
        Comments
        PubDate
        LinkedPageContents
        Content
    End Enum
    ''' <summary>
    ''' Maps each ItemPropertyT to its field's text. All nine members are handled, so only a value
    ''' cast from an integer outside the enum reaches the String.Empty fallback.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal index As ItemPropertyT) As String
        Get
            Select Case index
                Case ItemPropertyT.Author
                    Return m_author
                Case ItemPropertyT.Comments
                    Return m_comments
                Case ItemPropertyT.Description
                    Return m_description
                Case ItemPropertyT.Guid
                    Return m_id
                Case ItemPropertyT.Link
                    Return m_link
                Case ItemPropertyT.PubDate
                    ' DateTime.ToString uses the current culture, so the same date can give
                    ' different text on different machines.
                    Return m_pubDate.ToString
                Case ItemPropertyT.Title
                    Return m_title
                Case ItemPropertyT.Content
                    Return m_content
                Case ItemPropertyT.LinkedPageContents
                    ' Starts a blocking network fetch on every read. Any exception from
                    ' LoadLinkedPage passes out through the indexer.
                    Return LoadLinkedPage()
            End Select
            Return String.Empty
        End Get
    End Property
    ''' <summary>
    ''' Fetches the resource at Link with WebRequest.Create and returns the whole body as one
    ''' string. There is no catch, so an invalid or unreachable address throws to the caller. The
    ''' Using blocks dispose the response and reader even when reading fails.
    ''' </summary>
    Public Function LoadLinkedPage() As String
        Dim req As WebRequest = WebRequest.Create(m_link)
        Using resp As WebResponse = req.GetResponse()
            Dim stream As Stream = resp.GetResponseStream()
            ' The body is always decoded as UTF-8, whatever charset the server reports, so text in
            ' another encoding can come out garbled.
            Dim encode As Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
            Using reader As New StreamReader(stream, encode)
                Dim Response As String
                Response = reader.ReadToEnd()
                Return Response
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Builds a three-part summary. The date label uses AppendLine, so the date lands on its own
    ''' line: a Title "A" and Description "B" give "Title: A", "Description: B", "Publishing date:
    ''' ", then the date, one per line.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim strBuf As New StringBuilder
        strBuf.Append("Title: ")
        strBuf.AppendLine(Title)

        strBuf.Append("Description: ")
        strBuf.AppendLine(Description)

        strBuf.AppendLine("Publishing date: ")
        strBuf.AppendLine(PubDate.ToString)

        Return strBuf.ToString
    End Function

    ''' <summary>
    ''' Shallow copy: strings, enums and the date are independent, but the CheckedIds list is the
    ''' same instance in both objects.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As RSSEventClass
        Return CType(Me.Clone, RSSEventClass)
    End Function
End Class
''' <summary>
''' Typed list of RSSEventClass items. All changes pass through CollectionBase.List, so the
''' OnValidate type check runs on typed and IList access alike.
''' </summary>
<Serializable()> _
Public Class RSSFeedItemCollection
    Inherits System.Collections.CollectionBase

    Public Default Property Item(ByVal index As Integer) As RSSEventClass
        Get
            Return CType(Me.List(index), RSSEventClass)
        End Get
        Set(ByVal value As RSSEventClass)
            Me.List(index) = value
        End Set
    End Property

    ''' <summary>
    ''' Linear scan that stops at the first match. It compares with VB's = operator, under which a
    ''' Nothing Id equals an empty string.
    ''' </summary>
    Public Function ContainsId(ByVal id As String) As Boolean

        For i As Integer = 0 To Me.Count - 1
            If Me(i).Id = id Then
                Return True
            End If
        Next

        Return False
    End Function

    Public Function Add(ByVal value As RSSEventClass) As Integer
        Return (Me.List.Add(value))
    End Function

    Public Function IndexOf(ByVal value As RSSEventClass) As Integer
        Return (Me.List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As RSSEventClass)
        Me.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As RSSEventClass)
        Me.List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As RSSEventClass) As Boolean
        Return (Me.List.Contains(value))
    End Function

    ''' <summary>
    ''' These hooks do nothing, so insert, remove and set add no work beyond the check in
    ''' OnValidate.
    ''' </summary>
    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
    End Sub

    ''' <summary>
    ''' IsAssignableFrom accepts RSSEventClass and any subclass. Anything else is refused with an
    ''' ArgumentException before it is stored.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not GetType(RSSEventClass).IsAssignableFrom(value.GetType) Then
            Throw New ArgumentException("value must be of type RSSEventClass.", "value")
        End If
    End Sub
End Class
''' <summary>
''' Typed list of RSSPropertyComparer entries. It can be read by position or by the ItemPropertyT a
''' comparer names.
''' </summary>
<Serializable()> _
Public Class RSSPropertyComparerCollection
    Inherits System.Collections.CollectionBase

    Public Default Property Item(ByVal index As Integer) As RSSPropertyComparer
        Get
            Return CType(Me.List(index), RSSPropertyComparer)
        End Get
        Set(ByVal value As RSSPropertyComparer)
            Me.List(index) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the first comparer whose Name matches, or Nothing if none does, so callers must
    ''' check for Nothing.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal index As RSSEventClass.ItemPropertyT) As RSSPropertyComparer
        Get
            For i As Integer = 0 To Me.List.Count - 1
                If CType(Me.List.Item(i), RSSPropertyComparer).Name = index Then
                    Return CType(Me.List.Item(i), RSSPropertyComparer)
                End If
            Next

            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Keeps one entry per Name through this path: a match is removed and the new comparer is
    ''' appended at the end, and its new index is returned. With [Title, Link], adding another Title
    ''' comparer gives [Link, Title] and returns 1.
    ''' </summary>
    Public Function Add(ByVal value As RSSPropertyComparer) As Integer
        For i As Integer = 0 To Me.List.Count - 1

            Dim currProp As RSSPropertyComparer = CType(Me.List.Item(i), RSSPropertyComparer)

            If currProp.Name = value.Name Then
                Me.List.Remove(currProp)
                Return (Me.List.Add(value))
            End If
        Next

        Return (Me.List.Add(value))
    End Function
    Public Function IndexOf(ByVal value As RSSPropertyComparer) As Integer
        Return (Me.List.IndexOf(value))
    End Function

    ''' <summary>
    ''' Insert and the integer indexer setter skip the Name check in Add, so a duplicate Name can
    ''' get in through them.
    ''' </summary>
    Public Sub Insert(ByVal index As Integer, ByVal value As RSSPropertyComparer)
        Me.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As RSSPropertyComparer)
        Me.List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As RSSPropertyComparer) As Boolean
        Return (Me.List.Contains(value))
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
    End Sub

    ''' <summary>
    ''' Same type check as the feed item list, here for RSSPropertyComparer.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not GetType(RSSPropertyComparer).IsAssignableFrom(value.GetType) Then
            Throw New ArgumentException("value must be of type RSSPropertyComparer.", "value")
        End If
    End Sub
End Class
''' <summary>
''' One filter rule: which item field to test, the condition to apply, and the value to compare
''' against.
''' </summary>
<Serializable()> _
Public Class RSSPropertyComparer

    Public Sub New(ByVal name As RSSEventClass.ItemPropertyT)
        m_name = name
    End Sub
    ''' <summary>
    ''' Leaves Name at the enum's zero value, Guid, until the property is set.
    ''' </summary>
    Public Sub New()

    End Sub
    Property Name() As RSSEventClass.ItemPropertyT
        Get
            Return m_name
        End Get
        Set(ByVal value As RSSEventClass.ItemPropertyT)
            m_name = value
        End Set
    End Property
    Private m_name As RSSEventClass.ItemPropertyT
    Public Property Condition() As ConditionClass.ConditionCheckT
        Get
            Return m_condition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            m_condition = value
        End Set
    End Property
    Private m_condition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.NotCheck
    Public Property Value() As String
        Get
            Return m_value
        End Get
        Set(ByVal value As String)
            m_value = value
        End Set
    End Property
    Private m_value As String
    ''' <summary>
    ''' Joins the enum names and the value with no separators. Title with NotCheck and "abc" gives
    ''' "TitleNotCheckabc" followed by a newline.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return [Enum].GetName(GetType(RSSEventClass.ItemPropertyT), m_name) & _
        [Enum].GetName(GetType(ConditionClass.ConditionCheckT), m_condition) & _
        m_value & _
        Environment.NewLine
    End Function
End Class
