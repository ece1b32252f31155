' Appends timestamped lines to one log file per day and writes job output files. InitLogFiles must
' run before LogToFile, because it opens the shared writer that LogToFile uses. Calling it again
' after the date changes closes the old writer and opens the new day's file.
Imports System.IO

Module Log

    Dim oFile As System.IO.File
    Dim oWrite As System.IO.StreamWriter

    Public LOG_EXECUTE_FILE As String

    ''' <summary>
    ''' Writes the timestamp, type and value separated by tabs, then flushes so each line reaches
    ''' disk at once.
    ''' </summary>
    Public Sub LogToFile(ByVal type As String, ByVal value As String)
        oWrite.WriteLine(DateTime.Now() & vbTab & type & vbTab & value)
        oWrite.Flush()
    End Sub

    Public Sub InitLogFiles()

        Dim strCurrentDate As String = Format(Now, "yyyyMMdd")

        ' A second call on the same day changes nothing. The log folder must already exist beside
        ' the executable.
        If Not LOG_EXECUTE_FILE = "log" & strCurrentDate & ".txt" Then
            LOG_EXECUTE_FILE = "log" & strCurrentDate & ".txt"
            If oWrite IsNot Nothing Then oWrite.Close()
            oWrite = File.AppendText(Application.StartupPath & "\log\" & LOG_EXECUTE_FILE)
        End If

    End Sub

    Public Sub WriteOutputFile(ByVal j As Job, ByVal strOutput As String, ByVal bolAppend As Boolean)
        Try
            ' The bolAppend flag chooses between appending to the job's output file and
            ' overwriting it. Only the three caught file errors become a message naming the job;
            ' any other exception reaches the caller.
            Using outp As New System.IO.StreamWriter(j.OutputFile, bolAppend)
                outp.WriteLine(strOutput)
            End Using
        Catch ex As System.IO.DirectoryNotFoundException
            MsgBox("Error in job: " & j.Name & ". " & ex.Message, MsgBoxStyle.OKOnly, "Error")
        Catch ex As System.IO.IOException
            MsgBox("Error in job: " & j.Name & ". " & ex.Message, MsgBoxStyle.OKOnly, "Error")
        Catch ex As System.UnauthorizedAccessException
            MsgBox("Error in job: " & j.Name & ". " & ex.Message, MsgBoxStyle.OKOnly, "Error")
        End Try
    End Sub

End Module
