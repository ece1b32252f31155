''' <summary>
''' Holds a serializable schedule definition: a trigger kind, an interval description (kind, step
''' value, start date and day masks), and per-unit selections for years, months, days, hours,
''' minutes and seconds, plus a stored next-execution date. Each unit follows the same shape: an All
''' flag, an IsBetween flag with start and stop integers, and a Boolean mask (or, for years, an
''' integer list). The class only stores these values. No member here evaluates them or computes
''' DateNextExecution, which is held for callers. Clone builds a fresh instance through the
''' parameterless constructor, then copies every public field and property, duplicating each array
''' so the copy can be edited independently.
''' </summary>
<Serializable()> _
 Public Class TimeClass
    Implements ICloneable
#Region "Enums"
    Public Enum TimeTriggerT
        Custom
        Interval
    End Enum
    Public Enum IntervalT
        Daily
        Hourly
        Minutely
        Secondly
        SpecificDaysOfTheWeek
        SpecificDaysOfTheMonth
    End Enum
    Public Enum SpecificT
        Days
        LastDayOfTheMonth
        LastWorkDayOfTheMonth
        FirstLastWeekDay
    End Enum
    Public Enum FirstLastT
        First
        Second
        Third
        Fourth
        Last
    End Enum
#End Region


#Region "Interval"
    ''' <summary>
    ''' New instances default to an interval trigger that fires daily with a step of 1. The
    ''' constructor taking a TimeTriggerT overrides only the trigger kind.
    ''' </summary>
    Public TimeTriggerType As TimeTriggerT = TimeTriggerT.Interval
    Public IntervalType As IntervalT = IntervalT.Daily
    Public SpecificType As SpecificT = SpecificT.Days
    Public FirstLastType As FirstLastT = FirstLastT.First
    Public IntervalValue As Integer = 1
    Public FirstLastWeekDay As DayOfWeek = DayOfWeek.Monday
    ''' <summary>
    ''' Evaluated once per instance at construction, so each new schedule starts from its creation
    ''' time. Clone then overwrites it with the source's value.
    ''' </summary>
    Public InitDate As Date = Now
    ''' <summary>
    ''' Array bounds are upper indices, so this mask has 31 slots (0 to 30) and the week-day mask
    ''' below has 7 (0 to 6).
    ''' </summary>
    Private _intervalDays(30) As Boolean
    Private _intervalWeekDays(6) As Boolean
    ''' <summary>
    ''' Returns the live array, not a copy, so writing IntervalDays(i) changes this object. The
    ''' setter stores the caller's array as is, so later edits to that array also show here. The
    ''' same holds for every array property in this class.
    ''' </summary>
    Public Property IntervalDays() As Boolean()
        Get
            Return _intervalDays
        End Get
        Set(ByVal Value As Boolean())
            _intervalDays = Value
        End Set
    End Property
    Public Property IntervalWeekDays() As Boolean()
        Get
            Return _intervalWeekDays
        End Get
        Set(ByVal Value As Boolean())
            _intervalWeekDays = Value
        End Set
    End Property
#End Region
#Region "Specific"
    'Years
    Private _allYears As Boolean = True
    Public Property AllYears() As Boolean
        Get
            Return _allYears
        End Get
        Set(ByVal Value As Boolean)
            _allYears = Value
        End Set
    End Property
    Private _yearIsBetween As Boolean
    Public Property YearIsBetween() As Boolean
        Get
            Return _yearIsBetween
        End Get
        Set(ByVal Value As Boolean)
            _yearIsBetween = Value
        End Set
    End Property
    Private _yearBetweenStart As Integer
    Public Property YearBetweenStart() As Integer
        Get
            Return _yearBetweenStart
        End Get
        Set(ByVal Value As Integer)
            _yearBetweenStart = Value
        End Set
    End Property
    Private _yearBetweenStop As Integer
    Public Property YearBetweenStop() As Integer
        Get
            Return _yearBetweenStop
        End Get
        Set(ByVal Value As Integer)
            _yearBetweenStop = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other units, years are an integer list of 20 slots (indices 0 to 19), all 0 until
    ''' set, rather than a Boolean mask.
    ''' </summary>
    Private _Years(19) As Integer
    Public Property Years() As Integer()
        Get
            Return _Years
        End Get
        Set(ByVal Value As Integer())
            _Years = Value
        End Set
    End Property
    'Months
    Private _allMonths As Boolean = True
    Public Property AllMonths() As Boolean
        Get
            Return _allMonths
        End Get
        Set(ByVal Value As Boolean)
            _allMonths = Value
        End Set
    End Property
    Private _monthsIsBetween As Boolean
    Public Property MonthsIsBetween() As Boolean
        Get
            Return _monthsIsBetween
        End Get
        Set(ByVal Value As Boolean)
            _monthsIsBetween = Value
        End Set
    End Property
    Private _monthBetweenStart As Integer
    Public Property MonthBetweenStart() As Integer
        Get
            Return _monthBetweenStart
        End Get
        Set(ByVal Value As Integer)
            _monthBetweenStart = Value
        End Set
    End Property
    Private _monthBetweenStop As Integer
    Public Property MonthBetweenStop() As Integer
        Get
            Return _monthBetweenStop
        End Get
        Set(ByVal Value As Integer)
            _monthBetweenStop = Value
        End Set
    End Property
    ''' <summary>
    ''' 12 slots, indices 0 to 11.
    ''' </summary>
    Private _months(11) As Boolean
    Public Property Months() As Boolean()
        Get
            Return _months
        End Get
        Set(ByVal Value As Boolean())
            _months = Value
        End Set
    End Property
    'Days
    Private _allDays As Boolean = True
    Public Property AllDays() As Boolean
        Get
            Return _allDays
        End Get
        Set(ByVal Value As Boolean)
            _allDays = Value
        End Set
    End Property
    Private _dayType As Boolean
    Public Property DayType() As Boolean
        Get
            Return _dayType
        End Get
        Set(ByVal Value As Boolean)
            _dayType = Value
        End Set
    End Property
    Private _dayIsBetween As Boolean
    Public Property DaysIsBetween() As Boolean
        Get
            Return _dayIsBetween
        End Get
        Set(ByVal Value As Boolean)
            _dayIsBetween = Value
        End Set
    End Property
    Private _dayBetweenStart As Integer
    Public Property DayBetweenStart() As Integer
        Get
            Return _dayBetweenStart
        End Get
        Set(ByVal Value As Integer)
            _dayBetweenStart = Value
        End Set
    End Property
    Private _dayBetweenStop As Integer
    Public Property DayBetweenStop() As Integer
        Get
            Return _dayBetweenStop
        End Get
        Set(ByVal Value As Integer)
            _dayBetweenStop = Value
        End Set
    End Property
    ''' <summary>
    ''' 31 slots, indices 0 to 30, the same size as IntervalDays.
    ''' </summary>
    Private _days(30) As Boolean
    Public Property Days() As Boolean()
        Get
            Return _days
        End Get
        Set(ByVal Value As Boolean())
            _days = Value
        End Set
    End Property
    Private _daysOfWeek(6) As Boolean
    'Hours
    Private _allHours As Boolean = True
    Public Property AllHours() As Boolean
        Get
            Return _allHours
        End Get
        Set(ByVal Value As Boolean)
            _allHours = Value
        End Set
    End Property
    Private _hoursIsBetween As Boolean
    Public Property HoursIsBetween() As Boolean
        Get
            Return _hoursIsBetween
        End Get
        Set(ByVal Value As Boolean)
            _hoursIsBetween = Value
        End Set
    End Property
    Private _hourBetweenStart As Integer
    Public Property HourBetweenStart() As Integer
        Get
            Return _hourBetweenStart
        End Get
        Set(ByVal Value As Integer)
            _hourBetweenStart = Value
        End Set
    End Property
    Private _hourBetweenStop As Integer
    Public Property HourBetweenStop() As Integer
        Get
            Return _hourBetweenStop
        End Get
        Set(ByVal Value As Integer)
            _hourBetweenStop = Value
        End Set
    End Property
    ''' <summary>
    ''' 24 slots, indices 0 to 23.
    ''' </summary>
    Private _hours(23) As Boolean
    Public Property Hours() As Boolean()
        Get
            Return _hours
        End Get
        Set(ByVal Value As Boolean())
            _hours = Value
        End Set
    End Property
    'Minutes
    Private _allMinutes As Boolean = True
    Public Property AllMinutes() As Boolean
        Get
            Return _allMinutes
        End Get
        Set(ByVal Value As Boolean)
            _allMinutes = Value
        End Set
    End Property
    Private _minutesIsBetween As Boolean
    Public Property MinutesIsBetween() As Boolean
        Get
            Return _minutesIsBetween
        End Get
        Set(ByVal Value As Boolean)
            _minutesIsBetween = Value
        End Set
    End Property
    Private _minuteBetweenStart As Integer
    Public Property MinuteBetweenStart() As Integer
        Get
            Return _minuteBetweenStart
        End Get
        Set(ByVal Value As Integer)
            _minuteBetweenStart = Value
        End Set
    End Property
    Private _minuteBetweenStop As Integer
    Public Property MinuteBetweenStop() As Integer
        Get
            Return _minuteBetweenStop
        End Get
        Set(ByVal Value As Integer)
            _minuteBetweenStop = Value
        End Set
    End Property
    ''' <summary>
    ''' 60 slots, indices 0 to 59.
    ''' </summary>
    Private _minutes(59) As Boolean
    Public Property Minutes() As Boolean()
        Get
            Return _minutes
        End Get
        Set(ByVal Value As Boolean())
            _minutes = Value
        End Set
    End Property
    'Seconds
    Private _allSeconds As Boolean
    ''' <summary>
    ''' AllYears through AllMinutes start True, but this flag starts False. A new schedule is
    ''' therefore limited to its selected seconds, and the constructors select second 0.
    ''' </summary>
    Public Property AllSeconds() As Boolean
        Get
            Return _allSeconds
        End Get
        Set(ByVal Value As Boolean)
            _allSeconds = Value
        End Set
    End Property
    ''' <summary>
    ''' 60 slots, indices 0 to 59, like Minutes.
    ''' </summary>
    Private _seconds(59) As Boolean
    Public Property Seconds() As Boolean()
        Get
            Return _seconds
        End Get
        Set(ByVal Value As Boolean())
            _seconds = Value
        End Set
    End Property
    Private _secondsIsBetween As Boolean
    Public Property SecondsIsBetween() As Boolean
        Get
            Return _secondsIsBetween
        End Get
        Set(ByVal Value As Boolean)
            _secondsIsBetween = Value
        End Set
    End Property
    Private _secondBetweenStart As Integer
    Public Property SecondBetweenStart() As Integer
        Get
            Return _secondBetweenStart
        End Get
        Set(ByVal Value As Integer)
            _secondBetweenStart = Value
        End Set
    End Property
    Private _secondBetweenStop As Integer
    Public Property SecondBetweenStop() As Integer
        Get
            Return _secondBetweenStop
        End Get
        Set(ByVal Value As Integer)
            _secondBetweenStop = Value
        End Set
    End Property
