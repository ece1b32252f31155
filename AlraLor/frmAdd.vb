''' <summary>
''' Form that creates a scheduled Job or, when EditJob is set before the form loads, rewrites an
''' existing one. Load fills the month, day, weekday, hour and minute lists and disables every
''' schedule group. It then copies EditJob into the controls, and the radio buttons' CheckedChanged
''' handlers re-enable only the group that matches each chosen mode. The Add button runs CheckValues
''' first; AddJob then turns each schedule section into flags and per-unit boolean arrays through
''' the Set methods, registers the job through Main, saves through XML and disposes the form. The
''' Summary tab reads the same controls through the GetVerbose functions. The shared FRMADDLOADED
''' flag is raised on Load and cleared when the form is disposed.
''' </summary>
Public Class frmAdd

    ''' <summary>
    ''' Job being edited; Nothing means the form creates a new job. It has to be assigned before
    ''' Load, because Load is the only caller of FillUpdateValues.
    ''' </summary>
    Private jobEditJob As Job
    Public Property EditJob() As Job
        Get
            Return jobEditJob
        End Get
        Set(ByVal Value As Job)
            jobEditJob = Value
        End Set
    End Property

    Dim COLORISLIGHT As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set here and cleared in frmAdd_Disposed, so the flag is True for as long as an instance
        ' of this form exists.
        FRMADDLOADED = True
        Me.Icon = Main.fmain.Icon

        ' The lists must be filled before FillUpdateValues runs, because SetItemChecked and the
        ' combo box Text values refer to items that these four calls add.
        FillMonths()
        FillDays()
        FillHours()
        FillMinutes()

        ' Every schedule group starts disabled. Checking a mode radio button fires its
        ' CheckedChanged handler, which enables only that mode's group, so FillUpdateValues below
        ' re-enables the right groups for an edited job.
        grpChooseMonths.Enabled = False
        grpBetweenMonths.Enabled = False
        grpChooseDays.Enabled = False
        grpBetweenDays.Enabled = False
        grpChooseWeekdays.Enabled = False
        grpBetweenWeekdays.Enabled = False
        grpChooseHours.Enabled = False
        grpBetweenHours.Enabled = False
        grpChooseMinutes.Enabled = False
        grpBetweenMinutes.Enabled = False

        If EditJob IsNot Nothing Then
            FillUpdateValues()
        End If
    End Sub

    ' onedit fill the values
    Private Sub FillUpdateValues()
        ' Each schedule section below picks one radio button from the job's flags in a fixed
        ' order: the All flag first, then the Between flag, and otherwise the per-unit array is
        ' copied into the checked list box.
        txtName.Text = EditJob.Name
        txtDescription.Text = EditJob.Description
        txtCmdLine.Text = EditJob.CmdLine
        txtArguments.Text = EditJob.Arguments
        chkLogToFile.Checked = EditJob.LogToFile
        chkRunOnce.Checked = EditJob.RunOnce
        chkRunHidden.Checked = EditJob.RunHidden
        chkActivateNow.Checked = EditJob.Active
        chkRedirectOutput.Checked = EditJob.RedirectOutput
        chkAppendToFile.Checked = EditJob.AppendToFile
        txtOutputFile.Text = EditJob.OutputFile
        btnAddJob.Text = "Update job"

        ' get monthvalues
        If EditJob.AllMonths Then
            rdoEveryMonth.Checked = True
        ElseIf EditJob.MonthsIsBetween Then
            rdoBetweenMonths.Checked = True
            ' Month bounds are stored 1-based because SetMonths adds 1 to the SelectedIndex, so 1
            ' is subtracted here to index MONTHS; a stored 3 shows MONTHS(2).Name.
            cboFromMonth.Text = MONTHS(EditJob.MonthBetweenStart - 1).Name
            cboToMonth.Text = MONTHS(EditJob.MonthBetweenStop - 1).Name
        Else
            rdoChooseMonths.Checked = True
            Dim i As Integer
            For i = 0 To 11
                chkListChooseMonths.SetItemChecked(i, EditJob.Months(i))
            Next
        End If

        ' get days
        If EditJob.AllDays Then
            rdoEveryDay.Checked = True
        Else
            ' DayType True means days of the month and False means weekdays; both modes share the
            ' Days array and the DayBetween fields.
            If EditJob.DayType = True Then 'day
                If EditJob.DaysIsBetween Then
                    rdoBetweenDays.Checked = True
                    ' Day-of-month bounds are stored 1-based, the same as the items 1 to 31, so
                    ' the number's text names the matching item.
                    cboFromDay.Text = EditJob.DayBetweenStart.ToString
                    cboToDay.Text = EditJob.DayBetweenStop.ToString
                Else
                    rdoChooseDays.Checked = True
                    Dim i As Integer
                    For i = 0 To 30
                        chkListChooseDays.SetItemChecked(i, EditJob.Days(i))
                    Next
                End If
            ElseIf EditJob.DayType = False Then 'weekday
                If EditJob.DaysIsBetween Then
                    rdoBetweenWeekdays.Checked = True
                    ' Weekday bounds are stored as the 0-based SelectedIndex, so they index DAYS
                    ' directly, without the -1 used for months.
                    cboFromWeekday.Text = DAYS(EditJob.DayBetweenStart).Name
                    cboToWeekday.Text = DAYS(EditJob.DayBetweenStop).Name
                Else
                    rdoChooseWeekdays.Checked = True
                    Dim i As Integer
                    For i = 0 To 6
                        ' Weekday mode uses only the first seven entries of Days.
                        chkListChooseWeekdays.SetItemChecked(i, EditJob.Days(i))
                    Next
                End If
            End If

        End If

        ' get hours
        If EditJob.AllHours Then
            rdoEveryHour.Checked = True
        Else
            If EditJob.HoursIsBetween Then
                rdoBetweenHours.Checked = True
                ' The hour and minute lists start at 0, so a stored bound equals the item's value
                ' and its text names the same item.
                cboFromHour.Text = EditJob.HourBetweenStart.ToString
                cboToHour.Text = EditJob.HourBetweenStop.ToString
            Else
                rdoChooseHours.Checked = True
                Dim i As Integer
                For i = 0 To 23
                    chkListChooseHours.SetItemChecked(i, EditJob.Hours(i))
                Next
            End If
        End If

        ' get minutes
        If EditJob.AllMinutes Then
            rdoEveryMinute.Checked = True
        Else
            If EditJob.MinutesIsBetween Then
                rdoBetweenMinutes.Checked = True
                cboFromMinute.Text = EditJob.MinuteBetweenStart.ToString
                cboToMinute.Text = EditJob.MinuteBetweenStop.ToString
            Else
                rdoChooseMinutes.Checked = True
                Dim i As Integer
                For i = 0 To 59
                    chkListChooseMinutes.SetItemChecked(i, EditJob.Minutes(i))
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Months are added in MONTHS order, so item index c is month c+1; SetMonths and
    ''' GetVerboseMonths rely on that mapping.
    ''' </summary>
    Private Sub FillMonths()
        Dim c As Integer
        For c = 0 To 11
            chkListChooseMonths.Items.Add(MONTHS(c).Name)
            cboFromMonth.Items.Add(MONTHS(c).Name)
            cboToMonth.Items.Add(MONTHS(c).Name)
        Next
        ' The default range, from the first to the last month, covers the whole year; the other
        ' Fill methods default to their full ranges in the same way.
        cboFromMonth.Text = MONTHS(0).Name
        cboToMonth.Text = MONTHS(11).Name
    End Sub

    Private Sub FillDays()
        Dim c As Integer
        ' Item index c-1 holds day c. For that reason SetDays reads item c into Days(c) and adds 1
        ' to SelectedIndex.
        For c = 1 To 31
            chkListChooseDays.Items.Add(c)
        Next

        For c = 0 To 6
            chkListChooseWeekdays.Items.Add(DAYS(c).Name)
        Next

        For c = 1 To 31
            cboFromDay.Items.Add(c)
            cboToDay.Items.Add(c)
        Next
        cboFromDay.Text = "1"
        cboToDay.Text = "31"

        For c = 0 To 6
            cboFromWeekday.Items.Add(DAYS(c).Name)
            cboToWeekday.Items.Add(DAYS(c).Name)
        Next
        cboFromWeekday.Text = DAYS(0).Name
        cboToWeekday.Text = DAYS(6).Name
    End Sub

    Private Sub FillHours()
        Dim c As Integer
        ' Items 0 to 23 are added in order, so an item's index equals its hour, and SetHours
        ' stores SelectedIndex as the hour.
        For c = 0 To 23
            chkListChooseHours.Items.Add(c)
            cboFromHour.Items.Add(c)
            cboToHour.Items.Add(c)
        Next
        cboFromHour.Text = "0"
        cboToHour.Text = "23"
    End Sub

    Private Sub FillMinutes()
        Dim c As Integer
        ' As with hours, index and value match for minutes 0 to 59.
        For c = 0 To 59
            chkListChooseMinutes.Items.Add(c)
            cboFromMinute.Items.Add(c)
            cboToMinute.Items.Add(c)
        Next
        cboFromMinute.Text = "0"
        cboToMinute.Text = "59"
    End Sub

    Private Sub grpMonths_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        grpMonths.Enabled = True
        grpChooseMonths.Enabled = False
    End Sub

    Private Sub btnAddJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddJob.Click
        AddJob()
    End Sub

    ''' <summary>
    ''' A fresh Job is built from the controls even in edit mode; EditJob is used only to replace
    ''' the old entry and find its list view row. When CheckValues returns False, nothing is built
    ''' and the form stays open.
    ''' </summary>
    Private Sub AddJob()
        If CheckValues() = True Then
            Dim j As New Job
            j.Name = txtName.Text
            j.CmdLine = txtCmdLine.Text
            j.Description = txtDescription.Text
            j.Arguments = txtArguments.Text
            ' Each Set method fills one schedule section of j. A Between mode stores its bounds
            ' and also sets every covered unit True in the matching array.
            SetMonths(j)
            SetDays(j)
            SetHours(j)
            SetMinutes(j)
            j.LogToFile = chkLogToFile.Checked
            j.Active = chkActivateNow.Checked
            j.RunOnce = chkRunOnce.Checked
            j.RunHidden = chkRunHidden.Checked
            j.RedirectOutput = chkRedirectOutput.Checked
            j.AppendToFile = chkAppendToFile.Checked
            j.OutputFile = txtOutputFile.Text

            ' Status follows the Activate checkbox. The edit branch shows its text through the
            ' STATUS table.
            If j.Active Then
                j.Status = cronStatus.Enabled
            Else
                j.Status = cronStatus.Disabled
            End If

            If EditJob IsNot Nothing Then
                ' The existing list view row is rewritten in place, so AddToTable runs only for
                ' new jobs. SubItems(1) holds the status text and SubItems(2) holds the
                ' description.
                ' The edited job is removed under its old name before the new Job object is added.
                ' A renamed job therefore leaves no entry behind under the previous name; a refused
                ' name puts the edited job back, and its row is rewritten only once the job is added.
                Main.Jobs.Remove(EditJob.Name)
                If Main.AddJobs(j) = False Then
                    Main.Jobs.Add(EditJob.Name, EditJob)
                    Exit Sub
                End If
                ' The row is looked up with the old Job object, then rewritten with the new job's
                ' name, status text and description.
                Dim tmplvi As ListViewItem = GetLVI(EditJob)
                tmplvi.Text = j.Name
                tmplvi.SubItems(1).Text = STATUS(j.Status).Status
                tmplvi.SubItems(2).Text = j.Description
            Else
                ' A creation time is set only for new jobs, and such a job reaches the table only
                ' after AddJobs accepts it.
                j.DateCreated = Now
                If Main.AddJobs(j) = False Then
                    Exit Sub
                Else
                    Main.AddToTable(j)
                End If
            End If

            ' Both success paths reach this point only after Main.Jobs has been updated. Disabling
            ' the form first stops its buttons from being used while the jobs are saved.
            Me.Enabled = False
            XML.SaveJobs()
            ' Disposed as Cancel does it: Mono ignores Close on a disabled form.
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Exactly one of the three radio buttons chooses the mode. Choose copies the twelve checkbox
    ''' states. Between stores both bounds 1-based and marks each covered month True.
    ''' </summary>
    Private Sub SetMonths(ByRef j As Job)
        If rdoEveryMonth.Checked Then
            j.AllMonths = True
        ElseIf rdoChooseMonths.Checked Then
            Dim c As Integer
            For c = 0 To 11
                j.Months(c) = chkListChooseMonths.GetItemChecked(c)
            Next
        ElseIf rdoBetweenMonths.Checked Then
            j.MonthsIsBetween = True
            Dim start As Integer = cboFromMonth.SelectedIndex + 1
            Dim stop1 As Integer = cboToMonth.SelectedIndex + 1
            j.MonthBetweenStart = start
            j.MonthBetweenStop = stop1
            Dim c As Integer
            For c = 0 To 11
                '---------------------
                If start <= stop1 Then

                    ' With start <= stop the range is inclusive at both ends, so bounds of 5 to 5
                    ' mark only May's entry, Months(4).
                    If start <= c + 1 And stop1 >= c + 1 Then
                        j.Months(c) = True
                    End If

                Else
                    ' When start is after stop, the range wraps over the year end. For start 11
                    ' and stop 2, the first test marks months 11 and 12, where both bounds are at
                    ' or below the month. The second marks months 1 and 2, where both bounds are
                    ' at or above it. That gives November through February.
                    If (start <= c + 1 And stop1 <= c + 1) Or (start >= c + 1 And stop1 >= c + 1) Then
                        j.Months(c) = True
                    End If
                End If
                '-----------------
            Next
        End If
    End Sub

    ''' <summary>
    ''' Day-of-month modes set DayType True and use Days(0) to Days(30) for days 1 to 31 with
    ''' 1-based bounds. Weekday modes use Days(0) to Days(6) with 0-based bounds taken straight from
    ''' SelectedIndex.
    ''' </summary>
    Private Sub SetDays(ByRef j As Job)

        If rdoEveryDay.Checked Then
            j.AllDays = True
        ElseIf rdoChooseDays.Checked Then
            j.DayType = True
            Dim c As Integer
            For c = 0 To 30
                j.Days(c) = chkListChooseDays.GetItemChecked(c)
            Next
        ElseIf rdoBetweenDays.Checked Then
            j.DaysIsBetween = True
            j.DayType = True
            Dim start As Integer = cboFromDay.SelectedIndex + 1
            Dim stop1 As Integer = cboToDay.SelectedIndex + 1
            j.DayBetweenStart = start
            j.DayBetweenStop = stop1

            Dim c As Integer
            For c = 0 To 30
                '---------------------
                If start <= stop1 Then

                    If start <= c + 1 And stop1 >= c + 1 Then
                        j.Days(c) = True
                    End If

                Else
                    ' Wrapped day range, for example 28 to 3, marks days 28 through 31 and 1
                    ' through 3.
                    If (start <= c + 1 And stop1 <= c + 1) Or (start >= c + 1 And stop1 >= c + 1) Then
                        j.Days(c) = True
                    End If
                End If
                '-----------------
            Next

        ElseIf rdoChooseWeekdays.Checked Then
            Dim c As Integer
            For c = 0 To 6
                j.Days(c) = chkListChooseWeekdays.GetItemChecked(c)
            Next
        ElseIf rdoBetweenWeekdays.Checked Then
            j.DaysIsBetween = True
            Dim c As Integer
            Dim start As Integer = cboFromWeekday.SelectedIndex
            Dim stop1 As Integer = cboToWeekday.SelectedIndex
            j.DayBetweenStart = start
            j.DayBetweenStop = stop1
            For c = 0 To 6
                '---------------------
                If start <= stop1 Then

                    If start <= c And stop1 >= c Then
                        j.Days(c) = True
                    End If

                Else
                    ' Wrapped weekday range, for example indices 5 to 1, marks indices 5, 6, 0 and
                    ' 1.
                    If (start <= c And stop1 <= c) Or (start >= c And stop1 >= c) Then
                        j.Days(c) = True
                    End If
                End If
                '-----------------
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as SetMonths, but the bounds are 0-based and SelectedIndex is the hour itself.
    ''' A range 22 to 2 wraps and marks hours 22, 23, 0, 1 and 2.
    ''' </summary>
    Private Sub SetHours(ByRef j As Job)
        If rdoEveryHour.Checked Then
            j.AllHours = True
        ElseIf rdoChooseHours.Checked Then
            Dim c As Integer
            For c = 0 To 23
                j.Hours(c) = chkListChooseHours.GetItemChecked(c)
            Next
        ElseIf rdoBetweenHours.Checked Then
            j.HoursIsBetween = True
            Dim start As Integer = cboFromHour.SelectedIndex
            Dim stop1 As Integer = cboToHour.SelectedIndex
            j.HourBetweenStart = start
            j.HourBetweenStop = stop1
            Dim c As Integer
            For c = 0 To 23
                '---------------------
                If start <= stop1 Then

                    If start <= c And stop1 >= c Then
                        j.Hours(c) = True
                    End If

                Else
                    If (start <= c And stop1 <= c) Or (start >= c And stop1 >= c) Then
                        j.Hours(c) = True
                    End If
                End If
                '-----------------
            Next
        End If
    End Sub

    ''' <summary>
    ''' Minutes follow the hour logic over 0 to 59; a range 50 to 10 marks minutes 50 through 59 and
    ''' 0 through 10.
    ''' </summary>
    Private Sub SetMinutes(ByRef j As Job)
        If rdoEveryMinute.Checked Then
            j.AllMinutes = True
        ElseIf rdoChooseMinutes.Checked Then
            Dim c As Integer
            For c = 0 To 59
                j.Minutes(c) = chkListChooseMinutes.GetItemChecked(c)
            Next
        ElseIf rdoBetweenMinutes.Checked Then
            j.MinutesIsBetween = True
            Dim start As Integer = cboFromMinute.SelectedIndex
            Dim stop1 As Integer = cboToMinute.SelectedIndex
            j.MinuteBetweenStart = start
            j.MinuteBetweenStop = stop1
            Dim c As Integer
            For c = 0 To 59
                '---------------------
                If start <= stop1 Then

                    If start <= c And stop1 >= c Then
                        j.Minutes(c) = True
                    End If

                Else
                    If (start <= c And stop1 <= c) Or (start >= c And stop1 >= c) Then
                        j.Minutes(c) = True
                    End If
                End If
                '-----------------
            Next
        End If
    End Sub

    ''' <summary>
    ''' An empty name or command, or redirect without an output file, shows a message and returns
    ''' False, which stops AddJob before any Job is built.
    ''' </summary>
    Private Function CheckValues() As Boolean
        ' The tests run in order and only the first failing one shows its message. The name is
        ' only checked for being non-empty here; uniqueness is left to Main.AddJobs.
        If txtName.Text = "" Then
            MsgBox("You have to give the job a unique name!")
        ElseIf txtCmdLine.Text = "" Then
            MsgBox("You have to have a command to be executed!")
        ElseIf chkRedirectOutput.Checked = True And txtOutputFile.Text = "" Then
            MsgBox("You have fill in an output file if you turn Redirect Output on!")
        Else
            Return True
        End If

        Return False


    End Function

    ''' <summary>
    ''' Each mode radio button enables its own group and disables the others in its section, and the
    ''' Every buttons disable all of them. Because the disabled groups are never cleared, the Set
    ''' methods decide by the checked radio button, not by group contents.
    ''' </summary>
    Private Sub rdoChooseMonths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoChooseMonths.CheckedChanged
        grpChooseMonths.Enabled = True
        grpBetweenMonths.Enabled = False
    End Sub

    Private Sub rdoBetweenMonths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBetweenMonths.CheckedChanged
        grpBetweenMonths.Enabled = True
        grpChooseMonths.Enabled = False
    End Sub

    Private Sub rdoEveryMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoEveryMonth.CheckedChanged
        grpBetweenMonths.Enabled = False
        grpChooseMonths.Enabled = False
    End Sub

    ''' <summary>
    ''' The day section switches among four groups, two for days of the month and two for weekdays,
    ''' so every day handler sets all four.
    ''' </summary>
    Private Sub rdoChooseDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoChooseDays.CheckedChanged
        grpChooseDays.Enabled = True
        grpBetweenDays.Enabled = False
        grpChooseWeekdays.Enabled = False
        grpBetweenWeekdays.Enabled = False
    End Sub

    Private Sub rdoBetweenDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBetweenDays.CheckedChanged
        grpChooseDays.Enabled = False
        grpBetweenDays.Enabled = True
        grpChooseWeekdays.Enabled = False
        grpBetweenWeekdays.Enabled = False
    End Sub

    Private Sub rdoChooseWeekdays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoChooseWeekdays.CheckedChanged
        grpChooseDays.Enabled = False
        grpBetweenDays.Enabled = False
        grpChooseWeekdays.Enabled = True
        grpBetweenWeekdays.Enabled = False
    End Sub

    Private Sub rdoBetweenWeekdays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBetweenWeekdays.CheckedChanged
        grpChooseDays.Enabled = False
        grpBetweenDays.Enabled = False
        grpChooseWeekdays.Enabled = False
        grpBetweenWeekdays.Enabled = True
    End Sub

    Private Sub rdoChooseHours_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoChooseHours.CheckedChanged
        grpChooseHours.Enabled = True
        grpBetweenHours.Enabled = False
    End Sub

    Private Sub rdoBetweenHours_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBetweenHours.CheckedChanged
        grpChooseHours.Enabled = False
        grpBetweenHours.Enabled = True
    End Sub

    Private Sub rdoEveryHour_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoEveryHour.CheckedChanged
        grpChooseHours.Enabled = False
        grpBetweenHours.Enabled = False
    End Sub

    Private Sub rdoEveryMinute_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoEveryMinute.CheckedChanged
        grpChooseMinutes.Enabled = False
        grpBetweenMinutes.Enabled = False
    End Sub

    Private Sub rdoChooseMinutes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoChooseMinutes.CheckedChanged
        grpChooseMinutes.Enabled = True
        grpBetweenMinutes.Enabled = False
    End Sub

    Private Sub rdoBetweenMinutes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBetweenMinutes.CheckedChanged
        grpChooseMinutes.Enabled = False
        grpBetweenMinutes.Enabled = True
    End Sub


    Private Sub rdoEveryDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoEveryDay.CheckedChanged
        grpChooseDays.Enabled = False
        grpBetweenDays.Enabled = False
        grpChooseWeekdays.Enabled = False
        grpBetweenWeekdays.Enabled = False
    End Sub
    Private Sub rdoChooseDays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoChooseDays.Click

    End Sub

    ''' <summary>
    ''' Dispose raises Disposed, which clears FRMADDLOADED, the same path a successful AddJob takes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Describes the current controls, not a saved Job, for the Summary tab. Checked items are
    ''' joined with commas and the last comma is removed. If nothing is checked, tstr stays Nothing,
    ''' Len returns 0, and the label shows only its prefix.
    ''' </summary>
    Private Function GetVerboseMonths() As String
        If rdoEveryMonth.Checked = True Then
            Return "Every month"
        ElseIf rdoChooseMonths.Checked = True Then
            Dim c As Integer
            Dim tstr As String
            For c = 0 To 11
                If chkListChooseMonths.GetItemChecked(c) = True Then
                    tstr += MONTHS(c).ShortName + ","
                End If
            Next
            If Len(tstr) > 0 Then
                tstr = tstr.Remove(tstr.Length - 1, 1)
            End If
            Return tstr
        ElseIf rdoBetweenMonths.Checked = True Then
            Return cboFromMonth.Text + " to " + cboToMonth.Text
        End If

    End Function

    Private Function GetVerboseDays() As String
        If rdoEveryDay.Checked = True Then
            Return "Every day"
        ElseIf rdoChooseDays.Checked = True Then
            Dim c As Integer
            Dim tstr As String
            For c = 0 To 30
                If chkListChooseDays.GetItemChecked(c) = True Then
                    ' Item index c holds day c+1, so 1 is added for display.
                    tstr += (c + 1).ToString + ","
                End If
            Next
            If Len(tstr) > 0 Then
                tstr = tstr.Remove(tstr.Length - 1, 1)
            End If
            Return tstr
        ElseIf rdoBetweenDays.Checked = True Then
            Return cboFromDay.Text + " to " + cboToDay.Text
        ElseIf rdoChooseWeekdays.Checked = True Then
            Dim c As Integer
            Dim tstr As String
            For c = 0 To 6
                If chkListChooseWeekdays.GetItemChecked(c) = True Then
                    tstr += DAYS(c).Name + ","
                End If
            Next
            If Len(tstr) > 0 Then
                tstr = tstr.Remove(tstr.Length - 1, 1)
            End If
            Return tstr
        ElseIf rdoBetweenWeekdays.Checked = True Then
            Return cboFromWeekday.Text + " to " + cboToWeekday.Text
        End If

    End Function

    ''' <summary>
    ''' With hours 3 and 15 checked, the loop builds 3,15, with a trailing comma, and the Remove
    ''' call trims it to 3,15.
    ''' </summary>
    Private Function GetVerboseHours() As String
        If rdoEveryHour.Checked = True Then
            Return "Every hour"
        ElseIf rdoChooseHours.Checked = True Then
            Dim c As Integer
            Dim tstr As String
            For c = 0 To 23
                If chkListChooseHours.GetItemChecked(c) = True Then
                    tstr += c.ToString + ","
                End If
            Next
            If Len(tstr) > 0 Then
                tstr = tstr.Remove(tstr.Length - 1, 1)
            End If
            Return tstr
        ElseIf rdoBetweenHours.Checked = True Then
            Return cboFromHour.Text + " to " + cboToHour.Text
        End If
    End Function

    Private Function GetVerboseMinutes() As String
        If rdoEveryMinute.Checked = True Then
            Return "Every minute"
        ElseIf rdoChooseMinutes.Checked = True Then
            Dim c As Integer
            Dim tstr As String
            For c = 0 To 59
                If chkListChooseMinutes.GetItemChecked(c) = True Then
                    tstr += c.ToString + ","
                End If
            Next
            If Len(tstr) > 0 Then
                tstr = tstr.Remove(tstr.Length - 1, 1)
            End If
            Return tstr
        ElseIf rdoBetweenMinutes.Checked = True Then
            Return cboFromMinute.Text + " to " + cboToMinute.Text
        End If

    End Function

    Private Sub frmAdd_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Runs after Cancel and after a successful AddJob, because both paths dispose the form.
        FRMADDLOADED = False
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Only a non-empty file name replaces the command line.
        dlgOpenFile.ShowDialog()
        If dlgOpenFile.FileName <> "" Then
            txtCmdLine.Text = dlgOpenFile.FileName
        End If
    End Sub

    Private Sub tabAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabAdd.Click
        ' Index 2 is the third tab page. The summary is rebuilt from the controls each time that
        ' page is clicked, so it reflects edits made on the other pages.
        If tabAdd.SelectedIndex = 2 Then
            FillSummary()
        End If

    End Sub

    Private Sub FillSummary()
        lblName.Text = "Name: " + txtName.Text
        lblDescription.Text = "Description: " + txtDescription.Text
        lblCommandLine.Text = "Commandline: " + txtCmdLine.Text
        lblArguments.Text = "Arguments: " + txtArguments.Text
        If Me.chkRunOnce.Checked = True Then
            lblResRunOnce.Text = "Run once: Yes"
        Else
            lblResRunOnce.Text = "Run once: No"
        End If

        If Me.chkRunHidden.Checked = True Then
            lblResRunHidden.Text = "Run in hidden window: Yes"
        Else
            lblResRunHidden.Text = "Run in hidden window: No"
        End If

        If Me.chkLogToFile.Checked = True Then
            lblResLogToFile.Text = "Log to file: Yes"
        Else
            lblResLogToFile.Text = "Log to file: No"
        End If

        If Me.chkActivateNow.Checked = True Then
            lblResActivateNow.Text = "Activate when added: Yes"
        Else
            lblResActivateNow.Text = "Activate when added: No"
        End If

        ' When redirection is on, the summary shows the output file name in place of Yes.
        If Me.chkRedirectOutput.Checked = True Then
            lblRedirectOutput.Text = "Redirect output: " & txtOutputFile.Text
        Else
            lblRedirectOutput.Text = "Redirect output: No"
        End If

        ' The four schedule lines come from the GetVerbose functions, each reading the radio
        ' button of its own section.
        lblResMonths.Text = "Month(s): " + GetVerboseMonths()
        lblResDays.Text = "Day(s): " + GetVerboseDays()
        lblResHours.Text = "Hour(s): " + GetVerboseHours()
        lblResMinutes.Text = "Minute(s): " + GetVerboseMinutes()
    End Sub

    ''' <summary>
    ''' Runs the command once through Main.RunCommand. The temporary Job carries only the run and
    ''' output settings and no schedule, and it is neither added to Main.Jobs nor saved.
    ''' </summary>
    Private Sub btnTestJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestJob.Click
        Dim j As New Job
        j.Name = txtName.Text
        j.CmdLine = txtCmdLine.Text
        j.Arguments = txtArguments.Text
        j.LogToFile = Me.chkLogToFile.Checked
        j.RunHidden = Me.chkRunHidden.Checked
        j.RedirectOutput = Me.chkRedirectOutput.Checked
        j.AppendToFile = Me.chkAppendToFile.Checked
        j.OutputFile = Me.txtOutputFile.Text

        If j.Name = "" Then
            MsgBox("Name and Command are required fields for testing.")
            Exit Sub
        End If
        Main.RunCommand(j)
    End Sub

    Private Sub picHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelp.Click
        ' Opens the help file from the application's startup folder through the shell.
        Process.Start(Application.StartupPath + "\alralorhelp.hlp")
    End Sub

    Private Sub chkRedirectoutput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRedirectOutput.CheckedChanged
        ' Append and output file apply only when output is redirected, which is also the only case
        ' in which CheckValues requires an output file.
        If chkRedirectOutput.Checked Then
            chkAppendToFile.Enabled = True
            lblOutputFile.Enabled = True
            txtOutputFile.Enabled = True
        Else
            chkAppendToFile.Enabled = False
            lblOutputFile.Enabled = False
            txtOutputFile.Enabled = False
        End If
    End Sub

    Private Sub tabAdd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabAdd.SelectedIndexChanged

    End Sub
End Class
