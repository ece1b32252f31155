Imports AlraLor

''' <summary>
''' XML serialization of the library's objects, and wildcard matching.
''' </summary>
Public Class SerializationAndWildcardTests

    <Fact>
    Public Sub ATaskWithItsSettingsMakesTheXmlRoundTrip()
        ' The task type decides which settings object CreateTaskTypeObject fills. Here it is FTP,
        ' so task.FTP is set for the next line.
        Dim task As New TaskClass With {.Name = "upload", .Order = 3, .TaskType = TaskClass.TaskT.FTP}
        task.CreateTaskTypeObject()
        task.FTP.FTPCommands.Add(New FTPCommandClass With {.Order = 2})
        task.StartNotifications.Add("mail admin")
        ' SetToNothing clears the settings objects of the other task types, which is why Kill
        ' comes back as Nothing after the round trip.
        task.SetToNothing()
        ' The writer settings are prepared before serializing, and the next assert shows the
        ' output carries no XML declaration.
        SerializationHelper.PrepareWriterSettings()
        Dim xml As Byte() = SerializationHelper.XmlSerialize(task)
        Assert.DoesNotContain("<?xml", Text.Encoding.UTF8.GetString(xml))

        Dim back As TaskClass = CType(SerializationHelper.XmlDeSerialize(xml, GetType(TaskClass)), TaskClass)
        Assert.Equal("upload", back.Name)
        Assert.Equal(TaskClass.TaskT.FTP, back.TaskType)
        Assert.Equal(2, back.FTP.FTPCommands.Single().Order)
        Assert.Equal({"mail admin"}, back.StartNotifications.ToArray())
        Assert.Null(back.Kill)
        ' The overload that takes an instance instead of a Type gives back a task with the same
        ' Id, so the Id is serialized too.
        Assert.Equal(task.Id, CType(SerializationHelper.XmlDeSerialize(xml, New TaskClass), TaskClass).Id)
    End Sub

    <Fact>
    Public Sub ToolkitWritesReadsAndTabulates()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "alralor-toolkit.xml")
        Dim settings As New TaskSQLOutputSettingsClass With {.FieldSeparatorChar = TaskSQLOutputSettingsClass.FieldSeparatorCharT.Pipe}
        ' SerializeToFile reports success as True, and reading the Pipe separator back shows the
        ' enum value survives the file round trip.
        Assert.True(Toolkit.SerializeToFile(file, settings))
        Assert.Equal(TaskSQLOutputSettingsClass.FieldSeparatorCharT.Pipe, Toolkit.DeserializeFromFile(Of TaskSQLOutputSettingsClass)(file).FieldSeparatorChar)
        ' A missing file gives Nothing rather than an exception, and writing into a folder that
        ' doesn't exist gives False.
        Assert.Null(Toolkit.DeserializeFromFile(Of TaskSQLOutputSettingsClass)(file & ".missing"))
        Assert.False(Toolkit.SerializeToFile(IO.Path.Combine(file & ".missing", "x.xml"), settings))

        ' CreateTable puts each value in column 0 of its own row, in the given order, and the rows
        ' it makes are read-only.
        Dim table As DataTable = Toolkit.CreateTable({"a", "b"})
        Assert.Equal({"a", "b"}, table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Throws(Of ReadOnlyException)(Sub() table.Rows(0)(0) = "c")
        Assert.Null(Toolkit.CreateTable(Nothing))
    End Sub

    <Fact>
    Public Sub WildcardMatchesWindowTitles()
        ' The pattern must cover the whole text: "Doc?" takes exactly one character after Doc, so
        ' "Doc1 - Word" fails, and "Notepad" fails on "Notepad2".
        Assert.True(Wildcard.Match("*Notepad", "Untitled - Notepad"))
        Assert.True(Wildcard.Match("ab*", "ab"))
        Assert.True(Wildcard.Match("ab*c*", "abcxx"))
        Assert.True(Wildcard.Match("a*a", "aba"))
        ' After "a", "bc" is found at positions 1 and 2, which leaves only "d" where "cd" is
        ' needed, so the match fails.
        Assert.False(Wildcard.Match("a*bc*cd", "abcd"))
        Assert.True(Wildcard.Match("x*a?*", "xzzab"))
        Assert.True(Wildcard.Match("x*a?*b", "xzzacxb"))
        ' In "zzzxa1c", x and a are found and ? takes 1, but no b follows, so the pattern fails.
        Assert.False(Wildcard.Match("*x*a?*b??*c", "zzzxa1c", False))
        Assert.True(Wildcard.Match("Doc?", "Doc1"))
        Assert.False(Wildcard.Match("Doc?", "Doc1 - Word"))
        ' "*ab" must end on the last "ab" of "abab", so a first hit that leaves text over is
        ' retried further along.
        Assert.True(Wildcard.Match("*ab", "abab"))
        Assert.True(Wildcard.Match("a?*c", "abc"))
        ' The "?cd" part needs three characters after b, but only c remains.
        Assert.False(Wildcard.Match("a*b*?cd", "axxbc"))
        Assert.True(Wildcard.Match("*", ""))
        ' Case is ignored by default, and passing True as the optional third argument makes
        ' matching case-sensitive.
        Assert.True(Wildcard.Match("NOTE*", "notepad"))
        Assert.False(Wildcard.Match("NOTE*", "notepad", True))
        Assert.False(Wildcard.Match("Notepad", "Notepad2"))
    End Sub

    <Fact>
    Public Sub WildCardClassMatchesWithLike()
        ' Here # stands for one digit, so 7 matches and A does not; case is again ignored unless
        ' True is passed.
        Assert.True(WildCardClass.Match("log#.txt", "LOG7.txt"))
        Assert.False(WildCardClass.Match("log#.txt", "logA.txt"))
        Assert.False(WildCardClass.Match("Log*", "log1", True))
        Assert.True(WildCardClass.MatchAny({"*.doc", "*.txt"}, "a.txt", False))
        ' An empty pattern list matches nothing.
        Assert.False(WildCardClass.MatchAny({}, "a.txt", False))
        Assert.True(WildCardClass.ContainsWildCard("a?c"))
        ' Square brackets are not counted as a wildcard, while ? is.
        Assert.False(WildCardClass.ContainsWildCard("[ab]"))
    End Sub

End Class
