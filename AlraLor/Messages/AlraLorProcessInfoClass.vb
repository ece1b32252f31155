' Carries three integer process figures (memory used, thread count and handle count) in plain
' get/set properties, marked Serializable so instances can go through serialization. Nothing here
' samples a process or checks the values.
Namespace Messages
<Serializable> Public Class AlraLorProcessInfoClass
    ''' <summary>
    ''' Each backing field is a 32-bit Integer that starts at 0, so a figure never set reads as
    ''' zero, and any value must fit the Integer range.
    ''' </summary>
    Private intMemoryUsed As Integer
    Private intNoThreads As Integer
    Private intNoHandles As Integer

    Public Property MemoryUsed As Integer
        Get
            Return intMemoryUsed
        End Get
        Set(value As Integer)
            intMemoryUsed = value
        End Set
    End Property

    Public Property NoThreads As Integer
        Get
            Return intNoThreads
        End Get
        Set(value As Integer)
            intNoThreads = value
        End Set
    End Property

    Public Property NoHandles As Integer
        Get
            Return intNoHandles
        End Get
        Set(value As Integer)
            intNoHandles = value
        End Set
    End Property
End Class
End Namespace
