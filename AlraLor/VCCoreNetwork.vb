' Holds the settings for several kinds of task: job reports, syslog messages, XendApp messages,
' MSMQ message deletion and sending, queue listing requests, and FTP copy or move. These classes
' mostly store values and do little work themselves. TaskJobReportClass also defines the layout
' types that describe a report: style, fonts, column descriptors and the job and task rows. Most
' task classes implement ICloneable the same way. MemberwiseClone copies the value fields and
' strings. Reference members that a clone must not share, such as lists, styles, connections and
' filters, are then replaced with fresh copies.
Option Explicit On
Option Strict On

Imports System.ComponentModel

''' <summary>
''' Settings for one report task: output format, job selection, columns, time range, printer options
''' and visual style. Clone returns a copy that does not share its lists or its style with the
''' original.
''' </summary>
Public Class TaskJobReportClass
    Implements ICloneable
    ''' <summary>
    ''' Values are implicit and follow declaration order, so PDF is 0 and OutputHTML is 6. Inserting
    ''' or reordering members changes the number of every member after the change.
    ''' </summary>
    Public Enum JobReportOutputT
        PDF
        HTML
        Printer
        CSV
        Excel
        OutputCSV
        OutputHTML
    End Enum

    Public Enum JobRangeT
        AllJobs
        SpecificJobs
        SpecificJobGroup
    End Enum

    Public Enum JobReportTimeRangeT
        LastState
        History
    End Enum

    ''' <summary>
    ''' Maps a user id string to a string. Nothing in this class calls it.
    ''' </summary>
    Public Delegate Function JobServerOutputDelegate(strUserId As String) As String
    ''' <summary>
    ''' Column value formatter used by the column descriptors. It receives the raw value, the header
    ''' and property names, and the source object ByRef, so the callee can replace the caller's
    ''' reference to that object.
    ''' </summary>
    Public Delegate Function JobOutputDelegate(value As Object, headerName As String, propertyName As String, ByRef sourceObject As Object) As String

    ''' <summary>
    ''' Default output is OutputCSV, which has the value 6, not the plain CSV member.
    ''' </summary>
    Private typJobReportOutputType As JobReportOutputT = JobReportOutputT.OutputCSV
    Private strCredential As String = ""
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until set, unlike the other string fields, which
    ''' start empty.
    ''' </summary>
    Private strFilePath As String
    ''' <summary>
    ''' Each instance creates its own style. Clone gives the copy a separate style through
    ''' CopyStyle, so changing fonts on one copy does not affect the other.
    ''' </summary>
    Private typJobReportStyle As New JobReportStyle
    Private typJobRangeType As JobRangeT = JobRangeT.AllJobs
    Private strSpecificJobGroup As String = String.Empty
    ''' <summary>
    ''' JobRangeType decides which of SpecificJobs and SpecificJobGroup is relevant. Both are stored
    ''' whatever the range type is.
    ''' </summary>
    Private lstSpecificJobs As New List(Of String)
    Private lstJobColumns As New List(Of String)
    Private lstTaskColumns As New List(Of String)
    Private typJobReportTimeRangeType As JobReportTimeRangeT = JobReportTimeRangeT.LastState
    ''' <summary>
    ''' Both time bounds are kept as placeholder text, not parsed dates. Nothing in this class
    ''' evaluates them, so whatever reads them must resolve the braces first.
    ''' </summary>
    Private typTimeRangeFrom As String = "{DATENOWADD(Weeks|-1|yyyy-MM-dd 00:00:00)}"
    Private typTimeRangeTo As String = "{DATEFORMAT(yyyy-MM-dd HH:mm)}"
    Private strPrinterName As String = String.Empty
    ''' <summary>
    ''' Manual orientation, print range, pages and copy count sit beside this flag. This class does
    ''' nothing to enforce which of them apply.
    ''' </summary>
    Private bolAutoOrientation As Boolean = True
    Private typOrientation As PrinterSettingsClass.EnmOrientation = PrinterSettingsClass.EnmOrientation.Portrait
    Private typPrintRange As PrinterSettingsClass.EnmPrintRange = PrinterSettingsClass.EnmPrintRange.AllPages
    Private strPages As String = String.Empty
    ''' <summary>
    ''' Copy count is a Short that starts at 1. The setter accepts zero or negative values without
    ''' checking.
    ''' </summary>
    Private shtNoCopies As Short = 1

    Public Property JobReportOutputType() As JobReportOutputT
        Get
            Return typJobReportOutputType
        End Get
        Set(ByVal value As JobReportOutputT)
            typJobReportOutputType = value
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

    Public Property FilePath() As String
        Get
            Return strFilePath
        End Get
        Set(ByVal value As String)
            strFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the caller's instance as it is, so a style passed in here stays shared
    ''' with the caller until Clone makes a copy.
    ''' </summary>
    Public Property JobReportStyle() As JobReportStyle
        Get
            Return typJobReportStyle
        End Get

        Set(ByVal value As JobReportStyle)
            typJobReportStyle = value
        End Set
    End Property

    Public Property JobRangeType() As JobRangeT
        Get
            Return typJobRangeType
        End Get
        Set(ByVal value As JobRangeT)
            typJobRangeType = value
        End Set
    End Property

    Public Property SpecificJobGroup As String
        Get
            Return strSpecificJobGroup
        End Get
        Set(ByVal value As String)
            strSpecificJobGroup = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the live list, so callers can add or remove items in place. The setter
    ''' also accepts Nothing, which Clone tolerates.
    ''' </summary>
    Public Property SpecificJobs() As List(Of String)
        Get
            Return lstSpecificJobs
        End Get
        Set(ByVal value As List(Of String))
            lstSpecificJobs = value
        End Set
    End Property


    Public Property JobColumns() As List(Of String)
        Get
            Return lstJobColumns
        End Get
        Set(ByVal value As List(Of String))
            lstJobColumns = value
        End Set
    End Property

    Public Property TaskColumns() As List(Of String)
        Get
            Return lstTaskColumns
        End Get
        Set(ByVal value As List(Of String))
            lstTaskColumns = value
        End Set
    End Property

    Public Property JobReportTimeRangeType() As JobReportTimeRangeT
        Get
            Return typJobReportTimeRangeType
        End Get
        Set(ByVal value As JobReportTimeRangeT)
            typJobReportTimeRangeType = value
        End Set
    End Property

    Public Property TimeRangeFrom() As String
        Get
            Return typTimeRangeFrom
        End Get
        Set(ByVal value As String)
            typTimeRangeFrom = value
        End Set
    End Property

    Public Property TimeRangeTo() As String
        Get
            Return typTimeRangeTo
        End Get
        Set(ByVal value As String)
            typTimeRangeTo = value
        End Set
    End Property

    Public Property PrinterName() As String
        Get
            Return strPrinterName
        End Get
        Set(ByVal value As String)
            strPrinterName = value
        End Set
    End Property

    Public Property AutoOrientation As Boolean
        Get
            Return bolAutoOrientation
        End Get
        Set(ByVal value As Boolean)
            bolAutoOrientation = value
        End Set
    End Property

    Public Property Orientation As PrinterSettingsClass.EnmOrientation
        Get
            Return typOrientation
        End Get
        Set(ByVal value As PrinterSettingsClass.EnmOrientation)
            typOrientation = value
        End Set
    End Property

    Public Property PrintRange As PrinterSettingsClass.EnmPrintRange
        Get
            Return typPrintRange
        End Get
        Set(ByVal value As PrinterSettingsClass.EnmPrintRange)
            typPrintRange = value
        End Set
    End Property

    Public Property Pages As String
        Get
            Return strPages
        End Get
        Set(ByVal value As String)
            strPages = value
        End Set
    End Property

    Public Property NoCopies As Short
        Get
            Return shtNoCopies
        End Get
        Set(ByVal value As Short)
            shtNoCopies = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone first copies enums, booleans, the Short and the string references; strings
    ''' are immutable, so sharing them is harmless. The three lists and the style are then replaced
    ''' so the clone owns separate copies of them.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim typCloned As TaskJobReportClass = DirectCast(Me.MemberwiseClone, TaskJobReportClass)
        ' Each list is copied only when it is not Nothing. A Nothing list stays Nothing in the
        ' clone, because MemberwiseClone already copied the null reference.
        If lstSpecificJobs IsNot Nothing Then typCloned.lstSpecificJobs = New List(Of String)(lstSpecificJobs)
        If lstJobColumns IsNot Nothing Then typCloned.lstJobColumns = New List(Of String)(lstJobColumns)
        If lstTaskColumns IsNot Nothing Then typCloned.lstTaskColumns = New List(Of String)(lstTaskColumns)
        ' The style is rebuilt field by field rather than shared. If the style is Nothing, the
        ' clone keeps Nothing.
        If typJobReportStyle IsNot Nothing Then typCloned.typJobReportStyle = CopyStyle(typJobReportStyle)
        Return typCloned
    End Function

    ''' <summary>
    ''' Deep copy of a style that does not depend on JobReportStyle being cloneable. Any field added
    ''' to JobReportStyle must also be copied here; otherwise a clone silently gets the constructor
    ''' default for that field instead of the source value.
    ''' </summary>
    Private Shared Function CopyStyle(ByVal src As JobReportStyle) As JobReportStyle
        ' The constructor fills in default fonts, and the lines below overwrite all nine of them.
        ' A source font of Nothing therefore leaves Nothing in the copy, not a default.
        Dim s As New JobReportStyle
        s.JobClassHeaderFont = CopyFont(src.JobClassHeaderFont)
        s.JobClassAltHeaderFont = CopyFont(src.JobClassAltHeaderFont)
        s.JobClassValueFont = CopyFont(src.JobClassValueFont)
        s.JobClassAltValueFont = CopyFont(src.JobClassAltValueFont)
        s.TaskClassHeaderFont = CopyFont(src.TaskClassHeaderFont)
        s.TaskClassValueFont = CopyFont(src.TaskClassValueFont)
        s.TaskClassAltValueFont = CopyFont(src.TaskClassAltValueFont)
        s.ReportHeaderFont = CopyFont(src.ReportHeaderFont)
        s.ReportFooterFont = CopyFont(src.ReportFooterFont)
        ' Spacing, padding, colors and border width are value types, so plain assignment copies
        ' them.
        s.CellSpacing = src.CellSpacing
        s.CellPadding = src.CellPadding
        s.JobGroupBackgroundColor = src.JobGroupBackgroundColor
        s.JobGroupAltBackgroundColor = src.JobGroupAltBackgroundColor
        s.TaskGroupBackgroundColor = src.TaskGroupBackgroundColor
        s.TaskGroupAltBackgroundColor = src.TaskGroupAltBackgroundColor
        s.JobGroupBorderWidth = src.JobGroupBorderWidth
        s.JobGroupBorderColor = src.JobGroupBorderColor
        Return s
    End Function

    ''' <summary>
    ''' Copies one font descriptor, including a new VCFont built from name, size and style, so the
    ''' copy and the source never share a VCFont instance.
    ''' </summary>
    Private Shared Function CopyFont(ByVal src As FontDescriptor) As FontDescriptor
        If src Is Nothing Then Return Nothing
        ' Uses the constructor that takes a VCFont, which keeps a Nothing font as Nothing. That
        ' constructor leaves both colors at Color.Empty, which is why they are assigned next.
        Dim f As New FontDescriptor(If(src.VCFont Is Nothing, Nothing, New VCFont(src.VCFont.Name, src.VCFont.Size, src.VCFont.Style)))
        ' Without these two assignments, the copied fonts would lose their colors and come back as
        ' Color.Empty.
        f.ForegroundColor = src.ForegroundColor
        f.BackgroundColor = src.BackgroundColor
        Return f
    End Function

    ''' <summary>
    ''' Typed wrapper, so callers get a TaskJobReportClass without casting the Object that Clone
    ''' returns.
    ''' </summary>
    Public Function CloneType() As TaskJobReportClass
        Return DirectCast(Me.Clone, TaskJobReportClass)
    End Function


End Class
''' <summary>
''' Pairs a VCFont with foreground and background colors. One instance is used for each text role in
''' JobReportStyle.
''' </summary>
Public Class FontDescriptor
    Private typVCFont As VCFont

    Public Property VCFont() As VCFont
        Get
            Return typVCFont
        End Get
        Set(ByVal value As VCFont)
            typVCFont = value
        End Set
    End Property

    Private m_foregroundColor As Drawing.Color
    Public Property ForegroundColor() As Drawing.Color
        Get
            Return m_foregroundColor
        End Get
        Set(ByVal value As Drawing.Color)
            m_foregroundColor = value
        End Set
    End Property

    Private m_backgroundColor As Drawing.Color
    Public Property BackgroundColor() As Drawing.Color
        Get
            Return m_backgroundColor
        End Get
        Set(ByVal value As Drawing.Color)
            m_backgroundColor = value
        End Set
    End Property

    ''' <summary>
    ''' Sets only the font. Both colors stay at the Drawing.Color default (Color.Empty), so callers
    ''' must set them if they are needed.
    ''' </summary>
    Public Sub New(ByVal vf As VCFont)
        typVCFont = vf
    End Sub

    ''' <summary>
    ''' Default descriptor: Tahoma 10 regular, black on white. The JobReportStyle fields start from
    ''' this and then replace the font.
    ''' </summary>
    Public Sub New()
        m_foregroundColor = Drawing.Color.Black
        m_backgroundColor = Drawing.Color.White
        typVCFont = New VCFont("Tahoma", 10.0F, FontStyle.Regular)
    End Sub

End Class
''' <summary>
''' Describes one job column: header text, the property to read, an optional formatting callback,
''' visibility, maximum width and wrapping. Nothing in this class reads a value or invokes the
''' callback.
''' </summary>
Public Class JobClassDescriptor
    Private m_headerTitle As String
    Public Property HeaderTitle() As String
        Get
            Return m_headerTitle
        End Get
        Set(ByVal value As String)
            m_headerTitle = value
        End Set
    End Property

    Private m_propertyName As String
    Public Property PropertyName() As String
        Get
            Return m_propertyName
        End Get
        Set(ByVal value As String)
            m_propertyName = value
        End Set
    End Property


    Private m_callback As TaskJobReportClass.JobOutputDelegate
    Public Property Callback() As TaskJobReportClass.JobOutputDelegate
        Get
            Return m_callback
        End Get
        Set(ByVal value As TaskJobReportClass.JobOutputDelegate)
            m_callback = value
        End Set
    End Property

    ''' <summary>
    ''' Columns start visible. The constructor does not take this value, so it can only be changed
    ''' through the property.
    ''' </summary>
    Private m_visible As Boolean = True
    Public Property Visible() As Boolean
        Get
            Return m_visible
        End Get
        Set(ByVal value As Boolean)
            m_visible = value
        End Set
    End Property

    Private m_maxWidth As Double
    Public Property MaxWidth() As Double
        Get
            Return m_maxWidth
        End Get
        Set(ByVal value As Double)
            m_maxWidth = value
        End Set
    End Property

    Private m_wrap As Boolean
    Public Property Wrap() As Boolean
        Get
            Return m_wrap
        End Get
        Set(ByVal value As Boolean)
            m_wrap = value
        End Set
    End Property

    ''' <summary>
    ''' Callback may be Nothing, because the constructor stores whatever it is given without
    ''' checking.
    ''' </summary>
    Public Sub New(ByVal headerTitle As String, ByVal propertyName As String, ByVal callback As TaskJobReportClass.JobOutputDelegate, ByVal maxWidth As Double, ByVal wrap As Boolean)
        m_headerTitle = headerTitle
        m_propertyName = propertyName
        m_callback = callback
        m_maxWidth = maxWidth
        m_wrap = wrap
    End Sub
