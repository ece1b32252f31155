' Holds the program's shared state and its scheduler: a name-keyed table of jobs, the list-view
' rows that show them, lookup tables for months, weekdays and status texts, and the current-time
' fields that matching reads. Main picks service mode from the first argument and runs the main
' window. Startup loads settings, stops a second instance, opens the log, fills the tables, loads
' jobs and restarts the service if needed. LoopList runs each active job whose month, day, hour
' and minute all match, and RunJob moves its row through Executing and back while handing the job
' to JobProcess. The GetVerb functions turn a job's schedule into readable text.
Option Strict Off
Option Explicit On 

Imports System.IO
Imports System.Windows.Forms
Imports System.Management
Imports System.ServiceProcess
Imports System.Reflection

Module Main

    Public Const APPNAME As String = "AlraLor"
    Public Const SECTION As String = "Main"

    ''' <summary>
    ''' Jobs are keyed by job name, so names must be unique, which AddJobs enforces.
    ''' </summary>
    Public Jobs As New Collections.Hashtable
    Public ProcessList As New ArrayList

    Public path As String
    Public RUNONCE, STATUSON, RUNNINGASSERVICE, AUTOSTARTSERVICE As Boolean

    Public JobArray() As Job

    Public FRMADDLOADED, FRMABOUTLOADED, FRMABOUTVCLOADED, FRMPRINTLOADED As Boolean

    Friend fmain As frmMain
    Public frm As New frmMain
    Friend myfrmadd As frmAdd
    Friend myfrmprint As frmPrint
    Friend myfrmaboutvc As frmAboutVC
    Friend myfrmaboutallenex As frmAboutAllenex
    Friend myfrmupdate As frmUpdate
    'Update settings
    Public CHECKFORUPDATES As Boolean = True

    Public CONFIRMEXIT As Boolean = True
    Public SKIPSAVE As Boolean

    Public lVirtualTable As New DataTable("Cronjobs")
    Public lVirtualRow As DataRow

    ''' <summary>
    ''' Holds twelve months in calendar order and 31 day slots, of which InitDays fills only the
    ''' first seven, Monday through Sunday.
    ''' </summary>
    Public MONTHS(11) As MONTH
    Public DAYS(30) As DAYCLASS

    ''' <summary>
    ''' Holds three status texts indexed by a job's Status: 0 is Inactive, 1 is Active and 2 is
    ''' Executing. AddStatusCodes fills them.
    ''' </summary>
    Public STATUS(2) As StatusCode

    ''' <summary>
    ''' Job status values as the main window names them; each indexes STATUS.
    ''' </summary>
    Public Enum STATUSID
        ''' <summary>
        ''' Waiting indexes the text "Active". No member names index 2, which RunJob sets as a
        ''' number.
        ''' </summary>
        Inactive = 0
        Waiting = 1
    End Enum

    ''' <summary>
    ''' Job status values as the job editor names them; each indexes STATUS.
    ''' </summary>
    Public Enum cronStatus
        Disabled = 0
        Enabled = 1
    End Enum
    ''' <summary>
    ''' These are the current-time fields read by the Check functions. Month and day are 1-based and
    ''' have 1 subtracted before use, while hour and minute serve directly as 0-based indexes.
    ''' </summary>
    Public intLastMinute, intThisMonth, intThisDay, intThisWeekday, intThisHour, intThisMinute, intThisSecond As Integer

    Public strStatusText As String

    Public strBuild As String = GetBuild()
    Public strVersion As String = GetVersion()

    Public strBuildDate As String = "2004-07-26"

    Private Function GetBuild() As String
        Dim FullVersion As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        Dim split() As String = FullVersion.Split(".")
        Dim strVersion As String = split(3)

        Return strVersion
    End Function

    Private Function GetVersion() As String
        Dim FullVersion As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        Dim split() As String = FullVersion.Split(".")
        Dim strVersion As String = split(0) & "." & split(1) & "." & split(2)

        Return strVersion
    End Function

    ''' <summary>
    ''' Puts Monday at index 0, matching the order GetVerbDays prints. Sunday alone gets Id 0, while
    ''' every other day has an Id equal to its index plus one.
    ''' </summary>
    Public Sub InitDays()

        Dim day1 As DAYCLASS
        day1 = New DAYCLASS
        day1.Id = 1
        day1.Name = "Monday"
        DAYS(0) = day1

        Dim day2 As DAYCLASS
        day2 = New DAYCLASS
        day2.Id = 2
        day2.Name = "Tuesday"
        DAYS(1) = day2

        Dim day3 As DAYCLASS
        day3 = New DAYCLASS
        day3.Id = 3
        day3.Name = "Wednesday"
        DAYS(2) = day3

        Dim day4 As DAYCLASS
        day4 = New DAYCLASS
        day4.Id = 4
        day4.Name = "Thursday"
        DAYS(3) = day4

        Dim day5 As DAYCLASS
        day5 = New DAYCLASS
        day5.Id = 5
        day5.Name = "Friday"
        DAYS(4) = day5

        Dim day6 As DAYCLASS
        day6 = New DAYCLASS
        day6.Id = 6
        day6.Name = "Saturday"
        DAYS(5) = day6

        Dim day7 As DAYCLASS
        day7 = New DAYCLASS
        day7.Id = 0
        day7.Name = "Sunday"
        DAYS(6) = day7

    End Sub

    ''' <summary>
    ''' Each month's index is its number minus 1. GetVerbMonths reads ShortName for lists and Name
    ''' for ranges.
    ''' </summary>
    Public Sub InitMonths()
        Dim month1 As MONTH
        month1 = New MONTH
        month1.Id = 1
        month1.Name = "January"
        month1.ShortName = "Jan"
        MONTHS(0) = month1

        Dim month2 As MONTH
        month2 = New MONTH
        month2.Id = 2
        month2.Name = "February"
        month2.ShortName = "Feb"
        MONTHS(1) = month2

        Dim month3 As MONTH
        month3 = New MONTH
        month3.Id = 3
        month3.Name = "Mars"
        month3.ShortName = "Mar"
        MONTHS(2) = month3

        Dim month4 As MONTH
        month4 = New MONTH
        month4.Id = 4
        month4.Name = "April"
        month4.ShortName = "Apr"
        MONTHS(3) = month4

        Dim month5 As MONTH
        month5 = New MONTH
        month5.Id = 5
        month5.Name = "May"
        month5.ShortName = "May"
        MONTHS(4) = month5

        Dim month6 As MONTH
        month6 = New MONTH
        month6.Id = 6
        month6.Name = "June"
        month6.ShortName = "June"
        MONTHS(5) = month6

        Dim month7 As MONTH
        month7 = New MONTH
        month7.Id = 7
        month7.Name = "July"
        month7.ShortName = "July"
        MONTHS(6) = month7

        Dim month8 As MONTH
        month8 = New MONTH
        month8.Id = 8
        month8.Name = "August"
        month8.ShortName = "Aug"
        MONTHS(7) = month8

        Dim month9 As MONTH
        month9 = New MONTH
        month9.Id = 9
        month9.Name = "September"
        month9.ShortName = "Sept"
        MONTHS(8) = month9

        Dim month10 As MONTH
        month10 = New MONTH
        month10.Id = 10
        month10.Name = "October"
        month10.ShortName = "Oct"
        MONTHS(9) = month10

        Dim month11 As MONTH
        month11 = New MONTH
        month11.Id = 11
        month11.Name = "November"
        month11.ShortName = "Nov"
        MONTHS(10) = month11

        Dim month12 As MONTH
        month12 = New MONTH
        month12.Id = 12
        month12.Name = "December"
        month12.ShortName = "Dec"
        MONTHS(11) = month12
    End Sub

    ''' <summary>
    ''' Only constructs a JobProcess for the job and then drops the reference; nothing else here
    ''' runs the command.
    ''' </summary>
    Public Sub RunCommand(ByRef j As Job)
        Dim Proc As JobProcess
        Proc = New JobProcess(j)
        Proc = Nothing
    End Sub

    Public Sub ShowAddForm()
        Dim addfrm As New frmAdd
        myfrmadd = addfrm
        addfrm.Show()
    End Sub

    ''' <summary>
    ''' Builds the row that GetLVI later finds by name. The columns are name, status text,
    ''' description and Yes/No for Active, so SubItems(1) is the status column that RunJob updates.
    ''' STATUS must be filled first.
    ''' </summary>
    Public Sub AddToTable(ByVal j As Job)

        Dim item As ListViewItem = fmain.lvJobs.Items.Add(j.Name)
        item.SubItems.Add(STATUS(j.Status).Status)
        item.SubItems.Add(j.Description)
        If j.Active Then
            item.SubItems.Add("Yes")
        Else
            item.SubItems.Add("No")
        End If

    End Sub

    ''' <summary>
    ''' Returns False with a message when Hashtable.Add fails, as it does for a name already
    ''' present; the existing job is kept.
    ''' </summary>
    Public Function AddJobs(ByVal j As Job) As Boolean
        Try
            Jobs.Add(j.Name, j)
            Return True
        Catch ex As Exception
            MsgBox("A job with that name already exists. You have to use a unique name.", MsgBoxStyle.OKOnly, "Error")
            Return False
        End Try
    End Function

    'Level 0
    Public Sub LoopList()
        ' Reads the intThis clock fields, so they must hold the current time before each call.
        strStatusText = "Status:  [ON] - Running list"
        For Each cjob As DictionaryEntry In Jobs
            Dim j As Job
            j = Jobs(cjob.Key)
            ' The checks run in the order month, day, hour, minute, and the first mismatch skips
            ' the job. A job runs only when all four match.
            If j.Active Then
                If CheckMonth(j) Then
                    If CheckDay(j) Then
                        If CheckHour(j) Then
                            If CheckMinute(j) Then
                                RunJob(j)
                            End If
                        End If
                    End If
                End If
            End If
        Next

        strStatusText = "Status: [ON] - Waiting"

    End Sub
    'Level 1
    Public Sub RunJob(ByRef j As Job)
        ' Status 2 shows "Executing" in the row until the command has been handed off.
        j.Status = 2

        ' Needs the job's row from AddToTable, because GetLVI returns Nothing when no row has the
        ' job's name.
        Dim item As ListViewItem = GetLVI(j)
        item.SubItems(1).Text = STATUS(j.Status).Status


        If j.RunOnce Then
            'If runonce in cron equals yes then delete the job
            j.Active = False
            j.Status = STATUSID.Inactive
            item.SubItems(1).Text = STATUS(j.Status).Status
        End If

        ' Logging relies on InitLogFiles having run, which Startup does.
        If j.LogToFile Then
            LogToFile("EXECUTE", "Job """ & j.Name & """ started")
        End If

        RunCommand(j)

        ' Jobs still active go back to Active; inactive ones, run-once jobs among them, to Inactive.
        j.Status = If(j.Active, STATUSID.Waiting, STATUSID.Inactive)
        item.SubItems(1).Text = STATUS(j.Status).Status
    End Sub

    ''' <summary>
    ''' Scans the rows in order and returns the first one whose text equals the job name, or Nothing
    ''' if none does.
    ''' </summary>
    Public Function GetLVI(ByRef j As Job) As ListViewItem
        GetLVI = Nothing
        Dim item As ListViewItem
        Dim i As Integer

        For i = 0 To fmain.lvJobs.Items.Count - 1
            item = fmain.lvJobs.Items(i)
            If item.Text = j.Name Then
                GetLVI = item
                Exit For
            End If
        Next
    End Function


    ''' <summary>
    ''' Falls through to the default False when neither branch matches. Months are stored 0-based,
    ''' so month 3 reads Months(2).
    ''' </summary>
    Public Function CheckMonth(ByRef j As Job) As Boolean
        If j.AllMonths Then
            Return True
        ElseIf j.Months(intThisMonth - 1) Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' DayType sets the meaning of Days. True means day of month, so day 15 reads Days(14); False
    ''' means weekday, read through intThisWeekday minus 1.
    ''' </summary>
    Public Function CheckDay(ByRef J As Job) As Boolean
        If J.AllDays Then
            Return True
        ElseIf J.DayType Then
            If J.Days(intThisDay - 1) Then
                Return True
            End If
        Else
            If J.Days(intThisWeekday - 1) Then
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Hours are indexed directly, so hour 0 reads Hours(0) and hour 23 reads Hours(23). No match
    ''' returns the default False.
    ''' </summary>
    Public Function CheckHour(ByRef J As Job) As Boolean

        If J.AllHours Then
            Return True

        ElseIf J.Hours(intThisHour) Then
            Return True
        End If

    End Function

    Public Function CheckMinute(ByRef J As Job) As Boolean

        If J.AllMinutes Then
            Return True

        ElseIf J.Minutes(intThisMinute) Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Controls the Windows service named APPNAME. Startup sets that name first, before any status
    ''' query.
    ''' </summary>
    Public VSC As New ServiceControllerEx

    ''' <summary>
    ''' Order matters here. Settings load first, then the duplicate check runs; only a first
    ''' instance goes on to open the log and fill STATUS, MONTHS and DAYS before jobs are loaded.
    ''' </summary>
    Public Sub Startup()
        VSC.ServiceName = APPNAME

        fmain.LoadSettings()
        CheckIfRunning()
        ' A second instance has disposed its window and ends here.
        If SKIPSAVE Then Exit Sub
        InitLogFiles()
        AddStatusCodes()
        InitMonths()
        InitDays()
        fmain.tmrHalfSecond.Enabled = True
        fmain.Text = "AlraLor, version: " & strVersion

        ' Any failure while loading jobs is swallowed, so the window still starts with whatever
        ' was loaded.
        Try
            LoadJobs()
        Catch exc As Exception
        End Try

        'if vc was running as service, and we stopped it - start it now.
        If AUTOSTARTSERVICE Then
            ' Errors from querying or starting the service are ignored as well.
            Try
                If VSC.Status = ServiceControllerStatus.Stopped Then
                    VSC.Start()
                End If
            Catch exc As Exception

            End Try


        End If

        ' Passes True to CheckForUpdate when update checks are on.
        If CHECKFORUPDATES Then
            CheckForUpdate(True)
        End If

    End Sub

    ''' <summary>
    ''' Counts running processes with this assembly's name, the current one included, so a count
    ''' above 1 means another copy is running.
    ''' </summary>
    Private Sub CheckIfRunning()
        Dim ProjName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Dim ProcessCount As Integer = 0
        ' Only the processes of this name: Mono reads a listed process's name when asked, and throws
        ' for one that has ended since the list was taken.
        Dim p As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName(ProjName)
        For Each np As System.Diagnostics.Process In p
            If np.ProcessName = ProjName Then
                ProcessCount += 1
            End If
            If ProcessCount > 1 Then
                MsgBox("An instance of this application is already running. This instance will we terminated.")
                ' SKIPSAVE is what lets Startup stop early once the window is disposed.
                SKIPSAVE = True
                fmain.Dispose()
                Exit Sub
            End If
        Next
    End Sub

    Public Sub Main(ByVal args() As String)

        ' An argument of 1 starts the program hidden as a service. Any other number runs it
        ' normally, and with no arguments the window shows.
        If args.Length > 0 Then
            If CInt(args(0)) = 1 Then
                RUNNINGASSERVICE = True
            End If
        End If

        fmain = frm
        If RUNNINGASSERVICE Then
            fmain.HIDDEN = True
        End If
        ' Blocks in the message loop until the window closes. From here on, fmain and frm refer to
        ' the same instance.
        System.Windows.Forms.Application.Run(frm)

    End Sub


    Public Class MONTH
        Private intId As Integer
        Private strName As String
        Private strShortName As String

        Public Property Id() As Integer
            Get
                Return intId
            End Get
            Set(ByVal Value As Integer)
                intId = Value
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
        Public Property ShortName() As String
            Get
                Return strShortName
            End Get
            Set(ByVal Value As String)
                strShortName = Value
            End Set
        End Property
    End Class

    Public Class DAYCLASS
        Private intId As Integer
        Private strName As String

        Public Property Id() As Integer
            Get
                Return intId
            End Get
            Set(ByVal Value As Integer)
                intId = Value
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
    End Class

    Public Class StatusCode
        Private strStatus As String

        Public Property Status() As String
            Get
                Return strStatus
            End Get
            Set(ByVal Value As String)
                strStatus = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Win32 error codes for a missing file and for denied access.
    ''' </summary>
    Public ERROR_FILE_NOT_FOUND As Integer = 2
    Public ERROR_ACCESS_DENIED As Integer = 5

    Private Sub AddStatusCodes()
        Dim tmpstatus As StatusCode
        tmpstatus = New StatusCode
        tmpstatus.Status = "Inactive"
        STATUS(0) = tmpstatus

        Dim tmpstatus2 As StatusCode
        tmpstatus2 = New StatusCode
        tmpstatus2.Status = "Active"
        STATUS(1) = tmpstatus2

        Dim tmpstatus3 As StatusCode
        tmpstatus3 = New StatusCode
        tmpstatus3.Status = "Executing"
        STATUS(2) = tmpstatus3
    End Sub

    Private j As New Job

    ''' <summary>
    ''' For a list, joins short names with commas and removes the trailing comma, so Months(0) and
    ''' Months(2) give "Jan,Mar". For a range it uses full names, so start 3 and stop 5 give "Mars
    ''' to May".
    ''' </summary>
    Public Function GetVerbMonths(ByVal j As Job) As String

        If j.AllMonths Then
            Return "Every month"
        Else
            If Not j.MonthsIsBetween Then
                Dim verbmonth As String

                For i As Integer = 0 To 11
                    If j.Months(i) Then
                        verbmonth &= MONTHS(i).ShortName & ","
                    End If
                Next

                verbmonth = verbmonth.Remove(verbmonth.Length - 1, 1)

                Return verbmonth
            ElseIf j.MonthsIsBetween Then
                Return MONTHS(j.MonthBetweenStart - 1).Name & " to " & MONTHS(j.MonthBetweenStop - 1).Name
            End If

        End If
    End Function

    Public Function GetVerbDays(ByVal j As Job) As String
        If j.AllDays Then
            Return "Every day"
        Else
            ' Four cases come from DaysIsBetween and DayType: a day-of-month list, a day-of-month
            ' range, a weekday list and a weekday range.
            If Not j.DaysIsBetween And j.DayType Then
                Dim verbdays As String

                For i As Integer = 0 To 30
                    If j.Days(i) Then
                        ' Days are stored 0-based but printed 1-based, so Days(0) and Days(14)
                        ' give "1,15".
                        verbdays &= i + 1 & ","
                    End If
                Next

                verbdays = verbdays.Remove(verbdays.Length - 1, 1)
                Return verbdays

            ElseIf j.DaysIsBetween And j.DayType Then
                Return j.DayBetweenStart & " to " & j.DayBetweenStop

            ElseIf Not j.DaysIsBetween And Not j.DayType Then
                Dim verbdays As String

                For i As Integer = 0 To 6
                    If j.Days(i) Then
                        verbdays &= DAYS(i).Name & ","
                    End If
                Next

                verbdays = verbdays.Remove(verbdays.Length - 1, 1)

                Return verbdays

            ElseIf j.DaysIsBetween And Not j.DayType Then

                ' The weekday range indexes DAYS with the stored values as they are, so a value of
                ' 0 names Monday.
                Return DAYS(j.DayBetweenStart).Name & " to " & DAYS(j.DayBetweenStop).Name
            End If

        End If
    End Function

    ''' <summary>
    ''' Hours print as their indexes, so Hours(3) and Hours(15) give "3,15". A range prints its
    ''' start and stop as stored.
    ''' </summary>
    Public Function GetVerbHours(ByVal j As Job) As String

        If j.AllHours Then
            Return "Every hour"
        Else
            If Not j.HoursIsBetween Then
                Dim verbhours As String

                For i As Integer = 0 To 23
                    If j.Hours(i) Then
                        verbhours &= i & ","
                    End If
                Next

                verbhours = verbhours.Remove(verbhours.Length - 1, 1)

                Return verbhours
            ElseIf j.HoursIsBetween Then
                Return j.HourBetweenStart & " to " & j.HourBetweenStop
            End If
        End If

    End Function

    ''' <summary>
    ''' Uses the same scheme as GetVerbHours, over 60 minutes.
    ''' </summary>
    Public Function GetVerbMinutes(ByVal j As Job) As String
        If j.AllMinutes Then
            Return "Every minute"
        Else
            If Not j.MinutesIsBetween Then
                Dim verbminutes As String

                For i As Integer = 0 To 59
                    If j.Minutes(i) Then
                        verbminutes &= i & ","
                    End If
                Next

                verbminutes = verbminutes.Remove(verbminutes.Length - 1, 1)

                Return verbminutes

            ElseIf j.MinutesIsBetween Then
                Return j.MinuteBetweenStart & " to " & j.MinuteBetweenStop
            End If
        End If
    End Function

    Public Function GetYesNo(ByVal yesno As Boolean) As String
        If yesno Then
            Return "Yes"
        Else
            Return "No"
        End If
    End Function

End Module
