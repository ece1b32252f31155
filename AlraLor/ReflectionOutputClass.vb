''' <summary>
''' Keeps one serializable choice of reflection output format, starting as ToString and changed only
''' through its property.
''' </summary>
<Serializable()> Public Class ReflectionOutputClass

   ''' <summary>
   ''' By position, ToString = 0 and XML = 1. ToString is the default.
   ''' </summary>
   Public Enum ReflectionOutputT
      ToString
      XML
   End Enum

   Private typReflectionOutputType As ReflectionOutputT

   Public Sub New()
      typReflectionOutputType = ReflectionOutputT.ToString
   End Sub

   Public Property ReflectionOutputType() As ReflectionOutputT
      Get
         Return typReflectionOutputType
      End Get
      Set(ByVal value As ReflectionOutputT)
         ' Values are stored without a range check, so an integer cast outside the enum's members
         ' is kept unchanged.
         typReflectionOutputType = value
      End Set
   End Property

End Class