End Class
''' <summary>
''' Top-level report content: style, header and footer text, and the list of job rows, each of which
''' carries its own task rows.
''' </summary>
Public Class ReportDescriptor
    ''' <summary>
    ''' Starts with a default JobReportStyle, not one copied from a TaskJobReportClass. Callers must
    ''' assign that style explicitly if they want it used.
    ''' </summary>
    Private m_style As New JobReportStyle
    Public Property Style() As JobReportStyle
        Get
            Return m_style
        End Get
        Set(ByVal value As JobReportStyle)
            m_style = value
        End Set
    End Property

    Private m_header As String
    Public Property Header() As String
        Get
            Return m_header
        End Get
        Set(ByVal value As String)
            m_header = value
        End Set
    End Property

    Private m_footer As String
    Public Property Footer() As String
        Get
            Return m_footer
        End Get
        Set(ByVal value As String)
            m_footer = value
        End Set
    End Property

    ''' <summary>
    ''' The Jobs property has no setter, so the collection object is fixed for the life of the
    ''' descriptor, but its items can be added or removed freely.
    ''' </summary>
    Private m_jobs As New Collections.ObjectModel.Collection(Of JobReportJob)
    Public ReadOnly Property Jobs() As Collections.ObjectModel.Collection(Of JobReportJob)
        Get
            Return m_jobs
        End Get
    End Property
