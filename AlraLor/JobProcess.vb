''' <summary>
''' Runs a job's command line as a child process as soon as an instance is constructed, stamps the
''' job's last execution time, can send the process's standard output to the job's output file, and
''' counts executions. A thread-pool timer ticks every 100 ms and adds 100 to a counter. Once the
''' process has exited, the counter is converted to seconds and stored as the job's execution time,
''' and the timer is disposed. Launch errors are shown in message boxes.
''' </summary>
Public Class JobProcess

    Private j As Job
    Private myProcess As Process
    Private statusTimer As Threading.Timer
    ''' <summary>
    ''' Elapsed milliseconds, counted in fixed 100 ms steps per timer tick rather than read from a
    ''' clock.
    ''' </summary>
    Private ms As Long
    Private HasExited As Boolean

    Public Sub New(ByRef cj As Job)
        Me.j = cj
        RunProcess(Me.j)
    End Sub

    Private Sub StartProcessTimer(ByVal period As Integer)
        Dim timerDelegate As New Threading.TimerCallback(AddressOf OnTimer)
        Me.statusTimer = New Threading.Timer(timerDelegate, Nothing, 0, period)

    End Sub

    Private Sub OnTimer(ByVal State As Object)
        ms += 100

        ' Errors reading the process state are swallowed.
        Try
            If Me.myProcess.HasExited Then
                Me.j.ExecutionTime = FormatMS(Me.ms)
                Me.HasExited = True
                Me.myProcess.Dispose()
                EndTimer()
                ' After this tick, nothing else in the class touches the process.
                Me.Finalize()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Function FormatMS(ByVal ms As Long) As Double
        Dim m As Double
        ' Converts to seconds with two decimals, for example 2700 becomes 2.7.
        m = Math.Round(ms / 1000, 2)
        Return m
    End Function

    Private Sub EndTimer()
        Me.statusTimer.Dispose()
        Me.statusTimer = Nothing
    End Sub

    Private Sub RunProcess(ByRef j As Job)

        Try

            Dim pinfo As New ProcessStartInfo(j.CmdLine, j.Arguments)

            ' Must be False for RedirectStandardOutput to be allowed.
            pinfo.UseShellExecute = False

            If j.RunHidden = True Then
                pinfo.WindowStyle = ProcessWindowStyle.Hidden
                pinfo.CreateNoWindow = True
            End If

            If j.RedirectOutput = True Then
                pinfo.RedirectStandardOutput = True
            End If

            j.DateLastExecution = Now
            Me.myProcess = Process.Start(pinfo)
            ' The timer starts before output is read, so time spent in ReadToEnd is counted too.
            ' ReadToEnd blocks until the process closes its output.
            StartProcessTimer(100)

            If j.RedirectOutput = True Then
                Dim SR As System.IO.StreamReader = Me.myProcess.StandardOutput

                Log.WriteOutputFile(j, SR.ReadToEnd(), j.AppendToFile)
            End If

            ' Skipped when Start throws. Win32 errors are shown to the user.
            j.NoExecutes += 1

        Catch ex As System.ComponentModel.Win32Exception
            If ex.NativeErrorCode = ERROR_FILE_NOT_FOUND Then
                MsgBox("Error in job: " + j.Name + ". " + ex.Message + ": " + j.CmdLine, MsgBoxStyle.OkOnly, "Error")
            ElseIf ex.NativeErrorCode = ERROR_ACCESS_DENIED Then
                MsgBox(ex.Message + ". You do not have the right permissions.")
            Else
                MsgBox("Error in job: " + j.Name + ". " + ex.Message, MsgBoxStyle.OkOnly, "Error")
            End If
        End Try

    End Sub

End Class
