' Holds the settings of a Crystal Reports task: whether output goes to a file or a printer and in
' which export format, the datasource connection with an optional database override, source and
' destination files with credential strings, report parameters, record filters and print settings.
' TaskCrystalReportsParameterClass describes one parameter, and
' TaskCrystalReportsRecordFilterClass pairs a column with a data type from the same enumeration.
' Clone on the task makes a member copy, then gives the copy its own Parameters list of parameter
' copies and a Connections list from TaskClass.CloneList.
Imports System.ComponentModel
Public Class TaskCrystalReportsClass
    Implements ICloneable

    ''' <summary>
    ''' File is 0 and Printer 1; new tasks start with File.
    ''' </summary>
    Enum CrystalReportDestinationT
        File
        Printer
    End Enum

    ''' <summary>
    ''' NoFormat takes the implicit value 0 and every other member has an explicit number from 1 to
    ''' 15, so reordering the lines does not change stored values; for example, PortableDocFormat
    ''' stays 5. The Description texts are display labels read through reflection.
    ''' </summary>
    Enum CrystalReportsExportFormatT
        <Description("No format")> NoFormat
        <Description("Crystal report")> CrystalReport = 1
        <Description("Rich text")> RichText = 2
        <Description("Word")> WordForWindows = 3
        <Description("Excel")> Excel = 4
        <Description("PDF")> PortableDocFormat = 5
        <Description("HTML 3.2")> HTML32 = 6
        <Description("HTML 4.0")> HTML40 = 7
        <Description("Excel record")> ExcelRecord = 8
        <Description("Text")> Text = 9
        <Description("CSV")> CharacterSeparatedValues = 10
        <Description("Tab separated text")> TabSeperatedText = 11
        <Description("Editable RTF")> EditableRTF = 12
        <Description("XML")> Xml = 13
        <Description("RPTR")> RPTR = 14
        <Description("Excel Workbook")> ExcelWorkbook = 15
    End Enum

    ''' <summary>
    ''' Destination starts as File and export format as PortableDocFormat; the two are stored
    ''' separately, so changing one does not reset the other.
    ''' </summary>
    Private typCrystalReportsDestinationType As CrystalReportDestinationT = CrystalReportDestinationT.File
    Property CrystalReportsDestinationType As CrystalReportDestinationT
        Get
            Return Me.typCrystalReportsDestinationType
        End Get
        Set(ByVal value As CrystalReportDestinationT)
            Me.typCrystalReportsDestinationType = value
        End Set
    End Property

    Private typExportFormatType As CrystalReportsExportFormatT = CrystalReportsExportFormatT.PortableDocFormat
    Property ExportFormatType As CrystalReportsExportFormatT
        Get
            Return Me.typExportFormatType
        End Get
        Set(ByVal value As CrystalReportsExportFormatT)
            Me.typExportFormatType = value
        End Set
    End Property

    'Datasource
    Private strConnectionl As String
    ''' <summary>
    ''' The single connection string starts as Nothing, while Connections below is an empty list
    ''' from the start.
    ''' </summary>
    Public Property Connection() As String
        Get
            Return Me.strConnectionl
        End Get
        Set(ByVal value As String)
            Me.strConnectionl = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the caller's list itself, so later edits to that list show up here.
    ''' </summary>
    Private typConnections As New List(Of String)
    Public Property Connections() As List(Of String)
        Get
            Return typConnections
        End Get
        Set(ByVal value As List(Of String))
            typConnections = value
        End Set
    End Property

    Private strDatabaseName As String
    ''' <summary>
    ''' Name of database (if override enabled)
    ''' </summary>
    Public Property DatabaseName() As String
        Get
            Return Me.strDatabaseName
        End Get
        Set(ByVal value As String)
            Me.strDatabaseName = value
        End Set
    End Property

    ''' <summary>
    ''' No initialiser, so the override starts False and DatabaseName starts as Nothing.
    ''' </summary>
    Private bolOverrideDatabase As Boolean
    ''' <summary>
    ''' Override datasource database
    ''' </summary>
    Public Property OverrideDatabase() As Boolean
        Get
            Return Me.bolOverrideDatabase
        End Get
        Set(ByVal value As Boolean)
            Me.bolOverrideDatabase = value
        End Set
    End Property

    'Source
    Private strSourceFile As String = String.Empty
    ''' <summary>
    ''' Source and destination paths and their credential strings all start as empty strings rather
    ''' than Nothing.
    ''' </summary>
    Public Property SourceFile() As String
        Get
            Return Me.strSourceFile
        End Get
        Set(ByVal value As String)
            Me.strSourceFile = value
        End Set
    End Property

    Private strSourceCredential As String = String.Empty
    Public Property SourceCredential() As String
        Get
            Return Me.strSourceCredential
        End Get
        Set(ByVal value As String)
            Me.strSourceCredential = value
        End Set
    End Property

    'Destination file
    Private strDestinationFile As String = String.Empty
    Public Property DestinationFile() As String
        Get
            Return Me.strDestinationFile
        End Get
        Set(ByVal value As String)
            Me.strDestinationFile = value
        End Set
    End Property

    Private strDestinationCredential As String = String.Empty
    Public Property DestinationCredential() As String
        Get
            Return Me.strDestinationCredential
        End Get
        Set(ByVal value As String)
            Me.strDestinationCredential = value
        End Set
    End Property

    'Parameters
    Private lstParameters As New List(Of TaskCrystalReportsParameterClass)
    ''' <summary>
    ''' Created with the instance; Clone replaces the copy's list with one holding CloneType copies
    ''' of each entry, so a cloned task can edit its parameters without touching the original's.
    ''' </summary>
    Property Parameters() As List(Of TaskCrystalReportsParameterClass)
        Get
            Return lstParameters
        End Get
        Set(ByVal value As List(Of TaskCrystalReportsParameterClass))
            lstParameters = value
        End Set
    End Property

    'Record filter
    Private lstRecordFilters As New List(Of TaskCrystalReportsRecordFilterClass)
    ''' <summary>
    ''' Created empty with the instance, like Parameters.
    ''' </summary>
    Property RecordFilters() As List(Of TaskCrystalReportsRecordFilterClass)
        Get
            Return lstRecordFilters
        End Get
        Set(ByVal value As List(Of TaskCrystalReportsRecordFilterClass))
            lstRecordFilters = value
        End Set
    End Property

    ''' <summary>
    ''' A single filter string with no initialiser, so it starts as Nothing, separate from the
    ''' RecordFilters list.
    ''' </summary>
    Private strRecordFilter As String
    Public Property RecordFilter() As String
        Get
            Return Me.strRecordFilter
        End Get
        Set(ByVal value As String)
            Me.strRecordFilter = value
        End Set
    End Property

    'Print settings
    Private strPrinterName As String = String.Empty
    ''' <summary>
    ''' Print settings start as an empty printer name, automatic orientation on, Portrait, all pages
    ''' with an empty Pages string, one copy and collated output.
    ''' </summary>
    Public Property PrinterName() As String
        Get
            Return Me.strPrinterName
        End Get
        Set(ByVal value As String)
            Me.strPrinterName = value
        End Set
    End Property

    Private bolAutoOrientation As Boolean = True
    Public Property AutoOrientation() As Boolean
        Get
            Return Me.bolAutoOrientation
        End Get
        Set(ByVal value As Boolean)
            Me.bolAutoOrientation = value
        End Set
    End Property

    Private typOrientation As PrinterSettingsClass.EnmOrientation = PrinterSettingsClass.EnmOrientation.Portrait
    Public Property Orientation() As PrinterSettingsClass.EnmOrientation
        Get
            Return Me.typOrientation
        End Get
        Set(ByVal value As PrinterSettingsClass.EnmOrientation)
            Me.typOrientation = value
        End Set
    End Property

    Private typPrintRange As PrinterSettingsClass.EnmPrintRange = PrinterSettingsClass.EnmPrintRange.AllPages
    Public Property PrintRange() As PrinterSettingsClass.EnmPrintRange
        Get
            Return Me.typPrintRange
        End Get
        Set(ByVal value As PrinterSettingsClass.EnmPrintRange)
            Me.typPrintRange = value
        End Set
    End Property

    Private strPages As String = String.Empty
    Public Property Pages() As String
        Get
            Return Me.strPages
        End Get
        Set(ByVal value As String)
            Me.strPages = value
        End Set
    End Property

    ''' <summary>
    ''' Int16 holds at most 32767; converting a larger Integer into it at run time throws an
    ''' OverflowException.
    ''' </summary>
    Private shtNoCopies As Int16 = 1
    Public Property NoCopies() As Int16
        Get
            Return Me.shtNoCopies
        End Get
        Set(ByVal value As Int16)
            Me.shtNoCopies = value
        End Set
    End Property

    Private bolCollated As Boolean = True
    Public Property Collated() As Boolean
        Get
            Return Me.bolCollated
        End Get
        Set(ByVal value As Boolean)
            Me.bolCollated = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone runs first and leaves the copy pointing at the original's lists; a fresh
    ''' Parameters list is then filled with each parameter's CloneType, and Connections is replaced
    ''' with TaskClass.CloneList's result. If Parameters is Nothing the For Each throws, and a
    ''' Nothing entry fails at item.CloneType.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Dim objClonedObject As TaskCrystalReportsClass = MemberwiseClone()
        'Parameters
        Dim lstListClone As New List(Of TaskCrystalReportsParameterClass)
        For Each item In objClonedObject.Parameters
            lstListClone.Add(item.CloneType)
        Next
        ' This assignment has to come after the loop: the loop walks the copy's Parameters, which
        ' until this line is still the original's list.
        objClonedObject.Parameters = lstListClone
        'Connections
        objClonedObject.Connections = TaskClass.CloneList(objClonedObject.Connections)
        Return objClonedObject
    End Function

    ''' <summary>
    ''' Typed wrapper over Clone; the cast holds because Clone returns a TaskCrystalReportsClass.
    ''' </summary>
    Public Function CloneType() As TaskCrystalReportsClass
        Return CType(Me.Clone, TaskCrystalReportsClass)
    End Function
End Class

''' <summary>
''' One report parameter: a name, its data type, whether it takes discrete values, a range or both,
''' and two untyped values.
''' </summary>
Public Class TaskCrystalReportsParameterClass
    Implements ICloneable

    ''' <summary>
    ''' Members up to DateTimeField take implicit values 0 to 15, so inserting one among them shifts
    ''' every later implicit value; BitmapField onward are numbered explicitly, leaving no member at
    ''' 16 to 19.
    ''' </summary>
    Enum CrystalReportsDataT
        Int8sField
        Int8uField
        Int16sField
        Int16uField
        Int32sField
        Int32uField
        NumberField
        CurrencyField
        BooleanField
        DateField
        TimeField
        StringField
        TransientMemoField
        PersistentMemoField
        BlobField
        DateTimeField
        BitmapField = 20
        IconField = 21
        PictureField = 22
        OleField = 23
        ChartField = 24
        SameAsInputField = 250
        UnknownField = 255
        DateVariableField = 77777
    End Enum

    ''' <summary>
    ''' DiscreteValue 0, RangeValue 1 and DiscreteAndRangeValue 2, all implicit, so the order of the
    ''' lines fixes the numbers.
    ''' </summary>
    Enum CrystalReportsDiscreteOrRangeKindT
        DiscreteValue
        RangeValue
        DiscreteAndRangeValue
    End Enum

    ''' <summary>
    ''' Starts as Nothing; no check for empty or duplicate names is made here.
    ''' </summary>
    Private strName As String
    Public Property Name() As String
        Get
            Return Me.strName
        End Get
        Set(ByVal value As String)
            Me.strName = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to StringField, which is 11 by the implicit numbering above.
    ''' </summary>
    Private typDataType As CrystalReportsDataT = CrystalReportsDataT.StringField
    Public Property DataType() As CrystalReportsDataT
        Get
            Return Me.typDataType
        End Get
        Set(ByVal value As CrystalReportsDataT)
            Me.typDataType = value
        End Set
    End Property

    Private typDiscreteOrRangeKind As CrystalReportsDiscreteOrRangeKindT = CrystalReportsDiscreteOrRangeKindT.DiscreteValue
    Public Property DiscreteOrRangeKind() As CrystalReportsDiscreteOrRangeKindT
        Get
            Return Me.typDiscreteOrRangeKind
        End Get
        Set(ByVal value As CrystalReportsDiscreteOrRangeKindT)
            Me.typDiscreteOrRangeKind = value
        End Set
    End Property

    ''' <summary>
    ''' Held as Object, so any value fits and nothing checks it against DataType.
    ''' </summary>
    Private objValue1 As Object
    Public Property Value1 As Object
        Get
            Return Me.objValue1
        End Get
        Set(ByVal value As Object)
            Me.objValue1 = value
        End Set
    End Property

    Private objValue2 As Object
    Public Property Value2() As Object
        Get
            Return Me.objValue2
        End Get
        Set(ByVal value As Object)
            Me.objValue2 = value
        End Set
    End Property

    'Extra
    Private bolRequired As Boolean
    ''' <summary>
    ''' If parameter is required by report
    ''' </summary>
    Public Property Required() As Boolean
        Get
            Return Me.bolRequired
        End Get
        Set(ByVal value As Boolean)
            Me.bolRequired = value
        End Set
    End Property

    ''' <summary>
    ''' Starts True, unlike Required, which has no initialiser and starts False.
    ''' </summary>
    Private bolSplitToMultipleValues As Boolean = True
    Public Property SplitToMultipleValues() As Boolean
        Get
            Return Me.bolSplitToMultipleValues
        End Get
        Set(ByVal value As Boolean)
            Me.bolSplitToMultipleValues = value
        End Set
    End Property

    ''' <summary>
    ''' A member copy: the string and enumeration fields become independent, while Value1 and Value2
    ''' still refer to the same objects as the original's.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskCrystalReportsParameterClass
        Return CType(Me.Clone, TaskCrystalReportsParameterClass)
    End Function
End Class

''' <summary>
''' A column name paired with a data type from TaskCrystalReportsParameterClass.CrystalReportsDataT;
''' Column starts as Nothing.
''' </summary>
Public Class TaskCrystalReportsRecordFilterClass

    Private strColumn As String
    Public Property Column() As String
        Get
            Return Me.strColumn
        End Get
        Set(ByVal value As String)
            Me.strColumn = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to StringField, matching the parameter class.
    ''' </summary>
    Private typDataType As TaskCrystalReportsParameterClass.CrystalReportsDataT = TaskCrystalReportsParameterClass.CrystalReportsDataT.StringField
    Public Property DataType() As TaskCrystalReportsParameterClass.CrystalReportsDataT
        Get
            Return Me.typDataType
        End Get
        Set(ByVal value As TaskCrystalReportsParameterClass.CrystalReportsDataT)
            Me.typDataType = value
        End Set
    End Property
End Class
