' Names a virtual machine, whether to wait for completion and whether to resume a paused machine,
' on top of the shared host settings; Clone copies memberwise.
Imports System.Xml.Serialization
Public Class TaskVirtualServerStartClass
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

    Private bolWaitForCompletion As Boolean = True
    Property WaitForCompletion() As Boolean
        Get
            Return bolWaitForCompletion
        End Get
        Set(value As Boolean)
            bolWaitForCompletion = value
        End Set
    End Property

    ''' <summary>
    ''' The field is bolResumedPausedMachine while the property is ResumePausedMachine; both flags
    ''' here default to True.
    ''' </summary>
    Private bolResumedPausedMachine As Boolean = True
    Property ResumePausedMachine() As Boolean
        Get
            Return bolResumedPausedMachine
        End Get
        Set(value As Boolean)
            bolResumedPausedMachine = value
        End Set
    End Property


    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As TaskVirtualServerStartClass
        Return CType(Me.Clone(), TaskVirtualServerStartClass)
    End Function
End Class