End Class
''' <summary>
''' Same shape as JobClassDescriptor, plus an optional TaskType that ties the column to one kind of
''' task.
''' </summary>
Public Class TaskClassDescriptor
    Private m_headerTitle As String
    Public Property HeaderTitle() As String
        Get
            Return m_headerTitle
        End Get
        Set(ByVal value As String)
            m_headerTitle = value
        End Set
    End Property

    Private m_propertyName As String
    Public Property PropertyName() As String
        Get
            Return m_propertyName
        End Get
        Set(ByVal value As String)
            m_propertyName = value
        End Set
    End Property

    Private m_callback As TaskJobReportClass.JobOutputDelegate
    Public Property Callback() As TaskJobReportClass.JobOutputDelegate
        Get
            Return m_callback
        End Get
        Set(ByVal value As TaskJobReportClass.JobOutputDelegate)
            m_callback = value
        End Set
    End Property

    Private m_visible As Boolean = True
    Public Property Visible() As Boolean
        Get
            Return m_visible
        End Get
        Set(ByVal value As Boolean)
            m_visible = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing means no task type was given. Only the six-argument constructor, or the property
    ''' setter, fills it.
    ''' </summary>
    Private m_taskType As TaskClass.TaskT? = Nothing
    Public Property TaskType() As TaskClass.TaskT?
        Get
            Return m_taskType
        End Get
        Set(ByVal value As TaskClass.TaskT?)
            m_taskType = value
        End Set
    End Property

    Private m_maxWidth As Double
    Public Property MaxWidth() As Double
        Get
            Return m_maxWidth
        End Get
        Set(ByVal value As Double)
            m_maxWidth = value
        End Set
    End Property

    Private m_wrap As Boolean
    Public Property Wrap() As Boolean
        Get
            Return m_wrap
        End Get
        Set(ByVal value As Boolean)
            m_wrap = value
        End Set
    End Property

    Public Sub New(ByVal headerTitle As String, ByVal propertyName As String, ByVal callback As TaskJobReportClass.JobOutputDelegate, ByVal maxWidth As Double, ByVal wrap As Boolean)
        m_headerTitle = headerTitle
        m_propertyName = propertyName
        m_callback = callback
        m_maxWidth = maxWidth
        m_wrap = wrap
    End Sub

    ''' <summary>
    ''' Chains to the five-argument constructor, then sets TaskType. The non-nullable argument
    ''' widens to TaskT? when it is assigned.
    ''' </summary>
    Public Sub New(ByVal headerTitle As String, ByVal propertyName As String, ByVal taskType As TaskClass.TaskT, ByVal callback As TaskJobReportClass.JobOutputDelegate, ByVal maxWidth As Double, ByVal wrap As Boolean)
        Me.New(headerTitle, propertyName, callback, maxWidth, wrap)
        Me.TaskType = taskType
    End Sub
