''' <summary>
''' Holds one macro parameter as an identifier, an untyped value and a TypeCode, and can copy itself
''' shallowly.
''' </summary>
<Serializable()> Public Class OfficeMacroParameterClass
   Implements ICloneable

   Private strId As String
   Private objValue As Object
   Private typType As TypeCode

   ''' <summary>
   ''' A fresh GUID string identifies each new parameter; the type defaults to String and the value
   ''' to Nothing.
   ''' </summary>
   Public Sub New()
      strId = Guid.NewGuid.ToString
      typType = TypeCode.String
   End Sub

   Public Property Id() As String
      Get
         Return strId
      End Get
      Set(ByVal value As String)
         strId = value
      End Set
   End Property

   Public Property Value() As Object
      Get
         Return objValue
      End Get
      Set(ByVal value As Object)
         objValue = value
      End Set
   End Property

   Public Property Type() As TypeCode
      Get
         Return typType
      End Get
      Set(ByVal value As TypeCode)
         typType = value
      End Set
   End Property

   Public Function CloneType() As OfficeMacroParameterClass
      Return CType(Me.Clone, OfficeMacroParameterClass)
   End Function

   ''' <summary>
   ''' The copy keeps the same Id and shares a reference-type Value with the original.
   ''' </summary>
   Public Function Clone() As Object Implements System.ICloneable.Clone
      Return MemberwiseClone()
   End Function
End Class
