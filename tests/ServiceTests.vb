Imports System.ServiceProcess

Public Class ServiceTests
    Implements IDisposable

    Public Sub New()
        ' Each test starts from a fresh setup: a log folder, no jobs file, update checks and auto
        ' start off, and the service row in the test service table.
        TestProgram.Prepare()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the service and kills any program it launched, so a running service never carries
        ' over into the next test.
        TestProgram.StopService()
    End Sub

    <Fact>
    Public Sub StartingTheServiceLaunchesTheProgramInServiceMode()
        Dim service As New AlraLor.ServiceControllerEx
        service.ServiceName = AlraLor.Main.APPNAME
        service.Start()
        ' The service launches AlraLor.exe with the argument 1, and exactly one such process must
        ' appear.
        Assert.True(TestProgram.WaitUntil(Function() TestProgram.ProcessesRunning("AlraLor.exe", "1").Count = 1))
        ' ServiceController caches its status, so Refresh is needed before Status is read.
        service.Refresh()
        Assert.Equal(ServiceControllerStatus.Running, service.Status)
        ' The description and startup type come from the row that Prepare wrote to the service
        ' table.
        Assert.Equal("Runs the AlraLor job scheduler", service.Description)
        Assert.Equal("Manual", service.StartupType)
    End Sub

    <Fact>
    Public Sub StartAndStopTurnTheServiceOnAndOffInTheWindow()
        Dim window As AlraLor.frmMain = TestProgram.StartMainWindow()
        Try
            ' A new window starts with the service off, so the button first offers Start.
            Assert.True(TestProgram.WaitUntil(Function() window.btnStartStop.Text = "Start"))
            window.btnStartStop.PerformClick()
            Assert.True(TestProgram.WaitUntil(Function() window.btnStartStop.Text = "Stop"))
            ' Turning the service on sets the shared STATUSON flag, the menu text and the window
            ' title together.
            Assert.True(AlraLor.Main.STATUSON)
            Assert.Equal("Stop Service", window.mnuStartStop.Text)
            Assert.Equal("AlraLor [On] - Version " & AlraLor.Main.strVersion, window.Text)
            window.btnStartStop.PerformClick()
            Assert.True(TestProgram.WaitUntil(Function() window.btnStartStop.Text = "Start"))
            Assert.False(AlraLor.Main.STATUSON)
            Assert.Equal("Status: [Off]", AlraLor.Main.strStatusText)
        Finally
            TestProgram.CloseMainWindow()
        End Try
    End Sub

    <Fact>
    Public Sub ADueJobRunsWhileTheServiceIsOn()
        Dim output As String = Path.Combine(Path.GetTempPath(), "alralor-due-job.txt")
        ' Removing the old output file means the wait below succeeds only on a fresh run.
        File.Delete(output)
        ' NewJob runs /bin/echo with the job's name and selects every month, day, hour and minute,
        ' so the job is due at any minute.
        Dim job As AlraLor.Job = TestProgram.NewJob("due", True)
        job.RedirectOutput = True
        job.OutputFile = output
        job.LogToFile = True
        TestProgram.WriteJobs(job)
        Dim window As AlraLor.frmMain = TestProgram.StartMainWindow()
        Try
            window.btnStartStop.PerformClick()
            Assert.True(TestProgram.WaitUntil(Function() AlraLor.Main.STATUSON))
            ' As at the turn of a minute.
            AlraLor.Main.intLastMinute = -1
            Assert.True(TestProgram.WaitUntil(Function() File.Exists(output)))
            Dim ran As AlraLor.Job = CType(AlraLor.Main.Jobs("due"), AlraLor.Job)
            ' echo writes the name followed by a line break, hence the Trim.
            Assert.Equal("due", File.ReadAllText(output).Trim())
            Assert.Equal(1, ran.NoExecutes)
            Assert.Equal(Today, ran.DateLastExecution.Date)
            Assert.Equal("Active", window.lvJobs.Items(0).SubItems(1).Text)
            ' The daily log sits in the log folder under the startup path and is named by today's
            ' date as yyyyMMdd.
            Dim log As String = Path.Combine(Application.StartupPath, "log", "log" & Format(Now, "yyyyMMdd") & ".txt")
            Assert.Contains("EXECUTE" & vbTab & "Job ""due"" started", File.ReadAllText(log))
        Finally
            TestProgram.CloseMainWindow()
        End Try
    End Sub

End Class
