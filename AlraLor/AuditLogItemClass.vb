' Static helpers for the audit log: they turn audit event kinds and object kinds into images from
' the project resources, list which event kinds belong to each object kind, and list the object
' kinds offered for searching. The two nested enums define those kinds with fixed numbers and
' DescriptionAttribute display text. The Log audit request and record classes type their
' ObjectType and EventType members with these enums. No method keeps state: each call builds a new
' list or returns a resource image, so a caller can change a returned list without affecting later
' calls.
Imports System.Drawing
Imports AlraLor.My.Resources

Public Class AuditLogItemClass

    ''' <summary>
    ''' Builds a fresh list of nine object kinds, ordered by member name rather than by enum number.
    ''' Any, User, UserGroup, NetworkDrive, UserVariable, Server, ServerSettings and Trigger are not
    ''' included, and a new kind appears here only if it is added by hand.
    ''' </summary>
    Shared Function GetSearchableObjectTypes() As List(Of AuditLogObjectT)
        Dim lstRV As New List(Of AuditLogObjectT)
        lstRV.Add(AuditLogObjectT.Certificate)
        lstRV.Add(AuditLogObjectT.Condition)
        lstRV.Add(AuditLogObjectT.Connection)
        lstRV.Add(AuditLogObjectT.Credential)
        lstRV.Add(AuditLogObjectT.Job)
        lstRV.Add(AuditLogObjectT.Notification)
        lstRV.Add(AuditLogObjectT.PGPKeyRing)
        lstRV.Add(AuditLogObjectT.Task)
        lstRV.Add(AuditLogObjectT.TimeException)
        Return lstRV
    End Function

    ''' <summary>
    ''' Maps an event kind to its icon with Select Case. Fourteen of the fifteen members have a
    ''' case, so only Any or a number outside the enum reaches the final Return.
    ''' </summary>
    Shared Function GetAuditEventLogImage(ByVal alet As AuditLogEventT) As Image
        Select Case alet
            Case AuditLogEventT.Activate
                Return Resources.AuditEventActivate
            Case AuditLogEventT.Add
                Return Resources.AuditEventAdd
            Case AuditLogEventT.Deactivate
                Return Resources.AuditEventDeactivate
            Case AuditLogEventT.Delete
                Return Resources.AuditEventDelete
            Case AuditLogEventT.Disconnect
                Return Resources.AuditEventDisconnect
            Case AuditLogEventT.ImportSettings
                Return Resources.AuditEventImportSettings
            ' The license events reuse the plain activate and deactivate icons, and Login uses the
            ' connect icon, so the image alone cannot tell these pairs apart.
            Case AuditLogEventT.LicenseActivated
                Return Resources.AuditEventActivate
            Case AuditLogEventT.LicenseDeactivated
                Return Resources.AuditEventDeactivate
            Case AuditLogEventT.Login
                Return Resources.AuditEventConnect
            Case AuditLogEventT.Run
                Return Resources.AuditEventRun
            Case AuditLogEventT.ServerOff
                Return Resources.AuditEventServerOff
            Case AuditLogEventT.ServerOn
                Return Resources.AuditEventServerOn
            Case AuditLogEventT.Stop
                Return Resources.AuditEventStop
            Case AuditLogEventT.Update
                Return Resources.AuditEventUpdate
        End Select
        ' Fallback for Any or an unmapped value such as an integer 99 cast to the enum; it returns
        ' the condition icon, the same image the object-kind method uses for Condition.
        Return Resources.AuditCondition
    End Function

    ''' <summary>
    ''' Same lookup pattern for object kinds: all sixteen named kinds other than Any have a case.
    ''' </summary>
    Shared Function GetAuditLogObjectImage(ByVal alot As AuditLogObjectT) As Image
        Select Case alot
            Case AuditLogObjectT.Job
                Return Resources.AuditJob
            Case AuditLogObjectT.Task
                Return Resources.AuditTask
            Case AuditLogObjectT.Credential
                Return Resources.AuditCredential
            Case AuditLogObjectT.Connection
                Return Resources.AuditConnection
            Case AuditLogObjectT.User
                Return Resources.AuditUser
            Case AuditLogObjectT.UserGroup
                Return Resources.AuditUserGroup
            Case AuditLogObjectT.PGPKeyRing
                Return Resources.AuditPGPKeyRing
            Case AuditLogObjectT.Certificate
                Return Resources.AuditCertificate
            Case AuditLogObjectT.Notification
                Return Resources.AuditNotification
            Case AuditLogObjectT.NetworkDrive
                Return Resources.AuditNetworkDrive
            Case AuditLogObjectT.UserVariable
                Return Resources.AuditUserVariable
            Case AuditLogObjectT.TimeException
                Return Resources.AuditTimeException
            Case AuditLogObjectT.Server
                Return Resources.AuditServer
            Case AuditLogObjectT.ServerSettings
                Return Resources.AuditSettings
            Case AuditLogObjectT.Condition
                Return Resources.AuditCondition
            Case AuditLogObjectT.Trigger
                Return Resources.AuditTrigger
        End Select

        ' Any, or a number with no member, gets the condition icon and so shows the same image as
        ' a real Condition entry.
        Return Resources.AuditCondition
    End Function


    ''' <summary>
    ''' Returns the event kinds that can apply to one object kind, in a fixed order for each kind,
    ''' as a new list on every call. Any, and any value with no member, match no case and yield an
    ''' empty list rather than Nothing, so callers can iterate without a null check.
    ''' </summary>
    Shared Function GetEventsForObjectType(ByVal alot As AuditLogObjectT) As List(Of AuditLogEventT)
        Dim lstRV As New List(Of AuditLogEventT)
        Select Case alot
            ' Jobs and tasks share the same seven events. They are the only kinds with Run and
            ' Stop, and Trigger is the only other kind with Activate and Deactivate.
            Case AuditLogObjectT.Job
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
                lstRV.Add(AuditLogEventT.Run)
                lstRV.Add(AuditLogEventT.Stop)
                lstRV.Add(AuditLogEventT.Activate)
                lstRV.Add(AuditLogEventT.Deactivate)
            Case AuditLogObjectT.Task
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
                lstRV.Add(AuditLogEventT.Run)
                lstRV.Add(AuditLogEventT.Stop)
                lstRV.Add(AuditLogEventT.Activate)
                lstRV.Add(AuditLogEventT.Deactivate)
            Case AuditLogObjectT.Credential
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            Case AuditLogObjectT.Connection
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            ' Users are the only kind given Login and Disconnect on top of Add, Update and Delete.
            Case AuditLogObjectT.User
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
                lstRV.Add(AuditLogEventT.Login)
                lstRV.Add(AuditLogEventT.Disconnect)
            Case AuditLogObjectT.UserGroup
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            Case AuditLogObjectT.PGPKeyRing
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            Case AuditLogObjectT.Certificate
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            Case AuditLogObjectT.Notification
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            Case AuditLogObjectT.NetworkDrive
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            Case AuditLogObjectT.UserVariable
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            Case AuditLogObjectT.TimeException
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            ' Server gets no Add, Update or Delete; only power and license events are listed for
            ' it.
            Case AuditLogObjectT.Server
                lstRV.Add(AuditLogEventT.ServerOn)
                lstRV.Add(AuditLogEventT.ServerOff)
                lstRV.Add(AuditLogEventT.LicenseActivated)
                lstRV.Add(AuditLogEventT.LicenseDeactivated)
            ' Server settings are listed with Update and ImportSettings only, with no Add or
            ' Delete.
            Case AuditLogObjectT.ServerSettings
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.ImportSettings)
            Case AuditLogObjectT.Condition
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
            ' Trigger adds Activate and Deactivate to the usual three but not Run or Stop.
            Case AuditLogObjectT.Trigger
                lstRV.Add(AuditLogEventT.Add)
                lstRV.Add(AuditLogEventT.Update)
                lstRV.Add(AuditLogEventT.Delete)
                lstRV.Add(AuditLogEventT.Activate)
                lstRV.Add(AuditLogEventT.Deactivate)
        End Select
        Return lstRV
    End Function

    ''' <summary>
    ''' Event kinds with explicit numbers 0 to 14, and the number is what EventType members hold.
    ''' Renumbering therefore changes the meaning of any value already kept as a number. The
    ''' DescriptionAttribute text can differ from the member name that ToString returns; for
    ''' example, ServerOn reads Server - On.
    ''' </summary>
    Enum AuditLogEventT
        <System.ComponentModel.DescriptionAttribute("Any")> _
        Any = 0
        <System.ComponentModel.DescriptionAttribute("Add")> _
        Add = 1
        <System.ComponentModel.DescriptionAttribute("Update")> _
        Update = 2
        <System.ComponentModel.DescriptionAttribute("Delete")> _
        Delete = 3
        <System.ComponentModel.DescriptionAttribute("Activate")> _
        Activate = 4
        <System.ComponentModel.DescriptionAttribute("Deactivate")> _
        Deactivate = 5
        <System.ComponentModel.DescriptionAttribute("Login")> _
        Login = 6
        <System.ComponentModel.DescriptionAttribute("Disconnect")> _
        Disconnect = 7
        <System.ComponentModel.DescriptionAttribute("Server - On")> _
        ServerOn = 8
        <System.ComponentModel.DescriptionAttribute("Server - Off")> _
        ServerOff = 9
        <System.ComponentModel.DescriptionAttribute("License activated")> _
        LicenseActivated = 10
        <System.ComponentModel.DescriptionAttribute("License deactivated")> _
        LicenseDeactivated = 11
        <System.ComponentModel.DescriptionAttribute("Run")> _
        Run = 12
        ''' <summary>
        ''' Stop is a Visual Basic keyword, so the member name is bracketed; ToString still yields
        ''' Stop.
        ''' </summary>
        <System.ComponentModel.DescriptionAttribute("Stop")> _
        [Stop] = 13
        <System.ComponentModel.DescriptionAttribute("Import settings")> _
        ImportSettings = 14
    End Enum

    ''' <summary>
    ''' Object kinds 0 to 16, where Any = 0 is also what an unset field of this type holds.
    ''' Enum.GetValues returns members in numeric order, the order SetObjectTypeByString walks.
    ''' </summary>
    Enum AuditLogObjectT
        <System.ComponentModel.DescriptionAttribute("Any")> _
        Any = 0
        <System.ComponentModel.DescriptionAttribute("Job")> _
        Job = 1
        <System.ComponentModel.DescriptionAttribute("Task")> _
        Task = 2
        <System.ComponentModel.DescriptionAttribute("Credential")> _
        Credential = 3
        <System.ComponentModel.DescriptionAttribute("Connection")> _
        Connection = 4
        <System.ComponentModel.DescriptionAttribute("User")> _
        User = 5
        <System.ComponentModel.DescriptionAttribute("User Group")> _
        UserGroup = 6
        <System.ComponentModel.DescriptionAttribute("PGP key ring")> _
        PGPKeyRing = 7
        <System.ComponentModel.DescriptionAttribute("Certificate")> _
        Certificate = 8
        <System.ComponentModel.DescriptionAttribute("Notification")> _
        Notification = 9
        <System.ComponentModel.DescriptionAttribute("Network drive")> _
        NetworkDrive = 10
        <System.ComponentModel.DescriptionAttribute("User Variable")> _
        UserVariable = 11
        <System.ComponentModel.DescriptionAttribute("Time exception col.")> _
        TimeException = 12
        <System.ComponentModel.DescriptionAttribute("AlraLor Server")> _
        Server = 13
        <System.ComponentModel.DescriptionAttribute("Trigger")> _
        Trigger = 14
        <System.ComponentModel.DescriptionAttribute("Condition set")> _
        Condition = 15
        <System.ComponentModel.DescriptionAttribute("Server settings")> _
        ServerSettings = 16
    End Enum

End Class
