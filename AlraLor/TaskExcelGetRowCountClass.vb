''' <summary>
''' Describes a task on one worksheet of an Excel file, given by path, credential and worksheet
''' choice.
''' </summary>
<Serializable()> Public Class TaskExcelGetRowCountClass
   Inherits TaskExcelCommonClass
   Implements ICloneable

   Private strPath, strCredential As String
   Private typWorksheetType As ExcelWorksheetT
   Private strWorksheet As String


   ''' <summary>
   ''' Only the worksheet choice is set, to First; Path, Credential and Worksheet stay Nothing.
   ''' </summary>
   Public Sub New()
      typWorksheetType = ExcelWorksheetT.First
   End Sub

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

   Public Property WorksheetType() As ExcelWorksheetT
      Get
         Return typWorksheetType
      End Get
      Set(ByVal value As ExcelWorksheetT)
         typWorksheetType = value
      End Set
   End Property

   Public Property Worksheet() As String
      Get
         Return strWorksheet
      End Get
      Set(ByVal value As String)
         strWorksheet = value
      End Set
   End Property

   ''' <summary>
   ''' Every field is a string or an enum, and strings are immutable, so reassigning a property on
   ''' this shallow copy never affects the source.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskExcelGetRowCountClass
      Return CType(Me.Clone, TaskExcelGetRowCountClass)
   End Function

End Class
