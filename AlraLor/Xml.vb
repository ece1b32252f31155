Imports System.XML
Imports System.IO
Imports System.Xml.Serialization

Module XML
    'AlraLor - XML
    'This module is used to serialize and deserialize the jobs to an XML-file

    Sub SaveJobs()
        Dim x As Integer
        Dim jobs(Main.Jobs.Count - 1) As Job
        Dim fs As New StreamWriter(Application.StartupPath + "\jobs.xml")
        Dim serializer As New XmlSerializer(jobs.GetType)
        'Add the jobs from the listview to an array
        For x = 0 To Main.fmain.lvJobs.Items.Count - 1
            ' Each job is looked up by its list item text, so the file follows the on-screen
            ' order.
            Dim objJob As Job = Main.Jobs(Main.fmain.lvJobs.Items(x).Text)
            jobs(x) = objJob
        Next
        'Serialize the array and save them to an XML-file

        Try
            serializer.Serialize(fs, jobs)
        Catch exception As Exception
            MsgBox(exception.Message.ToString)
        End Try


        ' Closed after the Try, so the file is released even when serialization fails.
        fs.Close()
    End Sub

    Public Sub LoadJobs()
        Dim x As Integer
        ' Opened outside the Try, so a missing jobs.xml throws to the caller instead of showing a
        ' message.
        Dim fs As New StreamReader(Application.StartupPath + "\jobs.xml")
        ' This one-element array only supplies the array type; Deserialize replaces it.
        Dim jobs(0) As Job
        Dim serializer As New XmlSerializer(jobs.GetType)
        'Deserialize the XML-file
        Try
            jobs = serializer.Deserialize(fs)
            For x = 0 To jobs.GetUpperBound(0)
                ' Jobs added before a failing one stay loaded when the loop stops.
                Main.AddJobs(jobs(x))
                Main.AddToTable(jobs(x))
            Next
        Catch exception As Exception
            MsgBox(exception.Message.ToString)
        End Try

        fs.Close()

    End Sub

End Module
