' Holds one job's settings and run statistics as a plain data record, with no behaviour beyond
' storage and display formatting. The settings are a command line with arguments, output
' redirection and logging flags, and a time selector for each of month, day, hour and minute. Each
' selector combines an "all" flag, an "is between" flag with start and stop integers, and a
' Boolean array with one slot per unit. Run statistics are the creation time, last run time, run
' count and execution time. The Get* functions turn those statistics into display text and show
' N/A while a value is still at its default.
Imports Microsoft.VisualBasic
''' <summary>
''' Binary serialization captures every private field, including the arrays, so renaming, retyping
''' or removing a field changes the stored form and can stop previously saved jobs from loading.
''' </summary>
<Serializable()> _
Public Class Job
    ''' <summary>
    ''' In a VB.NET declaration list, the trailing As String applies to all four names, so each one
    ''' is a String that starts as Nothing.
    ''' </summary>
    Private strName, strDescription, strCmdLine, strArguments As String
    Private bolAllMonths, bolMonthIsBetween As Boolean
    Private intMonthBetweenStart, intMonthBetweenStop As Integer
    ''' <summary>
    ''' An upper bound of 11 gives twelve slots, indexes 0 to 11, all False until set.
    ''' </summary>
    Private bolMonths(11) As Boolean
    Private bolAllDays, bolDayType, bolDayIsBetween As Boolean
    Private intDayBetweenStart, intDayBetweenStop As Integer
    ''' <summary>
    ''' These bounds give 31 slots (indexes 0 to 30) and 7 slots (indexes 0 to 6). Both arrays start
    ''' with every slot False.
    ''' </summary>
    Private bolDays(30), bolWeekDays(6) As Boolean
    Private bolAllHours, bolHourIsBetween As Boolean
    Private intHourBetweenStart, intHourBetweenStop As Integer
    ''' <summary>
    ''' An upper bound of 23 gives 24 slots, indexes 0 to 23.
    ''' </summary>
    Private bolHours(23) As Boolean
    Private bolAllMinutes, bolMinuteIsBetween As Boolean
    Private intMinuteBetweenStart, intMinuteBetweenStop As Integer
    ''' <summary>
    ''' An upper bound of 59 gives 60 slots, indexes 0 to 59.
    ''' </summary>
    Private bolMinutes(59) As Boolean
    Private intStatus As Integer
    ''' <summary>
    ''' The trailing As Boolean covers all six names, so each flag starts False.
    ''' </summary>
    Private bolRunOnce, bolActive, bolLogToFile, bolRunHidden, bolRedirectOutput, bolAppendToFile As Boolean
    Private strOutputFile As String
    ''' <summary>
    ''' Both dates start at the default Date value, which has no date portion and a midnight time,
    ''' until they are assigned. GetCreatedDate and GetLastExecutedDate rely on that default to
    ''' print N/A.
    ''' </summary>
    Private dteCreated, dteLastRun As Date
    Private lngNoExecutes As Long
    ''' <summary>
    ''' The full-precision value is kept here and is what gets serialized. Only the ExecutionTime
    ''' getter rounds it.
    ''' </summary>
    Private dblExecutionTime As Double

    Public Property RedirectOutput() As Boolean
        Get
            Return bolRedirectOutput
        End Get
        Set(ByVal Value As Boolean)
            bolRedirectOutput = Value
        End Set
    End Property

    Public Property AppendToFile() As Boolean
        Get
            Return bolAppendToFile
        End Get
        Set(ByVal Value As Boolean)
            bolAppendToFile = Value
        End Set
    End Property

    Public Property OutputFile() As String
        Get
            Return strOutputFile
        End Get
        Set(ByVal Value As String)
            strOutputFile = Value
        End Set
    End Property

    Public Property DateCreated() As Date
        Get
            Return dteCreated
        End Get
        Set(ByVal Value As Date)
            dteCreated = Value
        End Set
    End Property

    Public Property DateLastExecution() As Date
        Get
            Return dteLastRun
        End Get
        Set(ByVal Value As Date)
            dteLastRun = Value
        End Set
    End Property

    Public Property NoExecutes() As Long
        Get
            Return lngNoExecutes
        End Get
        Set(ByVal Value As Long)
            lngNoExecutes = Value
        End Set
    End Property

    Public Property ExecutionTime() As Double
        Get
            ' Rounding happens on every read, so a stored 3.14159 comes back as 3.14 while the
            ' field still holds 3.14159.
            Return Math.Round(dblExecutionTime, 2)
        End Get
        Set(ByVal Value As Double)
            dblExecutionTime = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            strName = Value
        End Set
    End Property

    Public Property CmdLine() As String
        Get
            Return strCmdLine
        End Get
        Set(ByVal Value As String)
            strCmdLine = Value
        End Set
    End Property

    Public Property Arguments() As String
        Get
            Return strArguments
        End Get
        Set(ByVal Value As String)
            strArguments = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal Value As String)
            strDescription = Value
        End Set
    End Property

    Public Property AllMonths() As Boolean
        Get
            Return bolAllMonths
        End Get
        Set(ByVal Value As Boolean)
            bolAllMonths = Value
        End Set
    End Property

    Public Property MonthsIsBetween() As Boolean
        Get
            Return bolMonthIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolMonthIsBetween = Value
        End Set
    End Property

    ''' <summary>
    ''' The month start and stop values are stored as given. Nothing here checks start against stop
    ''' or against the bounds of the Months array; the same holds for the day, hour and minute
    ''' pairs.
    ''' </summary>
    Public Property MonthBetweenStart() As Integer
        Get
            Return intMonthBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intMonthBetweenStart = Value
        End Set
    End Property

    Public Property MonthBetweenStop() As Integer
        Get
            Return intMonthBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intMonthBetweenStop = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands out the array itself, not a copy, so a caller that writes into the returned
    ''' array changes this job directly. The setter swaps in whatever reference it receives,
    ''' including an array of another length or Nothing.
    ''' </summary>
    Public Property Months() As Boolean()
        Get
            Return bolMonths
        End Get
        Set(ByVal Value As Boolean())
            bolMonths = Value
        End Set
    End Property

    Public Property AllDays() As Boolean
        Get
            Return bolAllDays
        End Get
        Set(ByVal Value As Boolean)
            bolAllDays = Value
        End Set
    End Property

    Public Property DayType() As Boolean
        Get
            Return bolDayType
        End Get
        Set(ByVal Value As Boolean)
            bolDayType = Value
        End Set
    End Property

    Public Property DaysIsBetween() As Boolean
        Get
            Return bolDayIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolDayIsBetween = Value
        End Set
    End Property

    Public Property DayBetweenStart() As Integer
        Get
            Return intDayBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intDayBetweenStart = Value
        End Set
    End Property

    Public Property DayBetweenStop() As Integer
        Get
            Return intDayBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intDayBetweenStop = Value
        End Set
    End Property

    Public Property Days() As Boolean()
        Get
            Return bolDays
        End Get
        Set(ByVal Value As Boolean())
            bolDays = Value
        End Set
    End Property

    Public Property AllHours() As Boolean
        Get
            Return bolAllHours
        End Get
        Set(ByVal Value As Boolean)
            bolAllHours = Value
        End Set
    End Property

    Public Property HoursIsBetween() As Boolean
        Get
            Return bolHourIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolHourIsBetween = Value
        End Set
    End Property

    Public Property HourBetweenStart() As Integer
        Get
            Return intHourBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intHourBetweenStart = Value
        End Set
    End Property

    Public Property HourBetweenStop() As Integer
        Get
            Return intHourBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intHourBetweenStop = Value
        End Set
    End Property

    Public Property Hours() As Boolean()
        Get
            Return bolHours
        End Get
        Set(ByVal Value As Boolean())
            bolHours = Value
        End Set
    End Property

    Public Property AllMinutes() As Boolean
        Get
            Return bolAllMinutes
        End Get
        Set(ByVal Value As Boolean)
            bolAllMinutes = Value
        End Set
    End Property

    Public Property MinutesIsBetween() As Boolean
        Get
            Return bolMinuteIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolMinuteIsBetween = Value
        End Set
    End Property

    Public Property MinuteBetweenStart() As Integer
        Get
            Return intMinuteBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intMinuteBetweenStart = Value
        End Set
    End Property

    Public Property MinuteBetweenStop() As Integer
        Get
            Return intMinuteBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intMinuteBetweenStop = Value
        End Set
    End Property

    Public Property Minutes() As Boolean()
        Get
            Return bolMinutes
        End Get
        Set(ByVal Value As Boolean())
            bolMinutes = Value
        End Set
    End Property

    Public Property Status() As Integer
        Get
            Return intStatus
        End Get
        Set(ByVal Value As Integer)
            intStatus = Value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return bolActive
        End Get
        Set(ByVal Value As Boolean)
            bolActive = Value
        End Set
    End Property

    Public Property LogToFile() As Boolean
        Get
            Return bolLogToFile
        End Get
        Set(ByVal Value As Boolean)
            bolLogToFile = Value
        End Set
    End Property

    Public Property RunOnce() As Boolean
        Get
            Return bolRunOnce
        End Get
        Set(ByVal Value As Boolean)
            bolRunOnce = Value
        End Set
    End Property

    Public Property RunHidden() As Boolean
        Get
            Return bolRunHidden
        End Get
        Set(ByVal Value As Boolean)
            bolRunHidden = Value
        End Set
    End Property

    Public Function GetCreatedDate() As String
        ' CStr renders a Date that has no date portion as its time alone. The default value
        ' therefore converts to a midnight time string, which this compares with "00:00:00" to
        ' choose N/A. Any other assigned date returns its full CStr text.
        If CStr(DateCreated) = "00:00:00" Then
            Return "N/A"
        Else
            Return CStr(DateCreated)
        End If
    End Function

    Public Function GetLastExecutedDate() As String
        ' The same default-date test as GetCreatedDate, applied here to the last execution time.
        If CStr(DateLastExecution) = "00:00:00" Then
            Return "N/A"
        Else
            Return CStr(DateLastExecution)
        End If
    End Function

    Public Function GetNoExecutes() As String
        ' Only an exact zero maps to N/A, so a count of 5 returns "5" and a negative count is
        ' printed as a number.
        If NoExecutes = 0 Then
            Return "N/A"
        Else
            Return NoExecutes.ToString
        End If
    End Function

    Public Function GetExecutionTime() As String
        ' The test uses the rounded getter value, so a stored 0.004 rounds to 0 and shows N/A. A
        ' stored 0.006 rounds to 0.01 and shows "0.01 s", with the decimal separator taken from
        ' the current culture.
        If ExecutionTime = 0 Then
            Return "N/A"
        Else
            Return ExecutionTime.ToString + " s"
        End If
    End Function

    ''' <summary>
    ''' The empty constructor leaves every field at its declared or default value. That means
    ''' Boolean flags are False, integers and the run count are zero, strings are Nothing, dates are
    ''' the default Date, and each schedule array is already allocated with every slot False.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
