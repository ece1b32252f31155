' Carries the result of inspecting an assembly: the assembly description, its path, a success flag
' with an error message, and a list of binding settings. The list is created up front, so callers
' can add bindings without first creating it.
Namespace Messages

   <Serializable()> Public Class AssemblyInfoClass
      Private typMRAssembly As MRAssembly
      Private strDLLPath As String
      Private bolSuccess As Boolean
      Private strError As String
      Private kvpBindings As List(Of BindingInfoClass)

      ''' <summary>
      ''' MRAssembly starts as Nothing and Success as False, so an object nobody filled in reads as
      ''' a failed result; the BindingInfo setter can still replace the list with Nothing.
      ''' </summary>
      Public Sub New()
         typMRAssembly = Nothing
         kvpBindings = New List(Of BindingInfoClass)
      End Sub

      ''' <summary>
      ''' A object holding info about the assembly
      ''' </summary>
      Public Property MRAssembly() As MRAssembly
         Get
            Return typMRAssembly
         End Get
         Set(ByVal value As MRAssembly)
            typMRAssembly = value
         End Set
      End Property

      ''' <summary>
      ''' The Path to the assembly
      ''' </summary>
      Public Property DLLPath() As String
         Get
            Return strDLLPath
         End Get
         Set(ByVal value As String)
            strDLLPath = value
         End Set
      End Property

      Public Property Success() As Boolean
         Get
            Return bolSuccess
         End Get
         Set(ByVal value As Boolean)
            bolSuccess = value
         End Set
      End Property

      ''' <summary>
      ''' The constructor leaves this as Nothing rather than an empty string.
      ''' </summary>
      Public Property ErrorMessage() As String
         Get
            Return strError
         End Get
         Set(ByVal value As String)
            strError = value
         End Set
      End Property

      ''' <summary>
      ''' Binding info for the WCF interface, supposing the path is an WCF interface
      ''' </summary>
      Public Property BindingInfo() As List(Of BindingInfoClass)
         Get
            Return kvpBindings
         End Get
         Set(ByVal value As List(Of BindingInfoClass))
            kvpBindings = value
         End Set
      End Property

   End Class

End Namespace
