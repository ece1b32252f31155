''' <summary>
''' Describes one named parameter as a name, a type name kept as a string and an untyped value, and
''' can copy itself.
''' </summary>
<Serializable()> Public Class DotNetParameterClass
   Implements ICloneable


   Private strParameterName, strObjectType As String
   Private typObjectValue As Object

   ''' <summary>
   ''' Only the name is initialized; ObjectType and ObjectValue stay Nothing until set.
   ''' </summary>
   Public Sub New()
      strParameterName = String.Empty
   End Sub

   Public Property ParameterName() As String
      Get
         Return strParameterName
      End Get
      Set(ByVal value As String)
         strParameterName = value
      End Set
   End Property

   Public Property ObjectType() As String
      Get
         Return strObjectType
      End Get
      Set(ByVal value As String)
         strObjectType = value
      End Set
   End Property

   Public Property ObjectValue() As Object
      Get
         Return typObjectValue
      End Get
      Set(ByVal value As Object)
         typObjectValue = value
      End Set
   End Property

   ''' <summary>
   ''' MemberwiseClone copies the fields shallowly, so a reference-type ObjectValue is shared
   ''' between the copy and the original.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As DotNetParameterClass
      Return CType(Me.Clone, DotNetParameterClass)
   End Function

End Class
