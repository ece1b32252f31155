''' <summary>
''' Describes a PowerShell script to run, taken either from a file or from inline text, with a
''' credential identifier.
''' </summary>
<Serializable()> Public Class TaskPowerShellClass
   ''' <summary>
   ''' Has a single member, Default.
   ''' </summary>
   Public Enum PowerShellAuthenticationMechanismT
      [Default]
   End Enum

   ''' <summary>
   ''' Execute script
   ''' </summary>
   Public Enum ScriptSourceT
      ''' <summary>
      ''' File
      ''' </summary>
      [File]

      ''' <summary>
      ''' Text
      ''' </summary>
      Text
   End Enum

   Private typScriptSource As ScriptSourceT
   Private strCredential, strFile, strText As String

   ''' <summary>
   ''' The source defaults to Text with an empty credential; File and Text stay Nothing.
   ''' </summary>
   Public Sub New()
      typScriptSource = ScriptSourceT.Text
      strCredential = String.Empty
   End Sub

   Public Property ScriptSource() As ScriptSourceT
      Get
         Return typScriptSource
      End Get
      Set(ByVal value As ScriptSourceT)
         typScriptSource = value
      End Set
   End Property

   Public Property Credential() As String
      Get
         Return strCredential
      End Get
      Set(ByVal Value As String)
         strCredential = Value
      End Set
   End Property

   Public Property File() As String
      Get
         Return strFile
      End Get
      Set(ByVal Value As String)
         strFile = Value
      End Set
   End Property

   Public Property Text() As String
      Get
         Return strText
      End Get
      Set(ByVal Value As String)
         strText = Value
      End Set
   End Property

   ''' <summary>
   ''' The class does not implement ICloneable, so this is its only copy method; MemberwiseClone is
   ''' enough because every field is a string or an enum.
   ''' </summary>
   Public Function CloneType() As TaskPowerShellClass
      Return CType(Me.MemberwiseClone, TaskPowerShellClass)
   End Function

End Class
