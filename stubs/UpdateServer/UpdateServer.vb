' Stand-in for the vendor's update server, which can't be had here. It listens on the loopback
' address and answers the program's update check: the posted form's version is compared with the
' latest version the server was started with.
'   mono UpdateServer.exe <latest version> [port]      (port 8080 if none is given)
' Point the program at it with the setting UpdateURL, e.g. http://127.0.0.1:8080/checkversion.php.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web

Module UpdateServer

    Sub Main(ByVal args() As String)
        Dim latest As Version = New Version(args(0))
        Dim port As String = If(args.Length > 1, args(1), "8080")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Update server for version " & latest.ToString() & " on port " & port)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim form As String
            Using reader As New StreamReader(context.Request.InputStream, Encoding.ASCII)
                form = reader.ReadToEnd()
            End Using
            Dim reply As Byte() = Encoding.ASCII.GetBytes(Answer(HttpUtility.ParseQueryString(form)("version"), latest, port))
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' OK|latest when the posted version is the latest or newer; UPGRADE|text|latest|posted|download
    ''' URL when it is older; ERROR|reason when no version, or no readable one, was posted.
    ''' </summary>
    Function Answer(ByVal posted As String, ByVal latest As Version, ByVal port As String) As String
        Dim current As Version = Nothing
        If String.IsNullOrEmpty(posted) OrElse Not Version.TryParse(posted, current) Then
            Return "ERROR|No version was posted."
        End If
        If current >= latest Then
            Return "OK|" & latest.ToString()
        End If
        Return "UPGRADE|AlraLor " & latest.ToString() & " is available; you have " & current.ToString() & ".|" & latest.ToString() & "|" & current.ToString() & "|http://127.0.0.1:" & port & "/download/AlraLor-" & latest.ToString() & ".zip"
    End Function

End Module
