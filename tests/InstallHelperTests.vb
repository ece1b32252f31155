Imports System.ServiceProcess
Imports Microsoft.Win32

''' <summary>
''' Moving from version 3 to version 4 of the service with the install helper.
''' </summary>
Public Class InstallHelperTests
    Implements IDisposable

    ''' <summary>
    ''' Relative path of the uninstall key under LocalMachine. The constructor registers the product
    ''' below it, and UninstallFolder turns it into the folder Mono keeps on disk.
    ''' </summary>
    Private Const UninstallKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
    ''' <summary>
    ''' Each test instance gets a new braced, upper-case GUID, so every test registers and watches
    ''' its own product entry. UninstallEntryStored lowers it again to match the folder name Mono
    ''' writes.
    ''' </summary>
    Private ReadOnly ProductCode As String = "{" & Guid.NewGuid().ToString().ToUpper() & "}"
    ''' <summary>
    ''' Root of the version 3 and version 4 folders. The constructor deletes it first, so settings
    ''' files from an earlier run cannot satisfy the move assertions.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "alralor-move")
    ''' <summary>
    ''' The program process started in the constructor. Dispose kills it if it is still running and
    ''' then waits for it.
    ''' </summary>
    Private ReadOnly program As Process

    ''' <summary>
    ''' Builds a move from version 3 to 4. It creates two service folders with copies of
    ''' AlraLorService.exe, puts settings only in the 3 folder, appends both services to the service
    ''' table with their start modes, registers one uninstall entry, puts an msiexec folder first on
    ''' PATH and starts the program.
    ''' </summary>
    Public Sub New()
        TestProgram.Prepare()
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        ' File.Copy throws when the target exists; the earlier Delete of the whole folder keeps
        ' both copies from failing on a rerun.
        For Each version As String In {"3", "4"}
            Directory.CreateDirectory(Path.Combine(folder, version, "settings"))
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AlraLorService.exe"), Path.Combine(folder, version, "AlraLorService.exe"))
        Next
        ' Only version 3 gets settings. The Proceed test expects both files in the version 4
        ' settings folder afterwards.
        File.WriteAllText(Path.Combine(folder, "3", "settings", "jobs.xml"), "<jobs/>")
        File.WriteAllText(Path.Combine(folder, "3", "settings", "settings.xml"), "<settings/>")
        ' The program's own service stays in the table beside the two versions.
        File.AppendAllText(TestProgram.ServiceTableFile,
            "AlraLor3" & vbTab & Path.Combine(folder, "3", "AlraLorService.exe") & vbTab & "Auto" & vbTab & "AlraLor 3" & vbLf &
            "AlraLor4" & vbTab & Path.Combine(folder, "4", "AlraLorService.exe") & vbTab & "Manual" & vbTab & "AlraLor 4" & vbLf)
        ' Only this test's product is installed: entries that earlier runs left are removed.
        If Directory.Exists(UninstallFolder()) Then
            ' Only the subkey folders are deleted, so the Uninstall folder itself stays for
            ' CreateSubKey below.
            For Each entry As String In Directory.GetDirectories(UninstallFolder())
                Directory.Delete(entry, True)
            Next
        End If
        ' Stores the product entry with an UninstallString built from MsiExec /X and the product
        ' code. Both tests wait for this entry to disappear after Proceed.
        Using product As RegistryKey = Registry.LocalMachine.CreateSubKey(UninstallKey & "\" & ProductCode)
            product.SetValue("DisplayName", "AlraLor 3")
            product.SetValue("UninstallString", "MsiExec.exe /X" & ProductCode)
        End Using
        ' Confirms the entry reached Mono's registry folder before the tests depend on its
        ' removal.
        Assert.True(UninstallEntryStored())
        ' The program runs, so the services see it and launch nothing.
        program = Process.Start(New ProcessStartInfo(Path.Combine(TestProgram.InstallFolder, "AlraLor"), "AlraLor.exe") With {.UseShellExecute = False, .WorkingDirectory = TestProgram.InstallFolder})
        ' Swaps the tests segment of the test output path for the Msiexec folder under its sibling
        ' stubs folder. If the path has no tests segment, Replace leaves it unchanged.
        Dim msiexecFolder As String = AppDomain.CurrentDomain.BaseDirectory.Replace(Path.DirectorySeparatorChar & "tests" & Path.DirectorySeparatorChar, Path.DirectorySeparatorChar & "stubs" & Path.DirectorySeparatorChar & "Msiexec" & Path.DirectorySeparatorChar)
        ' Prepends that folder's path subfolder, so an msiexec found there wins over every later
        ' PATH entry. This applies to the whole test process and to the processes it starts
        ' afterwards.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(msiexecFolder, "path") & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        ' Setup fails unless exactly one AlraLor process runs; a leftover instance would make the
        ' count 2.
        Assert.True(TestProgram.WaitUntil(Function() Process.GetProcessesByName("AlraLor").Length = 1))
    End Sub

    ''' <summary>
    ''' Stops both services before the program ends. WaitForExit runs whether the program was killed
    ''' here or had already exited.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.StopService("AlraLor3")
        TestProgram.StopService("AlraLor4")
        If Not program.HasExited Then program.Kill()
        program.WaitForExit()
    End Sub

    ''' <summary>
    ''' Where Mono stores the Uninstall key. Mono keeps registry keys that this process opened in
    ''' memory, so what msiexec changes is read from there.
    ''' </summary>
    Private Shared Function UninstallFolder() As String
        ' With MONO_REGISTRY_PATH set to /r, this gives
        ' /r/LocalMachine/software/microsoft/windows/currentversion/uninstall. If the variable is
        ' unset, Path.Combine receives Nothing and throws.
        Return Path.Combine(Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH"), "LocalMachine", UninstallKey.Replace("\", "/").ToLower())
    End Function

    Private Function UninstallEntryStored() As Boolean
        Return Directory.Exists(Path.Combine(UninstallFolder(), ProductCode.ToLower()))
    End Function

    <Fact>
    Public Sub ProceedMovesTheSettingsAndSwitchesTheServices()
        ' Version 3 must be running before the helper opens, so that Proceed has a service to
        ' stop.
        Dim service3 As New ServiceController("AlraLor3")
        service3.Start()
        Assert.True(TestProgram.WaitUntil(Function() TestProgram.ServiceRunning("AlraLor3")), "AlraLor3 running")

        Dim helper As New InstallHelper.frmInstaller
        helper.Show()
        Application.DoEvents()
        ' AnswerMessages returns the texts of the messages shown during the click. An empty list
        ' means no step reported a failure.
        Assert.Empty(TestProgram.AnswerMessages(DialogResult.OK, Sub() helper.btnProceed.PerformClick()))

        Assert.True(helper.IsDisposed)
        Assert.True(TestProgram.WaitUntil(Function() Not TestProgram.ServiceRunning("AlraLor3")), "AlraLor3 stopped")
        ' The AlraLor3 line changes its start mode from Auto to Disabled and keeps its path.
        Assert.Contains("AlraLor3" & vbTab & Path.Combine(folder, "3", "AlraLorService.exe") & vbTab & "Disabled", File.ReadAllText(TestProgram.ServiceTableFile))
        ' File names are sorted, so the order of the folder listing does not matter.
        Assert.Equal({"jobs.xml", "settings.xml"}, Directory.GetFiles(Path.Combine(folder, "4", "settings")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        Assert.True(TestProgram.WaitUntil(Function() TestProgram.ServiceRunning("AlraLor4")), "AlraLor4 running")
        ' The entry's removal is polled, because it may finish after the click has returned.
        Assert.True(TestProgram.WaitUntil(Function() Not UninstallEntryStored()), "uninstall entry removed")
    End Sub

    <Fact>
    Public Sub WithoutVersion4EachFailingStepSaysSoAndTheOthersRun()
        ' Drops every table line that begins with AlraLor4, so version 4 cannot start. A line such
        ' as AlraLor40 would also be dropped.
        File.WriteAllLines(TestProgram.ServiceTableFile, File.ReadAllLines(TestProgram.ServiceTableFile).Where(Function(line) Not line.StartsWith("AlraLor4")))
        Call New ServiceController("AlraLor3").Start()
        Assert.True(TestProgram.WaitUntil(Function() TestProgram.ServiceRunning("AlraLor3")), "AlraLor3 running")

        Dim helper As New InstallHelper.frmInstaller
        ' Loading the form already reports exactly one failure, which is answered with OK before
        ' Proceed is clicked.
        Dim loading As List(Of String) = TestProgram.AnswerMessages(DialogResult.OK, Sub() helper.Show())
        Assert.StartsWith("Unhandled error: ", loading.Single())
        Dim messages As List(Of String) = TestProgram.AnswerMessages(DialogResult.OK, Sub() helper.btnProceed.PerformClick())

        ' Only the version 4 start is reported. Stopping version 3, disabling it and removing the
        ' uninstall entry still happen, as the lines below check.
        Assert.Equal({"An error occured while trying to start VC4 service. Please try to do this manually before pressing OK."}, messages)
        Assert.True(TestProgram.WaitUntil(Function() Not TestProgram.ServiceRunning("AlraLor3")), "AlraLor3 stopped")
        ' This check is looser than the one in the Proceed test and matches Disabled anywhere in
        ' the table.
        Assert.Contains("Disabled", File.ReadAllText(TestProgram.ServiceTableFile))
        Assert.True(TestProgram.WaitUntil(Function() Not UninstallEntryStored()), "uninstall entry removed")
    End Sub

End Class
