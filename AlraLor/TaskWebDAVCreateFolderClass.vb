''' <summary>
''' Describes creating a folder over a WebDAV connection, given a connection identifier and a folder
''' URL.
''' </summary>
<Serializable()> Public Class TaskWebDAVCreateFolderClass
   Implements ICloneable

   Private strConnectionId, strURLFolder As String

   ''' <summary>
   ''' Initializes a new instance of the TaskWebDAVCreateFolderClass class.
   ''' </summary>
   Public Sub New()
      ' Only the connection identifier is set, to an empty string; the folder URL stays Nothing.
      strConnectionId = String.Empty
   End Sub

   Public Property ConnectionId() As String
      Get
         Return strConnectionId
      End Get
      Set(ByVal value As String)
         strConnectionId = value
      End Set
   End Property

   ''' <summary>
   ''' Backed by the field strURLFolder, which is the name runtime serialization records.
   ''' </summary>
   Public Property FolderURL() As String
      Get
         Return strURLFolder
      End Get
      Set(ByVal value As String)
         strURLFolder = value
      End Set
   End Property

   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskWebDAVCreateFolderClass
      Return CType(Me.Clone, TaskWebDAVCreateFolderClass)
   End Function

End Class
