Imports System.Drawing.Printing
Imports System.ServiceProcess

''' <summary>
''' The main window's print, settings, exit and tray jobs.
''' </summary>
Public Class WindowTests
    Implements IDisposable

    ''' <summary>
    ''' The window under test. Tests that restart the program assign a new window here, so Dispose
    ''' always acts on the current one.
    ''' </summary>
    Private window As AlraLor.frmMain

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a prepared program
    ''' whose jobs file holds the backup and archive jobs before the main window starts and loads
    ''' them.
    ''' </summary>
    Public Sub New()
        TestProgram.Prepare()
        TestProgram.WriteJobs(TestProgram.NewJob("backup", True), TestProgram.NewJob("archive", False))
        window = TestProgram.StartMainWindow()
    End Sub

    ''' <summary>
    ''' The order matters. Stray forms are closed first. RUNNINGASSERVICE is reset because one test
    ''' sets it. The main window is closed only when the test has not already disposed it, as the
    ''' exit tests do. Then the service is stopped.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.CloseOtherWindows()
        AlraLor.Main.RUNNINGASSERVICE = False
        If Not window.IsDisposed Then TestProgram.CloseMainWindow()
        TestProgram.StopService()
    End Sub

    <Fact>
    Public Sub PrintLaysTheJobListOutOnPages()
        window.btnPrint.PerformClick()
        ' The print form opened by the button is reached through Main.myfrmprint, not through the
        ' open-forms list.
        Dim printing As AlraLor.frmPrint = AlraLor.Main.myfrmprint
        ' Both include options are turned on before printing, so the text checked further down is
        ' built with them.
        printing.chkIncludeCmdLine.Checked = True
        printing.chkIncludeExtra.Checked = True
        ' Mono's print dialog says so too before the program does.
        Assert.Equal("You have no printers installed. Add a printer first.", TestProgram.AnswerMessages(DialogResult.OK, Sub() printing.btnPrint.PerformClick()).Last())
        ' AnswerMessages answers every message box with OK and returns their texts in order. Last
        ' is taken because Mono's own dialog may show the same text first.
        Assert.Equal("You have no printers installed. Add a printer first.", TestProgram.AnswerMessages(DialogResult.OK, Sub() printing.btnPrintPreview.PerformClick()).Last())

        ' The form's text is still filled after both printer attempts fail, so the job fields can
        ' be checked directly.
        Dim text As String = printing.RichTextBoxex1.Text
        Assert.Contains("Name: backup, Description: Job backup", text)
        Assert.Contains("Commandline: /bin/echo, Arguments: archive", text)
        Assert.Contains("Run once: No, Run hidden: No, Log to file: No, Active: No, Redirect output: No", text)
        Assert.Contains("Month(s): Every month, Day(s): Every day, Hour(s): Every hour, Minute(s): Every minute", text)

        ' The pages as the print document asks for them, on a page that holds a few lines.
        Using page As New Bitmap(400, 120), surface As Graphics = Graphics.FromImage(page)
            Dim pages As Integer = 0
            Dim args As PrintPageEventArgs
            ' Raise calls the document's protected handlers by name, which plays a print run
            ' without a printer: begin, pages while HasMorePages asks for more, then end.
            TestProgram.Raise(printing.PrintDocument1, "OnBeginPrint", New PrintEventArgs())
            Do
                ' Each page gets fresh arguments because HasMorePages is read back from them. The
                ' margin area is 380 by 100 inside a 400 by 120 page.
                args = New PrintPageEventArgs(surface, New Rectangle(10, 10, 380, 100), New Rectangle(0, 0, 400, 120), Nothing)
                TestProgram.Raise(printing.PrintDocument1, "OnPrintPage", args)
                pages += 1
            Loop While args.HasMorePages AndAlso pages < 20
            TestProgram.Raise(printing.PrintDocument1, "OnEndPrint", New PrintEventArgs())
            ' The job list must need more than one 100-pixel-high page. Staying under the cap of
            ' 20 shows the loop ended through HasMorePages and not through the limit.
            Assert.InRange(pages, 2, 19)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsAreSetAndKeptAcrossAStart()
        window.mnuSettings.PerformClick()
        Dim settings As AlraLor.frmSettings = Application.OpenForms.OfType(Of AlraLor.frmSettings)().Single()
        ' Pending messages, such as the form's load, are handled before the checkbox state is
        ' read.
        Application.DoEvents()
        Assert.False(settings.chkConfirmExit.Checked)
        settings.chkConfirmExit.Checked = True
        settings.chkAutoStartService.Checked = True
        ' Cancel must drop both ticks, so the global stays False.
        settings.btnCancel.PerformClick()
        Assert.False(AlraLor.Main.CONFIRMEXIT)

        window.mnuSettings.PerformClick()
        settings = Application.OpenForms.OfType(Of AlraLor.frmSettings)().Single()
        Application.DoEvents()
        settings.chkConfirmExit.Checked = True
        settings.chkAutoStartService.Checked = True
        settings.btnOK.PerformClick()
        Assert.True(AlraLor.Main.CONFIRMEXIT)
        Assert.True(AlraLor.Main.AUTOSTARTSERVICE)
        ' CHECKFORUPDATES was not touched in the form and must stay False.
        Assert.False(AlraLor.Main.CHECKFORUPDATES)

        ' A new start reads them back, and starts the service at once.
        TestProgram.CloseMainWindow()
        ' The globals are cleared before the restart, so the asserts that follow show the values
        ' come back from stored settings.
        AlraLor.Main.CONFIRMEXIT = False
        AlraLor.Main.AUTOSTARTSERVICE = False
        window = TestProgram.StartMainWindow()
        Assert.True(AlraLor.Main.CONFIRMEXIT)
        Assert.True(AlraLor.Main.AUTOSTARTSERVICE)
        ' The service starts asynchronously, so the test polls until the button reads Stop.
        Assert.True(TestProgram.WaitUntil(Function() window.btnStartStop.Text = "Stop"))
    End Sub

    <Fact>
    Public Sub ExitAsksFirstThenStopsTheServiceAndSaves()
        ' ConfirmExit is stored before the restart so that the new window asks on exit.
        SaveSetting("AlraLor", "Main", "ConfirmExit", "True")
        TestProgram.CloseMainWindow()
        window = TestProgram.StartMainWindow()
        window.btnStartStop.PerformClick()
        Assert.True(TestProgram.WaitUntil(Function() AlraLor.Main.STATUSON))
        ' The jobs file is deleted so that finding archive in it later proves the exit wrote it
        ' again.
        File.Delete(TestProgram.JobsFile)

        Dim question As String = "This will terminate the application and no further jobs will be run, are you sure you want to exit? Use minimize instead if you want the application to be hidden and run in the background."
        ' Answering No through the menu or through Close asks exactly once and keeps the window
        ' open.
        Assert.Equal({question}, TestProgram.AnswerMessages(DialogResult.No, Sub() window.mnuExit.PerformClick()))
        Assert.False(window.IsDisposed)
        Assert.Equal({question}, TestProgram.AnswerMessages(DialogResult.No, Sub() window.Close()))
        Assert.False(window.IsDisposed)

        ' Yes closes the window, stops the service, rewrites the jobs and stores the window width.
        Assert.Equal({question}, TestProgram.AnswerMessages(DialogResult.Yes, Sub() window.mnuExit.PerformClick()))
        Assert.True(window.IsDisposed)
        Assert.True(TestProgram.WaitUntil(Function() Not TestProgram.ServiceRunning("AlraLor")))
        Assert.Contains("archive", File.ReadAllText(TestProgram.JobsFile))
        Assert.Equal(window.Width.ToString, GetSetting("AlraLor", "Main", "Width"))
    End Sub

    <Fact>
    Public Sub TrayMenuShowsTheWindowAndSwitchesTheService()
        ' Minimizing needs a window manager, as a desktop has.
        Using windowManager As Process = Process.Start(New ProcessStartInfo("openbox") With {.UseShellExecute = False, .RedirectStandardError = True})
            Try
                ' All steps run inside AnswerMessages so any message box would be answered and
                ' recorded. The list must stay empty.
                Dim messages As List(Of String) = TestProgram.AnswerMessages(DialogResult.OK,
                    Sub()
                        ' Each poll sets the state to Minimized and waits until the program has
                        ' taken the window off the taskbar.
                        Assert.True(TestProgram.WaitUntil(Function()
                                                              window.WindowState = FormWindowState.Minimized
                                                              Return Not window.ShowInTaskbar
                                                          End Function, 10))
                        window.mnuIconShow.PerformClick()
                        Assert.True(TestProgram.WaitUntil(Function() window.WindowState = FormWindowState.Normal, 5))
                    End Sub)
                Assert.True(window.ShowInTaskbar)
                ' The window is made anew for the taskbar, and the program still starts only once.
                Assert.Empty(messages)
                ' The recreated window still lists exactly the two jobs, not a second load of
                ' them.
                Assert.Equal(2, window.lvJobs.Items.Count)
            Finally
                windowManager.Kill()
            End Try
        End Using

        ' The tray item's text follows the service state, so each click is checked by polling for
        ' the flipped label.
        window.mnuIconStartStop.PerformClick()
        Assert.True(TestProgram.WaitUntil(Function() window.mnuIconStartStop.Text = "Stop Service"))
        window.mnuIconStartStop.PerformClick()
        Assert.True(TestProgram.WaitUntil(Function() window.mnuIconStartStop.Text = "Start Service"))

        ' No message is answered here, so the tray exit must close the window at once.
        window.mnuIconExit.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

    <Fact>
    Public Sub TrayShowBringsBackTheWindowThatServiceModeHid()
        TestProgram.CloseMainWindow()
        ' Service mode and HIDDEN are set before Show. OnActivated is raised by hand so the
        ' window's activation handling hides it.
        AlraLor.Main.RUNNINGASSERVICE = True
        window = TestProgram.NewMainWindow()
        window.HIDDEN = True
        window.Show()
        TestProgram.Raise(window, "OnActivated", EventArgs.Empty)
        Assert.False(window.Visible)
        window.mnuIconShow.PerformClick()
        Assert.True(window.Visible)
    End Sub

    <Fact>
    Public Sub ASecondStartSaysSoAndEnds()
        TestProgram.CloseMainWindow()
        Dim running As New List(Of Process)
        Try
            ' Two instances run already, the second one showing the same message.
            For Each instance As Integer In {1, 2}
                ' Two real instances start from the install folder and are passed the executable
                ' name as an argument. The wait then confirms both processes exist.
                running.Add(Process.Start(New ProcessStartInfo(Path.Combine(TestProgram.InstallFolder, "AlraLor"), "AlraLor.exe") With {.UseShellExecute = False, .WorkingDirectory = TestProgram.InstallFolder}))
            Next
            Assert.True(TestProgram.WaitUntil(Function() Process.GetProcessesByName("AlraLor").Length = 2))
            ' A window is made before Main runs so the test can check that it gets disposed when
            ' another instance is found.
            window = TestProgram.NewMainWindow()
            Dim messages As List(Of String) = TestProgram.AnswerMessages(DialogResult.OK,
                Sub()
                    Try
                        ' Main runs in this process. The exception is swallowed because only the
                        ' messages and state afterwards are checked.
                        AlraLor.Main.Main(New String() {})
                    Catch ex As NullReferenceException
                        ' Mono's Application.Run fails on a window that was disposed while it loaded.
                    End Try
                End Sub)
            Assert.Equal({"An instance of this application is already running. This instance will we terminated."}, messages)
            Assert.True(window.IsDisposed)
            ' The second start must end before any job is loaded.
            Assert.Empty(AlraLor.Main.Jobs.Keys)
        Finally
            ' Each launched instance is killed and awaited. SKIPSAVE is reset so it does not carry
            ' into later tests.
            running.ForEach(Sub(instance)
                                instance.Kill()
                                instance.WaitForExit()
                            End Sub)
            AlraLor.Main.SKIPSAVE = False
        End Try
    End Sub

End Class
