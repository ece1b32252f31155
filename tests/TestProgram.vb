Imports System.Reflection
Imports System.Xml.Serialization

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Sets the program up as its install does, in the folder it runs from (Application.StartupPath):
''' a log folder, no jobs.xml, settings in a registry of the tests' own, and a service table of the
''' tests' own that holds the AlraLor service.
''' </summary>
Public Module TestProgram

    Public ReadOnly TestFolder As String = Path.Combine(Path.GetTempPath(), "alralor-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly ServiceTableFile As String = Path.Combine(TestFolder, "services.tab")
    Public ReadOnly JobsFile As String = Path.Combine(Application.StartupPath, "jobs.xml")

    Public Sub Prepare()
        If Not Directory.Exists(TestFolder) Then
            Directory.CreateDirectory(TestFolder)
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(TestFolder, "registry"))
            Environment.SetEnvironmentVariable("SERVICE_TABLE", ServiceTableFile)
        End If
        SaveSetting("AlraLor", "Main", "CheckForUpdates", "False")
        SaveSetting("AlraLor", "Main", "AutoStartService", "False")
        SaveSetting("AlraLor", "Main", "ConfirmExit", "False")
        File.WriteAllText(ServiceTableFile, "AlraLor" & vbTab & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AlraLorService.exe") & vbTab & "Manual" & vbTab & "Runs the AlraLor job scheduler" & vbLf)
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "log"))
        File.Delete(JobsFile)
    End Sub

    ''' <summary>
    ''' Creates the main window as Main does and shows it, which runs Startup.
    ''' </summary>
    Public Function StartMainWindow() As AlraLor.frmMain
        AlraLor.Main.Jobs.Clear()
        AlraLor.Main.frm = New AlraLor.frmMain
        AlraLor.Main.fmain = AlraLor.Main.frm
        AlraLor.Main.fmain.Show()
        Application.DoEvents()
        Return AlraLor.Main.fmain
    End Function

    Public Sub CloseMainWindow()
        AlraLor.Main.SKIPSAVE = True
        AlraLor.Main.fmain.Dispose()
        AlraLor.Main.SKIPSAVE = False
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
    ''' Runs an action that shows message boxes, answering each with the given result, and returns
    ''' their texts.
    ''' </summary>
    Public Function AnswerMessages(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick, Sub()
                                     For Each f As Form In Application.OpenForms
                                         Dim textField As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                         If textField IsNot Nothing AndAlso f.Visible Then
                                             texts.Add(CStr(textField.GetValue(f)))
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