#End Region

    'Calculated
    Private _dateNextExecution As Date
    ''' <summary>
    ''' Only stored and copied here; no member of this class computes it.
    ''' </summary>
    Public Property DateNextExecution() As Date
        Get
            Return _dateNextExecution
        End Get
        Set(ByVal Value As Date)
            _dateNextExecution = Value
        End Set
    End Property

#Region "Constructor"
    ''' <summary>
    ''' Marks second 0 in the seconds mask. Since AllSeconds defaults to False, a new schedule has
    ''' exactly one selected second. The write goes through the Seconds property, which returns the
    ''' live array, so it lands in the field.
    ''' </summary>
    Public Sub New()
        Seconds(0) = True
    End Sub
    ''' <summary>
    ''' Same setup as the parameterless constructor, but uses the caller's trigger kind in place of
    ''' the default Interval.
    ''' </summary>
    Public Sub New(ByVal ttt As TimeTriggerT)
        Seconds(0) = True
        TimeTriggerType = ttt
    End Sub
#End Region

#Region "Clone"
    ''' <summary>
    ''' Typed wrapper, so callers get a TimeClass without casting the Object that Clone returns.
    ''' </summary>
    Public Function CloneType() As TimeClass
        Return DirectCast(Clone(), TimeClass)
    End Function
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Built through the parameterless constructor, so the new instance briefly has its own
        ' default arrays and Now as InitDate. The assignments below replace all of them with the
        ' source's values.
        Dim tc As New TimeClass
        tc.TimeTriggerType = TimeTriggerType
        tc.IntervalType = IntervalType
        tc.SpecificType = SpecificType
        tc.FirstLastType = FirstLastType
        tc.IntervalValue = IntervalValue
        tc.FirstLastWeekDay = FirstLastWeekDay
        tc.InitDate = InitDate
        ' Array.Clone makes a new array. The elements are Booleans (Integers for Years), so the
        ' copy shares nothing with the source, and editing a mask on one schedule leaves the other
        ' untouched.
        tc.IntervalDays = DirectCast(IntervalDays.Clone(), Boolean())
        tc.IntervalWeekDays = DirectCast(IntervalWeekDays.Clone(), Boolean())
        tc.AllDays = AllDays
        tc.AllHours = AllHours
        tc.AllMinutes = AllMinutes
        tc.AllMonths = AllMonths
        tc.AllSeconds = AllSeconds
        tc.AllYears = AllYears
        tc.DayBetweenStart = DayBetweenStart
        tc.DayBetweenStop = DayBetweenStop
        ' The next-execution date is copied too, so a clone starts with the same pending time
        ' until a caller changes it.
        tc.DateNextExecution = DateNextExecution
        tc.Days = DirectCast(Days.Clone(), Boolean())
        tc.DaysIsBetween = DaysIsBetween
        tc.DayType = DayType
        tc.HourBetweenStart = HourBetweenStart
        tc.HourBetweenStop = HourBetweenStop
        tc.Hours = DirectCast(Hours.Clone(), Boolean())
        tc.HoursIsBetween = HoursIsBetween
        tc.MinuteBetweenStart = MinuteBetweenStart
        tc.MinuteBetweenStop = MinuteBetweenStop
        tc.Minutes = DirectCast(Minutes.Clone(), Boolean())
        tc.MinutesIsBetween = MinutesIsBetween
        tc.MonthBetweenStart = MonthBetweenStart
        tc.MonthBetweenStop = MonthBetweenStop
        tc.Months = DirectCast(Months.Clone(), Boolean())
        tc.MonthsIsBetween = MonthsIsBetween
        tc.SecondBetweenStart = SecondBetweenStart
        tc.SecondBetweenStop = SecondBetweenStop
        tc.Seconds = DirectCast(Seconds.Clone(), Boolean())
        tc.SecondsIsBetween = SecondsIsBetween
        tc.YearBetweenStart = YearBetweenStart
        tc.YearBetweenStop = YearBetweenStop
        tc.YearIsBetween = YearIsBetween
        tc.Years = DirectCast(Years.Clone(), Integer())
        Return tc
    End Function
#End Region

End Class
