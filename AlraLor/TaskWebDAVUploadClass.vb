''' <summary>
''' Describes sending files chosen by a file filter to a WebDAV folder over a given connection.
''' </summary>
<Serializable()> Public Class TaskWebDAVUploadClass
   Implements ICloneable

   Private strConnectionId, strURLFolder As String
   Private objFileFilter As FileFilterClass

   ''' <summary>
   ''' Initializes a new instance of the TaskWebDAVUploadClass class.
   ''' </summary>
   Public Sub New()
      ' A FileFilterClass instance is created, so FileFilter is not Nothing on a new object;
      ' URLFolder stays Nothing.
      strConnectionId = String.Empty
      objFileFilter = New FileFilterClass
   End Sub

   Public Property ConnectionId() As String
      Get
         Return strConnectionId
      End Get
      Set(ByVal value As String)
         strConnectionId = value
      End Set
   End Property

   Public Property FileFilter() As FileFilterClass
      Get
         Return objFileFilter
      End Get
      Set(ByVal value As FileFilterClass)
         objFileFilter = value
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

   ''' <summary>
   ''' MemberwiseClone is shallow, so the copy and the original share one FileFilter object, and
   ''' changes to it through either are seen by both.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskWebDAVUploadClass
      Return CType(Me.Clone, TaskWebDAVUploadClass)
   End Function

End Class
