''' <summary>
''' Describes a script to run from a file path, with a credential identifier and a logon type.
''' </summary>
<Serializable()> Public Class TaskExecuteScriptClass
   Implements ICloneable

   Private strCredential, strFilePath As String
   Private typLogonType As TaskExecuteClass.LogonT

   ''' <summary>
   ''' Credential starts empty and the logon type at NetworkCredentialsOnly; FilePath stays Nothing.
   ''' </summary>
   Public Sub New()
      strCredential = ""
      typLogonType = TaskExecuteClass.LogonT.NetworkCredentialsOnly
   End Sub

   Public Property Credential() As String
      Get
         Return strCredential
      End Get
      Set(ByVal Value As String)
         strCredential = Value
      End Set
   End Property

   Public Property FilePath() As String
      Get
         Return strFilePath
      End Get
      Set(ByVal value As String)
         strFilePath = value
      End Set
   End Property

   Public Property LogonType() As TaskExecuteClass.LogonT
      Get
         Return typLogonType
      End Get
      Set(ByVal Value As TaskExecuteClass.LogonT)
         typLogonType = Value
      End Set
   End Property

   ''' <summary>
   ''' There is no typed CloneType here, so callers cast the returned Object themselves. The copy is
   ''' independent because every field is a string or an enum.
   ''' </summary>
   Public Function Clone() As Object Implements System.ICloneable.Clone
      Return MemberwiseClone()
   End Function

End Class
