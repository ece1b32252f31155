''' <summary>
''' A named time exception with the same per-unit layout as the Specific part of TimeClass. Here
''' every All flag starts True, seconds included.
''' </summary>
<Serializable()> _
Public Class TimeExceptionClass
    Implements ICloneable

#Region "Properties"
    ''' <summary>
    ''' Name, Description, Id and CollectionId have no initializer and no constructor sets them, so
    ''' a new instance starts with all four as Nothing. No member in this class acts on any stored
    ''' setting except CopyArray's check for Nothing; the class only holds values and copies them.
    ''' </summary>
    Private _name As String
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property
    Private _description As String
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike TriggerClass.Id, this starts as Nothing rather than a fresh GUID string, and Clone
    ''' copies it unchanged, so two live instances can carry the same Id.
    ''' </summary>
    Private _id As String
    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal Value As String)
            _id = Value
        End Set
    End Property
    Private _collectionId As String
    Public Property CollectionId() As String
        Get
            Return _collectionId
        End Get
        Set(ByVal Value As String)
            _collectionId = Value
        End Set
    End Property
#End Region

#Region "Years"
    ''' <summary>
    ''' Each unit repeats one pattern: an All flag that starts True, an IsBetween flag that starts
    ''' False, Start and Stop integers that start at 0, and a per-value array whose elements start
    ''' at their type default. That default is 0 for the Integer years and False for every Boolean
    ''' array.
    ''' </summary>
    Private _allYears As Boolean = True
    Public Property AllYears() As Boolean
        Get
            Return _allYears
        End Get
        Set(ByVal Value As Boolean)
            _allYears = Value
        End Set
    End Property
    ''' <summary>
    ''' The name is singular here, while the other units use the plural (MonthsIsBetween,
    ''' DaysIsBetween, HoursIsBetween, MinutesIsBetween, SecondsIsBetween), so copy member names
    ''' exactly when changing or adding a unit.
    ''' </summary>
    Private _yearIsBetween As Boolean
    Public Property YearIsBetween() As Boolean
        Get
            Return _yearIsBetween
        End Get
        Set(ByVal Value As Boolean)
            _yearIsBetween = Value
        End Set
    End Property
    ''' <summary>
    ''' Every setter in this class stores its value as given. No Start value is checked against its
    ''' Stop or against the size of its unit's array, so YearBetweenStart = 30 with YearBetweenStop
    ''' = 5 is kept just as it is.
    ''' </summary>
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
    ''' 20 year values, indices 0 to 19.
    ''' </summary>
    Private _years(19) As Integer
    ''' <summary>
    ''' The getter returns the stored array itself, and the setter keeps the given array with no
    ''' length check. The other array properties here behave the same way.
    ''' </summary>
    Public Property Years() As Integer()
        Get
            Return _years
        End Get
        Set(ByVal Value As Integer())
            ' A Nothing or differently sized array is kept too. For example, assigning a 5-element
            ' array leaves Years with indices 0 to 4, and Clone then copies those 5 elements,
            ' because CopyArray keeps whatever length it finds.
            _years = Value
        End Set
    End Property
#End Region

#Region "Months"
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
    ''' 12 elements, indices 0 to 11.
    ''' </summary>
    Private _months(11) As Boolean

    ''' <summary>
    ''' With indices 0 to 11, Months(12) throws IndexOutOfRangeException. The same off-by-one limit
    ''' holds for each array: Days ends at 30, Hours at 23, and Minutes and Seconds at 59.
    ''' </summary>
    Public Property Months() As Boolean()
        Get
            Return _months
        End Get
        Set(ByVal Value As Boolean())
            _months = Value
        End Set
    End Property
#End Region

#Region "Days"
    Private _allDays As Boolean = True
    Public Property AllDays() As Boolean
        Get
            Return _allDays
        End Get
        Set(ByVal Value As Boolean)
            _allDays = Value
        End Set
    End Property
    ''' <summary>
    ''' DayType is a lone Boolean with no array or range of its own. It starts False, and Clone
    ''' copies it alongside the other day settings.
    ''' </summary>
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
    ''' <summary>
    ''' The property is DaysIsBetween but its backing field is _dayIsBetween, so a search by the
    ''' field name will not find the property name, and the reverse is also true.
    ''' </summary>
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
    ''' 31 elements, indices 0 to 30.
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
#End Region

