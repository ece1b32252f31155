Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The update check (from the menu, at startup and from the about box) against the update
''' server stand-in on this machine, and the about boxes.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' One test replaces the main window, so Dispose checks whether the window is still open before
    ''' closing it.
    ''' </summary>
    Private window As AlraLor.frmMain
    Private server As Process
    Private ReadOnly port As Integer

    Public Sub New()
        TestProgram.Prepare()
        ' Port 0 lets the operating system pick a free port, and the listener stops again so the
        ' server can bind to that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The URL is saved before the window starts, so every update check in these tests goes to
        ' this port.
        SaveSetting("AlraLor", "Main", "UpdateURL", "http://127.0.0.1:" & port & "/checkversion.php")
        window = TestProgram.StartMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Shared state is put back here: the server stops, extra windows close and service mode
        ' goes off, since later tests share Main's fields.
        StopServer()
        TestProgram.CloseOtherWindows()
        AlraLor.Main.RUNNINGASSERVICE = False
        If Not window.IsDisposed Then TestProgram.CloseMainWindow()
    End Sub

    ''' <summary>
    ''' Starts the update server stand-in with the given latest version.
    ''' </summary>
    Private Sub StartServer(ByVal latest As String)
        StopServer()
        ' The server runs under mono, taking the latest version and the port as arguments.
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateServer.exe") & """ " & latest & " " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reading the first output line blocks until the server has written it, so the test
        ' doesn't run its check before the server is up.
        server.StandardOutput.ReadLine()
    End Sub

    Private Sub StopServer()
        ' Kill is skipped for a process that has already exited.
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
    End Sub

    <Fact>
    Public Sub MenuCheckShowsTheNewVersionOrSaysTheProgramIsCurrent()
        StartServer("99.0.0")
        ' With a newer version available, no message box appears; instead the update window opens
        ' with the download link for that version.
        Assert.Empty(TestProgram.AnswerMessages(DialogResult.OK, Sub() window.mnuCheckForUpdate.PerformClick()))
        Dim update As AlraLor.frmUpdate = AlraLor.Main.myfrmupdate
        Assert.True(update.Visible)
        Assert.Equal("Status: New version available!", update.lblStatus.Text)
        Assert.Equal("AlraLor 99.0.0 is available; you have " & AlraLor.Main.strVersion & ".", update.rchUpdate.Text)
        Assert.True(update.btnDownload.Enabled)
        Assert.Equal("http://127.0.0.1:" & port & "/download/AlraLor-99.0.0.zip", update.strDownloadURL)

        StartServer(AlraLor.Main.strVersion)
        ' With the same version, a single box says the program is current.
        Assert.Equal({"You have the latest version. Please check again later."}, TestProgram.AnswerMessages(DialogResult.OK, Sub() window.mnuCheckForUpdate.PerformClick()))
    End Sub

    <Fact>
    Public Sub WithoutAServerTheErrorBoxShowsButNotInServiceMode()
        ' Nothing listens on the port, so the check fails and shows an error box.
        Dim messages As List(Of String) = TestProgram.AnswerMessages(DialogResult.OK, Sub() window.mnuCheckForUpdate.PerformClick())
        Assert.StartsWith("An error has occured when AlraLor tried to check for updates.", messages.Single())
        AlraLor.Main.RUNNINGASSERVICE = True
        ' In service mode, the same failure shows no box.
        Assert.Empty(TestProgram.AnswerMessages(DialogResult.OK, Sub() window.mnuCheckForUpdate.PerformClick()))
    End Sub

    <Fact>
    Public Sub StartupAndTheAboutBoxCheckToo()
        StartServer("99.0.0")
        ' Turning update checks on and restarting the window makes Startup run a check, which
        ' opens the update window.
        SaveSetting("AlraLor", "Main", "CheckForUpdates", "True")
        TestProgram.CloseMainWindow()
        window = TestProgram.StartMainWindow()
        Assert.True(AlraLor.Main.myfrmupdate.Visible)
        ' The update window is disposed so it doesn't stay open during the about box check.
        AlraLor.Main.myfrmupdate.Dispose()

        StartServer(AlraLor.Main.strVersion)
        window.mnuAboutVC.PerformClick()
        Dim about As AlraLor.frmAboutVC = AlraLor.Main.myfrmaboutvc
        Assert.Equal({"You have the latest version. Please check again later."}, TestProgram.AnswerMessages(DialogResult.OK, Sub() about.btnCheckForUpdate.PerformClick()))
    End Sub

    <Fact>
    Public Sub AboutBoxesOpenOnceAndShowTheVersion()
        window.mnuAboutVC.PerformClick()
        ' A second click doesn't open a second about box.
        window.mnuAboutVC.PerformClick()
        Dim about As AlraLor.frmAboutVC = Application.OpenForms.OfType(Of AlraLor.frmAboutVC)().Single()
        Assert.Equal("Official version: " & AlraLor.Main.strVersion, about.lblVersion.Text)
        Assert.Equal("Build: " & AlraLor.Main.strBuild, about.lblBuild.Text)
        about.Close()
        ' Closing the box clears its loaded flag, and the next click creates a new instance.
        Assert.False(AlraLor.Main.FRMABOUTVCLOADED)
        window.mnuAboutVC.PerformClick()
        Assert.NotSame(about, AlraLor.Main.myfrmaboutvc)

        window.mnuOpenAllenex.PerformClick()
        window.mnuOpenAllenex.PerformClick()
        Dim allenex As AlraLor.frmAboutAllenex = Application.OpenForms.OfType(Of AlraLor.frmAboutAllenex)().Single()
        allenex.Close()
        Assert.False(AlraLor.Main.FRMABOUTLOADED)
    End Sub

End Class
