''' <summary>
''' Describes one function parameter by an identifier, a TypeCode and an untyped value, and can copy
''' itself shallowly.
''' </summary>
<Serializable()> Public Class FunctionParameterClass
   Implements ICloneable

   Private strParameterId As String
   Private typParameterType As TypeCode
   Private objParameterValue As Object

   ''' <summary>
   ''' Each new instance gets a fresh GUID string as its identifier; the type defaults to Int32
   ''' while the value stays Nothing.
   ''' </summary>
   Public Sub New()
      strParameterId = Guid.NewGuid.ToString
      typParameterType = TypeCode.Int32
   End Sub

   Public Property ParameterId() As String
      Get
         Return strParameterId
      End Get
      Set(ByVal value As String)
         strParameterId = value
      End Set
   End Property

   Public Property ParameterType() As TypeCode
      Get
         Return typParameterType
      End Get
      Set(ByVal value As TypeCode)
         typParameterType = value
      End Set
   End Property

   Public Property ParameterValue() As Object
      Get
         Return objParameterValue
      End Get
      Set(ByVal value As Object)
         objParameterValue = value
      End Set
   End Property

   ''' <summary>
   ''' The copy keeps the same ParameterId, so a clone and its source cannot be told apart by
   ''' identifier until one of them is reassigned.
   ''' </summary>
   Public Function Clone() As Object Implements System.ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As FunctionParameterClass
      Return CType(Me.Clone, FunctionParameterClass)
   End Function

End Class
