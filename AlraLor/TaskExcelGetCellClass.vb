''' <summary>
''' Describes a task that reads cells from one worksheet of an Excel file. It holds the file and
''' credential, which worksheet to use, how the cell or range is addressed and how the read values
''' are written out. Its Clone differs from the other Excel task classes by giving the copy its own
''' output settings.
''' </summary>
<Serializable()> Public Class TaskExcelGetCellClass
   Inherits TaskExcelCommonClass
   Implements ICloneable

   Private strPath, strCredential As String
   Private typWorksheetType As ExcelWorksheetT
   Private strWorksheet As String
   Private typCellCoordinateType As CellCoordinateT
   ''' <summary>
   ''' Start cell of a single cell or range, given as row and column numbers or as a reference such
   ''' as A1, all held as strings.
   ''' </summary>
   Private strCellRow, strCellColumn, strCellReference As String
   ''' <summary>
   ''' End cell of a range, in the same two forms as the start cell.
   ''' </summary>
   Private strEndCellRow, strEndCellColumn, strEndCellReference As String
   Private strNoColumns As String
   Private typOutput As TaskExcelOutputSettingsClass

   ''' <summary>
   ''' The defaults keep both forms in agreement: row 1, column 1 is cell A1 and row 2, column 2 is
   ''' B2. Path, Credential and Worksheet stay Nothing, and NoColumns starts at "1".
   ''' </summary>
   Public Sub New()
      typWorksheetType = ExcelWorksheetT.First
      typCellCoordinateType = CellCoordinateT.ByPosition
      strCellRow = "1"
      strCellColumn = "1"
      strCellReference = "A1"
      strEndCellRow = "2"
      strEndCellColumn = "2"
      strEndCellReference = "B2"
      strNoColumns = "1"
      typOutput = New TaskExcelOutputSettingsClass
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

   Public Property CellCoordinateType() As CellCoordinateT
      Get
         Return typCellCoordinateType
      End Get
      Set(ByVal value As CellCoordinateT)
         typCellCoordinateType = value
      End Set
   End Property

   Public Property CellRow() As String
      Get
         Return strCellRow
      End Get
      Set(ByVal value As String)
         strCellRow = value
      End Set
   End Property

   Public Property CellColumn() As String
      Get
         Return strCellColumn
      End Get
      Set(ByVal value As String)
         strCellColumn = value
      End Set
   End Property

   Public Property CellReference() As String
      Get
         Return strCellReference
      End Get
      Set(ByVal value As String)
         strCellReference = value
      End Set
   End Property

   Public Property EndCellRow() As String
      Get
         Return strEndCellRow
      End Get
      Set(ByVal value As String)
         strEndCellRow = value
      End Set
   End Property

   Public Property EndCellColumn() As String
      Get
         Return strEndCellColumn
      End Get
      Set(ByVal value As String)
         strEndCellColumn = value
      End Set
   End Property

   Public Property EndCellReference() As String
      Get
         Return strEndCellReference
      End Get
      Set(ByVal value As String)
         strEndCellReference = value
      End Set
   End Property

   Public Property NoColumns() As String
      Get
         Return strNoColumns
      End Get
      Set(ByVal value As String)
         strNoColumns = value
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
   ''' Takes a shallow copy, then replaces the shared Output with Output.CloneType, so editing the
   ''' copy's separator or line-end settings leaves the original untouched. Output must not be
   ''' Nothing here, since CloneType is called on it. The other fields are enums or immutable
   ''' strings, so the shallow copy already makes them independent.
   ''' </summary>
   Public Function Clone() As Object Implements ICloneable.Clone
      Dim objClone As New TaskExcelGetCellClass
      objClone = CType(Me.MemberwiseClone, TaskExcelGetCellClass)
      objClone.Output = Me.Output.CloneType
      Return objClone
   End Function

   Public Function CloneType() As TaskExcelGetCellClass
      Return CType(Me.Clone, TaskExcelGetCellClass)
   End Function

End Class
