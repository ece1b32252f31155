''' <summary>
''' Describes a task on one Excel file given by path and credential, with no other settings.
''' </summary>
<Serializable()> Public Class TaskExcelRecalculateClass
   Inherits TaskExcelCommonClass
   Implements ICloneable

   ''' <summary>
   ''' No constructor is declared, so both strings start as Nothing.
   ''' </summary>
   Private strPath, strCredential As String

   Public Property Path() As String
      Get
         Return strPath
      End Get
      Set(ByVal value As String)
         strPath = value
      End Set
   End Property

   Public Property Credential() As String
      Get
         Return strCredential
      End Get
      Set(ByVal value As String)
         strCredential = value
      End Set
   End Property

   ''' <summary>
   ''' Both fields are strings, so the shallow copy is independent.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskExcelRecalculateClass
      Return CType(Me.Clone, TaskExcelRecalculateClass)
   End Function

End Class
