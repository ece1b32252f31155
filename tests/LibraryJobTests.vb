Imports System.Net
Imports System.Net.Sockets
Imports AlraLor
Imports Microsoft.Win32

''' <summary>
''' The registry task, audit-log and trigger metadata, reading assemblies for .NET execute tasks,
''' and the RSS helpers.
''' </summary>
Public Class LibraryJobTests

    ''' <summary>
    ''' Builds a TaskRegistryClass for one task type and returns what Execute gives back. Optional
    ''' parameters default to empty strings and the String kind, so callers name only what their
    ''' task uses.
    ''' </summary>
    Private Shared Function Run(ByVal type As TaskRegistryClass.RegistryTaskT, ByVal key As String, Optional ByVal value As String = "", Optional ByVal data As String = "", Optional ByVal newName As String = "", Optional ByVal kind As RegistryValueKind = RegistryValueKind.String) As Object
        Return New TaskRegistryClass With {.RegistryTaskType = type, .RegistryKey = key, .ValueName = value, .ValueData = data, .NewName = newName, .DataMode = kind}.Execute()
    End Function

    <Fact>
    Public Sub RegistryTaskReadsWritesRenamesAndDeletes()
        ' A new key under HKCU for each run; the N format gives 32 hex digits without braces or
        ' hyphens.
        Dim root As String = "HKEY_CURRENT_USER\Software\AlraLorTest" & Guid.NewGuid().ToString("N")
        Run(TaskRegistryClass.RegistryTaskT.CreateKey, root & "\Jobs")
        ' "-1" stored as a DWord reads back as the Integer -1, while "4294967295" raises
        ' OverflowException further down.
        Run(TaskRegistryClass.RegistryTaskT.CreateChangeValue, root & "\Jobs", "Count", "-1", kind:=RegistryValueKind.DWord)
        Run(TaskRegistryClass.RegistryTaskT.CreateChangeValue, root & "\Jobs", "Name", "nightly")
        Assert.Equal(-1, Run(TaskRegistryClass.RegistryTaskT.ReadValue, root & "\Jobs", "Count"))
        ' RenameValue keeps the data: nightly is now under Title.
        Run(TaskRegistryClass.RegistryTaskT.RenameValue, root & "\Jobs", "Name", newName:="Title")
        Assert.Equal("nightly", TaskRegistryClass.ReadValue(root & "\Jobs", "Title"))
        Run(TaskRegistryClass.RegistryTaskT.DeleteValue, root & "\Jobs", "Count")

        ' RenameKey removes the old path and moves its values to the new one.
        Run(TaskRegistryClass.RegistryTaskT.RenameKey, root & "\Jobs", newName:="Tasks")
        Assert.False(TaskRegistryClass.RegistryKeyExists(root & "\Jobs"))
        Assert.Equal("nightly", TaskRegistryClass.ReadValue(root & "\Tasks", "Title"))
        ' Failures surface as plain Exception with these exact messages.
        Assert.Equal("Value with the specified name does not exists.", Assert.Throws(Of Exception)(Function() TaskRegistryClass.ReadValue(root & "\Tasks", "Count")).Message)
        Assert.Equal("Registry key with the specified name already exists", Assert.Throws(Of Exception)(Sub() TaskRegistryClass.CreateKey(root & "\Tasks")).Message)
        Assert.Throws(Of OverflowException)(Sub() TaskRegistryClass.CreateChangeValue(root & "\Tasks", "Big", "4294967295", RegistryValueKind.DWord))

        ' Deleting root removes Tasks below it as well, and a second delete throws.
        Run(TaskRegistryClass.RegistryTaskT.DeleteKey, root)
        Assert.False(TaskRegistryClass.RegistryKeyExists(root & "\Tasks"))
        Assert.Equal("Registry key with the specified name does not exists", Assert.Throws(Of Exception)(Sub() TaskRegistryClass.DeleteKey(root)).Message)
    End Sub

    <Fact>
    Public Sub AuditLogAndTriggerItemsHaveTheirEventsAndImages()
        ' Trigger is left out of the searchable object types, which leaves 9.
        Assert.DoesNotContain(AuditLogItemClass.AuditLogObjectT.Trigger, AuditLogItemClass.GetSearchableObjectTypes())
        Assert.Equal(9, AuditLogItemClass.GetSearchableObjectTypes().Count)
        ' Server has exactly these four events in this order, and Any has none.
        Assert.Equal({AuditLogItemClass.AuditLogEventT.ServerOn, AuditLogItemClass.AuditLogEventT.ServerOff, AuditLogItemClass.AuditLogEventT.LicenseActivated, AuditLogItemClass.AuditLogEventT.LicenseDeactivated}, AuditLogItemClass.GetEventsForObjectType(AuditLogItemClass.AuditLogObjectT.Server).ToArray())
        Assert.Contains(AuditLogItemClass.AuditLogEventT.Login, AuditLogItemClass.GetEventsForObjectType(AuditLogItemClass.AuditLogObjectT.User))
        Assert.Empty(AuditLogItemClass.GetEventsForObjectType(AuditLogItemClass.AuditLogObjectT.Any))
        ' Every value of both enums must map to an image.
        For Each e As AuditLogItemClass.AuditLogEventT In [Enum].GetValues(GetType(AuditLogItemClass.AuditLogEventT))
            Assert.NotNull(AuditLogItemClass.GetAuditEventLogImage(e))
        Next
        For Each o As AuditLogItemClass.AuditLogObjectT In [Enum].GetValues(GetType(AuditLogItemClass.AuditLogObjectT))
            Assert.NotNull(AuditLogItemClass.GetAuditLogObjectImage(o))
        Next

        ' One time trigger with Interval, then every EventTy under EventType, must each have an
        ' image.
        Dim item As New TriggerItem With {.TriggerType = TriggerClass.TriggerT.TimeType, .TimeTriggerType = TimeClass.TimeTriggerT.Interval}
        Assert.NotNull(item.GetTriggerSpecialImage())
        For Each kind As EventClass.EventTy In [Enum].GetValues(GetType(EventClass.EventTy))
            item.TriggerType = TriggerClass.TriggerT.EventType
            item.EventTriggerType = kind
            Assert.NotNull(item.GetTriggerSpecialImage())
        Next
        ' The CloneType copy of the last event trigger gives a 16 by 16 image.
        Assert.Equal(New Size(16, 16), item.CloneType().GetTriggerSpecialImage().Size)
    End Sub

    <Fact>
    Public Sub AssemblyReadingDescribesMethodsAndParameters()
        Dim assembly As New MRAssembly With {.BindingInfo = New BindingInfoClass}
        ' Reads Target, declared below, through a fresh MRAssembly.
        Dim type As New MRType(GetType(Target), True, assembly)
        Dim run As MRMethod = type.MRMethods.Single(Function(m) m.MethodName = "Run")
        ' List(Of Integer) is shown by its element type System.Int32, and the ByRef Double is
        ' shown as System.Double.
        Assert.Equal("AlraLorTests.Target.Run(System.Int32,System.Int32,AlraLorTests.Color,System.Double)", run.MethodDisplayName)
        Assert.Equal("AlraLorTests.Target.Stop()", type.MRMethods.Single(Function(m) m.MethodName = "Stop").MethodDisplayName)

        ' The List(Of Integer) parameter counts as both a special type and an array.
        Dim names As MRParam = run.Params(1)
        Assert.True(names.IsASpecialType)
        Assert.True(names.IsArray)
        Assert.Equal({"Red", "Green"}, run.Params(2).EnumValueNames)
        Assert.True(run.Params(3).IsByRef)
        ' Link's Node parameter lists its Next property as a child, and that child has no
        ' ChildParams, so the self-reference is expanded only one level.
        Dim node As MRParam = type.MRMethods.Single(Function(m) m.MethodName = "Link").Params.Single()
        Assert.Equal("Next", node.ChildParams.Single().ParameterName)
        Assert.Null(node.ChildParams.Single().ChildParams)

        Dim count As MRParam = run.Params(0)
        ' Of "1", "x", "3", "y", the entries at indices 1 and 3 are not integers, so invalid
        ' becomes {1, 3}.
        count.Value = New List(Of Object) From {"1", "x", "3", "y"}
        Dim invalid() As Integer = Nothing
        Assert.False(count.Validate(invalid))
        Assert.Equal({1, 3}, invalid)
        count.Value = New List(Of Object) From {"7"}
        Assert.True(count.Validate())
        ' A missing first value is left unchecked, as in the list form.
        count.Value = New List(Of Object) From {Nothing}
        ' The Nothing entry is left unchecked and passes.
        Assert.True(count.Validate())
        Dim shade As MRParam = run.Params(2)
        shade.Value = New List(Of Object) From {"Green"}
        Assert.True(shade.Validate())
        shade.Value = New List(Of Object) From {"Blue"}
        ' Blue is not a name of Color, which has only Red and Green.
        Assert.False(shade.Validate())
        names.Value = New List(Of Object) From {"1", Nothing, "3"}
        ' ToString joins the values with commas and writes Nothing as empty: "1,,3".
        Assert.Equal("1,,3", names.ToString())

        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(file, New Byte() {1, 2, 3})
        ' GetAssemblyAsBlob returns the file's bytes, and a missing file gives an Exception with a
        ' fixed prefix.
        Assert.Equal(New Byte() {1, 2, 3}, assembly.GetAssemblyAsBlob(file))
        Assert.StartsWith("Error reading assembly as BLOB.", Assert.Throws(Of Exception)(Function() assembly.GetAssemblyAsBlob(file & ".missing")).Message)
    End Sub

    <Fact>
    Public Sub RssItemsReadTheirFieldsAndLinkedPage()
        ' Port 0 lets the system choose a free port. The listener is stopped so that HttpListener
        ' can bind that port.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Using server As New HttpListener()
            server.Prefixes.Add("http://127.0.0.1:" & port & "/")
            server.Start()
            ' Answers exactly one request with a UTF-8 body. The ö must come back intact from
            ' LinkedPageContents, which fetches Link.
            server.BeginGetContext(Sub(result)
                                       Dim context As HttpListenerContext = server.EndGetContext(result)
                                       Dim page As Byte() = Text.Encoding.UTF8.GetBytes("<p>Björk</p>")
                                       context.Response.OutputStream.Write(page, 0, page.Length)
                                       context.Response.Close()
                                   End Sub, Nothing)
            Dim item As New RSSEventClass With {.Id = "42", .Title = "News", .Description = "Text", .Link = "http://127.0.0.1:" & port & "/item"}
            Assert.Equal("<p>Björk</p>", item(RSSEventClass.ItemPropertyT.LinkedPageContents))
        End Using

        Dim news As New RSSEventClass With {.Id = "42", .Title = "News", .Description = "Text"}
        Assert.Equal("42", news(RSSEventClass.ItemPropertyT.Guid))
        ' Replace turns the platform newline into CRLF, so the comparison holds where NewLine is
        ' LF. The date label is followed by a line break and then Date.MinValue.
        Assert.Equal("Title: News" & vbCrLf & "Description: Text" & vbCrLf & "Publishing date: " & vbCrLf & Date.MinValue.ToString & vbCrLf, news.ToString().Replace(Environment.NewLine, vbCrLf))
        Dim feed As New RSSFeedItemCollection
        feed.Add(news)
        Assert.True(feed.ContainsId("42"))
        Assert.False(feed.ContainsId("43"))
        ' The non-generic IList.Add accepts only RSSEventClass and rejects a string with this
        ' message and parameter name.
        Assert.Equal("value must be of type RSSEventClass." & Environment.NewLine & "Parameter name: value", Assert.Throws(Of ArgumentException)(Sub() CType(feed, IList).Add("text")).Message)

        Dim rules As New RSSPropertyComparerCollection
        rules.Add(New RSSPropertyComparer(RSSEventClass.ItemPropertyT.Title) With {.Value = "a"})
        rules.Add(New RSSPropertyComparer(RSSEventClass.ItemPropertyT.Link) With {.Value = "b"})
        rules.Add(New RSSPropertyComparer(RSSEventClass.ItemPropertyT.Title) With {.Value = "c"})
        ' A second Title comparer replaces the first, so 2 remain and Title holds c. A property
        ' without a comparer gives Nothing.
        Assert.Equal(2, rules.Count)
        Assert.Equal("c", rules(RSSEventClass.ItemPropertyT.Title).Value)
        Assert.Null(rules(RSSEventClass.ItemPropertyT.Author))
    End Sub

End Class

' A type for the assembly reader to describe.
Public Enum Color
    Red
    Green
End Enum

''' <summary>
''' Run covers a value, a list, an enum and a ByRef parameter; Stop takes none and is bracketed as a
''' keyword; Link takes the self-referencing Node.
''' </summary>
Public Class Target
    Public Sub Run(ByVal count As Integer, ByVal names As List(Of Integer), ByVal shade As Color, ByRef total As Double)
    End Sub
    Public Sub [Stop]()
    End Sub
    Public Sub Link(ByVal first As Node)
    End Sub
End Class

Public Class Node
    Public Property [Next] As Node
End Class
