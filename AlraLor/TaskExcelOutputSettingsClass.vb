''' <summary>
''' Holds how read cells are written out as text: a field separator, an optional text qualifier and
''' a row terminator.
''' </summary>
<Serializable()> Public Class TaskExcelOutputSettingsClass
   Implements ICloneable

   Private typFieldSeparatorChar As CellFieldSeparatorCharT
   Private strTextQualifierChar As String
   Private typNewLineChar As RowNewLineCharT

   Public Enum CellFieldSeparatorCharT
      Colon
      Semicolon
      Comma
      Pipe
      Tab
      Blankspace
      None
   End Enum

   Public Enum RowNewLineCharT
      Cr
      CrLf
      Lf
      Comma
   End Enum

   ''' <summary>
   ''' Defaults give tab-separated fields, no text qualifier (an empty string) and CR LF between
   ''' rows.
   ''' </summary>
   Public Sub New()
      typFieldSeparatorChar = CellFieldSeparatorCharT.Tab
      strTextQualifierChar = String.Empty
      typNewLineChar = RowNewLineCharT.CrLf
   End Sub

   Public Property FieldSeparatorChar() As CellFieldSeparatorCharT
      Get
         Return typFieldSeparatorChar
      End Get
      Set(ByVal value As CellFieldSeparatorCharT)
         typFieldSeparatorChar = value
      End Set
   End Property

   ''' <summary>
   ''' The qualifier is free text, so nothing here limits it to one character.
   ''' </summary>
   Public Property TextQualifierChar() As String
      Get
         Return strTextQualifierChar
      End Get
      Set(ByVal value As String)
         strTextQualifierChar = value
      End Set
   End Property

   Public Property NewLineChar() As RowNewLineCharT
      Get
         Return typNewLineChar
      End Get
      Set(ByVal value As RowNewLineCharT)
         typNewLineChar = value
      End Set
   End Property

   ''' <summary>
   ''' All three fields are enums or an immutable string, so this shallow copy is independent, which
   ''' TaskExcelGetCellClass relies on when it copies its Output.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskExcelOutputSettingsClass
      Return CType(Me.Clone, TaskExcelOutputSettingsClass)
   End Function

End Class
