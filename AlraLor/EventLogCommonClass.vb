Imports System.ComponentModel
''' <summary>
''' Class holding shared enums or classes for Event Log Tasks
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class EventLogCommonClass
    ''' <summary>
    ''' Specifies what type of event log entry to read
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EventLogEntryT
        ''' <summary>
        ''' Any is 0 and so the default for fields of this type. Description holds the display text.
        ''' Error is a Visual Basic keyword, which is why it needs brackets below.
        ''' </summary>
        <Description("Any")> Any
        <Description("Error")> [Error]
        <Description("Failure Audit")> FailureAudit
        <Description("Information")> Information
        <Description("Success Audit")> SuccessAudit
        <Description("Warning")> Warning
    End Enum
End Class