#Region "Hours"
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
    ''' 24 elements, indices 0 to 23.
    ''' </summary>
    Private _hours(23) As Boolean
    ''' <summary>
    ''' Clone passes this array through CopyArray, so the copy's hours can be edited without
    ''' changing this instance.
    ''' </summary>
    Public Property Hours() As Boolean()
        Get
            Return _hours
        End Get
        Set(ByVal Value As Boolean())
            _hours = Value
        End Set
    End Property
#End Region

#Region "Minutes"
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
    ''' 60 elements, indices 0 to 59. The seconds array below is the same size.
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
#End Region

#Region "Seconds"
    ''' <summary>
    ''' Starts True, unlike AllSeconds in TimeClass, and no constructor marks any single second.
    ''' </summary>
    Private _allSeconds As Boolean = True
    Public Property AllSeconds() As Boolean
        Get
            Return _allSeconds
        End Get
        Set(ByVal Value As Boolean)
            _allSeconds = Value
        End Set
    End Property
    ''' <summary>
    ''' This array has the same 60-element size as _minutes. The Seconds region declares its array
    ''' before its IsBetween, Start and Stop members, unlike the other regions, and this order
    ''' changes nothing at run time.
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

#Region "Clone"
    ''' <summary>
    ''' Copies only the settings assigned below, so a new property must be added here to carry over
    ''' to the copy. Id and CollectionId are copied, so the copy keeps this instance's identity.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Built through New, so any field not assigned below keeps its initializer value.
        Dim tec As New TimeExceptionClass
        ' Strings are assigned by reference. .NET strings are immutable, so sharing them cannot
        ' let one instance change the other's text.
        tec.Name = Name
        tec.Description = Description
        tec.Id = Id
        tec.CollectionId = CollectionId

        ' The six All flags must be copied explicitly. Without these lines the copy would keep the
        ' initializer value True for each one, so an original with AllSeconds = False would come
        ' out with AllSeconds = True.
        tec.AllDays = AllDays
        tec.AllHours = AllHours
        tec.AllMinutes = AllMinutes
        tec.AllMonths = AllMonths
        tec.AllSeconds = AllSeconds
        tec.AllYears = AllYears

        tec.DayBetweenStart = DayBetweenStart
        tec.DayBetweenStop = DayBetweenStop
        ' Each array goes through CopyArray instead of direct assignment because the getter
        ' returns the live array. Direct assignment would leave both instances sharing one array,
        ' so setting tec.Days(4) = False would also clear Days(4) here.
        tec.Days = CopyArray(Days)
        tec.DaysIsBetween = DaysIsBetween
        tec.DayType = DayType

        tec.HourBetweenStart = HourBetweenStart
        tec.HourBetweenStop = HourBetweenStop
        tec.Hours = CopyArray(Hours)
        tec.HoursIsBetween = HoursIsBetween

        tec.MinuteBetweenStart = MinuteBetweenStart
        tec.MinuteBetweenStop = MinuteBetweenStop
        tec.Minutes = CopyArray(Minutes)
        tec.MinutesIsBetween = MinutesIsBetween

        tec.MonthBetweenStart = MonthBetweenStart
        tec.MonthBetweenStop = MonthBetweenStop
        tec.Months = CopyArray(Months)
        tec.MonthsIsBetween = MonthsIsBetween

        tec.SecondBetweenStart = SecondBetweenStart
        tec.SecondBetweenStop = SecondBetweenStop
        tec.Seconds = CopyArray(Seconds)
        tec.SecondsIsBetween = SecondsIsBetween

        tec.YearBetweenStart = YearBetweenStart
        tec.YearBetweenStop = YearBetweenStop
        tec.YearIsBetween = YearIsBetween
        ' None of the setters has side effects, so the order of these assignments does not matter.
        ' Years is copied last only as written.
        tec.Years = CopyArray(Years)
        ' ICloneable makes the return type Object, so callers cast with DirectCast(x.Clone(),
        ' TimeExceptionClass). This class has no typed CloneType wrapper like the one in
        ' TriggerClass.
        Return tec
    End Function

    ''' <summary>
    ''' Array.Clone makes a shallow copy of the same length. For the Boolean and Integer arrays used
    ''' here that copies the values themselves, so the result shares no state with the source.
    ''' </summary>
    Private Shared Function CopyArray(Of T)(ByVal source As T()) As T()
        ' A property that was set to Nothing stays Nothing in the copy instead of making
        ' source.Clone() throw NullReferenceException.
        If source Is Nothing Then
            Return Nothing
        End If
        ' The CType is needed because Array.Clone returns Object.
        Return CType(source.Clone(), T())
    End Function
#End Region

End Class