End Class

''' <summary>
''' Font description kept as plain values rather than a Drawing.Font, so it holds no GDI resources.
''' </summary>
Public Class VCFont

    Private strFontName As String
    Private sngFontSize As Single
    ''' <summary>
    ''' Holds FontStyle flags as an Integer. Callers pass FontStyle values, which widen to Integer
    ''' under Option Strict, and combined flags are stored as their bitwise Or.
    ''' </summary>
    Private intFontStyle As Integer

    Public Sub New(ByVal fn As String, ByVal fs As Single, ByVal fst As Integer)
        strFontName = fn
        sngFontSize = fs
        intFontStyle = fst
    End Sub

    ''' <summary>
    ''' The default here is Tahoma 8. FontDescriptor's own default builds Tahoma 10, so the size
    ''' depends on which constructor creates the font.
    ''' </summary>
    Public Sub New()
        strFontName = "Tahoma"
        sngFontSize = 8.0F
        intFontStyle = FontStyle.Regular
    End Sub

    Public Property Name() As String
        Get
            Return strFontName
        End Get
        Set(ByVal value As String)
            strFontName = value
        End Set
    End Property

    Public Property Size() As Single
        Get
            Return sngFontSize
        End Get
        Set(ByVal value As Single)
            sngFontSize = value
        End Set
    End Property

    Public Property Style() As Integer
        Get
            Return intFontStyle
        End Get
        Set(ByVal value As Integer)
            intFontStyle = value
        End Set
    End Property
End Class

''' <summary>
''' A job row is a JobReportTask with child task rows, so it inherits the Headers, Values,
''' ColumnWidths and Wraps collections.
''' </summary>
Public Class JobReportJob
    Inherits JobReportTask
    Public Tasks As New Collections.ObjectModel.Collection(Of JobReportTask)
End Class

''' <summary>
''' One report row stored as four separate collections. Nothing here keeps their counts in step, so
''' the code that fills them decides how entries line up by index.
''' </summary>
Public Class JobReportTask
    Public Headers As New System.Collections.ObjectModel.Collection(Of String)
    Public Values As New System.Collections.ObjectModel.Collection(Of String)
    Public ColumnWidths As New System.Collections.ObjectModel.Collection(Of Double)
    Public Wraps As New System.Collections.ObjectModel.Collection(Of Boolean)
End Class

''' <summary>
''' Fonts, colors, spacing and borders for a rendered report. CopyStyle in TaskJobReportClass
''' mirrors every field listed here.
''' </summary>
Public Class JobReportStyle

    ''' <summary>
    ''' Field initializers run before the constructor body, so each descriptor first holds Tahoma 10
    ''' black on white. The constructor then replaces the fonts and some backgrounds.
    ''' </summary>
    Public JobClassHeaderFont As New FontDescriptor
    Public JobClassAltHeaderFont As New FontDescriptor
    Public JobClassValueFont As New FontDescriptor
    Public JobClassAltValueFont As New FontDescriptor
    Public TaskClassHeaderFont As New FontDescriptor
    Public TaskClassValueFont As New FontDescriptor
    Public TaskClassAltValueFont As New FontDescriptor

    Public ReportHeaderFont As New FontDescriptor
    Public ReportFooterFont As New FontDescriptor

    ''' <summary>
    ''' CellSpacing defaults to 0 and CellPadding to 2.
    ''' </summary>
    Public CellSpacing As Integer = 0
    Public CellPadding As Integer = 2

    Public JobGroupBackgroundColor As Drawing.Color
    Public JobGroupAltBackgroundColor As Drawing.Color
    Public TaskGroupBackgroundColor As Drawing.Color
    Public TaskGroupAltBackgroundColor As Drawing.Color

    Public JobGroupBorderWidth As Integer = 1
    Public JobGroupBorderColor As Drawing.Color = Drawing.Color.Gray

    ''' <summary>
    ''' Sets only fonts and some backgrounds. Foreground colors stay black from the FontDescriptor
    ''' default, and fonts whose background is not set here keep white.
    ''' </summary>
    Public Sub New()

        ReportHeaderFont.VCFont = New VCFont("Tahoma", 14.0F, FontStyle.Bold)
        ReportFooterFont.VCFont = New VCFont("Tahoma", 8.0F, FontStyle.Regular)

        JobClassHeaderFont.VCFont = New VCFont("Tahoma", 8.0F, FontStyle.Bold)
        JobClassHeaderFont.BackgroundColor = Drawing.Color.WhiteSmoke
        JobClassAltHeaderFont.VCFont = New VCFont("Tahoma", 8.0F, FontStyle.Bold)
        JobClassAltHeaderFont.BackgroundColor = Drawing.Color.White
        JobClassValueFont.VCFont = New VCFont("Tahoma", 8.0F, FontStyle.Regular)
        JobClassAltValueFont.VCFont = New VCFont("Tahoma", 8.0F, FontStyle.Regular)
        JobClassAltValueFont.BackgroundColor = Drawing.Color.White
        ' Bold Or Italic combines the flags: with Bold as 1 and Italic as 2, the stored Style is
        ' 3.
        TaskClassHeaderFont.VCFont = New VCFont("Tahoma", 7.0F, FontStyle.Bold Or FontStyle.Italic)
        TaskClassValueFont.VCFont = New VCFont("Tahoma", 7.0F, FontStyle.Regular)
        TaskClassAltValueFont.VCFont = New VCFont("Tahoma", 7.0F, FontStyle.Regular)

        ' All four group backgrounds start white. With every one of them white, alternating rows
        ' look the same until a caller changes one of these colors.
        JobGroupBackgroundColor = Drawing.Color.White
        JobGroupAltBackgroundColor = Drawing.Color.White
        TaskGroupBackgroundColor = Drawing.Color.White
        TaskGroupAltBackgroundColor = Drawing.Color.White

        TaskClassHeaderFont.BackgroundColor = Drawing.Color.WhiteSmoke
        TaskClassValueFont.BackgroundColor = Drawing.Color.White

    End Sub
