Imports AlraLor

''' <summary>
''' The task model: deep copies of task, trigger and job settings, and its upkeep helpers.
''' </summary>
Public Class TaskModelTests

    <Fact>
    Public Sub ACopyChangedLeavesTheOriginalAsItWas()
        Dim ftp As New TaskFTPClass
        ftp.FTPCommands.Add(New FTPCommandClass With {.Order = 1})
        ' Clone copies the command list and each command in it, so changing or adding commands in
        ' the copy leaves the original's single command at order 1.
        Dim ftpCopy As TaskFTPClass = CType(ftp.Clone(), TaskFTPClass)
        ftpCopy.FTPCommands(0).Order = 9
        ftpCopy.FTPCommands.Add(New FTPCommandClass)
        Assert.Equal(1, ftp.FTPCommands.Single().Order)

        Dim pgp As New TaskPGPClass
        pgp.Recipients.Add(New PGPUserItemClass)
        Dim pgpCopy As TaskPGPClass = CType(pgp.Clone(), TaskPGPClass)
        ' Recipients are copied item by item, not shared between the two objects.
        Assert.NotSame(pgp.Recipients(0), pgpCopy.Recipients(0))

        Dim entity As New TaskDynamicsCRMCreateEntityClass
        entity.Attributes.Add(New StringKeyValuePair With {.Key = "name", .Value = "a"})
        ' CloneType returns a typed copy whose attribute pairs are new objects, so writing b into
        ' the copy leaves a in the original.
        entity.CloneType().Attributes(0).Value = "b"
        Assert.Equal("a", entity.Attributes(0).Value)

        Dim listItem As New TaskSharepointUpdateListItemClass
        listItem.Fields.Add(New FieldValueClass With {.Name = "Title", .StringValue = "x"})
        ' Field values of a list item update are copied in the same way.
        listItem.CloneType().Fields(0).StringValue = "y"
        Assert.Equal("x", listItem.Fields(0).StringValue)

        Dim items As New TaskSharepointGetListItemsClass
        items.Fields.Add(New BooleanKeyValuePair(True, "Title"))
        ' Both the field flags and the nested Output settings are copied, so neither change
        ' reaches the original.
        CType(items.Clone(), TaskSharepointGetListItemsClass).Fields(0).BoolValue = False
        Assert.True(items.Fields(0).BoolValue)
        CType(items.Clone(), TaskSharepointGetListItemsClass).Output.IncludeColumnNames = True
        Assert.False(items.Output.IncludeColumnNames)

        Dim dependency As New TriggerDependencyClass
        dependency.TriggerList.Add("t1")
        ' The trigger list is a copy, so adding t2 to it leaves only t1 in the original.
        dependency.CloneType().TriggerList.Add("t2")
        Assert.Equal({"t1"}, dependency.TriggerList.ToArray())

        Dim group As New SecGroupClass
        ' A new group allows adding jobs by default, and the copy gets its own nested Sec
        ' settings.
        group.CloneType().Sec.Jobs.Add = SecSettingClass.SecSettingT.No
        Assert.Equal(SecSettingClass.SecSettingT.Yes, group.Sec.Jobs.Add)

        Dim sql As New SQLEventClass
        sql.Parameters.Add(New SQLParameterClass With {.Name = "p"})
        ' Parameters are copied one by one.
        CType(sql.Clone(), SQLEventClass).Parameters(0).Name = "q"
        Assert.Equal("p", sql.Parameters(0).Name)

        Dim trigger As New TriggerClass With {.TEvent = New EventClass}
        ' A trigger's event object is copied too.
        Assert.NotSame(trigger.TEvent, trigger.CloneType().TEvent)

        Dim tasks As New Tasks From {New TaskClass With {.Name = "one"}}
        ' Copying the Tasks collection copies each task in it.
        tasks.CloneType().Item(0).Name = "two"
        Assert.Equal("one", tasks.Item(0).Name)

        ' These two used to cast to another class and always threw.
        Assert.IsType(Of LoopSettingsClass)(New LoopSettingsClass().CloneType())
        Assert.IsType(Of WaitClass)(New WaitClass().CloneType())
    End Sub

    <Fact>
    Public Sub ListCopyHelpersCopyEachItem()
        Dim names As New List(Of String) From {"a"}
        ' CloneList returns a new list, so adding to it leaves the source as it was; JobClass has
        ' the same helper.
        Dim namesCopy As List(Of String) = TaskClass.CloneList(names)
        namesCopy.Add("b")
        Assert.Equal({"a"}, names.ToArray())
        Assert.Equal({"a"}, JobClass.CloneList(names).ToArray())

        Dim pairs As New List(Of StringKeyValuePair) From {New StringKeyValuePair With {.Key = "k", .Value = "v"}}
        ' These helpers make a new object for each item while keeping its values.
        Assert.NotSame(pairs(0), TaskClass.CloneStringKeyValuePairList(pairs)(0))
        Dim fields As New List(Of FieldValueClass) From {New FieldValueClass With {.Name = "n"}}
        Assert.Equal("n", TaskClass.CloneFieldValueList(fields)(0).Name)
        Assert.NotSame(fields(0), TaskClass.CloneFieldValueList(fields)(0))
        Dim flags As New List(Of BooleanKeyValuePair) From {New BooleanKeyValuePair(True, "f")}
        Assert.NotSame(flags(0), TaskClass.CloneBooleanKeyValuePairList(flags)(0))
    End Sub

    <Fact>
    Public Sub TaskUpkeepKeepsOnlyTheSettingsOfItsType()
        Dim task As New TaskClass With {.TaskType = TaskClass.TaskT.Registry}
        task.CreateEmptyTasks()
        task.CreateTaskTypeObject()
        Dim registry As TaskRegistryClass = task.Registry
        ' After this call, Execute and NetPing are Nothing while Registry is still the very same
        ' object, so only the settings of the task's own type survive.
        task.SetToNothing()
        Assert.Same(registry, task.Registry)
        Assert.Null(task.Execute)
        Assert.Null(task.NetPing)

        task.Stats.NoExecutes = 5
        ' CloneType copies Stats as well, so resetting the copy leaves 5 executions on the
        ' original.
        Dim copy As TaskClass = task.CloneType()
        copy.ResetStats()
        Assert.Equal(0, copy.Stats.NoExecutes)
        ' ResetStats sets the count to zero and the result text to "Not run yet".
        Assert.Equal("Not run yet", copy.Stats.Result)
        Assert.Equal(5, task.Stats.NoExecutes)

        Dim ordered As New Tasks From {New TaskClass With {.Order = 3}, New TaskClass With {.Order = 1}}
        ' Sort orders tasks by Order, so 3, 1 becomes 1, 3.
        ordered.Sort()
        Assert.Equal({1, 3}, ordered.Select(Function(t) t.Order).ToArray())
        ' The string indexer finds a task by its Id. An unknown Id gives Nothing on read, and
        ' assigning to an unknown Id throws NullReferenceException.
        Assert.Same(ordered.Item(1), ordered(ordered.Item(1).Id))
        Assert.Null(ordered("no such id"))
        Assert.Throws(Of NullReferenceException)(Sub() ordered("no such id") = New TaskClass)

        Dim first As New TriggerClass
        Dim triggers As New Triggers From {first}
        Assert.Same(first, triggers(first.Id))
        Dim replacement As New TriggerClass With {.Id = first.Id}
        ' Assigning under an existing Id replaces that trigger in place, leaving a single item.
        triggers(first.Id) = replacement
        Assert.Same(replacement, triggers.Single())
    End Sub

    <Fact>
    Public Sub LookupsAndOrdersFollowTheirRules()
        Dim codes As New ExitCodeCollectionClass
        codes.ExitCodes.Add(New ExitCodeClass With {.Code = 1})
        codes.ExitCodes.Add(New ExitCodeClass With {.Code = 2})
        codes.ExitCodes.Add(New ExitCodeClass With {.Code = 1})
        ' Refill drops later duplicates of a code, keeps the first order and rebuilds the index,
        ' so 1, 2, 1 becomes 1, 2 with two index entries.
        codes.Refill()
        Assert.Equal({1, 2}, codes.ExitCodes.Select(Function(c) c.Code).ToArray())
        Assert.Equal(2, codes.ExitCodesIndex.Count)

        Dim ftp As New TaskFTPClass
        ' The next order is one above the highest present, and 1 for an empty list, so orders 3
        ' and 7 give 8; SSH commands follow the same rule.
        Assert.Equal(1, ftp.FindFTPCommandOrder())
        ftp.FTPCommands.Add(New FTPCommandClass With {.Order = 3})
        ftp.FTPCommands.Add(New FTPCommandClass With {.Order = 7})
        Assert.Equal(8, ftp.FindFTPCommandOrder())
        Dim ssh As New TaskSSHClass
        ssh.Commands.Add(New SSHCommandClass With {.Order = 2})
        Assert.Equal(3, ssh.FindCommandOrder())

        Dim dotNet As New TaskDotNETExecuteClass
        dotNet.Parameters.Add(New DotNetParameterClass With {.ParameterName = "a.b", .ObjectValue = 5})
        ' Parameters are found by their full name, dots included, and an unknown name gives
        ' Nothing.
        Assert.Equal(5, dotNet.GetParameterValue("a.b"))
        Assert.Same(dotNet.Parameters(0), dotNet.GetParameter("a.b"))
        Assert.Null(dotNet.GetParameter("a.c"))

        Assert.Equal(TaskPopupButtonClass.ButtonT.Retry, TaskPopupButtonClass.StringToButton("Retry"))
        ' Names are matched case-sensitively, and a name that doesn't match gives OK.
        Assert.Equal(TaskPopupButtonClass.ButtonT.OK, TaskPopupButtonClass.StringToButton("retry"))
        ' CalcVariable wraps the key in the job variable placeholder.
        Assert.Equal("{JOB(Active,Variable,Count)}", New JobVariableClass With {.Key = "Count"}.CalcVariable())

        Dim history As New LogAuditGetHistoryClass
        ' The event and object types are set from their enum names, and after all three calls the
        ' event type is still ServerOn.
        history.SetLogEventTypeByString("ServerOn")
        history.SetObjectTypeByString("PGPKeyRing")
        history.SetLogEventTypeByString("Server - On")
        Assert.Equal(AuditLogItemClass.AuditLogEventT.ServerOn, history.EventType)
        Assert.Equal(AuditLogItemClass.AuditLogObjectT.PGPKeyRing, history.ObjectType)

        Dim loopSettings As New JobLoopSettingsClass With {.StartTaskId = "s", .EndTaskId = "e"}
        ' The loop's start task gets Start, its end task End and any other task Middle; with
        ' neither id set, every task gets StartAndEnd.
        Assert.Equal(JobLoopSettingsClass.ConnectorPosition.Start, loopSettings.GetLoopConnectorPosition("s"))
        Assert.Equal(JobLoopSettingsClass.ConnectorPosition.End, loopSettings.GetLoopConnectorPosition("e"))
        Assert.Equal(JobLoopSettingsClass.ConnectorPosition.Middle, loopSettings.GetLoopConnectorPosition("m"))
        Assert.Equal(JobLoopSettingsClass.ConnectorPosition.StartAndEnd, New JobLoopSettingsClass().GetLoopConnectorPosition("m"))

        loopSettings.LoopSettings.FieldSeparatorChar = TaskSQLOutputSettingsClass.FieldSeparatorCharT.Comma
        loopSettings.LoopSettings.TextQualifierChar = """"
        Dim context As New LoopContextClass With {.JobLoopSettings = loopSettings, .CurrentYLineList = New List(Of String) From {"a,""b"",c", "d,e"}, .CurrentYListPosition = 1}
        ' GetXLine returns the line at CurrentYListPosition, here index 1.
        Assert.Equal("d,e", context.GetXLine())
        ' Columns count from zero and the text qualifier is stripped, so column 1 of a,"b",c is b.
        ' Column 3 doesn't exist, so a message is returned instead of an exception.
        Assert.Equal("b", context.GetColumnFromYLine(1, 0))
        Assert.Equal("Specified column number in For each does not exist. Number of columns: 3", context.GetColumnFromYLine(3, 0))
        loopSettings.LoopSettings.FieldSeparatorChar = TaskSQLOutputSettingsClass.FieldSeparatorCharT.CrLf
        context.CurrentYLineList(0) = "x" & vbCrLf & "y"
        ' With the CrLf separator, column 2 of x CRLF y is y, so the line splits into three
        ' columns: x, an empty one and y.
        Assert.Equal("y", context.GetColumnFromYLine(2, 0))
    End Sub

End Class
