' Describes an Excel conversion task: which files to pick, what format to convert them to, where
' to save the result, which worksheet and columns to use, and how text output is laid out. The two
' enums carry Description attributes from System.ComponentModel, which is why that namespace is
' imported; each attribute gives a choice a readable label. Every other setting is stored as set,
' with defaults supplied by the constructor.
Imports System.ComponentModel

''' <summary>
''' Inherits ExcelWorksheetT from TaskExcelCommonClass, which WorksheetType uses.
''' </summary>
<Serializable()> Public Class TaskExcelConvertClass
   Inherits TaskExcelCommonClass
   Implements ICloneable

   Private objFileFilter As FileFilterClass
   Private typExcelConvertType As ExcelConvertT
   Private typSaveTo As ExcelConvertSaveToT
   Private typWorksheetType As ExcelWorksheetT
   Private strWorksheet As String
   Private strColumnStart, strColumnEnd As String
   Private strFolder, strFileMask As String
   Private typOutput As TaskExcelOutputSettingsClass

   ''' <summary>
   ''' Each member's Description gives the text that goes with it; for example, SameFile is labelled
   ''' as overwriting the source file.
   ''' </summary>
   Public Enum ExcelConvertSaveToT
      <Description("Overwrite the source file")>
      SameFile

      <Description("Use same file name but change extension (if different)")>
      SameFolderNewFileExtension

      <Description("Use same folder but with wild card on file")>
      SameFolderFileWildCard

      <Description("Use new folder and wild card on file")>
      NewFolderFileWildCard
   End Enum

   Public Enum ExcelConvertT
      <Description("Text file")>
      TextFile

      <Description("Excel 2007")>
      Excel2007

      <Description("Excel 2007 - Macro Enabled")>
      Excel2007MacroEnabled

      <Description("Excel 2007 - Macro Enabled Template")>
      Excel2007MacroEnabledTemplate

      <Description("Excel 2007 - Template")>
      Excel2007Template

      <Description("Excel 97 To 2003")>
      Excel97To2003

      <Description("Excel 97 To 2003 - Template")>
      Excel97To2003Template
   End Enum

   ''' <summary>
   ''' Defaults convert to a text file saved beside the source with a new extension, read from the
   ''' first worksheet, with ColumnStart "1", ColumnEnd "2" and a file mask of "*". Worksheet and
   ''' Folder stay Nothing. FileFilter and Output get new instances, so they are not Nothing on a
   ''' fresh object.
   ''' </summary>
   Public Sub New()
      objFileFilter = New FileFilterClass
      typExcelConvertType = ExcelConvertT.TextFile
      typSaveTo = ExcelConvertSaveToT.SameFolderNewFileExtension
      typWorksheetType = ExcelWorksheetT.First
      strColumnStart = "1"
      strColumnEnd = "2"
      strFileMask = "*"
      typOutput = New TaskExcelOutputSettingsClass
   End Sub

   Public Property FileFilter() As FileFilterClass
      Get
         Return objFileFilter
      End Get
      Set(ByVal value As FileFilterClass)
         objFileFilter = value
      End Set
   End Property

   Public Property ExcelConvertType() As ExcelConvertT
      Get
         Return typExcelConvertType
      End Get
      Set(ByVal value As ExcelConvertT)
         typExcelConvertType = value
      End Set
   End Property

   Public Property SaveTo() As ExcelConvertSaveToT
      Get
         Return typSaveTo
      End Get
      Set(ByVal value As ExcelConvertSaveToT)
         typSaveTo = value
      End Set
   End Property

   ''' <summary>
   ''' Worksheet type
   ''' </summary>
   Public Property WorksheetType() As ExcelWorksheetT
      Get
         Return typWorksheetType
      End Get
      Set(ByVal value As ExcelWorksheetT)
         typWorksheetType = value
      End Set
   End Property

   ''' <summary>
   ''' Worksheet
   ''' </summary>
   Public Property Worksheet() As String
      Get
         Return strWorksheet
      End Get
      Set(ByVal value As String)
         strWorksheet = value
      End Set
   End Property

   ''' <summary>
   ''' Columns are kept as strings, so "1" and "2" are text and no numeric check is made here.
   ''' </summary>
   Public Property ColumnStart() As String
      Get
         Return strColumnStart
      End Get
      Set(ByVal value As String)
         strColumnStart = value
      End Set
   End Property

   Public Property ColumnEnd() As String
      Get
         Return strColumnEnd
      End Get
      Set(ByVal value As String)
         strColumnEnd = value
      End Set
   End Property

   Public Property Folder() As String
      Get
         Return strFolder
      End Get
      Set(ByVal value As String)
         strFolder = value
      End Set
   End Property

   Public Property FileMask() As String
      Get
         Return strFileMask
      End Get
      Set(ByVal value As String)
         strFileMask = value
      End Set
   End Property

   Public Property Output() As TaskExcelOutputSettingsClass
      Get
         Return typOutput
      End Get
      Set(ByVal value As TaskExcelOutputSettingsClass)
         typOutput = value
      End Set
   End Property

   ''' <summary>
   ''' MemberwiseClone is shallow, so the copy shares FileFilter and Output with the original;
   ''' changing output settings through the copy also changes the source.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Return Me.MemberwiseClone
   End Function

   Public Function CloneType() As TaskExcelConvertClass
      Return CType(Me.Clone, TaskExcelConvertClass)
   End Function

End Class
