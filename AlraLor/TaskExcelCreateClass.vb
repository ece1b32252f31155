' Holds the settings of a task that builds an Excel file: whether data comes from files picked by
' a FileFilterClass or from a Value string, the sheet name, optional headers, column definitions,
' the field separator, text qualifier and newline settings, the output format, where the file
' goes, and an optional password and credential. TaskExcelCreateColumnClass and
' TaskExcelSetCellColumnClass each describe one column's alignment, format, fit and width, and
' they sort by their Order values. Clone on the task copies it member by member and then gives the
' copy its own list of column copies.
Imports System.ComponentModel
Public Class TaskExcelCreateClass
    Implements ICloneable

    ''' <summary>
    ''' Both enumerations number their members from 0 in line order, so FileVariable and File, the
    ''' defaults used below, are 0.
    ''' </summary>
    Public Enum TaskExcelCreateColumnSourceT
        FileVariable
        ColumnDefinition
    End Enum

    Enum ExcelCreateSourceT
        File
        Value
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 6 in line order, with the default Excel2007 at 0; the Description texts
    ''' are display labels read through reflection and do not affect the values.
    ''' </summary>
    Public Enum ExcelFormatT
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
        <Description("Strict XML")>
        StrictXML
    End Enum

    Private typSourceType As ExcelCreateSourceT = ExcelCreateSourceT.File
    Public Property SourceType As ExcelCreateSourceT
        Get
            Return typSourceType
        End Get
        Set(value As ExcelCreateSourceT)
            typSourceType = value
        End Set
    End Property

    ''' <summary>
    ''' Each task creates its own FileFilterClass instance here; a member copy made by Clone refers
    ''' to the same one.
    ''' </summary>
    Private typFileFilter As New FileFilterClass
    Public Property FileFilter As FileFilterClass
        Get
            Return typFileFilter
        End Get
        Set(value As FileFilterClass)
            typFileFilter = value
        End Set
    End Property

    Private strValue As String = String.Empty
    Public Property Value As String
        Get
            Return strValue
        End Get
        Set(value As String)
            strValue = value
        End Set
    End Property

    ''' <summary>
    ''' A new task gets a fixed default sheet name rather than an empty one.
    ''' </summary>
    Private strSheetName As String = "AlraLor"
    Public Property SheetName As String
        Get
            Return strSheetName
        End Get
        Set(value As String)
            strSheetName = value
        End Set
    End Property

    ''' <summary>
    ''' Headers are off by default, with FileVariable as the header source.
    ''' </summary>
    Private bolCreateHeaders As Boolean = False
    Public Property CreateHeaders As Boolean
        Get
            Return bolCreateHeaders
        End Get
        Set(value As Boolean)
            bolCreateHeaders = value
        End Set
    End Property

    Private typColumnHeaderSource As TaskExcelCreateColumnSourceT = TaskExcelCreateColumnSourceT.FileVariable
    Public Property ColumnHeaderSource As TaskExcelCreateColumnSourceT
        Get
            Return typColumnHeaderSource
        End Get
        Set(value As TaskExcelCreateColumnSourceT)
            typColumnHeaderSource = value
        End Set
    End Property

    ''' <summary>
    ''' Created empty with the instance; Clone fills a new list for the copy.
    ''' </summary>
    Private lstColumns As New List(Of TaskExcelCreateColumnClass)
    Public Property Columns As List(Of TaskExcelCreateColumnClass)
        Get
            Return lstColumns
        End Get
        Set(value As List(Of TaskExcelCreateColumnClass))
            lstColumns = value
        End Set
    End Property

    ''' <summary>
    ''' Separator and newline settings reuse the enumerations of TaskSQLOutputSettingsClass,
    ''' defaulting to Tab and CrLf, while the text qualifier starts empty.
    ''' </summary>
    Private typFieldSeparatorChar As TaskSQLOutputSettingsClass.FieldSeparatorCharT = TaskSQLOutputSettingsClass.FieldSeparatorCharT.Tab
    Public Property FieldSeparatorChar As TaskSQLOutputSettingsClass.FieldSeparatorCharT
        Get
            Return typFieldSeparatorChar
        End Get
        Set(value As TaskSQLOutputSettingsClass.FieldSeparatorCharT)
            typFieldSeparatorChar = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String, so the type does not limit it to one character.
    ''' </summary>
    Private strTextQualifierChar As String = String.Empty
    Public Property TextQualifierChar As String
        Get
            Return strTextQualifierChar
        End Get
        Set(value As String)
            strTextQualifierChar = value
        End Set
    End Property

    Private typNewLineChar As TaskSQLOutputSettingsClass.NewLineCharT = TaskSQLOutputSettingsClass.NewLineCharT.CrLf
    Public Property NewLineChar As TaskSQLOutputSettingsClass.NewLineCharT
        Get
            Return typNewLineChar
        End Get
        Set(value As TaskSQLOutputSettingsClass.NewLineCharT)
            typNewLineChar = value
        End Set
    End Property

    Private typExcelFormat As ExcelFormatT = ExcelFormatT.Excel2007
    Public Property ExcelFormat As ExcelFormatT
        Get
            Return typExcelFormat
        End Get
        Set(value As ExcelFormatT)
            typExcelFormat = value
        End Set
    End Property

    ''' <summary>
    ''' Destination starts as NewFolderFileWildCard, with FileMask "*" and Folder as Nothing.
    ''' </summary>
    Private typFileDestinationType As EnumClass.FileDestinationT = EnumClass.FileDestinationT.NewFolderFileWildCard
    Public Property FileDestinationType As EnumClass.FileDestinationT
        Get
            Return typFileDestinationType
        End Get
        Set(value As EnumClass.FileDestinationT)
            typFileDestinationType = value
        End Set
    End Property

    Private strFolder As String
    Public Property Folder As String
        Get
            Return strFolder
        End Get
        Set(value As String)
            strFolder = value
        End Set
    End Property

    Private strFileMask As String = "*"
    Public Property FileMask As String
        Get
            Return strFileMask
        End Get
        Set(value As String)
            strFileMask = value
        End Set
    End Property

    ''' <summary>
    ''' UsePassword starts False and Password as Nothing; the password is held as raw bytes, and
    ''' this class neither encodes nor checks them.
    ''' </summary>
    Private bolUsePassword As Boolean = False
    Public Property UsePassword As Boolean
        Get
            Return bolUsePassword
        End Get
        Set(value As Boolean)
            bolUsePassword = value
        End Set
    End Property

    Private bytPassword() As Byte
    Public Property Password As Byte()
        Get
            Return bytPassword
        End Get
        Set(value As Byte())
            bytPassword = value
        End Set
    End Property

    Private strCredential As String = String.Empty
    Public Property Credential As String
        Get
            Return strCredential
        End Get
        Set(value As String)
            strCredential = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies every field, so at first the copy shares this task's column list; the
    ''' copy then gets a new empty list, and the loop adds a CloneType of each of this task's
    ''' columns to it. A Nothing entry or a Nothing Columns list makes the loop throw.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim objObject As TaskExcelCreateClass = Me.MemberwiseClone()
        'Clone the columns
        objObject.Columns = New List(Of TaskExcelCreateColumnClass)
        ' Columns here is Me's list, still holding the original entries; the copy's list was
        ' already replaced, so adding to it never changes the list being walked.
        For Each item In Columns
            objObject.Columns.Add(item.CloneType)
        Next
        Return objObject
    End Function

    ''' <summary>
    ''' Typed wrapper; the cast holds because Clone returns a TaskExcelCreateClass.
    ''' </summary>
    Public Function CloneType() As TaskExcelCreateClass
        Return CType(Me.Clone, TaskExcelCreateClass)
    End Function
