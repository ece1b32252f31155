' Names a virtual machine, with whether to wait out a transient state and for how many seconds, on
' top of the shared host settings. All own and inherited fields are strings, Booleans, enums or
' integers, so the memberwise Clone is independent.
Imports System.Xml.Serialization
Public Class TaskVirtualServerCheckClass
    Inherits TaskVirtualServerSharedClass
    Implements ICloneable
    Private strVirtualMachineName As String = String.Empty
    Property VirtualMachineName() As String
        Get
            Return strVirtualMachineName
        End Get
        Set(value As String)
            strVirtualMachineName = value
        End Set
    End Property

    Private bolWaitForTransientState As Boolean = True
    Property WaitForTransientState() As Boolean
        Get
            Return bolWaitForTransientState
        End Get
        Set(value As Boolean)
            bolWaitForTransientState = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 60. Nothing here checks the value, so zero or negative values pass through
    ''' unchanged.
    ''' </summary>
    Private intWaitSeconds As Integer = 60
    Property WaitSeconds() As Integer
        Get
            Return intWaitSeconds
        End Get
        Set(value As Integer)
            intWaitSeconds = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVirtualServerCheckClass
        Return CType(Me.Clone(), TaskVirtualServerCheckClass)
    End Function
End Class
