''' <summary>
''' Checks the main window on a setup that each test's constructor prepares anew. Jobs written to
''' jobs.xml appear as rows with their status and description, and the title shows the off state and
''' the version. After a resize, the column widths add up to the list width. Starting still works
''' while eight looping shells keep starting and ending short processes. Each test closes the window
''' in Finally, even when an assertion fails.
''' </summary>
Public Class MainWindowTests

    Public Sub New()
        TestProgram.Prepare()
    End Sub

    <Fact>
    Public Sub ListsTheJobsOfJobsXmlWithTheirStatus()
        TestProgram.WriteJobs(TestProgram.NewJob("backup", True), TestProgram.NewJob("report", False))
        Dim window As AlraLor.frmMain = TestProgram.StartMainWindow()
        Try
            Assert.Equal(2, window.lvJobs.Items.Count)
            Assert.Equal("backup", window.lvJobs.Items(0).Text)
            Assert.Equal("Active", window.lvJobs.Items(0).SubItems(1).Text)
            Assert.Equal("Job backup", window.lvJobs.Items(0).SubItems(2).Text)
            Assert.Equal("Inactive", window.lvJobs.Items(1).SubItems(1).Text)
            Assert.Equal("AlraLor [Off] - Version " & AlraLor.Main.strVersion, window.Text)
            ' The columns fill the list also where their rounded shares fall short: 91 + 91 + 274 of 457.
            window.Width = 493
            ' 493 wide gives a 457 list. The rounded shares 91 + 91 + 274 make 456, so the
            ' remaining pixel must go to a column.
            Assert.Equal(457, window.lvJobs.Width)
            Assert.Equal(457, window.lvJobs.Columns.Cast(Of ColumnHeader)().Sum(Function(column) column.Width))
        Finally
            TestProgram.CloseMainWindow()
        End Try
    End Sub

    <Fact>
    Public Sub StartsWhileOtherProcessesEnd()
        TestProgram.WriteJobs(TestProgram.NewJob("backup", True))
        ' Short-lived processes, as on a busy machine, end while the start checks for another instance.
        Dim shells As List(Of Process) = Enumerable.Range(0, 8).Select(Function(i) Process.Start("/bin/sh", "-c ""while :; do /bin/true; done""")).ToList()
        Try
            Dim window As AlraLor.frmMain = TestProgram.StartMainWindow()
            Assert.False(window.IsDisposed)
            Assert.Equal("backup", window.lvJobs.Items(0).Text)
        Finally
            ' The shells are killed first, so they stop even if closing the window throws.
            shells.ForEach(Sub(shell) shell.Kill())
            TestProgram.CloseMainWindow()
        End Try
    End Sub

End Class
