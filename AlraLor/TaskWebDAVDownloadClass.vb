''' <summary>
''' Describes fetching files that match a mask from a WebDAV folder into a destination folder, over
''' a given connection with a credential identifier.
''' </summary>
<Serializable()> Public Class TaskWebDAVDownloadClass
   Implements ICloneable

   Private strConnectionId, strURLFolder, strFileMask, strDestinationFolder, strCredential As String

   ''' <summary>
   ''' Initializes a new instance of the TaskWebDAVDownloadClass class.
   ''' </summary>
   Public Sub New()
      ' Connection and credential start as empty strings and the mask as "*"; URLFolder and
      ' DestinationFolder stay Nothing until set.
      strConnectionId = String.Empty
      strFileMask = "*"
      strCredential = ""
   End Sub

   Public Property ConnectionId() As String
      Get
         Return strConnectionId
      End Get
      Set(ByVal value As String)
         strConnectionId = value
      End Set
   End Property

   Public Property URLFolder() As String
      Get
         Return strURLFolder
      End Get
      Set(ByVal value As String)
         strURLFolder = value
      End Set
   End Property

   Public Property FileMask() As String
      Get
         Return strFileMask
      End Get
      Set(ByVal value As String)
         strFileMask = value
      End Set
   End Property

   Public Property DestinationFolder() As String
      Get
         Return strDestinationFolder
      End Get
      Set(ByVal value As String)
         strDestinationFolder = value
      End Set
   End Property

   ''' <summary>
   ''' Unlike the other WebDAV task classes, this one carries a credential as well as a connection
   ''' identifier.
   ''' </summary>
   Public Property Credential() As String
      Get
         Return strCredential
      End Get
      Set(ByVal value As String)
         strCredential = value
      End Set
   End Property

   ''' <summary>
   ''' All five fields are strings, so the shallow copy is independent.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskWebDAVDownloadClass
      Return CType(Me.Clone, TaskWebDAVDownloadClass)
   End Function
End Class
