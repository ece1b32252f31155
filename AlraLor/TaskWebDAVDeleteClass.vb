''' <summary>
''' Describes removing content from a folder over a WebDAV connection, selected by a text filter and
''' a content filter type.
''' </summary>
<Serializable()> Public Class TaskWebDAVDeleteClass
   Implements ICloneable

   Private strConnectionId, strFolderURL, strContentFilter As String
   Private typContentFilterType As FileFilterClass.ContentFilterT

   ''' <summary>
   ''' Initializes a new instance of the TaskWebDAVDeleteClass class.
   ''' </summary>
   Public Sub New()
      ' The filter defaults to "*" and its type to Files, with an empty connection identifier;
      ' FolderURL stays Nothing.
      strConnectionId = String.Empty
      strContentFilter = "*"
      typContentFilterType = FileFilterClass.ContentFilterT.Files
   End Sub

   Public Property ConnectionId() As String
      Get
         Return strConnectionId
      End Get
      Set(ByVal value As String)
         strConnectionId = value
      End Set
   End Property

   Public Property FolderURL() As String
      Get
         Return strFolderURL
      End Get
      Set(ByVal value As String)
         strFolderURL = value
      End Set
   End Property

   ''' <summary>
   ''' Held as free text; no pattern syntax is checked here.
   ''' </summary>
   Public Property ContentFilter() As String
      Get
         Return strContentFilter
      End Get
      Set(ByVal value As String)
         strContentFilter = value
      End Set
   End Property

   Public Property ContentFilterType() As FileFilterClass.ContentFilterT
      Get
         Return typContentFilterType
      End Get
      Set(ByVal value As FileFilterClass.ContentFilterT)
         typContentFilterType = value
      End Set
   End Property

   ''' <summary>
   ''' Every field is a string or an enum, so the shallow copy shares nothing mutable with the
   ''' original.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskWebDAVDeleteClass
      Return CType(Me.Clone, TaskWebDAVDeleteClass)
   End Function

End Class