End Class

''' <summary>
''' Syslog message settings: severity level, facility, message text and target host. All its fields
''' are enums or strings, so the shallow Clone fully separates a copy from its original.
''' </summary>
Public Class TaskSysLogClass
    Implements ICloneable
    ''' <summary>
    ''' Implicit values run from Emergency as 0 to Debug as 7 in declaration order. LevelError is
    ''' used in place of the keyword Error.
    ''' </summary>
    Public Enum SysLogLevelT
        Emergency
        Alert
        Critical
        LevelError
        Warning
        Notice
        Information
        Debug
    End Enum

    ''' <summary>
    ''' Implicit values follow declaration order, so Kernel is 0, Cron is 9 and Local0 is 10.
    ''' Reordering changes the numbers of the members after the change.
    ''' </summary>
    Public Enum SysLogFacilityT
        Kernel
        User
        Mail
        Daemon
        Auth
        Syslog
        Lpr
        News
        UUCP
        Cron
        Local0
        Local1
        Local2
        Local3
        Local4
        Local5
        Local6
        Local7
    End Enum
    ''' <summary>
    ''' Defaults are Alert level and Auth facility. Message and Host start as Nothing.
    ''' </summary>
    Private typLevel As SysLogLevelT = SysLogLevelT.Alert
    Private typFacility As SysLogFacilityT = SysLogFacilityT.Auth
    Private strMessage As String
    Private strHost As String


    Public Property Level() As SysLogLevelT
        Get
            Return typLevel
        End Get
        Set(ByVal value As SysLogLevelT)
            typLevel = value
        End Set
    End Property

    Public Property Facility() As SysLogFacilityT
        Get
            Return typFacility
        End Get
        Set(ByVal value As SysLogFacilityT)
            typFacility = value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal value As String)
            strMessage = value
        End Set
    End Property

    Public Property Host() As String
        Get
            Return strHost
        End Get
        Set(ByVal value As String)
            strHost = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone is enough here, because the class has no mutable reference fields.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskSysLogClass
        Return DirectCast(Me.Clone, TaskSysLogClass)
    End Function

End Class

''' <summary>
''' Settings for sending a XendApp message: connection, provider and channel ids with their names,
''' encryption flag, content type, expiry, and the subject and body as raw bytes.
''' </summary>
Public Class TaskXendAppClass
    Implements ICloneable
    ''' <summary>
    ''' PlainText is explicitly 1 and HTML follows as 2. A zero value is not a named member, so the
    ''' field is initialized to PlainText rather than left at the enum default.
    ''' </summary>
    Public Enum XendAppContentT
        PlainText = 1
        HTML
    End Enum
    Private strConnection As String = String.Empty
    Private strProviderId As String = String.Empty
    Private strProviderName As String = String.Empty
    Private strChannelId As String = String.Empty
    Private strChannelName As String = String.Empty
    Private bolEncrypted As Boolean = False
    Private typContentType As XendAppContentT = XendAppContentT.PlainText
    ''' <summary>
    ''' The message expiry defaults to 30 days. The setter accepts any Integer, including zero or
    ''' negative values.
    ''' </summary>
    Private intExpireDays As Integer = 30
    ''' <summary>
    ''' Subject and body are stored as byte arrays, not strings, and start as Nothing. How their
    ''' text is encoded is decided by the code that sets them.
    ''' </summary>
    Private bytSubject As Byte()
    Private bytBody As Byte()

    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            strConnection = value
        End Set
    End Property

    Public Property ProviderId() As String
        Get
            Return strProviderId
        End Get
        Set(ByVal value As String)
            strProviderId = value
        End Set
    End Property

    Public Property ProviderName() As String
        Get
            Return strProviderName
        End Get
        Set(ByVal value As String)
            strProviderName = value
        End Set
    End Property

    Public Property ChannelId() As String
        Get
            Return strChannelId
        End Get
        Set(ByVal value As String)
            strChannelId = value
        End Set
    End Property

    Public Property ChannelName() As String
        Get
            Return strChannelName
        End Get
        Set(ByVal value As String)
            strChannelName = value
        End Set
    End Property

    Public Property Encrypted() As Boolean
        Get
            Return bolEncrypted
        End Get
        Set(ByVal value As Boolean)
            bolEncrypted = value
        End Set
    End Property

    Public Property ContentType() As XendAppContentT
        Get
            Return typContentType
        End Get
        Set(ByVal value As XendAppContentT)
            typContentType = value
        End Set
    End Property

    Public Property ExpireDays() As Integer
        Get
            Return intExpireDays
        End Get
        Set(ByVal value As Integer)
            intExpireDays = value
        End Set
    End Property

    Public Property Subject() As Byte()
        Get
            Return bytSubject
        End Get
        Set(ByVal value As Byte())
            bytSubject = value
        End Set
    End Property

    Public Property Body() As Byte()
        Get
            Return bytBody
        End Get
        Set(ByVal value As Byte())
            bytBody = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies the array references but not the array contents. A clone therefore
    ''' shares the Subject and Body arrays with its original, and changing bytes in place shows up
    ''' in both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As TaskXendAppClass
        Return DirectCast(Me.Clone(), TaskXendAppClass)
    End Function
End Class

''' <summary>
''' Settings for deleting messages from a queue. Each filter has a Use flag, a condition and a
''' value, and there is an optional limit and a sort direction for dates.
''' </summary>
<Serializable()> _
Public Class TaskMSMQDeleteMessagesClass
    Implements ICloneable

    ''' <summary>
    ''' Each instance starts with its own connection object. Clone replaces it so that copies never
    ''' share a connection.
    ''' </summary>
    Private typConnection As New TaskMSMQConnectionClass
    Private bolUseLabelFilter As Boolean
    Private typLabelCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.Equal
    Private strLabel As String
    Private bolUseMessageFilter As Boolean
    Private typMessageCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.Equal
    Private strMessage As String
    ''' <summary>
    ''' The date filter defaults to the Smaller condition. Its value is placeholder text, not a
    ''' date, and nothing here resolves it.
    ''' </summary>
    Private bolUseDateFilter As Boolean
    Private typDateCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.Smaller
    Private strDateFilter As String = "{DATENOWADD(Days|-7|yyyy-MM-dd)}"
    Private bolUseLimit As Boolean
    ''' <summary>
    ''' The limit is stored as text, defaulting to "10", so whoever reads it must parse it.
    ''' </summary>
    Private strLimitFilter As String = "10"
    Private typDateSortDirection As EnumClass.SortDirectT = EnumClass.SortDirectT.Ascending

    Public Property Connection() As TaskMSMQConnectionClass
        Get
            Return typConnection
        End Get
        Set(ByVal value As TaskMSMQConnectionClass)
            typConnection = value
        End Set
    End Property

    Public Property UseLabelFilter() As Boolean
        Get
            Return bolUseLabelFilter
        End Get
        Set(ByVal value As Boolean)
            bolUseLabelFilter = value
        End Set
    End Property

    Public Property LabelCondition() As ConditionClass.ConditionCheckT
        Get
            Return typLabelCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typLabelCondition = value
        End Set
    End Property

    Public Property LabelFilter() As String
        Get
            Return strLabel
        End Get
        Set(ByVal value As String)
            strLabel = value
        End Set
    End Property

    Public Property UseMessageFilter() As Boolean
        Get
            Return bolUseMessageFilter
        End Get
        Set(ByVal value As Boolean)
            bolUseMessageFilter = value
        End Set
    End Property

    Public Property MessageCondition() As ConditionClass.ConditionCheckT
        Get
            Return typMessageCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typMessageCondition = value
        End Set
    End Property

    Public Property MessageFilter() As String
        Get
            Return strMessage
        End Get
        Set(ByVal value As String)
            strMessage = value
        End Set
    End Property

    Public Property UseDateFilter() As Boolean
        Get
            Return bolUseDateFilter
        End Get
        Set(ByVal value As Boolean)
            bolUseDateFilter = value
        End Set
    End Property

    Public Property DateCondition() As ConditionClass.ConditionCheckT
        Get
            Return typDateCondition
        End Get
        Set(ByVal value As ConditionClass.ConditionCheckT)
            typDateCondition = value
        End Set
    End Property

    Public Property DateFilter() As String
        Get
            Return strDateFilter
        End Get
        Set(ByVal value As String)
            strDateFilter = value
        End Set
    End Property

    Public Property UseLimit() As Boolean
        Get
            Return bolUseLimit
        End Get
        Set(ByVal value As Boolean)
            bolUseLimit = value
        End Set
    End Property

    Public Property LimitFilter() As String
        Get
            Return strLimitFilter
        End Get
        Set(ByVal value As String)
            strLimitFilter = value
        End Set
    End Property

    Public Property DateSortDirection() As EnumClass.SortDirectT
        Get
            Return typDateSortDirection
        End Get
        Set(ByVal value As EnumClass.SortDirectT)
            typDateSortDirection = value
        End Set
    End Property

    ''' <summary>
    ''' A shallow copy followed by a separate copy of the connection. All the other fields are
    ''' enums, booleans or strings, so they need no deeper copy.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim typCloned As TaskMSMQDeleteMessagesClass = CType(Me.MemberwiseClone, TaskMSMQDeleteMessagesClass)
        ' Connection must not be Nothing when Clone runs, because CloneType is called on it
        ' directly. The setter does allow Nothing to be stored.
        typCloned.Connection = Me.Connection.CloneType
        Return typCloned
    End Function

    Public Function CloneType() As TaskMSMQDeleteMessagesClass
        Return CType(Me.Clone, TaskMSMQDeleteMessagesClass)
    End Function

End Class

Namespace Messages
    ''' <summary>
    ''' Request that carries the connection whose queues should be listed. The connection starts as
    ''' Nothing, unlike in the task classes.
    ''' </summary>
    Public Class MSMQGetQueuesClass


        Private typMSMQConnection As TaskMSMQConnectionClass

        Public Property MSMQConnection() As TaskMSMQConnectionClass
            Get
                Return typMSMQConnection
            End Get
            Set(ByVal value As TaskMSMQConnectionClass)
                typMSMQConnection = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Reply for a queue listing. Success and ErrorString report the outcome, and Queues starts as
    ''' an empty list rather than Nothing.
    ''' </summary>
    Public Class MSMQGetQueuesResultClass
        Private bolSuccess As Boolean

        Public Property Success() As Boolean
            Get
                Return bolSuccess
            End Get
            Set(ByVal value As Boolean)
                bolSuccess = value
            End Set
        End Property

        Private strErrorString As String

        Public Property ErrorString() As String
            Get
                Return strErrorString
            End Get
            Set(ByVal value As String)
                strErrorString = value
            End Set
        End Property

        Private lstQueues As New List(Of String)

        Public Property Queues() As List(Of String)
            Get
                Return lstQueues
            End Get
            Set(ByVal value As List(Of String))
                lstQueues = value
            End Set
        End Property

    End Class
End Namespace

''' <summary>
''' Where a queue lives: scope, credential id, host and queue name. Only HostName and Scope have
''' initial values.
''' </summary>
<Serializable()> _
Public Class TaskMSMQConnectionClass
    Implements ICloneable


    Private typScope As EnumClass.Scope = EnumClass.Scope.Local
    Private strCredentialId As String
    Private strHostName As String = String.Empty
    Private strQueue As String

    Public Property Scope() As EnumClass.Scope
        Get
            Return typScope
        End Get
        Set(ByVal value As EnumClass.Scope)
            typScope = value
        End Set
    End Property

    Public Property CredentialId() As String
        Get
            Return strCredentialId
        End Get
        Set(ByVal value As String)
            strCredentialId = value
        End Set
    End Property

    Public Property HostName() As String
        Get
            Return strHostName
        End Get
        Set(ByVal value As String)
            strHostName = value
        End Set
    End Property

    Public Property Queue() As String
        Get
            Return strQueue
        End Get
        Set(ByVal value As String)
            strQueue = value
        End Set
    End Property

    ''' <summary>
    ''' A shallow copy fully separates the clone, because every field is an enum or a string.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskMSMQConnectionClass
        Return DirectCast(Me.Clone, TaskMSMQConnectionClass)
    End Function
End Class


''' <summary>
''' Settings for sending one message to a queue: connection, label, body text and transaction mode.
''' </summary>
<Serializable()> _
Public Class TaskMSMQSendMessageClass
    Implements ICloneable

    ''' <summary>
    ''' Members have explicit values that are not sequential (None 0, Automatic 1, Single 3), so
    ''' conversions must go by number, not by position in the list.
    ''' </summary>
    Public Enum MessageQueueTransastionT
        Automatic = 1
        [Single] = 3
        None = 0
    End Enum

    Private typConnection As New TaskMSMQConnectionClass
    Private strLabel As String
    Private strMessage As String
    ''' <summary>
    ''' The transaction mode defaults to Single.
    ''' </summary>
    Private typMessageQueueTransactionType As MessageQueueTransastionT = MessageQueueTransastionT.Single

    Public Property Connection() As TaskMSMQConnectionClass
        Get
            Return typConnection
        End Get
        Set(ByVal value As TaskMSMQConnectionClass)
            typConnection = value
        End Set
    End Property

    Public Property Label() As String
        Get
            Return strLabel
        End Get
        Set(ByVal value As String)
            strLabel = value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal value As String)
            strMessage = value
        End Set
    End Property

    Public Property MessageQueueTransactionType() As MessageQueueTransastionT
        Get
            Return typMessageQueueTransactionType
        End Get
        Set(ByVal value As MessageQueueTransastionT)
            typMessageQueueTransactionType = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the delete task: a shallow copy, then a separate connection. Connection must
    ''' not be Nothing when this runs.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim typCloned As TaskMSMQSendMessageClass = CType(Me.MemberwiseClone, TaskMSMQSendMessageClass)
        typCloned.Connection = Me.Connection.CloneType
        Return typCloned
    End Function

    Public Function CloneType() As TaskMSMQSendMessageClass
        Return CType(Me.Clone, TaskMSMQSendMessageClass)
    End Function
