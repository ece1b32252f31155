' Stand-in for the Windows service control manager's database, shared by the System.ServiceProcess
' and System.Management stand-ins: a plain text table with one line per service,
'   name <TAB> full path of the service exe <TAB> start mode (Auto, Manual, Disabled) <TAB> description
' kept in the file that the environment variable SERVICE_TABLE names, else in
' ~/.services/services.tab. A running service's mono-service lock file, holding its pid, lies
' beside the table as <name>.lock.
Imports System.IO
Imports System.Runtime.InteropServices

Friend Module ServiceTable

    Private Const SIGTERM As Integer = 15

    <DllImport("libc", SetLastError:=True)>
    Private Function kill(ByVal pid As Integer, ByVal sig As Integer) As Integer
    End Function

    Public Function TablePath() As String
        Dim path As String = Environment.GetEnvironmentVariable("SERVICE_TABLE")
        If String.IsNullOrEmpty(path) Then
            path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".services", "services.tab")
        End If
        Return path
    End Function

    ''' <summary>
    ''' The table line of a service as its four fields, or Nothing when the service is not in the
    ''' table. Service names compare without regard to case, as Windows compares them.
    ''' </summary>
    Public Function Find(ByVal name As String) As String()
        If Not File.Exists(TablePath()) Then Return Nothing
        For Each line As String In File.ReadAllLines(TablePath())
            Dim fields As String() = line.Split(ControlChars.Tab)
            If IsLineOf(fields, name) Then
                If fields.Length < 4 Then fields = {fields(0), fields(1), fields(2), ""}
                Return fields
            End If
        Next
        Return Nothing
    End Function

    Private Function IsLineOf(ByVal fields As String(), ByVal name As String) As Boolean
        Return fields.Length >= 3 AndAlso String.Equals(fields(0), name, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Sub SetStartMode(ByVal name As String, ByVal mode As String)
        Dim lines As String() = File.ReadAllLines(TablePath())
        For i As Integer = 0 To lines.Length - 1
            Dim fields As String() = lines(i).Split(ControlChars.Tab)
            If IsLineOf(fields, name) Then
                fields(2) = mode
                lines(i) = String.Join(ControlChars.Tab, fields)
            End If
        Next
        File.WriteAllLines(TablePath(), lines)
    End Sub

    Public Function LockFile(ByVal name As String) As String
        Return Path.Combine(Path.GetDirectoryName(Path.GetFullPath(TablePath())), name & ".lock")
    End Function

    ''' <summary>
    ''' The pid that mono-service wrote into the service's lock file while that process is alive,
    ''' else 0.
    ''' </summary>
    Public Function RunningPid(ByVal name As String) As Integer
        Dim pid As Integer
        Try
            If Not Integer.TryParse(File.ReadAllText(LockFile(name)).Trim(), pid) Then Return 0
        Catch ex As IOException
            Return 0
        End Try
        If pid > 0 AndAlso kill(pid, 0) = 0 Then Return pid
        Return 0
    End Function

    Public Sub Terminate(ByVal pid As Integer)
        kill(pid, SIGTERM)
    End Sub

End Module
