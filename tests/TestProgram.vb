Imports System.Reflection
Imports System.Xml.Serialization

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Sets the program up as its install does, in the folder it runs from (Application.StartupPath):
''' a log folder, no jobs.xml, its settings, and the AlraLor service in the service table. The
''' registry and the service table are the tests' own (test.runsettings).
''' </summary>
Public Module TestProgram

    Public ReadOnly ServiceTableFile As String = Environment.GetEnvironmentVariable("SERVICE_TABLE")
    Public ReadOnly JobsFile As String = Path.Combine(Application.StartupPath, "jobs.xml")
    ''' <summary>
    ''' The tests' own copy of the program's install folder, with the link ./AlraLor to Mono's
    ''' runtime.
    ''' </summary>
    Public ReadOnly InstallFolder As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub Prepare()
        Directory.CreateDirectory(Path.GetDirectoryName(ServiceTableFile))
        SaveSetting("AlraLor", "Main", "CheckForUpdates", "False")
        SaveSetting("AlraLor", "Main", "AutoStartService", "False")
        SaveSetting("AlraLor", "Main", "ConfirmExit", "False")
        File.WriteAllText(ServiceTableFile, "AlraLor" & vbTab & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AlraLorService.exe") & vbTab & "Manual" & vbTab & "Runs the AlraLor job scheduler" & vbLf)
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "log"))
        Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log"))
        File.Delete(JobsFile)
    End Sub

    ''' <summary>
    ''' Creates the main window as Main does and shows it, which runs Startup, and waits until it
    ''' shows the state of the service.
    ''' </summary>
    Public Function StartMainWindow() As AlraLor.frmMain
        NewMainWindow()
        AlraLor.Main.fmain.Show()
        WaitUntil(Function() AlraLor.Main.strStatusText.StartsWith("Status: [O"))
        Return AlraLor.Main.fmain
    End Function

    ''' <summary>
    ''' A new main window in Main, as the program has when it starts. The one before is disposed
    ''' without saving, so that no finalizer runs the exit of a window that was never shown.
    ''' </summary>
    Public Function NewMainWindow() As AlraLor.frmMain
        If Not AlraLor.Main.frm.IsDisposed Then
            AlraLor.Main.fmain = AlraLor.Main.frm
            CloseMainWindow()
        End If
        AlraLor.Main.Jobs.Clear()
        ' A started program has not yet seen the service on, whatever an earlier test left.
        AlraLor.Main.STATUSON = False
        AlraLor.Main.frm = New AlraLor.frmMain
        AlraLor.Main.fmain = AlraLor.Main.frm
        Return AlraLor.Main.frm
    End Function

    ''' <summary>
    ''' Closes the windows that a test opened beside the main window.
    ''' </summary>
    Public Sub CloseOtherWindows()
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If form IsNot AlraLor.Main.fmain Then form.Dispose()
        Next
    End Sub

    Public Sub CloseMainWindow()
        AlraLor.Main.SKIPSAVE = True
        AlraLor.Main.fmain.Dispose()
        AlraLor.Main.SKIPSAVE = False
    End Sub

    ''' <summary>
    ''' Raises a control's event as a click or a key would, through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal source As Object, ByVal onEvent As String, ByVal e As EventArgs)
        source.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(source, New Object() {e})
    End Sub

    ''' <summary>
    ''' Selects the list row of the named job.
    ''' </summary>
    Public Sub SelectJob(ByVal name As String)
        For Each item As ListViewItem In AlraLor.Main.fmain.lvJobs.Items
            item.Selected = (item.Text = name)
        Next
    End Sub

    ''' <summary>
    ''' Lets the window handle its events until the condition holds, for at most the given time.
    ''' </summary>
    Public Function WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' The ids of the running processes whose command line ends with the given arguments.
    ''' </summary>
    Public Function ProcessesRunning(ByVal ParamArray commandLine As String()) As List(Of Integer)
        Dim ids As New List(Of Integer)
        Dim ending As String = String.Join(vbNullChar, commandLine) & vbNullChar
        For Each entry As String In Directory.GetDirectories("/proc")
            Dim id As Integer
            If Integer.TryParse(Path.GetFileName(entry), id) Then
                Try
                    If File.ReadAllText(Path.Combine(entry, "cmdline")).EndsWith(ending) Then ids.Add(id)
                Catch ex As IOException
                End Try
            End If
        Next
        Return ids
    End Function

    ''' <summary>
    ''' Whether the named service is in the service table and runs.
    ''' </summary>
    Public Function ServiceRunning(ByVal name As String) As Boolean
        Return File.ReadAllText(ServiceTableFile).Contains(name & vbTab) AndAlso New System.ServiceProcess.ServiceController(name).Status = System.ServiceProcess.ServiceControllerStatus.Running
    End Function

    ''' <summary>
    ''' Stops the named service if it runs and waits until it has stopped.
    ''' </summary>
    Public Sub StopService(ByVal name As String)
        If ServiceRunning(name) Then Call New System.ServiceProcess.ServiceController(name).Stop()
        WaitUntil(Function() Not ServiceRunning(name))
    End Sub

    ''' <summary>
    ''' Stops the AlraLor service if it runs, and ends the programs it launched in service mode.
    ''' </summary>
    Public Sub StopService()
        StopService("AlraLor")
        For Each id As Integer In ProcessesRunning("AlraLor.exe", "1")
            Process.GetProcessById(id).Kill()
        Next
    End Sub

    Public Sub WriteJobs(ByVal ParamArray jobs As AlraLor.Job())
        Using writer As New StreamWriter(JobsFile)
            Dim serializer As New XmlSerializer(GetType(AlraLor.Job()))
            serializer.Serialize(writer, jobs)
        End Using
    End Sub

    Public Function NewJob(ByVal name As String, ByVal active As Boolean) As AlraLor.Job
        Dim j As New AlraLor.Job
        j.Name = name
        j.Description = "Job " & name
        j.CmdLine = "/bin/echo"
        j.Arguments = name
        j.AllMonths = True
        j.AllDays = True
        j.AllHours = True
        j.AllMinutes = True
        j.Active = active
        j.Status = If(active, 1, 0)
        Return j
    End Function

    ''' <summary>
    ''' Runs an action that shows message boxes or other dialogs, answering each with the given
    ''' result, and returns the texts of the message boxes.
    ''' </summary>
    Public Function AnswerMessages(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick, Sub()
                                     For Each f As Form In Application.OpenForms
                                         Dim textField As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                         If f.Modal AndAlso f.Visible Then
                                             If textField IsNot Nothing Then texts.Add(CStr(textField.GetValue(f)))
                                             f.DialogResult = answer
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Stop()
            watcher.Dispose()
        End Try
        Return texts
    End Function

End Module