End Class

''' <summary>
''' Settings for copying or moving remote files: a file filter, the destination, the new file name
''' pattern, what to do when the destination exists, and the output format. The output format type
''' comes from FTPListFilesCommandClass.
''' </summary>
<Serializable()> _
Public Class FTPCopyMoveCommandClass
    Implements ICloneable

    Private typFileFilter As New RemoteFileFilterClass
    Private bolKeepOriginalFile As Boolean = True
    Private strDestinationFolder As String = String.Empty
    ''' <summary>
    ''' NewFile defaults to "*". The destination folder starts empty, and creating a missing folder
    ''' is on by default.
    ''' </summary>
    Private strNewFile As String = "*"
    Private bolCreateFolderIfNotExisting As Boolean = True
    ''' <summary>
    ''' The default action when the destination exists is Overwrite. SizeDiffType defaults to
    ''' Smaller.
    ''' </summary>
    Private typDestinationExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
    Private typSizeDiffType As EnumClass.SizeDiffT = EnumClass.SizeDiffT.Smaller
    Private typOutputFormat As FTPListFilesCommandClass.ListFilesOutputFormatT = FTPListFilesCommandClass.ListFilesOutputFormatT.FullPath

    Public Property FileFilter() As RemoteFileFilterClass
        Get
            Return typFileFilter
        End Get
        Set(ByVal value As RemoteFileFilterClass)
            typFileFilter = value
        End Set
    End Property

    Public Property KeepOriginalFile() As Boolean
        Get
            Return bolKeepOriginalFile
        End Get
        Set(ByVal value As Boolean)
            bolKeepOriginalFile = value
        End Set
    End Property

    Public Property DestinationFolder() As String
        Get
            Return strDestinationFolder
        End Get
        Set(ByVal value As String)
            strDestinationFolder = value
        End Set
    End Property

    Public Property NewFile() As String
        Get
            Return strNewFile
        End Get
        Set(ByVal value As String)
            strNewFile = value
        End Set
    End Property

    Public Property CreateFolderIfNotExisting() As Boolean
        Get
            Return bolCreateFolderIfNotExisting
        End Get
        Set(ByVal value As Boolean)
            bolCreateFolderIfNotExisting = value
        End Set
    End Property

    Public Property DestinationExistAction() As EnumClass.ExistActionT
        Get
            Return typDestinationExistAction
        End Get
        Set(ByVal value As EnumClass.ExistActionT)
            typDestinationExistAction = value
        End Set
    End Property

    Public Property SizeDiffType() As EnumClass.SizeDiffT
        Get
            Return typSizeDiffType
        End Get
        Set(ByVal value As EnumClass.SizeDiffT)
            typSizeDiffType = value
        End Set
    End Property


    Public Property OutputFormatType() As FTPListFilesCommandClass.ListFilesOutputFormatT
        Get
            Return typOutputFormat
        End Get
        Set(ByVal value As FTPListFilesCommandClass.ListFilesOutputFormatT)
            typOutputFormat = value
        End Set
    End Property

    ''' <summary>
    ''' A shallow copy, then a separate file filter, so the copy and the original do not share one
    ''' RemoteFileFilterClass. This class has no typed CloneType, so callers cast the Object that
    ''' Clone returns.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim typNewObject As FTPCopyMoveCommandClass = CType(Me.MemberwiseClone, FTPCopyMoveCommandClass)
        ' FileFilter must not be Nothing here, because CloneType is called on it directly. The
        ' setter does allow Nothing to be stored.
        typNewObject.FileFilter = Me.FileFilter.CloneType
        Return typNewObject
    End Function

End Class
