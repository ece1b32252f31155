''' <summary>
''' What the main window does with the jobs in its list: edit, delete, execute now, set active or
''' inactive, show information and statistics, sort.
''' </summary>
Public Class JobListTests
    Implements IDisposable

    ''' <summary>
    ''' A new main window for each test, loaded from the three jobs the constructor writes.
    ''' </summary>
    Private ReadOnly window As AlraLor.frmMain

    Public Sub New()
        TestProgram.Prepare()
        ' ranges is active and limited to months 10 to 12. The editor shows these as October to
        ' December, so these numbers start at 1, while the editor's combo indices start at 0.
        Dim ranges As AlraLor.Job = TestProgram.NewJob("ranges", True)
        ranges.AllMonths = False
        ranges.MonthsIsBetween = True
        ranges.MonthBetweenStart = 10
        ranges.MonthBetweenStop = 12
        ' The write order sets the rows to backup, archive, ranges, which RowNames compares
        ' against.
        TestProgram.WriteJobs(TestProgram.NewJob("backup", True), TestProgram.NewJob("archive", False), ranges)
        window = TestProgram.StartMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes editors and information windows first, then the main window.
        TestProgram.CloseOtherWindows()
        TestProgram.CloseMainWindow()
    End Sub

    ''' <summary>
    ''' Row texts in display order, used to check the list after deletes and sorts.
    ''' </summary>
    Private Function RowNames() As String()
        Return window.lvJobs.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).ToArray()
    End Function

    <Fact>
    Public Sub EditOpensTheJobAndUpdateRewritesIt()
        TestProgram.SelectJob("ranges")
        window.btnEdit.PerformClick()
        Dim editor As AlraLor.frmAdd = Application.OpenForms.OfType(Of AlraLor.frmAdd)().Single()
        Application.DoEvents()
        Assert.Equal("Update job", editor.btnAddJob.Text)
        Assert.Equal("ranges", editor.txtName.Text)
        Assert.True(editor.rdoBetweenMonths.Checked)
        Assert.Equal("October", editor.cboFromMonth.Text)
        Assert.Equal("December", editor.cboToMonth.Text)

        editor.txtName.Text = "backup"
        ' A rename to an existing name is refused: one message appears, the rows are unchanged,
        ' and the job stays under the key ranges.
        Assert.Equal({"A job with that name already exists. You have to use a unique name."}, TestProgram.AnswerMessages(DialogResult.OK, Sub() editor.btnAddJob.PerformClick()))
        Assert.Equal({"backup", "archive", "ranges"}, RowNames())
        Assert.Equal("ranges", CType(AlraLor.Main.Jobs("ranges"), AlraLor.Job).Name)
        editor.txtName.Text = "ranges"
        editor.txtDescription.Text = "Autumn"
        ' With the old name back, Update rewrites row 2's third column, the Jobs entry and
        ' jobs.xml.
        editor.btnAddJob.PerformClick()
        Assert.Equal("Autumn", window.lvJobs.Items(2).SubItems(2).Text)
        Assert.Equal("Autumn", CType(AlraLor.Main.Jobs("ranges"), AlraLor.Job).Description)
        Assert.Contains("Autumn", File.ReadAllText(TestProgram.JobsFile))
    End Sub

    <Fact>
    Public Sub EveryWayToEditOpensTheEditorOrAsksForARow()
        ' Without a selection, the menu asks for a row. After a selection, the main menu and the
        ' context menu each open their own editor, so two forms edit backup.
        Assert.Equal({"You have to select a row first!"}, TestProgram.AnswerMessages(DialogResult.OK, Sub() window.mnuMainEditJob.PerformClick()))
        TestProgram.SelectJob("backup")
        window.mnuMainEditJob.PerformClick()
        window.mnuEditJob.PerformClick()
        Assert.Equal({"backup", "backup"}, Application.OpenForms.OfType(Of AlraLor.frmAdd)().Select(Function(f) f.EditJob.Name).ToArray())
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstAndRemovesTheJob()
        Assert.Equal({"You have to select a row first!"}, TestProgram.AnswerMessages(DialogResult.OK, Sub() window.btnDelete.PerformClick()))
        TestProgram.SelectJob("backup")
        ' Cancel on the confirmation leaves all three jobs in place.
        Assert.Equal({"Are you sure you want to delete the job backup?"}, TestProgram.AnswerMessages(DialogResult.Cancel, Sub() window.btnDelete.PerformClick()))
        Assert.Equal(3, AlraLor.Main.Jobs.Count)
        TestProgram.AnswerMessages(DialogResult.OK, Sub() window.mnuMainDeleteJob.PerformClick())
        Assert.Equal({"archive", "ranges"}, RowNames())
        Assert.False(AlraLor.Main.Jobs.ContainsKey("backup"))

        ' Delete All, answered with OK, empties both the list and Main.Jobs.
        TestProgram.AnswerMessages(DialogResult.OK, Sub() window.mnuMainDeleteAllJobs.PerformClick())
        Assert.Empty(RowNames())
        Assert.Equal(0, AlraLor.Main.Jobs.Count)
    End Sub

    <Fact>
    Public Sub ExecuteNowRunsTheJobAndLeavesAnInactiveJobInactive()
        Dim output As String = Path.Combine(Path.GetTempPath(), "alralor-execute-now.txt")
        File.Delete(output)
        ' The Job object in Main.Jobs is changed directly, without the editor, and Execute Now
        ' runs exactly this object.
        Dim archive As AlraLor.Job = CType(AlraLor.Main.Jobs("archive"), AlraLor.Job)
        archive.RedirectOutput = True
        archive.OutputFile = output
        TestProgram.SelectJob("archive")
        window.btnExecuteJob.PerformClick()

        Assert.Equal("archive", File.ReadAllText(output).Trim())
        Assert.Equal(1, archive.NoExecutes)
        ' A run by hand adds to NoExecutes but leaves Status 0 and the row Inactive.
        Assert.Equal(0, archive.Status)
        Assert.Equal("Inactive", window.lvJobs.Items(1).SubItems(1).Text)

        ' An output file that cannot be written, here a folder, is reported, and the run still counts.
        archive.OutputFile = Path.GetTempPath()
        Dim messages As List(Of String) = TestProgram.AnswerMessages(DialogResult.OK, Sub() window.btnExecuteJob.PerformClick())
        ' The message starts with the job name and goes on with the exception text, and NoExecutes
        ' still reaches 2.
        Assert.StartsWith("Error in job: archive. Access to the path", messages.Single())
        Assert.Equal(2, archive.NoExecutes)
    End Sub

    <Fact>
    Public Sub ContextMenuSetsAJobActiveAndInactive()
        ' Row 1 is archive, which is inactive, so the context menu item reads Set Active.
        Dim row As ListViewItem = window.lvJobs.Items(1)
        row.Selected = True
        ' The right button goes down 5 pixels inside the row, and the menu item's text follows the
        ' job's state each time.
        TestProgram.Raise(window.lvJobs, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, row.Bounds.X + 5, row.Bounds.Y + 5, 0))
        Assert.Equal("Set Active", window.mnuSetInactive.Text)
        window.mnuSetInactive.PerformClick()
        Assert.True(CType(AlraLor.Main.Jobs("archive"), AlraLor.Job).Active)
        Assert.Equal("Active", row.SubItems(1).Text)

        TestProgram.Raise(window.lvJobs, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, row.Bounds.X + 5, row.Bounds.Y + 5, 0))
        Assert.Equal("Set Inactive", window.mnuSetInactive.Text)
        window.mnuSetInactive.PerformClick()
        ' The same menu item switches the job back, to Status 0 and Inactive.
        Assert.Equal(0, CType(AlraLor.Main.Jobs("archive"), AlraLor.Job).Status)
        Assert.Equal("Inactive", row.SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub DoubleClickShowsTheJobAndTheMenuItsStatistics()
        TestProgram.SelectJob("ranges")
        ' A double click opens frmStats on its main tab. Months 10 to 12 appear as names, and a
        ' job never run shows N/A executions.
        TestProgram.Raise(window.lvJobs, "OnDoubleClick", EventArgs.Empty)
        Dim info As AlraLor.frmStats = Application.OpenForms.OfType(Of AlraLor.frmStats)().Single()
        Assert.Equal("Name: ranges", info.lblName.Text)
        Assert.Equal("Month(s): October to December", info.lblResMonths.Text)
        Assert.Equal("No. of executions: N/A", info.lblNoExecutions.Text)
        Assert.Same(info.tabMainInfo, info.tabStats.SelectedTab)

        ' The menu opens a second frmStats on the statistics tab instead of reusing the first.
        window.mnuMainShowStatistics.PerformClick()
        Dim stats As AlraLor.frmStats = Application.OpenForms.OfType(Of AlraLor.frmStats)().Last()
        Assert.NotSame(info, stats)
        Assert.Same(stats.tabStatistics, stats.tabStats.SelectedTab)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsAndMarksTheColumn()
        ' The first click sorts ascending and prefixes "> ", and a second click on the same column
        ' reverses the order with "< ".
        TestProgram.Raise(window.lvJobs, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal({"archive", "backup", "ranges"}, RowNames())
        Assert.Equal("> Name", window.lvJobs.Columns(0).Text)
        TestProgram.Raise(window.lvJobs, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal({"ranges", "backup", "archive"}, RowNames())
        Assert.Equal("< Name", window.lvJobs.Columns(0).Text)
        ' Clicking another column removes the mark from Name and marks Status; archive, the one
        ' inactive job, ends up last.
        TestProgram.Raise(window.lvJobs, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal("Name", window.lvJobs.Columns(0).Text)
        Assert.Equal("> Status", window.lvJobs.Columns(1).Text)
        Assert.Equal("archive", RowNames().Last())
    End Sub

End Class
