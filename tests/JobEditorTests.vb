Imports System.Xml.Serialization

''' <summary>
''' Adding a job through the job editor (frmAdd) as the main window opens it.
''' </summary>
Public Class JobEditorTests
    Implements IDisposable

    ''' <summary>
    ''' A new main window for each test, because xUnit creates a new instance of the class for every
    ''' Fact.
    ''' </summary>
    Private ReadOnly window As AlraLor.frmMain

    Public Sub New()
        TestProgram.Prepare()
        window = TestProgram.StartMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Main.myfrmadd is disposed only when an editor was opened, so an editor left open by a
        ' failing test does not outlive that test.
        If AlraLor.Main.myfrmadd IsNot Nothing Then AlraLor.Main.myfrmadd.Dispose()
        TestProgram.CloseMainWindow()
    End Sub

    ''' <summary>
    ''' Clicks Add and pumps queued window messages before reading Main.myfrmadd, which then holds
    ''' the editor the click opened.
    ''' </summary>
    Private Function OpenEditor() As AlraLor.frmAdd
        window.btnAdd.PerformClick()
        Application.DoEvents()
        Return AlraLor.Main.myfrmadd
    End Function

    ''' <summary>
    ''' Deserializes jobs.xml as a Job array. Call it only after a save, because the StreamReader
    ''' throws when the file is missing.
    ''' </summary>
    Private Function SavedJobs() As AlraLor.Job()
        Using reader As New StreamReader(TestProgram.JobsFile)
            Return CType(New XmlSerializer(GetType(AlraLor.Job())).Deserialize(reader), AlraLor.Job())
        End Using
    End Function

    <Fact>
    Public Sub AddsTheJobToTheListAndToJobsXml()
        Dim editor As AlraLor.frmAdd = OpenEditor()
        editor.txtName.Text = "nightly"
        editor.txtDescription.Text = "Nightly copy"
        editor.txtCmdLine.Text = "/bin/echo"
        editor.txtArguments.Text = "copy"
        editor.chkLogToFile.Checked = True
        editor.chkRunOnce.Checked = True
        editor.chkRunHidden.Checked = True
        editor.chkRedirectOutput.Checked = True
        editor.txtOutputFile.Text = "/tmp/nightly.txt"
        ' Month indices 0 to 2 choose the first three months. The assertions expect flags 0 to 2
        ' True and flag 3 False.
        editor.rdoBetweenMonths.Checked = True
        editor.cboFromMonth.SelectedIndex = 0
        editor.cboToMonth.SelectedIndex = 2
        editor.btnAddJob.PerformClick()

        ' The editor closes itself after a valid save; this polls with 3 as WaitUntil's second
        ' argument.
        Assert.True(TestProgram.WaitUntil(Function() editor.IsDisposed, 3))
        Assert.Equal("nightly", window.lvJobs.Items(0).Text)
        Assert.Equal("Active", window.lvJobs.Items(0).SubItems(1).Text)
        Dim saved As AlraLor.Job = SavedJobs().Single()
        Assert.Equal("/bin/echo", saved.CmdLine)
        ' AppendToFile is never set here, yet it must be True in the saved job.
        Assert.True(saved.RunOnce And saved.RunHidden And saved.LogToFile And saved.RedirectOutput And saved.AppendToFile)
        Assert.Equal("/tmp/nightly.txt", saved.OutputFile)
        Assert.Equal("January to Mars", AlraLor.Main.GetVerbMonths(saved))
        Assert.Equal({True, True, True, False}, saved.Months.Take(4).ToArray())
        ' Days, hours and minutes were left unchanged, so they are saved as covering all.
        Assert.True(saved.AllDays And saved.AllHours And saved.AllMinutes)
    End Sub

    <Fact>
    Public Sub RangesAndChoicesMarkTheChosenSlots()
        Dim editor As AlraLor.frmAdd = OpenEditor()
        editor.txtName.Text = "ranges"
        editor.txtCmdLine.Text = "/bin/true"
        editor.rdoBetweenMonths.Checked = True
        editor.cboFromMonth.SelectedIndex = 10
        editor.cboToMonth.SelectedIndex = 11
        editor.rdoBetweenDays.Checked = True
        editor.cboFromDay.SelectedIndex = 0
        editor.cboToDay.SelectedIndex = 2
        editor.rdoChooseHours.Checked = True
        editor.chkListChooseHours.SetItemChecked(8, True)
        editor.chkListChooseHours.SetItemChecked(17, True)
        editor.rdoBetweenMinutes.Checked = True
        editor.cboFromMinute.SelectedIndex = 50
        ' From 50 to 10 wraps past the hour. Minutes 50 to 59 make 10 flags and 0 to 10 make 11,
        ' so 21 flags are set and minute 11 stays False.
        editor.cboToMinute.SelectedIndex = 10
        editor.btnAddJob.PerformClick()

        Dim saved As AlraLor.Job = SavedJobs().Single()
        ' Indices 10 and 11 mark the last two months, so Months(9) stays False.
        Assert.Equal({False, True, True}, saved.Months.Skip(9).ToArray())
        ' Day indices 0 to 2 set Days 0 to 2, which GetVerbDays shows as "1 to 3".
        Assert.Equal({True, True, True, False}, saved.Days.Take(4).ToArray())
        Assert.Equal("1 to 3", AlraLor.Main.GetVerbDays(saved))
        ' Checking hour items 8 and 17 saves those two hours, shown joined by a comma.
        Assert.Equal("8,17", AlraLor.Main.GetVerbHours(saved))
        Assert.Equal(21, saved.Minutes.Count(Function(m) m))
        Assert.True(saved.Minutes(59) And saved.Minutes(0) And saved.Minutes(10) And Not saved.Minutes(11))

        ' Weekday ranges are kept by DAYS index, Monday 0, and may wrap past Sunday.
        editor = OpenEditor()
        editor.txtName.Text = "weekend"
        editor.txtCmdLine.Text = "/bin/true"
        editor.rdoBetweenWeekdays.Checked = True
        ' 5 to 0 wraps past Sunday: Saturday 5, Sunday 6 and Monday 0 are set, and 1 to 4 stay
        ' False.
        editor.cboFromWeekday.SelectedIndex = 5
        editor.cboToWeekday.SelectedIndex = 0
        editor.btnAddJob.PerformClick()
        ' The second job is read from Main.Jobs instead of jobs.xml.
        Dim weekend As AlraLor.Job = CType(AlraLor.Main.Jobs("weekend"), AlraLor.Job)
        Assert.Equal({True, False, False, False, False, True, True}, weekend.Days.Take(7).ToArray())
        Assert.Equal("Saturday to Monday", AlraLor.Main.GetVerbDays(weekend))
    End Sub

    <Fact>
    Public Sub RefusesAJobWithoutNameCommandOrOutputFile()
        Dim editor As AlraLor.frmAdd = OpenEditor()
        Dim messages As New List(Of String)
        ' Each click adds one missing requirement, and the messages arrive in this order: name,
        ' then command, then output file.
        messages.AddRange(TestProgram.AnswerMessages(DialogResult.OK, Sub() editor.btnAddJob.PerformClick()))
        editor.txtName.Text = "incomplete"
        messages.AddRange(TestProgram.AnswerMessages(DialogResult.OK, Sub() editor.btnAddJob.PerformClick()))
        editor.txtCmdLine.Text = "/bin/echo"
        ' With Redirect Output on and no output file, the third click is refused.
        editor.chkRedirectOutput.Checked = True
        messages.AddRange(TestProgram.AnswerMessages(DialogResult.OK, Sub() editor.btnAddJob.PerformClick()))

        Assert.Equal({"You have to give the job a unique name!", "You have to have a command to be executed!", "You have fill in an output file if you turn Redirect Output on!"}, messages)
        Assert.Empty(window.lvJobs.Items)
        ' No job passed the checks, so jobs.xml is never created and the editor stays open.
        Assert.False(File.Exists(TestProgram.JobsFile))
        Assert.False(editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub SummaryTabDescribesTheJob()
        Dim editor As AlraLor.frmAdd = OpenEditor()
        editor.txtName.Text = "summary"
        editor.chkRedirectOutput.Checked = True
        editor.txtOutputFile.Text = "/tmp/out.txt"
        editor.rdoChooseMonths.Checked = True
        editor.chkListChooseMonths.SetItemChecked(0, True)
        editor.chkListChooseMonths.SetItemChecked(2, True)
        editor.rdoChooseWeekdays.Checked = True
        editor.chkListChooseWeekdays.SetItemChecked(6, True)
        ' Tab 2 is the summary. The labels are read after the tab's click is raised, not only
        ' after SelectedIndex changes.
        editor.tabAdd.SelectedIndex = 2
        TestProgram.Raise(editor.tabAdd, "OnClick", EventArgs.Empty)

        Assert.Equal("Name: summary", editor.lblName.Text)
        Assert.Equal("Redirect output: /tmp/out.txt", editor.lblRedirectOutput.Text)
        ' Month items 0 and 2 become "Jan,Mar", weekday item 6 becomes Sunday, and hours left
        ' unchanged read "Every hour".
        Assert.Equal("Month(s): Jan,Mar", editor.lblResMonths.Text)
        Assert.Equal("Day(s): Sunday", editor.lblResDays.Text)
        Assert.Equal("Hour(s): Every hour", editor.lblResHours.Text)
    End Sub

    <Fact>
    Public Sub TestJobRunsTheCommandNowAndCancelAddsNothing()
        ' Deleting the fixed file first means the text read below can only come from this run.
        Dim output As String = Path.Combine(Path.GetTempPath(), "alralor-test-job.txt")
        File.Delete(output)
        Dim editor As AlraLor.frmAdd = OpenEditor()
        ' With neither name nor command filled in, Test gives a single message.
        Assert.Equal({"Name and Command are required fields for testing."}, TestProgram.AnswerMessages(DialogResult.OK, Sub() editor.btnTestJob.PerformClick()))
        editor.txtName.Text = "try"
        editor.txtCmdLine.Text = "/bin/echo"
        editor.txtArguments.Text = "tried"
        editor.chkRedirectOutput.Checked = True
        editor.txtOutputFile.Text = output
        editor.btnTestJob.PerformClick()
        ' The file is read right after the click, so the test expects the command to have finished
        ' by then.
        Assert.Equal("tried", File.ReadAllText(output).Trim())

        editor.btnCancel.PerformClick()
        Assert.True(editor.IsDisposed)
        ' Cancel also clears FRMADDLOADED, and the test run added no row.
        Assert.False(AlraLor.Main.FRMADDLOADED)
        Assert.Empty(window.lvJobs.Items)
    End Sub

    <Fact>
    Public Sub FindPutsTheChosenFileIntoTheCommand()
        Dim editor As AlraLor.frmAdd = OpenEditor()
        editor.txtCmdLine.Text = "/bin/false"
        editor.dlgOpenFile.FileName = "/bin/echo"
        ' The test expects the preset FileName to replace the command once the dialog is answered
        ' with OK.
        TestProgram.AnswerMessages(DialogResult.OK, Sub() editor.btnFind.PerformClick())
        Assert.Equal("/bin/echo", editor.txtCmdLine.Text)
    End Sub

End Class
