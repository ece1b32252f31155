' Main window of a job scheduler that controls a Windows service through VSC, lists the jobs of
' the shared Jobs collection in lvJobs and keeps an icon in the system tray. Load creates the tray
' icon and calls Startup once. A fast timer repaints the status bar and, on each new minute,
' stores the current time parts in shared fields and calls LoopList while STATUSON is set. A
' half-second timer polls the service and rewrites buttons, menus, tray text and STATUSON only
' when the status changes. Every job command uses the text of the selected row as its key into
' Jobs, and closing the window goes through EndProgram, which stops the service and saves settings
' and jobs.
Imports System.ServiceProcess

Public Class frmMain

    ''' <summary>
    ''' Shares of the lvJobs width given to the Name, Status and Description columns by
    ''' frmMain_Resize; they add up to 1.0, so the three columns fill the list.
    ''' </summary>
    Dim wName As Double = 0.2
    Dim wStatus As Double = 0.2
    Dim wDescription As Double = 0.6
    ''' <summary>
    ''' True while the window is shown normally; MenuOpen_Click and Load set it, and SizeChanged
    ''' clears it so the taskbar button is dropped once per minimize.
    ''' </summary>
    Public Shown As Boolean
    ''' <summary>
    ''' Column the list was last sorted by; its header text carries a two-character "&gt; " or "&lt;
    ''' " prefix that ColumnClick strips before marking the next column.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader
    ''' <summary>
    ''' Service status from the previous poll. Its default of 0 matches no ServiceControllerStatus
    ''' member (Stopped is 1), so the first poll always counts as a change and paints the controls.
    ''' </summary>
    Dim OldServiceStatus As ServiceControllerStatus
    ''' <summary>
    ''' When running as a service, frmMain_Activated hides the form on its first activation and then
    ''' clears this flag.
    ''' </summary>
    Public HIDDEN As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles TrayIcon.DoubleClick clauses bind, and assigning a new instance
    ''' in Load moves those handlers to that instance.
    ''' </summary>
    Private WithEvents TrayIcon As New NotifyIcon()

    Private Sub MenuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrayIcon.DoubleClick, mnuIconShow.Click
        ' ShowInTaskbar is restored before Show, and WindowState is reset to bring the window back
        ' from minimized; Shown re-arms the check in SizeChanged.
        Me.ShowInTaskbar = True
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Shown = True
    End Sub

    ''' <summary>
    ''' Closing the window asks before it closes: Mono ends the program when its main window closes,
    ''' whatever Dispose then does. After a Yes the exit is done, and Dispose has nothing left to ask.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' When SKIPSAVE is already True, EndProgram returns True without asking or saving, so a
        ' later close does neither a second time.
        If EndProgram(SKIPSAVE) Then
            SKIPSAVE = True
        Else
            ' On No the close is cancelled and the tray icon stays visible, because EndProgram
            ' hides it only after a Yes.
            e.Cancel = True
        End If
    End Sub

    Private Sub MenuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIconExit.Click
        ' Dispose runs EndProgram first, which hides the tray icon on Yes, so if the user answers No
        ' the form is not disposed and stays open with its tray icon.
        Me.Dispose()
    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Minimizing takes the window off the taskbar, which leaves the tray icon or its menu as
        ' the way back.
        If Shown = True And Me.WindowState = FormWindowState.Minimized Then
            Shown = False
            Me.ShowInTaskbar = False
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again when a change of ShowInTaskbar recreates the window; the program
        ' starts only once.
        If TrayIcon.Visible Then Exit Sub
        ' Setting Visible here is what the guard above checks when Load is raised again.
        TrayIcon = New NotifyIcon()
        Shown = True
        With TrayIcon
            .Visible = True
            .Icon = Me.Icon
            .Text = "Status: [Starting up]"
            .ContextMenu = mnuIcon
        End With
        ' The status bar shows this text with the time until CheckServiceStatus replaces it with
        ' the On or Off text.
        strStatusText = "Status: [Starting up]"

        Startup()
    End Sub

    ''' <summary>
    ''' Returns True when the program may end. With skipSave set it returns True and does nothing.
    ''' Otherwise it asks only if CONFIRMEXIT is set, and with CONFIRMEXIT off it counts the answer
    ''' as Yes. On Yes it stops a running service, hides the tray icon, and saves settings and then
    ''' jobs.
    ''' </summary>
    Function EndProgram(ByVal skipSave As Boolean) As Boolean
        If skipSave = False Then
            Dim ans As Integer
            If CONFIRMEXIT Then
                Dim msg As String = "This will terminate the application and no further jobs will be run, are you sure you want to exit? Use minimize instead if you want the application to be hidden and run in the background."
                ans = MsgBox(msg, MsgBoxStyle.YesNo, "Are you sure you want to exit?")
            Else
                ans = MsgBoxResult.Yes
            End If
            If ans = MsgBoxResult.Yes Then
                Try
                    ' Any error from the service controller is swallowed, for example when the
                    ' service is not installed or refuses to stop, so the icon is still hidden and
                    ' the data still saved.
                    If VSC.Status = ServiceControllerStatus.Running Then
                        VSC.Stop()
                    End If
                Catch ex As Exception

                End Try
                TrayIcon.Visible = False
                SaveSettings()
                SaveJobs()
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads values from the registry. "-1" marks an absent value, and the designer size and
    ''' location remain when both values of a pair are absent. Window geometry and AutoStartService
    ''' are read only when not running as a service. Boolean.Parse accepts only "True" or "False" in
    ''' any case, and throws on any other stored text.
    ''' </summary>
    Sub LoadSettings()
        If RUNNINGASSERVICE = False Then
            Dim Height As Integer
            Dim Width As Integer = CType(GetSetting("AlraLor", "Main", "Width", "-1"), Integer)
            Height = CType(GetSetting("AlraLor", "Main", "Height", "-1"), Integer)
            Dim LocationX As Integer = CType(GetSetting("AlraLor", "Main", "X", "-1"), Integer)
            Dim LocationY As Integer = CType(GetSetting("AlraLor", "Main", "Y", "-1"), Integer)

            If Width <> -1 Or Height <> -1 Then
                fmain.Size = New System.Drawing.Size(Width, Height)
            End If
            If LocationX <> -1 Or LocationY <> -1 Then
                fmain.Location = New System.Drawing.Point(LocationX, LocationY)
            End If
            AUTOSTARTSERVICE = Boolean.Parse(GetSetting("AlraLor", "Main", "AutoStartService", "True"))
        End If
        CHECKFORUPDATES = Boolean.Parse(GetSetting("AlraLor", "Main", "CheckForUpdates", "True"))
        CONFIRMEXIT = Boolean.Parse(GetSetting("AlraLor", "Main", "ConfirmExit", "True"))
    End Sub

    ''' <summary>
    ''' GetSetting and SaveSetting keep these values under the current user's registry, in
    ''' application "AlraLor", section "Main".
    ''' </summary>
    Private Sub SaveSettings()
        ' Saves the shared fmain instance rather than Me, and writes every value even when running
        ' as a service. Booleans are written with ToString as "True" or "False", which
        ' LoadSettings parses back.
        SaveSetting("AlraLor", "Main", "Width", fmain.Width.ToString)
        SaveSetting("AlraLor", "Main", "Height", fmain.Height.ToString)
        SaveSetting("AlraLor", "Main", "X", fmain.Location.X.ToString)
        SaveSetting("AlraLor", "Main", "Y", fmain.Location.Y.ToString)
        SaveSetting("AlraLor", "Main", "AutoStartService", AUTOSTARTSERVICE.ToString)
        SaveSetting("AlraLor", "Main", "CheckForUpdates", CHECKFORUPDATES.ToString)
        SaveSetting("AlraLor", "Main", "ConfirmExit", CONFIRMEXIT.ToString)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ShowAddForm()
    End Sub

    Private Sub tmrThirdSecond_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrThirdSecond.Tick
        ' The status bar is repainted on every tick. The time fields and LoopList are updated only
        ' when the minute differs from the last one seen. Ticks at 10:04:59.8 and 10:05:00.1
        ' change the minute from 4 to 5 and trigger one pass. The stored second is taken at the
        ' first tick of the new minute, so it is normally 0 or close to it.
        stsEasyCron.Text = Now.DayOfWeek.ToString & " " & DateTime.Now.ToString & " - " & strStatusText
        intThisMinute = DateAndTime.Now.Minute
        If intLastMinute <> intThisMinute Then
            intLastMinute = intThisMinute
            intThisSecond = DateAndTime.Now.Second
            intThisMonth = DateAndTime.Now.Month
            ' Monday is 1 and Sunday 7, as CheckDay reads it.
            intThisWeekday = If(DateAndTime.Now.DayOfWeek = DayOfWeek.Sunday, 7, DateAndTime.Now.DayOfWeek)
            intThisDay = DateAndTime.Now.Day
            intThisHour = DateAndTime.Now.Hour
            ' A new minute is used up even while the service is off, so minutes that pass while
            ' STATUSON is False are never checked later.
            If STATUSON Then
                LoopList()
            End If
        End If
    End Sub

    Private Sub tmrSeconds_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSeconds.Tick
        ' Works as a one-shot: the timer disables itself on its first tick and only sets RUNONCE.
        tmrSeconds.Enabled = False
        If RUNONCE = False Then
            RUNONCE = True
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteJob()
    End Sub

    Private Sub grpAction_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpAction.Enter

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditJob()
    End Sub

    Private Sub mnuOpenAllenex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenAllenex.Click
        ' Only one About window is open at a time; once the flag is set, a later click brings the
        ' existing window to the front with Select.
        If FRMABOUTLOADED = False Then
            Dim frmNew As New frmAboutAllenex
            myfrmaboutallenex = frmNew
            frmNew.Show()
            FRMABOUTLOADED = True
        Else
            myfrmaboutallenex.Select()
        End If
    End Sub

    Private Sub mnuAddJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddJob.Click
        ShowAddForm()
    End Sub

    Private Sub stsEasyCron_PanelClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles stsEasyCron.PanelClick

    End Sub

    Private Sub frmMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If RUNNINGASSERVICE = False Then
            ' The window is kept to at least 492 by 195. Setting Width or Height raises Resize
            ' again, and the layout is done in that nested call, which is why the Else chain fixes
            ' one dimension at a time.
            If Me.Width < 492 Then
                Me.Width = 492
            ElseIf Me.Height < 195 Then
                Me.Height = 195
            Else
                ' The group box is 20 narrower than the form and the list 16 narrower than the
                ' group. The heights leave 126 and 26 for the other controls.
                grpList.Width = Me.Width - 20
                grpAction.Width = grpList.Width - btnStartStop.Width - 4
                grpList.Height = Me.Height - 126
                lvJobs.Width = grpList.Width - 16
                lvJobs.Height = grpList.Height - 26
                ' For a list 458 wide, CInt gives 92, 92 and 275, since 91.6 and 274.8 round up.
                lvJobs.Columns(0).Width = CInt(wName * lvJobs.Width)
                lvJobs.Columns(1).Width = CInt(wStatus * lvJobs.Width)
                lvJobs.Columns(2).Width = CInt(wDescription * lvJobs.Width)

                Dim tot As Integer = CInt(wName * lvJobs.Width) + CInt(wStatus * lvJobs.Width) + CInt(wDescription * lvJobs.Width)
                ' When rounding overshoots, as in 459 against 458, the excess is taken from
                ' Description, giving 274; when it falls short, Description gets the rest.
                lvJobs.Columns(2).Width += (lvJobs.Width - tot)
            End If

        End If
    End Sub

    Private Sub lvJobs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvJobs.MouseDown
        ' The job commands show on the context menu only when the right-click lands on a row. The
        ' toggle reads "Set Active" when the row's status text equals entry 0 of STATUS.
        If e.Button = MouseButtons.Right Then
            Dim SelItem As ListViewItem = lvJobs.GetItemAt(e.X, e.Y)
            If Not SelItem Is Nothing Then
                mnuExecuteNow.Visible = True
                mnuDeleteJob.Visible = True
                mnuEditJob.Visible = True
                mnuShowStatistics.Visible = True
                If SelItem.SubItems(1).Text = [STATUS](0).Status Then
                    mnuSetInactive.Text = "Set Active"
                Else
                    mnuSetInactive.Text = "Set Inactive"
                End If
                mnuSetInactive.Visible = True
            Else
                mnuExecuteNow.Visible = False
                mnuDeleteJob.Visible = False
                mnuEditJob.Visible = False
                mnuSetInactive.Visible = False
                mnuShowStatistics.Visible = False
            End If
        End If
    End Sub

    Private Sub frmMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click


    End Sub

    Private Sub mnuSetInactive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetInactive.Click
        ' Acts on the first selected row; the row text is the key into Jobs. Active and Status are
        ' changed together, and column 1 is rewritten from STATUS so the list matches the job.
        Dim SelItem As ListViewItem = lvJobs.Items(lvJobs.SelectedIndices(0))
        Dim selJob As Job = CType(Jobs(SelItem.Text), Job)
        If selJob.Active = True Then
            selJob.Active = False
            selJob.Status = STATUSID.Inactive
            SelItem.SubItems(1).Text = [STATUS](selJob.Status).Status
        Else
            selJob.Active = True
            selJob.Status = STATUSID.Waiting
            SelItem.SubItems(1).Text = [STATUS](selJob.Status).Status
        End If
    End Sub

    Private Sub mnuDeleteJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteJob.Click
        DeleteJob()
    End Sub

    Private Sub mnuMainDeleteJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDeleteJob.Click
        DeleteJob()
    End Sub

    ''' <summary>
    ''' SelectedIndices(0) throws when no row is selected. The catch shows a message and leaves
    ''' SelItem as Nothing, so nothing is deleted. After OK the job is removed from Jobs by key and
    ''' its row from the list.
    ''' </summary>
    Private Sub DeleteJob()
        Dim SelItem As ListViewItem
        Try
            SelItem = lvJobs.Items(lvJobs.SelectedIndices(0))
        Catch z As Exception
            MsgBox("You have to select a row first!")
        End Try
        If Not SelItem Is Nothing Then
            If MsgBox("Are you sure you want to delete the job " & SelItem.Text & "?", MsgBoxStyle.OkCancel, "Delete job " & SelItem.Text & "?") = MsgBoxResult.Ok Then
                Jobs.Remove(SelItem.Text)
                SelItem.Remove()
            End If
        End If
    End Sub

    Private Sub mnuMainDeleteAllJobs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDeleteAllJobs.Click
        If MsgBox("Are you sure you want to delete all jobs?", MsgBoxStyle.OkCancel, "Delete all jobs?") = MsgBoxResult.Ok Then
            Dim x As Integer
            ' The count is read once before the loop, and index 0 is taken each time because each
            ' removal shifts the rows up. With three rows, three passes each remove the current
            ' first row.
            For x = 0 To lvJobs.Items.Count - 1
                Dim SelItem As ListViewItem = lvJobs.Items(0)
                Jobs.Remove(SelItem.Text)
                SelItem.Remove()
            Next
        End If
    End Sub

    Private Sub mnuExecuteNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExecuteNow.Click
        ExecuteJob()
    End Sub

    ''' <summary>
    ''' Runs the selected job at once through RunJob. There is no STATUSON check here, unlike the
    ''' per-minute pass.
    ''' </summary>
    Private Sub ExecuteJob()
        Dim SelItem As ListViewItem
        Try
            SelItem = lvJobs.Items(lvJobs.SelectedIndices(0))
        Catch z As Exception
            MsgBox("You have to select a row first!")
        End Try
        If Not SelItem Is Nothing Then
            Dim selJob As Job
            selJob = CType(Jobs(SelItem.Text), Job)
            RunJob(selJob)
        End If
    End Sub

    Private Sub mnuMainExecuteJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainExecuteJob.Click
        ExecuteJob()
    End Sub

    Private Sub btnExecuteJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecuteJob.Click
        ExecuteJob()
    End Sub

    Private Sub mnuEditJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditJob.Click, mnuMainEditJob.Click
        EditJob()
    End Sub

    Private Sub EditJob()
        Dim SelItem As ListViewItem
        Try
            SelItem = lvJobs.Items(lvJobs.SelectedIndices(0))
        Catch z As Exception
            MsgBox("You have to select a row first!")
        End Try
        If Not SelItem Is Nothing Then
            Dim frmNew As New frmAdd
            ' The job is assigned before Show, so it is in place when the edit form first loads.
            frmNew.EditJob = CType(Jobs(SelItem.Text), Job)
            frmNew.Show()
        End If
    End Sub

    Private Sub lvJobs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvJobs.DoubleClick
        ShowJob()
    End Sub

    ''' <summary>
    ''' Returns the opened form, or Nothing when no row was selected, so ShowStatistics can switch
    ''' its tab.
    ''' </summary>
    Private Function ShowJob() As frmStats
        Dim SelItem As ListViewItem
        Try
            SelItem = lvJobs.Items(lvJobs.SelectedIndices(0))
        Catch z As Exception
            MsgBox("You have to select a row first!")
        End Try
        If Not SelItem Is Nothing Then
            Dim frmNew As New frmStats
            frmNew.ShowJob = CType(Jobs(SelItem.Text), Job)
            frmNew.Show()
            Return frmNew
        End If
        Return Nothing
    End Function

    Private Sub tmrMinute_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMinute.Tick
        ' InitLogFiles is called on every tick of this timer.
        InitLogFiles()
    End Sub

    ''' <summary>
    ''' Clicking a new column sorts ascending and marks it "&gt; ". Clicking the same column again
    ''' flips the order. For example: "Name" becomes "&gt; Name", a second click gives "&lt; Name"
    ''' descending, and a third gives "&gt; Name" again. The old column's two-character prefix is
    ''' removed before the new one is marked.
    ''' </summary>
    Private Sub lvJobs_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvJobs.ColumnClick
        Dim new_sorting_column As ColumnHeader = lvJobs.Columns(e.Column)
        Dim sort_order As SortOrder

        ' Figure out the new sorting order.
        If m_SortingColumn Is Nothing Then
            sort_order = SortOrder.Ascending
        Else
            If new_sorting_column.Equals(m_SortingColumn) Then
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                sort_order = SortOrder.Ascending
            End If
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        ' Save the new sorting column.
        m_SortingColumn = new_sorting_column

        ' Display the new sort order.
        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        lvJobs.ListViewItemSorter = New ListViewComparer(e.Column, sort_order)

        ' Sort.
        lvJobs.Sort()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    Private Sub PrintList()
        ' Keeps a single print window and selects the open one instead of opening another.
        If FRMPRINTLOADED = False Then
            FRMPRINTLOADED = True
            Dim frmNew As New frmPrint
            myfrmprint = frmNew
            frmNew.Show()
        Else
            myfrmprint.Select()
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintList()
    End Sub

    Private Sub mnuAboutVC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAboutVC.Click
        ' Same single-window rule as the other About window, using its own flag and field.
        If FRMABOUTVCLOADED = False Then
            FRMABOUTVCLOADED = True
            Dim frmNew As New frmAboutVC
            myfrmaboutvc = frmNew
            frmNew.Show()
        Else
            myfrmaboutvc.Select()
        End If
    End Sub

    Private Sub lvJobs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvJobs.SelectedIndexChanged

    End Sub

    Private Sub mnuVisitHomepage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVisitHomepage.Click
        Process.Start("http://vendor.example/support.php")
    End Sub

    Private Sub mnuShowStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowStatistics.Click
        ShowStatistics()
    End Sub

    Private Sub mnuShowInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowInfo.Click
        ShowJob()
    End Sub

    Public Sub ShowStatistics()
        Dim x As frmStats = ShowJob()
        If Not x Is Nothing Then
            x.tabStats.SelectedTab = x.tabStatistics
        End If
    End Sub

    Private Sub mnuMainShowStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainShowStatistics.Click
        ShowStatistics()
    End Sub

    Private Sub mnuOpenHelpFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenHelpFile.Click
        Try
            ' Looks for the help file in the program's startup folder. Any failure to launch it is
            ' reported as a missing file.
            Process.Start(Application.StartupPath & "\alralorhelp.hlp")
        Catch ex As Exception
            MsgBox("Could not find the file!")
        End Try
    End Sub

    Private Sub tmrHalfSecond_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrHalfSecond.Elapsed
        CheckServiceStatus()
    End Sub

    Private Sub CheckServiceStatus()
        ' Refresh is needed because ServiceController caches Status between reads.
        VSC.Refresh()
        Select Case VSC.Status
            Case ServiceControllerStatus.Running
                If VSC.Status <> OldServiceStatus Then
                    btnStartStop.Enabled = True
                    btnStartStop.Text = "Stop"
                    picStatus.Image = ImageList1.Images(0)
                    strStatusText = "Status: [On] - Waiting"
                    mnuStartStop.Text = "Stop Service"
                    mnuIconStartStop.Text = "Stop Service"
                    TrayIcon.Text = "Status: [On]"
                    Me.Text = "AlraLor [On] - Version " & strVersion
                    STATUSON = True
                End If
            Case ServiceControllerStatus.Stopped
                If VSC.Status <> OldServiceStatus Then
                    btnStartStop.Enabled = True
                    btnStartStop.Text = "Start"
                    picStatus.Image = ImageList1.Images(1)
                    strStatusText = "Status: [Off]"
                    mnuStartStop.Text = "Start Service"
                    mnuIconStartStop.Text = "Start Service"
                    TrayIcon.Text = "Status: [Off]"
                    Me.Text = "AlraLor [Off] - Version " & strVersion
                    STATUSON = False
                End If
            ' Pending states only disable the button. Because OldServiceStatus records them too,
            ' going Stopped to StartPending to Running counts as a change on arrival and enables
            ' the button again.
            Case Else
                btnStartStop.Enabled = False
        End Select
        OldServiceStatus = VSC.Status
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartStop.Click
        ' The action depends on STATUSON from the last poll, not on a fresh status read. Errors
        ' are ignored, and the controls change only when CheckServiceStatus sees the new state.
        If STATUSON = True Then
            Try
                VSC.Stop()
            Catch ex As Exception

            End Try
        Else
            Try
                VSC.Start()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub picStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picStatus.Click
        btnStartStop.PerformClick()
    End Sub

    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        Dim frmNew As New frmSettings
        frmNew.Show()
    End Sub

    Private Sub mnuIconStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIconStartStop.Click
        ' Routed through the shared fmain instance rather than Me.
        fmain.btnStartStop_Click(sender, e)
    End Sub

    Private Sub mnuStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStartStop.Click
        btnStartStop_Click(sender, e)
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' When running as a service the window is hidden on its first activation only, because
        ' HIDDEN is then cleared.
        If RUNNINGASSERVICE And HIDDEN Then
            Me.Hide()
            HIDDEN = False
        End If
    End Sub

    Private Sub TrayIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrayIcon.DoubleClick
        MenuOpen_Click(sender, e)
    End Sub

    Private Sub mnuCheckForUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdate.Click
        CheckForUpdate(False)
    End Sub

    Private Sub mnuSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubmit.Click
        Process.Start("http://www.vendor.example/contact.php")
    End Sub

    Private Sub mnuLangTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLangTool.Click
        Process.Start("http://www.vendor.example/translate.php")
    End Sub

End Class
