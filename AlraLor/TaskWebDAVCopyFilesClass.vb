''' <summary>
''' Describes copying items over a WebDAV connection from a source to a destination, filtered by a
''' name mask and a content filter type, with a Delete flag.
''' </summary>
<Serializable()> Public Class TaskWebDAVCopyFilesClass
   Implements ICloneable

   Private strConnectionId As String
   Private strSource, strContentMask, strDestination As String
   Private typContentFilterType As FileFilterClass.ContentFilterT
   Private bolDelete As Boolean

   ''' <summary>
   ''' Initializes a new instance of the TaskWebDAVCopyFilesClass class.
   ''' </summary>
   Public Sub New()
      ' Defaults are an empty connection identifier, mask "*", content filter Files and Delete
      ' False; Source and Destination stay Nothing.
      strConnectionId = String.Empty
      strContentMask = "*"
      typContentFilterType = FileFilterClass.ContentFilterT.Files
      bolDelete = False
   End Sub

   Public Property ConnectionId() As String
      Get
         Return strConnectionId
      End Get
      Set(ByVal value As String)
         strConnectionId = value
      End Set
   End Property

   Public Property Source() As String
      Get
         Return strSource
      End Get
      Set(ByVal value As String)
         strSource = value
      End Set
   End Property

   Public Property ContentMask() As String
      Get
         Return strContentMask
      End Get
      Set(ByVal value As String)
         strContentMask = value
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

   Public Property Destination() As String
      Get
         Return strDestination
      End Get
      Set(ByVal value As String)
         strDestination = value
      End Set
   End Property

   Public Property Delete() As Boolean
      Get
         Return bolDelete
      End Get
      Set(ByVal value As Boolean)
         bolDelete = value
      End Set
   End Property

   ''' <summary>
   ''' Every field is a string, an enum or a Boolean, so the shallow copy is fully independent of
   ''' the original.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   ''' <summary>
   ''' Returns Clone's result cast to this type, sparing callers the cast from Object.
   ''' </summary>
   Public Function CloneType() As TaskWebDAVCopyFilesClass
      Return CType(Me.Clone, TaskWebDAVCopyFilesClass)
   End Function

End Class
