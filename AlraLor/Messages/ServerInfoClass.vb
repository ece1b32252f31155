' Groups a serializable snapshot of the server machine's details: processor, operating system,
' memory, process, service account and services, network and users. ServerInfoClass is the single
' container that ties the other info classes together. Each of its nested objects is created with
' New when it is declared, so a fresh instance already has sub-objects to fill in. The list
' properties are also created empty in the same way, so entries can be added directly.
Imports AlraLor.Messages

Namespace Messages
    <Serializable()> Public Class OperativeSystemInfoClass
        ''' <summary>
        ''' Each member's Description attribute gives its display text, which is read through
        ''' reflection on DescriptionAttribute. Members take integer values by position (WindowsCE
        ''' is 0), so inserting one in the middle shifts the values of all later members wherever
        ''' the number is stored instead of the name.
        ''' </summary>
        Public Enum OperativeSystemT
            <System.ComponentModel.Description("WindowsCE")> WindowsCE
            <System.ComponentModel.Description("Windows 3.1")> Windows31
            <System.ComponentModel.Description("Windows 3.51")> WindowsNT351
            <System.ComponentModel.Description("Windows NT4")> WindowsNT4
            <System.ComponentModel.Description("Windows 95")> Windows95
            <System.ComponentModel.Description("Windows 98")> Windows98
            <System.ComponentModel.Description("Windows ME")> WindowsME
            <System.ComponentModel.Description("Windows 2000")> Windows2000
            <System.ComponentModel.Description("Windows 2003")> Windows2003
            <System.ComponentModel.Description("Windows 2008")> Windows2008
            <System.ComponentModel.Description("Windows XP")> WindowsXP
            <System.ComponentModel.Description("Windows Vista")> WindowsVista
            <System.ComponentModel.Description("Windows 7")> Windows7
            <System.ComponentModel.Description("Unkown Windows")> WindowsUnknown
        End Enum

        Public Enum EditionVersionT
            Unknown
        End Enum

        Public Property Name As String
        Public Property ServicePack As String
        Public Property Architecture As String
        Public Property OperativeSystem As OperativeSystemT
        Public Property EventLogs As New List(Of String)
        Public Property COMPorts As New List(Of String)
    End Class

    <Serializable()> Public Class ProcessorInfoClass
        Public Property Name As String
        Public Property Speed As Integer
        Public Property NoLogicalProcessors As Integer
        Public Property NoProcessors As Integer
    End Class

    <Serializable()> Public Class UserInfoClass
        Public Property Users As New List(Of String)
    End Class

    <Serializable()> Public Class ServiceInfoClass
        Public Property Domain As String
        Public Property UserName As String
        Public Property Services As New List(Of String)
    End Class

    ''' <summary>
    ''' The top-level object holding the full snapshot; Updated records when the snapshot was taken,
    ''' and the other properties point to the grouped info objects.
    ''' </summary>
    <Serializable()> Public Class ServerInfoClass
        Public Property Updated As DateTime
        Public Property Processor As New ProcessorInfoClass
        Public Property OperativeSystem As New OperativeSystemInfoClass
        ''' <summary>
        ''' MemoryInfoClass and NetworkInfoClass are declared in the parent AlraLor namespace,
        ''' which is in scope here.
        ''' </summary>
        Public Property Memory As New MemoryInfoClass
        Public Property AlraLorProcess As New AlraLorProcessInfoClass
        Public Property Service As New ServiceInfoClass
        Public Property Network As New NetworkInfoClass
        Public Property UserInfo As New UserInfoClass
    End Class
End Namespace
