' Configures a session-change event: the change kinds to match, listed in SessionChangeList, and a
' user target that defaults to AllUsers, with a user name and domain. Each enum member carries a
' readable Description attribute. CloneType gives the copy its own list.
Imports System.ComponentModel

Public Class SessionChangeEventClass
    ''' <summary>
    ''' Explicit values 1 to 9 fix each kind's integer, so reordering members does not change the
    ''' stored numbers.
    ''' </summary>
    Public Enum SessionChangeT As Integer
        <Description("A console session has connected")> ConsoleConnect = 1
        <Description("A console session has disconnected")> ConsoleDisconnect = 2
        <Description("A remote session has connected")> RemoteConnect = 3
        <Description("A remote session has disconnected")> RemoteDisconnect = 4
        <Description("A user has logged on to a session")> SessionLogon = 5
        <Description("A user has logged off from a session")> SessionLogoff = 6
        <Description("A session has been locked")> SessionLock = 7
        <Description("A session has been unlocked")> SessionUnlock = 8
        <Description("The remote control status of a session has changed")> SessionRemoteControl = 9
    End Enum

    ''' <summary>
    ''' Starts empty rather than Nothing, so the loop in CloneType can run on a new instance; a
    ''' Nothing list would make that loop throw.
    ''' </summary>
    Public Property SessionChangeList As New List(Of SessionChangeT)
    Public Property UserTargetType As EnumClass.UserTargetT = EnumClass.UserTargetT.AllUsers
    Public Property UserName As String
    Public Property Domain As String

    Public Function CloneType() As SessionChangeEventClass
        ' MemberwiseClone copies the enum and string fields directly, so only the list needs
        ' separate handling.
        Dim i As SessionChangeEventClass = DirectCast(Me.MemberwiseClone(), SessionChangeEventClass)

        ' Copies each enum value into a new list, so the two events no longer share one list.
        Dim lstTemp As New List(Of SessionChangeT)
        For Each li As SessionChangeT In SessionChangeList
            lstTemp.Add(li)
        Next
        i.SessionChangeList = lstTemp

        Return i
    End Function
End Class