End Class
''' <summary>
''' One output column; instances sort by Order through IComparable and copy themselves with
''' MemberwiseClone.
''' </summary>
Public Class TaskExcelCreateColumnClass
    Implements IComparable
    Implements ICloneable

    ''' <summary>
    ''' Left 0 through Distributed 7, as implicit values in line order.
    ''' </summary>
    Public Enum ExcelHeaderHorizontalAlignmentT
        Left
        Right
        Center
        CenterContinous
        Justify
        General
        Fill
        Distributed
    End Enum

    Private typHorizontalAlignment As ExcelHeaderHorizontalAlignmentT = ExcelHeaderHorizontalAlignmentT.Left
    Public Property HorizontalAlignment As ExcelHeaderHorizontalAlignmentT
        Get
            Return typHorizontalAlignment
        End Get
        Set(value As ExcelHeaderHorizontalAlignmentT)
            typHorizontalAlignment = value
        End Set
    End Property

    ''' <summary>
    ''' Each constructed column gets a new GUID string, but MemberwiseClone runs no initialiser, so
    ''' a clone keeps the same Id as its original.
    ''' </summary>
    Private strId As String = Guid.NewGuid.ToString
    Public Property Id As String
        Get
            Return strId
        End Get
        Set(value As String)
            strId = value
        End Set
    End Property

    Private strHeader As String
    Public Property Header As String
        Get
            Return strHeader
        End Get
        Set(value As String)
            strHeader = value
        End Set
    End Property

    ''' <summary>
    ''' In Excel's number-format codes "@" marks the cell as text; AutoFit starts True and Width
    ''' starts at 0.
    ''' </summary>
    Private strFormat As String = "@"
    Public Property Format As String
        Get
            Return strFormat
        End Get
        Set(value As String)
            strFormat = value
        End Set
    End Property

    Private bolAutoFit As Boolean = True
    Public Property AutoFit As Boolean
        Get
            Return bolAutoFit
        End Get
        Set(value As Boolean)
            bolAutoFit = value
        End Set
    End Property

    Private dblWidth As Double
    Public Property Width As Double
        Get
            Return dblWidth
        End Get
        Set(value As Double)
            dblWidth = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 0, so columns whose Order was never set compare equal, and this method does not
    ''' fix their relative order after a sort.
    ''' </summary>
    Private intOrder As Integer = 0
    Public Property Order As Integer
        Get
            Return intOrder
        End Get
        Set(value As Integer)
            intOrder = value
        End Set
    End Property

    ''' <summary>
    ''' Orders by Order ascending: a column with Order 2 compared with one with Order 5 returns a
    ''' negative number, so it sorts first. The assignment from Object relies on implicit
    ''' conversion, so an object of another type throws InvalidCastException, and Nothing leaves col
    ''' as Nothing, so reading col.Order throws.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Dim col As TaskExcelCreateColumnClass = obj
        Return Me.Order.CompareTo(col.Order)
    End Function

    ''' <summary>
    ''' Member copy; every field is a string, an enumeration value, a Double, an Integer or a
    ''' Boolean, so the copy shares nothing that can change in place.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskExcelCreateColumnClass
        Return CType(Me.Clone, TaskExcelCreateColumnClass)
    End Function
End Class
''' <summary>
''' Same members and behaviour as TaskExcelCreateColumnClass without Header, reusing that class's
''' alignment enumeration.
''' </summary>
Public Class TaskExcelSetCellColumnClass
    Implements IComparable
    Implements ICloneable

    Private typHorizontalAlignment As TaskExcelCreateColumnClass.ExcelHeaderHorizontalAlignmentT = TaskExcelCreateColumnClass.ExcelHeaderHorizontalAlignmentT.Left
    Public Property HorizontalAlignment As TaskExcelCreateColumnClass.ExcelHeaderHorizontalAlignmentT
        Get
            Return typHorizontalAlignment
        End Get
        Set(value As TaskExcelCreateColumnClass.ExcelHeaderHorizontalAlignmentT)
            typHorizontalAlignment = value
        End Set
    End Property

    ''' <summary>
    ''' A new GUID string for each constructed instance; clones keep the original's Id.
    ''' </summary>
    Private strId As String = Guid.NewGuid.ToString
    Public Property Id As String
        Get
            Return strId
        End Get
        Set(value As String)
            strId = value
        End Set
    End Property

    Private strFormat As String = "@"
    Public Property Format As String
        Get
            Return strFormat
        End Get
        Set(value As String)
            strFormat = value
        End Set
    End Property

    Private bolAutoFit As Boolean = True
    Public Property AutoFit As Boolean
        Get
            Return bolAutoFit
        End Get
        Set(value As Boolean)
            bolAutoFit = value
        End Set
    End Property

    Private dblWidth As Double
    Public Property Width As Double
        Get
            Return dblWidth
        End Get
        Set(value As Double)
            dblWidth = value
        End Set
    End Property

    Private intOrder As Integer = 0
    Public Property Order As Integer
        Get
            Return intOrder
        End Get
        Set(value As Integer)
            intOrder = value
        End Set
    End Property

    ''' <summary>
    ''' Same ordering, and the same failure on a foreign type or Nothing, as
    ''' TaskExcelCreateColumnClass.CompareTo.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Dim col As TaskExcelSetCellColumnClass = obj
        Return Me.Order.CompareTo(col.Order)
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskExcelSetCellColumnClass
        Return CType(Me.Clone, TaskExcelSetCellColumnClass)
    End Function
End Class
