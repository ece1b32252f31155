''' <summary>
''' TaskOfficeMacroExecuteClass Class
''' </summary>
<Serializable()> Public Class TaskOfficeMacroExecuteClass
   Inherits TaskOfficeMacroClass


   ''' <summary>
   ''' No constructor here sets this, so it defaults to False.
   ''' </summary>
   Private bolUseCredentials As Boolean
   ''' <summary>
   ''' User name, password and domain are held as byte arrays rather than strings. They stay Nothing
   ''' until set, and a copy made through the inherited Clone shares the same arrays.
   ''' </summary>
   Private bytUserName, bytPassword, bytDomain As Byte()

   Public Property UseCredentials() As Boolean
      Get
         Return bolUseCredentials
      End Get
      Set(ByVal value As Boolean)
         bolUseCredentials = value
      End Set
   End Property


   Public Property UserName() As Byte()
      Get
         Return bytUserName
      End Get
      Set(ByVal Value As Byte())
         bytUserName = Value
      End Set
   End Property


   Public Property Password() As Byte()
      Get
         Return bytPassword
      End Get
      Set(ByVal Value As Byte())
         bytPassword = Value
      End Set
   End Property

   Public Property Domain() As Byte()
      Get
         Return bytDomain
      End Get
      Set(ByVal Value As Byte())
         bytDomain = Value
      End Set
   End Property
End Class
